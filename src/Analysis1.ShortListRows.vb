' Searches and displays symptom phrases, checks pattern categories, adds clicked items to the
' inquiry, and fills the eleven result rows of the analysis form. CombListSearch scans
' CombinedSymptoms for the one or two terms typed in Text21 and lists display versions in List6.
' ListClicked appends a chosen item to the comma-separated inquiry in Text1 and records the search
' keyword. SetCorrectField writes one ranked result from the saveitpat, saveitsingle and
' saveitmatches arrays into one row of score, pattern and illness controls, and records its
' pattern number in f1illnumber1 to f1illnumber11. ClearTextFields empties those rows and zeroes
' the same numbers.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits the search text at its first comma, or failing that its first space, into two
    ''' upper-cased terms. A phrase is listed when it contains both terms in any order, ignoring
    ''' case. For example "chest pain" gives CHEST and PAIN, so "pain in chest" matches. An empty
    ''' search term makes InStr return 1, so an empty box lists every phrase.
    ''' </summary>
    Private Sub CombListSearch()
        'lists matching patterns
        Dim fullitem As String
        Dim startpos, currpat As Integer
        Dim workstring1, workstring2 As String
        workstring1 = Text21.Text
        workstring1 = UCase(workstring1)
        List6.Items.Clear()
        'check whether string contains a comma and split into 2 workstrings if so
        workstring2 = Text21.Text
        workstring2 = UCase(workstring2)
        Dim workstring3 As String = ""
        ' A comma takes precedence over a space, so "chest pain, fever" splits into CHEST PAIN and
        ' FEVER, and the space inside the first part stays part of that term.
        startpos = InStr(1, workstring2, ",")
        'alternative symbol to enter is space
        If startpos = 0 Then startpos = InStr(1, workstring2, " ")
        If startpos > 0 Then
            ' The length of 1000 simply takes the rest of the text after the separator, up to 1000
            ' characters.
            workstring3 = Mid(workstring2, startpos + 1, 1000)
            workstring2 = Mid(workstring2, 1, startpos - 1)
            workstring2 = Trim(workstring2)
            workstring3 = Trim(workstring3)
            workstring3 = UCase(workstring3)
            ' With a separator present, the first term is only the part before it, replacing the
            ' whole upper-cased text set above.
            workstring1 = UCase(workstring2)
        End If
        ' Index 0 is skipped. The scan stops at the first empty entry, so entries after a gap are
        ' never searched. The array must hold an empty entry before its upper bound, or the index
        ' runs past the end.
        currpat = 1
        While CombinedSymptoms(currpat) <> ""
            startpos = InStr(1, UCase(CombinedSymptoms(currpat)), workstring1)
            ' Both parts must occur somewhere in the phrase, in any order. With no separator
            ' workstring3 stays empty and the second test is skipped, so the single term decides
            ' alone.
            If startpos > 0 And workstring3 <> "" Then startpos = InStr(1, UCase(CombinedSymptoms(currpat)), workstring3)
            If startpos > 0 Then
                'convert stored to display version
                fullitem = CombinedSymptoms(currpat)

                ' Stored phrases begin with lower-case prefixes. Abbreviations are fully
                ' upper-cased for display, for example "ct: scan" becomes "CT: scan". The 32000
                ' length just takes the rest of the phrase. The tests are case-sensitive, so a
                ' prefix already converted is not touched again.
                If Strings.Left(fullitem, 3) = "ct:" Then
                    fullitem = UCase(Mid(fullitem, 1, 2)) + Mid(fullitem, 3, 32000)
                End If
                If Strings.Left(fullitem, 4) = "ecg:" Then
                    fullitem = UCase(Mid(fullitem, 1, 4)) + Mid(fullitem, 5, 32000)
                End If
                If Strings.Left(fullitem, 4) = "mri:" Then
                    fullitem = UCase(Mid(fullitem, 1, 4)) + Mid(fullitem, 5, 32000)
                End If
                If Strings.Left(fullitem, 4) = "img:" Then
                    fullitem = UCase(Mid(fullitem, 1, 4)) + Mid(fullitem, 5, 32000)
                End If
                If Strings.Left(fullitem, 4) = "lab:" Then
                    fullitem = UCase(Mid(fullitem, 1, 4)) + Mid(fullitem, 5, 32000)
                End If
                If Strings.Left(fullitem, 6) = "x-ray:" Then
                    fullitem = UCase(Mid(fullitem, 1, 6)) + Mid(fullitem, 7, 32000)
                End If
                If Strings.Left(fullitem, 3) = "us:" Then
                    fullitem = UCase(Mid(fullitem, 1, 3)) + Mid(fullitem, 4, 32000)
                End If

                ' Word prefixes only get a capital first letter, for example "blood: x" becomes
                ' "Blood: x".
                If Strings.Left(fullitem, 6) = "blood:" Then
                    fullitem = UCase(Mid(fullitem, 1, 1)) + Mid(fullitem, 2, 32000)
                End If
                ' Capitalises the first letter, keeps "rain " and upper-cases characters 7 to 9,
                ' so "brain mri: x" becomes "Brain MRI: x".
                If Strings.Left(fullitem, 10) = "brain mri:" Then
                    fullitem = UCase(Mid(fullitem, 1, 1)) + Mid(fullitem, 2, 5) + UCase(Mid(fullitem, 7, 3)) + Mid(fullitem, 10, 32000)
                End If
                If Strings.Left(fullitem, 11) = "angiograph:" Then
                    fullitem = UCase(Mid(fullitem, 1, 1)) + Mid(fullitem, 2, 32000)
                End If
                If Strings.Left(fullitem, 11) = "radiograph:" Then
                    fullitem = UCase(Mid(fullitem, 1, 1)) + Mid(fullitem, 2, 32000)
                End If
                ' All seven prefix characters are upper-cased, so "obs-us:" becomes "OBS-US:".
                ' This check does not overlap the "us:" test above, because that test looks only
                ' at the start of the phrase.
                If Strings.Left(fullitem, 7) = "obs-us:" Then
                    fullitem = UCase(Mid(fullitem, 1, 7)) + Mid(fullitem, 8, 32000)
                End If

                ' Only the display form is added. Code that reads List6 receives prefixes whose
                ' case differs from the stored entry.
                List6.Items.Add(fullitem)
            End If
            currpat = currpat + 1
        End While
    End Sub
    ''' <summary>
    ''' Blanks the score, pattern and illness controls of all eleven result rows and the other
    ''' result text. It zeroes the row pattern numbers and patternpointer, then resets label
    ''' colours. The eleven row numbers zeroed here are the ones SetCorrectField sets.
    ''' </summary>
    Private Sub ClearTextFields()
        text3.Text = ""
        text4.Text = ""
        text5.Text = ""
        text6.Text = ""
        text7.Text = ""
        text8.Text = ""
        text9.Text = ""
        text10.Text = ""
        text11.Text = ""
        text12.Text = ""
        Text13.Text = ""
        text14.Text = ""
        text15.Text = ""
        text16.Text = ""
        text17.Text = ""
        text18.Text = ""
        text19.Text = ""
        text20.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
        Label14.Text = ""
        Label39.Text = ""
        Label40.Text = ""
        Label41.Text = ""
        Label44.Text = ""
        Label45.Text = ""
        Label42.Text = ""
        Label44.Text = ""
        Label45.Text = ""
        Label2.Text = ""
        Label7.Text = ""
        Label19.Text = ""
        f1illnumber1 = 0
        f1illnumber2 = 0
        f1illnumber3 = 0
        f1illnumber4 = 0
        f1illnumber5 = 0
        f1illnumber6 = 0
        f1illnumber7 = 0
        f1illnumber8 = 0
        f1illnumber9 = 0
        f1illnumber10 = 0
        f1illnumber11 = 0
        patternpointer = 0
        Text22.Text = ""
        entryname.Text = ""
        labages.Text = ""
        SetLabelColours()
        ' The heading labels get their text colour back from an OLE colour value, undoing any
        ' highlight set elsewhere.
        labdetails.ForeColor = ColorTranslator.FromOle(&H80000008)
        labpattern.ForeColor = ColorTranslator.FromOle(&H80000008)
        labdiagnosis.ForeColor = ColorTranslator.FromOle(&H80000008)
        labcauses.ForeColor = ColorTranslator.FromOle(&H80000008)
        labmatches.ForeColor = ColorTranslator.FromOle(&H80000008)
        labincidence.ForeColor = ColorTranslator.FromOle(&H80000008)
    End Sub
    ''' <summary>
    ''' Returns True when the translated category field of pattern patnum contains wantedcat,
    ''' ignoring case. The test is a substring test, so "card" matches "Cardiology". An empty
    ''' category field gives False. An empty wantedcat makes InStr return 1, so it matches any
    ''' pattern whose category field is not empty.
    ''' </summary>
    Private Function ExamineCategory(wantedcat As String, patnum As Short) As Boolean
        Dim datanow As String = ""
        ExamineCategory = False
        'axis 4 = categories
        datanow = GetFieldFromMain(elements(patnum), "04")
        If datanow <> "" Then
            datanow = TranslateDescription(datanow)
            If InStr(LCase(datanow), LCase(wantedcat)) > 0 Then
                ExamineCategory = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Appends one clicked item to the comma-separated inquiry in Text1 unless that exact entry is
    ''' already there. It then stores the item as the current keyword and saves the full inquiry
    ''' text.
    ''' </summary>
    Private Sub ListClicked(Textis As String)
        'uses pats as built
        Dim foundat As Integer
        Dim clickeditem, clickeditemraw As String
        Dim tempchar As String
        Me.Cursor = Cursors.WaitCursor

        gmaintenancemode = False

        clickeditemraw = Textis
        clickeditem = Textis
        ' Falls back to the raw text when ImproveFormat yields an empty string, so an item is
        ' never added as blank.
        clickeditem = ImproveFormat(clickeditem)
        If clickeditem = "" Then clickeditem = clickeditemraw
        ' Wrapping the inquiry in commas lets only whole entries match. With Text1 "fever,cough",
        ' the text ",fever,cough," contains ",cough," but a click on "ough" finds nothing.
        tempchar = "," + Text1.Text + ","
        ' The second wrapping puts a space after the leading comma. This lets an item that begins
        ' with a space still match the first entry.
        Dim tempchar2 As String = ", " + Text1.Text + ","
        foundat = InStr(tempchar, "," + clickeditem + ",")
        If foundat = 0 Then foundat = InStr(tempchar2, "," + clickeditem + ",")
        If foundat > 0 Then
            ' The flag stays set while the dialog is open, so other code can tell a message box is
            ' showing. The cursor is restored before leaving, because the normal restore at the
            ' end is skipped.
            gmessageboxshown = True
            MsgBox("Symptom/Sign already part of the inquiry")
            gmessageboxshown = False
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If Text1.Text = "" Then
            Text1.Text = clickeditem
        Else
            Text1.Text = Text1.Text + "," + clickeditem
        End If
        ' Moves the caret to the end of the inquiry so further typing continues after the new
        ' item.
        Text1.SelectionStart = Len(Text1.Text)
        ' The inner test always passes here, because the item was just appended to Text1. The
        ' phrase is cut only from the keyword, while Text1 keeps the full item.
        foundat = InStr(UCase(clickeditem), "SUDDEN ONSET OF SYMPTOMS")
        If foundat > 0 Then
            If InStr(UCase(Text1.Text), "SUDDEN ONSET OF SYMPTOMS") > 0 Then
                'this user error is no longer preventing symptoms from being added to the inquiry
                Dim tempchar1, tempchar3 As String
                tempchar1 = Mid(clickeditem, 1, foundat - 1)
                ' The phrase is 24 characters long, and one more character after it is dropped.
                ' For "SUDDEN ONSET OF SYMPTOMS,fever", foundat is 1, so the first part is empty
                ' and the rest starts at 26, giving "fever".
                tempchar3 = Mid(clickeditem, foundat + Len("SUDDEN ONSET OF SYMPTOMS") + 1, 1000)
                clickeditem = tempchar1 + tempchar3
            End If
        End If
        'This is a valid keyword for the search
        gcurkeyword = clickeditem
        ' Snapshot of the whole inquiry after the append, kept apart from the keyword, which may
        ' have been shortened.
        goriginalinquiry = Text1.Text
        Me.Cursor = Cursors.Default
    End Sub
    Public Sub ResetColourToWhite2()
    End Sub

    ''' <summary>
    ''' Writes the result at position gptr of the saveit arrays into display row nextfieldp. Values
    ''' 1 to 11 each select one row of score, pattern and illness controls. Any other value changes
    ''' no control.
    ''' </summary>
    Private Function SetCorrectField(gptr As Integer, nextfieldp As Integer) As Integer
        'sets the coorrect axis as defined, grabs pattern descriptions and inserts into right position according to matches
        Dim sourcepointer As Integer = gptr
        Dim tempstr1 As String = ""
        Dim tempstr2 As String = ""
        Dim roundtwo As Short = 0
        Dim roundup As Short = 0

        SetCorrectField = 0

        ' Field "26" of the element is put in front of the pattern text when present, joined by a
        ' comma, before both are translated for display.
        tempstr2 = GetFieldFromMain(elements(saveitpat(sourcepointer)), "26")
        Dim tempstr28 As String
        If tempstr2 <> "" Then
            tempstr28 = tempstr2 + "," + patterns(saveitpat(sourcepointer))
        Else
            tempstr28 = patterns(saveitpat(sourcepointer))
        End If

        If tempstr28 <> "" Then
            tempstr2 = TranslateDescription(tempstr28)
            tempstr2 = TranslateDiagCode(tempstr2)
            tempstr1 = tempstr2
        End If

        tempstr1 = Trim(tempstr1)
        ' The test runs twice, so at most two trailing commas are removed, for example "a,b,,"
        ' becomes "a,b".
        If Strings.Right(tempstr1, 1) = "," Then tempstr1 = Mid(tempstr1, 1, Len(tempstr1) - 1)
        If Strings.Right(tempstr1, 1) = "," Then tempstr1 = Mid(tempstr1, 1, Len(tempstr1) - 1)


        ' A non-empty field "30" or "32" marks the illness control with a colour. The "30" colour
        ' is applied second, so it wins when both are set.
        If GetFieldFromMain(elements(saveitpat(gptr)), "30") <> "" Then roundtwo = 1
        If GetFieldFromMain(elements(saveitpat(gptr)), "32") <> "" Then roundup = 1

        Dim tempstr5 As String
        ' The score is saveitsingle times 100 as a Short, padded on the left to three characters.
        ' 0.07 gives "  7", 0.85 gives " 85" and 1.0 gives "100". Substring keeps only three
        ' characters, so 1000 would show as "100". A product above 32767 makes CShort throw an
        ' overflow.
        If nextfieldp = 1 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            text3.Text = tempstr5.Substring(0, 3)
            ' When sorting by matches, the match count replaces the score. Str$ puts a leading
            ' space before a non-negative number.
            If gsortbymatches = True Then
                text3.Text = Str$(saveitmatches(sourcepointer))
            End If

            text4.Text = tempstr1
            text9.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then text9.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then text9.BackColor = ColorTranslator.FromOle(&H80FF)
            ' The pattern text is highlighted when this result's match count equals gmaxwords.
            If gmaxwords = saveitmatches(sourcepointer) Then text4.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            ' Records which pattern fills row 1, so later code can map the row back to its pattern
            ' number.
            f1illnumber1 = saveitpat(sourcepointer)

            ' An illness description containing a backspace character followed by "BS" gets a
            ' "(hist) " prefix on the illness name.
            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                text9.Text = "(hist) " + text9.Text
            End If
        End If
        ' Row 2 repeats the same steps using text5, text6, text10 and f1illnumber2.
        If nextfieldp = 2 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            text5.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                text5.Text = Str$(saveitmatches(sourcepointer))
            End If

            text6.Text = tempstr1
            text10.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then text10.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then text10.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then text6.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber2 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                text10.Text = "(hist) " + text10.Text
            End If
        End If
        ' Row 3 uses text7, text8, text11 and f1illnumber3.
        If nextfieldp = 3 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            text7.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                text7.Text = Str$(saveitmatches(sourcepointer))
            End If

            text8.Text = tempstr1
            text11.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then text11.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then text11.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then text8.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber3 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                text11.Text = "(hist) " + text11.Text
            End If
        End If
        ' Row 4 uses text12, Text13, text14 and f1illnumber4.
        If nextfieldp = 4 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            text12.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                text12.Text = Str$(saveitmatches(sourcepointer))
            End If

            Text13.Text = tempstr1
            text14.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then text14.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then text14.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then Text13.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber4 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                text14.Text = "(hist) " + text14.Text
            End If
        End If
        ' Row 5 uses text15, text16, text17 and f1illnumber5.
        If nextfieldp = 5 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            text15.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                text15.Text = Str$(saveitmatches(sourcepointer))
            End If

            text16.Text = tempstr1
            text17.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then text17.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then text17.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then text16.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber5 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                text17.Text = "(hist) " + text17.Text
            End If
        End If
        ' Row 6 uses text18, text19, text20 and f1illnumber6.
        If nextfieldp = 6 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            text18.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                text18.Text = Str$(saveitmatches(sourcepointer))
            End If

            text19.Text = tempstr1
            text20.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then text20.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then text20.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then text19.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber6 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                text20.Text = "(hist) " + text20.Text
            End If
        End If
        ' From row 7 on the rows are labels rather than text boxes. Row 7 uses Label8, Label9,
        ' Label11 and f1illnumber7.
        If nextfieldp = 7 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            Label8.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                Label8.Text = Str$(saveitmatches(sourcepointer))
            End If

            Label9.Text = tempstr1
            Label11.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then Label11.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then Label11.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then Label9.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber7 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                Label11.Text = "(hist) " + Label11.Text
            End If
        End If
        ' Row 8 uses Label12, Label13, Label14 and f1illnumber8.
        If nextfieldp = 8 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            Label12.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                Label12.Text = Str$(saveitmatches(sourcepointer))
            End If

            Label13.Text = tempstr1
            Label14.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then Label14.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then Label14.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then Label13.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber8 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                Label14.Text = "(hist) " + Label14.Text
            End If
        End If

        ' Row 9 uses Label39, Label40, Label41 and f1illnumber9.
        If nextfieldp = 9 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            Label39.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                Label39.Text = Str$(saveitmatches(sourcepointer))
            End If

            Label40.Text = tempstr1
            Label41.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then Label41.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then Label41.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then Label40.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber9 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                Label41.Text = "(hist) " + Label41.Text
            End If
        End If

        ' Row 10 uses Label42, Label44, Label45 and f1illnumber10.
        If nextfieldp = 10 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            Label42.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                Label42.Text = Str$(saveitmatches(sourcepointer))
            End If

            Label44.Text = tempstr1
            Label45.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then Label45.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then Label45.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then Label44.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber10 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                Label45.Text = "(hist) " + Label45.Text
            End If
        End If

        ' Row 11 uses Label2, Label7, Label19 and f1illnumber11. It is the last row, so a larger
        ' nextfieldp leaves every control unchanged.
        If nextfieldp = 11 Then
            tempstr5 = CShort(saveitsingle(sourcepointer) * 100)
            Dim lentempstr5 As Integer = tempstr5.Length
            If lentempstr5 = 1 Then tempstr5 = "  " + tempstr5
            If lentempstr5 = 2 Then tempstr5 = " " + tempstr5

            Label2.Text = tempstr5.Substring(0, 3)
            If gsortbymatches = True Then
                Label2.Text = Str$(saveitmatches(sourcepointer))
            End If

            Label7.Text = tempstr1
            Label19.Text = TranslateDescription(illness(saveitpat(sourcepointer)))
            If roundup = 1 Then Label19.BackColor = ColorTranslator.FromOle(&HFFC0FF)
            If roundtwo = 1 Then Label19.BackColor = ColorTranslator.FromOle(&H80FF)
            If gmaxwords = saveitmatches(sourcepointer) Then Label7.BackColor = ColorTranslator.FromOle(&HC0FFFF)
            f1illnumber11 = saveitpat(sourcepointer)

            If InStr(illdesc(saveitpat(sourcepointer)), vbBack & "BS") > 0 Then
                Label19.Text = "(hist) " + Label19.Text
            End If
        End If

    End Function
End Class
