' Runs scripted conversations and evaluates the rule clauses they use. ExecuteConversation looks
' up a conversation's code by name in ComversationsArray and clears the two 5GL memory arrays. It
' then applies the &DEFINE statements of the initialization.globals entry and hands the code to
' Run5GLCode through shared globals. Each RuleProcessor function looks for one bracketed clause in
' a rule string and tests it against the inquiry text, the global patient flags, the age, a
' medication list or a history list. The age and medication checks ask a yes/no question through
' DecideIfShowMessage when their data is missing, and working values sit in module-level scratch
' fields.
Partial Module MainModule1

    ''' <summary>
    ''' Scratch field for a negated inquiry term with its leading '-' removed, used by
    ''' RuleProcessorInquiryCheck.
    ''' </summary>
    Dim bn As String

    Public Function ExecuteConversation(convname As String) As Boolean
        On Error GoTo ExecuteConversationError:

        Dim ar As String

        Dim tempi As Short
        Dim tempj As Short
        Dim tempdef As String
        Dim tempi5 As Short
        Dim tempi6 As Short
        Dim tempfoundnamestring As String
        Dim tempfoundposnamestring As Short
        Dim nameofconversationtofind As String
        Dim temp5glcodetexttoexe As String
        Dim tempdefline As String

        temp5glcodetexttoexe = ""
        tempfoundnamestring = ""

        ' The array is loaded lazily: an empty first slot means nothing has been loaded yet.
        If ComversationsArray(1) = "" Then
            LoadConversations()
        End If

        nameofconversationtofind = LCase(convname)
        'Find code
        Dim found_conv As Boolean

        tempi = 1
        found_conv = False
        ' Each entry has the form name//code, and the name is compared case-insensitively. The
        ' scan stops at the first empty slot, at a match or at index 500. For "Greeting//SAY[hi]"
        ' the name is "Greeting", tempj is 9 and the code taken from position 11 is "SAY[hi]".
        Do While ComversationsArray(tempi) <> "" And found_conv = False And tempi < 500
            'Parse name of each key
            tempj = InStr(ComversationsArray(tempi), "//")
            If tempj > 0 Then
                tempfoundnamestring = Mid(ComversationsArray(tempi), 1, tempj - 1)
            End If

            If LCase(tempfoundnamestring) = nameofconversationtofind Then
                found_conv = True
                tempfoundposnamestring = tempj
                temp5glcodetexttoexe = Mid(ComversationsArray(tempi), tempfoundposnamestring + 2, 32000)
            End If
            tempi += 1
        Loop

        ' If no entry matched, ar stays empty and an empty code string is still run below.
        ar = temp5glcodetexttoexe

        'INITIALISE
        Array.Clear(g5GLMemory1, 0, g5GLMemory1.Length)
        Array.Clear(g5GLMemory2, 0, g5GLMemory2.Length)

        'Run GLOBALS first
        tempdef = "initialization.globals//"
        tempdef = UCase(tempdef)
        tempi6 = Len(tempdef)
        tempi = 1
        tempi5 = 0
        Do While ComversationsArray(tempi) <> "" And tempi5 = 0 And tempi < 500
            If Left(UCase(ComversationsArray(tempi)), tempi6) = tempdef Then
                'char found
                tempi5 = tempi
            End If
            tempi += 1
        Loop
        If tempi5 > 0 Then
            'Conversation globals found
            tempa = ComversationsArray(tempi5)
            tempa = RemoveCRLF(tempa)
            'Find &DEFINE
            tempi = InStr(tempa, "&DEFINE[", vbBinaryCompare)
            ' Everything before the first "&DEFINE[" is dropped. This search is case-sensitive, so
            ' a lowercase "&define[" is not found and the whole entry is scanned.
            If tempi > 0 Then
                tempa = Mid(tempa, tempi, 32000)
            End If
            tempi = InStr(tempa, ";", vbBinaryCompare)
            ' Statements are split at ';', trimmed and stripped of leading tabs. Only those
            ' starting with &DEFINE, in any case, go to a5glStatDefine, and text after the last
            ' ';' is never executed.
            Do While tempi > 0
                tempdefline = Mid(tempa, 1, tempi - 1)
                tempdefline = Trim(tempdefline)
                Do While Left(tempdefline, 1) = vbTab
                    tempdefline = Mid(tempdefline, 2, 32000)
                Loop
                tempa = Mid(tempa, tempi + 1, 32000)
                If Left(UCase(tempdefline), Len("&DEFINE")) = "&DEFINE" Then
                    temp1 = a5glStatDefine("", 0, tempdefline)
                End If
                tempi = InStr(tempa, ";", vbBinaryCompare)
            Loop
        End If

        gonechoiceonly = 0

        ' The code, with line breaks removed, and the conversation name are passed through globals
        ' because Run5GLCode takes no arguments.
        tempa = ar
        tempa = RemoveCRLF(tempa)
        gitemstring = tempa
        gconvtitle = convname

        gnameconversation = gconvtitle

        g5GLCode = gitemstring

        Run5GLCode()
        ExecuteConversation = True

