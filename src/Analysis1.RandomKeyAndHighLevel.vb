' Adjusts the candidate scores in saveitsingle, which runs parallel to the pattern indexes in
' saveitpat; every loop walks from index 1 up to the first zero entry in saveitpat. Each routine
' tests the translated pattern text (gxlatedpattern) or its description (illdesc) for substrings
' and then raises, halves or averages the score. Every change is logged through
' TraceAlgorithmResults only when gtraceillnessname is not empty, with the shared temp1 holding
' the message. Inputs come from shared state: ganalysis1especially, temparrayinquiry, the
' highlevelpattern box, goriginalinquiry and guseprobability. A menu toggle sets guserandompick1,
' which RandomKeySelection checks before it does anything.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Behaves in one of two ways. When ganalysis1especially is empty, it halves the score of each
    ''' pattern whose description carries Chr(8) followed by "BS" or "BR". Otherwise it compares the
    ''' comma-separated words against each translated pattern: a hit pulls the score halfway toward
    ''' 1 and a miss halves it.
    ''' </summary>
    Private Sub AdjustExpeciallyRelevan02()

        ' Any runtime error jumps to the closing label, so scores already changed by earlier
        ' iterations stay changed.
        On Error GoTo AnotherError
        'check analysis1espcially field & adjust value as appropriate

        Dim ipointer, ipatternloop As Integer

        If ganalysis1especially = "" Then
            ipatternloop = 1
            Do While saveitpat(ipatternloop) <> 0
                ' Binary comparison is case-sensitive. "BR" is tested only when "BS" is absent, so
                ' a description with both is still halved only once.
                ipointer = InStr(illdesc(saveitpat(ipatternloop)), Chr(8) & "BS", CompareMethod.Binary)
                If ipointer = 0 Then ipointer = InStr(illdesc(saveitpat(ipatternloop)), Chr(8) & "BR", CompareMethod.Binary)
                If ipointer > 0 Then
                    ' Example: 0.6 becomes 0.3, and the trace records the new value.
                    saveitsingle(ipatternloop) = saveitsingle(ipatternloop) / 2
                    temp1 = "ESP01 does not to appear a likely candidate"
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ipatternloop, temp1, saveitsingle(ipatternloop), "")
                End If
                ipatternloop = ipatternloop + 1
            Loop
        Else
            ' The loop below reads word() from index 1 up to the first empty entry, so it relies
            ' on this call to fill word() from the setting.
            ParseUsingComma(ganalysis1especially)
            ipatternloop = 1
            Do While saveitpat(ipatternloop) <> 0
                Dim iwordloop As Integer
                ' Because the declaration has an initializer, skip is reset to False for each
                ' pattern, not just once.
                Dim skip As Boolean = False
                iwordloop = 1
                Do While word(iwordloop) <> ""
                    ' Each word is upper-cased but the pattern text is used as stored, so a hit
                    ' needs the word in capitals inside the pattern.
                    ipointer = InStr(gxlatedpattern(saveitpat(ipatternloop)), UCase(word(iwordloop)), CompareMethod.Binary)
                    If ipointer > 0 Then skip = True
                    iwordloop = iwordloop + 1
                Loop
                If skip = True Then
                    ' Example: 0.6 becomes (0.6+1)/2 = 0.8. Any number of matching words gives
                    ' this single adjustment, not one per word.
                    saveitsingle(ipatternloop) = (saveitsingle(ipatternloop) + 1) / 2
                    temp1 = "ESP01 could be especially relevant"
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ipatternloop, temp1, saveitsingle(ipatternloop), "")
                End If

                ' This is exactly the opposite case of the block above, so each pattern is either
                ' raised or halved, never both. Example: 0.6 becomes 0.3.
                If skip = False Then
                    saveitsingle(ipatternloop) = saveitsingle(ipatternloop) / 2
                    temp1 = "ESP01 does not to appear a likely candidate"
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ipatternloop, temp1, saveitsingle(ipatternloop), "")
                End If
                ipatternloop = ipatternloop + 1
            Loop
        End If
