Option Strict Off
Option Explicit On
''' <summary>
''' Screen that totals, per disease category, how many inquiry words are found in each stored
''' pattern of that category.
''' </summary>
Public Class Analysis5

    Private Sub Analysis5_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        inquiry.Text = goriginalinquiry
        ' Activated fires every time the form regains focus; the flag stops the analysis from
        ' rerunning each time.
        If Not gcategoryviewactive Then
            gcategoryviewactive = True
            aanalysis1_Click(aanalysis1, New System.EventArgs())
        End If

        inquiry.SelectionStart = 0
        minmatches.Focus()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Analysis5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub aanalysis1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aanalysis1.Click
        Dim dablist As String

        Dim minmatchesx, numused As Integer
        Dim ptraa, ptraa2, tempcount, foundptr, searchptr As Integer


        If (inquiry.Text <> vbNullString) Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The result arrays end at their first zero entry, so leftovers from an earlier run
            ' must be cleared or they would join this list.
            Array.Clear(saveitpat, 0, saveitpat.Length)
            Array.Clear(saveitprob, 0, saveitprob.Length)
            Array.Clear(saveitmatches, 0, saveitmatches.Length)
            Array.Clear(saveitreqpat, 0, saveitreqpat.Length)
            Array.Clear(saveword, 0, saveword.Length)
            Array.Clear(gsaveword, 0, gsaveword.Length)

            'clean up the inquiry
            CleanUpInquiry()
            goriginalinquiry = inquiry.Text
            dablist = ParseUsingComma(goriginalinquiry)
            gmaxwords = numberofwords
            ' Non-numeric input falls back to 2; zero or a negative value lets every pattern of a
            ' category count, even with no hits.
            If Not IsNumeric(minmatches.Text) Then minmatches.Text = "2"
            minmatchesx = CInt(Val(minmatches.Text))

            'Filter by connections here
            Array.Clear(temparrayinquiry, 0, temparrayinquiry.Length)
            Array.Clear(temparrayflag, 0, temparrayflag.Length)

            'get rid of spaces in the inquiry
            numused = 1
            While word(numused) <> ""
                temparrayinquiry(numused) = LCase(word(numused))
                numused = numused + 1
            End While
            gelementsininquiry = numberofwords

            ptraa = 1

            ptraa2 = 1
            While illness(ptraa2) <> ""

                'lets pick up all disease pattern ids with this category in their list
                temp1 = GetFieldFromMain(elements(ptraa2), "04")

                If temp1 <> vbNullString Then
                    temp1 = TranslateDescription(temp1)  'because we want elements to be in real text not the code import/export format
                    ' First, lets see if this illness pattern fits the index category
                    Dim i As Integer
                    i = 1
                    While condcategory(i) <> ""

                        ' InStr is a substring test, so a category name contained inside a longer
                        ' one also matches.
                        If InStr(temp1, condcategory(i)) > 0 Then ' category is found in pattern

                            tempcount = 0

                            ' Get count of this illness pattern that are in the inquiry
                            numused = 1
                            While temparrayinquiry(numused) <> ""

                                ' The word is uppercased before the search, so a hit needs the
                                ' pattern text to hold it in upper case.
                                If InStr(gxlatedpattern(ptraa2), UCase(temparrayinquiry(numused))) > 0 Then
                                    tempcount = tempcount + 1
                                End If

                                numused = numused + 1
                            End While
                            ' With inquiry "fever, cough, rash" and a pattern holding FEVER and
                            ' COUGH, tempcount is 2 and meets the default minimum.
                            If tempcount >= minmatchesx Then 'we have a match, so save it (but not duplicated)
                                'search for this disease pattern
                                foundptr = 0
                                searchptr = 1
                                ' Category indexes start at 1, so zero can mark the end of the
                                ' saved list.
                                While saveitpat(searchptr) <> 0 And foundptr = 0
                                    If saveitpat(searchptr) = i Then  'have we already seen this category
                                        foundptr = searchptr
                                    End If

                                    searchptr = searchptr + 1
                                End While

                                If foundptr > 0 Then
                                    ' Hits from every matching pattern of one category add up:
                                    ' patterns with 2 and 3 hits give 5.
                                    saveitmatches(foundptr) = CShort(saveitmatches(foundptr) + tempcount)
                                    saveitprob(foundptr) = saveitmatches(foundptr)

                                End If

                                If foundptr = 0 Then 'first to get on list
                                    saveitpat(ptraa) = CShort(i)
                                    saveitmatches(ptraa) = CShort(tempcount)
                                    saveitprob(ptraa) = CShort(tempcount)
                                    'The /advisor display list is sorted by saveitprob
                                    ptraa = ptraa + 1

                                End If

                            End If


                        End If

                        i = i + 1
                    End While

                End If


                ptraa2 = ptraa2 + 1
            End While

            gsavea1ptr = CShort(ptraa)
            ' ptraa is the next free slot, so ptraa - 1 is the number of categories saved.
            glastselectedsptr = CShort(ptraa - 1)

            SortShortList()

            'if the first value is zero then no category was found
            If saveitpat(1) = 0 Then
                ' Exit Sub skips the cursor reset at the end, so it is done here.
                Me.Cursor = System.Windows.Forms.Cursors.Default
                MsgBox("No information")
                Exit Sub
            End If

            List1.Items.Clear()
            ptraa2 = 1
            While saveitpat(ptraa2) <> 0
                ' A zero total can only come from a minimum of zero or less.
                If saveitprob(ptraa2) > 0 Then ' had hits, so display
                    Dim tempname As String
                    tempname = Str(saveitprob(ptraa2)) & " " & condcategory(saveitpat(ptraa2))
                    List1.Items.Add(tempname)
                End If
                ptraa2 = ptraa2 + 1
            End While
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub mnback_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnback.Click
        Me.Close()
    End Sub
    Private Sub mnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnExit.Click
        End
    End Sub
End Class
