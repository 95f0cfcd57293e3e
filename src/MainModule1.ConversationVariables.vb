' Runs the variable side of a scripted conversation: asking the user a question, adding to a
' stored number, filling &name placeholders into text, keeping a log and finding picture files.
' Variables live in two parallel arrays, g5GLMemory1 holding upper-cased names and g5GLMemory2
' their text values. a5glSubstitute reads these arrays, a5glSetVariable changes them, and
' a5glStatAskReply runs each question through a5glSubstitute before asking it. Questions travel
' through shared globals: globalsavetemp1 to globalsavetemp4 or ginputboxmessage are set before
' Form18 or SymptomFinder is shown, and the reply is read back from globalsavetemp23,
' ginputboxvalue and ginputboxcancel. Each question and answer is written to a wrapping log by
' AddToLog2.
Partial Module MainModule1

    ''' <summary>
    ''' Takes the text between the first [ and the next ] of statis, fills in its variables and asks
    ''' it in the way chosen by the first character of gsavesearchtext: 3 sets globalsavetemp2 and
    ''' globalsavetemp3 to Yes and No, 4 takes those two labels from gsavesearchtext, and 1 asks for
    ''' a number in a range. A missing bracket reports a syntax error and returns an empty string,
    ''' and any other leading character asks nothing.
    ''' </summary>
    Function a5glStatAskReply(ByVal currentprocedure As String, ByVal statnum As Int16, ByVal statis As String) As String
        a5glStatAskReply = ""
        Dim ctr As Integer
        Dim stringa As String
        Dim stringb As String
        ctr = InStr(statis, "[")
        If ctr = 0 Then
            a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        ' 32000 stands for the rest of the string, since Mid stops at the end of the text whatever
        ' length is asked for.
        statis = Mid(statis, ctr + 1, 32000)
        ctr = InStr(statis, "]")
        If ctr = 0 Then
            a5glSyntaxErrorMessage(currentprocedure, statnum, statis)
            Exit Function
        End If
        statis = Mid(statis, 1, ctr - 1)
        statis = a5glSubstitute(statis)
        ' stringa keeps the substituted question for the log entries that each branch writes.
        stringa = statis

        Dim response As Int32
        Dim logmsg As String

        If Left(gsavesearchtext, 1) = "3" Then
            ' A variable value put in by a5glSubstitute can bring a ] back into the text, so the
            ' question is cut again at it.
            ctr = InStr(statis, "]")
            If ctr > 0 Then
                statis = Mid(statis, 1, ctr - 1)
            End If
            globalsavetemp2 = "Yes"
            globalsavetemp3 = "No"
            globalsavetemp1 = statis
            globalsavetemp4 = "EVVINIA-Doctor (" + gconvtitle + ")"
            Form18.ShowDialog()
            logmsg = "Question: " + stringa
            AddToLog2(0, logmsg)
            logmsg = "Response: " + globalsavetemp23
            AddToLog2(0, logmsg)
            a5glStatAskReply = response
            Exit Function
        End If


        ' Expects gsavesearchtext such as 4[Agree,Disagree]: the text before the first comma
        ' becomes globalsavetemp2, and the rest, less a trailing ], becomes globalsavetemp3.
        ' Without the [ or the comma no dialog is shown, yet the question and the current
        ' globalsavetemp23 are still logged.
        If Left(gsavesearchtext, 1) = "4" Then
            ctr = InStr(gsavesearchtext, "[")
            If ctr > 0 Then
                stringb = Mid(gsavesearchtext, ctr + 1, 1000)
                ctr = InStr(stringb, ",")
                If ctr > 0 Then
                    globalsavetemp2 = Mid(stringb, 1, ctr - 1)
                    globalsavetemp3 = Mid(stringb, ctr + 1, 1000)
                    If Right(globalsavetemp3, 1) = "]" Then
                        globalsavetemp3 = Mid(globalsavetemp3, 1, Len(globalsavetemp3) - 1)
                    End If
                    globalsavetemp1 = statis
                    Form18.ShowDialog()

                End If
            End If
            logmsg = "Question: " + stringa
            AddToLog2(0, logmsg)
            logmsg = "Response: " + globalsavetemp23
            AddToLog2(0, logmsg)
            a5glStatAskReply = response
            Exit Function
        End If

        ' Expects gsavesearchtext such as 1[10,20]; the [, a later comma and a later ] must all be
        ' present, or a syntax error is reported.
        If Left(gsavesearchtext, 1) = "1" Then

            Dim pointa, pointb, pointc As Integer
            pointa = InStr(gsavesearchtext, "[")
            pointb = InStr(pointa + 1, gsavesearchtext, ",")
            pointc = InStr(pointb + 1, gsavesearchtext, "]")

            If pointa = 0 Or pointb = 0 Or pointc = 0 Then
                a5glSyntaxErrorMessage(currentprocedure, statnum, statis)

                logmsg = "Question: " + stringa
                AddToLog2(0, logmsg)
                logmsg = "Response: " + globalsavetemp23
                AddToLog2(0, logmsg)
                a5glStatAskReply = response
                Exit Function

            End If

            Dim valuestring As String
            valuestring = Trim(Mid(gsavesearchtext, pointa + 1, 3200))
            pointa = InStr(valuestring, ",")
            Dim low1 As String
            ' Trace for 1[10,20]: valuestring is 10,20], low1 is 10, high1 is first 20] and then
            ' 20, which gives the prompt Enter a value between 10 and 20.
            low1 = Mid(valuestring, 1, pointa - 1)
            Dim high1 As String
            Dim passnumber As Integer
            high1 = Mid(valuestring, pointa + 1, 32000)
            pointa = InStr(high1, "]")
            high1 = Mid(high1, 1, pointa - 1)
            ginputboxmessage = "Enter a value between " & low1 & " and " & high1

            ginputboxvalue = ""
            ' The dialog is shown again until its value is numeric. Cancelling sets
            ' gterminateconversationflag to 1 and returns an empty string.
            Do Until IsNumeric(ginputboxvalue)
                SymptomFinder.ShowDialog()
                If ginputboxcancel = True Then
                    a5glStatAskReply = ""
                    gterminateconversationflag = 1
                    Exit Function
                End If
            Loop
            ' Val gives a Double that is rounded into the Integer, so 14.6 is checked as 15.
            passnumber = Val(ginputboxvalue)
            ' The range is enforced only when both bounds are numeric; with text bounds any number
            ' is accepted. With bounds 10 and 20, an entry of 25 shows the message and asks again.
            If IsNumeric(low1) And IsNumeric(high1) Then
                Dim high2, low2 As Single
                high2 = Val(high1)
                low2 = Val(low1)
                Do While passnumber < low2 Or passnumber > high2
                    ' gmessageboxshown is true only while the range message is on screen.
                    gmessageboxshown = True
                    MsgBox("Number entered is outside the range ")
                    gmessageboxshown = False
                    SymptomFinder.ShowDialog()
                    If ginputboxcancel = True Then
                        a5glStatAskReply = ""
                        gterminateconversationflag = 1
                        Exit Function
                    End If
                    passnumber = Val(ginputboxvalue)
                Loop
            End If

            ' The accepted entry, upper-cased, becomes the answer in globalsavetemp23, and the
            ' function's own return value stays empty.
            globalsavetemp23 = UCase(ginputboxvalue)
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Adds an amount to a stored variable. The first [..] of statis names the target, and the
    ''' bracket after &amp;ADJUSTBY[ gives the amount, which is either a number or an &amp;name
    ''' whose stored value is used. The stored value changes only when the target exists and both
    ''' values are numeric; otherwise nothing changes. The return value is always empty.
    ''' </summary>
    Function a5glSetVariable(ByVal currentprocedure As String, ByVal statnum As Int16, ByVal statis As String) As String

        a5glSetVariable = ""

        Dim modtest2 As Int16
        Dim incrementvalue2 As String

        Dim statis2 As String
        Dim incrementvalue1 As String
        Dim modtest3 As String
        Dim modtest4 As String
        Dim incrementvalue3 As String

        Dim mvarpt1, mvarpt2, lastmod As Int16
        Dim modoperator, modvariableorconstant As String
        Dim modobject As String

        Dim memoryloc1, memoryloc2 As Int16
        Dim memorycurrentvalue As String
        modoperator = ""
        modobject = ""

        statis2 = statis
        modtest2 = InStr(statis, "[")
        If modtest2 <> 0 Then
            modtest4 = Mid(statis2, modtest2 + 1, 32000)
            modtest2 = InStr(modtest4, "]")
            If modtest2 <> 0 Then
                modtest4 = Mid(modtest4, 1, modtest2 - 1)
                modtest4 = UCase$(modtest4)
                ' The whole statement is searched again, not just the part after the name; the +10
                ' skips the ten characters of &ADJUSTBY[.
                modtest2 = InStr(statis2, "&ADJUSTBY[")
                If modtest2 <> 0 Then
                    modoperator = "+"
                    modtest3 = Mid(statis2, modtest2 + 10, 32000)
                    modtest2 = InStr(modtest3, "]")
                    If modtest2 <> 0 Then
                        modtest3 = Mid(modtest3, 1, modtest2 - 1)

                        'adjust current value of modtest4 variable by value of model2

                        memoryloc2 = 1
                        lastmod = 0
                        ' The name table is scanned up to its first empty name, and if a name
                        ' appears twice the last matching slot wins.
                        Do While g5GLMemory1(memoryloc2) <> ""
                            If g5GLMemory1(memoryloc2) = modtest4 Then lastmod = memoryloc2 : memorycurrentvalue = g5GLMemory2(memoryloc2)
                            memoryloc2 = memoryloc2 + 1
                        Loop

                        'need to test for increment variable (&var_name)

                        If Left(modtest3, 1) = "&" Then
                            ' An amount that starts with & and names a stored variable is replaced
                            ' by that variable's value. An unknown &name stays as text and so
                            ' fails the numeric test below.
                            modtest3 = UCase(modtest3)

                            mvarpt1 = 1
                            mvarpt2 = 0

                            Do While g5GLMemory1(mvarpt1) <> ""
                                If g5GLMemory1(mvarpt1) = modtest3 Then mvarpt2 = mvarpt1 : incrementvalue1 = g5GLMemory2(mvarpt1)
                                mvarpt1 = mvarpt1 + 1
                            Loop

                            If mvarpt2 > 0 Then
                                modvariableorconstant = "v"
                                modtest3 = incrementvalue1
                            End If
                        End If

                        If lastmod > 0 Then
                            If IsNumeric(memorycurrentvalue) = True Then
                                If IsNumeric(modtest3) = True Then
                                    ' Both values pass through Int16 variables, so fractions are
                                    ' rounded and a value or sum outside -32768 to 32767 raises an
                                    ' overflow error. Example: a stored 5 with an amount of 2
                                    ' stores Str(7), which is " 7" because Str adds a leading
                                    ' space to non-negative numbers.
                                    memoryloc2 = Val(memorycurrentvalue)
                                    modtest2 = Val(modtest3)
                                    incrementvalue2 = Str(memoryloc2 + modtest2)
                                    g5GLMemory2(lastmod) = incrementvalue2
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Replaces each &amp;name in string1 with its stored value. A name runs from the &amp; to the
    ''' first space, comma, question mark or ], and it is looked up upper-cased, with its &amp;, in
    ''' slots 1 to 500 of g5GLMemory1. An unknown name becomes a fixed marker text instead.
    ''' Everything up to and including the first [ is kept aside in skipcode and is put back
    ''' unchanged afterwards.
    ''' </summary>
    Function a5glSubstitute(ByVal string1 As String) As String
        Dim Part1 As String
        Dim part2 As String
        Dim mvar As String
        Dim memoryloc1 As Int16
        Dim memorycurrentvalue As String
        Dim tstring As String
        Dim ctr, lastctr, strcnt, firstctr, secondctr, thirdctr, fourthctr As Int16
        Dim tstring2 As String
        Dim lastctr2 As Int16
        Dim skipcode As String
        tstring = string1
        lastctr = 0
        skipcode = ""

        ctr = InStr(tstring, "[")
        If ctr > 0 Then
            skipcode = Mid(tstring, 1, ctr)
            tstring = Mid(tstring, ctr + 1, 32000)
        End If

        ctr = InStr(tstring, "&")

        ' The loop ends when no & remains, or when the next & is at the same position as the last
        ' one, as happens when a value put in starts with &.
        Do While ctr > 0 And lastctr <> ctr

            '           "Humans need &var1 of food and who &var2 "

            lastctr = ctr
            tstring2 = Mid(tstring, ctr, 10000)
            firstctr = InStr(tstring2, " ")

            secondctr = InStr(tstring2, ",")
            thirdctr = InStr(tstring2, "?")
            fourthctr = InStr(tstring2, "]")

            ' The earliest of the four delimiters ends the name. Each delimiter is first taken as
            ' a fallback in case no space was found.
            If firstctr = 0 And secondctr > 0 Then
                firstctr = secondctr
            End If

            If firstctr = 0 And thirdctr > 0 Then
                firstctr = thirdctr
            End If

            If firstctr = 0 And fourthctr > 0 Then
                firstctr = fourthctr
            End If

            If secondctr > 0 And secondctr < firstctr Then
                firstctr = secondctr
            End If

            If thirdctr > 0 And thirdctr < firstctr Then
                firstctr = thirdctr
            End If

            If fourthctr > 0 And fourthctr < firstctr Then
                firstctr = fourthctr
            End If
            If firstctr > 0 Then
                tstring2 = Mid(tstring2, 1, firstctr - 1)
            End If
            firstctr = InStr(tstring2, " ")
            If firstctr > 0 Then
                tstring2 = Mid(tstring2, 1, firstctr - 1)
            End If
            Part1 = Mid(tstring, 1, ctr - 1)
            part2 = Mid(tstring, ctr + Len(tstring2), 32000)
            mvar = UCase(tstring2)
            memoryloc1 = 1
            Do While g5GLMemory1(memoryloc1) <> mvar And memoryloc1 < 500
                memoryloc1 = memoryloc1 + 1
            Loop

            memorycurrentvalue = "$%$>undefinevariable<//*()"

            If g5GLMemory1(memoryloc1) = mvar Then
                memorycurrentvalue = g5GLMemory2(memoryloc1)

            End If


            ' One space before the name is dropped and a single space is put back. So "Humans need
            ' &var1 of food", with &VAR1 stored as 2 kg, becomes "Humans need 2 kg of food", and a
            ' name with no space before it gains one.
            If Part1 <> "" Then
                If Right(Part1, 1) = " " Then
                    Part1 = Mid(Part1, 1, Len(Part1) - 1)
                End If
            End If

            If Part1 <> "" Then
                tstring = Part1 + " " + memorycurrentvalue + part2
            Else
                tstring = memorycurrentvalue + part2
            End If
            ctr = InStr(tstring, "&")

        Loop

        If skipcode <> "" Then
            tstring = skipcode + tstring
        End If

        a5glSubstitute = tstring

    End Function

    ''' <summary>
    ''' Stores logmsg in the decisionlog2 ring. The message Clear Log is not stored; it empties the
    ''' array and resets the pointer instead. The pointer moves before each write and goes from 499
    ''' back to 1, so slots 1 to 499 are used, slot 0 stays empty, and the oldest entry is
    ''' overwritten. Returns 1 after storing a message.
    ''' </summary>
    Function AddToLog2(ByVal pnumb As Int16, ByVal logmsg As String) As Int16
        If logmsg = "Clear Log" Then
            Array.Clear(decisionlog2, 0, decisionlog2.Length)
            decisionlog2ptr = 0
            Exit Function
        End If
        decisionlog2ptr = decisionlog2ptr + 1
        If decisionlog2ptr = 500 Then decisionlog2ptr = 1
        decisionlog2(decisionlog2ptr) = logmsg
        AddToLog2 = 1
    End Function


    ' Shows a newly loaded picture in the box and disposes the one it replaces, so that
    ' picture's file is not kept locked.
    Friend Sub ShowImage(ByVal box As PictureBox, ByVal picture As Image)
        ' The old image is disposed only after the box shows the new one, so the box never holds a
        ' disposed image.
        Dim previous As Image = box.Image
        box.Image = picture
        If previous IsNot Nothing Then previous.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a path under which the picture can be opened, after TranslateDescription has
    ''' rewritten picpath. It does not return the image.
    ''' </summary>
    Public Function LoadAPicture(ByVal picpath As String) As String
        Dim lSuccess As Int16
        Dim mynetloc As String
        lSuccess = 0

100:    On Error GoTo Mylabel

110:    picpath = TranslateDescription(picpath)

120:    mynetloc = UCase(picpath)

        ' Candidate folders are tried in a fixed order: c:\ plus gusenetdirectory, Program Files
        ' (x86), Program Files, then the path as given. The first file that loads wins, and an
        ' empty string means none loaded.
        ' Forward slashes, which Windows accepts too, let Mono's image loader find the file.
        mynetloc = Replace("c:\" + gusenetdirectory + "\" + picpath, "\", "/")
        ' The image is opened only to prove that the file can be read, and it is disposed at once
        ' so that the file is not held open.
        Image.FromFile(mynetloc).Dispose()
        ' A failed load jumps to Mylabel, which sets lSuccess to 1 and resumes at this check, so
        ' the next candidate is tried.
        If lSuccess = 0 Then LoadAPicture = mynetloc : Exit Function

        ' lSuccess is reset before each later candidate so that an earlier failure does not count
        ' against it.
        lSuccess = 0
        mynetloc = "c:\Program Files (x86)\EVVINIADirNet\" + picpath
        Image.FromFile(mynetloc).Dispose()
        If lSuccess = 0 Then LoadAPicture = mynetloc : Exit Function

        lSuccess = 0
        mynetloc = "c:\Program Files\EVVINIADirNet\" + picpath
        Image.FromFile(mynetloc).Dispose()
        If lSuccess = 0 Then LoadAPicture = mynetloc : Exit Function

        lSuccess = 0
        mynetloc = picpath
        Image.FromFile(mynetloc).Dispose()
        If lSuccess = 0 Then LoadAPicture = mynetloc : Exit Function
        LoadAPicture = ""
        Exit Function

' Any error in the function lands here, including one from TranslateDescription. Resume Next
' continues with the statement after the one that failed.
Mylabel:
        lSuccess = 1
        Resume Next

    End Function

End Module
