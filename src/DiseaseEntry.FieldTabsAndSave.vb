' Lays out the disease-entry form when it is resized. It also switches the shared editor box Text1
' between the text fields of the current entry, and writes the in-memory disease tables back to
' the database file. Each of the twelve label handlers checks that an entry is selected, stores
' its field name in gmaintmainfieldname, loads the matching gmaint string into Text1, then calls
' SetLabelBackground before marking its own label WHITE. Picking an item in List3 finds the
' entry's slot in illness, calls FormatFields and then opens the description field. mnback asks
' for confirmation and calls SaveToFile, which writes only while gdatabaseupdated is True.
' FormatRichTextBox2 builds a sectioned summary in Text2 for the entry at patternpointer.
Option Strict Off
Option Explicit On

Partial Public Class DiseaseEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These twelve labels act as field tabs: clicking one loads its field into Text1, and
    ''' SetLabelBackground resets all twelve so that only the clicked one stays WHITE.
    ''' </summary>
    Public WithEvents labtreatment As System.Windows.Forms.Label
    Public WithEvents labdiagnosis As System.Windows.Forms.Label
    Public WithEvents labpattern As System.Windows.Forms.Label
    Public WithEvents labtypical As System.Windows.Forms.Label
    Public WithEvents labdescription As System.Windows.Forms.Label
    Public WithEvents labincidence As System.Windows.Forms.Label
    Public WithEvents lablegal As System.Windows.Forms.Label
    Public WithEvents labdifferential As System.Windows.Forms.Label
    Public WithEvents labdrugs As System.Windows.Forms.Label
    Public WithEvents labarticles As System.Windows.Forms.Label
    Public WithEvents labsynonyms As System.Windows.Forms.Label
    Public WithEvents labcauses As System.Windows.Forms.Label

    Private Sub DiseaseEntry_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        ' Any assignment that raises an error is skipped and the rest of the layout still runs, so
        ' one bad size does not leave the form half arranged.
        On Error Resume Next

        ' Frame3 takes the width Frame4 leaves, less a 45 pixel margin, and Frame4 is then placed
        ' 10 pixels to its right. For example, a 1000 wide form with a 300 wide Frame4 gives
        ' Frame3 a width of 655.
        Frame3.Width = Me.Width - Frame4.Width - 45
        Frame4.Left = Frame3.Left + Frame3.Width + 10
        Text1.Width = Frame3.Width - 30
        ' The images box fills the row under Text1 between Label28 and Command5. Command5.Left
        ' below reads this width, so this line must stay ahead of that one.
        images.Width = Text1.Width - Label28.Width - Label28.Left - Command5.Width - 5
        ' List2, List3 and List4 are given exactly the bounds of List1, so the four lists overlay
        ' one another in the same slot.
        List2.Width = List1.Width
        List3.Width = List1.Width
        List4.Width = List1.Width
        List2.Top = List1.Top
        List3.Top = List1.Top
        List4.Top = List1.Top
        List2.Left = List1.Left
        List3.Left = List1.Left
        List4.Left = List1.Left
        ' Heights run top-down: Frame3 first, then Text1 inside it, then the Label28 row placed 10
        ' pixels below Text1's bottom edge.
        Frame3.Height = Me.Height - Frame3.Top - 100
        Text1.Height = Frame3.Height - 120
        Label28.Top = Text1.Top + Text1.Height + 10
        Command5.Top = Label28.Top
        images.Top = Label28.Top
        Command5.Left = images.Left + images.Width + 5
        Frame4.Height = Frame3.Height
        List1.Height = Frame3.Height - 140
        List2.Height = List1.Height
        List3.Height = List1.Height
        List4.Height = List1.Height

        searchtext.Width = List1.Width - Command5.Width - Button5.Width - 5
        ' Frame5 copies Frame4's bounds exactly, so when FormatRichTextBox2 makes it visible it
        ' covers Frame4.
        Frame5.Top = Frame4.Top
        Frame5.Width = Frame4.Width
        Frame5.Height = Frame4.Height
        Frame5.Left = Frame4.Left
        Text2.Width = Frame5.Width - 40
        Text2.Height = Frame5.Height - 50
        ' Text3 is stretched over nearly the whole form from a 5 pixel inset.
        Text3.Top = 5
        Text3.Left = 5
        Text3.Width = Me.Width - 25
        Text3.Height = Me.Height - 45
        ' Button8 and Button9 are placed exactly on Button6 and Button7.
        Button8.Top = Button6.Top
        Button8.Left = Button6.Left
        Button9.Top = Button7.Top
        Button9.Left = Button7.Left
        Frame2.Width = Me.Width - Frame1.Width - 80

        ' requiredor sets the common width for the criteria fields, with a floor of 200. A Frame2
        ' width of 450 gives 150, which is raised to 200. unlikely is kept 200 narrower than
        ' advanced.
        requiredor.Width = Frame2.Width - 300
        If requiredor.Width < 200 Then requiredor.Width = 200
        requiredand.Width = requiredor.Width
        strong.Width = requiredor.Width
        acute.Width = requiredor.Width
        advanced.Width = requiredor.Width
        complicationsa.Width = requiredor.Width
        unlikely.Width = advanced.Width - 200
        category.Width = requiredor.Width
        ' The two picture boxes are pinned 22 pixels inside the right edges of category and
        ' strong, so these lines must follow the width changes above.
        PictureBox1.Left = category.Right - 22
        PictureBox2.Left = strong.Right - 22
        countryarea.Width = requiredor.Width
        ListBox1.Left = requiredor.Left + requiredor.Width + 5
        ListBox1.Width = Frame4.Width - 50
        Frame9.Width = Frame2.Width - Frame8.Width - 50
        Text4.Width = Frame9.Width - 30
        Text4.Height = Frame9.Height - 40

    End Sub
    Private Sub labarticles_Click(eventSender As Object, eventArgs As EventArgs) Handles labarticles.Click
        ' The entry counts as unselected only when there is no current pointer, no new entry and
        ' no pattern pointer; any one of them lets the handler go on. gmessageboxshown stays True
        ' only while the message box is open.
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "articles"

        Text1.Text = gmaintillarticles

        SetLabelBackground()
        labarticles.BackColor = ColorTranslator.FromOle(WHITE)
        ' With a pattern pointer set, focus goes to Command7; otherwise it goes to Text1 for
        ' editing.
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labcauses_Click(eventSender As Object, eventArgs As EventArgs) Handles labcauses.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "causes"
        Text1.Text = gmaintillcauses
        ' In the trial edition, Mid keeps at most the first 1000 characters and the notice is
        ' appended. A 2500 character text shows 1000 characters plus the notice, while a 300
        ' character text keeps all 300 and still gets the notice.
        If gtrialversiononly Then Text1.Text = Mid(Text1.Text, 1, 1000) & "...trial edition only displays a small view"
        SetLabelBackground()
        labcauses.BackColor = ColorTranslator.FromOle(WHITE)
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labdescription_Click(eventSender As Object, eventArgs As EventArgs) Handles labdescription.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        ' Unlike the other tabs, this handler sets no wait cursor and moves focus only outside
        ' maintenance mode when Command7 is visible. Otherwise focus stays where it was.
        gmaintmainfieldname = "description"

        ' checkbox is held at 1 while Text1 is filled. Handlers that exit when it is 1, as the two
        ' likely-sex handlers here do, skip their work during the load.
        checkbox = 1
        Text1.Text = gmaintilldesc
        checkbox = 0
        If gtrialversiononly Then Text1.Text = Mid(Text1.Text, 1, 1000) & "...trial edition only displays a small view"
        SetLabelBackground()
        labdescription.BackColor = ColorTranslator.FromOle(WHITE)
        ' ganalysis12flag is raised only by this tab.
        ganalysis12flag = True
        If gmaintenancemode = False And Command7.Visible = True Then
            Command7.Focus()
        End If

    End Sub
    Private Sub labdiagnosis_Click(eventSender As Object, eventArgs As EventArgs) Handles labdiagnosis.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "diagnosis"
        Text1.Text = gmaintilldiag
        SetLabelBackground()
        labdiagnosis.BackColor = ColorTranslator.FromOle(WHITE)
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labdifferential_Click(eventSender As Object, eventArgs As EventArgs) Handles labdifferential.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "differential"
        Text1.Text = gmaintdifferential
        If gtrialversiononly Then Text1.Text = Mid(Text1.Text, 1, 1000) & "...trial edition only displays a small view"
        SetLabelBackground()
        labdifferential.BackColor = ColorTranslator.FromOle(WHITE)
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labdrugs_Click(eventSender As Object, eventArgs As EventArgs) Handles labdrugs.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The stored field name is "medication" even though the label is labdrugs. Other tabs also
        ' store names that differ from their labels, such as "incidence details" and "other
        ' names".
        gmaintmainfieldname = "medication"
        Text1.Text = gmaintilldrugs
        SetLabelBackground()
        labdrugs.BackColor = ColorTranslator.FromOle(WHITE)
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labincidence_Click(eventSender As Object, eventArgs As EventArgs) Handles labincidence.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "incidence details"
        Text1.Text = gmaintincdetails
        SetLabelBackground()
        labincidence.BackColor = ColorTranslator.FromOle(WHITE)
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub lablegal_Click(eventSender As Object, eventArgs As EventArgs) Handles lablegal.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "legal"
        Text1.Text = gmaintlegals
        SetLabelBackground()
        lablegal.BackColor = ColorTranslator.FromOle(WHITE)
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labpattern_Click(eventSender As Object, eventArgs As EventArgs) Handles labpattern.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "pattern"

        Text1.Text = gmaintillpat
        If gtrialversiononly Then Text1.Text = Mid(Text1.Text, 1, 1000) & "...trial edition only displays a small view"
        SetLabelBackground()
        labpattern.BackColor = ColorTranslator.FromOle(WHITE)
        ' Focus goes to Command7 whatever the pattern pointer. In maintenance mode it moves on to
        ' Text1, and the selection is cleared so that typing does not replace the loaded text.
        Command7.Focus()
        If gmaintenancemode = True Then
            Text1.Focus()
            Text1.SelectionLength = 0
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labsynonyms_Click(eventSender As Object, eventArgs As EventArgs) Handles labsynonyms.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "other names"

        Text1.Text = gmaintsynonyms
        SetLabelBackground()
        labsynonyms.BackColor = ColorTranslator.FromOle(WHITE)
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labtreatment_Click(eventSender As Object, eventArgs As EventArgs) Handles labtreatment.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "treatment"
        Text1.Text = gmaintilltreat
        If gtrialversiononly Then Text1.Text = Mid(Text1.Text, 1, 1000) & "...trial edition only displays a small view"
        SetLabelBackground()
        labtreatment.BackColor = ColorTranslator.FromOle(WHITE)
        If patternpointer <> 0 Then
            Command7.Focus()
        Else
            Text1.Focus()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub labtypical_Click(eventSender As Object, eventArgs As EventArgs) Handles labtypical.Click
        If gmaintmaincurptr = 0 And gmaintnewentry = False And patternpointer = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected", 0)
            gmessageboxshown = False
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        gmaintmainfieldname = "typical"

        Text1.Text = gmainttypical
        SetLabelBackground()
        labtypical.BackColor = ColorTranslator.FromOle(WHITE)
        ' Focus is handled the same way as in the pattern tab: Command7 first, then Text1 with no
        ' selection in maintenance mode.
        Command7.Focus()
        If gmaintenancemode = True Then
            Text1.Focus()
            Text1.SelectionLength = 0
        End If

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Keeps the two likely-sex boxes mutually exclusive. Clearing likelymale fires its own
    ''' handler, which sees checkbox = 1 and exits at once instead of bouncing the change back.
    ''' </summary>
    Private Sub likelyfemale_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles likelyfemale.CheckStateChanged
        If checkbox = 1 Then Exit Sub
        checkbox = 1
        If likelyfemale.CheckState = 1 Then
            likelymale.CheckState = 0
        End If
        checkbox = 0

    End Sub
    Private Sub likelymale_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles likelymale.CheckStateChanged
        ' This mirrors likelyfemale. Ticking this box clears likelyfemale, and the checkbox guard
        ' stops the re-entrant call.
        If checkbox = 1 Then Exit Sub
        checkbox = 1
        If likelymale.CheckState = 1 Then
            likelyfemale.CheckState = 0
        End If
        checkbox = 0

    End Sub
    ''' <summary>
    ''' Resets all twelve field labels to one shared colour value. Every tab handler calls this
    ''' before setting its own label WHITE, so calling it afterwards would wipe out the highlight.
    ''' </summary>
    Private Sub SetLabelBackground()
        labdescription.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labpattern.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labdiagnosis.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labtreatment.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labarticles.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labdrugs.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labcauses.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labsynonyms.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labtypical.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labdifferential.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        lablegal.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        labincidence.BackColor = ColorTranslator.FromOle(&HFFFFC0)
    End Sub
    Private Sub insiduousonset_CheckedChanged(sender As Object, e As EventArgs)
    End Sub
    Private Sub List3_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles List3.SelectedIndexChanged
        Dim x As Short
        Dim flag As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The pointer is cleared before the search so that an item with no matching slot leaves no
        ' stale entry loaded.
        gmaintmaincurptr = 0
        flag = False

        x = 1
        ' The scan stops at the first empty name. Slots holding "0" are passed over, as SaveToFile
        ' also passes them over. Each name is compared in its translated form, since that is the
        ' form List3 shows.
        While illness(x) <> "" And flag = False
            If illness(x) <> "0" Then
                If TranslateDescription(illness(x)) = List3.SelectedItem Then
                    flag = True
                End If
            End If
            x = x + 1
        End While
        ' x has already moved one past the matching slot, hence the minus one. Without a match
        ' the pointer stays 0 and FormatFields returns without loading anything.
        If flag Then gmaintmaincurptr = x - 1
        ' FormatFields runs before the description tab is opened, so that tab loads from the newly
        ' selected slot.
        gmaintnewentry = False
        FormatFields()
        labdescription_Click(labdescription, New EventArgs())
        Text1.Focus()
        Text1.SelectionLength = 0
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub List4_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs)

    End Sub

    Private Sub mnback_Click(sender As Object, e As EventArgs) Handles mnback.Click

        Dim answer As String
        answer = ""
        ' Maintenance mode is cleared even if the user then cancels.
        gmaintenancemode = False
        If gdatabaseupdated = True Then
            ' The prompt wording depends on gdisorderdeleted. For any value other than 0 or 1, no
            ' prompt is shown, answer stays empty and the save goes ahead.
            If gdisorderdeleted = 0 Then
                gmessageboxshown = True
                answer = MsgBox("Confirm 'back with save'", 1, ggeneraltitle)
                gmessageboxshown = False
            End If
            If gdisorderdeleted = 1 Then
                gmessageboxshown = True
                answer = MsgBox("Confirm 'back with save'. However, entries have been added/removed in a way that requires building of a new Compilation Matrix. If you choose to go ahead, the existing Compilation Matrix will be deleted and EVVINIA-Doctor will terminate requiring a manual restart", 1, ggeneraltitle)
                gmessageboxshown = False
            End If
            ' Under Option Strict Off, the MsgBox result held in the string answer is compared
            ' with vbCancel. Choosing Cancel in the OK/Cancel box leaves the form open and
            ' unsaved.
            If answer = vbCancel Then
                gmessageboxshown = True
                answer = MsgBox("Request cancelled", 0, ggeneraltitle)
                gmessageboxshown = False
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Call SaveToFile()
        End If
        Me.Cursor = Cursors.Default

        ' The form closes after a confirmed save, or at once when nothing has changed.
        Me.Close()


    End Sub
    Private Sub SaveToFile()
        Dim outputline As String
        Dim s As String
        Dim i As Integer
        ' Nothing is written unless the data has changed, so mnback can call this without checking
        ' first.
        If gdatabaseupdated = False Then Exit Sub
        On Error GoTo L0
        s = gdrivetouse & gusenetdirectory & "\" & gmaindbaname
        ' An empty first slot means the tables hold no entries, and writing would replace the file
        ' with only its header line, so the save is refused.
        If illness(1) = "" Then
            MsgBox("Unable to save. Suggest restart EVVINIA-Doctor and try again.", 0)
            Exit Sub
        End If
        ' File number 1 is opened in Output mode, which replaces any existing file at path s.
        FileOpen(1, s, OpenMode.Output)
        ' A fixed header line is written first, ahead of all entry lines.
        outputline = "Alternate Definition" & vbTab & "2012abdominal angina" & vbTab & "13abdominal apoplexy"
        PrintLine(1, outputline)
        i = 1
        Dim temp1, temp2, temp3, temp4, temp5, temp6, temp7, temp8, temp9 As String
        ' The loop stops at the first empty name or at index 31999, so at most 31998 slots are
        ' read. Slots holding "0" are not written, so they drop out of the saved file.
        While illness(i) <> "" And i < 31999
            If illness(i) <> "0" Then
                ' Each entry becomes one line. Every field is preceded by ChrW(1) and a two-digit
                ' tag (15 for the name, then 03 to 10), and the line ends with a closing ChrW(1).
                ' An entry named "x" with all other fields empty is written as ChrW(1)"15x", then
                ' ChrW(1)"03" through ChrW(1)"10", then a final ChrW(1).
                temp1 = ChrW(1) & "15" & illness(i)
                temp2 = ChrW(1) & "03" & illdesc(i)
                temp3 = ChrW(1) & "04" & patterns(i)
                temp4 = ChrW(1) & "05" & articles(i)
                temp5 = ChrW(1) & "06" & diagnosis(i)
                temp6 = ChrW(1) & "07" & treatment(i)
                temp7 = ChrW(1) & "08" & medication(i)
                temp8 = ChrW(1) & "09" & commoncauses(i)
                temp9 = ChrW(1) & "10" & elements(i)
                outputline = temp1 & temp2 & temp3 & temp4 & temp5 & temp6 & temp7 & temp8 & temp9 & ChrW(1)
                PrintLine(1, outputline)
            End If
            i = i + 1
        End While
        ' The updated flag is cleared only after every line has been written.
        gdatabaseupdated = False
        FileClose(1)
        Exit Sub
