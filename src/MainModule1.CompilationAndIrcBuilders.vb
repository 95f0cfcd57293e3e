' Saves the program's shared in-memory tables to files in the folder named by gdrivetouse &
' gusenetdirectory, and builds two derived tables before they are saved. Every list is read from
' index 1 up to its first empty entry. SaveToBrowserFile writes the URL list. SaveCompilation
' writes many arrays into one file and tags each line with a one-character code.
' BuildCategorySympAssociation ranks the five most frequent symptoms for each condition category
' and writes them to CatSympAss. Each BuildIRC method fills one gIRCunivername/gIRCuniversymptoms
' slot, and those slots reach disk only as the "I" lines of a later SaveCompilation.
Imports System.IO
Partial Module MainModule1

    ''' <summary>
    ''' Rewrites the browser data file only when gbrowserfilemodified is set. The flag is cleared
    ''' only after a successful close, so a failed save is tried again on the next call.
    ''' </summary>
    Sub SaveToBrowserFile()
        If gbrowserfilemodified Then
            On Error GoTo Whoops
            Dim fn1 As Integer, fn2 As String

            ' OpenMode.Output replaces any existing file, so the whole URL list is rewritten each
            ' time rather than appended.
            Dim fq As String = gdrivetouse & gusenetdirectory & "\browserdata"
            FileOpen(6, fq, OpenMode.Output)

            ' The three header values are written before any URL, in a fixed order.
            PrintLine(6, gcopyrightrecord)
            PrintLine(6, guniquecode)
            PrintLine(6, greadtimesused)


            fn1 = 1
            While urllist(fn1) <> ""
                ' An entry equal to "0" is skipped but does not end the loop. Only an empty entry
                ' ends the list, so a "0" acts as a gap.
                If urllist(fn1) = "0" Then
                Else
                    fn2 = EncodeText(urllist(fn1))
                    PrintLine(6, fn2)
                End If
                fn1 = fn1 + 1
            End While

            FileClose(6)
            gbrowserfilemodified = False
        End If
        Exit Sub
