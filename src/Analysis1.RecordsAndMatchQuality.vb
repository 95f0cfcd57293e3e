' Handles the patient-record menu commands and a match-scoring step on this analysis form. Save
' and delete both find a record by scanning gpatientdata from slot 1 up to the first empty string,
' looking for the Chr(1)-delimited name key at the start of a record. Save writes its record into
' that first empty slot, delete overwrites the match with "0", and each then sets gpatrecsupdated
' and calls SavePatientData. Reload refills the in-memory records through LoadPatientData.
' AdjustForMatchesQuality rescales each candidate's score in saveitsingle, indexed in step with
' saveitpat, by how many listed keywords appear in inquiry terms that the candidate's translated
' pattern contains.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one record string from the form fields and stores it in gpatientdata, refusing a name
    ''' that is already present. The record goes into the first empty slot reached by the duplicate
    ''' scan, so the table's first empty string must mark its end.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        Dim i As Integer
        Dim myname As String
        Dim name As String
        Dim sg As String
        Dim d As String
        Dim d0 As String
        Dim d1 As String
        Dim code As String
        ' d0 is the long date alone and d the time of day; they feed two separate 16 fields below.
        d0 = FormatDateTime(Now, DateFormat.LongDate)
        d1 = d0
        d = TimeOfDay
        name = ""
        name = InputBox("Enter name for record", ggeneraltitle, name)
        ' An empty reply, which is also what Cancel returns, abandons the save before anything is
        ' built.
        If name = "" Then Exit Sub
        ' The first 16 field joins date and time with two spaces. A second 16 field holding only
        ' the date is added after the duplicate check, so a saved record carries two 16 fields.
        code = d1 & "  " & d
        ' A record is a chain of Chr(1)-separated fields, each starting with a two-digit tag: 15
        ' name, 16 date and time, 05 sex, 04 relevant text, 22 history, 24 Text1, 26 medications,
        ' and 31, 33, 34 flags: the fields the patient load (List7) and the Patient Database read.
        sg = Chr(1) & "15" & name
        sg = sg & Chr(1) & "16" & code
        ' The key ends with Chr(1), so only a whole name matches. Saving "Ann" does not collide
        ' with a record starting Chr(1) "15Anna", because the character after "Ann" there is "a",
        ' not Chr(1). InStr = 1 also requires the key at the very start of the record, where the
        ' name field is written.
        myname = Chr(1) & "15" & name & Chr(1)
        i = 1
        ' When no duplicate is found, the scan leaves i on the first empty slot, which the new
        ' record fills. Slots that delete marked "0" are passed over, not reused.
        Do While gpatientdata(i) <> ""
            If InStr(gpatientdata(i), myname) = 1 Then
                MsgBox("Record by the same name already exists")
                Cursor = Cursors.Default
                Exit Sub
            End If
            i = i + 1
        Loop
        sg = sg & Chr(1) & "16" & d0
        ' If both sex boxes are checked, both 05 fields are written, F first.
        If Check2.CheckState = CheckState.Checked Then sg = sg & Chr(1) & "05" & "F"
        If Check1.CheckState = CheckState.Checked Then sg = sg & Chr(1) & "05" & "M"
        ' The relevant text is stored with a period appended.
        If Textabovelist.Text <> "" Then sg = sg & Chr(1) & "04" & Textabovelist.Text & "."
        If historytextbox.Text <> "" Then sg = sg & Chr(1) & "22" & historytextbox.Text
        ' Text1 is written even when empty, so every saved record has a 24 field.
        sg = sg & Chr(1) & "24" & Text1.Text
        If medicationsbox.Text <> "" Then sg = sg & Chr(1) & "26" & medicationsbox.Text
        ' Flags 31 and 33 come from a case-insensitive search of the relevant text. For example,
        ' "Type 2 diabetes" contains DIABETES after UCase, so 31 is set to Y.
        If InStr(UCase(Textabovelist.Text), "DIABETES") > 0 Then sg = sg & Chr(1) & "31" & "Y"
        If InStr(UCase(Textabovelist.Text), "REDUCED IMMUNITY") > 0 Then sg = sg & Chr(1) & "33" & "Y"
        If Check4.CheckState = CheckState.Checked Then sg = sg & Chr(1) & "34" & "Y"
        ' The closing Chr(1) and space leave the last field followed by a delimiter, like every
        ' other field.
        sg = sg & Chr(1) & " "
        gpatientdata(i) = sg
        MsgBox("Added to Patients")
        gpatrecsupdated = 1
        SavePatientData()
    End Sub

    ''' <summary>
    ''' The wait cursor covers the whole reload; LoadPatientData replaces what the save and delete
    ''' scans read.
    ''' </summary>
    Private Sub ReloadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReloadToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        LoadPatientData()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes the first record whose name key matches. The prompt starts with gsavesearchtext so
    ''' the last searched name can be confirmed directly.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim i As Integer
        Dim sg As String
        Dim name As String
        Dim myname As String
        sg = gsavesearchtext
        name = InputBox("Enter record name to remove", ggeneraltitle, sg)
        If name = "" Then Exit Sub
        myname = Chr(1) & "15" & name & Chr(1)
        i = 1
        Do While gpatientdata(i) <> ""
            If InStr(gpatientdata(i), myname) = 1 Then
                ' The slot becomes "0" rather than "", so scans that stop at the first empty
                ' string still reach the records after it. "0" can never match a name key, because
                ' it does not begin with Chr(1).
                gpatientdata(i) = "0"
                MsgBox("Removed")
                gpatrecsupdated = 1
                SavePatientData()
                Cursor = Cursors.Default
                Exit Sub
            End If
            i = i + 1
        Loop
        ' Reached only when the scan hits the first empty slot without a match; nothing is saved
        ' in that case.
        MsgBox("Record not found")
    End Sub

    Private Sub List7_Click(sender As Object, e As EventArgs) Handles List7.Click

    End Sub

    ''' <summary>
    ''' The help title goes in globalsavetemp1, the body in globalsavetemp2, and globalsavetemp3 is
    ''' cleared, all before Form13 is shown.
    ''' </summary>
    Private Sub HowToSelectSymptomssignsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HowToSelectSymptomssignsToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        globalsavetemp3 = ""
        globalsavetemp1 = "How to choose symptoms or signs"
        nl = vbNewLine
        globalsavetemp2 = "A symptom is something you are aware of. A sign is something others may notice but not always you."
        globalsavetemp2 = globalsavetemp2 & nl & nl & "Try to find the bext match for your symptom, but look for alternatives too."
        globalsavetemp2 = globalsavetemp2 & nl & "Example. You might select 'eyes crossed or misaligned eyeball movements', but there is also 'unusual eye movements'."
        globalsavetemp2 = globalsavetemp2 & nl & "Try these together or alternatively in the inquiry."
        Form13.Show()
        Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Clears both the box and the global copy of history taken from patient data. With the box
        ' empty, a later save writes no 22 field.
        historytextbox.Text = ""
        gpatienthistoryfrompatientdata = ""
    End Sub

    ''' <summary>
    ''' For each candidate, counts keyword hits among the inquiry terms found in its pattern, then
    ''' averages its score toward 0.3, 0.4 or 0.6 by that count. Nothing is returned; the results
    ''' live in saveitsingle.
    ''' </summary>
    Private Function AdjustForMatchesQuality()
        Dim k As Integer
        Dim eexact As Integer
        Dim j As Integer
        Dim m As Boolean
        ' After this call, word holds the comma-separated inquiry terms, read from index 1 up to
        ' the first empty entry.
        ParseUsingComma(goriginalinquiry)
        k = 1
        ' saveitpat lists candidate pattern indexes and ends at the first 0; saveitsingle(k) is
        ' the score for the same k. The count and flag restart for each candidate.
        Do While saveitpat(k) <> 0
            eexact = 0
            m = False
            j = 1
            Do While word(j) <> ""
                ' The term is trimmed in place, so word keeps trimmed terms after this function
                ' returns.
                word(j) = Trim(word(j))
                ' Only terms that occur inside this candidate's translated pattern are counted.
                ' The term is uppercased before the search, while the pattern is searched as it
                ' stands.
                If InStr(gxlatedpattern(saveitpat(k)), UCase(word(j))) > 0 Then
                    Dim abuf As String
                    abuf = UCase(word(j))
                    ' Every keyword below that occurs in the term adds one, so a single term can
                    ' add several. For example, "EYE INFLAMMATION" hits EYE INFLAM and INFLAM for
                    ' 2, and "SWOLLEN KNEE" hits SWOLL and KNEE for 2. Hits add up across all
                    ' matching terms of the candidate.
                    If InStr(abuf, "ANXIETY") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "APPETITE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "ARTICULAT") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "BACK PAIN") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "BALANCE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "BOWEL") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "BEHAV") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "BREATHING DIFF") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "BULGING") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "CHEST PAIN") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "COLLAPSE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "CYST") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "BLOOD:") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "BLOOD PRESSURE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "COLON") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "CONFUS") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "DEFECA") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "DELUSION") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "EATING") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "ECG:") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "EEG:") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "ELBOW") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "ENLARGING") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "EPILEP") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "EYE INFLAM") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "EYE RED") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "FEACES") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "FECES") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "FEET") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "FINGER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "FOOT") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "GENITAL") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "HAIR") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "HAND") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "HEART") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "INCONTINE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "INFLAM") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "JAUNDICE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "JOINT") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "KIDNEY") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "KNEE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "KNUCKLE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "LARYNX") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "LEFT LOWER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "LEFT UPPER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "LEG") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "LIVER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "LOIN PAIN") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "LYMPH") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "MASS") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "MENSTRUA") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "MUSC") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "OBS-US") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PALE SKIN") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PANCREA") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PARALYS") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PELVIC") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PELVIS") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PERIOD") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PERIPHER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PULMON") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "PULSE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "MENTAL") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "MOTOR") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "MOVABLE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "MOVEABLE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "NUMBNESS") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "RADIATING") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "RADIO") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "RESPIRA") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "RIGHT LOWER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "RIGHT UPPER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SEIZURE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SENSAT") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SEVERE ABDOM") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SEVERE FEVER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SEVERE ITCH") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SHOULDER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SEXUAL") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SPLEEN") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "STIFF NECK") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SWEAT") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SWELL") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "SWOLL") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "THUMB") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "T3") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "T4") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "TESTIS") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "THROAT") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "TREMOR") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "TWITCH") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "ULCER") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "URIN") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "VAGINA") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "VOICE") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "WEAKNESS") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "WIDESPREAD") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "WRIST") > 0 Then m = True : eexact = eexact + 1
                    If InStr(abuf, "X-RAY:") > 0 Then m = True : eexact = eexact + 1

                End If
                j = j + 1
            Loop

            ' The score is averaged with a target set by the count. Worked numbers: 0.8 with one
            ' hit becomes (0.8+0.3)/2 = 0.55, and with three hits becomes 0.7; 0.2 with two hits
            ' becomes 0.3. So high scores can drop and low ones rise. Candidates with no hits keep
            ' their score.
            If (eexact > 0 And m = True) Then
                If eexact = 1 Then saveitsingle(k) = (saveitsingle(k) + 0.3) / 2
                If eexact = 2 Then saveitsingle(k) = (saveitsingle(k) + 0.4) / 2
                If eexact > 2 Then saveitsingle(k) = (saveitsingle(k) + 0.6) / 2
                ' A trace entry with the adjusted score is written only while an illness name is
                ' set for tracing.
                If gtraceillnessname <> "" Then
                    TraceAlgorithmResults(k, "MPQLT Adjust for match/es quality", saveitsingle(k), "")
                End If
            End If
            k = k + 1
        Loop

    End Function


End Class
