Partial Public Class DiseaseEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the picked item to the field the dropdown was opened for, comma-joined, so "viral"
    ''' then "acute" gives "viral,acute". The PictureBox1 or PictureBox2 click sets
    ''' gcurrentfocusedkeyword, which picks the target field. Any other value leaves both fields and
    ''' the list unchanged.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged_2(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        If gcurrentfocusedkeyword = "category" Then
            If category.Text = "" Then
                category.Text = ListBox1.SelectedItem
            Else
                category.Text = category.Text + "," + ListBox1.SelectedItem
            End If
            ' Each pick closes the dropdown and moves focus to entryname.
            ListBox1.Visible = False
            entryname.Focus()
        End If
        If gcurrentfocusedkeyword = "strong" Then
            If strong.Text = "" Then
                strong.Text = ListBox1.SelectedItem
            Else
                strong.Text = strong.Text + "," + ListBox1.SelectedItem
            End If
            ListBox1.Visible = False
            entryname.Focus()
        End If
    End Sub


    Private Sub mnSpecial_Click(sender As Object, e As EventArgs) Handles mnSpecial.Click

    End Sub

    Private Sub Command7_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub complicationsa_TextChanged(sender As Object, e As EventArgs)

    End Sub

End Class
