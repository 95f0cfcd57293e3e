' Shows the details of a chosen brain or psyche entry, flips option flags from checkable menu
' items, saves the ranked results to a text file and builds a printable preview. ShowDetails
' searches the shared gbrainmindarray for the record whose translated field "15" matches the
' chosen name, and fills text2 with that record's labelled sections. The preview handler joins the
' inquiry, the saveit result arrays, the ginf007 inference scores, the gsavelist lines and text2
' into RichTextBox1, and another handler prints that text. Selecting in ListBox1 runs ShowDetails
' and then the preview, so the preview holds the newly chosen details.
Partial Class BrainAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The results are left in text2 and gmaintmaincurptr, and the function sets no return value.
    ''' The name is matched without regard to case against the translated field "15" of each record.
    ''' </summary>
    Private Function ShowDetails(ByVal entryname As String)
        Me.Cursor = Cursors.WaitCursor
        ' Reset first, so gmaintmaincurptr stays 0 when no record matches.
        gmaintmaincurptr = 0
        nl = Chr(13) & Chr(10)
        Dim i As Short, j As Short, t As String, found As Boolean
        found = False
        t = entryname
        t = Trim(t)
        ' Strips a leading parenthesised score. For example, "( 45) Frontal lobe" gives j = 5, Mid
        ' from position 6 gives " Frontal lobe", and the trim leaves "Frontal lobe".
        If Strings.Left(t, 1) = "(" Then
            j = InStr(t, ")")
            If j > 0 Then
                t = Mid$(t, j + 1, 3200)
            End If
            t = Trim(t)
        End If

        i = 1
        ' Scans from index 1 and stops at the first empty slot or at a match. Slots holding "0"
        ' are passed over, not treated as the end.
        Do While gbrainmindarray(i) <> "" And found = False
            If gbrainmindarray(i) <> "0" Then
                If LCase(TranslateDescription(GetFieldValue(gbrainmindarray(i), "15"))) = LCase(t) Then
                    found = True
                End If
            End If
            ' Runs once more after the match is found, which is why the matching index is i - 1.
            i = i + 1
        Loop

        If found = True Then
            text2.Text = ""
            gmaintmaincurptr = i - 1
            entryname = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "15")

            ' The entry name, upper-cased, heads the details text.
            text2.Text = UCase(TranslateDescription(entryname))
            gfield1 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "01")
            gfield2 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "02")
            gfield3 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "03")
            gfield4 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "04")
            gfield5 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "05")
            gfield6 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "06")
            gfield8 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "08")

            ' Fields are translated before the emptiness checks, so a field that translates to ""
            ' gets no heading.
            gfield1 = TranslateDescription(gfield1)
            gfield2 = TranslateDescription(gfield2)
            gfield3 = TranslateDescription(gfield3)
            gfield4 = TranslateDescription(gfield4)
            gfield5 = TranslateDescription(gfield5)
            gfield6 = TranslateDescription(gfield6)
            gfield8 = TranslateDescription(gfield8)

            ' Each non-empty field gets a heading and a blank line, then its text passed through
            ' FormatViewSingleSpace with a tab. Field "07" is never read.
            If gfield1 <> "" Then
                gfield1 = "Description" & nl & nl & FormatViewSingleSpace(gfield1, vbTab)
            End If
            If gfield2 <> "" Then
                gfield2 = "Anatomy/Function" & nl & nl & FormatViewSingleSpace(gfield2, vbTab)
            End If
            If gfield3 <> "" Then
                gfield3 = "Detailed Summary" & nl & nl & FormatViewSingleSpace(gfield3, vbTab)
            End If
            If gfield4 <> "" Then
                gfield4 = "Associations" & nl & nl & FormatViewSingleSpace(gfield4, vbTab)
            End If
            If gfield5 <> "" Then
                gfield5 = "Tests" & nl & nl & FormatViewSingleSpace(gfield5, vbTab)
            End If
            If gfield6 <> "" Then
                gfield6 = "Symptoms/Signs" & nl & nl & FormatViewSingleSpace(gfield6, vbTab)
            End If
            If gfield8 <> "" Then
                gfield8 = "Area/Psyche/Function" & nl & nl & FormatViewSingleSpace(gfield8, vbTab)
            End If
            gfield8 = FormatViewSingleSpace(gfield8, vbTab)

            ' Sections are appended in the order 1 to 6, then 8, each after a blank line. Empty
            ' sections are left out.
            If gfield1 <> "" Then
                text2.Text = text2.Text & nl & nl & gfield1
            End If
            If gfield2 <> "" Then
                text2.Text = text2.Text & nl & nl & gfield2
            End If
            If gfield3 <> "" Then
                text2.Text = text2.Text & nl & nl & gfield3
            End If
            If gfield4 <> "" Then
                text2.Text = text2.Text & nl & nl & gfield4
            End If
            If gfield5 <> "" Then
                text2.Text = text2.Text & nl & nl & gfield5
            End If
            If gfield6 <> "" Then
                text2.Text = text2.Text & nl & nl & gfield6
            End If
            If gfield8 <> "" Then
                text2.Text = text2.Text & nl & nl & gfield8
            End If
        End If

        ' The cursor is restored whether or not a match was found.
        Me.Cursor = Cursors.Default
    End Function

    Private Sub UseRulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseRulesToolStripMenuItem.Click
        ' While checkbox is 1, the click changes neither the check mark nor the flag.
        If checkbox = 1 Then '   general access checkbox menu item
            Exit Sub
        End If

        ' The check mark and guseuserrules are flipped together, so they always agree after a
        ' click.
        If UseRulesToolStripMenuItem.Checked = True Then
            guseuserrules = False
            UseRulesToolStripMenuItem.Checked = False
            Exit Sub
        End If

        UseRulesToolStripMenuItem.Checked = True
        guseuserrules = True
    End Sub

    Private Sub AskQuestionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AskQuestionsToolStripMenuItem.Click
        If checkbox = 1 Then '   general access checkbox menu item
            Exit Sub
        End If

        ' Same toggle pattern as above, applied to gallowquestions.
        If AskQuestionsToolStripMenuItem.Checked = True Then
            AskQuestionsToolStripMenuItem.Checked = False
            gallowquestions = False
            Exit Sub
        End If

        If AskQuestionsToolStripMenuItem.Checked = False Then
            AskQuestionsToolStripMenuItem.Checked = True
            gallowquestions = True
        End If
    End Sub

    Private Sub DisplayInformationMessagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayInformationMessagesToolStripMenuItem.Click
        If checkbox = 1 Then '   general access checkbox menu item
            Exit Sub
        End If

        ' Same toggle pattern, applied to gallowmessages.
        If DisplayInformationMessagesToolStripMenuItem.Checked = True Then
            DisplayInformationMessagesToolStripMenuItem.Checked = False
            gallowmessages = False
            Exit Sub
        End If

        If DisplayInformationMessagesToolStripMenuItem.Checked = False Then
            DisplayInformationMessagesToolStripMenuItem.Checked = True
            gallowmessages = True
        End If
    End Sub

    Private Sub WriteToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteToFileToolStripMenuItem.Click
