' Lays out the form's controls for its current size, fills List4 from the records in
' gbrainmindarray, reads one field from a delimited record string, and finds the brain area with
' the longest symptom list. A record holds fields that each start with Chr(2) and a two-character
' code, and a field's value runs up to the next Chr(2). BuildList4 reads field "15" of each record
' through GetFieldValue, which uses the class fields l and m as scratch space. Both array walks
' start at index 1 and stop at the first empty entry.
Partial Friend Class BrainAnalysis
    Inherits System.Windows.Forms.Form

    Private l As Integer
    Private m As String

    ''' <summary>
    ''' On Error Resume Next skips any assignment that fails, so the rest of the layout still runs.
    ''' </summary>
    Private Sub ChangeWindowSize()
        On Error Resume Next
        inquiry.Width = Me.Width - Label1.Width - Frame4.Width - 100

        Frame4.Left = inquiry.Left + inquiry.Width + 10
        Frame4.Height = Me.Height - 140
        List1.Height = Frame4.Height - 240
        List7.Top = List1.Top
        List7.Height = List1.Height
        List1.Width = Frame4.Width - 20
        List7.Width = List1.Width
        List5.Top = List1.Top
        List5.Width = List1.Width
        List5.Height = List1.Height
        List8.Top = List1.Top
        List8.Width = List1.Width
        List8.Height = List1.Height
        List4.Top = List1.Top
        List4.Width = List1.Width
        List4.Height = List1.Height
        List4.Left = List1.Left
        List13.Top = List1.Top
        List13.Width = List1.Width
        List13.Height = List1.Height
        List13.Left = List1.Left
        Label6b.Top = Label6.Top
        Label6b.Left = Label6.Left
        Label6c.Top = Label6.Top
        Label6c.Left = Label6.Left
        Label17b.Top = Label17.Top
        Label17b.Left = Label17.Left
        Label16b.Top = Label16.Top
        Label16b.Left = Label16.Left
        label2b.Top = label2.Top
        label2b.Left = label2.Left
        label15b.Top = label15.Top
        label15b.Left = label15.Left
        label14b.Top = label14.Top
        label14b.Left = label14.Left
        label13b.Top = label13.Top
        label13b.Left = label13.Left
        List6.Height = Me.Height - List6.Top - 100
        List3.Height = List6.Height
        ListBox1.Height = List6.Height
        ListBox1.Width = Me.Width - List6.Left - 100
        ' Shrinks ListBox1 in steps of 10 until its right edge stops overlapping Frame4, but stops
        ' once the width reaches 100 or less. For example, a width of 130 goes to 120, 110 and
        ' then 100.
        While ListBox1.Right > Frame4.Left And ListBox1.Width > 100
            ListBox1.Width = ListBox1.Width - 10
        End While
        RichTextBox1.Top = List6.Top
        RichTextBox1.Left = List6.Left
        RichTextBox1.Height = List6.Height
    End Sub

    Private Sub BuildList4()
        List4.Items.Clear()
        Dim loopa As Short = 0
        Dim translationans As String
        loopa = loopa + 1
        While gbrainmindarray(loopa) <> ""
            ' Entries equal to "0" are skipped, but they do not end the walk.
            If gbrainmindarray(loopa) <> "0" Then
                translationans = GetFieldValue(gbrainmindarray(loopa), "15")

                translationans = TranslateDescription((translationans))
                List4.Items.Add(translationans)
            End If
            loopa = loopa + 1
        End While
    End Sub

    Private Function GetFieldValue(ByVal recordis As String, ByVal fieldis As String) As String
        fieldvalue = ""
        m = Chr(2) & fieldis
        l = InStr(1, recordis, m) 'gets value of field
        If l > 0 Then
            ' Adding 3 to the match position skips Chr(2) and the two-character code. For example,
            ' Chr(2) & "15 abc" & Chr(2) yields "abc" after trimming, and a missing field returns
            ' "".
            fieldvalue = Mid(recordis, l + 3, 60000)
            l = InStr(fieldvalue, Chr(2))
            If l > 0 Then
                fieldvalue = Mid(fieldvalue, 1, l - 1)
            End If
            fieldvalue = Trim(fieldvalue)
        End If
        Return fieldvalue

    End Function

    Private Sub WorkOutLongestSetSize()
        Dim info As Short
        Dim setindex As Short
        Dim setsize As Short
        glongestsetsize = 0
        glongestsetname = ""
        setsize = 0
        setindex = 1
        While gbrainarea(setindex) <> ""
            setsize = 0
            ' The set size is the number of commas, so "a,b,c" gives 2. The strict comparison
            ' below keeps the first area when two areas tie.
            info = InStr(gbrainareasymptoms(setindex), ",")
            While info > 0
                setsize = setsize + 1
                info = InStr(info + 2, gbrainareasymptoms(setindex), ",")
            End While
            If setsize > glongestsetsize Then
                glongestsetsize = setsize
                glongestsetname = gbrainarea(setindex)
            End If
            setindex = setindex + 1
        End While
    End Sub

End Class
