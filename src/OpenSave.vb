''' <summary>
''' Open/Save/Save As for the Project menus of Analysis1, BrainAnalysis and Rashes. The caller packs
''' its screen into gparmrecord (Chr(1) + two-character id + value fields, closed by Chr(1)) and
''' empties gparmname, shows this form modal, then fills its screen from guserdata(gcurrentrecord).
''' Saved records are kept one a line in the UserData file of the data folder; each is Chr(1) "01"
''' + the name followed by the caller's gparmrecord. guserdata(0) holds the caller's own record, so
''' a caller that reloads from record 0 after Cancel gets its screen back unchanged.
''' </summary>
Public Class OpenSave

    ''' <summary>
    ''' Runs once each showing (VisibleChanged, as Mono without a window manager raises no
    ''' Activated): gopensaveactive stays True until the form closes.
    ''' </summary>
    Private Sub OpenSave_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Or gopensaveactive = True Then Exit Sub
        gopensaveactive = True
        gcurrentrecord = 0
        guserdata(0) = gparmrecord
        Text1.Text = gparmname
        LoadUserData()
        FillList()
        Text1.Focus()
    End Sub

    Private Sub OpenSave_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        gopensaveactive = False
    End Sub

    ''' <summary>
    ''' Reads the UserData file into guserdata(1…), one record a line. Line breaks inside a record
    ''' were written as tabs and are put back. A missing file leaves the list empty.
    ''' </summary>
    Private Sub LoadUserData()
        Dim temp1 As String
        Dim counter1 As Integer

        Array.Clear(guserdata, 1, guserdata.Length - 1)
        On Error GoTo terminate
        FileClose(84)
        FileOpen(84, gdrivetouse & gusenetdirectory & "\UserData", OpenMode.Input)
        counter1 = 1
        Do While EOF(84) = False And counter1 <= 1000
            temp1 = LineInput(84)
            If temp1 <> "" Then
                guserdata(counter1) = Replace(temp1, vbTab, vbCrLf)
                counter1 = counter1 + 1
            End If
        Loop
        FileClose(84)
terminate:
    End Sub

    ''' <summary>
    ''' Writes guserdata(1…) up to the first empty entry back to the UserData file.
    ''' </summary>
    Private Sub SaveUserData()
        Dim counter1 As Integer

        On Error GoTo leaveall
        FileOpen(84, gdrivetouse & gusenetdirectory & "\UserData", OpenMode.Output)
        counter1 = 1
        Do While counter1 <= 1000
            If guserdata(counter1) = "" Then Exit Do
            PrintLine(84, RemoveCRLFf(guserdata(counter1)))
            counter1 = counter1 + 1
        Loop
        FileClose(84)
leaveall:
    End Sub

    ''' <summary>
    ''' List item n is guserdata(n + 1): the records are kept without gaps.
    ''' </summary>
    Private Sub FillList()
        Dim i As Integer
        List1.Items.Clear()
        i = 1
        Do While i <= 1000
            If guserdata(i) = "" Then Exit Do
            List1.Items.Add(GetFieldFromUserData(guserdata(i), "01"))
            i = i + 1
        Loop
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles List1.SelectedIndexChanged
        If List1.SelectedIndex >= 0 Then Text1.Text = CStr(List1.SelectedItem)
    End Sub

    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles List1.DoubleClick
        Command1_Click(Command1, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Open: the chosen record becomes gcurrentrecord and its name gparmname.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
        If List1.SelectedIndex < 0 Then
            gmessageboxshown = True
            MsgBox("Choose a saved record to open")
            gmessageboxshown = False
            Exit Sub
        End If
        gcurrentrecord = List1.SelectedIndex + 1
        gparmname = CStr(List1.SelectedItem)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save: gparmrecord is stored under the name typed, replacing a record of the same name, and
    ''' becomes gcurrentrecord, so the caller reloads what it just saved.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command2.Click
        Dim i As Integer
        Dim namegiven As String

        namegiven = Trim(RemoveCRLF(Text1.Text))
        If namegiven = "" Then
            gmessageboxshown = True
            MsgBox("Enter a name to save under")
            gmessageboxshown = False
            Exit Sub
        End If
        i = 1
        Do While i < 1000 And guserdata(i) <> ""
            If UCase(GetFieldFromUserData(guserdata(i), "01")) = UCase(namegiven) Then Exit Do
            i = i + 1
        Loop
        guserdata(i) = Chr(1) & "01" & namegiven & gparmrecord
        SaveUserData()
        gcurrentrecord = i
        gparmname = namegiven
        Me.Close()
    End Sub

    ''' <summary>
    ''' Delete: the chosen record is removed, the ones after it move up, and the file is rewritten.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command3.Click
        Dim i As Integer
        If List1.SelectedIndex < 0 Then
            gmessageboxshown = True
            MsgBox("Choose a saved record to delete")
            gmessageboxshown = False
            Exit Sub
        End If
        i = List1.SelectedIndex + 1
        Do While i < 1000
            guserdata(i) = guserdata(i + 1)
            i = i + 1
        Loop
        guserdata(1000) = ""
        SaveUserData()
        FillList()
        Text1.Text = ""
    End Sub

    Private Sub Command4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command4.Click
        Me.Close()
    End Sub
End Class
