' Adjusts each candidate pattern's score in saveitsingle according to body-system and patient cues
' in the inquiry. Each keyword routine searches the uppercased goriginalinquiry for substrings. On
' a hit it walks saveitpat from index 1 until an entry equals Nothing, reads field "04" of that
' pattern's element as its category, and averages the score of matching patterns with
' guseprobability; the eye and kidney routines also halve matching scores when no keyword appears.
' RaionalizeProbs instead averages every score with the pattern's share of matched words. Each
' routine rewrites saveitsingle in place, so the final scores depend on the order in which the
' routines are called.
Option Explicit On

Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    Private Sub ProbNoseThroat()
        'In MPNT we address the probabilties related to the nose and throat
        Dim found As Boolean
        ' Any one of these five words sets found. The tests are substring matches, so a longer
        ' word containing NOSE or NASAL also counts. When no word appears, no score changes.
        If InStr(UCase(goriginalinquiry), "NOSE") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "NASAL") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "THROAT") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "PHARYNX") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "LARYNX") > 0 Then found = True
        If found Then
            Dim x As Integer = 1
            ' The loop needs saveitpat to be filled from index 1 with no gaps, because the first
            ' entry equal to Nothing ends it. saveitsingle(x) is indexed in step with
            ' saveitpat(x).
            Do While saveitpat(x) <> Nothing
                ' Field "04" of the pattern's element is used as its category text. It is
                ' uppercased before the test, so the case of the stored field does not matter.
                ' temp1 is overwritten on each pass.
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "NOSE AND THROAT") > 0 Then
                    ' Averaging moves the score halfway toward guseprobability. A score of 0.4
                    ' with guseprobability 0.8 becomes 0.6, and a second boost from another
                    ' routine would take it to 0.7.
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    ' Tracing runs only when gtraceillnessname is set, and only for patterns whose
                    ' score was just changed.
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPNT1 nose and throat related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbDermatitis()
        'In MPDER we address the probabilties related to dermatitis
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "SKIN") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "RASH") > 0 Then found = True
        ' MACUL is a prefix test, so an inquiry that mentions the macula of the eye triggers this
        ' dermatitis boost as well as the eye routine.
        If InStr(UCase(goriginalinquiry), "MACUL") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "ACNE") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "PAPUL") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "BOIL") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "LESION") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "PATCH") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "BLEMISH") > 0 Then found = True
        If found Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                ' Only patterns whose category contains DERMATITIS are adjusted; other skin
                ' categories are left alone.
                If InStr(temp1, "DERMATITIS") > 0 Then
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPDER dermatitis related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbEyeVision()
        'In MPEYE we address the probabilties related to eye and vision
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "VISION") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "VISUAL") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "EYE") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "RETINA") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "PUPIL") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "MACULA") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "LENS") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "CONJUNCT") > 0 Then found = True
        ' Here a miss is not neutral, unlike most routines in this class. With no eye or vision
        ' word, patterns in the EYE OR VISION category are penalised instead of being skipped.
        If found = False Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "EYE OR VISION") > 0 Then
                    ' Halving ignores guseprobability. A score of 0.6 becomes 0.3, so an eye
                    ' pattern still in the list for an inquiry with no eye words loses half its
                    ' score.
                    saveitsingle(x) = (saveitsingle(x)) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPEYE eye vision related", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        Else
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "EYE OR VISION") > 0 Then
                    ' When an eye word is present, the boost works the same way as in the other
                    ' routines: a score of 0.2 with guseprobability 0.8 becomes 0.5.
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPEYE eye vision related", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbChildren()
        'In MPCHI we address the probabilties related to young patients
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "CHILD") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "BABY") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "NEONATE") > 0 Then found = True
        ' The child cue can come from the inquiry text, from ganalysis1especially, or from any of
        ' the three patient-age flags. Any single one is enough to trigger the boost.
        If InStr(UCase(ganalysis1especially), "CHILD") > 0 Then found = True
        If gpatientisachild = True Then found = True
        If gpatientisababy = True Then found = True
        If gpatientisaneonate = True Then found = True
        If found = True Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                ' The category test looks for the plural CHILDREN, while the inquiry tests accept
                ' CHILD on its own.
                If InStr(temp1, "CHILDREN") > 0 Then
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPCHI children related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbInfection()
        'In MPINF we address the probabilties related to an infection
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "FEVER") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "CHILLS") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "SHIVERING") > 0 Then found = True
        ' GREEN PHLEGM counts only as that two-word phrase with one space between the words.
        If InStr(UCase(goriginalinquiry), "GREEN PHLEGM") > 0 Then found = True
        If found = True Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "INFECTION") > 0 Then
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPINF infection related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbVoiceDisorders()
        'In MPVOI we address the probabilties related to voice disorders
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "VOICE") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "SPEECH") > 0 Then found = True
        ' TALK is a substring test, so forms such as TALKING also set found.
        If InStr(UCase(goriginalinquiry), "TALK") > 0 Then found = True
        If found = True Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "VOICE DISORDER") > 0 Then
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPVOI voice speech related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbKidney()
        'In MPKID we address the probabilties related to the kidney
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "URIN") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "FLANK") > 0 Then found = True
        ' SWOLL and SWELL catch forms such as SWOLLEN and SWELLING.
        If InStr(UCase(goriginalinquiry), "SWOLL") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "SWELL") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "FLUID RETE") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "LOIN") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "FLANK") > 0 Then found = True
        ' As in the eye routine, an inquiry with no kidney cue halves every pattern whose category
        ' contains KIDNEY.
        If found = False Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                ' As in the boosting branch below, the field is uppercased and any field that
                ' contains the word counts.
                temp1 = UCase(temp1)
                If InStr(temp1, "KIDNEY") > 0 Then
                    saveitsingle(x) = (saveitsingle(x)) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPKID kidney related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        Else
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "KIDNEY") > 0 Then
                    ' Kidney cues found: the score is averaged with guseprobability, so 0.3 with
                    ' guseprobability 0.9 becomes 0.6.
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPKID kidney related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbSleepSymps()
        'In MPSLP we address the probabilties related to sleep disorders
        Dim found As Boolean
        ' This routine triggers on sleep words and adjusts illnesses whose category
        ' contains "SLEEP DISORDERS".
        If InStr(UCase(goriginalinquiry), "SLEEP") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "INSOMNIA") > 0 Then found = True
        ' SNOR catches SNORE and SNORING.
        If InStr(UCase(goriginalinquiry), "SNOR") > 0 Then found = True
        If found = True Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "SLEEP DISORDERS") > 0 Then
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPSLP sleep related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbAbdominal()
        'In MPABD we address the probabilties related to the abdomen
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "ABDOM") > 0 Then found = True
        ' The quadrant phrases need the two words to be adjacent. "right upper quadrant" therefore
        ' matches, but "upper right quadrant" does not.
        If InStr(UCase(goriginalinquiry), "UPPER QUAD") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "LOWER QUAD") > 0 Then found = True
        If found = True Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                ' ABDOMINAL is tested against the category, while ABDOM is tested against the
                ' inquiry, so ABDOMEN in the inquiry is enough to trigger the boost.
                If InStr(temp1, "ABDOMINAL") > 0 Then
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPABD abdominal related inquiry", saveitsingle(x), "")
                End If
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub RaionalizeProbs()
        ' The illness patterns are ranked based on how rationally they fit with 
        ' different symptoms etc. If an illness pattern does not fit in well, then
        ' its probability is lowered. To be more exact: # of rational aspects
        ' divided by the maximum number.
        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim probab As Single
        Dim temparrayinq As Integer = 1
        Dim unwell As Boolean
        Dim nausea As Boolean
        Dim feverprob As Boolean
        ' temparrayinquiry holds the inquiry as separate phrases, read from index 1 until the
        ' first empty string. Only exact, lowercase, whole-phrase matches set the three flags.
        Do While temparrayinquiry(temparrayinq) <> ""
            If temparrayinquiry(temparrayinq) = "feeling unwell" Then unwell = True
            If temparrayinquiry(temparrayinq) = "nausea" Then nausea = True
            If temparrayinquiry(temparrayinq) = "temperature or fever" Then feverprob = True
            temparrayinq = temparrayinq + 1
        Loop
        y = 1
        Do While saveitpat(y) <> Nothing
            ' Counting restarts at zero for each pattern.
            x = 0 'current weight of association
            z = gmaxwords ' maximum weight possible
            ' x counts how many flagged phrases also appear in the pattern's text in
            ' gxlatedpattern. That array is indexed by the pattern number in saveitpat(y), not by
            ' the position y. The comparison is case-sensitive against uppercase text.
            If feverprob Then If InStr(gxlatedpattern(saveitpat(y)), "TEMPERATURE OR FEVER") > 0 Then x = x + 1
            If nausea Then If InStr(gxlatedpattern(saveitpat(y)), "NAUSEA") > 0 Then x = x + 1
            If unwell Then If InStr(gxlatedpattern(saveitpat(y)), "FEELING UNWELL") > 0 Then x = x + 1
            probab = z - x
            If probab < 1 Then probab = 1
            'the actual probability becomes the actual matches / maximum words
            probab = saveitmatches(y) / z
            ' The stored value is saveitmatches(y) divided by gmaxwords, averaged with the current
            ' score. With 3 matches and gmaxwords 6 the ratio is 0.5, so a score of 0.7 becomes
            ' 0.6.
            saveitsingle(y) = (saveitsingle(y) + probab) / 2
            ' This routine adjusts every pattern without any keyword test, so every pattern is
            ' traced when tracing is on.
            If gtraceillnessname <> "" Then TraceAlgorithmResults(y, "MPRAT rationalizing", saveitsingle(y), "")
            y = y + 1
        Loop
    End Sub
    Private Sub ProbLiver()
        ' check for liver related issues in the patient inquiry
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "JAUNDICE") > 0 Then found = True
        ' ITCH is matched as plain text, so any word containing those letters, such as ITCHY, sets
        ' found.
        If InStr(UCase(goriginalinquiry), "ITCH") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "HEPAT") > 0 Then found = True ' hepatitis
        If found = True Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                ' Only categories containing the exact phrase LIVER OR GALLBLADDER are boosted.
                If InStr(temp1, "LIVER OR GALLBLADDER") > 0 Then
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                End If
                ' The trace call sits outside the category test. When tracing is on, every pattern
                ' is traced, whether or not its score changed.
                If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPLIV liver or gallbladder related inquiry", saveitsingle(x), "")
                x = x + 1
            Loop
        End If
    End Sub
    Private Sub ProbSexuaRep()
        ' check for sexual or reproductive issues in the patient inquiry
        Dim found As Boolean
        If InStr(UCase(goriginalinquiry), "PENIS") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "PENILE") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "TESTI") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "TESTES") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "SCROTUM") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "VULVA") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "VAGINA") > 0 Then found = True
        ' PERIOD is matched as plain text, so any inquiry containing that word sets found.
        If InStr(UCase(goriginalinquiry), "PERIOD") > 0 Then found = True
        If InStr(UCase(goriginalinquiry), "MENSTRUA") > 0 Then found = True
        If found = True Then
            Dim x As Integer = 1
            Do While saveitpat(x) <> Nothing
                temp1 = GetFieldFromMain(elements(saveitpat(x)), "04")
                temp1 = UCase(temp1)
                ' Only categories containing the exact phrase SEXUAL OR REPRODUCTIVE are boosted.
                If InStr(temp1, "SEXUAL OR REPRODUCTIVE") > 0 Then
                    saveitsingle(x) = (saveitsingle(x) + guseprobability) / 2
                End If
                ' As in the liver routine, tracing covers every pattern in the list, not only the
                ' boosted ones.
                If gtraceillnessname <> "" Then TraceAlgorithmResults(x, "MPSEX sexual or reproductive related inquiry", saveitsingle(x), "")
                x = x + 1
            Loop
        End If
    End Sub

End Class
