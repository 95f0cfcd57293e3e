Partial Module MainModule1

    Private Function InferonA(ByVal lookfor As String, wantedminimum As Short) As Short
        'InferonA = -1 if too many symptoms not recorded in gbrain(display the possible symptoms in window 3 and ask user to select one)
        'In InferonA only

        'INFERENCE TYPE A
        'Secondary function used by InferonK function
        '=====================================
        'Q. Can you verify the symptom is true ?
        'IF-TEST: [100 sure,75 sure,50 sure,25 sure,0 sure]
        'INFERENCE: Given a symptoms and the area of the brain, looks at the the symptoms that are connected
        'with those symptoms and if none of the words in the sentence is a symptom then it is probably not the 
        'symptom that the user wants to verify. One word is enough because one substitute word is enough.

        Dim comparbrain, sscount As Short
        Dim wcount, saycount, scount As Short
        scount = 0
        ' sscount is set once, not once per word, so matches add up across all words. With
        ' wantedminimum 1, if the first word has no match and the second has one, only the first
        ' word costs a point and every later word costs nothing.
        sscount = 0
        wcount = 1
        Do While saveword(wcount) <> ""
            comparbrain = 1
            ' The scan ends at an empty entry or after index 2000. VB And evaluates both operands,
            ' so gbrainsymptom(2001) is still read when the counter reaches 2001, and the array
            ' must reach that index unless an empty entry ends the scan first.
            Do While gbrainsymptom(comparbrain) <> "" And comparbrain < 2001
                'this symptom is similar to another symptom so accept input
                If gbrainsymptom(comparbrain) = saveword(wcount) And gbrainsymptom2(comparbrain) = lookfor Then
                    sscount = sscount + 1
                End If
                comparbrain = comparbrain + 1
            Loop
            If sscount < wantedminimum Then
                scount = scount - 1
            End If
            wcount = wcount + 1
        Loop
        ' The result is 0, or minus the number of words read while the running match total was
        ' still below wantedminimum.
        InferonA = scount
    End Function

    Private Function InferonB(ByVal lookfor As String, wantedminimum As Short) As Short
        'InferonB = -1 if too many symptoms not recorded in gbrain(display the possible symptoms in window 3 and ask user to select one)
        'In InferonB only

        'INFERENCE TYPE B
        'Secondary function used by InferonK function
        '=====================================
        'Q. Are you experiencing symptoms that are ?
        'IF-TEST: [symptom exists X sure, symptom does not exist]
        'INFERENCE: 
        'find the symptom CONDITIONS that have been confirmed and match it to the symptom condition
        'of symptoms which the syuser has said are possible, confirmed and likely, if the symptom
        'condition is found for the possible condition then increment count.
        'Then check the ailment and if the count does not match the condition then the ailment must
        'not exist.

        Dim comparbrain, saycount, scount, compa, countsame, bcount As Short
        Dim casecount1, casecount2, casecount3, casecount4, casecount5 As Short
        Dim ourmind, ourmind2 As String
        ourmind2 = Chr(8) + lookfor
        casecount5 = 0
        casecount4 = 0
        casecount3 = 0
        casecount2 = 0
        casecount1 = 0
        bcount = 0
        'ourmind is saveword, lookfor is condition
        scount = 0
        comparbrain = 1
        Do While gbrainarea(comparbrain) <> ""
            compa = InStr(gbrainarea(comparbrain), lookfor)
            If compa = 0 Then compa = InStr(gbrainarea(comparbrain), ourmind2)
            If compa > 0 Then
                ' casecount5 numbers the matching areas in scan order. Only areas 1 to 5 keep a
                ' hit count, so hits in a sixth or later area are not counted anywhere.
                casecount5 = casecount5 + 1
                saycount = 1
                Do While saveword(saycount) <> ""
                    'if the symptom is in the condition then
                    countsame = InStr(gbrainareasymptoms(comparbrain), saveword(saycount))
                    If countsame > 0 Then
                        'increase counter to show how many ailments the symptom is in

                        If casecount5 = 1 Then casecount1 = casecount1 + 1
                        If casecount5 = 2 Then casecount2 = casecount2 + 1
                        If casecount5 = 3 Then casecount3 = casecount3 + 1
                        If casecount5 = 4 Then casecount4 = casecount4 + 1
                        If casecount5 = 5 Then bcount = bcount + 1
                    End If
                    saycount = saycount + 1
                Loop
            End If
            comparbrain = comparbrain + 1
        Loop
        ' Returns -1 only when none of the first five matching areas reaches wantedminimum word
        ' hits, otherwise 0. For example, with wantedminimum 2 and area hits of 1 and 2 the result
        ' is 0. If no area matches lookfor, every count stays 0 and the result is -1 whenever
        ' wantedminimum is above 0.
        If casecount1 < wantedminimum And casecount2 < wantedminimum And casecount3 < wantedminimum And casecount4 < wantedminimum And bcount < wantedminimum Then scount = scount - 1
        InferonB = scount
    End Function


    Private Function InferonK(ByVal areaofinterest As String, ByVal symptomis As String) As Short
        'INFERENCE TYPE K - C20
        'Secondary function used by InferonK
        '=====================================
        'QUESTION: Is the symptom relevant to the area ?
        'CONCLUSION: Returns number of errors between identified symptoms and ailments based on 
        'column 2 and 3 of the databases [ bgray, bheat ] respectively in order to eliminate false 
        'negatives [ ailments, symptoms ].

        Dim areaofinterestsymptoms, pain, eye As String
        Dim donetest, donetest2, extreme As Boolean
        Dim saycount, premise1, premise2 As Short
        Dim gamesover, gamesover1, gamesover2, gamesover3, gamesover4 As Short
        Dim gamesover5 As Integer

        'fact: conclusion = True : gamesover\4 = False
        gamesover = 0
        gamesover5 = 0
        ' pain and eye are fixed lookup strings used by the "51" and "psychiatric" rules, and
        ' symptomis must occur inside them to count.
        pain = Chr(65) + Chr(19) + Chr(13) + Chr(16) + Chr(18) + Chr(1)
        eye = Chr(69) + Chr(25) + Chr(5)

        premise2 = 1
        Do While gbrainarea(premise2) <> ""
            If gbrainareasymptoms(premise2) <> "" Then
                'temp same symptom could be diff brain area
                donetest = True
                If InStr(gbrainarea(premise2), "migraine") > 0 Then donetest = False
                If InStr(gbrainarea(premise2), "YJ") > 0 Then donetest = False
                If InStr(gbrainarea(premise2), "bleeding") > 0 Then donetest = False
                If InStr(gbrainarea(premise2), "psychiatric") > 0 Then donetest = False
                If InStr(gbrainarea(premise2), "B6") > 0 Then donetest = False
                If InStr(gbrainarea(premise2), "51") > 0 Then donetest = False
                If InStr(gbrainarea(premise2), "immune") > 0 Then donetest = False
                If InStr(gbrainarea(premise2), "TIA") > 0 Then donetest = False
                If InStr(gbrainarea(premise2), "aneurysm") > 0 Then donetest = False
                If donetest = True Then
                    areaofinterestsymptoms = gbrainareasymptoms(premise2)
                    'Check if the symptoms in that area were identified
                    'Then Check if a group of symptoms were identified as being verified in the symptoms contained for that brain area
                    If InStr(areaofinterestsymptoms, symptomis) > 0 Then
                        'UnityRule of Verification per symptom per brain area in the system
                        'RULES FOR SYMPTOMS THAT IDENTIFY/LEND WEIGHT to possible ailments with the aid of symptom truth condition
                        '*********************** If identified symptom is a pain relavent symptom then need to check directly
                        'For Pain symptselect case
                        'pain-related
                        If InStr(gtumorsymptoms, symptomis) > 0 AndAlso InStr(areaofinterest, "YJ") > 0 Then gamesover = 1
                        'pain-related
                        If InStr(ganeurysmsymptoms, symptomis) > 0 AndAlso InStr(areaofinterest, "aneurysm") > 0 Then gamesover = 1
                        ' gamesover is only ever set to 1 and never cleared. The result is 1 if
                        ' any remaining area lists symptomis and the symptom string paired with a
                        ' keyword in areaofinterest also contains it; otherwise it is 0. A symptom
                        ' string left as Nothing makes InStr return 0, so that rule never fires.
                        If InStr(gbleedingsymptoms, symptomis) > 0 AndAlso InStr(areaofinterest, "bleeding") > 0 Then gamesover = 1
                        If InStr(eye, symptomis) > 0 AndAlso InStr(areaofinterest, "psychiatric") > 0 Then gamesover = 1
                        If InStr(ginfectionsymptoms, symptomis) > 0 AndAlso InStr(areaofinterest, "B6") > 0 Then gamesover = 1
                        If InStr(pain, symptomis) > 0 AndAlso InStr(areaofinterest, "51") > 0 Then gamesover = 1
                        If InStr(gimmuneprocesssymptoms, symptomis) > 0 AndAlso InStr(areaofinterest, "immune") > 0 Then gamesover = 1
                        If InStr(gTIAsymptoms, symptomis) > 0 AndAlso InStr(areaofinterest, "TIA") > 0 Then gamesover = 1
                    End If
                End If
            End If
            premise2 = premise2 + 1
        Loop

        'gamesover5 very high ... gamesover very low
        'then gamesover4 = False
        If gamesover2 < gamesover5 And gamesover3 < gamesover5 And saycount < gamesover5 And premise1 < gamesover5 And gamesover1 < gamesover5 Then gamesover4 = gamesover4 - 1
        InferonK = gamesover
    End Function

    Private Function InferonC(ByVal lookfor As String) As Short
        'INFERENCE TYPE C - B149
        'Not used in the system...

        'QUESTION: Is the symptoms relavent to this brainarea ?
        'CONCLUSION: TRUE / FALSE

        Dim comparbrain, saycount, selectsaycount, compa2 As Short
        Dim bodytemp() As Short
        ' bodytemp has indexes 0 to 100, so saveword may hold at most 100 words before its empty
        ' entry.
        ReDim bodytemp(100)
        selectsaycount = 0
        comparbrain = 1
        Do While gbrainarea(comparbrain) <> ""
            compa2 = InStr(gbrainarea(comparbrain), lookfor)
            If compa2 > 0 Then
                saycount = 1
                Do While saveword(saycount) <> ""
                    'the body contains body part
                    If bodytemp(saycount) = 0 Then
                        compa2 = InStr(gbrainareasymptoms(comparbrain), saveword(saycount))
                        If compa2 > 0 Then
                            selectsaycount = selectsaycount + 1
                            bodytemp(saycount) = 1
                        End If

                    End If
                    saycount = saycount + 1
                Loop
            End If
            comparbrain = comparbrain + 1
        Loop
        ' The result is the share of patient words found in at least one matching area, as a
        ' percentage rounded on conversion to Short. For example, 2 of 3 words gives 66.67, stored
        ' as 67. numberofwords must be above 0, since 0/0 gives NaN and converting NaN or infinity
        ' to Short throws an OverflowException.
        InferonC = (selectsaycount / numberofwords) * 100
    End Function


    Private Function InferonD(ByVal lookfor As String, ByVal symptomis As String) As Short
        'INFERENCE TYPE D - E49
        'Empty IF component in SampleInferonK1 sub
        '=====================================
        'Q. If the symptom trajectory is known is it wrong
        'IF_TEST: [symptom trajectory = TRUE, symptom trajectory = FALSE]
        'INFERENCE: Given a brain and a symptom, check the findings in that area and compare against the desired symptom, 
        'if the symptom is not in the findings then a check is done to see if the symptom has enough sets from gbrainalttruth, 
        'if a similar sentence is provided then the symptom is not in error, otherwise it is.

        ''note need to check object is developed enough before commencement.

        If symptomis <> "" Then
            Dim sayit As Short
            Dim accept2 As Boolean
            Dim comparbrain, sympcount, setcount, compa3 As Short
            Dim accept As Boolean
            Dim scount As Short
            sympcount = 0
            scount = 0
            comparbrain = 1
            Do While gbrainarea(comparbrain) <> ""
                ' Unlike InferonB, the area name must equal lookfor exactly. Only areas whose
                ' symptom list lacks symptomis go on to the set check.
                If gbrainarea(comparbrain) = lookfor AndAlso InStr(gbrainareasymptoms(comparbrain), symptomis) = 0 Then
                    'not in , do the gbrainalttruth comparison
                    accept2 = False
                    setcount = 1
                    ' sympgroup1 marks where the sets end and sympgroup2 holds their text, so the
                    ' two arrays must line up by index. accept2 stops the search at the first set
                    ' containing symptomis and is reset for each area.
                    Do While sympgroup1(setcount) <> "" And accept2 = False
                        ' search each set for symptoms connected to the symptom in error
                        compa3 = InStr(sympgroup2(setcount), symptomis)
                        If compa3 > 0 Then
                            accept2 = True
                            'it is in the array
                            ParseUsingComma(sympgroup2(setcount))
                            'check if any symptom is in the set
                            accept = False
                            sayit = 1
                            ' At most 99 words of the set are checked. And evaluates both sides,
                            ' so word(100) is still read when the count reaches 100.
                            Do While word(sayit) <> "" And sayit < 100
                                If InStr(gbrainareasymptoms(comparbrain), word(sayit)) > 0 Then
                                    accept = True
                                End If
                                sayit = sayit + 1
                            Loop
                            'if sentence given does not match symptom set give 0 score
                            If accept = False Then
                                ' Once any matching area fails the set check, the result stays -1
                                ' even if a later area passes.
                                scount = -1
                            End If
                        End If
                        setcount = setcount + 1
                    Loop
                End If
                comparbrain = comparbrain + 1
            Loop
            InferonD = scount
        End If
    End Function


    Private Function InferonE(ByVal lookfor As String, ByVal symptomis As String) As Short
        'INFERENCE TYPE E - C29
        'Used for gradient analysis
        '=====================================
        'Is diagnosis untrue because symptom trajectory likely untrue
        'IF_TEST: [symptom trajectory = TRUE, symptom trajectory = FALSE]
        'INFERENCE: Using gbrain check that symptom trajectory is NOT provided by patient 
        'and symptom has trajectory connection to the ailment.
        '
        'This is ignored in Version 1 (Does not relate to secondary cause or tertiary cause)

        Dim comparbrain, sympcount As Short

        sympcount = 0
        comparbrain = 1
        Do While gbrainsymptom(comparbrain) <> "" And comparbrain < 2001
            ' Both symptom and area must match exactly, not as substrings. The first such entry
            ' with a gbrainsymptom3 value of 2 or less returns -1 at once; otherwise the result is
            ' 0, because sympcount never changes.
            If gbrainsymptom(comparbrain) = symptomis And gbrainsymptom2(comparbrain) = lookfor Then
                If gbrainsymptom3(comparbrain) <= 2 Then
                    InferonE = -1
                    Exit Function
                End If
            End If
            comparbrain = comparbrain + 1
        Loop
        InferonE = sympcount
    End Function


    Private Function InferonF(ByVal lookfor As String, ByVal symptomis As String) As Short
        'INFERENCE TYPE F - not used
        'QUESTION: If symptom partially compares true, must the symptom be accepted or 
        'rejected (higher math) use .5 is 1/2 or 50% and goes up from there 
        'FER 4 : INF_BEGIN 
        'IF-TEST: IMPREFECT STEP BACK_FROM __ORCONSC__ [-> __ORCONSC__ ] T/F: __DOUBTEF__ 12 /12 MAKEPOSITIVE_REAL (NUMBER IDENT CHAR,_______) 
        'INFERENCE: This inference block satisfies a symptom relative to the 
        'rest of the indentified symptoms for a set of symptoms that are already 
        'identified to be verified. If the symptom at least resembles identified 
        'symptoms in that area of the brain then then that symptom is relevant.
        'CONCLUSION: >50 relevance indicates relevant, <50 relevane indicates irrelevant.
        '-1 indicates irrelevant, 0 indicates relevant/-100 relevance out of 100.

        'This is ignored in Version 1

        'temp only number of sets and size of sets has to be greater than
        'all other brainareasymptoms, must be at least 50% true even with generalising stretch.

        'if no part of symptom is in areaofinterest then reject
        Dim comparbrain, sayit, saycount, compa4, selectsaycount As Short
        Dim ourword, bramaster, symborwithcomma As String
        Dim sympreduction As Single

        InferonF = 0
        If symptomis <> "" Then
            ourword = Chr(8) + lookfor
            selectsaycount = 0
            bramaster = ""
            comparbrain = 1
            ' This scan stops after index 1999, one entry earlier than the limit in InferonA and
            ' InferonE.
            Do While gbrainarea(comparbrain) <> "" And comparbrain < 2000
                compa4 = InStr(gbrainarea(comparbrain), lookfor)
                If compa4 = 0 Then compa4 = InStr(gbrainarea(comparbrain), ourword)
                If compa4 > 0 Then
                    ' The symptom lists of all matching areas are joined with nothing between
                    ' them.
                    bramaster = bramaster + gbrainareasymptoms(comparbrain)
                End If
                comparbrain = comparbrain + 1
            Loop
            ' If symptomis appears anywhere in the joined lists the function returns 0.
            compa4 = InStr(bramaster, symptomis)
            If compa4 <= 0 Then
                compa4 = InStr(bramaster, ",")
                Do While compa4 > 0
                    selectsaycount = selectsaycount + 1
                    ' The search resumes two characters past each comma, so a comma that directly
                    ' follows another is not counted.
                    compa4 = InStr(compa4 + 2, bramaster, ",")
                Loop
                ' When glongestsetsize is 0, sympreduction keeps its starting value of 0 and the
                ' result is -1 for any symptom not found.
                If glongestsetsize > 0 Then
                    ' For example, 4 commas with glongestsetsize 10 gives 1 - 0.4 = 0.6 and a
                    ' result of 0, while 6 commas gives 0.4 and a result of -1. More commas than
                    ' glongestsetsize makes the value negative, which also gives -1.
                    sympreduction = 1 - (selectsaycount / glongestsetsize)
                End If
                'In Second Version of 23/3/2012(Fixed minor bug that was causing a displacement in the algorithm)
                If sympreduction < 0.5 Then InferonF = -1
            End If
        End If
    End Function


    Private Function InferonG(ByVal lookfor As String, ByVal symptomis As String) As Short
        'INFERENCE TYPE G - h1
        '=====================================
        'IF untrue because trajectory false 
        'IF_TEST: [correct trajectory is not continuous pain therefore false,correct trajectory is this ]
        'INFERENCE: get brainarea from brain database(true symptom trajectory) 
        'check if symptom trajectory given = true symptom trajectory given in brain database? 
        'if if not then symptom is not true it is false

        Dim comparbrain, compa5, xx As Short
        Dim sayind As String
        Dim accept As Boolean
        Dim selectsaycount As Short

        ''all the symptoms have no trajectory set yet

        selectsaycount = 0
        comparbrain = 1
        Do While gbrainarea(comparbrain) <> ""
            ' The area name must match exactly, and if several areas share the name each one can
            ' deduct again.
            If gbrainarea(comparbrain) = lookfor Then
                sayind = gbrainareasymptoms(comparbrain)
                ' Each family below deducts 1 when symptomis names the family but the area
                ' description does not. One area can therefore lower the result by up to 8, and
                ' the result is never positive.
                sayind = TranslateDescription(sayind)

                compa5 = InStr(symptomis, "balance")
                If compa5 = 0 Then compa5 = InStr(symptomis, "walk")
                If compa5 = 0 Then compa5 = InStr(symptomis, "posture")
                If compa5 > 0 Then
                    compa5 = InStr(sayind, "balance")
                    If compa5 = 0 Then compa5 = InStr(sayind, "walk")
                    If compa5 = 0 Then compa5 = InStr(sayind, "posture")
                    If compa5 = 0 Then
                        'decrease count by one
                        'must be false to decrease count
                        selectsaycount = selectsaycount - 1
                    End If

                End If

                compa5 = InStr(symptomis, "collapse")
                If compa5 = 0 Then compa5 = InStr(symptomis, "consciousness")
                If compa5 = 0 Then compa5 = InStr(symptomis, "faint")
                If compa5 = 0 Then compa5 = InStr(symptomis, "slump")
                If compa5 > 0 Then
                    compa5 = InStr(sayind, "collapse")
                    If compa5 = 0 Then compa5 = InStr(sayind, "consciousn")
                    If compa5 = 0 Then compa5 = InStr(sayind, "faint")
                    If compa5 = 0 Then compa5 = InStr(sayind, "slump")
                    If compa5 = 0 Then
                        'decrease count by one
                        'must be false to decrease count
                        selectsaycount = selectsaycount - 1
                    End If
                End If

                ' A symptom containing "eyes sensitive to light" skips the eye family and is
                ' judged only by the "sensitive to light" test in the vision family below.
                compa5 = InStr(symptomis, "eyes sensitive to light")
                If compa5 = 0 Then
                    compa5 = InStr(symptomis, "eye")
                    If compa5 = 0 Then compa5 = InStr(symptomis, "optic")
                    If compa5 = 0 Then compa5 = InStr(symptomis, "retina")
                    If compa5 = 0 Then compa5 = InStr(symptomis, "cornea")
                    If compa5 = 0 Then compa5 = InStr(symptomis, "pupil")
                    If compa5 > 0 Then
                        compa5 = InStr(sayind, "eye")
                        If compa5 = 0 Then compa5 = InStr(sayind, "optic")
                        If compa5 = 0 Then compa5 = InStr(sayind, "retina")
                        If compa5 = 0 Then compa5 = InStr(sayind, "cornea")
                        If compa5 = 0 Then compa5 = InStr(sayind, "pupil")
                        If compa5 = 0 Then
                            'decrease count by one
                            'must be false to decrease count
                            selectsaycount = selectsaycount - 1
                        End If
                    End If
                End If
                compa5 = InStr(symptomis, "memory")
                If compa5 = 0 Then compa5 = InStr(symptomis, "forget")
                If compa5 = 0 Then compa5 = InStr(symptomis, "recall")
                If compa5 > 0 Then
                    compa5 = InStr(sayind, "memory")
                    If compa5 = 0 Then compa5 = InStr(sayind, "forget")
                    If compa5 = 0 Then compa5 = InStr(sayind, "recall")
                    If compa5 = 0 Then
                        'decrease count by one
                        'must be false to decrease count
                        selectsaycount = selectsaycount - 1
                    End If
                End If

                compa5 = InStr(symptomis, "stiff neck")
                If compa5 > 0 Then
                    compa5 = InStr(sayind, "stiff neck")
                    If compa5 = 0 Then
                        'decrease count by one
                        'must be false to decrease count
                        selectsaycount = selectsaycount - 1
                    End If
                End If

                compa5 = InStr(symptomis, "numb")
                If compa5 = 0 Then compa5 = InStr(symptomis, "tingling")
                If compa5 = 0 Then compa5 = InStr(symptomis, "loss of sens")
                If compa5 = 0 Then compa5 = InStr(symptomis, "paralysis")
                If compa5 > 0 Then
                    compa5 = InStr(sayind, "numb")
                    If compa5 = 0 Then compa5 = InStr(sayind, "tingling")
                    If compa5 = 0 Then compa5 = InStr(sayind, "loss of sens")
                    If compa5 = 0 Then compa5 = InStr(sayind, "paralysis")
                    If compa5 = 0 Then
                        'decrease count by one
                        'must be false to decrease count
                        selectsaycount = selectsaycount - 1
                    End If
                End If

                ' A symptom containing "non epileptic se" skips the seizure family, so it never
                ' deducts for a missing seizure term.
                compa5 = InStr(symptomis, "non epileptic se")
                If compa5 = 0 Then
                    compa5 = InStr(symptomis, "seizure")
                    If compa5 = 0 Then compa5 = InStr(symptomis, "epilep")
                    If compa5 = 0 Then compa5 = InStr(symptomis, "convulsion")
                    If compa5 > 0 Then
                        compa5 = InStr(sayind, "seizure")
                        If compa5 = 0 Then compa5 = InStr(sayind, "epilep")
                        If compa5 = 0 Then compa5 = InStr(sayind, "convulsion")
                        If compa5 = 0 Then
                            'decrease count by one
                            'must be false to decrease count
                            selectsaycount = selectsaycount - 1

                        End If
                    End If
                End If
                compa5 = InStr(symptomis, "speech")
                If compa5 = 0 Then compa5 = InStr(symptomis, "speak")
                If compa5 = 0 Then compa5 = InStr(symptomis, "talk")
                If compa5 > 0 Then
                    compa5 = InStr(sayind, "speech")
                    If compa5 = 0 Then compa5 = InStr(sayind, "speak")
                    If compa5 = 0 Then compa5 = InStr(sayind, "talk")
                    If compa5 = 0 Then
                        'decrease count by one
                        'must be false to decrease count
                        selectsaycount = selectsaycount - 1

                    End If
                End If
                compa5 = InStr(symptomis, "vision")
                If compa5 = 0 Then compa5 = InStr(symptomis, "visual")
                If compa5 = 0 Then compa5 = InStr(symptomis, "sensitive to light")
                If compa5 = 0 Then compa5 = InStr(symptomis, "seeing")
                If compa5 > 0 Then
                    compa5 = InStr(sayind, "vision")
                    If compa5 = 0 Then compa5 = InStr(sayind, "visual")
                    If compa5 = 0 Then compa5 = InStr(sayind, "seeing")
                    If compa5 = 0 Then compa5 = InStr(sayind, "sensitive to light")
                    If compa5 = 0 Then
                        'decrease count by one
                        'must be false to decrease count
                        selectsaycount = selectsaycount - 1
                    End If
                End If
            End If
            comparbrain = comparbrain + 1
        Loop
        InferonG = selectsaycount
    End Function

    Private Function InferonH(ByVal lookfor As String, ByVal symptomis As String) As Short
        'INFERENCE TYPE H - B80
        'IF untrue because trajectory false (higher math)
        'FER 4 : INF_BEGIN 
        'IF-TEST: STEP BACK_FROM __ORCONSC__ [-> __ORCONSC__ ] T/F: __DOUBTEF__ 0 /0 MAKEPOSITIVE_REAL (NUMBER IDENT CHAR,_______) 
        'INFERENCE: This inference block checks that the symptom trajectory identified 
        'does not match the normal symptom trajectory based on the symptom rule antecedents. 
        'If the identified trajectory has 2 symptoms connected to it and the trajectory does 
        'not match, then the trajectory is reduced and the symptom trajectory is considered 
        '"False"
        'CONCLUSION: ELSE -1
        'Image trajectory

        'Only symptom may from gbrainsymptom dbase

        Dim sayind, antically As String
        Dim comparbrain, sayit, compa6, sscount As Short
        Dim accept As Boolean
        sscount = 0
        Dim compabrain As Short
        compabrain = 0
        accept = False
        'fact: conclusion = True : returned = False
        comparbrain = 1
        ' The scan ends at the first empty row or as soon as the symptom has been accepted.
        Do While gbrainmindarray(comparbrain) <> "" And accept = False
            compa6 = InStr(GetFieldValueBrain(gbrainmindarray(comparbrain), "08"), lookfor)
            If compa6 > 0 Then
                compabrain = compabrain + 1
            End If
            ' The first row whose field 08 contains lookfor only advances the count, and field 06
            ' is checked on the second matching row. The count restarts after a row whose field 06
            ' is non-empty.
            If compabrain = 2 Then
                sayind = GetFieldValueBrain(gbrainmindarray(comparbrain), "06")
                If sayind <> "" Then
                    compabrain = 0
                    'text in gbrainmindarray needs to be searched 4 symptoms
                    sayind = TranslateDescription(sayind)
                    compa6 = InStr(sayind, symptomis)
                    If compa6 > 0 Then
                        'condition true
                        accept = True
                    End If
                End If
            End If
            comparbrain = comparbrain + 1
        Loop
        ' Returns 0 when a checked description contains symptomis, otherwise -1. That includes the
        ' case where no row matches lookfor.
        If accept = False Then
            'conclusion false thus condition is already false
            sscount = -1
        End If
        InferonH = sscount
    End Function

End Module
