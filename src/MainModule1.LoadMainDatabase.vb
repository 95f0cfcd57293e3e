' Holds the module's shared tables and loads the main disease database into them. LoadMainDBA
' reads a text file line by line, skips its first line, and uses GetFieldFromDatabank to cut each
' record into tagged fields. Those fields are stored at the same index across illness, illdesc,
' patterns and the other per-record arrays. For each record it also builds one combined symptom
' pattern from the pattern field and sub-fields of the elements field, runs codes through
' TranslateDiagCode and descriptions through TranslateDescription, and then normalises the commas.
' TranslateDiagCode depends on codearray2 and codearray being filled first as parallel lookup
' tables.
Partial Module MainModule1

    ''' <summary>
    ''' u through ah are working variables for LoadMainDBA. y is the next record slot, and z keeps
    ''' its final value after loading.
    ''' </summary>
    Private u As String
    Private v As String
    Private w As String
    Private x As Integer
    Private y As Integer
    Private z As Integer
    Private aa As Integer
    Private ab As String
    Private ac As String
    Private ad As String
    Private ae As String
    Private af As String
    Private ag As String
    Private ah As Integer
    Private db As Integer
    Private dc, dd, de, dg, di, dj, dm, dn As String
    Private df, dk, dl, dp As Integer
    Private dq, dr, dt, dx, dz, ec, ed, ej, em, eo, ep, eq, es, et, eu, ev, ew, ez, fa, fb, fc, ff As String
    Private ds, du, dv, dw, dy, ea, eb, ef, eg, eh, ei, el, en, er, ey, fd, fe As Integer
    Private ee, ek As Boolean
    Private fs, ft, fu As Integer
    Private fv, fw As String
    Private gtableindictionary, gtableindictionary2, gtableindictionary3 As Boolean
    Public posit1, posit2 As Integer
    Public keyword2, keyword3 As String
    Public assess, answer As MsgBoxResult
    Public Const WHITE As Integer = &HFFFFFF
    Public gpatterncomma As Integer
    Public gproduct As String = "EVVINIA Doctor"

    Public critical(76) As String
    Public synonyms(101) As String
    Public gtracearray(200) As String
    Public A5GLLisaArrayMain(1000) As String
    Public alternateinquiryword(101) As String
    Public gcountries(250) As String
    Public gcountriesvisited(100) As String
    Public ghistoryselected(100) As String
    Public glabsselected(50) As String
    Public gIRCunivername(100) As String
    Public gIRCuniversymptoms(100) As String
    Public gsymptomfrequency(20) As Integer
    Public gsymptomfrequencyname(20) As String
    Public gsympassassociation(20) As String
    Public gsympasscount(20) As String
    Public gunicodearray(100) As String
    Public ginformformlist(200) As String
    Public ginformformlistref(200) As String
    Public guserdata(1000) As String
    Public gbuildconversation(500) As String
    Public urllist(1000) As String
    Public categoryarray(1000) As String
    Public ownerarray(1000) As String
    Public gconversationcheck(101) As String
    Public gpatientdata(1000) As String
    Public gselectedtest(100) As String
    Public gselectedtestresult(100) As String
    Public gundo(101) As String
    Public ComversationsArray(500) As String
    Public gimagetable(201) As String
    Public ghelprecords(12501) As String
    Public inquirybelongsto(201) As String
    Public inquirybelongscount(101) As Short
    Public symptomsarray(15001) As String
    Public savehistory(151) As String
    Public gtemparray1(501) As String
    Public gtemparray2(501) As String
    Public gtemparray3(501) As String
    Public gtemparray4(50) As Short
    Public A4History(5000) As String
    Public gbigone(32000) As String
    Public gbigone2(32000) As String
    Public gbigone3(32000) As Short
    Public gbigone4(10000) As String
    Public gbigone5(10000) As String
    Public gbigonedata(32000) As String
    Public gbigonetitle(32000) As String
    Public gsavelist(500) As String
    Public gdatabankworkrecords(32000) As String
    Public gdisorderlist(30000) As String
    Public gdisorderlist2(30000) As String
    Public DecisionLaws(10001) As String
    Public MedicationFile(5002) As String
    Public DiagnosisFile(4002) As String
    Public sympgroup1(1001) As String
    Public sympgroup2(1001) As String
    Public descodes1(700) As String
    Public descodes2(700) As String
    Public descodes3(700) As Short
    ''' <summary>
    ''' patterns through gxlatedpattern hold one entry per database record. LoadMainDBA fills them
    ''' from index 1, so index 0 is left untouched by the loader.
    ''' </summary>
    Public patterns(12002) As String
    Public illness(12002) As String
    Public illdesc(12002) As String
    Public elements(12002) As String
    Public articles(12002) As String
    Public diagnosis(12002) As String
    Public treatment(12002) As String
    Public medication(12002) As String
    Public commoncauses(12002) As String
    Public gusualpresentingsymptoms(12001) As String
    Public gkeysympsfromdescription(120002) As String
    Public CatAssTable1(250) As String
    Public gxlatedpattern(12002) As String
    Public gstrongindicators(12002) As String
    Public CombinedSymptoms(20001) As String
    Public CombinedSymptomsProperName(20001) As String
    Public CombinedSymptomsQuestion(20001) As String
    Public CombinedSymptomsTimesAppears(20001) As Short
    Public CombinedSymptomsAssDiseases(20001) As String
    ''' <summary>
    ''' TranslateDiagCode looks a code up in codearray2 and returns the entry at the same index of
    ''' codearray. The search stops at the first empty codearray2 entry.
    ''' </summary>
    Public codearray(7001) As String
    Public codearray2(7001) As String
    Public codearray3(7001) As String
    Public saveitpat(2001) As Short
    Public saveitprob(2001) As Short
    Public saveitprob2(2001) As Short
    Public saveitmatches(2001) As Short
    Public saveitreqpat(2001) As Short
    Public saveitkeysymp(2001) As String
    Public saveitsingle(2001) As Single
    Public savesavepat(2001) As Short
    Public savematchedsymptoms(2001) As String
    Public gsavesaveitpat(2001) As Short
    Public savesaveitprob(2001) As Short
    Public savesaveitprob2(2001) As Short
    Public savesaveitmatches(2001) As Short
    Public savesaveitreqpat(2001) As Short
    Public savesaveitkeysymp(2001) As String
    Public savesaveitsingle(2001) As Single
    Public savesavesavepat(2000) As Short
    Public savesavematchedsymptoms(2001) As String
    Public newsymptoms(10001) As String
    ''' <summary>
    ''' After each ParseUsingComma call, the loader reads word from index 1 up to its first empty
    ''' entry.
    ''' </summary>
    Public word(602) As String
    Public gsaveword(602) As String
    Public words2(602) As String
    Public meddefs1(10002) As String
    Public userill(10001) As String
    Public usertext3(10001) As String
    Public usertext4(10001) As String
    Public usertext6(10001) As String
    Public usertext8(10001) As String
    Public usercauses(10001) As String
    Public userflags(10001) As Short
    Public userflags2(10001) As Short
    Public decisionlog2(501) As String
    Public saveword(602) As String
    Public saveword2(602) As String
    Public tempset(601) As String
    Public condcategory(300) As String
    Public TestNames(3001) As String
    Public TestNamesptr(3001) As Short
    Public gpicturearray(51) As String
    Public g5GLMemory1(500) As String
    Public g5GLMemory2(500) As String
    Public temparrayinquiry(100) As String
    Public temparrayflag(100) As Short
    Public temparraymatched(100) As Short
    Public temparraycounter(100) As Short
    Public tempsympgroup(100) As String
    Public lisadonotshowmessage(501) As String
    Public lisaquestions(101) As String
    Public lisaresponses(101) As String
    Public EquatedSkinInquiry(100) As String
    Public glikelycategories(200) As String
    Public glikelycategoriesmeasure(200) As Short
    Public gbrainmindarray(7000) As String
    Public groratingimages(100) As String
    Public ginferon(500) As String
    Public ginferonmeasure(500) As Short
    Public ginferonmatches(500) As String
    Public ginferon2(500) As String
    Public ginferonmeasure2(500) As Short
    Public gtumsymptom(1500) As String
    Public gtumsymptomfreq(1500) As Single
    Public gthisentrytype(1500) As String
    Public gdimension1(10) As Short
    Public gbrainsymptom(2001) As String
    Public gbrainsymptom2(2001) As String
    Public gbrainsymptom3(2001) As Short
    Public ginf007(10) As String
    Public ginf007val(10) As Short
    Public gbrainarea(2000) As String
    Public gbrainareasymptoms(1000) As String
    Public gbrainareasymptomsmore(1000) As String
    Public glocalsymptoms(4000) As String
    Public gbraintopsymptomsnames(10) As String
    Public guniversename(200) As String
    Public guniversedimensions(200) As String
    Public guniverseelements(200) As Short
    Public guniversematches(200) As Short
    Public guniversemeasure(200) As Single
    Public guniversedimensionmeasure(200) As Single
    Public guniversenotmatched(200) As String
    Public guniversebrainarea(200) As String
    Public guniversebrainareahits(200) As Short

    Sub LoadMainDBA()
        Dim loc5 As Short

        ' The path is built as drive\directory\file name.
        ad = gdrivetouse & "\" & gusenetdirectory & "\" & gmaindbaname

        ' Any error while opening or reading jumps to skiperror. That closes channel 71 and skips
        ' setting the entry count and loaded flag, so those keep their earlier values, while
        ' records already read stay in the arrays.
        On Error GoTo skiperror
        ' Only these tables are emptied before the read; illdesc is not cleared here.
        Array.Clear(illness, 0, illness.Length)
        Array.Clear(gusualpresentingsymptoms, 0, gusualpresentingsymptoms.Length)
        Array.Clear(gstrongindicators, 0, gstrongindicators.Length)
        Array.Clear(patterns, 0, patterns.Length)
        Array.Clear(articles, 0, articles.Length)
        Array.Clear(diagnosis, 0, diagnosis.Length)
        Array.Clear(treatment, 0, treatment.Length)
        Array.Clear(medication, 0, medication.Length)
        Array.Clear(commoncauses, 0, commoncauses.Length)
        Array.Clear(elements, 0, elements.Length)
        Array.Clear(gxlatedpattern, 0, gxlatedpattern.Length)

        ' Records land at indexes 1..n.
        y = 1
        FileOpen(71, ad, OpenMode.Input)
        ' The first line is read into u and never parsed, so it acts as a header. A file holding
        ' only that line loads zero entries.
        u = LineInput(71)
        Do While EOF(71) <> True
            ae = LineInput(71)
            ' Fields are found by two-character tags. A tag missing from the record gives an empty
            ' string.
            illness(y) = GetFieldFromDatabank(ae, "15")
            illdesc(y) = GetFieldFromDatabank(ae, "03")
            If illdesc(y) = "" Then
                illdesc(y) = "unknown"
            End If
            patterns(y) = GetFieldFromDatabank(ae, "04")
            articles(y) = GetFieldFromDatabank(ae, "05")
            diagnosis(y) = GetFieldFromDatabank(ae, "06")
            treatment(y) = GetFieldFromDatabank(ae, "07")
            medication(y) = GetFieldFromDatabank(ae, "08")
            commoncauses(y) = GetFieldFromDatabank(ae, "09")
            elements(y) = GetFieldFromDatabank(ae, "10")

            ' w merges element sub-field 26 with the pattern field. With both present it is
            ' "ac,pattern", with one present it is that one, and with neither it is empty.
            ac = GetFieldFromMain(elements(y), "26")
            If ac <> "" And patterns(y) <> "" Then
                w = ac & "," & patterns(y)
            End If
            If ac <> "" And patterns(y) = "" Then
                w = ac
            End If
            If ac = "" Then
                w = patterns(y)
            End If

            If ac <> "" Then
                ' The untranslated form of ac has already gone into w. Only the copy kept in
                ' gusualpresentingsymptoms is translated here, descriptions first and codes
                ' second.
                ac = TranslateDescription(ac)
                ac = TranslateDiagCode(ac)
                gusualpresentingsymptoms(y) = ac
            End If

            ' Strong indicators are translated in the opposite order: codes first, then
            ' descriptions.
            af = GetFieldFromMain(elements(y), "06")
            If af <> "" Then
                v = TranslateDiagCode(af)
                gstrongindicators(y) = TranslateDescription(v)
            End If


            ' TranslateDiagCode joins items with ", ", and the cleanup further down removes those
            ' spaces.
            gxlatedpattern(y) = TranslateDiagCode(w)
            gxlatedpattern(y) = Trim(gxlatedpattern(y))

            ' Words from sub-field 13 are appended only when InStr does not find them in the
            ' pattern. Because this is a substring test, "ache" is not added when the pattern
            ' already holds "headache".
            ac = GetFieldFromMain(elements(y), "13")
            If ac <> "" Then
                'check for the ready translation first
                ac = TranslateDescription(ac)
                ac = TranslateDiagCode(ac)
                ab = ParseUsingComma(ac)
                aa = 1
                Do While word(aa) <> ""
                    x = InStr(gxlatedpattern(y), word(aa))
                    If x = 0 Then

                        gxlatedpattern(y) = gxlatedpattern(y) & "," & word(aa)
                    End If
                    aa = aa + 1
                Loop
            End If

            ' Sub-field 14 is merged in the same way, so its words are checked against a pattern
            ' that may already include words from sub-field 13.
            ac = GetFieldFromMain(elements(y), "14")
            If ac <> "" Then
                'check for the ready translation first
                ac = TranslateDescription(ac)
                ac = TranslateDiagCode(ac)
                ab = ParseUsingComma(ac)
                aa = 1
                Do While word(aa) <> ""
                    x = InStr(gxlatedpattern(y), word(aa))
                    If x = 0 Then

                        gxlatedpattern(y) = gxlatedpattern(y) & "," & word(aa)
                    End If
                    aa = aa + 1
                Loop
            End If

            gxlatedpattern(y) = TranslateDescription(gxlatedpattern(y))

            ' The pattern is uppercased before a single trailing comma is removed. The loc5 > 0
            ' test keeps Mid from being called with a start of 0 on an empty pattern.
            gxlatedpattern(y) = UCase(gxlatedpattern(y))
            loc5 = Len(gxlatedpattern(y))
            If loc5 > 0 AndAlso Mid(gxlatedpattern(y), loc5, 1) = "," Then
                gxlatedpattern(y) = Mid(gxlatedpattern(y), 1, Len(gxlatedpattern(y)) - 1)
            End If

            ' This placeholder is set after the uppercasing, so it stays lowercase.
            If gxlatedpattern(y) = "" Then
                gxlatedpattern(y) = "pattern not defined"
            End If


            '******cleanup pattern***************
            'in case there are extra commas in the pattern


            ag = gxlatedpattern(y)
            ag = Trim(ag)
            loc5 = Len((ag))
            If Mid(ag, loc5, 1) = "," Then
                ag = Mid(ag, 1, Len((ag)) - 1)
            End If


            ' Mid from position 2 drops only the first character, the leading comma.
            If Mid(ag, 1, 1) = "," Then
                ag = Mid(ag, 2, (Len(ag)))
            End If
            ag = Trim(ag)
            ' Each pass splits at the first ", ", trims both sides and rejoins them with a bare
            ' comma. Every pass removes one such pair, so the loop ends. For example, "FEVER,
            ' COUGH,  RASH" becomes "FEVER,COUGH,  RASH" and then "FEVER,COUGH,RASH". A space
            ' before a comma with none after it, as in "COUGH ,RASH", is left as it is.
            x = InStr(ag, ", ")
            Do While x > 0
                r = Mid(ag, 1, x - 1)
                s = Mid(ag, x + 1, 32000)
                r = Trim(r)
                s = Trim(s)
                ag = r & "," & s

                loc5 = Len((ag))
                If Mid(ag, loc5, 1) = "," Then
                    ag = Mid(ag, 1, Len((ag)) - 1)
                End If

                If Mid(ag, 1, 1) = "," Then
                    ag = Mid(ag, 2, (Len(ag)))
                End If


                x = InStr(ag, ", ")
            Loop

            gxlatedpattern(y) = ag


            y = y + 1
            ' Once y reaches 12000 it is held at 11999, so every record beyond that overwrites
            ' slot 11999 and the arrays, bounded at 12002, are never overrun. With 11,999 or more
            ' records, the count below reports 11,998.
            If y = 12000 Then y = 11999
        Loop

        'technical variables
        z = y
        ' y is one past the last filled slot. For example, three records leave y at 4, giving a
        ' count of 3. The value -1 is True in VB.
        gentriesinmaindatabase = y - 1
        gmaindbaloaded = -1