' On any error the file is closed and the user is warned. gdatabaseupdated keeps its value, so a
' later call will try the write again.
L0:
        FileClose(1)
        gmessageboxshown = True
        MsgBox("Save may have failed. You may need to try again.", 0)
        gmessageboxshown = False

    End Sub
    ''' <summary>
    ''' Fills Text2 with up to four sections for the entry at patternpointer: Typical (tag 26 of
    ''' elements), Possible (patterns), Acute (tag 13) and Advanced (tag 14). Each section is added
    ''' only if its source is non-empty. Each section reads items from the shared word array, which
    ''' ParseUsingComma is called to fill, until it reaches the first empty item.
    ''' </summary>
    Private Sub FormatRichTextBox2()
        Dim worda As String
        Dim wordb As String
        Dim i As Integer
        Dim tempstr As String
        Dim convstring As String

        convstring = ""
        ' With no pattern pointer, the method returns before the wait cursor is set, so there is
        ' no cursor to restore.
        If patternpointer = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Text2.Text = ""

        ' nl is a shared field, set here to a CR/LF pair before any text is built.
        nl = vbCrLf
        worda = illness(patternpointer)
        worda = TranslateDescription(worda)

        entryname.Text = worda

        tempstr = GetFieldFromMain(elements(patternpointer), "26")
        If tempstr <> "" Then
            tempstr = TranslateDiagCode(tempstr)
            ' Text2 was cleared above, so this first section always starts the text with no
            ' leading blank lines.
            Text2.Text = "Typical Presentation"
            convstring = ParseUsingComma(tempstr)
            i = 1
            While word(i) <> ""
                wordb = "   " & word(i)
                ' A blank line separates the heading from its first item, and each later item goes
                ' on its own line indented three spaces. With word(1) = "a", word(2) = "b" and
                ' word(3) empty, the section reads: heading, blank line, "   a", "   b".
                If i = 1 Then
                    Text2.Text = Text2.Text & nl & nl & wordb
                Else
                    Text2.Text = Text2.Text & nl & wordb
                End If
                i = i + 1
            End While

        End If

        If patterns(patternpointer) <> "" Then
            tempstr = TranslateDescription(patterns(patternpointer))
            tempstr = TranslateDiagCode(tempstr)

            ' Later headings are preceded by a blank line only when earlier text exists, so
            ' whichever section is present first opens the box.
            If Text2.Text = "" Then
                Text2.Text = "Possible Presentations"
            Else
                Text2.Text = Text2.Text & nl & nl & "Possible Presentations"
            End If
            convstring = ParseUsingComma(tempstr)
            i = 1
            While word(i) <> ""
                wordb = "   " & word(i)
                If i = 1 Then
                    Text2.Text = Text2.Text & nl & nl & wordb
                Else
                    Text2.Text = Text2.Text & nl & wordb
                End If
                i = i + 1
            End While

        End If
        tempstr = GetFieldFromMain(elements(patternpointer), "13")
        If tempstr <> "" Then
            tempstr = TranslateDiagCode(tempstr)
            If Text2.Text = "" Then
                Text2.Text = "Acute Presentations"
            Else
                Text2.Text = Text2.Text & nl & nl & "Acute Presentations"
            End If

            convstring = ParseUsingComma(tempstr)
            i = 1
            While word(i) <> ""
                wordb = "   " & word(i)
                If i = 1 Then
                    Text2.Text = Text2.Text & nl & nl & wordb
                Else
                    Text2.Text = Text2.Text & nl & wordb
                End If
                i = i + 1
            End While
        End If

        tempstr = GetFieldFromMain(elements(patternpointer), "14")
        If tempstr <> "" Then
            tempstr = TranslateDiagCode(tempstr)
            If Text2.Text = "" Then
                Text2.Text = "Advanced Presentations"
            Else
                Text2.Text = Text2.Text & nl & nl & "Advanced Presentations"
            End If

            convstring = ParseUsingComma(tempstr)
            i = 1
            While word(i) <> ""
                wordb = "   " & word(i)
                If i = 1 Then
                    Text2.Text = Text2.Text & nl & nl & wordb
                Else
                    Text2.Text = Text2.Text & nl & wordb
                End If
                i = i + 1
            End While
        End If


        ' Showing Frame5 covers Frame4, since the resize handler gives them the same bounds.
        Frame5.Visible = True
        Me.Cursor = Cursors.Default

    End Sub

End Class