' Any error jumps to oops, which closes file number 31 and reports that nothing was written.
On Error GoTo oops
        Dim i As Short, t As String, region As String, dataoutstring As String
        ' The time of day is taken once and used in the file header.
        region = TimeOfDay()
        Dim fcc As String
        fcc = "c:\" & gusenetdirectory & "\temp"
        ' The suggested path is built under c:\ from gusenetdirectory. Cancelling the box returns
        ' "", which ends the handler.
        fcc = InputBox("Enter file path", ggeneraltitle, fcc)
        If fcc = "" Then : Exit Sub : End If
        ' A space, the date as dd-MMM-yyyy and ".txt" are appended, so "c:\x\temp" becomes
        ' "c:\x\temp dd-MMM-yyyy.txt".
        fcc = fcc & " " & Date.Today.ToString("dd-MMM-yyyy") & ".txt"
        ' An existing file is never overwritten. The user is told and nothing is written.
        If System.IO.File.Exists(fcc) = True Then
            MsgBox("File already exists, not written")
            Exit Sub
        End If
        ' File number 31 is the one the oops handler closes.
        FileOpen(31, fcc, OpenMode.Output)
        dataoutstring = "EVVINIA-Doctor Brain Inquiry Analysis Results " & Date.Today.ToString("dd-MMM-yyyy")
        PrintLine(31, dataoutstring)
        dataoutstring = "File name " & fcc & "  " & "Time " & region
        PrintLine(31, dataoutstring)
        dataoutstring = " "
        PrintLine(31, dataoutstring)
        dataoutstring = inquiry.Text
        PrintLine(31, dataoutstring)
        dataoutstring = ""
        PrintLine(31, dataoutstring)
        ' Writes at most 333 result lines and stops at the first entry whose saveitpat is zero or
        ' negative. Str puts a leading space before a non-negative number, so a score of 45 gives
        ' "( 45) " followed by the key symptom.
        For i = 1 To 333
            If saveitpat(i) <= 0 Then Exit For
            t = "(" & Str(saveitprob(i)) & ") " & saveitkeysymp(i)
            PrintLine(31, t)
        Next i

        FileClose(31)
        MsgBox("Written to file")
        Exit Sub
