' Runs the statements of a conversation script, one handler per statement keyword. Each a5glStat*
' handler takes the procedure name, the statement number and the statement text, and returns "". A
' handler reads its argument from the first "[" to the next "]". If a bracket is missing it shows
' a syntax-error box; otherwise it logs, prompts or fills shared globals such as
' globalsavetemp1/2/4 before opening a modal form. LoadConversations reads the Conversations file
' into gbigone, and a5glGetGlobals then runs the &DEFINE statements from the
' INITIALIZATION.GLOBALS// entry. Variables live in the parallel arrays g5GLMemory1 (upper-cased
' names) and g5GLMemory2 (values), which are written by a5glStatDefine and read by the log and
' high-variable handlers.
Option Strict Off
Option Explicit On

Partial Module MainModule1
    ' used with form 13
    Sub a5glGetGlobals()
        ' blank usertext & EVVINIAMemory
        System.Array.Clear(usertext4, 0, usertext4.Length)
        System.Array.Clear(usertext6, 0, usertext6.Length)
        System.Array.Clear(g5GLMemory1, 0, g5GLMemory1.Length)
        System.Array.Clear(g5GLMemory2, 0, g5GLMemory2.Length)
        Dim t6, t4, t5 As String
        Dim t2, t3, t7 As Integer
        Dim t9 As Integer
        ' Both the header and each entry are upper-cased, so the header matches in any case, but
        ' only at the very start of an entry.
        t6 = "initialization.globals//"
        t6 = UCase(t6)
        t9 = Len(t6)
        t2 = 1
        t3 = 0
        ' The scan starts at index 1 and stops at the first empty entry or the first match; t3
        ' staying 0 means no globals entry exists.
        Do While gbigone(t2) <> "" And t3 = 0
            If Mid(UCase(gbigone(t2)), 1, t9) = t6 Then
                t3 = t2
            End If
            t2 += 1
        Loop
        If t3 <> 0 Then
            t4 = gbigone(t3)
            t4 = RemoveCRLF(t4)
            ' Any text before the first &DEFINE[ is dropped.
            t7 = InStr(t4, "&DEFINE[")
            If t7 > 0 Then
                t4 = Mid(t4, t7, 32000)
            End If
            ' Statements are split on ";" and text after the last ";" is never run: "&DEFINE[&A]
            ' &AS[1];&DEFINE[&B] &AS[2]" defines only &A.
            t7 = InStr(t4, ";")
            Do While t7 > 0
                t5 = Mid(t4, 1, t7 - 1)
                t5 = Trim(t5)
                ' Trim removes only spaces, so leading tabs are stripped one at a time here.
                Do While Left(t5, 1) = vbTab
                    t5 = Mid(t5, 2, 32000)
                Loop
                t4 = Mid(t4, t7 + 1, 32000)
                ' Only pieces starting with &DEFINE in any case are run, with procedure name ""
                ' and statement 0 shown in any syntax-error box.
                If Left(UCase(t5), Len("&DEFINE")) = "&DEFINE" Then
                    temp1 = a5glStatDefine("", 0, t5)
                End If
                t7 = InStr(t4, ";")
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Returns "" when there is no "[" or no "]" after it; "&amp;X[abc]def" yields
    ''' a5glSubstitute("abc").
    ''' </summary>
    Public Function a5glGetInsideBracket(ByVal string1 As String) As String
        ' get argument from inside brackets
        a5glGetInsideBracket = ""
        Dim t As String
        Dim t2 As Short
        t2 = InStr(string1, "[")

        If t2 <> 0 Then
            t = Mid(string1, t2 + 1, 32000)
            t2 = InStr(t, "]")
            If t2 <> 0 Then
                a5glGetInsideBracket = a5glSubstitute(Mid(t, 1, t2 - 1))
            End If
        End If
    End Function
    Sub LoadConversations()
        Static convpath As String
        Static ct7 As Short
        convpath = gdrivetouse + gusenetdirectory + "\Conversations"
        ' Any error jumps to trap1, including a failed open; the open comes before the clear, so
        ' in that case gbigone keeps its previous contents.
        On Error GoTo trap1
        FileOpen(39, convpath, OpenMode.Input)
        System.Array.Clear(gbigone, 0, gbigone.Length)
        ' Entries start at index 1, which matches the scans in this module that begin at 1. Each
        ' line is translated, then copied to ComversationsArray.
        ct7 = 1
        Do While Not EOF(39)
            temp1 = LineInput(39)
            gbigone(ct7) = TranslateDescription(temp1)
            ComversationsArray(ct7) = gbigone(ct7)
            ct7 = ct7 + 1
        Loop
        FileClose(39)
