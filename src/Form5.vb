Public Class Form5

    ''' <summary>
    ''' Shows the picture for &amp;SHOWPICTURE: the path as written in the statement is in
    ''' globalsavetemp1 and is found through LoadAPicture, the caption is in globalsavetemp2 (empty
    ''' when the statement gave none). Filled each time the form is shown.
    ''' </summary>
    Private Sub Form5_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        Dim auxpicture As String

        If Me.Visible = False Then Exit Sub

        Me.Text = gnameconversation
        Label1.Text = globalsavetemp2
        Picture1.Image = Nothing
        auxpicture = LoadAPicture(globalsavetemp1)
        If auxpicture <> "" Then Picture1.Image = System.Drawing.Image.FromFile(auxpicture)
        Me.ActiveControl = Command1
    End Sub

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
End Class
