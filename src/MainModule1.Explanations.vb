' Turns a typed term into explanation text by searching several in-memory sources in a fixed
' order, and supplies the field, word and list helpers that search relies on. GetExplanation reads
' the symptoms file and the Dictionary file on first need. It then tries the symptoms databank,
' dictionary entries, illness names, the separate words of the term and finally the diagnosis
' records, returning text from the first source that yields any and recording the matched term in
' gactualterm. Records hold fields that begin with Chr(1) and a two-character code, and run up to
' the next Chr(1). Most working values are module-level variables, so the word and words2 arrays
' filled by ParsePlain and the saveit arrays that SortListByMatches reorders and Savesaveitpat and
' Reloadsaveitpat copy are shared with other callers.
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports System.Net.Mail
Imports System.IO

Partial Module MainModule1

    '-------------------------------------------------------------------------------------------------------------
    Public Sub LoadDictionary()

        ' The dictionary lives in the usenet directory on the configured drive, one record per
        ' line.
        dq = gdrivetouse & gusenetdirectory & "\Dictionary"
        Array.Clear(tempset, 0, tempset.Length)

        ' Any open or read error jumps to x999, which closes file 69 and returns without touching
        ' gpool2loaded, so a count of 0 makes GetExplanation try the load again on its next call.
        On Error GoTo x999

        FileOpen(69, dq, OpenMode.Input)
        ' ds is the next free slot in meddefs1, which is filled from index 1 upward.
        ds = 1

        Do While Not EOF(69)
            dr = LineInput(69)
            ' Blank lines are skipped because every scan of meddefs1 stops at the first empty
            ' entry, so a stored blank would hide all later definitions.
            If dr = "" Then
            Else
                meddefs1(ds) = TranslateDescription(dr)
                ds = ds + 1
            End If
        Loop

        ' ds is one past the last stored entry, so three non-blank lines leave ds at 4 and a count
        ' of 3.
        gpool2loaded = ds - 1
        FileClose(69)
        Exit Sub

