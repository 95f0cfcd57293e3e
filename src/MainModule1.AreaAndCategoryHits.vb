' Scores how well stored brain-condition data matches a user's inquiry, working from module-level
' arrays filled elsewhere. InferonN walks gbrainarea and, for areas that carry none of a fixed set
' of category markers, counts how many saveword entries occur in that area's symptom text, keeping
' those with two or more hits in guniversebrainarea and guniversebrainareahits. InferonO takes a
' one-letter category code and builds a comma-separated keyword string from two sources: the
' highest-scored gbrainsymptom entry of that code, and normalised co-symptom groups from
' gbrainmindarray records of the same category. It then hands that string to ParseUsingComma and
' returns a hit count of 0 to 2 by looking for the resulting word() entries in the inquiry. Both
' methods rely on an empty string marking the end of each array they walk.
Partial Module MainModule1
    ''' <summary>
    ''' Selects the spelling of one category label in InferonN: 0 gives "tumour", any other value
    ''' gives "tumor".
    ''' </summary>
    Public gusaversion As Integer
    Public Sub InferonN()

        Dim j, k, kecount As Short
        Dim keinquiryoriginal, rooa As String

        ' Results are packed from index 1 with no stored count, so clearing both arrays first
        ' keeps entries from an earlier, longer run from surviving past the new results.
        Array.Clear(guniversebrainarea, 0, guniversebrainarea.Length)
        Array.Clear(guniversebrainareahits, 0, guniversebrainareahits.Length)

        ' Next free slot in the packed result arrays; it advances only when an area is kept, while
        ' j advances for every area.
        Dim j4 As Short
        j4 = 1
        j = 1
        ' Stops at the first empty entry, so gbrainarea must hold a blank element after its last
        ' area or the index runs off the array.
        Do While gbrainarea(j) <> ""

            ' Every check below only has to leave rooa non-empty for the area to be excluded from
            ' counting; an area matching several markers is excluded just the same.
            rooa = ""
            If InStr(gbrainarea(j), "migraine") > 0 Then rooa = "migraine"
            If InStr(gbrainarea(j), "YJ") > 0 Then
                rooa = "tumor"
                If gusaversion = 0 Then
                    rooa = "tumour"
                End If
            End If
            If InStr(gbrainarea(j), "bleeding") > 0 Then rooa = "bleeding"
            If InStr(gbrainarea(j), "psychiatric") > 0 Then rooa = "psychiatric"
            If InStr(gbrainarea(j), "B6") > 0 Then rooa = "infection"
            If InStr(gbrainarea(j), "51") > 0 Then rooa = "disease"
            If InStr(gbrainarea(j), "immune") > 0 Then rooa = "immune"
            If InStr(gbrainarea(j), "TIA") > 0 Then rooa = "TIA"
            If InStr(gbrainarea(j), "aneurysm") > 0 Then rooa = "aneurysm"
            If InStr(gbrainarea(j), "MS") > 0 Then rooa = "multiple sclerosis"
            If InStr(gbrainarea(j), "GB") > 0 Then rooa = "Gullian-Barre"
            If InStr(gbrainarea(j), "ADHD") > 0 Then rooa = "ADHD"
            ' These two checks run only when nothing has matched yet, so a text that already set a
            ' label through "ADHD" is not relabelled by the shorter "HD" or "AD" substrings inside
            ' it.
            If rooa = "" Then
                If InStr(gbrainarea(j), "HD") > 0 Then rooa = "Huntington's"
            End If
            If rooa = "" Then
                If InStr(gbrainarea(j), "AD") > 0 Then rooa = "Alzheimer's"
            End If
            If InStr(gbrainarea(j), "PD") > 0 Then rooa = "Parkinson's"
            If InStr(gbrainarea(j), "ischemia") = 0 Then
                Dim tpage1 As Short
                tpage1 = InStr(gbrainarea(j), "ischaemia")
            End If

            ' Only areas with no category marker reach the symptom-word count.
            If rooa = "" Then
                keinquiryoriginal = gbrainareasymptoms(j)
                If keinquiryoriginal <> "" Then

                    k = 1
                    kecount = 0
                    ' saveword is also walked up to its first empty element, starting at index 1.
                    Do While saveword(k) <> ""


                        ' A substring test, so each saveword entry adds at most one to the count
                        ' however often it appears in the symptom text.
                        If InStr(keinquiryoriginal, saveword(k)) > 0 Then
                            kecount = kecount + 1
                        End If
                        k = k + 1
                    Loop

                    ' Two or more distinct matches are needed: with saveword holding "headache"
                    ' and "nausea" and symptoms "headache, nausea", kecount is 2 and the area is
                    ' stored with 2 hits; with only "headache" present the count is 1 and the area
                    ' is dropped.
                    If kecount > 1 Then
                        guniversebrainarea(j4) = gbrainarea(j)
                        guniversebrainareahits(j4) = kecount
                        j4 = j4 + 1
                    End If
                End If
            End If
            j = j + 1
        Loop
    End Sub
    ''' <summary>
    ''' cateis is a one-letter category code (T, M, A, I, B, D, P, S or Z) and inquiryis the text
    ''' being searched; the return value is 0, 1 or 2.
    ''' </summary>
    Public Function InferonO(ByVal cateis As String, ByVal inquiryis As String) As Short
        Dim base1 As Boolean = False
        Dim dataout, inputstringcosymptom, dataout1 As String
        Dim worseningis As String
        Dim bypass As Boolean
        Dim sumsc As Short
        Dim querywordsc As Short
        Dim tpage As Short
        Dim tpage1 As Short
        Dim m3 As Short
        Dim cupbrain As String
        Dim t As Short
        Dim specifics As String
        Dim pagey As Boolean

        Dim bshowt, pshowm, eshowt, ashowm, bshowb, pshowp, dshowd, xshows, zshows As String
        Dim specificsm, specificsa, specificsi, specificsb, specificsd, specificsp, specificss, specificsz As String
        Dim rshows, sshows, pshows, zshowsb, pshowsb, dshowsb As Short
        Dim eshows, ashows As Short
        Dim hitsc As Short

        bshowt = ""
        pshowm = ""
        eshowt = ""
        ashowm = ""
        bshowb = ""
        pshowp = ""
        dshowd = ""
        xshows = ""
        zshows = ""
        specifics = ""
        specificsm = ""
        specificsa = ""
        specificsi = ""
        specificsb = ""
        specificsd = ""
        specificsp = ""
        specificss = ""
        specificsz = ""
        ' hitsc stays 0 unless one of the two checks at the end succeeds, and nothing else changes
        ' it.
        hitsc = 0

        tpage = 0
        specifics = ""
        t = 1
        ' Reads at most 2000 entries even if no empty element comes first.
        Do While gbrainsymptom(t) <> "" And t < 2001

            ' Demographic entries are never picked as a category's top symptom.
            pagey = False

            If gbrainsymptom(t) = "child" Then pagey = True
            If gbrainsymptom(t) = "male" Then pagey = True
            If gbrainsymptom(t) = "female" Then pagey = True
            If gbrainsymptom(t) = "elderly" Then pagey = True
            If pagey = False Then
                ' Only entries whose code equals cateis are considered, so on each call just one
                ' of the nine best-symptom slots below can be filled and the rest stay empty.
                If cateis = gbrainsymptom2(t) Then
                    If gbrainsymptom2(t) = "T" Then
                        ' The comparison is strict and every running maximum starts at 0, so ties
                        ' keep the first entry seen and entries scored 0 or below are never
                        ' picked.
                        If gbrainsymptom3(t) > tpage Then
                            tpage = gbrainsymptom3(t)
                            specifics = gbrainsymptom(t)
                        End If
                    End If
                    If gbrainsymptom2(t) = "M" Then
                        If gbrainsymptom3(t) > pshowsb Then
                            pshowsb = gbrainsymptom3(t)
                            specificsm = gbrainsymptom(t)
                        End If
                    End If
                    If gbrainsymptom2(t) = "A" Then
                        If gbrainsymptom3(t) > eshows Then
                            eshows = gbrainsymptom3(t)
                            specificsa = gbrainsymptom(t)
                        End If
                    End If
                    If gbrainsymptom2(t) = "I" Then
                        If gbrainsymptom3(t) > ashows Then
                            ashows = gbrainsymptom3(t)
                            specificsi = gbrainsymptom(t)
                        End If
                    End If
                    If gbrainsymptom2(t) = "B" Then
                        If gbrainsymptom3(t) > rshows Then
                            rshows = gbrainsymptom3(t)
                            specificsb = gbrainsymptom(t)
                        End If
                    End If
                    If gbrainsymptom2(t) = "D" Then
                        If gbrainsymptom3(t) > dshowsb Then
                            dshowsb = gbrainsymptom3(t)
                            specificsd = gbrainsymptom(t)
                        End If
                    End If
                    If gbrainsymptom2(t) = "P" Then
                        If gbrainsymptom3(t) > pshows Then
                            pshows = gbrainsymptom3(t)
                            specificsp = gbrainsymptom(t)
                        End If
                    End If
                    If gbrainsymptom2(t) = "S" Then
                        If gbrainsymptom3(t) > sshows Then
                            sshows = gbrainsymptom3(t)
                            specificss = gbrainsymptom(t)
                        End If
                    End If
                    If gbrainsymptom2(t) = "Z" Then
                        If gbrainsymptom3(t) > zshowsb Then
                            zshowsb = gbrainsymptom3(t)
                            specificsz = gbrainsymptom(t)
                        End If
                    End If
                End If
            End If
            t = t + 1
        Loop
        ' Each best symptom, or an empty string, becomes the start of its category's keyword
        ' string, which the next pass extends.
        bshowt = specifics
        pshowm = specificsm
        eshowt = specificsa
        ashowm = specificsi
        bshowb = specificsb
        pshowp = specificsd
        dshowd = specificsp
        xshows = specificss
        zshows = specificsz


        m3 = 1
        ' Second pass: gbrainmindarray records whose category matches cateis contribute co-symptom
        ' keyword groups.
        Do While gbrainmindarray(m3) <> ""
            worseningis = ""
            ' The record's category comes from substring tests on field "08"; the tests run in
            ' sequence and the last one that matches wins, so a field holding both "migraine" and
            ' "TIA" is coded "Z".
            cupbrain = GetFieldValueBrain(gbrainmindarray(m3), "08")
            tpage1 = InStr(cupbrain, "migraine") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "M"
            tpage1 = InStr(cupbrain, "aneurysm") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "A"
            tpage1 = InStr(cupbrain, "YJ") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "T"
            tpage1 = InStr(cupbrain, "bleeding") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "B"
            tpage1 = InStr(cupbrain, "psychiatric") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "P"
            tpage1 = InStr(cupbrain, "B6") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "I"
            tpage1 = InStr(cupbrain, "51") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "D"
            tpage1 = InStr(cupbrain, "immune") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "S"
            tpage1 = InStr(cupbrain, "TIA") 'category...if header, extract
            If tpage1 > 0 Then worseningis = "Z"


            If worseningis = cateis Then
                ' Field "06" holds a comma-separated co-symptom list, of which only one item is
                ' used per record.
                inputstringcosymptom = GetFieldValueBrain(gbrainmindarray(m3), "06")
                If inputstringcosymptom <> "" Then
                    ' Starts from the first item, or from the whole field when it has no comma.
                    tpage1 = InStr(inputstringcosymptom, ",")
                    If tpage1 > 0 Then
                        dataout = Mid(inputstringcosymptom, 1, tpage1 - 1)
                    Else
                        dataout = inputstringcosymptom
                    End If
                    dataout = TranslateDescription(dataout)

                    ' Skips leading items about age, sex, childhood or history; "male" also
                    ' matches "female". Skipping goes on only while a comma was found, and when
                    ' the last item is reached it is kept even if it would have been skipped. A
                    ' list with no comma is never skipped.
                    bypass = True
                    Do While tpage1 > 0 And bypass = True
                        bypass = False
                        If InStr(dataout, "age ") > 0 Then bypass = True
                        If InStr(dataout, "child") > 0 Then bypass = True
                        If InStr(dataout, "male") > 0 Then bypass = True
                        If InStr(dataout, "elderly") > 0 Then bypass = True
                        If InStr(dataout, "history of ") > 0 Then bypass = True
                        If bypass = True Then
                            ' Drops the rejected item and its comma, then takes the next item
                            ' before testing again.
                            inputstringcosymptom = Mid(inputstringcosymptom, tpage1 + 1, 32000)
                            inputstringcosymptom = Trim(inputstringcosymptom)
                            tpage1 = InStr(inputstringcosymptom, ",")
                            If tpage1 > 0 Then
                                dataout = Mid(inputstringcosymptom, 1, tpage1 - 1)
                            End If
                            If tpage1 = 0 Then
                                dataout = inputstringcosymptom
                                bypass = False
                            End If
                            dataout = Trim(dataout)
                            dataout = TranslateDescription(dataout)
                        End If
                    Loop

                    ' Maps the chosen item onto a fixed keyword group. The tests run in sequence,
                    ' so the last matching one decides: "headache with weakness" ends as
                    ' "weakness", not "head". An item matching nothing leaves dataout1 empty.
                    dataout1 = ""
                    tpage1 = InStr(dataout, "articul")
                    If tpage1 > 0 Then dataout1 = "speech,speak,talk,language"
                    tpage1 = InStr(dataout, "clumsi")
                    If tpage1 > 0 Then dataout1 = "coordin,clums"
                    tpage1 = InStr(dataout, "collapse")
                    If tpage1 > 0 Then dataout1 = "collapse,loss of conscious"
                    tpage1 = InStr(dataout, "confus")
                    If tpage1 > 0 Then dataout1 = "confusion,mental"
                    tpage1 = InStr(dataout, "coordina")
                    If tpage1 > 0 Then dataout1 = "coordin,clums"
                    tpage1 = InStr(dataout, "deaf")
                    If tpage1 > 0 Then dataout1 = "hear,deaf,sound,noise"
                    tpage1 = InStr(dataout, "dizzi")
                    If tpage1 > 0 Then dataout1 = "vertigo,dizzi"
                    tpage1 = InStr(dataout, "falling")
                    If tpage1 > 0 Then dataout1 = "fall,stumbl"
                    tpage1 = InStr(dataout, "forget")
                    If tpage1 > 0 Then dataout1 = "memory,forget"
                    tpage1 = InStr(dataout, "gait")
                    If tpage1 > 0 Then dataout1 = "gait,balance"
                    tpage1 = InStr(dataout, "headache")
                    If tpage1 > 0 Then dataout1 = "head"
                    tpage1 = InStr(dataout, "hear")
                    If tpage1 > 0 Then dataout1 = "hear,deaf,sound,noise"
                    tpage1 = InStr(dataout, "speak")
                    If tpage1 > 0 Then dataout1 = "speech,speak,talk,language"
                    tpage1 = InStr(dataout, "speech")
                    If tpage1 > 0 Then dataout1 = "speech,speak,talk,language"
                    tpage1 = InStr(dataout, "sound")
                    If tpage1 > 0 Then dataout1 = "hear,deaf,sound,noise"
                    tpage1 = InStr(dataout, "memory")
                    If tpage1 > 0 Then dataout1 = "memory,forget"
                    tpage1 = InStr(dataout, "muscle")
                    If tpage1 > 0 Then dataout1 = "muscl"
                    tpage1 = InStr(dataout, "neck")
                    If tpage1 > 0 Then dataout1 = "neck"
                    tpage1 = InStr(dataout, "nerve")
                    If tpage1 > 0 Then dataout1 = "numbness,tingling,paralysis,paresis,loss of arm control,loss of leg control,touch"
                    tpage1 = InStr(dataout, "numb")
                    If tpage1 > 0 Then dataout1 = "numbness,tingling,paralysis,paresis,loss of arm control,loss of leg control,touch"
                    tpage1 = InStr(dataout, "paraly")
                    If tpage1 > 0 Then dataout1 = "numbness,tingling,paralysis,paresis,loss of arm control,loss of leg control,touch"
                    tpage1 = InStr(dataout, "paresis")
                    If tpage1 > 0 Then dataout1 = "numbness,tingling,paralysis,paresis,loss of arm control,loss of leg control,touch"
                    tpage1 = InStr(dataout, "loss of arm cont")
                    If tpage1 > 0 Then dataout1 = "numbness,tingling,paralysis,paresis,loss of arm control,loss of leg control,touch"
                    tpage1 = InStr(dataout, "loss of leg cont")
                    If tpage1 > 0 Then dataout1 = "numbness,tingling,paralysis,paresis,loss of arm control,loss of leg control,touch"
                    tpage1 = InStr(dataout, "touch")
                    If tpage1 > 0 Then dataout1 = "numbness,tingling,paralysis,paresis,loss of arm control,loss of leg control,touch"
                    tpage1 = InStr(dataout, "convulsion")
                    If tpage1 > 0 Then dataout1 = "convulsions"
                    tpage1 = InStr(dataout, "tingli")
                    If tpage1 > 0 Then dataout1 = "numbness,tingling,paralysis,paresis,loss of arm control,loss of leg control,touch"
                    tpage1 = InStr(dataout, "trigger")
                    If tpage1 > 0 Then dataout1 = "trigger"
                    tpage1 = InStr(dataout, "tremor")
                    If tpage1 > 0 Then dataout1 = "tremor,trembl"
                    tpage1 = InStr(dataout, "trembl")
                    If tpage1 > 0 Then dataout1 = "tremor,trembl"
                    tpage1 = InStr(dataout, "vomit")
                    If tpage1 > 0 Then dataout1 = "vomit"
                    tpage1 = InStr(dataout, "vision")
                    If tpage1 > 0 Then dataout1 = "vision,visual"
                    tpage1 = InStr(dataout, "visual")
                    If tpage1 > 0 Then
                        dataout1 = "vision"
                        dataout1 = "vision,visual"
                    End If
                    tpage1 = InStr(dataout, "weakness")
                    If tpage1 > 0 Then dataout1 = "weakness"

                    ' The group is appended only if its text is not already in the category
                    ' string. When dataout1 is empty, InStr returns 1 for a zero-length search
                    ' string, so nothing is appended. Appending to an empty string yields a
                    ' leading comma, as in ",vertigo,dizzi".
                    If worseningis = "T" Then
                        tpage1 = InStr(bshowt, dataout1)
                        If tpage1 = 0 Then bshowt = bshowt & "," & dataout1
                    End If
                    If worseningis = "M" Then
                        tpage1 = InStr(pshowm, dataout1)
                        If tpage1 = 0 Then pshowm = pshowm & "," & dataout1
                    End If
                    If worseningis = "A" Then
                        tpage1 = InStr(eshowt, dataout1)
                        If tpage1 = 0 Then eshowt = eshowt & "," & dataout1
                    End If
                    If worseningis = "I" Then
                        tpage1 = InStr(ashowm, dataout1)
                        If tpage1 = 0 Then ashowm = ashowm & "," & dataout1
                    End If
                    If worseningis = "B" Then
                        tpage1 = InStr(bshowb, dataout1)
                        If tpage1 = 0 Then bshowb = bshowb & "," & dataout1
                    End If
                    If worseningis = "D" Then
                        tpage1 = InStr(pshowp, dataout1)
                        If tpage1 = 0 Then pshowp = pshowp & "," & dataout1
                    End If
                    If worseningis = "P" Then
                        tpage1 = InStr(dshowd, dataout1)
                        If tpage1 = 0 Then dshowd = dshowd & "," & dataout1
                    End If
                    If worseningis = "S" Then
                        tpage1 = InStr(xshows, dataout1)
                        If tpage1 = 0 Then xshows = xshows & "," & dataout1
                    End If
                    If worseningis = "Z" Then
                        tpage1 = InStr(zshows, dataout1)
                        If tpage1 = 0 Then zshows = zshows & "," & dataout1
                    End If


                End If

            End If


            m3 = m3 + 1

        Loop


        ' Picks the keyword string built for the requested category; an unknown code leaves it
        ' empty.
        cupbrain = ""
        If cateis = "T" Then cupbrain = bshowt
        If cateis = "M" Then cupbrain = pshowm
        If cateis = "A" Then cupbrain = eshowt
        If cateis = "I" Then cupbrain = ashowm
        If cateis = "B" Then cupbrain = bshowb
        If cateis = "Z" Then cupbrain = zshows

        If cateis = "S" Then cupbrain = xshows
        If cateis = "D" Then cupbrain = pshowp
        If cateis = "P" Then cupbrain = dshowd
        ' The chosen string goes to ParseUsingComma, and the checks below read the word() array
        ' starting at index 1.
        ParseUsingComma(cupbrain)

        bypass = False
        ' word(1) is checked on its own and is worth one hit by itself.
        tpage1 = InStr(inquiryis, word(1))
        If tpage1 > 0 Then bypass = True

        sumsc = 0
        querywordsc = 2
        base1 = False


        ' Entries from word(2) up to the first empty one count together: any number of matches
        ' here adds only one hit.
        Do While word(querywordsc) <> ""
            tpage1 = InStr(inquiryis, word(querywordsc))
            If tpage1 > 0 Then
                base1 = True
                sumsc = sumsc + 1
            End If
            querywordsc = querywordsc + 1
        Loop

        ' Example: word(1) found in the inquiry and word(3) found too gives 2; only word(4) found
        ' gives 1; nothing found gives 0.
        If base1 = True Or bypass = True Then
            If bypass = True Then hitsc = hitsc + 1
            If base1 = True Then hitsc = hitsc + 1
        End If
        InferonO = hitsc
        Exit Function

    End Function


    Dim s As String

End Module
