' Drives the brain analysis window: it clears the inquiry and the ticks, loads shared data once on
' the first activation, switches between label-driven views that each show one list, and appends
' the entry picked from List1 to the comma-separated inquiry. Activated fills the shared arrays.
' usertext8 later feeds the body part view, and List13 is filled from gpatientdata, deduplicated
' through gbigone. The array loops start at slot 1 and stop at the first empty string.
' gcurrentlist is set by the view handlers and read when a List1 entry is picked. gmessageboxshown
' is raised around every dialog so the Activated event fired when a dialog closes does not repeat
' the loading work.
Partial Friend Class BrainAnalysis
	Inherits System.Windows.Forms.Form

	Public WithEvents mnPasteInquiry As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnCopyInquiry As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnBack As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents painbehindeyes As System.Windows.Forms.CheckBox
	Public WithEvents aneurysmsinfamily As System.Windows.Forms.CheckBox
	Public WithEvents onceoffevent As System.Windows.Forms.CheckBox
	Public WithEvents regularevent As System.Windows.Forms.CheckBox
	Public WithEvents heavylifting As System.Windows.Forms.CheckBox
	Public WithEvents progressiveoverdays As System.Windows.Forms.CheckBox
	Public WithEvents progressive As System.Windows.Forms.CheckBox
	Public WithEvents continualevent As System.Windows.Forms.CheckBox
	Public WithEvents mnRepTumor As System.Windows.Forms.ToolStripMenuItem

	''' <summary>
	''' Clears every symptom tick and the four patient-type ticks. The matching gpatient flags are
	''' also set to False here, because a box that is already unchecked raises no CheckStateChanged
	''' event and would leave its flag unchanged.
	''' </summary>
	Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
		over70.CheckState = 0
		gpatientiselderly = False

		child.CheckState = 0
		gpatientisachild = False

		male.CheckState = 0
		gpatientisaman = False

		female.CheckState = 0
		gpatientisawoman = False

		allergy.CheckState = 0
		triggers.CheckState = 0
		intermittent.CheckState = 0
		light.CheckState = 0
		sound.CheckState = 0
		historyofmigraines.CheckState = 0
		migrainesfamily.CheckState = 0

		historyoftumor.CheckState = 0
		largehead.CheckState = 0
		quiver.CheckState = 0
		infections.CheckState = 0
		nightheadache.CheckState = 0
		drowning.CheckState = 0
		weird.CheckState = 0
		heavylifting.CheckState = 0
		painbehindeyes.CheckState = 0
		aneurysmsinfamily.CheckState = 0
		heatinhead.CheckState = 0
		abuse.CheckState = 0
		headachehell.CheckState = 0
		regularevent.CheckState = 0
		firstevent.CheckState = 0
		onceoffevent.CheckState = 0
		intermittent.CheckState = 0
		progressive.CheckState = 0
		progressiveoverdays.CheckState = 0
		continualevent.CheckState = 0

		onesidedweakness.CheckState = 0

	End Sub

	''' <summary>
	''' Empties the inquiry and the results of the last analysis: the short list, the two lists
	''' beside it and the entry text. The ticks are left to Command6.
	''' </summary>
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		inquiry.Text = ""
		text2.Text = ""
		ListBox1.Items.Clear()
		List3.Items.Clear()
		List6.Items.Clear()
	End Sub

	''' <summary>
	''' Loads BrainMindData into gbrainmindarray through Brain's loader, which reads the file only
	''' while slot 1 is empty, then builds the brain symptom and area tables from it when they are
	''' still empty.
	''' </summary>
	Private Sub OpenFile()
		Brain.OpenFile()
		' An empty first slot in either table is enough to trigger the rebuild, and because Or
		' evaluates both sides, both slots are always read.
		If gbrainsymptom(1) = "" Or gbrainarea(1) = "" Then SymptomFrequencyInCats()
	End Sub

	''' <summary>
	''' Ticking female clears the male tick and gpatientisaman, so the two cannot both be set from
	''' here. Unticking female changes only gpatientisawoman.
	''' </summary>
	Private Sub female_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles female.CheckStateChanged
		If female.CheckState = 1 Then
			gpatientisawoman = True
		Else
			gpatientisawoman = False
		End If

		If female.CheckState = 1 Then
			gpatientisaman = False
			male.CheckState = 0
		End If
	End Sub


	''' <summary>
	''' Runs on every activation, but the loading block runs only while BrainAnalysisLoaded is
	''' False. If a dialog is up, it exits before setting BrainAnalysisLoaded, so loading is tried
	''' again on a later activation.
	''' </summary>
	Private Sub BrainAnalysis_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

		If BrainAnalysisLoaded = False Then

			Me.Cursor = Cursors.WaitCursor

			If gallowquestions Then
				AskQuestionsToolStripMenuItem.Checked = True
			Else
				AskQuestionsToolStripMenuItem.Checked = False
			End If

			If guseuserrules Then
				UseRulesToolStripMenuItem.Checked = True
			Else
				UseRulesToolStripMenuItem.Checked = False
			End If

			If gallowmessages Then
				DisplayInformationMessagesToolStripMenuItem.Checked = True
			Else
				DisplayInformationMessagesToolStripMenuItem.Checked = False
			End If

			' This option is forced on at each first load, whatever the global held before.
			ListMaximumof20ResultsOnlyToolStripMenuItem.Checked = True
			gmax20brainresultstolist = True


			Me.Cursor = Cursors.Default

			' gmessageboxshown is True while a dialog of this form is open. Activation on return
			' from that dialog must take the Exit Sub branch instead of reloading.
			If gmessageboxshown = False Then

				Me.Cursor = Cursors.WaitCursor


				OpenFile()


				' A zero gusaversion switches these captions to the "tumour" spelling.
				If gusaversion = 0 Then
					mnRepTumor.Text = "Tumour Symptoms/Stats"
					Frame5.Text = "Tumour Related"
					historyoftumor.Text = "family history of brain tumour"
				End If

				gircuncertainty = 0.02


				greportavailable = False


				WorkOutLongestSetSize()

				' The dedupe loop below stops at the first empty slot, so usertext8 must start
				' empty or words from an earlier load would remain.
				Array.Clear(usertext8, 0, usertext8.Length)


				Dim ii2 As Integer

				Dim iy As Integer
				Dim flag As Boolean

				Dim CurrentSymptom As String
				Dim SourceWord As String
				Dim MindBit As String

				Dim k3 As Integer
				Dim ig As Integer

				k3 = 1


				' Walks gbrainmindarray up to its first empty string. Records equal to "0" are
				' skipped but do not end the walk, and only field "08" of each record is used.
				iy = 1
				While gbrainmindarray(iy) <> ""
					If gbrainmindarray(iy) <> "0" Then
						CurrentSymptom = GetFieldValue(gbrainmindarray(iy), "08")

						If CurrentSymptom <> "" Then
							SourceWord = TranslateDescription(CurrentSymptom)
							MindBit = ParseUsingComma(SourceWord)


							' The loop reads the shared word array as it stands after the
							' ParseUsingComma call, from slot 1 to the first empty slot.
							ii2 = 1
							While word(ii2) <> ""
								flag = False
								k3 = 1
								' This is a linear search for the word. If there is no match, the
								' loop stops with k3 on the first empty slot, where the new word
								' is stored. For example, with usertext8 = "arm","leg","", the
								' word "neck" ends with k3=3 and goes into slot 3, while "leg"
								' sets flag at k3=2 and stores nothing.
								While usertext8(k3) <> "" And flag = False
									If word(ii2) = usertext8(k3) Then flag = True

									k3 = k3 + 1
								End While
								If flag = False Then usertext8(k3) = word(ii2)
								ii2 = ii2 + 1
							End While
						End If
					End If
					iy = iy + 1
				End While


				' These age bands are rebuilt from scratch on each load.
				Combo1.Items.Clear()
				Combo1.Items.Add("0-2")
				Combo1.Items.Add("3-5")
				Combo1.Items.Add("6-9")
				Combo1.Items.Add("10-19")
				Combo1.Items.Add("20-29")
				Combo1.Items.Add("30-39")
				Combo1.Items.Add("40-49")
				Combo1.Items.Add("50-59")
				Combo1.Items.Add("60-69")
				Combo1.Items.Add("70-79")
				Combo1.Items.Add("80-89")
				Combo1.Items.Add("90-120")

				' List7 and List5 copy CombinedSymptoms and glocalsymptoms up to each array's
				' first empty entry.
				List7.Items.Clear()
				iy = 1
				While CombinedSymptoms(iy) <> ""
					List7.Items.Add(CombinedSymptoms(iy))
					iy = iy + 1
				End While


				List5.Items.Clear()
				iy = 1
				While glocalsymptoms(iy) <> ""
					List5.Items.Add(glocalsymptoms(iy))
					iy = iy + 1
				End While


				' The local list and "lo" are set first, but Label14_Click below switches the view
				' to List7 and "st" before the form is handed to the user.
				List5.Visible = True
				List1.Visible = False
				List7.Visible = False
				List8.Visible = False
				gcurrentlist = "lo"
				BuildList4()

				OpenPatientData()


				' gbigone serves here as a set of patient name and number pairs already listed. k3
				' restarts at 1 to point at its next free slot.
				Array.Clear(gbigone, 0, gbigone.Length)


				k3 = 1

				List13.Items.Clear()

				Dim jj As Integer
				Dim newname As String
				Dim numb As String
				Dim important As String
				Dim found As Boolean

				jj = 1
				While gpatientdata(jj) <> ""
					If gpatientdata(jj) <> "0" Then

						' Fields "15" and "16" are combined into a display line and a key. For
						' example, name Ann and number 12 give "Ann    [12]", and the key
						' Chr(1)&"15Ann"&Chr(1)&"1612"&Chr(1), so repeated records for the same
						' pair appear in List13 once.
						important = GetFieldValuePatientData(jj, "15")
						numb = GetFieldValuePatientData(jj, "16")

						newname = important & "    [" & numb & "]"
						important = Chr(1) & "15" & important & Chr(1) & "16" & numb & Chr(1)

						ig = 1
						found = False
						' This linear scan stops at the first empty slot or at a match. Because
						' gbigone was cleared above, it only compares against keys stored during
						' this load.
						While gbigone(ig) <> "" And found = False
							If gbigone(ig) = important Then found = True
							ig = ig + 1
						End While


						If found = False Then
							List13.Items.Add(newname)

							'store it for checking again

							gbigone(k3) = important
							k3 = k3 + 1
						End If

					End If
					jj = jj + 1
				End While

				' The click handler is called directly to start the form on the relationship view.
				Label14_Click(label14, New System.EventArgs())

				' gbrainanalhelp is set to 1 here, so the help text is shown on the first load
				' only. Show() puts the form on screen behind the modal dialog.
				If ghelpenabled And gbrainanalhelp = 0 Then

					Show()

					' While the dialog is open, gmessageboxshown is True. The Activated event
					' fired when it closes therefore takes the Exit Sub branch at the
					' gmessageboxshown check instead of reloading.
					gmessageboxshown = True

					gbrainanalhelp = 1

					' The title and body for Form13 are placed in the shared globalsavetemp1 and
					' globalsavetemp2 before it is shown.
					globalsavetemp1 = "Brain Analysis Help"
					globalsavetemp2 = "There are two aspects to this function. There is the analysis function. You need to use the maintenance function to add/update. These can be accessed from the entry window menu Databases -> Brain -> Add/Update."

					Form13.ShowDialog()

					inquiry.Focus()

					gmessageboxshown = False
				End If

			Else
				Exit Sub
			End If

			BrainAnalysisLoaded = True

		End If


		' This path is reached only after loading has completed. When a dialog of this form is
		' open, it resets the cursor and returns focus to the inquiry without doing anything else.
		If gmessageboxshown Then
			Me.Cursor = Cursors.Default
			inquiry.Focus()
			Exit Sub
		End If

		inquiry.Focus()
		Me.Cursor = Cursors.Default
	End Sub


	''' <summary>
	''' Maps F3 to the Back menu item, F11 to copying the inquiry and F12 to pasting it, by calling
	''' their click handlers directly.
	''' </summary>
	Private Sub BrainAnalysis_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		' Check for the various keys we need to handle
		If KeyCode = Keys.F3 Then
			mnBack_Click(mnBack, New System.EventArgs())
		End If
		If KeyCode = Keys.F11 Then
			mnCopyInquiry_Click(mnCopyInquiry, New System.EventArgs())
		End If
		If KeyCode = Keys.F12 Then
			mnPasteInquiry_Click(mnPasteInquiry, New System.EventArgs())
		End If

	End Sub

	''' <summary>
	''' Only shows the form. All data loading waits for the first Activated event.
	''' </summary>
	Private Sub BrainAnalysis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Cursor = Cursors.WaitCursor

		Me.Show()
		Cursor = Cursors.Default

	End Sub

	Private Sub BrainAnalysis_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		'change top sizes...otherwise it gets stretched

		ChangeWindowSize()

	End Sub

	''' <summary>
	''' gwantdoctitle and gdatabankdatabasename are set before Databank.Show so they are in place
	''' when Databank opens.
	''' </summary>
	Public Sub helpircconcepts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles helpircconcepts.Click
		gwantdoctitle = "IRCs"

		Me.Cursor = Cursors.WaitCursor
		gdatabankdatabasename = "helpfile"
		Databank.Show()
	End Sub

	''' <summary>
	''' Each view label follows the same pattern. It hides every plain label and every "b" variant,
	''' then shows the "b" variant of the chosen label together with the plain form of the others.
	''' Label6 is shown only when greportavailable is True, and Label6c stands in for it otherwise.
	''' This handler shows List5 with gcurrentlist "lo".
	''' </summary>
	Private Sub Label13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles label13.Click
		'a select



		Label6b.Visible = False
		Label6c.Visible = False
		label13b.Visible = False
		label14b.Visible = False
		label15b.Visible = False
		label2b.Visible = False
		Label16b.Visible = False
		Label17b.Visible = False

		label13.Visible = False
		label14.Visible = False
		label15.Visible = False
		Label16.Visible = False
		Label17.Visible = False
		Label6.Visible = False


		label13b.Visible = True

		label14.Visible = True
		label15.Visible = True
		label2.Visible = True
		Label16.Visible = True
		Label17.Visible = True

		If greportavailable Then
			Label6.Visible = True
		Else
			Label6c.Visible = True
		End If

		List1.Visible = False
		List4.Visible = False
		List5.Visible = True
		List7.Visible = False
		List8.Visible = False

		List13.Visible = False

		gcurrentlist = "lo"

	End Sub

	''' <summary>
	''' Shows List7, which holds CombinedSymptoms, and sets gcurrentlist to "st".
	''' </summary>
	Private Sub Label14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles label14.Click
		' b relationship


		Label6b.Visible = False
		Label6c.Visible = False
		label13b.Visible = False
		label14b.Visible = False
		label15b.Visible = False
		label2b.Visible = False
		Label16b.Visible = False
		Label17b.Visible = False

		label13.Visible = False
		label14.Visible = False
		label15.Visible = False
		Label16.Visible = False
		Label17.Visible = False
		Label6.Visible = False

		label13.Visible = True
		label14b.Visible = True
		label15.Visible = True
		label2.Visible = True
		Label16.Visible = True
		Label17.Visible = True

		If greportavailable Then
			Label6.Visible = True
		Else
			Label6c.Visible = True
		End If

		List1.Visible = False
		List4.Visible = False
		List7.Visible = True
		List5.Visible = False
		List8.Visible = False

		List13.Visible = False

		gcurrentlist = "st"

	End Sub

	''' <summary>
	''' Refills List1 with a fixed list of broad symptom terms, adding the "behavior" spelling when
	''' gusaversion is nonzero. Setting gcurrentlist to "hl" makes List1 picks go into the inquiry
	''' without passing through ImproveFormat.
	''' </summary>
	Private Sub Label15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles label15.Click
		'c symptom

		Label6b.Visible = False
		Label6c.Visible = False
		label13b.Visible = False
		label14b.Visible = False
		label15b.Visible = False
		label2b.Visible = False
		Label16b.Visible = False
		Label17b.Visible = False

		label13.Visible = False
		label14.Visible = False
		label15.Visible = False
		Label16.Visible = False
		Label17.Visible = False
		Label6.Visible = False

		label13.Visible = True
		label14.Visible = True
		label15b.Visible = True
		label2.Visible = True
		Label16.Visible = True
		Label17.Visible = True

		If greportavailable Then
			Label6.Visible = True
		Else
			Label6c.Visible = True
		End If

		Me.Cursor = Cursors.WaitCursor

		List1.Items.Clear()
		List1.Items.Add("balance problems")
		List1.Items.Add("confusion or delirium")
		List1.Items.Add("cognition deficits")
		List1.Items.Add("collapse or fainting")
		List1.Items.Add("consciousness problems or alteration in consciousness")
		List1.Items.Add("depression")
		List1.Items.Add("diabetes")
		List1.Items.Add("disorientation")
		List1.Items.Add("eating problems")
		List1.Items.Add("emotional problems or anger control problems or mood swings")
		List1.Items.Add("eye/s problems")
		List1.Items.Add("fatigue")
		List1.Items.Add("gait or posture problems")
		List1.Items.Add("headache/s")
		List1.Items.Add("headache/s - severe")
		List1.Items.Add("hearing problems")
		List1.Items.Add("HIV/AIDS")
		List1.Items.Add("learning difficulties")
		List1.Items.Add("mathematical problems")
		List1.Items.Add("mental changes")
		List1.Items.Add("memory problems")
		List1.Items.Add("movement problems")
		List1.Items.Add("muscle contracture/s")
		List1.Items.Add("nausea")
		List1.Items.Add("numbness")
		List1.Items.Add("pain")
		List1.Items.Add("paralysis")
		List1.Items.Add("personality or behaviour")
		If gusaversion Then List1.Items.Add("personality or behavior")
		List1.Items.Add("seizure/s")
		List1.Items.Add("sleep problems or excessive sleep")
		List1.Items.Add("smell sensations")
		List1.Items.Add("sound sensations")
		List1.Items.Add("spasticity")
		List1.Items.Add("speech problems")
		List1.Items.Add("sweating")
		List1.Items.Add("taste sensations")
		List1.Items.Add("tingling")
		List1.Items.Add("tremors or trembling")
		List1.Items.Add("vision problems")
		List1.Items.Add("vomiting")
		List1.Items.Add("walking problems")
		List1.Items.Add("weakness - general")
		List1.Items.Add("weakness - muscle/s")
		List1.Items.Add("weight problems")

		gcurrentlist = "hl"

		List1.Visible = True
		List4.Visible = False
		List7.Visible = False
		List5.Visible = False
		List8.Visible = False

		List13.Visible = False

		Me.Cursor = Cursors.Default

	End Sub

	''' <summary>
	''' Refills List1 from usertext8, the deduplicated words collected at activation. gcurrentlist
	''' is set to "ba" and then cleared, so it ends empty and picks from this list pass through
	''' ImproveFormat.
	''' </summary>
	Private Sub Label16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label16.Click
		'ba body part

		Dim cp As Short

		Label6b.Visible = False
		Label6c.Visible = False
		label13b.Visible = False
		label14b.Visible = False
		label15b.Visible = False
		label2b.Visible = False
		Label16b.Visible = False
		Label17b.Visible = False

		label13.Visible = False
		label14.Visible = False
		label15.Visible = False
		Label16.Visible = False
		Label17.Visible = False
		Label6.Visible = False

		label13.Visible = True
		label14.Visible = True
		label15.Visible = True
		label2.Visible = True
		Label16b.Visible = True
		Label17.Visible = True

		If greportavailable Then
			Label6.Visible = True
		Else
			Label6c.Visible = True
		End If

		Me.Cursor = Cursors.WaitCursor

		List1.Items.Clear()


		cp = 1
		While usertext8(cp) <> ""
			List1.Items.Add(usertext8(cp))
			cp = cp + 1
		End While

		gcurrentlist = "ba"

		List1.Visible = True
		List7.Visible = False
		List5.Visible = False
		List8.Visible = False

		List13.Visible = False
		List4.Visible = False
		gcurrentlist = ""

		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Shows List13, the deduplicated patient name and number lines built at activation, and sets
	''' gcurrentlist to "pa".
	''' </summary>
	Private Sub Label17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label17.Click
		'pa patient information


		Label6b.Visible = False
		Label6c.Visible = False
		label13b.Visible = False
		label14b.Visible = False
		label15b.Visible = False
		label2b.Visible = False
		Label16b.Visible = False
		Label17b.Visible = False

		label13.Visible = False
		label14.Visible = False
		label15.Visible = False
		Label16.Visible = False
		Label17.Visible = False
		Label6.Visible = False

		label13.Visible = True
		label14.Visible = True
		label15.Visible = True
		label2.Visible = True
		Label16.Visible = True
		Label17b.Visible = True

		If greportavailable Then
			Label6.Visible = True
		Else
			Label6c.Visible = True
		End If

		List1.Visible = False
		List4.Visible = False
		List5.Visible = False
		List7.Visible = False
		List8.Visible = False

		List13.Visible = True
		gcurrentlist = "pa"
	End Sub

	''' <summary>
	''' Shows List4, the list filled by BuildList4 during loading, and clears gcurrentlist.
	''' </summary>
	Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles label2.Click
		'd question


		Label6b.Visible = False
		Label6c.Visible = False
		label13b.Visible = False
		label14b.Visible = False
		label15b.Visible = False
		label2b.Visible = False
		Label16b.Visible = False
		Label17b.Visible = False

		label13.Visible = False
		label14.Visible = False
		label15.Visible = False
		Label16.Visible = False
		Label17.Visible = False
		Label6.Visible = False

		label13.Visible = True
		label14.Visible = True
		label15.Visible = True
		label2b.Visible = True
		Label16.Visible = True
		Label17.Visible = True

		If greportavailable Then
			Label6.Visible = True
		Else
			Label6c.Visible = True
		End If

		List1.Visible = False
		List4.Visible = True
		List5.Visible = False
		List7.Visible = False
		List8.Visible = False

		List13.Visible = False
		gcurrentlist = ""

	End Sub

	''' <summary>
	''' Shows List8 and clears gcurrentlist. Label6 is visible only when greportavailable is True,
	''' so this view is offered only after a report is available.
	''' </summary>
	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
		'e intro

		Label6b.Visible = False
		Label6c.Visible = False
		label13b.Visible = False
		label14b.Visible = False
		label15b.Visible = False
		label2b.Visible = False
		Label16b.Visible = False
		Label17b.Visible = False

		label13.Visible = False
		label14.Visible = False
		label15.Visible = False
		Label16.Visible = False
		Label17.Visible = False
		Label6.Visible = False


		label13.Visible = True
		label14.Visible = True
		label15.Visible = True
		Label16.Visible = True
		label2.Visible = True
		Label6b.Visible = True
		Label17.Visible = True

		List1.Visible = False
		List4.Visible = False
		List5.Visible = False
		List7.Visible = False
		List8.Visible = True

		List13.Visible = False
		gcurrentlist = ""

	End Sub

	''' <summary>
	''' Appends the picked List1 entry to the inquiry. Every view except "hl" passes the entry
	''' through ImproveFormat first.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		Dim addclause As String
		addclause = CStr(List1.SelectedItem)
		If gcurrentlist <> "hl" Then
			addclause = ImproveFormat(addclause)
		End If

		' The test matches whole comma-separated entries, so "headache/s - severe" in the inquiry
		' does not stop "headache/s" being added.
		If InStr("," & Replace(inquiry.Text, ", ", ",") & ",", "," & addclause & ",") > 0 Then
			' The flag is raised around the MsgBox so the Activated event fired when the box
			' closes does not run the loading path.
			gmessageboxshown = True
			MsgBox("Already part of the inquiry")
			gmessageboxshown = False

			Exit Sub
		End If


		' Trailing blanks are trimmed first, so an inquiry that ends in a comma followed by spaces
		' is extended directly instead of gaining a second comma. For example, "nausea" plus
		' "fatigue" gives "nausea,fatigue", and "nausea, " plus "fatigue" gives "nausea,fatigue".
		inquiry.Text = Trim(inquiry.Text)
		If inquiry.Text <> "" Then

			If Strings.Right(inquiry.Text, 1) = "," Then
				inquiry.Text = inquiry.Text & addclause
			Else
				inquiry.Text = inquiry.Text & "," & addclause
			End If
		End If
		' An empty inquiry takes the entry on its own, with no leading comma.
		If inquiry.Text = "" Then
			inquiry.Text = addclause
		End If

	End Sub


End Class
