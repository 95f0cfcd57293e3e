' Loads the program's text data files into global arrays and provides helpers that read and prompt
' on that data. Most loaders pass each line through TranslateDescription, so the
' descodes1/descodes2 tables must be filled before they run. Records are read by locating a
' control character plus a two-character field id, with Chr(2) for main and category records and
' Chr(1) for patient data. Each loader sends any file error to its end label, so a failed read
' keeps whatever the arrays held or had partly loaded. ImproveFormat turns a matched symptom's
' directive string into a question or notice and sends it through DecideIfShowMessage, which
' shares modal-dialog flags and cached answers with it through globals.
Partial Module MainModule1

    ''''''' end data

    ''' begin functions


    Public Function GetFieldFromMain(recordis As String, requiredfield As String) As String
        Dim temp5 As String
        Static recordpos As Integer
        Static temp4 As String
        Static recordcopy As String
        Static temp3 As String
        temp4 = ""
        recordcopy = recordis
        temp5 = ""
        temp3 = Chr(2) + requiredfield
        recordpos = InStr(1, recordcopy, temp3)
        If recordpos > 0 Then
            ' The value starts three characters after the marker (Chr(2) plus a two-character id),
            ' so requiredfield is expected to be two characters long.
            temp4 = Mid(recordcopy, recordpos + 3, 60000)
            recordpos = InStr(temp4, Chr(2))
            If recordpos > 0 Then
                temp4 = Mid$(temp4, 1, recordpos - 1)
            End If
            temp4 = Trim(temp4)
            temp4 = TranslateDescription(temp4)
        End If
        temp5 = temp4
        Return temp5
    End Function
    ''' <summary>
    ''' Replaces every Chr(8) followed by a two-character code with the descodes2 entry whose
    ''' descodes1 entry ends in that code. For "A"+Chr(8)+"xyB", "xy" is looked up and the result is
    ''' "A" + match + "B". A code with no match is dropped together with its marker, and "" comes
    ''' back as "".
    ''' </summary>
    Public Function TranslateDescription(ByVal temp1 As String) As String
        Dim tempchar As String
        Dim tempfirst As String
        Dim templast As String
        Dim tempresult As String
        Dim counter1 As Integer
        Dim counter2 As Integer
        Dim codelength As Short
        Dim temp3 As String
        Dim tempdetect As Double
        Dim temp4 As String = ""
        If temp1 <> "" Then
            temp3 = temp1
            tempdetect = InStr(1, temp1, Chr(8))
            While tempdetect > 0
                tempfirst = Mid(temp3, 1, tempdetect - 1)
                tempchar = Mid(temp3, tempdetect + 1, 2)
                templast = Mid(temp3, tempdetect + 3, 100000)
                tempresult = ""
                counter1 = 1
                counter2 = 200
                ' Two indexes move in step, one from 1 and one from 200, and the search stops at
                ' the first match or once the second index passes maxdescode. If maxdescode is
                ' below 200 no entry is checked and each code becomes "".
                While (counter2 <= maxdescode And tempresult = "")
                    codelength = Len(descodes1(counter1))
                    If Mid(descodes1(counter1), codelength - 1, 2) = tempchar Then
                        tempresult = descodes2(counter1)
                    End If
                    codelength = Len(descodes1(counter2))
                    ' When both indexes match in the same pass, this later assignment wins, so the
                    ' entry from 200 upward takes precedence.
                    If Mid(descodes1(counter2), codelength - 1, 2) = tempchar Then
                        tempresult = descodes2(counter2)
                    End If
                    counter2 = counter2 + 1
                    counter1 = counter1 + 1
                End While
                temp3 = tempfirst + tempresult + templast
                ' The search restarts from the front of the rebuilt string, so a replacement that
                ' itself contains Chr(8) is expanded again.
                tempdetect = InStr(1, temp3, Chr(8))
            End While
            temp4 = temp3

        End If
        Return temp4
    End Function

    ''' <summary>
    ''' Splits a comma-separated line into the global arrays word and words2 from index 1 and sets
    ''' numberofwords. Results come only through these globals. Example: "a, b,c" gives word(1)="a",
    ''' word(2)="b", word(3)="c" and a count of 3. An empty line still gives a count of 1 with
    ''' word(1) empty.
    ''' </summary>
    Public Function ParseUsingComma(ByVal string1 As String) As Integer
        Static position1 As Integer
        Static length As Integer
        Static position As Integer
        Static tempstr As String
        string1 = Trim(string1)
        length = Len(string1)
        If length > 1 Then
            ' A carriage return in the next-to-last position marks a CR LF ending, and both
            ' characters are cut off.
            If Asc(Mid(string1, length - 1, 1)) = 13 Then
                string1 = Mid(string1, 1, length - 2)
            End If
        End If
        ' Both arrays are cleared so that fields from a longer earlier line do not survive.
        Array.Clear(word, 0, word.Length)
        Array.Clear(words2, 0, words2.Length)
        position = 1
        tempstr = string1
        position1 = InStr(1, tempstr, ",")
        While position1 <> 0
            word(position) = Mid$(tempstr, 1, position1 - 1)
            words2(position) = word(position)
            tempstr = Mid$(tempstr, position1 + 1, 10000)
            tempstr = Trim(tempstr)
            position = position + 1
            ' From the 149th field onward every further field overwrites slot 149, so the arrays
            ' are never indexed past it.
            If (position > 149) Then
                position = 149
            End If
            position1 = InStr(1, tempstr, ",")
        End While
        If tempstr <> "" Then
            If Mid(tempstr, 1, 1) = "," Then
                tempstr = Mid(tempstr, 2, 300)
            End If
            word(position) = tempstr
            words2(position) = tempstr
        End If
        position = position + 1
        word(150) = ""
        ' position is one past the last slot written, so subtracting one gives the field count. A
        ' trailing comma ("a,") still counts an empty last field, giving 2.
        numberofwords = position - 1
    End Function
    ''' <summary>
    ''' Loads only while the first slot is empty, so the file and the derived records are added
    ''' once. File lines fill from index 1, and records built from illness come after them.
    ''' </summary>
    Sub oldOpenBrainMindData()
        Dim index1 As Short
        Dim index2 As Short
        Dim diseasecategory As String
        Dim filename1 As String

        If gbrainmindarray(1) = "" Then
            filename1 = gdrivetouse & "\" & gusenetdirectory & "\BrainMindData"
            ' Any error, including a missing file, jumps to the exit and leaves the array partly
            ' filled.
            On Error GoTo terminate
            index2 = 1
            FileOpen(72, filename1, OpenMode.Input)
            Do While EOF(72) = False
                gbrainmindarray(index2) = LineInput(72)
                index2 = index2 + 1
                If index2 > 4999 Then
                    index2 = 4999
                End If
            Loop
            FileClose(72)

            index1 = 1
            ' Walks illness until its first empty entry and picks those whose category field in
            ' the matching elements record contains "BRAIN" in any case.
            Do While illness(index1) <> ""
                diseasecategory = UCase(GetDiseaseCategory(elements(index1)))
                If InStr(diseasecategory, "BRAIN") > 0 Then
                    ' Builds a record in the same Chr(2) field layout that GetFieldFromMain reads,
                    ' with the name under id "15" and the pattern under id "07".
                    gbrainmindarray(index2) = Chr(2) + "15" + TranslateDescription(illness(index1)) + Chr(2) + "07" + gxlatedpattern(index1)
                    MsgBox(gbrainmindarray(index2))
                    index2 = index2 + 1
                    If index2 > 4999 Then
                        index2 = 4999
                    End If
                End If
                index1 = index1 + 1
            Loop
        End If
terminate:
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reloads the help records on every call. ghelpnext ends one past the last stored record, or
    ''' stays 0 if the file cannot be opened.
    ''' </summary>
    Public Sub OpenHelpFile()
        Static filename1 As String
        Static counter3 As Short

        Array.Clear(ghelprecords, 0, ghelprecords.Length)
        ghelpnext = 0
        filename1 = gdrivetouse & gusenetdirectory & "\HelpFile"
        On Error GoTo terminate
        ' Closing file number 62 first lets a repeated call reopen it without a "file already
        ' open" error.
        FileClose(62)
        FileOpen(62, filename1, OpenMode.Input)
        counter3 = 1
        Do While EOF(62) = False
            ghelprecords(counter3) = LineInput(62)
            ghelprecords(counter3) = TranslateDescription(ghelprecords(counter3))
            ' The index only moves on a non-empty expanded line, so blank lines are overwritten by
            ' the next line and leave no gaps.
            If ghelprecords(counter3) <> "" Then
                counter3 = counter3 + 1
            End If
            ' Slot 500 is the ceiling, and once it is reached each further line overwrites it.
            If counter3 > 500 Then
                counter3 = 500
            End If
        Loop
        ghelpnext = counter3
        FileClose(62)
terminate:
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reads the symptoms file only once. symptomsfileopened is set to 1 only after a full read, so
    ''' a failed read is tried again on the next call.
    ''' </summary>
    Public Sub ReadSymptomsFile()
        Static symptomsfile As String
        Static counter6 As Short
        Static temp3 As String
        If symptomsfileopened <> 1 Then
            symptomsfile = gdrivetouse & gusenetdirectory & "\" & gsymptomsfilename
            On Error GoTo terminate
            FileClose(74)
            FileOpen(74, symptomsfile, OpenMode.Input)
            counter6 = 1
            Do While EOF(74) = False
                temp3 = LineInput(74)
                ' Blank lines and lines from 20000 onward are skipped but still advance the
                ' counter. Their slots keep earlier contents, and gmaxsymptomsinlist counts every
                ' line read.
                If temp3 <> "" And counter6 < 20000 Then
                    symptomsarray(counter6) = temp3
                    symptomsarray(counter6) = TranslateDescription(symptomsarray(counter6))
                End If
                counter6 = counter6 + 1
            Loop
            gmaxsymptomsinlist = counter6 - 1
            FileClose(74)
            symptomsfileopened = 1
        End If
terminate:
    End Sub
    ''' <summary>
    ''' grulefileopen stays 0 while loading and becomes 2 only after the whole file has been read,
    ''' so callers can tell a failed or partial load from a complete one.
    ''' </summary>
    Public Sub LoadRuleFile()
        Static rulefilenew As String
        Static counter1 As Short

        grulefileopen = 0
        rulefilenew = gdrivetouse & gusenetdirectory & "\Rules"
        On Error GoTo terminate
        FileClose(51)
        FileOpen(51, rulefilenew, OpenMode.Input)
        counter1 = 1
        Do While EOF(51) = False
            DecisionLaws(counter1) = LineInput(51)
            DecisionLaws(counter1) = TranslateDescription(DecisionLaws(counter1))
            counter1 = counter1 + 1
        Loop
        ' Two empty entries follow the last rule, giving loops that stop at the first empty entry
        ' a terminator.
        DecisionLaws(counter1) = ""
        glastdecisionlaw = counter1 - 1
        DecisionLaws(counter1 + 1) = ""
        grulefileopen = 2
        FileClose(51)
terminate:

    End Sub
    ''' <summary>
    ''' Clears every patient-condition flag, for use before a new patient's details are applied.
    ''' </summary>
    Public Sub ResetGlobalPatientData()
        gpatientispregnant = False
        gpatientisaman = False
        gpatientisawoman = False
        gpatientisdiabetic = False
        gpatientisaneonate = False
        gpatientisababy = False
        gpatientisachild = False
        gpatientiselderly = False
        gsuddenonset = False
        gcouldbeabite = False
        gpossiblydrugreaction = False
        grecentsurgery = False
        gpatienthasreducedimmunity = False
    End Sub
    Public Sub OpenPatientData()
        Dim patientdatafile As String
        Dim temp1 As String
        Dim counter3 As Short

        patientdatafile = gdrivetouse & gusenetdirectory & "\PatientData"
        On Error GoTo terminate
        FileClose(22)
        FileOpen(22, patientdatafile, OpenMode.Input)
        ' Cleared once the file is open, so records a shorter file no longer holds are not kept.
        Array.Clear(gpatientdata, 0, gpatientdata.Length)
        counter3 = 1
        Do While EOF(22) = False
            temp1 = LineInput(22)
            temp1 = TranslateDescription(temp1)
            gpatientdata(counter3) = temp1
            counter3 = counter3 + 1
        Loop
        FileClose(22)