' This point is reached both after a normal read and after an error, so the file is closed on
' either path.
trap1:
        FileClose(39)
    End Sub
    ''' <summary>
    ''' Shows the bracket text as the prompt, with "EVVINIA-Doctor " plus gconvtitle as the title.
    ''' The reply is upper-cased into globalsavetemp23, and both the question and the raw reply are
    ''' logged.
    ''' </summary>
    Public Function a5glStatAskInput(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        Dim t2, t3, t4 As String
        Dim t5 As Short

        a5glStatAskInput = ""
        t5 = InStr(statis, "[")
        If t5 = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, t5 + 1, 32000)
        t5 = InStr(statis, "]")
        ' statis now holds only the text after "[", so this error box shows that part rather than
        ' the whole statement.
        If t5 = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, 1, t5 - 1)
        t4 = statis
        t2 = ""
        t3 = "EVVINIA-Doctor " + gconvtitle
        t2 = InputBox(statis, t3, t2)
        globalsavetemp23 = UCase(t2)
        logmsg = "Question: " + t4
        AddToLog2(0, logmsg)
        logmsg = "Response: " + t2
        AddToLog2(0, logmsg)
    End Function
    ''' <summary>
    ''' gmessageboxshown stays True while the modal box is open. Str gives positive numbers a
    ''' leading space, so statement 5 shows as " 5".
    ''' </summary>
    Public Function a5glSyntaxErrorMessage(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        gmessageboxshown = True
        MsgBox("Syntax Error in Procedure(" + currentprocedure + "), in statement " + Str(statnum) + ", the statement is: " + statis)
        gmessageboxshown = False
        a5glSyntaxErrorMessage = ""
    End Function
    Public Function a5glStatWriteToLog(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        Dim t5, t4 As Short
        Dim t2 As String

        a5glStatWriteToLog = ""
        t5 = InStr(statis, "[")
        If t5 = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, t5 + 1, 32000)
        t5 = InStr(statis, "]")
        If t5 = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, 1, t5 - 1)
        ' An argument starting with "&" is treated as a variable name and replaced by its stored
        ' value; any other argument is logged as written.
        If Left(statis, 1) = "&" Then
            t2 = UCase(statis)
            t4 = 1
            ' The search stops on a match, at the first empty name or at index 1000. If the name
            ' is missing, the value paired with the slot where the search stopped is logged.
            Do While g5GLMemory1(t4) <> t2 And t4 < 1000 And g5GLMemory1(t4) <> ""
                t4 += 1
            Loop
            statis = g5GLMemory2(t4)
        End If
        AddToLog2(0, statis)
    End Function
    Public Function a5glStatShowPicture(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        Dim t As Short
        Dim t2, t3 As String

        a5glStatShowPicture = ""
        t = InStr(statis, "[")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t3 = Mid(statis, t + 1, 10000)
        t = InStr(t3, "]")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        ' t2 starts as everything after the first "]": "&SHOWPICTURE[a.jpg];" leaves t2 as ";",
        ' which is cleared below.
        t2 = Mid(t3, t + 1, 10000)
        t3 = Mid(t3, 1, t - 1)
        temp1 = LoadAPicture(t3)
        ' An empty result from LoadAPicture shows two boxes, the path message and then the syntax
        ' error.
        If temp1 = "" Then
            gmessageboxshown = True
            MsgBox("Picture path not found")
            gmessageboxshown = False
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        ' A second bracket is optional; when it is present, only its contents go to
        ' globalsavetemp2.
        t = InStr(t2, "[")
        If t > 0 Then
            t2 = Mid(t2, t + 1, 10000)
            t = InStr(t2, "]")
            If t = 0 Then
                temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
                Exit Function
            Else
                t2 = Mid(t2, 1, t - 1)
            End If
        End If
        ' Form5 reads the path and text from these globals. Overwriting gsavesearchtext with "3"
        ' also makes a later &MULTIPLECHOICE or &DECISIONBOX check fail, because that check needs
        ' a leading "2".
        gsavesearchtext = "3"
        globalsavetemp1 = t3
        globalsavetemp2 = t2
        If globalsavetemp2 = ";" Then
            globalsavetemp2 = ""
        End If
        Form5.ShowDialog()
    End Function
    Public Function a5glStatShowNote(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        Dim t2 As String
        Dim t As Short
        Dim t3 As String
        Dim t7 As Short
        Dim t5 As String

        a5glStatShowNote = ""
        t5 = statis
        t7 = InStr(t5, "[")
        If t7 = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t5 = Mid(t5, t7 + 1, 32000)
        t7 = InStr(t5, "]")
        If t7 = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t5 = Mid(t5, 1, t7 - 1)
        t7 = InStr(1, t5, "/")
        ' Without "/" the statement ends silently, without an error box.
        If t7 = 0 Then
            Exit Function
        End If
        ' "&SHOWNOTE[x/ Fever ]" gives gfromsql "x", gfromsq2 " Fever ", and the search key
        ' "note(fever)".
        gfromsql = Mid(t5, 1, t7 - 1)
        gfromsq2 = Mid(t5, t7 + 1, 1000)
        gfromsq2 = Mid(gfromsq2, 1, Len(gfromsq2))
        t7 = InStr(statis, "[")
        If t7 = 0 Then
            Exit Function
        End If
        t3 = Mid(statis, t7 + 1, 3200)
        t7 = InStr(t3, "/")
        If t7 = 0 Then
            Exit Function
        End If
        t3 = Mid(t3, t7 + 1, 3200)
        t7 = InStr(t3, "]")
        If t7 = 0 Then
            Exit Function
        ElseIf t7 = 1 Then
            Exit Function

        End If
        t3 = Mid(t3, 1, t7 - 1)
        t3 = Trim(t3)
        t3 = "Note(" + t3 + ")"
        t3 = LCase(t3)
        t2 = ""
        t = 1
        ' search in help records for note
        Do While ghelprecords(t) <> "" And t < 501
            temp1 = GetFieldFromDatabank(ghelprecords(t), "15")
            temp1 = TranslateDescription(temp1)
            If LCase(temp1) = t3 Then
                t2 = ghelprecords(t)
            End If
            t += 1
        Loop
        ' found the note
        If t2 = "" Then
            gmessageboxshown = True
            MsgBox("Note not found in the Documentation databank")
            gmessageboxshown = False
        Else
            ' show note
            temp1 = GetFieldFromDatabank(t2, "03")
            t2 = Trim(temp1)
            t2 = TranslateDescription(t2)

            ghelpuseasis = 1
            globalsavetemp2 = t3
            globalsavetemp3 = FormatViewSingleSpace(t2, vbTab)
            Form13.ShowDialog()
            ghelpuseasis = 0
            Exit Function

        End If
    End Function
    Public Function a5glStatShowDisorder(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        Dim t2 As Short
        Dim t3 As String
        Dim t As Short

        a5glStatShowDisorder = ""
        t = InStr(statis, "[")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, t + 1, 32000)
        t = InStr(statis, "]")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, 1, t - 1)
        t3 = statis
        t3 = UCase(t3)
        ' Find pattern
        If illness(1) = "" Then
            LoadMainDBA()
        End If
        patternpointer = 0
        t2 = 1
        ' patternpointer is a shared global that ends up holding the first case-insensitive match
        ' of a translated illness name, or 0 if there is none.
        Do While illness(t2) <> "" And patternpointer = 0
            If UCase(TranslateDescription(illness(t2))) = t3 Then
                patternpointer = t2
            End If
            t2 += 1
        Loop
        If patternpointer = 0 Then
            Dim t4 As String
            t4 = "Disorder(" + statis + ") is not defined."
            gmessageboxshown = True
            MsgBox(t4)
            gmessageboxshown = False
        End If
        If patternpointer <> 0 Then
            ' DiseaseEntry fills gbigone with condition names, so the conversations held there are
            ' put back; disposing it lets the next &SHOWDISORDER fill it anew.
            Dim keepgbigone() As String = gbigone.Clone()
            DiseaseEntry.ShowDialog()
            DiseaseEntry.Dispose()
            gbigone = keepgbigone
        End If

    End Function
    Public Function a5glStatShowDanger(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        Dim t As Short
        a5glStatShowDanger = ""
        t = InStr(statis, "[")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, t + 1, 32000)
        t = InStr(statis, "]")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, 1, t - 1)
        ' The substituted argument is split on commas before Form14 is shown.
        statis = a5glSubstitute(statis)
        ParseUsingComma(statis)
        Form14.ShowDialog()
    End Function
    Public Function a5glStatMultipleChoice(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        a5glStatMultipleChoice = ""
        Dim t2 As String
        Dim t As Short
        Dim t3 As Short
        ' The prerequisite needs gsavesearchtext to start with "2" and to hold a "[" before a "]":
        ' "2[yes,no]" passes, while "1[yes]" and "2]x[" fail.
        t = InStr(gsavesearchtext, "[")
        t3 = InStr(gsavesearchtext, "]")
        If t3 < t Then
            t = 0
        End If
        ' This error box quotes the statement text, not its number.
        If Left(gsavesearchtext, 1) <> "2" Or t = 0 Or t3 = 0 Then
            t2 = "Procedure(" + currentprocedure + "), statement(" + statis + ") has no pre-requisite &VALIDREPLYCHOICES"
            gmessageboxshown = True
            t2 = MsgBox(t2)
            gmessageboxshown = False
            Exit Function
        End If
        t = InStr(statis, "[")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t2 = Mid(statis, t + 1, 10000)
        t = InStr(t2, "]")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t2 = Mid(t2, 1, t - 1)
        t2 = a5glSubstitute(t2)
        ' Form12 reads the substituted argument from globalsavetemp1.
        globalsavetemp1 = t2
        Form12.ShowDialog()
        Exit Function
    End Function
    Public Function a5glStatInform(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        Dim t As Short
        Dim t2 As String

        a5glStatInform = ""
        t = InStr(statis, "[")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, t + 1, 32000)
        t = InStr(statis, "]")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, 1, t - 1)
        statis = a5glSubstitute(statis)
        t2 = "EVVINIA-Doctor (" + gconvtitle + ")"
        ' Form18 takes the text from globalsavetemp1, the mode "INFORM" from globalsavetemp2 and
        ' the title from globalsavetemp4; the text is logged before the form opens.
        globalsavetemp1 = statis
        globalsavetemp2 = "INFORM"
        globalsavetemp4 = t2
        logmsg = "Information: " + statis
        AddToLog2(0, logmsg)
        Form18.ShowDialog()
        Exit Function
    End Function
    Public Function a5glStatHighVariable(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        a5glStatHighVariable = ""
        Dim t As Integer
        Dim t4 As String
        Dim ct2 As Short
        Dim t3 As String
        Dim w1 As String
        Dim iv1 As Short
        Dim iv2 As Short
        Dim x1 As Integer
        t = InStr(statis, "[")
        ' The statement is "[names] ... &IS[name] ... INFORM[text]". A missing list or &IS part
        ' ends silently, unlike a missing INFORM part.
        If t = 0 Then
            Exit Function
        End If
        t3 = Mid(statis, t + 1, 32000)
        t = InStr(t3, "]")
        If t = 0 Then
            Exit Function
        End If
        t3 = Mid(t3, 1, t - 1)
        t3 = UCase(t3)
        t = InStr(statis, "&IS[")
        If t = 0 Then
            Exit Function
        End If
        t4 = Mid(statis, t + 4, 32000)
        t = InStr(t4, "]")
        If t = 0 Then
            Exit Function
        End If
        t4 = Mid(t4, 1, t - 1)
        t4 = Trim(t4)
        t4 = UCase(t4)
        ' t3 was upper-cased before parsing, so the names compare against upper-cased stored names
        ' and the upper-cased &IS value.
        ParseUsingComma(t3)
        System.Array.Clear(words2, 0, words2.Length)
        ct2 = 1
        ' words2(i) gets the value of variable word(i); if a name occurs twice in memory, the
        ' later value wins.
        Do While word(ct2) <> ""
            x1 = 1
            Do While g5GLMemory1(x1) <> ""
                If word(ct2) = g5GLMemory1(x1) Then
                    words2(ct2) = g5GLMemory2(x1)
                End If
                x1 = x1 + 1
            Loop
            ct2 = ct2 + 1
        Loop
        ' iv2 starts at 0, so only a numeric value above 0 can replace the first name, and ties
        ' keep the earlier one. For &A=3, &B=5, &C=5 the winner is &B; if no value is positive, it
        ' stays &A.
        w1 = word(1)
        ct2 = 1
        Do While word(ct2) <> ""
            If IsNumeric(words2(ct2)) Then
                iv1 = Val(words2(ct2))
                If iv1 > iv2 Then
                    iv2 = iv1
                    w1 = word(ct2)
                End If
            End If
            ct2 = ct2 + 1
        Loop
        If w1 = t4 Then
            ' issue inform
            t = InStr(statis, "INFORM[")
            If t = 0 Then
                temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
                Exit Function
            End If
            statis = Mid(statis, t + 7, 32000)
            t = InStr(statis, "]")
            If t = 0 Then
                temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
                Exit Function
            End If
            statis = Mid(statis, 1, t - 1)
            statis = a5glSubstitute(statis)
            t3 = "EVVINIA-Doctor (" + gconvtitle + ")"
            globalsavetemp1 = statis
            globalsavetemp2 = "INFORM"
            globalsavetemp4 = t3
            logmsg = "Information: " + statis
            AddToLog2(0, logmsg)
            Form18.ShowDialog()
            Exit Function

        End If
    End Function
    ''' <summary>
    ''' Handles "&amp;DEFINE[name] &amp;AS[value]": "&amp;DEFINE[&amp;dose] &amp;AS[5]" stores
    ''' "&amp;DOSE" with value "5". The value is neither trimmed nor upper-cased.
    ''' </summary>
    Public Function a5glStatDefine(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        Dim t As Short
        Dim t2, t3 As String
        Dim t4, t5 As Short
        Dim vt1, s3 As String

        a5glStatDefine = ""
        vt1 = statis
        t = InStr(statis, "[")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, t + 1, 32000)
        t = InStr(statis, "]")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, 1, t - 1)
        s3 = statis

        ' &AS[ is searched only after the first "]", so a name containing &AS[ cannot be mistaken
        ' for the value.
        t = InStr(vt1, "]")
        t3 = Mid(vt1, t + 1, 10000)
        t = InStr(t3, "&AS[")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t3 = Mid(t3, t + 4, 10000)
        t = InStr(t3, "]")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t3 = Mid(t3, 1, t - 1)
        'Globals
        t5 = 0
        t2 = UCase(s3)
        t4 = 1
        Do While g5GLMemory1(t4) <> "" And t5 = 0
            If g5GLMemory1(t4) = t2 Then
                t5 = t4
            End If
            t4 += 1
        Loop
        ' If the name is not found, the loop ends at the first empty slot, which becomes the new
        ' entry. If it is found, t4 has already moved past the match, so it is reset to t5 to
        ' overwrite the existing value.
        If t5 > 0 Then
            t4 = t5
        End If
        g5GLMemory1(t4) = UCase(s3)
        g5GLMemory2(t4) = t3

    End Function
    Public Function a5glStatDecisionBox(ByVal currentprocedure As String, ByVal statnum As Short, ByVal statis As String) As String
        a5glStatDecisionBox = ""
        Dim t2 As String
        Dim t As Short
        Dim t3 As Short
        t = InStr(gsavesearchtext, "[")
        t3 = InStr(gsavesearchtext, "]")
        If t3 < t Then
            t = 0
        End If
        ' This is the same prerequisite test as &MULTIPLECHOICE, but this box quotes the statement
        ' number; on success Form7 reads the argument from globalsavetemp1.
        If Left(gsavesearchtext, 1) <> "2" Or t = 0 Or t3 = 0 Then
            gmessageboxshown = True
            t2 = "Procedure(" + currentprocedure + "), &DECISIONBOX statement(" + Str(statnum) + ") has no pre-requisite &VALIDREPLYCHOICES"
            t2 = MsgBox(t2)
            gmessageboxshown = False
            Exit Function
        End If
        t = InStr(statis, "[")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t2 = Mid(statis, t + 1, 10000)
        t = InStr(t2, "]")
        If t = 0 Then
            temp1 = a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        t2 = Mid(t2, 1, t - 1)
        t2 = a5glSubstitute(t2)
        globalsavetemp1 = t2
        Form7.ShowDialog()
        Exit Function
    End Function
End Module
