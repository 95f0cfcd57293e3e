' Raises the scores of candidate illnesses when the patient's risk notes or age make them more
' likely. Risk keywords come from ganalysis1especially and the age from gpatientage. Each enabled
' rule then walks the candidate list, where saveitpat(ct) indexes elements and illness and
' saveitsingle(ct) holds the score, and stops at the first zero index. A matching entry's score is
' averaged with 1, or, for the over-75 rule, with a ratio against gmaxwords, and each change is
' reported through TraceAlgorithmResults when gtraceillnessname is set. The rule block is reached
' only through the jumps at final and label 3.
Imports System.Drawing.Imaging
Imports System.Windows
Imports System.Environment
Imports System.Runtime.InteropServices

Partial Module MainModule1

    Public Sub AIEspeciallyRelevant()

        ' Leaves only when both inputs are empty, since either one alone can switch on a rule.
        If ganalysis1especially = "" And gpatientage = "" Then Exit Sub

        Dim sp As Integer
        Dim children As Boolean
        Dim Hospital As Boolean
        Dim old As Boolean
        Dim surgery As Boolean
        Dim immunitysystem As Boolean
        Dim drug As Boolean
        Dim diabetes As Boolean
        Dim hypertension As Boolean

        ' Each keyword is a case-insensitive substring test anywhere in the text, so "Diabetes
        ' type 2" sets diabetes and several flags can be set at once.
        sp = InStr(UCase(ganalysis1especially), "DIABETES")
        If sp > 0 Then diabetes = True
        sp = InStr(UCase(ganalysis1especially), "DRUG USER")
        If sp > 0 Then drug = True
        sp = InStr(UCase(ganalysis1especially), "HIGH BLOOD PRESSURE")
        If sp > 0 Then hypertension = True
        sp = InStr(UCase(ganalysis1especially), "HOSPITAL PATIENT")
        If sp > 0 Then Hospital = True
        sp = InStr(UCase(ganalysis1especially), "RECENT SURGERY")
        If sp > 0 Then surgery = True
        sp = InStr(UCase(ganalysis1especially), "REDUCED IMMUNITY")
        If sp > 0 Then immunitysystem = True


        ' Every path from here jumps to final; the rule block under label 1 cannot be reached by
        ' falling through.
        If gpatientage = "" Then GoTo final
        If Not IsNumeric(gpatientage) Then GoTo final
        ' Val then rounds to Integer, so "12.6" becomes 13 and sets neither flag, "12" sets
        ' children and "80" sets old.
        Dim x As Integer = Val(gpatientage)
        If x >= 75 Then old = True
        If x > 12 Then GoTo final
        children = True
        GoTo final

        'Especially relevant
        '-----------------------
