' Matches a comma-separated symptom inquiry against the brain/mind records held in
' gbrainmindarray, lists every record that shares any inquiry term, and writes a text summary for
' the records that share all of them. analyze_Click drives the work: ParseUsingComma fills the
' shared word array, each record's symptom text is tested term by term, and matching records go
' into the shared saveit arrays that SortShortList works on before they are listed. Summary lines
' are queued in a local array and then joined into the results box. OpenFile loads the records on
' activation only while the array is still empty, and Load builds per-category term strings from
' whatever the array holds at that moment. Every caller of ParseUsingComma overwrites the same
' word array, so each must finish reading it before the next parse; analyze_Click calls
' BuildIRCMisdiagnosisData last for that reason.
Option Explicit On
Public Class BrainAnalysisIRC
    ''' <summary>
    ''' Runs the whole analysis for the current inquiry. Every record whose symptom text contains at
    ''' least one inquiry term enters the shortlist with its match count. Only records containing
    ''' every term feed the category percentages, the concerns line and the symptom lists. Results
    ''' replace the contents of resultslist and results. An empty inquiry returns at once, but the
    ''' saveit arrays have already been cleared by then.
    ''' </summary>
    Private Sub analyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles analyze.Click
        Dim cnt1, cnt2, cntt, cnta, cntp, startpos As Integer
        Dim runningprob, t As Integer
        Dim keywords, keywordnorm, universesting As String
        Dim wordlist(200) As String
        Dim ky, kya, kyt, textit, c1, bigprob As String
        Dim cnt3, cnt4, codepos, cnt5 As Integer
        ' Counters for category, brain-region and disease mentions among the first shortlist
        ' entries; as locals they start at zero on every click, so counts never carry over between
        ' analyses.
        Dim e1, e2, e3, e4, e21 As Integer
        Dim e5, e6, e7, e8, e9 As Integer
        Dim e11, e12, e13, e14 As Integer
        Dim e15, e16, e17 As Integer
        Dim deniedprob As Integer
        Dim deniedkeysymp As String
        Dim goodidea, futuresymptoms, misdiagnosis As String
        Dim fs1, fs2, fs3, v1, v2, v3 As String
        Dim runprob As Single
        Dim polycheck As Integer
        Dim nt, ng, nmi, nmd, nmd2, nmd3, nmd4, nmd5 As Integer
        Dim nmd6, no1, no2, no3, no4, no5, nm, nee As Integer
        Dim nss, ntp, nsp, nop, nsc, npl As Integer
        Dim ngb, nmg, nmd7, nmm, nti As String
        Dim nep, npp, nap, ndp, nop1, npl1 As String
        Dim nttotal, nee1 As Integer
        Dim nst, nsp1, nop2, npl2, ntl, np, nm1 As String
        Dim nttotal2 As String
        Dim npl3, nttotal3, nab, nm2, nm3 As String
        Dim npl4 As String
        Dim nst1, nsp2, nop3, nhh, npl5 As String
        Dim ng1, nm4, nm5 As String
        Dim nst2, nsp3, nop4, npl6, nm6, nm7, nm8 As String
        Dim no6, no7, ncc, no8, nm9, nm10, nm11, nm12, nm13 As String
        Dim no9 As String
        Dim ns, nc, nt1, ntop, ntt As String
        ' Summary lines in display order. The string "newline" in a slot becomes an empty line,
        ' and the first empty slot ends the output, so every section must write consecutive slots
        ' and advance cnta after each one.
        Dim universe(300) As String
        Dim misdiagnosericd As String
        Dim e10, e18, e20, e22, e23, e24 As Integer
        Dim c2, c3, c4, c5 As Object
        Dim c6, c7, c17, cnp As String
        Dim ov1, ov2, ov3, ov4 As Integer
        Dim tp, tl, np2, MS1, MS2 As String

        cursor = Cursors.WaitCursor
        ' The saveit arrays are shared with SortShortList and with the listing loop below, which
        ' stops at the first zero in saveitpat. Clearing them first keeps entries from an earlier,
        ' longer run from appearing after this run's last match.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitmatches, 0, saveitmatches.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
        nl = vbCrLf
        If inquiry.Text = "" Then
            cursor = Cursors.Default
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' ParseUsingComma fills the shared word array, which the loops below read up to its first
        ' empty element, and sets numberofwords. cnt1 keeps that term count, which a record must
        ' reach to count as a full match.
        Call ParseUsingComma(inquiry.Text)
        cnt1 = numberofwords
        cnt3 = 1
        ' Terms are lowercased because every comparison below is a binary, case-sensitive InStr
        ' against lowercased record text, or an exact equality with the lowercase selection-list
        ' strings.
        Do Until word(cnt3) = ""
            word(cnt3) = LCase(word(cnt3))
            cnt3 = cnt3 + 1
        Loop
        Dim aneurysm, tumor, migraine As Integer
        Dim psyc, demy As Integer
        ' nee counts records that match every term. aneurysm, tumor, migraine, psyc, demy and cnt5
        ' count those full matches whose category text begins with the named word, and each is
        ' later divided by nee to give a percentage.
        nee = 0
        aneurysm = 0
        tumor = 0
        migraine = 0
        cnta = 1
        cntp = 1
        cnta = 1
        ' Walks every loaded record in order; the scan ends at the first empty element of
        ' gbrainmindarray.
        Do Until gbrainmindarray(cnta) = ""
            cnt4 = 0
            ' A runtime error while reading this record's fields jumps to popo1, which advances to
            ' the next record instead of leaving the handler.
            On Error GoTo popo1
            keywords = TranslateDiagCode(GetFieldValueBrain(gbrainmindarray(cnta), "06"))
            keywordnorm = LCase(TranslateDescription(keywords))
            ' Records without symptom text are not scored; popo1 still advances the index.
            If keywords = "" Then GoTo popo1
            kya = ""
            cnt3 = 1
            Do Until word(cnt3) = ""
                ' Plain containment test first: a term matches if it appears anywhere in the
                ' record's lowercased symptom text, so "head" would also match "headache". Each
                ' following line runs only while codepos is still 0 and widens one selection-list
                ' entry to synonyms. Those entries must therefore stay spelled exactly as the
                ' strings added to selectionlist in BrainAnalysisIRC_Activated.
                codepos = InStr(keywordnorm, word(cnt3), CompareMethod.Binary)
                ' Example: for the term "anxiety" and a record that lists "panic attacks", the
                ' plain test returns 0. A nonzero result from SeeIfInquiryContains with the five
                ' stems then counts as a match. Empty strings fill unused stem slots.
                If codepos = 0 And word(cnt3) = "anxiety" Then codepos = SeeIfInquiryContains(keywordnorm, "anxi", "fear", "apprehen", "panic", "nervousn")
                If codepos = 0 And word(cnt3) = "balance" Then codepos = SeeIfInquiryContains(keywordnorm, "gait", "balance", "unstead", "", "")
                ' Some entries need two calls because each call takes five stems; the second call
                ' runs only if the first one found nothing.
                If codepos = 0 And (word(cnt3) = "behaviour" Or word(cnt3) = "behavior") Then codepos = SeeIfInquiryContains(keywordnorm, "behav", "hyperact", "crying", "laughing", "swearing")
                If codepos = 0 And (word(cnt3) = "behaviour" Or word(cnt3) = "behavior") Then codepos = SeeIfInquiryContains(keywordnorm, "personality", "angr", "agitat", "", "")
                If codepos = 0 And word(cnt3) = "blindness" Then codepos = SeeIfInquiryContains(keywordnorm, "blindn", "", "", "", "")
                If codepos = 0 And word(cnt3) = "consciousness" Then codepos = SeeIfInquiryContains(keywordnorm, "consciousn", "faint", "sleep", "", "")
                If codepos = 0 And word(cnt3) = "coordination" Then codepos = SeeIfInquiryContains(keywordnorm, "coordin", "clums", "bumping", "", "")
                If codepos = 0 And word(cnt3) = "dizziness or vertigo" Then codepos = SeeIfInquiryContains(keywordnorm, "dizz", "vertigo", "", "", "")
                If codepos = 0 And word(cnt3) = "facial drooping" Then codepos = SeeIfInquiryContains(keywordnorm, "face drop", "face droop", "eyelid droop", "mouth droop", "lip droop")
                If codepos = 0 And word(cnt3) = "facial drooping" Then codepos = SeeIfInquiryContains(keywordnorm, "eyelids drop", "lip droop", "eye droop", "droop fac", "")
                ' The catch-all hallucination entry matches only when the record mentions
                ' hallucination without any of the visual or auditory phrases. This keeps it apart
                ' from the two specific hallucination entries.
                If codepos = 0 And word(cnt3) = "hallucinations (other)" Then
                    codepos = InStr(keywordnorm, "hallucination", CompareMethod.Binary)
                    If codepos > 0 Then
                        If InStr(keywordnorm, "visual hallucination", CompareMethod.Binary) > 0 Then codepos = 0
                        If InStr(keywordnorm, "auditory hallucination", CompareMethod.Binary) > 0 Then codepos = 0
                        If InStr(keywordnorm, "hearing thing", CompareMethod.Binary) > 0 Then codepos = 0
                        If InStr(keywordnorm, "hearing voice", CompareMethod.Binary) > 0 Then codepos = 0
                        If InStr(keywordnorm, "seeing thing", CompareMethod.Binary) > 0 Then codepos = 0
                    End If
                End If
                ' The auditory and visual entries look for their own phrases. A record that says
                ' "hearing voices" therefore matches the auditory entry but fails the catch-all
                ' test above.
                If codepos = 0 And word(cnt3) = "hallucinations (auditory)" Then codepos = SeeIfInquiryContains(keywordnorm, "auditory hallucina", "hearing things", "hearing voice", "", "")
                If codepos = 0 And word(cnt3) = "hallucinations (visual)" Then codepos = SeeIfInquiryContains(keywordnorm, "visual halluc", "seeing things", "", "", "")
                If codepos = 0 And word(cnt3) = "headache (worse ever; like an explosion)" Then codepos = SeeIfInquiryContains(keywordnorm, "severe headache", "exploding head", "headache from hell", "", "")
                If codepos = 0 And word(cnt3) = "light" Then codepos = SeeIfInquiryContains(keywordnorm, "light", "photophobi", "", "", "")
                If codepos = 0 And word(cnt3) = "loss of control of body part" Then codepos = SeeIfInquiryContains(keywordnorm, "involuntary move", "loss of control", "", "", "")
                If codepos = 0 And word(cnt3) = "neck stiff or movement restricted" Then codepos = SeeIfInquiryContains(keywordnorm, "stiff neck", "", "", "", "")
                If codepos = 0 And word(cnt3) = "tingling or unusual sensations" Then codepos = SeeIfInquiryContains(keywordnorm, "tingl", "numbn", "sensat", "neuro", "sensor")
                If codepos = 0 And word(cnt3) = "mental changes" Then codepos = SeeIfInquiryContains(keywordnorm, "mental", "behav", "personality", "intellect", "")
                If codepos = 0 And word(cnt3) = "motivation" Then codepos = SeeIfInquiryContains(keywordnorm, "lassitude", "lethargy", "loss of interest", "", "")
                If codepos = 0 And word(cnt3) = "numbness" Then codepos = SeeIfInquiryContains(keywordnorm, "numb", "", "", "", "")
                If codepos = 0 And word(cnt3) = "paralysis" Then codepos = SeeIfInquiryContains(keywordnorm, "paral", "parapleg", "", "", "")
                If codepos = 0 And word(cnt3) = "spatial perception/disorientation" Then codepos = SeeIfInquiryContains(keywordnorm, "spatial perception", "balance", "", "", "")
                If codepos = 0 And (word(cnt3) = "sexual behavior" Or word(cnt3) = "sexual behaviour") Then codepos = SeeIfInquiryContains(keywordnorm, "sexual molest", "child porn", "incest", "sadism", "caprolalia")
                If codepos = 0 And (word(cnt3) = "sexual behavior" Or word(cnt3) = "sexual behaviour") Then codepos = SeeIfInquiryContains(keywordnorm, "exhibitionism", "", "", "", "")
                If codepos = 0 And word(cnt3) = "speech" Then codepos = SeeIfInquiryContains(keywordnorm, "speech", "speak", "talk", "voice", "slurr")
                If codepos = 0 And word(cnt3) = "sweating" Then codepos = SeeIfInquiryContains(keywordnorm, "sweat", "", "", "", "")
                If codepos = 0 And word(cnt3) = "swelling" Then codepos = SeeIfInquiryContains(keywordnorm, "swell", "swoll", "puff", "", "")
                If codepos = 0 And word(cnt3) = "temperature or fever" Then codepos = SeeIfInquiryContains(keywordnorm, "fever", "", "", "", "")
                If codepos = 0 And word(cnt3) = "tiredness or fatigue" Then codepos = SeeIfInquiryContains(keywordnorm, "tired", "fatig", "exhaust", "", "")
                If codepos = 0 And word(cnt3) = "vision or eye/s" Then codepos = SeeIfInquiryContains(keywordnorm, "vision", "eye", "optic", "pupil", "visual")
                If codepos = 0 And word(cnt3) = "vision or eye/s" Then codepos = SeeIfInquiryContains(keywordnorm, "colour def", "retina", "lens", "iris", "color def")
                ' kya collects the matched terms, each with a leading comma. Two matches give, for
                ' example, ",anxiety,balance", which is saved as the record's key symptoms.
                If codepos > 0 Then
                    cnt4 = cnt4 + 1
                    kya = kya + "," + word(cnt3)
                End If
                cnt3 = cnt3 + 1
            Loop
            ' A record with zero matched terms gets no shortlist slot and affects no count.
            If cnt4 > 0 Then
                ' Only a record whose match count reaches the inquiry's term count feeds the
                ' category counts and the symptom lists. Partial matches still reach the shortlist
                ' below.
                If cnt4 >= cnt1 Then
                    nee = nee + 1
                    ' Category text for the record, lowercased. A category counts only when it
                    ' opens the text (InStr returns 1). For example, "migraine,aura" counts as
                    ' migraine while "severe migraine" does not.
                    c1 = UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cnta), "08")))
                    c1 = LCase(c1)
                    If c1 <> "" Then
                        codepos = InStr(c1, "aneurysm", CompareMethod.Binary)
                        If codepos = 1 Then aneurysm = aneurysm + 1
                        codepos = InStr(c1, "migraine", CompareMethod.Binary)
                        If codepos = 1 Then migraine = migraine + 1
                        codepos = InStr(c1, "psychiatric", CompareMethod.Binary)
                        If codepos = 1 Then psyc = psyc + 1
                        codepos = InStr(c1, "tumor", CompareMethod.Binary)
                        If codepos = 1 Then tumor = tumor + 1
                        codepos = InStr(c1, "tumour", CompareMethod.Binary)
                        If codepos = 1 Then tumor = tumor + 1
                        codepos = InStr(c1, "demyelination", CompareMethod.Binary)
                        If codepos = 1 Then demy = demy + 1
                        codepos = InStr(c1, "disease process", CompareMethod.Binary)
                        If codepos = 1 Then cnt5 = cnt5 + 1

                        ' Anything after the first comma of the category text is added to
                        ' futuresymptoms. For "tumour,seizures" the string "seizures" is added,
                        ' comma-joined with earlier additions, and later shown as the concerns
                        ' line.
                        codepos = InStr(c1, ",", CompareMethod.Binary)
                        If codepos > 0 Then
                            If futuresymptoms = "" Then
                                futuresymptoms = Mid(c1, codepos + 1, 32000)
                            Else
                                futuresymptoms = futuresymptoms & "," + Mid(c1, codepos + 1, 32000)
                            End If
                        End If
                        ' With more than two inquiry terms, the record's full symptom list is
                        ' appended to misdiagnosis. The inquiry terms are then cut out of the
                        ' accumulated list, leaving only the symptoms beyond those asked about.
                        If cnt1 > 2 Then
                            If misdiagnosis = "" Then
                                misdiagnosis = LCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cnta), "06")))
                            Else
                                misdiagnosis = misdiagnosis & "," + LCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cnta), "06")))
                            End If
                            cnt3 = 1
                            Do Until word(cnt3) = ""
                                ' Wrapping the list in commas makes a term match only as a whole
                                ' item. Worked example: with "a,b,c" and term "b", ",a,b,c," finds
                                ' ",b," at 3, so v1 is "a," and v2 starts at 3+1+1=5, giving
                                ' "a,c". For the last item "c" the result is "a,b,", and that
                                ' trailing comma is removed before display. Only the first
                                ' occurrence is removed per term on each pass.
                                codepos = InStr("," + misdiagnosis + ",", "," + LCase(word(cnt3)) + ",")
                                If codepos > 0 Then
                                    v1 = Mid(misdiagnosis, 1, codepos - 1)
                                    v2 = Mid(misdiagnosis, codepos + Len(word(cnt3)) + 1, 32000)

                                    misdiagnosis = v1 + v2
                                End If
                                cnt3 = cnt3 + 1
                            Loop
                            ' Another field of the record may hold a "misdiagnosed as =" note. The
                            ' text after the marker, up to the first ";", is trimmed and added to
                            ' misdiagnosericd, joined with " ,".
                            c1 = TranslateDescription(GetFieldValueBrain(gbrainmindarray(cnta), "21"))
                            If c1 <> "" Then
                                codepos = InStr(c1, "misdiagnosed as =", CompareMethod.Binary)
                                If codepos = 0 Then codepos = InStr(c1, "misdiagnosed as=", CompareMethod.Binary)
                                If codepos > 0 Then
                                    c1 = Mid(c1, codepos + 17, 32000)
                                    codepos = InStr(c1, ";", CompareMethod.Binary)
                                    If codepos > 0 Then
                                        c1 = Mid(c1, 1, codepos - 1)
                                    End If
                                    c1 = Trim(c1)
                                    If misdiagnosericd = "" Then
                                        misdiagnosericd = c1
                                    Else
                                        misdiagnosericd = misdiagnosericd & " ," & c1
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Every record with at least one matching term gets a slot. saveitpat keeps the
                ' record's index in gbrainmindarray, saveitprob and saveitmatches both hold the
                ' match count, and saveitkeysymp holds the matched terms. Slots start at 1, so a
                ' saveitpat value of 0 marks the end of the list.
                saveitpat(cntp) = cnta
                saveitprob(cntp) = cnt4
                saveitmatches(cntp) = cnt4
                saveitkeysymp(cntp) = kya
                cntp = cntp + 1
            End If
popo1:
            ' popo1 is reached both by normal flow and by the skips above, so the index advances
            ' once per record either way.
            cnta = cnta + 1
        Loop
        ' gsavea1ptr is one past the last filled slot and glastselectedsptr is the last filled
        ' slot; with no matches they are 1 and 0.
        gsavea1ptr = cntp
        glastselectedsptr = cntp - 1
        ' SortShortList works on the saveit arrays; the listing below shows entries in whatever
        ' order those arrays hold afterwards.
        Call SortShortList()
        cnt3 = saveitmatches(1)
        resultslist.Items.Clear()
        cnta = 1
        ' Each row reads as the match count from Str (with its leading space), three spaces, then
        ' the record's name. resultslist_SelectedIndexChanged relies on this layout to recover the
        ' name.
        Do Until saveitpat(cnta) = 0
            c1 = GetFieldValueBrain(gbrainmindarray(saveitpat(cnta)), "15")
            c1 = TranslateDescription(c1)
            ky = Str(saveitmatches(cnta)) + "   " + c1
            resultslist.Items.Add(ky)
            ' Only slots 1 through 9 feed the mention counters. Category words count when they
            ' open the uppercased category text. Region, gland and disease words count wherever
            ' they occur, so a two-letter code counts wherever those letters stand side by side.
            ' Each test adds at most 1 per entry. BRAINSTEM and BRAIN STEM add to the same
            ' counter, as do MS and MULTIPLE SCLEROSIS.
            If cnta < 10 Then
                c1 = UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(saveitpat(cnta)), "08")))
                codepos = InStr(c1, "ANEURYSM", CompareMethod.Binary)
                If codepos = 1 Then e2 = e2 + 1
                codepos = InStr(c1, "TUMOR", CompareMethod.Binary)
                If codepos = 1 Then e1 = e1 + 1
                codepos = InStr(c1, "MIGRAINE", CompareMethod.Binary)
                If codepos = 1 Then e3 = e3 + 1
                codepos = InStr(c1, "INFECTION", CompareMethod.Binary)
                If codepos = 1 Then e16 = e16 + 1
                codepos = InStr(c1, "PSYCHIATRIC", CompareMethod.Binary)
                If codepos = 1 Then e17 = e17 + 1
                codepos = InStr(c1, "DISEASE PROCESS", CompareMethod.Binary)
                If codepos = 1 Then e7 = e7 + 1
                codepos = InStr(c1, "FRONTAL LOBE", CompareMethod.Binary)
                If codepos > 0 Then e4 = e4 + 1
                codepos = InStr(c1, "TEMPORAL LOBE", CompareMethod.Binary)
                If codepos > 0 Then e5 = e5 + 1
                codepos = InStr(c1, "PARIETAL LOBE", CompareMethod.Binary)
                If codepos > 0 Then e6 = e6 + 1
                codepos = InStr(c1, "OCCIPITAL LOBE", CompareMethod.Binary)
                If codepos > 0 Then e10 = e10 + 1
                codepos = InStr(c1, "BRAINSTEM", CompareMethod.Binary)
                If codepos > 0 Then e8 = e8 + 1
                codepos = InStr(c1, "BRAIN STEM", CompareMethod.Binary)
                If codepos > 0 Then e8 = e8 + 1
                codepos = InStr(c1, "CEREBELLUM", CompareMethod.Binary)
                If codepos > 0 Then e9 = e9 + 1
                codepos = InStr(c1, "PINEAL", CompareMethod.Binary)
                If codepos > 0 Then e11 = e11 + 1
                codepos = InStr(c1, "PITUITARY", CompareMethod.Binary)
                If codepos > 0 Then e12 = e12 + 1
                codepos = InStr(c1, "THYMUS", CompareMethod.Binary)
                If codepos > 0 Then e13 = e13 + 1
                codepos = InStr(c1, "MS", CompareMethod.Binary)
                If codepos > 0 Then e14 = e14 + 1
                codepos = InStr(c1, "MULTIPLE SCLEROSIS", CompareMethod.Binary)
                If codepos > 0 Then e14 = e14 + 1
                codepos = InStr(c1, "PD", CompareMethod.Binary)
                If codepos > 0 Then e15 = e15 + 1
                codepos = InStr(c1, "GB", CompareMethod.Binary)
                If codepos > 0 Then e21 = e21 + 1
                codepos = InStr(c1, "MG", CompareMethod.Binary)
                If codepos > 0 Then e20 = e20 + 1
                codepos = InStr(c1, "MD", CompareMethod.Binary)
                If codepos > 0 Then e23 = e23 + 1
                codepos = InStr(c1, "MM", CompareMethod.Binary)
                If codepos > 0 Then e22 = e22 + 1
                codepos = InStr(c1, "MULTIPLE MYELOMA", CompareMethod.Binary)
                If codepos > 0 Then e22 = e22 + 1
                codepos = InStr(c1, "MENINGITIS", CompareMethod.Binary)
                If codepos > 0 Then e18 = e18 + 1
                codepos = InStr(c1, "TIA", CompareMethod.Binary)
                If codepos > 0 Then e24 = e24 + 1
            End If
            cnta = cnta + 1
        Loop
        deniedprob = 0
        results.Text = ""
        ' nee is forced to 1 when no record matched every term, which avoids division by zero. All
        ' category counts are then 0, so no percentage line is written.
        If nee = 0 Then nee = 1
        cnta = 1
        ' Percentage formatting: the ratio times 100 goes through Str, whose leading space takes
        ' one of the three characters that Mid keeps. For 1 of 3, 33.33333 becomes " 33.33333",
        ' Mid keeps " 33", and Trim gives "33". For 1 of 12, " 8.333333" is kept as " 8.", trimmed
        ' to "8.", and the dot is dropped to give "8". Exactly 100 is written as "100".
        runprob = aneurysm / nee
        If runprob > 0 Then
            runprob = runprob * 100
            ky = Str(runprob)
            If runprob = 100 Then ky = "100"
            If runprob < 100 Then
                ky = Mid(ky, 1, 3)
                ky = Trim(ky)
                kyt = Microsoft.VisualBasic.Right(ky, 1)
                If kyt = "." Then ky = Mid(ky, 1, Len(ky) - 1)
            End If
            ' The line gives the share of full-match records in this category; 2 aneurysm records
            ' among 4 full matches gives 50, written as "IRC view: Aneurysm P(50)".
            universe(cnta) = "IRC view: Aneurysm P(" & ky & ")"
            cnta = cnta + 1
        End If
        ' Same formatting for tumours, except that the trailing-dot check runs in every case;
        ' gusaversion 0 or 1 picks the spelling of the label.
        runprob = tumor / nee
        If runprob > 0 Then
            runprob = runprob * 100
            ky = Str(runprob)
            If runprob >= 100 Then ky = "100"
            If runprob < 100 Then
                ky = Mid(ky, 1, 3)
                ky = Trim(ky)
            End If
            kyt = Microsoft.VisualBasic.Right(ky, 1)
            If kyt = "." Then ky = Mid(ky, 1, Len(ky) - 1)
            If gusaversion = 0 Then universe(cnta) = "IRC view: Tumour P(" & ky & ")"
            If gusaversion = 1 Then universe(cnta) = "IRC view: Tumor P(" & ky & ")"
            cnta = cnta + 1
        End If
        runprob = migraine / nee
        If runprob > 0 Then
            runprob = runprob * 100
            ky = Str(runprob)
            If runprob >= 100 Then ky = "100"
            If runprob < 100 Then
                ky = Mid(ky, 1, 3)
                ky = Trim(ky)
                kyt = Microsoft.VisualBasic.Right(ky, 1)
                If kyt = "." Then ky = Mid(ky, 1, Len(ky) - 1)
            End If
            universe(cnta) = "IRC view: Migraine P(" & ky & ")"
            cnta = cnta + 1
        End If
        runprob = psyc / nee
        If runprob > 0 Then
            runprob = runprob * 100
            ky = Str(runprob)
            If runprob >= 100 Then ky = "100"
            If runprob < 100 Then
                ky = Mid(ky, 1, 3)
                ky = Trim(ky)
                kyt = Microsoft.VisualBasic.Right(ky, 1)
                If kyt = "." Then ky = Mid(ky, 1, Len(ky) - 1)
            End If
            universe(cnta) = "IRC view: Psychiatric P(" & ky & ")"
            cnta = cnta + 1
        End If
        runprob = demy / nee
        If runprob > 0 Then
            runprob = runprob * 100
            ky = Str(runprob)
            If runprob >= 100 Then ky = "100"
            If runprob < 100 Then
                ky = Mid(ky, 1, 3)
                ky = Trim(ky)
                kyt = Microsoft.VisualBasic.Right(ky, 1)
                If kyt = "." Then ky = Mid(ky, 1, Len(ky) - 1)
            End If
            universe(cnta) = "IRC view: Demyelination P(" & ky & ")"
            cnta = cnta + 1
        End If
        ' cnt5 counts full matches whose category opens with "disease process", formatted like the
        ' categories above.
        runprob = cnt5 / nee
        If runprob > 0 Then
            runprob = runprob * 100
            ky = Str(runprob)
            If runprob >= 100 Then ky = "100"
            If runprob < 100 Then
                ky = Mid(ky, 1, 3)
                ky = Trim(ky)
                kyt = Microsoft.VisualBasic.Right(ky, 1)
                If kyt = "." Then ky = Mid(ky, 1, Len(ky) - 1)
            End If
            universe(cnta) = "IRC view: Disease process P(" & ky & ")"
            cnta = cnta + 1
        End If
        ' Each section after the first is preceded by a "newline" marker, which the display loop
        ' turns into an empty line.
        If futuresymptoms <> "" Then
            If cnta > 1 Then
                universe(cnta) = "newline"
                cnta = cnta + 1
            End If
            universe(cnta) = "IRC concerns: " & futuresymptoms
            cnta = cnta + 1
        End If
        If misdiagnosericd <> "" Then
            If cnta > 1 Then
                universe(cnta) = "newline"
                cnta = cnta + 1
            End If
            universe(cnta) = "IRC past misdiagnosis may have included: " & misdiagnosericd
            cnta = cnta + 1
        End If
        ' The accumulated symptom list is capped near 1000 characters. After cutting to 1000, the
        ' loop drops characters from the end until the text ends with a comma or has one character
        ' left, so the last kept item is whole. The final comma is then removed.
        misdiagnosis = Trim(misdiagnosis)
        ' A list reduced to a lone comma after the inquiry terms were cut out is treated as empty.
        If misdiagnosis <> "" And misdiagnosis <> "," Then
            If Len(misdiagnosis) > 1000 Then
                t = Len(misdiagnosis)
                misdiagnosis = Mid(misdiagnosis, 1, 1000)
                kyt = Microsoft.VisualBasic.Right(misdiagnosis, 1)
                Do Until t <= 1 Or kyt = ","
                    misdiagnosis = Mid(misdiagnosis, 1, t - 1)
                    t = Len(misdiagnosis)
                    kyt = Microsoft.VisualBasic.Right(misdiagnosis, 1)
                Loop
            End If
            kyt = Microsoft.VisualBasic.Right(misdiagnosis, 1)
            If kyt = "," Then misdiagnosis = Mid(misdiagnosis, 1, Len(misdiagnosis) - 1)
            If cnta > 1 Then
                universe(cnta) = "newline"
                cnta = cnta + 1
            End If
            universe(cnta) = "IRC suggests new symptoms that may emerge include: " & misdiagnosis
            cnta = cnta + 1
        End If
        ' A separator follows whenever anything was written above, so the mention groups start on
        ' a fresh line.
        If cnta > 1 Then
            universe(cnta) = "newline"
            cnta = cnta + 1
        End If
        ' Counts from the first nine shortlist entries are turned into text with Str, then Trim
        ' drops Str's leading space. The heading for a group is written only if at least one
        ' counter in that group is above zero, and each nonzero counter gets its own line with the
        ' count in parentheses.
        If e2 > 0 Or e1 > 0 Or e3 > 0 Or e7 > 0 Or e16 > 0 Or e17 > 0 Then
            c5 = Str(e2)
            c5 = Trim(c5)
            c2 = Str(e7)
            c2 = Trim(c2)
            c3 = Str(e1)
            c3 = Trim(c3)
            c4 = Str(e3)
            c4 = Trim(c4)
            c17 = Str(e16)
            c17 = Trim(c17)
            cnp = Str(e17)
            cnp = Trim(cnp)
            universe(cnta) = "In the top 10 entries on the shortlist the following had been found:"
            cnta = cnta + 1
            universe(cnta) = "newline"
            cnta = cnta + 1
            If e2 > 0 Then
                universe(cnta) = "Aneurysm (" + c5 + ")"
                cnta = cnta + 1
            End If
            If e1 > 0 And gusaversion = 0 Then
                universe(cnta) = "Tumour (" + c3 + ")"
                cnta = cnta + 1
            End If
            If e1 > 0 And gusaversion = 1 Then
                universe(cnta) = "Tumor (" + c3 + ")"
                cnta = cnta + 1
            End If
            If e3 > 0 Then
                universe(cnta) = "Migraine (" & c4 & ")"
                cnta = cnta + 1
            End If
            If e16 > 0 Then
                universe(cnta) = "Infection (" + c17 + ")"
                cnta = cnta + 1
            End If
            If e17 > 0 Then
                universe(cnta) = "Psychiatric (" + cnp + ")"
                cnta = cnta + 1
            End If
            If e7 > 0 Then
                universe(cnta) = "Disease process (" + c2 + ")"
                cnta = cnta + 1
            End If
            universe(cnta) = "newline"
            cnta = cnta + 1
        End If
        ' ov1 to ov4 are Integers, so the Str and Trim results convert back to numbers, and &
        ' renders them as text when these lines are built.
        If e4 > 0 Or e5 > 0 Or e6 > 0 Or e10 > 0 Or e8 > 0 Or e12 > 0 Or e11 > 0 Or e13 > 0 Or e9 > 0 Then
            v1 = Str(e4)
            v1 = Trim(v1)
            v2 = Str(e5)
            v2 = Trim(v2)
            v3 = Str(e6)
            v3 = Trim(v3)
            c6 = Str(e10)
            c6 = Trim(c6)
            c7 = Str(e8)
            c7 = Trim(c7)
            ov1 = Str(e12)
            ov1 = Trim(ov1)
            ov2 = Str(e11)
            ov2 = Trim(ov2)
            ov3 = Str(e13)
            ov3 = Trim(ov3)
            ov4 = Str(e9)
            ov4 = Trim(ov4)
            universe(cnta) = "In the top 10 entries on the shortlist the following brain mentions had been found:"
            cnta = cnta + 1
            universe(cnta) = "newline"
            cnta = cnta + 1
            If e4 > 0 Then
                universe(cnta) = "Frontal lobe (" + v1 + ")"
                cnta = cnta + 1
            End If
            If e5 > 0 Then
                universe(cnta) = "Temporal lobe (" + v2 + ") "
                cnta = cnta + 1
            End If
            If e6 > 0 Then
                universe(cnta) = "Parietal lobe (" + v3 + ")"
                cnta = cnta + 1
            End If
            If e8 > 0 Then
                universe(cnta) = "Brainstem(" + c7 + ")"
                cnta = cnta + 1
            End If
            If e12 > 0 Then
                universe(cnta) = "Pituitary gland (" & ov1 & ")"
                cnta = cnta + 1
            End If
            If e11 > 0 Then
                universe(cnta) = "Pineal gland (" & ov2 & ")"
                cnta = cnta + 1
            End If
            If e13 > 0 Then
                universe(cnta) = "Thymus (" & ov3 & ")"
                cnta = cnta + 1
            End If
            If e9 > 0 Then
                universe(cnta) = "Cerebellum (" & ov4 & ")"
                cnta = cnta + 1
            End If
            universe(cnta) = "newline"
            cnta = cnta + 1
        End If
        ' The disease group lists only the counters above zero; each line carries its count in
        ' parentheses, followed by a separator after the group.
        If e14 > 0 Or e21 > 0 Or e20 > 0 Or e15 > 0 Or e22 > 0 Or e23 > 0 Or e24 > 0 Or e18 > 0 Then
            tp = Str(e14)
            tp = Trim(tp)
            tl = Str(e21)
            tl = Trim(tl)
            nm1 = Str(e20)
            nm1 = Trim(nm1)
            np = Str(e15)
            np = Trim(np)
            np2 = Str(e24)
            np2 = Trim(np2)
            npl6 = Str(e22)
            npl6 = Trim(npl6)
            MS1 = Str(e23)
            MS1 = Trim(MS1)
            MS2 = Str(e18)
            MS2 = Trim(MS2)
            universe(cnta) = "In the top 10 entries on the shortlist the following disease mentions had been found:"
            cnta = cnta + 1
            universe(cnta) = "newline"
            cnta = cnta + 1
            If e14 > 0 Then
                universe(cnta) = "Multiple Sclerosis (" & tp & ")"
                cnta = cnta + 1
            End If
            If e21 > 0 Then
                universe(cnta) = "Guillain-Barre syndrome (" & tl & ")"
                cnta = cnta + 1
            End If
            If e15 > 0 Then
                universe(cnta) = "Parkinson's (" & np & ")"
                cnta = cnta + 1
            End If
            If e20 > 0 Then
                universe(cnta) = "Myesthana Gravis (" & nm1 & ")"
                cnta = cnta + 1
            End If
            If e22 > 0 Then
                universe(cnta) = "Multiple Myeloma (" & npl6 & ")"
                cnta = cnta + 1
            End If
            If e23 > 0 Then
                universe(cnta) = "Moyamoya Disease (" & MS1 & ")"
                cnta = cnta + 1
            End If
            If e24 > 0 Then
                universe(cnta) = "TIA (" & np2 & ")"
                cnta = cnta + 1
            End If
            If e18 > 0 Then
                universe(cnta) = "Meningitis (" & MS2 & ")"
                cnta = cnta + 1
            End If
            universe(cnta) = "newline"
            cnta = cnta + 1
        End If
        ' BuildIRCMisdiagnosisData reparses the inquiry into the shared word array, so it must run
        ' after all matching here is done. When it returns no text, this slot is empty and the
        ' output ends there.
        universe(cnta) = BuildIRCMisdiagnosisData()
        cnta = cnta + 1
        ' When no summary line was produced, the panels stay as they are and results stays blank.
        ' Otherwise the shortlist takes the place of the local-symptom search panel, and the first
        ' line starts the text.
        If universe(1) <> "" Then
            Label2.Visible = True
            resultslist.Visible = True
            localsymptoms.Visible = False
            Label5.Visible = False
            searchbox.Visible = False
            results.Text = universe(1)
        End If
        ' Lines from slot 2 on are each appended after a line break. A "newline" slot adds only
        ' the break, which leaves an empty line.
        cnta = 2
        Do Until universe(cnta) = ""
            If universe(cnta) = "newline" Then
                results.Text = results.Text & nl
            Else
                results.Text = results.Text & nl & universe(cnta)
            End If
            cnta = cnta + 1
        Loop
        analyze.Focus()
        cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs on every activation, not only the first. It loads the database if it is still empty,
    ''' rebuilds the selection list and replaces the results text with the introductory notes, so
    ''' returning to the form overwrites any analysis shown there.
    ''' </summary>
    Private Sub BrainAnalysisIRC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim d As String
        nl = vbCrLf
        Call OpenFile()
        If gusaversion = 1 Then MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem.Text = "motivation,depression,suicidal thoughts,behavior,mood swings"
        If gusaversion = 1 Then TumourCausingPsyhchiatricSymptomsToolStripMenuItem.Text = "tumor causing psychiatric symptoms"
        ' The entries added here are the exact strings that the synonym checks in analyze_Click
        ' compare against. gusaversion 0 or 1 chooses between spelling variants; both behaviour
        ' spellings and both sexual behaviour spellings have branches in analyze_Click.
        selectionlist.Items.Clear()
        selectionlist.Items.Add("abdominal pain")
        selectionlist.Items.Add("anxiety")
        selectionlist.Items.Add("aura")
        selectionlist.Items.Add("balance")
        If gusaversion = 1 Then selectionlist.Items.Add("behavior")
        If gusaversion = 0 Then selectionlist.Items.Add("behaviour")
        selectionlist.Items.Add("blindness")
        selectionlist.Items.Add("blood pressure")
        selectionlist.Items.Add("consciousness")
        selectionlist.Items.Add("coordination")
        selectionlist.Items.Add("depression")
        If gusaversion = 0 Then selectionlist.Items.Add("diarrhoea")
        If gusaversion = 1 Then selectionlist.Items.Add("diarrhea")
        selectionlist.Items.Add("dizziness or vertigo")
        selectionlist.Items.Add("facial drooping")
        selectionlist.Items.Add("feeling unwell")
        selectionlist.Items.Add("hallucinations (auditory)")
        selectionlist.Items.Add("hallucinations (other)")
        selectionlist.Items.Add("hallucinations (visual)")
        selectionlist.Items.Add("headache")
        selectionlist.Items.Add("headache (worse ever; like an explosion)")
        selectionlist.Items.Add("light")
        selectionlist.Items.Add("loss of control of body part")
        selectionlist.Items.Add("memory")
        selectionlist.Items.Add("mental changes")
        selectionlist.Items.Add("mood swings")
        selectionlist.Items.Add("motivation")
        selectionlist.Items.Add("muscle")
        selectionlist.Items.Add("neck stiff or movement restricted")
        selectionlist.Items.Add("numbness")
        selectionlist.Items.Add("one side of body")
        selectionlist.Items.Add("paralysis")
        selectionlist.Items.Add("posture")
        selectionlist.Items.Add("seizure")
        If gusaversion = 0 Then selectionlist.Items.Add("sexual behaviour")
        If gusaversion = 1 Then selectionlist.Items.Add("sexual behavior")
        selectionlist.Items.Add("smell")
        selectionlist.Items.Add("spatial perception/disorientation")
        selectionlist.Items.Add("speech")
        selectionlist.Items.Add("suicidal thoughts")
        selectionlist.Items.Add("sweating")
        selectionlist.Items.Add("swallowing or opening mouth")
        selectionlist.Items.Add("taste")
        selectionlist.Items.Add("temperature or fever")
        selectionlist.Items.Add("tingling or unusual sensations")
        selectionlist.Items.Add("tiredness or fatigue")
        selectionlist.Items.Add("tremor")
        selectionlist.Items.Add("vision or eye/s")
        selectionlist.Items.Add("vomiting")
        selectionlist.Items.Add("walking")
        selectionlist.Items.Add("weakness")
        selectionlist.Items.Add("writing")

        TextBox1.Text = "In Brain Analysis any symptom/event that has happened in the past is included. Click on the high level symptom (in the display area an explanation provided) or include a precise symptom from the second list or even just partial words."
        TextBox1.Text = TextBox1.Text & " Click on doctor's icon and a Results list is presented along with a summary in the display area. Select from the Results list to see the details of the item selected."
        results.Text = "Aneurysms are burst blood vessels in the brain. The burst is caused because of a weakened blood vessel wall. If an aneurysm is small enough, blood clotting can repair. Symptoms can be strong or unusual. To say this happens only once, however,"
        results.Text = results.Text & " is problematic because aneurysms tend to run in the family and these can be multiple in a person. Hence with each aneurysm another strong episode."
        results.Text = results.Text & " People who experienced aneurysms that didn't kill, also speak of sensation such as drowning or a vision of a hose over the head and water flowing. The brain cells are sensitive and can try to form a visual, or sensation, of what is happening during a small aneurysm rupture."
        If gusaversion = 0 Then d = "A tumour tends to present symptoms over time which become progressively worse. On the other hand some can grow very large and cause no symptoms until a strong episode. Tumours tend to run in families but not as commonly as aneurysms."
        If gusaversion = 1 Then d = "A tumor tends to present symptoms over time which become progressively worse. On the other hand some can grow very large and cause no symptoms until a strong episode, or an accidental discovery. Tumors tend to run in families but not as commonly as aneurysms."
        If gusaversion = 0 Then d = d & " Normally, the immune system destroys abnormal cells. Exactly why tumours and cancer arise, is not known but there are theories. We can suggest many a hypothesis such as: it is possible it is the immune system that causes tumours. The killer immune system cells, these multiply rapidly to do their job, have to be themselves killed by other parts of the immune system - why? - this suggests if something goes wrong with this process the killer immune cells might mistake an abnormal cell for one of its own and cause it to reproduce."
        If gusaversion = 1 Then d = d & " Normally, the immune system destroys abnormal cells. Exactly why tumors and cancer arise, is not known but there are theories. We can suggest many a hypothesis such as: it is possible it is the immune system that causes tumors. The killer immune system cells, these multiply rapidly to do their job, have to be themselves killed by other parts of the immune system - why? - this suggests if something goes wrong with this process the killer immune cells might mistake an abnormal cell for one of its own and cause it to reproduce."
        results.Text = results.Text & nl & nl & d
        results.Text = results.Text & nl & nl & "Migraines are strong headaches usually accompabied by sensitivity to light or sound. Often there are triggers, perhaps red wine, that can start a migraine."
        results.Text = results.Text & nl & nl & "Arteriovenous malformation are abnormal, tangles, of blood vessels usually in the brain. These can cause problems."
        results.Text = results.Text & nl & nl & "Demyelination is disintegration of the fatty 'myelin' covers from around the axons of neurons. Neurons are brain cells. Without that covering such become less effective."
        results.Text = results.Text & nl & nl & "Infection in the brain can be fatal."
        results.Text = results.Text & nl & nl & "Sometimes a part of the brain stops functioning correctly. Example is Parkinson's disease in which an area of the brain stops correct production of a neurotransmitter (dopamine; a chemical the brain needs) which can lead to death of cells in areas of the brain that need this chemical."
        results.Text = results.Text & nl & nl & "The natural immune system can sometimes go wrong and start attacking part of the brain."
        cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' F3 runs the Back handler and closes the form. F11 stores a non-empty inquiry in
    ''' gsavedinquiry, and F12 puts the stored one back. gconfigchangeflag is set on every key,
    ''' whether or not it is one of these.
    ''' </summary>
    Private Sub BrainAnalysisIRC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F3 Then Call BackF3ToolStripMenuItem_Click(BackF3ToolStripMenuItem, New EventArgs())
        If e.KeyCode = Keys.F12 Then
            If gsavedinquiry = "" Then
                MsgBox("No inquiry had been saved")
            Else
                inquiry.Text = gsavedinquiry
            End If
        End If
        If e.KeyCode = Keys.F11 And inquiry.Text <> "" Then
            gsavedinquiry = inquiry.Text
            MsgBox("Current inquiry saved")
        End If
        gconfigchangeflag = 1
    End Sub

    ''' <summary>
    ''' Fills the local symptom list from glocalsymptoms up to its first empty element, then builds
    ''' the per-category term strings. Load fires before Activated, where OpenFile runs, so the
    ''' builders see only records already in gbrainmindarray at this point.
    ''' </summary>
    Private Sub BrainAnalysisIRC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cnt1 As Integer
        cursor = Cursors.WaitCursor
        localsymptoms.Items.Clear()
        cnt1 = 1
        Do Until glocalsymptoms(cnt1) = ""
            localsymptoms.Items.Add(glocalsymptoms(cnt1))
            cnt1 = cnt1 + 1
        Loop
        Call BuildIRCAneurysm()
        Call BuildIRCDemyelination()
        Call BuildIRCMigraine()
        Call BuildIRCPsychiatric()
        Call BuildIRCTumor()
        cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads the database file one line per element, starting at index 1. This happens only while
    ''' gbrainmindarray(1) is empty, so later activations reuse what is already loaded. The path
    ''' comes from the gdrivetouse and gusenetdirectory globals.
    ''' </summary>
    Private Sub OpenFile()
        If gbrainmindarray(1) = "" Then
            On Error GoTo popo1
            Dim fff As String
            Dim cnt2 As Short
            fff = gdrivetouse & gusenetdirectory & "\BrainMindData"

            On Error GoTo popo1
            cnt2 = 1
            ' File number 77 is fixed, and the handler at popo1 closes the same number.
            FileOpen(77, fff, OpenMode.Input)
            Do Until EOF(77)
                ' Each line becomes one record. Every scan in this form stops at the first empty
                ' element, so a blank line in the file ends the usable data at that point. cnt2 is
                ' a Short, which bounds the index at 32767.
                gbrainmindarray(cnt2) = LineInput(77)
                cnt2 = cnt2 + 1
            Loop
            FileClose(77)


            ' Exit Sub keeps the success path from falling into the error handler below.
            Exit Sub
popo1:
            FileClose(77)
            MsgBox("Failed to open/read Brain/Mind database.")
        End If
    End Sub

    ''' <summary>
    ''' Shows the record behind a shortlist row. Trim drops Str's leading space, and everything up
    ''' to the first space is cut: " 3   Sample" becomes "3   Sample", then "  Sample", then
    ''' "Sample". The first record whose translated name field equals that text is shown, and found
    ''' ends the scan.
    ''' </summary>
    Private Sub resultslist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles resultslist.SelectedIndexChanged
        Dim cnta, ky, cnt As Integer
        Dim c1, negotiate As String
        Dim c4, c5 As String
        Dim found As Object

        negotiate = resultslist.SelectedItem
        negotiate = Trim(negotiate)
        ky = InStr(negotiate, " ", CompareMethod.Binary)
        If ky > 0 Then
            negotiate = Mid(negotiate, ky + 1, 3200)
            negotiate = Trim(negotiate)
        End If
        results.Text = ""
        cnta = 1
        Do While gbrainmindarray(cnta) <> "" And Not found
            c1 = GetFieldValueBrain(gbrainmindarray(cnta), "15")
            c1 = TranslateDescription(c1)
            If c1 = negotiate Then
                found = True
                c4 = GetFieldValueBrain(gbrainmindarray(cnta), "06")
                c4 = LCase(TranslateDescription(c4))
                c4 = TranslateDiagCode(c4)
                c5 = GetFieldValueBrain(gbrainmindarray(cnta), "01")
                c5 = TranslateDescription(c5)
                ' The detail view labels the name field "Entry Name", the symptom field "Symptoms"
                ' and the remaining field "Details", then passes the joined text through the two
                ' display formatters.
                c1 = "Entry Name: " + c1 + nl + nl + "Symptoms: " + c4 + nl + nl + "Details " + nl + nl + c5
                c1 = FormatForDisplayInTextField(c1)
                c1 = FormatViewSingleSpace(c1, vbTab)
                results.Text = c1
            End If
            cnta = cnta + 1
        Loop
    End Sub

    ''' <summary>
    ''' On Error Resume Next skips any layout assignment that fails and carries on with the next
    ''' one.
    ''' </summary>
    Private Sub BrainAnalysisIRC_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        localsymptoms.Top = selectionlist.Top
        Label2.Top = Label5.Top
        resultslist.Top = selectionlist.Top
        ' The results box takes the width left after the shortlist, the selection list and a
        ' 100-pixel margin. The lists then copy its height so the columns line up.
        results.Width = Me.Width - resultslist.Width - 100 - selectionlist.Width
        results.Height = Me.Height - results.Top - 100
        resultslist.Height = results.Height
        selectionlist.Height = results.Height
        Label3.Left = selectionlist.Left
        Label4.Left = results.Left
        localsymptoms.Height = selectionlist.Height
        localsymptoms.Left = resultslist.Left
    End Sub

    Private Sub results_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles results.TextChanged

    End Sub

    ''' <summary>
    ''' Adds the chosen entry to the inquiry, comma-separated, and shows a short explanation for it.
    ''' The comparisons are exact, so an explanation appears only when the item text equals one of
    ''' the strings below; any other entry leaves results blank.
    ''' </summary>
    Private Sub selectionlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selectionlist.SelectedIndexChanged
        If inquiry.Text = "" Then
            inquiry.Text = selectionlist.SelectedItem
        Else
            inquiry.Text = inquiry.Text & "," & selectionlist.SelectedItem
        End If
        results.Text = ""
        If selectionlist.SelectedItem = "anxiety" Then results.Text = "Any anxiety be it fear or apprehension or paranoia, or stress."
        If selectionlist.SelectedItem = "balance" Then results.Text = "Any balance or gait issues now or in the past."
        If selectionlist.SelectedItem = "behaviour" Then results.Text = "Any behaviour out of the usual, examples: crying, laughing, hyperactivity."
        If selectionlist.SelectedItem = "behavior" Then results.Text = "Any behavior out of the usual, examples: crying, laughing, hyperactivity."
        If selectionlist.SelectedItem = "consciousness" Then results.Text = "Fainting or near fainting, prolonged sleeping, any consciousness fluctuations. This includes light-headedness."
        If selectionlist.SelectedItem = "coordination" Then results.Text = "Poor coordination or clumsiness."
        If selectionlist.SelectedItem = "disorientation" Then results.Text = "Becoming lost, confusing rooms, uncertain where a person is."
        If selectionlist.SelectedItem = "facial drooping" Then results.Text = "Drooping of any part of the face incuding eyelid, mouth, etc."
        If selectionlist.SelectedItem = "feeling unwell or fatigue" Then results.Text = "Cover feeling unwell, malaise, fatigure, lethargy, tiredness, exhaustion."
        If selectionlist.SelectedItem = "headache (worse ever, like an explosion)" Then results.Text = "Covers migraine and any severe headache."
        If selectionlist.SelectedItem = "light" Then results.Text = "Sensitivity to ligh or any symptom related to light."
        If selectionlist.SelectedItem = "mental changes" Then
            If gusaversion = 0 Then results.Text = "Any mental deficit or intellectual impairment or behavioural changes or personality changes or mood changes."
            If gusaversion = 1 Then results.Text = "Any mental deficit or intellectual impairment or behavioral changes or personality changes or mood changes."
        End If
        If selectionlist.SelectedItem = "loss of control of body part" Then results.Text = "An"
        If selectionlist.SelectedItem = "motivation" Then results.Text = "Loss of motivation, malaise, lethargy, loss of interest, lassitude."
        If selectionlist.SelectedItem = "mood swings" Then results.Text = "Reasonably quick changes of mood from perhaps depression to elation."
        If selectionlist.SelectedItem = "paralysis" Then results.Text = "Any numbness or paralysis or inability to move properly part of body but exclude if walking is selected and covers this."
        If selectionlist.SelectedItem = "posture" Then results.Text = "Any posture issue."
        If selectionlist.SelectedItem = "seizure" Then results.Text = "Any unctontrolled movements of the body suggesting uncontrolled electrical activity in the brain."
        If gusaversion = 0 AndAlso selectionlist.SelectedItem = "sexual behaviour" Then results.Text = "Any unusual/recent sexual behaviour such as a sudden interest in children. Any of child sexual molestation, harlotry, incestuous intercourse, sodomy, pedophilia, masochism, sadism, coprolalia, exhibitionism. Some common sense about this. Some sexual behaviours are practised by many people."
        If gusaversion = 1 AndAlso selectionlist.SelectedItem = "sexual behavior" Then results.Text = "Any unusual/recent sexual behavior such as a sudden interest in children. Any of child sexual molestation, harlotry, incestuous intercourse, sodomy, pedophilia, masochism, sadism, coprolalia, exhibitionism. Some common sense about this. Some sexual behaviors are practised by many people."
        If selectionlist.SelectedItem = "spatial perception/disorienation" Then results.Text = "Reaching for an object and being way off or any inability to fail understanding spatial perception. Bumping into walls."
        If selectionlist.SelectedItem = "speech" Then results.Text = "Any problem with speech or talking be it slurring, verbal confusion, inappropriate speech."
        If selectionlist.SelectedItem = "swallowing or opening mouth" Then results.Text = "Any swallowing difficulty or chewing problems or opening mouth to swallow or eat or drink."
        If selectionlist.SelectedItem = "tiredness or fatigue" Then results.Text = "Any of these and exhaustion."
        If selectionlist.SelectedItem = "tingling or unusual sensations" Then results.Text = "Any unusual sensation not related to numbness or taste or smell."
        If selectionlist.SelectedItem = "tremor" Then results.Text = "Any tremor or shakiness but distinct from a violent event such as a seizure."
        If selectionlist.SelectedItem = "vision or eye/s" Then results.Text = "Any issue with vision or eye/s."
        If selectionlist.SelectedItem = "walking" Then results.Text = "Any issue with walking including a limp not related to known injury or birth defect."
        If selectionlist.SelectedItem = "weakness" Then results.Text = "Any weakness, be it overall or in indvidual muscle groups or muscle movements."
        If selectionlist.SelectedItem = "writing" Then results.Text = "Any issue with writing or being able to communicate using writing."
    End Sub

    ''' <summary>
    ''' Restores the default cursor before closing the form; the F3 key is routed here too.
    ''' </summary>
    Private Sub BackF3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackF3ToolStripMenuItem.Click
        cursor = Cursors.Default
        Me.Close()

    End Sub

    ''' <summary>
    ''' Saves the setup file, then End stops the whole application at once rather than just closing
    ''' this form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Call SaveSetupFile()
        End
    End Sub

    ''' <summary>
    ''' Returns to the starting state. It clears the inquiry and results, empties and hides the
    ''' shortlist, and shows the local-symptom search panel again, reversing the panel switch that
    ''' analyze_Click makes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        inquiry.Text = ""
        results.Text = ""
        resultslist.Items.Clear()
        resultslist.Visible = False
        Label2.Visible = False
        localsymptoms.Visible = True
        Label5.Visible = True
        searchbox.Visible = True
    End Sub

    ''' <summary>
    ''' Removes the last comma-separated term from the inquiry. The loop keeps the position of the
    ''' last comma found: "a,b,c" has commas at 2 and 4, so the text is cut to "a,b". With no comma,
    ''' the inquiry is cleared.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim cnt1, cnt2 As Integer
        cnt1 = InStr(inquiry.Text, ",", CompareMethod.Binary)
        If cnt1 = 0 Then
            inquiry.Text = ""
            Exit Sub
        End If
        Do Until cnt1 = 0
            cnt2 = cnt1
            cnt1 = InStr(cnt1 + 1, inquiry.Text, ",", CompareMethod.Binary)
        Loop
        inquiry.Text = Mid(inquiry.Text, 1, cnt2 - 1)
    End Sub

    ''' <summary>
    ''' The document title and database name are placed in globals before Databank is shown.
    ''' </summary>
    Private Sub OverviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverviewToolStripMenuItem.Click
        cursor = Cursors.WaitCursor
        gwantdoctitle = "Brain Analysis 1"
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    ''' <summary>
    ''' Preset menu entries write a fixed inquiry and call analyze_Click directly, as if the analyze
    ''' button had been clicked. Terms that are not selection-list entries match only by plain
    ''' containment.
    ''' </summary>
    Private Sub SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem.Click
        inquiry.Text = "headache (worse ever; like an explosion),vision,dizziness,consciousness,sweating"
        Call analyze_Click(analyze, New System.EventArgs())
    End Sub

    Private Sub HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem.Click
        inquiry.Text = "headache (worse ever; like an explosion),walking,weakness,neck stiff or movement restricted,temperature or fever,abdominal pain, light"
        Call analyze_Click(analyze, New System.EventArgs())
    End Sub

    Private Sub MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem.Click
        ' gusaversion decides between the behaviour and behavior spellings, so the term meets its
        ' synonym branch in analyze_Click.
        If gusaversion = 1 Then inquiry.Text = "motivation,depression,suicidal thoughts,behavior,mood swings,headache,appetite"
        If gusaversion = 0 Then inquiry.Text = "motivation,depression,suicidal thoughts,behaviour,mood swings,headache,appetite"
        Call analyze_Click(analyze, New System.EventArgs())
    End Sub

    Private Sub HeadacheLightSoundvisionnauseaauraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadacheLightSoundvisionnauseaauraToolStripMenuItem.Click
        inquiry.Text = "headache, light, sound,vision, nausea, aura"
        Call analyze_Click(analyze, New System.EventArgs())
    End Sub

    Private Sub ParkinsonsTremorhandarmFootToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParkinsonsTremorhandarmFootToolStripMenuItem.Click
        inquiry.Text = "tremor, hand, arm, foot"
        Call analyze_Click(analyze, New System.EventArgs())
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Appends the chosen local symptom to the inquiry with the same comma rule as the selection
    ''' list.
    ''' </summary>
    Private Sub localsymptoms_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles localsymptoms.SelectedIndexChanged
        If inquiry.Text = "" Then
            inquiry.Text = localsymptoms.SelectedItem
        Else
            inquiry.Text = inquiry.Text & "," & localsymptoms.SelectedItem
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the local symptom list, keeping the entries that contain the search text under a
    ''' case-sensitive test. With an empty search box, InStr returns 1 for every non-empty entry, so
    ''' the full list comes back.
    ''' </summary>
    Private Sub searchbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchbox.TextChanged
        Dim cnt1 As Integer
        localsymptoms.Items.Clear()
        If searchbox.Text = "" Then
            cnt1 = 1
            Do Until glocalsymptoms(cnt1) = ""
                If InStr(glocalsymptoms(cnt1), searchbox.Text, CompareMethod.Binary) > 0 Then
                    localsymptoms.Items.Add(glocalsymptoms(cnt1))
                End If
                cnt1 = cnt1 + 1

            Loop
            Exit Sub

        End If
        cnt1 = 1
        Do Until glocalsymptoms(cnt1) = ""
            If InStr(glocalsymptoms(cnt1), searchbox.Text, CompareMethod.Binary) > 0 Then
                localsymptoms.Items.Add(glocalsymptoms(cnt1))
            End If
            cnt1 = cnt1 + 1
        Loop
    End Sub

    Private Sub AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem.Click
        inquiry.Text = "adolescent,dizziness or vertigo, nausea,feeling unwell, weight loss,convulsions or seizures,symptoms progressively worse"
        Call analyze_Click(analyze, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Collects, without repeats, every symptom term of records whose category text contains
    ''' "tumor" or "tumour" into gIRCtumor, in the form ",a,b,c,". ParseUsingComma here overwrites
    ''' the shared word array.
    ''' </summary>
    Private Sub BuildIRCTumor()
        Dim result, cntx, cnty As Integer
        Dim rez, c As String
        gIRCtumor = ""
        cntx = 1
        Do Until gbrainmindarray(cntx) = ""
            c = UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "08")))
            c = LCase(c)
            result = InStr(c, "tumor", CompareMethod.Binary)
            If result = 0 Then result = InStr(c, "tumour", CompareMethod.Binary)
            If result > 0 Then
                rez = LCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "06")))
                ParseUsingComma(rez)
                cnty = 1
                Do Until word(cnty) = ""
                    ' The duplicate test looks for ",term," in the list plus a trailing comma, so
                    ' only whole items count. For example, with ",a,b" the term "b" is found in
                    ' ",a,b," and is not added again.
                    result = InStr(gIRCtumor + ",", "," + word(cnty) + ",")
                    If result = 0 Then
                        gIRCtumor = gIRCtumor & "," & word(cnty)
                    End If
                    cnty = cnty + 1
                Loop
            End If
            cntx = cntx + 1
        Loop
        ' The closing comma gives every item a comma on each side; with no matching record the
        ' string is a single comma.
        gIRCtumor = gIRCtumor & ","
    End Sub
    ''' <summary>
    ''' Same collection for categories containing "aneurysm", stored in gIRCaneurysm. The category
    ''' test matches anywhere in the text, not only at its start as in analyze_Click.
    ''' </summary>
    Private Sub BuildIRCAneurysm()
        Dim result, cntx As Integer
        Dim rez As String
        gIRCaneurysm = ""
        cntx = 1
        Do Until gbrainmindarray(cntx) = ""
            If InStr(LCase(UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "08")))), "aneurysm", CompareMethod.Binary) > 0 Then
                rez = LCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "06")))
                ParseUsingComma(rez)
                result = 1
                Do Until word(result) = ""
                    If InStr(gIRCaneurysm & ",", "," & word(result) & ",") = 0 Then
                        gIRCaneurysm = gIRCaneurysm & "," & word(result)
                    End If
                    result = result + 1
                Loop
            End If
            cntx = cntx + 1
        Loop
        gIRCaneurysm = gIRCaneurysm & ","
    End Sub
    ''' <summary>
    ''' Same collection for categories containing "migraine", stored in gIRCmigraine.
    ''' </summary>
    Private Sub BuildIRCMigraine()
        Dim result, cntx As Integer
        Dim rez As String
        gIRCmigraine = ""
        cntx = 1
        Do Until gbrainmindarray(cntx) = ""
            If InStr(LCase(UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "08")))), "migraine", CompareMethod.Binary) > 0 Then
                rez = LCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "06")))
                ParseUsingComma(rez)
                result = 1
                Do Until word(result) = ""
                    If InStr(gIRCmigraine & ",", "," & word(result) & ",") = 0 Then
                        gIRCmigraine = gIRCmigraine & "," & word(result)
                    End If
                    result = result + 1
                Loop
            End If
            cntx = cntx + 1
        Loop
        gIRCmigraine = gIRCmigraine & ","
    End Sub
    ''' <summary>
    ''' Same collection for categories containing "psychiatric", stored in gIRCpsychiatric.
    ''' </summary>
    Private Sub BuildIRCPsychiatric()
        Dim result, cntx As Integer
        Dim rez As String
        gIRCpsychiatric = ""
        cntx = 1
        Do Until gbrainmindarray(cntx) = ""
            If InStr(LCase(UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "08")))), "psychiatric", CompareMethod.Binary) > 0 Then
                rez = LCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "06")))
                ParseUsingComma(rez)
                result = 1
                Do Until word(result) = ""
                    If InStr(gIRCpsychiatric & ",", "," & word(result) & ",") = 0 Then
                        gIRCpsychiatric = gIRCpsychiatric & "," & word(result)
                    End If
                    result = result + 1
                Loop
            End If
            cntx = cntx + 1
        Loop
        gIRCpsychiatric = gIRCpsychiatric & ","
    End Sub
    ''' <summary>
    ''' Same collection for categories containing "demyelination", stored in gIRCdemyelination.
    ''' </summary>
    Private Sub BuildIRCDemyelination()
        Dim result, cntx As Integer
        Dim rez As String
        gIRCdemyelination = ""
        cntx = 1
        Do Until gbrainmindarray(cntx) = ""
            If InStr(LCase(UCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "08")))), "demyelination", CompareMethod.Binary) > 0 Then
                rez = LCase(TranslateDescription(GetFieldValueBrain(gbrainmindarray(cntx), "06")))
                ParseUsingComma(rez)
                result = 1
                Do Until word(result) = ""
                    If InStr(gIRCdemyelination & ",", "," & word(result) & ",") = 0 Then
                        gIRCdemyelination = gIRCdemyelination & "," & word(result)
                    End If
                    result = result + 1
                Loop
            End If
            cntx = cntx + 1
        Loop
        gIRCdemyelination = gIRCdemyelination & ","
    End Sub

    ''' <summary>
    ''' This preset uses long phrases. All but "dizziness or vertigo" have no synonym branch, so
    ''' each must appear word for word in a record's symptom text.
    ''' </summary>
    Private Sub TumourCausingPsyhchiatricSymptomsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TumourCausingPsyhchiatricSymptomsToolStripMenuItem.Click
        inquiry.Text = "headache/s,dizziness or vertigo,forgetfullness or memory loss,loss of orientation,numbness or loss of sensations in the leg/s,irrational fears,unusual eye movements,positive Babinski reflexes,positive Bare sign,fear or apprehension,anxiety or nervousness or irritability"
        analyze_Click(analyze, New System.EventArgs())
    End Sub

    Private Sub AdolescentWithAuditoryHallucinationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdolescentWithAuditoryHallucinationsToolStripMenuItem.Click
        inquiry.Text = "adolescent,headache/s,left temporal lobe migraines,strange sensations in the mind,poor concentration,speech difficulties,awkward feelings,collapse or loss of consciousness,feeling unwell"
        analyze_Click(analyze, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Builds the "misdiagnosed as" summary line. It gathers the lists noted after "misdiagnosed
    ''' as" in every record's symptom field, then returns the sentence only if every inquiry term
    ''' occurs somewhere in the gathered text. Otherwise the result is Nothing, which the display
    ''' loop treats as an empty slot.
    ''' </summary>
    Private Function BuildIRCMisdiagnosisData() As String
        Dim cnt1, ky, cnt2, t1, numwords As Integer
        Dim xxx, keywords As String

        ' The scan starts at index 0, one below where OpenFile stores the first line. Errors jump
        ' to popo10, which advances the index, and the loop ends once the next element is empty.
        cnt1 = 0
        Do
            On Error GoTo popo10
            keywords = GetFieldValueBrain(gbrainmindarray(cnt1), "06")
            If keywords <> "" Then
                ' Extraction example: "... misdiagnosed as: migraine,stroke; other" skips the
                ' 15-character marker, then everything through the colon, trims, and cuts at the
                ' semicolon, leaving "migraine,stroke".
                ky = InStr(keywords, "misdiagnosed as")
                If ky > 0 Then
                    keywords = Mid(keywords, ky + 15, 32000)
                    ky = InStr(keywords, ":")
                    If ky > 0 Then
                        keywords = Mid(keywords, ky + 1, 32000)
                    End If
                    keywords = Trim(keywords)
                    ky = InStr(keywords, ";")
                    If ky > 0 Then
                        keywords = Mid(keywords, 1, ky - 1)
                    End If
                    keywords = Trim(keywords)
                    ' The first list found becomes xxx unchanged. Later lists are split with
                    ' ParseUsingComma, and only terms not already present as whole items are
                    ' appended.
                    If xxx <> "" Then
                        ParseUsingComma(keywords)
                        cnt2 = 1
                        Do Until word(cnt2) = ""
                            ky = InStr("," + xxx + ",", "," + word(cnt2) + ",")
                            If ky = 0 Then
                                xxx = xxx + "," + word(cnt2)
                            End If
                            cnt2 = cnt2 + 1
                        Loop
                    End If
                    If xxx = "" Then xxx = keywords
                End If
            End If
popo10:
            cnt1 = cnt1 + 1
        Loop Until gbrainmindarray(cnt1) = ""

        ' The inquiry is parsed again because the word array was overwritten above. A term counts
        ' if it appears anywhere in xxx; with an empty xxx nothing is found, so no sentence is
        ' returned.
        ParseUsingComma(inquiry.Text)
        t1 = 0
        numwords = numberofwords
        cnt2 = 1
        Do Until word(cnt2) = ""
            ky = InStr(xxx, word(cnt2))
            If ky > 0 Then
                t1 = t1 + 1
            End If
            cnt2 = cnt2 + 1
        Loop
        ' The sentence is returned only when the count of found terms equals numberofwords from
        ' this parse, that is, when every inquiry term was found.
        If t1 = numwords Then BuildIRCMisdiagnosisData = "Inquiry symptoms have been misdiagnosed in tumor situations as the following: " & xxx
    End Function

End Class
