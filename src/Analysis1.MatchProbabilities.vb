' Holds part of the Analysis1 form: display and reset handlers, a symptom-explanation lookup, a
' category-association report, and a set of scoring passes over the current candidate list. Each
' scoring pass walks saveitpat from index 1 up to its first zero entry. It folds one more factor
' into the matching saveitsingle score, usually by averaging the old score with the new value.
' Match counts come from saveitmatches, inquiry terms from temparrayinquiry, and gmaxwords is the
' divisor. When gtraceillnessname is non-empty, each pass reports its intermediate score through
' TraceAlgorithmResults. The shared checkbox flag stops CheckedChanged handlers from acting while
' code changes check boxes itself.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only switches controls on and changes no data; nothing in this routine hides a control.
    ''' </summary>
    Private Sub MakeDisorderFieldsVisible()

        text4.Visible = True
        text5.Visible = True
        text6.Visible = True
        text7.Visible = True
        text8.Visible = True
        text9.Visible = True
        text10.Visible = True
        text11.Visible = True
        text12.Visible = True
        Text13.Visible = True
        text14.Visible = True
        text15.Visible = True
        text16.Visible = True
        text17.Visible = True
        text18.Visible = True
        text19.Visible = True
        text20.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        Label11.Visible = True
        Label12.Visible = True
        Label13.Visible = True
        Label14.Visible = True
        Label39.Visible = True
        Label40.Visible = True
        Label41.Visible = True
        Label44.Visible = True
        Label45.Visible = True
        Label42.Visible = True
        Label44.Visible = True
        Label45.Visible = True
        Frame6.Visible = True
        historytextbox.Visible = True
        Frame6.Visible = True
        Label2hg.Visible = True
        Text1.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        text3.Visible = True
        VScrollBar1.Visible = True
        LabURL1.Visible = True
        Label6.Visible = True
        Label1.Visible = True
        Label10.Visible = True
        Button3.Visible = True
        Command3.Visible = True
        labages.Visible = True
        countrytext.Visible = True
        Frame2.Visible = True
        analyze.Visible = True
        Button4.Visible = True
        Button1.Visible = True

        Label22.Visible = True
        Label28.Visible = True
        Label16.Visible = True
        Label3.Visible = True
        Label30.Visible = True
        Combo2.Visible = True
        Combo4.Visible = True
        requiredmatches.Visible = True
        patrealage.Visible = True
        Textabovelist.Visible = True
        Label29.Visible = True
        highlevelpattern.Visible = True
        PictureBox1.Visible = True

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Puts the cursor back to normal once the embedded browser finishes loading, ending a wait
    ''' cursor if one is showing.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Raising checkbox first makes guarded handlers such as Check9_CheckedChanged exit at
        ' once, so unchecking each box below does not re-run their logic; the flag is lowered
        ' again only after every box and global is cleared.
        checkbox = 1
        Check2.Checked = False
        gpatientisawoman = False
        Check1.Checked = False
        gpatientisaman = False
        Check3.Checked = False
        gpatientisachild = False
        Check6.Checked = False
        ' Check6 maps to two globals, so clearing it resets both the neonate and the baby flags.
        gpatientisaneonate = False
        gpatientisababy = False
        Check4.Checked = False
        gpatientispregnant = False
        Check5.Checked = False
        gpatientiselderly = False
        CheckBox1.Checked = False
        gfemaleoutsidechildbearingage = False
        Check9.Checked = False
        gsuddenonset = False
        checkbox = 0
    End Sub

    Private Sub Check9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check9.CheckedChanged
        ' Skips the update while a bulk reset holds the flag, and raises the flag itself to block
        ' re-entry while it copies the box state into gsuddenonset.
        If checkbox = 1 Then Exit Sub
        checkbox = 1
        If Check9.Checked = True Then
            gsuddenonset = True
        End If
        If Check9.Checked = False Then
            gsuddenonset = False
        End If
        checkbox = 0
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears the current inquiry completely: list and text contents, search pointers, the
        ' saved category list, the stored arrays, and the browser panel.
        Combo4.Items.Clear()
        Combo4.Text = ""
        Command3.Enabled = False
        ClearTextFields()
        ResetColourToWhite()
        gbeginat = 0
        lastpointer1 = 0
        Text1.Text = ""
        gsavea1ptr = 0
        gsavetex22catlist = ""

        Textabovelist.Text = ""
        highlevelpattern.Text = ""

        ' Text1 was just emptied, so this places the caret at position 0 before focusing the box.
        Text1.SelectionStart = (Len(Text1.Text))
        Text1.Focus()
        vscroll1flag = 1
        VScrollBar1.Value = 0
        Array.Clear(usertext4, 0, usertext4.Length)
        Array.Clear(gbigone, 0, gbigone.Length)
        List2.Items.Clear()
        ' Calls label18's click handler directly when List6 is hidden, so the reset ends in the
        ' same list view that clicking that label gives.
        If List6.Visible = False Then
            label18_Click(label18, New System.EventArgs())
        End If

        label23.Visible = False
        label23c.Visible = True
        label50.Visible = False
        label50c.Visible = True
        Label1.Text = "(click Disease or Condition above to view details)"
        LabURL1.Visible = False
        gwebbrowseranalysis1infullmode = False
        WebBrowserHalfViewToolStripMenuItem.Enabled = False
        HideWebBrowserToolStripMenuItem.Enabled = False
        WebBrowser1.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        ' Text selected in Text22 takes priority; otherwise the current keyword gcurkeyword is
        ' explained, and with neither a message asks the user to pick a symptom.
        Dim text22selection As String
        Dim excerpteverything As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        text22selection = Text22.SelectedText

        If text22selection <> "" Then
            excerpteverything = GetExplanation(1, text22selection)

            If excerpteverything = "" Then excerpteverything = "Can't work out an explanation. Possibly not in the dictionary."

            ' The title and text go to Form13 through globalsavetemp1/2/3 with ghelpcalled set to
            ' 1, so these must be assigned before ShowDialog.
            globalsavetemp1 = gcurkeyword
            globalsavetemp3 = excerpteverything
            globalsavetemp2 = gcurkeyword
            ghelpcalled = 1
            checkbox = 0
            Form13.ShowDialog()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub

        End If

        text22selection = ""
        If gcurkeyword = "" Then
            ' gmessageboxshown stays True only while the message box is open.
            gmessageboxshown = True
            MsgBox("First select a symptom from a list, then click on this button to receive an explanation.")
            gmessageboxshown = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        text22selection = gcurkeyword

        ' gcallfromanal1 is set to 3 only for the duration of the keyword lookup and is cleared
        ' straight after it.
        gcallfromanal1 = 3
        excerpteverything = GetExplanation(1, text22selection)
        gcallfromanal1 = 0

        If excerpteverything = "" Then excerpteverything = "Symptom appears self-explanatory or is not explained in the definition or, directly or indirectly, in the dictionary (or is an alias)"
        globalsavetemp1 = gcurkeyword
        globalsavetemp3 = excerpteverything
        globalsavetemp2 = gcurkeyword
        ghelpcalled = 1
        checkbox = 0
        Form13.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

    End Sub


    Private Sub SymptomSignAssociationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymptomSignAssociationsToolStripMenuItem.Click
        nl = vbNewLine
        Dim msg As String
        If Text1.Text = "" Then
            MsgBox("No inquiry has been entered")
            Exit Sub
        End If
        Dim x As Short


        ' The category tally is appended only when the association text is non-empty. It reads
        ' gsympassassociation from 1 to 19, stopping at the first empty name.
        msg = GetInquiryItemsDiseaseAssociation(Text1.Text)

        If msg <> "" Then

            msg = msg & nl & nl & "Count of categories" & nl & nl
            For x = 1 To 19
                If gsympassassociation(x) = "" Then Exit For
                Dim tempas As String
                ' Str pads positive numbers with a leading space, so a count of 3 shows as "( 3)".
                tempas = gsympassassociation(x) & " (" & Str(gsympasscount(x)) & ")"

                msg = msg & nl & tempas
            Next
        End If


        If msg <> "" Then
            MsgBox(msg)
        Else
            MsgBox("Uncertain. A symptom/sign does not appear associated with a disease category.")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub SignificanceOfProbability100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SignificanceOfProbability100ToolStripMenuItem.Click

        ' Sets the wait cursor before opening Databank with the help-file title; this handler does
        ' not restore the cursor.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        gwantdoctitle = "Analysis 1 - Significance of Probability 100"
        gdatabankdatabasename = "helpfile"
        Databank.Show()

    End Sub


    ''' <summary>
    ''' Adds half the matched-word ratio to the existing score, for example 4 matches with gmaxwords
    ''' 8 adds 4/8/2 = 0.25. The loop relies on a zero entry in saveitpat to stop.
    ''' </summary>
    Private Sub GetProbMatches()

        'calculates probability as percentage of no. of matched words
        Dim arrayposition As Integer, x As Short
        arrayposition = 1
        Do Until saveitpat(arrayposition) = 0

            saveitsingle(arrayposition) = saveitsingle(arrayposition) + (saveitmatches(arrayposition) / gmaxwords / 2)
            If gtraceillnessname <> "" Then TraceAlgorithmResults((arrayposition), "MPBAS Basic P()", saveitsingle(arrayposition), "")

            arrayposition = arrayposition + 1
        Loop

    End Sub

    ''' <summary>
    ''' Averages the existing score with the matched-word ratio, then scales it by a factor taken
    ''' from the frequency code in field "22". Example: score 0.6, 3 matches, gmaxwords 6 gives
    ''' (0.6+0.5)/2 = 0.55; code "E" with 3 matches gives 0.75, so the score becomes 0.4125.
    ''' </summary>
    Private Sub AlternateGetProbMatches() ' factors in the probabilities of the condition co-occuring

        'calculates probability as percentage of no. of matched words
        Dim arrayposition As Integer, x As Short
        Dim text4, text2 As String
        Dim prob As Single
        arrayposition = 1
        Do Until saveitpat(arrayposition) = 0

            saveitsingle(arrayposition) = (saveitsingle(arrayposition) + (saveitmatches(arrayposition) / gmaxwords)) / 2
            text2 = GetFieldFromMain((elements(saveitpat(arrayposition))), "22")
            ' A code not listed below leaves the factor at 1. Among the listed codes, rarer ones
            ' start lower and rise with 3 or more and 5 or more matches.
            prob = 1
            If text2 = "R" Or text2 = "1 or less in 150" Then prob = 0.9
            If text2 = "V" Or text2 = "1 or less in 1,000" Then
                prob = 0.8
                If saveitmatches(arrayposition) >= 3 Then prob = 0.85
                If saveitmatches(arrayposition) >= 5 Then prob = 0.9
            End If
            If text2 = "E" Or text2 = "1 or less in 15,000" Then
                prob = 0.7
                If saveitmatches(arrayposition) >= 3 Then prob = 0.75
                If saveitmatches(arrayposition) >= 5 Then prob = 0.8
            End If
            If text2 = "X" Or text2 = "1 or less in 150,000" Then
                prob = 0.5
                If saveitmatches(arrayposition) >= 3 Then prob = 0.6
                If saveitmatches(arrayposition) >= 5 Then prob = 0.7
            End If


            If saveitmatches(arrayposition) >= 10 Then prob = 1

            If text2 = "W" Or text2 = "> 150,000" Then prob = 0.1
            ' This repeat of the test comes after the "W" case, so 10 or more matches always give
            ' a factor of 1, even for "W".
            If saveitmatches(arrayposition) >= 10 Then prob = 1

            saveitsingle(arrayposition) = saveitsingle(arrayposition) * prob
            If gtraceillnessname <> "" Then TraceAlgorithmResults((arrayposition), "MPABM Basic P()", saveitsingle(arrayposition), "")

            arrayposition = arrayposition + 1
        Loop

    End Sub


    Private Sub GetProbTypical()

' Any runtime error jumps to dend4a and ends the whole pass, leaving later candidates without this
' factor.
On Error GoTo dend4a

        Dim arrayposition, x, y As Integer, prob As Single
        Dim usualpresentingsymptom As String
        For arrayposition = 1 To 15000
            If saveitpat(arrayposition) = 0 Then Exit For


            usualpresentingsymptom = gusualpresentingsymptoms(saveitpat(arrayposition))
            usualpresentingsymptom = "," & UCase(usualpresentingsymptom) & ","
            y = 0
            Dim x2 As Integer
            x2 = 1
            ' Counts inquiry terms found as whole comma-separated items in the condition's usual
            ' presenting symptoms. The second search allows a space after the comma, so the list
            ' ",A, B," matches the term B.
            Do Until temparrayinquiry(x2) = ""

                x = InStr(usualpresentingsymptom, "," & UCase(temparrayinquiry(x2)) & ",")
                If x = 0 Then x = InStr(usualpresentingsymptom, ", " & UCase(temparrayinquiry(x2)) & ",")

                If x > 0 Then y = y + 1

                x2 = x2 + 1
            Loop

            ' Example: score 0.8, 3 of the terms found, gmaxwords 4 gives (0.8+0.75)/2 = 0.775.
            ' The y=3 bonus then averages with 0.2, giving 0.4875, so the bonus step can lower a
            ' high score.
            prob = y / gmaxwords

            saveitsingle(arrayposition) = saveitsingle(arrayposition) + prob
            saveitsingle(arrayposition) = saveitsingle(arrayposition) / 2
            If gtraceillnessname <> "" Then TraceAlgorithmResults((arrayposition), "MPTYP Typical presentation P()", saveitsingle(arrayposition), "")

            ' y counts at most the x2-1 terms scanned, so this block runs whenever at least one
            ' term matched. A single match receives no bonus but is still capped at 0.9.
            If y > 0 And y <= x2 - 1 Then

                If y = 2 Then
                    prob = 0.1
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) + prob
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) / 2
                End If

                If y = 3 Then
                    prob = 0.2
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) + prob
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) / 2
                End If

                If y > 3 Then
                    prob = 0.3
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) + prob
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) / 2
                End If

                ' When more than 5 terms match, the y>3 step has already averaged with 0.3, so the
                ' score is averaged a second time, now with 0.5.
                If y > 5 Then
                    prob = 0.5
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) + prob
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) / 2

                End If

                If saveitsingle(arrayposition) > 0.9 Then saveitsingle(arrayposition) = 0.9

                If gtraceillnessname <> "" Then TraceAlgorithmResults((arrayposition), "INTTP Intuitive suggestion P()", saveitsingle(arrayposition), "")

            End If

        Next arrayposition
dend4a:

    End Sub
    ' ****************************************

    Private Sub GetProbLeastSymptom()

        'calculate probability least symptom
        Dim arrayposition As Integer, x As Integer
        ' found becomes 1 at the first inquiry term that appears anywhere in the translated
        ' pattern and whose own frequency, looked up by the term's position, is 15 or less. This
        ' uses a substring test, so part-word matches count.
        Dim found As Single
        arrayposition = 1
        Do Until saveitpat(arrayposition) = 0

            found = 0
            For x = 1 To 49
                If temparrayinquiry(x) = "" Then Exit For
                If found <> 0 Then Exit For

                'will consider only those 15 or less in frequency
                If InStr(UCase(gxlatedpattern(saveitpat(arrayposition))), UCase(temparrayinquiry(x))) > 0 And gsymptomfrequency(x) <= 15 Then

                    found = 1
                End If
            Next x

            ' A hit pulls the score halfway toward 1, so 0.4 becomes 0.7. Without a hit the score
            ' is left unchanged.
            If found = 1 Then

                saveitsingle(arrayposition) = saveitsingle(arrayposition) + found
                saveitsingle(arrayposition) = saveitsingle(arrayposition) / 2
                If gtraceillnessname <> "" Then TraceAlgorithmResults((arrayposition), "MPLOW least symptom", saveitsingle(arrayposition), "")

            End If
            arrayposition = arrayposition + 1
        Loop

    End Sub
    '*************************************

    Private Sub GetProbStrong()

' Any runtime error jumps to dend5a and stops scoring the remaining candidates.
On Error GoTo dend5a
        Dim arrayposition As Integer, x As Integer
        Dim stmpstr As String
        Dim found As Single
        For arrayposition = 1 To 15000

            If saveitpat(arrayposition) = 0 Then Exit For


            'READ IN THE STRONG INDICATORS TO STMPSTR

            found = 0.5
            ' A condition with no strong indicators is averaged with a neutral 0.5. Otherwise it
            ' is averaged with 1 if any term equals a whole comma-separated indicator, and with 0
            ' if none does. So a score of 0.6 becomes 0.55, 0.8 or 0.3.
            If gstrongindicators(saveitpat(arrayposition)) <> "" Then
                stmpstr = "," & UCase(gstrongindicators(saveitpat(arrayposition))) & ","
                found = 0
                For x = 1 To 50
                    If temparrayinquiry(x) = "" Then Exit For
                    If InStr(stmpstr, UCase("," & temparrayinquiry(x) & ",")) > 0 Then found = 1

                Next x
            End If

            saveitsingle(arrayposition) = saveitsingle(arrayposition) + found
            saveitsingle(arrayposition) = saveitsingle(arrayposition) / 2
            If gtraceillnessname <> "" Then TraceAlgorithmResults((arrayposition), "MPSTR strong indicators", saveitsingle(arrayposition), "")


        Next arrayposition
dend5a:

    End Sub
    '***********************************

    Private Sub GetProbExpectedInInquiry() 'In this sub we will seek the definition component containing the illness name and, if not, the reference term.

        Dim arrayposition As Integer, x As Integer

        Dim text7 As String, text17 As String

        arrayposition = 1
        Do Until saveitpat(arrayposition) = 0

            ' Field "65" holds the reference term; conditions without one keep their score
            ' unchanged.
            text7 = GetFieldFromMain(elements(saveitpat(arrayposition)), "65")
            If text7 <> "" Then

                ' First looks for the term in the original inquiry. Only if greferenceexists comes
                ' back False does it scan the first 2000 characters of the condition's
                ' description, translated and uppercased.
                gtexttoscanforreference = goriginalinquiry
                gentryfrom = "Analysis 1"
                greferenceterm = text7
                CheckfIfReferenceExists()
                If greferenceexists = False Then
                    gtexttoscanforreference = Mid(illdesc(saveitpat(arrayposition)), 1, 2000)

                    gtexttoscanforreference = TranslateDescription(gtexttoscanforreference)
                    gtexttoscanforreference = UCase(gtexttoscanforreference)
                    CheckfIfReferenceExists()
                End If

                If greferenceexists = True Then

                    ' A found reference pulls the score halfway toward 1, for example 0.5 becomes
                    ' 0.75.
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) + 1
                    saveitsingle(arrayposition) = saveitsingle(arrayposition) / 2

                    If gtraceillnessname <> "" Then TraceAlgorithmResults((arrayposition), "MPREF Reference found P()", saveitsingle(arrayposition), "")
                End If


            End If
            arrayposition = arrayposition + 1
        Loop
    End Sub
    '***********************************************************

End Class
