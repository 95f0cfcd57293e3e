' Lets the user pick laboratory tests and their results, then counts which names those results
' point to. At load it fills parallel global arrays from DiagnosisFile that share one slot number:
' gbigone4 holds each listed name (a test or one of its extra names), gbigone5 the result text,
' TestNames the owning test and TestNamesptr the DiagnosisFile index. Picking a name in List1
' parses its possible results into List6; picking one of those stores the pair at slot guptr of
' gselectedtest and gselectedtestresult and redraws thirteen fixed rows. analysis1 then counts,
' for each ticked pair, the names found after that result in gbigone5, sorts them by count in
' usertext6 and userflags, and lists them in List3, whose selection opens DiseaseEntry. Arrays are
' read from index 1 up to their first empty entry, and the menus show reference text in Text1 or
' write, preview and print the pairs and counts.
Partial Friend Class LabAnalysis
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Copies each stored test/result pair into its fixed row (atestN, aresultN, CheckN) for slots
	''' 1 to 13 and ticks that row's checkbox. It is called after every new pick and rewrites all
	''' filled rows each time, so adding a result also re-ticks any row the user had unticked. Slots
	''' above 13 are walked but have no row to show them.
	''' </summary>
	Private Sub BuildDisplayFrame()
		Dim gptr As Short = 1
		' Stops at the first empty test name, so it depends on gselectedtest having been cleared
		' at load or by Command2. Array.Clear leaves Nothing, and Nothing compares equal to "" in
		' Visual Basic.
		Do While gselectedtest(gptr) <> ""
			If gptr = 1 Then
				atest1.Text = gselectedtest(gptr)
				' Results are stored uppercase by the List6 handler; LCase only changes how they
				' are shown, not what analysis1 searches for.
				aresult1.Text = LCase(gselectedtestresult(gptr))
				Check1.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 2 Then
				atest2.Text = gselectedtest(gptr)
				aresult2.Text = LCase(gselectedtestresult(gptr))
				Check2.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 3 Then
				atest3.Text = gselectedtest(gptr)
				aresult3.Text = LCase(gselectedtestresult(gptr))
				Check3.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 4 Then
				atest4.Text = gselectedtest(gptr)
				aresult4.Text = LCase(gselectedtestresult(gptr))
				Check4.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 5 Then
				atest5.Text = gselectedtest(gptr)
				aresult5.Text = LCase(gselectedtestresult(gptr))
				Check5.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 6 Then
				atest6.Text = gselectedtest(gptr)
				aresult6.Text = LCase(gselectedtestresult(gptr))
				Check6.CheckState = System.Windows.Forms.CheckState.Checked
			End If

			If gptr = 7 Then
				atest7.Text = gselectedtest(gptr)
				aresult7.Text = LCase(gselectedtestresult(gptr))
				Check7.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 8 Then
				atest8.Text = gselectedtest(gptr)
				aresult8.Text = LCase(gselectedtestresult(gptr))
				Check8.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 9 Then
				atest9.Text = gselectedtest(gptr)
				aresult9.Text = LCase(gselectedtestresult(gptr))
				Check9.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 10 Then
				atest10.Text = gselectedtest(gptr)
				aresult10.Text = LCase(gselectedtestresult(gptr))
				Check10.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 11 Then
				atest11.Text = gselectedtest(gptr)
				aresult11.Text = LCase(gselectedtestresult(gptr))
				Check11.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 12 Then
				atest12.Text = gselectedtest(gptr)
				aresult12.Text = LCase(gselectedtestresult(gptr))
				Check12.CheckState = System.Windows.Forms.CheckState.Checked
			End If
			If gptr = 13 Then
				atest13.Text = gselectedtest(gptr)
				aresult13.Text = LCase(gselectedtestresult(gptr))
				Check13.CheckState = System.Windows.Forms.CheckState.Checked
			End If

			' This local gptr hides the class-level gptr that Load uses as its next free catalogue
			' slot.
			gptr = gptr + 1
		Loop
	End Sub
	''' <summary>
	''' Lays out the frame, lists and thirteen rows from the form size. It repeats the Resize
	''' handler's layout but does not move RichTextBox1.
	''' </summary>
	Private Sub ChangeWindowSize()
		' With Resume Next, an assignment that throws (for example a negative size on a very small
		' form) is skipped and the rest of the layout still runs.
		On Error Resume Next

		' Frame1 fills the width left of List1 less 100, and both heights follow the form.
		' Example: a form 1000 by 800 with List1 300 wide gives Frame1 600 by 530 and List1 422
		' high.
		Frame1.Width = Me.Width - List1.Width - 100
		Frame1.Height = Me.Height - 270
		List1.Height = Me.Height - 378

		List3.Width = Frame1.Width - 20
		Text1.Width = List3.Width
		' Reads Label2.Top before it is moved below row 13 further down, so this height is based
		' on where Label2 was before this call.
		List3.Height = Frame1.Height - Label2.Top - Label2.Height - 10
		Text1.Height = List3.Height


		' Splits Frame1 into two columns of half width less 20. Frame1.Width / 2 is a Double, and
		' assigning it to the integer Width rounds to even: a width of 601 gives 280.5 - 20 =
		' 280.5, stored as 280. aresult1 starts 5 past atest1's right edge and Check1 starts 5
		' past aresult1's.
		atest1.Width = (Frame1.Width / 2) - 20
		aresult1.Width = atest1.Width
		aresult1.Left = atest1.Left + atest1.Width + 5
		Check1.Left = aresult1.Left + aresult1.Width + 5

		' Rows 2 to 13 copy row 1's widths and left edges. Their Top values are left as designed,
		' so row spacing does not change with the window.
		atest2.Width = atest1.Width
		aresult2.Width = aresult1.Width
		aresult2.Left = aresult1.Left
		Check2.Left = Check1.Left

		atest3.Width = atest1.Width
		aresult3.Width = aresult1.Width
		aresult3.Left = aresult1.Left
		Check3.Left = Check2.Left

		atest4.Width = atest1.Width
		aresult4.Width = aresult1.Width
		aresult4.Left = aresult1.Left
		Check4.Left = Check2.Left

		atest5.Width = atest1.Width
		aresult5.Width = aresult1.Width
		aresult5.Left = aresult1.Left
		Check5.Left = Check2.Left

		atest6.Width = atest1.Width
		aresult6.Width = aresult1.Width
		aresult6.Left = aresult1.Left
		Check6.Left = Check2.Left

		atest7.Width = atest1.Width
		aresult7.Width = aresult1.Width
		aresult7.Left = aresult1.Left
		Check7.Left = Check2.Left

		atest8.Width = atest1.Width
		aresult8.Width = aresult1.Width
		aresult8.Left = aresult1.Left
		Check8.Left = Check2.Left

		atest9.Width = atest1.Width
		aresult9.Width = aresult1.Width
		aresult9.Left = aresult1.Left
		Check9.Left = Check2.Left

		atest10.Width = atest1.Width
		aresult10.Width = aresult1.Width
		aresult10.Left = aresult1.Left
		Check10.Left = Check2.Left

		atest11.Width = atest1.Width
		aresult11.Width = aresult1.Width
		aresult11.Left = aresult1.Left
		Check11.Left = Check2.Left

		atest12.Width = atest1.Width
		aresult12.Width = aresult1.Width
		aresult12.Left = aresult1.Left
		Check12.Left = Check2.Left

		atest13.Width = atest1.Width
		aresult13.Width = aresult1.Width
		aresult13.Left = aresult1.Left
		Check13.Left = Check2.Left

		' Puts the heading 20 below row 13 and List3 20 below that. Text1 takes the same top as
		' List3, with matching width and height set above, so the reference text exactly covers
		' the results list when it is visible.
		Label2.Top = atest13.Top + 20

		List3.Top = Label2.Top + 20
		Text1.Top = List3.Top
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Starts a new analysis: empties every row and list and clears the selection and tally arrays.
	''' guptr becomes 0, which the List6 handler turns back into 1, so the next pick goes to slot 1
	''' just as after Load.
	''' </summary>
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		atest1.Text = ""
		aresult1.Text = ""
		Check1.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest2.Text = ""
		aresult2.Text = ""
		Check2.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest3.Text = ""
		aresult3.Text = ""
		Check3.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest4.Text = ""
		aresult4.Text = ""
		Check4.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest5.Text = ""
		aresult5.Text = ""
		Check5.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest6.Text = ""
		aresult6.Text = ""
		Check6.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest7.Text = ""
		aresult7.Text = ""
		Check7.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest8.Text = ""
		aresult8.Text = ""
		Check8.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest9.Text = ""
		aresult9.Text = ""
		Check9.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest10.Text = ""
		aresult10.Text = ""
		Check10.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest11.Text = ""
		aresult11.Text = ""
		Check11.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest12.Text = ""
		aresult12.Text = ""
		Check12.CheckState = System.Windows.Forms.CheckState.Unchecked

		atest13.Text = ""
		aresult13.Text = ""
		Check13.CheckState = System.Windows.Forms.CheckState.Unchecked

		' List3 holds the tallied names and List6 the possible results of the current test; both
		' become stale once the selections are cleared.
		List3.Items.Clear()
		List6.Items.Clear()
		Text1.Text = ""
		' Clearing the whole array, not just the used slots, makes sure no entry is left behind to
		' extend the empty-string-terminated walks in BuildDisplayFrame, analysis1 and the output
		' routines.
		Array.Clear(gselectedtest, 0, gselectedtest.Length)
		Array.Clear(gselectedtestresult, 0, gselectedtestresult.Length)

		' The tallies belong to the previous selections. userflags goes back to 0, which is what
		' ends analysis1's sort loop.
		Array.Clear(usertext6, 0, usertext6.Length)
		Array.Clear(userflags, 0, userflags.Length)
		guptr = 0
		Label2.Text = "TEST OR PROCEDURE"
		Text1.Visible = False

		' Returns the cursor to the filter box that drives Text3_TextChanged.
		Text3.Focus()

	End Sub

	''' <summary>
	''' On activation, shows the help message once if help is enabled, then puts focus on the filter
	''' box.
	''' </summary>
	Private Sub LabAnalysis_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' ghelplabfirstmsgshown is set before the dialog opens. Activated fires again when the
		' modal dialog closes, and the flag stops a second showing.
		If ghelplabfirstmsgshown = False And ghelpenabled = True Then

			' Makes sure the form is visible behind the modal dialog opened below.
			Me.Show()

			' The title and message are handed to Form13 through globalsavetemp1 and
			' globalsavetemp2 instead of as arguments.
			ghelplabfirstmsgshown = True
			globalsavetemp1 = "Laboratory Analysis Help"
			globalsavetemp2 = "This analysis matches laboratory results with possible outcomes. Select the test or procedure and the available choices are presented in the scroll down list (Possible Results), select choice, and continue selecting test then choice until complete and click on the doctor's picture."

			Form13.ShowDialog()
		End If

		' Runs on every activation, so returning from another window always puts the cursor back
		' in the filter box.
		Text3.Focus()
		Me.Cursor = System.Windows.Forms.Cursors.Default

	End Sub

	''' <summary>
	''' F3 works in two stages: with the reference text showing it only hides Text1, otherwise it
	''' closes the form through the Back menu handler.
	''' </summary>
	Private Sub LabAnalysis_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Integer division by &H10000 moves the modifier bits down: Shift gives 1, Control 2 and
		' Alt 4. Example: Shift+F3 has KeyData &H10072, and &H10072 \ &H10000 = 1.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Checks the visible Text1 first, so one F3 press never both hides the text and closes the
		' form.
		If KeyCode = System.Windows.Forms.Keys.F3 And Text1.Visible = True Then
			Text1.Visible = False
		Else
			If KeyCode = System.Windows.Forms.Keys.F3 Then
				' Reuses the menu handler so F3 closes the form the same way Back does.
				mnback_Click(mnBack, New System.EventArgs())
			End If
		End If
	End Sub
	''' <summary>
	''' Builds the searchable catalogue of tests from DiagnosisFile and resets all selection state
	''' before the form is first shown.
	''' </summary>
	Private Sub LabAnalysis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' gusaversion 0 picks the British spelling here and in the menu texts, and 1 the American
		' one.
		If gusaversion = 0 Then mnHematology.Text = "Haematology"

		Text2.Text = "Select test and details are displayed in this area. Then select possible results " & "from the appropriate list. When done, click on doctors picture. To exclude a test for an analysis, remove the tick in the checkbox."

		' Runs before the arrays below are cleared and before guptr is set.
		ResetGlobalPatientData()
		' The first pick goes to slot 1; Command2 sets 0 instead, which the List6 handler also
		' turns into 1.
		guptr = 1
		Array.Clear(gselectedtest, 0, gselectedtest.Length)
		Array.Clear(gselectedtestresult, 0, gselectedtestresult.Length)
		' TestNamesptr and TestNames run in parallel with gbigone4 and gbigone5 and are cleared
		' together, so no slot keeps a name from another entry.
		Array.Clear(TestNamesptr, 0, TestNamesptr.Length)
		Array.Clear(TestNames, 0, TestNames.Length)
		' This is the class-level gptr, the next free catalogue slot shared by the four parallel
		' arrays. The other methods declare their own local gptr.
		gptr = 1
		' Must be cleared before filling: every reader stops at the first empty gbigone4 entry, so
		' slots left over from a longer earlier catalogue would otherwise still be listed.
		Array.Clear(gbigone4, 0, gbigone4.Length)
		Array.Clear(gbigone5, 0, gbigone5.Length)

		List1.Items.Clear()

		' DiagnosisFile is walked from index 1 up to its first empty entry. Each entry that
		' qualifies adds one catalogue slot, plus one more for each extra name found in its field
		' "08".
		Dim element1 As Short = 1
		Do While DiagnosisFile(element1) <> ""
			Dim ThisDisease As String = DiagnosisFile(element1)
			' Fields are fetched by their two-character codes: "15" gives the name that is listed
			' and "06" the result text that is parsed later.
			Dim TName As String = GetFieldFromDiagnosis(ThisDisease, "15")
			Dim TType As String = GetFieldFromDiagnosis(ThisDisease, "06")
			' Blanked for every entry so that an entry without field "08" adds no extra names left
			' in word() by the previous entry.
			word(1) = ""
			' Only entries with a name other than "" and "0" and whose field "06" begins with an
			' apostrophe are listed. The List1 handler and analysis1 both read results as
			' apostrophe-quoted options in that text.
			If TName <> "" And TName <> "0" And Strings.Left(TType, 1) = "'" Then
				Dim RCode As String
				TName = TranslateDescription(TName)
				' Only the part before the first tab is used. Example: "FBC, CBC" followed by a
				' tab and more text keeps "FBC, CBC", which is then translated and split by
				' ParseUsingComma into word().
				Dim tstr As String = GetFieldFromDiagnosis(ThisDisease, "08")
				If tstr <> "" Then
					Dim SlashPosition As Short = InStr(tstr, Chr(9))
					If SlashPosition > 0 Then tstr = Mid(tstr, 1, SlashPosition - 1)
					tstr = TranslateDescription(tstr)
					' The returned string is not read; the extra names are taken from word()
					' below.
					Dim errstring As String = ParseUsingComma(tstr)
				End If
				' All four parallel arrays are written at the same index. gbigone4 is the name
				' shown, gbigone5 the translated result text, TestNames the owning test and
				' TestNamesptr the DiagnosisFile index.
				gbigone4(gptr) = TName
				gbigone5(gptr) = TranslateDescription(TType)
				RCode = gbigone5(gptr)
				' For the main entry the owning name equals the listed name. Extra names below
				' store the main name here, so picking an alias still records the main test.
				TestNames(gptr) = TName
				' Lets the List1 handler find the DiagnosisFile entry again to show its field
				' "03".
				TestNamesptr(gptr) = element1
				List1.Items.Add(TName)
				gptr = gptr + 1
				' Each extra name gets its own slot that shares the main entry's result text,
				' owner and DiagnosisFile index. Example: "Full blood count" with extra names
				' "FBC" and "CBC." fills three slots, listed as "Full blood count", "FBC" and
				' "CBC".
				If word(1) <> "" Then
					Dim word1ptr As Short = 1
					Do While word(word1ptr) <> ""
						' Drops one trailing full stop so a name at the end of a sentence is
						' listed without it.
						If Strings.Right(word(word1ptr), 1) = "." Then word(word1ptr) = Mid(word(word1ptr), 1, Len(word(word1ptr)) - 1)
						List1.Items.Add(word(word1ptr))
						gbigone4(gptr) = word(word1ptr)
						gbigone5(gptr) = RCode
						TestNames(gptr) = TName
						TestNamesptr(gptr) = element1
						gptr = gptr + 1
						word1ptr = word1ptr + 1
					Loop
				End If
			End If
			element1 = element1 + 1
		Loop

	End Sub
	''' <summary>
	''' Re-lays out the form on every resize, like ChangeWindowSize, and also puts the preview box
	''' over the reference text area.
	''' </summary>
	Private Sub LabAnalysis_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Resize also fires while the form is being created and when it is minimised; Resume Next
		' skips any assignment that fails at such sizes.
		On Error Resume Next

		Frame1.Width = Me.Width - List1.Width - 100
		Frame1.Height = Me.Height - 270
		List1.Height = Me.Height - 378

		List3.Width = Frame1.Width - 20
		Text1.Width = List3.Width
		List3.Height = Frame1.Height - Label2.Top - Label2.Height - 10
		Text1.Height = List3.Height


		atest1.Width = (Frame1.Width / 2) - 20
		aresult1.Width = atest1.Width
		aresult1.Left = atest1.Left + atest1.Width + 5
		Check1.Left = aresult1.Left + aresult1.Width + 5

		' RichTextBox1 copies Text1's bounds so the preview covers the same area as the reference
		' text. Text1.Top is moved further down, so the preview takes the top Text1 had before
		' this pass.
		RichTextBox1.Top = Text1.Top
		RichTextBox1.Left = Text1.Left
		RichTextBox1.Width = Text1.Width
		RichTextBox1.Height = Text1.Height

		atest2.Width = atest1.Width
		aresult2.Width = aresult1.Width
		aresult2.Left = aresult1.Left
		Check2.Left = Check1.Left

		atest3.Width = atest1.Width
		aresult3.Width = aresult1.Width
		aresult3.Left = aresult1.Left
		Check3.Left = Check2.Left

		atest4.Width = atest1.Width
		aresult4.Width = aresult1.Width
		aresult4.Left = aresult1.Left
		Check4.Left = Check2.Left

		atest5.Width = atest1.Width
		aresult5.Width = aresult1.Width
		aresult5.Left = aresult1.Left
		Check5.Left = Check2.Left

		atest6.Width = atest1.Width
		aresult6.Width = aresult1.Width
		aresult6.Left = aresult1.Left
		Check6.Left = Check2.Left

		atest7.Width = atest1.Width
		aresult7.Width = aresult1.Width
		aresult7.Left = aresult1.Left
		Check7.Left = Check2.Left

		atest8.Width = atest1.Width
		aresult8.Width = aresult1.Width
		aresult8.Left = aresult1.Left
		Check8.Left = Check2.Left

		atest9.Width = atest1.Width
		aresult9.Width = aresult1.Width
		aresult9.Left = aresult1.Left
		Check9.Left = Check2.Left

		atest10.Width = atest1.Width
		aresult10.Width = aresult1.Width
		aresult10.Left = aresult1.Left
		Check10.Left = Check2.Left

		atest11.Width = atest1.Width
		aresult11.Width = aresult1.Width
		aresult11.Left = aresult1.Left
		Check11.Left = Check2.Left

		atest12.Width = atest1.Width
		aresult12.Width = aresult1.Width
		aresult12.Left = aresult1.Left
		Check12.Left = Check2.Left

		atest13.Width = atest1.Width
		aresult13.Width = aresult1.Width
		aresult13.Left = aresult1.Left
		Check13.Left = Check2.Left

		' Same order as in ChangeWindowSize: the heading follows row 13, and List3 and Text1
		' follow the heading.
		Label2.Top = atest13.Top + 20

		List3.Top = Label2.Top + 20
		Text1.Top = List3.Top
		Cursor = System.Windows.Forms.Cursors.Default

	End Sub
	''' <summary>
	''' When a test name is picked, loads its possible results into List6 and shows its description
	''' in Text2. gcurtestpname becomes the owning test's name, and the List6 handler uses it when
	''' storing a pick.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		Dim gptr As Short
		Dim ThisDisease As String
		' Emptied first so a name with no parsable results leaves List6 empty rather than showing
		' the previous test's choices.
		List6.Items.Clear()
		gptr = 1
		Dim matchtest As Short = 0
		' Linear search that keeps the first slot whose name equals the selection, so if two
		' entries share a name the earlier one wins.
		Do While gbigone4(gptr) <> "" And matchtest = 0
			If List1.SelectedItem = gbigone4(gptr) Then
				matchtest = gptr
			End If
			gptr = gptr + 1
		Loop
		' matchtest stays 0 when nothing matched, and then no results are parsed.
		If matchtest <> 0 Then

			' Using TestNames rather than the picked text means an alias such as "FBC" is recorded
			' under its main test name.
			gcurtestpname = TestNames(matchtest)
			Dim ptrx As Short
			Dim ptry As Short
			Dim ucase1 As String
			Dim slashsingle As Short
			Dim workstring As String
			Dim slashposition As Short
			' Parsing works on an uppercase copy, and each option is lowercased before it is
			' listed.
			ucase1 = UCase(gbigone5(matchtest))

			' The first option starts right after the first apostrophe and ends at the next
			' apostrophe that is followed by a space. Example: "'LOW' means..." gives "low". An
			' option closed by an apostrophe at the very end of the text is not found, because the
			' closing mark must be followed by a space.
			slashsingle = InStr(ucase1, Chr(39))
			Do While slashsingle > 0
				' When no closing apostrophe-space is found, the loop ends after this pass and
				' nothing more is added for this option.
				slashposition = InStr(slashsingle + 1, ucase1, Chr(39) & " ")
				If slashposition > 0 Then
					' The length slashposition - slashsingle - 1 keeps exactly the characters
					' between the two marks.
					workstring = Mid(ucase1, slashsingle + 1, slashposition - slashsingle - 1)
					workstring = Trim(workstring)
					workstring = StrConv(workstring, VbStrConv.Lowercase)
					List6.Items.Add(workstring)
				End If
				' Drops everything up to the closing apostrophe, so the next search and the *WHEN
				' and *VALUE searches below only see text after the last option found. Mid with
				' length 10000 keeps at most 10000 characters.
				ucase1 = Mid(ucase1, slashposition + 1, 10000)
				' A later option must open with a space or a tab before its apostrophe. With a
				' tab, the position is moved on by one so it points at the apostrophe, as it did
				' for the first option.
				slashsingle = InStr(ucase1, " " & Chr(39))
				If slashsingle = 0 Then
					slashsingle = InStr(ucase1, vbTab & Chr(39))
					If slashsingle > 0 Then slashsingle = slashsingle + 1
				End If
				' Forces the loop to end once an option had no closing mark, even if another
				' opening was found in the unchanged text.
				If slashposition = 0 Then slashsingle = 0
			Loop
			' Only the first *WHEN clause in the remaining text is used. The condition between
			' "*WHEN " (6 characters) and " THEN " is added uppercase. Example: "*WHEN K > 5 THEN
			' ..." adds "K > 5".
			slashsingle = InStr(ucase1, "*WHEN ")
			If slashsingle <> 0 Then
				slashposition = InStr(slashsingle + 1, ucase1, " THEN ")
				If slashposition > 0 Then
					' slashsingle + 6 skips the six characters of "*WHEN ".
					workstring = Mid(ucase1, slashsingle + 6, slashposition - slashsingle - 6)
					List6.Items.Add(workstring)
				End If
			End If

			' Each *VALUE in the remaining text adds what lies inside the first brackets after it.
			' Example: "*VALUE SODIUM (135-145)" adds "135-145".
			slashsingle = InStr(ucase1, "*VALUE ")
			Do While slashsingle <> 0
				' The bracket search is not limited to the current clause, so a *VALUE with no
				' brackets of its own takes the next bracket pair in the text.
				slashposition = InStr(slashsingle + 1, ucase1, "(")
				If slashposition > 0 Then
					ptrx = InStr(slashposition + 1, ucase1, ")")
					ptry = ptrx - slashposition - 1
					' Empty brackets give ptry = 0 and add nothing.
					If ptrx > 0 And ptry > 0 Then
						workstring = Mid(ucase1, slashposition + 1, ptrx - slashposition - 1)
						List6.Items.Add(workstring)
					End If
				End If
				' The search restarts one character past the last *VALUE found, so each occurrence
				' is visited once and the loop ends when none is left.
				slashsingle = InStr(slashsingle + 1, ucase1, "*VALUE ")
			Loop
		End If

		' Looks up the owning test's own slot so the description comes from the main entry even
		' when an alias was picked. The main entry is stored before its aliases, so the first
		' match is that entry.
		Dim ThisGlobaltest As String = gcurtestpname
		gptr = 1
		matchtest = 0
		' Another first-match linear search over the catalogue, ending at the first empty name.
		Do While gbigone4(gptr) <> "" And matchtest = 0
			If ThisGlobaltest = gbigone4(gptr) Then
				matchtest = gptr
			End If
			gptr = gptr + 1
		Loop
		Text2.Text = ""
		If matchtest > 0 Then
			' TestNamesptr gives the DiagnosisFile index saved at load. Field "03" is translated
			' and formatted with a tab as ReaderData.
			ThisDisease = DiagnosisFile(CShort(TestNamesptr(matchtest)))
			Dim ident As String
			ident = GetFieldFromDiagnosis(ThisDisease, "03")
			ident = TranslateDescription(ident)
			Dim ReaderData As String
			ReaderData = vbTab
			' nl is shared; it is set to CR LF here before the formatting call.
			nl = vbCrLf
			Text2.Text = FormatViewSingleSpace(ident, ReaderData)
		End If
	End Sub
	''' <summary>
	''' Opens the stored entry for a name tallied in List3. Items look like "anaemia ( 3)", so the
	''' count in brackets is cut off before matching against the illness list.
	''' </summary>
	Private Sub List3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.SelectedIndexChanged
		Dim patternptr As Short
		Dim param As Short
		Dim yyy As Short
		Dim yy As Short
		Dim myone As String
		Dim name1 As String
		' An empty or cleared selection (SelectedItem Nothing) compares equal to "" and stops
		' here, which happens when List3 is cleared and refilled.
		If List3.SelectedItem = "" Then Exit Sub
		' temp1 is shared rather than local.
		temp1 = List3.SelectedItem
		' When there are at least two opening brackets, the cut is made at the second one, so a
		' name with its own brackets keeps them. Example: "anaemia (iron) ( 2)" becomes "anaemia
		' (iron)". With three, the cut is still at the second.
		yy = InStr(temp1, "(")
		yyy = InStr(yy + 1, temp1, "(")
		' yyy is 0 when there is no second bracket, so the first one is used.
		If yy > 0 And yyy > yy Then yy = yyy
		If yy > 0 Then temp1 = Mid(temp1, 1, yy - 1)
		temp1 = Trim(temp1)
		Dim ncs As String
		' Matching is case-insensitive because both sides are uppercased.
		ncs = UCase(temp1)

		' Removes a leading "SOMETIMES IN " (13 characters) so only the condition name is matched.
		If Strings.Left(ncs, 13) = "SOMETIMES IN " Then ncs = Mid(ncs, 14, 1000)
		' myone is the other number form: "GALLSTONES" gives "GALLSTONE" and "ANAEMIA" gives
		' "ANAEMIAS".
		If Strings.Right(ncs, 1) = "S" Then
			myone = Mid(ncs, 1, Len(ncs) - 1)
		Else
			myone = ncs & "S"
		End If
		' param holds the first matching illness index. The loop stops after the pass that sets
		' it, so the lowest matching index wins.
		param = 0
		patternptr = 1
		' illness and illdesc are parallel, and the walk ends at the first empty illness name.
		Do While illness(patternptr) <> "" And param = 0
			name1 = TranslateDescription(illness(patternptr))
			' A match on the translated name in either number form is enough.
			If UCase(name1) = ncs Then param = patternptr
			If UCase(name1) = myone Then param = patternptr
			Dim ucase1 As String
			ucase1 = UCase(illdesc(patternptr))
			' Failing that, the name may appear anywhere after "OTHER NAMES:" in the description.
			' This is a substring test, so "ANAEMIA" also matches inside "IRON DEFICIENCY
			' ANAEMIA".
			yy = InStr(ucase1, "OTHER NAMES:")
			If yy > 0 Then
				Dim ReaderData As String
				' Takes up to 32000 characters from "OTHER NAMES:" on and uppercases again after
				' translation, so the comparison stays case-insensitive.
				ReaderData = Mid(ucase1, yy, 32000)
				ReaderData = TranslateDescription(ReaderData)
				ReaderData = UCase(ReaderData)
				yy = InStr(ReaderData, ncs)
				If yy = 0 Then yy = InStr(ReaderData, myone)
				' Both number forms are tried before giving up on this entry.
				If yy > 0 Then param = patternptr
			End If
			patternptr = patternptr + 1
		Loop
		' When nothing matched, nothing opens. Otherwise the index is handed to DiseaseEntry
		' through the global patternpointer.
		If param > 0 Then
			patternpointer = param
			DiseaseEntry.Show()
		End If
	End Sub

	''' <summary>
	''' Adds the picked result for the current test as the next selected pair, after the trial limit
	''' and duplicate checks.
	''' </summary>
	Private Sub List6_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List6.SelectedIndexChanged
		' A cleared selection, for instance when List6 is refilled for another test, compares
		' equal to "" and adds nothing.
		If List6.SelectedItem = "" Then Exit Sub
		Dim ThisTest As String
		' Uses the same join (name, two spaces, uppercase result) as the duplicate test below, so
		' both sides are compared in the same shape.
		ThisTest = gcurtestpname & "  " & UCase(List6.SelectedItem)
		' Command2 leaves guptr at 0; slot 0 is never used because every walk starts at 1.
		If guptr = 0 Then guptr = 1
		' guptr starts at 1, so in the trial edition only slots 1 and 2 can be filled. The third
		' pick finds guptr = 3 and is refused.
		If guptr > 2 And gtrialversiononly = True Then
			MsgBox("Trial edition only allows 2 test results")
			Exit Sub
		End If

		Dim flagx As Short
		flagx = 0
		Dim ptr1 As Short = 1
		' Walks the stored pairs up to the first empty slot and compares them case-insensitively,
		' so picking the same result twice is refused.
		Do While gselectedtest(ptr1) <> "" And flagx = 0
			If UCase(gselectedtest(ptr1) & "  " & gselectedtestresult(ptr1)) = UCase(ThisTest) Then
				flagx = 1
			End If
			ptr1 = ptr1 + 1
		Loop
		' A refused pick leaves guptr and the rows unchanged.
		If flagx = 1 Then
			MsgBox("Already selected and placed on results list")
			Exit Sub
		End If
		' Nothing checks guptr against the thirteen rows. Later picks are stored and analysed but
		' have no row.
		gselectedtest(guptr) = gcurtestpname
		' A test whose name is "VALUE" in any case gets the chosen value appended. Example:
		' "Value" with "135-145" is stored as "Value(135-145)".
		If UCase(gselectedtest(guptr)) = "VALUE" Then
			gselectedtest(guptr) = gselectedtest(guptr) & "(" & List6.SelectedItem & ")"
		End If
		' Stored uppercase because analysis1 looks for the result as an apostrophe-quoted
		' uppercase option in gbigone5.
		gselectedtestresult(guptr) = UCase(List6.SelectedItem)
		' guptr is always the next free slot. analysis1 treats guptr <= 1 as nothing picked.
		guptr = guptr + 1

		' Redraws every row, including the new one, which is ticked as it is shown.
		BuildDisplayFrame()

	End Sub
	''' <summary>
	''' Closes the form. The F3 key also calls it directly.
	''' </summary>
	Public Sub mnback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnBack.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Fills Text1 with the cardiac reference text and shows it over the results list. Text1 is
	''' rebuilt from empty, so repeated clicks do not pile up text.
	''' </summary>
	Public Sub mnCardiac_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCardiac.Click

		' The heading names the text now covering List3; mnHideList and analysis1 put back "Test
		' Results Satisfy".
		Label2.Text = "Cardiac Related Tests/Lab Values"
		nl = vbCrLf
		Text1.Text = ""
		' The first assignment replaces the text, and each later line appends nl followed by the
		' new line.
		Text1.Text = "Creatine phosphokinase"
		Text1.Text = Text1.Text & nl & "CK-MB CK isoenzyme"
		Text1.Text = Text1.Text & nl & "(LDH) Lactate dehydrogenase"
		Text1.Text = Text1.Text & nl & "SGOT"
		Text1.Text = Text1.Text & nl & "Myoglobin"
		Text1.Text = Text1.Text & nl & "Troponin Complex"
		' nl followed by a single space gives a visually blank separator line.
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & nl & "Creatine phosphokinase (CK)"
		' Details are indented three spaces under each test name.
		Text1.Text = Text1.Text & nl & "   Levels rise 4 to 8 hours after an acute MI (Myocardial Infarction), peaking at 16 to 30 hours and returning to baseline within 4 days."
		Text1.Text = Text1.Text & nl & "   25-200 U/L"
		Text1.Text = Text1.Text & nl & "   32-150 U/L"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "CK-MB CK isoenzyme"
		Text1.Text = Text1.Text & nl & "   It begins to increase 6 to 10 hours after an acute MI, peaks in 24 hours, and remains elevated for up to 72 hours."
		Text1.Text = Text1.Text & nl & "   <12 IU/L if total CK is <400 IU/L <3.5% of total CK if total CK is >400 IU/L"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "(LDH) Lactate dehydrogenase"
		Text1.Text = Text1.Text & nl & "   Total LDH will begin to rise 2 to 5 days after an MI; the elevation can last 10 days."
		Text1.Text = Text1.Text & nl & "   140-280 U/L"
		Text1.Text = Text1.Text & nl & "   LDH-1 and LDH-2 LDH isoenzymes - Compare LDH 1 and LDH 2 levels. Normally, the LDH-1 value will be less than the LDH-2. In the acute MI the LDH 2 remains constant while LDH 1 rises."
		Text1.Text = Text1.Text & nl & "   When the LDH 1 is higher than LDH 2, the LDH is said to be flipped, which is highly suggestive of an MI. A flipped pattern appears 12-24 hours post MI and persists for 48 hours."
		Text1.Text = Text1.Text & nl & "   LDH-1 18%-33% LDH-2 28%-40%"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "SGOT - will begin to rise in 8-12 hours and peak in 18-30 hours"
		Text1.Text = Text1.Text & nl & "   10-42 U/L"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Myoglobin"
		Text1.Text = Text1.Text & nl & "   Early and sensitive diagnosis of myocardial infarction in the emergency department. This small heme protein becomes abnormal within 1 to 2 hours of necrosis, peaks in 4-8 hours, and drops to normal in about 12 hours."
		Text1.Text = Text1.Text & nl & "   < 1"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Troponin Complex"
		Text1.Text = Text1.Text & nl & "   Peaks in 10-24 hours, begins to fall off after 1-2 weeks."
		Text1.Text = Text1.Text & nl & "   < 0.4"

		' Text1 lies over List3 at the same size, so the tallied results are hidden until F3 or
		' Hide List is used.
		Text1.Visible = True
	End Sub


	''' <summary>
	''' Complete blood count reference text, with the spelling chosen by gusaversion.
	''' </summary>
	Public Sub mnCBC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCBC.Click
		Label2.Text = "Complete Blood Count"
		nl = vbCrLf
		Text1.Text = ""
		Text1.Text = "Creatine phosphokinase (CK)"
		Text1.Text = Text1.Text & nl & "   Levels rise 4 to 8 hours after an acute MI (Myocardial Infarction),"
		Text1.Text = Text1.Text & nl & nl & "White Blood Count (WBC) is the number of white cells"
		Text1.Text = Text1.Text & nl & "   High WBC can be a sign of infection."
		' Each spelling-specific line is guarded by its own test. A gusaversion other than 0 or 1
		' adds neither line, so that text is left out.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "   WBC is also increased in certain types of leukaemia. Low white counts can be a sign of bone marrow diseases or an enlarged spleen. Low WBC is also found in HIV infection in some cases."
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "   WBC is also increased in certain types of leukemia. Low white counts can be a sign of bone marrow diseases or an enlarged spleen. Low WBC is also found in HIV infection in some cases."
		Text1.Text = Text1.Text & " (for specific values, refer dictionary)"
		Text1.Text = Text1.Text & nl & " "
		' The whole haemoglobin paragraph is written twice, once per spelling, and only the branch
		' matching gusaversion runs.
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "Haemoglobin (Hgb) and Haematocrit (Hct)"
			Text1.Text = Text1.Text & nl & nl & "The haemoglobin is the amount of oxygen carrying protein contained within the red blood cells. The haematocrit is the percentage of the blood volume"
			Text1.Text = Text1.Text & " occupied by red blood cells. In most labs the Hgb is actually measured, while the Hct is computed"
			Text1.Text = Text1.Text & " using the RBC measurement and the MCV measurement. Many medical professionals will use the Hgb"
			Text1.Text = Text1.Text & " measurement as more reliable. Low Hgb or Hct suggest an anaemia. Anaemia can be due to nutritional"
			Text1.Text = Text1.Text & " deficiencies, blood loss, destruction of blood cells internally, or failure to produce blood in"
			Text1.Text = Text1.Text & " the bone marrow. High Hgb can occur due to lung disease, living at high altitude, or excessive"
			Text1.Text = Text1.Text & " bone marrow production of blood cells."
			Text1.Text = Text1.Text & " (for specific values, refer dictionary)"
		End If

		' American-spelling copy of the paragraph above; keep the two in step when changing the
		' wording.
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "Hemoglobin (Hgb) and Hematocrit (Hct)"
			Text1.Text = Text1.Text & nl & nl & "The hemoglobin is the amount of oxygen carrying protein contained within the red blood cells. The hematocrit is the percentage of the blood volume"
			Text1.Text = Text1.Text & " occupied by red blood cells. In most labs the Hgb is actually measured, while the Hct is computed"
			Text1.Text = Text1.Text & " using the RBC measurement and the MCV measurement. Many medical professionals will use the Hgb"
			Text1.Text = Text1.Text & " measurement as more reliable. Low Hgb or Hct suggest an anemia. Anemia can be due to nutritional"
			Text1.Text = Text1.Text & " deficiencies, blood loss, destruction of blood cells internally, or failure to produce blood in"
			Text1.Text = Text1.Text & " the bone marrow. High Hgb can occur due to lung disease, living at high altitude, or excessive"
			Text1.Text = Text1.Text & " bone marrow production of blood cells."
			Text1.Text = Text1.Text & " (for specific values, refer dictionary)"
		End If

		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Mean Corpuscular Volume (MCV)"
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "   Helps diagnose a cause of an anaemia. Low values suggest iron deficiency, high values suggest either deficiencies of B12 or Folate, ineffective production in the"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "   Helps diagnose a cause of an aaemia. Low values suggest iron deficiency, high values suggest either deficiencies of B12 or Folate, ineffective production in the"
		Text1.Text = Text1.Text & " bone marrow, or recent blood loss with replacement by newer (and larger) cells from the bone marrow."
		Text1.Text = Text1.Text & " (for specific values, refer dictionary)"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Platelet Count (PLT)"
		Text1.Text = Text1.Text & nl & "   Count of the number of cells that clot to prevent bleeding."
		Text1.Text = Text1.Text & nl & "   High values can occur with bleeding, cigarette smoking or excess production by the bone marrow. "
		Text1.Text = Text1.Text & nl & "   Low values can occur from premature destruction states such as Immune Thrombocytopenia (ITP), acute blood loss, drug effects (such as heparin), infections with sepsis, entrapment of platelets in an enlarged spleen, or bone marrow failure from diseases such as"
		If gusaversion = 0 Then Text1.Text = Text1.Text & " myelofibrosis or leukaemia. Low platelets can also occur from clumping of the platelets in a lavender coloured tube. The test may need to be repeated with a green tube."
		If gusaversion = 1 Then Text1.Text = Text1.Text & " myelofibrosis or leukemia. Low platelets can also occur from clumping of the platelets in a lavender colored tube. The test may need to be repeated with a green tube."
		Text1.Text = Text1.Text & " (for specific values, refer dictionary)"
		' Shown on top of List3, like the other reference menus.
		Text1.Visible = True
	End Sub

	''' <summary>
	''' Saves the setup and then stops the program.
	''' </summary>
	Public Sub mnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnExit.Click
		' The End statement that follows ends the whole process at once, without raising the
		' forms' closing events, so the setup must be saved before it.
		SaveSetupFile()
		End
	End Sub
	''' <summary>
	''' Haematology reference text: a list of test names followed by a section for each test.
	''' Headings and spellings follow gusaversion.
	''' </summary>
	Public Sub mnHematology_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnHematology.Click
		Label2.Text = "Haematology Related Tests"
		' The heading starts British and is overwritten only when gusaversion is 1.
		If gusaversion = 1 Then Label2.Text = "Hematology Related Tests"
		nl = vbCrLf
		Text1.Text = ""
		' With a gusaversion other than 0 or 1, neither line runs, and Text1 stays empty after
		' being cleared.
		If gusaversion = 0 Then Text1.Text = "Haematocrit (HCT)"
		If gusaversion = 1 Then Text1.Text = "Hematocrit (HCT)"
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "Haemoglobin (HGB)"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "Hemoglobin (HGB)"
		Text1.Text = Text1.Text & nl & "MCH (Mean Corpuscular Hemoglobin)"
		Text1.Text = Text1.Text & nl & "MCV (Mean Corpuscular Volume)"
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "MCHC (Mean Corpuscular Haemoglobin Concentration)"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "MCHC (Mean Corpuscular Hemoglobin Concentration)"
		Text1.Text = Text1.Text & nl & "RBC (Red Blood Cell Count)"
		Text1.Text = Text1.Text & nl & "WBC (White Blood Cell Count)"
		Text1.Text = Text1.Text & nl & "Platelet Count"
		Text1.Text = Text1.Text & nl & "Neutrophil Count"
		Text1.Text = Text1.Text & nl & "Lymphocyte Count"
		Text1.Text = Text1.Text & nl & "Monocyte Count"
		Text1.Text = Text1.Text & nl & "Eosinophil Count"
		Text1.Text = Text1.Text & nl & "Basophil Count"
		Text1.Text = Text1.Text & nl & " "

		' The section bodies are duplicated per spelling and only one branch runs.
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "HAEMATOCRIT (HCT)"
			Text1.Text = Text1.Text & nl & "   The haematocrit refers to the 'percentage' of red blood cells."
			Text1.Text = Text1.Text & nl & "   Normal Adult Female Range: 37 - 47%"
			Text1.Text = Text1.Text & nl & "   Optimal Adult Female Reading: 42%"
			Text1.Text = Text1.Text & nl & "   Normal Adult Male Range 40 - 54%"
			Text1.Text = Text1.Text & nl & "   Optimal Adult Male Reading: 47"
			Text1.Text = Text1.Text & nl & "   Normal Newborn Range: 50 - 62%"
			Text1.Text = Text1.Text & nl & "   Optimal Newborn Reading: 56"

		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "HEMATOCRIT (HCT)"
			Text1.Text = Text1.Text & nl & "   The hematocrit refers to the 'percentage' of red blood cells."
			Text1.Text = Text1.Text & nl & "   Normal Adult Female Range: 37 - 47%"
			Text1.Text = Text1.Text & nl & "   Optimal Adult Female Reading: 42%"
			Text1.Text = Text1.Text & nl & "   Normal Adult Male Range 40 - 54%"
			Text1.Text = Text1.Text & nl & "   Optimal Adult Male Reading: 47"
			Text1.Text = Text1.Text & nl & "   Normal Newborn Range: 50 - 62%"
			Text1.Text = Text1.Text & nl & "   Optimal Newborn Reading: 56"
		End If
		Text1.Text = Text1.Text & nl & " "
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "HAEMOGLOBIN (HGB)"
			Text1.Text = Text1.Text & nl & "   Haemoglobin is a protein that is carried by red cells. It picks up oxygen in the lungs and delivers it to the peripheral tissues to maintain the viability of cells."
			Text1.Text = Text1.Text & nl & "   Haemoglobin is made from two similar proteins that 'stick together'. Both proteins must be"
			Text1.Text = Text1.Text & " Haemoglobin is made from two similar proteins that 'stick together'. Both proteins must be"
			Text1.Text = Text1.Text & " present for the haemoglobin to pick up and release oxygen normally. One of the component"
			Text1.Text = Text1.Text & " proteins is called alpha, the other is beta. Before birth, the beta protein is not expressed."
			Text1.Text = Text1.Text & nl & " A haemoglobin protein found only during fetal development, called gamma, substitutes up until birth."
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "HEMOGLOBIN (HGB)"
			Text1.Text = Text1.Text & nl & "   Hemoglobin is a protein that is carried by red cells. It picks up oxygen in the lungs and delivers it to the peripheral tissues to maintain the viability of cells."
			Text1.Text = Text1.Text & nl & "   Hemoglobin is made from two similar proteins that 'stick together'. Both proteins must be"
			Text1.Text = Text1.Text & " Hemoglobin is made from two similar proteins that 'stick together'. Both proteins must be"
			Text1.Text = Text1.Text & " present for the haemoglobin to pick up and release oxygen normally. One of the component"
			Text1.Text = Text1.Text & " proteins is called alpha, the other is beta. Before birth, the beta protein is not expressed."
			Text1.Text = Text1.Text & nl & " A haemoglobin protein found only during fetal development, called gamma, substitutes up until birth."
		End If

		Text1.Text = Text1.Text & nl & " "

		' These ranges are added whatever gusaversion is.
		Text1.Text = Text1.Text & nl & "   Normal Adult Female Range: 12 - 16 g/dl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Female Reading: 14 g/dl"
		Text1.Text = Text1.Text & nl & "   Normal Adult Male Range: 14 - 18 g/dl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Male Reading: 16 g/dl"
		Text1.Text = Text1.Text & nl & "   Normal Newborn Range: 14 - 20 g/dl"
		Text1.Text = Text1.Text & nl & "   Optimal Newborn Reading: 17 g/dl"
		Text1.Text = Text1.Text & nl & " "

		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "MCH (Mean Corpuscular Haemoglobin)"
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "MCH (Mean Corpuscular Hemoglobin)"
		End If
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "   Haemoglobin amount per red blood cell is the MCH."
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "   Hemoglobin amount per red blood cell is the MCH."
		End If

		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 27 - 33 pg"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 30"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & nl & "MCV (Mean Corpuscular Volume)"
		Text1.Text = Text1.Text & nl & "   Average red blood cell size is MCV."
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 80 - 100 fl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 90"
		Text1.Text = Text1.Text & nl & "   Higher ranges are found in newborns and infants"
		Text1.Text = Text1.Text & nl & " "
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "MCHC (Mean Corpuscular Haemoglobin Concentration)"
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "MCHC (Mean Corpuscular Hemoglobin Concentration)"
		End If
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "   Haemoglobin concentration (haemoglobin"
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "   Hemoglobin Concentration(hemoglobin"
		End If
		Text1.Text = Text1.Text & " amount relative to the size of the cell) per red blood cell."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 32 - 36 %"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 34"
		Text1.Text = Text1.Text & nl & "   Higher ranges are found in newborns and infants"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "RBC (Red Blood Cell Count aka Erythrocyte count)"
		Text1.Text = Text1.Text & nl & "   Normal Adult Female Range: 3.9 - 5.2 mill/mcl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Female Reading: 4.55"
		Text1.Text = Text1.Text & nl & "   Normal Adult Male Range: 4.2 - 5.6 mill/mcl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Male Reading: 4.9"
		Text1.Text = Text1.Text & nl & "   Lower ranges are found in Children, newborns and infants"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "WBC (White Blood Cell Count aka Leukocyte count)"
		Text1.Text = Text1.Text & nl & "   Includes Basophils, Neutrophils, Eosinophils, B Cells, T Cells, Band Cells, Monocytes"
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 3.8 - 10.8 thous/mcl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 7.3"
		Text1.Text = Text1.Text & nl & "   Higher ranges are found in children, newborns and infants."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "PLATELET COUNT aka Thrombocyte Count"
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 130 - 400 thous/mcl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 265"
		Text1.Text = Text1.Text & nl & "   Higher ranges are found in children, newborns and infants"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "NEUTROPHILS and NEUTROPHIL COUNT"
		Text1.Text = Text1.Text & nl & "   This is the main defender of the body against infection and antigens. High levels may indicate an active infection."
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 48 - 73 %"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 60.5"
		Text1.Text = Text1.Text & nl & "   Normal Children’s Range: 30 - 60 %"
		Text1.Text = Text1.Text & nl & "   Optimal Children’s Reading: 45"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "LYMPHOCYTES and LYMPHOCYTE COUNT"
		Text1.Text = Text1.Text & nl & "   Elevated levels may indicate an active viral infections such as measles, rubella, chickenpox, or infectious mononucleosis."
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 18 - 48 %"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 33"
		Text1.Text = Text1.Text & nl & "   Normal Children’s Range: 25 - 50 %"
		Text1.Text = Text1.Text & nl & "   Optimal Children’s Reading: 37.5"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "MONOCYTES and MONOCYTE COUNT"
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "   Elevated levels are seen in tissue breakdown or chronic infections, carcinomas, leukaemia 'monocytic' or lymphomas."
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "   Elevated levels are seen in tissue breakdown or chronic infections, carcinomas, leukemia 'monocytic' or lymphomas."
		End If
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 0 - 9 %"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 4.5"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "EOSINOPHILS and EOSINOPHIL COUNT"
		Text1.Text = Text1.Text & nl & "   Elevated levels may indicate an allergicreactions or parasites."
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 0 - 5 %"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 2.5"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "BASOPHILS and BASOPHIL COUNT"
		Text1.Text = Text1.Text & nl & "   Basophilic activity is not fully understood but it is known to carry histamine, heparin and serotonin. High levels are found in allergic reactions."
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 0 - 2 %"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 1"

		Text1.Visible = True
	End Sub

	''' <summary>
	''' Hides the reference text so List3 shows again, and restores the heading used for tallied
	''' results.
	''' </summary>
	Public Sub mnHideList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnHideList.Click
		Text1.Visible = False
		Label2.Text = "Test Results Satisfy"
	End Sub
	''' <summary>
	''' Kidney reference text. The list of names repeats BUN and Creatinine and the details follow;
	''' the layout matches the other menu texts.
	''' </summary>
	Public Sub mnKidney_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnKidney.Click
		Label2.Text = "Kidney Related Tests/Lab Values"
		nl = vbCrLf
		Text1.Text = ""
		' The text is rebuilt from this first assignment on, so earlier menu text is dropped.
		Text1.Text = "BUN (Blood Urea Nitrogen)"

		Text1.Text = Text1.Text & nl & "Creatinine"
		Text1.Text = Text1.Text & nl & "Uric Acid"
		Text1.Text = Text1.Text & nl & "BUN"
		Text1.Text = Text1.Text & nl & "Creatinine"
		Text1.Text = Text1.Text & nl & " "
		' Each description line begins with nl, so one paragraph spans several lines in Text1.
		Text1.Text = Text1.Text & nl & "Creatine phosphokinase (CK) - Levels rise 4 to 8 hours after an acute MI (Myocardial Infarction),"
		Text1.Text = Text1.Text & nl & "BUN (Blood Urea Nitrogen) - Increases can be caused by excessive protein intake, kidney damage,"
		Text1.Text = Text1.Text & nl & "certain drugs, low fluid intake, intestinal bleeding, exercise or heart failure. Decreased levels"
		Text1.Text = Text1.Text & nl & "may be due to a poor diet, malabsorption, liver damage or low nitrogen intake."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Normal Adult Range: 7 - 25 mg/dl"
		Text1.Text = Text1.Text & nl & "Optimal Adult Reading: 16"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "CREATININE - Low levels are sometimes seen in kidney damage, protein starvation, liver disease"
		Text1.Text = Text1.Text & nl & "or pregnancy. Elevated levels are sometimes seen in kidney disease due to the kidneys job of"
		Text1.Text = Text1.Text & nl & "excreting creatinine, muscle degeneration, and some drugs involved in impairment of kidney function."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Normal Adult Range: .7 - 1.4 mg/dl"
		Text1.Text = Text1.Text & nl & "Optimal Adult Reading: 1.05"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "URIC ACID - High levels are noted in gout, infections, kidney disease, alcoholism, high protein"
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "diets, and with toxaemia in pregnancy. Low levels may be indicative of kidney disease,"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "diets, and with toxemia in pregnancy. Low levels may be indicative of kidney disease,"
		Text1.Text = Text1.Text & nl & "malabsorption, poor diet, liver damage or an overly acid kidney."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Normal Adult Female Range: 2.5 - 7.5 mg/dl"
		Text1.Text = Text1.Text & nl & "Optimal Adult Female Reading: 5.0"
		Text1.Text = Text1.Text & nl & "Normal Adult Male Range: 3.5 - 7.5 mg/dl"
		Text1.Text = Text1.Text & nl & "Optimal Adult Male Reading:5.5"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "BUN/CREATININE - This calculation is a good measurement of kidney and liver function."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Normal Adult Range: 6 -25 (calculated)"
		Text1.Text = Text1.Text & nl & "Optimal Adult Reading: 15.5"
		' Shown over List3 like the other reference texts.
		Text1.Visible = True
	End Sub

	''' <summary>
	''' Has no body; it fires on every line the menu handlers append to Text1.
	''' </summary>
	Private Sub Text1_TextChanged(sender As Object, e As EventArgs) Handles Text1.TextChanged
	End Sub

	''' <summary>
	''' Lipid reference text; the sentence about anaemia and toxaemia follows gusaversion.
	''' </summary>
	Public Sub mnLipids_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnLipids.Click
		Label2.Text = "Lipid Lab Values"
		nl = vbCrLf
		Text1.Text = ""
		Text1.Text = "Cholesterol"
		Text1.Text = Text1.Text & nl & "LDL - Low Density Lipoproteins"
		Text1.Text = Text1.Text & nl & "HDL - High Density Lipoproteins"
		Text1.Text = Text1.Text & nl & "Triglycerides"
		Text1.Text = Text1.Text & nl & "Cholesterol/LDL Radio"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Creatine phosphokinase (CK) - Levels rise 4 to 8 hours after an acute MI (Myocardial Infarction),"
		Text1.Text = Text1.Text & nl & "CHOLESTEROL - Cholesterol is a waxy fat-like substance in the blood when elevated has been"
		Text1.Text = Text1.Text & nl & "associated with heart disease."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "Total Cholesterol"
		Text1.Text = Text1.Text & nl & "   High cholesterol in the blood is a major risk factor for heart and blood vessel"
		Text1.Text = Text1.Text & " disease. Cholesterol in itself is not all bad, in fact, our bodies need a certain amount of this"
		Text1.Text = Text1.Text & " substance to function properly. However, when the level gets too high, vascular disease can result."
		Text1.Text = Text1.Text & " Total cholesterol of less than 200, and an LDL Cholesterol of 100 or less is considered optimal"
		Text1.Text = Text1.Text & " by the National Heart, Lung, and Blood Institute. The levels that your doctor will recommend"
		Text1.Text = Text1.Text & " depend upon risk for cardiovascular disease. As the level of blood cholesterol increases, so does"
		Text1.Text = Text1.Text & " the possibility of plugging the arteries due to cholesterol plaque build-up. Such a disease"
		Text1.Text = Text1.Text & " process is called 'hardening of the arteries' or 'atherosclerosis.' When the arteries feeding"
		Text1.Text = Text1.Text & " the heart become plugged, a heart attack may occur. If the arteries that go to the brain are"
		Text1.Text = Text1.Text & " affected, then the result is a stroke."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   There are three major kinds of cholesterol, High Density Lipoprotein (HDL), Low Density Lipoprotein (LDL), and Very Low Density Lipoprotein (VLDL)."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   LDL Cholesterol is considered 'bad cholesterol' because cholesterol deposits form in the"
		Text1.Text = Text1.Text & " arteries when LDL levels are high. An LDL level of less than 130 is recommended, 100 is optimal,"
		Text1.Text = Text1.Text & " values greater than 160 are considered high risk and should be followed up. Those persons who"
		Text1.Text = Text1.Text & " have established coronary or vascular disease may be instructed to get their LDL Cholesterol well"
		Text1.Text = Text1.Text & " below 100. There are two ways to report LDL. The most common is simply an estimate calculated from"
		Text1.Text = Text1.Text & " the Total Cholesterol, HDL, and triglycerides results. This may say 'LDL Calc'. A directly"
		Text1.Text = Text1.Text & " measured LDL Cholesterol is usually more accurate, but more expensive."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "HDL cholesterol is a 'good cholesterol' as it protects against heart disease by helping remove excess cholesterol deposited in the arteries."
		Text1.Text = Text1.Text & nl & "   High levels seem to be associated with low incidence of coronary heart disease."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   High density lipoproteins (HDL) is desired as opposed to the low density lipoproteins (LDL), two types of cholesterol. Elevated cholesterol has been seen in artherosclerosis, diabetes,"
		Text1.Text = Text1.Text & " hypothyroidism and pregnancy. Low levels are seen in depression, malnutrition, liver insufficiency,"
		' Appended without a preceding nl, so it continues the sentence above on the same line.
		If gusaversion = 0 Then Text1.Text = Text1.Text & "malignancies, anaemia and infection."
		If gusaversion = 1 Then Text1.Text = Text1.Text & "malignancies, anemia and infection."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 120 - 240 mg/dl Optimal Adult Reading: 180"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "LDL (Low Density Lipoprotein)"
		Text1.Text = Text1.Text & nl & "   Studies correlate the association between high levels of LDL and arterial artherosclerosis"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 62 - 130 mg/dl Optimal Adult Reading: 81 mg/dl"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "HDL (High Density Lipoprotein)"
		Text1.Text = Text1.Text & nl & "   A high level of HDL is an indication of a healthy metabolic system if there is no sign of liver disease or intoxication."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 35 - 135 mg/dl Optimal Adult Reading: +85 mg/dl"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "TRIGLYCERIDES"
		Text1.Text = Text1.Text & nl & "   Triglyceride is fat in the blood when elevated, has been associated with heart"
		Text1.Text = Text1.Text & " disease, especially if the triglycerides are over 500 mg. High triglycerides are also associated"
		Text1.Text = Text1.Text & " with pancreatitis. Triglyceride levels over 150 mg/dl may be associated with problems other than"
		Text1.Text = Text1.Text & " heart disease. Increased levels may be present in artherosclerosis, hypothyroidism, liver disease,"
		If gusaversion = 0 Then Text1.Text = Text1.Text & " pancreatitis, myocardial infarction, metabolic disorders, toxaemia, and nephrotic syndrome."
		If gusaversion = 1 Then Text1.Text = Text1.Text & " pancreatitis, myocardial infarction, metabolic disorders, toxemia, and nephrotic syndrome."
		Text1.Text = Text1.Text & "   Decreased levels may be present in chronic obstructive pulmonary disease, brain infarction, hyperthyroidism, malnutrition, and malabsorption."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 0 - 200 mg/dl Optimal Adult Reading: 100"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "CHOLESTEROL/LDL RATIO"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 1 - 6 Optimal Adult Reading: 3.5"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "VLDL (very low density lipoprotein)"
		Text1.Text = Text1.Text & nl & "   Is another carrier of fat in the blood. Very low density lipoprotein (VLDL) is composed mostly of cholesterol, with little protein. VLDL is often called"
		Text1.Text = Text1.Text & " 'bad cholesterol' because it deposits cholesterol on the walls of arteries. Increased levels of VLDL are associated with atherosclerosis and coronary heart disease."
		' Shown over List3 like the other reference texts.
		Text1.Visible = True
	End Sub

	''' <summary>
	''' Liver enzyme reference text: names first, then details with ranges.
	''' </summary>
	Public Sub mnLiver_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnLiver.Click
		Label2.Text = "Liver Enzyme Values"
		nl = vbCrLf
		Text1.Text = ""

		Text1.Text = "AST"
		Text1.Text = Text1.Text & nl & "ALT"
		Text1.Text = Text1.Text & nl & "Alkaline Phosphatase"
		Text1.Text = Text1.Text & nl & "GGT"
		Text1.Text = Text1.Text & nl & "LDH"
		Text1.Text = Text1.Text & nl & "Bilirubin"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "AST (Serum Glutamic-Oxalocetic Transaminase - SGOT ) "
		Text1.Text = Text1.Text & nl & "   Found primarily in the liver, heart, kidney, pancreas, and muscles. Seen in tissue damage, especially heart and liver."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 0 - 42 U/L"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 21"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "ALT (Serum Glutamic-Pyruvic Transaminase - SGPT) "
		Text1.Text = Text1.Text & nl & "   Decreased SGPT in combination with increased cholesterol is seen in cases of a congested liver. Increased levels also seen in mononucleosis, alcoholism, liver damage, kidney infection, chemical pollutants or myocardial infarction"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 0 - 48 U/L"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 24"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "ALKALINE PHOSPHATASE"
		' Only the tumour or tumor spelling depends on gusaversion; the rest of the sentence is
		' appended without a new line.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "   Used extensively as a tumour marker it is also present in bone"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "   Used extensively as a tumor marker it is also present in bone"
		Text1.Text = Text1.Text & " injury, pregnancy, or skeletal growth (elevated readings. Low levels are sometimes found in hypoadrenia, protein deficiency, malnutrition and a number of vitamin deficiencies"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 20 - 125 U/L"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 72.5"
		Text1.Text = Text1.Text & nl & "   Normal Childrens Range: 40 - 400 U/L"
		Text1.Text = Text1.Text & nl & "   Optimal Childrens Reading: 220"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "GGT (Gamma-Glutamyl Transpeptidase) "
		Text1.Text = Text1.Text & nl & "   Elevated levels may be found in liver disease, alcoholism, bile-duct obstruction, cholangitis, drug abuse, and in some cases excessive magnesium ingestion. Decreased levels can be found in hypothyroidism, hypothalamic malfunction and low levels of magnesium."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Female Range: 0 - 45 U/L"
		Text1.Text = Text1.Text & nl & "   Optimal Female Reading: 22.5"
		Text1.Text = Text1.Text & nl & "   Normal Adult Male Range: 0 - 65 U/L"
		Text1.Text = Text1.Text & nl & "   Optimal Male Reading: 32.5"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "LDH (Lactic Acid Dehydrogenase) "
		Text1.Text = Text1.Text & nl & "   Increases are usually found in cellular death and/or leakage from the cell or in some cases it can be useful in confirming myocardial or pulmonary infarction (only in relation to other tests). "
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "   Decreased levels of the enzyme may be seen in cases of malnutrition, hypoglycaemia, adrenal exhaustion or low tissue or organ activity."
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "   Decreased levels of the enzyme may be seen in cases of malnutrition, hypoglycemia, adrenal exhaustion or low tissue or organ activity."
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 0 - 250 U/L"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 125"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "BILIRUBIN, TOTAL"
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "   Elevated in liver disease, mononucleosis, haemolytic anaemia, low levels of exposure to the sun, and toxic effects to some drugs."
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "   Elevated in liver disease, mononucleosis, hemolytic anemia, low levels of exposure to the sun, and toxic effects to some drugs."
		Text1.Text = Text1.Text & nl & "   Decreased levels are seen in people with an inefficient liver, excessive fat digestion, and possibly a diet low in nitrogen bearing foods"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & "   Normal Adult Range 0 - 1.3 mg/dl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: .65"
		' Shown over List3 like the other reference texts.
		Text1.Visible = True
	End Sub

	''' <summary>
	''' Opens Databank with the two globals set first.
	''' </summary>
	Public Sub mnOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOverview.Click
		' Nothing in this method sets the cursor back.
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		gwantdoctitle = "Laboratory Analysis"
		gdatabankdatabasename = "helpfile"
		' Show is not modal, so this handler returns at once while Databank stays open.
		Databank.Show()
	End Sub
	''' <summary>
	''' Writes the selected pairs, the tallies and the current Text1 to a new text file named after
	''' the path the user enters plus the day.
	''' </summary>
	Public Sub mnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnPrint.Click
		Dim FileName As String
		Dim WhichFile As String

		' Any error from here on jumps to FileError, which closes unit 31 and reports that nothing
		' was written.
		On Error GoTo FileError
		' Taken once, so the time in the file matches the moment the export began. TimeOfDay is
		' converted to a string in the current culture's format.
		Dim timez As String = TimeOfDay
		' The suggested path is built from gusenetdirectory on drive C; the user can replace it in
		' the box below.
		FileName = "c:\" & gusenetdirectory & "\" & "temp"
		FileName = InputBox("Enter file path", ggeneraltitle, FileName)
		' InputBox returns "" when the user cancels or clears the box, so nothing is written.
		If FileName = "" Then Exit Sub
		' The name gets a space, the day as two-digit day, three-letter month and four-digit year,
		' and ".txt". The same path entered twice on one day gives the same name, which the check
		' below refuses.
		FileName = FileName & " " & System.DateTime.Today.ToString("dd-MMM-yyyy") & ".txt"

		' Dir returns the file name when the file exists, so an existing file is never
		' overwritten.
		WhichFile = Dir(FileName)
		If WhichFile <> "" Then
			MsgBox("File already exists, not written")
			Exit Sub
		End If

		' File number 31 is used for the whole export and closed on both the normal and the error
		' path.
		FileOpen(31, FileName, OpenMode.Output)
		Dim OutputLine As String
		' Header line with the day in the same format as the file name.
		OutputLine = "EVVINIA-Doctor Pro Lab Results Analysis " & System.DateTime.Today.ToString("dd-MMM-yyyy")
		PrintLine(31, OutputLine)
		' Records the full path written and the time taken at the start.
		OutputLine = "File name " & FileName & "  Time " & timez
		PrintLine(31, OutputLine)
		OutputLine = " "
		PrintLine(31, OutputLine)

		' Whatever reference text Text1 holds is written here and again at the end, even when it
		' is not visible.
		OutputLine = Text1.Text
		PrintLine(31, OutputLine)
		OutputLine = ""
		PrintLine(31, OutputLine)
		' Stops at the first empty slot, so only the contiguous stored pairs are written, one per
		' line as name, two spaces, result.
		For ptr1 As Short = 1 To gselectedtest.GetUpperBound(0)
			If gselectedtest(ptr1) = "" Then Exit For
			OutputLine = gselectedtest(ptr1) & "  " & gselectedtestresult(ptr1)
			PrintLine(31, OutputLine)
		Next ptr1
		' The tallies exist only after analysis1 has run; otherwise this block is skipped.
		If usertext6(1) <> "" Then
			OutputLine = ""
			PrintLine(31, OutputLine)
			For ptr1 As Short = 1 To usertext6.GetUpperBound(0)
				If usertext6(ptr1) = "" Then Exit For
				' Str puts a leading space before a non-negative number, so a count of 3 prints as
				' "anaemia ( 3)", the same form as in List3.
				OutputLine = usertext6(ptr1) & " (" & Str(userflags(ptr1)) & ")"
				PrintLine(31, OutputLine)
			Next ptr1
		End If

		' A line holding one space separates the tallies from the repeated reference text.
		PrintLine(31, " ")
		PrintLine(31, Text1.Text)
		FileClose(31)
		MsgBox("Written to file")
		Exit Sub