terminate:

    End Sub
    ''' <summary>
    ''' Stores the lines as read, without TranslateDescription and without clearing the array, so
    ''' entries beyond a shorter file's length remain from earlier loads.
    ''' </summary>
    Public Sub OpenDiscernedFromDescription()
        Dim patientdatafile As String
        Dim temp1 As String
        Dim counter3 As Short

        patientdatafile = gdrivetouse & gusenetdirectory & "\DiscernedDescription"
        On Error GoTo terminate
        FileClose(23)
        FileOpen(23, patientdatafile, OpenMode.Input)
        counter3 = 1
        Do While EOF(23) = False
            temp1 = LineInput(23)
            gkeysympsfromdescription(counter3) = temp1
            counter3 = counter3 + 1
        Loop
        FileClose(23)

terminate:

    End Sub

    ''' <summary>
    ''' Loads the table only while its first slot is empty. The error path empties the table again,
    ''' so a failed load is retried on the next call.
    ''' </summary>
    Public Sub LoadCatAssTable()
        Dim position1 As Short
        Dim filename2 As String
        If CatAssTable1(1) = "" Then
            Array.Clear(CatAssTable1, 0, CatAssTable1.Length)
            On Error GoTo terminate
            filename2 = gdrivetouse & gusenetdirectory & "\CatSympAss"
            FileOpen(55, filename2, OpenMode.Input)
            position1 = 1
            Do While EOF(55) = False
                CatAssTable1(position1) = LineInput(55)
                CatAssTable1(position1) = TranslateDescription(CatAssTable1(position1))
                position1 = position1 + 1
            Loop
            FileClose(55)
        End If
        Exit Sub
