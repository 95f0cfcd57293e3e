''' <summary>
''' Lets the user build a comma-separated inquiry from named symptom groups, expand each group into
''' its member symptoms and rank illnesses by how many of those symptoms appear in their translated
''' pattern. Picking group names in List1 appends them to inquiry, and aanalysis1 fills List3 with
''' the expanded symptoms and List2 with counted illnesses. Choosing a symptom in List3 lists in
''' List4 every illness whose pattern contains it, and choosing an illness in List2 or List4 sets
''' patternpointer and opens DiseaseEntry. The shared arrays are read from index 1 and each loop
''' stops at the first empty or zero entry.
''' </summary>
Public Class SymptomGroups

    Private Sub SymptomGroups_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim i As Integer
        List1.Items.Clear()
        i = 1
        ' Appending "" makes an unset (Nothing) entry compare equal to an empty string, so the
        ' loop stops at the first missing or blank group name.
        Do While sympgroup1(i) & "" <> ""
            List1.Items.Add(sympgroup1(i))
            i = i + 1
        Loop
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SymptomGroups_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        ' F3 runs the Help menu handler, which closes this form.
        If (KeyCode = System.Windows.Forms.Keys.F3) Then
            HelpToolStripMenuItem_Click(HelpToolStripMenuItem, New System.EventArgs())
        End If
    End Sub

    Private Sub SymptomGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
    End Sub

    ''' <summary>
    ''' Each selection is appended, so picking the same group twice lists it twice in the inquiry.
    ''' Clearing the list to refill it selects nothing and appends nothing.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        If List1.SelectedItem Is Nothing Then Exit Sub
        If inquiry.Text = "" Then
            inquiry.Text = CStr(List1.SelectedItem)
        Else
            inquiry.Text = inquiry.Text & "," & CStr(List1.SelectedItem)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim y, w As Integer
        Dim e3(50) As String
        Dim w2(500) As String
        If inquiry.Text <> "" Then
            Me.Cursor = Cursors.WaitCursor
            saveitpat = Nothing
            saveitmatches = Nothing
            ParseUsingComma(inquiry.Text)
            w = 1
            y = 1
            Do While word(y) <> ""
                e3(y) = word(y)
                y = y + 1
            Loop
            w = 1
            y = 1
            Do While e3(y) <> ""
                Dim FOUND As Boolean = False
                Dim z As Integer
                z = 1

                Do While sympgroup1(z) <> "" And FOUND = False
                    If e3(y) = sympgroup1(z) Then
                        FOUND = True
                        If Strings.Left(sympgroup2(z), 1) = "," Then
                            sympgroup2(z) = Mid(sympgroup2(z), 2, 3200)
                        End If
                        ParseUsingComma(sympgroup2(z))
                        Dim x3 As Integer
                        x3 = 1
                        Do While word(x3) <> ""
                            w2(w) = word(x3)
                            w = w + 1
                            x3 = x3 + 1
                        Loop
                    End If
                    z = z + 1
                Loop
                y = y + 1
            Loop
            List3.Items.Clear()
            w = 1
            Do While w2(w) <> ""
                List3.Items.Add(w2(w))
                w = w + 1
            Loop
            Dim a1ptr, i1, a1 As Integer
            a1ptr = 1
            i1 = 1
            Do While illness(i1) <> ""
                y = 0
                a1 = 1
                Do While w2(a1) <> ""
                    If InStr(gxlatedpattern(i1), UCase(w2(a1))) > 0 Then
                        y = y + 1
                    End If
                    a1 = a1 + 1
                Loop
                If y > 0 Then
                    saveitpat(a1ptr) = CShort(i1)
                    saveitmatches(a1ptr) = CShort(y)
                    saveitprob(a1ptr) = CShort(y)
                    a1ptr = a1ptr + 1
                End If

                i1 = i1 + 1
            Loop
            gsavea1ptr = CShort(a1ptr)
            SortShortList()

            List2.Items.Clear()
            y = 1
            Do While saveitpat(y) <> 0
                Dim xx As String
                xx = TranslateDescription(illness(saveitpat(y)))
                xx = Str(saveitmatches(y)) & " " & xx
                xx = Trim(xx)
                List2.Items.Add(xx)
                y = y + 1
            Loop
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub aanalysis1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aanalysis1.Click
        Dim y, w As Integer
        Dim e3(50) As String
        Dim w2(500) As String
        If inquiry.Text <> "" Then
            Me.Cursor = Cursors.WaitCursor
            ' Zeroing the previous results is needed because the List2 loop below stops at the
            ' first zero pattern index; stale entries past this run's matches would otherwise be
            ' listed too.
            Array.Clear(saveitpat, 0, saveitpat.Length)
            Array.Clear(saveitmatches, 0, saveitmatches.Length)
            ParseUsingComma(inquiry.Text)
            w = 1
            y = 1
            ' The inquiry terms are copied into e3 because the group loop below calls
            ' ParseUsingComma again and reads word afresh for each group.
            Do While word(y) <> ""
                e3(y) = word(y)
                y = y + 1
            Loop
            ' w is the next free slot in w2 and keeps growing across all groups, so w2 ends up
            ' holding every group's symptoms in inquiry order.
            w = 1
            y = 1
            Do While e3(y) <> ""
                Dim FOUND As Boolean = False
                Dim z As Integer
                z = 1

                ' The search stops at the first group whose name equals the term exactly, so a
                ' later group with the same name is never used, and a term matching no group adds
                ' nothing.
                Do While sympgroup1(z) <> "" And FOUND = False
                    If e3(y) = sympgroup1(z) Then
                        FOUND = True
                        ' A leading comma is cut off and written back into sympgroup2, so the
                        ' change persists for later runs; for example ",fever,cough" becomes
                        ' "fever,cough".
                        If Strings.Left(sympgroup2(z), 1) = "," Then
                            sympgroup2(z) = Mid(sympgroup2(z), 2, 3200)
                        End If
                        ParseUsingComma(sympgroup2(z))
                        Dim x3 As Integer
                        x3 = 1
                        ' Symptoms are appended without removing repeats, so a symptom shared by
                        ' two chosen groups is counted twice; with groups "fever,cough" and
                        ' "fever,rash", an illness whose pattern holds FEVER and RASH scores 3.
                        Do While word(x3) <> ""
                            w2(w) = word(x3)
                            w = w + 1
                            x3 = x3 + 1
                        Loop
                    End If
                    z = z + 1
                Loop
                y = y + 1
            Loop
            List3.Items.Clear()
            w = 1
            Do While w2(w) <> ""
                List3.Items.Add(w2(w))
                w = w + 1
            Loop
            Dim a1ptr, i1, a1 As Integer
            a1ptr = 1
            i1 = 1
            ' Each illness gets one point for every w2 entry whose upper-cased text occurs
            ' anywhere in its translated pattern, so this is a substring test and "ACHE" also hits
            ' a pattern containing "HEADACHE".
            Do While illness(i1) <> ""
                y = 0
                a1 = 1
                Do While w2(a1) <> ""
                    If InStr(gxlatedpattern(i1), UCase(w2(a1))) > 0 Then
                        y = y + 1
                    End If
                    a1 = a1 + 1
                Loop
                ' Only illnesses with at least one hit are stored, at consecutive slots from 1;
                ' a1ptr ends one past the last stored slot.
                If y > 0 Then
                    saveitpat(a1ptr) = CShort(i1)
                    saveitmatches(a1ptr) = CShort(y)
                    saveitprob(a1ptr) = CShort(y)
                    a1ptr = a1ptr + 1
                End If

                i1 = i1 + 1
            Loop
            ' The count of stored slots plus one is published in gsavea1ptr before SortShortList
            ' runs on the three result arrays.
            gsavea1ptr = CShort(a1ptr)
            SortShortList()

            List2.Items.Clear()
            y = 1
            Do While saveitpat(y) <> 0
                Dim xx As String
                xx = TranslateDescription(illness(saveitpat(y)))
                ' Str puts a leading space before a non-negative number, hence the Trim; the
                ' result looks like "3 Common cold", which List2's selection handler splits at the
                ' first space.
                xx = Str(saveitmatches(y)) & " " & xx
                xx = Trim(xx)
                List2.Items.Add(xx)
                y = y + 1
            Loop
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub List2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.SelectedIndexChanged
        Dim zzz, pp, k As Integer
        Dim desc As String
        desc = Trim(CStr(List2.SelectedItem))
        ' The count and its space are cut off, so "3 Common cold" becomes "Common cold" for the
        ' name lookup.
        zzz = InStr(desc, " ")
        If zzz > 0 Then
            desc = Mid(desc, zzz + 1, 3200)
        End If
        k = 1
        pp = 0
        k = 1
        ' The lookup takes the first illness whose translated description equals the text exactly;
        ' pp stays 0 when nothing matches, which triggers the message below.
        Do While illness(k) <> "" And pp = 0
            If TranslateDescription(illness(k)) = desc Then
                pp = k
            End If
            k = k + 1
        Loop
        If pp = 0 Then
            MsgBox("Look up this illness in the diseases database.")

        Else
            ' patternpointer carries the index of the chosen illness to DiseaseEntry through
            ' shared state, so it is set before the form is shown.
            patternpointer = CShort(pp)
            Me.Cursor = Cursors.WaitCursor
            DiseaseEntry.Show()

        End If
    End Sub

    Private Sub List3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List3.SelectedIndexChanged

        Dim pointer As Integer
        Dim ttt, cccc As String
        ' The symptom is upper-cased and matched with the same substring test as the scoring, so
        ' List4 lists exactly the illnesses that would earn a point for this symptom.
        ttt = UCase(List3.SelectedItem)
        List4.Items.Clear()
        pointer = 1
        Do While illness(pointer) <> ""
            If InStr(gxlatedpattern(pointer), ttt) > 0 Then
                cccc = TranslateDescription(illness(pointer))
                List4.Items.Add(cccc)
            End If
            pointer = pointer + 1
        Loop
    End Sub

    Private Sub List4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List4.SelectedIndexChanged
        Dim pp, k As Integer
        Dim desc As String
        ' List4 items are the names alone, with no count in front to cut off.
        desc = Trim(CStr(List4.SelectedItem))
        k = 1
        pp = 0
        k = 1
        ' Same first-exact-match lookup as for List2; an unmatched name leaves pp at 0 and shows
        ' the message.
        Do While illness(k) <> "" And pp = 0
            If TranslateDescription(illness(k)) = desc Then
                pp = k
            End If
            k = k + 1
        Loop
        If pp = 0 Then
            MsgBox("Look up this illness in the diseases database.")

        Else
            patternpointer = CShort(pp)
            Me.Cursor = Cursors.WaitCursor
            DiseaseEntry.Show()

        End If
    End Sub

    Private Sub SymptomGroups_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The lists fill the form's height below List1's top, leaving a 100-unit margin.
        List1.Height = Me.Height - List1.Top - 100
        List2.Height = List1.Height
        List3.Height = List1.Height
        List4.Height = List1.Height
        ' Each of the four columns gets a quarter of the form width less 50. At width 1000 each
        ' list is 200 wide, and the columns run List1, List3, List2, List4 from left to right with
        ' 50-unit gaps; the labels follow their lists.
        List1.Width = Me.Width / 4 - 50
        List2.Width = List1.Width
        List3.Width = List1.Width
        List4.Width = List1.Width
        List3.Left = List1.Width + List1.Left + 50
        List2.Left = List3.Width + List3.Left + 50
        List4.Left = List2.Width + List2.Left + 50
        Label3.Left = List3.Left
        Label4.Left = List2.Left
        Label5.Left = List4.Left
    End Sub

    Private Sub Text2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.TextChanged
        Dim x As Integer
        ' An empty filter restores every group name.
        If Text2.Text = "" Then
            List1.Items.Clear()
            x = 1
            Do While sympgroup1(x) <> ""
                List1.Items.Add(sympgroup1(x))
                x = x + 1
            Loop
        Else
            List1.Items.Clear()
            x = 1
            Do While sympgroup1(x) <> ""
                ' Otherwise only the groups whose name contains the typed text anywhere are kept.
                If InStr(sympgroup1(x), Text2.Text) > 0 Then
                    List1.Items.Add(sympgroup1(x))
                End If
                x = x + 1
            Loop
        End If
    End Sub

    Private Sub OverviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverviewToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Databank reads these two shared values to decide which document to open.
        gwantdoctitle = "Analysis Using Symptom Groups"
        gdatabankdatabasename = "helpfile"
        Databank.Show()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' The setup is saved first because End stops the whole program at once, without closing
        ' the forms in the usual way.
        SaveSetupFile()
        End
    End Sub
End Class
