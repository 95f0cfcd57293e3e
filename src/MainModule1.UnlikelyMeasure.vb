Partial Module MainModule1


    ''' <summary>
    ''' Scores field "61" of elements(patptr) against the inquiry. The field holds up to five
    ''' bracketed groups, read in the order startb, endb, extend1, change1 and startlike, each a
    ''' comma separated list. The score depends on the last group that is filled: 5, 8, 10, 12 or 15
    ''' if every filled group has at least one entry found in the inquiry, and -15 if any of them
    ''' has none. An empty field, or an empty first startb entry, returns 0.
    ''' </summary>
    Function GetMeasureForUnlikely(ByVal patptr As Short) As Short

        'example is Pseudohypoparathyroidism

        'var 61 unlikely values of -15 to 15 where
        'higher values indicate that the diagnosis is unlikely to be true
        'base measure maximum of 15 if all unlikely parameters are entered
        'fewer than max if fewer conditions are entered

        GetMeasureForUnlikely = 0

        ' This writes the module level temp1, so any caller holding a value in temp1 loses it
        ' here.
        temp1 = GetFieldFromMain(elements(patptr), "61")

        Dim startb(50), endb(50), startlike(50), extend1(50), change1(50) As String
        Dim likelystartbool, likelyendbool, likelyextend1, likelychange1, likelystartlike As Boolean
        Dim likelystartstring As String
        Dim catstarti, catendi, result As Integer
        Dim i As Short

        If temp1 <> "" Then

            result = 0

            likelystartbool = False
            likelyendbool = False

            ' The field is uppercased once, so every entry split out below is uppercase and is
            ' compared against an uppercased inquiry.
            likelystartstring = UCase(temp1)

            catstarti = InStr(likelystartstring, "(")

            If catstarti = 0 Then
                ' With no bracket the whole field is the start list, which can only reach the 5 or
                ' -15 outcome.
                startb(1) = likelystartstring
            End If

            i = 1

            If catstarti > 0 Then
                'there are indicators instructing the generator to check for each of the beginning likely symptoms and there may be up to 5 of them

                catendi = InStr(likelystartstring, ")")

                'look for the ) just after the first likely like substring which defines what to check for

                If catendi > 0 Then

                    'there is a beginning characture string to check for.

                    'we need to pf it out because it goes between the ( and the )

                    startb(1) = Mid(likelystartstring, catstarti + 1, catendi - 2)
                    ' Cutting off everything up to the closing bracket makes the next "(" search
                    ' find the following group, so the groups must appear in this fixed order.
                    likelystartstring = Mid(likelystartstring, catendi + 1, 32000)
                    likelystartstring = Trim(likelystartstring)

                End If

                'look for the endb character comma indicator or condition for the beginning characteristic

                catstarti = InStr(likelystartstring, "(")

                'look for the ( just after the first likely like substring which defines what to check for

                catendi = InStr(likelystartstring, ")")

                'look for the ) just after the first likely like substring which defines what to check for

                If catstarti > 0 And catendi > 0 Then

                    'there is a beginning characture string to check for.

                    'we need to pf it out because it goes between the ( and the )

                    endb(1) = Mid(likelystartstring, catstarti + 1, catendi - 3) 'look for ,l at the end of the beginning word and trim it off
                    likelystartstring = Mid(likelystartstring, catendi + 1, 32000)
                    likelystartstring = Trim(likelystartstring)

                End If

                'look for the extend1 character comma indicator or condition for the beginning characteristic

                catstarti = InStr(likelystartstring, "(")
                'look for the ( just after the first likely like substring which defines what to check for

                catendi = InStr(likelystartstring, ")")

                'look for the ) just after the first likely like substring which defines what to check for

                If catstarti > 0 And catendi > 0 Then

                    'there is a beginning characture string to check for.

                    'we need to pf it out because it goes between the ( and the )

                    extend1(1) = Mid(likelystartstring, catstarti + 1, catendi - 3) 'look for ,l at the end of the beginning word and trim it off
                    likelystartstring = Mid(likelystartstring, catendi + 1, 32000)
                    likelystartstring = Trim(likelystartstring)

                End If

                'look for the change1 character comma indicator or condition for the beginning characteristic

                catstarti = InStr(likelystartstring, "(")

                'look for the ( just after the first likely like substring which defines what to check for

                catendi = InStr(likelystartstring, ")")

                'look for the ) just after the first likely like substring which defines what to check for

                If catstarti > 0 And catendi > 0 Then

                    'there is a beginning characture string to check for.

                    'we need to pf it out because it goes between the ( and the )

                    change1(1) = Mid(likelystartstring, catstarti + 1, catendi - 3) 'look for ,l at the end of the beginning word and trim it off
                    likelystartstring = Mid(likelystartstring, catendi + 1, 32000)
                    likelystartstring = Trim(likelystartstring)

                End If

                'look for the startlike character comma indicator or condition for the beginning characteristic

                catstarti = InStr(likelystartstring, "(")

                'look for the ( just after the first likely like substring which defines what to check for

                catendi = InStr(likelystartstring, ")")

                'look for the ) just after the first likely like substring which defines what to check for

                If catstarti > 0 And catendi > 0 Then

                    'there is a beginning characture string to check for.

                    'we need to pf it out because it goes between the ( and the )

                    startlike(1) = Mid(likelystartstring, catstarti + 1, catendi - 3) 'look for ,l at the end of the beginning word and trim it off
                    likelystartstring = Mid(likelystartstring, catendi + 1, 32000)
                    likelystartstring = Trim(likelystartstring)

                End If
            End If

            'if we have the comma separator then break up the subject and object into two or more respective parts

            i = 1

            catstarti = InStr(startb(1), ",")

            ' Each pass moves the text after the first comma into the next slot, so "A, B, C" ends
            ' up as A, B and C in slots 1 to 3.
            While catstarti > 0 And i < 49
                startb(i + 1) = Mid(startb(i), catstarti + 1, 32000)
                startb(i) = Mid(startb(i), 1, catstarti - 1)
                startb(i) = Trim(startb(i))
                startb(i + 1) = Trim(startb(i + 1))

                i = i + 1
                catstarti = InStr(startb(i), ",")
            End While

            i = 1
            catstarti = InStr(endb(1), ",")

            While catstarti > 0 And i < 49

                'This indicates that there are two or more subject options

                endb(i + 1) = Mid(endb(i), catstarti + 1, 32000)
                endb(i) = Mid(endb(i), 1, catstarti - 1)
                endb(i) = Trim(endb(i))
                endb(i + 1) = Trim(endb(i + 1))

                i = i + 1
                catstarti = InStr(endb(i), ",")
            End While

            i = 1

            'we should break up the extend1 entries into the possible X varients for each symptom for each startlike comma separated entry


            catstarti = InStr(extend1(1), ",")

            While catstarti > 0 And i < 49
                extend1(i + 1) = Mid(extend1(i), catstarti + 1, 32000)
                extend1(i) = Mid(extend1(i), 1, catstarti - 1)
                extend1(i) = Trim(extend1(i))
                extend1(i + 1) = Trim(extend1(i + 1))
                i = i + 1
                catstarti = InStr(extend1(i), ",")
            End While

            i = 1

            'breaking out change1 entries such as there may be one changes entry for each subject start
            catstarti = InStr(change1(1), ",")

            While catstarti > 0 And i < 49
                change1(i + 1) = Mid(change1(i), catstarti + 1, 32000)
                change1(i) = Mid(change1(i), 1, catstarti - 1)
                change1(i) = Trim(change1(i))
                change1(i + 1) = Trim(change1(i + 1))

                i = i + 1
                catstarti = InStr(change1(i), ",")
            End While

            i = 1
            catstarti = InStr(startlike(1), ",")

            While catstarti > 0 And i < 49
                startlike(i + 1) = Mid(startlike(i), catstarti + 1, 32000)
                startlike(i) = Mid(startlike(i), 1, catstarti - 1)
                startlike(i) = Trim(startlike(i))
                startlike(i + 1) = Trim(startlike(i + 1))

                i = i + 1
                catstarti = InStr(startlike(i), ",")
            End While

            'at this point the subjects and the objects have been split out into entries from the comma separated list

            'As a perfect score on the first pass through the program, we want to loop through the inquiry for where all subject target group terms are specifically in the original inquiry regardless if they are above the generous threshold or not.
            'at this stage we are just checking to see if the first character is possibly in the original inquiry so we can make a least gain threshold.
            'if the targeted subject group fails to appear, then above there should be no conclusion only the least gain
            'if there targeted subject group word appears then the first perfect score factor - subject is recorded

            i = 1

            ' The scan stops at the first empty entry. For "A,,B" the second slot is empty, so B
            ' is never looked for.
            While startb(i) <> ""

                'go through the list of rest of subject possibilities such as
                'VDR,GILOS)
                '1. look for start in inquiry
                '2. if found, then look for end in inquiry if specified
                'repeat for additional possibilities
                'if fail then unlikely = 0

                startb(i) = Trim(startb(i))

                ' This is a substring test, so a short entry such as "ACHE" also matches
                ' "HEADACHE".
                catstarti = InStr(UCase(goriginalinquiry), startb(i))

                If catstarti > 0 Then
                    likelystartbool = True
                End If

                ' A single match anywhere in the list is enough. The remaining entries are still
                ' trimmed but cannot change the flag back.
                i = i + 1
            End While

            'look for where the entire exinstart set sequence comma separate possibilities including the first comma separated positive item of each entry

            i = 1

            While endb(i) <> ""

                '1. look for extend1 in inquiry
                '2. if extend1 found then look for endb in inquiry for all the xstartex at that location
                '3. if found then look for the subject not equal to end
                'repeat for additional possibilities
                'if fail then unlikely = 0

                endb(i) = Trim(endb(i))

                catstarti = InStr(UCase(goriginalinquiry), endb(i))

                If catstarti > 0 Then
                    likelyendbool = True

                End If

                i = i + 1
            End While

            'check extend1

            'look for where each comma separated
            'extend1
            'entry could be present in the inquiry

            i = 1

            While extend1(i) <> ""

                '1. look for extend1 in inquiry
                '2. if extend1 found then look for endb in inquiry for all the xstartex at that location
                '3. if found then look for the subject not equal to end
                'repeat for additional possibilities
                'if fail then unlikely = 0

                extend1(i) = Trim(extend1(i))

                catstarti = InStr(UCase(goriginalinquiry), extend1(i))

                If catstarti > 0 Then
                    likelyextend1 = True
                End If

                i = i + 1
            End While


            'if the objects match then need to check that the subject doesn't match
            'go through the list of rest of subject possibilities such as
            '1. look for start in inquiry
            '2. if subject found then look for end in inquiry if specified
            '3. if found then look for the subject not equal to end
            'repeat for additional possibilities
            'if fail then unlikely = 0

            'check unlikey exchange keys - change1

            i = 1

            While change1(i) <> ""

                'look for where each comma separated entry in change1 could be present in the inquiry


                change1(i) = Trim(change1(i))

                catstarti = InStr(UCase(goriginalinquiry), change1(i))

                If catstarti > 0 Then
                    likelychange1 = True
                End If

                i = i + 1
            End While

            'look for where each comma separated entry in startlike could be present in the inquiry

            i = 1

            While startlike(i) <> ""

                startlike(i) = Trim(startlike(i))

                catstarti = InStr(UCase(goriginalinquiry), startlike(i))

                If catstarti > 0 Then
                    likelystartlike = True
                End If

                i = i + 1
            End While

            'use -15, 5, 8, 10, 12, 15

            If startb(1) <> "" And endb(1) = "" Then
                'product is a symptom only
                If likelystartbool = False Then
                    result = -15
                Else
                    result = 5
                End If
            End If

            ' Only slot 1 of each list decides which rule applies. For example, with start and end
            ' lists filled and extend1 empty, finding one entry of each gives 8, and missing
            ' either gives -15.
            If startb(1) <> "" And endb(1) <> "" And extend1(1) = "" Then
                If likelystartbool = False Or likelyendbool = False Then
                    result = -15
                Else
                    result = 8
                End If
            End If

            If startb(1) <> "" And endb(1) <> "" And extend1(1) <> "" And change1(1) = "" Then
                If likelystartbool = False Or likelyendbool = False Or likelyextend1 = False Then
                    result = -15
                Else
                    result = 10
                End If
            End If

            If startb(1) <> "" And endb(1) <> "" And extend1(1) <> "" And change1(1) <> "" And startlike(1) = "" Then
                If likelystartbool = False Or likelyendbool = False Or likelyextend1 = False Or likelychange1 = False Then
                    result = -15
                Else
                    result = 12
                End If
            End If

            ' At most one of these five conditions can hold, because each one tests the next list
            ' for empty or filled.
            If startb(1) <> "" And endb(1) <> "" And extend1(1) <> "" And change1(1) <> "" And startlike(1) <> "" Then
                If likelystartbool = False Or likelyendbool = False Or likelyextend1 = False Or likelychange1 = False Or likelystartlike = False Then
                    result = -15
                Else
                    result = 15
                End If
            End If

        End If

        GetMeasureForUnlikely = result

    End Function

    ''' <summary>
    ''' Returns 15 when field "15" or field "58" of elements(patptr) occurs in the inquiry, ignoring
    ''' case. Otherwise it returns 0, and when both fields are empty it also returns 0.
    ''' </summary>
    Function GetMeasureForConclusive(ByVal patptr As Short) As Short

        Dim result As Integer = 0

        'Exampletreat is Parotitis Bacterial

        'change1 conclusive items index numbers 15 (symptom) and 58 (treat or cause)
        'if either are present in the patient inquiry then the product is conclusive

        'a relevant match gives a measure of 15

        Dim w1, w2 As String
        Dim symptomfound As Integer

        w1 = GetFieldFromMain(elements(patptr), "15")
        w2 = GetFieldFromMain(elements(patptr), "58")

        If w1 <> "" Or w2 <> "" Then

            If w1 <> "" Then
                symptomfound = InStr(UCase(goriginalinquiry), UCase(w1))
            End If

            ' Field "58" is searched only when field "15" was empty or not found. Either hit gives
            ' the same 15.
            If w2 <> "" And symptomfound = 0 Then
                symptomfound = InStr(UCase(goriginalinquiry), UCase(w2))
            End If

            If symptomfound > 0 Then
                result = 15
            End If

        End If

        GetMeasureForConclusive = result

    End Function

    ''' <summary>
    ''' Rewrites goriginalinquiry as a comma list with the duplicates removed, and sets
    ''' numberofwords to the number of items kept.
    ''' </summary>
    Public Sub CleanUpInquiry()

        Dim i, j, SpaceLoc1, it As Integer


        ' This local temp1 hides the module level temp1, so the module value is left untouched
        ' here.
        Dim temp1 As String
        Dim temp2 As String
        Dim s As String

        'Identify and replace double commas with single commas

        temp1 = goriginalinquiry

        temp1 = RemoveCRLF(temp1)
        temp1 = Trim(temp1)


        SpaceLoc1 = InStr(temp1, ",,")

        ' Repeats until no ",," is left, because a run such as ",,," only loses one comma per
        ' pass. For example, "a,,, b" becomes "a,, b" and then "a,b".
        While SpaceLoc1 > 0

            s = Trim(Mid(temp1, 1, SpaceLoc1 - 1))

            temp2 = Mid(temp1, SpaceLoc1 + 2, 32000)
            temp2 = Trim(temp2)

            temp1 = s + "," + temp2

            SpaceLoc1 = InStr(temp1, ",,")

        End While

        'break up the inquiry into separate words and remove extra blank spaces

        ParseUsingComma(temp1)

        'this loop removes an second or successive word item of identical value based on a comparison to each prior word until all words were checked

        i = 1

        ' The loops rely on word() ending at its first empty entry.
        While word(i) <> ""

            If word(i) <> "0" Then

                j = i + 1

                While word(j) <> ""

                    If word(i) = word(j) Then
                        ' "0" marks a later copy of an item. The comparison is exact, so the same
                        ' word in a different case is kept.
                        word(j) = "0"
                    End If
                    j = j + 1
                End While

            End If

            i = i + 1
        End While


        numberofwords = 0
        goriginalinquiry = ""
        it = 1
        While word(it) <> ""
            ' A symptom typed as exactly "0" is dropped here together with the duplicates.
            If word(it) <> "0" Then

                If goriginalinquiry = "" Then
                    goriginalinquiry = word(it)
                Else
                    goriginalinquiry = goriginalinquiry + "," + word(it)
                End If

                numberofwords = numberofwords + 1

            End If
            it = it + 1
        End While


    End Sub

    ''' <summary>
    ''' Carriage returns become tabs and line feeds are removed, so "a" CR LF "b" gives "a" TAB "b".
    ''' Trim only strips spaces, so a tab left at either end stays.
    ''' </summary>
    Function RemoveCRLFf(ByVal temp1 As String) As String

        Dim i As Integer

        temp1 = Trim(temp1)

        i = InStr(1, temp1, Chr(13))

        While i > 0

            temp1 = Mid(temp1, 1, i - 1) + Chr(9) + Mid(temp1, i + 1, 100000)

            i = InStr(1, temp1, Chr(13))

        End While

        i = InStr(1, temp1, Chr(10))

        While i > 0

            temp1 = Mid(temp1, 1, i - 1) + Mid(temp1, i + 1, 100000)

            i = InStr(1, temp1, Chr(10))

        End While

        RemoveCRLFf = temp1

    End Function

    ''' <summary>
    ''' Builds a comma list of the symptom groups for the comma separated symptoms in stringis, each
    ''' group added once, in the order first met. Any runtime error jumps to L0, and the function
    ''' then returns Nothing rather than a partial list.
    ''' </summary>
    Function FormSymptomGroupPattern(ByVal stringis As String) As String
        On Error GoTo L0

        'to form a pattern of symptom groups
        'the sequence of symptom groups in generic order with no conponents of the symptoms in them

        Dim startindexi As Integer
        Dim j, k As Integer
        Dim word1, word2 As String
        Dim found As Boolean

        word1 = ""
        word2 = ""

        word1 = ParseUsingComma(stringis)

        'take the word1 name and see which elements in the data bank have this group name as their first word element

        k = 1

        While word(k) <> ""

            found = False

            'to find the symptom group which is named in the word k entry we need to find where it matches the first word of each symptom entry for j to 1 runtil the end

            j = 1

            ' Only the first symptomsarray entry whose field "03" equals the word, ignoring case,
            ' is used. A word with no match adds nothing.
            While symptomsarray(j) <> "" And Not found
                'j determines which symptomarray entry we want to compare the word k entry to

                word1 = GetFieldFromDatabank(symptomsarray(j), "03")

                If UCase(word1) = UCase(word(k)) Then

                    found = True

                    word1 = GetFieldFromDatabank(symptomsarray(j), "06")

                    If word1 <> "" Then
                        Dim symptomgroup As String = ""
                        Dim symptompossible As String = ""

                        symptomgroup = word1

                        ' Only the first comma splits field "06". Anything after it, including
                        ' further commas, is added as one second group.
                        startindexi = InStr(symptomgroup, ",")

                        If startindexi > 0 Then
                            symptompossible = Mid(symptomgroup, startindexi + 1, 3200)
                            symptomgroup = Mid(symptomgroup, 1, startindexi - 1)
                        End If

                        ' Another substring test: a group whose name already occurs inside a group
                        ' added earlier is skipped.
                        startindexi = InStr(UCase(word2), UCase(symptomgroup))

                        If startindexi = 0 Then
                            'add a comma for the delimeter
                            word2 = word2 + "," + symptomgroup
                        End If

                        If symptompossible <> "" Then
                            startindexi = InStr(UCase(word2), UCase(symptompossible))

                            If startindexi = 0 Then
                                'add a comma delimeter
                                word2 = word2 + "," + symptompossible
                            End If

                        End If

                    End If

                End If

                j = j + 1
            End While

            k = k + 1
        End While

        ' Every group was added with a leading comma. For example, groups "NEURO,PAIN" then "PAIN"
        ' build ",NEURO,PAIN", which this step turns into "NEURO,PAIN".
        word2 = Mid(word2, 2, 32000)

        FormSymptomGroupPattern = word2

        Exit Function

L0:

    End Function

End Module
