Partial Module MainModule1
    Public Sub DiscernFromDescription()
        'obviously it has no access to DiseaseCriteria.txt file.
        'It generalises from a list of words defined below in AI_DiscernFromDescription.frm
        'Parameters: do not change these until you have seen what is being put into the DiscernedDescription file
        On Error GoTo ExitAfterErr
        Dim ptr1%, a%, b%, pos1%, pos2%, ErrMsg$
        Dim Symptom$, CandidleSymptom2$, CandidateSymptom3$, s3$, s4$, s5$
        Dim MinimumNumberOfMatches As Short
        Dim Count1, Count2, Count3, Count4, Count5 As Short, matchfound As Boolean
        Dim passageis As String
        MinimumNumberOfMatches = 6         'Mininum number of times a word occurs b -4 minimum minimum
        b = 1                               'pointer of illness key symptoms
        a = 1                               'pointer of illness key symptoms
        While illness(b) <> ""
            passageis = TranslateDescription(illdesc(b))
            ' Lower-casing first lets the binary-compare searches below match their lower-case
            ' stems whatever the case of the source text.
            passageis = LCase(passageis)
            ' Only the first 5000 characters of each translated, lower-cased description are
            ' scanned, so stems found later do not count.
            passageis = Mid(passageis, 1, 5000)
            Symptom$ = ""                 'store candidate description keys (5)
            CandidleSymptom2$ = ""
            CandidateSymptom3$ = ""
            s4$ = ""
            s5$ = ""
            Count1 = 0                   'store count of candidate instance (5)
            Count2 = 0
            Count3 = 0
            Count4 = 0
            Count5 = 0
            pos1% = 1                     'search on string variable passageis$
            While pos1% > 0               'loop here until all abnorms are extracted
                s3$ = ""                  'load s3$ with the symptom
                ' Each pass finds the earliest stem at or after ptr1 + 1 across the whole list, so
                ' every occurrence in the passage is counted once, in reading order. A later stem
                ' replaces the current pick only when it starts strictly earlier, so on a tie the
                ' stem tested first keeps the spot.
                pos1% = InStr(ptr1% + 1, passageis, "abdom", vbBinaryCompare)
                If pos1% > 0 Then s3$ = "abdom"
                pos2% = InStr(ptr1% + 1, passageis, "arter", vbBinaryCompare)
                ' Several stems map to one group name, so counts are kept per group and not per
                ' word. For example, "vein", "arter" and "blood" all count toward "blood".
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "blood"
                pos2% = InStr(ptr1% + 1, passageis, "quadrant", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "abdom"
                pos2% = InStr(ptr1% + 1, passageis, "acne", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "dermatitis"
                pos2% = InStr(ptr1% + 1, passageis, "behav", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "behavior"
                pos2% = InStr(ptr1% + 1, passageis, "breath", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "breath"
                pos2% = InStr(ptr1% + 1, passageis, "blood", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "blood"
                pos2% = InStr(ptr1% + 1, passageis, "bone", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "bone"
                pos2% = InStr(ptr1% + 1, passageis, "breast", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "breast"
                pos2% = InStr(ptr1% + 1, passageis, "chest", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "heart"
                pos2% = InStr(ptr1% + 1, passageis, "chill", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "fever"
                pos2% = InStr(ptr1% + 1, passageis, "cough", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "cough"
                pos2% = InStr(ptr1% + 1, passageis, "deafness", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "hearing"
                pos2% = InStr(ptr1% + 1, passageis, "derma", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "dermatitis"
                pos2% = InStr(ptr1% + 1, passageis, "diarrh", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "diarhhea"
                pos2% = InStr(ptr1% + 1, passageis, "elbow", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "joint"
                pos2% = InStr(ptr1% + 1, passageis, "fever", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "fever"
                pos2% = InStr(ptr1% + 1, passageis, "fracture", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "bone"
                pos2% = InStr(ptr1% + 1, passageis, "genital", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "genitalia"
                pos2% = InStr(ptr1% + 1, passageis, "hearing", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "hearing"
                pos2% = InStr(ptr1% + 1, passageis, "heart", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "heart"
                pos2% = InStr(ptr1% + 1, passageis, "headache", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "headaches"
                pos2% = InStr(ptr1% + 1, passageis, "hepat", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "liver"
                pos2% = InStr(ptr1% + 1, passageis, "inflam", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "swelling"
                pos2% = InStr(ptr1% + 1, passageis, "itch", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "itching"
                pos2% = InStr(ptr1% + 1, passageis, "jaundice", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "liver"
                pos2% = InStr(ptr1% + 1, passageis, "joint", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "joint"
                pos2% = InStr(ptr1% + 1, passageis, "knee", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "joint"
                pos2% = InStr(ptr1% + 1, passageis, "knuckle", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "joint"
                pos2% = InStr(ptr1% + 1, passageis, "letharg", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "tiredness"
                pos2% = InStr(ptr1% + 1, passageis, "liver", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "liver"
                pos2% = InStr(ptr1% + 1, passageis, "menstrua", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "menstruation"
                pos2% = InStr(ptr1% + 1, passageis, "migraine", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "headaches"
                pos2% = InStr(ptr1% + 1, passageis, "movement", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "movement"
                pos2% = InStr(ptr1% + 1, passageis, "muscl", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "muscular"
                pos2% = InStr(ptr1% + 1, passageis, "nipple", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "breast"
                pos2% = InStr(ptr1% + 1, passageis, "numbness", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "neurological"
                pos2% = InStr(ptr1% + 1, passageis, "palsy", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "neurological"
                pos2% = InStr(ptr1% + 1, passageis, "paralysis", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "neurological"
                pos2% = InStr(ptr1% + 1, passageis, "penile", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "genitalia"
                pos2% = InStr(ptr1% + 1, passageis, "penis", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "genitalia"
                pos2% = InStr(ptr1% + 1, passageis, "peresis", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "neurological"
                pos2% = InStr(ptr1% + 1, passageis, "period", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "menstruation"
                pos2% = InStr(ptr1% + 1, passageis, "prurit", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "itching"
                pos2% = InStr(ptr1% + 1, passageis, "radiating", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "radiating"
                pos2% = InStr(ptr1% + 1, passageis, "rash", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "dermatitis"
                pos2% = InStr(ptr1% + 1, passageis, "scrot", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "genitalia"
                pos2% = InStr(ptr1% + 1, passageis, "skin", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "dermatitis"
                pos2% = InStr(ptr1% + 1, passageis, "speak", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "speech"
                pos2% = InStr(ptr1% + 1, passageis, "speech", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "speech"
                pos2% = InStr(ptr1% + 1, passageis, "sweat", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "sweating"
                pos2% = InStr(ptr1% + 1, passageis, "swell", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "swelling"
                pos2% = InStr(ptr1% + 1, passageis, "swoll", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "swelling"
                pos2% = InStr(ptr1% + 1, passageis, "testes", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "genitalia"
                pos2% = InStr(ptr1% + 1, passageis, "testic", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "genitalia"
                pos2% = InStr(ptr1% + 1, passageis, "tingling", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "neurological"
                pos2% = InStr(ptr1% + 1, passageis, "tiredness", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "tiredness"
                pos2% = InStr(ptr1% + 1, passageis, "urin", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "urinary"
                pos2% = InStr(ptr1% + 1, passageis, "vagina", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "genitalia"
                pos2% = InStr(ptr1% + 1, passageis, "vein", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "blood"
                pos2% = InStr(ptr1% + 1, passageis, "vision", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "vision"
                pos2% = InStr(ptr1% + 1, passageis, "visual", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "vision"
                pos2% = InStr(ptr1% + 1, passageis, "vomit", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "vomiting"
                pos2% = InStr(ptr1% + 1, passageis, "vulva", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "genitalia"
                pos2% = InStr(ptr1% + 1, passageis, "wrist", vbBinaryCompare)
                If pos2% > 0 And (pos1% = 0 Or pos2% < pos1%) Then pos1% = pos2% : s3$ = "joint"
                'so far we have located all occurences of a matcing word in passageis$
                ptr1% = pos1%
                If s3$ <> "" Then         'if there is a symptom then
                    matchfound = False
                    If s3$ = Symptom$ Then 'we have already found one - increase it's count
                        Count1 = Count1 + 1
                        matchfound = True
                    End If
                    If s3$ = CandidleSymptom2$ Then
                        Count2 = Count2 + 1
                        matchfound = True
                    End If
                    If s3$ = CandidateSymptom3$ Then
                        Count3 = Count3 + 1
                        matchfound = True
                    End If
                    If s3$ = s4$ Then
                        Count4 = Count4 + 1
                        matchfound = True
                    End If
                    If s3$ = s5$ Then
                        Count5 = Count5 + 1
                        matchfound = True
                    End If
                    ' Only five distinct groups are kept per illness, in order of first
                    ' appearance. A sixth distinct group found after all five slots are full is
                    ' dropped without being counted.
                    If Not matchfound Then
                        'this is the first match of s3$ in passageis$
                        If Symptom$ = "" Then Symptom$ = s3$ : Count1 = 1 : matchfound = True
                        If Not matchfound And CandidleSymptom2$ = "" Then CandidleSymptom2$ = s3$ : Count2 = 1 : matchfound = True
                        If Not matchfound And CandidateSymptom3$ = "" Then CandidateSymptom3$ = s3$ : Count3 = 1 : matchfound = True
                        If Not matchfound And s4$ = "" Then s4$ = s3$ : Count4 = 1 : matchfound = True
                        If Not matchfound And s5$ = "" Then s5$ = s3$ : Count5 = 1 : matchfound = True
                    End If
                End If
            End While
            ' A group is reported only when its stems occur at least MinimumNumberOfMatches times
            ' in the first 5000 characters. For example, "knee" 3 times, "joint" 2 and "wrist" 1
            ' give joint a count of 6, so "joint" is written.
            If Count1 >= MinimumNumberOfMatches Or Count2 >= MinimumNumberOfMatches Or Count3 >= MinimumNumberOfMatches Or Count4 >= MinimumNumberOfMatches Or Count5 >= MinimumNumberOfMatches Then
                ' Each line has the form "illness,group,group", with groups listed in first-seen
                ' order and not in count order.
                gkeysympsfromdescription(a) = illness(b)
                If Count1 >= MinimumNumberOfMatches Then gkeysympsfromdescription(a) = gkeysympsfromdescription(a) & "," & Symptom$
                If Count2 >= MinimumNumberOfMatches Then gkeysympsfromdescription(a) = gkeysympsfromdescription(a) & "," & CandidleSymptom2$
                If Count3 >= MinimumNumberOfMatches Then gkeysympsfromdescription(a) = gkeysympsfromdescription(a) & "," & CandidateSymptom3$
                If Count4 >= MinimumNumberOfMatches Then gkeysympsfromdescription(a) = gkeysympsfromdescription(a) & "," & s4$
                If Count5 >= MinimumNumberOfMatches Then gkeysympsfromdescription(a) = gkeysympsfromdescription(a) & "," & s5$
                ' a advances only when a line is written, so gkeysympsfromdescription stays packed
                ' from index 1. A reader stops at the first empty entry.
                a = a + 1
            End If
' An error while scanning an illness jumps here, so that illness is skipped and the scan moves on
' to the next one.
ExitAfterErr:
            b = b + 1
        End While
        'goal now is the build a file list for DiscernedDescription
        If gkeysympsfromdescription(1) <> "" Then
            ErrMsg$ = gdrivetouse & gusenetdirectory & "\" & "DiscernedDescription"
            On Error GoTo ErrorHandler
            FileOpen(47, ErrMsg$, OpenMode.Output)
            a = 1
            While gkeysympsfromdescription(a) <> ""
                PrintLine(47, gkeysympsfromdescription(a)) : a = a + 1
            End While
            FileClose(47)
        End If
' A failure opening or writing the file ends the sub here without any message.
ErrorHandler:
    End Sub
    Public Function AI5GLLisaPleaseProvideAnAnswer(ByVal questionis As String) As String
        'only called from AI_PatternMatch
        Dim i As Integer, Answer$
        'this function is not present in the previous version of AI.EVVINIADoctor !
        Answer = ""
        i = 1
        ' The loop keeps scanning after a match, so when a question was stored twice the later
        ' answer is returned. An unknown question returns "". Only slots 1 to 99 are searched.
        While lisaquestions(i) <> "" And i < 100
            If lisaquestions(i) = questionis Then Answer = lisaresponses(i)
            i = i + 1
        End While
        Return Answer
    End Function
    Public Sub AI5GLLIsaRememberQuestionAndAnswer(ByVal questionis, ByVal answeris)
        'The questions and answers with respect to AI_PatternMatch
        'When AI_PatternMatch checks an element in the patterns record such as:   "=Q:=(snoring or breathing?)" or "Q:really severe pain?" it calls LISA_RememberQuestionAndAnswer() so
        'that answers to the same question are remembered and not asked repeatedly.
        Dim i As Integer
        'this function appears in previous versions of AI.EVVINIADoctor !
        i = 1
        While lisaquestions(i) <> "" And i < 100
            i = i + 1
        End While
        ' When slots 1 to 99 are all filled, the new pair overwrites slot 1. A repeated question
        ' is appended again rather than updated. The lookup then returns the newest answer because
        ' the last match wins.
        If i = 100 Then i = 1        'in AI_Ready we guarantee that this array cannot overflow
        lisaquestions(i) = questionis
        lisaresponses(i) = answeris
    End Sub
    Public Sub ImproveProbailityOf(ByVal illnessis As String)
        'working with AI_ImproveProbOfEntriesContaining() the following three are working what one would expect of the name:
        'ImproveProbailityOf()
        'IfInquiryContains() - this is a call to a boolean function in this module
        'ImproveProbOfEntriesContaining()
        Dim a%, is1$
        is1 = UCase(illnessis)
        a = 1
        ' saveitpat holds illness indices and ends at its first 0. saveitsingle is read at the
        ' same position, not at the illness index.
        While saveitpat(a) <> 0
            ' (s + 1) / 2 moves the score halfway toward 1. For example, 0.4 becomes 0.7 and 1
            ' stays 1, while a score above 1 is pulled down, so 1.3 becomes 1.15.
            If UCase(TranslateDescription(illness(saveitpat(a)))) = is1 Then saveitsingle(a) = (saveitsingle(a) + 1) / 2
            a = a + 1
        End While
    End Sub
    Public Function IfInquiryContains(ByVal symptomis As String) As Boolean
        'working with AI_ImproveProbOfEntriesContaining() the following three are working what one would expect of the name:
        'ImproveProbailityOf()
        'IfInquiryContains() - this is a call to a boolean function in this module
        'ImproveProbOfEntriesContaining()
        If InStr(UCase(goriginalinquiry), UCase(symptomis)) > 0 Then IfInquiryContains = True Else IfInquiryContains = False
    End Function
    Public Sub ImproveProbOfEntriesContaining(ByVal stringis As String)
        'Called at ?OnSigns? if goriginalinquiry#(a%) contains cough, diarrhoea, feeling unwell, nausea, vomiting or another symptom, and if the candidate disease profile contains that symptom
        'and it is not too low on the probability index then i%(b%) is elevated slightly
        'according to the principle that if a patient offers a rare sign then that disease is more likely even when other symptoms suggest another illness
        Dim a%, s$
        '"cough", "diarrhoea", "feeling unwell", "nausea", "vomiting"
        s = UCase(stringis)
        If InStr(UCase(goriginalinquiry), s) <> 0 Then
            ' These common complaints are excluded, so only less usual symptoms named in the
            ' inquiry raise a candidate.
            If s <> "COUGH" And s <> "DIARRHOEA" And s <> "FEELING UNWELL" And s <> "NAUSEA" And s <> "VOMITING" Then
                a = 1
                While saveitpat(a) <> 0
                    ' Only candidates with at least three pattern matches are raised, which keeps
                    ' a weak candidate from gaining on a single symptom.
                    If saveitmatches(a) > 2 Then
                        If InStr(UCase(gxlatedpattern(saveitpat(a))), s) > 0 Then
                            'Code below copied from ?Pattern matching? after brackets removed
                            saveitsingle(a) = (saveitsingle(a) + 1) / 2
                            ' The trace line records the score after it was raised, tagged with
                            ' the symptom that caused it.
                            If gtraceillnessname <> "" Then Call TraceAlgorithmResults(a, "IPRB1 improving inquiry and pattern match (" + stringis + ")", saveitsingle(a), "")
                        End If
                    End If
                    a = a + 1
                End While
            End If
        End If
    End Sub
    Public Sub AI_ElusiveScent()
    End Sub
    Public Sub Think001()
        Dim a(50) As String
    End Sub
    Public Sub IfInquiryContainsButPatternsDoesntReduce(ByVal string1is As String, ByVal string2is As String, ByVal string3is As String)
        'called by ResultsCheck.frm
        Dim a%, i%, is1$, is2$, is3$, s1$
        On Error GoTo ErrorHandler
        is1 = UCase(string1is)
        is2 = UCase(string2is)
        is3 = UCase(string3is)
        a = InStr(UCase(goriginalinquiry), is1)
        If a% = 0 And string2is <> "" Then a = InStr(UCase(goriginalinquiry), is2)
        If a = 0 And string3is <> "" Then a = InStr(UCase(goriginalinquiry), is3)
        ' This block is reached when any one of the up to three terms appears in the inquiry.
        ' Blank second and third terms are not searched.
        If a <> 0 Then           'both the above conditions are satisfied thus description of illness should be reduced
            i = 1
            While saveitpat(i) <> 0
                'check pattern
                a = InStr(UCase(gxlatedpattern(saveitpat(i))), is1)
                If a = 0 And is2 <> "" Then a = InStr(UCase(gxlatedpattern(saveitpat(i))), is2)
                If a = 0 And is3 <> "" Then a = InStr(UCase(gxlatedpattern(saveitpat(i))), is3)
                ' A candidate is reduced only when its translated pattern contains none of the
                ' given terms.
                If a = 0 Then        'pattern does not contain string1is$ or string2is$ or string3is$
                    ' The cut is a flat 0.1 and has no lower bound, so repeated calls can push a
                    ' score below zero.
                    saveitsingle(i) = saveitsingle(i) - 0.1
                    s1$ = "Reducing because of inquiry and patterns discrepances."
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "RED01 " & s1$, saveitsingle(i), "")
                End If
                i = i + 1
            End While
        End If
ErrorHandler:
    End Sub
    Public Sub AILisaDDXScan()
        Dim [continue] As Boolean
        Dim NotedSymptoms$, CandidateDescription$
        On Error GoTo ErrorHandler
        If I_AM_AWAKE Then
            If saveitsingle(1) >= 0.9 Then [continue] = True
            While I_AM_ABLE_TO_DO
                If saveitsingle(1) > 0.9 Then     'if the first score here after the probability list has finished is too low then its probability is considered too low and loop pointers are increased to the next illness
                    Dim a As Integer
                    NotedSymptoms = UCase(TranslateDescription(GetFieldFromMain(elements(saveitpat(1)), "27")))     'get the list of symptoms of the first element of saveitpat this was the lst saved above
                    If saveitsingle(2) <= 0.8 Then [continue] = True
                    If [continue] Then
                        a = 2                           ' start looking from the second element
                        While [continue]
                            CandidateDescription = UCase(TranslateDescription(illness(saveitpat(a))))    'search amongst all remaining saveitpat for matching descriptions
                            ' A later candidate gains 0.15 when its translated name appears within
                            ' the symptom field "27" of the first candidate's element.
                            If InStr(NotedSymptoms, CandidateDescription) > 0 Then saveitsingle(a) = saveitsingle(a) + 0.15            'we have a match so add the constant to its probability
                            a = a + 1
                            ' Reaching the terminating 0 clears [continue]. That in turn clears
                            ' I_AM_ABLE_TO_DO, so the outer loop makes only one pass.
                            If saveitpat(a) = 0 Then [continue] = False             'we have exhausted them all so jump on
                        End While
                    End If
                End If
                If [continue] = False Then I_AM_ABLE_TO_DO = False
            End While
        End If
ErrorHandler:
    End Sub
    Public Sub TraceAlgorithmResults(ByVal illnessptr As Int32, ByVal algname As String, ByVal saveitsingleonexitis As Single, ByVal addinfo As String)
        Dim b As Integer, h$, i$
        If gtraceillnessname <> "" Then
            If illnessptr > 0 Then
                i = illness(saveitpat(illnessptr))
                i = TranslateDescription(i)
            End If
            ' When illnessptr is 0, the illness-name filter is skipped and the line is recorded
            ' for any caller. Otherwise only the followed illness is recorded, compared without
            ' regard to case.
            If UCase(gtraceillnessname) <> UCase(i) And illnessptr > 0 Then Exit Sub
            ' A score equal to gprevioussaveitsingle is not recorded, so unchanged values add no
            ' lines.
            If gprevioussaveitsingle = saveitsingleonexitis Then Exit Sub
            'summary line in startup register
            'e.g. 24.5 (AI_Primery_patter_match1 430) - special string digitalis.
            h = Str(saveitsingleonexitis) & " (" & algname & ")" & " " & addinfo
            b = 1
            ' Slot 200 is the last one used. Once the array is full, each new line overwrites slot
            ' 200.
            While gtracearray(b) <> "" And b < 200      'just checking that gtracearray doesn't overflow
                b = b + 1
            End While
            ' Slot 1 always holds the upper-cased name of the followed illness, and trace lines
            ' start at slot 2.
            If b = 1 Then gtracearray(1) = UCase(gtraceillnessname) : b = 2
            gtracearray(b) = h
            ' Every recorded score is added to the running total, including the repeated
            ' overwrites of slot 200.
            gtotaloftracesingles = gtotaloftracesingles + saveitsingleonexitis
        End If
    End Sub
End Module