' Errors above jump here and leave the result False.
ExecuteConversationError:

    End Function

    ''' <summary>
    ''' Scratch fields for RuleProcessorInquiryCheck (bo to bv) and RuleProcessorPatientIs (bw, bx,
    ''' bz). Each is assigned before it is read within its function.
    ''' </summary>
    Dim bo As Boolean
    Dim bp As Integer
    Dim bq As Boolean
    Dim br As Short
    Dim bs As Short
    Dim bt As Boolean
    Dim bu As Short 'bottom
    Dim bv As String
    Dim bw As String
    Dim bx As String
    Dim bz As Short
    ''' <summary>
    ''' Returns True when every comma-separated term in the IF-INQUIRY-CONTAINS[...] clause is
    ''' satisfied by the inquiry text. It returns False when the clause or either bracket is
    ''' missing.
    ''' </summary>
    Public Function RuleProcessorInquiryCheck(ruleis As String, inquiryis As String) As Boolean
        On Error Resume Next
        RuleProcessorInquiryCheck = False

        bv = UCase(ruleis)
        bu = InStr(bv, "IF-INQUIRY-CONTAINS", vbBinaryCompare)
        If bu = 0 Then
            Exit Function
        End If
        ' This is the first "[" after the keyword.
        bu = InStr(bu, bv, "[", vbBinaryCompare)
        If bu = 0 Then
            Exit Function
        End If
        bv = Mid(bv, bu + 1, 3200)
        bu = InStr(bv, "]", vbBinaryCompare)
        If bu = 0 Then
            Exit Function
        End If

        'Extract all signs, symptoms, diseases from drop-downs
        bt = False
        ' Clearing matters because the loops below stop at the first empty slot. An empty term, as
        ' in "A,,B", also ends the list there, so B is ignored.
        Array.Clear(gtemparray1, 0, gtemparray1.Length)
        gtemparray1(1) = Mid(bv, 1, bu - 1)
        bs = InStr(gtemparray1(1), ",", vbBinaryCompare)
        br = 1
        ' Each pass moves the text after the first comma into the next slot and trims both parts,
        ' so "FEVER, COUGH" yields slot 1 "FEVER" and slot 2 "COUGH".
        Do While bs > 0
            gtemparray1(br + 1) = Mid(gtemparray1(br), bs + 1, 32000)
            gtemparray1(br) = Mid(gtemparray1(br), 1, bs - 1)
            gtemparray1(br) = Trim(gtemparray1(br))
            gtemparray1(br + 1) = Trim(gtemparray1(br + 1))
            br = br + 1
            bs = InStr(gtemparray1(br), ",", vbBinaryCompare)
        Loop

        br = 1
        Do While gtemparray1(br) <> ""
            gtemparray1(br) = Trim(gtemparray1(br))
            gtemparray1(br) = UCase(gtemparray1(br))
            br += 1
        Loop
        bq = False ' "SUDDEN ONSET" not included in rule
        ' Wrapping the inquiry in commas makes a term match only a whole item. Inquiry items are
        ' not trimmed, so ",FEVER, COUGH," does not contain ",COUGH,".
        bv = "," & UCase(inquiryis) & ","
        bp = 0

        br = 1
        Do While gtemparray1(br) <> ""
            bo = True
            'terms with '-' 
            If Left(gtemparray1(br), 1) = "-" Then
                bn = Mid(gtemparray1(br), 2, 3200)
                bu = InStr(bv, "," & bn & ",", vbBinaryCompare)
                ' A negated term counts as matched only when the rest of it is absent. When it is
                ' present, bo stays True and the normal check looks for the term with its dash,
                ' which fails unless the inquiry lists it that way.
                If bu = 0 Then
                    bp += 1
                    bo = False
                End If
            End If
            If bo = True Then 'Normal
                If gtemparray1(br) = "SUDDEN ONSET" Then
                    bq = True
                End If
                bu = InStr(bv, "," & gtemparray1(br) & ",", vbBinaryCompare)
                If bu > 0 Then
                    bp += 1
                    If gtemparray1(br) = "SUDDEN ONSET" Then
                        bt = True
                    End If
                End If
            End If
            br += 1
        Loop
        ' A listed SUDDEN ONSET that was not found still counts when another term matched and the
        ' raw rule contains lowercase "sudden onset". For rule "IF-INQUIRY-CONTAINS[fever, sudden
        ' onset]" and inquiry "fever", FEVER gives bp = 1, this adds 1, and br ends at 3, so the
        ' result is True.
        If bq = True And bt = False And bp > 0 Then
            bu = InStr(ruleis, "sudden onset", vbBinaryCompare)
            If bu > 0 Then
                bp += 1
            End If
        End If
        ' br - 1 is the number of terms, so every term must be counted. An empty list "[]" gives 0
        ' = 0 and returns True.
        If bp = br - 1 Then
            RuleProcessorInquiryCheck = True ' All signs,symptoms,aliments in RULE are in the presented symptom list
        End If

    End Function

    ''' <summary>
    ''' Returns True when the single trimmed category in PATIENT-IS[...] is one of the names below
    ''' and its global flag is set. An unknown or combined value such as "MALE, ELDERLY" returns
    ''' False.
    ''' </summary>
    Public Function RuleProcessorPatientIs(ruleis As String) As Boolean
        RuleProcessorPatientIs = False

        On Error Resume Next
        bx = UCase(ruleis)
        bz = InStr(bx, "PATIENT-IS[", vbBinaryCompare)
        If bz = 0 Then
            Exit Function
        End If
        ' 11 is the length of "PATIENT-IS[", so the text starts right after the bracket.
        bx = Mid(bx, bz + 11, 3200)
        bz = InStr(bx, "]", vbBinaryCompare)
        If bz = 0 Then
            Exit Function
        End If
        bx = Mid(bx, 1, bz - 1)
        bw = bx
        bw = Trim(bw)
        If bw = "ELDERLY" And gpatientiselderly = True Then
            RuleProcessorPatientIs = True
        End If
        If bw = "PREGNANT" And gpatientispregnant = True Then
            RuleProcessorPatientIs = True
        End If
        If bw = "CHILD" And gpatientisachild = True Then
            RuleProcessorPatientIs = True
        End If
        If bw = "FEMALE" And gpatientisawoman = True Then
            RuleProcessorPatientIs = True
        End If
        If bw = "MALE" And gpatientisaman = True Then
            RuleProcessorPatientIs = True
        End If
        If bw = "DIABETIC" And gpatientisdiabetic = True Then
            RuleProcessorPatientIs = True
        End If
        If bw = "BABY" And gpatientisababy = True Then
            RuleProcessorPatientIs = True
        End If

        If bw = "NEONATE" And gpatientisaneonate = True Then
            RuleProcessorPatientIs = True
        End If
        If bw = "REDUCED IMMUNITY" And gpatienthasreducedimmunity = True Then
            RuleProcessorPatientIs = True
        End If
        If bw = "RECENT SURGERY" And grecentsurgery = True Then
            RuleProcessorPatientIs = True
        End If
    End Function

    ''' <summary>
    ''' Scratch fields for RuleProcessorAgeCheck; ci and cj record a '+' or '-' in the age clause.
    ''' </summary>
    Dim ca As String
    Dim ch As String
    Dim cc As Integer
    Dim cd As Integer
    Dim ce As Short
    Dim ci As Boolean
    Dim cj As Boolean
    Dim cf As String
    Dim cg As String
    'Patient age check
    'RuleProcessorAgeCheck(gitemstring, gpatagenum)
    Public Function RuleProcessorAgeCheck(ruleis As String, patientageis As String) As Boolean
        Dim r As Boolean
        r = False

        'If patient should be asked how old he is
        'ASK[How old is your patient?]

        ch = UCase(ruleis)
        cc = InStr(ch, "PATIENT-AGE[", vbBinaryCompare)
        If cc = 0 Then
            Exit Function
        End If
        ch = Mid(ch, cc + 12, 3200)
        cc = InStr(ch, "]", vbBinaryCompare)
        If cc = 0 Then
            Exit Function
        End If
        ch = Mid(ch, 1, cc - 1)
        cg = ch
        cg = Trim(cg)
        cj = False
        ci = False
        ' A '+' or '-' anywhere sets its flag and drops the last character, so "65+" becomes 65
        ' with ci set. Equality always matches, so age 65 satisfies "65+".
        cc = InStr(cg, "+", vbBinaryCompare)
        If cc > 0 Then
            ci = True
            cg = Mid(cg, 1, Len(cg) - 1)
        End If
        cc = InStr(cg, "-", vbBinaryCompare)
        If cc > 0 Then
            cj = True
            cg = Mid(cg, 1, Len(cg) - 1)
        End If
        'check that number is a valid number
        If IsNumeric(cg) Then
            ' The parameter is passed by value, so falling back to gpatagenum leaves the caller's
            ' value unchanged.
            If patientageis = "" And gpatagenum <> "" Then
                If IsNumeric(gpatagenum) Then
                    patientageis = gpatagenum
                End If
            End If
            If patientageis <> "" Then
                If IsNumeric(patientageis) Then
                    cd = Val(patientageis)
                    ce = Val(cg)
                    If cd = ce Then
                        r = True
                    End If
                    If ci = True And cd > ce Then r = True
                    If cj = True And cd < ce Then r = True
                End If
            Else
                ' The question text follows the flags: "65+" gives "Is patient 65 or older?". The
                ' answer is read from glisamsgreplyis after DecideIfShowMessage.
                cf = "Is patient's age " & cg
                If ci = True Then
                    cf = "Is patient " & cg & " or older?"
                End If
                If cj = True Then
                    cf = "Is patient " & cg & " or younger?"
                End If
                glisamsgaskyesorno = True
                glisamsgquestion = cf
                glisamsginformifyes = ""
                ca = DecideIfShowMessage(glisamsgquestion)
                If glisamsgreplyis = "YES" Then
                    r = True
                End If
            End If
        End If

        Return (r)
    End Function


    Dim co As String
    Dim cn As Short
    Dim cm As String
    Dim cl As String
    Dim ck As String
    Public Function RuleProcessorMedicationsCheck(ruleis As String, medlist As String) As Boolean
        Dim r As Boolean
        'RuleProcessorMedicationsCheck(gitemstring, gpatmedslist)
        r = False

        co = UCase(ruleis)
        cn = InStr(co, "MEDICATION[", vbBinaryCompare)
        If cn = 0 Then
            Exit Function
        End If
        ' The keyword is found in the uppercased rule, but the name is cut from the original text
        ' at the same offset, so the question keeps the name's original case. 11 is the length of
        ' "MEDICATION[".
        co = Mid(ruleis, cn + 11, 3200)
        cn = InStr(co, "]", vbBinaryCompare)
        If cn = 0 Then
            Exit Function
        End If
        co = Mid(co, 1, cn - 1)
        cm = co
        cm = Trim(cm)
        ' The user is asked only when no list is given. A non-empty list is searched for the name.
        If medlist = "" Then
            cl = "Is patient's using " & cm
            glisamsgaskyesorno = True
            glisamsgquestion = cl
            glisamsginformifyes = ""
            ck = DecideIfShowMessage(glisamsgquestion)
            If glisamsgreplyis = "YES" Then
                r = True
            End If
        ElseIf cm <> "" And InStr(UCase(medlist), UCase(cm), vbBinaryCompare) > 0 Then
            r = True
        End If

        Return (r)
    End Function


    Dim cr As String
    Dim cq As Short
    Dim cp As String
    ''' <summary>
    ''' 17 is the length of "HISTORY-INCLUDES[". An empty term or a missing bracket gives False, and
    ''' unlike the age and medication checks, an empty list never prompts the user.
    ''' </summary>
    Public Function RuleProcessorHistoryCheck(ruleis As String, histlist As String) As Boolean
        Dim r As Boolean
        r = False

        cr = UCase(ruleis)
        cq = InStr(cr, "HISTORY-INCLUDES[", vbBinaryCompare)
        If cq = 0 Then
            Exit Function
        End If
        cr = Mid(cr, cq + 17, 3200)
        cq = InStr(cr, "]", vbBinaryCompare)
        If cq = 0 Then
            Exit Function
        End If
        cr = Mid(cr, 1, cq - 1)
        cp = cr
        cp = Trim(cp)
        ' This tests containment, case-insensitively.
        If cp <> "" And InStr(UCase(histlist), UCase(cp), vbBinaryCompare) > 0 Then
            r = True
        End If

        Return (r)
    End Function

End Module
