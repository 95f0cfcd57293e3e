' Compiles the symptom, category and history tables that the analysis form works from, then fills
' its lists and saves the result. Button2_Click reads the symptoms database into CombinedSymptoms
' and its parallel arrays, one row per name or alias. It then scans every illness pattern for
' words not yet defined, collects disease categories and history items from the main records, and
' runs the BuildIRC routines and the BrainMindData load. The arrays it fills are shared
' class-level state, and the stages must run in this order because later scans stop at the first
' empty slot of the earlier tables. The other members show a linked page in WebBrowser1, lay out
' Frame5 and hide the disorder detail controls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Analysis1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The stages run in a fixed order, with ProgressBar1 stepped between them. If the symptoms
	''' database cannot be read, End stops the whole program rather than returning. gcompileread is
	''' set only after every stage, including the save, has run.
	''' </summary>
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		
		Dim dgfile As String
		Dim pattern As String
		Dim addsyms As Boolean
		Dim x As String
		Dim disorder As String
		' Next free slot in CombinedSymptoms and its parallel arrays. Slots start at 1, so a value
		' of 1 means the table is empty.
		Dim combinedsymcount As Integer

		Dim gx, gf, gg, gs As String
		Dim gx2, gcat, ga1, ga2 As String
		Dim ga As Integer
		

		Dim roomiep As Integer
		Dim element As Integer
		Dim count, gh, gq, gp As Integer


		Dim gvalu, gl As Short
		Dim gk, gi, h As Integer
		Dim g As Integer
		' A single throttle counter shared by every loop below. It is not reset between loops, so
		' the first progress step of a loop can come early.
		Dim gstep As Short

		Dim pointalsyms As Integer

		Dim newsympoint, y As Integer
		Dim newsymadded As Boolean

		ProgressBar1.Step = 1
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Label5.Visible = False
		Button2.Enabled = False
		ProgressBar1.PerformStep()

		' ReadSymptomsFile is expected to fill symptomsarray and set symptomsfileopened.
		' gmessageboxshown is true only while the message box is open.
		ReadSymptomsFile()
		If symptomsfileopened = 0 Then
			gmessageboxshown = True
			MsgBox("Could not read the symptoms/signs database")
			gmessageboxshown = False
			End
		End If
		' Every scan below stops at the first empty string, so clearing is what keeps entries from
		' an earlier compile out of this one.
		Array.Clear(CombinedSymptoms, 0, CombinedSymptoms.Length)
		Array.Clear(CombinedSymptomsProperName, 0, CombinedSymptomsProperName.Length)
		Array.Clear(CombinedSymptomsQuestion, 0, CombinedSymptomsQuestion.Length)
		Array.Clear(CombinedSymptomsTimesAppears, 0, CombinedSymptomsTimesAppears.Length)
		Array.Clear(sympgroup1, 0, sympgroup1.Length)
		Array.Clear(sympgroup2, 0, sympgroup2.Length)
		Array.Clear(newsymptoms, 0, newsymptoms.Length)
		gnewsymptomsadded = False


		gx2 = ""
		gp = 1

		count = 1
		combinedsymcount = 1
		roomiep = 1
		newsympoint = 1
		newsymadded = False
		gstep = 1
		g = 1
		gx = ""
		gx2 = ""

		' One pass per symptom record, until the first empty record. Example: field 15 "headache"
		' with field 05 "cephalgia, head pain" gives three rows, "headache", "cephalgia" and "head
		' pain", each with the same proper name and question. Only the main row also gets
		' AssDiseases and a TimesAppears count.
		Do While symptomsarray(g) <> ""

			gstep = gstep + 1
			' The counter restarts at 1 and steps at 470, so the bar advances once every 469
			' records.
			If gstep >= 470 Then
				ProgressBar1.PerformStep()
				gstep = 1
			End If

			pattern = ""
			disorder = ""
			addsyms = False

			disorder = ""
			pattern = ""
			x = ""
			gx = symptomsarray(g)
			disorder = GetFieldFromDatabank(symptomsarray(g), "15") ''15 and 04 are different things
			gx = GetFieldFromDatabank(symptomsarray(g), "03")
			pattern = GetFieldFromSymptoms(symptomsarray(g), "04")
			x = GetFieldFromDatabank(symptomsarray(g), "05")
			gf = GetFieldFromDatabank(symptomsarray(g), "08")
			gs = GetFieldFromDatabank(symptomsarray(g), "07")


			' A record with an empty field 15 adds no rows, and its aliases are ignored too.
			If disorder <> "" Then
				CombinedSymptoms(combinedsymcount) = disorder
				CombinedSymptomsProperName(combinedsymcount) = gx
				CombinedSymptomsQuestion(combinedsymcount) = gf
				CombinedSymptomsAssDiseases(combinedsymcount) = gs
				CombinedSymptomsTimesAppears(combinedsymcount) = 0
				GetCode(UCase(gx))

				combinedsymcount = combinedsymcount + 1

				If x <> "" Then

					'remove commas
					element = InStr(1, x, ",") ' Parse out comma
					Do While element > 0


						gx2 = Mid(x, 1, element - 1) ' Read own letter to variable
						gx2 = Trim(gx2) ' Trim string
						' Mid with length 10000 takes the rest of the field, so text past that
						' length would be lost.
						x = Mid(x, element + 1, 10000) ' Read rest into temp
						x = Trim(x)
						If gx2 <> "" And combinedsymcount <= 19999 Then
							CombinedSymptoms(combinedsymcount) = gx2
							CombinedSymptomsProperName(combinedsymcount) = gx
							CombinedSymptomsQuestion(combinedsymcount) = gf
							combinedsymcount = combinedsymcount + 1
						End If

						element = InStr(1, x, ",") ' Parse out comma

					Loop

					' Handles the piece after the last comma, or the whole field when it has no
					' comma.
					If x <> "" And combinedsymcount <= 19999 Then
						x = Trim(x)
						CombinedSymptoms(combinedsymcount) = x
						CombinedSymptomsProperName(combinedsymcount) = gx
						CombinedSymptomsQuestion(combinedsymcount) = gf
						combinedsymcount = combinedsymcount + 1
					End If
				End If

			End If

			g = g + 1
			' The arrays hold 20000 entries. The count is clamped at 19999, so any later main row
			' overwrites that last slot, aliases past it are dropped, and the message repeats for
			' each further record.
			If combinedsymcount > 19999 Then 'beyond array size 20000
				gmessageboxshown = True
				MsgBox("Too many symptoms and aliases defined")
				gmessageboxshown = False
				combinedsymcount = 19999
			End If
		Loop

		ProgressBar1.PerformStep()


		' Runs only once CombinedSymptoms holds every name and alias.
		BuildSymptomGroups()
		ProgressBar1.PerformStep()

		List3.Items.Clear()

		newsympoint = 1
		g = 1
		' For each illness, the lowercased pattern is split on commas into word. A word counts as
		' defined if it matches any proper name or alias, ignoring case. Example: for the pattern
		' "fever, night sweats", where only "fever" is defined, "night sweats" goes into
		' newsymptoms once.
		Do While illness(g) <> ""

			gstep = gstep + 1
			If gstep >= 100 Then
				ProgressBar1.PerformStep()
				gstep = 1
			End If

			gx = ParseUsingComma(LCase(gxlatedpattern(g)))
			h = 1
			Do While word(h) <> ""

				gx = word(h)
				gx = Trim(gx)
				gvalu = 0
				gi = 1


				' Proper names are searched first, and aliases only when no proper name matched.
				' gvalu is both the found flag and the exit condition for each loop.
				Do While CombinedSymptomsProperName(gi) <> "" And gvalu = 0
					If gx = LCase(CombinedSymptomsProperName(gi)) Then gvalu = 1
					gi = gi + 1
				Loop

				If gvalu = 0 Then

					gi = 1

					Do While CombinedSymptoms(gi) <> "" And gvalu = 0
						If gx = LCase(CombinedSymptoms(gi)) Then gvalu = 1
						gi = gi + 1
					Loop
				End If


				If gvalu = 0 Then
					gl = 1
					' Both sides are already lowercase here, so a plain comparison is enough to
					' avoid duplicates.
					Do While newsymptoms(gl) <> "" And gvalu = 0 'Check if symptom has already been added
						If newsymptoms(gl) = gx Then gvalu = 1
						gl = gl + 1
					Loop
					If gvalu = 0 Then
						newsymptoms(newsympoint) = gx 'Not Defined So Far
						newsympoint = newsympoint + 1
						' Once the list reaches slot 9999, each further new word overwrites that
						' slot.
						If newsympoint > 9999 Then newsympoint = 9999
					End If

				End If

				h = h + 1
			Loop


			g = g + 1
		Loop

		gdisorderdeleted = 1

		ProgressBar1.PerformStep()


		'get list of categories
		Array.Clear(condcategory, 0, condcategory.Length)
		' Field 04 of each main record is translated and split on commas. Word 1 is the category,
		' and words 2 and 3 are extra categories. Each goes into condcategory once, ignoring case,
		' with the spelling first seen kept. Example: "Infection, Tropical" adds "Infection" and
		' "Tropical", and the empty third word is skipped.
		g = 1
		Do While illness(g) <> ""
			gstep = gstep + 1
			If gstep >= 500 Then
				ProgressBar1.PerformStep()
				gstep = 1
			End If

			gx = GetFieldFromMain(elements(g), "04")


			If gx <> "" Then
				gx = TranslateDescription(gx)
				disorder = ParseUsingComma(gx)
				gcat = word(1)
				ga2 = word(2)
				ga1 = word(3)
				element = 1
				gvalu = 0
				Do While condcategory(element) <> "" And gvalu = 0
					If UCase(condcategory(element)) = UCase(gcat) Then gvalu = 1
					element = element + 1
				Loop

				If gvalu = 0 Then
					condcategory(element) = gcat
					element = element + 1
				End If


				If ga2 <> "" Then
					element = 1
					gvalu = 0
					Do While condcategory(element) <> "" And gvalu = 0
						If UCase(condcategory(element)) = UCase(ga2) Then gvalu = 1
						element = element + 1
					Loop

					If gvalu = 0 Then
						condcategory(element) = ga2
						element = element + 1
					End If
				End If


				If ga1 <> "" Then
					element = 1
					gvalu = 0
					Do While condcategory(element) <> "" And gvalu = 0
						If UCase(condcategory(element)) = UCase(ga1) Then gvalu = 1
						element = element + 1
					Loop

					If gvalu = 0 Then
						condcategory(element) = ga1
						element = element + 1
					End If
				End If

			End If
			g = g + 1
		Loop

		ProgressBar1.PerformStep()


		Array.Clear(A4History, 0, A4History.Length)

		count = 1
		g = 1
		Do While illness(g) <> ""
			gstep = gstep + 1
			If gstep >= 400 Then
				ProgressBar1.PerformStep()
				gstep = 1
			End If

			' Field 28 holds the history/risk factors. It is skipped when it is empty or starts
			' with "&".
			gx = GetFieldFromMain(elements(g), "28")


			If gx <> "" And Mid(gx, 1, 1) <> "&" Then
				gx = TranslateDescription(gx)
				' The text is cut at the first "." and then at the first "&", and the remainder is
				' split on tab characters. Example: "Smoking<tab>Alcohol. more" gives "Smoking"
				' and "Alcohol".
				ga = InStr(gx, ".") ' Parse out stop
				If ga > 0 Then gx = Mid(gx, 1, ga - 1)
				ga = InStr(gx, "&") ' Parse out stop
				If ga > 0 Then gx = Mid(gx, 1, ga - 1)
				ga = InStr(gx, Chr(9)) ' Parse out tab
				Do While ga > 0

					x = Mid(gx, 1, ga - 1) ' Read own letter to variable
					x = Trim(x) ' Trim string
					gx = Mid(gx, ga + 1, 32000) ' Read rest into temp
					gvalu = 0
					gh = 1
					' The duplicate check ignores case and scans the whole list without stopping
					' early, so its cost grows with the list.
					Do While A4History(gh) <> ""
						If LCase(A4History(gh)) = LCase(x) Then gvalu = -1
						gh = gh + 1
					Loop

					If gvalu = 0 And x <> "" Then
						A4History(count) = x
						count = count + 1

					End If

					ga = InStr(gx, Chr(9)) ' Parse out tab

				Loop
				If gx <> "" Then
					gx = Trim(gx)
					gvalu = 0
					gh = 1

					' This last item is compared ignoring case, like the items inside the
					' loop.
					Do While A4History(gh) <> ""
						If LCase(A4History(gh)) = LCase(gx) Then gvalu = -1
						gh = gh + 1
					Loop

					If gvalu = 0 And gx <> "" Then
						A4History(count) = gx
						count = count + 1
					End If
				End If


			End If

			g = g + 1
		Loop

		ProgressBar1.PerformStep()


		maxpatterns = mainpointer

		List1.Items.Clear()
		g = 1

		' List1 gets every table row in order. combinedsymcount is then reset to the first empty
		' slot, which also undoes any earlier clamp, so new symptoms are appended right after the
		' defined ones.
		Do While CombinedSymptoms(g) <> ""
			List1.Items.Add(CombinedSymptoms(g))
			g = g + 1
		Loop
		combinedsymcount = g

		' New symptoms go into both the Selection List and the Additionals list. Entries of "0",
		' words already in CombinedSymptoms and any past slot 19999 are skipped.
		If newsymptoms(1) <> "" Then      'put the new symptoms on
			g = 1
			Do While newsymptoms(g) <> ""
				If newsymptoms(g) <> "0" Then
					h = 1
					newsymadded = False
					Do While CombinedSymptoms(h) <> ""
						If CombinedSymptoms(h) = newsymptoms(g) Then newsymadded = True
						h = h + 1
					Loop
					If newsymadded = False And combinedsymcount <= 19999 Then
						List1.Items.Add(newsymptoms(g))
						List3.Items.Add(newsymptoms(g))
						CombinedSymptoms(combinedsymcount) = newsymptoms(g)
						combinedsymcount = combinedsymcount + 1
					End If
				End If
				g = g + 1
			Loop
			' Set whenever the first slot is filled, even if every entry was then skipped.
			gnewsymptomsadded = True
		End If


		ProgressBar1.PerformStep()

		Combo2.Items.Clear()

		element = 1

		' put the categories in the high level category box
		Do While condcategory(element) <> ""
			gx = condcategory(element)
			Combo2.Items.Add(gx)
			element = element + 1
		Loop

		' The BuildIRC routines run one after another, after all the tables above are complete,
		' with a progress step after each one.
		BuildIRCBreast()
		ProgressBar1.PerformStep()
		BuildIRCCardiovascular()
		ProgressBar1.PerformStep()
		BuildIRCPulmonary()
		ProgressBar1.PerformStep()
		BuildIRCGastrointestinal()
		ProgressBar1.PerformStep()
		BuildIRCInfectionDermatitis()
		ProgressBar1.PerformStep()
		BuildIRCKidney()
		ProgressBar1.PerformStep()
		BuildIRCUrinary()
		ProgressBar1.PerformStep()
		BuildIRCSexualReproductive()
		ProgressBar1.PerformStep()
		BuildIRCEndocrine()
		ProgressBar1.PerformStep()
		BuildIRCPsychiatric()
		ProgressBar1.PerformStep()
		BuildIRCThyroid()
		ProgressBar1.PerformStep()
		BuildIRCNeurological()
		ProgressBar1.PerformStep()
		BuildIRCAutoimmune()
		ProgressBar1.PerformStep()
		BuildIRCFeverRash()
		ProgressBar1.PerformStep()
		BuildIRCInflammation()
		ProgressBar1.PerformStep()
		BuildIRCBlood()
		ProgressBar1.PerformStep()
		BuildIRCLiver()
		ProgressBar1.PerformStep()
		BuildIRCPoisoning()
		ProgressBar1.PerformStep()
		BuildIRCBrain()
		ProgressBar1.PerformStep()
		BuildIRCMetabolism()
		ProgressBar1.PerformStep()
		BuildIRCInfectionBrain()
		ProgressBar1.PerformStep()
		BuildIRCAbdominal()
		ProgressBar1.PerformStep()
		BuildIRCBites()
		ProgressBar1.PerformStep()
		BuildIRCLymphatic()
		ProgressBar1.PerformStep()
		BuildIRCAcid()
		ProgressBar1.PerformStep()
		BuildIRCDigestive()
		ProgressBar1.PerformStep()
		BuildIRCAllergy()
		ProgressBar1.PerformStep()
		BuildIRCNeuromuscular()
		ProgressBar1.PerformStep()
		BuildIRCHearing()
		ProgressBar1.PerformStep()
		BuildIRCVision()
		ProgressBar1.PerformStep()
		BuildIRCSpineBack()
		ProgressBar1.PerformStep()
		BuilIRCHivAids()
		ProgressBar1.PerformStep()
		BuildIRCTropical()
		ProgressBar1.PerformStep()
		BuildIRCBone()
		ProgressBar1.PerformStep()
		BuildIRCVasculitis()


		' read the file BrainMindData

		On Error GoTo gskip


		gx = gdrivetouse & gusenetdirectory & "\BrainMindData"


		g = 1
		FileOpen(72, gx, OpenMode.Input)
		' Each line is stored from index 1 in the order it appears in the file.
		Do While (Not EOF(72))

			gbrainmindarray(g) = LineInput(72)
			g = g + 1
		Loop


		FileClose(72)

		SymptomFrequencyInCats()


		ProgressBar1.PerformStep()

gskip:
		' This runs on both the normal path and the error path, so file 72 is also closed after a
		' failure partway through the read.
		FileClose(72)
		' gcompmessage is set to 1 straight after, so SaveCompilation runs only on a compile that
		' starts with the flag at 0.
		If gcompmessage = 0 Then 'Save compile file
			SaveCompilation()
		End If
		gcompmessage = 1

		Panel1.Visible = False
		' The help text is shown only when help is enabled. ghelp1on is then set, so it appears
		' once. Paragraphs are separated by two nl.
		If ghelpenabled And ghelp1on = 0 Then
			Text22.Text = "The lists on the right: "
			Text22.Text = Text22.Text & nl & nl & "Selection List is the main symptoms/sign/other items list. It is very long. To narrow the list, enter letters to search for in the seach field."
			Text22.Text = Text22.Text & nl & nl & "The Additionals list contains symptoms/signs not predefined in the Selection List - however, the Selection List still contains these items. The Additionals list is there to aid you when you define new symptoms and diseases, so that you know which ones are not defined in the Selection List."
			Text22.Text = Text22.Text & nl & nl & "After an analysis, a History list is made available. This list contains the History/Risk Factors information as defined in the database for the top 20 entries on the short list."


			Text22.Text = Text22.Text & nl & nl & "The Filters can be used to tell this analysis that a less exact match will do. For example. If you enter 'fever' in the inquiry, a disease which mentions 'high fever' in its pattern but not 'fever' would be picked up. But if you set a filter and tick 'fever', this would be picked up. Refer documentation on Analysis 1."
			Text22.Text = Text22.Text & nl & nl & "The Suggestion list is available after an analysis. It contains all the symptoms/signs found in the top 10 entries on the short list that are not part of the inquiry. You can select such and it becomes appended to the inquiry."
			Text22.Text = Text22.Text & nl & nl & "Make sure you enter the country/regions in which you work. Some diseases are only present in certain countries, and some have different names in different countries. If a country is not specified some diseases may not be picked up as applying in an area. For United States, enter United States. Use the full name not initials. Look up some of the disease entries (tropical diseases) for example, to gauge how best to define your country and/or region. You can only set the country in Analysis 1 but all analysis functions search for that information."
			Text22.Text = Text22.Text & nl & nl & "You can tell the analysis the minimal number of matches required before a disease is to be considered for short listing, and you can also set a symptom that must be present in the 'required' field (after you finish an inquiry, select a symptom (if you want) that must be present in a disease pattern to be eligible for short listing), and you can also restrict the analysis to a particular disease category."
			Text22.Text = Text22.Text & nl & nl & "Note that it is only Analysis 2 and the Brain/Psyche analysis which, in our testing, approach 95% or better diagnostic accuracy - providing the disease pattern is defined correctly and no disease is missing that needs to be considered and the relative incidence is valid. However, a different group using different case studies may come up with a different accuracy result."
			ghelp1on = 1
		End If


		gcompileread = True

		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Shows a linked page in WebBrowser1. The full label text is kept in gwantedurl. The address
	''' is the text after "&amp;URL(", matched in any case, with one trailing ")" removed. Example:
	''' "Ref &amp;URL(addr)" gives "addr". If there is no "&amp;URL(", the whole text is used.
	''' </summary>
	Private Sub LabURL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabURL1.Click

		Dim url As String
		Dim ga As Short

		On Error GoTo skip

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		If My.Computer.Network.IsAvailable = False Then
			MsgBox("No Internet connection")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If


		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		WebBrowser1.Visible = True

		url = LabURL1.Text
		gwantedurl = (url)


		ga = InStr(UCase(url), "&URL(")
		' ga + 5 steps past the five characters of "&URL(". Length 32000 takes the rest of the
		' text.
		If ga > 0 Then url = Mid(url, ga + 5, 32000)


		If VB.Right(url, 1) = ")" Then url = Mid(url, 1, Len(url) - 1)
		url = Trim(url)

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' New Uri throws on text that is not an absolute address. The error goes to skip, which
		' shows the message and restores the cursor.
		WebBrowser1.Navigate(New Uri(url))
		Me.Cursor = System.Windows.Forms.Cursors.Default

		Exit Sub