' On any error the file is closed and gbrowserfilemodified stays True.
Whoops:
        FileClose(6)
    End Sub

    ''' <summary>
    ''' Writes one file in which every line starts with a tag character naming its source array, so
    ''' a reader can sort the lines back into tables. For example, "1" is CombinedSymptoms, "F" is
    ''' condcategory and "I" is an IRC slot. The file is overwritten on each call.
    ''' </summary>
    Sub SaveCompilation()

        gtableindictionary = False
        gtableindictionary2 = False
        gtableindictionary3 = False
        ft = 0
        On Error GoTo Whoops

        ' gbigone is emptied here, which discards any rows BuildCategorySympAssociation left in
        ' it.
        Array.Clear(gbigone, 0, gbigone.Length)
        fv = gdrivetouse & gusenetdirectory & "\Compile"
        ' Closing 78 first means a handle left open by an earlier run does not block the reopen
        ' below.
        FileClose(78)
        FileOpen(78, fv, OpenMode.Output)

        fu = 1
        While CombinedSymptoms(fu) <> ""
            fw = "1" & CombinedSymptoms(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While sympgroup1(fu) <> ""
            fw = "2" & sympgroup1(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While sympgroup2(fu) <> ""
            fw = "5" & sympgroup2(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While


        fu = 1
        While newsymptoms(fu) <> ""
            fw = "3" & newsymptoms(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        ' The "4", "6", "K" and "U" sections all take their length from
        ' CombinedSymptomsProperName. Their four parallel arrays therefore give the same number of
        ' lines, and a reader can pair them by position.
        fu = 1
        While CombinedSymptomsProperName(fu) <> ""
            fw = "4" & CombinedSymptomsAssDiseases(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While


        fs = 0
        fu = 1
        While CombinedSymptomsProperName(fu) <> ""
            fw = "6" & CombinedSymptomsProperName(fu)
            PrintLine(78, fw)
            fu = fu + 1
            fs = fs + 1
        End While

        fs = 0
        fu = 1
        While CombinedSymptomsProperName(fu) <> ""
            fw = "K" & CombinedSymptomsQuestion(fu)
            PrintLine(78, fw)
            fu = fu + 1
            fs = fs + 1
        End While

        ' This empty line separates the per-symptom sections above from the category and brain
        ' sections below.
        PrintLine(78, "")
        fu = 1
        While condcategory(fu) <> ""
            fw = "F" & condcategory(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While A4History(fu) <> ""
            fw = "R" & A4History(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While CombinedSymptomsProperName(fu) <> ""
            ' Str puts a leading space before a non-negative number, so a count of 3 is written as
            ' "U 3".
            fw = "U" & Str(CombinedSymptomsTimesAppears(fu))
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While gbrainsymptom(fu) <> ""
            fw = "7" & gbrainsymptom(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While gbrainsymptom2(fu) <> ""
            fw = "8" & gbrainsymptom2(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        ' This array is numeric, so a 0 entry ends it. Any real 0 value at or before the end of
        ' the data cuts off the rest.
        While gbrainsymptom3(fu) <> 0
            fw = "9" & Str(gbrainsymptom3(fu))
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While glocalsymptoms(fu) <> ""
            fw = "A" & glocalsymptoms(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While gbraintopsymptomsnames(fu) <> ""
            fw = "B" & gbraintopsymptomsnames(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While

        fu = 1
        While gbrainarea(fu) <> ""
            fw = "C" & gbrainarea(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While


        ' The number of "D" lines follows gbrainarea, not gbrainareasymptoms. gtableindictionary2
        ' becomes True only if at least one area exists.
        fu = 1
        While gbrainarea(fu) <> ""
            fw = "D" & gbrainareasymptoms(fu)
            PrintLine(78, fw)
            gtableindictionary2 = True
            fu = fu + 1
        End While

        ' The nine pattern values are written as single lines, one per tag, whatever their
        ' contents.
        fw = "V" & gpatterntumour
        PrintLine(78, fw)

        fw = "W" & gpatternmigraine
        PrintLine(78, fw)

        fw = "X" & gpatternaneurysm
        PrintLine(78, fw)

        fw = "Y" & gpatterninfection
        PrintLine(78, fw)

        fw = "Z" & gpatterndisease
        PrintLine(78, fw)

        fw = "Q" & gpatternimmune
        PrintLine(78, fw)

        fw = "S" & gpatternbleeding
        PrintLine(78, fw)

        fw = "T" & gpatternTIA
        PrintLine(78, fw)

        fw = "H" & gpatternpsychiatric
        PrintLine(78, fw)


        ' Writes each slot as name;;symptoms. The loop stops at the first empty name, so only
        ' slots filled in an unbroken run from index 1 are written.
        fu = 1
        While gIRCunivername(fu) <> ""
            fw = "I" & gIRCunivername(fu) & ";;" & gIRCuniversymptoms(fu)
            PrintLine(78, fw)
            fu = fu + 1
        End While


        FileClose(78)
' An error jumps straight to the end of the method and skips the remaining sections.
Whoops:
    End Sub

    ''' <summary>
    ''' For each category in condcategory, counts how often each symptom appears across the matching
    ''' illnesses. It keeps the five most frequent as a row "category,s1,s2,s3,s4,s5" in gbigone,
    ''' then writes all rows, encoded, to CatSympAss.
    ''' </summary>
    Sub BuildCategorySympAssociation()

        Dim gm As Short
        Dim g5 As Boolean, g6 As Short
        Dim he As String
        Dim qt As Boolean
        Dim qf As Short
        Dim qq, qe, qg, i7, jl, jk, jj, ji, jh As Short
        Dim k7, k8, jm As Short

        gptr = 1

        Array.Clear(usertext3, 0, usertext3.Length)

        Array.Clear(gbigone, 0, gbigone.Length)
        qq = 1
        While condcategory(qq) <> ""
            jl = 0
            jk = 0
            jj = 0
            ji = 0
            jh = 0
            i7 = 0
            k7 = 0
            k8 = 0
            jm = 0
            ' The five count and index pairs are reset for every category: jl/jk, jj/ji, jh/i7,
            ' k7/k8 and jm/gm, from first to fifth place.
            gm = 0 'reset accumulators
            usertext3(qq) = condcategory(qq)

            Array.Clear(usertext4, 0, usertext4.Length)
            Array.Clear(userflags, 0, userflags.Length)
            qf = 1
            While illness(qf) <> ""
                ' The category is matched as a substring of the illness's category text. A
                ' category name found inside a longer one therefore also picks up that category's
                ' illnesses.
                If InStr(GetDiseaseCategory(elements(qf)), condcategory(qq)) > 0 Then

                    he = LCase(gxlatedpattern(qf))
                    If Right(he, 1) = "," Then he = Mid(he, 1, Len(he) - 1)
                    ParseUsingComma(he)
                    qe = 1
                    ' usertext4 holds each distinct symptom once, and userflags holds its count at
                    ' the same index. A symptom seen in three matching illnesses ends with a count
                    ' of 3.
                    While word(qe) <> ""
                        qt = False
                        g6 = 1
                        While usertext4(g6) <> "" And Not qt
                            If word(qe) = usertext4(g6) Then
                                userflags(g6) = userflags(g6) + 1
                                qt = True
                            End If
                            g6 = g6 + 1
                        End While
                        ' When no match is found, g6 has stopped at the first empty slot, so the
                        ' new symptom is appended there with a count of 1.
                        If qt = False Then
                            usertext4(g6) = word(qe)
                            userflags(g6) = 1
                        End If
                        qe = qe + 1
                    End While

                End If
                qf = qf + 1
            End While

            qg = 1
            While userflags(qg) <> 0
                g5 = True
                ' Each count goes into the first of the five slots whose best so far it beats, and
                ' the holders from that slot down move one slot lower. For counts 3 then 5, the
                ' first slot ends at 5 and the second at 3.
                If userflags(qg) > jl Then
                    jm = k7 : gm = k8
                    k7 = jh : k8 = i7
                    jh = jj : i7 = ji
                    jj = jl : ji = jk
                    jl = userflags(qg)
                    jk = qg
                    g5 = False
                End If

                ' The comparisons use a strict greater-than, so on a tie the symptom seen first
                ' keeps the higher place. For counts 4, 4, the first symptom takes first place and
                ' the second takes second place.
                If g5 And userflags(qg) > jj Then
                    jm = k7 : gm = k8
                    k7 = jh : k8 = i7
                    jh = jj : i7 = ji
                    jj = userflags(qg)
                    ji = qg
                    g5 = False
                End If

                If g5 And userflags(qg) > jh Then
                    jm = k7 : gm = k8
                    k7 = jh : k8 = i7
                    jh = userflags(qg)
                    i7 = qg
                    g5 = False
                End If

                If g5 And userflags(qg) > k7 Then
                    jm = k7 : gm = k8
                    k7 = userflags(qg)
                    k8 = qg
                    g5 = False
                End If

                If g5 And userflags(qg) > jm Then
                    jm = userflags(qg)
                    gm = qg
                End If

                qg = qg + 1
            End While

            ' usertext3 keeps a copy of the category name, which becomes the first field of the
            ' row.
            gbigone(qq) = usertext3(qq)
            qg = 1
            ' Places never filled keep index 0. Array.Clear left that slot as Nothing, which joins
            ' as an empty string. With only two distinct symptoms the row ends in ",,,".
            gbigone(qq) = gbigone(qq) & "," & usertext4(jk) & "," & usertext4(ji)
            gbigone(qq) = gbigone(qq) & "," & usertext4(i7) & "," & usertext4(k8)
            gbigone(qq) = gbigone(qq) & "," & usertext4(gm)
            qq = qq + 1
        End While

        ' This handler is installed only here, so it covers the file write and not the counting
        ' above.
        On Error GoTo Whoops2
        Dim fq As String
        Dim fs As String
        fq = gdrivetouse & gusenetdirectory & "\CatSympAss"
        FileOpen(89, fq, OpenMode.Output)
        qq = 1
        While gbigone(qq) <> ""
            fs = EncodeText(gbigone(qq))
            ' Each encoded row is written with a trailing comma added.
            PrintLine(89, fs & ",")
            qq = qq + 1
        End While
        FileClose(89)
        Exit Sub
