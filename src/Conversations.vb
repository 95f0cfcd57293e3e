''' <summary>
''' Lists, edits and runs the conversations held in the shared array gbigone. Each entry is stored
''' as "name//body", and every loop here stops at the first empty entry. On first activation the
''' form resets shared state, loads the entries, and BuildConList sorts their names into four tab
''' lists by keyword. Picking a name calls ListClicked, which finds the entry, fills Text2 and Text1
''' and records its index in gspecupdated (0 means none). In interactive mode the selection then
''' goes to Command1_Click, which checks brackets with ParseSyntax01 and hands the text to
''' Run5GLCode. In maintenance mode the update, save-as-new and remove items rewrite gbigone and set
''' gconvupdatedflag, and the Back item saves only when that flag is set.
''' </summary>
Public Class Conversations

    ''' <summary>
    ''' Activated fires every time the form regains focus. The reset below runs only while
    ''' gconversationsactive is False; after that, a later activation only restores the default
    ''' cursor, which help items such as OverviewToolStripMenuItem_Click leave as a wait cursor.
    ''' </summary>
    Private Sub Conversations_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Me.Cursor = Cursors.Default
        If gconversationsactive = True Then Exit Sub

        gconversationsactive = True
        ' Array.Clear sets the entries to Nothing, which VB treats as equal to "", so each loop
        ' below stops right after what LoadConversations fills. Without it, entries from an
        ' earlier load past the new end would still be listed.
        Array.Clear(gbigone, 0, gbigone.Length)
        gnameconversation = ""
        gterminateconversationflag = 0
        gspecupdated = 0
        gsavesearchtext = ""
        globalsavetemp23 = ""
        gconvtitle = ""
        gconvupdatedflag = 0
        gshowhelpmessage = True
        gmaintenancemode = False
        EditToolStripMenuItem.Visible = False
        ' LoadConversations must fill gbigone before BuildConList reads it.
        LoadConversations()
        ' The form opens in interactive mode, so the editing items stay disabled until
        ' MaintenanceModeToolStripMenuItem_Click enables them.
        UpdateConversationToolStripMenuItem.Enabled = False
        SaveAsNewConversationToolStripMenuItem.Enabled = False
        RemoveConversationToolStripMenuItem.Enabled = False
        InteractiveModeToolStripMenuItem.Enabled = False
        BuildConList()
        ' Help records are loaded only when the first slot is empty, so they are read once and
        ' reused after that.
        If ghelprecords(1) = "" Then OpenHelpFile()
        a5glGetGlobals()
        ' Label5_Click selects the List2 tab but also hides Frame2, so Frame2 is shown again only
        ' after that call.
        Label5_Click(Label5, New System.EventArgs())
        Frame2.Visible = True
        Me.Top = 0
        Me.Left = 0

    End Sub

    ''' <summary>
    ''' F3 does the same as the Back menu item: it saves only when gconvupdatedflag is set, then
    ''' closes the form.
    ''' </summary>
    Private Sub Conversations_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F3 Then BackF3SaveChangesIfAnyToolStripMenuItem_Click(BackF3SaveChangesIfAnyToolStripMenuItem, New System.EventArgs())

    End Sub

    Private Sub Conversations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Overwrites the selected entry in place with "name//body" taken from Text2 and Text1. Because
    ''' the index does not change, gspecupdated still points at the same entry afterwards.
    ''' </summary>
    Private Sub UpdateConversationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateConversationToolStripMenuItem.Click

        Dim newprocedure, temp3 As String
        Dim counter As Integer

        Me.Cursor = Cursors.WaitCursor
        If gspecupdated = 0 Then
            MsgBox("No procedure has been selected")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        newprocedure = Text1.Text
        ' The body is stored as one string after RemoveCRLFf. ListClicked reformats it for display
        ' with FormatViewSingleSpace.
        newprocedure = RemoveCRLFf(newprocedure)
        ' The trimmed name is written back into Text2, so the stored name has no leading or
        ' trailing spaces, and the character test and duplicate test both see that form.
        Text2.Text = Trim(Text2.Text)
        If InStr(Text2.Text, ",") > 0 Or InStr(Text2.Text, ";") > 0 Or InStr(Text2.Text, "[") > 0 Or InStr(Text2.Text, "]") > 0 Then MsgBox("The characters , ; [ ] are not allowed as part of the name") : Me.Cursor = Cursors.Default : Exit Sub
        counter = 1
        Do While gbigone(counter) <> ""
            ' The test skips the entry's own index, so keeping the same name is allowed. It
            ' compares the first Len+2 characters, case-insensitively, against name+"//". For
            ' example, the name "Cough" checks 7 characters: "Cough//x" matches, but "Cough
            ' Algorithm//x" gives "cough a" and does not.
            If counter <> gspecupdated And LCase(Mid(gbigone(counter), 1, Len(Text2.Text) + 2)) = LCase(Text2.Text) + "//" Then MsgBox("Conversation by the same name already exists") : Me.Cursor = Cursors.Default : Exit Sub
            counter = counter + 1
        Loop
        temp3 = Text2.Text + "//" + newprocedure
        gbigone(gspecupdated) = temp3
        ' Setting the flag makes BackF3SaveChangesIfAnyToolStripMenuItem_Click call
        ' SaveConversations.
        gconvupdatedflag = 1
        BuildConList()
        MsgBox("Conversation updated")
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Appends a new "name//body" entry at the end of the list. It refuses a name containing , ; [
    ''' or ], and a name already in use regardless of case.
    ''' </summary>
    Private Sub SaveAsNewConversationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsNewConversationToolStripMenuItem.Click

        Dim whatcharacter, temp3, newprocedure As String
        Dim flen, counter, isthere As Integer

        Me.Cursor = Cursors.WaitCursor
        ' Each later test runs only when the earlier ones found nothing, so the message names the
        ' first of , ; [ ] that is present in that order, not the leftmost in the text. For
        ' example, "a]b,c" reports ",".
        whatcharacter = ","
        counter = InStr(Text2.Text, ",")
        If counter = 0 Then whatcharacter = ";" : counter = InStr(Text2.Text, ";")
        If counter = 0 Then whatcharacter = "[" : counter = InStr(Text2.Text, "[")
        If counter = 0 Then whatcharacter = "]" : counter = InStr(Text2.Text, "]")
        If counter > 0 Then MsgBox("The character " + whatcharacter + " is not allowed as part of the name") : Me.Cursor = Cursors.Default : Exit Sub
        Me.Cursor = Cursors.Default
        ' The character test used the untrimmed Text2, but the duplicate test uses the trimmed,
        ' lower-cased name with "//" appended.
        temp3 = LCase(Trim(Text2.Text)) + "//"
        flen = Len(temp3)
        isthere = 0
        counter = 1
        ' Names are compared with "//" appended, so "Cough" does not match "Cough Algorithm". The
        ' comparison ignores case and uses Text2 after trimming.
        Do While gbigone(counter) <> "" And isthere = 0

            If LCase(Mid(gbigone(counter), 1, flen)) = temp3 Then isthere = counter
            counter = counter + 1
        Loop
        If isthere <> 0 Then MsgBox("Conversation by the same name already exists") : Me.Cursor = Cursors.Default : Exit Sub
        newprocedure = Text1.Text
        newprocedure = RemoveCRLFf(newprocedure)
        Text2.Text = Trim(Text2.Text)
        newprocedure = Text2.Text + "//" + newprocedure
        ' When no duplicate is found the loop runs to the end, so counter is the first empty slot.
        ' Writing there extends the list, and BuildConList and ListClicked will reach the new
        ' entry.
        gbigone(counter) = newprocedure
        ' Pointing gspecupdated at the new entry means a later Update edits this entry rather than
        ' the one it was copied from.
        gspecupdated = counter
        gconvupdatedflag = 1
        BuildConList()
        MsgBox("New conversation added")
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Removal needs a selected entry (gspecupdated not 0) and confirmation through an OK/Cancel
    ''' box.
    ''' </summary>
    Private Sub RemoveConversationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveConversationToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor
        If gspecupdated = 0 Then
            MsgBox("No procedure has been selected")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If MsgBox("Confirm remove request", MsgBoxStyle.OkCancel, ggeneraltitle) = vbCancel Then
            MsgBox("Request cancelled")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The slot is overwritten with "0" instead of "", because an empty slot would end every
        ' list walk early and hide all the later entries. "0" contains no "//", so BuildConList
        ' does not list it.
        gbigone(gspecupdated) = "0"
        gconvupdatedflag = 1
        BuildConList()
        MsgBox("Conversation removed")
        Text1.Text = ""
        Text2.Text = ""
        ' Clearing the selection makes Update and Remove refuse to act until another name is
        ' picked.
        gspecupdated = 0
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns to running mode: it hides the editor controls, shows Frame2, and disables the
    ''' editing items so only MaintenanceModeToolStripMenuItem can be chosen.
    ''' </summary>
    Private Sub InteractiveModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InteractiveModeToolStripMenuItem.Click

        a5glGetGlobals()
        UpdateConversationToolStripMenuItem.Enabled = False
        SaveAsNewConversationToolStripMenuItem.Enabled = False
        RemoveConversationToolStripMenuItem.Enabled = False
        gmaintenancemode = False
        Frame2.Visible = True
        MaintenanceModeToolStripMenuItem.Enabled = True
        InteractiveModeToolStripMenuItem.Enabled = False
        Text1.Visible = False
        EditToolStripMenuItem.Visible = False
        Label1.Visible = False
        Text2.Visible = False
        Command1.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the name and body editors and enables the editing items. It also sets
    ''' gmaintenancemode, so a list selection only loads the entry and no longer runs it.
    ''' </summary>
    Private Sub MaintenanceModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaintenanceModeToolStripMenuItem.Click

        Text1.Visible = True
        Text2.Visible = True
        Label1.Visible = True
        Command1.Visible = True
        gmaintenancemode = True
        Frame2.Visible = False
        MaintenanceModeToolStripMenuItem.Enabled = False
        InteractiveModeToolStripMenuItem.Enabled = True
        UpdateConversationToolStripMenuItem.Enabled = True
        SaveAsNewConversationToolStripMenuItem.Enabled = True
        RemoveConversationToolStripMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' Rebuilds the four tab lists from gbigone. The name is the text before the first "//", and
    ''' entries without "//" (such as removed ones, stored as "0") are left out. Keywords are tested
    ''' in a fixed order and the first match wins. "algorithm" or "differential diagnosis" goes to
    ''' List2; "toilet training", "baby", "child" or "infant" goes to List3; "system review" goes to
    ''' List4; anything else goes to List5. For example, "Child Asthma Algorithm" lands in List2,
    ''' because "algorithm" is tested first.
    ''' </summary>
    Private Sub BuildConList()

        Dim tempfind, counter As Integer
        Dim temp1 As String

        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()
        counter = 1
        ' Unlike ListClicked, this loop has no upper index limit and ends only at an empty entry.
        Do Until gbigone(counter) = ""
            tempfind = InStr(gbigone(counter), "//")
            If tempfind > 0 Then
                Dim found As Boolean
                Dim tpinconversation As String
                temp1 = Mid(gbigone(counter), 1, tempfind - 1)
                found = False

                tpinconversation = LCase(temp1)
                ' Names starting with "Initialization.Definitions" are never listed. This test is
                ' case-sensitive, unlike the lower-cased keyword tests below, and the GoTo jumps
                ' straight to the index increment.
                If Mid(temp1, 1, Len("Initialization.Definitions")) = "Initialization.Definitions" Then GoTo endsub

                If found = False Then
                    tempfind = InStr(tpinconversation, "algorithm")
                    If tempfind > 0 Then List2.Items.Add(temp1) : found = True
                End If
                If found = False Then
                    tempfind = InStr(tpinconversation, "differential diagnosis")
                    If tempfind > 0 Then List2.Items.Add(temp1) : found = True
                End If
                If found = False Then
                    tempfind = InStr(tpinconversation, "toilet training")
                    If tempfind > 0 Then List3.Items.Add(temp1) : found = True
                End If
                If found = False Then
                    tempfind = InStr(tpinconversation, "baby")
                    If tempfind > 0 Then List3.Items.Add(temp1) : found = True
                End If
                If found = False Then
                    tempfind = InStr(tpinconversation, "child")
                    If tempfind > 0 Then List3.Items.Add(temp1) : found = True
                End If
                If found = False Then
                    tempfind = InStr(tpinconversation, "infant")
                    If tempfind > 0 Then List3.Items.Add(temp1) : found = True
                End If
                If found = False Then
                    tempfind = InStr(tpinconversation, "system review")
                    If tempfind > 0 Then List4.Items.Add(temp1) : found = True
                End If
                If found = False Then
                    List5.Items.Add(temp1)
                End If
            End If
endsub:
            counter = counter + 1
        Loop

    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Tabs come in label pairs. The plain label is the clickable one, and its "b" twin is shown in
    ''' its place while that tab is active. This handler makes List2 the active tab: Label5 goes
    ''' with List2, label6 with List3, label7 with List4 and label8 with List5, matching how
    ''' BuildConList sorts the names.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

        label6b.Visible = False
        label7b.Visible = False
        label8b.Visible = False
        Label5.Visible = False
        label6.Visible = True
        label7.Visible = True
        label8.Visible = True
        label5b.Visible = True
        List2.Visible = True
        List3.Visible = False
        List4.Visible = False
        List5.Visible = False
        Frame2.Visible = False

    End Sub

    ''' <summary>
    ''' Only the setup file is written here, not the conversations. End then stops the whole
    ''' application, not just this form.
    ''' </summary>
    Private Sub ExitnoSaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitnoSaveToolStripMenuItem.Click

        SaveSetupFile()
        Me.Close()
        End

    End Sub

    ''' <summary>
    ''' Looks up the selected name. In interactive mode it runs the conversation at once; in
    ''' maintenance mode it only loads the entry into the editors. The terminate flag is cleared
    ''' before a new run.
    ''' </summary>
    Private Sub List2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        Frame2.Visible = False
        gterminateconversationflag = 0
        ListClicked(List2.SelectedItem)
        If gmaintenancemode = False Then Command1_Click(Command1, New System.EventArgs())
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Finds the entry whose name matches Textis, ignoring case, and stops at the first match, at
    ''' an empty entry, or at index 30000. On a match it puts the list's text into Text2 and the
    ''' body into Text1, and sets gspecupdated to the index. If nothing matches, gspecupdated stays
    ''' 0.
    ''' </summary>
    Private Sub ListClicked(ByVal Textis As String)

        Dim lctext, temp3, temp4 As String
        Dim counter, tempfind As Integer
        Dim found As Boolean

        lctext = LCase(Textis)
        gspecupdated = 0
        found = False
        counter = 1
        Do Until gbigone(counter) = "" Or found = True Or counter >= 30000
            tempfind = InStr(gbigone(counter), "//")
            If tempfind > 0 Then temp3 = Mid(gbigone(counter), 1, tempfind - 1)
            If LCase(temp3) = lctext Then
                found = True
                ' The body starts 2 characters past the "//". For example, in "Cough//&ASK[...]"
                ' tempfind is 6 and the body begins at position 8. At most 32000 characters are
                ' taken.
                temp4 = Mid(gbigone(counter), tempfind + 2, 32000)
                Text2.Text = Textis
                gspecupdated = counter
            End If
            counter = counter + 1
        Loop
        ' The body is reformatted for display with a tab argument. Line breaks are removed again
        ' by RemoveCRLFf or RemoveCRLF when the entry is saved or run.
        Text1.Text = FormatViewSingleSpace(temp4, vbTab)


    End Sub

    ''' <summary>
    ''' Runs the text in Text1 as the conversation named in Text2. The text must first pass the
    ''' bracket checks in ParseSyntax01, then it is copied into globals and Run5GLCode is called.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click

        Dim temp, temp4 As String
        Dim templen, tempfind As Integer

        Me.Cursor = Cursors.WaitCursor
        ' When gactiveversionflag is 1, only the two names listed here may run, and they must
        ' match exactly, including case.
        If gactiveversionflag = 1 And Text2.Text <> "Baby Cries Often" And Text2.Text <> "Chest Pain - Evaluation Algorithm" Then MsgBox("Trial edition can only run the conversations Baby Cries Often or Chest Pain - Evaluation Algorithm. Select Baby/Child and then that conversation; or click on Algorithms and that click on that conversation.") : Exit Sub

        ' Any runtime error during parsing or running jumps to widtherror, which only restores the
        ' cursor. The error itself is not reported here.
        On Error GoTo widtherror
        Dim compileresult As String
        temp = Text1.Text
        compileresult = ParseSyntax01(temp)
        ' A result of 0 stops here without another message, since ParseSyntax01 has already shown
        ' one for each bracket failure. An empty Text1 also gives 0, but silently.
        If compileresult = 0 Then Exit Sub

        gconvtitle = Text2.Text
        globalsavetemp4 = Text2.Text
        gnameconversation = Text2.Text
        gonechoiceonly = 0
        ' Run5GLCode reads the text from g5GLCode. The title and name globals are set first so
        ' they are already in place when it runs.
        gitemstring = RemoveCRLF(Text1.Text)
        temp4 = Text2.Text
        g5GLCode = gitemstring
        Run5GLCode()
