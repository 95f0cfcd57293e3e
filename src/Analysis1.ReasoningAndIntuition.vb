' Re-scores the candidate patterns for an inquiry. Each routine walks `saveitpat` from index 1 up
' to its first zero. It changes the parallel score in `saveitsingle` for the same index, reading
' the pattern text from `gxlatedpattern` and the record from `elements`. The inquiry comes from
' `goriginalinquiry` and the empty-terminated list `temparrayinquiry`. Pattern text is searched
' for upper-case literals, and each change is reported through `TraceAlgorithmResults` only when
' `gtraceillnessname$` is non-empty.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs two passes over the candidates. The first pass adjusts a score when the pattern
    ''' repeatedly mentions the abdominal or diarrhoea themes named in the inquiry. The second pass
    ''' adjusts a score when field "04" of the candidate's record contains the best category and the
    ''' candidate has more than two matches.
    ''' </summary>
    Private Sub ReasoningInferHowWellPatternSatisfiesInquiry()
        ' Any runtime error, such as an index past the end of an array, jumps to `pexit`. Scores
        ' already changed in this call stay changed.
        On Error GoTo pexit

        Dim i As Integer
        Dim j As Integer
        Dim counter As Integer
        Dim counter1 As Integer
        Dim k As Integer

        Dim flagA As Boolean
        Dim flagD As Boolean

        ' The inquiry is upper-cased so the upper-case literals match whatever case the user
        ' typed.
        i = InStr(UCase(goriginalinquiry), "ABDOM")
        If i > 0 Then flagA = True
        If InStr(UCase(goriginalinquiry), "DIARR") > 0 Then flagD = True
        ' Diarrhoea takes precedence: when both words are present, only the diarrhoea counting
        ' below runs.
        If flagD = True Then flagA = False

        j = 1
        Do While saveitpat(j) <> 0
            Dim as2 As String = ""
            counter = 0
            counter1 = 0
            as2 = gxlatedpattern(saveitpat(j))

            If flagA = True Then
                i = InStr(as2, "ABDOM")
                ' The count is capped at 20 to bound the loop, since the test below only needs
                ' three or more hits.
                Do While i > 0 And counter < 20
                    counter = counter + 1
                    i = InStr(i + 1, as2, "ABDOM")
                Loop
            End If
            If flagD = True Then
                ' The first hit is the first DIARR, or the first VOMIT if there is none, or else
                ' the first ABDOM.
                i = InStr(as2, "DIARR")
                If i = 0 Then i = InStr(as2, "VOMIT")
                If i = 0 Then i = InStr(as2, "ABDOM")
                Do While i > 0 And counter1 < 20
                    counter1 = counter1 + 1
                    ' Each later step looks past the previous hit for the next ABDOM, and only if
                    ' none remains for the next VOMIT. For example, with DIARR at 10, ABDOM at 30
                    ' and VOMIT at 50, the hits are 10, 30 and 50, giving counter1 = 3.
                    k = i
                    i = InStr(k + 1, as2, "ABDOM")
                    If i = 0 Then i = InStr(k + 1, as2, "VOMIT")
                    If i = 0 Then i = InStr(k + 1, as2, "ABDOM")
                Loop
            End If

            ' `And` binds tighter than `Or`, so this reads as (flagA and at least 3 ABDOM) or
            ' (flagD and at least 3 theme hits).
            If flagA = True And counter >= 3 Or flagD = True And counter1 >= 3 Then
                ' Averages the score with 0.2, pulling it toward 0.2. A score of 0.8 becomes 0.5,
                ' and 0.1 becomes 0.15.
                saveitsingle(j) = (saveitsingle(j) + 0.2) / 2
                If gtraceillnessname$ <> "" Then Call TraceAlgorithmResults(j, "REASPI looks a good candidate", saveitsingle(j), "")
            End If

            j = j + 1
        Loop

        IdentifyMostLikelyCategories()
        ' Upper-cased so it can be found in the upper-cased field "04" regardless of case.
        gbestcategory1 = UCase$(gbestcategory1)

        j = 1
        Do While saveitpat(j) <> 0
            temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
            i = InStr(UCase(temp1), gbestcategory1)

            ' Averaging with 1 pulls the score toward 1, so 0.4 becomes 0.7. Candidates with two
            ' or fewer matches are left alone even if the category fits.
            If i > 0 And saveitmatches(j) > 2 Then
                saveitsingle(j) = (saveitsingle(j) + 1) / 2
                If gtraceillnessname$ <> "" Then Call TraceAlgorithmResults(j, "REASP2 appears to belong to most likely category", saveitsingle(j), "")
            End If
            j = j + 1
        Loop


