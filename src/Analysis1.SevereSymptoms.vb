' Adjusts the per-candidate match scores held in saveitsingle, using cues in the user's inquiry
' and in each candidate illness's data. Each scoring routine walks saveitpat from index 1 up to a
' zero entry, treating saveitpat(j) as an index into gxlatedpattern and elements, and
' saveitsingle(j) as that candidate's running score. A routine acts only when its keyword or flag
' is present. It then averages the score of each matching candidate with 1 or with
' guseprobability, so successive routines keep pulling a score toward that target. When
' gtraceillnessname is set, each change is passed to TraceAlgorithmResults with a short tag, and
' the form's event handlers keep globals and controls in step with user input.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs eight independent blocks, one per severe-symptom phrase, and a block scans candidates
    ''' only when its phrase appears in the lowercased inquiry. A candidate matches when its
    ''' lowercased translated pattern holds the phrase or one of the listed alternates, and its
    ''' score then moves halfway to 1, so 0.4 becomes 0.7. The blocks do not exclude one another, so
    ''' a candidate matching two phrases is averaged twice: 0.4 becomes 0.7, then 0.85.
    ''' </summary>
    Private Sub AdjustForSevereSymptoms()
        Dim y As Object
        Dim j As Object

        ' Lowercasing both the inquiry and each pattern makes the phrase test independent of case.
        ' InStr returns the 1-based position of the phrase, or 0 when it is absent.
        y = InStr(LCase(goriginalinquiry), "high fever")
        If y > 0 Then
            j = 1
            ' The walk stops at the first zero in saveitpat, so the array must hold a zero after
            ' the last candidate.
            Do While saveitpat(j) <> 0
                temp1 = gxlatedpattern(saveitpat(j))
                temp1 = LCase(temp1)
                y = InStr(temp1, "high fever")
                If y > 0 Then
                    'it is a high fever
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j, "MPASS checking for: high fever P()", saveitsingle(j), "")
                    End If
                End If
                j = j + 1
            Loop
        End If

        y = InStr(LCase(goriginalinquiry), "muscle cramps (severe)")
        If y > 0 Then
            j = 1
            Do While saveitpat(j) <> 0
                temp1 = gxlatedpattern(saveitpat(j))
                temp1 = LCase(temp1)
                y = InStr(temp1, "muscle cramps (severe)")
                ' The alternate wording is tried only when the first one is missing, so a pattern
                ' with either wording counts once.
                If y = 0 Then y = InStr(temp1, "muscle pains (severe)")
                If y > 0 Then
                    'it is a muscle cramp
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j, "MPMPA checking for: muscle pains (severe) P()", saveitsingle(j), "")
                    End If
                End If
                j = j + 1
            Loop
        End If

        y = InStr(LCase(goriginalinquiry), "severe abdominal pain")
        If y > 0 Then
            j = 1
            Do While saveitpat(j) <> 0
                temp1 = gxlatedpattern(saveitpat(j))
                temp1 = LCase(temp1)
                y = InStr(temp1, "severe abdominal pain")
                ' The alternates let a pattern that describes lower or lower-right abdominal pain
                ' satisfy an inquiry that only says severe abdominal pain.
                If y = 0 Then y = InStr(temp1, "severe pain in the lower abdomen")
                If y = 0 Then y = InStr(temp1, "abdominal pain in lower right quadrant")
                If y > 0 Then
                    'it is severe abdominal pain
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j, "MPLQP checking for: lower quandrant pain P()", saveitsingle(j), "")
                    End If
                End If
                j = j + 1
            Loop
        End If

        ' This block checks both the inquiry and the candidate pattern for back pain.
        y = InStr(LCase(goriginalinquiry), "severe acute back pain")
        If y > 0 Then
            j = 1
            Do While saveitpat(j) <> 0
                temp1 = gxlatedpattern(saveitpat(j))
                temp1 = LCase(temp1)
                y = InStr(temp1, "severe acute back pain")
                If y > 0 Then
                    'it is severe acute back pain
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j, "MPSBP checking for: severe acute back pain P()", saveitsingle(j), "")
                    End If
                End If
                j = j + 1
            Loop
        End If

        y = InStr(LCase(goriginalinquiry), "severe chest symptoms")
        If y > 0 Then
            j = 1
            Do While saveitpat(j) <> 0
                temp1 = gxlatedpattern(saveitpat(j))
                temp1 = LCase(temp1)
                y = InStr(temp1, "severe chest symptoms")
                ' A pattern naming boring chest pain also qualifies when the inquiry asks about
                ' severe chest symptoms.
                If y = 0 Then y = InStr(temp1, "severe boring chest pain")
                If y > 0 Then
                    'it is severe chest symptom
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j, "MPSCS checking for: severe chest symptoms P()", saveitsingle(j), "")
                    End If
                End If
                j = j + 1
            Loop
        End If

        y = InStr(LCase(goriginalinquiry), "severe itching")
        If y > 0 Then
            j = 1
            Do While saveitpat(j) <> 0
                temp1 = gxlatedpattern(saveitpat(j))
                temp1 = LCase(temp1)
                y = InStr(temp1, "severe itching")
                If y > 0 Then
                    'it is severe itching
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j, "MPSIT checking for: severe itching P()", saveitsingle(j), "")
                    End If
                End If
                j = j + 1
            Loop
        End If


        y = InStr(LCase(goriginalinquiry), "severe joint pain")
        If y > 0 Then
            j = 1
            Do While saveitpat(j) <> 0
                temp1 = gxlatedpattern(saveitpat(j))
                temp1 = LCase(temp1)
                y = InStr(temp1, "severe joint pain")
                If y > 0 Then
                    'it is severe joint pain
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j, "MPSJO checking for: severe joint pain P()", saveitsingle(j), "")
                    End If
                End If
                j = j + 1
            Loop
        End If

        y = InStr(LCase(goriginalinquiry), "severe period pain")
        If y > 0 Then
            j = 1
            Do While saveitpat(j) <> 0
                temp1 = gxlatedpattern(saveitpat(j))
                temp1 = LCase(temp1)
                y = InStr(temp1, "severe period pain")
                If y > 0 Then
                    'it is severe period pain
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j, "MPSPP checking for: severe period pain P()", saveitsingle(j), "")
                    End If
                End If
                j = j + 1
            Loop
        End If

    End Sub

    Private Sub label21b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label21b.Click

    End Sub

    Private Sub GetProbTypicalMinus1()

    End Sub



    ''' <summary>
    ''' Reads field "31" of each candidate's element record and averages the score with
    ''' guseprobability when that field holds "Y". With guseprobability 0.8, a score of 0.4 becomes
    ''' 0.6. Unlike the other checks, this runs over every candidate without any test on the
    ''' inquiry.
    ''' </summary>
    Private Sub AdjustForSuddenOnset()
        Dim analysis1variable1 As String
        Dim j As Integer

        j% = 1
        Do While saveitpat(j%) <> 0
            analysis1variable1 = GetFieldFromMain(elements(saveitpat(j%)), "31")

            ' Any other value, including an empty field, leaves the score unchanged.
            If analysis1variable1 = "Y" Then
                'it is as sudden
                saveitsingle(j%) = (saveitsingle(j%) + guseprobability) / 2
                If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(j%, "MPSUD sudden onset", saveitsingle(j%), "")
                End If
            End If

            j% = j% + 1
        Loop

    End Sub

    ''' <summary>
    ''' Appends the chosen entry to Textabovelist, adding a comma only when text is already there,
    ''' so successive picks build a comma-separated list. It then hides the list, moves focus to
    ''' analyze and restores the default cursor.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If Textabovelist.Text = "" Then
            Textabovelist.Text = ListBox2.SelectedItem
        Else
            Textabovelist.Text = Textabovelist.Text + "," + ListBox2.SelectedItem
        End If
        ListBox2.Visible = False
        analyze.Focus()
        Me.Cursor = Cursors.Default
    End Sub



    ''' <summary>
    ''' Scores each candidate by how many of its symptom-group words occur in gsymptomgrouppattern,
    ''' taken as a fraction of the number of entries in that pattern.
    ''' </summary>
    Private Sub GetProbHighLevel()
        Dim wordloc As Integer
        Dim iloc As Integer
        Dim xctr As Integer
        Dim ycounter As Integer
        Dim x As String

        Dim matchcountall As Integer
        Dim inquiry, sgp As String

        ' The entry count is the number of commas plus one, found by searching again from just
        ' past each comma. "A,B,C" gives 3, and a pattern with no comma gives 1, so the divisor is
        ' never zero.
        matchcountall = 1

        wordloc = InStr(gsymptomgrouppattern, ",")
        Do Until wordloc <= 0
            matchcountall = matchcountall + 1
            wordloc = InStr(wordloc + 1, gsymptomgrouppattern, ",")
        Loop

        ycounter% = 1
        ' Besides stopping at the zero terminator, this loop scores at most 20 candidates.
        Do While saveitpat(ycounter%) <> 0 And ycounter% <= 20
            ' iloc is reset for each candidate so counts do not carry over from one to the next.
            iloc = 0
            inquiry = UCase(gxlatedpattern(saveitpat(ycounter%)))
            sgp = UCase(FormSymptomGroupPattern(inquiry))
            ' If either the translated pattern or the symptom group pattern formed from it is
            ' empty, iloc stays 0 and the score is left alone.
            If inquiry <> "" And sgp <> "" Then
                x = ParseUsingComma(sgp)
                xctr = 1
                ' Reads word() from index 1 up to its first empty entry. Each word counts once if
                ' it occurs anywhere in the uppercased group pattern, as a substring rather than
                ' as a whole entry.
                Do While word(xctr) <> ""
                    wordloc = InStr(UCase(gsymptomgrouppattern), word(xctr))
                    If wordloc > 0 Then iloc = iloc + 1
                    xctr = xctr + 1
                Loop
            End If


            If iloc > 0 Then
                Dim matchprobability As Single
                ' For example, 2 words found against a 4-entry pattern give 0.5, and a score of
                ' 0.4 then becomes 0.45.
                matchprobability = iloc / matchcountall
                saveitsingle(ycounter%) = (saveitsingle(ycounter%) + matchprobability) / 2

                If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(ycounter%, "MPHIL high level", saveitsingle(ycounter%), "")
                End If
            End If

            ycounter% = ycounter% + 1
        Loop

    End Sub

    ''' <summary>
    ''' Copies the box text into ganalysis1history on every edit, so the global always matches what
    ''' is shown.
    ''' </summary>
    Private Sub historytextbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles historytextbox.TextChanged
        ganalysis1history = historytextbox.Text
    End Sub


    ''' <summary>
    ''' If the uppercased inquiry contains any of six cardiac keywords, each candidate whose field
    ''' "04" contains "HEART RHYTHMS OR SOUNDS" has its score averaged with 1. The keywords match as
    ''' substrings, so HEART also fires on a longer word that contains it.
    ''' </summary>
    Private Sub ProbHeartSymptoms()
        Dim foundif As Boolean
        Dim p As Integer
        Dim j As Integer

        ' foundif only ever changes from False to True, so the order of the keyword tests does not
        ' matter.
        foundif = False
        p = InStr(UCase(goriginalinquiry), "ECG")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "EKG")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "HEART")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "CARDIAC")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "CARDIO")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "AORT")
        If p > 0 Then foundif = True


        If foundif = True Then
            j% = 1
            Do While saveitpat(j%) <> 0
                ' These category checks read field "04" of the element record through
                ' GetFieldFromMain, not the translated pattern text used by
                ' AdjustForSevereSymptoms.
                temp1 = GetFieldFromMain(elements(saveitpat(j%)), "04")
                temp1 = UCase(temp1)
                p = InStr(temp1, "HEART RHYTHMS OR SOUNDS")
                If p > 0 Then
                    'it is a heart related inquiry
                    saveitsingle(j%) = (saveitsingle(j%) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j%, "MPHRT heart related inquiry", saveitsingle(j%), "")
                    End If
                End If
                j% = j% + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Follows the same scheme as the heart check, but pulls the score toward guseprobability
    ''' instead of 1. A candidate also qualifies when field "04" holds a "SEXUAL OR REPRODUCTIVE"
    ''' category.
    ''' </summary>
    Private Sub ProbBreastSymptoms()
        Dim foundif As Boolean
        Dim p As Integer
        Dim j As Integer

        foundif = False
        p = InStr(UCase(goriginalinquiry), "BREAST")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "NIPPLE")
        If p > 0 Then foundif = True

        If foundif = True Then
            j% = 1
            Do While saveitpat(j%) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j%)), "04")
                temp1 = UCase(temp1)
                p = InStr(temp1, "BREAST")
                If p = 0 Then p = InStr(temp1, "SEXUAL OR REPRODUCTIVE")
                If p > 0 Then
                    'it is a breast related inquiry
                    saveitsingle(j%) = (saveitsingle(j%) + guseprobability) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j%, "MPBRS breast related inquiry", saveitsingle(j%), "")
                    End If
                End If
                j% = j% + 1
            Loop
        End If
    End Sub



    ''' <summary>
    ''' Fires on any of five foot-related substrings, and TOE and SOLE also match inside longer
    ''' words. Candidates whose field "04" contains "ANKLE OR FOOT" move halfway to 1.
    ''' </summary>
    Private Sub ProbAnkleFootSymptoms()
        Dim foundif As Boolean
        Dim p As Integer
        Dim j As Integer

        foundif = False
        p = InStr(UCase(goriginalinquiry), "ANKLE")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "FOOT")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "TOE")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "FEET")
        If p > 0 Then foundif = True
        p = InStr(UCase(goriginalinquiry), "SOLE")
        If p > 0 Then foundif = True


        If foundif = True Then
            j% = 1
            Do While saveitpat(j%) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j%)), "04")
                temp1 = UCase(temp1)
                p = InStr(temp1, "ANKLE OR FOOT")
                If p > 0 Then
                    'it is an ankle or foot related inquiry
                    saveitsingle(j%) = (saveitsingle(j%) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j%, "MPAF1 ankle foot related inquiry", saveitsingle(j%), "")
                    End If
                End If
                j% = j% + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Only a JOINT substring in the inquiry triggers this check. Candidates qualify through JOINT
    ''' anywhere in field "04", and their scores are pulled toward guseprobability.
    ''' </summary>
    Private Sub ProbJointSymptoms()
        Dim foundif As Boolean
        Dim p As Integer
        Dim j As Integer

        foundif = False
        p = InStr(UCase(goriginalinquiry), "JOINT")
        If p > 0 Then foundif = True


        If foundif = True Then
            j% = 1
            Do While saveitpat(j%) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j%)), "04")
                temp1 = UCase(temp1)
                p = InStr(temp1, "JOINT")
                If p > 0 Then
                    'it is a joint related inquiry
                    saveitsingle(j%) = (saveitsingle(j%) + guseprobability) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j%, "MPJNT joint related inquiry", saveitsingle(j%), "")
                    End If
                End If
                j% = j% + 1
            Loop
        End If
    End Sub


    ''' <summary>
    ''' Has three independent triggers, and any one is enough: "PREGNANT" in the inquiry, "PREGN" in
    ''' ganalysis1especially, or the gpatientispregnant flag.
    ''' </summary>
    Private Sub ProbPregnancy()
        Dim foundif As Boolean
        Dim p As Integer
        Dim j As Integer

        foundif = False
        p = InStr(UCase(goriginalinquiry), "PREGNANT")
        If p > 0 Then foundif = True

        p = InStr(UCase(ganalysis1especially), "PREGN")
        If p > 0 Then foundif = True

        If gpatientispregnant = True Then foundif = True

        ' For example, with guseprobability 0.6, a candidate whose field "04" mentions PREGNANCY
        ' moves from a score of 0.2 to 0.4.
        If foundif = True Then
            j% = 1
            Do While saveitpat(j%) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j%)), "04")
                temp1 = UCase(temp1)
                p = InStr(temp1, "PREGNANCY")
                If p > 0 Then
                    'it is a pregnancy related inquiry
                    saveitsingle(j%) = (saveitsingle(j%) + guseprobability) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(j%, "MPPRE pregnancy related inquiry", saveitsingle(j%), "")
                    End If
                End If
                j% = j% + 1
            Loop
        End If
    End Sub

End Class
