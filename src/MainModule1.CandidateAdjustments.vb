' Adjusts the scores of candidate illnesses in place and builds a note on which medications may
' cause the inquiry's findings. The candidate lists saveitpat, saveitmatches, saveitsingle and
' savematchedsymptoms run in parallel from index 1 and end at the first zero in saveitpat. AIDE001
' and AIDE002 each rescore these candidates from text found in goriginalinquiry, in the matched
' symptoms and in fields of each illness record, so their effects compound on the same
' saveitsingle values. Cuts multiply a score by 0.6 or 0.5, and boosts use (s + 1) / 2, which
' halves the distance to 1. CheckMedication and AIDE001 both refill the shared word array through
' ParseUsingComma.
Imports System.Math
Imports System.Windows.Forms


Partial Module MainModule1

    ''' <summary>
    ''' Runs each rule below, in order, on every candidate, so a later rule sees the score left by
    ''' the earlier ones. The threshold in the radiating chest pain rule therefore depends on the
    ''' cuts and boosts applied above it.
    ''' </summary>
    Public Sub AIDE001()
        '================================================
        ' This program reduces the value of certain algorithm outputs
        '=================================================
        Dim themovefactor, themovefactor2, i, j As Integer
        Dim firsttest, secondtest As String
        Dim themovefactor3 As Single
        ' Factor for the milder cuts: a score of 0.5 becomes 0.3.
        themovefactor3 = 0.6
        ' Factor for the cancer or tumour cut, which halves the score.
        Dim themovefactor7 As Single = 0.5

        ' The green phlegm flag needs both fever and green phlegm in the inquiry. An elevated
        ' white cell count alone also sets it (next check below).
        themovefactor2 = InStr(UCase(goriginalinquiry), "TEMPERATURE OR FEVER")

        Dim causestest, aapetest As String
        Dim yesgreenphlegm As Boolean
        If themovefactor2 > 0 Then
            themovefactor2 = InStr(UCase(goriginalinquiry), "GREEN PHLEGM")
            If themovefactor2 > 0 Then yesgreenphlegm = True
        End If
        themovefactor2 = InStr(UCase(goriginalinquiry), "BLOOD: WHITE CELL COUNT ELEVATED OR HIGH")
        If themovefactor2 > 0 Then yesgreenphlegm = True

        'The following is not currently auotmatically invoked but exists for future use
        themovefactor2 = InStr(UCase(goriginalinquiry), "UNUSUAL VAGINAL BLEEDING")
        Dim yesunusualbleeding As Boolean
        If themovefactor2 > 0 Then yesunusualbleeding = True


        ' Candidate slots are 1-based. The loop stops at the first slot whose saveitpat is 0, so
        ' an empty list leaves every score unchanged.
        i = 1

        While saveitpat(i) <> 0
            ' firsttest holds this candidate's matched symptoms and secondtest its whole
            ' translated pattern. Some rules test the first and some the second.
            firsttest = UCase(savematchedsymptoms(i))   'Records matches
            secondtest = UCase(gxlatedpattern(saveitpat(i)))

            themovefactor2 = InStr(firsttest, "BREATHING DIFFICULTIES OR SHORTNESS")
            If themovefactor2 > 0 Then
                ' The cut applies only when this symptom is the candidate's single match. With two
                ' or more matches, only the trace line is written.
                If saveitmatches(i) = 1 Then
                    saveitsingle(i) = saveitsingle(i) * themovefactor3
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Rationalizing breathing difficultiies", saveitsingle(i), "")
                End If
                ' When a trace is on and the candidate has one match, this second call follows the
                ' one above, so the same score is traced twice.
                If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIDES01 rationalizing breathing difficultiies", saveitsingle(i), "")
            End If

            themovefactor2 = InStr(firsttest, "FEELING UNWELL")
            If themovefactor2 > 0 Then
                If saveitmatches(i) = 1 Then
                    saveitsingle(i) = saveitsingle(i) * themovefactor3
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Rationalizing feeling unwell match", saveitsingle(i), "")
                End If
                If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIDES01 rationalizing feeling unwell match", saveitsingle(i), "")
            End If

            themovefactor2 = InStr(firsttest, "NAUSEA")
            If themovefactor2 > 0 Then
                If saveitmatches(i) = 1 Then
                    saveitsingle(i) = saveitsingle(i) * themovefactor3
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Rationalizing nausea match", saveitsingle(i), "")
                End If
                If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIDES01 rationalizing nausea match", saveitsingle(i), "")
            End If

            themovefactor2 = InStr(firsttest, "TEMPERATURE OR FEVER")
            If themovefactor2 > 0 Then
                If saveitmatches(i) = 1 Then
                    saveitsingle(i) = saveitsingle(i) * themovefactor3
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Rationalizing fever match", saveitsingle(i), "")
                End If
                If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Rationalizing fever match", saveitsingle(i), "")
            End If

            ' A non-empty field 59 marks the illness for this rule. The cut applies only when
            ' neither child flag is set for the patient.
            If GetFieldFromMain(elements(saveitpat(i)), "59") <> "" Then
                ' Disease usually affects children but person is not a child
                If Not gpatientisachild And Not gpatientisababy Then
                    ' With no age on record, the adult cut is applied without further checks.
                    If gpatientage = "" Then
                        saveitsingle(i) = saveitsingle(i) * themovefactor3
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Patient is not a child but disease usually affects children", saveitsingle(i), "")
                    End If

                    If gpatientage <> "" Then
                        If IsNumeric(gpatientage) Then
                            ' A numeric age over 12 triggers the cut. An age of 12 or a
                            ' non-numeric age is left alone.
                            If CInt(Val(gpatientage)) > 12 Then
                                saveitsingle(i) = saveitsingle(i) * themovefactor3
                                If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Patient appears not child but disease usually affects children", saveitsingle(i), "")
                            End If
                        End If
                    End If
                End If
            End If


            ' Applies only to candidates with three or more matches, such as 3 matched symptoms.
            ' Both spellings of tumour are tried. The exact, case-sensitive comparison with
            ' "cancer" decides whether the halving is skipped.
            If saveitmatches(i) > 2 Then
                themovefactor2 = InStr(secondtest, "CANCER OR TUMOR")    'Here we don't want a very frequent symptom to be over weighted
                If themovefactor2 = 0 Then themovefactor2 = InStr(secondtest, "CANCER OR TUMOUR")  'in non cancer patients. Cut it in half. Do likewise with pain.
                If themovefactor2 > 0 And ganalysis1especially <> "cancer" Then
                    saveitsingle(i) = saveitsingle(i) * themovefactor7
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Cancer/mass pattern not so common", saveitsingle(i), "")
                End If
            End If

            themovefactor2 = InStr(firsttest, "ITCHY SKIN")
            If themovefactor2 = 0 Then themovefactor2 = InStr(firsttest, "PRURIT")
            themovefactor = InStr(firsttest, "WIDESPREAD SKIN RASH")
            ' Itching, found as either phrase, must appear together with a widespread rash among
            ' the matches. A score of 0.4 then rises to 0.7.
            If themovefactor2 > 0 And themovefactor > 0 Then
                saveitsingle(i) = (saveitsingle(i) + 1) / 2
                If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Itch and rash pattern strong contender", saveitsingle(i), "")
            End If

            ' The whole translated illness name must equal DIABETES, not merely contain it. The
            ' score is halved only when the inquiry mentions none of URIN, THIRST or GLUCOSE
            ' ELEVATED.
            If UCase(TranslateDescription(illness(saveitpat(i)))) = "DIABETES" Then
                themovefactor2 = InStr(UCase(goriginalinquiry), "URIN")
                themovefactor = InStr(UCase(goriginalinquiry), "THIRST")
                If themovefactor = 0 Then themovefactor = InStr(UCase(goriginalinquiry), "GLUCOSE ELEVATED")
                If themovefactor2 = 0 And themovefactor = 0 Then
                    saveitsingle(i) = (saveitsingle(i) / 2)
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT An unlikely pattern", saveitsingle(i), "")
                End If
            End If

            ' Both stiff neck and fever must be among the matches, and the illness name must
            ' contain MENINGITIS.
            themovefactor2 = InStr(firsttest, "STIFF NECK")
            themovefactor = InStr(firsttest, "FEVER")
            If themovefactor2 > 0 And themovefactor > 0 Then
                themovefactor2 = InStr(UCase(TranslateDescription(illness(saveitpat(i)))), "MENINGITIS")
                If themovefactor2 > 0 Then
                    saveitsingle(i) = (saveitsingle(i) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Strong contender", saveitsingle(i), "")
                End If
            End If


            ' The illness's common causes and field 28 are joined with a comma and uppercased.
            ' Both empty leaves causestest empty and skips the rule.
            If ganalysis1especially <> "" Then
                causestest = TranslateDescription(commoncauses(saveitpat(i)))
                aapetest = GetFieldFromMain(elements(saveitpat(i)), "28") 'AAPE
                If causestest <> "" Or aapetest <> "" Then
                    causestest = causestest & "," & aapetest
                    causestest = UCase(causestest)
                End If
                If causestest <> "" Then
                    ' Splits the list into the shared word array. Each listed word found in
                    ' causestest applies its own boost, so two hits take 0.2 to 0.6 to 0.8.
                    ParseUsingComma(ganalysis1especially)
                    j = 1
                    While word(j) <> ""
                        themovefactor2 = InStr(causestest, UCase(word(j)))
                        If themovefactor2 > 0 Then
                            saveitsingle(i) = (saveitsingle(i) + 1) / 2
                            If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Appears to especially apply", saveitsingle(i), "")
                        End If
                        j = j + 1
                    End While
                    j = 1
                End If
            End If


            ' Jaundice must appear in both the inquiry and this candidate's matches.
            themovefactor2 = InStr(UCase(goriginalinquiry), "JAUNDICE")
            If themovefactor2 > 0 Then
                themovefactor = InStr(firsttest, "JAUNDICE")
                If themovefactor > 0 Then
                    saveitsingle(i) = (saveitsingle(i) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Jaundice match suggests liver related", saveitsingle(i), "")
                End If
            End If

            ' The category in field 04 is searched for the body-system word that the inquiry
            ' finding points to.
            themovefactor2 = InStr(UCase(goriginalinquiry), "PAIN IN LOWER QUADRANT")
            If themovefactor2 > 0 Then
                themovefactor2 = InStr(UCase(GetFieldFromMain(elements(saveitpat(i)), "04")), "GASTROINTESTINAL")
                If themovefactor2 > 0 Then
                    saveitsingle(i) = (saveitsingle(i) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Lower abdominal pain suggests intestinal involvement", saveitsingle(i), "")
                End If
            End If

            ' Either eye protrusion or heat sensitivity in the inquiry is enough to look for a
            ' thyroid category.
            themovefactor2 = InStr(UCase(goriginalinquiry), "PROTRUDING EYE/S")
            If themovefactor2 = 0 Then themovefactor2 = InStr(UCase(goriginalinquiry), "SENSITIVITY TO HEAT")
            If themovefactor2 > 0 Then
                themovefactor2 = InStr(UCase(GetFieldFromMain(elements(saveitpat(i)), "04")), "THYROID OR PARATHYROID")
                If themovefactor2 > 0 Then
                    saveitsingle(i) = (saveitsingle(i) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Strong contender", saveitsingle(i), "")
                End If
            End If

            ' A cardiovascular illness that rests on a single match is halved.
            If saveitmatches(i) = 1 Then
                themovefactor2 = InStr(UCase(GetFieldFromMain(elements(saveitpat(i)), "04")), "CARDIOVASCULAR")
                If themovefactor2 > 0 Then
                    saveitsingle(i) = saveitsingle(i) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Unlikely with only one match", saveitsingle(i), "")
                End If
            End If

            ' BONE anywhere in the inquiry halves candidates whose field 04 contains TENDON.
            themovefactor2 = InStr(UCase(goriginalinquiry), "BONE")
            If themovefactor2 > 0 Then
                themovefactor2 = InStr(UCase(GetFieldFromMain(elements(saveitpat(i)), "04")), "TENDON")
                If themovefactor2 > 0 Then
                    saveitsingle(i) = (saveitsingle(i) / 2)
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Unlikely", saveitsingle(i), "")
                End If
            End If


            ' Only scores under 0.6 are raised, so 0.4 becomes 0.7 while 0.6 or more is left as it
            ' is.
            themovefactor2 = InStr(firsttest, "RADIATING CHEST PAIN")
            If themovefactor2 > 0 And saveitsingle(i) < 0.6 Then
                saveitsingle(i) = (saveitsingle(i) + 1) / 2
                If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Deserves consideration", saveitsingle(i), "")
            End If

            ' A score is halved when the uppercased matched-symptom text has no letter D anywhere
            ' in it.
            themovefactor = InStr(firsttest, "D")
            If themovefactor = 0 Then
                saveitsingle(i) = (saveitsingle(i) / 2)
                If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Only indirectly relevant", saveitsingle(i), "")
            End If

            ' Uses the flag set before the loop, so the boost applies to every infection-category
            ' candidate when that flag is on.
            If yesgreenphlegm = True Then
                themovefactor2 = InStr(UCase(GetFieldFromMain(elements(saveitpat(i)), "04")), "INFECTION")
                If themovefactor2 > 0 Then
                    saveitsingle(i) = (saveitsingle(i) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Appears to be an infection", saveitsingle(i), "")
                End If
            End If

            ' When the flag is set, each candidate is either raised or cut: raised if its pattern
            ' holds the phrase, cut by 0.6 if it does not.
            If yesunusualbleeding = True Then
                themovefactor2 = InStr(UCase(gxlatedpattern(saveitpat(i))), "UNUSUAL VAGINAL BLEEDING")
                If themovefactor2 > 0 Then
                    saveitsingle(i) = (saveitsingle(i) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Strong contender", saveitsingle(i), "")
                End If
                If themovefactor2 = 0 Then
                    saveitsingle(i) = saveitsingle(i) * themovefactor3
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRAT Questionable contender", saveitsingle(i), "")
                End If
            End If

            i = i + 1
        End While

    End Sub
    ''' <summary>
    ''' Boosts candidates in two passes over the same list: first for many matches, then for paired
    ''' findings.
    ''' </summary>
    Public Sub AIDE002()
        Dim i, themovefactor2 As Integer
        Dim yeschestpain, yestingling, yesurine As Boolean

        ' Each flag needs both findings of its pair in the inquiry. One finding of a pair alone
        ' sets nothing.
        themovefactor2 = InStr(UCase(goriginalinquiry), "CHEST PAIN AFTER EXERTION")
        If themovefactor2 > 0 Then
            themovefactor2 = InStr(UCase(goriginalinquiry), "BREATHING DIFFICULTIES AFTER EXERTION")
            If themovefactor2 > 0 Then yeschestpain = True
        End If

        themovefactor2 = InStr(UCase(goriginalinquiry), "TINGLING SENSATION")
        If themovefactor2 > 0 Then
            themovefactor2 = InStr(UCase(goriginalinquiry), "NUMBNESS")
            If themovefactor2 > 0 Then yestingling = True
        End If

        themovefactor2 = InStr(UCase(goriginalinquiry), "BURNING SENSATION WHEN PASSING URINE")
        If themovefactor2 > 0 Then
            themovefactor2 = InStr(UCase(goriginalinquiry), "URETHRAL DISCHARGE")
            If themovefactor2 > 0 Then yesurine = True
        End If

        'Now reflect on the massive total number of matches suggesting that the number combined with a high score makes a stronger pattern
        If gmaxwords >= 4 Then
            ' Runs only when gmaxwords is at least 4. Each candidate with 4 or more matches then
            ' gains one boost, for example 0.5 to 0.75.
            i = 1
            While saveitpat(i) <> 0
                If saveitmatches(i) >= 4 Then
                    saveitsingle(i) = (saveitsingle(i) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRT2 Four matches are a high quality candidate", saveitsingle(i), "")
                End If
                i = i + 1
            End While
        End If


        ' Once any flag is set, every pair below is tested on each candidate's pattern,
        ' whichever flag was set. A candidate holding two pairs goes from 0.2 to 0.6 to 0.8.
        If yeschestpain = True Or yestingling = True Or yesurine = True Then
            ' Each pair needs both phrases in the candidate's translated pattern. A candidate
            ' holding all three pairs is boosted three times.
            i = 1
            While saveitpat(i) <> 0
                themovefactor2 = InStr(UCase(gxlatedpattern(saveitpat(i))), "CHEST PAIN AFTER EXERTION")
                If themovefactor2 > 0 Then
                    themovefactor2 = InStr(UCase(gxlatedpattern(saveitpat(i))), "BREATHING DIFFICULTIES AFTER EXERTION")
                    If themovefactor2 > 0 Then
                        saveitsingle(i) = (saveitsingle(i) + 1) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRT2 Two matching strong contenders", saveitsingle(i), "")
                    End If
                End If
                themovefactor2 = InStr(UCase(gxlatedpattern(saveitpat(i))), "TINGLING SENSATION")
                If themovefactor2 > 0 Then
                    themovefactor2 = InStr(UCase(gxlatedpattern(saveitpat(i))), "NUMBNESS")
                    If themovefactor2 > 0 Then
                        saveitsingle(i) = (saveitsingle(i) + 1) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRT2 Two matching strong contenders", saveitsingle(i), "")
                    End If
                End If
                themovefactor2 = InStr(UCase(gxlatedpattern(saveitpat(i))), "BURNING SENSATION WHEN PASSING URINE")
                If themovefactor2 > 0 Then
                    themovefactor2 = InStr(UCase(gxlatedpattern(saveitpat(i))), "URETHRAL DISCHARGE")
                    If themovefactor2 > 0 Then
                        saveitsingle(i) = (saveitsingle(i) + 1) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(i, "AIRT2 Two matching strong contenders", saveitsingle(i), "")
                    End If
                End If

                i = i + 1
            End While
        End If

    End Sub

    ''' <summary>
    ''' Returns a string of the form " Medication(name) can cause: a, b" for each listed medication
    ''' whose record's field 06 mentions a term from temparrayinquiry. Otherwise it returns an empty
    ''' string.
    ''' </summary>
    Public Function CheckMedication(meditem As String) As String
        ' An empty input leaves the function unset, so it returns the String default Nothing
        ' rather than "".
        If meditem = "" Then Exit Function
        ' Any run-time error jumps to abandon, so whatever text was built before the error is
        ' still returned if it is long enough.
        On Error GoTo abandon
        Dim i, j, k, tt, p As Integer
        Dim temp As String
        temp = Trim(meditem)
        ' Only text before the first period is kept. The rest is split on commas into the shared
        ' word array, one medication name per entry.
        i = InStr(temp, ".")
        If i > 0 Then temp = Mid(temp, 1, i - 1)
        ParseUsingComma(temp)
        Dim foundit As Boolean
        Dim foundresults As Boolean
        ' The medication list is loaded on first use, judged by an empty first entry.
        If MedicationFile(1) = "" Then
            LoadMedicationFile()
        End If

        Dim uu As String
        Dim temp2, ret, temp3 As String
        i = 1
        ' foundit is never set inside the loop, so every record is scanned until the first empty
        ' entry.
        While MedicationFile(i) <> "" And foundit = False
            j = 0
            temp = MedicationFile(i)
            ' temp3 is reassigned from field 06 before it is read, so this field-15 value is never
            ' used.
            temp3 = UCase(GetFieldFromMed(temp, "15"))
            temp2 = UCase(GetFieldFromMed(temp, "04"))
            p = 1
            While word(p) <> ""
                foundresults = True
                ' Trims the entry in the shared word array itself, so callers that later read word
                ' see trimmed names.
                word(p) = Trim(word(p))
                ' A medication matches when its name is a case-insensitive substring of the
                ' record's field 04.
                j = InStr(temp2, UCase(word(p)))
                If j > 0 Then
                    ' The side-effect text is cut at its first period before the inquiry terms are
                    ' looked up in it.
                    temp3 = GetFieldFromMed(temp, "06")
                    k = InStr(temp3, ".")
                    If k > 0 Then temp3 = Mid(temp3, 1, k - 1)
                    If temp3 <> "" Then
                        tt = 1
                        ' Walks the inquiry terms from index 1 until the first empty entry,
                        ' matching each as a case-insensitive substring.
                        While temparrayinquiry(tt) <> ""
                            temp3 = Trim(temp3)
                            k = InStr(UCase(temp3), UCase(temparrayinquiry(tt)))
                            If k > 0 Then
                                ' After a name's first hit in this record clears foundresults,
                                ' further terms are simply appended. Each new name resets the flag
                                ' to True.
                                If foundresults = False Then ret = ret & ", " & temparrayinquiry(tt)
                                If foundresults = True Then
                                    uu = "Medication(" & word(p) & ") can cause:"
                                    k = InStr(ret, uu)
                                    ' The first hit for a name adds its header. Any later record
                                    ' matching the same name finds that header instead.
                                    If k = 0 Then ret = ret & " Medication(" & word(p) & ") can cause: " & temparrayinquiry(tt)
                                    If k > 0 Then
                                        ' An existing header means the new term is inserted just
                                        ' before the next " Medication(" header, or at the end if
                                        ' none follows, so terms stay grouped under their name.
                                        k = InStr(k + Len(uu), ret, " Medication(")
                                        If k = 0 Then k = Len(ret) + 1
                                        ret = Mid(ret, 1, k - 1) & ", " & temparrayinquiry(tt) & Mid(ret, k)
                                    End If
                                    ' k is still 0 only when a new header was just appended, which
                                    ' switches the next hits for this name to plain appending.
                                    If k = 0 Then foundresults = False
                                End If
                            End If
                            tt = tt + 1
                        End While
                    End If
                End If
                p = p + 1
            End While
            i = i + 1
        End While
        ' Strips any closing brackets left at the very end of the text.
        While Right(ret, 1) = ")"
            ret = Mid(ret, 1, Len(ret) - 1)
        End While

abandon:
        ' Results under five characters are dropped, so an empty or near-empty result returns "".
        If Len(ret) < 5 Then ret = ""
        CheckMedication = ret

    End Function

End Module
