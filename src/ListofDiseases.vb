' Shows a searchable list of disease entries and their aliases, and opens the one the user picks.
' On activation it fills Combo1 with categories and calls BuildList1, which fills the shared
' arrays gdisorderlist (display names) and gdisorderlist2 (the matching illness index as text).
' The typed filter and list selection both read those arrays. The category filter instead reads
' the illness and elements data directly. Picking a name sets the shared patternpointer, then
' shows DiseaseEntry. Once gdiseaselistactive is set, later activations skip the rebuild.
Option Strict Off
Option Explicit On

Public Class ListofDiseases

    Private Sub ListofDiseases_Activated(sender As Object, e As EventArgs) Handles Me.Activated


        ' Activated fires every time the form regains focus, so this flag stops the categories and
        ' list from being rebuilt each time.
        If gdiseaselistactive Then Cursor = Cursors.Default : Exit Sub
        Cursor = Cursors.WaitCursor

        gdiseaselistactive = True


        Combo1.Items.Clear()

        Dim x As Integer
        Dim y As String

        Dim a As Short
        x = 1

        ' condcategory is read from index 1 up to its first empty entry.
        Do Until condcategory(x) = ""
            y = condcategory(x)


            Combo1.Items.Add((y))

            x += 1
        Loop


        BuildList1()


        List1.ColumnWidth = 400

        Cursor = Cursors.Default
    End Sub

    Private Sub ListofDiseases_KeyDown(ByVal eventSender As Object,
        ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            ' F3 runs the same handler as the Back menu item, which closes the form.
            Case Keys.F3 : BackF3ToolStripMenuItem_Click(BackF3ToolStripMenuItem, New EventArgs())

        End Select


    End Sub

    Private Sub ListofDiseases_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    Private Sub ListofDiseases_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Any error from setting a size is ignored, so the remaining resize lines still run.
        On Error Resume Next

        List1.Height = Me.Height - Label1.Top + Label1.Height - 200
        List1.Width = Me.Width - 100

        Combo1.Width = Me.Width - Combo1.Left - 140
        ' The combo is capped at 400 wide: with a form width of 1000 and a left of 20, the
        ' computed 840 becomes 400.
        If Combo1.Width > 400 Then Combo1.Width = 400

    End Sub

    Private Sub BuildList1()

        Dim i As Integer

        Text1.Text = ""

        List1.Items.Clear()
        ' Array.Clear sets the strings to Nothing, which VB compares equal to "". This means the
        ' loops that stop at the first empty entry end after the new data, not at leftovers from
        ' an earlier build.
        Array.Clear(gdisorderlist, 0, gdisorderlist.Length)
        Array.Clear(gdisorderlist2, 0, gdisorderlist2.Length)

        Dim j As Short
        Dim ill As String
        Dim x, y As Integer

        x = 1
        For y = 1 To 999999999

            ' illness ends at its first empty entry, and entries equal to "0" are deleted ones
            ' that are skipped.
            If illness(y) = "" Then Exit For

            If illness(y) = CStr(0) Then GoTo 999

            'we add in the diseaseentries first then the aliases
            ill = illness(y)
            ill = TranslateDescription(ill)
            gdisorderlist(x) = ill
            ' Str gives positive numbers a leading space, for example 12 becomes " 12". Val reads
            ' it back when a name is selected.
            gdisorderlist2(x) = Str(y)
            x += 1

            'get aliases so "list found in entry as well
            ill = GetFieldFromMain(elements(y), "24")
            If ill <> "" Then

                ill = Trim(ill)
                If Microsoft.VisualBasic.Right(ill, 1) = "." Then ill = Mid(ill, 1, Len(ill) - 1)
                ill = TranslateDescription(ill)
                ' ParseUsingComma fills the shared word array, which is read from index 1 until an
                ' empty entry.
                Call ParseUsingComma(ill)
                j = 1
                Do Until word(j) = ""
                    gdisorderlist(x) = word(j)
                    gdisorderlist2(x) = Str(y)
                    x = x + 1
                    j = j + 1
                    ' Exit For here leaves the outer For y loop, so the whole build stops once the
                    ' limit is reached.
                    If x > 29998 Then MsgBox("Over 30,000 aliases/conditions - max is 30,000, others ignored") : x = 29998 : Exit For
                Loop
            End If

999:   Next y
        ' Text1 is already empty on opening, so setting it above raised no change: list the names now.
        TextBox1_TextChanged(Text1, New EventArgs())
    End Sub

    ''' <summary>
    ''' Text before the first comma (or the first space) must begin the name, and any text after it
    ''' must appear somewhere in the name. For example, "heart fail" matches "Heart failure".
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles Text1.TextChanged
        Dim x0, x1 As Integer

        Dim count As Integer
        count = 0
        Dim b As Short
        Dim y As String
        y = LCase(Text1.Text)
        y = Trim(y)
        y = UCase(y)
        Dim y2 As String
        y2 = ""


        x0 = InStr(1, y, ",")
        If x0 = 0 Then x0 = InStr(1, y, " ")
        If x0 > 0 Then

            y2 = Mid(y, x0 + 1, 1000)
            y = Mid(y, 1, x0 - 1)
            y2 = Trim(y2)
            y = Trim(y)
            y2 = UCase(y2)

        End If


        ' With nothing typed, only the first 999 names are shown, because b stops at 1000.
        If Text1.Text = CStr("") Then
            List1.Items.Clear()

            b = 1
            Do Until gdisorderlist(b) = "" Or b = 1000
                List1.Items.Add(gdisorderlist(b))
                b = b + 1
            Loop
            Cursor = Cursors.Default
            Text1.Focus()
            Exit Sub
        End If

        Cursor = Cursors.Default

        List1.Items.Clear()
        Dim x3 As String
        b = 1
        Do Until gdisorderlist(b) = "" 'gdisorders is lists of all aremia etc.


            x3 = UCase(gdisorderlist(b))
            x1 = InStr(x3, y)
            If x1 = 1 Then
                ' With no second word, x1 stays 1, so every name starting with the first word is
                ' added.
                If y2 <> "" Then x1 = InStr(x3, y2)
                If x1 > 0 Then
                    List1.Items.Add(gdisorderlist(b))
                    count = count + 1

                End If
            End If
            b = b + 1
        Loop

        Text1.Focus()

        Cursor = Cursors.Default
    End Sub


    Private Sub Combo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo1.SelectedIndexChanged

        Cursor = Cursors.WaitCursor

        Dim z, y1 As String
        Dim a As Integer
        Dim b As Integer

        y1 = Combo1.Text
        ' Clearing Text1 raises TextChanged, which refills List1, so the list must be cleared
        ' after this line, not before.
        Text1.Text = ""
        List1.Items.Clear()

        For a = 1 To 999999999
            If illness(a) = CStr("") Then Exit For
            If illness(a) = CStr(0) Then GoTo 999
            z = GetFieldFromMain(elements(a), "04") 'look for in category field

            If z <> CStr("") Then
                ' The category only needs to appear anywhere inside field "04". The names and
                ' aliases go only into List1, not into gdisorderlist.
                If InStr(z, y1) > 0 Then

                    List1.Items.Add(TranslateDescription(illness(a)))

                    'now load aliases
                    z = GetFieldFromMain(elements(a), "24")
                    If Microsoft.VisualBasic.Right(z, 1) = "." Then z = Mid(z, 1, Len(z) - 1)

                    If z <> CStr("") Then
                        z = TranslateDescription(z)
                        z = ParseUsingComma(z)

                        For b = 1 To 999999999
                            If word(b) = "" Then Exit For
                            List1.Items.Add(word(b))
                        Next b

                    End If

                End If
            End If
999:    Next

        Text1.Focus()
        Cursor = Cursors.Default
    End Sub

    Private Sub List1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List1.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        patternpointer = 0 'needed in case disease not in list and pattern ptr from previous disease is still present


        '   these are the little green entites - that EVVINIA_2 uses to identify conditions
        '  which is quicker tnn speedbase
        '  the disease entry entity (EVVINIA) is identified by [REF:

        Dim mm, item As String
        Dim y As Integer
        Dim x, k As Short


        item = List1.SelectedItem

        y = InStr(item, "[")
        ' Text from "[" onward is dropped before the name is matched exactly against
        ' gdisorderlist; the first match wins.
        If y > 0 Then item = Mid(item, 1, y - 1)


        item = Trim(item)

        k = 1
        Do Until gdisorderlist(k) = ""
            If gdisorderlist(k) <> item Then GoTo nextx

            patternpointer = Val(gdisorderlist2(k))

            ' An entry marked "0" is deleted, so the form is not opened for it.
            If illness(patternpointer) = CStr(0) Then
                MsgBox("That entry has been deleted. EVVINIA restart is required to remove permanently")
                Cursor = Cursors.Default
                Exit Sub
            End If

            gmaintenancemode = False

            ' The entry form is shown with patternpointer already set; if no name matches,
            ' patternpointer stays 0.
            DiseaseEntry.Show()
            Cursor = Cursors.Default
            Exit Sub
nextx:
            k = k + 1
        Loop

        Cursor = Cursors.Default

    End Sub

    Private Sub BackF3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackF3ToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Settings are saved first, because End stops the whole application at once.
        SaveSetupFile()
        End

    End Sub

    Private Sub OverviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OverviewToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        ' Both globals are set before Databank is shown.
        gwantdoctitle = "List of Diseases"
        gdatabankdatabasename = "helpfile"

        Databank.Show()

    End Sub
End Class
