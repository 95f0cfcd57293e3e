' Runs the search, symptom-picking and field-editing events of the disease entry form. Symptoms
' come from CombinedSymptoms, and diseases come from the parallel arrays illness, illdesc,
' elements, gbigone and others, which share one index. Each array is scanned from index 1 up to
' its first empty slot, and a disease slot holding "0" has been removed. Which of List1 to List4
' is visible is the form's mode. Searches switch that mode and later handlers read it: Button2 and
' Button3 choose List2 or List4, and Button5 chooses which array to search. Message boxes are
' wrapped in gmessageboxshown, which is True only while the dialog is open.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class DiseaseEntry
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Appends the symptom selected in List2 to the acute field, or the one selected in List4 when
    ''' List2 is hidden. gaddtodisplayname is set to "acute" before anything else, even when nothing
    ''' ends up added. When no item is selected, SelectedItem is Nothing and Trim turns it into an
    ''' empty string.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        gaddtodisplayname = "acute"
        Dim temp As String = ""
        If List2.Visible = True Then
            temp = List2.SelectedItem
        Else
            temp = List4.SelectedItem
        End If
        temp = Trim(temp)
        temp = ImproveFormat(temp)
        temp = Trim(temp)
        ' The empty test comes after formatting and trimming, so a blank result adds nothing.
        If temp <> "" Then
            ' InStr tests for a substring, so "cough" also matches inside "whooping cough". This
            ' is why the prompt only says the symptom may already be there. A nonzero position
            ' counts as True under Option Strict Off.
            If InStr(1, acute.Text, temp) Then
                Dim sTemp As String = "Symptom/Sign may already be part of acute symptoms. Do you wish to include?"
                Dim i As String
                gmessageboxshown = True
                i = MsgBox(sTemp, vbYesNo)
                gmessageboxshown = False
                ' i is a String, and the MsgBox result is converted to compare it with vbNo.
                ' Answering No leaves acute unchanged.
                If i = vbNo Then Exit Sub
            End If
            ' Entries are joined by a comma with no space, for example "fever" then "rash" gives
            ' "fever,rash".
            If acute.Text = "" Then
                acute.Text = temp
            Else
                acute.Text = acute.Text & "," & temp
            End If
        End If
    End Sub


    ''' <summary>
    ''' Works the same way as Button2_Click but for the advanced field, with gaddtodisplayname set
    ''' to "advanced".
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        gaddtodisplayname = "advanced"
        Dim temp As String = ""
        If List2.Visible = True Then
            temp = List2.SelectedItem
        Else
            temp = List4.SelectedItem
        End If
        temp = Trim(temp)
        temp = ImproveFormat(temp)
        temp = Trim(temp)
        If temp <> "" Then
            ' This is a substring test, as in Button2_Click, so a shorter symptom already
            ' contained in a longer one also triggers the prompt.
            If InStr(1, advanced.Text, temp) Then
                Dim sTemp As String = "Symptom/Sign may already be part of advanced symptoms. Do you wish to include?"
                Dim i As String
                gmessageboxshown = True
                i = MsgBox(sTemp, vbYesNo)
                gmessageboxshown = False
                If i = vbNo Then Exit Sub
            End If
            If advanced.Text = "" Then
                advanced.Text = temp
            Else
                advanced.Text = advanced.Text & "," & temp
            End If
        End If
    End Sub

    Private Sub acute_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub organlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles organlist.SelectedIndexChanged

    End Sub

    Private Sub searchtext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchtext.TextChanged
        ' Searches automatically once three or more characters are typed. Shorter text leaves the
        ' previous results on show.
        If Len(searchtext.Text) >= 3 Then
            Call Button5_Click(Button5, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Fills the lists only on the first call, while gmaintenancemode is False. BuildList1 builds
    ''' List1, and List2 gets every CombinedSymptoms entry from index 1 up to the first empty slot.
    ''' Later calls skip the rebuild and only switch from Frame5 to Frame4.
    ''' </summary>
    Private Sub mnshowmaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnshowmaint.Click
        Dim offcnt As Integer
        If gmaintenancemode = False Then
            Call BuildList1()
            gdiseaseentrylistbuilt = True
            ' List2 is cleared before filling, so a rebuild does not duplicate entries.
            List2.Items.Clear()
            offcnt = 1
            Do While CombinedSymptoms(offcnt) <> ""
                List2.Items.Add((CombinedSymptoms(offcnt)))
                offcnt = offcnt + 1
            Loop
            gdiseaseentrysellistbuilt = True
            If gdiseaseentrysellistbuilt = False Then
                offcnt = 1
                Do While CombinedSymptoms(offcnt) <> ""
                    List2.Items.Add((CombinedSymptoms(offcnt)))
                    offcnt = offcnt + 1
                Loop
                gdiseaseentrysellistbuilt = True
            End If
            gmaintenancemode = True
        End If
        gaddtodisplayname = "display"
        Frame5.Visible = False
        Frame4.Visible = True
    End Sub

    Private Sub Frame4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Prompts with the last search text as the default. Cancel or an empty answer exits and leaves
    ''' gsavesearchtext unchanged. Each disease not marked "0" has its description translated and
    ''' lowercased. The lowercased term is then looked up in it, so matching ignores case.
    ''' </summary>
    Public Sub mnFindList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnFindList.Click
        Dim pp, first, tempsearch, temp As String
        Dim testptr As Short
        Dim result2 As Boolean
        pp = gsavesearchtext
        pp = InputBox("Enter what to look for", ggeneraltitle, pp)
        If pp = "" Then Exit Sub
        gsavesearchtext = pp
        Me.Cursor = Cursors.WaitCursor
        tempsearch = LCase(pp)
        result2 = False
        testptr = 1
        Do While illness(testptr) <> ""
            If illness(testptr) <> "0" Then
                temp = LCase(TranslateDescription(illdesc(testptr)))
                ' first is a String, so it holds the InStr position as text. The comparison with 0
                ' converts it back to a number.
                first = InStr(temp, tempsearch)
                If first > 0 Then
                    ' List3 is cleared and the view switched only at the first hit. When nothing
                    ' matches, List3 and the visible list stay as they were.
                    If result2 = False Then
                        List3.Items.Clear()
                        result2 = True
                        gsearchedonlist = "diseases"
                        ' The found diseases are shown in List3, in place of the list on show.
                        List3.Visible = True : List1.Visible = False : List2.Visible = False : List4.Visible = False
                    End If
                    ' The list shows the translated disease name, not the description that
                    ' matched.
                    List3.Items.Add((TranslateDescription(illness(testptr))))
                End If
            End If
            testptr = testptr + 1
        Loop
        If result2 = False Then MsgBox("Not found")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCopy.Click
        ' With nothing selected, the clipboard is left as it was. A clipboard error is reported
        ' to the user.
        On Error GoTo CopyFailed
        If Text1.SelectedText = "" Then Exit Sub
        My.Computer.Clipboard.Clear()
        Clipboard.SetText(Text1.SelectedText)
        Exit Sub
CopyFailed:
        MsgBox("Unable to copy to the clipboard")
    End Sub

    Private Sub mnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPaste.Click
        On Error Resume Next
        ' On Error Resume Next means a clipboard failure is ignored silently. The clipboard text
        ' replaces the selection, or is inserted at the caret when nothing is selected.
        Text1.SelectedText = Clipboard.GetText
    End Sub


    ''' <summary>
    ''' An empty selection leaves the clipboard as it was. A clipboard error is reported and the
    ''' selection is kept.
    ''' </summary>
    Private Sub mnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCut.Click
        On Error GoTo CutFailed
        If Text1.SelectedText = "" Then Exit Sub
        My.Computer.Clipboard.Clear()
        Clipboard.SetText(Text1.SelectedText)
        Text1.SelectedText = ""
        Exit Sub
CutFailed:
        MsgBox("Unable to copy to the clipboard")
    End Sub

    ''' <summary>
    ''' Splits the search text into at most two terms, and a row is listed only when it contains
    ''' both. For example, "chest pain" gives "chest" and "pain", and a row matches when both
    ''' substrings appear in any order. The mode decides what is searched: symptoms go to List4 and
    ''' diseases go to List3.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim listptr, tmpincr As Short
        Dim finalfind, fielddesc, tempsearch, tempsearch2 As String
        Me.Cursor = Cursors.WaitCursor
        tempsearch = LCase(searchtext.Text)
        tempsearch2 = ""
        ' A comma takes precedence over a space. "sore throat, fever" splits into "sore throat"
        ' and "fever", not at the first space.
        tmpincr = InStr(tempsearch, ",")
        If tmpincr = 0 Then tmpincr = InStr(tempsearch, " ")
        If tmpincr > 0 Then
            ' Mid with length 3200 takes the rest of the text after the separator, up to 3200
            ' characters.
            tempsearch2 = Mid(tempsearch, tmpincr + 1, 3200)
            tempsearch = Mid(tempsearch, 1, tmpincr - 1)
            tempsearch = Trim(tempsearch)
            tempsearch2 = Trim(tempsearch2)
        End If
        ' Runs when the symptom lists are on show. Text made only of spaces splits into two empty
        ' terms, and InStr with an empty term returns 1, so every symptom is listed.
        If List4.Visible = True Or List2.Visible = True Then
            If searchtext.Text = "" Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' List4 is cleared first, so repeated searches replace the results and do not pile up.
            List4.Items.Clear()
            listptr = 1
            Do While CombinedSymptoms(listptr) <> ""
                tmpincr = InStr(LCase(CombinedSymptoms(listptr)), tempsearch)
                If tmpincr > 0 Then
                    If tempsearch2 = "" Then
                        List4.Items.Add(CombinedSymptoms(listptr))
                    End If
                    If tempsearch2 <> "" Then
                        tmpincr = InStr(LCase(CombinedSymptoms(listptr)), tempsearch2)
                        If tmpincr > 0 Then List4.Items.Add(CombinedSymptoms(listptr))
                    End If
                End If
                listptr = listptr + 1
            Loop
            List4.Visible = True
            List3.Visible = False
            List2.Visible = False
            List1.Visible = False
        End If
        ' The symptom block above shows List4 and hides List1 and List3. After a symptom search
        ' this test is therefore False, and at most one search runs per click.
        If List1.Visible = True Or List3.Visible = True Then
            If searchtext.Text = "" Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            List3.Items.Clear()
            listptr = 1
            Do While illness(listptr) <> ""
                ' The listed and searched text is gbigone for the same index. This differs from
                ' the menu searches, which list translated illness names.
                finalfind = gbigone(listptr)
                fielddesc = TranslateDescription(GetFieldValue(elements(listptr), "24"))
                ' The first term may match the name or field "24". The second term is tested
                ' against gbigone only. Removed entries ("0") are skipped.
                tmpincr = InStr(LCase(finalfind), tempsearch)
                If tmpincr = 0 Then tmpincr = InStr(LCase(fielddesc), tempsearch)

                If tmpincr > 0 And illness(listptr) <> "0" Then
                    If tempsearch2 = "" Then
                        List3.Items.Add(gbigone(listptr))
                    End If
                    If tempsearch2 <> "" Then
                        tmpincr = InStr(LCase(finalfind), tempsearch2)
                        If tmpincr > 0 Then List3.Items.Add(gbigone(listptr))
                    End If
                End If
                listptr = listptr + 1
            Loop
            List4.Visible = False
            List3.Visible = True
            List2.Visible = False
            List1.Visible = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like mnFindList_Click, but searches seven fields of each entry at once, joined by
    ''' spaces, translated and then lowercased. Because the fields are joined, a term that contains
    ''' a space can match across the end of one field and the start of the next.
    ''' </summary>
    Private Sub findsearchall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findsearchall.Click
        Dim pp, first, temp, tempsearch As String
        Dim testptr As Short
        Dim result2 As Boolean
        pp = gsavesearchtext
        pp = InputBox("Enter what to look for", ggeneraltitle, pp)
        If pp = "" Then Exit Sub
        gsavesearchtext = pp
        Me.Cursor = Cursors.WaitCursor
        tempsearch = LCase(pp)
        result2 = False
        testptr = 1
        Do While illness(testptr) <> ""
            If illness(testptr) <> "0" Then
                ' Every array here is read at the same testptr, so these arrays must stay in step
                ' with illness.
                temp = LCase(TranslateDescription(illness(testptr) & " " & elements(testptr) & " " & diagnosis(testptr) & " " & commoncauses(testptr) & " " & treatment(testptr) & " " & articles(testptr) & " " & patterns(testptr)))
                first = InStr(temp, tempsearch)
                If first > 0 Then
                    If result2 = False Then
                        List3.Items.Clear()
                        result2 = True
                        gsearchedonlist = "diseases"
                        ' The found diseases are shown in List3, in place of the list on show.
                        List3.Visible = True : List1.Visible = False : List2.Visible = False : List4.Visible = False
                    End If
                    List3.Items.Add((TranslateDescription(illness(testptr))))
                End If
            End If
            testptr = testptr + 1
        Loop
        If result2 = False Then MsgBox("Not found")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub datemod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datemod.TextChanged

    End Sub

    ''' <summary>
    ''' Puts the form in the same list mode as Button6_Click, with List1 and Button8 and Button7
    ''' visible. It then refills List1 with a header and the newest entries.
    ''' </summary>
    Private Sub ListLast10EntriesAddedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListLast10EntriesAddedToolStripMenuItem.Click
        List1.Items.Clear()
        Button8.Visible = True
        Button6.Visible = False
        Button9.Visible = False
        Button7.Visible = True
        List1.Visible = True
        List2.Visible = False
        List3.Visible = False
        List4.Visible = False
        Dim gd As Integer
        Dim c, temp As String
        gd = 1
        ' gd ends one past the last filled slot. Slots marked "0" are counted and listed like any
        ' other slot.
        Do While illness(gd) <> ""
            gd = gd + 1
        Loop
        ' Str puts a leading space before a positive number, and that space separates "is" from
        ' the count in the header.
        c = Str(gd)
        temp = "- Last 10 Entries Added (" & _
        "Total entries is" & c & ")"
        List1.Items.Add((temp))
        Dim tempptr As Integer
        ' Walks backward from the newest slot. With 25 entries, gd = 26 and the loop lists slots
        ' 25 down to 16; with fewer than 10 entries it stops at slot 1.
        For tempptr = gd - 1 To Math.Max(gd - 10, 1) Step -1
            temp = TranslateDescription(illness(tempptr))
            List1.Items.Add((temp))
        Next
        Frame5.Visible = False
        Frame4.Visible = True
        List1.Visible = True
    End Sub

    ''' <summary>
    ''' Refuses to run when no entry is selected or the name field is empty. After confirmation it
    ''' removes the entry by setting its illness slot to "0" instead of deleting it. This keeps
    ''' every other index valid, and scans still run on to the first empty slot.
    ''' </summary>
    Private Sub mnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRemove.Click
        If gmaintmaincurptr = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected")
            gmessageboxshown = False
            Exit Sub
        End If
        If entryname.Text = "" Then
            gmessageboxshown = True
            Dim p2 As String = MsgBox("Entry has no name", , ggeneraltitle)
            gmessageboxshown = False
            Exit Sub
        End If
        Dim p As String = MsgBox("Confirm delete", MsgBoxStyle.OkCancel, ggeneraltitle)
        gmessageboxshown = False
        ' Cancel shows a notice and jumps to label 168, which only restores the cursor. The entry
        ' is left in place.
        If p = vbCancel Then Dim p5 As String = MsgBox("Request cancelled", , ggeneraltitle) : GoTo 168
        illness(gmaintmaincurptr) = "0"
        gmessageboxshown = True
        MsgBox("Removed")
        ' gdatabaseupdated records that the data has changed since it was loaded.
        gdatabaseupdated = True
        gmessageboxshown = False
        ' Returns the form to new-entry state. With the pointer at 0, a second Remove reports that
        ' no entry is selected.
        gmaintmaincurptr = 0
        gmaintnewentry = True
        gclickedinfield = ""
        Call ClearFields()
        Call SetLabelBackground()
        labdescription.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
        gmaintmainfieldname = "description"
        Call EraseGlobalTemps()
        Text2.Text = ""
        entryname.Focus()
        Exit Sub
168:
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' An empty Text1 gets the prefix on its own. Otherwise the prefix is inserted at the caret and
    ''' any selected text is kept, because only SelectionStart is used. For example, "abc" with the
    ''' caret after "a" becomes "a" followed by the prefix and then "bc".
    ''' </summary>
    Private Sub AdvisoryMessageF7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvisoryMessageF7ToolStripMenuItem.Click
        Dim temp2 As String
        Dim i As Int32

        If Text1.Text = "" Then
            Text1.Text = "Advisory message: "
            Exit Sub
        End If
        If Text1.Text <> "" Then
            i = Text1.TextLength
            temp2 = Mid(Text1.Text, 1, Text1.SelectionStart)
            ' Both Mid calls read SelectionStart before the new text is assigned. Mid with length
            ' 32000 takes the rest of the text, up to 32000 characters.
            Text1.Text = temp2 & "Advisory message: " & Mid(Text1.Text, (Text1.SelectionStart) + 1, 32000)
        End If

        ' The caret moves to the end and the box scrolls to it.
        Text1.SelectionStart = Text1.TextLength
        Text1.ScrollToCaret()


    End Sub

    ''' <summary>
    ''' Sets the title and database name globals, then shows the Databank form.
    ''' </summary>
    Private Sub mnfields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnfields.Click
        gwantdoctitle = "DISEASE ENTRY - Specific Fields"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    ''' <summary>
    ''' Explains the text selected in Text1. If nothing is selected there and Text3 is visible, it
    ''' uses the selection in Text3 instead. The result is passed to Form13 through globals:
    ''' globalsavetemp3 carries the explanation and globalsavetemp2 the uppercased gactualterm.
    ''' </summary>
    Private Sub mnexplain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnexplain.Click
        Dim temp, findtxt As String
        Dim searchpos As Long
        Me.Cursor = Cursors.WaitCursor
        gcurkeyword = ""
        nl = vbCrLf
        findtxt = Text1.SelectedText
        If findtxt = "" And Text3.Visible = True Then
            findtxt = Text3.SelectedText
        End If
        findtxt = Trim(findtxt)
        globalsavetemp1 = findtxt
        If findtxt = "" Then
            MsgBox("First mark a word or phrase by placing mouse pointer before word, then while holding the left mouse button drag the mouse pointer to the end, then select this option." & _
            " Note that if the dictionary is not already loaded then it will be loaded first which takes a bit of time prior.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' A term of four characters or fewer is first looked up as "(term)" in the current entry's
        ' description, illdesc(patternpointer). If found, the user sees the surrounding text and
        ' may stop before the dictionary lookup.
        If Len(findtxt) <= 4 Then
            temp = "(" & findtxt & ")"
            searchpos = InStr(illdesc(patternpointer), temp)
            If searchpos > 0 Then
                ' The 60 characters of context start up to 50 before the match. For a match at
                ' position 120 it shows characters 70 to 129. For a match at 30 it starts at 1.
                If searchpos > 50 Then searchpos = searchpos - 50 Else searchpos = 1
                Dim temp2, temp32 As String
                temp2 = Mid(illdesc(patternpointer), searchpos, 60)
                temp2 = TranslateDescription(temp2)
                temp32 = temp & " found in this entry in such a way as to suggest this may be valid for this entry only. The actual phrase found: ..." & temp2 & "....  Continue search for an explantion in the dictionary and other knowledge pools or cancel?"
                If (MsgBox((temp32), vbOKCancel, ggeneraltitle)) = MsgBoxResult.Cancel Then Me.Cursor = Cursors.Default : Exit Sub
            End If
        End If
        globalsavetemp1 = ""
        globalsavetemp2 = ""
        globalsavetemp3 = ""
        Me.Cursor = Cursors.WaitCursor

        Dim expos1 As Int32

        Dim p As Int32
        p = 0
        ' GetExplanation gets 1 when Label15 reads "Symptoms/Signs" and 0 otherwise.
        If Label15.Text = "Symptoms/Signs" Then p = 1
        temp = GetExplanation(p, findtxt)
        If temp = "" Then
            Dim p5 As String = MsgBox("No explanation found")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        globalsavetemp1 = ""
        globalsavetemp2 = UCase(gactualterm)
        ' Everything from "USEPICTURE(" onward is cut off before the text is handed on.
        expos1 = InStr(1, temp, "USEPICTURE(")
        If expos1 > 0 Then
            temp = Mid(temp, 1, expos1 - 1)
        End If
        globalsavetemp3 = temp
        gform9help = 1
        ghelpcalled = 1
        Form13.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Appends the chosen file path to the images field, separated by a comma. Cancelling the
    ''' dialog leaves the field unchanged. FilterIndex 1 selects the all-files filter.
    ''' </summary>
    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        Me.Cursor = Cursors.WaitCursor

        Dim OpenFileDialog As New System.Windows.Forms.OpenFileDialog()
        OpenFileDialog.InitialDirectory = "c:\"
        OpenFileDialog.Filter = "All Files (*.*)|*.*|Data Files (*.jpg)|*.jpg"
        OpenFileDialog.FilterIndex = 1
        OpenFileDialog.RestoreDirectory = True

        If OpenFileDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Me.Cursor = Cursors.Default : Exit Sub
        If images.Text = "" Then
            images.Text = OpenFileDialog.FileName
        Else
            images.Text = images.Text & "," & OpenFileDialog.FileName
        End If
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub entryname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub conclusivesymps_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conclusivesymps.TextChanged
        ' The global is updated on every change, so it always matches the field.
        gconclusivesymps = conclusivesymps.Text
    End Sub

    Private Sub conclusivesymps2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles conclusivesymps2.TextChanged
        gconclusivesymps2 = conclusivesymps2.Text
    End Sub

    ''' <summary>
    ''' gundo works as a stack of up to 50 saved texts. The scan stops at the first empty slot or at
    ''' i = 51, and then steps back to the newest filled slot. gundoactive is True only while Text1
    ''' is being restored.
    ''' </summary>
    Private Sub mnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnUndo.Click
        Dim i As Short
        gundoactive = True
        i = 1
        Do While gundo(i) <> "" And i < 51
            i = i + 1
        Loop
        If i > 1 Then i = i - 1
        If gundo(i) <> "" Then
            ' If the newest entry equals the current text, the one below it is used. With slots 1
            ' to 3 filled and slot 3 equal to Text1, the scan stops at 4, steps back to 3 and then
            ' to 2. Slot 2 is restored and emptied, and slot 3 stays.
            If gundo(i) = Text1.Text And i > 2 Then i = i - 1
            Text1.Text = gundo(i)
            gundo(i) = ""
        End If
        gundoactive = False
    End Sub

    Private Sub Text4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Switches to the List1 view, showing Button8 and Button7 and hiding Button6 and Button9.
    ''' Button7_Click does the exact reverse.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Cursor = Cursors.WaitCursor
        Button8.Visible = True
        Button6.Visible = False
        Button9.Visible = False
        Button7.Visible = True
        List1.Visible = True
        List2.Visible = False
        List3.Visible = False
        List4.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switches to the List2 view, showing Button6 and Button9. This is the reverse of
    ''' Button6_Click.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Cursor = Cursors.WaitCursor
        Button8.Visible = False
        Button6.Visible = True
        Button9.Visible = True
        Button7.Visible = False
        List1.Visible = False
        List2.Visible = True
        List3.Visible = False
        List4.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Text3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub baby_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles baby.CheckedChanged
    End Sub

    Private Sub pregnancy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pregnancy.CheckedChanged
    End Sub

    Private Sub images_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub category_GotFocus1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Drops ListBox1 below the category field, aligned to its right edge, and fills it from
    ''' condcategory. gcurrentfocusedkeyword records that the list belongs to category. Each click
    ''' toggles visibility, and the list is refilled even when it is being hidden.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim ddd As Integer
        gcurrentfocusedkeyword = "category"
        ListBox1.Top = category.Bottom + 5
        ListBox1.Left = category.Right - ListBox1.Width
        ListBox1.Items.Clear()
        ddd = 1
        Do While condcategory(ddd) <> ""
            ListBox1.Items.Add(condcategory(ddd))
            ddd = ddd + 1
        Loop
        If ListBox1.Visible = False Then ListBox1.Visible = True Else ListBox1.Visible = False
        Command7.Focus()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim ddd As Integer
        ' Does nothing while gmainttypical is empty. Otherwise ParseUsingComma runs on it with
        ' line breaks removed, and ListBox1 is filled from the word array below the strong field.
        If gmainttypical = "" Then Exit Sub
        Dim result As String = ParseUsingComma(RemoveCRLF(gmainttypical))
        gcurrentfocusedkeyword = "strong"
        ListBox1.Top = strong.Bottom + 5
        ListBox1.Left = strong.Right - ListBox1.Width
        ListBox1.Items.Clear()
        ddd = 1
        Do While word(ddd) <> ""
            ListBox1.Items.Add(word(ddd))
            ddd = ddd + 1
        Loop
        If ListBox1.Visible = False Then ListBox1.Visible = True Else ListBox1.Visible = False
        Command7.Focus()
    End Sub

    Private Sub requiredor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' A second click only hides ListBox2. The keyword is set only when the list is being
        ' shown.
        If ListBox2.Visible = True Then ListBox2.Visible = False : Exit Sub
        gcurrentfocusedkeyword = "especially"
        ListBox2.Visible = True
    End Sub

    Private Sub strong_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub category_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub especiallyrelevant_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ' A pick is acted on only while ListBox2 was opened for the especiallyrelevant field. It
        ' is then appended with a comma, the list is hidden and focus returns to entryname.
        If gcurrentfocusedkeyword = "especially" Then
            If especiallyrelevant.Text = "" Then
                especiallyrelevant.Text = ListBox2.SelectedItem
            Else
                especiallyrelevant.Text = especiallyrelevant.Text + "," + ListBox2.SelectedItem
            End If
            ListBox2.Visible = False
            entryname.Focus()
        End If
    End Sub

    Private Sub suddenonset_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub hiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hiv.CheckedChanged
    End Sub

    ''' <summary>
    ''' Takes the first item of the comments/referral field as the wanted address. Line breaks are
    ''' removed, the text is trimmed and cut at the first comma, so "site text, note" yields "site
    ''' text". The flag and StartupForm.TopMost are set only when Text4 is not empty.
    ''' </summary>
    Private Sub GotoURLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GotoURLToolStripMenuItem.Click
        If Text4.Text = "" Then
            MsgBox("The URL must be in the comments/referral field. You need to have an active Internet connection.")
        End If
        If Text4.Text <> "" Then
            gentrytobrowserfromdisease = True
            gwantedurl = RemoveCRLF(Text4.Text)
            gwantedurl = Trim(gwantedurl)
            Dim comp As Int32
            comp = InStr(gwantedurl, ",")
            If comp > 0 Then gwantedurl = Mid(gwantedurl, 1, comp - 1)
            gwantedurl = Trim(gwantedurl)
            Me.Cursor = Cursors.WaitCursor
            StartupForm.TopMost = True

        End If
    End Sub

    Private Sub requiredand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub drugreaction_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles drugreaction.CheckedChanged
    End Sub

    Private Sub environment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles environment.CheckedChanged
    End Sub

    Private Sub children_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles children.CheckedChanged
    End Sub

    Private Sub adjustment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub likelyfemale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles likelyfemale.CheckedChanged
    End Sub

    Private Sub unlikely_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
