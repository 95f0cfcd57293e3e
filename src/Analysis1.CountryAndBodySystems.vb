' Re-scores a list of candidate illnesses held in parallel arrays. For each position, saveitpat
' gives an index into elements and gxlatedpattern, and the list ends at the first zero;
' saveitsingle holds the candidate's score and saveitmatches a match count used by the rarity
' step. Each of the three routines walks that list, reads one field of the candidate's record with
' GetFieldFromMain (22 for how common it is, 21 for places, 04 for body systems) and averages the
' score with a target. Because each average halves the weight of what came before, a later call
' weighs its target twice as heavily as an earlier one, so call order changes the final scores.
' When gtraceillnessname is set, each changed score is passed to TraceAlgorithmResults.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pulls each score toward a rarity target m: rarer frequency values give a lower m, more
    ''' matches raise it, and the score becomes the mean of the old score and m. For example, a
    ''' score of 0.6 with field 22 equal to "E" and 3 matches gives m = 0.6 + 0.1 = 0.7 and a new
    ''' score of 0.65.
    ''' </summary>
    Private Sub AdjustForRare()

        Dim x As Integer
        Dim y As Integer
        Dim w As String

        Dim m As Single
        Dim n As Integer

        'Adjustment based on if illness is rare, common, etc.
        '----------------------------------------------------


        x = InStr(UCase(ganalysis1especially), "CANCER")

        y = 1
        Do While saveitpat(y) <> 0

            Dim gogo As Boolean = True

            ' When ganalysis1especially mentions cancer and the candidate's pattern text also
            ' mentions cancer, this step leaves that candidate's score untouched; x holds the
            ' first search, made once before the loop.
            If InStr(UCase(gxlatedpattern(saveitpat(y))), "CANCER") > 0 And x > 0 Then gogo = False

            If gogo = True Then

                n = saveitpat(y)
                w = elements(n)
                w = GetFieldFromMain(w, "22")

                ' Any field 22 value that equals none of the exact strings below, including an
                ' empty one, keeps m at 1.0, so the average pulls the score up toward 1.
                m = 1.0

                If w = "R" Or w = "1 or less in 150" Then m = 0.9
                If w = "V" Or w = "1 or less in 1,000" Then m = 0.8
                If w = "E" Or w = "1 or less in 15,000" Then m = 0.6
                If w = "X" Or w = "1 or less in 150,000" Then m = 0.3
                If w = "W" Or w = "> 150,000" Or w = "1 or less in a million" Then m = 0.1

                ' The bonus depends only on the count: 1 or fewer adds nothing, 2 adds 0.05, 3
                ' adds 0.1 and 4 or more adds 0.15.
                If saveitmatches(y) = 2 Then m += 0.05
                If saveitmatches(y) = 3 Then m += 0.1
                If saveitmatches(y) > 3 Then m += 0.15

                ' The bonus can lift m above 1 (0.9 + 0.15 = 1.05, or 1.0 + 0.15), so the cap
                ' keeps the target at most 1.
                If m > 1.0 Then m = 1.0

                ' One call moves the score halfway to m; a score of 0.2 for a "W" illness with one
                ' match becomes (0.2 + 0.1) / 2 = 0.15.
                saveitsingle(y) = (saveitsingle(y) + m) / 2

                If gtraceillnessname <> "" Then TraceAlgorithmResults(y, "MPRAR adjusting for common, rare, etc.", saveitsingle(y), "")

            End If

            y += 1
        Loop

    End Sub

    ''' <summary>
    ''' Rewards candidates whose place field (21) names a country given in gcountry or listed after
    ''' "RECENTLY RETURNED FROM" in the history box, and halves the score of those whose place field
    ''' names none of them; candidates with an empty field 21 keep their score.
    ''' </summary>
    Private Sub AdjustForCountry()

        Dim x As Integer
        Dim w As String
        Dim t As Integer

        ' Cleared first so entries left by an earlier call cannot count as countries, and so that
        ' the first empty entry marks the end of the list searched below.
        Array.Clear(tempset, 0, tempset.Length)

        'Adjustment based on if illness is country or non-country based
        '--------------------------------------------------------------

        If gcountry <> "" Then

            ' Splits the uppercased country text at commas: each pass cuts tempset(t) at its first
            ' comma, moves the rest into tempset(t + 1) and trims both, so "FRANCE, SPAIN" becomes
            ' "FRANCE" and "SPAIN". At most 50 entries are made, and any commas left in the 50th
            ' stay in it.
            tempset(1) = UCase(gcountry)

            t = 1

            x = InStr(tempset(1), ",")
            Do While x > 0 And t < 50
                tempset(t + 1) = Mid(tempset(t), x + 1, 32000)
                tempset(t) = Mid(tempset(t), 1, x - 1)
                tempset(t) = Trim(tempset(t))
                tempset(t + 1) = Trim(tempset(t + 1))
                t += 1
                x = InStr(tempset(t), ",")
            Loop

        End If

        Dim ok As Boolean = False

        ' Everything after the phrase, up to 32000 characters, goes to ParseUsingComma, and ok
        ' records that the word list is to be searched as well.
        x = InStr(UCase(historytextbox.Text), "RECENTLY RETURNED FROM")
        If x > 0 Then

            ok = True

            ParseUsingComma(Trim(Mid(historytextbox.Text, x + Len("RECENTLY RETURNED FROM"), 32000)))

            t = 1

            ' Trims the entries of word up to the first empty one, so spaces after commas do not
            ' break the substring search below.
            Do While word(t) <> ""
                word(t) = Trim(word(t))
                t += 1
            Loop

        End If

        t = 1
        Do While saveitpat(t) <> 0

            w = GetFieldFromMain(elements(saveitpat(t)), "21")

            If w <> "" Then

                Dim umm As Boolean = False
                Dim g As Integer = 1


                ' Case-insensitive substring test: a place field "WEST AFRICA, INDIA" matches an
                ' entry "INDIA". The loop stops at the first hit or the first empty entry, so when
                ' gcountry is empty no country entry is tested at all.
                Do While tempset(g) <> "" And umm = False
                    x = InStr(UCase(w), UCase(tempset(g)))
                    If x > 0 Then umm = True
                    g += 1
                Loop

                ' word is searched only when the history phrase was found during this call.
                If ok = True Then
                    g = 1
                    Do While word(g) <> ""
                        x = InStr(UCase(w), UCase(word(g)))
                        If x > 0 Then umm = True
                        g += 1
                    Loop
                End If


                ' A place-bound illness with no matching country has its score halved (0.8 becomes
                ' 0.4); a match averages it with 0.7 (0.8 becomes 0.75, 0.4 becomes 0.55), so even
                ' a match can lower a score above 0.7.
                If umm = False Then
                    saveitsingle(t) = saveitsingle(t) / 2
                Else
                    saveitsingle(t) = (saveitsingle(t) + 0.7) / 2.0
                End If

                If gtraceillnessname <> "" Then TraceAlgorithmResults(t, "MPCON adjustment for country", saveitsingle(t), "")

            End If

            t += 1
        Loop

    End Sub

    ''' <summary>
    ''' Raises a candidate's score when the original inquiry uses at least two keywords tied to the
    ''' body systems listed in its field 04. For each system label found in that field, each of that
    ''' label's keywords present anywhere in the uppercased inquiry adds 1 to vit, and hits from all
    ''' listed systems add up.
    ''' </summary>
    Private Sub GetProbDiscerned()

        Dim x, vit As Integer
        Dim y As String
        Dim t As Integer

        Dim temps As String

        temps = UCase(goriginalinquiry)

        t = 1
        Do While saveitpat(t) <> 0

            ' vit is reset for each candidate and stays 0 when field 04 is empty, so such
            ' candidates are never boosted.
            vit = 0

            y = GetFieldFromMain(elements(saveitpat(t)), "04")
            y = UCase(y)

            If y <> "" Then

                ' Label and keyword tests are both substring searches, so "ABDOM" also hits
                ' "ABDOMEN", and a keyword counts once per label however often it occurs in the
                ' inquiry.
                x = InStr(y, "ABDOMINAL")
                If x > 0 Then
                    x = InStr(temps, "ABDOM")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "LIVER")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "SPLEEN")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "BREAST")
                If x > 0 Then
                    x = InStr(temps, "BREAST")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "NIPPLE")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "CARDIOVASCULAR")
                ' Either of the two labels enables this keyword group, and the group is still
                ' counted only once.
                If x = 0 Then x = InStr(y, "HEARTH RHYTHMS OR SOUNDS")
                If x > 0 Then
                    ' Keywords here overlap: "CHEST PAIN RADIATING TO LEFT ARM" also contains
                    ' "CHEST", and "CARDIOVASCULAR" contains "CARDIO", so one phrase in the
                    ' inquiry can add 2.
                    x = InStr(temps, "BREATH")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "HEART")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "CARDIAC")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "CARDIO")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "CHEST")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "ECG")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "EKG")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "SWOLL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "SWELL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "WEAKNESS")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "CHEST PAIN RADIATING TO LEFT ARM")
                    If x > 0 Then vit += 1

                End If

                x = InStr(y, "CEREBROVASCULAR")
                If x = 0 Then x = InStr(y, "BRAIN")
                If x > 0 Then
                    x = InStr(temps, "BRAIN")
                    If x > 0 Then vit += 1
                    ' "HEAD" also matches words such as "HEADACHE", since this is a substring
                    ' search.
                    x = InStr(temps, "HEAD")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "PARALYSIS")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "VISION")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "DIZZI")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "DERMATITIS")
                If x > 0 Then
                    x = InStr(temps, "SKIN")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "LESION")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "ECZEMA")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "PUSTUL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "RASH")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "DERMA")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "MACUL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "PAPUL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "ACNE")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "VESIC")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "BLISTER")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "ULCER")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "DIGESTIVE")
                If x > 0 Then
                    x = InStr(temps, "EATING")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "MEAL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "FOOD")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "FLATUL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "STOMACH")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "EYE OR VISION")
                If x > 0 Then
                    x = InStr(temps, "VISION")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "VISUAL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "EYE")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "RETINA")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "PUPIL")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "FEVER AND JOINT")
                If x > 0 Then
                    x = InStr(temps, "FEVER")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "JOINT")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "FEVER AND RASH")
                If x > 0 Then
                    x = InStr(temps, "FEVER")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "RASH")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "INFECTION")
                If x > 0 Then
                    x = InStr(temps, "FEVER")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "CHILL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "NOSE")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "NASAL")
                    If x > 0 Then vit += 1
                    ' Keyword groups share words across labels: a candidate listing both INFECTION
                    ' and PULMONARY gets 2 from a single "COUGH", which alone meets the threshold
                    ' below.
                    x = InStr(temps, "COUGH")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "FEELING UNWELL")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "INFLAMMATION")
                If x > 0 Then
                    x = InStr(temps, "INFLAM")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "SWOLL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "REDD")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "MENSTRUATION")
                If x > 0 Then
                    x = InStr(temps, "MENSTRUA")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "PERIOD")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "NEUROLOGICAL")
                If x > 0 Then
                    x = InStr(temps, "TINGLING")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "NUMB")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "SENSAT")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "NERVE")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "LOSS OF TASTE")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "LOSS OF SMELL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "PARESIS")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "ORAL OR DENTAL")
                If x > 0 Then
                    x = InStr(temps, "TOOTH")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "MOUTH")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "ORAL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "TEETH")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "TONGUE")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "PULMONARY")
                If x > 0 Then
                    x = InStr(temps, "BREATH")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "LUNG")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "COUGH")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "SEXUAL OR REPRODUCTIVE")
                If x > 0 Then
                    x = InStr(temps, "PENIS")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "PENILE")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "VULVA")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "VAGINA")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "GENITAL")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "TESTI")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "TESTE")
                    If x > 0 Then vit += 1
                End If

                x = InStr(y, "URINARY OR BLADDER")
                If x > 0 Then
                    x = InStr(temps, "URIN")
                    If x > 0 Then vit += 1
                    x = InStr(temps, "BLADDER")
                    If x > 0 Then vit += 1
                End If

            End If

            ' Two or more hits move the score halfway to 1, so 0.5 becomes 0.75, while a single
            ' hit changes nothing. For example, field 04 "PULMONARY" with the inquiry "SHORT OF
            ' BREATH WITH COUGH" gives vit = 2.
            If vit > 1 Then
                saveitsingle(t) = (saveitsingle(t) + 1) / 2
                If gtraceillnessname <> "" Then TraceAlgorithmResults(t, "MPDIC discerned from inquiry", saveitsingle(t), "")
            End If

            t += 1
        Loop

    End Sub


End Class
