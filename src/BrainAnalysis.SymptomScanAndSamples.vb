' Handles a brain-area symptom scan and a set of sample inquiries on a form. The scan asks for a
' search term, then walks the parallel arrays gbrainarea and gbrainareasymptoms in eight passes,
' one per heading, and lists in List8 every distinct comma-delimited symptom that contains the
' term. The shared array usertext6 is the duplicate check for each pass and is cleared between
' passes. Each sample-menu handler writes a fixed comma-separated symptom list into the inquiry
' box and runs the analyze handler on it. Two checkbox handlers keep the child and over-70 flags
' from being set together.
Option Strict Off
Option Explicit On
Partial Friend Class BrainAnalysis
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans symptom text for a user-supplied term and lists each distinct matching symptom in
    ''' List8, grouped under eight headings. Each heading takes only the areas whose gbrainarea
    ''' entry contains that heading's marker string. The eight passes differ only in the heading
    ''' text and the marker they test for. Each pass adds " not found" when it lists nothing new. At
    ''' the end the method marks the report as available and refreshes the display through
    ''' Label6_Click.
    ''' </summary>
    Sub mnrepvot1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnrepvot1.Click
        Dim searchText As String
        searchText = gsavesearchtext
        ' The last term used, held in gsavesearchtext, pre-fills the prompt so a repeated scan
        ' needs no retyping.
        searchText = InputBox("Enter word or partial word to scan for in symptoms/signs", ggeneraltitle, searchText)
        ' InputBox returns an empty string on Cancel as well as on an empty entry, so both leave
        ' the method before anything is cleared or changed.
        If searchText = "" Then Exit Sub
        ' The term is lowered once and saved in that form. InStr uses binary comparison under the
        ' default Option Compare, so the lowered term only matches lowercase occurrences in the
        ' symptom text.
        searchText = LCase(searchText)
        gsavesearchtext = searchText
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' usertext6 is the seen-list for the current heading. It is cleared first so that entries
        ' left by an earlier use cannot suppress symptoms here.
        Array.Clear(usertext6, 0, usertext6.Length)
        List8.Items.Clear()
        ' The heading spelling depends on gusaversion. A value of 0 gives "Tumours" and 1 gives
        ' "Tumors"; any other value adds no heading line.
        If gusaversion = 0 Then
            List8.Items.Add("Tumours")
        End If
        If gusaversion = 1 Then
            List8.Items.Add("Tumors")
        End If
        ' anyFound records whether this pass added at least one symptom. It decides whether "not
        ' found" is appended, and it is reset before each later pass.
        Dim anyFound As Boolean = False
        List8.Items.Add(" ")
        Dim areaIndex As Short
        areaIndex = 1
        ' Areas are read from index 1 until the first empty name. The loop therefore needs an
        ' empty entry after the last area, and gbrainareasymptoms must be indexed in step with
        ' gbrainarea.
        While gbrainarea(areaIndex) <> ""
            Dim matchPos As Short
            ' The marker test on the area name is case-sensitive. An area whose name contains
            ' several markers contributes symptoms to each matching heading.
            matchPos = InStr(gbrainarea(areaIndex), "YJ")
            If matchPos > 0 Then
                matchPos = InStr(gbrainareasymptoms(areaIndex), searchText)
                ' Every occurrence of the term in the area's symptom string is visited. One
                ' occurrence yields the whole comma-delimited symptom that encloses it.
                While matchPos > 0
                    Dim startPos As Short
                    startPos = matchPos
                    ' This steps back from the match to the preceding comma, or to 0 at the start
                    ' of the string. AndAlso is required: Mid raises an ArgumentException for a
                    ' start of 0, so the character test must not run once startPos reaches 0.
                    While startPos > 0 AndAlso Mid(gbrainareasymptoms(areaIndex), startPos, 1) <> ","
                        startPos = startPos - 1
                    End While
                    Dim symptom As String
                    ' This takes everything after the comma, capped at 32000 characters. For
                    ' "fever,severe headache,nausea" and the term "head", the match is at 14, the
                    ' scan stops at the comma at 6, and this gives "severe headache,nausea".
                    symptom = Mid(gbrainareasymptoms(areaIndex), startPos + 1, 32000)
                    Dim commaPos As Short
                    commaPos = InStr(symptom, ",")
                    If commaPos > 0 Then
                        ' The text is cut before the next comma. Continuing the example, the comma
                        ' at 16 leaves "severe headache". The last symptom in a string has no
                        ' trailing comma and is kept whole.
                        symptom = Mid(symptom, 1, commaPos - 1)
                    End If
                    Dim isNew As Boolean
                    Dim slot As Short
                    isNew = True
                    slot = 1
                    ' This compares the symptom against the listed entries, starting at slot 1
                    ' (slot 0 is never used), until the first empty slot. That empty slot is where
                    ' a new symptom goes. Without this check, a term occurring twice in one
                    ' symptom, or a symptom shared by several areas, would be listed more than
                    ' once.
                    While usertext6(slot) <> ""
                        If usertext6(slot) = symptom Then isNew = False
                        slot = slot + 1
                    End While
                    If isNew = True Then
                        List8.Items.Add(symptom)
                        usertext6(slot) = symptom
                        anyFound = True
                    End If
                    ' The search resumes one character past the previous match, so every
                    ' occurrence is found. An overlapping occurrence such as "aa" in "aaa" is
                    ' found at both 1 and 2. Repeats of the same symptom are dropped by the
                    ' seen-list above.
                    matchPos = InStr(matchPos + 1, gbrainareasymptoms(areaIndex), searchText)
                End While
            End If
            areaIndex = areaIndex + 1
        End While
        If anyFound = False Then
            List8.Items.Add("not found")
        End If

        ' The seen-list is cleared again so that a symptom already listed under the first heading
        ' can still appear under this one. Duplicates are suppressed only within a heading.
        Array.Clear(usertext6, 0, usertext6.Length)
        anyFound = False
        ' The blank items act as spacer lines in List8 between one heading's results and the next
        ' heading.
        List8.Items.Add(" ")
        List8.Items.Add(" ")
        List8.Items.Add("Migraine")
        List8.Items.Add(" ")
        areaIndex = 1
        While gbrainarea(areaIndex) <> ""
            Dim matchPos As Short
            ' This pass is the same as the first except for its marker, "migraine". The marker is
            ' matched against the area name, not against the symptoms.
            matchPos = InStr(gbrainarea(areaIndex), "migraine")
            If matchPos > 0 Then
                matchPos = InStr(gbrainareasymptoms(areaIndex), searchText)
                While matchPos > 0
                    Dim startPos As Short
                    startPos = matchPos
                    While startPos > 0 AndAlso Mid(gbrainareasymptoms(areaIndex), startPos, 1) <> ","
                        startPos = startPos - 1
                    End While
                    Dim symptom As String
                    symptom = Mid(gbrainareasymptoms(areaIndex), startPos + 1, 32000)
                    Dim commaPos As Short
                    commaPos = InStr(symptom, ",")
                    If commaPos > 0 Then
                        symptom = Mid(symptom, 1, commaPos - 1)
                    End If
                    Dim isNew As Boolean
                    Dim slot As Short
                    isNew = True
                    slot = 1
                    While usertext6(slot) <> ""
                        If usertext6(slot) = symptom Then isNew = False
                        slot = slot + 1
                    End While
                    If isNew = True Then
                        List8.Items.Add(symptom)
                        usertext6(slot) = symptom
                        anyFound = True
                    End If
                    matchPos = InStr(matchPos + 1, gbrainareasymptoms(areaIndex), searchText)
                End While
            End If
            areaIndex = areaIndex + 1
        End While
        If anyFound = False Then
            List8.Items.Add("not found")
        End If

        Array.Clear(usertext6, 0, usertext6.Length)
        anyFound = False
        List8.Items.Add(" ")
        List8.Items.Add(" ")
        List8.Items.Add("Aneurysms")
        List8.Items.Add(" ")
        areaIndex = 1
        While gbrainarea(areaIndex) <> ""
            Dim matchPos As Short
            ' This pass uses the marker "aneurysm" and lists its results under the "Aneurysms"
            ' heading. As before, the marker test is case-sensitive against the area name.
            matchPos = InStr(gbrainarea(areaIndex), "aneurysm")
            If matchPos > 0 Then
                matchPos = InStr(gbrainareasymptoms(areaIndex), searchText)
                While matchPos > 0
                    Dim startPos As Short
                    startPos = matchPos
                    While startPos > 0 AndAlso Mid(gbrainareasymptoms(areaIndex), startPos, 1) <> ","
                        startPos = startPos - 1
                    End While
                    Dim symptom As String
                    symptom = Mid(gbrainareasymptoms(areaIndex), startPos + 1, 32000)
                    Dim commaPos As Short
                    commaPos = InStr(symptom, ",")
                    If commaPos > 0 Then
                        symptom = Mid(symptom, 1, commaPos - 1)
                    End If
                    Dim isNew As Boolean
                    Dim slot As Short
                    isNew = True
                    slot = 1
                    While usertext6(slot) <> ""
                        If usertext6(slot) = symptom Then isNew = False
                        slot = slot + 1
                    End While
                    If isNew = True Then
                        List8.Items.Add(symptom)
                        usertext6(slot) = symptom
                        anyFound = True
                    End If
                    matchPos = InStr(matchPos + 1, gbrainareasymptoms(areaIndex), searchText)
                End While
            End If
            areaIndex = areaIndex + 1
        End While
        If anyFound = False Then
            List8.Items.Add("not found")
        End If

        Array.Clear(usertext6, 0, usertext6.Length)
        anyFound = False
        List8.Items.Add(" ")
        List8.Items.Add(" ")
        List8.Items.Add("Infection")
        List8.Items.Add(" ")
        areaIndex = 1
        While gbrainarea(areaIndex) <> ""
            Dim matchPos As Short
            ' Areas whose names contain the literal "B6" supply the "Infection" list.
            matchPos = InStr(gbrainarea(areaIndex), "B6")
            If matchPos > 0 Then
                matchPos = InStr(gbrainareasymptoms(areaIndex), searchText)
                While matchPos > 0
                    Dim startPos As Short
                    startPos = matchPos
                    While startPos > 0 AndAlso Mid(gbrainareasymptoms(areaIndex), startPos, 1) <> ","
                        startPos = startPos - 1
                    End While
                    Dim symptom As String
                    symptom = Mid(gbrainareasymptoms(areaIndex), startPos + 1, 32000)
                    Dim commaPos As Short
                    commaPos = InStr(symptom, ",")
                    If commaPos > 0 Then
                        symptom = Mid(symptom, 1, commaPos - 1)
                    End If
                    Dim isNew As Boolean
                    Dim slot As Short
                    isNew = True
                    slot = 1
                    While usertext6(slot) <> ""
                        If usertext6(slot) = symptom Then isNew = False
                        slot = slot + 1
                    End While
                    If isNew = True Then
                        List8.Items.Add(symptom)
                        usertext6(slot) = symptom
                        anyFound = True
                    End If
                    matchPos = InStr(matchPos + 1, gbrainareasymptoms(areaIndex), searchText)
                End While
            End If
            areaIndex = areaIndex + 1
        End While
        If anyFound = False Then
            List8.Items.Add("not found")
        End If

        Array.Clear(usertext6, 0, usertext6.Length)
        anyFound = False
        List8.Items.Add(" ")
        List8.Items.Add(" ")
        List8.Items.Add("TIA")
        List8.Items.Add(" ")
        areaIndex = 1
        While gbrainarea(areaIndex) <> ""
            Dim matchPos As Short
            ' This marker is uppercase "TIA", so it matches area names containing the capitalised
            ' form only.
            matchPos = InStr(gbrainarea(areaIndex), "TIA")
            If matchPos > 0 Then
                matchPos = InStr(gbrainareasymptoms(areaIndex), searchText)
                While matchPos > 0
                    Dim startPos As Short
                    startPos = matchPos
                    While startPos > 0 AndAlso Mid(gbrainareasymptoms(areaIndex), startPos, 1) <> ","
                        startPos = startPos - 1
                    End While
                    Dim symptom As String
                    symptom = Mid(gbrainareasymptoms(areaIndex), startPos + 1, 32000)
                    Dim commaPos As Short
                    commaPos = InStr(symptom, ",")
                    If commaPos > 0 Then
                        symptom = Mid(symptom, 1, commaPos - 1)
                    End If
                    Dim isNew As Boolean
                    Dim slot As Short
                    isNew = True
                    slot = 1
                    While usertext6(slot) <> ""
                        If usertext6(slot) = symptom Then isNew = False
                        slot = slot + 1
                    End While
                    If isNew = True Then
                        List8.Items.Add(symptom)
                        usertext6(slot) = symptom
                        anyFound = True
                    End If
                    matchPos = InStr(matchPos + 1, gbrainareasymptoms(areaIndex), searchText)
                End While
            End If
            areaIndex = areaIndex + 1
        End While
        If anyFound = False Then
            List8.Items.Add("not found")
        End If
        Array.Clear(usertext6, 0, usertext6.Length)
        anyFound = False
        List8.Items.Add(" ")
        List8.Items.Add(" ")
        List8.Items.Add("Psychiatric")
        List8.Items.Add(" ")
        areaIndex = 1
        While gbrainarea(areaIndex) <> ""
            Dim matchPos As Short
            ' Areas whose names contain "psychiatric" supply the "Psychiatric" list.
            matchPos = InStr(gbrainarea(areaIndex), "psychiatric")
            If matchPos > 0 Then
                matchPos = InStr(gbrainareasymptoms(areaIndex), searchText)
                While matchPos > 0
                    Dim startPos As Short
                    startPos = matchPos
                    While startPos > 0 AndAlso Mid(gbrainareasymptoms(areaIndex), startPos, 1) <> ","
                        startPos = startPos - 1
                    End While
                    Dim symptom As String
                    symptom = Mid(gbrainareasymptoms(areaIndex), startPos + 1, 32000)
                    Dim commaPos As Short
                    commaPos = InStr(symptom, ",")
                    If commaPos > 0 Then
                        symptom = Mid(symptom, 1, commaPos - 1)
                    End If
                    Dim isNew As Boolean
                    Dim slot As Short
                    isNew = True
                    slot = 1
                    While usertext6(slot) <> ""
                        If usertext6(slot) = symptom Then isNew = False
                        slot = slot + 1
                    End While
                    If isNew = True Then
                        List8.Items.Add(symptom)
                        usertext6(slot) = symptom
                        anyFound = True
                    End If
                    matchPos = InStr(matchPos + 1, gbrainareasymptoms(areaIndex), searchText)
                End While
            End If
            areaIndex = areaIndex + 1
        End While
        If anyFound = False Then
            List8.Items.Add("not found")
        End If

        Array.Clear(usertext6, 0, usertext6.Length)
        anyFound = False
        List8.Items.Add(" ")
        List8.Items.Add(" ")
        List8.Items.Add("Disease Process")
        List8.Items.Add(" ")
        areaIndex = 1
        While gbrainarea(areaIndex) <> ""
            Dim matchPos As Short
            ' Any area name containing the two characters "51" anywhere, including inside a longer
            ' number, qualifies for the "Disease Process" list.
            matchPos = InStr(gbrainarea(areaIndex), "51")
            If matchPos > 0 Then
                matchPos = InStr(gbrainareasymptoms(areaIndex), searchText)
                While matchPos > 0
                    Dim startPos As Short
                    startPos = matchPos
                    While startPos > 0 AndAlso Mid(gbrainareasymptoms(areaIndex), startPos, 1) <> ","
                        startPos = startPos - 1
                    End While
                    Dim symptom As String
                    symptom = Mid(gbrainareasymptoms(areaIndex), startPos + 1, 32000)
                    Dim commaPos As Short
                    commaPos = InStr(symptom, ",")
                    If commaPos > 0 Then
                        symptom = Mid(symptom, 1, commaPos - 1)
                    End If
                    Dim isNew As Boolean
                    Dim slot As Short
                    isNew = True
                    slot = 1
                    While usertext6(slot) <> ""
                        If usertext6(slot) = symptom Then isNew = False
                        slot = slot + 1
                    End While
                    If isNew = True Then
                        List8.Items.Add(symptom)
                        usertext6(slot) = symptom
                        anyFound = True
                    End If
                    matchPos = InStr(matchPos + 1, gbrainareasymptoms(areaIndex), searchText)
                End While
            End If
            areaIndex = areaIndex + 1
        End While
        If anyFound = False Then
            List8.Items.Add("not found")
        End If

        Array.Clear(usertext6, 0, usertext6.Length)
        anyFound = False
        List8.Items.Add(" ")
        List8.Items.Add(" ")
        List8.Items.Add("Immune Response")
        List8.Items.Add(" ")
        areaIndex = 1
        While gbrainarea(areaIndex) <> ""
            Dim matchPos As Short
            ' This is the last pass. Its marker, "immune", feeds the "Immune Response" heading.
            matchPos = InStr(gbrainarea(areaIndex), "immune")
            If matchPos > 0 Then
                matchPos = InStr(gbrainareasymptoms(areaIndex), searchText)
                While matchPos > 0
                    Dim startPos As Short
                    startPos = matchPos
                    While startPos > 0 AndAlso Mid(gbrainareasymptoms(areaIndex), startPos, 1) <> ","
                        startPos = startPos - 1
                    End While
                    Dim symptom As String
                    symptom = Mid(gbrainareasymptoms(areaIndex), startPos + 1, 32000)
                    Dim commaPos As Short
                    commaPos = InStr(symptom, ",")
                    If commaPos > 0 Then
                        symptom = Mid(symptom, 1, commaPos - 1)
                    End If
                    Dim isNew As Boolean
                    Dim slot As Short
                    isNew = True
                    slot = 1
                    While usertext6(slot) <> ""
                        If usertext6(slot) = symptom Then isNew = False
                        slot = slot + 1
                    End While
                    If isNew = True Then
                        List8.Items.Add(symptom)
                        usertext6(slot) = symptom
                        anyFound = True
                    End If
                    matchPos = InStr(matchPos + 1, gbrainareasymptoms(areaIndex), searchText)
                End While
            End If
            areaIndex = areaIndex + 1
        End While
        If anyFound = False Then
            List8.Items.Add("not found")
        End If
        ' The flag is set before Label6_Click is called, so that handler runs with the report
        ' already marked as available.
        greportavailable = True
        Label6_Click(Label6, New System.EventArgs())
        ' The wait cursor set at the start is restored only here, after every pass has finished.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub mnSamp0206_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp0206.Click
        ' Each sample handler writes a fixed comma-separated symptom list into the inquiry box and
        ' calls analyze_Click directly. The result is the same as typing the list and pressing the
        ' analyze button.
        inquiry.Text = "tingling sensation,tingling sensation in leg/s,blurred vision or impaired vision,blurred vision or impaired vision upon exertion"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp1.Click
        ' mnSamp1, mnSamp2 and mnSamp3 build on one another. mnSamp2 adds the balance symptom to
        ' this list, and mnSamp3 also swaps "headache/s" for "severe headache".
        inquiry.Text = "headache/s, eyes sensitive to light"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp11.Click
        ' This is the mnSamp4 list with "brain lesions" and "incontinence" added.
        inquiry.Text = "gradual onset of symptoms, loss of arm control, loss of leg control, severe tremor, balance problems or unsteady gait, speech difficulties, brain lesions, incontinence"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp12.Click
        inquiry.Text = "elderly,deterioration in function,sleepiness,poor concentration,headache/s,hallucinations,impairment of smell,loss of smell,loss of taste"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp13.Click
        inquiry.Text = "age 2-5,meningitis, temperature or fever, headache/s, tiredness or drowsiness or falling asleep, stiff neck or neck movement restricted, severe headache"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp14.Click
        inquiry.Text = "female,drooping eyelid/s,double vision,tiredness or drowsiness or falling asleep,shoulder weakness when brushing teeth,muscle weakness at shoulders"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp15.Click
        ' This is the mnSamp12 list without its first two entries, "elderly" and "deterioration in
        ' function".
        inquiry.Text = "sleepiness,poor concentration,headache/s,hallucinations,impairment of smell,loss of smell,loss of taste"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp16.Click
        ' This is the shortest list here, with two symptoms and no spaces after the comma. Some
        ' other samples put a space after each comma, so analyze_Click receives both styles.
        inquiry.Text = "depression,loss of orientation"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp16a_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp16a.Click
        inquiry.Text = "numbness on one side of body,spasticity on one side,barely able to move one side of the body,severe headache"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp2.Click
        inquiry.Text = "headache/s, balance problems or unsteady gait, eyes sensitive to light"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp2004_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp2004.Click
        inquiry.Text = "absent speech,speech difficulties,paralysis in legs,paralysis in arm,an unwanted word popping into a sentence"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp201_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp201.Click
        inquiry.Text = "periods stopped or periods absent,blurred vision"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp202_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp202.Click
        inquiry.Text = "headache/s,personality changes,feeling unwell"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp203_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp203.Click
        ' mnsamplkeflu extends this list with "feeling unwell", "recurrent influenza like
        ' symptoms" and "headache from hell".
        inquiry.Text = "elevated or high blood pressure,palpitations or rapid heartbeat,severe headache,recurrent infections"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp205_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp205.Click
        inquiry.Text = "numbness on one side of body,absent speech,facial muscle weakness,numbness on one side of the face,one side of face not moving,loss of sensation on one side of the face,fatigue or exhaustion"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp207_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp207.Click
        inquiry.Text = "falling or stumbling,unable to stand or walk unaided"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp3.Click
        inquiry.Text = "severe headache, balance problems or unsteady gait, eyes sensitive to light"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp4.Click
        inquiry.Text = "gradual onset of symptoms, loss of arm control, loss of leg control, severe tremor, balance problems or unsteady gait, speech difficulties"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp5.Click
        inquiry.Text = "child,headache/s,taste symptoms,vomiting,severe headache,balance problems or unsteady gait,vision problems (various)"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp6.Click
        inquiry.Text = "paralysis on one side of the body,unable to speak,non-epileptic seizures"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp7.Click
        inquiry.Text = "tremor or shaky movements,slowness in some movements,muscle rigidity or muscle stiffness in leg muscle/s,balance problems or unsteady gait,speech difficulties"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp8.Click
        inquiry.Text = "headache/s,severe headache,stiff neck or neck movement restricted,neck pain,eyes sensitive to light"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSamp9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSamp9.Click
        inquiry.Text = "decreased sense of touch, headache/s,unusual eye movements,swollen optic nerves,speech difficulties"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnsampaneu1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnsampaneu1.Click
        inquiry.Text = "severe headache,falling or stumbling,heat flowing throughout the head"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnsampaneuart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnsampaneuart.Click
        inquiry.Text = "forgetfullness or memory loss,tremor or shaky movements,slow thought or mental dullness,hallucinations,auditory hallucinations,visual hallucinations,pain behind the eye(s),headache/s,neck pain,eyes sensitive to light"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnsampaneuhead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnsampaneuhead.Click
        inquiry.Text = "headache/s,history of headaches,headache from hell,severe headache,collapse or loss of consciousness"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSampe17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSampe17.Click
        inquiry.Text = "sleep-walking,nausea,severe headache,vomiting,forgetfullness or memory loss,mood swings,suicidal"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnSample10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSample10.Click
        inquiry.Text = "child,eyes crossed,child walking less confidently,vomiting,feeling unwell,headache/s,child stops walking"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnsamplkeflu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnsamplkeflu.Click
        ' This contains every entry of the mnSamp203 list plus three more, so the two samples can
        ' be run to compare results.
        inquiry.Text = "feeling unwell,elevated or high blood pressure,palpitations or rapid heartbeat,recurrent influenza like symptoms,severe headache,headache from hell,recurrent infections"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnsamplossofarm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnsamplossofarm.Click
        inquiry.Text = "convulsions or seizures,one side of body shaking,one arm shaking,arm and leg shaking and banging things,loss of arm control,loss of leg control,involuntary movements of limbs on one side"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnsampmig1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnsampmig1.Click
        ' The text is passed exactly as written, including "nigh". It is placed in the box
        ' unchanged like every other sample.
        inquiry.Text = "female,headache/s,headache keeping person awake at nigh,headache more severe in the mornings, pounding headache,headache pain top of head"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Public Sub mnsamprectias_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnsamprectias.Click
        inquiry.Text = "history of poor coordination,balance problems or unsteady gait,double vision,dizziness or vertigo,severe headache,recurrent TIAs"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Private Sub over70_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles over70.CheckStateChanged
        ' The elderly flag simply follows the box's checked state. Unchecking clears the flag
        ' without touching the child box.
        If over70.CheckState = System.Windows.Forms.CheckState.Checked Then
            gpatientiselderly = True
        Else
            gpatientiselderly = False
        End If
        ' Checking over70 clears the child flag and unchecks the child box. Unchecking child
        ' raises child_CheckStateChanged, which sets gpatientisachild to False again. It does not
        ' touch over70, because that handler only changes the other box when its own box is
        ' checked.
        If over70.CheckState = System.Windows.Forms.CheckState.Checked Then
            gpatientisachild = False
            child.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    Private Sub child_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles child.CheckStateChanged
        ' The child flag follows the box's checked state. For example, checking child while over70
        ' is checked sets gpatientisachild to True, clears gpatientiselderly and unchecks over70.
        If child.CheckState = System.Windows.Forms.CheckState.Checked Then
            gpatientisachild = True
        Else
            gpatientisachild = False
        End If
        ' Unchecking over70 re-enters over70_CheckStateChanged only on its clearing branch. The
        ' two boxes therefore settle with exactly one checked and no handler loop.
        If child.CheckState = System.Windows.Forms.CheckState.Checked Then
            gpatientiselderly = False
            over70.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub
End Class
