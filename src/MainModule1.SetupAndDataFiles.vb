' Holds the setup, text-coding and data-file routines of the main module, all working through
' module-level globals and fixed file numbers. LoadSetupFile and SaveSetupFile read and write the
' same seventeen lines of the SetupFile in the same order, and the computer name goes through a
' matching two-character code in each direction. EncodePattern sends a comma-separated pattern
' through ParseUsingComma, WordAnalysisSubs and GetCode, turning each term into a short code. The
' Procedures and Drugs files are loaded once into arrays, and loadcriticalsymptoms fills the
' critical array with warning text whose spelling depends on gusaversion, so the setup file should
' be loaded first.
Partial Module MainModule1


    ''' <summary>
    ''' Fills critical(1) to critical(75) with fixed warning text. Where gusaversion is 1, a second
    ''' assignment overwrites an entry with the alternate spelling, so the flag must already hold
    ''' its final value when this runs.
    ''' </summary>
    Sub loadcriticalsymptoms()
        critical(1) = "If your instinct tells you to seek emergency care, then do so. If your instinct tells you to call an ambulance, then do so. Otherwise, at least these symptoms require immediate or urgent medical care at a hospital emergency ward:"
        critical(2) = "- profuse bleeding from cuts or wounds"
        critical(3) = "- crushing chest pain especially when radiating down arm"
        critical(4) = "- puncture wounds - stab injuries from pointed objects (little bleeding may be seen externally because internal bleeding may begin)"
        critical(5) = "- large bruising"
        critical(6) = "- amputation (loss of finger, limb, any body part)"
        critical(7) = "- burns which begin to blister, or smoke inhalation causing breathing difficulties"
        critical(8) = "- breaks and sprains and fractures"
        critical(9) = "- multiple injuries"
        critical(10) = "- head injury after which disorientation is experienced (or loss of consciousness or a seizure, or difficulty moving or talking or thinking)"
        critical(11) = "- neck injuries causing loss of taste, pain in the neck or 'electric' sensations in arm, or difficulty moving or feeling"
        critical(12) = "- chest injury not caused by accident or injury"
        critical(13) = "- breathing difficulty"
        critical(14) = "- loss of taste, abdominal pain (especially if you have peptic ulcers)"
        critical(15) = "- acute pain in the side"
        critical(16) = "- back pain after a fall or injury or accident"
        critical(17) = "- sudden and unexpected pain in the groin"
        critical(18) = "- partial weakness or numbness (usually in one side of the body) especially when it is sudden"
        critical(19) = "- loss of consciousness for whatever reason"
        critical(20) = "- convulsions, fits, seizures"
        critical(21) = "- sudden, unexpected, loss of taste, headaches ('the worst headache of my life')"
        critical(22) = "- violent, suicidal and delusional behaviour"
        ' Overwrites the line just set, so only the selected spelling remains.
        If gusaversion = 1 Then critical(22) = "- violent, suicidal and delusional behavior"
        critical(23) = "- extreme allergic reaction (after eating a meal, after receiving an injection, after taking medication, after an insect sting)"
        critical(24) = "- loss of taste, rash or hives (particularly if you are using a new medication)"
        critical(25) = "- red, blistering skin not caused by sunburn"
        critical(26) = "- bites from snakes, dangerous spiders, raccoon, dog, or even another person"
        critical(27) = "- poisoning"
        critical(28) = "- drug overdose"
        critical(29) = "- internal bleeding (weak or rapid pulse, pale skin, cool or moist skin, altered consciousness such as drowsiness or confusion, any loss of consciousness)"
        critical(30) = "- if pregnant and there is bleeding, abdominal pain in the lower abdomen, strong contractions, "
        critical(31) = " labour pains"
        If gusaversion = 1 Then critical(31) = " labor pains"
        critical(32) = "- fever when over 40.5 C (105 F) and a doctor can not be reached"
        critical(33) = "- intense and persistent flu-like symptoms"
        critical(34) = "- alcohol related symptoms - loss of taste, intoxication, seizures, delirium tremens"
        ' Copies the opening advice, so critical(1) must be assigned before this line.
        critical(35) = critical(1)
        critical(36) = "- wheezing or respiratory distress"
        critical(37) = "- extremely rapid heartbeat"
        critical(38) = "- severe pain in the right lower abdomen"
        critical(39) = "- blood in stool or vomit"
        critical(40) = "- any injury to the eye"
        critical(41) = "- loss of whole, permanent adult tooth, including root and shaft (place tooth in cheek in older child, in milk for younger, has to be reimplanted within 30 minutes by doctor)"
        critical(42) = "- hives, swelling, flushing or respiratory distress which erupts after eating, receiving an injection, or after an insect sting"
        critical(43) = "- complications relating to an early illness such as as sickle-cell anaemia, persistent cough, cystic fibrosis, diabetes or endocrine disease"
        If gusaversion = 1 Then critical(43) = "- complications relating to an early illness such as as sickle-cell anemia, persistent cough, cystic fibrosis, diabetes or endocrine disease"
        critical(44) = "- thoughts of suicide or violent behaviour (even in child as young as seven)"
        If gusaversion = 1 Then critical(44) = "- thoughts of suicide or violent behavior (even in child as young as seven)"
        ' Builds on critical(1), giving the elderly note followed by the same opening advice in
        ' one entry.
        critical(45) = "- poisoning"
        critical(46) = "Symptoms for which urgent medical care by a doctor are required:"
        critical(47) = "- fever in infants"
        critical(48) = "- loss of taste, persistent headache especially when accompanied by fever and neck pain"
        critical(49) = "- loss of taste, persistent vomiting or diarrhoea"
        If gusaversion = 1 Then critical(49) = "- loss of taste, persistent vomiting or diarrhea"
        critical(50) = "- a fall or accident resulting in extreme swelling"
        critical(51) = "- seizure"
        critical(52) = "- weakness with inability to take fluids or urinate"
        critical(53) = "- long, deep or dirty wounds or lacerations"
        critical(54) = "(in this context the elderly especially means over 75 years old, but many people over 65 can be 'elderly'). " + critical(1)
        critical(55) = "- confusion"
        critical(56) = "- lethargy or feeling of sickness"
        critical(57) = "- low-grade fever"
        critical(58) = "- dificult or rapid breathing"
        critical(59) = "- mild abdominal discomfort"
        critical(60) = "- sudden severe change in mental or physical status that is not immediately corrected and cannot be easily explained: sudden dizziness, stomach pain, confusion, fever, or trembling"
        critical(61) = "- fever above 38.8 C (102 F)"
        critical(62) = "- and as for 'adult critical symptoms'"
        critical(63) = "Any elderly person who has a fall must be checked by a doctor even when there are no bruises because a heart attack or a stroke often causes a fall in the elderly"
        critical(64) = "The following symptoms must be reported immediately to a doctor"
        critical(65) = "- persistent headaches (or severe or frequent)"
        critical(66) = "- persistent nausea and vomiting (especially beyond first trimester or when severe at anytime)"
        critical(67) = "- dizziness"
        critical(68) = "- disturbances of vision (eg. blurring, double vision, or spots)"
        critical(69) = "- pain or cramps in the lower abdomen (or severe or unusual pain in the abdomen)"
        critical(70) = "- contractions (or muscular irritability or convulsions)"
        critical(71) = "- vaginal bleeding"
        critical(72) = "- leakage of amniotic fluid (breaking of waters) or absence of fetal movement after quickening"
        critical(73) = "- swelling of the hands or feet (or face, fingers, or sacrum)"
        critical(74) = "- reduced or increased urine production"
        ' The spelling is chosen first so that one string concatenation can serve both spelling
        ' settings.
        Dim temp As String = "diarrhoea"
        If gusaversion = 1 Then temp = "diarrhea"
        critical(75) = "- any illness or infection (signs of infection: chills, fever, burning on urination, " + temp + ")"
    End Sub

    ''' <summary>
    ''' Reads the SetupFile from the network directory into the setup globals and rebuilds the
    ''' installed computer name from its encoded line. Any error jumps to the end, leaving
    ''' gsetupfileexists False.
    ''' </summary>
    Sub LoadSetupFile()
        Dim inchar As String, inchar2 As String, temp1 As String, cb As String
        ' Cleared first so that a missing or unreadable file reports the setup as absent.
        gsetupfileexists = False
        On Error GoTo leavesubnow
        Dim temp2 As String = gdrivetouse + gusenetdirectory + "\SetupFile"
        FileOpen(62, temp2, OpenMode.Input)
        ' Input reads one delimited field, while the LineInput calls below take the whole line, so
        ' text containing commas stays in one value. The field order must match the PrintLine
        ' order in SaveSetupFile.
        Input(62, gactiveversionflag)
        Input(62, gmonthlastactivationcodeinput)
        Input(62, gyearlastactivationcodeinput)
        Input(62, ggoriginalcode)
        Input(62, gusaversion)
        versionnumber = LineInput(62)
        Input(62, ghelpenabled)
        gsavedinquiry = LineInput(62)
        gcountry = LineInput(62)
        Input(62, grequiredmatches)
        Input(62, gemailaddress)
        gclientname = LineInput(62)
        ' Holds the computer name as encoded by SaveSetupFile, two leading marker characters
        ' followed by two characters per original character.
        Dim Passwordline As String = LineInput(62)
        Input(62, glastactivationcodeinputyear)
        Input(62, inchar)
        ' Any text other than exactly False counts as True, so an odd value turns the option on
        ' rather than off.
        If inchar = "False" Then
            guseuserrules = False
        Else
            guseuserrules = True
        End If
        Input(62, inchar)
        If inchar = "False" Then
            gallowquestions = False
        Else
            gallowquestions = True
        End If
        Input(62, inchar)
        If inchar = "False" Then
            gallowmessages = False
        Else
            gallowmessages = True
        End If
        ' Set before decoding, so a failure inside the decode loop still leaves the flag True.
        gsetupfileexists = True
        ' Drops the two marker characters that SaveSetupFile puts at the front.
        Passwordline = Mid(Passwordline, 3, 32000)
        ' Walks the line two characters at a time. For example, the name Ab4 is stored as 01 9b
        ' 94, and these decode to A, b and 4, giving Ab4 again.
        For ca As Integer = 1 To Len(Passwordline) Step 2
            Dim itisdone As Boolean = False
            inchar = Mid(Passwordline, ca, 1)
            inchar2 = Mid(Passwordline, ca + 1, 1)
            cb = Mid(Passwordline, ca, 2)
            ' Tested first so that a pair starting with 9 always yields its second character as it
            ' is, and never goes through the number table.
            If inchar = "9" Then
                temp1 = temp1 + inchar2
                itisdone = True
            End If
            ' Each later test is skipped once a pair has been decoded, so a pair produces at most
            ' one character. A pair matching no entry adds nothing.
            If itisdone = False And cb = "01" Then
                temp1 = temp1 + "A"
                itisdone = True
            End If
            If itisdone = False And cb = "02" Then
                temp1 = temp1 + "a"
                itisdone = True
            End If
            If itisdone = False And cb = "03" Then
                temp1 = temp1 + "C"
                itisdone = True
            End If
            If itisdone = False And cb = "04" Then
                temp1 = temp1 + "c"
                itisdone = True
            End If
            If itisdone = False And cb = "05" Then
                temp1 = temp1 + "E"
                itisdone = True
            End If
            If itisdone = False And cb = "06" Then
                temp1 = temp1 + "e"
                itisdone = True
            End If
            If itisdone = False And cb = "07" Then
                temp1 = temp1 + "G"
                itisdone = True
            End If
            If itisdone = False And cb = "08" Then
                temp1 = temp1 + "g"
                itisdone = True
            End If
            If itisdone = False And cb = "09" Then
                temp1 = temp1 + "M"
                itisdone = True
            End If
            If itisdone = False And cb = "10" Then
                temp1 = temp1 + "m"
                itisdone = True
            End If
            If itisdone = False And cb = "11" Then
                temp1 = temp1 + "P"
                itisdone = True
            End If
            If itisdone = False And cb = "12" Then
                temp1 = temp1 + "p"
                itisdone = True
            End If
            If itisdone = False And cb = "13" Then
                temp1 = temp1 + "W"
                itisdone = True
            End If
            If itisdone = False And cb = "14" Then
                temp1 = temp1 + "w"
                itisdone = True
            End If
            If itisdone = False And cb = "15" Then
                temp1 = temp1 + "1"
                itisdone = True
            End If
            If itisdone = False And cb = "16" Then
                temp1 = temp1 + "2"
                itisdone = True
            End If
            If itisdone = False And cb = "17" Then
                temp1 = temp1 + "3"
                itisdone = True
            End If
            If itisdone = False And cb = "18" Then
                temp1 = temp1 + "Z"
                itisdone = True
            End If
            If itisdone = False And cb = "19" Then
                temp1 = temp1 + "z"
                itisdone = True
            End If
            If itisdone = False And cb = "20" Then
                temp1 = temp1 + "5"
                itisdone = True
            End If
            If itisdone = False And cb = "21" Then
                temp1 = temp1 + "7"
                itisdone = True
            End If
            If itisdone = False And cb = "22" Then
                temp1 = temp1 + "9"
                itisdone = True
            End If
            If itisdone = False And cb = "23" Then
                temp1 = temp1 + "K"
                itisdone = True
            End If
            ' The code 32 sits out of numeric order here, but it mirrors the k mapping in
            ' SaveSetupFile.
            If itisdone = False And cb = "32" Then
                temp1 = temp1 + "k"
                itisdone = True
            End If
            If itisdone = False And cb = "24" Then
                temp1 = temp1 + "O"
                itisdone = True
            End If
            If itisdone = False And cb = "25" Then
                temp1 = temp1 + "o"
                itisdone = True
            End If
            If itisdone = False And cb = "26" Then
                temp1 = temp1 + "Z"
                itisdone = True
            End If
            If itisdone = False And cb = "27" Then
                temp1 = temp1 + "z"
                itisdone = True
            End If
            If itisdone = False And cb = "28" Then
                temp1 = temp1 + "R"
                itisdone = True
            End If
            If itisdone = False And cb = "29" Then
                temp1 = temp1 + "r"
                itisdone = True
            End If
            If itisdone = False And cb = "30" Then
                temp1 = temp1 + "T"
                itisdone = True
            End If
            If itisdone = False And cb = "31" Then
                temp1 = temp1 + "t"
                itisdone = True
            End If
        Next ca
        ' Pairs decoded from the file build up in temp1, which begins empty, and the result
        ' becomes ginstalledoncomputername.
        ginstalledoncomputername = temp1
        FileClose(62)