terminate:
        FileClose(55)
        Array.Clear(CatAssTable1, 0, CatAssTable1.Length)
    End Sub
    ''' <summary>
    ''' Reads a field from a stored patient record, where fields begin with Chr(1) and a
    ''' two-character id and the value starts three characters after the marker. The result is also
    ''' left in the shared variable fieldvalue, and is "" when the id is absent.
    ''' </summary>
    Public Function GetFieldValuePatientData(ByVal recordptr As Short, ByVal fieldid As String) As String
        Dim locateposition As Short
        Dim recordto As String
        fieldvalue = ""
        recordto = gpatientdata(recordptr)
        ' Records were already expanded when OpenPatientData loaded them, so this second pass
        ' changes only text that still contains Chr(8).
        recordto = TranslateDescription(recordto)
        fieldid = Chr(1) + fieldid
        locateposition = InStr(recordto, fieldid)
        If locateposition > 0 Then
            fieldvalue = Mid(recordto, locateposition + 3, 32000)
            locateposition = InStr(fieldvalue, Chr(1))
            If locateposition > 0 Then
                fieldvalue = Mid(fieldvalue, 1, locateposition - 1)
            End If
            fieldvalue = Trim(fieldvalue)
        End If
        Return fieldvalue
    End Function


    ''' <summary>
    ''' Returns the display name for a symptom keyword and may run a question or notice stored with
    ''' it. Keywords containing "(group)" come back unchanged. A keyword with no match in
    ''' CombinedSymptoms keeps its own text and uses entry 0 of CombinedSymptomsQuestion.
    ''' </summary>
    Public Function ImproveFormat(ByVal keywordis As String) As String
        Dim temp1 As Integer
        Dim askposition As Integer
        Dim closeposition As Integer
        Dim includeposition As Integer
        Dim informposition As Integer
        Dim groupposition As Integer
        Dim counter11 As Short
        Dim whichone As Integer

        Dim lookingfor As String
        Dim tempais As String = ""
        groupposition = InStr(keywordis, "(group)")
        If groupposition > 0 Then
            ImproveFormat = keywordis
            Exit Function
        End If
        lookingfor = keywordis
        counter11 = 1
        whichone = 0
        ' Matching is exact and case-sensitive, and the scan stops at the first match or at the
        ' first empty entry.
        While CombinedSymptoms(counter11) <> "" And whichone = 0
            If keywordis = CombinedSymptoms(counter11) Then
                tempais = CombinedSymptomsProperName(counter11)
                whichone = counter11
            End If
            counter11 = counter11 + 1
        End While
        If tempais = "" Then
            tempais = lookingfor
        End If
        If CombinedSymptomsQuestion(whichone) = "" Then
            ImproveFormat = tempais
            Exit Function
        End If
        Dim temp11 As String
        ' The directives are searched in an uppercased copy, so their spelling is
        ' case-insensitive. Bracket text is still cut from the original string, which keeps its
        ' case, and positions line up because UCase keeps the length.
        temp11 = UCase(CombinedSymptomsQuestion(whichone))

        informposition = InStr(UCase(temp11), "&INFORM[")
        If informposition = 0 Then
            informposition = InStr(UCase(temp11), "&INFORM [")
        End If

        askposition = InStr(UCase(temp11), "&ASK[")
        If askposition = 0 Then
            askposition = InStr(UCase(temp11), "&ASK [")
        End If

        includeposition = InStr(UCase(temp11), "&IFYESINCLUDE")

        If askposition = 0 And informposition = 0 And includeposition = 0 Then
            ImproveFormat = tempais
            Exit Function
        End If
        If (gallowquestions = False) Then
            ImproveFormat = tempais
            Exit Function
        End If
        Dim temp9 As String
        Dim tempquestion As String
        ImproveFormat = tempais
        ' In maintenance mode the name is returned without any prompt.
        If gmaintenancemode = True Then
            Exit Function
        End If


        ' Only one directive runs: IFYESINCLUDE first, then INFORM, then ASK.
        If includeposition > 0 Then
            temp1 = InStr(CombinedSymptomsQuestion(whichone), "[")
            If temp1 <> 0 Then
                Dim secondpart As String
                secondpart = Mid(CombinedSymptomsQuestion(whichone), temp1 + 1, 32000)
                temp1 = InStr(secondpart, "]")
                If temp1 <> 0 Then
                    secondpart = Mid(secondpart, 1, temp1 - 1)
                    ' The first bracket holds a term. When the original inquiry lacks it, the
                    ' second bracket's text is asked as a yes/no question. Example:
                    ' "&IFYESINCLUDE[fever][Do you have a fever?]" asks about the fever and, on
                    ' "YES", returns name + ",fever".
                    temp1 = InStr(goriginalinquiry, secondpart)
                    If temp1 = 0 Then
                        temp1 = InStr(UCase(CombinedSymptomsQuestion(whichone)), "[")
                        If temp1 <> 0 Then
                            closeposition = InStr(UCase(CombinedSymptomsQuestion(whichone)), "]")
                            If closeposition <> 0 Then
                                temp9 = Mid(CombinedSymptomsQuestion(whichone), closeposition + 1, 320000)
                                temp9 = Trim(temp9)
                                temp1 = InStr(temp9, "]")
                                If temp1 <> 0 Then
                                    temp9 = Mid(temp9, 1, temp1 - 1)
                                    temp1 = InStr(temp9, "[")
                                    If temp1 <> 0 Then
                                        temp9 = Mid(temp9, temp1 + 1, 32000)
                                        glisamsgaskyesorno = True
                                        glisamsgquestion = temp9
                                        glisamsginformifyes = ""
                                        DecideIfShowMessage("")
                                        If glisamsgreplyis = "YES" Then
                                            ImproveFormat = tempais + "," + secondpart
                                        End If

                                    End If
                                End If
                            End If

                        End If
                    End If
                End If
            End If
        ElseIf informposition > 0 Then
            temp1 = InStr(UCase(CombinedSymptomsQuestion(whichone)), "[")
            If temp1 <> 0 Then
                closeposition = InStr(UCase(CombinedSymptomsQuestion(whichone)), "]")
                If closeposition <> 0 Then
                    ' Takes the text between the first "[" and the first "]".
                    tempquestion = Mid(CombinedSymptomsQuestion(whichone), temp1 + 1, closeposition - temp1 - 1)
                    DecideIfShowMessage(tempquestion)
                    ImproveFormat = tempais
                End If
            End If
        ElseIf askposition > 0 Then
            temp1 = InStr(UCase(CombinedSymptomsQuestion(whichone)), "[")
            If temp1 <> 0 Then
                closeposition = InStr(UCase(CombinedSymptomsQuestion(whichone)), "]")
                If closeposition <> 0 Then
                    tempquestion = Mid(CombinedSymptomsQuestion(whichone), temp1 + 1, closeposition - temp1 - 1)
                    temp1 = InStr(UCase(CombinedSymptomsQuestion(whichone)), "IFYESADVISE[")
                    If temp1 <> 0 Then
                        Dim tempinform As String
                        ' 12 is the length of "IFYESADVISE[", so the advice text starts just after
                        ' that bracket. Without an IFYESADVISE part, no question is asked.
                        tempinform = Mid(CombinedSymptomsQuestion(whichone), temp1 + 12, 3200)
                        temp1 = InStr(tempinform, "]")
                        If temp1 <> 0 Then
                            tempinform = Mid(tempinform, 1, temp1 - 1)
                            glisamsgaskyesorno = True
                            glisamsgquestion = tempquestion
                            glisamsginformifyes = tempinform
                            DecideIfShowMessage(tempquestion)
                        End If
                    End If
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Returns the expanded value of field "04" in a Chr(2)-delimited record, or "" when it is
    ''' absent. Unlike GetFieldFromMain, the value is not trimmed.
    ''' </summary>
    Public Function GetDiseaseCategory(ByVal recordis As String) As String
        Dim temp6 As String
        Static tempposition As Short
        Static temp5 As String

        temp6 = ""
        temp5 = ""
        tempposition = InStr(recordis, Chr(2) + "04")

        If tempposition > 0 Then
            temp5 = Mid(recordis, tempposition + 3, 32000)
            tempposition = InStr(temp5, Chr(2))
            If tempposition > 0 Then
                temp5 = Mid$(temp5, 1, tempposition - 1)
            End If
            temp5 = TranslateDescription(temp5)
        End If
        temp6 = temp5
        Return temp6
    End Function

    ''' <summary>
    ''' Decides whether to show a message or question in the modal MessageBoxOur and always returns
    ''' "". galreadydsiplayedmodal blocks a second dialog while one is open. globalsavetemp1 holds
    ''' the current text during ShowDialog, which stops the same text from being shown again
    ''' re-entrantly.
    ''' </summary>
    Public Function DecideIfShowMessage(ByVal msgis As String) As String
        Dim donotshowit As Boolean
        Dim counter21 As Short

        glisadecidemessage = False
        DecideIfShowMessage = ""
        donotshowit = False
        If Not lisadonotshowmessage(1) = "" Then
            counter21 = 1
            ' Messages in the suppression list are not shown. The list is read up to its first
            ' empty entry, and at most 499 entries.
            Do While (lisadonotshowmessage(counter21) <> "" And counter21 < 500)
                If lisadonotshowmessage(counter21) = msgis Then
                    donotshowit = True
                End If
                counter21 = counter21 + 1
            Loop
        End If


        ' Compulsory messages are shown even when gallowmessages is off, as long as they are not
        ' suppressed.
        If gcompulsorymessage = True And donotshowit = False And galreadydsiplayedmodal = False And Not msgis = globalsavetemp1 Then
            galreadydsiplayedmodal = True
            globalsavetemp1 = msgis
            glisadecidemessage = True
            MessageBoxOur.ShowDialog()
            globalsavetemp1 = ""
            galreadydsiplayedmodal = False
            Exit Function
        End If

        If glisamsgaskyesorno = True Then
            counter21 = 1
            ' An answer cached in lisaquestions/lisaresponses is reused without a dialog, and the
            ' pending question is cleared.
            Do While (lisaquestions(counter21) <> "" And counter21 < 100)
                If lisaquestions(counter21) = glisamsgquestion Then
                    glisamsgreplyis = lisaresponses(counter21)
                    glisamsgquestion = ""
                    glisamsgaskyesorno = False
                    Exit Function
                End If
                counter21 = counter21 + 1
            Loop
            If gallowquestions = True Then
                galreadydsiplayedmodal = True
                globalsavetemp1 = glisamsgquestion
                glisadecidemessage = True
                MessageBoxOur.ShowDialog()
                globalsavetemp1 = ""
                galreadydsiplayedmodal = False
                Exit Function
            End If
            Exit Function
        End If

        ' The two blocks differ only in gmessagefromrules, so whichever value it has, a non-empty,
        ' allowed and unsuppressed message reaches the same dialog.
        If gmessagefromrules = True And msgis <> "" And gallowmessages = True And donotshowit = False And galreadydsiplayedmodal = False And gallowmessages = True And Not msgis = globalsavetemp1 Then
            galreadydsiplayedmodal = True
            globalsavetemp1 = msgis
            glisadecidemessage = True
            MessageBoxOur.ShowDialog()
            globalsavetemp1 = ""
            galreadydsiplayedmodal = False
        End If
        If gmessagefromrules = False And msgis <> "" And gallowmessages = True And donotshowit = False And galreadydsiplayedmodal = False And gallowmessages = True And Not msgis = globalsavetemp1 Then
            galreadydsiplayedmodal = True
            globalsavetemp1 = msgis
            glisadecidemessage = True
            MessageBoxOur.ShowDialog()
            globalsavetemp1 = ""
            galreadydsiplayedmodal = False
        End If
    End Function

    ''' <summary>
    ''' Turns every comma followed by a space into a plain comma and repeats until none is left. A
    ''' run of spaces therefore collapses: "a,  b" becomes "a, b" and then "a,b".
    ''' </summary>
    Public Function RemoveSpaceBeforeComma(ByVal temp1 As String) As String
        Static removespace As Integer
        removespace = InStr(1, temp1, ", ")
        Do While removespace > 0
            temp1 = Mid$(temp1, 1, removespace - 1) & "," & Mid$(temp1, removespace + 2, 32000)
            removespace = InStr(1, temp1, ", ")
        Loop
        Return temp1
    End Function
End Module
