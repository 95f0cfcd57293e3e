' Lets the user build a comma-separated list of history terms, then ranks illnesses by how many of
' those terms appear in field "28" of each illness record, and shows the ranking in List2 as
' "count  name". Choosing a ranked entry sets the shared patternpointer, and every label handler
' needs it to be non-zero. Those handlers put one field of that illness into Text22 and swap each
' base label for its "2" (shown) or "3" (no data) twin, which sits on the same spot.
' FormRichTextBoxArray fills the shared usertext3 and usertext4 arrays, and labcauses_Click reads
' them right after the call.
Partial Friend Class HistoryAnalysis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Splits text on "&amp;&amp;Title '...'" markers into numbered segments starting at index 1:
    ''' usertext3 holds "n" for plain text or "b" for a title, and usertext4 holds the text. The
    ''' return value is always empty. For "ab&amp;&amp;Title 'Causes' cd" the result is 1 n "ab", 2
    ''' b "Causes", 3 n " cd". Text without a marker stays whole in entry 1.
    ''' </summary>
    Private Function FormRichTextBoxArray(ByVal textdata As String) As String
        Dim formRichTextBoxArray_Renamed As String = ""

        ' Both arrays are cleared first because readers stop at the first empty flag, so stale
        ' entries from a longer earlier split would otherwise be shown too.
        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        Const findbeg As String = "&&Title '"
        Const findstar As String = "'"

        Dim chopbefore, chopafter As String
        Dim lookcontinue, progresscontinue, remainder As String
        Dim lookstarpoint, lookcontinuepoint As Short
        Dim foreignchars As String
        Dim foreignpoint As Short

        Dim searching As Boolean
        Dim seep As Short

        seep = 1
        progresscontinue = textdata

        usertext3(1) = "n"
        usertext4(1) = progresscontinue

        lookstarpoint = InStr(progresscontinue, findbeg, CompareMethod.Binary)
        searching = True

        ' searching turns False when a title has no closing quote, which ends the loop and leaves
        ' that unclosed text, marker included, in the last "n" entry.
        Do While lookstarpoint > 0 And searching

            searching = False
            foreignchars = Mid(progresscontinue, 1, lookstarpoint - 1)
            ' A length of 32000 takes the rest of the string after the marker.
            lookcontinue = Mid(progresscontinue, lookstarpoint + Len(findbeg), 32000) 'lookcontinue = lookafter title = title',

            lookcontinuepoint = InStr(lookcontinue, findstar, CompareMethod.Binary) 'lookcontinuepoint = else textline after title
            foreignpoint = InStr(lookcontinue, findstar & findstar, CompareMethod.Binary)

            ' A doubled quote '' inside a title is an escaped quote, not the end. When the first
            ' quote found opens such a pair, the search restarts two characters later. For
            ' "Patient''s view' x" both searches give 8, so the search from 10 finds the closing
            ' quote at 16.
            If lookcontinuepoint > 0 And lookcontinuepoint = foreignpoint Then
                lookcontinuepoint = InStr(lookcontinuepoint + 2, lookcontinue, findstar, CompareMethod.Binary)
            End If

            If lookcontinuepoint > 0 Then
                searching = True
                remainder = Mid(lookcontinue, lookcontinuepoint + 1, 32000)
                lookcontinue = Mid(lookcontinue, 1, lookcontinuepoint - 1)

                usertext3(seep) = "n"
                usertext4(seep) = foreignchars
                usertext3(seep + 1) = "b"
                usertext4(seep + 1) = lookcontinue
                ' Only the first '' in the title is reduced to a single quote, so "Patient''s
                ' view" becomes "Patient's view". lookstarpoint is reused here and is reset below
                ' before the loop test.
                lookstarpoint = InStr(usertext4(seep + 1), findstar & findstar, CompareMethod.Binary)
                If (lookstarpoint > 0) Then ' chop
                    chopbefore = Mid(usertext4(seep + 1), 1, lookstarpoint - 1)
                    chopafter = Mid(usertext4(seep + 1), lookstarpoint + 1, 32000)
                    usertext4(seep + 1) = chopbefore & chopafter
                End If

                ' The text after the closing quote becomes the next plain entry and also the text
                ' still to scan. Each title found advances seep by two, and the next title
                ' overwrites that slot with only the text before it.
                usertext3(seep + 2) = "n"
                usertext4(seep + 2) = remainder
                progresscontinue = usertext4(seep + 2)
                seep = seep + 2
            End If
            lookstarpoint = InStr(progresscontinue, findbeg, CompareMethod.Binary)
        Loop


        Return formRichTextBoxArray_Renamed

    End Function

    ''' <summary>
    ''' Makes the base labels visible and hides both the "2" and "3" twins, so each handler starts
    ''' from the same state before SetActiveLabelColours and its own label change.
    ''' </summary>
    Private Sub SetLabelColours()


        labdiagnosis3.Visible = False
        labcauses3.Visible = False
        labincidence3.Visible = False
        labdetails2.Visible = False
        labpattern2.Visible = False
        labdiagnosis2.Visible = False
        labcauses2.Visible = False
        labincidence2.Visible = False

        'set label colours

        labdetails.Visible = True
        labpattern.Visible = True
        labdiagnosis.Visible = True
        labcauses.Visible = True
        labincidence.Visible = True

    End Sub
    ''' <summary>
    ''' For the selected illness, replaces a base label with its "3" twin when its data is empty:
    ''' diagnosis for field "27", causes only when both commoncauses and field "28" are empty, and
    ''' incidence for field "34". SetLabelColours must run first, because this only hides base
    ''' labels.
    ''' </summary>
    Private Sub SetActiveLabelColours()

        Dim tempcauses As String

        If GetFieldFromMain(elements(patternpointer), "27") = "" Then
            labdiagnosis.Visible = False
            labdiagnosis3.Visible = True
        End If

        tempcauses = GetFieldFromMain(elements(patternpointer), "28")
        If (commoncauses(patternpointer) = "" And tempcauses = "") Then
            labcauses.Visible = False
            labcauses3.Visible = True
        End If

        tempa = GetFieldFromMain(elements(patternpointer), "34")
        If tempa = "" Then
            labincidence.Visible = False
            labincidence3.Visible = True
        End If

    End Sub


	''' <summary>
	''' Fills List1 from A4History starting at index 1 and stops at the first empty entry, so the
	''' array needs an empty element after the last term. Terms are shown in lower case, "aids" is
	''' shown as "AIDS", and "age" and "ear" are left out.
	''' </summary>
	Private Sub BuilList1()
		Dim result As Short
		Dim textad As String
		Dim listvalid As Boolean
		
		List1.Items.Clear()
		result = 1
		
		Do While A4History(result) <> ""
			
			listvalid = True
			textad = A4History(result)
			textad = LCase(textad)
			If textad = "aids" Then textad = "AIDS"
			
			If textad = "age" Then listvalid = False
			If textad = "ear" Then listvalid = False
			If listvalid Then List1.Items.Add((textad))
			
			result = result + 1
		Loop 
	End Sub
	
	Private Sub ChangeWindowSize()
		
		' Any error during layout skips the remaining steps and jumps to the cursor reset.
		On Error GoTo ending
		
		' List1 takes three quarters of the width and List2 one quarter, each less 50. At a width
		' of 8000, List1 is 5950 and List2 is 1950, and List2 is placed 20 to the right of List1.
		List1.Width = CInt(3 * (Me.Width / 4) - 50)
		List2.Width = CInt(Me.Width / 4 - 50)
		List2.Left = List1.Left + List1.Width + 20
		Label5.Left = List2.Left
        ' Both lists share the top half of the height less 400, and Frame5 fills the space below
        ' them.
        List1.Height = CInt((Me.Height - 400) / 2)
        List2.Height = List1.Height


        Frame5.Height = Me.Height - List1.Height - 300
        Frame5.Top = List1.Top + List1.Height + 20

        Text1.Width = List1.Width
        analyze.Left = Text1.Left + Text1.Width + 20
        Command2.Left = analyze.Left


        Frame5.Width = Me.Width - 80
        Text22.Width = Frame5.Width - 30
        Text22.Height = Frame5.Height - 90
        Command3.Left = Frame5.Width - Command3.Width - 20

        entryname.Width = Frame5.Width - Command3.Width - labages.Width - 30
        labages.Left = entryname.Left + entryname.Width

        ' Each "2" and "3" twin is moved onto its base label, so swapping their visibility looks
        ' like one label changing state.
        labdetails2.Top = labdetails.Top
        labdetails2.Left = labdetails.Left

        labpattern2.Top = labpattern.Top
        labpattern2.Left = labpattern.Left

        labincidence2.Top = labincidence.Top
        labincidence3.Top = labincidence.Top

        labincidence2.Left = labincidence.Left
        labincidence3.Left = labincidence.Left

        labcauses2.Top = labcauses.Top
        labcauses3.Top = labcauses.Top
        labcauses2.Left = labcauses.Left
        labcauses3.Left = labcauses.Left

        labdiagnosis2.Top = labdiagnosis.Top
        labdiagnosis3.Top = labdiagnosis.Top
        labdiagnosis2.Left = labdiagnosis.Left
        labdiagnosis3.Left = labdiagnosis.Left

ending:
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Walks gbigone from index 1 to the first empty entry, skipping entries already marked "0".
    ''' Each other entry equal to the trimmed lookforis, ignoring case, is marked "0", and the
    ''' trimmed original text is written into slot ptris. For lookforis " Cough " at ptris 2 and
    ''' "COUGH" at 5, slot 2 becomes "Cough" and slot 5 becomes "0". The return value is always
    ''' empty.
    ''' </summary>
    Private Function ScanAll(ByRef lookforis As String, ByRef ptris As Short) As String
		
		Dim scanAll_Renamed As String
		Dim ptr As Short
		Dim temp, lookFor As String
		
		scanAll_Renamed = ""
		ptr = 1
		
		lookFor = Trim(lookforis)
		temp = lookFor
		lookFor = UCase(lookFor)

        Do While gbigone(ptr) <> ""

            If gbigone(ptr) <> "0" Then
                If ptr <> ptris Then

                    If UCase(gbigone(ptr)) = lookFor Then
                        gbigone(ptris) = temp
                        gbigone(ptr) = "0"
                    End If
                End If
            End If
            ptr = ptr + 1
        Loop

        ScanAll = scanAll_Renamed
		
	End Function
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		' Clears the query, the results and the display, and returns all labels to their base
		' state and foreground colour.
		Text1.Text = ""
		Text22.Text = ""
		entryname.Text = ""
		labages.Text = ""
		List2.Items.Clear()
		
		SetLabelColours()
		
		labdetails.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		labpattern.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		labdiagnosis.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		labcauses.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		labincidence.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		' DiseaseEntry opens only once patternpointer points at an illness.
		If patternpointer = 0 Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        DiseaseEntry.Show()

    End Sub
	
	Private Sub HistoryAnalysis_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' Runs each time the form becomes active, so gbigone and the flag set by analyze_Click_1
        ' are reset whenever the user comes back to this form.
        Array.Clear(gbigone, 0, gbigone.Length)
        ghistoryinbigoneflag = False

        Text1.Focus()

        Me.Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	

    Private Sub HistoryAnalysis_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F3 acts like the back menu and closes the form.
        If KeyCode = System.Windows.Forms.Keys.F3 Then Call mnback_Click(mnback, New System.EventArgs())

    End Sub
	

    Private Sub HistoryAnalysis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' The full term list is built on load, and Text2_TextChanged rebuilds it when its filter
        ' is emptied.
        BuilList1()

    End Sub
	
	Private Sub HistoryAnalysis_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
        ChangeWindowSize()
	End Sub
	
	''' <summary>
	''' Shows field "28" and the translated common causes of the selected illness as titled
	''' sections.
	''' </summary>
	Private Sub labcauses_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labcauses.Click

        Dim returnedstring As String
        Dim loopme As Short
        Dim tempcauses As String
        Dim maintcauses As String

        If patternpointer = 0 Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Text22.Text = ""
        nl = vbNewLine

        SetLabelColours()
        SetActiveLabelColours()

        labcauses.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)

        returnedstring = TranslateDescription(commoncauses(patternpointer))
        tempcauses = GetFieldFromMain(elements(patternpointer), "28")

        maintcauses = ""
        ' Each section gets a title marker so FormRichTextBoxArray can split it again, with tabs
        ' separating the parts. If field "28" is "smoking" and there are no common causes, the
        ' text is the History/Risk Factors marker, a tab, then "smoking".
        If tempcauses <> "" Then
            maintcauses = "&&Title 'History/Risk Factors' " & vbTab & tempcauses
        End If
        If returnedstring <> "" Then
            maintcauses = maintcauses & vbTab & vbTab & "&&Title 'Causes' " & vbTab & returnedstring
        End If

        If maintcauses <> "" Then
            maintcauses = FormatViewSingleSpace(maintcauses, vbTab)
        End If

        If maintcauses <> "" Then

            ' The return value is ignored, since the split arrives in usertext3 and usertext4. The
            ' loop reads them until the first empty flag and adds plain parts as they are and
            ' titles in upper case, each on a new line.
            FormRichTextBoxArray(maintcauses)

            loopme = 1
            Do While usertext3(loopme) <> ""

                If usertext3(loopme) = "n" Then
                    If Text22.Text = "" Then
                        Text22.Text = usertext4(loopme)
                    Else

                        Text22.Text = Text22.Text & nl & usertext4(loopme)

                    End If
                End If

                If usertext3(loopme) = "b" Then
                    If Text22.Text = "" Then
                        Text22.Text = UCase(usertext4(loopme))
                    Else
                        Text22.Text = Text22.Text & nl & UCase(usertext4(loopme))

                    End If
                End If
                loopme = loopme + 1
            Loop
        End If


        ' The "2" twin marks causes as the section now shown.
        labcauses.Visible = False
        labcauses2.Visible = True


        Command3.Focus()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
	
	''' <summary>
	''' Shows the translated name, the typical presentation age when one exists, and the formatted
	''' description of the selected illness.
	''' </summary>
	Private Sub labdetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labdetails.Click

        Dim answer As String
        Dim tempill As String

        Dim tempdater As String

        If patternpointer = 0 Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Text22.Text = ""
        nl = vbNewLine

        SetLabelColours()
        SetActiveLabelColours()

        tempill = illness(patternpointer)

        tempill = TranslateDescription(tempill)
        entryname.Text = tempill

        'get the age data
        labages.Text = ""
        tempdater = GetTypicalAgeAtPresentation(patternpointer)
        If tempdater <> "" Then
            labages.Text = "Typical presentation age " & tempdater
        End If
       
        answer = TranslateDescription(illdesc(patternpointer))

        Text22.Text = FormatForDisplayInTextField(answer)

        Text22.Text = FormatViewSingleSpace(Text22.Text, vbTab)

        labdetails2.Visible = True
        labdetails.Visible = False

        Command3.Focus()

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
	
	Private Sub labdiagnosis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labdiagnosis.Click

        If patternpointer = 0 Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Text22.Text = ""
        nl = vbNewLine

        SetLabelColours()
        SetActiveLabelColours()

        labdiagnosis.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)

        ' The formatted differential is kept in the shared gmaintdifferential as well as in
        ' Text22.
        gmaintdifferential = TranslateDescription(GetFieldFromMain(elements(patternpointer), "27"))
        gmaintdifferential = FormatViewSingleSpace(gmaintdifferential, Chr(9))
        Text22.Text = gmaintdifferential

        labdiagnosis.Visible = False
        labdiagnosis2.Visible = True

        Command3.Focus()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
	
	Private Sub labincidence_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labincidence.Click

        If patternpointer = 0 Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Text22.Text = ""
        nl = vbNewLine

        SetLabelColours()
        SetActiveLabelColours()

        labincidence.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)

        ' Field "34" is translated and formatted, and kept in the shared gmaintincdetails as well
        ' as shown.
        gmaintincdetails = GetFieldFromMain(elements(patternpointer), "34")
        gmaintincdetails = TranslateDescription(gmaintincdetails)
        gmaintincdetails = FormatViewSingleSpace(gmaintincdetails, Chr(9))
        Text22.Text = gmaintincdetails

        labincidence.Visible = False
        labincidence2.Visible = True

        Command3.Focus()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
	
	''' <summary>
	''' Sets name and age like labdetails_Click, but fills Text22 from PreparePatternDisplay instead
	''' of the description.
	''' </summary>
	Private Sub labpattern_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labpattern.Click

        Dim tempdater As String
        Dim tempill As String

        If patternpointer = 0 Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Text22.Text = ""

        SetLabelColours()
        SetActiveLabelColours()

        labpattern.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)

        'get the age data
        labages.Text = ""
        tempdater = GetTypicalAgeAtPresentation(patternpointer)
        If tempdater <> "" Then
            labages.Text = "Typical presentation age " & tempdater
        End If

        tempill = illness(patternpointer)

        tempill = TranslateDescription(tempill)

        entryname.Text = tempill

        Text22.Text = PreparePatternDisplay(patternpointer)

        labpattern2.Visible = True
        labpattern.Visible = False

        Command3.Focus()

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        Dim lookfor As String

        ' Each pick appends the term to the comma-separated query in Text1, and picking the same
        ' term twice adds it twice.
        lookfor = List1.SelectedItem

        If Text1.Text = "" Then
            Text1.Text = lookfor
        Else
            Text1.Text = Text1.Text & "," & lookfor
        End If
    End Sub
	
	Private Sub List2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.SelectedIndexChanged
		
		Dim loop1 As Short
		Dim listit As Short
		Dim found As Short
		Dim findit, lookfor As String
		
		found = 0
		
		' Items come from analyze_Click_1 as "count  name", so the text after the first space,
		' trimmed, is the illness name: "3  Asthma" gives "Asthma".
		lookfor = List2.SelectedItem
		lookfor = Trim(lookfor)
		listit = InStr(lookfor, " ", CompareMethod.Binary)
		If listit > 0 Then
			lookfor = Mid(lookfor, listit + 1, 3200)
		End If
		lookfor = Trim(lookfor)
		findit = lookfor '  = "The Acute Abdo(men)"

        loop1 = 1
		' The first illness whose translated name equals that text wins. No match leaves
		' patternpointer unchanged.
		Do While illness(loop1) <> "" And found = 0
			
			If TranslateDescription(illness(loop1)) = findit Then found = loop1
			
			loop1 = loop1 + 1
		Loop 
		
		If found = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
		' Sets the shared pointer, then shows that illness's details directly.
		patternpointer = found
		Call labdetails_Click(labdetails, New System.EventArgs())
		
	End Sub
	
	Public Sub mnback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnback.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Close()

    End Sub
	
	Public Sub mnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnexit.Click
		' Saves the setup file, then ends the whole application, not only this form.
		SaveSetupFile()
		End
	End Sub
	
	Public Sub mnOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOverView.Click
		' Both globals are set before Databank.Show, so they are in place when that form opens.
		gwantdoctitle = "HISTORY ANALYSIS"
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
		Databank.Show
	End Sub
	
	Private Sub Text2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.TextChanged
		
		Dim loop1, loop2 As Short
		Dim loop3 As Short
		Dim found As Short
		
		' An empty filter restores the full list, with its exclusions and the "AIDS" form.
		' Filtered results add A4History entries unchanged.
		If Text2.Text = "" Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            BuilList1()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        Else
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        End If
		
		' Only the first two comma-separated words are used. An entry must contain word(1) and,
		' when word(2) is not empty, also word(2), ignoring case, so "ches,pain" keeps "Chest
		' pain". An empty first word matches every entry, since InStr returns 1 for an empty
		' search string.
		ParseUsingComma(Text2.Text)
        word(1) = LCase(word(1))
        word(2) = LCase(word(2))

        List1.Items.Clear()

        loop1 = 1
        Do While A4History(loop1) <> ""

            found = 0
            If InStr(LCase(A4History(loop1)), word(1), CompareMethod.Binary) > 0 Then

                found = 1

                If word(2) <> "" Then
                    found = 0
                    If InStr(LCase(A4History(loop1)), word(2), CompareMethod.Binary) > 0 Then found = 1
                End If
            End If

            If found = 1 Then
                List1.Items.Add(A4History(loop1))
            End If
            loop1 = loop1 + 1
        Loop

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Scores every illness by how many query words occur as substrings in its translated,
    ''' lower-cased field "28", with each word counted at most once. For the query "cough,fever" and
    ''' a field "fever, cough and cold" the score is 2.
    ''' </summary>
    Private Sub analyze_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles analyze.Click


        Dim loop1, loop4 As Integer
        Dim loop2a As Integer
        Dim loop3 As Short
        Dim found As Integer
        Dim tempx As String
        Dim tempy As String


        If Text1.Text = "" Then
            MsgBox("No inquiry has been entered")
            Exit Sub
        End If

        ' saveitpat is read back until its first zero, so both arrays are cleared before filling.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ParseUsingComma(Text1.Text)

        List2.Items.Clear()

        found = 1
        loop1 = 1

        Do While illness(loop1) <> ""

            loop2a = 0
            tempx = GetFieldFromMain(elements(loop1), "28")
            tempx = TranslateDescription(tempx)
            tempx = LCase(tempx)

            loop3 = 1
            Do While word(loop3) <> ""
                If InStr(tempx, LCase(word(loop3)), CompareMethod.Binary) > 0 Then loop2a = loop2a + 1
                loop3 = loop3 + 1
            Loop

            ' Matches are stored from index 1, and found ends one past the last match. That value
            ' is kept in gsavea1ptr before SortShortList runs.
            If loop2a > 0 Then
                saveitpat(found) = loop1
                saveitprob(found) = loop2a
                found = found + 1
            End If
            loop1 = loop1 + 1
        Loop
        gsavea1ptr = found

        SortShortList()

        If saveitpat(1) = 0 Then MsgBox("No information")


        ' The flag is set after every analysis, even one with no matches.
        ghistoryinbigoneflag = True

        List2.Items.Clear()
        loop1 = 1

        Do While saveitpat(loop1) <> 0

            ' Each line is the score, two spaces, then the name, which is the format
            ' List2_SelectedIndexChanged splits on.
            tempy = Trim(Str(saveitprob(loop1))) & "  " & TranslateDescription(illness(saveitpat(loop1)))

            List2.Items.Add(tempy)
            loop1 = loop1 + 1
        Loop
        List2.Visible = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

	Private Sub mnOverView_Click_1(sender As Object, e As EventArgs) Handles mnOverView.Click
        ' Sets the same two globals as mnOverview_Click before showing Databank, with the title in
        ' mixed case.
        gwantdoctitle = "History Analysis"
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub mnexit_Click_1(sender As Object, e As EventArgs) Handles mnexit.Click
        ' Saves the setup file and ends the application, as mnExit_Click does.
        SaveSetupFile()
        End
    End Sub

    Private Sub Text1_TextChanged(sender As Object, e As EventArgs) Handles Text1.TextChanged

    End Sub
End Class
