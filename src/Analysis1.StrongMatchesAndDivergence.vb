' Adjusts the probability scores of the current candidate illnesses after the main matching step,
' using keywords in the user's inquiry and fields of each illness record. Every scoring method
' walks the same two parallel, 1-based arrays: saveitpat holds illness indexes up to a zero
' terminator, and saveitsingle holds the score at the same position. Each method reads the score,
' changes it by halving, by averaging toward a target or by subtracting, and writes it back. When
' gtraceillnessname is set, each change is reported through TraceAlgorithmResults. The order in
' which callers run these methods matters, because each one starts from the score the previous one
' left.
Option Strict Off
Option Explicit On
Partial Public Class Analysis1
	Inherits System.Windows.Forms.Form

	Private Sub AdjustExpectInInquiry()

		Dim index As Integer
		Dim i As Integer
		Dim locatedexpect, transexpect As String
		Dim tempvalue As Integer


		index = 1
		' Field "64" of the illness record lists the words expected in the inquiry; records with
		' an empty field are skipped and keep their score.
		Do While saveitpat(index) <> 0

			locatedexpect = GetFieldFromMain(elements(saveitpat(index)), "64")
			If locatedexpect = "" Then GoTo continue1
			locatedexpect = UCase(locatedexpect)
			transexpect = ParseUsingComma(locatedexpect)

			Dim matched As Boolean
			matched = True

			i = 1
			' Reads the shared word array after ParseUsingComma has run on the field. One expected
			' word missing from the upper-cased inquiry is enough to fail the whole record.
			Do While word(i) <> ""
				tempvalue = InStr(UCase(goriginalinquiry), word(i))
				If tempvalue = 0 Then
					matched = False
				End If
				'if it is ear and heart is in it then ear does not match
				If word(i) = "EAR" And tempvalue >= 2 Then
					'word found we must check 1 before for HE
					If InStr(UCase(goriginalinquiry), "HEART") + 1 = tempvalue Then
						' Only the first EAR and first HEART are compared. For the inquiry "HEART
						' PAIN", HEART is found at 1 and EAR at 2, so 1 + 1 = 2 and the EAR hit is
						' rejected as part of HEART.
						matched = False
					End If
				End If
				i = i + 1
			Loop


			'no match gets a 50% reduction in prob
			If Not matched Then
				' A failed record keeps half its score, so 0.8 becomes 0.4.
				saveitsingle(index) = saveitsingle(index) / 2
				If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPE01 expected in inquiry", saveitsingle(index), "")

			End If