skip:
		MsgBox("Format of URL not determined or other error")
		Me.Cursor = System.Windows.Forms.Cursors.Default

	End Sub
	Private Sub FullWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub
	Private Sub WebBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
	End Sub
	Private Sub HalfWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
	End Sub
	Private Sub HideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub
	''' <summary>
	''' Places Frame5 at the left, below LabURL1. Its width is the sum of the text3, text4, text9
	''' and VScrollBar1 widths, and it runs down to 60 short of the form's height.
	''' </summary>
	Private Sub SetNormalFrame5Properties()
		Frame5.Left = 8
		Frame5.Top = LabURL1.Top + 30
		Frame5.Width = text3.Width + text4.Width + text9.Width + VScrollBar1.Width
		Frame5.Height = Me.Height - Frame5.Top - 60

		Text22.Width = Frame5.Width - 20
		Text22.Height = Frame5.Height - 100
		Command3.Left = Frame5.Width - Command3.Width - 20

		' RichTextBox1 and, further down, WebBrowser1 are given exactly Text22's rectangle, so
		' whichever one is visible fills the same area.
		RichTextBox1.Top = Text22.Top
		RichTextBox1.Width = Text22.Width
		RichTextBox1.Height = Text22.Height
		RichTextBox1.Left = Text22.Left


		' Each alternate label ("2", "3", "b", "c") is placed exactly on its original label, so
		' the two can be swapped in place by changing visibility.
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

		labmatches2.Left = labmatches.Left
		labmatches2.Top = labmatches.Top

		label18b.Left = label18.Left
		label18b.Top = label18.Top

		label21b.Top = label21.Top
		label21b.Left = label21.Left


		label23b.Top = label23.Top
		label23b.Left = label23.Left

		label23c.Top = label23.Top
		label23c.Left = label23.Left

		label25b.Top = label25.Top
		label25b.Left = label25.Left

		label50b.Top = label50.Top
		label50b.Left = label50.Left

		label50c.Top = label50.Top
		label50c.Left = label50.Left

		WebBrowser1.Top = Text22.Top
		WebBrowser1.Left = Text22.Left
		WebBrowser1.Height = Text22.Height
		WebBrowser1.Width = Text22.Width

	End Sub
	''' <summary>
	''' Hides every disorder detail field, its labels and the inquiry and analysis controls. Some
	''' controls appear more than once, which has no further effect.
	''' </summary>
	Private Sub HideDisorderFields()
		text4.Visible = False
		text5.Visible = False
		text6.Visible = False
		text7.Visible = False
		text8.Visible = False
		text9.Visible = False
		text10.Visible = False
		text11.Visible = False
		text12.Visible = False
		Text13.Visible = False
		text14.Visible = False
		text15.Visible = False
		text16.Visible = False
		text17.Visible = False
		text18.Visible = False
		text19.Visible = False
		text20.Visible = False
		Label8.Visible = False
		Label9.Visible = False
		Label11.Visible = False
		Label12.Visible = False
		Label13.Visible = False
		Label14.Visible = False
		Label39.Visible = False
		Label40.Visible = False
		Label41.Visible = False
		Label44.Visible = False
		Label45.Visible = False


		Label42.Visible = False
		Label44.Visible = False
		Label45.Visible = False


		Frame6.Visible = False
		historytextbox.Visible = False
		Frame6.Visible = False
		Label2hg.Visible = False


		Text1.Visible = False
		Label4.Visible = False
		Label5.Visible = False
		text3.Visible = False
		VScrollBar1.Visible = False
		LabURL1.Visible = False

		Label6.Visible = False
		Label10.Visible = False

		Button3.Visible = False
		Command3.Visible = False

		labages.Visible = False
		countrytext.Visible = False
		Frame2.Visible = False
		analyze.Visible = False
		Button4.Visible = False
		Button1.Visible = False
		Label22.Visible = False
		Label28.Visible = False
		Label16.Visible = False
		Label3.Visible = False

		Label30.Visible = False
		Combo2.Visible = False
		Combo4.Visible = False
		requiredmatches.Visible = False
		patrealage.Visible = False
		Textabovelist.Visible = False


		Label29.Visible = False
		highlevelpattern.Visible = False
		PictureBox1.Visible = False

	End Sub
End Class
