''' <summary>
''' Ranks IRC universes against the current inquiry, then lets the user go from a universe's matched
''' elements down to diseases. On load it counts how many inquiry elements occur in each universe's
''' symptom text and turns that into a percentage. It sorts the universes by that percentage,
''' highest first, and fills up to fifteen rows, each with a name, a match count, a percentage and a
''' combo of the matched elements. Picking an element in a row's combo fills List1 with the diseases
''' whose field 04 names that row's universe and whose pattern contains the element. Picking a
''' disease sets patternpointer and opens DiseaseEntry. Savesaveitpat is called when a non-empty
''' inquiry loads, and Reloadsaveitpat is called whenever the form closes.
''' </summary>
Friend Class IRCview
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds List1 from scratch with the translated names of diseases that fall in the given
    ''' universe and whose gxlatedpattern entry contains the symptom. The return value is always an
    ''' empty string, so callers use only the list. Both arguments are lowercased, so the universe
    ''' and symptom tests ignore case. A universe name with a comma is split into two terms that
    ''' must both occur: for "cardio, renal", field 04 must contain both "cardio" and "renal".
    ''' </summary>
    Private Function ListDiseases(ByVal universename As String, ByVal symptomis As String) As String
        symptomis = LCase(symptomis)
        universename = LCase(universename)
        ListDiseases = ""
        List1.Items.Clear()
        Dim mcounter As Integer
        Dim s As Short
        Dim mstring As String
        Dim secondtest As String = ""
        '-----------------perform a check on the universename ----------
        '----- to see wheter there is a second string component to it ----
        mcounter = InStr(universename, ",")
        ' Only the first comma splits, so with "a,b,c" the second term is "b,c", which must then
        ' appear as one substring.
        If mcounter > 0 Then
            secondtest = Mid(universename, mcounter + 1, 32000)
            universename = Mid(universename, 1, mcounter - 1)
        End If
        ' Trimming drops the spaces around the comma, so "cardio, renal" tests for "renal" rather
        ' than " renal". An empty first term matches any non-empty field, because InStr returns 1
        ' for an empty search string.
        universename = Trim(universename)
        secondtest = Trim(secondtest)

        s = 1
        ' Walks illness, elements and gxlatedpattern in parallel from index 1. It stops at the
        ' first empty illness name, so an empty name ends the scan even if filled entries follow
        ' it.
        Do While illness(s) <> ""
            mstring = GetFieldFromMain(elements(s), "04")
            ' An entry with no field 04 can't be placed in any universe, so it jumps to nextnot,
            ' which only advances the index.
            If mstring = "" Then GoTo nextnot
            mstring = TranslateDescription(mstring)
            mstring = LCase(mstring)
            mcounter = InStr(mstring, universename)
            If mcounter > 0 Then
                ' Without a second term, the universe match alone qualifies the entry, and only
                ' the symptom test against its lowercased pattern remains.
                If secondtest = "" Then
                    ' ------------check to see if in correct IRC universe --------
                    mcounter = InStr(LCase(gxlatedpattern(s)), LCase(symptomis))
                    If mcounter > 0 Then
                        List1.Items.Add(TranslateDescription(illness(s)))
                    End If
                End If
                ' With a second term, the field must also contain that term before the symptom
                ' test runs. The two branches exclude each other because secondtest stays fixed
                ' for the whole scan.
                If secondtest <> "" Then
                    ' ------------check to see if in correct IRC universe --------
                    mcounter = InStr(mstring, secondtest)
                    If mcounter > 0 Then
                        mcounter = InStr(LCase(gxlatedpattern(s)), LCase(symptomis))
                        If mcounter > 0 Then
                            List1.Items.Add(TranslateDescription(illness(s)))
                        End If
                    End If
                End If
            End If
nextnot:
            s = s + 1
        Loop
    End Function
    ''' <summary>
    ''' Each ComboN handler below does the same thing. It pairs the element chosen in combo N with
    ''' the universe name shown in label ircnameN of the same row, rebuilds List1 through
    ''' ListDiseases and shows a wait cursor meanwhile.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname1.Text)
        ListDiseases(mintname, Combo1.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo10_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo10.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname10.Text)
        ListDiseases(mintname, Combo10.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo11_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo11.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname11.Text)
        ListDiseases(mintname, Combo11.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo12_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo12.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname12.Text)
        ListDiseases(mintname, Combo12.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo13_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo13.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname13.Text)
        ListDiseases(mintname, Combo13.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo14_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo14.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname14.Text)
        ListDiseases(mintname, Combo14.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo15_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo15.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname15.Text)
        ListDiseases(mintname, Combo15.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname2.Text)
        ListDiseases(mintname, Combo2.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo3.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname3.Text)
        ListDiseases(mintname, Combo3.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo4_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo4.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname4.Text)
        ListDiseases(mintname, Combo4.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo5_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo5.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname5.Text)
        ListDiseases(mintname, Combo5.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo6_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo6.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname6.Text)
        ListDiseases(mintname, Combo6.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo7_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo7.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname7.Text)
        ListDiseases(mintname, Combo7.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo8_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo8.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname8.Text)
        ListDiseases(mintname, Combo8.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Combo9_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo9.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mintname As String
        '-------------------get the universename --------
        mintname = LCase(ircname9.Text)
        ListDiseases(mintname, Combo9.Text)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub IRCview_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' F3 closes the form through the same handler as the Back menu, so it also leads to FormClosed
    ''' and Reloadsaveitpat.
    ''' </summary>
    Private Sub IRCview_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '------------quick change to original Doctor name ------------
        If KeyCode = 114 = True Then 'F3 Key
            Call mnback_Click(mnBack, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Builds the ranking once, when the form loads. An empty goriginalinquiry leaves every row
    ''' unfilled and returns before the wait cursor and before Savesaveitpat.
    ''' </summary>
    Private Sub IRCview_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim elementsr, r As Short
        Dim n As Short
        Dim universeinquiryprob, tempprob As Single
        Dim matchinquiry As String
        Dim temporiginalinquiry As String
        Dim counterel As Short
        Dim i As Short
        Dim tempi As Short
        Dim mtemp As Short
        Dim temp As String
        Dim mintemp As String
        inquiry.Text = goriginalinquiry

        If inquiry.Text = "" Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Savesaveitpat()
        '-------------------calculate the IRC matches ----------
        Dim tempxlate(100) As String
        Dim tempchoice(100) As Short
        Dim tempprobability(100) As Single
        Dim tempname(100) As String
        ' gelementsininquiry is the divisor for the percentages, while the inner loop counts over
        ' temparrayinquiry up to its first empty entry. The two are read separately, which is why
        ' the ratio is capped at 1 below.
        elementsr = gelementsininquiry
        inquiryelements.Text = Str(elementsr)
        r = 1
        Do While gIRCunivername(r) <> ""
            counterel = 0
            '--------find out how many of the choice elemetns satisfy this symptom ----
            n = 1
            ' An element counts once per universe if it occurs anywhere in that universe's symptom
            ' text as a substring. Matched elements are appended as ",elem", so tempname starts
            ' with a comma that is stripped before display.
            Do While temparrayinquiry(n) <> ""
                mtemp = InStr(gIRCuniversymptoms(r), temparrayinquiry(n))
                If mtemp > 0 Then
                    counterel = counterel + 1
                    '--------store the matches --
                    tempname(r) = tempname(r) + "," + temparrayinquiry(n)
                End If
                n = n + 1
            Loop
            '-----------at this point have number of matches to this IRC ---------
            '------------calculate percentage of how many matched with that of the choice ----
            If elementsr > 0 Then
                tempprob = counterel / elementsr
                If tempprob > 1 Then tempprob = 1
            Else
                tempprob = 0
            End If
            tempxlate(r) = gIRCunivername(r)
            tempchoice(r) = counterel
            tempprobability(r) = tempprob * 100
            r = r + 1
        Loop
        ' r has run one past the last universe, so r - 1 is the universe count, which counterel
        ' now holds for the sort.
        counterel = r - 1
        '-----------sort for highest probability -----------------------
        For r = 1 To counterel Step 1
            For i = r + 1 To counterel Step 1
                If tempprobability(i) > tempprobability(r) Then 'higher ? swap
                    temporiginalinquiry = tempxlate(r)
                    universeinquiryprob = tempprobability(r)
                    tempi = tempchoice(r)
                    matchinquiry = tempname(r)
                    tempxlate(r) = tempxlate(i)
                    tempprobability(r) = tempprobability(i)
                    tempchoice(r) = tempchoice(i)
                    tempname(r) = tempname(i)
                    tempxlate(i) = temporiginalinquiry
                    tempprobability(i) = universeinquiryprob
                    tempchoice(i) = tempi
                    tempname(i) = matchinquiry
                End If
            Next i
        Next r
        '-----------uppdate CRF on screen --------------
        Combo1.Items.Clear()
        Combo2.Items.Clear()
        Combo3.Items.Clear()
        Combo4.Items.Clear()
        Combo5.Items.Clear()
        Combo6.Items.Clear()
        Combo7.Items.Clear()
        Combo8.Items.Clear()
        Combo9.Items.Clear()
        Combo10.Items.Clear()
        Combo11.Items.Clear()
        Combo12.Items.Clear()
        Combo13.Items.Clear()
        Combo14.Items.Clear()
        Combo15.Items.Clear()

        r = 1
        ' Rows are filled in rank order and stop at the first universe with no matching element.
        ' With a positive element count, zero matches means a zero percentage, so after the
        ' descending sort every later universe also has zero matches. Only ranks 1 to 15 have
        ' controls; later ranks are looped over but shown nowhere.
        Do While tempxlate(r) <> "" And tempchoice(r) > 0
            tempname(r) = Mid(tempname(r), 2, 32000)
            ' Str puts a leading space before non-negative numbers, which Trim removes. CInt
            ' rounds, so 66.67 is shown as 67.
            temp = Str(CInt(tempprobability(r)))
            temp = Trim(temp)
            '----------parse it using commas ---
            mintemp = ParseUsingComma(tempname(r))
            If r = 1 Then
                i = 1
                Do While word(i) <> ""
                    Combo1.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname1.Text = tempxlate(r)
                ircmatches1.Text = Str(tempchoice(r))
                ircprob1.Text = temp
            End If
            If r = 2 Then
                i = 1
                Do While word(i) <> ""
                    Combo2.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname2.Text = tempxlate(r)
                ircmatches2.Text = Str(tempchoice(r))
                ircprob2.Text = temp
            End If
            If r = 3 Then
                i = 1
                Do While word(i) <> ""
                    Combo3.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname3.Text = tempxlate(r)
                ircmatches3.Text = Str(tempchoice(r))
                ircprob3.Text = temp
            End If

            If r = 4 Then
                i = 1
                Do While word(i) <> ""
                    Combo4.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname4.Text = tempxlate(r)
                ircmatches4.Text = Str(tempchoice(r))
                ircprob4.Text = temp
            End If
            If r = 5 Then
                i = 1
                Do While word(i) <> ""
                    Combo5.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname5.Text = tempxlate(r)
                ircmatches5.Text = Str(tempchoice(r))
                ircprob5.Text = temp
            End If
            If r = 6 Then
                i = 1
                Do While word(i) <> ""
                    Combo6.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname6.Text = tempxlate(r)
                ircmatches6.Text = Str(tempchoice(r))
                ircprob6.Text = temp
            End If
            If r = 7 Then
                i = 1
                Do While word(i) <> ""
                    Combo7.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname7.Text = tempxlate(r)
                ircmatches7.Text = Str(tempchoice(r))
                ircprob7.Text = temp
            End If
            If r = 8 Then
                i = 1
                Do While word(i) <> ""
                    Combo8.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname8.Text = tempxlate(r)
                ircmatches8.Text = Str(tempchoice(r))
                ircprob8.Text = temp
            End If
            If r = 9 Then
                i = 1
                Do While word(i) <> ""
                    Combo9.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname9.Text = tempxlate(r)
                ircmatches9.Text = Str(tempchoice(r))
                ircprob9.Text = temp
            End If
            If r = 10 Then
                i = 1
                Do While word(i) <> ""
                    Combo10.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname10.Text = tempxlate(r)
                ircmatches10.Text = Str(tempchoice(r))
                ircprob10.Text = temp
            End If
            If r = 11 Then
                i = 1
                Do While word(i) <> ""
                    Combo11.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname11.Text = tempxlate(r)
                ircmatches11.Text = Str(tempchoice(r))
                ircprob11.Text = temp
            End If
            If r = 12 Then
                i = 1
                Do While word(i) <> ""
                    Combo12.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname12.Text = tempxlate(r)
                ircmatches12.Text = Str(tempchoice(r))
                ircprob12.Text = temp
            End If
            If r = 13 Then
                i = 1
                Do While word(i) <> ""
                    Combo13.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname13.Text = tempxlate(r)
                ircmatches13.Text = Str(tempchoice(r))
                ircprob13.Text = temp
            End If
            If r = 14 Then
                i = 1
                Do While word(i) <> ""
                    Combo14.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname14.Text = tempxlate(r)
                ircmatches14.Text = Str(tempchoice(r))
                ircprob14.Text = temp
            End If
            If r = 15 Then
                i = 1
                Do While word(i) <> ""
                    Combo15.Items.Add(word(i))
                    i = i + 1
                Loop
                ircname15.Text = tempxlate(r)
                ircmatches15.Text = Str(tempchoice(r))
                ircprob15.Text = temp
            End If
            r = r + 1
        Loop

        Me.Show()
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Pairs with the Savesaveitpat call in Load and runs on every close, including Back and F3.
    ''' </summary>
    Private Sub IRCview_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Reloadsaveitpat()
    End Sub
    ''' <summary>
    ''' Maps the chosen disease name back to its index by translating each illness entry again and
    ''' comparing it with the trimmed list text, since ListDiseases added exactly
    ''' TranslateDescription(illness(s)). The first equal entry wins, so two illnesses with the same
    ''' translated name both open the lower index. patternpointer is set before DiseaseEntry is
    ''' shown, so the index is in place when that form opens.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim x As Object
        Dim mintname As String
        '-------------------get the universename --------
        mintname = List1.SelectedItem
        mintname = Trim(mintname)
        Dim mcounter As Integer
        mcounter = 0
        x = 1
        ' mcounter serves as both the found index and the stop flag. Index 0 is never searched, so
        ' 0 can mean not found.
        Do While illness(x) <> "" And mcounter = 0
            If TranslateDescription(illness(x)) = mintname Then
                mcounter = x
            End If
            x = x + 1
        Loop
        If mcounter = 0 Then
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        patternpointer = mcounter
        Call DiseaseEntry.Show()

    End Sub
    Public Sub mnback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnBack.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' End terminates the program at once, so the setup file has to be written before it.
    ''' </summary>
    Public Sub mnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnExit.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        SaveSetupFile()
        End
    End Sub
    ''' <summary>
    ''' Both globals are set before Databank.Show, so the title and the "helpfile" database name are
    ''' in place when Databank opens.
    ''' </summary>
    Public Sub mnOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOverview.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        gwantdoctitle = "IRC Universe View"
        gdatabankdatabasename = "helpfile"

        Databank.Show()
    End Sub

    ''' <summary>
    ''' mnBack.Click is also handled by mnback_Click, so a menu click runs both handlers, and each
    ''' of them only closes the form.
    ''' </summary>
    Private Sub mnBack_Click_1(sender As Object, e As EventArgs) Handles mnBack.Click
        Me.Close()
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub IRCview_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus

    End Sub

    ''' <summary>
    ''' Keeps the layout stretched to the form. The frame is 400 narrower than the form, each combo
    ''' ends 20 inside the frame measured from Combo1's left edge, and List1 sits 10 to the right of
    ''' the frame. Example: a 1200-wide form gives an 800-wide frame, and with Combo1.Left at 100
    ''' the combos are 680 wide. All combos take Combo1's width, so they line up only if they share
    ''' its left edge.
    ''' </summary>
    Private Sub IRCview_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Frame1.Width = Me.Width - 400
        Combo1.Width = Frame1.Width - Combo1.Left - 20
        Combo2.Width = Combo1.Width
        Combo3.Width = Combo1.Width
        Combo4.Width = Combo1.Width
        Combo5.Width = Combo1.Width
        Combo6.Width = Combo1.Width
        Combo7.Width = Combo1.Width
        Combo8.Width = Combo1.Width
        Combo9.Width = Combo1.Width
        Combo10.Width = Combo1.Width
        Combo11.Width = Combo1.Width
        Combo12.Width = Combo1.Width
        Combo13.Width = Combo1.Width
        Combo14.Width = Combo1.Width
        Combo15.Width = Combo1.Width
        List1.Left = Frame1.Right + 10
    End Sub
End Class
