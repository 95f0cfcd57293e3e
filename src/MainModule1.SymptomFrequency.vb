' Tallies and groups symptom words taken from the records in gbrainmindarray, where field "06" of
' each record holds symptom text and field "08" holds category text. SymptomFrequencyInCats makes
' four passes over the records, and each starts from the first entry and stops at the first empty
' one. The passes count symptoms per category, build a list of distinct areas, collect the symptom
' words for each area, and send the two leading symptoms of each categorized record to
' ConvertBrainSympsToHighLevel. Every pass reads the words from the shared word array right after
' calling ParseUsingComma, so each parse replaces the previous list. The third pass needs the
' gbrainarea list built by the second. XlateSympCode maps short codes through two parallel arrays.
Partial Module MainModule1
    ''' <summary>
    ''' Rebuilds every result array from scratch on each call, so running it twice gives the same
    ''' counts rather than doubled ones.
    ''' </summary>
    Sub SymptomFrequencyInCats()
        Array.Clear(gbrainsymptom, 0, gbrainsymptom.Length)
        Array.Clear(gbrainsymptom2, 0, gbrainsymptom2.Length)
        Array.Clear(gbrainsymptom3, 0, gbrainsymptom3.Length)
        'See Problem Recognition, in Statistics section, for threshold level of 15
        Array.Clear(glocalsymptoms, 0, glocalsymptoms.Length)
        ' Slots 1 to 9 of gbraintopsymptomsnames each hold a comma-led list of the words that
        ' passed the threshold in one category.
        Array.Clear(gbraintopsymptomsnames, 0, gbraintopsymptomsnames.Length)
        ' The arrays are read from index 1, and an empty string marks the end of the used entries.
        Dim x As Short = 1
        Dim m As Short
Lb:
        While gbrainmindarray(x) <> ""
            ' A "0" record is skipped, but unlike an empty entry it does not end the scan.
            If gbrainmindarray(x) = "0" Then GoTo Na
            Dim tx As String
            Dim ty As String
            ' A record is counted only when both fields are non-empty. Only the symptom text is
            ' translated before it is split.
            tx = GetFieldValueBrain(gbrainmindarray(x), "06")
            ty = GetFieldValueBrain(gbrainmindarray(x), "08")
            If tx = "" Then GoTo Na
            If ty = "" Then GoTo Na
            tx = TranslateDescription(tx)
            Dim kw As String = ParseUsingComma(tx)
            Dim i As Short = 1
            Dim sympfound As Boolean
            While word(i) <> ""
