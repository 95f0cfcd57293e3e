' Adjusts the candidate scores the analysis keeps in parallel arrays: saveitpat holds pattern
' indices up to a 0 terminator, and saveitsingle and saveitmatches hold the score and match count
' at the same position. The adjustment routines walk these arrays from index 1 to the 0 entry,
' test the inquiry in goriginalinquiry or temparrayinquiry against the candidate's gxlatedpattern
' text or a field read with GetFieldFromMain, and then scale, average or halve the score. While
' gtraceillnessname is non-empty, changes go to TraceAlgorithmResults, and the trace menu handlers
' set, clear and show that trace. The clarification routines ask yes/no questions through Form18,
' with globalsavetemp1 to globalsavetemp3 as inputs and globalsavetemp23 as the answer. They
' append confirmed phrases to Text1 and goriginalinquiry and store answers with
' AI5GLLIsaRememberQuestionAndAnswer.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    Private Sub AdjustIfMatchingLabs()
        Dim loop2 As Integer
        Dim loop1 As Integer
        ' Nothing is done unless the inquiry contains a colon; inside, only the temparrayinquiry
        ' terms that contain a colon are compared with the patterns.
        If InStr(goriginalinquiry, ":") = 0 Then Exit Sub
        loop1 = 1
        Do
            ' temparrayinquiry is read up to its first empty entry, so an empty slot must follow
            ' the last term.
            If Not temparrayinquiry(loop1) <> "" Then Exit Do
            If InStr(temparrayinquiry(loop1), ":") > 0 Then
                loop2 = 1
                Do
                    If saveitpat(loop2) = 0 Then Exit Do
                    ' This is a case-insensitive substring test, so the whole inquiry term, colon
                    ' included, must appear in the candidate's pattern text.
                    If InStr(UCase(gxlatedpattern(saveitpat(loop2))), UCase(temparrayinquiry(loop1))) > 0 Then
                        ' Averaging with guseprobability moves the score halfway toward it: 0.4
                        ' with guseprobability 0.8 gives (0.4+0.8)/2 = 0.6. A candidate that
                        ' matches several colon terms is averaged once for each one.
                        saveitsingle(loop2) = (saveitsingle(loop2) + guseprobability) / 2
                        If gtraceillnessname <> "" Then 'T
                            TraceAlgorithmResults(loop2, "MPLAB matching labs", saveitsingle(loop2), "")  'T
                        End If  'T
                    End If
                    loop2 = loop2 + 1
                Loop
            End If
            loop1 = loop1 + 1
        Loop
    End Sub

    Private Sub RationaliseOverPover1()
        Dim loop1 As Integer
        ' Only the first entry's score is tested. If it is above 1, every candidate is scaled once
        ' by 0.95, so the top score can stay above 1 (1.2 becomes 1.14).
        If saveitsingle(1) <= 1 Then Exit Sub
        loop1 = 1
        Do
            If saveitpat(loop1) = 0 Then Exit Do
            saveitsingle(loop1) = saveitsingle(loop1) * 0.95
            If gtraceillnessname <> "" Then 'T
                TraceAlgorithmResults(loop1, "MPRO1 rationalized in proportion to reduce P() over 1 top entry", saveitsingle(loop1), "")  'T
            End If  'T
            loop1 = loop1 + 1
        Loop
    End Sub

    Private Sub UserAdjusment()
        Dim loop1 As Integer
        Dim useradj As Single
        loop1 = 1
        Do
            If saveitpat(loop1) = 0 Then Exit Do
            ' Field 67 of the candidate's element record holds an optional numeric offset for its
            ' score.
            Dim t As String = GetFieldFromMain(elements(saveitpat(loop1)), "67")
            If t <> "" Then
                If IsNumeric(t) Then
                    useradj = Val(t)
                    ' Offsets outside the open range -1 to 1 are ignored. An accepted offset is
                    ' added, then the result is capped at 1, and a negative result becomes 0.1
                    ' rather than 0: 0.3 with -0.5 gives -0.2, stored as 0.1.
                    If useradj > -1 And useradj < 1 Then
                        saveitsingle(loop1) = saveitsingle(loop1) + useradj
                        If saveitsingle(loop1) > 1 Then saveitsingle(loop1) = 1
                        If saveitsingle(loop1) < 0 Then saveitsingle(loop1) = 0.1
                        If gtraceillnessname <> "" Then 'T
                            TraceAlgorithmResults(loop1, "MPUSR user adjustment by (" & Str(useradj) & ")", saveitsingle(loop1), "")  'T
                        End If  'T
                    End If
                End If
            End If
            loop1 = loop1 + 1
        Loop
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub IgnoreSingleMatchesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IgnoreSingleMatchesToolStripMenuItem.Click
        ' The checked state is flipped, and gignoresimglematches is kept equal to the new state.
        If IgnoreSingleMatchesToolStripMenuItem.Checked Then
            IgnoreSingleMatchesToolStripMenuItem.Checked = False
            gignoresimglematches = False
        Else
            IgnoreSingleMatchesToolStripMenuItem.Checked = True
            gignoresimglematches = True
        End If
    End Sub

    Private Sub CheckIntegrityOfSelection()
        ' IfInquiryContainsButPatternsDoesntReduce gets a body-area term and up to two related
        ' spellings, with empty strings where no alternative is given.
        IfInquiryContainsButPatternsDoesntReduce("arm", "", "")
        IfInquiryContainsButPatternsDoesntReduce("breast", "", "")
        IfInquiryContainsButPatternsDoesntReduce("chest pain", "", "")
        IfInquiryContainsButPatternsDoesntReduce("eye", "vision", "visual")
        IfInquiryContainsButPatternsDoesntReduce("face", "facial", "")
        IfInquiryContainsButPatternsDoesntReduce("hearing", "", "")
        IfInquiryContainsButPatternsDoesntReduce("heart", "cardiac", "cardio")
        IfInquiryContainsButPatternsDoesntReduce("itch", "prurit", "")
        IfInquiryContainsButPatternsDoesntReduce("leg", "", "")
        IfInquiryContainsButPatternsDoesntReduce("muscle", "", "")
        IfInquiryContainsButPatternsDoesntReduce("neck", "", "")
        IfInquiryContainsButPatternsDoesntReduce("swell", "swoll", "inflam")
        IfInquiryContainsButPatternsDoesntReduce("vagina", "vulva", "genita")
        IfInquiryContainsButPatternsDoesntReduce("vomit", "", "")
    End Sub

    Private Sub ImproveForHeartProblems()
        Dim loop2, found2 As Integer
        Dim loop1, found1 As Integer
        found1 = InStr(UCase(goriginalinquiry), "SEVERE CHEST SYMPTOMS")
        found2 = InStr(UCase(goriginalinquiry), "RADIATING CHEST PAIN")
        ' Both phrases must be in the inquiry, and then both must be in a candidate's pattern.
        ' Only then is the score averaged with 1, moving it halfway to 1: 0.6 becomes 0.8.
        If found1 > 0 And found2 > 0 Then
            loop1 = 1
            Do
                If saveitpat(loop1) = 0 Then Exit Do
                ' found1 and found2 are reused here for the candidate's pattern text.
                found1 = InStr(UCase(gxlatedpattern(saveitpat(loop1))), "SEVERE CHEST SYMPTOMS")
                found2 = InStr(UCase(gxlatedpattern(saveitpat(loop1))), "RADIATING CHEST PAIN")
                If found1 > 0 And found2 > 0 Then
                    saveitsingle(loop1) = (saveitsingle(loop1) + 1) / 2
                    If gtraceillnessname <> "" Then 'T
                        TraceAlgorithmResults(loop1, "improving heart related", saveitsingle(loop1), "")  'T
                    End If  'T
                End If
                loop1 = loop1 + 1
            Loop
        End If
    End Sub

    Private Sub CheckIfOnlyRashMatched()
        Dim loop1 As Integer
        If InStr(UCase(goriginalinquiry), "RASH") = 0 Then Exit Sub
        loop1 = 1
        Do
            If saveitpat(loop1) = 0 Then Exit Do
            ' The score is halved (0.5 to 0.25) when the candidate matched a single item, its
            ' pattern contains RASH, and its field 04 lacks DERMATITIS.
            If saveitmatches(loop1) = 1 Then
                If InStr(UCase(gxlatedpattern(saveitpat(loop1))), "RASH") > 0 Then
                    If InStr(UCase(GetFieldFromMain(elements(saveitpat(loop1)), "04")), "DERMATITIS") = 0 Then
                        saveitsingle(loop1) = (saveitsingle(loop1) / 2)
                        If gtraceillnessname <> "" Then 'T
                            TraceAlgorithmResults(loop1, "adjusting, only rash matched", saveitsingle(loop1), "")  'T
                        End If  'T
                    End If
                End If
            End If
            loop1 = loop1 + 1
        Loop
    End Sub

    Private Sub AdjustForOnlyOneElementUnmatched()
        Dim loop1 As Integer
        ' The check needs at least three inquiry items.
        If gmaxwords < 3 Then Exit Sub
        loop1 = 1
        Do
            If saveitpat(loop1) = 0 Then Exit Do
            ' A candidate that matched all but one of gmaxwords items and scores under 0.7 is
            ' averaged with 0.1. With gmaxwords 4, three matches and score 0.5, the result is
            ' (0.5+0.1)/2 = 0.3.
            If saveitmatches(loop1) = gmaxwords - 1 And saveitsingle(loop1) < 0.7 Then
                saveitsingle(loop1) = (saveitsingle(loop1) + 0.1) / 2
                If gtraceillnessname <> "" Then 'T
                    TraceAlgorithmResults(loop1, "adjusting for only one element not matched", saveitsingle(loop1), "")  'T
                End If  'T
            End If
            loop1 = loop1 + 1
        Loop
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' The shared checkbox flag stays 1 while this handler sets Check2 and Check1, so any
        ' handler that tests the flag returns early instead of reacting.
        If checkbox = 1 Then Exit Sub
        checkbox = 1
        ' Checking sets the outside-childbearing-age flag, checks Check2, unchecks Check1 and
        ' clears the pregnant and male flags. Unchecking clears only the age flag.
        If CheckBox1.Checked Then
            gfemaleoutsidechildbearingage = True
            Check2.Checked = True
            gpatientispregnant = False
            gpatientisaman = False
            Check1.Checked = False
        End If
        If Not CheckBox1.Checked Then gfemaleoutsidechildbearingage = False
        checkbox = 0
    End Sub

    Private Sub TraceOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TraceOnToolStripMenuItem.Click
        ' The current trace name is offered as the default. Cancelling the input box returns an
        ' empty string, which turns tracing off.
        gtraceillnessname = InputBox("Enter entry (disease) to trace", ggeneraltitle, gtraceillnessname)
        If gtraceillnessname <> "" Then 'T
            gtraceillnessname = Trim(gtraceillnessname)  'T
            ' Resetting the accumulated trace values keeps a new trace from mixing with figures
            ' from an earlier one.
            gtotaloftracesingles = 0  'T
            gprevioussaveitsingle = 0  'T
        End If  'T
    End Sub

    Private Sub TraceOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TraceOffToolStripMenuItem.Click
        gtraceillnessname = ""
    End Sub

    Private Sub ShowTraceResultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowTraceResultsToolStripMenuItem.Click
        Dim loop1 As Integer
        Dim t As String
        Dim value As Boolean = True
        ' The running trace total is shown first and is replaced if the traced entry is found
        ' among the candidates.
        Text22.Text = gtotaloftracesingles & nl  'T
        loop1 = 1
        Do While saveitpat(loop1) <> 0 And value = True
            ' The first candidate whose translated illness description equals the trace name,
            ' ignoring case, is used; setting value to False stops the loop there.
            If UCase(TranslateDescription(illness(saveitpat(loop1)))) = UCase(gtraceillnessname) Then  'T
                ' The score is scaled to a percentage and stored as a String. It is then
                ' left-padded to at least three characters so that Substring(0, 3) cannot fail:
                ' 0.5 gives "50", padded to " 50".
                t = saveitsingle(loop1) * 100
                If t.Length = 1 Then t = "  " & t
                If t.Length = 2 Then t = " " & t
                Text22.Text = "Approximate total is " & t.Substring(0, 3)
                value = False
            End If
            loop1 = loop1 + 1
        Loop
        loop1 = 1
        ' Trace lines in gtracearray are appended until an empty entry or index 200.
        Do While gtracearray(loop1) <> "" And loop1 < 200
            Text22.Text = Text22.Text & nl & gtracearray(loop1)
            loop1 = loop1 + 1
        Loop
    End Sub

    Private Sub patrealage_TextChanged(sender As Object, e As EventArgs) Handles patrealage.TextChanged
        ' The age text is copied into gpatientage on every edit, unvalidated.
        gpatientage = patrealage.Text
    End Sub

    Private Sub SaveToPatientsToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub AdjustBasedOnThreeRelevantItems()
        Dim loop4, loop3, found4, loop2 As Integer
        If gmaxwords < 3 Then Exit Sub
        ' loop4 starts at gmaxwords and counts the inquiry items left after the general complaints
        ' below are discounted.
        loop4 = gmaxwords
        ' ParseUsingComma fills the shared word array, which is then uppercased in place.
        ParseUsingComma(goriginalinquiry)
        loop3 = 1
        Do While word(loop3) <> ""
            word(loop3) = UCase(word(loop3))
            ' Each general complaint is replaced by the marker "-1", so it is skipped in the
            ' matching below and lowers the count.
            If word(loop3) = "ABDOMINAL PAIN OR TENDERNESS" Then word(loop3) = "-1" : loop4 = loop4 - 1
            If word(loop3) = "FEELING UNWELL" Then word(loop3) = "-1" : loop4 = loop4 - 1
            If word(loop3) = "NAUSEA" Then word(loop3) = "-1" : loop4 = loop4 - 1
            If word(loop3) = "RASH" Then word(loop3) = "-1" : loop4 = loop4 - 1
            If word(loop3) = "TEMPERATURE OR FEVER" Then word(loop3) = "-1" : loop4 = loop4 - 1
            loop3 = loop3 + 1
        Loop
        ' With gmaxwords 5 and an inquiry that includes NAUSEA and RASH, loop4 becomes 3 and the
        ' adjustment goes ahead; one more general complaint would stop it.
        If loop4 < 3 Then Exit Sub
        loop2 = 1
        Do
            If saveitpat(loop2) = 0 Then Exit Do
            found4 = 0
            loop3 = 1
            Do While word(loop3) <> ""
                If word(loop3) <> "-1" Then
                    If InStr(UCase(gxlatedpattern(saveitpat(loop2))), word(loop3)) > 0 Then found4 = found4 + 1
                End If
                loop3 = loop3 + 1
            Loop
            ' A candidate whose pattern contains at least three of the remaining items has its
            ' score averaged with 1.
            If found4 >= 3 Then
                saveitsingle(loop2) = (saveitsingle(loop2) + 1) / 2
                If gtraceillnessname <> "" Then 'T
                    TraceAlgorithmResults(loop2, "MPA3M adjusting for three stronger matches", saveitsingle(loop2), "")  'T
                End If  'T
            End If
            loop2 = loop2 + 1
        Loop
    End Sub

    Private Sub AdjustForMoreLikelyMaleFemale()
        Dim loop1 As Integer
        Dim mf As String
        ' Nothing is adjusted unless the patient's sex is set.
        If gpatientisaman = False And gpatientisawoman = False Then Exit Sub
        loop1 = 1
        Do
            If saveitpat(loop1) = 0 Then Exit Do
            ' Field 33 is compared case-sensitively with "f" and "m". A candidate marked for the
            ' other sex is scaled by 0.7 (0.6 becomes 0.42), and the trace records any non-empty
            ' field, changed or not.
            mf = GetFieldFromMain(elements(saveitpat(loop1)), "33")
            If mf <> "" Then
                If mf = "f" And gpatientisaman = True Then
                    saveitsingle(loop1) = saveitsingle(loop1) * 0.7
                End If
                If mf = "m" And gpatientisawoman = True Then
                    saveitsingle(loop1) = saveitsingle(loop1) * 0.7
                End If
                If gtraceillnessname <> "" Then 'T
                    TraceAlgorithmResults(loop1, "MPAMF adjusting for more/less likely gender", saveitsingle(loop1), "")  'T
                End If  'T
            End If
            loop1 = loop1 + 1
        Loop
    End Sub

    Private Sub AdjustForUnlikelySituation()
        Dim loop4, loop1 As Integer
        Dim u As String
        Dim x As String
        ' A runtime error jumps to the end and leaves the remaining candidates unadjusted.
        On Error GoTo Jumpoutpat
        loop1 = 1
        Do
            If saveitpat(loop1) = 0 Then Exit Do
            ' Field 69 lists comma-separated symptoms. If none of them occurs in the inquiry,
            ' ignoring case, the score is halved.
            u = GetFieldFromMain(elements(saveitpat(loop1)), "69")
            u = Trim(u)
            If u <> "" Then
                Dim y As Boolean = True
                ParseUsingComma(u)
                loop4 = 1
                Do While word(loop4) <> ""
                    If InStr(UCase(goriginalinquiry), UCase(word(loop4))) > 0 Then y = False
                    loop4 = loop4 + 1
                Loop
                If y Then
                    saveitsingle(loop1) = saveitsingle(loop1) / 2
                    If gtraceillnessname <> "" Then 'T
                        TraceAlgorithmResults(loop1, "MPUNL unlikely when specific symptom/s missing from inquiry", saveitsingle(loop1), "")  'T
                    End If  'T
                End If
            End If
            x = illness(saveitpat(loop1))
            x = TranslateDescription(x)
            ' This entry is halved unless ganalysis1especially equals the given text, ignoring
            ' case.
            If UCase(x) = "GAY BOWEL SYNDROME" Then
                If UCase(ganalysis1especially) <> "GAY MALE" Then
                    saveitsingle(loop1) = saveitsingle(loop1) / 2
                    If saveitsingle(loop1) < 0 Then saveitsingle(loop1) = 0.1
                    If gtraceillnessname <> "" Then 'T
                        TraceAlgorithmResults(loop1, "MPUNL no suggestion especially relevant", saveitsingle(loop1), "")  'T
                    End If  'T
                End If
            End If
            loop1 = loop1 + 1
        Loop