x999:
        FileClose(69)
    End Sub
    '-------------------------------------------------------------------------------------------------------------
    Public Function GetExplanation(optis As Integer, wordis As String) As String

        ' Returns the explanation for wordis, or an empty string when no source matches; optis = 1
        ' is required for the symptoms databank to be searched. wordis is passed by value and is
        ' reused below as scratch space for dictionary fields.
        Dim originalinfo As String
        Dim illnessterm As String

        ' Kept because wordis is overwritten inside the dictionary loops, while the dictionary and
        ' word searches need the caller's original text.
        originalinfo = wordis

        nl = vbCrLf
        fc = wordis
        fb = ""
        fa = ""
        ez = ""
        gactualterm = ""
        ey = 0
        ew = ""
        GetExplanation = "" 'stores definition of any term

        If symptomsfileopened = 0 Then
            ReadSymptomsFile()
        End If

        ' The term is uppercased and trimmed, then one trailing character of each kind is removed
        ' in this order. For example "Legs." becomes "LEGS" after the period check and "LEG" after
        ' the S check, and "Rashes." ends as "RASHE".
        ev = UCase(wordis)
        ev = Trim(ev)
        dv = Len(ev)

        If Right(ev, 1) = "." Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        If Right(ev, 1) = ";" Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        If Right(ev, 1) = ":" Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        If Right(ev, 1) = "," Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        If Right(ev, 1) = "'" Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        ' The closing parenthesis is dropped only when the untrimmed input ended in ")."; by then
        ' the period has already been removed above.
        If Right(Trim(originalinfo), 2) = ")." And Right(ev, 1) = ")" Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        If Right(ev, 1) = "(" Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        If Right(ev, 1) = "S" Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        If Right(ev, 1) = "." Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        If Right(ev, 1) = Chr(34) Then
            ev = Mid(ev, 1, Len(ev) - 1)
        End If

        et = UCase(et)

        fc = ev

        'see if explanation for the term defined is in the symptoms file
        If symptomsarray(1) <> "" And optis = 1 Then
            ' Each symptoms record is compared on field 03 against the cleaned term. The first
            ' match with a non-empty field 04 returns that text at once; a match whose field 04 is
            ' empty lets the scan continue. This path leaves gactualterm empty.
            es = UCase(ev)
            er = 1

            Do While symptomsarray(er) <> "" And ey = 0
                eq = GetFieldFromDatabank(symptomsarray(er), "03")
                If UCase(eq) = es Then
                    ep = GetFieldFromDatabank(symptomsarray(er), "04")
                    If ep <> "" Then
                        fb = TranslateDescription(ep)
                        gcallfromanal1 = 2
                        fb = FormatViewSingleSpace(fb, vbTab)
                        GetExplanation = fb
                        Exit Function
                    End If
                End If
                er = er + 1
            Loop
        End If

        ' get any Term from l2 file
        'any term from partial dictionary file
        'plus explanations of symptoms, known monitoring devices, and anything medical

        If gpool2loaded = 0 Then
            ' The dictionary is read lazily; gpool2loaded holds the number of entries stored.
            LoadDictionary()
        End If

        ' The dictionary search uses the uncleaned input, uppercased. ew holds it with one
        ' trailing S removed, and a trailing "/S" is then cut from fc only. For example "TEST/S"
        ' gives ew "TEST/" and fc "TEST".
        fc = UCase(originalinfo)

        If Right(fc, 1) = "S" Then
            ew = Mid(fc, 1, Len(fc) - 1)
        End If

        If Right(fc, 2) = "/S" Then
            fc = Mid(fc, 1, Len(fc) - 2)
        End If

        If gcurkeyword <> "" Then
            eo = UCase(gcurkeyword)
        End If

        ' ey is still 0 here, since only the illness search below sets it.
        If ey = 0 Then
            er = 1

            Do While meddefs1(er) <> ""
                ' Field 15 of each entry is the term it defines. It is cut out by hand: the text
                ' after Chr(1) and the code, up to the next Chr(1).
                en = InStr(meddefs1(er), Chr(1) & "15")
                If en > 0 Then
                    wordis = Mid(meddefs1(er), en + 3, 3200)
                End If

                en = InStr(wordis, Chr(1))
                If en > 0 Then
                    wordis = Mid(wordis, 1, en - 1)
                End If

                If UCase(wordis) = fc Or UCase(wordis) = ew Then
                    en = InStr(meddefs1(er), Chr(1) & "03")
                    If en > 0 Then
                        ' Field 03 of the matching entry holds the definition text.
                        wordis = Mid(meddefs1(er), en + 3, 32000)
                    End If

                    en = InStr(wordis, Chr(1))
                    If en > 0 Then
                        wordis = Mid(wordis, 1, en - 1)
                    End If

                    em = wordis
                    ' fb is still empty here, because the symptom search assigns it only just
                    ' before returning.
                    fb = TranslateDescription(fb) 'term one
                    If fb <> "" Then
                        fb = fb & nl & nl & word(el) & nl & nl & em
                    End If

                    If fb = "" Then
                        fb = fc & nl & nl & em
                    End If

                    fb = FormatViewSingleSpace(fb, vbTab)
                    GetExplanation = fb
                    Exit Function
                End If
                er = er + 1
            Loop
        End If

        '----------------------------------------------------------------------------------------------
        'get any term
        '----------------------------------------------------------------------------------------------


        ek = True 'look for a typed term not just a word
        er = 1
        ' Each illness name is translated and compared with fc, then with ej and eu. ej and eu are
        ' module-level values not set in this method, so they carry whatever earlier code left in
        ' them.
        Do While illness(er) <> "" And ey = 0
            illnessterm = TranslateDescription(illness(er))

            If UCase(illnessterm) = fc Then
                ey = er
            End If

            If ey = 0 And UCase(illnessterm) = ej Then
                ey = er
            End If

            If ey = 0 And UCase(illnessterm) = eu Then
                ey = er
            End If

            er = er + 1
        Loop

        If ey <> 0 Then
            ' illnessterm still holds the matched name, because the loop ends right after ey is
            ' set. ei = 4 selects the illness description at the end, and ek = False skips the
            ' word and medication searches.
            ei = 4
            gactualterm = illnessterm
            ek = False
        End If

        If ey = 0 And ek = True Then 'look for individual words  and commas
            ez = fc
            ' The term is split at spaces into word and words2. Repeated words are then removed by
            ' shifting later entries left, so "PAIN CHEST PAIN" leaves PAIN and CHEST.
            ParsePlain(ez)
            eh = 0
            el = 1

            Do While word(el) <> ""
                eg = el + 1

                Do While word(eg) <> ""
                    If word(el) = word(eg) Then
                        word(eg) = ""
                        words2(eg) = ""
                        ef = eg + 1

                        Do While word(ef) <> ""
                            word(ef - 1) = word(ef)
                            words2(ef - 1) = words2(ef)
                            ef = ef + 1
                        Loop
                        word(ef - 1) = ""
                        words2(ef - 1) = ""
                        ' Stepping eg back makes the slot that just received the shifted word be
                        ' checked again, so "A A A" collapses to one A rather than two.
                        eg = eg - 1
                    End If
                    eg = eg + 1
                Loop
                el = el + 1
            Loop

            ' Every remaining word is compared with field 15 of every dictionary entry. Each hit
            ' is appended under a heading of that word, so the result can hold several
            ' definitions.
            el = 1
            Do While word(el) <> ""
                er = 1
                Do While meddefs1(er) <> ""
                    en = InStr(meddefs1(er), Chr(1) & "15")
                    If en > 0 Then
                        wordis = Mid(meddefs1(er), en + 3, 3200)
                    End If

                    en = InStr(wordis, Chr(1))
                    If en > 0 Then
                        wordis = Mid(wordis, 1, en - 1)
                    End If

                    If UCase(wordis) = word(el) Or UCase(wordis) = words2(el) Then
                        en = InStr(meddefs1(er), Chr(1) & "03")
                        If en > 0 Then
                            wordis = Mid(meddefs1(er), en + 3, 32000)
                        End If

                        en = InStr(wordis, Chr(1))
                        If en > 0 Then
                            wordis = Mid(wordis, 1, en - 1)
                        End If

                        em = wordis

                        If fb <> "" Then
                            fb = fb & nl & nl & word(el) & nl & nl & em
                        End If

                        If fb = "" Then
                            fb = word(el) & nl & nl & em
                        End If

                        ek = False
                    End If

                    er = er + 1
                Loop

                el = el + 1
            Loop

            If fb <> "" Then

                ' A word-search result records the whole cleaned input as the actual term.
                If gactualterm = "" And fb <> "" Then
                    gactualterm = fc
                End If

                fb = TranslateDescription(fb)
                fb = FormatViewSingleSpace(fb, vbTab)
                GetExplanation = fb
                Exit Function
            End If
        End If

        '----------------------------------------------------------------------------------------
        'get any medication
        '----------------------------------------------------------------------------------------

        If ek = True Then
            ' Reached only when the illness and word searches both found nothing.
            ee = False 'exact term match
            et = ev
            er = 1

            ' A diagnosis record starts with its name before the first "||". "||1" opens a comma
            ' list of other names, and "||2" opens the description, which runs to the next "||".
            ' The scan stops once ey is set.
            Do While DiagnosisFile(er) <> "" And ey = 0
                ed = DiagnosisFile(er)
                ee = False
                en = InStr(1, ed, "||")
                If en > 0 Then
                    ec = Mid(ed, 1, en - 1)

                    eb = InStr(1, ed, "||1")
                    If eb > 0 Then
                        ea = InStr(eb + 3, ed, "||")
                        ' When no "||" follows "||1", ea is 0, the length is negative and the list
                        ' is skipped.
                        If ea - eb - 3 > 0 Then
                            dz = Mid(ed, eb + 3, ea - eb - 3)
                            dz = TranslateDescription(dz)
                            dz = UCase(dz)
                            eb = InStr(dz, UCase(et))
                            ' When eu is set, its substring test replaces the test for et.
                            If eu <> "" Then
                                eb = InStr(dz, UCase(eu))
                            End If

                            ' The substring hit counts only when et, or et followed by a period,
                            ' equals an entry of the word array as it stands after
                            ' ParseUsingComma. This stops a term from matching merely as part of a
                            ' longer name.
                            If eb > 0 Then
                                temp1 = ParseUsingComma(dz)
                                dy = 0
                                dx = et & "."
                                dw = 1

                                Do While word(dw) <> ""
                                    If UCase(et) = word(dw) Then
                                        dy = 1
                                    End If

                                    If UCase(dx) = word(dw) Then
                                        dy = 1
                                    End If

                                    dw = dw + 1
                                Loop

                                If dy = 0 Then
                                    eb = 0
                                End If
                            End If

                            If eb > 0 Then
                                ee = True
                            End If
                        End If
                    End If

                    If UCase(ec) = et Or UCase(ec) = eu Or ee = True Then
                        en = InStr(1, ed, "||2")
                        If en > 0 Then
                            fb = Mid(DiagnosisFile(er), en + 3, 32000)
                            fb = TranslateDescription(fb)

                            du = InStr(fb, "||")

                            ' Only a description closed by "||" is labelled, given field 07 and
                            ' allowed to stop the scan. An unclosed one stays in fb while the scan
                            ' goes on, and a later match can replace it.
                            If du > 0 Then
                                fb = "(medical procedure or test) " & Mid(fb, 1, du - 1)
                                ey = 1
                                dt = GetFieldFromMed(DiagnosisFile(er), "07")
                                dt = TranslateDescription(dt)
                                dt = FormatViewSingleSpace(dt, vbTab)
                                fb = fb & nl & nl & dt
                                gactualterm = ec
                            End If
                        End If
                    End If
                End If
                er = er + 1
            Loop


            If fb <> "" Then
                If gactualterm = "" Then
                    gactualterm = ev
                End If

                GetExplanation = fb
                Exit Function
            End If
        End If
        '---------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------

        If ey <> 0 Then
            ' At this point ey is non-zero only after an illness match, and the illness search
            ' leaves ei at 4.
            If ei = 1 Then
                fa = meddefs1(ey)
            End If

            If ei = 4 Then
                fa = illdesc(ey)
                ' The raw illness entry replaces the translated name stored earlier.
                gactualterm = illness(ey)
            End If

            If ei = 10 Then
                fa = "heat, redness, usually swelling, and pain and irritation of or in the affected area or organ"
            End If

            fa = TranslateDescription(fa)
            fa = FormatViewSingleSpace(fa, vbTab)
            fb = fa
        End If

        If gactualterm = "" And fb <> "" Then
            gactualterm = ev
        End If

        ' Everything from "USEPICTURE(" onward is removed, in any letter case; for example "TEXT
        ' USEPICTURE(X)" becomes "TEXT ".
        en = InStr(UCase(fb), "USEPICTURE(")

        If en > 0 Then
            fb = Mid(fb, 1, en - 1)
        End If

        GetExplanation = fb

    End Function

    ''' <summary>
    ''' Splits string1 at single spaces into word and words2 from index 1 and sets numberofwords.
    ''' The input is not trimmed first, so a leading space yields an empty word(1), and every scan
    ''' that stops at the first empty word then sees no words.
    ''' </summary>
    Public Sub ParsePlain(string1 As String)

        Array.Clear(word, 0, word.Length)
        Array.Clear(words2, 0, words2.Length)

        'ParsePlain... parse one string passed to it.  A string is defined to be anything
        'preceing a blank character.
        fe = 1
        ff = string1

        fd = InStr(1, ff, " ")

        Do While fd <> 0
            word(fe) = Mid(ff, 1, fd - 1)
            words2(fe) = word(fe)
            ff = Mid(ff, fd + 1, 10000)
            ' Trimming after each cut makes runs of spaces act as one separator.
            ff = Trim(ff)
            fe = fe + 1

            If fe = 50 Then
                ' The index stops at 49, so from the 49th word on each further word overwrites
                ' slot 49, and word(50) is left free as the terminator.
                fe = 49
            End If

            fd = InStr(1, ff, " ")
        Loop

        If ff <> "" Then
            ff = Trim(ff)
            word(fe) = ff
            words2(fe) = ff
        End If

        fe = fe + 1
        word(50) = "" 'terminates the array so you know how many elements are in it
        ' For "A B" this gives word(1) "A", word(2) "B" and a count of 2; an empty input still
        ' gives a count of 1 with word(1) empty.
        numberofwords = fe - 1

        '-------------------------------------------------------------------------------------

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------
    Public Function GetFieldFromMed(usestr As String, fieldnum As String) As String
        '------------------------------------------------------------------------------------------
        'GetFieldFromMed... obtains a specific field from a string that is compatible with the medicine database
        '01 = medicine, 02 = rx or otc, 03 = word, 04 = variation, 05 = antagonist,
        '06 = agonist, 07 = define, 08 = requires, 09 = source
        '-----------------------------------------------------------------------------------------

        Dim fieldpos As Short
        Dim searchstr As String
        Dim workstr As String

        ' fieldnum must be two characters, since the value is taken to start three characters
        ' after the Chr(1). For example, the record Chr(1)&"07Fever"&Chr(1)&"08x" with "07"
        ' returns "Fever".
        workstr = usestr

        searchstr = Chr(1) & fieldnum
        fieldpos = InStr(workstr, searchstr)

        If fieldpos = 0 Then
            GetFieldFromMed = "" 'exit if nothing found
            Exit Function
        End If

        ' At most 32000 characters after the code are kept.
        workstr = Mid(workstr, fieldpos + 3, 32000) 'first truncate off the first pieces of the string so that
        'when you search for Chr(1), you will find the first occurence of Chr(1).

        fieldpos = InStr(1, workstr, Chr(1))
        If fieldpos > 0 Then 'truncate off everything starting with Chr(1)
            GetFieldFromMed = Mid(workstr, 1, fieldpos - 1)
        Else
            GetFieldFromMed = workstr
        End If

    End Function

    Public Sub SortListByMatches()
        'sort in descending order
        Dim outer As Integer, inner As Short
        Dim tmppat, tmpmatches, tmpprob As Short
        Dim tmpsingle As Single
        Dim tmpkeysymp As String
        Dim tmpreqpat As Short

        ' Exchange sort into descending saveitmatches order over indexes 1 to gsavea1ptr - 1, so
        ' gsavea1ptr must be one past the last entry. For example, counts 2, 5, 3 become 5, 2, 3
        ' on the first pass and 5, 3, 2 on the second.
        For outer = 1 To gsavea1ptr - 1
            For inner = outer + 1 To gsavea1ptr - 1
                If saveitmatches(inner) > saveitmatches(outer) Then
                    ' The six parallel arrays move together so each row stays whole. saveitprob2
                    ' and savematchedsymptoms are not swapped and stay at their old indices.
                    tmppat = saveitpat(outer)
                    tmpprob = saveitprob(outer)
                    tmpmatches = saveitmatches(outer)
                    tmpreqpat = saveitreqpat(outer)
                    tmpsingle = saveitsingle(outer)
                    tmpkeysymp = saveitkeysymp(outer)

                    saveitpat(outer) = saveitpat(inner)
                    saveitprob(outer) = saveitprob(inner)
                    saveitmatches(outer) = saveitmatches(inner)
                    saveitreqpat(outer) = saveitreqpat(inner)
                    saveitsingle(outer) = saveitsingle(inner)
                    saveitkeysymp(outer) = saveitkeysymp(inner)

                    saveitpat(inner) = tmppat
                    saveitprob(inner) = tmpprob
                    saveitmatches(inner) = tmpmatches
                    saveitreqpat(inner) = tmpreqpat
                    saveitsingle(inner) = tmpsingle
                    saveitkeysymp(inner) = tmpkeysymp
                End If
            Next
        Next
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------
    Public Function GetFieldFromUserData(recordis As String, fieldid As String) As String
        '-----------------------------------------------------------------------------------------
        'GetFieldFromUserData... obtains a specific field from a string that is compatible with the userfile database
        '-----------------------------------------------------------------------------------------

        Dim fieldpos As Integer
        ' Works like GetFieldFromMed, except that the value is trimmed, up to 60000 characters are
        ' kept, and a missing field returns an empty string.
        Dim sendbackstring As String = ""
        Dim workrecord As String = recordis

        fieldid = Chr(1) & fieldid
        fieldpos = InStr(1, workrecord, fieldid)

        If fieldpos > 0 Then
            sendbackstring = Mid(workrecord, fieldpos + 3, 60000)
            fieldpos = InStr(sendbackstring, Chr(1))

            If fieldpos > 0 Then
                sendbackstring = Mid(sendbackstring, 1, fieldpos - 1)
            End If
            sendbackstring = Trim(sendbackstring)
        End If

        GetFieldFromUserData = sendbackstring

    End Function

    '--------------------------------------------------------------------------------------------------
    Public Sub Savesaveitpat()
        ' The targets are cleared first, so no entries from an older, longer saved list remain
        ' past the new terminator.
        Array.Clear(gsavesaveitpat, 0, gsavesaveitpat.Length)
        Array.Clear(savesaveitprob, 0, savesaveitprob.Length)
        Array.Clear(savesaveitprob2, 0, savesaveitprob2.Length)
        Array.Clear(savesaveitmatches, 0, savesaveitmatches.Length)
        Array.Clear(savesaveitreqpat, 0, savesaveitreqpat.Length)
        Array.Clear(savesaveitkeysymp, 0, savesaveitkeysymp.Length)
        Array.Clear(savesaveitsingle, 0, savesaveitsingle.Length)
        Array.Clear(savesavematchedsymptoms, 0, savesavematchedsymptoms.Length)

        Dim savesaveitpatptr As Short
        savesaveitpatptr = 1 'this is to dimension the gsavesaveitpat list
        ' Copying stops at the first saveitpat entry equal to 0, so rows after a zero pattern are
        ' not saved.
        Do While saveitpat(savesaveitpatptr) <> 0 'dimension the list
            gsavesaveitpat(savesaveitpatptr) = saveitpat(savesaveitpatptr)
            savesaveitprob(savesaveitpatptr) = saveitprob(savesaveitpatptr)
            savesaveitprob2(savesaveitpatptr) = saveitprob2(savesaveitpatptr)
            savesaveitmatches(savesaveitpatptr) = saveitmatches(savesaveitpatptr)
            savesaveitreqpat(savesaveitpatptr) = saveitreqpat(savesaveitpatptr)
            savesaveitkeysymp(savesaveitpatptr) = saveitkeysymp(savesaveitpatptr)
            savesaveitsingle(savesaveitpatptr) = saveitsingle(savesaveitpatptr)
            savesavematchedsymptoms(savesaveitpatptr) = savematchedsymptoms(savesaveitpatptr)
            savesaveitpatptr = savesaveitpatptr + 1 'go to the next element of the array
        Loop

        ' The two pointers are saved with the rows, so Reloadsaveitpat can restore the list and
        ' its bounds together.
        savegsavea1ptr = gsavea1ptr 'save pointer values
        saveglastselectedsptr = glastselectedsptr

    End Sub
    '--------------------------------------------------------------------------------------------------
    Public Sub Reloadsaveitpat() 'reload the saved list into the lists used for processing
        ' Mirror of Savesaveitpat: it clears the working arrays, copies rows back until the first
        ' zero entry in gsavesaveitpat, and restores both pointers.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitprob2, 0, saveitprob2.Length)
        Array.Clear(saveitmatches, 0, saveitmatches.Length)
        Array.Clear(saveitreqpat, 0, saveitreqpat.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
        Array.Clear(saveitsingle, 0, saveitsingle.Length)
        Array.Clear(savematchedsymptoms, 0, savematchedsymptoms.Length)

        Dim savesaveitpatptr As Short
        savesaveitpatptr = 1 'this is to dimension the saveitpat list
        Do While gsavesaveitpat(savesaveitpatptr) <> 0 'dimension the list
            saveitpat(savesaveitpatptr) = gsavesaveitpat(savesaveitpatptr)
            saveitprob(savesaveitpatptr) = savesaveitprob(savesaveitpatptr)
            saveitprob2(savesaveitpatptr) = savesaveitprob2(savesaveitpatptr)
            saveitmatches(savesaveitpatptr) = savesaveitmatches(savesaveitpatptr)
            saveitreqpat(savesaveitpatptr) = savesaveitreqpat(savesaveitpatptr)
            saveitkeysymp(savesaveitpatptr) = savesaveitkeysymp(savesaveitpatptr)
            saveitsingle(savesaveitpatptr) = savesaveitsingle(savesaveitpatptr)
            savematchedsymptoms(savesaveitpatptr) = savesavematchedsymptoms(savesaveitpatptr)
            savesaveitpatptr = savesaveitpatptr + 1 'go to the next element of the array
        Loop

        gsavea1ptr = savegsavea1ptr 'restore pointer values
        glastselectedsptr = saveglastselectedsptr

    End Sub

    ''' <summary>
    ''' Finds the group that contains sympis and returns "(group)," followed by that group's decoded
    ''' symptom list, or an empty string. For example, a group named Head whose list decodes to
    ''' "headache, dizziness" gives "(Head),headache, dizziness" for "dizziness".
    ''' </summary>
    Public Function GetSymptomGroup(sympis As String) As String
        Dim parseout As String
        Dim sympgroup As String
        Dim sympterm As String
        Dim carpos As Short

        sympgroup = ""
        GetSymptomGroup = ""
        sympterm = ""

        If sympis <> "" Then

            Dim sympfound, counter As Short
            sympfound = 0

            counter = 1
            Do While sympgroup1(counter) <> "" And sympfound = 0
                ' sympgroup2 holds each group's coded symptom list, in step with the names in
                ' sympgroup1. sympterm keeps the full decoded list because parseout is consumed as
                ' it is split.
                parseout = TranslateDiagCode(sympgroup2(counter))
                parseout = Trim(parseout)
                sympterm = parseout

                If sympis = parseout Then
                    sympfound = counter
                End If

                ' The substring test only filters lists; a match needs sympis to equal the whole
                ' list or one of its trimmed comma-separated items.
                carpos = InStr(parseout, sympis)
                If carpos > 0 Then
                    carpos = InStr(parseout, ",")

                    Do While carpos > 0
                        sympgroup = Mid(parseout, 1, carpos - 1)
                        sympgroup = Trim(sympgroup)
                        parseout = Mid(parseout, carpos + 1, 3200)
                        parseout = Trim(parseout)

                        If sympgroup = sympis Then
                            sympfound = counter
                        End If
                        carpos = InStr(parseout, ",")
                    Loop

                    If parseout = sympis Then
                        sympfound = counter
                    End If
                End If
                counter = counter + 1
            Loop

            ' The outer loop stops after the first matching group, so sympterm still holds that
            ' group's list. One leading and one trailing comma are removed before the group name
            ' is added.
            If sympfound > 0 Then
                sympterm = Trim(sympterm)
                If Left(sympterm, 1) = "," Then
                    sympterm = Mid(sympterm, 2, 32000)
                End If

                If Right(sympterm, 1) = "," Then
                    sympterm = Mid(sympterm, 1, Len(sympterm) - 1)
                End If

                GetSymptomGroup = "(" & sympgroup1(sympfound) & ")," & sympterm
            End If

        End If

    End Function

End Module
