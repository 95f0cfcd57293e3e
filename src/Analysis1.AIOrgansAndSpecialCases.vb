' Rescores a short list of candidate illnesses against the user's inquiry, using organ keyword
' groups, special symptom combinations and single-symptom checks. The short list is held in
' saveitpat, read from position 1 until the first 0, and saveitsingle holds each entry's score at
' the same position. gxlatedpattern, indexed by the value in saveitpat, gives the text an entry is
' matched against, and illness with TranslateDescription gives its name. Each method either
' averages a score with a derived fraction or with guseprobability, or halves it, and reports the
' new value through TraceAlgorithmResults when gtraceillnessname is not empty. All of them expect
' the short list and its scores to be filled in before they run.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two-tier keyword scheme, shared with the kidney, liver and gastrointestinal methods: primary
    ''' lung terms found in the inquiry start the list, and secondary terms such as weakness count
    ''' only once a primary one is present. Each short-list entry is then scored by the share of
    ''' found keywords that also appear in its pattern text.
    ''' </summary>
    Private Sub AIPulmonary()

        Dim q As Integer
        Dim matches As Integer
        Dim shour As Integer
        Dim x As Integer
        dim strin as string
        ' Slots are filled from index 1 and slot 0 is never used; slots never assigned stay
        ' Nothing, which VB treats as equal to "", and that is what stops the counting loop
        ' further down.
        Dim htsymptoms(50) As String
        Dim diff As Single

        ' q always points at the next free slot, so q - 1 is the number of keywords stored so far.
        q = 1
        ' The inquiry is upper-cased so that InStr's default case-sensitive compare can match the
        ' upper-case keywords below; the pattern text is upper-cased the same way before it is
        ' searched.
        strin = UCase$(goriginalinquiry)
        IF InStr(strin, "WHEEZE") > 0 Then
            htsymptoms(q) = "WHEEZE"
            q = q + 1
        End If
        IF InStr(strin, "PULMONARY") > 0 Then
            htsymptoms(q) = "PULMONARY"
            q = q + 1
        End If
        IF InStr(strin, "BREATHING") > 0 Then
            htsymptoms(q) = "BREATHING"
            q = q + 1
        End If
        IF InStr(strin, "CHEST PAIN") > 0 Then
            htsymptoms(q) = "CHEST PAIN"
            q = q + 1
        End If
        IF InStr(strin, "PHLEGM") > 0 Then
            htsymptoms(q) = "PHLEGM"
            q = q + 1
        End If
        IF InStr(strin, "SPUTUM") > 0 Then
            htsymptoms(q) = "SPUTUM"
            q = q + 1
        End If
        IF InStr(strin, "LUNG") > 0 Then
            htsymptoms(q) = "LUNG"
            q = q + 1
        End If
        IF InStr(strin, "RESPIRAT") > 0 Then
            htsymptoms(q) = "RESPIRAT"
            q = q + 1
        End If
        ' q is still 1 only when no primary term was found, in which case secondary terms alone
        ' never trigger any rescoring.
        If q <> 1 Then 'we have some AIPUL symptoms to examine

            If InStr(strin, "WEAKNESS") > 0 Then
                htsymptoms(q) = "WEAKNESS"
                q = q + 1
            End If
            If InStr(strin, "BLUISH SKIN") > 0 Then
                htsymptoms(q) = "BLUISH SKIN"
                q = q + 1
            End If

            shour = q - 1 'number of symptoms that the patient has

            ' A single keyword is not enough: "WHEEZE" alone changes nothing, but "WHEEZE" plus
            ' "WEAKNESS" gives shour = 2 and the short list is rescored.
            If shour >= 2 Then
                x = 1
                ' saveitpat ends at its first 0, and x indexes saveitpat and saveitsingle
                ' together, so each score stays paired with its pattern.
                Do Until saveitpat(x) = 0 'now examine remainder of short list
                    matches = 0
                    temp1 = UCase$(gxlatedpattern(saveitpat(x))) 'the elements of the pattern

                    q = 1
                    ' Each found keyword is tested once against the pattern text as a substring,
                    ' so matches can never exceed shour and diff stays between 0 and 1.
                    Do Until htsymptoms(q) = ""
                        If InStr(temp1, htsymptoms(q)) > 0 Then matches += 1
                        q = q + 1
                    Loop

                    If matches > 0 Then
                        ' Example: 3 keywords found and 2 of them present in the pattern give diff
                        ' = 2 / 3, about 0.667.
                        diff = matches / shour
                        ' The score moves halfway toward diff, so an old score of 0.5 becomes (0.5
                        ' + 0.667) / 2, about 0.583, and a score above diff is pulled down.
                        ' Entries with no matches keep their score.
                        saveitsingle(x) = (saveitsingle(x) + diff) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "AIPUL pulmonary related inquiry", (saveitsingle(x)), "")
                    End If
                    x = x + 1
                Loop
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same two-tier scoring as the pulmonary method, with kidney terms as primaries and high
    ''' blood, swelling and urine mentions as secondaries.
    ''' </summary>
    Private Sub AIKidney()

        Dim q As Integer
        Dim matches As Integer
        Dim shour As Integer
        Dim x As Integer
        dim strin as string
        Dim htsymptoms(50) As String
        Dim diff As Single

        q = 1
        strin = UCase$(goriginalinquiry)
        IF InStr(strin, "KIDNEY") > 0 Then
            htsymptoms(q) = "KIDNEY"
            q = q + 1
        End If
        IF InStr(strin, "RENAL") > 0 Then
            htsymptoms(q) = "RENAL"
            q = q + 1
        End If
        IF InStr(strin, "LOIN PAIN") > 0 Then
            htsymptoms(q) = "LOIN PAIN"
            q = q + 1
        End If
        IF InStr(strin, "FLANK") > 0 Then
            htsymptoms(q) = "FLANK"
            q = q + 1
        End If
        IF InStr(strin, "BLOOD IN URINE") > 0 Then
            htsymptoms(q) = "BLOOD IN URINE"
            q = q + 1
        End If

        ' These secondary terms are read only when at least one kidney term was found.
        If q <> 1 Then 'we have some AIREN symptoms to examine
            If InStr(strin, "HIGH BLOOD") > 0 Then
                htsymptoms(q) = "HIGH BLOOD"
                q = q + 1
            End If
            If InStr(strin, "SWELL") > 0 Then
                htsymptoms(q) = "SWELL"
                q = q + 1
            End If
            If InStr(strin, "SWOLL") > 0 Then
                htsymptoms(q) = "SWOLL"
                q = q + 1
            End If
            ' "URIN" is also found inside "BLOOD IN URINE", so that phrase is set aside here and
            ' "URIN" counts only for another mention of urine.
            If InStr(Replace(strin, "BLOOD IN URINE", ""), "URIN") > 0 Then
                htsymptoms(q) = "URIN"
                q = q + 1
            End If

            shour = q - 1 'number of symptoms that the patient has

            ' At least two keywords in total are needed, for example "FLANK" plus "SWELL".
            If shour >= 2 Then
                x = 1
                Do Until saveitpat(x) = 0 'now examine remainder of short list
                    matches = 0
                    temp1 = UCase$(gxlatedpattern(saveitpat(x))) 'the elements of the pattern

                    q = 1
                    Do Until htsymptoms(q) = ""
                        If InStr(temp1, htsymptoms(q)) > 0 Then matches += 1
                        q = q + 1
                    Loop

                    If matches > 0 Then
                        diff = matches / shour
                        saveitsingle(x) = (saveitsingle(x) + diff) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "AIREN kidney related inquiry", (saveitsingle(x)), "")
                    End If
                    x = x + 1
                Loop
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same two-tier scoring as the pulmonary method, with liver terms as primaries and itching,
    ''' weight, vomiting, appetite, spleen, confusion and nausea as secondaries.
    ''' </summary>
    Private Sub AILiver()

        Dim q As Integer
        Dim matches As Integer
        Dim shour As Integer
        Dim x As Integer
        dim strin as string
        Dim htsymptoms(50) As String
        Dim diff As Single

        q = 1
        strin = UCase$(goriginalinquiry)
        IF InStr(strin, "LIVER") > 0 Then
            htsymptoms(q) = "LIVER"
            q = q + 1
        End If
        IF InStr(strin, "HEPAT") > 0 Then
            htsymptoms(q) = "HEPAT"
            q = q + 1
        End If
        IF InStr(strin, "JAUNDICE") > 0 Then
            htsymptoms(q) = "JAUNDICE"
            q = q + 1
        End If
        IF InStr(strin, "PAIN IN UPPER RIGHT QUAD") > 0 Then
            htsymptoms(q) = "PAIN IN UPPER RIGHT QUAD"
            q = q + 1
        End If

        ' Secondary liver-related terms count only once a primary liver term was found.
        If q <> 1 Then 'we have some AIHEP symptoms to examine
            IF InStr(strin, "ITCH") > 0 Then
                htsymptoms(q) = "ITCH"
                q = q + 1
            End If
            IF InStr(strin, "WEIGHT") > 0 Then
                htsymptoms(q) = "WEIGHT"
                q = q + 1
            End If
            IF InStr(strin, "VOMIT") > 0 Then
                htsymptoms(q) = "VOMIT"
                q = q + 1
            End If
            IF InStr(strin, "APPETITE") > 0 Then
                htsymptoms(q) = "APPETITE"
                q = q + 1
            End If
            IF InStr(strin, "SPLEEN") > 0 Then
                htsymptoms(q) = "SPLEEN"
                q = q + 1
            End If
            IF InStr(strin, "CONFUSION") > 0 Then
                htsymptoms(q) = "CONFUSION"
                q = q + 1
            End If
            IF InStr(strin, "NAUSEA") > 0 Then
                htsymptoms(q) = "NAUSEA"
                q = q + 1
            End If

            shour = q - 1 'number of symptoms that the patient has

            ' With four primaries and seven secondaries, shour here can range from 2 to 11 when
            ' rescoring happens.
            If shour >= 2 Then
                x = 1
                Do Until saveitpat(x) = 0 'now examine remainder of short list
                    matches = 0
                    temp1 = UCase$(gxlatedpattern(saveitpat(x))) 'the elements of the pattern

                    q = 1
                    Do Until htsymptoms(q) = ""
                        If InStr(temp1, htsymptoms(q)) > 0 Then matches += 1
                        q = q + 1
                    Loop

                    If matches > 0 Then
                        diff = matches / shour
                        saveitsingle(x) = (saveitsingle(x) + diff) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "AIHEP liver related inquiry", (saveitsingle(x)), "")
                    End If
                    x = x + 1
                Loop
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same two-tier scoring as the pulmonary method for digestive complaints. The stems "DIARRH"
    ''' and "APPETIT" match any word that begins with them, and the abdominal primary matches only
    ''' that exact phrase.
    ''' </summary>
    Private Sub AIGastrointestinal()

        Dim q As Integer
        Dim matches As Integer
        Dim shour As Integer
        Dim x As Integer
        dim strin as string
        Dim htsymptoms(50) As String
        Dim diff As Single

        q = 1
        strin = UCase$(goriginalinquiry)
        IF InStr(strin, "DIARRH") > 0 Then
            htsymptoms(q) = "DIARRH"
            q = q + 1
        End If
        IF InStr(strin, "VOMIT") > 0 Then
            htsymptoms(q) = "VOMIT"
            q = q + 1
        End If
        IF InStr(strin, "ABDOMINAL PAIN OR TENDER") > 0 Then
            htsymptoms(q) = "ABDOMINAL PAIN OR TENDER"
            q = q + 1
        End If

        ' Secondary digestive terms count only once diarrhoea, vomiting or the abdominal pain
        ' phrase was found.
        If q <> 1 Then 'we have some AIGAS symptoms to examine

            IF InStr(strin, "NAUSEA") > 0 Then
                htsymptoms(q) = "NAUSEA"
                q = q + 1
            End If
            IF InStr(strin, "FECES") > 0 Then
                htsymptoms(q) = "FECES"
                q = q + 1
            End If
            IF InStr(strin, "APPETIT") > 0 Then
                htsymptoms(q) = "APPETIT"
                q = q + 1
            End If
            IF InStr(strin, "CONSTIPAT") > 0 Then
                htsymptoms(q) = "CONSTIPAT"
                q = q + 1
            End If
            IF InStr(strin, "CRAMP") > 0 Then
                htsymptoms(q) = "CRAMP"
                q = q + 1
            End If
            IF InStr(strin, "FEELING UNWELL") > 0 Then
                htsymptoms(q) = "FEELING UNWELL"
                q = q + 1
            End If

            shour = q - 1 'number of symptoms that the patient has

            If shour >= 2 Then
                x = 1
                Do Until saveitpat(x) = 0 'now examine remainder of short list
                    matches = 0
                    temp1 = UCase$(gxlatedpattern(saveitpat(x))) 'the elements of the pattern

                    q = 1
                    Do Until htsymptoms(q) = ""
                        If InStr(temp1, htsymptoms(q)) > 0 Then matches += 1
                        q = q + 1
                    Loop

                    If matches > 0 Then
                        diff = matches / shour
                        saveitsingle(x) = (saveitsingle(x) + diff) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "AIGAS gastrointestinal related inquiry", (saveitsingle(x)), "")
                    End If
                    x = x + 1
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raises either angina or heart attack on the short list from chest-pain wording alone, when
    ''' no ECG is given. The aa flags record the inquiry's features and are then combined in one
    ''' nested check that chooses at most one of the two illnesses.
    ''' </summary>
    Private Sub AIDifferentiateHeartBlockFromAnginaOnSymptomsAlone()
        Dim qintrrfg As String

        Dim senarind As Integer
        Dim aa1 As Boolean
        Dim aa3 As Boolean
        Dim aa2 As Boolean
        Dim aa4 As Boolean

        qintrrfg = UCase$(goriginalinquiry)

        ' aa4 is set when the inquiry has no "ECG:" text, and aa1 is set when the pulse phrase is
        ' absent.
        If InStr(qintrrfg, "ECG:") = 0 Then aa4 = True 'ECG must not be mentioned
        If InStr(qintrrfg, "WEAK OR ABSENT PULSE") = 0 Then aa1 = True 'pulse must be normal
        If InStr(qintrrfg, "CHEST PAIN RADIATING TO THROAT") > 0 Then aa2 = True 'pain in throat
        If InStr(qintrrfg, "CHEST PAIN RADIATING TO LEFT ARM") > 0 Then aa2 = True 'pain in left arm

        Dim aa8 As Boolean
        If InStr(qintrrfg, "INTERMITTRENT SYMPTOMS") > 0 Then aa8 = True
        If InStr(qintrrfg, "SEVERE CHEST SYMPTOMS") > 0 Then aa3 = True
        If InStr(qintrrfg, "SQUEEEZING CHEST PAIN") > 0 Then aa3 = True
        If InStr(qintrrfg, "BORING CHEST PAIN") > 0 Then aa3 = True
        If InStr(qintrrfg, "CRUSHING CHEST PAIN") > 0 Then aa3 = True
        If InStr(qintrrfg, "CHEST PAIN IN THE CENTRE OF THE CHEST") > 0 Then aa3 = True
        If InStr(qintrrfg, "CHEST PAIN IN THE CENTER OF THE CHEST") > 0 Then aa3 = True

        ' Pain radiating to the throat or left arm also counts as a severe chest symptom, so aa2
        ' always implies aa3 from here on.
        If aa2 = True Then aa3 = True 'pain in throat or left arm so must be more severe chest symptoms

        Dim aa11 As Boolean
        Dim aa12 As Boolean

        ' Every condition must hold: no ECG, the pulse phrase present (aa1 False), severe symptoms
        ' and radiating pain. The intermittent phrase then chooses angina (aa11) over heart attack
        ' (aa12), so both can never be set together.
        If aa4 = True Then 'ecg not mentioned
            If aa1 = False Then 'weak or absent pulse
                If aa3 = True Then 'severe chest symptoms
                    If aa2 = True Then 'chest radiating to left arm or throat
                        If aa8 = True Then 'intermittrent chest symptoms
                            aa11 = True
                        Else
                            aa12 = True
                        End If
                    End If
                End If
            End If
        End If

        If aa11 = True Then
            senarind = 1
            ' The search stops at the first entry named angina, or at the 0 that ends the list
            ' when angina is not present.
            Do Until UCase$(TranslateDescription(illness(saveitpat(senarind)))) = "ANGINA" Or saveitpat(senarind) = 0
                senarind = senarind + 1
            Loop
            If saveitpat(senarind) <> 0 Then 'angina to the pattern
                ' The found entry is averaged with guseprobability; for example 0.2 and 0.8 give
                ' 0.5.
                saveitsingle(senarind) = (saveitsingle(senarind) + guseprobability) / 2 'add angina to the pattern
                If gtraceillnessname <> "" Then TraceAlgorithmResults(senarind, "differentiating angina from heart block", saveitsingle(senarind), "")
            End If
        End If

        ' Same search and averaging as above, aimed at the first heart attack entry.
        If aa12 = True Then
            senarind = 1
            Do Until UCase$(TranslateDescription(illness(saveitpat(senarind)))) = "HEART ATTACK" Or saveitpat(senarind) = 0
                senarind = senarind + 1
            Loop
            If saveitpat(senarind) <> 0 Then 'heart attack to the pattern
                saveitsingle(senarind) = (saveitsingle(senarind) + guseprobability) / 2 'add heart attack to the pattern
                If gtraceillnessname <> "" Then TraceAlgorithmResults(senarind, "AIAHR differentiating angina from heart block", saveitsingle(senarind), "")
            End If
        End If
    End Sub

    Private Sub AIDifferentialAbdPainFemaleChildBearingAge()
        If gpatientisaman = False Then

            If gpatientisawoman = True Then
                If gpatientisachild = False Then
                    If gpatientoutsidechildbearingage = False Then

                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies only when the patient is not outside child-bearing age and the inquiry names both
    ''' unusual vaginal bleeding and abdominal pain. It averages four named illnesses on the short
    ''' list toward guseprobability.
    ''' </summary>
    Private Sub AICommonSenseUnusualVaginalBleeding()
        Dim uuummm As Integer
        Dim uuummm2 As Integer
        Dim tstguess As String
        Dim x As Integer

        If gpatientoutsidechildbearingage = True Then Exit Sub

            uuummm = InStr(UCase$(goriginalinquiry), "UNUSUAL VAGINAL BLEEDING")
            uuummm2 = InStr(UCase$(goriginalinquiry), "ABDOMINAL PAIN")

        ' Both phrases are required; if either InStr returns 0, nothing on the short list changes.
        If uuummm = 0 Or uuummm2 = 0 Then Exit Sub

        x = 1
        ' Every entry is checked, so a name that appears more than once on the short list is
        ' raised at each position.
        Do Until saveitpat(x) = 0
            tstguess = UCase$(TranslateDescription(illness(saveitpat(x))))
            If tstguess = "SALPINGITIS" Then
                saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2 'add it to list
            End If
            If tstguess = "MISCARRIAGE" Then
                saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2 'add it to list
            End If

            If tstguess = "ECTOPIC PREGNANCY" Then
                saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2 'add it to list
            End If
            If tstguess = "CORPUS LUTEUM RUPTURE" Then
                saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2 'add it to list
            End If

            ' The trace call runs for every entry while tracing is on, whether or not its score
            ' changed.
            If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "AIUNB unusual vaginal bleeding", saveitsingle(x), "")
            x = x + 1
        Loop
    End Sub
    ''' <summary>
    ''' Passes "Sexual Abuse" to ImproveProbailityOf only when the inquiry contains the bleeding
    ''' phrase and the patient is flagged as a child.
    ''' </summary>
    Private Sub CheckUnsualVaginalBleeding()
        If IfInquiryContains("unusual vaginal bleeding") = True And gpatientisachild = True Then
            ImproveProbailityOf("Sexual Abuse")
        End If


    End Sub
    ''' <summary>
    ''' Passes a fixed list of symptom phrases, one call at a time, to
    ''' ImproveProbOfEntriesContaining; each phrase is handled by its own call, in the order
    ''' written.
    ''' </summary>
    Private Sub AdjustForDistinctSymptoms()
        ImproveProbOfEntriesContaining("abdominal cramp")
        ImproveProbOfEntriesContaining("abdominal pain in the early hours of the morning")
        ImproveProbOfEntriesContaining("abdominal pain occuring mostly at night")
        ImproveProbOfEntriesContaining("abdominal pain in both lower quadrants")
        ImproveProbOfEntriesContaining("abdominal pain in upper left quadrant")
        ImproveProbOfEntriesContaining("abdominal pain in upper right quadrant")
        ImproveProbOfEntriesContaining("abdominal pain radiating to testicles")
        ImproveProbOfEntriesContaining("blindness")
        ImproveProbOfEntriesContaining("blood in phlegnm")
        ImproveProbOfEntriesContaining("blood in urine")
        ImproveProbOfEntriesContaining("breast lump")

        ' Short fragments such as "behav", "diarr" and "speech" are passed as they stand, so the
        ' helper receives partial words rather than whole phrases.
        ImproveProbOfEntriesContaining("behav")
        ImproveProbOfEntriesContaining("breast cancer or mass or tumor")
        ImproveProbOfEntriesContaining("breast nipple discharge")
        ImproveProbOfEntriesContaining("breast pain")

        ImproveProbOfEntriesContaining("breathing difficulties after exertion")
        ImproveProbOfEntriesContaining("breathing difficulties or shortness of breath")
        ImproveProbOfEntriesContaining("blurred vision or impaired vision")
        ImproveProbOfEntriesContaining("enlarged liver")
        ImproveProbOfEntriesContaining("enlarged spleen")
        ImproveProbOfEntriesContaining("high blood")
        ImproveProbOfEntriesContaining("high fever")
        ImproveProbOfEntriesContaining("bruising easily")
        ImproveProbOfEntriesContaining("diarr")
        ImproveProbOfEntriesContaining("difficulty swallowing or pain when swallowing")
        ImproveProbOfEntriesContaining("impaired hearing or deafness")
        ImproveProbOfEntriesContaining("jerking")
        ImproveProbOfEntriesContaining("intermittent atacks of intense abdominal pain")
        ImproveProbOfEntriesContaining("lymph nodes inflamed or lymph nodes enlarged")
        ImproveProbOfEntriesContaining("jaundice")
        ImproveProbOfEntriesContaining("mental changes")
        ImproveProbOfEntriesContaining("oral blister(s) or oral ulcer(s) or oral lesion(s)")
        ImproveProbOfEntriesContaining("pain when passing urine")
        ImproveProbOfEntriesContaining("pale skin (pallor)")
        ImproveProbOfEntriesContaining("paralysis")
        ImproveProbOfEntriesContaining("severe abdominal pain")
        ImproveProbOfEntriesContaining("severe bruising")
        ImproveProbOfEntriesContaining("severe chest")
        ImproveProbOfEntriesContaining("seizure")
        ImproveProbOfEntriesContaining("severe headache")
        ImproveProbOfEntriesContaining("severe itch")
        ImproveProbOfEntriesContaining("sinking of the abdominal internal organs below their natural position")
        ImproveProbOfEntriesContaining("speech")
        ImproveProbOfEntriesContaining("stiff neck")
        ImproveProbOfEntriesContaining("vaginal discharge")
        ImproveProbOfEntriesContaining("vomiting")
        ImproveProbOfEntriesContaining("white patches in mouth or white patches on tongue")


    End Sub
    ''' <summary>
    ''' Halves the score of any entry whose only match may be fever. This applies when the entry has
    ''' exactly one match, gmaxwords exceeds 1, and both the inquiry and the entry's pattern contain
    ''' the fever phrase.
    ''' </summary>
    Private Sub AdjustSpecialcaseFeverOnlyMatch()
        Dim x As Integer
        x = 1
        Do Until saveitpat(x) = 0
            ' The code does not check which term produced the single match; having the phrase in
            ' both the inquiry and the pattern is taken as enough.
            If saveitmatches(x) = 1 And gmaxwords > 1 Then 'perhaps only match to patter is fever so ignore
                If InStr(UCase$(goriginalinquiry), "TEMPERATURE OR FEVER") > 0 Then
                    If InStr(UCase$(gxlatedpattern(saveitpat(x))), "TEMPERATURE OR FEVER") > 0 Then
                        ' Example: a score of 0.6 drops to 0.3. An entry that also meets the
                        ' nausea or feeling unwell check is halved again there.
                        saveitsingle(x) = saveitsingle(x) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPRFE reducing because fever only match", saveitsingle(x), "")
                    End If
                End If
            End If

            x = x + 1
        Loop
    End Sub
    ''' <summary>
    ''' Same single-match halving as the fever method, keyed on "NAUSEA".
    ''' </summary>
    Private Sub AdjustSpecialCaseNauseaOnlyMatch()
        Dim x As Integer
        x = 1
        Do Until saveitpat(x) = 0
            If saveitmatches(x) = 1 And gmaxwords > 1 Then 'perhaps only match to patter is nausea so ignore
                If InStr(UCase$(goriginalinquiry), "NAUSEA") > 0 Then
                    If InStr(UCase$(gxlatedpattern(saveitpat(x))), "NAUSEA") > 0 Then
                        saveitsingle(x) = saveitsingle(x) / 2

                        If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPRNA reducing because nausea only match", saveitsingle(x), "")
                    End If
                End If
            End If

            x = x + 1
        Loop
    End Sub
    ''' <summary>
    ''' Same single-match halving as the fever method, keyed on "FEELING UNWELL".
    ''' </summary>
    Private Sub AdjustSpecialCaseFeelingUnwellOnlyMatch()
        'if inquiry contains feeling unwell but onlt match is feeling unwell then ignore match
        Dim x As Integer
        x = 1
        Do Until saveitpat(x) = 0
            If saveitmatches(x) = 1 And gmaxwords > 1 Then 'perhaps only match to patter is feeling unwel so ignore
                If InStr(UCase$(goriginalinquiry), "FEELING UNWELL") > 0 Then
                    If InStr(UCase$(gxlatedpattern(saveitpat(x))), "FEELING UNWELL") > 0 Then
                        saveitsingle(x) = saveitsingle(x) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "PMRFU reducing because feeling unwell only match", saveitsingle(x), "")
                    End If
                End If
            End If
            x = x + 1
        Loop
    End Sub
    ''' <summary>
    ''' Halves the common cold and influenza scores whenever the inquiry mentions "RASH" anywhere,
    ''' whatever else the inquiry contains.
    ''' </summary>
    Private Sub CheckShortListIntegrity()
        Dim x As Integer
        Dim warndia As String
        x = 1
        Do Until saveitpat(x) = 0
            warndia = UCase$(TranslateDescription(illness(saveitpat(x))))

            ' Names are compared in upper case after TranslateDescription, so only an exact
            ' "COMMON COLD" name is affected; this branch makes no trace call.
            If warndia = "COMMON COLD" Then
                If InStr(UCase$(goriginalinquiry), "RASH") > 0 Then 'hmm looking for common cold with rash and no other major factors favoring common cold?
                    saveitsingle(x) = saveitsingle(x) / 2


                End If

            End If
            ' The influenza branch halves the score in the same way and also reports the new value
            ' to the trace when tracing is on.
            If warndia = "INFLUENZA" Then
                If InStr(UCase$(goriginalinquiry), "RASH") > 0 Then 'hmm looking for flu with rash and no other major factors favoring flu?
                    saveitsingle(x) = saveitsingle(x) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPINT integrity check, if rash reduce common cold and flu", saveitsingle(x), "")


                End If

            End If

            x = x + 1
        Loop
    End Sub

End Class
