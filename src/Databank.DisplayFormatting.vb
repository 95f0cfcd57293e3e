' Handlers and helpers for a record-browsing form: a title search box filters List1, menu searches
' scan record text for side effects or disease mentions, and two builders lay the nine patient
' fields and their headers out as a full page. Text1_TextChanged is the hub for editing: it keeps
' a medication history in usertext3, copies the text into the gpatsfield variable picked by
' gmaintmainfieldname, and appends each new text to the gundo array that mnundo_Click replays. The
' gundoactive flag must be raised while undo writes Text1, or that write would be logged again as
' a new undo step. ReloadProcedures rebuilds gbigonedata and gbigonetitle from DiagnosisFile and
' fills the parallel usertext6/userflags keyword arrays that the search box reads for the
' procedures database.
Option Strict Off
Option Explicit On
Partial Class Databank
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region 

    ''' <summary>
    ''' Finds the last filled undo slot and restores it into Text1. The scan starts at 1 and stops
    ''' at the first empty slot, then steps back one. If that slot already equals the current text
    ''' and k is above 2, the slot before it is used instead. For example, with slots "a", "ab",
    ''' "abc" and Text1 showing "abc", k stops at 4, drops to 3, matches the text and drops to 2, so
    ''' Text1 becomes "ab" and slot 2 is emptied.
    ''' </summary>
    Public Sub mnundo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnundo.Click
        ' Raised first so that the Text1 change below does not append a new undo entry in
        ' Text1_TextChanged.
        gundoactive = True
        Dim k As Short = 1
        ' Stops at the first empty slot, or after k passes 50, so k ends one past the last filled
        ' entry.
        Do Until gundo(k) = "" Or k > 50
            k = k + 1
        Loop
        If k > 1 Then k = k - 1
        If gundo(k) <> "" Then
            If gundo(k) = Text1.Text And k > 2 Then
                k = k - 1
            End If
            Text1.Text = gundo(k)
            ' The used slot is emptied, so the next undo finds an earlier entry.
            gundo(k) = ""
        End If
        gundoactive = False
    End Sub

    Private Sub Picture19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Hides the list pane and its search controls and stretches Picture2 over the form, with fixed
    ''' 100 and 250 margins for the borders and menus.
    ''' </summary>
    Private Sub Picture6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        Frame2.Visible = False
        List1.Visible = False
        Button1.Visible = False
        searchtext.Visible = False
        Picture2.Width = Me.Width - 100
        Picture2.Height = Me.Height - 250
        Picture2.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds List1 on every keystroke. Input such as "heart, pain" splits at the first comma, or
    ''' at the first space if there is no comma, into a main term "heart" and a second term "pain".
    ''' A title is listed when it contains the main term and, if a second term exists, that term
    ''' too. Because InStr treats an empty search string as a match, an empty box lists every title.
    ''' </summary>
    Private Sub searchtext_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles searchtext.TextChanged


        Dim ghit As Integer
        Dim i As Short
        Dim stex As String
        Dim stex2 As String
        stex2 = LCase(searchtext.Text) ' * in case search routines are case sensitive
        stex = ""
        ghit = InStr(stex2, ",")
        If ghit = 0 Then ghit = InStr(stex2, " ")
        If ghit > 0 Then
            ' The 3200-character length takes the rest of the input after the separator.
            stex = Mid(stex2, ghit + 1, 3200)
            stex2 = Mid(stex2, 1, ghit - 1)
            stex2 = Trim(stex2)
            stex = Trim(stex)
        End If
        List1.Items.Clear()
        i = 1
        ' gbigonetitle is 1-based and ends at its first empty entry. Entries of "0" are
        ' placeholders for deleted records and are skipped, but they do not end the loop.
        Do Until gbigonetitle(i) = ""
            If gbigonetitle(i) <> "0" Then
                ghit = InStr(LCase(gbigonetitle(i)), stex2)
                If ghit > 0 Then
                    If stex = "" Then List1.Items.Add(gbigonetitle(i))

                    If stex <> "" Then
                        ghit = InStr(LCase(gbigonetitle(i)), stex)
                        If ghit > 0 Then List1.Items.Add(gbigonetitle(i))
                    End If
                End If
            End If
            i = i + 1
        Loop

        ' For the procedures database, the keywords that ReloadProcedures collected in usertext6
        ' are matched with the same two-term rule, so a keyword can appear in the list beside
        ' record titles.
        If gdatabankdatabasename = "procedures" Then
            i = 1
            Do Until usertext6(i) = ""
                ghit = InStr(LCase(usertext6(i)), stex2)
                If ghit > 0 Then
                    If stex = "" Then List1.Items.Add(usertext6(i))

                    If stex <> "" Then
                        ghit = InStr(LCase(usertext6(i)), stex)
                        If ghit > 0 Then List1.Items.Add(usertext6(i))
                    End If
                End If
                i = i + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change to Text1, including changes made by code. The order is: medication
    ''' history, field copy, header decoding for field9, then the undo log.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        Dim slen As Boolean
        Dim streat As String
        Dim mpos As Integer
        Dim hcount As Integer
        Dim now As Short
        Dim i As Integer


        ' A gparmmednameptr of 0 means the change is an ordinary edit, so the new text is pushed
        ' onto the usertext3 history. The pointer is then reset so that only the next change can
        ' be exempt.
        If gparmmednameptr = 0 Then 'if we are in medic=edit   mode
            '       *store previous entries
            now = 1
            ' The scan stops at the first empty slot or at 11. Shifting down from there moves each
            ' entry one place later, and slot 1 gets the current text. For example, with slots 1
            ' to 3 filled, now is 4: slot 3 moves to 4, slot 2 to 3, slot 1 to 2, and slot 1 gets
            ' Text1. When slots 1 to 11 are full, slot 11 is overwritten, so the history holds at
            ' most 11 entries.
            Do Until usertext3(now) = "" Or now = 11
                now = now + 1
            Loop
            'reshuffle
            For i = now To 1 Step -1
                usertext3(i) = usertext3(i - 1)
            Next i
            usertext3(1) = Text1.Text   'UPDATE OLDER MEDICATIONS LIST
        End If
        gparmmednameptr = 0  'reset

        ' Copies the editor text into the global field named by gmaintmainfieldname; the full-page
        ' builders below read these copies.
        If gmaintmainfieldname = "field1" Then
            gpatsfield1 = Text1.Text  'chief complaint
        End If
        If gmaintmainfieldname = "field2" Then
            gpatsfield2 = Text1.Text
        End If
        If gmaintmainfieldname = "field3" Then
            gpatsfield3 = Text1.Text
        End If
        If gmaintmainfieldname = "field4" Then
            gpatsfield4 = Text1.Text
        End If
        If gmaintmainfieldname = "field5" Then
            gpatsfield5 = Text1.Text
        End If
        If gmaintmainfieldname = "field6" Then
            gpatsfield6 = Text1.Text
        End If
        If gmaintmainfieldname = "field7" Then
            gpatsfield7 = Text1.Text
        End If
        If gmaintmainfieldname = "field8" Then
            gpatsfield8 = Text1.Text
        End If
        If gmaintmainfieldname = "field9" Then
            gpatsfield9 = Text1.Text
        End If

        ' For field9 text that does not start with "I" (case-insensitive), the encoded text is
        ' split at tabs. Each piece goes through TranslateDescription into header4 to header8 in
        ' order. For example, "a<tab>b<tab>c" fills header4 with a and header5 with b, and the
        ' leftover c lands in header6. Pieces past the fifth find no header and are dropped.
        If gmaintmainfieldname = "field9" And Strings.Left(UCase(gpatsfield9), 1) <> "I" Then

            Dim stedata As String
            Dim stetrans As String
            stedata = gpatsfield9
            ' The headers are blanked first, so slots not reached by this text show nothing left
            ' over from an earlier record.
            header4.Text = "" : header5.Text = "" : header6.Text = "" : header7.Text = "" : header8.Text = ""
            If stedata <> "" And slen = False Then
                stedata = EncodeText(stedata)
                mpos = InStr(stedata, vbTab)
                hcount = 4                               '  first header is always a minimum entry
                'if first character is tab * we may need to start with header4
                Do Until mpos = 0           'and we are through with the text
                    streat = Mid(stedata, 1, mpos - 1)      'this is the text that goes with header(hcount)
                    stedata = Mid(stedata, mpos + 1, 10000) 'remaining text
                    'text translation
                    stetrans = TranslateDescription(streat)
                    'place the translated text in correct heading location on the screen
                    Dim figgy As Boolean
                    ' figgy makes sure each piece fills exactly one header. Without it, the
                    ' increment of hcount would let the next If line write the same piece again.
                    figgy = False
                    If hcount = 4 Then header4.Text = stetrans : hcount = hcount + 1 : figgy = True
                    If figgy = False And hcount = 5 Then header5.Text = stetrans : hcount = hcount + 1 : figgy = True
                    If figgy = False And hcount = 6 Then header6.Text = stetrans : hcount = hcount + 1 : figgy = True
                    If figgy = False And hcount = 7 Then header7.Text = stetrans : hcount = hcount + 1 : figgy = True
                    If figgy = False And hcount = 8 Then header8.Text = stetrans : hcount = hcount + 1
                    mpos = InStr(stedata, vbTab)
                Loop
                ' The text after the last tab is not caught by the loop and goes to the next free
                ' header.
                If stedata <> "" Then       'we have leftover text
                    stetrans = TranslateDescription(stedata)
                    If hcount = 4 Then header4.Text = stetrans
                    If hcount = 5 Then header5.Text = stetrans
                    If hcount = 6 Then header6.Text = stetrans
                    If hcount = 7 Then header7.Text = stetrans
                    If hcount = 8 Then header8.Text = stetrans
                End If

            End If
            ' An empty field9 leaves all five decoded headers blank.
            If gpatsfield9 = "" Then
                header4.Text = "" : header5.Text = "" : header6.Text = "" : header7.Text = "" : header8.Text = ""
            End If

        End If
        'string together UNDO data
        If gundoactive = True Then Exit Sub
        ' Appends the text to the first free undo slot. The scan stops at 51, so once the log is
        ' full, slot 51 is overwritten on each change.
        i = 1
        Do Until gundo(i) = "" Or i = 51
            i = i + 1
        Loop
        gundo(i) = Text1.Text
    End Sub

    Private Sub Text4_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.DoubleClick
        ' Double-clicking the full-page text hides it and brings back the normal view beneath.
        Text4.Visible = False
    End Sub

    Private Sub toppic4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub
    Private Sub toppic5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub toppic6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub toppic7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub toppic8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub toppic9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds the full page in Text4 as plain text: uppercase header, a blank line, then the field
    ''' text, for each non-empty field from 1 to 9, with a blank line between sections. The first
    ''' section printed has no leading blank lines. RichTextBox1 gets only field 1, with a bold
    ''' header.
    ''' </summary>
    Private Sub FormatFullPageDisplayNormalTextbox()
        Dim cr As String

        cr = vbCrLf
        ' Switches to the full-size window before the text is built and shown.
        gdatabankhalfview = False
        WindowSizeFull()
        RichTextBox1.Text = ""
        Text4.Text = ""
        If gpatsfield1 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(header1.Text)
            Text4.Text = UCase(header1.Text)
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield1)
            Text4.Text = Text4.Text & cr & cr & gpatsfield1
        End If
        If gpatsfield2 <> "" Then
            If Text4.Text = "" Then
                Text4.Text = UCase(header2.Text)
            Else
                Text4.Text = Text4.Text & cr & cr & UCase(header2.Text)
            End If
            Text4.Text = Text4.Text & cr & cr & gpatsfield2
        End If
        If gpatsfield3 <> "" Then
            If Text4.Text = "" Then
                Text4.Text = UCase(header3.Text)
            Else
                Text4.Text = Text4.Text & cr & cr & UCase(header3.Text)
            End If
            Text4.Text = Text4.Text & cr & cr & gpatsfield3
        End If
        If gpatsfield4 <> "" Then
            If Text4.Text = "" Then
                Text4.Text = UCase(header4.Text)
            Else
                Text4.Text = Text4.Text & cr & cr & UCase(header4.Text)
            End If
            Text4.Text = Text4.Text & cr & cr & gpatsfield4
        End If
        If gpatsfield5 <> "" Then
            If Text4.Text = "" Then
                Text4.Text = UCase(header5.Text)
            Else
                Text4.Text = Text4.Text & cr & cr & UCase(header5.Text)
            End If
            Text4.Text = Text4.Text & cr & cr & gpatsfield5
        End If
        If gpatsfield6 <> "" Then
            If Text4.Text = "" Then
                Text4.Text = UCase(header6.Text)
            Else
                Text4.Text = Text4.Text & cr & cr & UCase(header6.Text)
            End If
            Text4.Text = Text4.Text & cr & cr & gpatsfield6
        End If
        If gpatsfield7 <> "" Then
            If Text4.Text = "" Then
                Text4.Text = UCase(header7.Text)
            Else
                Text4.Text = Text4.Text & cr & cr & UCase(header7.Text)
            End If
            Text4.Text = Text4.Text & cr & cr & gpatsfield7
        End If
        If gpatsfield8 <> "" Then
            If Text4.Text = "" Then
                Text4.Text = UCase(header8.Text)
            Else
                Text4.Text = Text4.Text & cr & cr & UCase(header8.Text)
            End If
            Text4.Text = Text4.Text & cr & cr & gpatsfield8
        End If
        If gpatsfield9 <> "" Then
            If Text4.Text = "" Then
                Text4.Text = UCase(header9.Text)
            Else
                Text4.Text = Text4.Text & cr & cr & UCase(header9.Text)
            End If
            Text4.Text = Text4.Text & cr & cr & gpatsfield9
        End If
        Text4.Visible = True
    End Sub
    ''' <summary>
    ''' Builds the same nine sections in RichTextBox1 instead. The selection font is switched to
    ''' Bold before each header append and to Regular before each body append, so headers and text
    ''' alternate in style. Empty fields are left out, and only the first header has no leading
    ''' blank lines.
    ''' </summary>
    Private Sub FormatFullPageDisplayUsingRichtextbox()
        Dim cr As String

        cr = vbCrLf
        RichTextBox1.Text = ""
        If gpatsfield1 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(header1.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield1)
        End If
        If gpatsfield2 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(cr & cr & header2.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield2)
        End If
        If gpatsfield3 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(cr & cr & header3.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield3)
        End If
        If gpatsfield4 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(cr & cr & header4.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield4)
        End If
        If gpatsfield5 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(cr & cr & header5.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield5)
        End If
        If gpatsfield6 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(cr & cr & header6.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield6)
        End If
        If gpatsfield7 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(cr & cr & header7.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield7)
        End If
        If gpatsfield8 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(cr & cr & header8.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield8)
        End If
        If gpatsfield9 <> "" Then
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Bold)
            RichTextBox1.AppendText(cr & cr & header9.Text)

            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font, FontStyle.Regular)
            RichTextBox1.AppendText(cr & cr & gpatsfield9)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The wait cursor covers the time that BuildList1 takes and is restored afterwards.
        Me.Cursor = Cursors.WaitCursor
        BuildList1()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEdit.Click

    End Sub

    Private Sub Picture2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Side-effect search. It prompts with the last search and splits the input at the first comma
    ''' into two uppercase terms. For each record, it takes the text that follows the Chr(1) &amp;
    ''' "06" marker, up to and including the next Chr(1). It then tests the translated title plus
    ''' that section against both terms. For example, "nausea, rash" lists a record only if both
    ''' words occur there.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ghit As Boolean
        Dim stext As String
        Dim prntext As String
        Dim stext2 As String
        Dim stexuc As String
        Dim dnum As Short
        Dim bhit As Boolean
        Dim hit2 As Integer
        Dim stext3, stext4 As String
        stext = gsavesearchtext
        stext = InputBox("Enter side-effects to look for, use comma as separator", ggeneraltitle, stext)
        ' An empty answer, including Cancel, ends the search with the cursor restored and the list
        ' untouched.
        If stext = "" Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Saved so that the next prompt of either search starts with this text.
        gsavesearchtext = stext
        stexuc = UCase(stext)
        ghit = False
        stext4 = stexuc
        stext3 = ""
        hit2 = InStr(stext4, ",")
        If hit2 > 0 Then
            stext3 = Mid(stext4, hit2 + 1, 32000)
            stext4 = Mid(stext4, 1, hit2 - 1)
            stext4 = Trim(stext4)
            stext3 = Trim(stext3)
        End If
        '****************************************************
        dnum = 1
        Do Until gbigonetitle(dnum) = ""
            If gbigonetitle(dnum) <> "0" Then
                prntext = ""
                ' Records without the marker are never matched, even when their title contains the
                ' terms.
                hit2 = InStr(gbigonedata(dnum), Chr(1) & "06")
                If hit2 > 0 Then		'find the treatment
                    ' The +3 skips the Chr(1) and the two characters "06" of the marker.
                    prntext = Mid(gbigonedata(dnum), hit2 + 3, 32000) 'end of category <term>
                    hit2 = InStr(prntext, Chr(1))
                    If hit2 > 0 Then
                        prntext = Mid(prntext, 1, hit2)
                    End If
                    stext2 = TranslateDescription(gbigonetitle(dnum)) & " " & TranslateDescription(prntext)
                    hit2 = InStr(1, UCase(stext2), stext4)
                    If hit2 > 0 Then
                        bhit = False
                        If stext3 = "" Then bhit = True
                        If stext3 <> "" Then
                            hit2 = InStr(1, UCase(stext2), stext3)
                            If hit2 > 0 Then bhit = True
                        End If
                        If bhit = True Then
                            ' List1 is cleared only at the first match. If nothing matches, the
                            ' previous list stays on screen while "Not found" is shown.
                            If ghit = False Then
                                List1.Items.Clear()
                                ghit = True
                            End If
                            List1.Items.Add(gbigonetitle(dnum))
                        End If
                    End If
                End If
            End If
            dnum = dnum + 1
        Loop

        If ghit = False Then
            MsgBox("Not found")

        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub mnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnLoad.Click

    End Sub

    ''' <summary>
    ''' Rebuilds the working arrays from DiagnosisFile. Each record is copied into gbigonedata, and
    ''' its title comes from field "15". Records that are "0" keep "0" as their title, so indexes
    ''' stay aligned with DiagnosisFile. Every loop here stops at the first empty entry, so the
    ''' arrays are cleared first to drop stale entries past the new end.
    ''' </summary>
    Private Sub ReloadProcedures()
        Dim i As Integer
        Dim staticpointer As Integer
        Array.Clear(usertext6, 0, usertext6.Length)
        Array.Clear(userflags, 0, userflags.Length)
        Array.Clear(gbigonedata, 0, gbigonedata.Length)
        Array.Clear(gbigonetitle, 0, gbigonetitle.Length)
        i = 1
        Do Until DiagnosisFile(i) = ""
            gbigonedata(i) = DiagnosisFile(i)
            ' GetFieldValue reads by record index, and its result passes through the shared temp1.
            temp1 = GetFieldValue(CShort(i), "15")
            If DiagnosisFile(i) <> "0" Then
                gbigonetitle(i) = temp1
            Else
                gbigonetitle(i) = "0"
            End If
            i = i + 1
        Loop
        ' staticpointer runs across all records, so usertext6 and userflags form one flat 1-based
        ' list of keywords.
        staticpointer = 1
        i = 1
        ' The selection is cleared first: List1 is sorted, so each keyword added before a selected
        ' item would move the selection and look it up while usertext6 is still being refilled.
        List1.ClearSelected()
        Do Until gbigonedata(i) = ""   'index points to bigonedata,
            If gbigonedata(i) <> "0" Then
                Dim parsetext As String
                ' Field "08" is translated and split on commas by ParseUsingComma into word(),
                ' which is read until its first empty entry.
                parsetext = GetFieldValue(CShort(i), "08")
                If parsetext <> "" Then
                    parsetext = TranslateDescription(parsetext)
                    ParseUsingComma(parsetext)
                    Dim wcount As Integer
                    wcount = 1
                    Do Until word(wcount) = ""
                        usertext6(staticpointer) = word(wcount)
                        List1.Items.Add(word(wcount))
                        ' userflags records the gbigonedata index of the keyword stored at the
                        ' same position in usertext6, linking a keyword back to its record.
                        userflags(staticpointer) = i
                        staticpointer = staticpointer + 1
                        wcount = wcount + 1
                    Loop
                End If
            End If
            i = i + 1
        Loop
    End Sub

    ''' <summary>
    ''' Disease search. The list is cleared first, then the whole translated record text of each
    ''' live entry is searched for the lowercase term. An empty answer or Cancel skips the scan and
    ''' so also ends with "Not found".
    ''' </summary>
    Private Sub SearchEntriesForMentionOfDiseaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchEntriesForMentionOfDiseaseToolStripMenuItem.Click
        List1.Items.Clear()
        Dim i As Integer
        Dim stext As String
        Dim fhit As Boolean
        fhit = False
        gsavesearchtext = InputBox("Enter disease to look for", ggeneraltitle, gsavesearchtext)
        If gsavesearchtext <> "" Then
            stext = LCase(gsavesearchtext)
            i = 1
            Do Until gbigonetitle(i) = ""
                If gbigonetitle(i) <> "0" Then
                    If InStr(LCase(TranslateDescription(DiagnosisFile(i))), stext) > 0 Then
                        List1.Items.Add(gbigonetitle(i))
                        fhit = True
                    End If
                End If
                i = i + 1
            Loop
        End If

        If fhit = False Then

            MsgBox("Not found")
        End If
    End Sub

    Private Sub ClearFieldsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearFieldsToolStripMenuItem.Click
        ' Record 0 means no record is selected. Then the fields, image panel, headers, Text3 and
        ' image path list are reset.
        gcurrentrecord = 0
        ClearFields()
        Picture2.Visible = False
        SetHeaders()
        Text3.Text = ""
        imagepaths.Text = ""
        ' Calls the header1 click handler directly so the form ends in the same state as if the
        ' first header had been clicked.
        header1_Click(header1, New System.EventArgs())
    End Sub
End Class
