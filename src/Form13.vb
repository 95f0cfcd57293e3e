Public Class Form13

    ''' <summary>
    ''' The text viewer for help, notes and explanations. It is filled each time it becomes visible,
    ''' so the default instance shows what its caller has just set, whether it is opened with Show or
    ''' ShowDialog. With globalsavetemp3 set (explain mode) globalsavetemp2 is the title and
    ''' globalsavetemp3 the text; otherwise globalsavetemp1 is the title and globalsavetemp2 the
    ''' text. Tabs become line breaks, except when ghelpuseasis is 1 (the text is already formatted).
    ''' </summary>
    Private Sub Form13_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        Dim title, body As String

        If Me.Visible = False Then Exit Sub

        If globalsavetemp3 <> "" Then
            title = globalsavetemp2
            body = globalsavetemp3
        Else
            title = globalsavetemp1
            body = globalsavetemp2
        End If
        If ghelpuseasis <> 1 Then body = FormatViewSingleSpace(body, vbTab)

        Me.Text = title
        Text1.Text = body
        Text1.SelectionStart = 0
        Text1.SelectionLength = 0
        Me.ActiveControl = Command1
    End Sub

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
End Class
