' Turns packed text records into display text and parsed word lists. Records hold fields as a
' delimiter character, Chr(1) or Chr(2), followed by a two-character id, and the field readers
' return the trimmed text up to the next delimiter. PreparePatternDisplay and Inferon002 build on
' those readers. Several routines return their results through the shared word array and
' numberofwords, so each parse overwrites the last one, and callers copy out what they still need,
' as Inferon002 does with saveword.
Partial Module MainModule1


    ''' <summary>
    ''' fg through fo hold PrintLinesBreak's working state: fo is the text still to wrap, fn the
    ''' next line slot, fm the remaining length, fh the candidate line and fj the chosen break
    ''' position.
    ''' </summary>
    Private fg As Short
    Private fh As String
    Private fi As Short
    Private fj As Short
    Private fk As Short
    Private fl As Short
    Private fm As Short
    Private fn As Short
    Private fo As String
    ''' <summary>
    ''' fp, fq and fr are scratch for GetFieldValueBrain: the search key, the record copy and the
    ''' match position.
    ''' </summary>
    Private fp As String
    Private fq As String
    Private fr As Integer


    ''' <summary>
    ''' Builds the display text for record ptrisis from fields 20, 21, 01/19, 06, 13, 14 and 26 of
    ''' elements(ptrisis), plus patterns(ptrisis). Each section is added as blank lines, then a
    ''' heading, then its lines, so sections appear in that order. A section is skipped when its
    ''' field is empty.
    ''' </summary>
    Public Function PreparePatternDisplay(ptrisis As Short) As String

        '19 typical age
        '06 indicators
        '13 likely acute
        '26 typical presentation
        'patterns descriptions

        Dim output As String
        Dim temp As String
        Dim temp2 As String
        Dim line01 As String

        nl = vbCrLf
        output = ""

        ' Field 20 holds dot-prefixed one-letter group codes. Each code found adds one indented
        ' line in the fixed order below, so ".E.C" lists children before elderly.
        temp = GetFieldFromMain(elements(ptrisis), "20")
        If temp <> "" Then
            output = nl + nl + output + nl + nl + "Especially relevant to" + nl
            If InStr(temp, ".N") > 0 Then output = output + nl + "  neonates"
            If InStr(temp, ".B") > 0 Then output = output + nl + "  babies"
            If InStr(temp, ".C") > 0 Then output = output + nl + "  children"
            If InStr(temp, ".P") > 0 Then output = output + nl + "  pregnancy"
            If InStr(temp, ".E") > 0 Then output = output + nl + "  elderly"
            If InStr(temp, ".I") > 0 Then output = output + nl + "  immunocompromised"
            If InStr(temp, ".D") > 0 Then output = output + nl + "  diabetics"
            If InStr(temp, ".X") > 0 Then output = output + nl + "  post-menopause"
            If InStr(temp, ".Y") > 0 Then output = output + nl + "  young adults"
            If InStr(temp, ".M") > 0 Then output = output + nl + "  nursing mothers"
            If InStr(temp, ".S") > 0 Then output = output + nl + "  post surgery patient"
            If InStr(temp, ".R") > 0 Then output = output + nl + "  radiation therapy patient"
            If InStr(temp, ".H") > 0 Then output = output + nl + "  chemotherapy patient"
            If InStr(temp, ".Q") > 0 Then output = output + nl + "  paraplegic"
            If InStr(temp, ".F") > 0 Then output = output + nl + "  postpartum"
            If InStr(temp, ".A") > 0 Then output = output + nl + "  alcohol history"
            If InStr(temp, ".K") > 0 Then output = output + nl + "  dialysis patient"
            If InStr(temp, ".L") > 0 Then output = output + nl + "  adolescent"
            If InStr(temp, ".U") > 0 Then output = output + nl + "  drug user"
            If InStr(temp, ".V") > 0 Then output = output + nl + "  patient with history of miscarriage"
        End If

        temp = GetFieldFromMain(elements(ptrisis), "21")
        If temp <> "" Then output = nl + nl + output + nl + nl + "Relevant to the following regions" + nl + nl + "  " + temp

        ' Fields 01 and 19 share one line. With both present it reads "   <01> , <19>"; with only
        ' one present it shows just that value.
        temp = GetFieldFromMain(elements(ptrisis), "01")
        temp2 = GetFieldFromMain(elements(ptrisis), "19")
        If temp <> "" Or temp2 <> "" Then
            line01 = "   " + temp
            If temp2 <> "" Then
                If temp <> "" Then
                    line01 = line01 + " , " + temp2
                Else
                    line01 = "   " + temp2
                End If
            End If
            output = nl + nl + output + nl + nl + "Typical age at presentation" + nl + nl + line01

        End If

        temp = GetFieldFromMain(elements(ptrisis), "06")
        If temp <> "" Then
            ' Strong indicators are translated but printed as one unsplit line, unlike the
            ' comma-split sections that follow.
            temp = TranslateDiagCode((temp))
            line01 = "   " + temp
            output = nl + nl + output + nl + nl + "Strong indicators" + nl + nl + line01
        End If

        Dim linex As String
        Dim j As Short
        temp = GetFieldFromMain(elements(ptrisis), "13")
        If temp <> "" Then
            temp = TranslateDiagCode((temp))
            output = nl + nl + output + nl + nl + "Likely present in acute cases" + nl
            linex = TranslateDiagCode(temp)

            ' One indented line is printed per parsed entry, and the loop stops at the first empty
            ' word slot.
            ParseUsingComma(temp)
            j = 1
            While word(j) <> ""
                line01 = "   " + word(j)
                output = output + nl + line01
                j = j + 1
            End While
        End If

        temp = GetFieldFromMain(elements(ptrisis), "14")
        If temp <> "" Then
            temp = TranslateDiagCode((temp))
            output = nl + nl + output + nl + nl + "Likely present in advanced cases" + nl
            linex = TranslateDiagCode(temp)

            ParseUsingComma(temp)
            j = 1
            While word(j) <> ""
                line01 = "   " + word(j)
                output = output + nl + line01
                j = j + 1
            End While
        End If

        linex = GetFieldFromMain(elements(ptrisis), "26")
        If linex <> "" Then
            output = nl + nl + output + nl + nl + "Typical presentation" + nl

            linex = TranslateDiagCode(linex)

            ParseUsingComma(linex)
            j = 1
            While word(j) <> ""
                line01 = "   " + word(j)
                output = output + nl + line01
                j = j + 1
            End While
        End If

        'patterns descriptions
        If patterns(ptrisis) <> "" Then
            output = nl + nl + output + nl + nl + "Possible presentation" + nl

            ' Pattern text is passed through TranslateDescription and then TranslateDiagCode
            ' before it is split.
            linex = TranslateDescription(patterns(ptrisis))
            linex = TranslateDiagCode(linex)

            ParseUsingComma(linex)
            j = 1
            While word(j) <> ""
                line01 = "   " + word(j)
                output = output + nl + line01
                j = j + 1
            End While
        End If

        ' Trim removes only spaces. The loop then strips the leading CR and LF pairs left by the
        ' section prefixes, and it runs only while the first character is a CR.
        output = Trim(output)
        Do While Left(output, 1) = vbCr
            If Left(output, 1) = vbCr Then output = Mid(output, 2, 32000)
            If Left(output, 1) = vbLf Then output = Mid(output, 2, 32000)
        Loop

        PreparePatternDisplay = output

    End Function


    ''' <summary>
    ''' Loads the Databank file into gdatabankworkrecords, one line per slot starting at index 1. A
    ''' non-empty first slot counts as already loaded, and the read is skipped. Any error after
    ''' opening jumps to nogo, which closes file 18 and keeps the lines read so far.
    ''' </summary>
    Public Sub LoadDatabaBankWordRecords()

        If gdatabankworkrecords(1) = "" Then
            Dim tempfolder As String
            tempfolder = gdrivetouse + gusenetdirectory + "\Databank"

            On Error GoTo nogo
            FileOpen(18, tempfolder, OpenMode.Input)
            Dim line01 As String
            Dim i As Short
            i = 1
            While Not EOF(18)
                line01 = LineInput(18)
                gdatabankworkrecords(i) = line01
                i = i + 1
            End While
            FileClose(18)
        End If
        Exit Sub
