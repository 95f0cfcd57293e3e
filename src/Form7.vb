Public Class Form7

    ''' <summary>
    ''' Decision box for &amp;DECISIONBOX: shows the question in globalsavetemp1 and one choice for
    ''' each item of the [a,b,...] list in gsavesearchtext (set by &amp;VALIDREPLYCHOICES). The reply
    ''' is cleared first, so closing the window without a choice leaves globalsavetemp23 empty.
    ''' </summary>
    Private Sub Form7_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        Dim i, j As Integer
        Dim searchtext2 As String

        If Me.Visible = False Then Exit Sub

        Me.Text = gnameconversation
        Label1.Text = globalsavetemp1
        globalsavetemp23 = ""
        List1.Items.Clear()
        j = InStr(gsavesearchtext, "[")
        If j > 0 Then
            searchtext2 = Mid(gsavesearchtext, j + 1, 10000)
            j = InStr(searchtext2, "]")
            If j > 0 Then searchtext2 = Mid(searchtext2, 1, j - 1)
            ParseUsingComma(searchtext2)
            i = 1
            While word(i) <> ""
                List1.Items.Add(word(i))
                i = i + 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' The chosen item is the reply, in upper case as Form12 stores it, for the next &amp;IFREPLY.
    ''' Question, choices and response are logged as Form12 logs them.
    ''' </summary>
    Private Sub List1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles List1.Click
        Dim c As String
        Dim j As Integer
        Dim searchtext2 As String

        If List1.SelectedIndex < 0 Then Exit Sub
        globalsavetemp23 = UCase(List1.SelectedItem)

        searchtext2 = ""
        j = InStr(gsavesearchtext, "[")
        If j > 0 Then
            searchtext2 = Mid(gsavesearchtext, j + 1, 10000)
            j = InStr(searchtext2, "]")
            If j > 0 Then searchtext2 = Mid(searchtext2, 1, j - 1)
        End If
        c = "Question: " & globalsavetemp1
        AddToLog2(0, c)
        c = "Reply choices: " & searchtext2
        AddToLog2(0, c)
        c = "Response: " & globalsavetemp23
        AddToLog2(0, c)
        Me.Close()
    End Sub
End Class