' Normal completion also falls through to this label, so the cursor is reset on both paths.
widtherror:
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns 1 when square brackets are well formed and 0 otherwise. An empty string returns the
    ''' default 0. The rules are: no "[[" or "]]", no "[" opened before the previous one is closed,
    ''' and the same number of "[" as "]".
    ''' </summary>
    Private Function ParseSyntax01(ByVal string1 As String) As Integer


        Dim counter, tfirst, tnext As Integer
        Dim counter8, counter9 As Integer

        If string1 = "" Then Exit Function

        counter = InStr(string1, "[[")
        tnext = InStr(string1, "]]")
        If counter > 0 Or tnext > 0 Then MsgBox("Repeated square brackets") : ParseSyntax01 = 0 : Exit Function
        tnext = InStr(string1, ";;")
        If counter > 0 Then MsgBox("Repeated ';;', invalid") : ParseSyntax01 = 0 : Exit Function
        counter = InStr(string1, "[")
        ' For each "[", the next "]" must come before the next "[". When no "]" follows, tnext is
        ' 0, which is below counter and is reported as unclosed. For example, "[a][b" fails at
        ' position 4, and "[a[b]c]" fails because the second "[" (3) comes before the first "]"
        ' (5).
        Do While counter > 0
            tnext = InStr(counter + 1, string1, "]")
            tfirst = InStr(counter + 1, string1, "[")
            If tnext < counter Then MsgBox("Expression which has not been closed has been found") : ParseSyntax01 = 0 : Exit Function
            If tnext > 0 And tfirst > 0 Then
                If tfirst < tnext Then MsgBox("Expression which has not been closed has been found") : ParseSyntax01 = 0 : Exit Function
            End If
            counter = InStr(counter + 1, string1, "[")
        Loop

        ' The loop above only looks at "[" positions, so a stray "]" is caught by this count. For
        ' example, "x]" has 0 "[" and 1 "]".
        counter8 = 0
        counter = InStr(string1, "[")
        Do While counter > 0
            counter8 = counter8 + 1
            counter = InStr(counter + 1, string1, "[")
        Loop
        counter9 = 0
        counter = InStr(string1, "]")
        Do While counter > 0
            counter9 = counter9 + 1
            counter = InStr(counter + 1, string1, "]")
        Loop
        If counter8 <> counter9 Then
            MsgBox("Uneven number of square brackets")
            ParseSyntax01 = 0
            Exit Function
        End If
        ParseSyntax01 = 1

    End Function

    ''' <summary>
    ''' Any layout error jumps to label 5 and skips the rest of the layout. Frame2 is placed at one
    ''' third of the form, and List3 to List5 are stacked exactly on List2, so switching tabs only
    ''' changes visibility.
    ''' </summary>
    Private Sub Conversations_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        On Error GoTo 5

        Frame2.Top = Me.Height / 3
        Frame2.Left = Me.Width / 3
        Text1.Width = Me.Width - Frame1.Width - 100
        Text1.Height = Me.Height - 220
        Text2.Width = Text1.Width - Label1.Width - 10
        Frame1.Left = Text1.Width + 30
        Frame1.Height = Text1.Height