Whoops2:
        FileClose(89)
        Dim qr As String = "Save to file CatSympAss failed"
        ' gmessageboxshown is True only while the failure message is on screen.
        gmessageboxshown = True
        MsgBox(qr)
        gmessageboxshown = False
    End Sub

    ''' <summary>
    ''' Fills IRC slot 21 with every distinct symptom from illnesses whose translated field "04"
    ''' contains the label, compared in lower case. The slot is not cleared first, so earlier
    ''' contents are kept and extended.
    ''' </summary>
    Sub BuildIRCAbdominal()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 21 'abdominal
        gIRCunivername(xx) = "Abdominal"
        i5 = 1
        While illness(i5) <> ""

            ' Illnesses with an empty field "04" are skipped before translation.
            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                ' The whole lowercased label must appear as one substring of the lowercased
                ' description.
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        ' Each symptom is matched between commas, so only an exact repeat is
                        ' skipped. For example, "ache" is still added when "headache" is present.
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            ' Each symptom is added with a leading comma, so the list grows as
                            ' ",fever" and then ",fever,cough". That leading comma lets the first
                            ' item pass the comma-bounded check above.
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        ' Cutting at 30000 characters can split the last symptom partway through,
                        ' and later matches are compared against that cut text.
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

    ''' <summary>
    ''' Same scan as BuildIRCAbdominal for slot 24. A description must contain the full phrase
    ''' "acid-base or fluid or electrolyte" to match, so the word "fluid" alone is not enough.
    ''' </summary>
    Sub BuildIRCAcid()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 24 'acid
        gIRCunivername(xx) = "Acid-base or fluid or electrolyte"
        i5 = 1
        While illness(i5) <> ""

            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

    ''' <summary>
    ''' Same scan as BuildIRCAbdominal, filling slot 26 from illnesses whose translated field "04"
    ''' mentions "allergy".
    ''' </summary>
    Sub BuildIRCAllergy()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 26 'allergy
        gIRCunivername(xx) = "Allergy"
        i5 = 1
        While illness(i5) <> ""

            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

    ''' <summary>
    ''' Same scan for slot 33. The description must contain "bone or bursa or cartilage" as one
    ''' phrase.
    ''' </summary>
    Sub BuildIRCBone()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 33 'bone or bursa or cartilage
        gIRCunivername(xx) = "Bone or Bursa or Cartilage"
        i5 = 1
        While illness(i5) <> ""

            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

    ''' <summary>
    ''' Same scan for slot 25. Any description containing "digestive", in any letter case,
    ''' qualifies.
    ''' </summary>
    Sub BuildIRCDigestive()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 25 'digestive
        gIRCunivername(xx) = "Digestive"
        i5 = 1
        While illness(i5) <> ""

            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

    ''' <summary>
    ''' Same scan for slot 12, matching "autoimmune" in the lowercased translated description.
    ''' </summary>
    Sub BuildIRCAutoimmune()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 12 'autoimmune
        gIRCunivername(xx) = "Autoimmune"
        i5 = 1
        While illness(i5) <> ""

            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

    ''' <summary>
    ''' Same scan for slot 22. The phrase "animal or insect bite" also matches text such as "animal
    ''' or insect bites", because the check is a substring test.
    ''' </summary>
    Sub BuildIRCBites()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 22 'animal bites
        gIRCunivername(xx) = "Animal or insect Bite"
        i5 = 1
        While illness(i5) <> ""

            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

    ''' <summary>
    ''' Same scan for slot 15. The description must contain "blood or bleeding or blood clots" as
    ''' one phrase.
    ''' </summary>
    Sub BuildIRCBlood()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 15 'blood
        gIRCunivername(xx) = "Blood or bleeding or blood clots"
        i5 = 1
        While illness(i5) <> ""

            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

    ''' <summary>
    ''' Same scan for slot 34, matching "breast" anywhere in the lowercased translated description.
    ''' </summary>
    Sub BuildIRCBreast()

        Dim i5 As Integer
        Dim i4 As Integer

        Dim xx As Short
        xx = 34 'breast
        gIRCunivername(xx) = "Breast"
        i5 = 1
        While illness(i5) <> ""

            Dim sx As String = GetFieldFromMain(elements(i5), "04")
            If sx <> "" Then
                sx = TranslateDescription(sx)
                sx = LCase(sx)
                If InStr(sx, LCase(gIRCunivername(xx))) > 0 Then
                    ParseUsingComma(LCase(gxlatedpattern(i5)))
                    i4 = 1
                    While word(i4) <> ""
                        If InStr(gIRCuniversymptoms(xx) & ",", "," & word(i4) & ",") = 0 Then
                            gIRCuniversymptoms(xx) = gIRCuniversymptoms(xx) & "," & word(i4)
                        End If
                        If Len(gIRCuniversymptoms(xx)) > 30000 Then
                            gIRCuniversymptoms(xx) = Mid(gIRCuniversymptoms(xx), 1, 30000)
                        End If
                        i4 = i4 + 1
                    End While
                End If
            End If
            i5 = i5 + 1
        End While
    End Sub

End Module