continue1:
			index = index + 1
		Loop

	End Sub
	Private Sub ProbPersonality()

		Dim index As Integer
		Dim matched As Boolean
		Dim behave As Boolean
		behave = False

		'on illness main record are these behavioural parameters

		If InStr(UCase(goriginalinquiry), "BEHAV") > 0 Then behave = True
		' These are substring tests on the upper-cased inquiry, so "FEAR" also matches "FEARFUL"
		' and "PARANOI" matches both "PARANOIA" and "PARANOID".
		If InStr(UCase(goriginalinquiry), "MENTAL") > 0 Then behave = True
		If InStr(UCase(goriginalinquiry), "MOOD") > 0 Then behave = True
		If InStr(UCase(goriginalinquiry), "MANIA") > 0 Then behave = True
		If InStr(UCase(goriginalinquiry), "FEAR") > 0 Then behave = True
		If InStr(UCase(goriginalinquiry), "PARANOI") > 0 Then behave = True
		If InStr(UCase(goriginalinquiry), "HYSTERI") > 0 Then behave = True


		If behave Then
			index = 1
			Do While saveitpat(index) <> 0

				' temp1 is not declared in this method and is overwritten on each pass. Field "04"
				' holds the illness groups, checked here as upper-case text.
				temp1 = GetFieldFromMain(elements(saveitpat(index)), "04")
				temp1 = UCase(temp1)
				matched = False

				If InStr(temp1, "PERSONALITY OR PSYCHIATRIC") > 0 Then matched = True

				If matched Then
					' Averaging with guseprobability moves the score halfway toward it: with a
					' score of 0.4 and guseprobability of 0.8, the result is 0.6. A record that is
					' not in the group keeps its score unchanged.
					saveitsingle(index) = (saveitsingle(index) + guseprobability) / 2
					If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPBEH personality symptoms", saveitsingle(index), "")

				End If

				index = index + 1
			Loop

		End If

	End Sub
	Private Sub ProbBrain()

		Dim index As Integer
		Dim brain As Boolean
		brain = False

		'on illness main record are these behavioural parameters

		If InStr(UCase(goriginalinquiry), "HEADA") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "CONFUSION") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "MENTAL") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "STIFF NECK") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "PARALY") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "CRAN") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "INCONTINEN") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "CONVULS") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "CONSCIOUS") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "COGNIT") > 0 Then brain = True
		If InStr(UCase(goriginalinquiry), "FACE DROOP") > 0 Then brain = True

		If brain Then
			index = 1
			Do While saveitpat(index) <> 0
				temp1 = GetFieldFromMain(elements(saveitpat(index)), "04")
				temp1 = UCase(temp1)

				' Any field "04" that contains BRAIN anywhere qualifies, not only an exact group
				' name.
				If InStr(temp1, "BRAIN") > 0 Then
					saveitsingle(index) = (saveitsingle(index) + guseprobability) / 2
					If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPBRA brain related inquiry", saveitsingle(index), "")
				End If

				index = index + 1
			Loop

		End If

	End Sub
	Private Sub ProbBlood()

		Dim index As Integer
		Dim blood As Boolean
		blood = False

		'on illness main record are these blood parameters

		If InStr(UCase(goriginalinquiry), "BLOOD") > 0 Then blood = True
		If InStr(UCase(goriginalinquiry), "PALLOR") > 0 Then blood = True
		If InStr(UCase(goriginalinquiry), "BRUISING") > 0 Then blood = True
		If InStr(UCase(goriginalinquiry), "HEMATOMA") > 0 Then blood = True
		If InStr(UCase(goriginalinquiry), "HAEMATOMA") > 0 Then blood = True

		If blood Then
			index = 1
			Do While saveitpat(index) <> 0
				temp1 = GetFieldFromMain(elements(saveitpat(index)), "04")
				temp1 = UCase(temp1)

				' The whole phrase must appear in the field, so a record tagged only "BLOOD" does
				' not qualify.
				If InStr(temp1, "BLOOD OR BLEEDING OR BLOOD CLOTS") > 0 Then
					saveitsingle(index) = (saveitsingle(index) + guseprobability) / 2
					If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPBLD blood related inquiry", saveitsingle(index), "")
				End If

				index = index + 1
			Loop

		End If

	End Sub
	Private Sub AdjustDivergence()


		Dim index As Integer


		Dim count As Integer

		' On any runtime error the method jumps to the end, and the remaining candidates keep
		' their unadjusted scores.
		On Error GoTo On_Error_1

		Dim commacount As Integer
		Dim commaindex As Integer
		Dim a As String

		Dim adjust As Single

		index = 1
		Do While saveitpat(index) <> 0
			commacount = 1
			' The item count is the number of commas plus one, so a pattern with no comma counts
			' as one item.
			a = gxlatedpattern(saveitpat(index))
			commaindex = InStr(a, ",")
			Do While commaindex > 0
				commacount = commacount + 1
				commaindex = InStr(commaindex + 1, a, ",")
			Loop
			' A pattern with fewer items than gpatterncomma loses 0.15 here and then also loses
			' the graded amount below.
			If commacount < gpatterncomma Then
				saveitsingle(index) = saveitsingle(index) - 0.15
				If saveitsingle(index) < 0 Then saveitsingle(index) = 0.1
				If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPDIV divergence adjustment", saveitsingle(index), "")
			End If

			If commacount >= gpatterncomma Then
				' count is the absolute difference between the two item counts.
				count = commacount - gpatterncomma
			Else
				count = gpatterncomma - commacount
			End If

			' adjust is set only when count is 1 or more, so for count 0 the subtraction below is
			' skipped. For example, with gpatterncomma 6 and a 3-item pattern, the score loses
			' 0.15 plus 0.05. An 8-item pattern loses only 0.05.
			If count = 1 Then adjust = 0.03
			If count > 1 Then adjust = 0.05
			If count > 4 Then adjust = 0.07
			If count > 9 Then adjust = 0.1

			If count <> 0 Then

				saveitsingle(index) = saveitsingle(index) - adjust

				' A score pushed below zero is set to 0.1.
				If saveitsingle(index) < 0 Then saveitsingle(index) = 0.1

				If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPDIV wider divergence adjustment", saveitsingle(index), "")
			End If

			index = index + 1
		Loop

