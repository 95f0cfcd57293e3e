' Scores a patient presentation against fixed diagnostic categories and leaves a ranked list in
' shared arrays. Illness descriptions that match words of the comma-separated base string add
' their patterns to one candidate string, which is scored by how many saved words it contains.
' Nine more slots take scores from InferonC, SortShortList orders the ten slots, and the labels
' and scores are then copied into ginferon and ginferonmeasure.
Option Strict Off
Option Explicit On
Partial Module MainModule1

    ''' <summary>
    ''' Returns the constant resultis; the outcome is left in ginferon and ginferonmeasure.
    ''' </summary>
    Function Inferon006(ByVal inquiryis As String, ByVal relevantdetails As String, ByVal ircbaseis As String) As String
        Const resultis As String = ""

        Dim illnessptr, wordptr As Short
        Dim thissymp As String
        Dim isamatch As Short

        Dim ircbase As String


        ircbase = ircbaseis ' cover anxiety, etc ...

        ' Here, compare the base patient presentation to each of
        ' the rule sets and return a match.

        ' Run through each rule

        Dim symptomhitcount As Short

        Dim symptomcandidate As String
        symptomcandidate = ""

        If ircbase <> "" Then
            ParseUsingComma(ircbase)

            illnessptr = 1
            ' Both walks stop at the first empty entry, so illness and word must each end with an
            ' empty element.
            Do Until illness(illnessptr) = ""

                thissymp = TranslateDescription(illness(illnessptr))
                thissymp = LCase(thissymp)

                wordptr = 1
                Do Until word(wordptr) = ""
                    If thissymp = LCase(word(wordptr)) Then
                        ' Every exact lowercase match appends its pattern, so hits at illness 3
                        ' and 7 give gxlatedpattern(3) & "," & gxlatedpattern(7).
                        If symptomcandidate = "" Then
                            symptomcandidate = gxlatedpattern(illnessptr)
                        Else
                            symptomcandidate = symptomcandidate & "," & gxlatedpattern(illnessptr)
                        End If

                    End If
                    wordptr = wordptr + 1
                Loop

                illnessptr = illnessptr + 1
            Loop

        End If

        ' Resets flags and scores to 0 and labels to Nothing, so no slot keeps an earlier call's
        ' data.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)

        If ircbase <> "" Then
            If ircbase = "stress,anxiety,PMT" Then
                saveitkeysymp(1) = "ircbase(stress)"
            Else
                saveitkeysymp(1) = "ircbase"
            End If
        End If

        If ircbase = "" Then saveitkeysymp(1) = "no base"

        If symptomcandidate <> "" Then

            symptomhitcount = 0

            wordptr = 1
            Do Until saveword(wordptr) = ""
                ' InStr is case-sensitive here, so only the upper-cased form of each saved word is
                ' searched for in the joined patterns.
                If InStr(symptomcandidate, UCase(saveword(wordptr))) > 0 Then
                    symptomhitcount = symptomhitcount + 1
                End If
                wordptr = wordptr + 1
            Loop

            ' Percent of saved words found, rounded into a Short: 2 hits of 3 words gives 66.67,
            ' stored as 67. A zero numberofwords makes the Short conversion fail.
            isamatch = symptomhitcount / numberofwords * 100

            saveitpat(1) = 1
            saveitkeysymp(1) = "base"
            saveitprob(1) = isamatch

        End If

        saveitpat(2) = 1
        saveitkeysymp(2) = "migraine"
        saveitprob(2) = InferonC("migraine")

        saveitpat(3) = 1
        saveitkeysymp(3) = "aneurysm"
        saveitprob(3) = InferonC("aneurysm")

        saveitpat(4) = 1
        saveitkeysymp(4) = "bleeding"
        saveitprob(4) = InferonC("bleeding")

        saveitpat(5) = 1
        saveitkeysymp(5) = "psychiatric"
        saveitprob(5) = InferonC("psychiatric")

        saveitpat(6) = 1
        saveitkeysymp(6) = "infection"
        saveitprob(6) = InferonC("B6")

        ' If gusaversion is neither 0 nor 1, slot 7 stays cleared.
        If gusaversion = 0 Then
            saveitpat(7) = 1
            saveitkeysymp(7) = "tumour"
            saveitprob(7) = InferonC("YJ")
        End If

        If gusaversion = 1 Then
            saveitpat(7) = 1
            saveitkeysymp(7) = "tumor"
            saveitprob(7) = InferonC("YJ")
        End If

        saveitpat(8) = 1
        saveitkeysymp(8) = "disease process"
        saveitprob(8) = InferonC("51")

        saveitpat(9) = 1
        saveitkeysymp(9) = "immune response"
        saveitprob(9) = InferonC("immune")

        saveitpat(10) = 1
        saveitkeysymp(10) = "TIA"
        saveitprob(10) = InferonC("TIA")

        gsavea1ptr = 11

        SortShortList()

        Dim keysymptom As String

        Array.Clear(ginferon, 0, ginferon.Length)

        illnessptr = 1
        ' Copies slots in order until the first one with a zero flag; ginferon is cleared first,
        ' but ginferonmeasure is only overwritten up to that point.
        Do Until saveitpat(illnessptr) = 0

            keysymptom = saveitkeysymp(illnessptr)

            If gusaversion = 1 And keysymptom = "tumour" Then
                keysymptom = "tumor"
            End If

            ginferonmeasure(illnessptr) = saveitprob(illnessptr)
            ginferon(illnessptr) = keysymptom

            illnessptr = illnessptr + 1
        Loop
        Inferon006 = resultis
    End Function

End Module