pexit:
    End Sub

    ''' <summary>
    ''' Counts, for each named universe category, how many inquiry symptoms occur in that category's
    ''' symptom text. It then gives a candidate a single bonus if field "04" names any category that
    ''' reached three or more hits.
    ''' </summary>
    Private Sub CheckIRCUniverseView()


        'checks IRC universe against many inquiry input symptoms - looks for three or more symptom inputs in a universe category
        Dim h As Integer
        Dim m As Integer
        Dim i As Integer
        Dim flagqabd As Integer
        Dim flagqca As Integer
        Dim flagqcard As Integer
        Dim flagqbb As Integer
        Dim flagqendo As Integer
        Dim flagqeye As Integer
        Dim flagqfev As Integer
        Dim flagqgi As Integer
        Dim flaginc As Integer
        Dim flaginf As Integer
        Dim flagqk As Integer
        Dim flagqlob As Integer
        Dim flagqlymph As Integer
        Dim flagqmusc As Integer
        Dim flagqneur As Integer
        Dim flagqpsyc As Integer
        Dim flagqpulm As Integer
        Dim flagqrepro As Integer
        Dim flagqtp As Integer
        Dim flagqtrop As Integer
        Dim flagquvb As Integer
        Dim flagqvas As Integer

        h = 1
        ' `gIRCunivername` and `gIRCuniversymptoms` are parallel lists that end at the first empty
        ' name.
        Do While gIRCunivername(h) <> ""

            m = 1
            Do While temparrayinquiry(m) <> ""

                ' This is a case-sensitive substring test, so a symptom also counts when it is
                ' part of a longer phrase. If two entries share a name, their hits add up in the
                ' same counter.
                If InStr(gIRCuniversymptoms(h), temparrayinquiry(m)) > 0 Then
                    ' Names must match exactly. An entry whose name is not in this list is counted
                    ' in no counter.
                    If gIRCunivername(h) = "Abdominal" Then flagqabd = flagqabd + 1
                    If gIRCunivername(h) = "Bone or Bursa or Cartilage" Then flagqbb = flagqbb + 1
                    If gIRCunivername(h) = "Blood or bleeding or blood clots" Then flagqca = flagqca + 1
                    If gIRCunivername(h) = "Cardiovascular" Then flagqcard = flagqcard + 1
                    If gIRCunivername(h) = "Endocrine" Then flagqendo = flagqendo + 1
                    If gIRCunivername(h) = "Eyes or vision" Then flagqeye = flagqeye + 1
                    If gIRCunivername(h) = "Fever and rash" Then flagqfev = flagqfev + 1
                    If gIRCunivername(h) = "Gastrointestinal" Then flagqgi = flagqgi + 1
                    If gIRCunivername(h) = "Infection,Dermatitis" Then flaginf = flaginf + 1
                    If gIRCunivername(h) = "Inflammation" Then flaginc = flaginc + 1
                    If gIRCunivername(h) = "Kidney" Then flagqk = flagqk + 1
                    If gIRCunivername(h) = "Liver or Gallbladder" Then flagqlob = flagqlob + 1
                    If gIRCunivername(h) = "Lymphatic" Then flagqlymph = flagqlymph + 1
                    If gIRCunivername(h) = "Muscle" Then flagqmusc = flagqmusc + 1
                    If gIRCunivername(h) = "Neurological" Then flagqneur = flagqneur + 1
                    If gIRCunivername(h) = "Pulmonary" Then flagqpulm = flagqpulm + 1
                    If gIRCunivername(h) = "Personality or psychiatric" Then flagqpsyc = flagqpsyc + 1
                    If gIRCunivername(h) = "Sexual or Reproductive" Then flagqrepro = flagqrepro + 1
                    If gIRCunivername(h) = "Thyroid or parathyroid" Then flagqtp = flagqtp + 1
                    If gIRCunivername(h) = "Tropical disease" Then flagqtrop = flagqtrop + 1
                    If gIRCunivername(h) = "Urinary or bladder" Then flagquvb = flagquvb + 1
                    If gIRCunivername(h) = "Vasculitis" Then flagqvas = flagqvas + 1

                End If


                m = m + 1
            Loop


            h = h + 1
        Loop


        i = 1
        Do While saveitpat(i) <> 0
            Dim flagged As Boolean
            ' A `Dim` inside a loop keeps its value between iterations in VB, so the reset is
            ' needed or one flagged candidate would flag every later one.
            flagged = False
            temp1 = GetFieldFromMain(elements(saveitpat(i)), "04")
            ' The `ElseIf` chain stops at the first qualifying category, so a candidate gets at
            ' most one 0.1 bonus however many of its categories qualify.
            If flagqabd > 2 AndAlso InStr(UCase(temp1), "ABDOMINAL") > 0 Then
                flagged = True
            ElseIf flagqca > 2 AndAlso InStr(UCase(temp1), "BLOOD OR BLEEDING OR BLOOD CLOTS") > 0 Then
                flagged = True
            ElseIf flagqbb > 2 AndAlso InStr(UCase(temp1), "BONE OR BURSA OR CARTILAGE") > 0 Then
                flagged = True
            ElseIf flagqcard > 2 AndAlso InStr(UCase(temp1), "CARDIOVASCULAR") > 0 Then
                flagged = True
            ElseIf flagqendo > 2 AndAlso InStr(UCase(temp1), "ENDOCRINE") > 0 Then
                flagged = True
            ElseIf flagqeye > 2 AndAlso InStr(UCase(temp1), "EYES OR VISION") > 0 Then
                flagged = True
            ElseIf flagqfev > 2 AndAlso InStr(UCase(temp1), "FEVER AND RASH") > 0 Then
                flagged = True
            ElseIf flagqgi > 2 AndAlso InStr(UCase(temp1), "GASTROINTESTINAL") > 0 Then
                flagged = True
            ElseIf flaginc > 2 AndAlso InStr(UCase(temp1), "INFLAMMATION") > 0 Then
                flagged = True
            ElseIf flaginf > 2 AndAlso InStr(UCase(temp1), "INFECTION,DERMATITIS") > 0 Then
                flagged = True
            ElseIf flagqk > 2 AndAlso InStr(UCase(temp1), "KIDNEY") > 0 Then
                flagged = True
            ElseIf flagqlob > 2 AndAlso InStr(UCase(temp1), "LIVER OR GALLBLADDER") > 0 Then
                flagged = True
            ElseIf flagqlymph > 2 AndAlso InStr(UCase(temp1), "LYMPHATIC") > 0 Then
                flagged = True
            ElseIf flagqmusc > 2 AndAlso InStr(UCase(temp1), "MUSCLE") > 0 Then
                flagged = True
            ElseIf flagqneur > 2 AndAlso InStr(UCase(temp1), "NEUROLOGICAL") > 0 Then
                flagged = True
            ElseIf flagqpsyc > 2 AndAlso InStr(UCase(temp1), "PERSONALITY OR PSYCHIATRIC") > 0 Then
                flagged = True
            ElseIf flagqpulm > 2 AndAlso InStr(UCase(temp1), "PULMONARY") > 0 Then
                flagged = True
            ElseIf flagqrepro > 2 AndAlso InStr(UCase(temp1), "SEXUAL OR REPRODUCTIVE") > 0 Then
                flagged = True
            ElseIf flagqtp > 2 AndAlso InStr(UCase(temp1), "THYROID OR PARATHYROID") > 0 Then
                flagged = True
            ElseIf flagqtrop > 2 AndAlso InStr(UCase(temp1), "TROPICAL DISEASE") > 0 Then
                flagged = True
            ElseIf flagquvb > 2 AndAlso InStr(UCase(temp1), "URINARY OR BLADDER") > 0 Then
                flagged = True
            ElseIf flagqvas > 2 AndAlso InStr(UCase(temp1), "VASCULITIS") > 0 Then
                flagged = True
            End If

            If flagged = True Then
                ' The bonus is capped at 1, so 0.95 becomes 1 rather than 1.05.
                saveitsingle(i) = saveitsingle(i) + 0.1
                If saveitsingle(i) > 1 Then saveitsingle(i) = 1
                temp1 = "IRCBC category adjustment"
                If gtraceillnessname$ <> "" Then Call TraceAlgorithmResults(i, temp1, saveitsingle(i), "")
            End If

            i = i + 1
        Loop
    End Sub

    ''' <summary>
    ''' Has an empty body, so calling it changes no score.
    ''' </summary>
    Private Sub AdjustCommonSenseSympView()

    End Sub
    ''' <summary>
    ''' First it builds a tally of the distinctive inquiry symptoms found in candidate patterns.
    ''' Then it averages each candidate's score with 1 if the pattern contains a tallied symptom
    ''' seen fewer than 11 times.
    ''' </summary>
    Private Sub AdjustBasedOnSymps()

        Dim I As Integer
        Dim count1 As Integer
        Dim count2 As Integer

        Dim found As Boolean

        ' Slot 0 is never used. Entries are written from slot 1, and an empty string or a zero
        ' tally marks the end of the table.
        Dim TEMPSTRAY(300) As String
        Dim TEMPINTAL(300) As Integer
        Dim temp2 As String


        count2 = 1

        count1 = 1
        Do While saveitpat(count1) <> 0
            Dim as2 As String
            as2 = gxlatedpattern(saveitpat(count1))
            found = False
            I = 1
            Do While temparrayinquiry(I) <> ""
                ' Generic complaints are skipped because they fit too many patterns to tell
                ' candidates apart.
                If temparrayinquiry(I) <> "feeling unwell" AndAlso temparrayinquiry(I) <> "nausea" AndAlso temparrayinquiry(I) <> "temperature or fever" AndAlso temparrayinquiry(I) <> "chills or shivering" AndAlso temparrayinquiry(I) <> "catarrh or runny nose" AndAlso temparrayinquiry(I) <> "cough" Then
                    ' `found` stays True after any hit, and `temp2` ends up holding the last
                    ' matching symptom in inquiry order, so each candidate contributes at most one
                    ' symptom.
                    If InStr(as2, UCase(temparrayinquiry(I))) > 0 Then found = True : temp2 = temparrayinquiry(I)
                End If
                I = I + 1
            Loop
            If found = True Then
                found = False
                'variation added
                I = 1
                Do While TEMPSTRAY(I) <> "" And I < 200
                    If temp2 = TEMPSTRAY(I) Then
                        ' The tally only grows when the symptom text appears literally, with
                        ' matching case, in the original inquiry. Otherwise `found` stays False
                        ' and the symptom is appended again as a new entry with tally 1.
                        If InStr(goriginalinquiry, temp2) > 0 Then
                            TEMPINTAL(I) = TEMPINTAL(I) + 1
                            found = True
                        End If
                    End If
                    I = I + 1
                Loop
                If found = False Then
                    TEMPSTRAY(count2) = temp2
                    TEMPINTAL(count2) = 1

                    count2 = count2 + 1
                    ' Once the table reaches slot 199, each further new symptom overwrites that
                    ' slot instead of growing the table.
                    If count2 > 199 Then count2 = 199
                End If
            End If

            count1 = count1 + 1
        Loop

        'NEXT LOOP SKIPS VERBS THAT ARE TOO COMMON
        count1 = 1
        Do While saveitpat(count1) <> 0
            I = 1
            ' Every stored entry starts at 1, so the first zero tally marks the end of the table.
            Do While TEMPINTAL(I) <> 0
                ' A symptom tallied 11 or more times is treated as too common and gives no bonus.
                If TEMPINTAL(I) < 11 Then
                    If InStr(gxlatedpattern(saveitpat(count1)), UCase(TEMPSTRAY(I))) > 0 Then
                        ' Averaging with 1 maps 0.5 to 0.75. `Exit Do` limits each candidate to
                        ' one bonus, taken from the first qualifying entry in table order.
                        saveitsingle(count1) = (saveitsingle(count1) + 1) / 2
                        temp1 = "AIFRQ adjusting based on symptom/event history in short list: " & TEMPSTRAY(I)
                        If gtraceillnessname$ <> "" Then Call TraceAlgorithmResults(count1, temp1, saveitsingle(count1), "")
                        Exit Do
                    End If
                End If
                I = I + 1
            Loop

            count1 = count1 + 1
        Loop

    End Sub
    Private Sub Intuition001() 'takes special care of occassional leaps in intuition which are not captured in pattern
        ' An error jumps to `pexit`, leaving any bonuses already applied in place.
        On Error GoTo pexit

        'looks for inquiry verbs to adjust pattern reliability based on patient response
        Dim findit As Integer
        Dim flagab As Boolean 'tests whether abdominal cramps experienced by patient
        Dim flagbdi As Boolean 'tests whether blood in diarrhoea experienced by patient
        Dim flagbur As Boolean 'tests whether blood in urine experienced by patient
        Dim flagbvi As Boolean 'tests whether blurred or impaired vision experienced by patient
        Dim flagdea As Boolean 'tests whether deafness experienced by patient
        Dim flagj As Boolean 'tests whether jaundice experienced by patient
        Dim flagml As Boolean 'tests whether movable breast lump experienced by patient
        Dim flagpain As Boolean 'tests whether radiating pain experienced by patient
        Dim flagpucw As Boolean 'tests whether pain when passing urine experienced by patient
        Dim flagpal As Boolean 'tests whether palpitations or rapid heartbeat experienced by patient
        Dim flate As Boolean 'tests whether difficulty swallowing experienced by patient
        Dim flagsj As Boolean 'test swelled joints
        Dim flagtrem As Boolean 'test tremor experienced
        Dim flagubr As Boolean 'test unusual bleeding experienced
        Dim flagwp As Boolean 'test walking problems experienced
        Dim flagwsr As Boolean 'test widespread rash experienced

        Dim temp1 As String
        Dim reliability1$
        Dim as2 As String = ""

        findit = 1
        ' The flags test lower-case phrases with case-sensitive `InStr`, so only inquiries holding
        ' the exact lower-case wording set them.
        If InStr(goriginalinquiry, "abdominal cramps") > 0 Then flagab = True
        If InStr(goriginalinquiry, "blood in diarrhoea") > 0 Then flagbdi = True
        If InStr(goriginalinquiry, "blood in urine") > 0 Then flagbur = True
        If InStr(goriginalinquiry, "blurred vision or impaired vision") > 0 Then flagbvi = True
        If InStr(goriginalinquiry, "impaired hearing or deafness") > 0 Then flagdea = True
        If InStr(goriginalinquiry, "jaundice") > 0 Then flagj = True
        If InStr(goriginalinquiry, "movable breast lump") > 0 Then flagml = True
        If InStr(goriginalinquiry, "pain radiat") > 0 Then flagpain = True
        If InStr(goriginalinquiry, "radiating chest pain") > 0 Then flagpain = True 'included; may appear redundant but needed
        If InStr(goriginalinquiry, "pain when passing urine") > 0 Then flagpucw = True
        If InStr(goriginalinquiry, "palpitations or rapid heartbeat") > 0 Then flagpal = True
        If InStr(goriginalinquiry, "difficulty swallowing or pain when swallowing") > 0 Then flate = True
        If InStr(goriginalinquiry, "swollen joint/s") > 0 Then flagsj = True
        If InStr(goriginalinquiry, "tremor or shaky movements") > 0 Then flagtrem = True
        If InStr(goriginalinquiry, "unusual vaginal bleeding") > 0 Then flagubr = True
        If InStr(goriginalinquiry, "walking problems") > 0 Then flagwp = True
        If InStr(goriginalinquiry, "widespread skin rash") > 0 Then flagwsr = True

        findit = 1
        Do While saveitpat(findit) <> 0
            Dim snq As Boolean 'use this boolean to test actual symptom patient enters against pattern content

            ' The pattern number is passed to `elements` in its string form.
            as2 = CStr(saveitpat(findit))

            temp1 = elements(as2)
            ' Field "22" is trimmed before it is compared with the three excluded values.
            reliability1$ = Trim(GetFieldFromMain(temp1, "22"))
            ' Skipping jumps to `ulipatlater1`, so the index still advances and the loop moves on
            ' to the next candidate.
            If reliability1$ = "W" Or reliability1$ = "> 150,000" Or reliability1$ = "1 or less in a million" Then GoTo ulipatlater1 'not reliable provided somehow got this far
            ' It must be reset on every pass, since `snq` keeps its previous value across loop
            ' iterations.
            snq = False

            ' The pattern side is matched in upper case. The first phrase present both in the
            ' inquiry and in the pattern sets `snq`, and the chain stops there.
            If flagab = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "ABDOMINAL CRAMPS") > 0 Then
                snq = True
            ElseIf flagbdi = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "BLOOD IN DIARRHEA") > 0 Then
                snq = True
            ElseIf flagbdi = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "BLOOD IN DIARRHOEA") > 0 Then
                snq = True
            ElseIf flagbur = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "BLOOD IN URINE") > 0 Then
                snq = True
            ElseIf flagbvi = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "BLURRED VISION OR IMPAIRED VISION") > 0 Then
                snq = True
            ElseIf flagdea = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "IMPAIRED HEARING OR DEAFNESS") > 0 Then
                snq = True
            ElseIf flagj = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "JAUNDICE") > 0 Then
                snq = True
            ElseIf flagpucw = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "PAIN WHEN PASSING URINE") > 0 Then
                snq = True
            ElseIf flagml = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "MOVABLE BREAST LUMP") > 0 Then
                snq = True
            ElseIf flagpal = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "PALPITATIONS OR RAPID HEARTBEAT") > 0 Then
                snq = True
            ElseIf flagpain = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "PAIN RADIAT") > 0 Then
                snq = True
            ElseIf flagpain = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "RADIATING CHEST PAIN") > 0 Then
                snq = True
            ElseIf flate = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "DIFFICULTY SWALLOWING OR PAIN WHEN SWALLOWING") > 0 Then
                snq = True
            ElseIf flagsj = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "SWOLLEN JOINT/S") > 0 Then
                snq = True
            ElseIf flagtrem = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "TREMOR OR SHAKY MOVEMENTS") > 0 Then
                snq = True
            ElseIf flagubr = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "UNUSUAL VAGINAL BLEEDING") > 0 Then
                snq = True
            ElseIf flagwp = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "WALKING PROBLEMS") > 0 Then
                snq = True
            ElseIf flagwsr = True AndAlso InStr(gxlatedpattern(saveitpat(findit)), "WIDESPREAD SKIN RASH") > 0 Then
                snq = True
            End If

            If snq = True Then
                ' The 0.2 bonus only applies below 0.7, so the result stays under 0.9. A score of
                ' 0.65 becomes 0.85, while 0.7 is left unchanged.
                If saveitsingle(findit) < 0.7 Then
                    saveitsingle(findit) = saveitsingle(findit) + 0.2
                    temp1 = "INTST intuitive adjustment "
                    If gtraceillnessname$ <> "" Then Call TraceAlgorithmResults(findit, temp1, saveitsingle(findit), "")
                End If
            End If

ulipatlater1:
            findit = findit + 1
        Loop

pexit:

    End Sub
End Class