On_Error_1:

	End Sub
	Private Sub GetProbNoHighFreqSymptoms()


	End Sub
	Private Sub ProbMissingSymptoms()

		'go thru each set of symptoms for an illness

		Dim i, index As Integer

		Dim count As Integer

		'need to build up a long line of symptoms for each set of symptoms.

		index = 1
		Do While saveitpat(index) <> 0

			count = 0
			i = 1
			' Counts inquiry terms that are absent from the pattern but present in the symptom
			' group stored at the same position in tempsympgroup.
			Do While temparrayinquiry(i) <> ""
				If InStr(UCase(gxlatedpattern(saveitpat(index))), UCase(temparrayinquiry(i))) = 0 Then
					'if the pattern does not have the symptom, then see if the symptom has the pattern way to go here
					If InStr(UCase(tempsympgroup(i)), UCase(temparrayinquiry(i))) > 0 Then
						count = count + 1
					End If
				End If
				i = i + 1
			Loop
			If count > 0 Then
				Dim matches As Single
				matches = saveitmatches(index) + 1
				' The target is one more than the saved match count, divided by gmaxwords. With 2
				' matches and gmaxwords of 6, the target is 0.5, and a score of 0.3 is averaged to
				' 0.4.
				matches = matches / gmaxwords
				saveitsingle(index) = (saveitsingle(index) + matches) / 2
				If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPMIS missing symptoms", saveitsingle(index), "")

			End If

			index = index + 1
		Loop

	End Sub
	Private Sub GetProbStrongMatches()

		'apply the strong match
		Dim tempstring As Integer
		Dim wordindex, words, index As Integer
		Dim count As Integer
		Dim commaindex As Integer
		Dim strongtemp As String

		index = 1
		Do While saveitpat(index) <> 0

			count = 0

			' Records with no strong indicators keep count at zero and take the halving below.
			If gstrongindicators(saveitpat(index)) <> "" Then
				words = 0
				commaindex = InStr(gstrongindicators(saveitpat(index)), ",")
				Do While commaindex > 0
					words = words + 1
					commaindex = InStr(commaindex + 1, gstrongindicators(saveitpat(index)), ",")
				Loop

				strongtemp = UCase(gstrongindicators(saveitpat(index)))

				wordindex = 1
				Do While temparrayinquiry(wordindex) <> ""
					' Each inquiry term is tested as a substring of the upper-cased indicator
					' list, and repeated terms are each counted.
					tempstring = InStr(strongtemp, UCase(temparrayinquiry(wordindex)))
					If tempstring > 0 Then
						count = count + 1
					End If
					wordindex = wordindex + 1
				Loop
			End If
			'found at this point
			If count > 0 Then
				' Averaging with such small targets lowers most scores: with one match, 0.6
				' becomes 0.315. With three or more matches, 0.6 becomes 0.345.
				If count = 1 Then saveitsingle(index) = (saveitsingle(index) + 0.03) / 2
				If count = 2 Then saveitsingle(index) = (saveitsingle(index) + 0.06) / 2
				If count > 2 Then saveitsingle(index) = (saveitsingle(index) + 0.09) / 2
				If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPS02 strong matche/s", saveitsingle(index), "")

			End If

			If count = 0 Then
				saveitsingle(index) = saveitsingle(index) / 2
				If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPS02 No key indicators match", saveitsingle(index), "")

			End If

			'this rule for Thymus is for a test environment only but could be useful
			tempstring = InStr(UCase(goriginalinquiry), "THYMUS")
			' When both the inquiry and the pattern mention THYMUS, the score is averaged with
			' zero, which halves it. The pattern test here is case sensitive, unlike the inquiry
			' test.
			If tempstring > 0 Then
				tempstring = InStr(gxlatedpattern(saveitpat(index)), "THYMUS")
				If tempstring > 0 Then
					saveitsingle(index) = (saveitsingle(index) + 0) / 2
					If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPS02 Direct strong matche/s", saveitsingle(index), "")

				End If
			End If


			index = index + 1
		Loop

	End Sub
	Private Sub CheckBestCategory()

		'look for key words in an illness description to determine if the illness belongs to the best category discovered

		'if it is part of the group then raise probs

		If gbestcategory1 <> "Endocrine" Then Exit Sub

		Dim currentill As String
		Dim i As Integer
		i = 1
		Do While saveitpat(i) <> 0

			Dim yes As Boolean
			' The translated illness description must equal one of these names exactly once
			' upper-cased, except that any name containing THYROID also qualifies.
			currentill = UCase(TranslateDescription(illness(saveitpat(i))))
			yes = False
			If currentill = "ACROMEGALY" Then yes = True
			If currentill = "ADDISON'S DISEASE" Then yes = True
			If currentill = "CUSHING'S SYNDROME" Then yes = True
			If currentill = "DIABETES MELLITUS" Then yes = True
			If currentill = "GRAVES DISEASE" Then yes = True
			If currentill = "PROLACTINOMA" Then yes = True
			If currentill = "THYROTOXICOSIS" Then yes = True
			If InStr(currentill, "THYROID") > 0 Then yes = True
			If yes Then
				saveitsingle(i) = (saveitsingle(i) + guseprobability) / 2
			End If
			' The trace runs for every candidate, including those whose score did not change.
			If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "MPCAT best category", saveitsingle(i), "")

			i = i + 1
		Loop

	End Sub
	Private Sub IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem.Click
		' The menu check mark and gincludetoxicity are flipped together, so they always agree
		' after a click.
		If (IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem.Checked) Then
			IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem.Checked = False
			gincludetoxicity = False
		Else
			IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem.Checked = True
			gincludetoxicity = True
		End If
	End Sub
	Private Sub ProbChestSymptoms()

		Dim index As Integer
		Dim shortcardio, shortpulmo As Integer
		Dim chest As Boolean
		chest = False

		'on illness main record are these parameters

		If InStr(UCase(goriginalinquiry), "CHEST") > 0 Then chest = True
		If InStr(UCase(goriginalinquiry), "ANGINA") > 0 Then chest = True

		If chest Then
			index = 1
			Do While saveitpat(index) <> 0

				temp1 = GetFieldFromMain(elements(saveitpat(index)), "04")
				temp1 = UCase(temp1)
				' Only the cardiovascular group raises the score; the pulmonary position is found
				' but does not affect the result.
				shortcardio = InStr(temp1, "CARDIOVASCULAR")
				shortpulmo = InStr(temp1, "PULMONARY")

				If shortcardio > 0 Then
					saveitsingle(index) = (saveitsingle(index) + guseprobability) / 2
					If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPCHE chest symptoms", saveitsingle(index), "")
				End If

				index = index + 1
			Loop

		End If

	End Sub
	Private Sub ProbCheckForCysts()

		Dim index As Integer
		Dim Cyst As Boolean
		Cyst = False

		'on illness main record are these parameters

		If InStr(UCase(goriginalinquiry), "CYST") > 0 Then Cyst = True
		If InStr(UCase(goriginalinquiry), "BOIL") > 0 Then Cyst = True
		If InStr(UCase(goriginalinquiry), "ABSCESS") > 0 Then Cyst = True

		If Cyst Then
			index = 1
			Do While saveitpat(index) <> 0

				temp1 = GetFieldFromMain(elements(saveitpat(index)), "04")
				temp1 = UCase(temp1)

				' The field must contain the whole phrase, so a record that lists only cysts does
				' not qualify.
				If InStr(temp1, "CYSTS OR BOILS OR ABSCESS") > 0 Then
					saveitsingle(index) = (saveitsingle(index) + guseprobability) / 2
					If gtraceillnessname <> "" Then TraceAlgorithmResults(index, "MPCYS cysts boils abscess symptoms", saveitsingle(index), "")
				End If

				index = index + 1
			Loop

		End If

	End Sub
End Class
