' Filters the form's lists as the user types in the search box, picking the source array by the
' code in gcurrentlist. The typed text is split into up to two lowercase terms, and an entry
' matches when it contains both. Each array is walked from index 1 up to its first empty entry.
' Matches fill List1, except in the "pa" branch, which fills List8 and rebuilds gbigone as a set
' of tagged patient keys, with gptr as its next free slot. Clearing the box in most branches calls
' a label click handler instead of filtering.
Partial Class BrainAnalysis
    Inherits System.Windows.Forms.Form

    Private Sub search_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles search.TextChanged

        ' Texts of one or two characters are ignored, so filtering starts at the third character.
        ' An empty text still passes, so the reset branches below can run.
        If Len(search.Text) = 1 Or Len(search.Text) = 2 Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim notfound As Boolean
        Dim bordertemp As Short
        Dim temp, patientpart, samicheck As String
        Dim counter As Short

        Dim aMCR, secondMCR As String
        Dim thestartpos As Short
        aMCR = Trim(search.Text)
        secondMCR = ""
        ' Only the first separator splits, and a comma is tried before a space. Example: "head,
        ' pain" and "head pain" both give "head" and "pain". "a b c" gives "a" and "b c", so "b c"
        ' must then appear in full.
        thestartpos = InStr(search.Text, ",")
        If thestartpos > 0 Then
            secondMCR = Mid(search.Text, thestartpos + 1, 32000)
            aMCR = Mid(search.Text, 1, thestartpos - 1)
        End If
        If secondMCR = "" Then
            thestartpos = InStr(search.Text, " ")
            If thestartpos > 0 Then
                secondMCR = Mid(search.Text, thestartpos + 1, 32000)
                aMCR = Mid(search.Text, 1, thestartpos - 1)
            End If
        End If
        aMCR = Trim(aMCR)
        secondMCR = Trim(secondMCR)
        aMCR = LCase(aMCR)
        secondMCR = LCase(secondMCR)


        ' Both terms are already lowercase, so comparing them with the lowercased entry makes the
        ' match case-insensitive.
        If gcurrentlist = "lo" Then
            If search.Text = "" Then
                Label13_Click(label13, New EventArgs)
                Cursor = Cursors.Default
                Exit Sub
            End If
            List1.Items.Clear()
            counter = 1
            ' Index 0 is never searched. The first empty entry ends the walk, so entries after a
            ' gap are not reached.
            While glocalsymptoms(counter) <> ""
                thestartpos = InStr(LCase(glocalsymptoms(counter)), aMCR)
                If thestartpos > 0 Then
                    If secondMCR = "" Then
                        List1.Items.Add(glocalsymptoms(counter))
                    End If
                    If secondMCR <> "" Then
                        thestartpos = InStr(LCase(glocalsymptoms(counter)), secondMCR)
                        If thestartpos > 0 Then List1.Items.Add(glocalsymptoms(counter))
                    End If
                End If
                counter = counter + 1
            End While
        End If
        If gcurrentlist = "ba" Then
            If search.Text = "" Then
                Label16_Click(Label16, New EventArgs)
                Cursor = Cursors.Default
                Exit Sub
            End If

            List1.Items.Clear()
            counter = 1
            While usertext8(counter) <> ""
                ' Entries equal to "0" are skipped without ending the walk.
                If usertext8(counter) <> "0" Then
                    thestartpos = InStr(LCase(usertext8(counter)), LCase(aMCR))
                    If thestartpos > 0 Then
                        If secondMCR = "" Then
                            List1.Items.Add(usertext8(counter))
                        End If
                        If secondMCR <> "" Then
                            thestartpos = InStr(LCase(usertext8(counter)), LCase(secondMCR))
                            If thestartpos > 0 Then List1.Items.Add(usertext8(counter))
                        End If
                    End If
                End If
                counter = counter + 1
            End While
        End If

        If gcurrentlist = "st" Then
            If search.Text = "" Then
                Label14_Click(label14, New EventArgs)
                Cursor = Cursors.Default
                Exit Sub
            End If
            List1.Items.Clear()
            counter = 1
            While CombinedSymptoms(counter) <> ""
                thestartpos = InStr(LCase(CombinedSymptoms(counter)), aMCR)
                If thestartpos > 0 Then
                    If secondMCR = "" Then
                        List1.Items.Add(CombinedSymptoms(counter))
                    End If
                    If secondMCR <> "" Then
                        thestartpos = InStr(LCase(CombinedSymptoms(counter)), secondMCR)

                        If thestartpos > 0 Then List1.Items.Add(CombinedSymptoms(counter))
                    End If
                End If
                counter = counter + 1
            End While
        End If

        ' This branch has no reset for an empty text. InStr returns 1 for an empty search string,
        ' so every entry is then listed. After a "pa" search, gbigone holds the tagged keys
        ' written there.
        If gcurrentlist = "re" Then
            List1.Items.Clear()
            counter = 1
            While gbigone(counter) <> ""
                thestartpos = InStr(LCase(gbigone(counter)), aMCR)
                If thestartpos > 0 Then
                    If secondMCR = "" Then
                        List1.Items.Add(gbigone(counter))
                    End If
                    If secondMCR <> "" Then
                        thestartpos = InStr(LCase(gbigone(counter)), secondMCR)
                        If thestartpos > 0 Then List1.Items.Add(gbigone(counter))
                    End If
                End If
                counter = counter + 1
            End While
        End If


        If gcurrentlist = "pa" Then
            If search.Text = "" Then
                Label17_Click(Label17, New EventArgs)
                Cursor = Cursors.Default
                Exit Sub
            End If
            ' gbigone is wiped and refilled from slot 1, so it holds only this search's matches.
            ' gptr minus 1 is their count.
            Array.Clear(gbigone, 0, gbigone.Length)
            gptr = 1
            List8.Items.Clear()
            counter = 1
            While gpatientdata(counter) <> ""
                If gpatientdata(counter) <> "0" Then
                    ' Fields "15" and "16" form the display text "X    [Y]", and both terms are
                    ' matched against that combined text, so either term may fall in either field.
                    samicheck = GetFieldValuePatientData(counter, "15")
                    patientpart = GetFieldValuePatientData(counter, "16")
                    temp = samicheck & "    [" & patientpart & "]"
                    thestartpos = InStr(LCase(temp), aMCR)
                    ' The second term is checked only when the first matched, and its result
                    ' replaces thestartpos.
                    If thestartpos > 0 And secondMCR <> "" Then thestartpos = InStr(LCase(temp), secondMCR)
                    If thestartpos > 0 Then
                        ' The key wraps both values with Chr(1) and their field numbers, so
                        ' records sharing both values give the same key. The scan below sets
                        ' notfound to True when the key is already stored, so List8 item i always
                        ' pairs with gbigone(i + 1).
                        samicheck = Chr(1) & "15" & samicheck & Chr(1) & "16" & patientpart & Chr(1)
                        bordertemp = 1
                        notfound = False
                        While gbigone(bordertemp) <> "" And notfound = False
                            If gbigone(bordertemp) = samicheck Then notfound = True
                            bordertemp = bordertemp + 1
                        End While
                        If notfound = False Then
                            List8.Items.Add(temp)
                            gbigone(gptr) = samicheck
                            gptr = gptr + 1
                        End If
                    End If
                End If
                counter = counter + 1
            End While
            ' gptr still at 1 means no record was added.
            If gptr = 1 Then
                ' The flag is raised only while the message box is open.
                gmessageboxshown = True
                MsgBox("Not found")
                gmessageboxshown = False
            End If

            If gptr > 1 Then

                ' List8 is made the only visible list when something matched. When nothing
                ' matched, visibility is left as it was.
                List4.Visible = False
                List13.Visible = False
                List8.Visible = True
                List1.Visible = False
                List7.Visible = False
                List5.Visible = False


            End If

            ' The early exit keeps the List1 layout below from applying to patient searches.
            Cursor = Cursors.Default

            Exit Sub

        End If


        ' Every other code, including one matching no branch, ends with List1 as the only visible
        ' list.
        List4.Visible = False
        List13.Visible = False
        List8.Visible = False
        List1.Visible = True
        List7.Visible = False
        List5.Visible = False
        Cursor = Cursors.Default


    End Sub

    Private Sub mnBack_Click_1(sender As Object, e As EventArgs) Handles mnBack.Click

        Me.Close()

    End Sub
End Class
