' Adjusts the per-candidate scores in saveitsingle using patient details, age ranges, a best
' category, weak word matches and a fixed list of common diseases. Each routine walks saveitpat
' from index 1 and stops at its first zero entry; the entry's value indexes elements and illness,
' and saveitsingle(k) holds that candidate's score. Boosts average the score with 1, moving it
' halfway up (0.4 becomes 0.7), while penalties multiply it by a factor or average it with a
' smaller value. The routines share global patient flags and ganalysis1especially, which
' Textabovelist_TextChanged fills. When gtraceillnessname is set, most adjustments are reported
' through TraceAlgorithmResults.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    Private f As String

    ''' <summary>
    ''' Counts how many patient factors apply into gespeciallyrelevantitemsthatapply. It then gives
    ''' each candidate a point for every factor its record supports, and boosts the score of any
    ''' candidate with at least one point.
    ''' </summary>
    Private Sub GetProbEspeciallyApplies()
        Dim b, c As String
        Dim patrequirements As String
        Dim strmatched As Integer, k As Integer, size As Integer
        Dim ageadjflag As Boolean, agestep As Boolean, age2 As Boolean, ageindex As Boolean, age3 As Boolean, age4 As Boolean, isincommon As Boolean
        Dim foundit As Integer
        Dim count As Integer
        Dim linnum As Boolean, linposition As Integer
        Dim matchratio As Single

        ' Each set age-group flag, sudden onset and a filled age box adds one to the total. The
        ' free-text items are added after the early exit below.
        gespeciallyrelevantitemsthatapply = 0
        linnum = False
        ' Free text alone enables the scoring, but its items are counted further down, not here.
        If ganalysis1especially <> "" Then linnum = True
        If patrealage.Text <> "" Then
            linnum = True
            gespeciallyrelevantitemsthatapply = gespeciallyrelevantitemsthatapply + 1
        End If
        If gpatientisachild = True Then
            linnum = True
            gespeciallyrelevantitemsthatapply = gespeciallyrelevantitemsthatapply + 1
        End If
        If gpatientisaneonate = True Then
            linnum = True
            gespeciallyrelevantitemsthatapply = gespeciallyrelevantitemsthatapply + 1
        End If
        If gpatientisababy = True Then
            linnum = True
            gespeciallyrelevantitemsthatapply = gespeciallyrelevantitemsthatapply + 1
        End If
        If gpatientispregnant = True Then
            linnum = True
            gespeciallyrelevantitemsthatapply = gespeciallyrelevantitemsthatapply + 1
        End If
        If gpatientiselderly = True Then
            linnum = True
            gespeciallyrelevantitemsthatapply = gespeciallyrelevantitemsthatapply + 1
        End If
        If gsuddenonset = True Then
            linnum = True
            gespeciallyrelevantitemsthatapply = gespeciallyrelevantitemsthatapply + 1
        End If
        ' The man, woman, diabetic and reduced-immunity flags neither add to the total nor enable
        ' scoring. With only those set, every score stays unchanged.
        If linnum = False Then Exit Sub
        ''Now some items may be entered in the especially listbox
        ''Add on the number of commas plus one
        If ganalysis1especially <> "" Then
            ' Counts items as commas plus one, so "diabetes, obesity, dialysis" gives 3. A
            ' trailing comma still counts as an extra item.
            count = 1
            linposition = InStr(ganalysis1especially, ",")
            Do While linposition > 0
                count = count + 1
                linposition = InStr(linposition + 1, ganalysis1especially, ",")
            Loop
            gespeciallyrelevantitemsthatapply = gespeciallyrelevantitemsthatapply + count
        End If
        k = 1
        ' Relies on saveitpat ending with a zero entry. Reaching the loop guarantees the total is
        ' at least 1, so the later division cannot be by zero.
        Do While saveitpat(k) <> 0
            ' Field "20" holds dotted requirement codes. Each check below is a plain substring
            ' search for a code such as ".B".
            patrequirements = GetFieldFromMain(elements(saveitpat(k)), "20")
            strmatched = 0
            agestep = False
            isincommon = False
            ageadjflag = False
            age2 = False
            age4 = False
            age3 = False
            ageindex = False
            ''Get the age
            If patrealage.Text <> "" AndAlso IsNumeric(patrealage.Text) Then
                ' The age bands overlap. Age 1 sets both age4 and age3, so the baby and child
                ' blocks can each add a point. Age 70 sets only age2.
                size = Val(patrealage.Text)
                If size <= 2 Then age4 = True
                If size < 12 Then age3 = True
                If size >= 65 Then age2 = True
                If size >= 12 And size <= 18 Then ageindex = True
            End If
            If ageindex = True Then
                ' ".L" can score twice: once here for ages 12 to 18 and again if the text contains
                ' "adolescent".
                foundit = InStr(patrequirements, ".L")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If

            ' Tries the ".B" code first, then field 52, then field 59. Because these are
            ' fallbacks, this block adds at most one point.
            If gpatientisababy = True Or age4 = True Then
                agestep = True
                foundit = InStr(patrequirements, ".B")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                    isincommon = True
                End If
                If foundit = 0 Then
                    b = GetFieldFromMain(elements(saveitpat(k)), "52")
                    If b <> "" Then
                        strmatched = strmatched + 1
                        isincommon = True
                    End If
                    If b = "" Then
                        c = GetFieldFromMain(elements(saveitpat(k)), "59")
                        If c <> "" Then
                            strmatched = strmatched + 1
                            isincommon = True
                        End If
                    End If
                End If
            End If
            ' Uses the same fallback chain as the baby block, with ".C" and field 51. A
            ' one-year-old can therefore collect points from both blocks.
            If gpatientisachild = True Or age3 = True Then
                agestep = True
                isincommon = False
                foundit = InStr(patrequirements, ".C")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                    isincommon = True
                End If
                If foundit = 0 Then
                    b = GetFieldFromMain(elements(saveitpat(k)), "51")
                    If b <> "" Then
                        strmatched = strmatched + 1
                        isincommon = True
                    End If
                    If b = "" Then
                        c = GetFieldFromMain(elements(saveitpat(k)), "59")
                        If c <> "" Then
                            strmatched = strmatched + 1
                            isincommon = True
                        End If
                    End If
                End If
            End If
            If gpatientisachild = False And age3 = False Then
                b = GetFieldFromMain(elements(saveitpat(k)), "59")
                If b <> "" Then ageadjflag = True
            End If
            ' An elderly patient scores from ".E", or from field 52 when that code is absent.
            If gpatientiselderly = True Or age2 = True Then
                foundit = InStr(patrequirements, ".E")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
                If foundit = 0 Then
                    b = GetFieldFromMain(elements(saveitpat(k)), "52")
                    If b <> "" Then
                        strmatched = strmatched + 1
                    End If
                End If
            End If
            ' A pregnant patient scores from ".P", or from field 40 when that code is absent.
            If gpatientispregnant = True Then
                foundit = InStr(patrequirements, ".P")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
                If foundit = 0 Then
                    b = GetFieldFromMain(elements(saveitpat(k)), "40")
                    If b <> "" Then
                        strmatched = strmatched + 1
                    End If
                End If
            End If
            ' The diabetic flag and the word "diabetes" in the free text lead to the same single
            ' ".D" check, so having both still adds only one point.
            foundit = InStr(ganalysis1especially, "diabetes")
            ''Check pattern requirements
            If gpatientisdiabetic = True Or foundit > 0 Then
                foundit = InStr(patrequirements, ".D")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            ' Any one of the three phrases, or the reduced-immunity flag, triggers the ".I" check,
            ' with field 18 as a fallback.
            foundit = InStr(ganalysis1especially, "reduced immunity")
            If foundit = 0 Then
                foundit = InStr(ganalysis1especially, "cancer")
            End If
            If foundit = 0 Then
                foundit = InStr(ganalysis1especially, "gay male")
            End If
            If gpatienthasreducedimmunity = True Or foundit > 0 Then
                foundit = InStr(patrequirements, ".I")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
                If foundit = 0 Then
                    b = GetFieldFromMain(elements(saveitpat(k)), "18")
                    If b <> "" Then
                        strmatched = strmatched + 1
                    End If
                End If
            End If
            ' Each remaining phrase pairs with one requirement code and adds at most one point.
            ' The phrases must appear exactly as written.
            foundit = InStr(ganalysis1especially, "adolescent")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".L")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "alcohol related")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".A")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If

            End If
            foundit = InStr(ganalysis1especially, "dialysis")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".K")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "neonate")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".N")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "nursing mother")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".M")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "paraplegic")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".Q")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "postmenopause")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".X")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "postpartum")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".F")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "young adult")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".Y")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "chemotherapy")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".H")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "radiation therapy")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".R")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            ' Drug use can earn two points: one for ".U" and one for a non-empty field 37.
            foundit = InStr(ganalysis1especially, "drug user")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".U")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
                b = GetFieldFromMain(elements(saveitpat(k)), "37")
                If b <> "" Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "obesity")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".O")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "post surgery")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".S")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            foundit = InStr(ganalysis1especially, "hospital patient")
            If foundit > 0 Then
                foundit = InStr(patrequirements, ".Z")
                If foundit > 0 Then
                    strmatched = strmatched + 1
                End If
            End If
            ' Field 33 is checked first and field 17 only when 33 is not "m". The match must be
            ' the exact lowercase letter.
            If gpatientisaman = True Then
                b = GetFieldFromMain(elements(saveitpat(k)), "33")
                If b = "m" Then
                    strmatched = strmatched + 1
                End If
                If b <> "m" Then
                    b = GetFieldFromMain(elements(saveitpat(k)), "17")
                    If b = "m" Then strmatched = strmatched + 1
                End If
            End If
            If gpatientisawoman = True Then
                b = GetFieldFromMain(elements(saveitpat(k)), "33")
                If b = "f" Then
                    strmatched = strmatched + 1
                End If
                If b <> "f" Then
                    b = GetFieldFromMain(elements(saveitpat(k)), "17")
                    If b = "f" Then strmatched = strmatched + 1
                End If
            End If
            ' The point count is capped at the number of applicable factors.
            If strmatched > 0 Then
                If strmatched > gespeciallyrelevantitemsthatapply Then strmatched = gespeciallyrelevantitemsthatapply
                matchratio = strmatched / gespeciallyrelevantitemsthatapply
                ' Both branches apply the same halfway boost, so one point or many give the same
                ' result, for example 0.3 becoming 0.65.
                If strmatched = 1 Then saveitsingle(k) = (saveitsingle(k) + 1) / 2
                If strmatched > 1 Then saveitsingle(k) = (saveitsingle(k) + 1) / 2
            End If
            k = k + 1
        Loop
    End Sub

    Private Sub Combo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo2.SelectedIndexChanged

    End Sub
    Private Sub Textabovelist_TextChanged(sender As Object, e As EventArgs) Handles Textabovelist.TextChanged
        ' Keeps ganalysis1especially in step with the text box, so GetProbEspeciallyApplies sees
        ' the latest phrases and comma count.
        ganalysis1especially = Textabovelist.Text

    End Sub
    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Each click on the picture shows or hides ListBox2.
        If ListBox2.Visible = True Then
            ListBox2.Visible = False
        Else
            ListBox2.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Averages each score with (saveitmatches - saveitreqpat) / gmaxwords. For example, 3 matches
    ''' against 5 required with gmaxwords 10 gives -0.2, so a score of 0.6 drops to 0.2.
    ''' </summary>
    Private Sub ReduceForWeakMatches()
        Dim K As Integer, Reduction As Single
        ' Any runtime error jumps to error1 and ends the pass. Entries already adjusted keep their
        ' new scores.
        On Error GoTo error1
        For K = 1 To 100000
            ' Stops at the first zero in either saveitpat or saveitreqpat, whichever comes first.
            If saveitpat(K) = 0 Then Exit For
            If saveitreqpat(K) = 0 Then Exit For
            Reduction = (saveitmatches(K) - saveitreqpat(K)) / gmaxwords

            saveitsingle(K) = (saveitsingle(K) + Reduction) / 2
            If gtraceillnessname <> "" Then
                TraceAlgorithmResults(K, "MPWEA Weak matches P()", saveitsingle(K), "")
            End If
        Next
error1:
    End Sub
    ''' <summary>
    ''' Boosts every candidate whose field "04" contains gbestcategory1. Nothing happens when no
    ''' best category is set.
    ''' </summary>
    Private Sub GetProbBestCategory()
        Dim K As Integer, ac As Integer, ac2 As String
        Dim stg As String
        If gbestcategory1 <> "" Then
            K = 1
            Do While saveitpat(K) <> 0
                stg = GetFieldFromMain(elements(saveitpat(K)), "04")
                ac2 = UCase(gbestcategory1)
                ' Both sides are uppercased, so the match ignores case. Any substring counts,
                ' including part of a longer word.
                ac = InStr(UCase(stg), ac2)
                If ac > 0 Then
                    saveitsingle(K) = (saveitsingle(K) + 1) / 2
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(K, "MPBCA Category P()", saveitsingle(K), "")
                    End If
                End If
                K = K + 1
            Loop
        End If


    End Sub
    ''' <summary>
    ''' Rewards candidates whose age range in field "01" or "19" contains the patient's age and
    ''' penalises those whose ranges exclude it.
    ''' </summary>
    Private Sub AgeAdjustment()
        Dim k As Integer
        Dim age As Integer
        Dim startage, stopage As String
        Dim s As String, n As String

        age = -1

        Dim ageflag As Boolean
        ageflag = False
        ''If patient gives an age in the box then use that
        If patrealage.Text <> "" Then
            If IsNumeric(patrealage.Text) = True Then
                ageflag = True
                age = Val(patrealage.Text)
            End If
        End If
        ''Otherwise if patient gave no age use the age group
        If ageflag = False Then
            If gpatientisachild = True Then
                age = 0
                ageflag = True
            End If
            If gpatientisababy = True Then
                age = 0
                ageflag = True
            End If
            If gpatientiselderly = True Then
                age = 65
                ageflag = True
            End If
        End If
        If ageflag = True Then
            k = 1
            ' Like the other passes, this loop ends at the first zero in saveitpat.
            Do While saveitpat(k) <> 0
                Dim ki As Boolean
                ki = False
                startage = GetFieldFromMain(elements(saveitpat(k)), "01")
                stopage = GetFieldFromMain(elements(saveitpat(k)), "19")
                ' A range is read as a two-character lower bound, then an optional "to", then the
                ' upper bound, with any trailing ")" removed.
                If startage <> "" Or stopage <> "" Then
                    Dim t1 As String, t2, j1 As Integer
                    If startage <> "" Then
                        ' For "12 to 18)", n is "12" and s becomes "to 18" then " 18", so the
                        ' range is 12 to 18. Because t2 is declared in the same Integer list as
                        ' j1, Val's result is rounded to an integer.
                        t1 = Mid(startage, 1, 2)
                        s = Mid(startage, 3, 20)
                        n = Trim(t1)
                        If InStr(s, ")") > 0 Then s = Mid(s, 1, Len(s) - 1)
                        s = Trim(s)
                        j1 = Val(n)
                        If Strings.Left(s, 2) = "to" Then s = Mid(s, 3, 100)
                        t2 = Val(s)
                        s = Trim(s)
                        If age >= j1 And age <= t2 Then ki = True
                    End If
                    ' Field "19" is read with the same parsing, but only when field "01" did not
                    ' already contain the age.
                    If ki = False And stopage <> "" Then
                        t1 = Mid(stopage, 1, 2)
                        s = Mid(stopage, 3, 20)
                        n = Trim(t1)
                        If InStr(s, ")") > 0 Then s = Mid(s, 1, Len(s) - 1)
                        s = Trim(s)
                        j1 = Val(n)
                        If Strings.Left(s, 2) = "to" Then s = Mid(s, 3, 100)
                        t2 = Val(s)
                        s = Trim(s)
                        If age >= j1 And age <= t2 Then ki = True
                    End If

                End If
                ' Candidates with neither range field keep their score and are not traced.
                If startage <> "" Or stopage <> "" Then
                    If ki = True Then
                        saveitsingle(k) = (saveitsingle(k) + 1) / 2
                    End If
                    If ki = False Then
                        ' A miss cuts an adult's score by 30% and a young patient's by 20%. For
                        ' example, 0.5 becomes 0.35 or 0.4; a hit would have made it 0.75.
                        If gpatientisachild = False And gpatientisababy = False And gpatientisaneonate = False Then saveitsingle(k) = saveitsingle(k) * 0.7
                        If gpatientisachild = True Or gpatientisababy = True Or gpatientisaneonate = True Then saveitsingle(k) = saveitsingle(k) * 0.8
                    End If
                    If gtraceillnessname <> "" Then
                        TraceAlgorithmResults(k, "MPAGE adjustment based on age", saveitsingle(k), "")
                    End If
                End If
                k = k + 1
            Loop
        End If

    End Sub
    ''' <summary>
    ''' Boosts candidates whose translated illness description is one of a fixed list of common
    ''' diseases.
    ''' </summary>
    Private Sub AdjustForCommonDiseases()
        Dim K As Integer, desthealth As String, incrementthis As Boolean
        K = 1
        Do While saveitpat(K) <> 0
            incrementthis = False
            ' The description is uppercased and must equal a list entry exactly. Both British and
            ' American spellings are listed where they differ.
            desthealth = UCase(TranslateDescription(illness(saveitpat(K))))
            If desthealth = "HYPERTENSION" Then incrementthis = True
            If desthealth = "COMMON COLD" Then incrementthis = True
            If desthealth = "DEPRESSION" Then incrementthis = True
            If desthealth = "AFTER BIRTH DEPRESSION" Then incrementthis = True
            If desthealth = "INFLUENZA" Then incrementthis = True
            If desthealth = "DEPRESSION IN THE ELDERLY" Then incrementthis = True
            If desthealth = "DIABETES" Then incrementthis = True
            If desthealth = "OSTEOARTHRITIS" Then incrementthis = True
            If desthealth = "ASTHMA" Then incrementthis = True
            If desthealth = "PREGNANCY" Then incrementthis = True
            If desthealth = "ISCHAEMIC HEART DISEASE" Then incrementthis = True
            If desthealth = "ISCHEMIC HEART DISEASE" Then incrementthis = True
            If desthealth = "OESOPHAGITIS" Then incrementthis = True
            If desthealth = "ESOPHAGITIS" Then incrementthis = True
            If desthealth = "BRONCHITIS" Then incrementthis = True
            If desthealth = "BRONCHIOLITIS" Then incrementthis = True
            If desthealth = "ANXIETY" Then incrementthis = True
            If desthealth = "GASTROENTERITIS" Then incrementthis = True
            If desthealth = "DERMATITIS" Then incrementthis = True
            If incrementthis = True Then
                ' Each listed disease gets the same halfway boost, for example 0.2 becoming 0.6.
                saveitsingle(K) = (saveitsingle(K) + 1) / 2
                If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(K, "MPCDI Adjust for most common diseases", saveitsingle(K), "")
                End If
            End If
            K = K + 1
        Loop

    End Sub

End Class
