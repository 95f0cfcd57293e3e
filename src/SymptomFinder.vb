''' <summary>
''' Two uses. Shown modeless from Analysis Choices > Symptom Finder (after gsymptomfinderactive =
''' False): finds symptoms and signs of the selection list (symptomsarray) by the words typed, shows
''' the chosen one's proper name (03), explanation (04) and question (08), and adds it to the
''' worksheet inquiry gsavedinquiry. Shown modal by the conversation engine: shows
''' ginputboxmessage, returns the text typed in ginputboxvalue and sets ginputboxcancel on Cancel.
''' The form tells the two apart by Modal.
''' </summary>
Public Class SymptomFinder

    ' foundat(n) is the symptomsarray index of List1 item n - 1.
    Private foundat(15001) As Integer
    Private chosenname As String = ""

    ''' <summary>
    ''' Runs once each showing (VisibleChanged, as Mono without a window manager raises no
    ''' Activated): gsymptomfinderactive stays True until the form closes.
    ''' </summary>
    Private Sub SymptomFinder_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        Dim finder As Boolean
        If Me.Visible = False Or gsymptomfinderactive = True Then Exit Sub
        gsymptomfinderactive = True
        finder = Not Me.Modal
        List1.Visible = finder
        Label2.Visible = finder
        Text2.Visible = finder
        Label3.Visible = finder
        Text3.Visible = finder
        Command3.Visible = finder
        Label4.Visible = finder
        Text1.Text = ""
        If finder Then
            Me.ClientSize = New System.Drawing.Size(Command2.Right + Label1.Left, Label4.Bottom + 10)
            Me.Text = "Symptom Finder"
            Label1.Text = "Type words of the symptom or sign and click Find"
            Command1.Text = "Find"
            Command2.Text = "Close"
            ReadSymptomsFile()
            ShowWorksheetInquiry()
        Else
            Me.ClientSize = New System.Drawing.Size(Command2.Right + Label1.Left, Command2.Bottom + 12)
            Me.Text = gnameconversation
            Label1.Text = ginputboxmessage
            Command1.Text = "OK"
            Command2.Text = "Cancel"
            ' Closing the window counts as Cancel; only OK clears it.
            ginputboxcancel = True
        End If
        Me.Cursor = Cursors.Default
        Text1.Focus()
    End Sub

    Private Sub SymptomFinder_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        gsymptomfinderactive = False
    End Sub

    ''' <summary>
    ''' Number prompt: OK. Finder: lists every entry whose list name, proper name or aliases
    ''' (fields 15, 03, 05) hold all the words typed, ignoring case.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
        Dim g, n As Integer
        Dim searchin, listname As String
        Dim allfound As Boolean
        Dim words() As String

        If Me.Modal Then
            ginputboxvalue = Trim(Text1.Text)
            ginputboxcancel = False
            Me.Close()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        List1.Items.Clear()
        Label2.Text = ""
        Text2.Text = ""
        Text3.Text = ""
        chosenname = ""
        words = Split(LCase(Trim(Text1.Text)), " ")
        n = 0
        g = 1
        Do While symptomsarray(g) <> "" And g < 15001
            If symptomsarray(g) <> "0" Then
                listname = GetFieldFromDatabank(symptomsarray(g), "15")
                searchin = LCase(listname & " " & GetFieldFromDatabank(symptomsarray(g), "03") & " " & GetFieldFromDatabank(symptomsarray(g), "05"))
                allfound = True
                For Each w As String In words
                    If w <> "" And InStr(searchin, w) = 0 Then allfound = False
                Next
                If allfound Then
                    If listname = "" Then listname = GetFieldFromDatabank(symptomsarray(g), "03")
                    n = n + 1
                    foundat(n) = g
                    List1.Items.Add(listname)
                End If
            End If
            g = g + 1
        Loop
        If n = 0 Then Label2.Text = "Nothing found"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Command2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command2.Click
        If Me.Modal Then ginputboxcancel = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the chosen entry; stored text keeps line breaks as tabs.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles List1.SelectedIndexChanged
        Dim g As Integer
        If List1.SelectedIndex < 0 Then Exit Sub
        g = foundat(List1.SelectedIndex + 1)
        chosenname = GetFieldFromDatabank(symptomsarray(g), "03")
        If chosenname = "" Then chosenname = GetFieldFromDatabank(symptomsarray(g), "15")
        Label2.Text = chosenname
        Text2.Text = Replace(GetFieldFromDatabank(symptomsarray(g), "04"), vbTab, vbCrLf)
        Text3.Text = Replace(GetFieldFromDatabank(symptomsarray(g), "08"), vbTab, vbCrLf)
    End Sub

    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles List1.DoubleClick
        Command3_Click(Command3, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Adds the chosen proper name to the comma list of the worksheet inquiry, the part of
    ''' gsavedinquiry before any ";;;" fields that Analysis1's copy adds (Analysis1 pastes it with
    ''' F12, BrainAnalysis up to the first ";").
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command3.Click
        Dim p As Integer
        Dim inquiryis, restis As String
        If chosenname = "" Then Exit Sub
        inquiryis = gsavedinquiry
        restis = ""
        p = InStr(gsavedinquiry, ";;;")
        If p > 0 Then
            inquiryis = Mid(gsavedinquiry, 1, p - 1)
            restis = Mid(gsavedinquiry, p, 32000)
        End If
        inquiryis = Trim(inquiryis)
        If inquiryis = "" Then
            inquiryis = LCase(chosenname)
        Else
            inquiryis = inquiryis & "," & LCase(chosenname)
        End If
        gsavedinquiry = inquiryis & restis
        gconfigchangeflag = 1
        ShowWorksheetInquiry()
    End Sub

    Private Sub ShowWorksheetInquiry()
        Dim p As Integer
        Dim inquiryis As String
        inquiryis = gsavedinquiry
        p = InStr(inquiryis, ";;;")
        If p > 0 Then inquiryis = Mid(inquiryis, 1, p - 1)
        Label4.Text = "Worksheet inquiry (F12 pastes it in the analysis): " & inquiryis
    End Sub
End Class