AnotherError:

    End Sub

    ''' <summary>
    ''' Picks one inquiry element at random from the first five slots of temparrayinquiry. It then
    ''' adds 0.25 to every pattern that contains that element, capped at 0.9.
    ''' </summary>
    Private Sub RandomKeySelection()

        Dim mkey As String
        Dim iloop As Integer
        ' This check runs before the error handler is set, so nothing changes when the option is
        ' off.
        If guserandompick1 = False Then Exit Sub
        On Error GoTo AnotherError

        Randomize()
        ' Rnd returns a value in [0,1), so x falls in 1..5.
        Dim x As Integer = Int((5 * Rnd()) + 1)
        iloop = 1
        ' If the slot is empty, the roll is repeated over a narrower range (1..4, then 1..3, then
        ' 1..2). This improves the chance of landing on a filled slot when the inquiry has few
        ' elements.
        If temparrayinquiry(x) <> "" Then
            mkey = temparrayinquiry(x)
        Else
            Randomize()
            x = Int((4 * Rnd()) + 1)
        End If

        ' mkey starts as Nothing, which VB treats as equal to "". Once a key is taken, these
        ' conditions fail and the Else branches only re-roll x without changing mkey.
        If mkey = "" And temparrayinquiry(x) <> "" Then
            mkey = temparrayinquiry(x)
        Else
            Randomize()
            x = Int((3 * Rnd()) + 1)
        End If

        If mkey = "" And temparrayinquiry(x) <> "" Then
            mkey = temparrayinquiry(x)
        Else
            Randomize()
            x = Int((2 * Rnd()) + 1)
        End If

        ' Final attempt over slots 1..2. If this slot is also empty, mkey stays empty and no score
        ' is touched.
        If mkey = "" And temparrayinquiry(x) <> "" Then
            mkey = temparrayinquiry(x)

        End If

        If mkey <> "" Then
            mkey = UCase(mkey)
            iloop = 1
            Do While saveitpat(iloop) <> 0
                ' mkey is upper-cased, but the pattern text is compared as stored with a
                ' case-sensitive search.
                If InStr(gxlatedpattern(saveitpat(iloop)), mkey, CompareMethod.Binary) > 0 Then
                    ' Example: 0.5 becomes 0.75, while 0.7 becomes 0.95 and is clamped to 0.9. A
                    ' score already above 0.9 is also brought down to 0.9 here.
                    saveitsingle(iloop) = saveitsingle(iloop) + 0.25
                    If saveitsingle(iloop) >= 0.9 Then saveitsingle(iloop) = 0.9
                    temp1 = "RND01 randomsly electing a clue to diagnosis inquiry element: " & mkey
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(iloop, temp1, saveitsingle(iloop), "")
                End If
                iloop = iloop + 1
            Loop
        End If

AnotherError:

    End Sub

    ''' <summary>
    ''' Toggles the random-clue option, flipping both the menu check mark and guserandompick1 to
    ''' match. checkbox acts as a guard: it is 1 only while the toggle runs and is reset to 0 on
    ''' both paths, and a click arriving while it is 1 is ignored.
    ''' </summary>
    Private Sub RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem.Click

        If checkbox = 1 Then
            Exit Sub
        Else
            checkbox = 1
        End If

        If RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem.Checked Then
            RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem.Checked = False
            guserandompick1 = False
            checkbox = 0
        Else
            RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem.Checked = True
            guserandompick1 = True
            checkbox = 0

        End If

    End Sub

    ''' <summary>
    ''' Scores each pattern against the upper-cased high-level text using a fixed list of keywords.
    ''' Each keyword found in both strings adds 0.03 ("ABDOM" adds only 0.01), and the sum is added
    ''' to the score, capped at 0.9.
    ''' </summary>
    Private Sub ProbHighLevelPattern()


        On Error GoTo gosubexit

        Dim iptr As Integer
        Dim itemp, iloop As Integer
        Dim gasta, gastb As String
        Dim sngprob, sngprobandcount As Single

        ' Only the input is upper-cased; pattern text is compared as stored, case-sensitively.
        gasta = UCase(highlevelpattern.Text)

        ' Increment per keyword. Nested keywords stack: "ABDOMINAL PAIN (RADIATING)" present in
        ' both gives 0.01+0.03+0.03+0.03 (including "RADIATING") = 0.10.
        sngprobandcount = 0.03

        iloop = 1
        Do While saveitpat(iloop) <> 0
            ' Reset for each pattern so that matches never carry over between patterns.
            sngprob = 0

            gastb = gxlatedpattern(saveitpat(iloop))

            If InStr(gasta, "ABDOM", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "ABDOM", CompareMethod.Binary) > 0 Then sngprob = sngprob + 0.01
            End If

            If InStr(gasta, "ABDOMINAL PAIN", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "ABDOMINAL PAIN", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "ABDOMINAL PAIN (RADIATING)", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "ABDOMINAL PAIN (RADIATING)", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "BEHAV", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "BEHAV", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "BLOOD PRESSURE", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "BLOOD PRESSURE", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "BONE", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "BONE", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "BREATHING", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "BREATHING", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "BREAST", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "BREAST", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "BREAST PAIN", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "BREAST PAIN", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "CHEST PAIN", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "CHEST PAIN", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "DIARR", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "DIARR", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "EAR", CompareMethod.Binary) > 0 Then
                ' "EAR" also occurs inside "HEART", so a pattern containing "HEART" gets no credit
                ' for this keyword. Input containing "HEART" or "HEARING" still passes the outer
                ' test.
                If InStr(gastb, "EAR", CompareMethod.Binary) > 0 And InStr(gastb, "HEART", CompareMethod.Binary) <= 0 Then 'patch for heart matching
                    sngprob = sngprob + sngprobandcount
                End If
            End If

            ' Paired spellings: either word in the input and either word in the pattern yields one
            ' increment, not two.
            iptr = InStr(gasta, "EATING", CompareMethod.Binary)
            itemp = InStr(gasta, "MEAL", CompareMethod.Binary)
            If iptr > 0 Or itemp > 0 Then
                iptr = InStr(gastb, "EATING", CompareMethod.Binary)
                itemp = InStr(gastb, "MEAL", CompareMethod.Binary)
                If iptr > 0 Or itemp > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "EYE", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "EYE", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            iptr = InStr(gasta, "FACE", CompareMethod.Binary)
            itemp = InStr(gasta, "FACIAL", CompareMethod.Binary)
            If iptr > 0 Or itemp > 0 Then
                iptr = InStr(gastb, "FACE", CompareMethod.Binary)
                itemp = InStr(gastb, "FACIAL", CompareMethod.Binary)
                If iptr > 0 Or itemp > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "GENITAL", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "GENITAL", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "INFLAM", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "INFLAM", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "GASTRO", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "GASTRO", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "HEARING", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "HEARING", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "JOINT", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "JOINT", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "KIDNEY", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "KIDNEY", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "LEG", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "LEG", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "LIVER", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "LIVER", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "MUSC", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "MUSC", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "NECK", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "NECK", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "NEURO", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "NEURO", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            iptr = InStr(gasta, "PARALYS", CompareMethod.Binary)
            itemp = InStr(gasta, "PALSY", CompareMethod.Binary)
            If iptr > 0 Or itemp > 0 Then
                iptr = InStr(gastb, "PARALYS", CompareMethod.Binary)
                itemp = InStr(gastb, "PALSY", CompareMethod.Binary)
                If iptr > 0 Or itemp > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "RADIATING", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "RADIATING", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "SEIZURE", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "SEIZURE", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "SPLEEN", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "SPLEEN", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "SWALLOW", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "SWALLOW", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            iptr = InStr(gasta, "SWELL", CompareMethod.Binary)
            itemp = InStr(gasta, "SWOLL", CompareMethod.Binary)
            If iptr > 0 Or itemp > 0 Then
                iptr = InStr(gastb, "SWELL", CompareMethod.Binary)
                itemp = InStr(gastb, "SWOLL", CompareMethod.Binary)
                If iptr > 0 Or itemp > 0 Then sngprob = sngprob + sngprobandcount
            End If

            iptr = InStr(gasta, "SKIN", CompareMethod.Binary)
            itemp = InStr(gasta, "DERMAT", CompareMethod.Binary)
            If iptr > 0 Or itemp > 0 Then
                iptr = InStr(gastb, "SKIN", CompareMethod.Binary)
                itemp = InStr(gastb, "DERMAT", CompareMethod.Binary)
                If iptr > 0 Or itemp > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "TREMOR", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "TREMOR", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "URIN", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "URIN", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "VOICE", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "VOICE", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            If InStr(gasta, "WALK", CompareMethod.Binary) > 0 Then
                If InStr(gastb, "WALK", CompareMethod.Binary) > 0 Then sngprob = sngprob + sngprobandcount
            End If

            ' The score changes and a trace is written only when at least one keyword matched.
            ' Example: 0.85 + 0.06 = 0.91 is clamped to 0.9.
            If sngprob > 0 Then
                saveitsingle(iloop) = saveitsingle(iloop) + sngprob

                If saveitsingle(iloop) > 0.9 Then
                    saveitsingle(iloop) = 0.9
                End If

                temp1 = "AIHLM1 high level match calculation"
                If gtraceillnessname <> "" Then TraceAlgorithmResults(iloop, temp1, saveitsingle(iloop), "")

            End If

            iloop = iloop + 1
        Loop
