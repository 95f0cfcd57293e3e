' Nudges the scores of candidate pathologies up or down, based on keywords found in the user's
' original inquiry text. Two arrays are read in step, each from index 1 until the first zero entry
' in saveitpat: saveitpat holds pattern indices and saveitsingle holds the running score for each.
' Each rule checks the upper-cased inquiry and then the pattern's field "04" fetched through
' GetFieldFromMain. When a rule matches, it replaces the score with the average of the old score
' and a target value, and may log the change through TraceAlgorithmResults. Because each
' adjustment is an average, a score only moves halfway toward the target, and repeated matches
' keep approaching it.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    Private savedText As String

    ''' <summary>
    ''' Applies a fixed set of keyword-pair rules to the inquiry. A rule fires only when a first
    ''' keyword and at least one of its alternates both appear anywhere in the text, in any order.
    ''' The pattern's field "04" must also contain the rule's category phrase. Rules run one after
    ''' another on the same scores, so a pattern hit by two rules is averaged twice.
    ''' </summary>
    Private Sub DiscernFromInquiry()

        Dim word1(100) As String
        Dim word2(100) As String
        Dim n As String
        Dim index, index2, i, j As Integer

        'This sub reviews the original inquiry statement from the user
        'and looks for research topics such as "visual" or "digestive"
        'The intent is to improve the coverage of the simple algorithm.

        n = UCase(goriginalinquiry)

        ' InStr is 1-based and returns 0 when the text is absent, so "> 0" below means "found
        ' anywhere".
        index = InStr(n, "ABDOMINAL PAIN")
        index2 = InStr(n, "VOMIT")
        If index > 0 And index2 > 0 Then
            j = 1
            ' The loop stops at the first zero entry in saveitpat, so that sentinel must be
            ' present inside the array bounds.
            While saveitpat(j) <> 0
                ' temp1 is not declared in this method, so it is shared state that holds the
                ' pattern's upper-cased field "04" for the substring test.
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "ABDOMINAL") > 0 Then
                    ' Worked example: with a score of 0.4 and guseprobability of 0.8, the new
                    ' score is (0.4 + 0.8) / 2 = 0.6.
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    ' Tracing happens only when gtraceillnessname is non-empty, and it receives
                    ' the score after the change.
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to abdominal and vomit", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        index = InStr(n, "BREATHING")
        index2 = InStr(n, "ITCH")
        ' Alternates are chained, so a later keyword is tried only when every earlier one gave 0.
        ' Only whether some alternate is present matters, not which one.
        If index2 = 0 Then index2 = InStr(n, "PRURIT")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "ALLERGY") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to breathing and itching", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        index = InStr(n, "BLOOD")
        index2 = InStr(n, "SPLEEN")
        ' For this rule, any of SPLEEN, BLEED or BRUIS satisfies the second condition together
        ' with BLOOD.
        If index2 = 0 Then index2 = InStr(n, "BLEED")
        If index2 = 0 Then index2 = InStr(n, "BRUIS")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "BLOOD OR BLEEDING OR BLOOD CLOTS") > 0 Then
                    ' Unlike the other rules, this one averages toward 1 rather than
                    ' guseprobability. A score of 0.4 becomes (0.4 + 1) / 2 = 0.7.
                    saveitsingle(j) = (saveitsingle(j) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to blood and spleen", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        index = InStr(n, "RASH")
        index2 = InStr(n, "ITCH")
        If index2 = 0 Then index2 = InStr(n, "PRURIT")
        ' Any of ITCH, PRURIT or HIGH BLOOD, each combined with RASH, lets this rule fire.
        If index2 = 0 Then index2 = InStr(n, "HIGH BLOOD")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "DERMATITIS") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to itchy rash", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        'The next set of coding examines the literal humanese submitted by the user
        'and uses these key words and phrases to help diagnose the underlying problem

        index = InStr(n, "SWALLOW")
        ' The second condition is met by CHEST PAIN, or by HIGH BLOOD when CHEST PAIN is absent.
        index2 = InStr(n, "CHEST PAIN")
        If index2 = 0 Then index2 = InStr(n, "HIGH BLOOD")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "DIGESTIVE") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to swallow and chest pain", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        index = InStr(n, "EAR PAIN")
        index2 = InStr(n, "HEARING")
        If index2 = 0 Then index2 = InStr(n, "HIGH BLOOD")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "EAR OR HEARING") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to ear pain and high blood pressure", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        ' Because InStr matches substrings, "DIZZ" covers any word beginning with it.
        index = InStr(n, "DIZZ")
        index2 = InStr(n, "BALANCE")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "GAIT OR BALANCE") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to vertigo and balance", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        ' This rule and the later URIN with PAIN rule can both fire on the same inquiry, because
        ' each rule is checked on its own.
        index = InStr(n, "URIN")
        index2 = InStr(n, "LOIN")
        If index2 = 0 Then index2 = InStr(n, "FLANK")
        If index2 = 0 Then index2 = InStr(n, "HIGH BLOOD")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "KIDNEY") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to flank and high blood pressure", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        ' This rule and the next one both require MENTAL but differ in their second keyword and
        ' target category, so one inquiry can raise two categories.
        index = InStr(n, "MENTAL")
        index2 = InStr(n, "LOIN")
        If index2 = 0 Then index2 = InStr(n, "LIVER")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "METABOLISM") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to mental and loin or liver", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        index = InStr(n, "MENTAL")
        index2 = InStr(n, "ANXIETY")
        If index2 = 0 Then index2 = InStr(n, "BEHAV")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "PERSONALITY OR PSYCHIATRIC") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to mental and anxiety or behave", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        index = InStr(n, "VAGIN")
        index2 = InStr(n, "URIN")
        If index2 = 0 Then index2 = InStr(n, "GENITA")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "SEXUAL OR REPRODUCTIVE") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to sexual and reproductive", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        index = InStr(n, "SLEEP")
        index2 = InStr(n, "TIRED")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "SLEEP DISORDERS") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to sleep and tired", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        ' Since "PAIN" is a substring, any inquiry containing URIN plus a phrase such as "CHEST
        ' PAIN" also satisfies this rule.
        index = InStr(n, "URIN")
        index2 = InStr(n, "PAIN")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "URINARY OR BLADDER") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to pain when urinating", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

        ' The second condition is met by ARTER or, failing that, VEIN.
        index = InStr(n, "FEVER")
        index2 = InStr(n, "ARTER")
        If index2 = 0 Then index2 = InStr(n, "VEIN")
        If index > 0 And index2 > 0 Then
            j = 1
            While saveitpat(j) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(j)), "04")
                temp1 = UCase(temp1)
                If InStr(temp1, "VASCULITIS") > 0 Then
                    saveitsingle(j) = (saveitsingle(j) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(j, "MPDIS discerned references to blood vessels and high blood pressure", saveitsingle(j), "")
                End If
                j = j + 1
            End While
        End If

    End Sub    'DiscernFromInquiry

    ''' <summary>
    ''' Strips a few common phrases from the inquiry and then compares the remaining words against
    ''' each pattern's translated text. Each score that shares at least one word is averaged with
    ''' the fraction of words it matched. Scores with no shared word are left unchanged. The method
    ''' does nothing unless at least one phrase was removed.
    ''' </summary>
    Private Sub AdjustForRedundancy()

        'The user enters a statement about symptoms.  The output displays
        'a list of pathologies sorted in probability order.  This routine
        'weakens the assessment for those pathologies that do not contain
        'any match with frequent and often un-predictive symptom phrases.

        Dim temp1, n As String
        Dim i, j, index, ignorecount, wordcount As Integer
        Dim percent As Single
        Dim hadchange As Boolean

        ' hadchange records whether any phrase was removed, and it gates all scoring below.
        hadchange = False

        'This section removes extraneous language

        n = UCase(goriginalinquiry)

        ' Only the first occurrence of each phrase is removed, because InStr returns the first
        ' position only.
        index = InStr(n, "FEELING UNWELL")
        If index > 0 Then

            temp1 = Mid(n, 1, index - 1)
            ' The "+ 1" also drops the single character after the phrase, normally its separating
            ' comma. Example: for "NAUSEA, HEADACHE" the phrase is found at 1, and Mid from 1 + 6
            ' + 1 = 8 leaves " HEADACHE".
            temp1 = temp1 & Mid(n, index + Len("FEELING UNWELL") + 1, 32000)
            n = temp1
            hadchange = True
        End If

        index = InStr(n, "TEMPERATURE OR FEVER")
        If index > 0 Then

            temp1 = Mid(n, 1, index - 1)
            temp1 = temp1 & Mid(n, index + Len("TEMPERATURE OR FEVER") + 1, 32000)
            n = temp1
            hadchange = True
        End If

        index = InStr(n, "ABDOMINAL PAIN OR TENDERNESS")
        If index > 0 Then

            temp1 = Mid(n, 1, index - 1)
            temp1 = temp1 & Mid(n, index + Len("ABDOMINAL PAIN OR TENDERNESS") + 1, 32000)
            n = temp1
            hadchange = True
        End If

        index = InStr(n, "NAUSEA")
        If index > 0 Then

            temp1 = Mid(n, 1, index - 1)
            temp1 = temp1 & Mid(n, index + Len("NAUSEA") + 1, 32000)
            n = temp1
            hadchange = True
        End If

        ' Trimming comes before the comma checks, so leftover spaces cannot hide a leading or
        ' trailing comma.
        n = Trim(n)
        If hadchange Then

            ' At most one comma is stripped from each end, so runs of commas left between removed
            ' phrases stay in the string.
            If Strings.Left(n, 1) = "," Then n = Mid(n, 2, 32000)
            If Strings.Right(n, 1) = "," Then n = Mid(n, 1, Len(n) - 1)

            n = Trim(n)
            ' If only commas remain, there is nothing to compare and scores are left as they are.
            ' Only the listed comma counts are caught.
            If n = "" Or n = "," Or n = ",," Or n = ",,," Or n = ",,,," Then Exit Sub

            ' After this call, the loop below reads word() until it reaches an empty entry, and it
            ' reads the count from numberofwords.
            MainModule1.ParseUsingComma(n)  'create words from string and count them

            wordcount = numberofwords
            i = 1
            ' Walks the same zero-terminated saveitpat list as the other methods, updating
            ' saveitsingle at the same index.
            While saveitpat(i) <> 0

                ignorecount = 0
                j = 1
                While word(j) <> ""
                    ' This is a plain substring test against gxlatedpattern, so a short word can
                    ' match inside a longer one, and each word counts at most once per pattern.
                    index = InStr(gxlatedpattern(saveitpat(i)), word(j))
                    If index > 0 Then ignorecount = ignorecount + 1
                    j = j + 1
                End While

                If ignorecount > 0 Then
                    ' Division with "/" is floating-point, so 2 of 3 words gives about 0.667, not
                    ' 0.
                    percent = ignorecount / wordcount
                    ' Worked example: a score of 0.9 with 2 of 3 words matched becomes (0.9 +
                    ' 0.667) / 2 ≈ 0.783. A pattern matching every word averages toward 1.
                    saveitsingle(i) = (saveitsingle(i) + percent) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "MPIGN ignoring high frequency symptoms", saveitsingle(i), "")
                End If
                i = i + 1
            End While
        End If

    End Sub    ' adjust for redundancy

    ''' <summary>
    ''' Raises demyelination-category scores toward guseprobability unless the inquiry mentions
    ''' vision, visual or paralysis. It uses the same saveitpat and saveitsingle walk and the same
    ''' field "04" check as the keyword rules.
    ''' </summary>
    Private Sub AdjustDemyelination()

        Dim i As Integer
        Dim eyecomplaint As Boolean

        'By default, demyelination problems are increased for MS
        'However, if the chief complaint is eye or visual based,
        'then this default is reversed.

        If InStr(UCase(goriginalinquiry), "VISION") > 0 Then eyecomplaint = True
        ' eyecomplaint starts as False and is only ever set to True, so any one of the three
        ' keywords is enough to skip the adjustment.
        If InStr(UCase(goriginalinquiry), "VISUAL") > 0 Then eyecomplaint = True
        If InStr(UCase(goriginalinquiry), "PARALYS") > 0 Then eyecomplaint = True

        ' When none of the keywords appear, every pattern whose field "04" contains DEMYELINATION
        ' is averaged. A score of 0.4 with guseprobability 0.8 becomes 0.6.
        If Not eyecomplaint Then
            i = 1
            While saveitpat(i) <> 0
                temp1 = GetFieldFromMain(elements(saveitpat(i)), "04")
                temp1 = UCase(temp1)
                ' The category test is a substring match on the upper-cased field "04", so any
                ' category text containing DEMYELINATION qualifies.
                If InStr(temp1, "DEMYELINATION") > 0 Then
                    saveitsingle(i) = (saveitsingle(i) + guseprobability) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "MPDEM iscerned demyelination issue", saveitsingle(i), "")
                End If
                i = i + 1
            End While
        End If

    End Sub

End Class
