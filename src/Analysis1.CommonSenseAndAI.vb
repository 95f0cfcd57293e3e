' Re-weights the scores of already saved candidate patterns according to words found in the user's
' original inquiry. Each routine uppercases the global inquiry text and looks for fixed keywords.
' It then walks the parallel arrays saveitpat and saveitsingle from index 1 until it meets a zero
' pattern index, reading each pattern's text through gxlatedpattern. A score changes by being
' averaged with a new value: guseprobability in AdjustCommonSenseStrong, and the fraction of
' collected inquiry keywords present in the pattern in the four keyword-group routines. The shared
' temp1 field is overwritten as scratch text, and when gtraceillnessname is non-empty each change
' is reported through TraceAlgorithmResults with a short tag. Because every call averages again,
' calling these routines in a different order or more than once yields different final scores.
Option Strict Off
Option Explicit On
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

''' <summary>
''' Applies at most one phrase rule. The phrases are tested against the uppercased inquiry in the
''' order written, and only the first one found is used, because every branch ends with Exit Sub
''' whether or not any saved pattern contained the phrase. For an inquiry mentioning both a seizure
''' and vomiting, only the SEIZURE branch runs. Matching is plain substring search, so a phrase is
''' also found inside longer words. An inquiry containing none of the phrases leaves every score
''' untouched.
''' </summary>
Private Sub AdjustCommonSenseStrong()


	'DETERMINES IF NEED TO CHANGE ANYTHING ABOUT THIS PATTERN BASED ON THE
	'ORIGINAL INQUIRY

	Dim oLocal As Integer

	'abdominal cramp
	If InStr(UCase(goriginalinquiry), "ABDOMINAL CRAMP") > 0 Then

		' Slot 0 is never read. A zero in saveitpat marks the end of the saved list, so the arrays
		' must hold a zero after the last entry for the loop to stop.
		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			' saveitpat holds an index into gxlatedpattern. The pattern text is uppercased so that
			' comparing it with the uppercase literal ignores case.
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "ABDOMINAL CRAMP") > 0 Then

				' Moves the score halfway toward guseprobability. With a score of 0.4 and
				' guseprobability of 0.8 the result is 0.6, while a score above guseprobability is
				' pulled down. Patterns without the phrase keep their score.
				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				' Tracing happens only when gtraceillnessname is non-empty. The tag names the
				' phrase rule, and the score passed is the value after the update.
				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPABC abdominal cramps", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		' Leaving here stops the later phrases from being tested, so moving a branch up or down
		' the list changes which rule wins.
		Exit Sub

	End If

	'brain lesion
	If InStr(UCase(goriginalinquiry), "BRAIN LESION") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "BRAIN LESION") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPBRL brain lesion", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'breathing difficulties
	If InStr(UCase(goriginalinquiry), "BREATHING DIFFICULTIES") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "BREATHING DIFFICULTIES") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPBDS breathing difficutlies", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If


	'gait
	If InStr(UCase(goriginalinquiry), "GAIT") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "GAIT") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPGAT gait", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If


	'high blood pressure
	If InStr(UCase(goriginalinquiry), "HIGH BLOOD PRESSURE") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "HIGH BLOOD PRESSURE") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPHBP high blood pressure", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'jaundice
	If InStr(UCase(goriginalinquiry), "JAUNDICE") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "JAUNDICE") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPJAU jaundice", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'paralysis
	If InStr(UCase(goriginalinquiry), "PARALYSIS") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "PARALYSIS") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPPAR paralysis", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'paresis
	If InStr(UCase(goriginalinquiry), "PARESIS") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "PARESIS") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPPER paresis", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'radiating
	If InStr(UCase(goriginalinquiry), "RADIATING") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "RADIATING") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPRAD radiating", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'seizure
	If InStr(UCase(goriginalinquiry), "SEIZURE") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "SEIZURE") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPSEI seizure", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'severe abdominal pain
	If InStr(UCase(goriginalinquiry), "SEVERE ABDOMINAL PAIN") > 0 Then

		' This branch is reached only when none of the earlier phrases, including ABDOMINAL CRAMP,
		' appeared. An inquiry naming both abdominal cramps and severe abdominal pain is handled
		' by the cramp branch alone.
		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "SEVERE ABDOMINAL PAIN") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPSAP severe abdominal pain", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'severe chest symptoms
	If InStr(UCase(goriginalinquiry), "SEVERE CHEST SYMPTOMS") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "SEVERE CHEST SYMPTOMS") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPSCS severe chest symptoms", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'severe headache
	If InStr(UCase(goriginalinquiry), "SEVERE HEADACHE") > 0 Then

		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "SEVERE HEADACHE") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPSHE severe headache", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If

	'vomit
	If InStr(UCase(goriginalinquiry), "VOMIT") > 0 Then

		' VOMIT is the last rule, so it applies only when no other phrase matched. As a substring
		' it also matches VOMITING, both in the inquiry and in the pattern text.
		oLocal = 1
		Do While saveitpat(oLocal) <> 0
			temp1 = UCase(gxlatedpattern(saveitpat(oLocal)))

			If InStr(temp1, "VOMIT") > 0 Then

				saveitsingle(oLocal) = (saveitsingle(oLocal) + guseprobability) / 2

				If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oLocal, "MPVOM vomit", saveitsingle(oLocal), "")
				End If

			End If

			oLocal = oLocal + 1
		Loop
		Exit Sub

	End If