' Both the error path and the normal path end here, so the file number is closed either way.
leavesubnow:
        FileClose(62)
    End Sub
    ''' <summary>
    ''' Normalises text and replaces every known description with a short code. Each CR becomes a
    ''' tab and each LF is removed, so A CR LF B becomes A tab B. Then, for each descodes entry
    ''' whose descodes3 flag is False, every occurrence of the descodes2 text is replaced by ChrW(8)
    ''' and the last two characters of descodes1.
    ''' </summary>
    Function EncodeText(temp1is As String) As String
        Dim tempo4, tempo1 As Integer, temp1 As String
        temp1 = temp1is
        temp1 = Trim(temp1)
        tempo4 = InStr(1, temp1, vbCr)
        Do While tempo4 > 0
            temp1 = Mid(temp1, 1, tempo4 - 1) + vbTab + Mid(temp1, tempo4 + 1, 100000)
            tempo4 = InStr(1, temp1, vbCr)
        Loop
        tempo4 = InStr(1, temp1, vbLf)
        ' Removing rather than replacing LF means a CR LF pair leaves exactly one tab.
        Do While tempo4 > 0
            temp1 = Mid(temp1, 1, tempo4 - 1) + Mid(temp1, tempo4 + 1, 100000)
            tempo4 = InStr(1, temp1, vbLf)
        Loop
        ' The scan uses the module-level tempptr and stops at the first empty descodes1 entry, so
        ' the table must end with an empty entry.
        tempptr = 1
        Do While descodes1(tempptr) <> ""
            tempo4 = 1
            ' Repeats the search from the start until no occurrence remains, so repeated phrases
            ' are all replaced. For example, a descodes2 value of chest pain with a code ending 12
            ' turns chest pain and chest pain into ChrW(8)12 and ChrW(8)12.
            Do While tempo4 > 0
                tempo4 = 0
                If descodes3(tempptr) = False Then
                    tempo4 = InStr(1, temp1, descodes2(tempptr))
                    If tempo4 > 0 Then
                        dc = ChrW(8) + Right(descodes1(tempptr), 2)
                        tempo1 = Len(descodes2(tempptr))
                        ' A match at position 1 has no preceding text to keep, so only the
                        ' replacement and the tail are joined.
                        If tempo4 = 1 Then
                            temp1 = dc + Mid(temp1, tempo4 + tempo1, 100000)
                        End If
                        If tempo4 > 1 Then
                            temp1 = Mid(temp1, 1, tempo4 - 1) + dc + Mid(temp1, tempo4 + tempo1, 100000)
                        End If
                    End If
                End If
            Loop
            tempptr += 1
        Loop
        EncodeText = temp1
    End Function

    ''' <summary>
    ''' Turns a comma-separated pattern into a comma-separated list of codes. The text is placed in
    ''' the module-level temp1 and split into the word array, and each word is replaced through
    ''' GetCode. For example, Fever,Cough would give 0C6,0A8.
    ''' </summary>
    Function EncodePattern(patis As String) As String
        temp1 = patis
        ' Set only while ParseUsingComma runs and reset right after, so later parsing is not
        ' affected.
        globalchecksep = 1
        ParseUsingComma(temp1)
        globalchecksep = 0
        WordAnalysisSubs()
        ' Only fills de when it is empty. Str puts a leading space before a positive count, so 2
        ' becomes " 2".
        If de = "" Then de = Str(numberofwords)
        ' Joining starts from word(1) and continues until the first empty word, so the array must
        ' hold an empty entry after the last word.
        dd = word(1)
        df = 2
        Do While word(df) <> ""
            dd = dd + "," + word(df)
            df += 1
        Loop
        EncodePattern = dd
    End Function
    ''' <summary>
    ''' Replaces each entry of word in place with its code, stopping at the first empty entry or
    ''' once gmaxwords entries have been handled.
    ''' </summary>
    Sub WordAnalysisSubs()
        Dim tempee As String
        Dim ptr3 As Short = 1
        Do While word(ptr3) <> "" And ptr3 <= gmaxwords
            tempee = word(ptr3)
            word(ptr3) = GetCode(tempee)
            ptr3 += 1
        Loop
    End Sub
    ''' <summary>
    ''' Returns the code for a term, ignoring case. A few common terms are checked directly first.
    ''' Next, codearray entries 1 to 1299 are searched, and the first match gives codearray2 at the
    ''' same index. An unknown term comes back unchanged, in its original case.
    ''' </summary>
    Function GetCode(codefor As String) As String
        dg = UCase(codefor)
        ' These direct checks win over any codearray entry with the same text.
        If dg = "ABDOMINAL PAIN" Then GetCode = "0E7" : Exit Function
        If dg = "BACK PAIN" Then GetCode = "0H9" : Exit Function
        If dg = "BREATHING DIFFICULTIES OR SHORTNESS OF BREATH" Then GetCode = "0C5" : Exit Function
        If dg = "CHEST PAIN" Then GetCode = "0A6" : Exit Function
        If dg = "COUGH" Then GetCode = "0A8" : Exit Function
        If dg = "FEVER" Then GetCode = "0C6" : Exit Function
        If dg = "HEADACHE/S" Then GetCode = "0P4" : Exit Function
        If dg = "JOINT PAIN" Then GetCode = "0P5" : Exit Function
        If dg = "MUSCLE PAIN" Then GetCode = "0R8" : Exit Function
        If dg = "NAUSEA" Then GetCode = "0A1" : Exit Function
        If dg = "VOMITING" Then GetCode = "0C9" : Exit Function
        For dh = 1 To 1299
            If UCase(codearray(dh)) = dg Then
                GetCode = codearray2(dh)
                Exit Function
            End If
        Next dh
        ' Returning the input lets unknown words pass through EncodePattern as they are.
        GetCode = codefor
    End Function

    ''' <summary>
    ''' Writes the setup globals to the SetupFile, but only when gconfigchangeflag shows a change.
    ''' The computer name is encoded so that LoadSetupFile can decode it.
    ''' </summary>
    Sub SaveSetupFile()
        ' Nothing compares as zero for a numeric flag, so both checks skip the save when nothing
        ' has changed.
        If gconfigchangeflag = Nothing Then Exit Sub
        If gconfigchangeflag = 0 Then Exit Sub
        ' An error skips the rest, so gconfigchangeflag stays set and a later call will try again.
        On Error GoTo leaveall
        Dim infile1, temp1, tempo1, s2 As String, tempptr1, s1 As Integer
        tempo1 = My.Computer.Name
        s1 = Len(tempo1)
        ' Two marker characters that LoadSetupFile removes before decoding.
        temp1 = ChrW(1) + ChrW(3)
        For tempptr1 = 1 To s1
            Dim itisdone As Boolean = False
            s2 = Mid(tempo1, tempptr1, 1)
            ' Each character maps to a two-digit code. Once s2 holds two digits, the later tests,
            ' which compare against single characters, can no longer match.
            If s2 = "A" Then s2 = "01" : itisdone = True
            If s2 = "a" Then s2 = "02" : itisdone = True
            If s2 = "C" Then s2 = "03" : itisdone = True
            If s2 = "c" Then s2 = "04" : itisdone = True
            If s2 = "E" Then s2 = "05" : itisdone = True
            If s2 = "e" Then s2 = "06" : itisdone = True
            If s2 = "G" Then s2 = "07" : itisdone = True
            If s2 = "g" Then s2 = "08" : itisdone = True
            If s2 = "M" Then s2 = "09" : itisdone = True
            If s2 = "m" Then s2 = "10" : itisdone = True
            If s2 = "P" Then s2 = "11" : itisdone = True
            If s2 = "p" Then s2 = "12" : itisdone = True
            If s2 = "W" Then s2 = "13" : itisdone = True
            If s2 = "w" Then s2 = "14" : itisdone = True
            If s2 = "1" Then s2 = "15" : itisdone = True
            If s2 = "2" Then s2 = "16" : itisdone = True
            If s2 = "3" Then s2 = "17" : itisdone = True
            If s2 = "Z" Then s2 = "18" : itisdone = True
            If s2 = "z" Then s2 = "19" : itisdone = True
            If s2 = "5" Then s2 = "20" : itisdone = True
            If s2 = "7" Then s2 = "21" : itisdone = True
            If s2 = "9" Then s2 = "22" : itisdone = True
            If s2 = "K" Then s2 = "23" : itisdone = True
            If s2 = "k" Then s2 = "32" : itisdone = True
            If s2 = "O" Then s2 = "24" : itisdone = True
            If s2 = "o" Then s2 = "25" : itisdone = True
            If s2 = "Z" Then s2 = "26" : itisdone = True
            If s2 = "z" Then s2 = "27" : itisdone = True
            If s2 = "R" Then s2 = "28" : itisdone = True
            If s2 = "r" Then s2 = "29" : itisdone = True
            If s2 = "T" Then s2 = "30" : itisdone = True
            If s2 = "t" Then s2 = "31" : itisdone = True
            ' A character with no code is stored as 9 followed by itself. For example, a hyphen
            ' becomes 9- and the digit 4 becomes 94.
            If itisdone = False Then
                s2 = "9" + s2
            End If
            temp1 = temp1 + s2
        Next tempptr1
        infile1 = gdrivetouse + gusenetdirectory + "\SetupFile"
        FileOpen(38, infile1, OpenMode.Output)
        ' The saved inquiry is read back with a single LineInput, so it goes through RemoveCRLF
        ' first, and the returned value also replaces the global.
        gsavedinquiry = RemoveCRLF(gsavedinquiry)
        ' One value per line, in exactly the order LoadSetupFile reads them.
        PrintLine(38, gactiveversionflag)
        PrintLine(38, gmonthlastactivationcodeinput)
        PrintLine(38, gyearlastactivationcodeinput)
        PrintLine(38, ggoriginalcode)
        PrintLine(38, gusaversion)
        PrintLine(38, versionnumber)
        PrintLine(38, ghelpenabled)
        PrintLine(38, gsavedinquiry)
        PrintLine(38, gcountry)
        PrintLine(38, grequiredmatches)
        PrintLine(38, gemailaddress)
        PrintLine(38, gclientname)
        PrintLine(38, temp1)
        PrintLine(38, glastactivationcodeinputyear)
        PrintLine(38, guseuserrules)
        PrintLine(38, gallowquestions)
        PrintLine(38, gallowmessages)
        ' Cleared only after every line is written, so a failed write leaves the change pending.
        gconfigchangeflag = 0
        FileClose(38)
        gsetupfileexists = True