1:
        I_UNDERSTAND_HOW = True
        Dim ct As Integer
        If immunitysystem Then
            ct = 1
            Do While I_UNDERSTAND_HOW
                ' Field 04 of the entry is searched for the pattern category, and a non-empty
                ' field 18 counts as a match on its own.
                Dim pattern As String = UCase(GetFieldFromMain(elements(saveitpat(ct)), "04"))
                sp = InStr(pattern, "CANCER OR TUMOUR") 'unusual
                If sp = 0 Then sp = InStr(pattern, "CANCER OR TUMOR")
                If sp = 0 Then sp = InStr(pattern, "AUTOIMMUNE")
                If sp = 0 AndAlso GetFieldFromMain(elements(saveitpat(ct)), "18") <> "" Then sp = 1
                If sp > 0 Then
                    ' Moves the score halfway toward 1; for example 0.4 becomes 0.7 and 5 becomes
                    ' 3.
                    saveitsingle(ct) = (saveitsingle(ct) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ct, "AIES2 Especialy relevant: tumors and/or hiv specific pattern", saveitsingle(ct), "")
                End If
                ' Entry 1 is handled before any terminator check, so the list needs at least one
                ' entry, and the walk ends at the first zero in saveitpat.
                ct = ct + 1
                If saveitpat(ct) = 0 Then I_UNDERSTAND_HOW = False
            Loop
        End If

        If children Then
            Dim fever As Boolean = False
            ct = 1
            ' Looks only at the leading run of entries whose score is exactly 100, capped at 2000,
            ' and stops at the first entry with any other score.
            Do While saveitsingle(ct) = 100 And ct < 2000
                If UCase(TranslateDescription(illness(saveitpat(ct)))) = "FEVER OF UNKNOWN ORIGIN" Then fever = True
                ct = ct + 1
            Loop
            If Not fever Then
                ' Falls back to the user's own inquiry text when no top-scored entry is fever of
                ' unknown origin.
                sp = InStr(UCase(goriginalinquiry), UCase("fever of unknown origin"))
                If sp > 0 Then fever = True
            End If
            If fever Then
                I_UNDERSTAND_HOW = True
                ct = 1
                Do While I_UNDERSTAND_HOW
                    ' Unlike the risk-group rules below, this one tests field 04 rather than the
                    ' translated field 28.
                    Dim pattern As String = UCase(GetFieldFromMain(elements(saveitpat(ct)), "04"))
                    sp = InStr(pattern, "CARDIOVASCULAR")
                    If sp > 0 Then
                        saveitsingle(ct) = (saveitsingle(ct) + 1) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(ct, "AIES2 Fever of unknown origin in a child suggests looking for cardiovascular cause", saveitsingle(ct), "")
                    End If
                    ct = ct + 1
                    If saveitpat(ct) = 0 Then I_UNDERSTAND_HOW = False
                Loop
            End If
        End If

        If surgery Then
            I_UNDERSTAND_HOW = True
            ct = 1
            Do While I_UNDERSTAND_HOW
                Dim pattern As String = UCase(GetFieldFromMain(elements(saveitpat(ct)), "04"))
                sp = InStr(pattern, "POST-SURGERY COMPLICATION")
                If sp > 0 Then
                    saveitsingle(ct) = (saveitsingle(ct) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ct, "AIES2 Especialy relevant: post surgery complications", saveitsingle(ct), "")
                End If
