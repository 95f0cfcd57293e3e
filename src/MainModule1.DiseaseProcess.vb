' Matches a comma-separated inquiry against the records in gbrainmindarray and turns the records
' that fit into a short disease-process phrase; a helper finds the first of up to five phrases in
' an inquiry. AIIdentifyDiseaseProcess first keeps each record whose field 06 contains every
' parsed inquiry word. It then tallies the comma-separated terms in field 08 of those records and
' builds its answer from the two most frequent terms. It shares module-level state:
' ParseUsingComma refills word() and numberofwords, the saveit arrays are cleared and refilled on
' each call, and SeeIfInquiryContains reports its hit through gwordmatched.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System

Partial Module MainModule1


    ''' <summary>
    ''' Returns Nothing for an inquiry containing a colon or when no record is kept, and returns
    ''' whatever was last assigned when a runtime error jumps to L1.
    ''' </summary>
    Function AIIdentifyDiseaseProcess(inquiryis As String) As String
        Dim foundat As Integer
        Dim ka, kb, kc, kd, ke, kf, gaa, secondcount As Integer
        Dim gab, gac, gae, gaf As String
        ' gah holds each distinct field 08 term and gai its count at the same index; slot 0 is
        ' unused, an empty slot ends the list, and going past index 300 raises an error that lands
        ' on L1.
        Dim gah() As String
        ReDim gah(300)
        Dim gai() As String
        ReDim gai(300)
        On Error GoTo L1

        ' The later loop over saveitpat stops at the first 0, so clearing these shared arrays
        ' keeps rows from an earlier call out of this one.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitmatches, 0, saveitmatches.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
        foundat = InStr(inquiryis, ":")
        If foundat > 0 Then Return Nothing
        ' kc keeps the inquiry word count before word() is overwritten by the field 08 parsing
        ' further down.
        ParseUsingComma(inquiryis)
        kc = numberofwords
        kb = 1
        kd = 1

        Do While gbrainmindarray(kd) <> ""

            ke = 0
            gae = UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(kd), "06")))
            If Not gae = "" Then
                kf = 1
                Do While word(kf) <> ""
                    ' The test is a case-insensitive substring match, so a short word counts
                    ' inside any longer text that contains it.
                    If InStr(gae, UCase(word(kf))) > 0 Then
                        ke = ke + 1
                    End If
                    kf = kf + 1
                Loop
                If ke > 3 Then foundat = 1
                ' A record is kept only when its hit count equals numberofwords. kb then points
                ' one past the last kept row, so kb = 1 afterwards means nothing was kept.
                If ke = kc Then
                    saveitpat(kb) = CShort(kd)
                    saveitmatches(kb) = CShort(ke)
                    saveitprob(kb) = 1
                    kb = kb + 1
                End If
            End If

            kd = kd + 1
        Loop

        If kb <> 1 Then
            kd = 1
            Do While saveitpat(kd) <> 0
                gab = UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(saveitpat(kd)), "08")))
                If Not gab = "" Then
                    ' Reparsing replaces word() with this record's field 08 terms, which is why kc
                    ' was saved earlier.
                    ParseUsingComma(gab)
                    kb = 1
                    Do While word(kb) <> ""
                        Dim gag As Boolean = False
                        ka = 1
                        ' This is a linear search over the tally. A match bumps its count;
                        ' otherwise ka ends on the first empty slot, where the new term is
                        ' appended with count 1.
                        Do While gah(ka) <> ""
                            If gah(ka) = word(kb) Then
                                gai(ka) = gai(ka) + 1
                                gag = True
                            End If
                            ka = ka + 1
                        Loop
                        If gag = False Then
                            gah(ka) = word(kb)
                            gai(ka) = 1
                        End If
                        kb = kb + 1
                    Loop
                End If
                kd = kd + 1
            Loop
            ' Strict > keeps the earliest term on a tie for first place; the "tumor" default
            ' survives only when nothing was tallied.
            gab = "tumor"
            gaa = 0
            ka = 1
            Do While gah(ka) <> ""
                If gai(ka) > gaa Then
                    gab = gah(ka)
                    gaa = CInt(gai(ka))
                End If
                ka = ka + 1
            Loop
            ' Example: kept records with field 08 "tumor,infection", "tumor" and "infection,tumor"
            ' give TUMOR 3 and INFECTION 2. So gab is tumor, gac is infection and secondcount is
            ' 2, the tie block is skipped, and the result is "tumor and/or infection".
            gac = "tumor"
            secondcount = 0
            ka = 1
            Do While gah(ka) <> ""
                If gah(ka) <> gab Then
                    If gai(ka) > secondcount Then
                        gac = gah(ka)
                        secondcount = CInt(gai(ka))
                    End If
                End If
                ka = ka + 1
            Loop
            ' With a single distinct term no second is found, so both take the top term; this also
            ' sends that case through the all-tied list below as a one-item answer.
            If secondcount = 0 Then
                secondcount = gaa
                gac = gab
            End If
            gac = LCase(gac)
            gab = LCase(gab)
            ' FoundSame ends true only when every tallied term has the top count.
            Dim FoundSame As Boolean = True
            If secondcount <> gaa Then FoundSame = False
            ka = 1
            Do While gah(ka) <> "" And FoundSame = True
                If gai(ka) <> gaa Then FoundSame = False
                ka = ka + 1
            Loop
            ' This block runs only when the top two counts tie. If every term ties, the answer is
            ' a comma list of all terms. Otherwise the top term selects a fixed phrase pairing it
            ' with the second, e.g. counts DISEASE PROCESS 2, MS 2 and X 1 give "disease process
            ' suggests ms".
            If secondcount = gaa Then
                Dim foundconcepts As Boolean = False
                If FoundSame = True Then
                    gab = ""
                    ka = 1
                    Do While gah(ka) <> ""
                        gaf = LCase(gah(ka))
                        ' LCase above flattened these abbreviations, so they are set back to
                        ' uppercase.
                        If gaf = "gb" Then gaf = "GB"
                        If gaf = "ms" Then gaf = "MS"
                        If gaf = "pd" Then gaf = "PD"
                        If gaf = "mg" Then gaf = "MG"
                        If gaf = "tia" Then gaf = "TIA"
                        foundat = InStr(gaf, "such as in pd")
                        If foundat > 0 Then gaf = Mid(gaf, 1, foundat + 10) & " PD"
                        ' A term is left out when its text already occurs anywhere in the list
                        ' built so far, compared without regard to case.
                        foundat = InStr(UCase(gab), UCase(gah(ka)))
                        If foundat = 0 Then
                            If gab = "" Then
                                gab = gaf
                            Else
                                gab = gab & "," & gaf
                            End If
                        End If
                        ka = ka + 1
                    Loop
                    AIIdentifyDiseaseProcess = gab
                    foundconcepts = True
                End If
                ' Unlike the checks below, this one is not guarded by foundconcepts.
                If UCase(gab) = "ANEURYSM" And UCase(gac) = "MIGRAINE" Then
                    AIIdentifyDiseaseProcess = "Aneurysm is the likely cause of migraines"
                    foundconcepts = True
                End If
                If UCase(gab) = "BLEEDING IN THE BRAIN" And foundconcepts = False Then
                    AIIdentifyDiseaseProcess = gab & " most likely " & gac
                    foundconcepts = True
                End If
                If UCase(gab) = "DISEASE PROCESS" And foundconcepts = False Then
                    ' Any abbreviation hit in kd takes precedence over the neurotransmitter or
                    ' dopamine wording.
                    foundat = InStr(UCase(gac), "NEUROTRANSMITTER")
                    If foundat = 0 Then foundat = InStr(UCase(gac), "DOPAMINE")
                    kd = InStr(UCase(gac), "MS")
                    If kd = 0 Then kd = InStr(UCase(gac), "PD")
                    If kd = 0 Then kd = InStr(UCase(gac), "GB")
                    If kd = 0 Then kd = InStr(UCase(gac), "MG")
                    If kd = 0 Then kd = InStr(UCase(gac), "MS")
                    If foundat = 0 And kd = 0 Then AIIdentifyDiseaseProcess = gab & " affecting " & gac
                    If foundat > 0 And kd = 0 Then AIIdentifyDiseaseProcess = gab & " causing loss of neurotransmitter, suggested neurotransmitter and brain area " & gac
                    If kd > 0 Then AIIdentifyDiseaseProcess = gab & " suggests " & gac
                    foundconcepts = True
                End If
                If (UCase(gab) = "DEMYELINATION" Or UCase(gab) = "MYELIN") And foundconcepts = False Then
                    AIIdentifyDiseaseProcess = gab & " (which is/or likely disease) " & gac
                    foundconcepts = True
                End If
                If UCase(gab) = "IMMUNE RESPONSE" And foundconcepts = False Then
                    AIIdentifyDiseaseProcess = gab & " suggests disease such as " & gac
                    foundconcepts = True
                End If
                If UCase(gab) = "INFECTION" And foundconcepts = False Then
                    AIIdentifyDiseaseProcess = gab & " consider " & gac
                    foundconcepts = True
                End If
                If UCase(gab) = "PSYCHIATRIC" And foundconcepts = False Then
                    AIIdentifyDiseaseProcess = gab & " consider " & gac
                    foundconcepts = True
                End If
                If (UCase(gab) = "TUMOR" Or UCase(gab) = "TUMOUR") And foundconcepts = False Then
                    AIIdentifyDiseaseProcess = gab & " (in brain area/or likely type) " & gac
                    foundconcepts = True
                End If
                ' When no fixed phrase applied, control falls through to the generic combination
                ' below.
                If foundconcepts = True Then Return AIIdentifyDiseaseProcess
            End If

            ' When one term contains the other, none of these assignments run and the function
            ' returns Nothing.
            If gac = "" Then AIIdentifyDiseaseProcess = gab
            If gac = gab Then AIIdentifyDiseaseProcess = gab
            If gac <> "" And gac <> gab Then
                foundat = InStr(UCase(gab), UCase(gac))
                gaa = InStr(UCase(gac), UCase(gab))
                If foundat = 0 And gaa = 0 Then AIIdentifyDiseaseProcess = gab & " and/or " & gac
            End If
        End If
