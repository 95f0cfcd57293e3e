Public Class Form18

    ''' <summary>
    ''' Question or message box. Filled each time it is shown: the message is globalsavetemp1 and the
    ''' two buttons take the captions globalsavetemp2 and globalsavetemp3, or only OK shows when
    ''' globalsavetemp2 is "INFORM". The window title is globalsavetemp4 when a conversation set it,
    ''' otherwise gnameconversation. The reply is cleared first, so closing the window without a
    ''' button leaves globalsavetemp23 empty.
    ''' </summary>
    Private Sub Form18_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then Exit Sub

        Text1.Text = globalsavetemp1
        If globalsavetemp4 <> "" Then
            Me.Text = globalsavetemp4
        Else
            Me.Text = gnameconversation
        End If

        If globalsavetemp2 = "INFORM" Then
            Command1.Text = "OK"
            Command2.Visible = False
        Else
            globalsavetemp23 = ""
            Command1.Text = globalsavetemp2
            Command2.Text = globalsavetemp3
            Command2.Visible = True
        End If
        Me.ActiveControl = Command1
    End Sub

    ''' <summary>
    ''' globalsavetemp4 is used for one showing only, so a later question asked outside a
    ''' conversation takes gnameconversation as its title.
    ''' </summary>
    Private Sub Form18_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        globalsavetemp4 = ""
    End Sub

    ''' <summary>
    ''' The reply is the clicked caption in upper case, so "yes" gives "YES". An INFORM message
    ''' leaves the last reply as it was.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
        If globalsavetemp2 <> "INFORM" Then globalsavetemp23 = UCase(Command1.Text)
        Me.Close()
    End Sub

    Private Sub Command2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command2.Click
        globalsavetemp23 = UCase(Command2.Text)
        Me.Close()
    End Sub
End Class