gosubexit:
    End Sub


    ''' <summary>
    ''' Applies only when the original inquiry contains ":". For each pattern whose text also has
    ''' ":", every inquiry element found in it averages the score with guseprobability. It contains
    ''' no Await, so it runs to completion on the calling thread.
    ''' </summary>
    Private Async Sub ProbForCheckImplicitStrong()

        Dim iptr As Integer
        Dim isavpat As Integer
        Dim j As Integer

        If InStr(goriginalinquiry, ":", CompareMethod.Binary) <> 0 Then

            isavpat = 1
            Do While saveitpat(isavpat) <> 0                    'increment through each matched pattern

                If InStr(gxlatedpattern(saveitpat(isavpat)), ":", CompareMethod.Binary) > 0 Then
                    j = 1
                    Do While temparrayinquiry(j) <> ""           'increment through each element of temparrayinquiry()
                        ' Both sides are upper-cased here, so this match ignores case, unlike the
                        ' other routines.
                        iptr = InStr(UCase(gxlatedpattern(saveitpat(isavpat))), UCase(temparrayinquiry(j)), CompareMethod.Binary)
                        If iptr > 0 Then
                            ' The averaging repeats once per matching element. Example with score
                            ' 0.2 and guseprobability 0.8: one match gives 0.5, and a second gives
                            ' 0.65.
                            saveitsingle(isavpat) = (saveitsingle(isavpat) + guseprobability) / 2
                            If gtraceillnessname <> "" Then TraceAlgorithmResults(isavpat, "MPIST implicit strong matches containing ':'", saveitsingle(isavpat), "")
                        End If
                        j = j + 1
                    Loop
                End If
                isavpat = isavpat + 1
            Loop
        End If

    End Sub

End Class
