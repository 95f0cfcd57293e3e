' Runs a conversation script held in g5GLCode, a string of statements separated by ";;", one
' statement per pass of a loop. Each pass either takes the next statement off the front of
' gitemstring or, when savesearchtextflag is set, reruns an &THEN tail that a conditional left in
' lookforalternative. Statements starting with "&" are matched by prefix against a chain of tests,
' and each test that matches clears displaytext so the tests after it skip the statement. Display
' statements call a5glStat helpers with the running serial number, while branching statements set
' lookfor so later statements are skipped until one starts with that label. The reply in
' globalsavetemp23, the gterminateconversationflag and gmessageboxshown flags and the g5GLMemory
' arrays are module-level state that this routine reads or changes.
Partial Module MainModule1
    Public Sub Run5GLCode()
        '--------------------------------------------------------------------------------
        '                               BIG NEW CODE
        '
        gterminateconversationflag = 0

        Dim secondaryleft6 As String
        Dim alpha2 As String
        ' Label being searched for; while it is not empty, each statement is skipped until one
        ' whose upper-case text starts with it, and that label statement is skipped too.
        Dim lookfor As String = ""
        Dim initialwordstring As String
        Dim tempbooleanstring As String
        Dim parsestring As String
        Dim testthisitem As String
        Dim breakafterthis As String

        Dim tempposition, keyfound As Integer
        Dim maxi As Integer
        Dim xy As Integer
        Dim savetempposition As Integer
        ' Position of the current statement in the running script, passed to each handler; reset
        ' to 0 when &LOAD switches scripts, and it can never exceed the 499-pass limit below.
        Dim serial As Integer
        ' Set to 1 at the start of each pass; a handler that recognises the statement sets it to
        ' 0, which is how the later prefix tests know to skip.
        Dim displaytext As Integer
        Dim infiniteloop As Integer
        ' When 1, the next pass reruns the statement already in lookforalternative (usually an
        ' &THEN tail) instead of taking a new one from gitemstring.
        Dim savesearchtextflag As Integer
        ' Counts consecutive passes whose statement text equals the previous pass's text in
        ' secondaryleft6; read by the repeat check near the end of the loop.
        Dim savedstatementstartposition As Integer

        Dim short1 As Short
        Dim findcount As Short
        Dim tempposition2 As Short
        Dim cntr As Short
        Dim yy As Short

        Dim convargstr As String
        Dim textbkgroundcolor As String
        Dim temporarytext As String
        Dim lookforalternative As String
        Dim secondaryleft As String = ""
        Dim textitemHold As String
        Dim parseaddition As String
        Dim parseitem As String
        Dim temp As String
        Dim tempitemstring As String
        Dim searchtext As String
        Dim specialstring As String
        Dim temporarystring23 As String
        Dim temporarystring32 As String
        Dim variablestring As String

        parseitem = ""
        convargstr = ""
        secondaryleft6 = ""
        ' gitemstring is cut down from the front as statements are read, so g5GLCode keeps the
        ' whole script.
        gitemstring = g5GLCode

        savedstatementstartposition = 0
        ' Starts at 1 and rises once per pass, so the guard below fires on the 499th pass whatever
        ' the statements were, comment lines and statements skipped during a label search
        ' included.
        infiniteloop = 1
        ' Non-empty seed so the loop test holds on the first pass; an empty statement later, such
        ' as the gap in "A;;;;B;;", makes lookforalternative empty and ends the loop.
        lookforalternative = "dummy"
        serial = 0

        ' A script with no ";;" at all never enters the loop, so a lone statement without a
        ' terminator does nothing.
        maxi = InStr(gitemstring, ";;")
        Do While maxi > 0 And (lookforalternative <> "" And gterminateconversationflag = 0)
            '**********************************************************************************************
            ' the next lines will try to trap infinite loops, it is not perfect and you may want to expand the code on this

            infiniteloop = infiniteloop + 1
            displaytext = 1
            If infiniteloop = 500 Then
                ' gmessageboxshown is raised before each message box in this routine and lowered
                ' after it.
                gmessageboxshown = True
                Dim saveconv As String = MsgBox("Indefinite loop encountered, terminating conversation")
                gmessageboxshown = False
                Exit Sub
            End If
            '*********************************************************************************************
            If savesearchtextflag = 0 Then
                '
                maxi = InStr(gitemstring, ";;")
                ' With no separator left, the conversation is flagged to end and displaytext is
                ' cleared so this pass dispatches nothing; lookforalternative keeps its previous
                ' text.
                If maxi = 0 Then
                    gterminateconversationflag = 1
                    displaytext = 0
                End If
                If maxi > 0 Then
                    ' The previous statement is kept in secondaryleft6 before being replaced, for
                    ' the repeat check at the bottom of the loop.
                    secondaryleft6 = lookforalternative
                    lookforalternative = Mid(gitemstring, 1, maxi - 1)
                    ' Cuts the statement and its two-character separator off the front:
                    ' "&END;;X;;" with maxi 5 leaves lookforalternative "&END" and gitemstring
                    ' "X;;".
                    gitemstring = Mid(gitemstring, maxi + 2, 32000)
                    serial = serial + 1
                End If
                '*********************************************************************************************
            End If
            '
            If savesearchtextflag = 1 Then
                ' On a rerun secondaryleft6 is set to the tail itself, so unless the tail's
                ' handler changes lookforalternative the repeat counter advances; it goes back to
                ' 0 on the next pass whose text differs.
                secondaryleft6 = lookforalternative
            End If

            ' Cleared before dispatch; only a handler that picks an &THEN tail sets it again, for
            ' the next pass.
            savesearchtextflag = 0

            ' One leading tab is removed so indented script lines still match the prefix tests.
            If Left(lookforalternative, 1) = vbTab Then
                lookforalternative = Mid(lookforalternative, 2, 32000)
            End If
            '
            '
            temporarytext = lookforalternative
            ' temporarytext keeps the original case for the handlers and for titles, while alpha2
            ' is the upper-case copy used for every keyword test, so keywords match in any case.
            alpha2 = UCase(lookforalternative)
            '
            '
            If Left(lookforalternative, 1) <> "'" Then
                '
                If lookfor <> "" Then
                    ' Statements starting with an apostrophe skip this whole block and are never
                    ' dispatched. During a label search the match is by prefix: with lookfor
                    ' "NEXT", the statement "Next: ask again" matches and ends the search, yet
                    ' displaytext is still cleared, so the label line itself does not run and
                    ' dispatch resumes with the statement after it.
                    If Left(alpha2, Len(lookfor)) = lookfor Then
                        lookfor = ""
                    End If
                    displaytext = 0
                End If
                '
                ' here begins the bulk of the complex programming, statements can be added to this as long as they begin
                ' with the "&" symbol.

                If displaytext = 1 And Left(alpha2, Len("&SETMULTICHOICESINGLE")) = "&SETMULTICHOICESINGLE" Then
                    ' Setting gonechoiceonly to 1 or 0 is the only effect of these two statements;
                    ' any text after the keyword is ignored.
                    gonechoiceonly = 1
                    displaytext = 0
                End If

                If displaytext = 1 And Left(alpha2, Len("&SETMULTICHOICEMULTIPLE")) = "&SETMULTICHOICEMULTIPLE" Then
                    gonechoiceonly = 0
                    displaytext = 0
                End If

                If displaytext = 1 And Left(alpha2, Len("&VALID")) = "&VALID" Then
                    ' &VALID statements ask nothing here; they store a reply rule in
                    ' gsavesearchtext as a one-digit code followed by the statement text. The
                    ' tests run one after another with no else, so a later matching prefix
                    ' overwrites an earlier one; &VALIDREPLYRANGE[1,10] matches only this first
                    ' test and stores "1&VALIDREPLYRANGE[1,10]" before a5glSubstitute. The code-3
                    ' assignments store the text without a5glSubstitute.
                    If Left(alpha2, Len("&VALIDREPLYRANGE[")) = "&VALIDREPLYRANGE[" Then
                        gsavesearchtext = "1" + temporarytext
                        gsavesearchtext = a5glSubstitute(gsavesearchtext)
                    End If
                    If Left(alpha2, Len("&VALIDREPLY[YES,NO")) = "&VALIDREPLY[YES,NO" Then
                        gsavesearchtext = "3" + temporarytext
                    End If
                    If Left(alpha2, Len("&VALIDREPLY[NO,YES")) = "&VALIDREPLY[NO,YES" Then
                        gsavesearchtext = "3" + temporarytext
                    End If
                    If Left(alpha2, Len("&VALIDREPLY[")) = "&VALIDREPLY[" Then
                        gsavesearchtext = "4" + temporarytext
                        gsavesearchtext = a5glSubstitute(gsavesearchtext)
                    End If
                    If Left(alpha2, Len("&VALIDREPLYCHOICES[YES,NO]")) = "&VALIDREPLYCHOICES[YES,NO]" Then
                        gsavesearchtext = "3" + temporarytext
                    End If
                    If Left(alpha2, Len("&VALIDREPLYCHOICES[NO,YES]")) = "&VALIDREPLYCHOICES[NO,YES]" Then
                        gsavesearchtext = "3" + temporarytext
                    End If
                    If Left(alpha2, Len("&VALIDREPLYCHOICES[")) = "&VALIDREPLYCHOICES[" Then
                        gsavesearchtext = "2" + temporarytext
                        gsavesearchtext = a5glSubstitute(gsavesearchtext)
                    End If

                    ' Any statement starting with &VALID is consumed here even when none of the
                    ' specific forms matched, and then gsavesearchtext is left unchanged.
                    displaytext = 0
                End If
                '
                If displaytext = 1 Then
                    ' Each statement in this group hands its original-case text and serial to its
                    ' a5glStat helper; the value returned into temp is not used further. The
                    ' bracket is part of each prefix, so &ASK[ and &ASKREPLY[ cannot both match
                    ' one statement.
                    If Left(alpha2, Len("&IFHIGHESTVARIABLE[")) = "&IFHIGHESTVARIABLE[" Then
                        temp = a5glStatHighVariable(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&SHOWNOTE[")) = "&SHOWNOTE[" Then
                        temp = a5glStatShowNote(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&SETVARIABLE[")) = "&SETVARIABLE[" Then
                        temp = a5glSetVariable(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&ASK[")) = "&ASK[" Then
                        temp = a5glStatAskReply(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&ASKREPLY[")) = "&ASKREPLY[" Then
                        temp = a5glStatAskInput(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&INFORM[")) = "&INFORM[" Then
                        temp = a5glStatInform(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&SHOWDANGER[")) = "&SHOWDANGER[" Then
                        temp = a5glStatShowDanger(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&DEFINE[")) = "&DEFINE[" Then
                        temp = a5glStatDefine(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                End If

                If displaytext = 1 Then
                    ' A second group with the same pattern, in its own displaytext block so it is
                    ' skipped when the first group matched.
                    If Left(alpha2, Len("&SHOWPICTURE[")) = "&SHOWPICTURE[" Then
                        temp = a5glStatShowPicture(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&DECISIONBOX[")) = "&DECISIONBOX[" Then
                        temp = a5glStatDecisionBox(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&SHOWDISORDER[")) = "&SHOWDISORDER[" Then
                        temp = a5glStatShowDisorder(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                    If Left(alpha2, Len("&WRITETOLOG[")) = "&WRITETOLOG[" Then
                        temp = a5glStatWriteToLog(convargstr, CShort(serial), temporarytext)
                        displaytext = 0
                    End If
                End If

                If displaytext = 1 Then

                    If Left(alpha2, Len("&IFREPLY[")) = "&IFREPLY[" Then
                        yy = 0
                        ' Position 9 is the "[" after the 8-character keyword "&IFREPLY". Because
                        ' the bracket is part of the prefix, &IFREPLYNOT[ and the other longer
                        ' &IFREPLY forms do not land here. A bracket without a comma holds one
                        ' expected reply; with a comma it holds a word list handled further down.
                        parseaddition = a5glGetInsideBracket(Mid(alpha2, 9, 100000))
                        tempposition = InStr(parseaddition, ",")
                        If tempposition > 0 Then
                            yy = 1
                        End If
                        If yy = 0 Then
                            parseitem = UCase(parseaddition)
                            '
                            '
                            If parseitem = UCase(globalsavetemp23) Then
                                ' On a match the text after "&THEN " becomes the statement for the
                                ' next pass with ";;" put back: "&IFREPLY[YES]&THEN &GOTO NEXT"
                                ' gives "&GOTO NEXT;;", which the &GOTO test then turns into
                                ' lookfor "NEXT". The search starts at position 10 so it looks
                                ' past the keyword; with no &THEN the statement does nothing.
                                tempposition = InStr(10, UCase(temporarytext), "&THEN ")
                                If tempposition > 0 Then
                                    lookforalternative = Trim(Mid(temporarytext, tempposition + 5, 10000)) + ";;"
                                    temporarytext = lookforalternative
                                    alpha2 = UCase(temporarytext)
                                    savesearchtextflag = 1
                                End If
                            End If
                            ' Clearing displaytext here also keeps the word-list branch below from
                            ' running for a single-value bracket.
                            displaytext = 0
                        End If
                        '**************************************
                        '
                        If displaytext = 1 Then
                            '
                            parseitem = UCase(parseaddition)
                            ' The loop below reads word() from index 1 up to the first empty entry
                            ' after this call and compares the hit count with numberofwords.
                            parsestring = ParseUsingComma(parseitem)

                            findcount = 0
                            short1 = 1
                            Do While word(short1) <> ""
                                gptr = 1
                                ' Each word is looked for only in gbigone2 slots 1 to 6; gptr is
                                ' module-level and is left at 7 afterwards.
                                Do Until gptr >= 7
                                    ' This rubbish is to sort out if a word is repeated for the word
                                    ' being tested by the while loop. Messy and slows things down but
                                    ' it works. Some other way should be sought.
                                    If UCase(gbigone2(gptr)) = UCase(word(short1)) Then
                                        findcount = findcount + 1
                                    End If
                                    gptr = gptr + 1
                                Loop
                                short1 = short1 + 1
                            Loop
                            ' Every listed word must be found: for [A,B] with A and B each present
                            ' once in those slots, findcount is 2, and the &THEN tail is taken
                            ' when numberofwords is 2.
                            If findcount = numberofwords Then
                                tempposition = InStr(10, UCase(temporarytext), "&THEN ")
                                If tempposition > 0 Then
                                    lookforalternative = Trim(Mid(temporarytext, tempposition + 5, 10000)) + ";;"
                                    temporarytext = lookforalternative
                                    alpha2 = UCase(temporarytext)
                                    savesearchtextflag = 1
                                End If
                            End If
                        End If
                        ' Any &IFREPLY[ statement ends dispatch here, whether or not it branched.
                        displaytext = 0
                    End If
                End If
                '
                '-------------------------------------------------------------------------------
                '

                If displaytext = 1 AndAlso Left(alpha2, Len("&MULTIPLECHOICE[")) = "&MULTIPLECHOICE[" Then
                    ' The reply is cleared before the handler runs, and an empty reply afterwards
                    ' is taken as nothing ticked, which shows a message and ends the conversation.
                    globalsavetemp23 = ""
                    temp = a5glStatMultipleChoice(convargstr, CShort(serial), temporarytext)
                    If globalsavetemp23 = "" Then
                        tempitemstring = "No check boxes have been ticked, that means this conversation may not be valid, this conversation is being terminated."
                        gmessageboxshown = True
                        Dim saveconv As String = MsgBox(tempitemstring, , "EVVINIA-Doctor")
                        gmessageboxshown = False
                        gterminateconversationflag = 1

                    End If
                    displaytext = 0
                End If
                '
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&IFREPLYLESSTHAN[")) = "&IFREPLYLESSTHAN[" Then
                    ' "&IFREPLYLESSTHAN" is 16 characters, so position 17 is its "["; both the
                    ' bound and the stored reply are checked for being numeric.
                    parseaddition = a5glGetInsideBracket(Mid(alpha2, 17, 100000))
                    parseitem = UCase(parseaddition)
                    If IsNumeric(parseitem) = False Then
                        gmessageboxshown = True
                        Dim saveconv As String = MsgBox("Non numeric not allowed")
                        gmessageboxshown = False
                        temp = a5glSyntaxErrorMessage(convargstr, CShort(serial), lookforalternative)
                        savesearchtextflag = 1
                    End If
                    If IsNumeric(globalsavetemp23) = False Then
                        gmessageboxshown = True
                        Dim saveconv As String = MsgBox("Non numeric reply not allowed")
                        gmessageboxshown = False
                        displaytext = 0
                    End If
                    If displaytext = 1 Then
                        ' With both values numeric, the reply is compared with the bound and, when
                        ' the test passes, the &THEN tail is put in lookforalternative for the
                        ' next pass.
                        xy = Val(parseitem)
                        If CStr(Val(globalsavetemp23)) < xy Then
                            tempposition = InStr(10, UCase(temporarytext), "&THEN ")
                            If tempposition > 0 Then
                                lookforalternative = Trim(Mid(temporarytext, tempposition + 5, 10000)) + ";;"
                                alpha2 = UCase(temporarytext)
                                savesearchtextflag = 1
                            End If
                        End If
                    End If
                    displaytext = 0
                End If
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&IFREPLYMORETHAN[")) = "&IFREPLYMORETHAN[" Then
                    ' Same layout as &IFREPLYLESSTHAN with the opposite comparison; a non-numeric
                    ' bound or reply shows a message and ends the statement without branching.
                    parseaddition = a5glGetInsideBracket(Mid(alpha2, 17, 100000))
                    parseitem = UCase(parseaddition)
                    If IsNumeric(parseitem) = False Then
                        gmessageboxshown = True
                        Dim saveconv As String = MsgBox("Non numeric not allowed")
                        gmessageboxshown = False
                        temp = a5glSyntaxErrorMessage(convargstr, CShort(serial), lookforalternative)
                        displaytext = 0
                    End If
                    If IsNumeric(globalsavetemp23) = False Then
                        gmessageboxshown = True
                        Dim saveconv As String = MsgBox("Non numeric reply not allowed")
                        gmessageboxshown = False
                        displaytext = 0
                    End If
                    If displaytext = 1 Then
                        xy = Val(parseitem)
                        If CStr(Val(globalsavetemp23)) > xy Then
                            tempposition = InStr(10, UCase(temporarytext), "&THEN ")
                            If tempposition > 0 Then
                                lookforalternative = Trim(Mid(temporarytext, tempposition + 5, 10000)) + ";;"
                                alpha2 = UCase(temporarytext)
                                savesearchtextflag = 1
                            End If
                        End If
                    End If
                    displaytext = 0
                End If
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&IFREPLYCONTAINS[")) = "&IFREPLYCONTAINS[" Then
                    parseaddition = a5glGetInsideBracket(Mid(alpha2, 17, 100000))
                    ' Case-insensitive substring test: a reply of "severe pain" with [PAIN] gives
                    ' a position, and only then is "&THEN " looked for. tempposition is reused, so
                    ' when the text is not found it stays 0 and the second test fails.
                    tempposition = InStr(UCase(globalsavetemp23), UCase(parseaddition))
                    If tempposition > 0 Then
                        tempposition = InStr(10, UCase(temporarytext), "&THEN ")
                    End If
                    If tempposition > 0 Then
                        lookforalternative = Trim(Mid(temporarytext, tempposition + 5, 10000)) + ";;"
                        alpha2 = UCase(temporarytext)
                        savesearchtextflag = 1
                    End If
                    displaytext = 0
                End If
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&LOAD[")) = "&LOAD[" Then
                    ' "&LOAD[" is 6 characters; the name is cut at the first "]", once in the
                    ' upper-case copy for matching and once in the original-case text, which later
                    ' becomes gconvtitle.
                    initialwordstring = Mid(alpha2, 7, 10000)
                    specialstring = Mid(temporarytext, 7, 10000)
                    tempposition = InStr(initialwordstring, "]")
                    If tempposition > 0 Then
                        initialwordstring = Mid(initialwordstring, 1, tempposition - 1)
                        specialstring = Mid(specialstring, 1, tempposition - 1)
                    End If
                    textbkgroundcolor = initialwordstring
                    ' A stored conversation is recognised by its name followed by "//":
                    ' &LOAD[CHEST] matches an entry such as "Chest//..." in any case, and only the
                    ' part after "//" is kept.
                    tempbooleanstring = initialwordstring + "//"
                    tempbooleanstring = UCase(tempbooleanstring)
                    tempposition2 = Len(tempbooleanstring)
                    cntr = 1
                    keyfound = 0
                    ' Scans gbigone from index 1 until an empty entry or the first match. On a
                    ' match the loaded text, passed through RemoveCRLF, replaces the rest of the
                    ' current script and serial restarts at 0.
                    Do While Not gbigone(cntr) = "" And keyfound = 0
                        testthisitem = gbigone(cntr)
                        If Left(UCase(testthisitem), tempposition2) = tempbooleanstring Then
                            keyfound = cntr
                            tempitemstring = testthisitem
                            tempposition = InStr(tempitemstring, "//")
                            If tempposition > 0 Then tempitemstring = Mid(tempitemstring, tempposition + 2, 32000)
                            gitemstring = RemoveCRLF(tempitemstring)
                            serial = 0
                            gnameconversation = initialwordstring
                        End If
                        cntr = cntr + 1
                    Loop
                    ' An unknown name shows a message and flags the conversation to end, so the
                    ' loop stops after this pass.
                    If keyfound = 0 Then
                        tempitemstring = "Conversation or associated conversation(" + initialwordstring + ") not found"
                        gmessageboxshown = True
                        Dim saveconv As String = MsgBox(tempitemstring)
                        gmessageboxshown = False
                        gterminateconversationflag = 1
                    End If
                    ' An optional LABEL[...] anywhere in the statement starts a label search in
                    ' the loaded script. The last character is always dropped, then a trailing "]"
                    ' or "];": "START]" becomes "START", while "START];;" from an &THEN tail
                    ' becomes "START];" and then "START".
                    savetempposition = InStr(alpha2, "LABEL[")
                    If savetempposition > 0 Then
                        searchtext = Mid(alpha2, savetempposition + 6, 1000)
                        searchtext = Mid(searchtext, 1, Len(searchtext) - 1)

                        If Right(searchtext, 1) = "]" Then
                            searchtext = Mid(searchtext, 1, Len(searchtext) - 1)
                        End If
                        If Right(searchtext, 2) = "];" Then
                            searchtext = Mid(searchtext, 1, Len(searchtext) - 2)
                        End If
                        lookfor = searchtext
                    End If
                    gconvtitle = specialstring
                    displaytext = 0
                End If
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&SETREPLYANDGOTO[")) = "&SETREPLYANDGOTO[" Then
                    ' "&SETREPLYANDGOTO[" is 17 characters, so position 18 is the first character
                    ' inside the bracket. The text up to "]" becomes the stored reply, and the
                    ' trimmed rest without a trailing ";;" becomes the label:
                    ' "&SETREPLYANDGOTO[YES] NEXT" sets globalsavetemp23 to "YES" and lookfor to
                    ' "NEXT", both upper case.
                    parseaddition = Mid(alpha2, 18, 100000)
                    breakafterthis = parseaddition
                    tempposition = InStr(parseaddition, "]")
                    If tempposition > 0 Then
                        parseitem = Mid(parseaddition, 1, tempposition - 1)
                        secondaryleft = Mid(breakafterthis, tempposition + 1, 32000)
                    End If

                    globalsavetemp23 = parseitem
                    secondaryleft = Trim(secondaryleft)
                    If Right(secondaryleft, 2) = ";;" Then
                        secondaryleft = Mid(secondaryleft, 1, Len(secondaryleft) - 2)
                    End If

                    lookfor = secondaryleft
                    displaytext = 0
                End If
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&GOTO ")) = "&GOTO " Then
                    ' "&GOTO " is 6 characters. The ";;" added when this runs as an &THEN tail is
                    ' dropped.
                    initialwordstring = Mid(alpha2, 7, 1000)
                    initialwordstring = Trim(initialwordstring)
                    If Right(initialwordstring, 2) = ";;" Then initialwordstring = Mid(initialwordstring, 1, Len(initialwordstring) - 2)

                    ' The search only moves forward through gitemstring, so a label earlier in the
                    ' script is never found and every remaining statement is skipped.
                    lookfor = initialwordstring
                    displaytext = 0
                End If

                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&IFREPLYCONTAINS[")) = "&IFREPLYCONTAINS[" Then
                    parseaddition = a5glGetInsideBracket(Mid(alpha2, 17, 100000))
                    tempposition = InStr(UCase(globalsavetemp23), UCase(parseaddition))
                    If tempposition > 0 Then
                        tempposition = InStr(10, UCase(temporarytext), "&THEN ")
                    End If
                    If tempposition > 0 Then
                        lookforalternative = Trim(Mid(temporarytext, tempposition + 5, 10000)) + ";;"
                        alpha2 = UCase(temporarytext)
                        savesearchtextflag = 1
                    End If
                    displaytext = 0
                End If
                '
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&IFREPLYNOT[")) = "&IFREPLYNOT[" Then
                    ' "&IFREPLYNOT" is 11 characters, so position 12 is its "["; the branch is
                    ' taken when the stored reply differs, ignoring case.
                    parseaddition = a5glGetInsideBracket(Mid(alpha2, 12, 100000))
                    parseitem = UCase(parseaddition)
                    If parseitem <> UCase(globalsavetemp23) Then
                        tempposition = InStr(13, UCase(temporarytext), "&THEN ")
                        If tempposition > 0 Then
                            lookforalternative = Trim(Mid(temporarytext, tempposition + 5, 10000)) + ";;"
                            alpha2 = UCase(lookforalternative)
                            savesearchtextflag = 1
                            ' A tail that is a &GOTO is resolved here. The label after the first
                            ' space, cut at ";;", goes straight into lookfor, and
                            ' savesearchtextflag goes back to 0, so the next pass reads a fresh
                            ' statement under the label search. "&IFREPLYNOT[YES]&THEN &GOTO END2"
                            ' gives lookfor "END2".
                            If Left(alpha2, 5) = "&GOTO" Then
                                secondaryleft = alpha2
                                tempposition = InStr(secondaryleft, " ")
                                If tempposition > 0 Then secondaryleft = Mid(alpha2, tempposition + 1, 3200)
                                secondaryleft = Trim(secondaryleft)
                                tempposition = InStr(secondaryleft, ";;")
                                If tempposition > 0 Then
                                    secondaryleft = Mid(secondaryleft, 1, tempposition - 1)
                                End If
                                secondaryleft = Trim(secondaryleft)
                                lookfor = secondaryleft
                                savesearchtextflag = 0
                            End If
                        End If
                    End If
                    displaytext = 0
                End If
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&INFORMANDEND[")) = "&INFORMANDEND[" Then
                    temp = a5glStatInform(convargstr, CShort(serial), temporarytext)
                    ' After the message, statements are skipped up to one whose upper-case text
                    ' starts with DANGERSIGNS.
                    lookfor = "DANGERSIGNS"
                    displaytext = 0
                End If
                '
                '
                '
                If displaytext = 1 AndAlso Left(alpha2, Len("&END")) = "&END" Then
                    ' Leaves the loop at once; the rest of the script is not run and
                    ' gterminateconversationflag is left as it is.
                    Exit Do
                End If

                If displaytext = 1 AndAlso Left(alpha2, Len("&CLEARVARIABLES")) = "&CLEARVARIABLES" Then
                    ' Resets every element of both g5GLMemory arrays to its default value while
                    ' keeping their lengths.
                    System.Array.Clear(g5GLMemory1, 0, g5GLMemory1.Length)
                    System.Array.Clear(g5GLMemory2, 0, g5GLMemory2.Length)
                    displaytext = 0
                End If

                ' these two IFVARIABLE statements are very similar to &IFREPLY which
                ' does not need a variable for comparison.   &IFVARIABLE[]&IS[] requires a
                ' variable for the comparison.
                '
                If displaytext = 1 AndAlso (Left(alpha2, Len("&IFVARIABLE[")) = "&IFVARIABLE[" Or Left(alpha2, Len("&IFVARIABLEASNUMBER[")) = "&IFVARIABLEASNUMBER[") Then
                    variablestring = a5glGetInsideBracket(Mid(alpha2, 12, 100000))

                    If variablestring <> "$%$>undefinevariable<//*()" Then
                        '
                        'is the variable identical to the variable(statement)
                        'if yes replace with the rest of the sentence
                        tempposition = InStr(alpha2, "&IS[")
                        ' With an &IS[...] value equal to the bracket text, ignoring case, the
                        ' &THEN tail becomes the statement for the next pass.
                        If tempposition > 0 Then
                            temporarystring23 = a5glGetInsideBracket(Mid(alpha2, tempposition + 3, 100000))
                            If Left(alpha2, Len("&IFVARIABLEASNUMBER[")) = "&IFVARIABLEASNUMBER[" Then
                                variablestring = Str(variablestring)
                                variablestring = Trim(variablestring)
                            End If
                            If UCase(temporarystring23) = UCase(variablestring) Then
                                tempposition = InStr(10, UCase(temporarytext), "&THEN ")
                                If tempposition > 0 Then
                                    temporarystring32 = Trim(Mid(temporarytext, tempposition + 5, 10000)) + ";;"
                                    temporarytext = temporarystring32

                                    alpha2 = UCase(temporarytext)
                                    savesearchtextflag = 1

                                    temporarytext = temporarystring32
                                    lookforalternative = temporarystring32

                                    alpha2 = UCase(temporarytext)
                                    savesearchtextflag = 1

                                    ' If the tail contains GOTO, the text after "GOTO " up to ";;"
                                    ' is set as lookfor now; on the rerun the tail itself does not
                                    ' start with that label, so it is skipped as part of the
                                    ' search.
                                    tempposition = InStr(alpha2, "GOTO")
                                    If tempposition > 0 Then
                                        textitemHold = Mid(alpha2, tempposition + 5, 32000)
                                        tempposition = InStr(textitemHold, ";;")
                                        If tempposition > 0 Then textitemHold = Mid(textitemHold, 1, tempposition - 1)
                                        lookfor = textitemHold
                                    End If
                                End If
                            End If
                        End If
                    End If
                    displaytext = 0
                End If
                '
                If lookforalternative = secondaryleft6 Then
                    ' Only statements that are not comments are counted here. The counter is
                    ' checked before it rises, so the fifth consecutive pass whose text equals the
                    ' previous pass's text ends the run; a pass with different text sets it back
                    ' to 0 below.
                    If savedstatementstartposition = 4 Then
                        ' this is a very primitive way to look for an infinite
                        ' loop, if more sophisticated code is needed it goes here
                        ' to try and catch the infinite loops
                        gmessageboxshown = True
                        MsgBox("EVVINIA message(Conversation " + gconvtitle + ") appears to contain an indefinite loop, terminating conversation). Problematic statement is: " + lookforalternative)
                        gmessageboxshown = False
                        Exit Sub

                    End If
                    savedstatementstartposition = savedstatementstartposition + 1
                End If
            End If
            If lookforalternative <> secondaryleft6 Then
                savedstatementstartposition = 0
            End If
            ' After a rerun is set up, maxi keeps its earlier positive value so the loop test
            ' still passes. Otherwise it is recomputed, and the loop ends when the script, which
            ' &LOAD may just have replaced, has no separator left.
            If savesearchtextflag = 0 Then
                maxi = InStr(gitemstring, ";;")
            End If
        Loop
    End Sub

End Module
