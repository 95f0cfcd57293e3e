' Ranks possible brain illnesses against a comma-separated symptom inquiry, working through shared
' module arrays rather than return values. Inferon003 scans the brain mind records, stores each
' matching description and its hit count in ginferon and ginferonmeasure, then overwrites the
' first slots with per-category totals. Inferon005 scores brain areas by the share of their listed
' conditions that the words match, and leaves a de-duplicated category list in ginferon2 and
' ginferonmeasure2. CompareWithMainDatabase returns the illness names whose translated pattern
' contains every uppercased inquiry term. Each routine relies on ParseUsingComma filling word and
' stopping at an empty entry.
Partial Module MainModule1
    '*******************************************************************************
    Function Inferon003(callingroutine As String, inquiryis As String) As Short
        '
        '
        'Identify a list of possible ailments/conditions from the raw symptoms 
        'listed in the InquiryIs variable.
        'The Inferon string vars will convey the possibles.
        '
        Dim endofile As Boolean
        Dim locator As Short
        Dim summarytyp1 As Short
        Dim summarytyp2 As Short
        Dim summarytyp3 As Short
        Dim summarytyp4 As Short

        Dim illness(100) As String
        Dim a As String
        Dim b As String
        Dim f As String
        Dim subr As Short
        Dim eptr As Short
        Dim tempstr As String
        Dim p As Short
        Dim wordptr As Short
        Dim iptr As Short
        '
        'Brain database
        '
        Array.Clear(ginferon, 0, ginferon.Length)
        Array.Clear(ginferonmeasure, 0, ginferonmeasure.Length)
        Array.Clear(ginferonmatches, 0, ginferonmatches.Length)
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)

        ParseUsingComma(inquiryis)
        Array.Clear(saveword, 0, saveword.Length)

        ' Indexes into ginferon, ginferonmeasure and illness start at 1, so slot 0 is never used.
        eptr = 1
        '
        'For each brain illness/condition, try to match against
        'the symptoms described by the patient.
        '
        iptr = 1
        ' Walks the records until the first empty one, with a hard stop at index 4999.
        Do Until gbrainmindarray(iptr) = "" Or iptr >= 4999
            ' Field 06 holds the symptom text that the inquiry words are matched against.
            tempstr = GetFieldValueBrain(gbrainmindarray(iptr), "06")
            If tempstr <> "" Then
                tempstr = TranslateDescription(tempstr)
                wordptr = 0
                subr = 1
                ' Counts how many inquiry words appear anywhere inside the text, so partial words
                ' also count.
                Do Until word(subr) = ""
                    ' The word headache/s is skipped, so it never adds to the hit count.
                    If word(subr) <> "headache/s" Then
                        p = InStr(tempstr, word(subr))
                        If p > 0 Then wordptr = wordptr + 1
                    End If
                    subr = subr + 1
                Loop

                ' Only records with at least one hit are added; field 15 supplies the stored
                ' description and the hit count becomes its measure.
                If wordptr > 0 Then 'if the word fields appear in the raw data then add the field to the inferon list
                    f = GetFieldValueBrain(gbrainmindarray(iptr), "15")
                    f = TranslateDescription(f)
                    ginferon(eptr) = f
                    ginferonmeasure(eptr) = wordptr
                    '
                    'work out what type of disease 
                    '
                    b = ""
                    a = GetFieldValueBrain(gbrainmindarray(iptr), "08")
                    a = TranslateDescription(a)
                    tempstr = a
                    p = InStr(tempstr, "tumour")
                    If p = 0 Then
                        p = InStr(tempstr, "tumor")
                    End If
                    If p > 0 Then b = "tumour"

                    p = InStr(tempstr, "aneurysm")
                    If p > 0 Then b = "aneurysm"

                    p = InStr(tempstr, "bleeding in the brain")
                    If p > 0 Then b = "stroke"

                    p = InStr(tempstr, "inherited disease")
                    If p > 0 Then b = "inherited"
                    If System.Text.RegularExpressions.Regex.IsMatch(tempstr, "\btia\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then b = "TIA"

                    ' Grows the category list 100 slots at a time so it stays aligned with
                    ' ginferon by index.
                    If eptr > UBound(illness) Then ReDim Preserve illness(eptr + 100)
                    illness(eptr) = b
                    eptr = eptr + 1
                End If
            End If
            iptr = iptr + 1
        Loop
        '
        'summary messages to user
        '
        summarytyp1 = 0
        summarytyp2 = 0
        summarytyp3 = 0
        summarytyp4 = 0
        iptr = 1
        ' Tallies categories until the first empty description; inherited, TIA and uncategorised
        ' entries all go to the other count.
        Do Until ginferon(iptr) = ""
            endofile = True
            If illness(iptr) = "tumour" Or illness(iptr) = "tumor" Then
                summarytyp1 = summarytyp1 + 1
                endofile = False
            End If
            If illness(iptr) = "aneurysm" Then
                summarytyp2 = summarytyp2 + 1
                endofile = False
            End If
            If illness(iptr) = "stroke" Then
                summarytyp3 = summarytyp3 + 1
                endofile = False
            End If
            If endofile Then summarytyp4 = summarytyp4 + 1
            iptr = iptr + 1
        Loop
        ' Overwrites the first four descriptions with the totals, and the empty fifth slot ends
        ' the list for later readers. Str puts a space before a positive number, so 3 tumours
        ' gives "tumour hits  3".
        ginferon(1) = "tumour hits " & Str(summarytyp1)
        If gusaversion = 1 Then
            ginferon(1) = "tumor hits " & Str(summarytyp1)
        End If
        ginferon(2) = "aneurysm hits " & Str(summarytyp2)
        ginferon(3) = "stroke hits " & Str(summarytyp3)
        ginferon(4) = "other hits " & Str(summarytyp4)
        ginferon(5) = ""
        Return locator
    End Function
    ''' <summary>
    ''' Always returns an empty string and ignores its argument.
    ''' </summary>
    Function Inferon004(inquiryis As String) As String
        Dim a As String
        a = ""
        Return a
    End Function
    Function Inferon005(inquiryis As String) As String
        '
        '
        'Identify a list of possible ailments/conditions from the raw symptoms 
        'listed in the InquiryIs variable.
        'The Inferon string vars will convey the possibles.
        '
        Dim eptr As Short
        Dim tempstr As String
        Dim iptr As Short
        Dim optr As Short
        Dim exitloop As Short
        Dim source As String
        Dim dup As Boolean
        Dim b As String
        Dim p As Short
        Dim g As Single
        Dim symptxt As String
        Dim savea1ptr1 As Short
        Dim replicate As Boolean
        nl = vbCrLf

        Inferon005 = ""
        '
        'Brain database
        '
        ParseUsingComma(inquiryis)
        Array.Clear(saveword, 0, saveword.Length)

        ' Keeps a lowercased, trimmed copy of each parsed word, stopping at the first empty one.
        iptr = 1
        Do Until word(iptr) = ""
            saveword(iptr) = LCase(word(iptr))
            saveword(iptr) = Trim(saveword(iptr))
            iptr = iptr + 1
        Loop
        savea1ptr1 = numberofwords

        Array.Clear(ginferon, 0, ginferon.Length)
        Array.Clear(ginferonmeasure, 0, ginferonmeasure.Length)
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)

        eptr = 1
        iptr = 1
        Do Until saveword(iptr) = ""
            optr = 1
            ' For each inquiry word, every brain area with a non-empty condition list is tested
            ' against that word.
            Do Until gbrainarea(optr) = ""           'iterate through every illness
                If gbrainareasymptoms(optr) <> "" Then
                    'symptoms are not called symptoms they are conditions.
                    exitloop = 1
                    dup = False
                    ' Looks for an existing record for this area. If one exists, a further
                    ' matching word raises its hit count instead of adding a second record.
                    Do Until saveitkeysymp(exitloop) = ""
                        If saveitkeysymp(exitloop) = gbrainarea(optr) Then
                            dup = True ' use existing saveitxxx record
                            g = HighLevelMeasureBrain(saveword(iptr), gbrainareasymptoms(optr))
                            If g > 0 Then saveitprob(exitloop) = saveitprob(exitloop) + 1
                        End If
                        exitloop = exitloop + 1
                    Loop

                    If dup = False Then
                        ' Counts the comma-separated items in the area's condition list as commas
                        ' plus one, so "a,b,c" gives 3. This becomes the denominator of the later
                        ' score.
                        source = gbrainareasymptoms(optr)
                        p = 1
                        b = ","
                        exitloop = 1
                        p = InStr(source, b)
                        Do While p > 0
                            exitloop = exitloop + 1
                            p = InStr(p + 1, source, b)
                        Loop
                        '
                        'cross reference the word from symptom with the symptom associated with brain DB
                        '
                        g = HighLevelMeasureBrain(saveword(iptr), gbrainareasymptoms(optr))
                        ' A new record starts with one hit. Once 499 records exist, further new
                        ' areas keep overwriting slot 499.
                        If g > 0 Then
                            saveitpat(eptr) = exitloop
                            saveitkeysymp(eptr) = gbrainarea(optr)
                            saveitprob(eptr) = 1
                            eptr = eptr + 1
                            If eptr > 499 Then eptr = 499
                        End If
                    End If
                End If
                optr = optr + 1
            Loop

            iptr = iptr + 1
        Loop
        ' Gives SortShortList the record count through gsavea1ptr.
        gsavea1ptr = eptr
        SortShortList()
        iptr = 1
        Do Until saveitpat(iptr) = 0 Or iptr >= 499
            ginferonmeasure(iptr) = saveitprob(iptr)
            ginferon(iptr) = saveitkeysymp(iptr)
            iptr = iptr + 1
        Loop


        Array.Clear(ginferon, 0, ginferon.Length)
        Array.Clear(ginferonmeasure, 0, ginferonmeasure.Length)

        eptr = 1
        iptr = 1
        ' Scores each area as (1 - hits/items) * 1000. For example, 1 hit out of 4 items gives
        ' 750, and 4 hits out of 4 give 0. Only scores above zero are kept.
        Do While saveitpat(iptr) <> 0
            g = CSng(1 - saveitprob(iptr) / saveitpat(iptr))
            g = g * 1000
            If g > 0 Then
                symptxt = saveitkeysymp(iptr)
                tempstr = ""
                ' The category label is chosen by substring tests. Later tests override earlier
                ' ones, and a whole-word TIA takes precedence. Areas matching none of them are
                ' dropped.
                p = InStr(symptxt, "YJ")
                If p > 0 Then tempstr = "tumor"
                p = InStr(symptxt, "migraine")
                If p > 0 Then tempstr = "migraine"
                p = InStr(symptxt, "aneurysm")
                If p > 0 Then tempstr = "aneurysm"
                p = InStr(symptxt, "bleeding")
                If p > 0 Then tempstr = "bleeding"
                p = InStr(symptxt, "psychiatr")
                If p > 0 Then tempstr = "psychiatric"

                p = InStr(symptxt, "B6")
                If p > 0 Then tempstr = "infection"
                p = InStr(symptxt, "51")
                If p > 0 Then tempstr = "disease process"
                p = InStr(symptxt, "immune response")
                If p > 0 Then tempstr = "immune response"
                If System.Text.RegularExpressions.Regex.IsMatch(symptxt, "\btia\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then tempstr = "TIA"
                If tempstr <> "" Then
                    ginferonmeasure(eptr) = CShort(g)
                    ginferon(eptr) = tempstr
                    eptr = eptr + 1
                End If
            End If
            iptr = iptr + 1
        Loop
        '
        'consolidate possible feedback
        '
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
        Array.Clear(saveitpat, 0, saveitpat.Length)

        ' Loads the labelled scores back into the sort arrays. A pattern value of 1 only marks a
        ' slot as filled, because the loops stop at a zero.
        eptr = 1
        iptr = 1
        Do Until ginferon(iptr) = ""
            saveitpat(iptr) = 1
            saveitprob(iptr) = ginferonmeasure(iptr)
            saveitkeysymp(iptr) = ginferon(iptr)
            iptr = iptr + 1
        Loop
        gsavea1ptr = iptr
        SortShortList()

        eptr = 1
        iptr = 1
        ' Copies the sorted list into ginferon2, keeping only the first occurrence of each label
        ' together with its score.
        Do Until saveitpat(iptr) = 0
            replicate = False
            For exitloop = 1 To iptr - 1
                If ginferon2(exitloop) = saveitkeysymp(iptr) Then
                    replicate = True
                End If
            Next
            If replicate = False Then
                ginferonmeasure2(eptr) = saveitprob(iptr)
                ginferon2(eptr) = saveitkeysymp(iptr)
                eptr = eptr + 1
            End If
            '
            iptr = iptr + 1
        Loop
    End Function
    Public Function CompareWithMainDatabase(inquiryis As String) As String
        Dim tempholder As String
        Dim pass As Integer
        Dim savepass As Integer
        Dim nextpattern As Short
        Dim border As Short
        '****************************************************************************

        Dim patternis(50) As String
        Dim a As String
        a = ""
        CompareWithMainDatabase = ""
        ' An empty inquiry returns an empty string without reading the illness list.
        If inquiryis <> "" Then
            '
            'remove the precise patterns from the usercoded variable, this would
            'indicate that the user wanted to search on any one of the pattern elements
            'as a default situation (instead of using all pattern elements instead)
            '
            'the coma is necessary for this part of code to work properly.
            '
            nextpattern = 1
            ' Uppercases and trims the inquiry, then splits it on commas. Each piece is trimmed
            ' and only the first 49 slots are used.
            temp1 = Trim(inquiryis)
            temp1 = UCase(temp1)
            border = InStr(1, temp1, ",")


            Do Until border = 0
                patternis(nextpattern) = Mid(temp1, 1, border - 1)
                ' The 10000-character limit on Mid bounds how much of the remainder is kept after
                ' each comma.
                temp1 = Mid(temp1, border + 1, 10000)
                temp1 = Trim(temp1)
                nextpattern = nextpattern + 1
                If nextpattern > 49 Then nextpattern = 49
                border = InStr(1, temp1, ",")
            Loop
            'sometimes a coma is left at the end.
            If temp1 <> "" Then
                If Left(temp1, 1) = "," Then
                    temp1 = Mid(temp1, 2, 300)
                End If
                patternis(nextpattern) = temp1
            End If
            ' A trailing comma leaves the last slot empty, so it is not counted. For example,
            ' "A,B," gives the patterns A and B with nextpattern 2.
            If patternis(nextpattern) = "" Then nextpattern = nextpattern - 1
            savepass = 1
            ' Checks each illness entry until the first empty one, counting how many patterns
            ' occur in the translated pattern at the same index.
            Do Until illness(savepass) = ""
                pass = 0
                border = 1
                Do Until patternis(border) = ""
                    If InStr(gxlatedpattern(savepass), patternis(border)) > 0 Then pass += 1
                    border = border + 1
                Loop

                ' An illness qualifies only when every pattern is found. Its translated name is
                ' appended to a comma-joined result, so "fever, stiff neck" needs both FEVER and
                ' STIFF NECK to match.
                If pass >= nextpattern Then
                    tempholder = TranslateDescription(illness(savepass))
                    If a = "" Then
                        a = tempholder
                    Else
                        a = a & "," & tempholder
                    End If
                End If
                savepass = savepass + 1
            Loop
            Return a
        End If
    End Function
End Module