End Sub

''' <summary>
''' Scores saved patterns against a group of brain and nervous-system keywords found in the inquiry,
''' but only when at least two keyword entries were collected.
''' </summary>
Private Sub AIBrain()

    'ARTIFICIAL INTELLIGENCE WHICH DETERMINES BRAIN WORDS APPEAR FREQUENTLY IN ORIGINAL INQUIRY
    Dim oLocal As Integer
    Dim oHitsLocal As Integer
    Dim otLocal As Integer
    Dim oaLocal As Integer
    ' Matched keywords are stored from index 1 upward. The first empty slot ends the list, so the
    ' scan below stops there and slot 0 is never used.
    Dim oitemLocal(50) As String


    oLocal = 1

    Dim oLocal2 As String
    oLocal2 = UCase(goriginalinquiry)

    If InStr(oLocal2, "MENTAL") > 0 Then
        oitemLocal(oLocal) = "MENTAL"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "SEIZURE") > 0 Then
        oitemLocal(oLocal) = "SEIZURE"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "HEADACHE") > 0 Then
        oitemLocal(oLocal) = "HEADACHE"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "VOMITING") > 0 Then
        oitemLocal(oLocal) = "VOMITING"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "SPEECH") > 0 Then
        oitemLocal(oLocal) = "SPEECH"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "INTELLECT") > 0 Then
        oitemLocal(oLocal) = "INTELLECT"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "GAIT") > 0 Then
        oitemLocal(oLocal) = "GAIT"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "VISION") > 0 Then
        oitemLocal(oLocal) = "VISION"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "PARALYSIS") > 0 Then
        oitemLocal(oLocal) = "PARALYSIS"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "PARESIS") > 0 Then
        oitemLocal(oLocal) = "PARESIS"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "BRAIN") > 0 Then
        oitemLocal(oLocal) = "BRAIN"
        oLocal = oLocal + 1
        End If

        ' ABNORMAL BODY MOVEM and UNUSUAL EYE MOVE both add the keyword BRAIN, so the list can
        ' hold BRAIN up to three times. Each copy counts once in the total and once as a hit. An
        ' inquiry mentioning a brain lesion and abnormal body movements gives two BRAIN entries,
        ' which passes the check below, and a pattern containing BRAIN then scores 2 of 2.
        If InStr(oLocal2, "ABNORMAL BODY MOVEM") > 0 Then
            oitemLocal(oLocal) = "BRAIN"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "UNUSUAL EYE MOVE") > 0 Then
            oitemLocal(oLocal) = "BRAIN"
            oLocal = oLocal + 1
        End If

        'if than two symptomps in original inquiry then continue
        otLocal = oLocal - 1
        ' otLocal is the number of entries collected. With fewer than two, every score is left
        ' unchanged.
        If otLocal < 2 Then Exit Sub


        'FOR EACH PATTERN IN SAVEIT() DETERMINE IF ANY SYMPTOMP APPPEARS
        oaLocal = 1
        ' The saved patterns are walked with the same zero-terminated convention as
        ' AdjustCommonSenseStrong.
        Do While saveitpat(oaLocal) <> 0

            oHitsLocal = 0
            temp1 = UCase(gxlatedpattern(saveitpat(oaLocal)))

            oLocal = 1
            ' Counts how many collected entries occur in the pattern text. A duplicated keyword is
            ' counted once for each time it is listed.
            Do While oitemLocal(oLocal) <> ""
                If InStr(temp1, oitemLocal(oLocal)) > 0 Then
                    oHitsLocal = oHitsLocal + 1
                End If
                oLocal = oLocal + 1
            Loop

            'if more than one hit then increase probaility
            If oHitsLocal > 0 Then

                Dim oAsingle As Single
                ' The division gives the fraction of the inquiry's entries found in the pattern;
                ' VB's / operator yields a fractional result even for two Integers. Patterns with
                ' no hits keep their score. With three entries and one hit the fraction is about
                ' 0.333, so a score of 0.6 becomes about 0.467, which means this averaging can
                ' lower a score as well as raise it.
                oAsingle = oHitsLocal / otLocal
                saveitsingle(oaLocal) = (saveitsingle(oaLocal) + oAsingle) / 2

                If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oaLocal, "MPCNS brain/CNS related", saveitsingle(oaLocal), "")
                End If

            End If

            oaLocal = oaLocal + 1
        Loop

    End Sub