skiperror:
        FileClose(71)

    End Sub
    ''' <summary>
    ''' Returns the trimmed text after the marker Chr(1) plus the tag, up to the next Chr(1) or the
    ''' end of the record, or "" when the tag is absent. For example, Chr(1) &amp; "04FEVER,COUGH"
    ''' &amp; Chr(1) &amp; "05..." with tag "04" gives "FEVER,COUGH". Only the first occurrence of
    ''' the marker is used.
    ''' </summary>
    Function GetFieldFromDatabank$(ByVal recordis As String, requiredfield As String)
        Dim xline, midline As String
        Dim loc5 As Integer
        Dim result As String
        result = ""
        xline = recordis
        midline = Chr(1) & requiredfield
        loc5 = InStr(1, xline, midline)
        If loc5 > 0 Then
            ' Adding 3 skips the Chr(1) and a two-character tag, so tags are assumed to be two
            ' characters long. The 60000 length simply takes the rest of the record.
            result = Mid(xline, loc5 + 3, 60000)
            loc5 = InStr(result, Chr(1))
            If loc5 > 0 Then
                result = Mid(result, 1, loc5 - 1)
            End If
            result = Trim(result)
        End If
        GetFieldFromDatabank = result
    End Function

    ''' <summary>
    ''' Splits a comma list and replaces each two- or three-character item with its codearray
    ''' translation. Items are rejoined with ", ". For example, "ab, fever" with no table match
    ''' gives "AB, fever".
    ''' </summary>
    Function TranslateDiagCode$(ByVal temp1 As String) 'WILL HANDLE MULTIPLE CODES
        'codes on the end of symptom descriptions
        Dim translated As String = ""
        Dim tempa As String = ""
        Dim tempb As String = ""
        Dim xclassifybodyarea As String
        ' The appended comma makes the last item end in a comma like the others. The spaces after
        ' it contain no comma, so they are dropped when the loop ends.
        xclassifybodyarea = temp1 & ",  "

        Dim loc1, loc4 As Integer, tempc, tempcx As String
        Dim ix, boost As Integer
        loc1 = InStr(1, xclassifybodyarea, ",")
        Do While loc1 > 0
            tempc = Mid(xclassifybodyarea, 1, loc1 - 1)
            tempc = Trim(tempc)
            tempa = tempc
            boost = 0
            ' Two-character items get a leading "0" so they can match three-character table keys.
            ' boost records the padding so it can be removed again on a miss: "AB" is looked up as
            ' "0AB" and returned as "AB" if not found.
            If Len(tempc) = 2 Then
                tempc = "0" & tempc
                boost = 1
            End If

            ' Items of any other length pass through trimmed, with their case unchanged.
            If Len(tempc) = 3 Then
                tempcx = UCase(tempc)
                loc4 = 0
                ix = 1
                ' This is a linear search from index 1. The first match wins, and unmatched codes
                ' come back uppercased.
                Do While codearray2(ix) <> "" And loc4 = 0

                    If codearray2(ix) = tempcx Then
                        tempb = codearray(ix)
                        loc4 = 1
                    End If
                    ix = ix + 1
                Loop

                If loc4 = 0 Then
                    tempb = tempcx
                    If boost = 1 Then
                        tempb = Mid(tempb, 2, 4000)
                    End If
                End If

                tempa = tempb
            End If

            ' An empty item while the result is still empty leaves it empty, so a later item
            ' starts the list. Empty items after that add a bare ", ".
            If translated = "" Then
                translated = tempa
            Else
                translated = translated & ", " & tempa
            End If
            xclassifybodyarea = Mid(xclassifybodyarea, loc1 + 1, 10000)
            loc1 = InStr(1, xclassifybodyarea, ",")
        Loop

        TranslateDiagCode = translated

    End Function

End Module