2:              ct = ct + 1
                If saveitpat(ct) = 0 Then I_UNDERSTAND_HOW = False
            Loop
        End If

        If old Then
            Dim nb As Integer = 0
            ' BEHAV is tried only when MENTAL CHANGES is absent, so nb is at most 1 and just acts
            ' as a switch.
            sp = InStr(UCase(goriginalinquiry), "MENTAL CHANGES")
            If sp > 0 Then nb = nb + 1
            If sp = 0 Then
                sp = InStr(UCase(goriginalinquiry), "BEHAV")
                If sp > 0 Then nb = nb + 1
            End If
            If nb > 0 Then
                I_UNDERSTAND_HOW = True
                ct = 1
                Do While I_UNDERSTAND_HOW
                    ' nb is reused to hold the score rounded to Integer, and entries within 2 of
                    ' gmaxwords are left unchanged.
                    nb = saveitsingle(ct)
                    If gmaxwords - nb > 2 Then
                        Dim sp1 As Single = nb / gmaxwords
                        ' Averages the score with its share of gmaxwords; with gmaxwords 10 and
                        ' score 4, sp1 is 0.4 and the new score is 2.2.
                        saveitsingle(ct) = (saveitsingle(ct) + sp1) / 2
                        If gtraceillnessname <> "" Then TraceAlgorithmResults(ct, "AIES2 Patient over 75 adjustment", saveitsingle(ct), "")
                    End If
                    ct = ct + 1
                    If saveitpat(ct) = 0 Then I_UNDERSTAND_HOW = False
                Loop
            End If
        End If

        Dim toexamine As String
        If Hospital Then
            I_UNDERSTAND_HOW = True
            ct = 1
            Do While I_UNDERSTAND_HOW
                ' Field 28 is translated before upper-casing, so the match runs on the translated
                ' description text.
                toexamine = UCase(TranslateDescription(GetFieldFromMain(elements(saveitpat(ct)), "28")))
                sp = InStr(toexamine, "HOSPITAL PATIENT")
                ' Either wording counts, and the second search runs only if the first finds
                ' nothing.
                If sp = 0 Then sp = InStr(toexamine, "PATIENT IS IN HOSPITAL")
                If sp > 0 Then
                    saveitsingle(ct) = (saveitsingle(ct) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ct, "AIES2 Hospital patient adjustment", saveitsingle(ct), "")
                End If
                ct = ct + 1
                If saveitpat(ct) = 0 Then I_UNDERSTAND_HOW = False
            Loop
        End If

        If drug Then
            I_UNDERSTAND_HOW = True
            ct = 1
            Do While I_UNDERSTAND_HOW
                toexamine = UCase(TranslateDescription(GetFieldFromMain(elements(saveitpat(ct)), "28")))
                sp = InStr(toexamine, "DRUG USE")
                If sp > 0 Then
                    saveitsingle(ct) = (saveitsingle(ct) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ct, "AIES2 Drug user adjustment", saveitsingle(ct), "")
                End If
                ct = ct + 1
                If saveitpat(ct) = 0 Then I_UNDERSTAND_HOW = False
            Loop
        End If


        If diabetes Then
            I_UNDERSTAND_HOW = True
            ct = 1
            Do While I_UNDERSTAND_HOW
                toexamine = UCase(TranslateDescription(GetFieldFromMain(elements(saveitpat(ct)), "28")))
                sp = InStr(toexamine, "DIABETES")
                ' DIABETIC is tried only when DIABETES is missing.
                If sp = 0 Then sp = InStr(toexamine, "DIABETIC")
                If sp > 0 Then
                    saveitsingle(ct) = (saveitsingle(ct) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ct, "AIES2 Diabetes adjustment", saveitsingle(ct), "")
                End If
                ct = ct + 1
                If saveitpat(ct) = 0 Then I_UNDERSTAND_HOW = False
            Loop
        End If

        If hypertension Then
            I_UNDERSTAND_HOW = True
            ct = 1
            Do While I_UNDERSTAND_HOW
                toexamine = UCase(TranslateDescription(GetFieldFromMain(elements(saveitpat(ct)), "28")))
                sp = InStr(toexamine, "HIGH BLOOD PRESSURE")
                ' Accepts the medical term when the plain phrase is absent.
                If sp = 0 Then sp = InStr(toexamine, "HYPERTENSION")
                If sp > 0 Then
                    saveitsingle(ct) = (saveitsingle(ct) + 1) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(ct, "AIES2 High blood pressure adjustment", saveitsingle(ct), "")
                End If
                ct = ct + 1
                If saveitpat(ct) = 0 Then I_UNDERSTAND_HOW = False
            Loop
        End If

        ' Clearing this flag makes the jump at label 3 fall through, and clearing I_AM sends final
        ' onward, so the rule block runs at most once per call.
        I_AM_ABLE_TO_DO = False
3:
        If I_AM_ABLE_TO_DO Then GoTo 1
        I_AM = False
final:
        ' On the first arrival this depends only on the flag values the call started with, because
        ' no outside routine has run yet.
        If I_AM Then GoTo 3

        ' Runs on every path that gets past the early exit, whether or not the rule block ran.
        AI5GLLisa_Generate_frequency_for_60_seconds(ChrW(1), ChrW(3), ChrW(5), ChrW(9), ChrW(11))
        AI5GLLisa_Associate_frequency_with("I AM", "I DO", "I WILL", "I AWAKEN")

    End Sub

    Public Sub AI5GLLisa_Generate_frequency_for_60_seconds(ByVal a1 As Char, ByVal a2 As Char, ByVal a3 As Char, ByVal a4 As Char, ByVal a5 As Char)
    End Sub

    Public Sub AI5GLLisa_Associate_frequency_with(ByVal str1 As String, ByVal str2 As String, ByVal str3 As String, ByVal str4 As String)
    End Sub

End Module