''' <summary>
''' Uses two tiers of keywords. At least one first-tier term must match, and only then are the
''' general symptoms such as chest pain, dizziness or sweating added. Those general symptoms alone
''' never trigger scoring.
''' </summary>
Private Sub AICardiovascular()

    'ARTIFICIAL INTELLIGENCE WHICH DETERMINES CARDIOVASCULAR WORDS APPEAR FREQUENTLY IN ORIGINAL INQUIRY
    Dim oLocal As Integer
    Dim oHitsLocal As Integer
    Dim otLocal As Integer
    Dim oaLocal As Integer
    Dim oitemLocal(50) As String


    oLocal = 1

    Dim oLocal2 As String
    oLocal2 = UCase(goriginalinquiry)

    If InStr(oLocal2, "HEART") > 0 Then
        oitemLocal(oLocal) = "HEART"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "CARDIO") > 0 Then
        oitemLocal(oLocal) = "CARDIO"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "CARDIAC") > 0 Then
        oitemLocal(oLocal) = "CARDIAC"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "SWOLLEN ANKLE") > 0 Then
        oitemLocal(oLocal) = "SWOLLEN ANKLE"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "SPEECH") > 0 Then
        oitemLocal(oLocal) = "SPEECH"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "RADIATING") > 0 Then
        oitemLocal(oLocal) = "RADIATING"
        oLocal = oLocal + 1
    End If

    If InStr(oLocal2, "COLLAPSE") > 0 Then
        oitemLocal(oLocal) = "COLLAPSE"
        oLocal = oLocal + 1
    End If

    ' An inquiry containing CHEST PAIN RADIATING also matches RADIATING above and CHEST PAIN
    ' below. That one phrase alone yields three entries and passes the two-entry check.
    If InStr(oLocal2, "CHEST PAIN RADIATING") > 0 Then
        oitemLocal(oLocal) = "CHEST PAIN RADIATING"
        oLocal = oLocal + 1
    End If

    ' With no first-tier keyword, the routine stops before the second tier is examined.
    If oLocal = 1 Then Exit Sub

        'if than two symptomps in original inquiry then continue
        If InStr(oLocal2, "BREATHING DIF") > 0 Then
            oitemLocal(oLocal) = "BREATHING DIF"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "CHEST PAIN") > 0 Then
            oitemLocal(oLocal) = "CHEST PAIN"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "DIZZI") > 0 Then
            oitemLocal(oLocal) = "DIZZI"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "WEAKNESS") > 0 Then
            oitemLocal(oLocal) = "WEAKNESS"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "BLUISH SKIN") > 0 Then
            oitemLocal(oLocal) = "BLUISH SKIN"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "VOMITING") > 0 Then
            oitemLocal(oLocal) = "VOMITING"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "SWEATING") > 0 Then
            oitemLocal(oLocal) = "SWEATING"
            oLocal = oLocal + 1
        End If

    otLocal = oLocal - 1
    ' Second-tier entries count toward this total, so a single first-tier term plus one general
    ' symptom is enough to continue.
    If otLocal < 2 Then Exit Sub


    ' The flag is set as soon as at least two entries were collected, before and regardless of any
    ' pattern matching. This routine only ever sets it to True and never clears it.
    gappearscardiovacular = True

        'FOR EACH PATTERN IN SAVEIT() DETERMINE IF ANY SYMPTOMP APPPEARS
        oaLocal = 1
        Do While saveitpat(oaLocal) <> 0

            oHitsLocal = 0
            temp1 = UCase(gxlatedpattern(saveitpat(oaLocal)))

            oLocal = 1
            Do While oitemLocal(oLocal) <> ""
                If InStr(temp1, oitemLocal(oLocal)) > 0 Then
                    oHitsLocal = oHitsLocal + 1
                End If
                oLocal = oLocal + 1
            Loop

            'if more than one hit then increase probaility
            If oHitsLocal > 0 Then

                Dim oAsingle As Single
                oAsingle = oHitsLocal / otLocal
                ' Uses the same halfway averaging as the other keyword groups. With the entries
                ' HEART, CHEST PAIN and SWEATING, a pattern mentioning heart and chest pain gets
                ' 2/3, so a score of 0.2 becomes about 0.433.
                saveitsingle(oaLocal) = (saveitsingle(oaLocal) + oAsingle) / 2

                If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oaLocal, "AICAR cardiovascular related inquiry", saveitsingle(oaLocal), "")
                End If

            End If

            oaLocal = oaLocal + 1
        Loop

    End Sub



    ''' <summary>
    ''' Follows the same two-tier scheme as the cardiovascular routine, with skin terms as the first
    ''' tier and ITCH and BLUISH SKIN as the second, but sets no flag.
    ''' </summary>
    Private Sub AIDermatitis()

        'ARTIFICIAL INTELLIGENCE WHICH DETERMINES DERMA WORDS APPEAR FREQUENTLY IN ORIGINAL INQUIRY
        Dim oLocal As Integer
        Dim oHitsLocal As Integer
        Dim otLocal As Integer
        Dim oaLocal As Integer
        Dim oitemLocal(50) As String


        oLocal = 1

        Dim oLocal2 As String
        oLocal2 = UCase(goriginalinquiry)

        If InStr(oLocal2, "SKIN") > 0 Then
            oitemLocal(oLocal) = "SKIN"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "DERMAT") > 0 Then
            oitemLocal(oLocal) = "DERMAT"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "RASH") > 0 Then
            oitemLocal(oLocal) = "RASH"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "PLAQUE") > 0 Then
            oitemLocal(oLocal) = "PLAQUE"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "ACNE") > 0 Then
            oitemLocal(oLocal) = "ACNE"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "PAPUL") > 0 Then
            oitemLocal(oLocal) = "PAPUL"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "BLISTER") > 0 Then
            oitemLocal(oLocal) = "BLISTER"
            oLocal = oLocal + 1
        End If


    ' ITCH by itself never gets past this point, because no first-tier term was found.
    If oLocal = 1 Then Exit Sub

    'if than two symptomps in original inquiry then continue
    If InStr(oLocal2, "ITCH") > 0 Then
            oitemLocal(oLocal) = "ITCH"
            oLocal = oLocal + 1
        End If

        ' Any inquiry containing BLUISH SKIN has already matched SKIN above, so this phrase alone
        ' gives two entries and allows scoring.
        If InStr(oLocal2, "BLUISH SKIN") > 0 Then
            oitemLocal(oLocal) = "BLUISH SKIN"
            oLocal = oLocal + 1
        End If

    otLocal = oLocal - 1
        If otLocal < 2 Then Exit Sub

        'FOR EACH PATTERN IN SAVEIT() DETERMINE IF ANY SYMPTOMP APPPEARS
        oaLocal = 1
        Do While saveitpat(oaLocal) <> 0

            oHitsLocal = 0
            temp1 = UCase(gxlatedpattern(saveitpat(oaLocal)))

            oLocal = 1
            Do While oitemLocal(oLocal) <> ""
                If InStr(temp1, oitemLocal(oLocal)) > 0 Then
                    oHitsLocal = oHitsLocal + 1
                End If
                oLocal = oLocal + 1
            Loop

            'if more than one hit then increase probaility
            If oHitsLocal > 0 Then

                Dim oAsingle As Single
                oAsingle = oHitsLocal / otLocal
                ' A pattern containing SKIN and RASH, for an inquiry with SKIN, RASH and ITCH,
                ' gets 2/3 averaged into its score.
                saveitsingle(oaLocal) = (saveitsingle(oaLocal) + oAsingle) / 2

                If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oaLocal, "AIDER dermatitis related inquiry", saveitsingle(oaLocal), "")
                End If

            End If

            oaLocal = oaLocal + 1
        Loop

    End Sub


    ''' <summary>
    ''' Has a single tier of four keywords. Scoring happens only when at least two of them, such as
    ''' TINGLING and NUMBNESS, appear in the inquiry.
    ''' </summary>
    Private Sub AINeurological()

        'ARTIFICIAL INTELLIGENCE WHICH DETERMINES NEUROLOGICAL WORDS APPEAR FREQUENTLY IN ORIGINAL INQUIRY
        Dim oLocal As Integer
        Dim oHitsLocal As Integer
        Dim otLocal As Integer
        Dim oaLocal As Integer
        Dim oitemLocal(50) As String


        oLocal = 1

        Dim oLocal2 As String
        oLocal2 = UCase(goriginalinquiry)

        If InStr(oLocal2, "NERVE") > 0 Then
            oitemLocal(oLocal) = "NERVE"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "TINGLING") > 0 Then
            oitemLocal(oLocal) = "TINGLING"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "NUMBNESS") > 0 Then
            oitemLocal(oLocal) = "NUMBNESS"
            oLocal = oLocal + 1
        End If

        If InStr(oLocal2, "TREMOR") > 0 Then
            oitemLocal(oLocal) = "TREMOR"
            oLocal = oLocal + 1
        End If

        'if than two symptomps in original inquiry then continue
        otLocal = oLocal - 1
        ' With only four possible keywords, otLocal ranges from 0 to 4, so the fraction below is
        ' always a multiple of one quarter, one third or one half.
        If otLocal < 2 Then Exit Sub


        'FOR EACH PATTERN IN SAVEIT() DETERMINE IF ANY SYMPTOMP APPPEARS
        oaLocal = 1
        Do While saveitpat(oaLocal) <> 0

            oHitsLocal = 0
            temp1 = UCase(gxlatedpattern(saveitpat(oaLocal)))

            oLocal = 1
            Do While oitemLocal(oLocal) <> ""
                If InStr(temp1, oitemLocal(oLocal)) > 0 Then
                    oHitsLocal = oHitsLocal + 1
                End If
                oLocal = oLocal + 1
            Loop

            'if more than one hit then increase probaility
            If oHitsLocal > 0 Then

                Dim oAsingle As Single
                ' With all four keywords present and a pattern containing NERVE and TREMOR, the
                ' fraction is 2/4 = 0.5, so a score of 0.9 drops to 0.7.
                oAsingle = oHitsLocal / otLocal
                saveitsingle(oaLocal) = (saveitsingle(oaLocal) + oAsingle) / 2

                If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(oaLocal, "AINER neurological related inquiry", saveitsingle(oaLocal), "")
                End If

            End If

            oaLocal = oaLocal + 1
        Loop

    End Sub

End Class
