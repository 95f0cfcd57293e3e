''' <summary>
''' Analysis Choices > Compare Two Conditions (modeless). Pick two conditions of the main database
''' (illness(), shown through TranslateDescription); the symptoms and signs of their patterns
''' (gxlatedpattern(), comma lists already expanded by LoadMainDBA) are shown in three lists:
''' those both share, those of the first only and those of the second only.
''' </summary>
Public Class SimilarDisorders

    ' list1index(n) / list2index(n) is the illness() index of item n - 1 of List1 / List2.
    Private list1index(12002) As Integer
    Private list2index(12002) As Integer

    Private Sub SimilarDisorders_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        If illness(1) = "" Then
            LoadMainDBA()
        End If
        FillConditions(List1, "", list1index)
        FillConditions(List2, "", list2index)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists every condition whose name holds the typed text, ignoring case; deleted entries ("0")
    ''' are left out.
    ''' </summary>
    Private Sub FillConditions(ByVal listis As ListBox, ByVal filteris As String, ByVal indexes() As Integer)
        Dim i, n As Integer
        Dim nameis As String
        listis.Items.Clear()
        filteris = UCase(Trim(filteris))
        n = 0
        i = 1
        Do While illness(i) <> "" And i < 12002
            If illness(i) <> "0" Then
                nameis = TranslateDescription(illness(i))
                If filteris = "" Or InStr(UCase(nameis), filteris) > 0 Then
                    n = n + 1
                    indexes(n) = i
                    listis.Items.Add(nameis)
                End If
            End If
            i = i + 1
        Loop
    End Sub

    Private Sub Text1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Text1.TextChanged
        FillConditions(List1, Text1.Text, list1index)
        Compare()
    End Sub

    Private Sub Text2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Text2.TextChanged
        FillConditions(List2, Text2.Text, list2index)
        Compare()
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles List1.SelectedIndexChanged
        Compare()
    End Sub

    Private Sub List2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles List2.SelectedIndexChanged
        Compare()
    End Sub

    ''' <summary>
    ''' Runs once a condition is chosen in each list. Items are compared trimmed and ignoring case,
    ''' and shown in lower case as the analysis lists show them.
    ''' </summary>
    Private Sub Compare()
        Dim first, second, n1, n2, i, j As Integer
        Dim p1(602), p2(602) As String
        Dim found As Boolean

        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()
        Label4.Text = "Only in the first:"
        Label5.Text = "Only in the second:"
        If List1.SelectedIndex < 0 Or List2.SelectedIndex < 0 Then Exit Sub
        first = list1index(List1.SelectedIndex + 1)
        second = list2index(List2.SelectedIndex + 1)
        Label4.Text = "Only in " & CStr(List1.SelectedItem) & ":"
        Label5.Text = "Only in " & CStr(List2.SelectedItem) & ":"

        ' ParseUsingComma fills word(1 … numberofwords); empty items are skipped.
        ParseUsingComma(gxlatedpattern(first))
        n1 = 0
        For i = 1 To numberofwords
            If Trim(word(i)) <> "" Then
                n1 = n1 + 1
                p1(n1) = LCase(Trim(word(i)))
            End If
        Next i
        ParseUsingComma(gxlatedpattern(second))
        n2 = 0
        For i = 1 To numberofwords
            If Trim(word(i)) <> "" Then
                n2 = n2 + 1
                p2(n2) = LCase(Trim(word(i)))
            End If
        Next i

        For i = 1 To n1
            found = False
            For j = 1 To n2
                If p1(i) = p2(j) Then found = True
            Next j
            If found Then
                List3.Items.Add(p1(i))
            Else
                List4.Items.Add(p1(i))
            End If
        Next i
        For j = 1 To n2
            found = False
            For i = 1 To n1
                If p2(j) = p1(i) Then found = True
            Next i
            If Not found Then List5.Items.Add(p2(j))
        Next j
    End Sub

    Private Sub Command2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
End Class