' Reset for each word, so a word that matched nothing in this record is added as new below.
Lc:             sympfound = False
                Dim j As Short = 1
                ' The same word can be stored several times under different category letters in
                ' gbrainsymptom2, so one word may increment several counters here.
                While gbrainsymptom(j) <> ""
                    If word(i) = gbrainsymptom(j) Then
                        ' Each of the nine blocks pairs one keyword found in the category text,
                        ' matched as a case-sensitive substring, with one letter in gbrainsymptom2
                        ' and one slot in gbraintopsymptomsnames.
                        If InStr(ty, "YJ") > 0 And gbrainsymptom2(j) = "T" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            ' A word is listed once its count passes 15. Its sixteenth occurrence
                            ' in that category adds it, and later occurrences leave the list
                            ' unchanged.
                            If gbrainsymptom3(j) > 15 Then
                                ' The list has the form ",a,b", so appending a comma gives
                                ' ",a,b,". The search for ",b," then finds only whole entries and
                                ' not words that contain "b".
                                If InStr(gbraintopsymptomsnames(1) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(1) = gbraintopsymptomsnames(1) + "," + word(i)
                                End If
                            End If
                        End If
                        If InStr(ty, "migraine") > 0 And gbrainsymptom2(j) = "M" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            If gbrainsymptom3(j) > 15 Then
                                If InStr(gbraintopsymptomsnames(2) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(2) = gbraintopsymptomsnames(2) + "," + word(i)
                                End If
                            End If
                        End If
                        If InStr(ty, "aneurysm") > 0 And gbrainsymptom2(j) = "A" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            If gbrainsymptom3(j) > 15 Then
                                If InStr(gbraintopsymptomsnames(3) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(3) = gbraintopsymptomsnames(3) + "," + word(i)
                                End If
                            End If
                        End If
                        If InStr(ty, "bleeding") > 0 And gbrainsymptom2(j) = "B" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            If gbrainsymptom3(j) > 15 Then
                                If InStr(gbraintopsymptomsnames(4) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(4) = gbraintopsymptomsnames(4) + "," + word(i)
                                End If
                            End If
                        End If
                        If InStr(ty, "B6") > 0 And gbrainsymptom2(j) = "I" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            If gbrainsymptom3(j) > 15 Then
                                If InStr(gbraintopsymptomsnames(5) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(5) = gbraintopsymptomsnames(5) + "," + word(i)
                                End If
                            End If
                        End If
                        If InStr(ty, "psychiatric") > 0 And gbrainsymptom2(j) = "P" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            If gbrainsymptom3(j) > 15 Then
                                If InStr(gbraintopsymptomsnames(6) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(6) = gbraintopsymptomsnames(6) + "," + word(i)
                                End If
                            End If
                        End If
                        If InStr(ty, "51") > 0 And gbrainsymptom2(j) = "D" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            If gbrainsymptom3(j) > 15 Then
                                If InStr(gbraintopsymptomsnames(7) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(7) = gbraintopsymptomsnames(7) + "," + word(i)
                                End If
                            End If
                        End If
                        If InStr(ty, "immune") > 0 And gbrainsymptom2(j) = "S" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            If gbrainsymptom3(j) > 15 Then
                                If InStr(gbraintopsymptomsnames(8) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(8) = gbraintopsymptomsnames(8) + "," + word(i)
                                End If
                            End If
                        End If
                        If InStr(ty, "TIA") > 0 And gbrainsymptom2(j) = "Z" Then
                            gbrainsymptom3(j) = gbrainsymptom3(j) + 1
                            sympfound = True
                            If gbrainsymptom3(j) > 15 Then
                                If InStr(gbraintopsymptomsnames(9) + ",", "," + word(i) + ",") = 0 Then
                                    gbraintopsymptomsnames(9) = gbraintopsymptomsnames(9) + "," + word(i)
                                End If
                            End If
                        End If
                    End If
                    j = j + 1
                End While
                ' The word matched no stored entry under any category named in this record.
                If Not sympfound Then
                    Dim sf As Boolean = False
                    Dim k As Short = 1
                    ' When the word is absent, k stops at the first empty slot, which is where it
                    ' is appended.
                    While glocalsymptoms(k) <> "" And Not sf
                        If glocalsymptoms(k) = word(i) Then sf = True
                        k = k + 1
                    End While
                    If Not sf Then glocalsymptoms(k) = word(i)
                    m = 1
LDXX:
                    ' m becomes the first free slot, and each append below then moves it forward
                    ' by one.
                    While gbrainsymptom(m) <> ""
                        m = m + 1
                    End While
                    ' One entry with a count of 1 is added for each keyword in the category text,
                    ' so a record naming two categories adds two entries. A word already counted
                    ' under one of the record's categories gets no new entry for its other
                    ' categories.
                    If InStr(ty, "YJ") > 0 Then
                        gbrainsymptom2(m) = "T"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                    If InStr(ty, "migraine") > 0 Then
                        gbrainsymptom2(m) = "M"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                    If InStr(ty, "bleeding") > 0 Then
                        gbrainsymptom2(m) = "B"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                    If InStr(ty, "B6") > 0 Then
                        gbrainsymptom2(m) = "I"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                    If InStr(ty, "psychiatric") > 0 Then
                        gbrainsymptom2(m) = "P"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                    If InStr(ty, "aneurysm") > 0 Then
                        gbrainsymptom2(m) = "A"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                    If InStr(ty, "51") > 0 Then
                        gbrainsymptom2(m) = "D"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                    If InStr(ty, "immune") > 0 Then
                        gbrainsymptom2(m) = "S"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                    If InStr(ty, "TIA") > 0 Then
                        gbrainsymptom2(m) = "Z"
                        gbrainsymptom(m) = word(i)
                        gbrainsymptom3(m) = 1
                        m = m + 1
                    End If
                End If
                If m > 2000 Then m = 2000
                i = i + 1
            End While
Na:         x = x + 1
        End While

        ' The second pass gathers the distinct comma-separated items of field "08" into
        ' gbrainarea.
        Array.Clear(gbrainarea, 0, gbrainarea.Length) : Array.Clear(gbrainareasymptoms, 0, gbrainareasymptoms.Length)
        Array.Clear(gbrainareasymptomsmore, 0, gbrainareasymptomsmore.Length)
        Dim ta As String, tb As String
        ' h carries over from record to record and always points at the next free slot of
        ' gbrainarea.
        Dim h As Short = 1
        x = 1
Ld:
        While gbrainmindarray(x) <> ""
            ta = GetFieldValueBrain(gbrainmindarray(x), "06")
            tb = GetFieldValueBrain(gbrainmindarray(x), "08")
            If ta = "" Then GoTo Na1
            If tb = "" Then GoTo Na1
            Dim kw As String = ParseUsingComma(tb)
            Dim i As Short = 1
            Dim sympfound As Boolean
Zx:
            While word(i) <> ""
Zd:             sympfound = False
                ' The word is trimmed before it is compared and stored. The comparison ignores
                ' case, and the first spelling seen is the one kept.
                word(i) = Trim(word(i))
                Dim j As Short = 1
                While gbrainarea(j) <> "" And Not sympfound
                    If LCase(gbrainarea(j)) = LCase(word(i)) Then sympfound = True
                    j = j + 1
                End While
                If Not sympfound Then
                    gbrainarea(h) = word(i)
                    h = h + 1
                End If
                i = i + 1
            End While
Na1:        x = x + 1
        End While
        ' The third pass, for each area, collects the distinct translated symptom words of every
        ' record whose field "08" contains that area.
        Dim p As Short = 1
        x = 1
Lx:     While gbrainarea(x) <> ""
            Dim by As Integer = 1
            p = 1
            ' Every record is scanned once for each area, so the work grows with areas times
            ' records.
            While gbrainmindarray(by) <> ""
                ta = GetFieldValueBrain(gbrainmindarray(by), "06")
                tb = GetFieldValueBrain(gbrainmindarray(by), "08")
                ' This is a case-sensitive substring test, so an area such as "B6" also matches
                ' category text containing "B61", even though the areas were deduplicated without
                ' regard to case.
                If InStr(tb, gbrainarea(x)) > 0 And ta <> "" Then
                    ta = TranslateDescription(ta)
                    Dim kw As String = ParseUsingComma(ta)

                    Dim i As Short = 1
                    ' Only the first word is trimmed here. Each following word is trimmed right
                    ' after i advances at the end of the loop.
                    word(1) = Trim(word(1))
Zx2x:               While word(i) <> ""
                        ' A word is added only if it appears in neither of the area's two lists,
                        ' so it is stored at most once per area.
                        If InStr(gbrainareasymptoms(x), "," + word(i) + ",") = 0 And InStr(gbrainareasymptomsmore(x), "," + word(i) + ",") = 0 Then
                            If p = 1 Then
                                ' A stored list always ends with a comma. That comma is removed
                                ' before ",word," is appended: "" becomes ",fever," and then
                                ' ",fever,cough,".
                                If Right(gbrainareasymptoms(x), 1) = "," Then gbrainareasymptoms(x) = Mid(gbrainareasymptoms(x), 1, Len(gbrainareasymptoms(x)) - 1)
                                If Right(gbrainareasymptoms(x), 1) = "," Then gbrainareasymptoms(x) = Mid(gbrainareasymptoms(x), 1, Len(gbrainareasymptoms(x)) - 1)
                                gbrainareasymptoms(x) = gbrainareasymptoms(x) + "," + word(i) + ","
                            End If
                            If p = 2 Then
                                If Right(gbrainareasymptomsmore(x), 1) = "," Then gbrainareasymptomsmore(x) = Mid(gbrainareasymptomsmore(x), 1, Len(gbrainareasymptomsmore(x)) - 1)
                                If Right(gbrainareasymptomsmore(x), 1) = "," Then gbrainareasymptomsmore(x) = Mid(gbrainareasymptomsmore(x), 1, Len(gbrainareasymptomsmore(x)) - 1)
                                gbrainareasymptomsmore(x) = gbrainareasymptomsmore(x) + "," + word(i) + ","
                            End If
                            ' Past 32000 characters, new words go to gbrainareasymptomsmore
                            ' instead; p is set once and stays 2 for the rest of this area.
                            If Len(gbrainareasymptoms(x)) > 32000 Then 'setup two parts, above threshold start second variable
                                p = 2
                            End If
                        End If
                        i = i + 1
                        word(i) = Trim(word(i))
                    End While
                End If
                by = by + 1
            End While
            x = x + 1
        End While

        ' The fourth pass chooses one category label per record and passes its first two symptom
        ' words onward.
        x = 1
        While gbrainmindarray(x) <> ""
            tb = GetFieldValueBrain(gbrainmindarray(x), "08")
            ta = GetFieldValueBrain(gbrainmindarray(x), "06")
            If tb <> "" And ta <> "" Then
                Dim cat As String = ""
                ' Later checks overwrite earlier ones, so the last keyword matched wins. "tia" is
                ' matched as a whole word in any case, unlike the other keywords.
                If InStr(tb, "YJ") > 0 Then cat = "tumor"
                If InStr(tb, "aneurysm") > 0 Then cat = "aneurysm"
                If InStr(tb, "migraine") > 0 Then cat = "migraine"
                If InStr(tb, "bleeding") > 0 Then cat = "bleeding"
                If InStr(tb, "psychiatric") > 0 Then cat = "psychiatric"
                If InStr(tb, "B6") > 0 Then cat = "infection"
                If InStr(tb, "51") > 0 Then cat = "disease process"
                If InStr(tb, "immune") > 0 Then cat = "immune response"
                If System.Text.RegularExpressions.Regex.IsMatch(tb, "\btia\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then cat = "TIA"
                If cat <> "" Then
                    ta = TranslateDescription(ta)
                    Dim kw As String = ParseUsingComma(ta)
                    ' t ends at the index of the first word that is not a qualifier such as a sex,
                    ' an age group, "age ..." or "history of ...". The flag o stops the loop at
                    ' that word.
                    Dim t As Short = 1
                    Dim o As Boolean = False
                    Dim i As Short = 1
                    ' For example, "male, age 5, seizure" gives t = 3: "male" makes t = 2, "age 5"
                    ' makes t = 3, and "seizure" stops the loop.
                    While word(i) <> "" And Not o
                        o = True
                        If word(i) = "child" Then t = t + 1 : o = False
                        If word(i) = "baby" Then t = t + 1 : o = False
                        If word(i) = "male" Then t = t + 1 : o = False
                        If word(i) = "female" Then t = t + 1 : o = False
                        If word(i) = "elderly" Then t = t + 1 : o = False
                        If word(i) = "adolescent" Then t = t + 1 : o = False
                        If word(i) = "child pornography" Then t = t + 1 : o = False
                        If Left(word(i), Len("history of ")) = "history of " Then t = t + 1 : o = False
                        If Left(word(i), 4) = "age " Then t = t + 1 : o = False
                        i = i + 1
                    End While
                    ' The same scan is repeated from index 2, so e ends at the first non-qualifier
                    ' word at position 2 or later.
                    Dim e As Short = 2
                    o = False
                    i = 2
                    While word(i) <> "" And Not o
                        o = True
                        If word(i) = "child" Then e = e + 1 : o = False
                        If word(i) = "baby" Then e = e + 1 : o = False
                        If word(i) = "male" Then e = e + 1 : o = False
                        If word(i) = "female" Then e = e + 1 : o = False
                        If word(i) = "elderly" Then e = e + 1 : o = False
                        If word(i) = "adolescent" Then e = e + 1 : o = False
                        If word(i) = "child pornography" Then e = e + 1 : o = False
                        If Left(word(i), Len("history of ")) = "history of " Then e = e + 1 : o = False
                        If Left(word(i), 4) = "age " Then e = e + 1 : o = False
                        i = i + 1
                    End While
                    ' If the first word is itself a symptom, then t = 1 and e points to the next
                    ' symptom. For "seizure, male, vomiting" the pair is seizure and vomiting. If
                    ' the first word is a qualifier, e ends equal to t and no call is made. For a
                    ' lone "seizure", word(2) is empty, and the call is made with an empty second
                    ' word.
                    If word(t) <> "" And word(t) <> word(e) Then
                        ConvertBrainSympsToHighLevel("formhlpattern", word(t), word(e), cat)
                    End If
                End If
            End If
            x = x + 1
        End While
Na_4:
    End Sub
    Sub CheckNothing()
        Dim bp As Int32
        Dim bpx As Int32
        bp = gusaversion
        bpx = gusaversion
        bp = gusaversion
        bpx = gusaversion
    End Sub
    ''' <summary>
    ''' Returns the entry of codearray that sits at the same index where codearray2 holds the given
    ''' code.
    ''' </summary>
    Public Function XlateSympCode(ByVal codeis As String) As String
        ' A code longer than three characters is returned as it is, without any lookup.
        If Len(codeis) > 3 Then XlateSympCode = codeis : Exit Function
        ' These Static locals are shared by all calls, but both are reset at the start of each
        ' one.
        Static x As String
        Static i As Short
        x = codeis
        i = 1
        ' The search is linear from index 1 and stops at the first empty entry of codearray2, so
        ' the first match wins. For example, "12" found at codearray2(3) returns codearray(3).
        While codearray2(i) <> ""
            If codearray2(i) = x Then
                XlateSympCode = codearray(i) : Exit Function
            End If
            i = i + 1
        End While
        ' A code with no match comes back unchanged.
        XlateSympCode = codeis
    End Function
End Module
