Public Class Form14

    ''' <summary>
    ''' Shows the danger signs of &amp;SHOWDANGER, which ParseUsingComma has left in word(1) onward
    ''' up to the first empty one. Filled each time the form is shown.
    ''' </summary>
    Private Sub Form14_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        Dim i As Integer

        If Me.Visible = False Then Exit Sub

        List1.Items.Clear()
        i = 1
        While word(i) <> ""
            List1.Items.Add(word(i))
            i = i + 1
        End While
        Me.ActiveControl = Command1
    End Sub

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
End Class