nogo:
        FileClose(18)
    End Sub

    ''' <summary>
    ''' Returns the trimmed value of a field in a Chr(1)-delimited record, or an empty string when
    ''' the id is absent, and also leaves it in fieldvalue. Example: for Chr(1)+"06
    ''' fever"+Chr(1)+"07 x" with id "06", the match is at 1. Mid from 4 skips the delimiter and the
    ''' two-character id, the text is cut at the next Chr(1), and the result trims to "fever".
    ''' </summary>
    Public Function GetFieldFromDiagnosis(usestr As String, fieldid As String) As String

        'point field character =
        fieldvalue = ""
        Dim tempstring As String
        tempstring = usestr

        fieldid = Chr(1) + fieldid

        Dim x1 As Short
        x1 = InStr(tempstring, fieldid)

        If x1 > 0 Then
            fieldvalue = Mid(tempstring, x1 + 3, 32000)
            x1 = InStr(fieldvalue, Chr(1))
            If x1 > 0 Then fieldvalue = Mid(fieldvalue, 1, x1 - 1)
            fieldvalue = Trim(fieldvalue)
        End If
        GetFieldFromDiagnosis = fieldvalue

    End Function

    ''' <summary>
    ''' Splits string1 at commas into word(1), word(2) and so on, trimming each piece, and sets
    ''' numberofwords to the piece count. It then drops one leading marker (- &lt; &gt; ^ = } {)
    ''' from each piece. Example: "-fever, &gt;cough" gives "fever" and "cough" with numberofwords
    ''' 2. An empty input still gives numberofwords 1.
    ''' </summary>
    Public Sub ParseStringQuick(string1 As String)

        Dim i As Short
        Dim j As Short


        Array.Clear(word, 0, word.Length)
        word(1) = string1
        j = InStr(word(1), ",")
        i = 1
        While j > 0
            ' Each pass moves the text after the first comma into the next slot, so the last slot
            ' always holds the comma-free remainder.
            word(i + 1) = Mid(word(i), j + 1, 32000)
            word(i) = Mid(word(i), 1, j - 1)
            word(i) = Trim(word(i))
            word(i + 1) = Trim(word(i + 1))
            i = i + 1
            j = InStr(word(i), ",")
        End While

        numberofwords = i
        i = 1
        ' Stops at the first empty piece, so in "a,,-b" the marker on "-b" is kept.
        While word(i) <> ""
            Dim temp1 As String
            temp1 = Left(word(i), 1)
            If temp1 = "-" Then word(i) = Mid(word(i), 2, 10000)
            If temp1 = "<" Then word(i) = Mid(word(i), 2, 10000)
            If temp1 = ">" Then word(i) = Mid(word(i), 2, 10000)
            If temp1 = "^" Then word(i) = Mid(word(i), 2, 10000)
            If temp1 = "=" Then word(i) = Mid(word(i), 2, 10000)
            If temp1 = "}" Then word(i) = Mid(word(i), 2, 10000)
            If temp1 = "{" Then word(i) = Mid(word(i), 2, 10000)
            i = i + 1
        End While

        word(600) = ""

    End Sub

    ''' <summary>
    ''' Wraps stringy into lines of at most length characters in word(1..numberofwords); the
    ''' returned string is always empty. A line ends at the first CR (or LF if there is no CR) when
    ''' it lies before position length. Otherwise it ends at length when the last character is . , :
    ''' or a line break, or else at the last space, comma or period. Example with length 10: "the
    ''' cat sat on the mat" gives "the cat", "sat on", "the mat".
    ''' </summary>
    Public Function PrintLinesBreak(ByRef stringy As String, ByRef length As Short) As String
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'finds return,newline,or punctuation to break at
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        'THIS IS A VERY IMPORTANT FUNCTION

        Array.Clear(word, 0, word.Length)

        Dim temp As String
        temp = ""

        fo = stringy
        If Len(fo) <= length Then
            word(1) = fo
            fn = 1

            numberofwords = fn
            PrintLinesBreak = temp
            Exit Function
        End If

        fn = 1
        fm = Len(fo)
        While fm > length
            fl = 0
            fk = InStr(fo, vbCr)
            If fk = 0 Then fk = InStr(fo, vbLf)
            ' The break character stays in the stored line, because Trim removes only spaces.
            If fk > 0 And fk < length Then 'force new line

                If fn < 601 Then
                    word(fn) = Mid(fo, 1, fk)
                    word(fn) = Trim(word(fn))
                    fn = fn + 1
                End If

                fo = Mid(fo, fk + 1, 10000)
                fo = LTrim(fo)
                fm = Len(fo)
                fl = 1

            End If
            ' This step runs only when no forced break was taken in this pass. Either way, the
            ' outer loop re-tests the shortened remainder.
            If fl = 0 Then

                'starting point = length
                fj = length

                fi = 0
                fh = Mid(fo, 1, length)
                If Right(fh, 1) = "." Or Right(fh, 1) = "," Or Right(fh, 1) = ":" Or Right(fh, 1) = vbCr Or Right(fh, 1) = vbLf Then
                    fi = 1
                End If

                If fi = 0 Then
                    'move backwards to the next blank or punctuation
                    fg = length
                    ' Walks left from position length to the nearest space, comma or period.
                    ' Reaching position 1 means there is no usable break, so the hard cut at
                    ' length stands.
                    While Mid(fh, fg, 1) <> " " And Mid(fh, fg, 1) <> "," And Mid(fh, fg, 1) <> "." And fg > 1
                        fg = fg - 1
                    End While
                    If fg > 1 And fj > 1 Then fj = fg
                End If

                fo = LTrim(fo)
                ' Lines beyond slot 600 are not stored, but the text is still consumed so the loop
                ' ends.
                If fn < 601 Then
                    word(fn) = Mid(fo, 1, fj)
                    word(fn) = Trim(word(fn))
                    fn = fn + 1
                End If

                fo = Mid(fo, fj + 1, 10000)
                fo = LTrim(fo)
                fm = Len(fo)

            End If
        End While

        ' The remainder, now no longer than length, becomes the final line, and fn counts it.
        fo = LTrim(fo)
        If fn < 601 Then
            word(fn) = fo
        End If

        numberofwords = fn


        PrintLinesBreak = temp

    End Function

    ''' <summary>
    ''' Uses the same lookup as GetFieldFromDiagnosis, but for Chr(2)-delimited records and values
    ''' of up to 60000 characters. The result also lands in fieldvalue.
    ''' </summary>
    Public Function GetFieldValueBrain(recordis As String, field As String) As String

        'point field character =
        fieldvalue = ""

        fq = recordis
        fp = Chr(2) + field

        fr = InStr(1, fq, fp)

        If fr > 0 Then
            fieldvalue = Mid(fq, fr + 3, 60000)
            fr = InStr(fieldvalue, Chr(2))
            If fr > 0 Then fieldvalue = Mid(fieldvalue, 1, fr - 1)
            fieldvalue = Trim(fieldvalue)
        End If

        GetFieldValueBrain = fieldvalue

    End Function


    ''' <summary>
    ''' Tallies candidate items for a comma-separated inquiry. For each gbrainmindarray record whose
    ''' translated field 06 contains an inquiry term, each comma item of field 08 is counted in
    ''' ginferon and ginferonmeasure, once per matching term. The tallies are then copied into the
    ''' saveit arrays and SortShortList is called.
    ''' </summary>
    Public Function Inferon002(callingroutine As String, inquiryis As String) As Short

        'answer is in word1,word2,word3,...
        'inquiryis is unmodified and can be rechecked if needed

        'caution inferon is big array
        Array.Clear(ginferon, 0, ginferon.Length)
        ' The tally search and the copy-out loop both stop at the first empty ginferon slot, so
        ' every result array must start cleared.
        Array.Clear(ginferonmeasure, 0, ginferonmeasure.Length)
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)


        temp1 = inquiryis
        temp1 = RemoveCRLF(temp1)
        temp1 = Trim(temp1)
        ParseUsingComma(temp1)

        Dim i As Short
        Dim i1 As Short
        i = 1
        ' Later duplicates are overwritten with "0", which the rebuild loop skips. For example,
        ' "cough,fever,cough" becomes cough, fever, 0.
        While word(i) <> ""
            If word(i) <> "0" Then
                Dim jj As Short
                jj = i + 1
                While word(jj) <> ""
                    If word(i) = word(jj) Then word(jj) = "0"
                    jj = jj + 1
                End While
            End If
            i = i + 1
        End While

        numberofwords = 0
        inquiryis = ""

        i1 = 1
        While word(i1) <> ""
            If word(i1) <> "0" Then
                If inquiryis = "" Then
                    inquiryis = word(i1)
                Else
                    inquiryis = inquiryis + "," + word(i1)
                End If
                numberofwords = numberofwords + 1
                ' Demographic terms are not counted, and a term that hits several keywords loses
                ' one per hit. For example, "female child" adds 1, then matches "male" and
                ' "child", for a net of -1.
                If InStr(word(i1), "male") > 0 Then numberofwords = numberofwords - 1
                If InStr(word(i1), "age ") > 0 Then numberofwords = numberofwords - 1
                If InStr(word(i1), "history of ") > 0 Then numberofwords = numberofwords - 1
                If InStr(word(i1), "child") > 0 Then numberofwords = numberofwords - 1
                If InStr(word(i1), "elderly") > 0 Then numberofwords = numberofwords - 1
                If InStr(word(i1), "adolescent") > 0 Then numberofwords = numberofwords - 1
                If InStr(word(i1), "baby") > 0 Then numberofwords = numberofwords - 1
                If InStr(word(i1), "neonate") > 0 Then numberofwords = numberofwords - 1
                If InStr(word(i1), "identical twin") > 0 Then numberofwords = numberofwords - 1
            End If
            i1 = i1 + 1
        End While

        Dim field02 As String
        Dim efieldvalue As String
        Dim i2 As Short
        Dim addon As Boolean

        Dim outputminn As Short

        Dim minnpt As Short
        Dim zzz As Short

        ' The terms are copied to saveword because the field 08 parsing below reuses word.
        Array.Clear(saveword, 0, saveword.Length)
        i1 = 1
        While word(i1) <> ""
            saveword(i1) = word(i1)
            i1 = i1 + 1
        End While
        zzz = 1

        i = 1
        While gbrainmindarray(i) <> "" And i < 5000

            field02 = GetFieldValueBrain((gbrainmindarray(i)), "06")

            If field02 <> "" Then
                field02 = TranslateDescription(field02)

                outputminn = 0
                i1 = 1
                While saveword(i1) <> ""
                    If InStr(field02, saveword(i1)) > 0 Then

                        outputminn = outputminn + 1

                        'symptom text
                        efieldvalue = GetFieldValueBrain((gbrainmindarray(i)), "08")
                        ' A matched record without field 08 only bumps ginferonmeasure(1).
                        If efieldvalue = "" Then
                            ginferonmeasure(1) = ginferonmeasure(1) + 1
                        End If


                        If efieldvalue <> "" Then
                            If outputminn >= minnpt Then
                                ParseUsingComma(efieldvalue)

                                addon = False

                                'increment measure for each matching question
                                i2 = 1
                                ' Each field 08 item either bumps the measure of its equal
                                ' ginferon entry or is appended at zzz with measure 1. This runs
                                ' once per matching term, so a record that matches two terms
                                ' counts its items twice.
                                While word(i2) <> ""
                                    addon = False
                                    Dim x1 As Short
                                    x1 = 1
                                    While ginferon(x1) <> ""
                                        If ginferon(x1) = word(i2) Then
                                            ginferonmeasure(x1) = ginferonmeasure(x1) + 1
                                            addon = True
                                        End If
                                        x1 = x1 + 1
                                    End While
                                    If addon = False Then
                                        ginferon(zzz) = word(i2)
                                        ginferonmeasure(zzz) = 1
                                        zzz = zzz + 1
                                    End If

                                    i2 = i2 + 1
                                End While
                            End If
                        End If
                    End If

                    i1 = i1 + 1
                End While

            End If

            i = i + 1
        End While

        ' Each collected item is copied out with saveitpat 1, its tally as saveitprob and its
        ' translated text as saveitkeysymp.
        i1 = 1
        While ginferon(i1) <> ""
            saveitpat(i1) = 1
            saveitprob(i1) = ginferonmeasure(i1)
            saveitkeysymp(i1) = TranslateDescription(ginferon(i1))
            i1 = i1 + 1
        End While
        ' gsavea1ptr ends one past the last filled slot, so it is 1 when nothing was collected.
        gsavea1ptr = i1


        SortShortList()

    End Function


End Module