' Reached from any error after On Error GoTo, including a bad path or a file that cannot be
' created.
FileError:
		FileClose(31)
		MsgBox("File not written. May already exist or file path error.")
		Cursor = System.Windows.Forms.Cursors.Default

	End Sub

	''' <summary>
	''' Thyroid reference text in the same list-then-details layout as the other menus.
	''' </summary>
	Public Sub mnThyroid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnThyroid.Click

		Label2.Text = "Thyroid Lab Values"
		nl = vbCrLf
		Text1.Text = ""
		Text1.Text = "Creatine phosphokinase (CK)"
		Text1.Text = Text1.Text & nl & "Thyroxine T4"
		Text1.Text = Text1.Text & nl & "T3 Uptake"
		Text1.Text = Text1.Text & nl & "FREE T4 INDEX (T7)"
		Text1.Text = Text1.Text & nl & "Thyroid Stimulating Hormone (TSH)"
		Text1.Text = Text1.Text & nl & " "
		Text1.Text = Text1.Text & nl & nl & "Creatine phosphokinase (CK)"
		Text1.Text = Text1.Text & nl & "   Levels rise 4 to 8 hours after an acute MI (Myocardial Infarction),"
		Text1.Text = Text1.Text & nl & nl & "THYROXINE (T4)"
		Text1.Text = Text1.Text & nl & "   Increased levels are found in hyperthyroidism, acute thyroiditis, and hepatitis"
		Text1.Text = Text1.Text & nl & "   Low levels can be found in Cretinism, hypothyroidism, cirrhosis, malnutrition, chronic thyroiditis."
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 4 - 12 ug/dl"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 8 ug/dl"
		Text1.Text = Text1.Text & nl & nl & "T3-UPTAKE"
		Text1.Text = Text1.Text & nl & "   Increased levels are found in hyperthyroidism, severe liver disease, metastatic malignancy, and pulmonary insufficiency."
		Text1.Text = Text1.Text & nl & "   Decreased levels are found in hypothyroidism, normal pregnancy, and hyperestrogenis status."
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 27 - 47%"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 37 %"
		Text1.Text = Text1.Text & nl & nl & "FREE T4 INDEX (T7)"
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 4 - 12"
		Text1.Text = Text1.Text & nl & "   Optimal Adult Reading: 8"
		Text1.Text = Text1.Text & nl & nl & "THYROID-STIMULATING HORMONE (TSH)"
		Text1.Text = Text1.Text & nl & "   Produced by the anterior pituitary gland, causes the release and distribution of stored thyroid hormones. When T4 and T3 are too high, TSH secretion decreases, when T4 and T3 are low, TSH secretion increases."
		Text1.Text = Text1.Text & nl & "   Normal Adult Range: 0.3 to 3.04 miliIU/L"

		' Shown over List3 like the other reference texts.
		Text1.Visible = True
	End Sub

	''' <summary>
	''' Refilters List1 to the catalogue names that contain the filter text, ignoring case. Example:
	''' "chol" keeps "Cholesterol" and "HDL cholesterol".
	''' </summary>
	Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
		Dim ptr1 As Short

		Cursor = System.Windows.Forms.Cursors.WaitCursor
		' This block fills List1 with every name, and the filter pass below then clears List1 and
		' fills it again.
		If Text3.Text = "" Then
			List1.Items.Clear()
			ptr1 = 1
			Do While gbigone4(ptr1) <> ""
				List1.Items.Add(gbigone4(ptr1))
				ptr1 = ptr1 + 1
			Loop
		End If

		' InStr returns 1 when the text sought is empty, so an empty filter relists every
		' non-empty name.
		List1.Items.Clear()
		ptr1 = 1
		Do While gbigone4(ptr1) <> ""
			' Both sides are uppercased so the match ignores case. The order stays the catalogue
			' order from Load.
			If InStr(UCase(gbigone4(ptr1)), UCase(Text3.Text)) > 0 Then
				List1.Items.Add(gbigone4(ptr1))
			End If
			ptr1 = ptr1 + 1
		Loop

		Cursor = System.Windows.Forms.Cursors.Default

	End Sub

	''' <summary>
	''' Also handles mnBack.Click, so one click runs both this and mnback_Click, and each calls
	''' Close.
	''' </summary>
	Private Sub mnBack_Click_1(sender As Object, e As EventArgs) Handles mnBack.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Counts how often each name appears across the results of the ticked pairs, sorts the names
	''' by count and lists them in List3.
	''' </summary>
	Private Sub analysis1_Click(sender As Object, e As EventArgs) Handles analysis1.Click
		Dim ThisOne As Short
		Dim ptr1, ptr4 As Short
		Dim ucase1 As Short

		Dim gptr As Short
		RichTextBox1.Visible = False
		' guptr is the next free slot, so a value of 1 or less means no pair is stored.
		If guptr <= 1 Then
			MsgBox("No test results have been selected")
			Exit Sub
		End If

		Cursor = System.Windows.Forms.Cursors.WaitCursor
		Text1.Visible = False

		' Tallies start from zero on every run, so unticking a row and running again gives fresh
		' counts.
		Array.Clear(usertext6, 0, usertext6.Length)
		Array.Clear(userflags, 0, userflags.Length)
		ptr1 = 1
		' Walks the stored pairs from slot 1 to the first empty one.
		Do While gselectedtest(ptr1) <> ""
			ThisOne = 1
			' A pair counts only while its row's checkbox is ticked. Slots above 13 have no
			' checkbox and always count.
			If ptr1 = 1 And Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 2 And Check2.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 3 And Check3.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 4 And Check4.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 5 And Check5.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 6 And Check6.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 7 And Check7.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 8 And Check8.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 9 And Check9.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 10 And Check10.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 11 And Check11.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 12 And Check12.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0
			If ptr1 = 13 And Check13.CheckState = System.Windows.Forms.CheckState.Unchecked Then ThisOne = 0

			' Finds the catalogue slot whose name equals the stored test name, ignoring case.
			If ThisOne = 1 Then
				gptr = 1
				' The walk stops either at a match or at the first empty name, which is why the
				' match is tested again below.
				Do While UCase(gbigone4(gptr)) <> UCase(gselectedtest(ptr1)) And gbigone4(gptr) <> ""
					gptr = gptr + 1
				Loop
				' A stored name not in the catalogue adds nothing.
				If UCase(gbigone4(gptr)) = UCase(gselectedtest(ptr1)) Then
					' Looks for the stored result as an apostrophe-quoted option, ignoring case.
					' Example: result HIGH matches "'HIGH'" in the result text.
					ucase1 = InStr(UCase(gbigone5(gptr)), "'" & UCase(gselectedtestresult(ptr1)) & "'")
					If ucase1 > 0 Then
						Dim rr As String
						' Keeps up to 3200 characters starting just after the opening apostrophe.
						' The position from the uppercase copy is used on the original text; both
						' are the same length.
						rr = Mid(gbigone5(gptr), ucase1 + 1, 3200)
						' The names for a result come after the first colon that follows the
						' option.
						ucase1 = InStr(rr, ":")
						If ucase1 > 0 Then
							' Example: from "HIGH': ANAEMIA, GOUT. 'LOW': ..." this leaves "
							' ANAEMIA, GOUT. 'LOW': ...".
							rr = Mid(rr, ucase1 + 1, 3200)
							ucase1 = InStr(rr, ".")
							If ucase1 > 0 Then
								' Cuts at the first full stop, leaving " ANAEMIA, GOUT". Without a
								' colon or full stop the pair adds nothing.
								rr = Mid(rr, 1, ucase1 - 1)
								' The segment is split by ParseStringQuick into word(), which is
								' read below up to its first empty entry.
								ParseStringQuick(rr)
								ptr4 = 1
								' Each word is trimmed and then either counted against an existing
								' tally or added as a new one.
								Do While word(ptr4) <> ""
									Dim wasorig As Short = 0
									word(ptr4) = Trim(word(ptr4))
									Dim ptr3 As Short = 1
									' Compares against every tally, ignoring case. When the walk
									' ends, ptr3 sits on the first empty slot, which is where a
									' new name is added.
									Do While usertext6(ptr3) <> ""
										If UCase(word(ptr4)) = UCase(usertext6(ptr3)) Then
											userflags(ptr3) = userflags(ptr3) + 1
											wasorig = 1
										End If
										ptr3 = ptr3 + 1
									Loop
									' New names start with count 1. Example: if two ticked pairs
									' both yield GOUT, GOUT ends with 2.
									If wasorig = 0 Then
										usertext6(ptr3) = word(ptr4)
										userflags(ptr3) = 1
									End If
									ptr4 = ptr4 + 1
								Loop
							End If
						End If
					End If
				End If
			End If

			ptr1 = ptr1 + 1
		Loop
		Dim ptrx1, ptrx2 As Short
		Dim tempy As Short
		Dim tempx As String
		ptrx1 = 1
		' Exchange sort by count, highest first. The walks end at the first count equal to 0;
		' every tally is at least 1 and cleared slots hold 0. Example: counts 1, 3, 2 become 3, 1,
		' 2 on the first pass and 3, 2, 1 on the second.
		Do While userflags(ptrx1) <> "0"
			ptrx2 = ptrx1 + 1
			Do While userflags(ptrx2) <> "0"
				' Each swap moves the name together with its count so the parallel arrays stay
				' paired.
				If userflags(ptrx2) > userflags(ptrx1) Then
					tempx = usertext6(ptrx1)
					tempy = userflags(ptrx1)
					usertext6(ptrx1) = usertext6(ptrx2)
					userflags(ptrx1) = userflags(ptrx2)
					usertext6(ptrx2) = tempx
					userflags(ptrx2) = tempy
				End If
				ptrx2 = ptrx2 + 1
			Loop
			ptrx1 = ptrx1 + 1
		Loop

		' List3 is rebuilt in sorted order. Its selection handler later strips the bracketed count
		' from each line.
		List3.Items.Clear()
		Dim outline As String
		ptrx1 = 1
		Do While usertext6(ptrx1) <> ""
			outline = LCase(usertext6(ptrx1))
			' Str puts a space before the count, giving lines like "gout ( 2)".
			outline = outline & " (" & Str(userflags(ptrx1)) & ")"
			List3.Items.Add(outline)
			ptrx1 = ptrx1 + 1
		Loop
		' Same heading that mnHideList restores.
		Label2.Text = "Test Results Satisfy"
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Puts a text summary of the stored pairs and tallies into RichTextBox1 and shows it over the
	''' reference text area without writing a file.
	''' </summary>
	Private Sub PreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviewToolStripMenuItem.Click
		Dim timez As String = TimeOfDay
		Dim bigout As String
		bigout = "EVVINIA-Doctor Lab Results Analysis " & System.DateTime.Today.ToString("dd-MMM-yyyy") & vbCrLf
		Dim bigout2 As String
		bigout2 = ""
		Dim ptr1 As Short = 1
		' Same stored pairs as the file export, each on a new line as name, two spaces, result.
		Do While gselectedtest(ptr1) <> ""
			bigout2 = bigout2 & vbCrLf & gselectedtest(ptr1) & "  " & gselectedtestresult(ptr1)
			ptr1 = ptr1 + 1
		Loop
		bigout2 = bigout2 & vbCrLf
		' The tallies appear only after analysis1 has run.
		If usertext6(1) <> "" Then
			ptr1 = 1
			Do While usertext6(ptr1) <> ""
				Dim bigout3 As String
				bigout3 = usertext6(ptr1)
				' Formatted like the file export and List3, with the count in brackets after a
				' space.
				bigout3 = bigout3 & " (" & Str(userflags(ptr1)) & ")"
				bigout2 = bigout2 & vbCrLf & bigout3
				ptr1 = ptr1 + 1
			Loop
		End If
		bigout = bigout & bigout2
		' Replaces any earlier preview text; RichTextBox1 sits where Resize placed it over Text1.
		RichTextBox1.Text = bigout
		RichTextBox1.Visible = True
	End Sub

	''' <summary>
	''' Hides the preview; the text stays in RichTextBox1 until the next preview replaces it.
	''' </summary>
	Private Sub DismissPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DismissPreviewToolStripMenuItem.Click
		RichTextBox1.Visible = False
	End Sub

	''' <summary>
	''' Prints the current preview text, then hides the preview and brings the form forward.
	''' </summary>
	Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
		On Error Resume Next
		' With Resume Next, a printing error is skipped silently and the preview is hidden anyway.
		My.Printer.Print(RichTextBox1.Text)
		RichTextBox1.Visible = False
		Me.BringToFront()
	End Sub

End Class
