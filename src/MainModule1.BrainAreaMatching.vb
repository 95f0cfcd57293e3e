' Scores brain-area conditions against the inquiry words in saveword() using substring matches on
' comma-separated symptom text. Every array is read from index 1 up to the first empty entry. Nine
' area keywords map to fixed saveitprob slots: 1 migraine, 2 YJ, 3 aneurysm, 4 bleeding, 5
' psychiatric, 6 B6, 7 51, 8 immune, 9 TIA. InferonI can only lower these slots and InferonM can
' only raise them, so the final scores depend on which of the two runs and how often. InferonL and
' InferonJ do not touch saveitprob and return a status instead.
Partial Module MainModule1

    ''' <summary>
    ''' Counts how many brain-mind records mention each inquiry word, picks the two rarest words
    ''' that appear more than once, and then penalises each keyword area whose symptom list lacks
    ''' either of those two words.
    ''' </summary>
    Private Sub InferonI()
        ' Both arrays must start empty, because the lookup below stops at the first blank ginferon
        ' slot and jg always starts again at 1.
        Array.Clear(ginferon, 0, ginferon.Length)
        Array.Clear(ginferonmeasure, 0, ginferonmeasure.Length)
        Dim saveit As String
        Dim savewordmatch As String
        Dim exceedsareamaxmeasure As Int16
        Dim br As Boolean
        Dim i, jg, ja, abd, d, fnd As Int16
        Dim fndit As Boolean
        Dim strbrainmind As String
        Dim tempword As String
        jg = 1
        i = 1
        ' For each word, the count grows by one for every record whose translated field "06"
        ' contains it. A word listed twice in saveword adds to the same slot, so its count
        ' doubles.
        Do While saveword(i) <> ""
            ja = 1
            Do While gbrainmindarray(ja) <> ""
                strbrainmind = GetFieldValueBrain(gbrainmindarray(ja), "06")
                If strbrainmind <> "" Then
                    strbrainmind = TranslateDescription(strbrainmind)
                    tempword = saveword(i)
                    If InStr(strbrainmind, tempword) > 0 Then
                        fndit = False
                        abd = 1
                        ' This is a linear search of the distinct words gathered so far. A miss
                        ' appends the word at jg with a count of 1.
                        Do While ginferon(abd) <> "" And fndit = False
                            If ginferon(abd) = tempword Then
                                ginferonmeasure(abd) = ginferonmeasure(abd) + 1
                                fndit = True
                            End If
                            abd = abd + 1
                        Loop
                        If fndit = False Then
                            ginferon(jg) = saveword(i)
                            ginferonmeasure(jg) = 1
                            jg = jg + 1
                        End If
                    End If
                End If
                ja = ja + 1
            Loop
            i = i + 1
        Loop
        ' Both values start at 10000 as "nothing yet". The loop keeps the lowest count (above 1)
        ' in savewordmatch and the second lowest in saveit. Example with counts w1=5, w2=3, w3=4:
        ' w1 becomes the minimum, w2 then pushes w1 into saveit, and w3 (4, between 3 and 5)
        ' replaces saveit. The result is savewordmatch=w2 and saveit=w3.
        exceedsareamaxmeasure = 10000
        abd = 10000
        savewordmatch = ""
        saveit = ""
        i = 1
        Do While ginferon(i) <> ""
            If ginferonmeasure(i) > 1 Then
                If ginferonmeasure(i) > exceedsareamaxmeasure And ginferonmeasure(i) < abd Then
                    abd = ginferonmeasure(i)
                    saveit = ginferon(i)
                End If
                ' The test is <= rather than <, so on a tie the later word becomes savewordmatch
                ' and the earlier one moves to saveit.
                If ginferonmeasure(i) <= exceedsareamaxmeasure Then
                    abd = exceedsareamaxmeasure
                    saveit = savewordmatch
                    exceedsareamaxmeasure = ginferonmeasure(i)
                    savewordmatch = ginferon(i)
                End If
            End If
            i = i + 1
        Loop
        ' The scan stops at the first area containing the keyword whose symptoms lack either
        ' chosen word, so each saveitprob slot drops by at most 1 per call. Areas that contain
        ' both words are passed over and the scan goes on. The eight blocks below repeat this for
        ' slots 2 to 9.
        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "migraine") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)
                If d = 0 Or fnd = 0 Then
                    saveitprob(1) = saveitprob(1) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "YJ") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)
                If d = 0 Or fnd = 0 Then
                    saveitprob(2) = saveitprob(2) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "aneurysm") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)
                If d = 0 Or fnd = 0 Then
                    saveitprob(3) = saveitprob(3) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "bleeding") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)
                If d = 0 Or fnd = 0 Then
                    saveitprob(4) = saveitprob(4) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "psychiatric") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)
                If d = 0 Or fnd = 0 Then
                    saveitprob(5) = saveitprob(5) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "B6") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)
                If d = 0 Or fnd = 0 Then
                    saveitprob(6) = saveitprob(6) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "51") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)

                If d = 0 Or fnd = 0 Then
                    saveitprob(7) = saveitprob(7) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "immune") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)
                If d = 0 Or fnd = 0 Then
                    saveitprob(8) = saveitprob(8) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

        br = True
        i = 1
        Do Until gbrainarea(i) = "" Or br = False
            If InStr(gbrainarea(i), "TIA") > 0 Then
                d = InStr(gbrainareasymptoms(i), savewordmatch)
                fnd = InStr(gbrainareasymptoms(i), saveit)
                If d = 0 Or fnd = 0 Then
                    saveitprob(9) = saveitprob(9) - 1
                    br = False
                End If
            End If
            i = i + 1
        Loop

    End Sub

    ''' <summary>
    ''' Returns 1 when the symptom text appears inside the named top-symptom entry. Otherwise the
    ''' function value is never assigned and stays at its Int16 default of 0.
    ''' </summary>
    Public Function InferonJ(ByVal lookfor As Int16, ByVal symptomis As String) As Int16
        If InStr(gbraintopsymptomsnames(lookfor), symptomis) > 0 Then
            InferonJ = 1
        End If
    End Function
    ''' <summary>
    ''' Returns -1 if no record of the given area matches the inquiry well enough. It returns 0 if
    ''' some match but at most 10% of that area's records do, and 1 if more than 10% match.
    ''' </summary>
    Private Function InferonL(ByVal areaofinterest As String, ByVal wordsininquiry As Int16) As Int16
        Dim status As Int16 = 0
        InferonL = 0
        Dim searchbrainalready, symptomsinbrain, areaofsearch As String
        Dim a, b, ab, fnd As Int16
        Dim cnt, cnt2, cnt3 As Int16
        cnt2 = 0
        cnt3 = 0
        a = 1
        Do While gbrainmindarray(a) <> ""
            searchbrainalready = ""
            areaofsearch = GetFieldValueBrain(gbrainmindarray(a), "08")
            ' Each later keyword hit overwrites the earlier one, so the checks act as a priority
            ' order. For example, a field "08" containing both "migraine" and "TIA" is classed as
            ' "TIA".
            ab = InStr(areaofsearch, "migraine")
            If ab > 0 Then searchbrainalready = "migraine"
            ab = InStr(areaofsearch, "aneurysm")
            If ab > 0 Then searchbrainalready = "aneurysm"
            ab = InStr(areaofsearch, "YJ")
            If ab > 0 Then searchbrainalready = "YJ"
            ab = InStr(areaofsearch, "bleeding")
            If ab > 0 Then searchbrainalready = "bleeding"
            ab = InStr(areaofsearch, "psychiatric")
            If ab > 0 Then searchbrainalready = "psychiatric"
            ab = InStr(areaofsearch, "B6")
            If ab > 0 Then searchbrainalready = "B6"
            ab = InStr(areaofsearch, "51")
            If ab > 0 Then searchbrainalready = "51"
            ab = InStr(areaofsearch, "immune")
            If ab > 0 Then searchbrainalready = "immune"
            ab = InStr(areaofsearch, "TIA")
            If ab > 0 Then searchbrainalready = "TIA"
            If searchbrainalready = areaofinterest Then
                symptomsinbrain = GetFieldValueBrain(gbrainmindarray(a), "06")
                If symptomsinbrain <> "" Then
                    symptomsinbrain = TranslateDescription(symptomsinbrain)
                    ' cnt2 counts every record of this area that has a non-empty field "06". It is
                    ' the denominator of the ratio below.
                    symptomsinbrain = "," & symptomsinbrain & ","
                    cnt2 = cnt2 + 1
                    cnt = 0
                    b = 1
                    Do While saveword(b) <> ""
                        fnd = InStr(symptomsinbrain, saveword(b))
                        If fnd = 0 Then
                            fnd = InStr(symptomsinbrain, ", " & saveword(b) & ",")
                        End If
                        If fnd > 0 Then
                            cnt = cnt + 1
                        End If
                        b = b + 1
                    Loop
                    ' The tolerance grows with the inquiry size. Fewer than 3 words must all match
                    ' exactly. With 3 to 5 words, one may be missing (4 words need cnt >= 3). With
                    ' 6 or more words, two may be missing.
                    If wordsininquiry < 3 AndAlso cnt = wordsininquiry Then
                        cnt3 = cnt3 + 1
                    End If
                    If wordsininquiry >= 3 And wordsininquiry < 6 AndAlso cnt >= wordsininquiry - 1 Then
                        cnt3 = cnt3 + 1
                    End If
                    If wordsininquiry >= 6 AndAlso cnt >= wordsininquiry - 2 Then
                        cnt3 = cnt3 + 1
                    End If
                End If
            End If
            a = a + 1
        Loop
        ' cnt3 > 0 implies cnt2 > 0. The division gives a Double: 3 of 25 records is 0.12, which
        ' yields 1, while 3 of 30 is exactly 0.1, which yields 0.
        status = -1
        If cnt3 > 0 Then
            status = 0
        End If
        If cnt3 > 0 And cnt2 > 0 Then
            If cnt3 / cnt2 > 0.1 Then
                status = 1
            End If
        End If
        InferonL = status
    End Function
    ''' <summary>
    ''' Builds one "universe" slot per recognised brain area, holding its symptom list, element
    ''' count, direct word matches and unmatched words. It adds to saveitprob for slots scoring at
    ''' least 1 - gircuncertainty. It then credits indirect matches through symptom groups and
    ''' scores the slots again.
    ''' </summary>
    Public Function InferonM(ByVal wordsininquiry As Int16) As Int16
        Array.Clear(guniversename, 0, guniversename.Length)
        Array.Clear(guniverseelements, 0, guniverseelements.Length)
        Array.Clear(guniversematches, 0, guniversematches.Length)
        Array.Clear(guniversemeasure, 0, guniversemeasure.Length)
        Array.Clear(guniversenotmatched, 0, guniversenotmatched.Length)
        Array.Clear(guniversedimensions, 0, guniversedimensions.Length)
        Dim i, k, d, cnt, abd, fnd, cnt2, ab As Int16
        Dim measureis As Single
        Dim dimensionmeasure As Single
        Dim ab2 As Boolean
        Dim areaname As String

        ' The label checks run in order and later hits overwrite earlier ones. gusaversion = 0
        ' selects the "tumour" and "ischaemia" spellings.
        k = 1
        i = 1
        Do While gbrainarea(i) <> ""
            areaname = ""
            ab = InStr(gbrainarea(i), "migraine")
            If ab > 0 Then
                areaname = "migraine"
            End If
            ab = InStr(gbrainarea(i), "YJ")
            If ab > 0 Then
                areaname = "tumor"
                If gusaversion = 0 Then areaname = "tumour"
            End If
            ab = InStr(gbrainarea(i), "bleeding")
            If ab > 0 Then
                areaname = "bleeding"
            End If
            ab = InStr(gbrainarea(i), "psychiatric")
            If ab > 0 Then
                areaname = "psychiatric"
            End If
            ab = InStr(gbrainarea(i), "B6")
            If ab > 0 Then
                areaname = "infection"
            End If
            ab = InStr(gbrainarea(i), "51")
            If ab > 0 Then
                areaname = "disease"
            End If
            ab = InStr(gbrainarea(i), "immune")
            If ab > 0 Then
                areaname = "immune"
            End If
            ab = InStr(gbrainarea(i), "TIA")
            If ab > 0 Then
                areaname = "TIA"
            End If
            ab = InStr(gbrainarea(i), "aneurysm")
            If ab > 0 Then
                areaname = "aneurysm"
            End If
            ab = InStr(gbrainarea(i), "MS")
            If ab > 0 Then
                areaname = "multiple sclerosis"
            End If
            ab = InStr(gbrainarea(i), "GB")
            If ab > 0 Then
                areaname = "Gullian-Barre"
            End If
            ab = InStr(gbrainarea(i), "ADHD")
            If ab > 0 Then
                areaname = "ADHD"
            End If
            ' "HD" and "AD" are only tried when nothing has matched yet, because "ADHD" contains
            ' both strings.
            If areaname = "" Then
                ab = InStr(gbrainarea(i), "HD")
                If ab > 0 Then
                    areaname = "Huntington's"
                End If
            End If
            If areaname = "" Then
                ab = InStr(gbrainarea(i), "AD")
                If ab > 0 Then
                    areaname = "Alzheimer's"
                End If
            End If
            ' "PD" and the ischemia check can still overwrite any earlier label.
            ab = InStr(gbrainarea(i), "PD")
            If ab > 0 Then
                areaname = "Parkinson's"
            End If
            ab = InStr(gbrainarea(i), "ischemia")
            If ab = 0 Then
                ab = InStr(gbrainarea(i), "ischaemia")
            End If
            If ab > 0 Then
                areaname = "ischemia"
                If gusaversion = 0 Then
                    areaname = "ischaemia"
                End If
            End If

            ' areaname only decides whether the area is kept. The slot stores the raw gbrainarea
            ' text, which the later InStr keyword checks rely on.
            If areaname <> "" Then
                guniversename(k) = gbrainarea(i)
                cnt = 0
                ' Commas are counted from position 2, so a leading comma is ignored. For
                ' ",a,b,c,d," the count is 4, one per entry.
                ab = InStr(2, gbrainareasymptoms(i), ",")
                Do While ab > 0
                    cnt = cnt + 1
                    ab = InStr(ab + 1, gbrainareasymptoms(i), ",")
                Loop
                ' k advances only when at least one comma was counted. Otherwise the next
                ' recognised area overwrites this slot's name.
                If cnt > 0 Then
                    guniverseelements(k) = cnt
                    abd = 0
                    d = 1
                    Do While saveword(d) <> ""
                        ab = InStr(gbrainareasymptoms(i), saveword(d))
                        If ab > 0 Then abd = abd + 1
                        ' Unmatched words build up with a leading comma, for example ",w1,w3".
                        ' That comma is stripped in the third pass.
                        If ab = 0 Then guniversenotmatched(k) = guniversenotmatched(k) & "," & saveword(d)
                        d = d + 1
                    Loop
                    guniversedimensions(k) = gbrainareasymptoms(i)
                    guniversematches(k) = abd
                    ' The measure is 1 minus the missing words divided by the list size. For 3
                    ' inquiry words, 2 found and 4 elements, this gives 1 - 1/4 = 0.75. Few
                    ' matches against a short list can make it negative.
                    guniversemeasure(k) = 1 - ((wordsininquiry - abd) / cnt)
                    guniversedimensionmeasure(k) = guniversemeasure(k)
                    k = k + 1
                End If
            End If
            i = i + 1
        Loop

        ' A slot whose name contains several keywords raises each matching saveitprob slot. Areas
        ' such as MS, ADHD or ischemia have no saveitprob slot and add nothing here.
        measureis = 1 - gircuncertainty
        d = 1
        Do While guniversename(d) <> ""
            If guniversemeasure(d) >= measureis Then
                ab = InStr(guniversename(d), "migraine")
                If ab > 0 Then
                    saveitprob(1) = saveitprob(1) + 1
                End If
                ab = InStr(guniversename(d), "YJ")
                If ab > 0 Then
                    saveitprob(2) = saveitprob(2) + 1
                End If
                ab = InStr(guniversename(d), "aneurysm")
                If ab > 0 Then
                    saveitprob(3) = saveitprob(3) + 1
                End If
                ab = InStr(guniversename(d), "bleeding")
                If ab > 0 Then
                    saveitprob(4) = saveitprob(4) + 1
                End If
                ab = InStr(guniversename(d), "psychiatric")
                If ab > 0 Then
                    saveitprob(5) = saveitprob(5) + 1
                End If
                ab = InStr(guniversename(d), "B6")
                If ab > 0 Then
                    saveitprob(6) = saveitprob(6) + 1
                End If
                ab = InStr(guniversename(d), "51")
                If ab > 0 Then
                    saveitprob(7) = saveitprob(7) + 1
                End If
                ab = InStr(guniversename(d), "immune")
                If ab > 0 Then
                    saveitprob(8) = saveitprob(8) + 1
                End If
                ab = InStr(guniversename(d), "TIA")
                If ab > 0 Then
                    saveitprob(9) = saveitprob(9) + 1
                End If
            End If
            d = d + 1
        Loop

        ' For each slot, the unmatched words are split and read back through word(). Each word
        ' that GetSymptomGroup places in a group is then tested by whether any word of its group
        ' occurs in the area's symptom list.
        d = 1
        Do While guniversename(d) <> ""
            abd = 0
            k = 1
            ' The word and group pairs are copied into the temp arrays because word() is
            ' overwritten when each group is parsed below.
            Array.Clear(gtemparray1, 0, gtemparray1.Length)
            Array.Clear(gtemparray2, 0, gtemparray2.Length)
            ' Removes the leading comma added in the first pass.
            guniversenotmatched(d) = Mid(guniversenotmatched(d), 2, 32000)
            areaname = CStr(ParseUsingComma(guniversenotmatched(d)))
            fnd = 1
            Do While word(fnd) <> ""
                word(fnd) = Trim(word(fnd))
                areaname = GetSymptomGroup(word(fnd))
                If areaname <> "" Then
                    gtemparray1(k) = word(fnd)
                    gtemparray2(k) = areaname
                    k = k + 1
                End If
                fnd = fnd + 1
            Loop
            i = 1
            ' abd is reset for every entry and both loops stop at the first hit, so each area
            ' gains at most 1 match here.
            Do While gtemparray1(i) <> "" And abd = 0
                areaname = CStr(ParseUsingComma(gtemparray2(i)))

                ab2 = False
                abd = 0
                fnd = 1
                Do While word(fnd) <> "" And ab2 = False
                    ab = InStr(guniversedimensions(d), word(fnd))
                    If ab > 0 Then
                        abd = abd + 1
                        ab2 = True
                    End If
                    fnd = fnd + 1
                Loop
                i = i + 1
            Loop
            If abd > 0 Then
                guniversematches(d) = guniversematches(d) + abd
            End If
            d = d + 1
        Loop

        ' The slots are rescored with the extra group matches, capped at wordsininquiry so the
        ' measure cannot exceed 1. For example, 4 elements, 3 words and 2+1 matches give 1.0
        ' instead of 0.75. A slot passing both checks adds 2 to its saveitprob entry.
        d = 1
        Do While guniversename(d) <> ""
            cnt2 = guniversematches(d)
            If cnt2 > wordsininquiry Then cnt2 = wordsininquiry
            dimensionmeasure = 1 - ((wordsininquiry - cnt2) / guniverseelements(d))
            If dimensionmeasure >= measureis Then
                guniversedimensionmeasure(d) = dimensionmeasure
                ab = InStr(guniversename(d), "migraine")
                If ab > 0 Then
                    saveitprob(1) = saveitprob(1) + 1
                End If
                ab = InStr(guniversename(d), "YJ")
                If ab > 0 Then
                    saveitprob(2) = saveitprob(2) + 1
                End If
                ab = InStr(guniversename(d), "aneurysm")
                If ab > 0 Then
                    saveitprob(3) = saveitprob(3) + 1
                End If
                ab = InStr(guniversename(d), "bleeding")
                If ab > 0 Then
                    saveitprob(4) = saveitprob(4) + 1
                End If
                ab = InStr(guniversename(d), "psychiatric")
                If ab > 0 Then
                    saveitprob(5) = saveitprob(5) + 1
                End If
                ab = InStr(guniversename(d), "B6")
                If ab > 0 Then
                    saveitprob(6) = saveitprob(6) + 1
                End If
                ab = InStr(guniversename(d), "51")
                If ab > 0 Then
                    saveitprob(7) = saveitprob(7) + 1
                End If
                ab = InStr(guniversename(d), "immune")
                If ab > 0 Then
                    saveitprob(8) = saveitprob(8) + 1
                End If
                ab = InStr(guniversename(d), "TIA")
                If ab > 0 Then
                    saveitprob(9) = saveitprob(9) + 1
                End If
            End If
            d = d + 1
        Loop

    End Function
End Module