Jumpoutpat:
    End Sub

    Private Sub AdjustIfNoIRCSatisfiesCompletely()
        Dim loop2 As Integer
        Dim loop1 As Integer
        ' This runs only when gnoircsatisfiesallsymptoms is set, and it rebuilds gsuggestcategory1
        ' from empty.
        If gnoircsatisfiesallsymptoms = False Then Exit Sub
        gsuggestcategory1 = ""
        loop1 = 1
        ' At most the first ten candidates contribute.
        Do While saveitpat(loop1) <> 0 And loop1 < 11
            ParseUsingComma(GetFieldFromMain(elements(saveitpat(loop1)), "04"))
            loop2 = 1
            Do While word(loop2) <> ""
                word(loop2) = Trim(word(loop2))
                ' Field 04 categories are merged into a comma list, skipping any term already
                ' contained as a substring, ignoring case. "Skin, Infection" followed by "skin"
                ' gives "Skin,Infection".
                If InStr(UCase(gsuggestcategory1), UCase(word(loop2))) = 0 Then
                    If gsuggestcategory1 = "" Then gsuggestcategory1 = word(loop2) Else gsuggestcategory1 = gsuggestcategory1 & "," & word(loop2)
                End If
                loop2 = loop2 + 1
            Loop
            loop1 = loop1 + 1
        Loop
    End Sub

    Private Sub ClarifyBreathingDifficulties()
        Dim t As String
        Dim r
        ' Nothing is asked unless the inquiry mentions breathing difficulties.
        r = InStr(UCase(goriginalinquiry), "BREATHING DIFFICULTIES")
        If r = 0 Then Exit Sub
        r = InStr(UCase(goriginalinquiry), "INTERMITTENT SYMPTOMS")
        If r = 0 Then
            ' A remembered answer is reused. An empty result means none is stored, so the user is
            ' asked through Form18 and the reply is remembered.
            t = AI5GLLisaPleaseProvideAnAnswer("intermittent symptoms")
            If t = "" Then
                gnameconversation = "Request for clarification"
                ' Label1 receives the earlier contents of globalsavetemp1 before the question text
                ' is written there.
                Label1.Text = globalsavetemp1
                globalsavetemp1 = "Are breathing problems intermittent?"
                globalsavetemp2 = "no"
                globalsavetemp3 = "yes"
                Form18.ShowDialog()
                If globalsavetemp23 = "YES" Then
                    ' A YES appends the phrase to Text1 and copies Text1 back into
                    ' goriginalinquiry, so later checks see it.
                    Text1.Text = Text1.Text & ",intermittent symptoms"
                    goriginalinquiry = Text1.Text
                End If
                AI5GLLIsaRememberQuestionAndAnswer("intermittent symptoms", globalsavetemp23)
            End If
            If t = "YES" Then
                Text1.Text = Text1.Text & ",intermittent symptoms"
                goriginalinquiry = Text1.Text
            End If
        End If
        ' The chest-pain question is checked whether or not the breathing question was asked.
        r = InStr(UCase(goriginalinquiry), "CHEST PAIN")
        If r > 0 Then
            r = InStr(UCase(goriginalinquiry), "CHEST DISCOMFORT LONGER THAN 30 MINUTES")
            If r = 0 Then
                t = AI5GLLisaPleaseProvideAnAnswer("chest discomfort longer than 30 minutes")
                If t = "" Then
                    gnameconversation = "Request for clarification"
                    Label1.Text = globalsavetemp1
                    globalsavetemp1 = "Is chest discomfort longer than 30 minutes?"
                    globalsavetemp2 = "no"
                    globalsavetemp3 = "yes"
                    Form18.ShowDialog()
                    If globalsavetemp23 = "YES" Then
                        Text1.Text = Text1.Text & ",chest discomfort longer than 30 minutes"
                        goriginalinquiry = Text1.Text
                    End If
                    AI5GLLIsaRememberQuestionAndAnswer("chest discomfort longer than 30 minutes", globalsavetemp23)
                End If
                If t = "YES" Then
                    Text1.Text = Text1.Text & ",chest discomfort longer than 30 minutes"
                    goriginalinquiry = Text1.Text
                End If
            End If
        End If
    End Sub

    Private Sub CheckIfClarificationRequired()
        Dim loop1, loop2, l, loop3 As Integer
        Dim s, t, u, v As String
        ' Clarification questions run only while the menu option is enabled.
        If gClarifyInquiryQuestions = False Then Exit Sub
        loop3 = 1
        Do
            If temparrayinquiry(loop3) = "" Then Exit Do
            Dim x As Boolean = False
            loop2 = 1
            Do
                If symptomsarray(loop2) = "" Then Exit Do
                ' A symptomsarray record matches when its Chr(1)-delimited field 03 equals the
                ' inquiry term exactly, case included.
                s = Chr(1) & "03" & temparrayinquiry(loop3) & Chr(1)
                loop1 = InStr(symptomsarray(loop2), s)
                If loop1 > 0 Then
                    loop1 = 1
                    ' Only matching records that also have a field 08 are searched for a &CLARIFY
                    ' directive.
                    s = Chr(1) & "08"
                    loop1 = InStr(symptomsarray(loop2), s)
                    If loop1 > 0 Then
                        loop1 = InStr(UCase(symptomsarray(loop2)), "&CLARIFY")
                        If loop1 > 0 Then
                            ' The first parenthesised list after &CLARIFY gives the condition
                            ' terms and the second gives the questions. So &CLARIFY(a,b)(c) asks
                            ' about c when both a and b are in the inquiry.
                            loop1 = InStr(loop1 + 1, UCase(symptomsarray(loop2)), "(")
                            If loop1 > 0 Then t = Mid(symptomsarray(loop2), loop1 + 1, 32000)
                            l = InStr(UCase(t), ")")
                            If l > 0 Then t = Mid(t, 1, l - 1)
                            ' The search for the second list starts just after the first opening
                            ' parenthesis.
                            loop1 = InStr(loop1 + 1, UCase(symptomsarray(loop2)), "(")
                            If loop1 > 0 Then u = Mid(symptomsarray(loop2), loop1 + 1, 32000)
                            l = InStr(UCase(u), ")")
                            If l > 0 Then u = Mid(u, 1, l - 1)
                            ParseUsingComma(t)
                            x = True
                            l = 1
                            ' Every condition term must occur in the inquiry, ignoring case, for
                            ' the questions to be asked.
                            Do While word(l) <> ""
                                loop1 = InStr(UCase(goriginalinquiry), UCase(word(l)))
                                If loop1 = 0 Then x = False
                                l = l + 1
                            Loop
                            If x Then
                                ParseUsingComma(u)
                                l = 1
                                Do While word(l) <> ""
                                    loop1 = InStr(UCase(goriginalinquiry), UCase(word(l)))
                                    ' Only question terms not yet in the inquiry are put to the
                                    ' user. A YES, whether remembered or new, appends the term and
                                    ' sets gneedtodoanalysisagain.
                                    If loop1 = 0 Then
                                        v = AI5GLLisaPleaseProvideAnAnswer(word(l))
                                        If v = "" Then
                                            gnameconversation = "Request for clarification"
                                            Label1.Text = globalsavetemp1
                                            globalsavetemp1 = word(l)
                                            globalsavetemp2 = "no"
                                            globalsavetemp3 = "yes"
                                            Form18.ShowDialog()
                                            ' checkbox stays 1 from the dialog until the answer
                                            ' has been handled.
                                            checkbox = 1
                                            If globalsavetemp23 = "YES" Then
                                                Text1.Text = Text1.Text & "," & word(l)
                                                goriginalinquiry = Text1.Text
                                                Label1.Text = ""
                                                gneedtodoanalysisagain = True
                                            End If
                                            AI5GLLIsaRememberQuestionAndAnswer(word(l), globalsavetemp23)
                                        End If
                                        If v = "YES" Then
                                            Text1.Text = Text1.Text & "," & word(l)
                                            goriginalinquiry = Text1.Text
                                            Label1.Text = ""
                                            gneedtodoanalysisagain = True
                                        End If
                                        checkbox = 0
                                    End If
                                    l = l + 1
                                Loop
                            End If
                        End If
                    End If
                End If
                loop2 = loop2 + 1
            Loop
            loop3 = loop3 + 1
        Loop
    End Sub

    Private Sub AllowInquiryClarificationQuestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllowInquiryClarificationQuestionsToolStripMenuItem.Click
        ' The menu check and gClarifyInquiryQuestions are toggled together. The first branch
        ' exits, so the second runs only when the item was unchecked.
        If checkbox = 1 Then Exit Sub
        checkbox = 1
        If AllowInquiryClarificationQuestionsToolStripMenuItem.Checked Then
            AllowInquiryClarificationQuestionsToolStripMenuItem.Checked = False
            gClarifyInquiryQuestions = False
            checkbox = 0
            Exit Sub
        End If
        If Not AllowInquiryClarificationQuestionsToolStripMenuItem.Checked Then
            AllowInquiryClarificationQuestionsToolStripMenuItem.Checked = True
            gClarifyInquiryQuestions = True
            checkbox = 0
            Exit Sub
        End If
        checkbox = 0
    End Sub

End Class
