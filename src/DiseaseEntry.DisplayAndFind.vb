' Builds a read-only view of the selected disease record in Text3, and supports searching and
' editing text in Text1 on the entry form. Command7 uses gmaintmaincurptr as the index into the
' shared record arrays. It turns each section into flag/text pairs in usertext3 and usertext4
' through FormRichTestBoxArray, then appends them under upper-case headings. Find and find-next
' share gsavesearchtext and glastoffeset, so find-next continues after the last match. Every
' change to Text1 is copied into the gmaint global named by gmaintmainfieldname and, unless
' gundoactive is set, pushed onto gundo.
Partial Public Class DiseaseEntry
    Inherits System.Windows.Forms.Form
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox

    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        ' A zero pointer stops the method before any array is indexed. gmessageboxshown is raised
        ' only while the dialog is open.
        If gmaintmaincurptr = 0 Then 'ensure entry corresponding to record is present for searching
            gmessageboxshown = True
            MsgBox("No entry has been selected")
            gmessageboxshown = False
            Exit Sub
        End If
        ' patternpointer is the single index used for every section array below and for
        ' PreparePatternDisplay, so all sections come from the same record.
        patternpointer = gmaintmaincurptr
        Text3.Text = ""
        'UPGRADE_WARNING: Screen property Screen.MousePointer has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        Cursor = Cursors.WaitCursor
        Text = "Diseases and Medical Conditions (F3 to close)"

        Dim save, templine, temp As String
        Dim temp1 As Short

        ' Field "26" fills the Typical Presentation section. The loop reads word(1), word(2) and
        ' so on until the first empty slot. For example, items "fever" and "cough" give the
        ' heading, a blank line, "   fever", then "   cough" on the next line.
        templine = GetFieldFromMain(elements(patternpointer), "26")
        If templine <> "" Then
            templine = TranslateDiagCode(templine)
            Text3.Text = "Typical Presentation"
            'UPGRADE_WARNING: Couldn't resolve default property of object ParseUsingComma(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            temp = ParseUsingComma(templine)
            temp1 = 1
            While word(temp1) <> ""
                save = "   " & word(temp1)
                ' Only the first item gets two newlines, which leaves a blank line between the
                ' heading and the list.
                If temp1 = 1 Then
                    Text3.Text = Text3.Text & nl & nl & save
                Else
                    Text3.Text = Text3.Text & nl & save
                End If
                temp1 = temp1 + 1
            End While
        End If

        ' The Possible Presentations heading starts Text3 directly when the typical section was
        ' empty; otherwise it follows a blank line.
        If patterns(patternpointer) <> "" Then
            templine = TranslateDescription(patterns(patternpointer))
            templine = TranslateDiagCode(templine)
            If Text3.Text = "" Then
                Text3.Text = "Possible Presentations"
            Else
                Text3.Text = Text3.Text & nl & nl & "Possible Presentations"
            End If
            'UPGRADE_WARNING: Couldn't resolve default property of object ParseUsingComma(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            temp = ParseUsingComma(templine)
            temp1 = 1
            While word(temp1) <> ""
                save = "   " & word(temp1)
                If temp1 = 1 Then
                    Text3.Text = Text3.Text & nl & nl & save
                Else
                    Text3.Text = Text3.Text & nl & save
                End If
                temp1 = temp1 + 1
            End While
        End If
        Text3.Text = Text3.Text & nl & nl

        ' Frame5 is hidden before the long text sections are built.
        Frame5.Visible = False

        Dim disdiag, randomtext, d1, treatments, causestext, articlestext As String
        Dim templine2 As String
        Dim save2 As String
        ' The same tab string is passed to FormatViewSingleSpace for every section, so all
        ' sections are formatted alike.
        templine2 = vbTab
        d1 = TranslateDescription(illness(patternpointer))
        randomtext = TranslateDescription(illdesc(patternpointer))
        randomtext = FormatViewSingleSpace(randomtext, templine2)

        disdiag = TranslateDescription(diagnosis(patternpointer))
        disdiag = FormatViewSingleSpace(disdiag, templine2)

        Call PreparePatternDisplay(patternpointer)
        treatments = TranslateDescription(treatment(patternpointer))
        treatments = FormatViewSingleSpace(treatments, templine2)

        causestext = TranslateDescription(commoncauses(patternpointer))
        causestext = FormatViewSingleSpace(causestext, templine2)

        articlestext = articles(patternpointer)
        articlestext = TranslateDescription(articlestext)
        articlestext = FormatViewSingleSpace(articlestext, templine2)

        nl = vbCrLf
        'UPGRADE_WARNING: Couldn't resolve default property of object FormRichTestBoxArray(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        save = FormRichTestBoxArray(randomtext)
        temp1 = 1
        While usertext3(temp1) <> ""
            If usertext3(temp1) = "n" Then
                ' The description block is the only one that can begin an empty Text3 without a
                ' leading newline.
                If Text3.Text = "" Then
                    Text3.Text = usertext4(temp1)
                Else
                    Text3.Text = Text3.Text & nl & usertext4(temp1)
                End If
            End If
            If usertext3(temp1) = "b" Then
                ' Entries flagged "b" are the title text found by FormRichTestBoxArray and are
                ' written in upper case; entries flagged "n" are written unchanged.
                Text3.Text = Text3.Text & nl & UCase(usertext4(temp1))
            End If
            temp1 = temp1 + 1
        End While

        'additional textbox diagnosis

        If disdiag <> "" Then
            ' Each later section starts with three newlines and an upper-case heading. It is
            ' written only when its text is non-empty after translation and formatting.
            Text3.Text = Text3.Text & nl & nl & nl & UCase("Diagnosis") & nl
            'UPGRADE_WARNING: Couldn't resolve default property of object FormRichTestBoxArray(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            save = FormRichTestBoxArray(disdiag)
            temp1 = 1
            While usertext3(temp1) <> ""
                If usertext3(temp1) = "n" Then Text3.Text = Text3.Text & nl & usertext4(temp1)
                If usertext3(temp1) = "b" Then
                    Text3.Text = Text3.Text & nl & UCase(usertext4(temp1))
                End If
                temp1 = temp1 + 1
            End While
        End If
        'additional textbox treatment

        If treatments <> "" Then
            Dim position As Integer
            ' Treatment text is cut at the picture marker, so "Rest<$%$PICTURE>img" becomes
            ' "Rest". If only spaces remain, the trim leaves it empty and the second check skips
            ' the section.
            position = InStr(treatments, "<$%$PICTURE>")
            If position > 0 Then treatments = Mid(treatments, 1, position - 1)
            treatments = Trim(treatments)
        End If

        If treatments <> "" Then
            Text3.Text = Text3.Text & nl & nl & nl & UCase("Treatment/Outcome") & nl
            'UPGRADE_WARNING: Couldn't resolve default property of object FormRichTestBoxArray(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            save = FormRichTestBoxArray(treatments)
            temp1 = 1
            While usertext3(temp1) <> ""
                If usertext3(temp1) = "n" Then
                    Text3.Text = Text3.Text & nl & usertext4(temp1)
                End If
                If usertext3(temp1) = "b" Then
                    Text3.Text = Text3.Text & nl & UCase(usertext4(temp1))
                End If
                temp1 = temp1 + 1
            End While
        End If


        'additional textbox clinical notes

        If causestext <> "" Then
            ' Unlike the other sections, this heading is appended after the text has been split.
            ' The result is the same, because the split only fills usertext3 and usertext4.
            save2 = causestext
            'UPGRADE_WARNING: Couldn't resolve default property of object FormRichTestBoxArray(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            save = FormRichTestBoxArray(save2)
            Text3.Text = Text3.Text & nl & nl & nl & UCase("Causes and Associations") & nl
            temp1 = 1
            While usertext3(temp1) <> ""
                If usertext3(temp1) = "n" Then
                    Text3.Text = Text3.Text & nl & usertext4(temp1)
                End If
                If usertext3(temp1) = "b" Then
                    Text3.Text = Text3.Text & nl & UCase(usertext4(temp1))
                End If
                temp1 = temp1 + 1
            End While
        End If

        ' additional textbox history risk factors

        templine = GetFieldFromMain(elements(patternpointer), "28")
        ' Field "28" gets the same translate, format and split steps as the other sections before
        ' it goes under the History/Risk Factors heading.
        If templine <> "" Then
            save2 = TranslateDescription(templine)
            save2 = FormatViewSingleSpace(save2, templine2)
            'UPGRADE_WARNING: Couldn't resolve default property of object FormRichTestBoxArray(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            save = FormRichTestBoxArray(save2)
            Text3.Text = Text3.Text & nl & nl & nl & UCase("History/Risk Factors") & nl
            temp1 = 1
            While usertext3(temp1) <> ""
                If usertext3(temp1) = "n" Then
                    Text3.Text = Text3.Text & nl & usertext4(temp1)
                End If
                If usertext3(temp1) = "b" Then
                    Text3.Text = Text3.Text & nl & UCase(usertext4(temp1))
                End If
                temp1 = temp1 + 1
            End While
        End If

        'additional textbox articles
        If articlestext <> "" Then
            Text3.Text = Text3.Text & nl & nl & nl & UCase("Articles/Additional Information") & nl
            'UPGRADE_WARNING: Couldn't resolve default property of object FormRichTestBoxArray(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            save = FormRichTestBoxArray(articlestext)
            temp1 = 1
            While usertext3(temp1) <> ""
                If usertext3(temp1) = "n" Then
                    Text3.Text = Text3.Text & nl & usertext4(temp1)
                End If
                If usertext3(temp1) = "b" Then
                    Text3.Text = Text3.Text & nl & UCase(usertext4(temp1))
                End If
                temp1 = temp1 + 1
            End While
        End If
        ' Text3 is made visible only after all sections are appended, and the wait cursor is
        ' cleared.
        Text3.Visible = True
        'UPGRADE_WARNING: Screen property Screen.MousePointer has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prompts for search text, prefilled with the last search. Both the text and the pattern are
    ''' upper-cased before a binary InStr, so matching ignores case. For example, "fever" in "Acute
    ''' Fever" is found at position 7, which selects characters 6 to 10.
    ''' </summary>
    Sub mnfindmark_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnfindmark.Click
        Dim msg, templine, temp As String
        Dim spos As Integer
        temp = gsavesearchtext
        temp = InputBox("Enter what to look for", ggeneraltitle, temp)
        If temp <> "" Then
            templine = UCase(temp)
            ' When Text1 is hidden, no search runs. The text is still saved and glastoffeset is
            ' reset to 0, so find-next then starts from the beginning.
            If Text1.Visible = True Then
                spos = InStr(1, UCase(Text1.Text), templine, CompareMethod.Binary)
                If spos = 0 Then
                    msg = "Search words not found"
                    gmessageboxshown = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object msg. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    MsgBox(msg)
                    gmessageboxshown = False
                End If
                Text1.Focus()
                If spos > 0 Then
                    ' InStr positions start at 1 and SelectionStart starts at 0, hence the minus
                    ' one.
                    Text1.SelectionStart = spos - 1
                    Text1.SelectionLength = Len(temp)
                End If
            End If
            gsavesearchtext = temp
            ' The 1-based match position is kept so find-next can begin one character after it.
            glastoffeset = spos
        End If
    End Sub
    ''' <summary>
    ''' Repeats the saved search from one past the last match, ignoring case as find does. With
    ''' matches at 7 and 20, find selects 7 and find-next selects 20.
    ''' </summary>
    Sub mnfindnext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnfindnext.Click
        Dim msg, templine, temp As String
        Dim spos As Integer
        temp = gsavesearchtext
        If temp <> "" Then
            templine = UCase(temp)
            spos = InStr(glastoffeset + 1, UCase(Text1.Text), templine, 0)
            ' On a miss, glastoffeset is left unchanged, so pressing find-next again gives the
            ' same message rather than wrapping around.
            If spos = 0 Then
                msg = "Search words not found"
                gmessageboxshown = True
                'UPGRADE_WARNING: Couldn't resolve default property of object msg. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                MsgBox(msg)
                gmessageboxshown = False
                Exit Sub
            End If
            Text1.Focus()
            Text1.SelectionStart = spos - 1
            Text1.SelectionLength = Len(temp)
            glastoffeset = spos
        End If
    End Sub
    Sub mnnewentry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnnewentry.Click
        Dim result As String
        ' Confirmation is asked only when a record is loaded. MsgBox returns 1 for OK and 2 for
        ' Cancel, and the result is compared as a number after CStr.
        If gmaintmaincurptr <> 0 Then
            gmessageboxshown = True
            result = CStr(MsgBox("Confirm new entry (data in existing fields will be erased)", MsgBoxStyle.OkCancel, ggeneraltitle))
            gmessageboxshown = False
            If CDbl(result) = 2 Then
                MsgBox("Request cancelled")
                Exit Sub
            End If
        End If
        ' Clears the loaded-record pointer and the undo history, so undo cannot bring back text
        ' from the previous record.
        gmaintmaincurptr = 0
        gmaintnewentry = True
        gclickedinfield = ""
        Array.Clear(gundo, 0, gundo.Length)        'clear undo array
        Call ClearFields()
        SetLabelBackground()
        labdescription.BackColor = ColorTranslator.FromOle(WHITE)
        ' Starting on "description" means the first edits to Text1 are routed to gmaintilldesc by
        ' Text1_TextChanged.
        gmaintmainfieldname = "description"

        EraseGlobalTemps()

        Dim result1 As String
        ' The modified-date field is set to today in long date format.
        result1 = FormatDateTime(Now, DateFormat.LongDate)
        datemod.Text = result1
        entryname.Focus()
    End Sub
    Sub mnOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOverview.Click
        ' The title and database name globals are set before Databank is shown.
        gwantdoctitle = "DISEASES AND MEDICAL CONDITIONS"
        'UPGRADE_WARNING: Screen property Screen.MousePointer has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub
    ''' <summary>
    ''' Splits text at each "&amp;&amp;Title '...'" marker into alternating "n" and "b" entries in
    ''' usertext3 and usertext4. For example, "Intro&amp;&amp;Title 'Signs'Rest" gives (n,"Intro"),
    ''' (b,"Signs"), (n,"Rest"). Text with no marker gives a single "n" entry.
    ''' </summary>
    Private Function FormRichTestBoxArray(ByVal textdata As String) As Object
        Dim retarray As String = ""
        'convert string to array
        Dim counter, pos1, pos2, pos3, pos0 As Short
        Dim first, temp, second, level, starl, position As String
        Dim stillsearch As Boolean

        stillsearch = True
        counter = 1
        temp = textdata
        ' Both arrays are cleared first, so callers stop at the first empty flag after the new
        ' entries.
        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)
        usertext3(1) = "n"
        usertext4(1) = temp
        pos2 = InStr(temp, "&&Title '")
        Do While pos2 > 0 And stillsearch = True
            stillsearch = False
            first = Mid(temp, 1, pos2 - 1)
            ' Nine characters skip the marker itself, so second begins just after its opening
            ' apostrophe.
            second = Mid(temp, pos2 + 9, 32000)
            pos1 = InStr(second, "'")
            pos3 = InStr(second, "''")
            ' If the first apostrophe starts a doubled pair, the search for the closing apostrophe
            ' resumes after the pair. In "Child''s'x" this skips to position 9, so the title
            ' becomes "Child''s".
            If pos1 > 0 And pos1 = pos3 Then
                pos1 = InStr(pos1 + 2, second, "'")
            End If
            ' Without a closing apostrophe the loop ends. The text from the marker onward then
            ' stays in the last "n" entry.
            If pos1 > 0 Then
                stillsearch = True
                level = Mid(second, pos1 + 1, 32000)
                second = Mid(second, 1, pos1 - 1)

                usertext3(counter) = "n"
                usertext4(counter) = first
                usertext3(counter + 1) = "b"
                usertext4(counter + 1) = second
                'new displaying definitions
                pos0 = InStr(usertext4(counter + 1), "''")
                ' The first doubled apostrophe in a title is collapsed to one, so "Child''s" is
                ' shown as "Child's".
                If pos0 > 0 Then
                    starl = Mid(usertext4(counter + 1), 1, pos0 - 1)
                    position = Mid(usertext4(counter + 1), pos0 + 1, 32000)
                    usertext4(counter + 1) = starl & position
                End If
                usertext3(counter + 2) = "n"
                usertext4(counter + 2) = level
                ' The text after the title becomes the last "n" entry. The next pass splits it and
                ' overwrites that same slot with the part before the next marker.
                temp = usertext4(counter + 2)
                counter = counter + 2
            End If
            pos2 = InStr(temp, "&&Title '")
        Loop

        Return retarray

    End Function
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged

        ' While checkbox is 1 the handler does nothing, so text set then is neither copied to a
        ' field global nor added to undo.
        If checkbox = 1 Then Exit Sub
        Dim undonumber, netlen As Integer
        Dim templine As String
        templine = ""

        ' Edits with no loaded record, no new entry and no pattern pointer are refused with a
        ' message. The typed text stays in the box.
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected and this does not appear to be a new entry")
            gmessageboxshown = False
            Exit Sub
        End If
        If gmaintenancemode = True Then
            netlen = Len(Text1.Text)
            Label26.Text = "Chars:" & Str(netlen)
        End If

        ' The current field name decides which global receives the text. A name not listed here is
        ' copied nowhere.
        If gmaintmainfieldname = "description" Then gmaintilldesc = Text1.Text
        If gmaintmainfieldname = "pattern" Then gmaintillpat = Text1.Text
        If gmaintmainfieldname = "diagnosis" Then gmaintilldiag = Text1.Text
        If gmaintmainfieldname = "treatment" Then gmaintilltreat = Text1.Text
        If gmaintmainfieldname = "articles" Then gmaintillarticles = Text1.Text
        If gmaintmainfieldname = "medication" Then gmaintilldrugs = Text1.Text
        If gmaintmainfieldname = "causes" Then gmaintillcauses = Text1.Text
        If gmaintmainfieldname = "incidence" Then gmaintincidence = Text1.Text
        If gmaintmainfieldname = "other names" Then gmaintsynonyms = Text1.Text
        If gmaintmainfieldname = "typical" Then gmainttypical = Text1.Text
        If gmaintmainfieldname = "differential" Then gmaintdifferential = Text1.Text
        If gmaintmainfieldname = "legal" Then gmaintlegals = Text1.Text
        If gmaintmainfieldname = "incidence details" Then gmaintincdetails = Text1.Text

        gclickedinfield = "text1"

        ' Typical and pattern texts are joined with a comma when both are present, so "fever" and
        ' "rash" become "fever,rash" before parsing.
        If gmaintmainfieldname = "typical" Or gmaintmainfieldname = "pattern" Then
            Dim temps As String = ""
            If gmainttypical <> "" Then
                temps = gmainttypical
            End If
            If gmainttypical <> "" And gmaintillpat <> "" Then
                temps = gmainttypical & "," & gmaintillpat
            End If
            If gmainttypical = "" And gmaintillpat <> "" Then
                temps = gmaintillpat
            End If
            'UPGRADE_WARNING: Couldn't resolve default property of object ParseUsingComma(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            templine = ParseUsingComma(RemoveCRLF(temps))
            Dim temps3 As String = strong.Text
        End If

        ' Each change goes into the first empty gundo slot. Once slots 1 to 50 are filled, slot 51
        ' is overwritten on every change, so gundo must allow index 51.
        If gundoactive = False Then
            undonumber = 1
            While gundo(undonumber) <> "" And undonumber < 51
                undonumber = undonumber + 1
            End While
            gundo(undonumber) = Text1.Text
        End If
    End Sub
    Private Sub Text1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.DoubleClick

        ' Double-clicking an empty box fills it with the entry name in upper case. In all cases
        ' the caret is placed at the end.
        If (Text1.Text = "") And (entryname.Text <> "") Then
            Text1.Text = UCase(entryname.Text)
        End If

        Text1.SelectionStart = Len(Text1.Text) + 1

    End Sub
    Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub Picture1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command8.Click
        Dim error1 As Short
        Dim templine2, msg As String
        ' Any runtime error while loading sets error1 and continues. A failed load therefore shows
        ' the same "not found" message as an empty path from LoadAPicture.
        On Error GoTo L0
        Cursor = Cursors.WaitCursor
        templine2 = LoadAPicture(gshowpicture)
        If templine2 <> "" Then ShowImage(Picture1, System.Drawing.Image.FromFile(templine2))
        If error1 = 1 Or templine2 = "" Then
            msg = "Picture path " & gshowpicture & " not found"
            'UPGRADE_WARNING: Couldn't resolve default property of object msg. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            MsgBox(msg)
            Cursor = Cursors.Default
            Exit Sub
        End If
        Cursor = Cursors.Default
        ' The picture dialog opens only after the image has loaded into Picture1.
        PictureShow.ShowDialog()
        Exit Sub
L0:
        error1 = 1
        Resume Next
    End Sub
    Private Sub insertu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insertu.Click
        Dim front2 As String
        'UPGRADE_WARNING: Couldn't resolve default property of object netlen. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Dim back2 As String
        Dim netlen As Integer
        ' An empty box receives just the character with code 181.
        If Text1.Text = "" Then
            Text1.Text = ChrW(181)
            Exit Sub
        End If
        If Text1.Text <> "" Then
            netlen = Text1.TextLength
            ' The text is split at the caret and the character goes between the halves. For
            ' example, "5g" with the caret at 1 becomes "5", the character, then "g". Setting
            ' Text1.Text fires Text1_TextChanged, so the insert is copied and recorded for undo.
            front2 = Mid(Text1.Text, 1, Text1.SelectionStart)
            back2 = Mid(Text1.Text, Text1.SelectionStart + 1, 32000)
            Text1.Text = front2 & ChrW(181) & back2
        End If
        Text1.ScrollToCaret()
    End Sub
    Private Sub mnapply1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnapply1.Click
        Dim front2 As String
        'UPGRADE_WARNING: Couldn't resolve default property of object netlen. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Dim back2 As String
        Dim netlen As Integer
        ' Inserts the fixed phrase at the caret in the same way as insertu. This version then
        ' moves the caret to the end of the text.
        If Text1.Text = "" Then Text1.Text = "May only apply when patient history includes: " : Exit Sub
        If Text1.Text <> "" Then
            netlen = Text1.TextLength
            front2 = Mid(Text1.Text, 1, Text1.SelectionStart)
            back2 = Mid(Text1.Text, Text1.SelectionStart + 1, 32000)
            Text1.Text = front2 & "May only apply when patient history includes: " & back2
            Text1.SelectionStart = Len(Text1.Text)
        End If
        Text1.ScrollToCaret()
    End Sub
    Private Sub List2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.SelectedIndexChanged
        'UPGRADE_WARNING: Couldn't resolve default property of object List2.SelectedItem. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gselectedsymptom = CStr(List2.SelectedItem)
    End Sub
    Private Sub advanced_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim temp As String
        ' The item comes from List2 when it is visible, otherwise from List4. It is trimmed and
        ' passed through ImproveFormat; if nothing is left, nothing is added.
        gaddtodisplayname = "display" 'reposition to top
        If List2.Visible = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object List2.SelectedItem. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            temp = CStr(List2.SelectedItem)
        Else
            'UPGRADE_WARNING: Couldn't resolve default property of object List4.SelectedItem. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            temp = CStr(List4.SelectedItem)
        End If
        temp = Trim(temp)
        'UPGRADE_WARNING: Couldn't resolve default property of object ImproveFormat(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        temp = ImproveFormat(temp)
        temp = Trim(temp)
        If temp = "" Then Exit Sub
        Dim checkit, ques, temp2 As String
        Dim Response As Short
        ' CHECK IF RESULT ALREADY EXISTS AS PART OF TYPICAL

        checkit = gmainttypical & "," & gmaintillpat
        ' This is a binary, case-sensitive substring check against the typical and pattern texts.
        ' "rash" therefore also matches inside "skin rash", which is why the prompt says "may".
        Response = InStr(1, checkit, temp, 0)

        If Response <> 0 Then
            ques = "Symptom/Sign may already be part of display. Do you wish to include?"
            gmessageboxshown = True
            temp2 = CStr(MsgBox(ques, MsgBoxStyle.YesNo))
            gmessageboxshown = False
            ' MsgBox returns 7 for No, which cancels the add.
            If CDbl(temp2) = 7 Then Exit Sub
        End If

        If Text1.Text = "" Then Text1.Text = temp : Exit Sub

        ' Items are appended comma-separated, so "fever" plus "rash" gives "fever,rash", the same
        ' form that Text1_TextChanged joins and parses.
        Text1.Text = Text1.Text & "," & temp

    End Sub
End Class