10:
        ' Moves Frame2 left 10 units at a time until it no longer overlaps Frame1 or its Left
        ' drops to 20 or below. For example, with Left 300, Width 400 and Frame1.Left 600, it
        ' steps 10 times to 200.
        If Frame2.Left + Frame2.Width > Frame1.Left And Frame2.Left > 20 Then
            Frame2.Left = Frame2.Left - 10
            GoTo 10
        End If
20:
        List3.Width = List2.Width
        List4.Width = List2.Width
        List5.Width = List2.Width
        List3.Left = List2.Left
        List4.Left = List2.Left
        List5.Left = List2.Left
        List3.Top = List2.Top
        List4.Top = List2.Top
        List5.Top = List2.Top
        List2.Height = Frame1.Height - 40
        List3.Height = List2.Height
        List4.Height = List2.Height
        List5.Height = List2.Height


        ' Each "b" label sits exactly over its plain label, so showing one and hiding the other
        ' looks like the same tab changing state.
        label5b.Top = Label5.Top
        label6b.Top = Label5.Top
        label7b.Top = Label5.Top
        label8b.Top = Label5.Top
        label5b.Left = Label5.Left
        label6b.Left = label6.Left
        label7b.Left = label7.Left
        label8b.Left = label8.Left
5:

    End Sub

    ''' <summary>
    ''' Makes List4 the active tab and shows label7b in place of label7.
    ''' </summary>
    Private Sub label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label7.Click

        label5b.Visible = False
        label6b.Visible = False
        label7b.Visible = False
        label8b.Visible = False
        Label5.Visible = True
        label6.Visible = True
        label7.Visible = False
        label8.Visible = True
        label7b.Visible = True
        List2.Visible = False
        List3.Visible = False
        List4.Visible = True
        List5.Visible = False
        Frame2.Visible = False

    End Sub

    ''' <summary>
    ''' Makes List3 the active tab and shows label6b in place of label6.
    ''' </summary>
    Private Sub label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label6.Click

        label5b.Visible = False
        label7b.Visible = False
        label8b.Visible = False
        Label5.Visible = True
        label6.Visible = False
        label7.Visible = True
        label8.Visible = True
        label6b.Visible = True
        List2.Visible = False
        List3.Visible = True
        List4.Visible = False
        List5.Visible = False
        Frame2.Visible = False

    End Sub

    ''' <summary>
    ''' Makes List5 the active tab and shows label8b in place of label8.
    ''' </summary>
    Private Sub label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label8.Click

        label5b.Visible = False
        label6b.Visible = False
        label7b.Visible = False
        label8b.Visible = False
        Label5.Visible = True
        label6.Visible = True
        label7.Visible = True
        label8.Visible = False
        label8b.Visible = True
        List2.Visible = False
        List3.Visible = False
        List4.Visible = False
        List5.Visible = True
        Frame2.Visible = False

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click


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

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click


        ' As with Copy, an empty selection leaves the clipboard as it was. A clipboard error is
        ' reported and the selection is kept.
        On Error GoTo CutFailed
        If Text1.SelectedText = "" Then Exit Sub
        My.Computer.Clipboard.Clear()
        Clipboard.SetText(Text1.SelectedText)
        Text1.SelectedText = ""
        Exit Sub
CutFailed:
        MsgBox("Unable to copy to the clipboard")

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click

        ' Errors are ignored. If the clipboard holds no text, GetText returns "", so the current
        ' selection is replaced with nothing.
        On Error Resume Next
        Text1.SelectedText = Clipboard.GetText()

    End Sub

    ''' <summary>
    ''' The help form is chosen through globals: gwantdoctitle names the topic and
    ''' gdatabankdatabasename names the source, and both must be set before Databank.Show. The wait
    ''' cursor is reset by this form's Activated handler when it regains focus.
    ''' </summary>
    Private Sub OverviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverviewToolStripMenuItem.Click
        gwantdoctitle = "Conversations"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()

    End Sub

    ''' <summary>
    ''' Form13 shows the heading in globalsavetemp1 and the text in globalsavetemp2. globalsavetemp3
    ''' is cleared so that nothing from an earlier use appears with them.
    ''' </summary>
    Private Sub InteractiveAndMaintenanceModesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InteractiveAndMaintenanceModesToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor
        globalsavetemp3 = "" ' clear last part
        globalsavetemp1 = "INTERACTIVE MODE and MAINTENANCE MODE"
        nl = vbCrLf
        globalsavetemp2 = "The interactive mode asks questions defined in various conversations. You can design your own conversation and questions and flows using the 'maintenance mode' invoked from the Project menu."
        Form13.Show()

    End Sub

    Private Sub ConversationsAndStatementsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConversationsAndStatementsToolStripMenuItem.Click

        gwantdoctitle = "EVVINIA-Statement"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()

    End Sub

    Private Sub AskAndAskReplyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AskAndAskReplyToolStripMenuItem.Click

        gwantdoctitle = "EVVINIA-Statement - &Ask and &Askreply"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()

    End Sub


    Private Sub List3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles List3.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        Frame2.Visible = False
        gterminateconversationflag = 0
        ListClicked(List3.SelectedItem)
        If gmaintenancemode = False Then Command1_Click(Command1, New System.EventArgs())
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub List4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles List4.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        Frame2.Visible = False
        gterminateconversationflag = 0
        ListClicked(List4.SelectedItem)
        If gmaintenancemode = False Then Command1_Click(Command1, New System.EventArgs())
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub List5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles List5.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        Frame2.Visible = False
        gterminateconversationflag = 0
        ListClicked(List5.SelectedItem)
        If gmaintenancemode = False Then Command1_Click(Command1, New System.EventArgs())
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Translates the menu captions and runs a built-in sample conversation. Statements are
    ''' separated by ";;". Bare words such as Label0 or CryNotUnusual are targets for &amp;GOTO, and
    ''' "';;" lines act as blank separators. The script goes only into Text1 and Text2, not into
    ''' gbigone.
    ''' </summary>
    Private Sub SampleConversationInSimplifiedChineseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SampleConversationInSimplifiedChineseToolStripMenuItem.Click

        Dim temps As String

        Text = "谈话" 'conversation
        ProjectToolStripMenuItem.Text = "工程"
        EditToolStripMenuItem.Text = "编辑"
        HelpToolStripMenuItem.Text = "救命"
        StatementsToolStripMenuItem.Text = "声明"

        ' Each "[" closes before the next one opens and no brackets are doubled, so the script
        ' passes ParseSyntax01.
        temps = "&VALIDREPLY[12个月或更小,超过12月龄];;"
        temps = temps + "&ASK[这次谈话适用于儿童不超过12个月。如何岁是你的孩子？];;" 'This consultation is for children 1-12 months. How old is your child?
        temps = temps + "&IFREPLY[超过12月龄] &THEN &END;;"
        temps = temps + "       ';;"
        temps = temps + "Label0;;"
        temps = temps + "&SETMULTICHOICESINGLE;;"
        temps = temps + "       ';;" 'blank line
        temps = temps + "&VALIDREPLY[是的,没有];;"
        temps = temps + "&ASK[是宝宝哭闹的方式这是不寻常？];;" 'Is the baby's crying unusual in any way?
        temps = temps + "&IFREPLY[没有] &THEN &GOTO CryNotUnusual;;"
        temps = temps + "&VALIDREPLY[舍不得,愿];;"
        temps = temps + "&ASK[是宝宝不愿采取最后的饲料？];;" 'Is the baby not willing to take the last feed??
        temps = temps + "&IFREPLY[舍不得] &THEN &INFORMANDEND[你的宝宝可能是疼痛，可能有中耳感染。手机你的医生立即。];;" '1. Your baby may be suffering from pain which could be an ear infection. Contact your doctor immediately. 
        temps = temps + "&INFORMANDEND[可能的原因有腹绞痛或牙，或尿布疹。如果宝宝的发育等症状，或仍是24小时后心疼，然后预约看医生。];;" '2. The possible causes are stomach cramps or teeth, or diaper rash. If the baby develops other symptoms, or is still sore after 24 hours, then make an appointment to see the doctor.
        temps = temps + "       ';;" 'blank line
        temps = temps + "CryNotUnusual;;"
        temps = temps + "      ';;" 'blank line
        temps = temps + "&VALIDREPLY[是的,没有];;"
        temps = temps + "&ASK[不喂宝宝停止哭闹？];;" 'Stop crying by feeding the baby?
        temps = temps + "&IFREPLY[是的] &THEN &INFORMANDEND[饥饿是最常见的原因是一个年轻的婴儿啼哭。您可能需要减少饲料之间的间隔，以便宝宝更常吃。];;" 'Answer - Hunger is the most common reason that a young baby cries. You may need to reduce the interval between feeds so that the baby eats more often.
        temps = temps + "&ASK[为您的宝宝安慰的冷却，煮水喝？];;" 'Comfort your baby by giving him some cooled, boiled water?
        temps = temps + "&IFREPLY[是的] &THEN &INFORMANDEND[口渴可能会导致你的宝宝哭了起来。这尤其是如果天气炎热或他/她是用奶瓶喂养。给宝宝的冷却，开水冲服额外的饮料，从一个灭菌汤匙或奶瓶。];;" 'Answer - Thirst may cause your baby to start crying. This is especially the case if the weather is hot or he/she is bottle fed. Give the baby some cooled, boiled water to drink from a sterilized spoon or bottle.
        temps = temps + "&ASK[当你打嗝宝宝，他或她停止了哭泣？];;" 'Does your baby stop crying when you burp it?
        temps = temps + "&IFREPLY[没有] &THEN &GOTO ContinuesCrying;;"
        temps = temps + "&IFREPLY[是的] &THEN &ASK[可能的原因是风。你想看到有关如何处理风信息？];;" '1. The probable cause is wind. Do you want to see information on how to deal with wind?
        temps = temps + "&IFREPLY[没有] &THEN &END;;"
        temps = temps + "&IFREPLY[是的] &THEN &SHOWNOTE[Children/Dealing with Wind];;"
        temps = temps + "&END;;"
        temps = temps + "       ';;" 'blank line
        temps = temps + "ContinuesCrying;;"
        temps = temps + "     ';;" 'blank line
        temps = temps + "&VALIDREPLY[未满3个月,3个月以上];;"
        temps = temps + "&ASK[如何岁是宝宝？];;" 'How old is the baby
        temps = temps + "&IFREPLY[3个月以上] &THEN &GOTO OverThreeMonthsOld;;"
        temps = temps + "&VALIDREPLYCHOICES[下午晚些时候或傍晚,在其他时间];;"
        temps = temps + "&MULTIPLECHOICE[什么时候哭发生的？];;" 'When did the crying occur?
        temps = temps + "&IFREPLY[下午晚些时候或傍晚] &THEN &INFORMANDEND[可能的原因是'晚报绞痛'。一种解决方案是要提供更频繁的饲料在晚上。你应该试着在白天休息一下，以避免被过度疲劳在晚上。给宝宝喂奶后，试图通过摇晃平息下来，通过拍着他/她的后背，或者通过按摩他/她的背部。];;" '1. The probable cause is known as 'evening-news colic'. One solution is to provide more frequent feeds in the evening. You should try to rest during the day to avoid being over-tired in the evening. After feeding the baby, try to pacify it by shaking it gently which soothes the baby, by patting him/her on the back, or by massaging him/her in the back.
        temps = temps + "       ';;" 'blank line
        temps = temps + "OverThreeMonthsOld;;" '3. If the baby is over three months old
        temps = temps + "       ';;" 'blank line
        temps = temps + "&VALIDREPLY[是的,没有];;"
        temps = temps + "&ASK[如果你拿起你的宝宝，给你充分的重视，这是否停止哭泣？];;" 'If you pick up your baby and give him your full attention, does this stop the crying?"  
        temps = temps + "&IFREPLY[是的] &THEN &INFORMANDEND[你的宝宝可能需要更多的安慰和家长放心比同龄的其他孩子。拥抱你的宝宝经常为他或她想要安慰。有溺爱孩子，在这样一个从小没有风险。];;" '1. Your baby may need more comfort and parental reassurance than other babies of the same age.  Hold your baby often so he or she wants for comfort.  There is no risk of 'spoiling' the child at such an early age.
        temps = temps + "&VALIDREPLYCHOICES[改变家庭日常,张力在家里,以上都不是];;"
        temps = temps + "&MULTIPLECHOICE[已经有过在家里例程或增加张力的变化？];;" 'Have there been any changes to household routines or increased tension in the home?
        temps = temps + "&IFREPLY[以上都不是] &THEN &GOTO TalkToDoctor;;"
        temps = temps + "&INFORMANDEND[因为改变你的宝宝可能会被悬空。期间国内upheveal的给宝宝更多的关注。如果你自己的紧张导致了问题，尽量放松自己给予更多的时间，或者谈论过的问题的朋友。];;" '2. Babies are sensitive to changes, bustle or stress. Your baby may feel "insecure" during times of domestic upheveal. Give the baby extra attention. If your own tension is the cause of the problem, try to relax a little and give more time, or the issues talked through with a friend.
        temps = temps + "      ';;" 'blank line
        temps = temps + "TalkToDoctor;;"
        temps = temps + "      ';;" 'blank line
        temps = temps + "&INFORMANDEND[&ConversationFailed];;"

        Frame2.Visible = False
        ' This name is not one of the two names allowed when gactiveversionflag is 1, so in that
        ' mode Command1_Click refuses to run the sample.
        Text2.Text = "宝宝经常哭" 'baby cries often
        Text1.Text = temps
        ' gspecupdated is not changed. In maintenance mode, Update would write this sample over
        ' whichever entry was last selected.
        Command1_Click(Command1, New System.EventArgs())
        gpatrecsupdated = 0

    End Sub

    Private Sub ProjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectToolStripMenuItem.Click

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

    End Sub

    Private Sub StatementsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatementsToolStripMenuItem.Click

    End Sub

    Private Sub DecisionBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DecisionBoxToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Decisionbox"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    ''' <summary>
    ''' gconvupdatedflag is set by Update, Save as new and Remove. Closing without any of those does
    ''' not write the file.
    ''' </summary>
    Private Sub BackF3SaveChangesIfAnyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackF3SaveChangesIfAnyToolStripMenuItem.Click
        If gconvupdatedflag = 1 Then SaveConversations()
        Me.Close()
    End Sub

    Private Sub IFStatementsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFStatementsToolStripMenuItem.Click

    End Sub

    Private Sub DEFINEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DEFINEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Define"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub ENDAndINFORMANDENDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ENDAndINFORMANDENDToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &End and &InformAndEnd"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub GOTOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GOTOToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Goto"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub IFHIGHESTVARIABLEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFHIGHESTVARIABLEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &IfHighestVariable"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub IFREPLYToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFREPLYToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Ifreply"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub IFREPLYNOTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFREPLYNOTToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Ifreplynot"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub IFREPLYCONTAINSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFREPLYCONTAINSToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Ifreplycontains"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub IFVARIABLEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFVARIABLEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Ifvariable"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub IFREPLYLESSTHANToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFREPLYLESSTHANToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Ifreplylessthan"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub IFREPLYMORETHANToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IFREPLYMORETHANToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Ifreplymorethan"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub INFORMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles INFORMToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Inform"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub LOADToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LOADToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Load"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub MULTIPLECHOICEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MULTIPLECHOICEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &MultipleChoice"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SETMAINTITLEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SETMAINTITLEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &SetMainTitle"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SETMESSAGEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SETMESSAGEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &SetMessage"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SETOPTIONToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SETOPTIONToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &SetOption"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SETREPLYANDGOTOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SETREPLYANDGOTOToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &SetReplyAndGoto"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SETVARIABLEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SETVARIABLEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &Setvariable"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SHOWDANGERToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHOWDANGERToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &ShowDanger"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SHOWDISORDERToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHOWDISORDERToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &ShowDisorder"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SHOWNOTEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHOWNOTEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &ShowNote"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub SHOWPICTUREToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHOWPICTUREToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &ShowPicture"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub WRITELOGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WRITELOGToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &WriteToLog"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub VALIDREPLYToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALIDREPLYToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &ValidReply"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub VALIDREPLYRANGEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALIDREPLYRANGEToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &ValidReplyRange"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub VALIDREPLYCHOICESToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALIDREPLYCHOICESToolStripMenuItem.Click
        gwantdoctitle = "EVVINIA-Statement - &ValidReplyChoices"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        gwantdoctitle = "EVVINIA-Statement - &SetMultipleChoiceMultiple and &SetMultipleChoiceSingle"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub LogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogToolStripMenuItem.Click

    End Sub



    ''' <summary>
    ''' Replaces the text of Text1, which is also the conversation editor, with decisionlog2 entries
    ''' read from index 1 up to the first empty one. Each entry is preceded by CrLf, so the text
    ''' starts with a blank line. count8 is a Short, so at most 32767 entries are reachable.
    ''' </summary>
    Private Sub ShowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowToolStripMenuItem.Click

        Dim count8 As Short

        Me.Cursor = Cursors.WaitCursor
        nl = vbCrLf
        Frame2.Visible = False
        Text1.Text = ""
        count8 = 1
        Do While decisionlog2(count8) <> ""
            Text1.Text = Text1.Text + nl + decisionlog2(count8)
            count8 = count8 + 1
        Loop
        Text1.Visible = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub HideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideToolStripMenuItem.Click

        ' Only hides the box. Its text, possibly the log, stays in Text1.
        Text1.Visible = False

    End Sub

    ''' <summary>
    ''' The suggested path is built from gusenetdirectory and the conversation name, and the user
    ''' may edit it. Cancel returns "" and stops here. The date in dd-MMM-yyyy form and ".txt" are
    ''' appended directly to whatever is entered, so a path that is a folder needs a trailing name.
    ''' </summary>
    Private Sub PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem.Click

        Dim temp, temp6 As String

        On Error GoTo 8
        temp = "c:\" + gusenetdirectory + "\" + Text2.Text
        temp = InputBox("Enter file path", ggeneraltitle, temp)
        If temp = "" Then Exit Sub
        temp = temp + Date.Today.ToString("dd-MMM-yyyy") + ".txt"
        ' Existing files are never overwritten. Because the date is part of the name, the same
        ' conversation can be written once per day.
        If IO.File.Exists(temp) Then MsgBox("File already exists, not written") : Exit Sub
        FileOpen(31, temp, OpenMode.Output)
        ' The file gets a dated header line, three blank lines, the conversation name, then the
        ' current text of Text1 as shown.
        temp6 = "EVVINIA-Doctor.Net Conversations " + Date.Today.ToString("dd-MMM-yyyy")
        PrintLine(31, temp6)
        temp6 = " "
        PrintLine(31, temp6)
        temp6 = ""
        PrintLine(31, temp6)
        temp6 = ""
        PrintLine(31, temp6)
        temp6 = "Conversation " + Text2.Text
        PrintLine(31, temp6)
        temp6 = Text1.Text
        PrintLine(31, temp6)
        FileClose(31)
        MsgBox("Written to file")
        Exit Sub
8:
        ' Any I/O error closes file number 31 and reports that nothing was written.
        FileClose(31)
        MsgBox("File not written. May already exist or file path error.")
    End Sub

End Class