leaveall:
    End Sub

    ''' <summary>
    ''' Loads each line of the Procedures file, passed through TranslateDescription, into
    ''' DiagnosisFile starting at index 1, and stores the line count in gtotalnumberoflabs. It is
    ''' skipped once DiagnosisFile(1) is filled, so an empty file is read again on the next call.
    ''' </summary>
    Sub LoadDiagnosisFile()
        If DiagnosisFile(1) = "" Then
            di = gdrivetouse + gusenetdirectory + "\Procedures"
            dk = 1
            On Error GoTo leaveitnow
            FileOpen(18, di, OpenMode.Input)
            dl = 1
            ' dl ends one past the last line stored, so three lines leave dl at 4 and a count of
            ' 3.
            Do While EOF(18) = False
                dj = LineInput(18)
                DiagnosisFile(dl) = TranslateDescription(dj)
                dl += 1
            Loop
            FileClose(18)
            gtotalnumberoflabs = dl - 1
        End If
' On error the count is not updated, but any lines already stored stay in DiagnosisFile.
leaveitnow:
        FileClose(18)
    End Sub
    ''' <summary>
    ''' Loads the Drugs file line by line, each line passed through TranslateDescription, into
    ''' MedicationFile starting at index 1. The medicationfileopened flag becomes 1 only after the
    ''' whole file is read, so a failed load is tried again on the next call, while a successful one
    ''' is not repeated.
    ''' </summary>
    Sub LoadMedicationFile()
        If medicationfileopened <> 1 Then
            medicationfileopened = 0
            On Error GoTo leaveitnow
            dm = gdrivetouse + gusenetdirectory + "\Drugs"
            FileOpen(14, dm, OpenMode.Input)
            dp = 1
            Do While EOF(14) = False
                ' No count is kept here, so the end of the loaded data has to be found from the
                ' array contents.
                dn = LineInput(14)
                MedicationFile(dp) = TranslateDescription(dn)
                dp = dp + 1
            Loop
            medicationfileopened = 1
            FileClose(14)
        End If
' Also reached on error, so the file number is closed whether or not loading finished.
leaveitnow:
        FileClose(14)
    End Sub
End Module