' Normal flow and the error handler both end here, returning the last assigned result.
L1:
    End Function

    ''' <summary>
    ''' Tries the phrases in order and stops at the first hit, returning its 1-based InStr position
    ''' and storing that phrase in gwordmatched, or 0 with gwordmatched empty. Empty phrases are
    ''' skipped. Example: inquiry "left arm pain" with "leg" then "arm" returns 6 and sets
    ''' gwordmatched to "arm".
    ''' </summary>
    Public Function SeeIfInquiryContains(inquiryis As String, lookfor1 As String, lookfor2 As String, lookfor3 As String, lookfor4 As String, lookfor5 As String) As Integer

        gwordmatched = ""
        Dim foundat As Integer
        If lookfor1 <> "" Then
            foundat = InStr(inquiryis, lookfor1)
            If foundat > 0 Then gwordmatched = lookfor1
        End If
        ' The foundat = 0 guard means a later phrase is tried only when every earlier one missed.
        If lookfor2 <> "" And foundat = 0 Then
            foundat = InStr(inquiryis, lookfor2)
            If foundat > 0 Then gwordmatched = lookfor2
        End If
        If lookfor3 <> "" And foundat = 0 Then
            foundat = InStr(inquiryis, lookfor3)
            If foundat > 0 Then gwordmatched = lookfor3
        End If
        If lookfor4 <> "" And foundat = 0 Then
            foundat = InStr(inquiryis, lookfor4)
            If foundat > 0 Then gwordmatched = lookfor4
        End If
        If lookfor5 <> "" And foundat = 0 Then
            foundat = InStr(inquiryis, lookfor5)
            If foundat > 0 Then gwordmatched = lookfor5
        End If
        SeeIfInquiryContains = foundat

    End Function


End Module
