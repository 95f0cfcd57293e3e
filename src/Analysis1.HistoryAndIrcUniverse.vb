' Adjusts the per-candidate scores in saveitsingle for the candidates listed in saveitpat, using
' the inquiry text, the history text box and the IRC universe tables. Each routine walks saveitpat
' from index 1 until it reaches a 0 entry. Every boost uses the same rule, new = (old + 1) / 2,
' which moves a score halfway toward 1. Candidates are looked up through elements, and their
' category, field "28" and field "21" text are compared by substring search. When
' gtraceillnessname is not empty, each boost is reported through TraceAlgorithmResults with a tag
' naming the rule.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    Private Sub ImproveBloodIfBleeding()
        Dim position As Short
        Dim hit As Short

        ' The phrases are tried in order, and later searches run only while hit is still 0, so
        ' what matters is whether any phrase occurs, not which one.
        position = InStr(LCase(goriginalinquiry), "bruising easily") : hit = position
        If hit = 0 Then position = InStr(LCase(goriginalinquiry), "tendency to bleed") : hit = position
        If hit = 0 Then position = InStr(LCase(goriginalinquiry), "unusual bleed") : hit = position
        If hit = 0 Then position = InStr(LCase(goriginalinquiry), "heavy period") : hit = position

        If hit > 0 Then
            Dim a As Short
            a = 1
            ' saveitpat is read from index 1, and a 0 entry marks the end of the candidate list.
            Do Until saveitpat(a) = 0
                ' The boost halves the distance to 1: 0.4 becomes 0.7, and 0.7 becomes 0.85. Each
                ' candidate whose category matches is raised once per call.
                position = InStr(LCase(GetDiseaseCategory(elements(saveitpat(a)))), "blood or bleeding or blood clots") : If position > 0 Then saveitsingle(a) = (saveitsingle(a) + 1) / 2 : If gtraceillnessname <> "" Then TraceAlgorithmResults(a, "MPIBB blood disease if bleeding in inquiry", saveitsingle(a), "")
                a = a + 1
            Loop
        End If
    End Sub

    Private Sub ImproveLiverIfJaundice()
        ' UCase makes the search case-insensitive. InStr returns 0 when the word is absent, so the
        ' loop runs only when jaundice is mentioned.
        Dim b As Integer = InStr(UCase(goriginalinquiry), "JAUNDICE")
        If b <> 0 Then
            Dim a As Integer
            a = 1
            Do Until saveitpat(a) = 0
                ' This is a lowercase substring test on the category, so a category that lists
                ' several groups still matches if one of them is liver or gallbladder.
                Dim d As Integer = InStr(LCase(GetDiseaseCategory(elements(CInt(saveitpat(a))))), "liver or gallbladder")
                If d > 0 Then
                    saveitsingle(a) = (saveitsingle(a) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(a, "MPILJ liver disease if jaundice ininquiry", saveitsingle(a), "")
                End If
                a = a + 1
            Loop
        End If
    End Sub

    Private Sub GetProbHistory()

        ' An empty history leaves all scores unchanged.
        If historytextbox.Text = "" Then Exit Sub
        ' Any runtime error jumps to the label at the end, which abandons the remaining steps and
        ' keeps any boosts already applied.
        On Error GoTo onerror

        Dim temp, temp2, words As String
        words = UCase(historytextbox.Text)
        ' Every period is turned into a comma so that sentences and comma-separated items are
        ' split alike by ParseUsingComma, which fills the Word array read below. For example,
        ' "FEVER. COUGH, RASH" becomes "FEVER, COUGH, RASH".
        Dim g As Integer = InStr(words, ".")
        Do While g > 0
            temp = Mid(words, 1, g - 1)
            temp2 = Mid(words, g + 1, 32000)
            words = temp + "," + temp2
            g = InStr(words, ".")
        Loop
        ParseUsingComma(words)
        Dim a As Integer = 1
        Do Until saveitpat(a) = 0
            ' The text each history word is searched in is the candidate's field 28, passed
            ' through TranslateDescription and then uppercased.
            temp = GetFieldFromMain(elements(saveitpat(a)), "28")
            temp = TranslateDescription(temp)

            temp = UCase(temp)
            Dim b As Integer = 0
            Dim c As Integer = 1
            ' The loop stops at the first history word found in the text (b > 0), so a candidate
            ' gets at most one history boost however many words match.
            Do Until Word(c) = "" Or b > 0
                Word(c) = Trim(Word(c))
                If Strings.Right(Word(c), 1) = "." Then Word(c) = Mid(Word(c), 1, b - 1)
                b = InStr(temp, UCase(Word(c)))
                If b > 0 Then saveitsingle(a) = (saveitsingle(a) + 1) / 2 : If gtraceillnessname <> "" Then TraceAlgorithmResults(a, "MPHIS based on history", saveitsingle(a), "")

                c = c + 1
            Loop

            a = a + 1
        Loop

        'NOW CHECK FOR UNUSUAL MATCH...EXAMPLE RECENTLY RETURNED FROM CHILI.
        Dim b1 As Integer = InStr(UCase(historytextbox.Text), "RECENTLY RETURNED FROM")
        ' The phrase is searched case-insensitively. The text after it, up to the first period, is
        ' treated as a comma list of places.
        If b1 > 0 Then
            ' Mid starts just after the phrase. For example, "Recently returned from Chile, Peru.
            ' Has fever" yields "Chile, Peru" after trimming and cutting at the period.
            words = Mid(historytextbox.Text, b1 + Len("RECENTLY RETURNED FROM"), 32000)
            words = Trim(words)
            g = InStr(words, ".")
            If g > 0 Then
                words = Mid(words, 1, g - 1)
            End If
            ' ParseUsingComma overwrites the Word array that the first pass used.
            ParseUsingComma(words)
            Dim g1 As Integer = 1
            Do Until Word(g1) = ""
                Word(g1) = Trim(Word(g1))
                a = 1
                ' Unlike the first pass, this loop has no early exit. A candidate whose field 21
                ' contains two of the listed places is boosted twice, for example from 0.5 to 0.75
                ' to 0.875.
                Do Until saveitpat(a) = 0
                    temp = GetFieldFromMain(elements(saveitpat(a)), "21")
                    ' Candidates with an empty field 21 are skipped.
                    If temp <> "" Then
                        b1 = InStr(UCase(temp), UCase(Word(g1)))
                        If b1 > 0 Then saveitsingle(a) = (saveitsingle(a) + 1) / 2 : If gtraceillnessname <> "" Then TraceAlgorithmResults(a, "MPCUN based on recent return from country", saveitsingle(a), "")
                    End If


                    a = a + 1
                Loop

                g1 = g1 + 1
            Loop
        End If

' This label is reached both after normal completion and after an error; nothing is cleaned up or
' reported.
onerror:
    End Sub

    Private Sub GetProbIRCUniverse()
        ' The flag starts True and is cleared only when a candidate actually receives the IRC
        ' boost below.
        gnoircsatisfiesallsymptoms = True
        Dim position, savei, g, h, hit, additional As Integer
        Dim temp, temp2, temp3, temp4, wholecat As String
        Dim truecatmatch As Boolean

        Dim iui, iui2, iui3, iui4 As String


        g = 1
        ' This first pass collects each IRC universe entry whose symptom text contains, as a
        ' case-insensitive substring, exactly gmaxwords of the inquiry words.
        Do Until gIRCunivername(g) = ""
            hit = 0
            h = 1
            Do Until temparrayinquiry(h) = ""
                position = InStr(LCase(gIRCuniversymptoms(g)), LCase(temparrayinquiry(h)))
                If position > 0 Then hit += 1
                h += 1
            Loop

            ' Matching names fill iui, iui2, iui3 and iui4 in that order. Once all four are set,
            ' further matches are ignored.
            If hit = gmaxwords And (iui = "" Or iui2 = "") Then
                If iui = "" Then
                    iui = LCase(gIRCunivername(g))
                Else
                    iui2 = LCase(gIRCunivername(g))
                End If
            ElseIf hit = gmaxwords And iui <> "" And iui2 <> "" And iui3 = "" Then
                iui3 = LCase(gIRCunivername(g))
            ElseIf hit = gmaxwords And iui <> "" And iui2 <> "" And iui3 <> "" And iui4 = "" Then
                iui4 = LCase(gIRCunivername(g))
            End If
            g += 1
        Loop


        ' If no universe matched, no score changes.
        If iui <> "" Then
            savei = 1
            Do Until saveitpat(savei) = 0
                truecatmatch = False
                ' wholecat keeps the full uppercase category for the two-word tests below.
                temp = GetDiseaseCategory(elements(saveitpat(savei)))
                ' The infection groups below look for both words in the whole category text.
                wholecat = UCase(temp)
                temp2 = "" : temp3 = "" : temp4 = ""

                If temp <> "" Then
                    temp = LCase(temp)
                    ' The lowercase category is split at its first four commas into temp through
                    ' temp4, and anything after a fifth comma is dropped. For example,
                    ' "infection,skin,brain,eye,other" gives "infection", "skin", "brain" and
                    ' "eye".
                    position = InStr(temp, ",") : If position > 0 Then temp2 = Mid(temp, position + 1, 3200) : temp = Mid(temp, 1, position - 1)
                    position = InStr(temp2, ",") : If position > 0 Then temp3 = Mid(temp2, position + 1, 3200) : temp2 = Mid(temp2, 1, position - 1)
                    position = InStr(temp3, ",") : If position > 0 Then temp4 = Mid(temp3, position + 1, 3200) : temp3 = Mid(temp3, 1, position - 1)
                    position = InStr(temp4, ",") : If position > 0 Then temp4 = Mid(temp4, 1, position - 1)

                    ' A category part matches only if it equals the universe name exactly.
                    If temp = iui Then truecatmatch = True
                    If temp2 <> "" And temp2 = iui Then truecatmatch = True
                    If temp3 <> "" And temp3 = iui Then truecatmatch = True
                    If temp4 <> "" And temp4 = iui Then truecatmatch = True
                    ' A name that contains a comma can never equal a single split part. These two
                    ' names are therefore matched by requiring both words somewhere in the whole
                    ' category instead.
                    If truecatmatch = False And iui = "infection,dermatitis" Then
                        position = InStr(wholecat, "DERMATITIS") : additional = InStr(wholecat, "INFECTION")
                        If position > 0 And additional > 0 Then truecatmatch = True
                    End If

                    If truecatmatch = False And iui = "infection,brain" Then
                        position = InStr(wholecat, "BRAIN") : additional = InStr(wholecat, "INFECTION")
                        If position > 0 And additional > 0 Then truecatmatch = True
                    End If

                End If

                ' The same tests repeat for the second, third and fourth names, each only while no
                ' match has been found yet.
                If truecatmatch = False And iui2 <> "" Then
                    If temp = iui2 Then truecatmatch = True
                    If temp2 <> "" And temp2 = iui2 Then truecatmatch = True
                    If temp3 <> "" And temp3 = iui2 Then truecatmatch = True
                    If temp4 <> "" And temp4 = iui2 Then truecatmatch = True
                    If truecatmatch = False And iui2 = "infection,dermatitis" Then
                        position = InStr(wholecat, "DERMATITIS") : additional = InStr(wholecat, "INFECTION")
                        If position > 0 And additional > 0 Then truecatmatch = True
                    End If

                    If truecatmatch = False And iui2 = "infection,brain" Then
                        position = InStr(wholecat, "BRAIN") : additional = InStr(wholecat, "INFECTION")
                        If position > 0 And additional > 0 Then truecatmatch = True
                    End If
                End If

                If truecatmatch = False And iui3 <> "" Then
                    If temp = iui3 Then truecatmatch = True
                    If temp2 <> "" And temp2 = iui3 Then truecatmatch = True
                    If temp3 <> "" And temp3 = iui3 Then truecatmatch = True
                    If temp4 <> "" And temp4 = iui3 Then truecatmatch = True
                    If truecatmatch = False And iui3 = "infection,dermatitis" Then
                        position = InStr(wholecat, "DERMATITIS") : additional = InStr(wholecat, "INFECTION")
                        If position > 0 And additional > 0 Then truecatmatch = True
                    End If

                    If truecatmatch = False And iui3 = "infection,brain" Then
                        position = InStr(wholecat, "BRAIN") : additional = InStr(wholecat, "INFECTION")
                        If position > 0 And additional > 0 Then truecatmatch = True
                    End If
                End If

                If truecatmatch = False And iui4 <> "" Then
                    If temp = iui4 Then truecatmatch = True
                    If temp2 <> "" And temp2 = iui4 Then truecatmatch = True
                    If temp3 <> "" And temp3 = iui4 Then truecatmatch = True
                    If temp4 <> "" And temp4 = iui4 Then truecatmatch = True
                    If truecatmatch = False And iui4 = "infection,dermatitis" Then
                        position = InStr(wholecat, "DERMATITIS") : additional = InStr(wholecat, "INFECTION")
                        If position > 0 And additional > 0 Then truecatmatch = True
                    End If

                    If truecatmatch = False And iui4 = "infection,brain" Then
                        position = InStr(wholecat, "BRAIN") : additional = InStr(wholecat, "INFECTION")
                        If position > 0 And additional > 0 Then truecatmatch = True
                    End If
                End If


                If truecatmatch = True Then
                    ' A category match alone is not enough: only candidates with saveitmatches
                    ' above 1 are boosted.
                    If saveitmatches(savei) > 1 Then
                        saveitsingle(savei) = (saveitsingle(savei) + 1) / 2


                        If gtraceillnessname <> "" Then TraceAlgorithmResults(savei, "MPIRC IRC Universe", saveitsingle(savei), "")
                        ' Clearing the flag records that at least one candidate was raised by this
                        ' rule.
                        gnoircsatisfiesallsymptoms = False
                    End If
                End If

                savei += 1
            Loop
        End If
    End Sub
End Class