oops:  FileClose(31)
        MsgBox("File not written. May already exist or file path error.")
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        ' Builds the preview in this order: header, inquiry, ranked results, inference scores,
        ' saved list lines, then the details from text2.
        Dim i As Short, t As String, normal As String, region As String, t1 As String, t2 As String
        region = TimeOfDay()
        RichTextBox1.Text = ""

        normal = "EVVINIA-Doctor Brain/Psyche Analysis " & Date.Today.ToString("dd-MMM-yyyy")
        normal = normal & vbCrLf
        normal = normal & vbCrLf & "Inquiry: " & inquiry.Text
        normal = normal & vbCrLf

        i = 1
        ' Collects the same "(score) symptom" lines as the file writer, separated by line breaks.
        ' There is no 333-entry cap here.
        Do While saveitpat(i) > 0
            t = "(" & Str(saveitprob(i)) & ") " & saveitkeysymp(i)
            If i = 1 Then
                t2 = t
            Else
                t2 = t2 & vbCrLf & t
            End If
            i = i + 1
        Loop

        '               merge inferences


        If ginf007(1) <> "" Then
            ' The inference block and its heading appear only when ginf007 has a first entry.
            t2 = t2 & vbCrLf & vbCrLf & "Logical/Mathematical Reasoning IRCs (combined IRC score)" & vbCrLf
            i = 1
            ' Maps single-letter codes to words, and any other code is shown as it is. When
            ' gusaversion is 1 the spelling "tumor" is used instead of "tumour".
            Do While ginf007(i) <> ""
                t = ginf007(i)
                If t = "T" Then : t = "tumour"
                    If gusaversion = 1 Then : t = "tumor" : End If
                End If
                If t = "M" Then : t = "migraine" : End If
                If t = "A" Then : t = "aneurysm" : End If
                If t = "B" Then : t = "bleeding" : End If
                If t = "I" Then : t = "infection" : End If
                If t = "P" Then : t = "psychiatric" : End If
                If t = "D" Then : t = "disease process" : End If
                If t = "S" Then : t = "immune response" : End If
                If t = "Z" Then : t = "TIA" : End If
                ' Only codes with a positive score are listed. For example, a value of 12 with
                ' code "M" gives " 12   migraine".
                If ginf007val(i) > 0 Then
                    t1 = Str(ginf007val(i)) & "   " & t
                    t2 = t2 & vbCrLf & t1
                End If
                i = i + 1
            Loop
        End If

        ' A line break is put in front of the text built so far. The gsavelist entries are then
        ' joined with no separator, up to the first empty one.
        If gsavelist(1) <> "" Then
            t2 = vbCrLf & t2
            i = 1
            Do While gsavelist(i) <> ""
                t2 = t2 & gsavelist(i)
                i = i + 1
            Loop
        End If

        normal = normal & vbCrLf & t2


        RichTextBox1.Text = normal

        RichTextBox1.Text = normal & vbCrLf & text2.Text

        RichTextBox1.Visible = True
        ' Only this last assignment decides the text shown. It is the header and results, a blank
        ' line, then the details from text2.
        RichTextBox1.Text = normal & vbCrLf & vbCrLf & text2.Text

    End Sub

    ''' <summary>
    ''' Hides the preview without clearing its text, so printing still uses the last preview built.
    ''' </summary>
    Private Sub DimissPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimissPreviewToolStripMenuItem.Click
        RichTextBox1.Visible = False
    End Sub

    Private Sub PrintPreviewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem1.Click
        ' Print errors are ignored. The preview is hidden and the form is brought forward either
        ' way.
        On Error Resume Next
        My.Printer.Print(RichTextBox1.Text)
        RichTextBox1.Visible = False
        Me.BringToFront()
    End Sub

    Private Sub Frame4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame4.Enter

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub InsertReferenceToIntoTheInquiryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        inquiry.Text = "Reference to"
    End Sub

    ''' <summary>
    ''' Acts as a toggle: a visible preview is hidden, otherwise the preview is rebuilt and shown.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RichTextBox1.Visible = True Then
            RichTextBox1.Visible = False
            Exit Sub
        End If
        PrintPreviewToolStripMenuItem_Click(PrintPreviewToolStripMenuItem, New System.EventArgs)
    End Sub

    Private Sub mnSamples2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSamples2.Click

    End Sub

    Private Sub BipolarDisorderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BipolarDisorderToolStripMenuItem.Click
        ' Loads a sample inquiry and runs the analysis at once by calling its click handler
        ' directly.
        inquiry.Text = "identical twin,depression,euphoria or elation"
        analyze_Click(analyze, New System.EventArgs)
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub allergy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allergy.CheckedChanged

    End Sub

    Private Sub List6_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub List3_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub text2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same show-or-hide toggle as Button1_Click_1.
    ''' </summary>
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        If RichTextBox1.Visible = True Then
            RichTextBox1.Visible = False
            Exit Sub
        End If
        PrintPreviewToolStripMenuItem_Click(PrintPreviewToolStripMenuItem, New System.EventArgs)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The details must be loaded first, because the preview copies text2 as it stands.
        ShowDetails(ListBox1.SelectedItem)
        PrintPreviewToolStripMenuItem_Click(PrintPreviewToolStripMenuItem, New System.EventArgs)
    End Sub

    Private Sub List6_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List6.SelectedIndexChanged

    End Sub

    Private Sub ListMaximumof20ResultsOnlyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListMaximumof20ResultsOnlyToolStripMenuItem.Click
        If checkbox = 1 Then '   general access checkbox menu item
            Exit Sub
        End If

        ' Same toggle pattern, applied to gmax20brainresultstolist.
        If ListMaximumof20ResultsOnlyToolStripMenuItem.Checked = True Then
            ListMaximumof20ResultsOnlyToolStripMenuItem.Checked = False
            gmax20brainresultstolist = False
            Exit Sub
        End If

        If ListMaximumof20ResultsOnlyToolStripMenuItem.Checked = False Then
            ListMaximumof20ResultsOnlyToolStripMenuItem.Checked = True
            gmax20brainresultstolist = True
        End If
    End Sub


End Class
