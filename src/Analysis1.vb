' Runs a symptom-matching analysis when the analyze control is clicked, comparing the
' comma-separated items typed in Text1 against every illness pattern and shortlisting the entries
' that match. The single handler validates age and the match threshold, cleans and parses the
' inquiry into temparrayinquiry, then scores each entry through an exact-field pass, an
' alternate-match pass and a keyword-family pass, keeping qualifying entries in the parallel
' saveit arrays. After the loop, helper routines compute, sort and display the shortlist. The
' handler then gathers further pattern words from the top ten entries, raises scores for entries
' linked to the patient history, and offers related flow charts. All working data lives in shared
' module-level arrays and flags, so each run starts by clearing them.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler for the analyze control, despite its name. Everything happens in one pass:
    ''' input checks, inquiry parsing, per-entry scoring, then post-processing of the saved
    ''' shortlist. The early exits for a bad age or an empty Text1 all come before the wait cursor
    ''' is set and before Command3 is disabled, so a rejected run leaves both as they were.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles analyze.Click

        Dim tempdisanalysistitle As String
        Dim t As Integer

        ' Puts the form into its results layout before any checks run, so these labels stay
        ' visible even if the routine exits early on a bad age.
        ListBox1.Visible = False
        Label2.Visible = True 'possible disorders and probabilty
        Label7.Visible = True 'possible disorders and probabilty
        Label19.Visible = True 'possible disorders and probabilty
        vscroll1flag = 1 'shows vscroll1 when clicked resets when option buttons clicked
        ' The scroll position and gbeginat go back to zero, so the new result list is shown from
        ' its first entry rather than from where the last run was scrolled.
        VScrollBar1.Value = 0
        gbeginat = 0

        ' ganalysis1especially takes a copy of the heading text above the list at the start of
        ' every run.
        ganalysis1especially = Textabovelist.Text

        ' The sex guess from body-part words only runs when at least one of Check1 and Check2 is
        ' ticked. When neither is ticked, both flags are left as they are. Check2 is set together
        ' with gpatientisawoman and Check1 together with gpatientisaman.
        If Check2.Checked = False And Check1.Checked = False Then GoTo Label3pt2

        tempdisanalysistitle = Text1.Text

        ' Chained single-line If: each later InStr runs only while t is still 0, so t ends as the
        ' position of the first term found. The search runs on Text1 as typed, before cleanup.
        ' Example: "left breast lump" gives t = 6, which sets the woman flag and Check2 and clears
        ' Check1.
        t = InStr(tempdisanalysistitle, "breast") : If t = 0 Then t = InStr(tempdisanalysistitle, "nipple") : If t = 0 Then t = InStr(tempdisanalysistitle, "vagin") : If t = 0 Then t = InStr(tempdisanalysistitle, "period") : If t = 0 Then t = InStr(tempdisanalysistitle, "menstr")
        If t > 0 Then
            checkbox = 1
            gpatientisawoman = True
            Check2.Checked = True
            gpatientisaman = False
            Check1.Checked = False
        End If

        ' Runs after the female test and overwrites its result, so text holding terms from both
        ' lists ends with the man flags set. Example: "breast pain, testis swelling" first sets
        ' woman, then this block switches the result to man.
        t = InStr(tempdisanalysistitle, "penis") : If t = 0 Then t = InStr(tempdisanalysistitle, "penile") : If t = 0 Then t = InStr(tempdisanalysistitle, "testes") : If t = 0 Then t = InStr(tempdisanalysistitle, "testis") : If t = 0 Then t = InStr(tempdisanalysistitle, "scrotum")
        If t > 0 Then
            checkbox = 1
            gpatientisawoman = False
            Check1.Checked = True
            gpatientisaman = True
            Check2.Checked = False
        End If

        ' Whichever branch ran above, checkbox is left at 0 when the sex-guessing block ends.
        checkbox = 0

Label3pt2:


        ' Results display reset: label23 and label50 are hidden and their "c" variants shown.
        ' Later steps swap them back only when usercauses or gbigone turn out to have content.
        RichTextBox1.Visible = False
        Label5.Text = "Probability And Pattern"
        label23.Visible = False
        label23c.Visible = True
        label50.Visible = False
        label50c.Visible = True

        gsortbymatches = False

        ' gsuddenonset follows Check9 on every run, so unticking the box clears an earlier
        ' setting.
        If Check9.Checked = True Then
            gsuddenonset = True
        Else
            gsuddenonset = False
        End If

        ' The checked items are read here and again after the threshold check further down; both
        ' calls happen before the inquiry is parsed.
        Call CheckList4CheckedItems()


        Dim parameterx As String
        Dim t1 As Integer
        Dim tempdisanalysistitlex As String

allowsymptoms:

        Dim illnessentrypos As Short
        Dim totwords As Short
        Dim ptr99 As Short
        Dim eoldfreq As Short

        Dim printflag2 As Boolean
        Dim outstring11 As String
        Dim req3 As Boolean

        'check user age is a number
        'check that if the patient is a child they vs old age

        Dim temptotspcvalue As Short
        Dim spc As Short
        Dim tsv As String
        Dim reject3 As Short
        Dim rejectpat As Boolean

        Dim x6 As String
        Dim tempoutstring As String

        Dim itemstoreject As Short

        Const caption99 As String = "Analysis Categories"

        Dim lookfordisease As String
        Dim Firstpass As Boolean
        Dim pattern As String
        Dim rejectpatternfield As String
        Dim age As Short
        Dim satisfy As String
        Dim usedastoprecord As Short
        Dim usedrejectfield As String

        Dim rejectdisease2 As Boolean
        Dim outs As String
        Dim savea1ptr As Short
        Dim tempptr As Integer
        Dim entrypos As Integer
        Dim gk As Short
        '---------------------------------------------------------
        gpatientoutsidechildbearingage = gfemaleoutsidechildbearingage

        ' gpatientoutsidechildbearingage has just been seeded from gfemaleoutsidechildbearingage.
        ' With an empty age, gpatagenum is cleared and the seed stands unless one of the elderly,
        ' child or man overrides after this block applies. gpatientiselderly also keeps its value
        ' from the previous run.
        If patrealage.Text = "" Then gpatagenum = ""

        If Not patrealage.Text = "" Then

            ' Non-numeric age text gets the same message as an out-of-range age, and the routine
            ' returns before any analysis state is touched. gmessageboxshown is True only while
            ' the box is open.
            If Not IsNumeric(patrealage.Text) Then
                gmessageboxshown = True
                MsgBox("Age must be between 0 And 130")
                gmessageboxshown = False
                Exit Sub
            End If

            ' Val returns a Double, which is converted to the Short age by rounding. Example:
            ' "12.6" becomes 13, which then fails the child check below if Check3 is ticked.
            age = Val(patrealage.Text)

            ' Accepted range is 0 to 130 inclusive; 130 passes and 131 is rejected.
            If age < 0 Or age > 130 Then
                gmessageboxshown = True
                MsgBox("Age must be between 0 And 130")
                gmessageboxshown = False
                Exit Sub
            End If

            ' Negative ages were already rejected, so in practice this only rejects ages of 13 or
            ' more when Check3 is ticked. Example: age 12 passes and age 13 gets the child message
            ' and an exit.
            If (age < 0 Or age > 12) And Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
                gmessageboxshown = True
                MsgBox("A child must be over 0 years Of age And less than 13 years Of age")
                gmessageboxshown = False
                Exit Sub
            End If

            ' Recomputed only when an age is given: 64 gives False and 65 gives True.
            gpatientiselderly = False
            If age >= 65 Then gpatientiselderly = True


            gpatagenum = patrealage.Text

            ' A woman who is neither child nor elderly starts as inside childbearing age. The age
            ' tests that follow can then turn it back on.
            If gpatientisawoman = True And gpatientisachild = False And gpatientiselderly = False Then
                gpatientoutsidechildbearingage = False
            End If

            ' Example: a woman aged 30 stays False, aged 52 becomes True, and aged 11 becomes
            ' True. Age 51 exactly is not above 51, so it stays False.
            If gpatagenum <> "" And gpatientisawoman = True Then

                If age > 51 Then
                    gpatientoutsidechildbearingage = True
                End If

                If age < 12 Then
                    gpatientoutsidechildbearingage = True
                End If

            End If 'not "" 

        End If  'if not "" 


        ' These three overrides apply whether or not an age was given, so any elderly, child or
        ' man flag always ends with gpatientoutsidechildbearingage True.
        If gpatientiselderly Then gpatientoutsidechildbearingage = True
        If gpatientisachild Then gpatientoutsidechildbearingage = True
        If gpatientisaman Then gpatientoutsidechildbearingage = True


        '--------------------------------


        If Text1.Text = "" Then Exit Sub

        ' nl is the line break used to build the gsavetex22catlist summary text.
        nl = vbNewLine

        gsavetex22catlist = ""

        ' From here on, both ways out of the routine restore the default cursor. Command3 stays
        ' disabled when this routine returns.
        Me.Cursor = Cursors.WaitCursor

        Command3.Enabled = False

        ' vscroll1flag is set back to 0 now that the analysis is actually going ahead.
        vscroll1flag = 0
        VScrollBar1.Value = 0

        ' The loops below and in later passes stop at the first zero or empty element. Clearing
        ' these arrays keeps values from the previous run from being read as part of this run's
        ' results.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitmatches, 0, saveitmatches.Length)
        Array.Clear(saveitreqpat, 0, saveitreqpat.Length)
        Array.Clear(saveword, 0, saveword.Length)
        Array.Clear(gsaveword, 0, gsaveword.Length)
        Array.Clear(gsymptomfrequency, 0, gsymptomfrequency.Length)
        Array.Clear(gsymptomfrequencyname, 0, gsymptomfrequencyname.Length)
        Array.Clear(gtracearray, 0, gtracearray.Length)

        ' Empty, non-numeric, or outside-0-to-100 threshold text is replaced with "30", and the
        ' text box is updated too. Examples: "150" becomes 30, "abc" becomes 30, and "45" stays
        ' 45.
        If requiredmatches.Text = "" Then requiredmatches.Text = "30"
        If Not IsNumeric(requiredmatches.Text) Then requiredmatches.Text = "30"


        gminimumprobability = Val(requiredmatches.Text)

        If gminimumprobability < 0 Or gminimumprobability > 100 Then
            requiredmatches.Text = "30"
            gminimumprobability = Val(requiredmatches.Text)
        End If


        'first recheck all checked items
        Call CheckList4CheckedItems()

        '--------------------------------------------------------

        goriginalinquiry = Text1.Text  'to be cleaned
        ' CleanUpInquiry works through goriginalinquiry: the raw text is placed there, the call is
        ' made, and the cleaned value is read back into Text1 and tempdisanalysistitle.
        Call CleanUpInquiry()
        Text1.Text = goriginalinquiry
        tempdisanalysistitle = goriginalinquiry 'cleaned up getting original inquiry

        '--------------------------------------------------------------------------

        goriginalinquiry = Text1.Text
        tempdisanalysistitlex = goriginalinquiry

        ' After the parse, the words are read from word() and their count from numberofwords,
        ' which is copied to gmaxwords.
        outstring11 = ParseUsingComma(tempdisanalysistitlex)
        gmaxwords = numberofwords

        Array.Clear(temparrayinquiry, 0, temparrayinquiry.Length)

        ' The items are copied lowercased into temparrayinquiry from index 1, along with their
        ' symptom group and a zero flag. Copying stops at the first empty word. Example: if
        ' word(1) and word(2) hold "Fever" and "Nausea", the items become "fever" and "nausea".
        tempptr = 1

        While word(tempptr) <> ""
            temparrayinquiry(tempptr) = LCase(word(tempptr))
            tempsympgroup(tempptr) = GetSymptomGroup(temparrayinquiry(tempptr))
            temparrayflag(tempptr) = 0
            tempptr = tempptr + 1
        End While

        gelementsininquiry = numberofwords

        gneedtodoanalysisagain = False

        ' CheckIfClarificationRequired can set gneedtodoanalysisagain. When it does, the cleanup
        ' and parse are repeated on the current Text1, so any change made during clarification
        ' reaches the matching.
        Call CheckIfClarificationRequired()

        If gneedtodoanalysisagain = True Then
            goriginalinquiry = Text1.Text  'to be cleaned
            Call CleanUpInquiry()
            Text1.Text = goriginalinquiry
            tempdisanalysistitle = goriginalinquiry 'cleaned up getting original inquiry

            goriginalinquiry = Text1.Text
            tempdisanalysistitlex = goriginalinquiry
            outstring11 = ParseUsingComma(tempdisanalysistitlex)
            gmaxwords = numberofwords
            Me.Refresh()
        End If

        ' The symptom-group pattern is built from the cleaned inquiry and shown in
        ' highlevelpattern.
        gsymptomgrouppattern = FormSymptomGroupPattern(goriginalinquiry)

        highlevelpattern.Text = gsymptomgrouppattern

        '--------------------------
        Array.Clear(temparrayinquiry, 0, temparrayinquiry.Length)


        ' temparrayinquiry is rebuilt after the possible second parse, so matching uses the final
        ' word list. The Clear just above keeps a shorter second parse from leaving old items past
        ' its new end.
        tempptr = 1

        While word(tempptr) <> ""
            temparrayinquiry(tempptr) = LCase(word(tempptr))
            tempsympgroup(tempptr) = GetSymptomGroup(temparrayinquiry(tempptr))
            temparrayflag(tempptr) = 0
            tempptr = tempptr + 1
        End While

        gelementsininquiry = numberofwords
        'Should we take out words that have very little or no impact in the question
        'and only parse those.

        outstring11 = RulesProcessor(tempdisanalysistitle, "?", "?", patrealage.Text)

        Me.Cursor = Cursors.WaitCursor

        ' tsv is the lowercased Combo4 filter. An entry whose lowercased pattern does not contain
        ' it fails its first pass. Example: with tsv "rash", a pattern "cough,fever" is skipped.
        If Combo4.Text <> "" Then
            tsv = LCase(Combo4.Text)
        Else
            tsv = ""
        End If

        ' A non-empty result from CheckMedication is passed to DecideIfShowMessage.
        ' gcompulsorymessage is True only for that one call.
        If medicationsbox.Text <> "" Then
            x6 = CheckMedication(medicationsbox.Text)
            If x6 <> "" Then
                gcompulsorymessage = True
                outstring11 = DecideIfShowMessage(x6)
                gcompulsorymessage = False
            End If
        End If

        ' temparraycounter is cleared once per run, not per entry. It therefore totals, across all
        ' scored entries, how often each inquiry item matched a pattern field exactly, and the
        ' summary lists these totals at the end.
        Array.Clear(temparraycounter, 0, temparraycounter.Length)
        reject3 = 0
        itemstoreject = 0

        'commence analysis------------------------------

        savea1ptr = 1
        ' The main loop walks illness() from index 1 until the first empty name. savea1ptr is the
        ' next free slot in the parallel saveit arrays.
        illnessentrypos = 1

        While illness(illnessentrypos) <> ""

            ' Per-entry state: Firstpass gates scoring, ptr99 counts matched items, probval
            ' collects bonus points, and spc counts matched general symptoms.
            Firstpass = True
            spc = 0
            eoldfreq = 0
            req3 = True
            printflag2 = True

            x6 = ""

            ' temparraymatched is cleared for each entry, so every entry starts with no items
            ' matched, while temparraycounter and temparrayflag keep running across entries.
            Array.Clear(temparraymatched, 0, temparraymatched.Length)

            ' Entries whose name is "0" are skipped without any scoring.
            If illness(illnessentrypos) = "0" Then GoTo skipentry

            translatedillnessname = TranslateDescription(illness(illnessentrypos))
            ' All pattern tests below run against this lowercased, trimmed copy. Inquiry items are
            ' lowercased too, so a pattern written in capitals still matches.
            tempoutstring = LCase(gxlatedpattern(illnessentrypos))
            tempoutstring = Trim(tempoutstring)

            'reject parent
            'reject parent
            'reject parent

            If tsv <> "" Then

                reject3 = InStr(tempoutstring, LCase(tsv))
                If reject3 = 0 Then
                    Firstpass = False
                End If

            End If 'tsv

            '-----reject individual diseases----------------

            rejectpat = RejectPattern(illnessentrypos, tempdisanalysistitlex, translatedillnessname)
            ' A True from RejectPattern drops the entry from scoring, and itemstoreject counts how
            ' many entries were dropped this way.
            If rejectpat = True Then
                Firstpass = False
                itemstoreject = itemstoreject + 1
            End If

            'run rules - check disease pattern does not include item to reject
            'run rules - check disease pattern does not include item to reject
            'run rules - check disease pattern does not include item to reject

            'run rules - check disease pattern includes required items/terms
            'run rules - check disease pattern includes required items/terms
            'run rules - check disease pattern includes required items/terms

            Me.Cursor = Cursors.WaitCursor

            ' When a category is chosen in Combo2, an entry for which ExamineCategory returns
            ' False is dropped.
            If Combo2.Text <> "" Then

                outstring11 = ExamineCategory(Combo2.Text, illnessentrypos)
                If outstring11 = False Then Firstpass = False

            End If

            'category 2
            'category 2
            'category 2

            If Firstpass = True Then

                ' outstring11 now collects this entry's matched items, each tagged: (D) for an
                ' exact field match, (F) for a keyword-family match, and (I) for a match found by
                ' IsThereAnAlternateMatch.
                outstring11 = ""
                ptr99 = 0
                ' probval gets 5 points for each keyword-family match and 10 for the chest family.
                ' Exact matches add nothing to it.
                Dim probval As Short = 0

                tempptr = 1

                While temparrayinquiry(tempptr) <> ""

                    ' Wrapping both strings in commas means an item must equal a whole field of
                    ' the pattern. Example: pattern "fever,nausea" and item "nausea" gives
                    ' ",fever,nausea," containing ",nausea,", a match, while item "ausea" does not
                    ' match. A field with a space after its comma would not equal the item.
                    reject3 = InStr("," & tempoutstring & ",", "," & temparrayinquiry(tempptr) & ",")

                    If reject3 > 0 Then

                        outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(D)"
                        ' spc counts how many of these seven general symptoms were matched
                        ' exactly. It is saved per entry as saveitreqpat.
                        If temparrayinquiry(tempptr) = "lethargy or lassitude or fatigue or exhaustion" Then spc = spc + 1
                        If temparrayinquiry(tempptr) = "tiredness or drowsiness or falling asleep" Then spc = spc + 1
                        If temparrayinquiry(tempptr) = "headache/s" Then spc = spc + 1
                        If temparrayinquiry(tempptr) = "temperature or fever" Then spc = spc + 1
                        If temparrayinquiry(tempptr) = "abdominal pain or tenderness" Then spc = spc + 1
                        If temparrayinquiry(tempptr) = "nausea" Then spc = spc + 1
                        If temparrayinquiry(tempptr) = "feeling unwell" Then spc = spc + 1

                        ' One exact match updates three counters at different scopes:
                        ' temparraycounter across the run, temparraymatched for this entry, and
                        ' temparrayflag across entries. ptr99 counts matches for this entry.
                        temparraycounter(tempptr) = temparraycounter(tempptr) + 1
                        temparraymatched(tempptr) = 1
                        temparrayflag(tempptr) = temparrayflag(tempptr) + 1
                        ptr99 = ptr99 + 1

                        ' Symptom frequency is recorded only for item positions 1 to 19.
                        If tempptr < 20 Then
                            gsymptomfrequency(tempptr) = gsymptomfrequency(tempptr) + 1
                            gsymptomfrequencyname(tempptr) = temparrayinquiry(tempptr)
                        End If

                    End If 'if reject3<>0


                    ' Fallback tests run only for items that missed the exact field match.
                    If reject3 = 0 Then

                        ' The bowel dysfunction item also matches a pattern that mentions bowel,
                        ' intestine or faecal incontinence in either spelling.
                        If temparrayinquiry(tempptr) = "bowel dysfunction" Then

                            reject3 = InStr(tempoutstring, "bowel")
                            If reject3 = 0 Then
                                reject3 = InStr(tempoutstring, "intestin")
                            End If
                            If reject3 = 0 Then reject3 = InStr(tempoutstring, "incontinence of fec")
                            If reject3 = 0 Then reject3 = InStr(tempoutstring, "incontinence of faec")
                            If reject3 <> 0 Then
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                            If temparrayinquiry(tempptr) = "bladder dysfunction" Then
                                reject3 = InStr(tempoutstring, "blader")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "incontinence of urin")
                                If reject3 <> 0 Then
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If
                            End If

                            'chest
                            'chest
                            'chest

                        End If 'if the item = bowel

                        ' When the gfchestsevere flag is set, both sides must contain one of the
                        ' four severe chest phrases, though not necessarily the same one. Example:
                        ' item "crushing chest pain" and a pattern containing "stabbing chest
                        ' pain" still score 5.
                        If gfchestsevere = True Then

                            reject3 = InStr(temparrayinquiry(tempptr), "squeezing chest pain")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "crushing chest pain")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "stabbing chest pain")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "severe chest symptoms")

                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "squeezing chest pain")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "crushing chest pain")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "stabbing chest pain")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "severe chest symptoms")
                            End If

                            If reject3 > 0 Then

                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"

                            End If 'if reject3<>0

                        End If 'if gfchestsevere=true

                    End If 'if reject3=0

                    tempptr = tempptr + 1

                End While 'while temparrayinquiry..... etc.

                '--------------------------------------------------------------------------
                '--------------------------------------------------------------------------
                '--------------------------------------------------------------------------

                'category 3
                'category 3
                'category 3

                tempptr = 1

                'now check the remaining items
                'now check the remaining items
                'now check the remaining items

                While temparrayinquiry(tempptr) <> ""

                    ' Second pass: each item still unmatched gets alternate pattern terms, tested
                    ' through IsThereAnAlternateMatch against the untransformed pattern.
                    If temparraymatched(tempptr) = 0 Then

                        Dim reject2 As Boolean

                        reject2 = False

                        If temparraymatched(tempptr) = 0 Then

                            ' Each If below assigns reject2 rather than combining with it, so for
                            ' an item that meets several conditions, the last applicable test
                            ' decides.
                            If temparrayinquiry(tempptr) = "radiating pain" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "RADIATING", "PAIN")

                            If temparrayinquiry(tempptr) = "abdominal discomfort/indigestion" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "ABDOMINAL PAIN", "")

                            If temparrayinquiry(tempptr) = "abdominal pain in upper quadrant" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "ABDOMINAL", "UPPER")

                            If temparrayinquiry(tempptr) = "ear drum inflamed" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "EAR DISCHARGE", "")

                            If temparrayinquiry(tempptr) = "eye discolouration or eye redness" Or temparrayinquiry(tempptr) = "eye discoloration or eye redness" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "SORE (PAINFUL) EYE", "")

                            If temparrayinquiry(tempptr) = "headache/s" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "HEADACHE", "")

                            If temparrayinquiry(tempptr) = "loss of sleep or unusual sleep pattern or disturbed sleep pattern" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "DEPRESSION", "")

                            ' This is a substring test, so any item containing "hand", such as
                            ' "hand tremor", triggers the hand-disorder test.
                            reject3 = InStr(temparrayinquiry(tempptr), "hand")

                            If reject3 > 0 Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "HAND DISORDER", "")

                            If temparrayinquiry(tempptr) = "swollen elbow/s" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "SWOLLEN JOINT/S", "")

                            If temparrayinquiry(tempptr) = "swollen ankle/s" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "SWOLLEN JOINT/S", "")

                            If temparrayinquiry(tempptr) = "swollen elbow/s" Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "SWOLLEN JOINT/S", "")

                            ' For the swollen joint item, up to four term pairs are tried,
                            ' stopping at the first True.
                            If temparrayinquiry(tempptr) = "swollen joint/s" Then
                                reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "SWOLLEN", "ANKLE")
                                If Not reject2 Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "INFLAM", "WRIST")
                                If Not reject2 Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "SWOLLEN", "WRIST")
                                If Not reject2 Then reject2 = IsThereAnAlternateMatch(gxlatedpattern(illnessentrypos), "SWOLLEN", "ELBOW")
                            End If

                            ' An alternate match counts towards ptr99 but adds no probval points.
                            If reject2 Then

                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(I)"
                                temparraymatched(tempptr) = 1
                                ptr99 = ptr99 + 1

                            End If 'reject2 if topmost

                        End If 'if temparraymatched=0 topmost

                        'fact
                        'fact
                        'fact


                        '---------------------------------------------------------------------------------------------------------------------------


                    End If 'entry already matched

                    tempptr = tempptr + 1

                End While 'loop compare possible illness with history using temp array - matching items

                'category 4
                'category 4
                'category 4

                tempptr = 1

                ' Third pass: keyword families, each switched on by its gf flag. A family usually
                ' needs a stem in the item and a stem in the pattern. The tests do not re-check
                ' temparraymatched between families, so one item can score in several. Example:
                ' item "chest pain with cough" with gfchest and gfcough set, against a pattern
                ' containing both words, adds 15 to probval and 2 to ptr99.
                While temparrayinquiry(tempptr) <> ""

                    'Has item been matched already
                    '-----------------------------

                    If temparraymatched(tempptr) = 0 Then

                        'Has item been matched already
                        '-----------------------------

                        If gfabdomen Then

                            ' Example: item "abdominal cramps" against a pattern containing
                            ' "abdomen" shares the stem "abdom" and scores 5.
                            reject3 = InStr(temparrayinquiry(tempptr), "abdom")
                            If reject3 > 0 Then reject3 = InStr(tempoutstring, "abdom")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If 'if gfabdomen=true 

                        ' Both an abdomen stem and a meal stem ("meal" or "eating") must appear in
                        ' the item and in the pattern. This can score on top of the plain abdomen
                        ' family, giving 10 in total.
                        If gfabdomenmeals Then
                            reject3 = InStr(temparrayinquiry(tempptr), "abdom")
                            Dim meals As Integer
                            meals = InStr(temparrayinquiry(tempptr), "meal")
                            If meals = 0 Then meals = InStr(temparrayinquiry(tempptr), "eating")
                            If reject3 > 0 And meals > 0 Then
                                reject3 = InStr(tempoutstring, "abdom")
                                meals = InStr(tempoutstring, "meal")
                                If meals = 0 Then meals = InStr(tempoutstring, "eating")
                                If reject3 > 0 And meals > 0 Then
                                    probval = probval + 5
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If
                            End If
                        End If 'if gfabdomenmeals=true

                        '----------------------------------------------

                        If gfanxiety Then
                            ' Anxiety family: any of the stems "anxiet", "anxious" or "nervous" on
                            ' the item side, then any of them in the pattern.
                            reject3 = InStr(temparrayinquiry(tempptr), "anxiet")

                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "anxious")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "nervous")

                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "anxiet")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "anxious")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "nervous")
                            End If

                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If 'if gfanxiety=true

                        '----------------------------------------------------------

                        'now personality changes added

                        If gfbehave Then
                            reject3 = InStr(temparrayinquiry(tempptr), "behav")
                            If reject3 > 0 Then reject3 = InStr(tempoutstring, "behav")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If

                        '----------------------------------------------------------

                        If gfbreast Then
                            ' Breast family: "breast" or "nipple" on the item side, then either
                            ' word in the pattern.
                            reject3 = InStr(temparrayinquiry(tempptr), "breast")

                            If reject3 = 0 Then
                                reject3 = InStr(temparrayinquiry(tempptr), "nipple")
                                temparraymatched(tempptr) = 1
                            End If

                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "breast")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "nipple")
                            End If

                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If
                        '--------------------------------------------------------------
                        'gfbreathing
                        'gfbreathing
                        'gfbreathing

                        If gfbreathing Then
                            reject3 = InStr(temparrayinquiry(tempptr), "breath")
                            If reject3 > 0 Then reject3 = InStr(tempoutstring, "breath")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If

                        ' The chest family adds 10 points, twice the weight of the other families.
                        If gfchest = True Then
                            reject3 = InStr(temparrayinquiry(tempptr), "chest")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "chest")
                            End If
                            If reject3 > 0 Then

                                probval = probval + 10
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If

                        '---------------------------------------------------------


                        If gfcough Then
                            reject3 = InStr(temparrayinquiry(tempptr), "cough")
                            If reject3 > 0 Then reject3 = InStr(tempoutstring, "cough")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If

                        If gfdiarrhea Then

                            reject3 = InStr(temparrayinquiry(tempptr), "diarrhoea")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "diarrhea")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "diarrhoea")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "diarrhea")
                            End If

                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If

                        '--------------------------------------------------------------------------------

                        If gfecg Then
                            ' Unlike the other families, the ECG test only looks at the item; the
                            ' pattern is not checked.
                            reject3 = InStr(temparrayinquiry(tempptr), "ECG:")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "EKG:")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If
                        If gffever Then
                            reject3 = InStr(temparrayinquiry(tempptr), "fever")
                            If reject3 > 0 Then reject3 = InStr(tempoutstring, "fever")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If
                        ' Gait family: "gait", "balance" or "coordination" on either side, in any
                        ' combination.
                        If gfgait Then

                            reject3 = InStr(temparrayinquiry(tempptr), "gait")

                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "balance")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "coordination")

                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "gait")

                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "balance")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "coordination")
                            End If

                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If

                        If gfheadache Then
                            reject3 = InStr(temparrayinquiry(tempptr), "headac")
                            If reject3 > 0 Then reject3 = InStr(tempoutstring, "headac")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If

                        If gfitch Then

                            reject3 = InStr(temparrayinquiry(tempptr), "itch")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "prurit")

                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "itch")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "prurit")
                            End If

                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If

                        ' The joint family has two routes. The first needs "joint" on both sides.
                        ' If that fails, the item must name a body part such as knee, hip or
                        ' wrist, and the pattern must contain "joint" or one of the parts.
                        ' Example: item "painful knee" against a pattern with "swollen joints"
                        ' scores through the second route.
                        If gfjoint Then

                            reject3 = InStr(temparrayinquiry(tempptr), "joint")
                            If reject3 > 0 Then reject3 = InStr(tempoutstring, "joint")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                            If reject3 = 0 Then

                                reject3 = InStr(temparrayinquiry(tempptr), "knee")
                                If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "elbow")
                                If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "knuckle")
                                If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "hip")
                                If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "ankle")
                                If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "neck")
                                If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "shoulder")
                                If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "wrist")

                                If reject3 > 0 Then

                                    reject3 = InStr(tempoutstring, "joint")
                                    If reject3 = 0 Then reject3 = InStr(tempoutstring, "knee")
                                    If reject3 = 0 Then reject3 = InStr(tempoutstring, "knuckle")
                                    If reject3 = 0 Then reject3 = InStr(tempoutstring, "knee")
                                    If reject3 = 0 Then reject3 = InStr(tempoutstring, "hip")
                                    If reject3 = 0 Then reject3 = InStr(tempoutstring, "ankle")
                                    If reject3 = 0 Then reject3 = InStr(tempoutstring, "neck")
                                    If reject3 = 0 Then reject3 = InStr(tempoutstring, "shoulder")
                                    If reject3 = 0 Then reject3 = InStr(tempoutstring, "wrist")

                                    If reject3 > 0 Then
                                        probval = probval + 5
                                        ptr99 = ptr99 + 1
                                        temparraymatched(tempptr) = 1
                                        outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                    End If

                                End If

                            End If

                        End If

                        If gfmusclespasm Then
                            reject3 = InStr(temparrayinquiry(tempptr), "muscle spasm")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "muscle spasm")
                                If reject3 > 0 Then
                                    probval = probval + 5
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If
                            End If
                        End If

                        If gfmusclestiffness Then
                            reject3 = InStr(temparrayinquiry(tempptr), "muscle stiff")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "muscle stiff")
                                If reject3 > 0 Then
                                    probval = probval + 5
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If
                            End If
                        End If

                        If gfmusclewasting Then
                            reject3 = InStr(temparrayinquiry(tempptr), "muscle wast")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "muscle wast")
                                If reject3 > 0 Then
                                    probval = probval + 5
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If
                            End If
                        End If

                        If gfmuscleweakness Then
                            reject3 = InStr(temparrayinquiry(tempptr), "muscle weak")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "muscle weak")
                                If reject3 > 0 Then
                                    probval = probval + 5
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If
                            End If
                        End If

                        If gfradiating Then
                            reject3 = InStr(temparrayinquiry(tempptr), "radiating")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "radiating")
                                If reject3 > 0 Then
                                    probval = probval + 5
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If

                            End If

                        End If

                        If gfrash Then

                            reject3 = InStr(temparrayinquiry(tempptr), "rash")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "dermat")

                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "rash")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "dermat")
                            End If

                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If

                        ' Swelling family: an item containing "swell", "swoll", "edema" or
                        ' "inflam" scores when the pattern contains "swell", "swoll" or "inflam".
                        If gfswell Then

                            reject3 = InStr(temparrayinquiry(tempptr), "swell")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "swoll")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "edema")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "inflam")

                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "swell")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "swoll")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "swell")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "inflam")
                            End If

                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If

                        ' The tingling family covers a broad set of nerve-related stems: nerve,
                        ' neuro, tingling, numbness, sensation, paralysis and paresis. Any stem in
                        ' the item combined with any stem in the pattern counts.
                        If gftingling Then

                            reject3 = InStr(temparrayinquiry(tempptr), "nerv")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "neuro")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "tingling")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "numb")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "sensation")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "paraly")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "paresis")

                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "nerv")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "neuro")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "tingling")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "numb")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "sensation")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "paraly")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "paresis")
                            End If

                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If

                        End If

                        If gftremble Then
                            reject3 = InStr(temparrayinquiry(tempptr), "tremor")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "trembl")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "tremor")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "trembl")
                            End If
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If

                        '------------------------------------------------------------------------
                        If gfvision Then
                            reject3 = InStr(temparrayinquiry(tempptr), "vision")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "visual")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "vision")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "visual")
                            End If
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If
                        If gfurinary Then

                            reject3 = InStr(temparrayinquiry(tempptr), "urin")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "urin")
                                If reject3 > 0 Then
                                    probval = probval + 5
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If
                            End If
                        End If
                        If gfvomiting Then
                            reject3 = InStr(temparrayinquiry(tempptr), "vomit")
                            If reject3 > 0 Then reject3 = InStr(tempoutstring, "vomit")
                            If reject3 > 0 Then
                                probval = probval + 5
                                ptr99 = ptr99 + 1
                                temparraymatched(tempptr) = 1
                                outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                            End If
                        End If
                        ' The vulva family's item-side stems include "period" and "menstru", so
                        ' menstrual items can score against genital patterns and the reverse.
                        If gfvulva Then
                            reject3 = InStr(temparrayinquiry(tempptr), "vagin")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "vulva")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "genit")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "menstru")
                            If reject3 = 0 Then reject3 = InStr(temparrayinquiry(tempptr), "period")
                            If reject3 > 0 Then
                                reject3 = InStr(tempoutstring, "vulva")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "vagin")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "genit")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "menstru")
                                If reject3 = 0 Then reject3 = InStr(tempoutstring, "period")
                                If reject3 > 0 Then
                                    probval = probval + 5
                                    ptr99 = ptr99 + 1
                                    temparraymatched(tempptr) = 1
                                    outstring11 = outstring11 & "," & temparrayinquiry(tempptr) & "(F)"
                                End If
                            End If
                        End If

                    End If ' & that item in tempptr has not already been matched

                    tempptr = tempptr + 1

                End While

                '-------------------------------------------------------------------------------

                If ptr99 > 0 Then

                    ' Only entries with at least one match are considered for saving.
                    printflag2 = True

                    ' A single-match entry is always dropped when gignoresimglematches is set.
                    ' Otherwise it is dropped only if its one match mentions one of the five
                    ' listed phrases. Example: ptr99 = 1 with ",baby(D)" is dropped.
                    If ptr99 = 1 And gignoresimglematches = True Then
                        printflag2 = False
                    End If

                    If ptr99 = 1 And gignoresimglematches = False Then

                        reject3 = InStr(UCase(outstring11), "INTERMITTENT SYMPTOMS")
                        If reject3 > 0 Then printflag2 = False
                        reject3 = InStr(UCase(outstring11), "NEONATE")
                        If reject3 > 0 Then printflag2 = False
                        reject3 = InStr(UCase(outstring11), "BABY")
                        If reject3 > 0 Then printflag2 = False
                        reject3 = InStr(UCase(outstring11), "ADOLESCENT")
                        If reject3 > 0 Then printflag2 = False
                        reject3 = InStr(UCase(outstring11), "SYMPTOMS PERSIST OVER SIX MONTHS")
                        If reject3 > 0 Then printflag2 = False

                    End If

                    ' gdonotrejectentry overrides both single-match rules above and keeps the
                    ' entry.
                    If gdonotrejectentry = True Then printflag2 = True

                    If printflag2 = True Then

                        ' The five saveit arrays are parallel, all indexed by savea1ptr. saveitpat
                        ' holds the illness index that later steps use to reach the pattern, the
                        ' name and field 28.
                        saveitpat(savea1ptr) = illnessentrypos
                        saveitprob(savea1ptr) = probval
                        saveitmatches(savea1ptr) = ptr99
                        saveitreqpat(savea1ptr) = spc
                        savematchedsymptoms(savea1ptr) = outstring11
                        savea1ptr = savea1ptr + 1
                        ' Capped at 2000, so once the arrays are full, each further saved entry
                        ' overwrites slot 2000.
                        If savea1ptr > 2000 Then savea1ptr = 2000

                    End If

                End If ' from ptr99 = 0

            End If  'If Firstpass = True Then 


            '---------------------------------------------------

skipentry:
            illnessentrypos = illnessentrypos + 1

        End While

        ' gsavea1ptr is one past the last saved entry, and glastselectedsptr is the last saved
        ' index, which is 0 when nothing was saved.
        gsavea1ptr = savea1ptr
        glastselectedsptr = savea1ptr - 1

        ' WorkSomeMaths and IdentifyMostLikelyCategories work on the saveit arrays before the
        ' summary text is built, because that text reads gbestcategory1 to gbestcategory5.
        Call WorkSomeMaths()

        Call IdentifyMostLikelyCategories()

        ' The summary starts with the cleaned inquiry and the best categories. Categories 2 to 5
        ' are added only when they are not empty.
        gsavetex22catlist = "Top entry disease category is: " & tempdisanalysistitle
        gsavetex22catlist = gsavetex22catlist & nl & nl & "Best categories (Identified from usually the top 10 short listed.)" & nl & nl & gbestcategory1
        If gbestcategory2 <> "" Then gsavetex22catlist = gsavetex22catlist & nl & gbestcategory2
        If gbestcategory3 <> "" Then gsavetex22catlist = gsavetex22catlist & nl & gbestcategory3
        If gbestcategory4 <> "" Then gsavetex22catlist = gsavetex22catlist & nl & gbestcategory4
        If gbestcategory5 <> "" Then gsavetex22catlist = gsavetex22catlist & nl & gbestcategory5


        ' The list is sorted by probability before ListBox1 is built, so the display and the "top
        ' 10" steps below follow the sorted order.
        Call SortListByProbability()
        Call BuildListBox1()
        Call ShowShortList()


        ' With nothing shortlisted, the routine stops before the history, word-list and flow-chart
        ' steps, and Text22 keeps its previous text.
        If gentriesshortlisted = False Then
            ganalysis1done = True 'prevents done status
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' GetHistory(1) is expected to leave causes in usercauses. Up to 100 of them are listed in
        ' List2, stopping at the first empty entry.
        Call GetHistory(1)

        If usercauses(1) <> "" Then
            label23c.Visible = False
            label23b.Visible = False
            label23.Visible = True

            List2.Items.Clear()

            For illnessentrypos = 1 To 100
                If usercauses(illnessentrypos) = "" Then Exit For
                List2.Items.Add(usercauses(illnessentrypos))
            Next illnessentrypos

        End If



        ' gbigone collects, without duplicates, the pattern words of the top ten saved entries
        ' that are not already inquiry items. Example: inquiry "fever" with top patterns
        ' "fever,rash" and "rash,cough" gives rash and cough.
        Array.Clear(gbigone, 0, gbigone.Length)

        gptr = 1

        illnessentrypos = 1

        ' The walk stops at the first empty slot or after index 10. Slots holding -1000 are passed
        ' over but still count towards the ten.
        While saveitpat(illnessentrypos) <> 0 And illnessentrypos <= 10

            If saveitpat(illnessentrypos) = -1000 Then GoTo nextone34789

            'pattern

            tempoutstring = gxlatedpattern(saveitpat(illnessentrypos))
            ' Re-parsing into word() is fine here because the inquiry now lives in
            ' temparrayinquiry.
            outstring11 = ParseUsingComma(tempoutstring)

            eoldfreq = 1


            While word(eoldfreq) <> ""

                req3 = False
                ptr99 = 1

                While temparrayinquiry(ptr99) <> ""
                    ' Both this check and the duplicate check below ignore case, through UCase
                    ' here and LCase there.
                    If UCase(temparrayinquiry(ptr99)) = UCase(word(eoldfreq)) Then req3 = True

                    ptr99 = ptr99 + 1

                End While 'loop compare possible illness with history using temp array

                ' req3 is a Boolean, so comparing it with 0 is True when it is False, meaning the
                ' word was not found among the inquiry items.
                If req3 = 0 Then

                    Dim ptr22 As Short

                    ptr22 = 1

                    While gbigone(ptr22) <> "" And req3 = 0

                        If LCase(gbigone(ptr22)) = LCase(word(eoldfreq)) Then req3 = True

                        ptr22 = ptr22 + 1

                    End While

                    If req3 = 0 Then
                        ' gptr is the next free slot in gbigone. It counts up across all ten
                        ' entries.
                        gbigone(gptr) = LCase(word(eoldfreq))
                        gptr = gptr + 1
                    End If

                End If

                eoldfreq = eoldfreq + 1

            End While

nextone34789:
            illnessentrypos = illnessentrypos + 1

        End While

        List5.Items.Clear()

        illnessentrypos = 1

        While gbigone(illnessentrypos) <> ""
            outstring11 = gbigone(illnessentrypos)
            List5.Items.Add(outstring11)
            illnessentrypos = illnessentrypos + 1
        End While

        ' List5 is shown in place of the other lists only when at least one extra word was found.
        If gbigone(1) <> "" Then
            label50c.Visible = False
            label50.Visible = True
            Call HideLists()
            List5.Visible = True
            label50.Visible = False
            label50b.Visible = True

        End If

        ' One line per inquiry item gives how many scored entries matched it exactly. Str puts a
        ' leading space before non-negative numbers, so a line reads like "fever  142".
        gsavetex22catlist = gsavetex22catlist & nl & nl & "Times symptom/sign/etc. appears in short listed conditions (if say over 100, try removing it because it may not be contributing to the overall result):" & nl
        tempptr = 1

        While temparrayinquiry(tempptr) <> ""
            outstring11 = temparrayinquiry(tempptr) & " " & Str(temparraycounter(tempptr))
            gsavetex22catlist = gsavetex22catlist & nl & outstring11
            tempptr = tempptr + 1
        End While

        ' This note is added to the summary only when gnoircsatisfiesallsymptoms is set.
        If gnoircsatisfiesallsymptoms = True Then
            gsavetex22catlist = gsavetex22catlist & nl & nl & "No IRC satisfies. That suggests two conditions. Try setting 'required symptom' to be clearer on this, or examine the IRC universe view. Categories on shortlist of the top 10 entries: " & gsuggestcategory1
        End If

        If gallowmessages = True Then

            ' The conversation check runs on the cleaned inquiry, and only when messages are
            ' allowed.
            x6 = CheckForConversation(goriginalinquiry)


        End If

        ' The help text is shown once: the flag set after it keeps later runs from showing it
        ' again while it stays True.
        If ghelpanalysis1afteranalysisshown = False And ghelpenabled Then
            Dim outst111 As String

            outst111 = "Click mouse on disorder name (or pattern) to view details. You can select any relevant history items (if such a list is available) and run the analysis again to obtain a true P() value. You will also be told which disorders satisfy history."

            gmessageboxshown = True

            MsgBox(outst111)
            gmessageboxshown = False

            ghelpanalysis1afteranalysisshown = True
        End If

        gtrialsampleinquiry = False

        'history -- 
        'history -- 
        'history -- 

        If historytextbox.Text <> "" Then


            ' History is used only when the history box has text. It is trimmed, passed through
            ' RemoveCHR9ReplaceByComma, stripped of one leading comma, and then parsed into words.
            gpatienthistoryfrompatientdata = historytextbox.Text

            gpatienthistoryfrompatientdata = Trim(gpatienthistoryfrompatientdata)
            gpatienthistoryfrompatientdata = RemoveCHR9ReplaceByComma(gpatienthistoryfrompatientdata)

            Dim firstchar As String

            firstchar = Mid(gpatienthistoryfrompatientdata, 1, 1)

            ' Mid from position 2 drops the first character and keeps up to 32000 more.
            If firstchar = "," Then gpatienthistoryfrompatientdata = Mid(gpatienthistoryfrompatientdata, 2, 32000)

            outstring11 = ParseUsingComma(gpatienthistoryfrompatientdata)

            Array.Clear(savehistory, 0, savehistory.Length)

            Dim savestring88 As String

            savestring88 = ""

            ' savehistory has just been cleared, so this scan stops at index 1 and the history
            ' words fill from there.
            illnessentrypos = 1
            While savehistory(illnessentrypos) <> ""
                illnessentrypos = illnessentrypos + 1
            End While

            eoldfreq = 1
            While word(eoldfreq) <> ""
                savehistory(illnessentrypos) = word(eoldfreq)
                illnessentrypos = illnessentrypos + 1
                eoldfreq = eoldfreq + 1
            End While

            ' --------------------------------
            On Error Resume Next
            ' From here to the end of the routine, On Error Resume Next is in effect, so a runtime
            ' error moves on to the next statement instead of leaving the handler.
            eoldfreq = 1

            ' Every history item is checked against every saved entry's field 28, after
            ' translation and ignoring case. Each hit adds 20 to saveitprob and 0.2 to
            ' saveitsingle, capped at 0.98. An entry can gain once per matching history item.
            ' Example: two matching items take 0.7 to 0.9, then to 0.98.
            While savehistory(eoldfreq) <> ""
                illnessentrypos = 1
                While illnessentrypos < gsavea1ptr
                    Dim increase As Short = 20

                    entrypos = saveitpat(illnessentrypos)
                    outstring11 = GetFieldFromMain(elements(entrypos), "28")

                    If outstring11 = "" Then GoTo nextentry7

                    outstring11 = TranslateDescription(outstring11)

                    ' The whole cleaned history text is tried first. If that matches, every
                    ' history item in the loop counts as a hit for this entry.
                    t = InStr(1, LCase(outstring11), LCase(gpatienthistoryfrompatientdata))
                    If t = 0 Then t = InStr(1, LCase(outstring11), LCase(savehistory(eoldfreq)))

                    If t > 0 Then

                        outs = illness(entrypos)
                        outs = TranslateDescription(outs)

                        saveitprob(illnessentrypos) = saveitprob(illnessentrypos) + increase

                        saveitsingle(illnessentrypos) = saveitsingle(illnessentrypos) + 0.2

                        If saveitsingle(illnessentrypos) > 0.98 Then saveitsingle(illnessentrypos) = 0.98

                        ' savestring88 collects the names of adjusted entries, separated by
                        ' commas. An entry hit by several history items appears once per hit.
                        If savestring88 = "" And Len(savestring88) < 700 Then
                            savestring88 = outs
                        Else
                            savestring88 = savestring88 & "," & outs
                        End If

                    End If 'if t>0 :

nextentry7:
                    illnessentrypos = illnessentrypos + 1

                End While 'illnessentrypos<gsavea1ptr


                eoldfreq = eoldfreq + 1

            End While

            ' With no adjustments, the message, re-sort and redisplay are skipped.
            If savestring88 = "" Then GoTo Label9989

            gmessageboxshown = True

            If gallowmessages = True Then

                Dim outstringmsg As String

                outstringmsg = "Based on patient history some disorders that were adjusted: " & savestring88

                MsgBox(outstringmsg)

            End If

            gmessageboxshown = False

            ' The list is re-sorted and redisplayed so the raised scores change the shortlist
            ' order; ListBox1 is not rebuilt here.
            Call SortListByProbability()
            Call ShowShortList()

Label9989:

        End If


        'Check If an informform exists and show it.
        'Check If an informform exists and show it.


        If gallowmessages = True Then

            ' Flow-chart offers are gathered in two passes into ginformformlist, with their
            ' references in ginformformlistref and gk as the next free slot.
            ginformformmsg = ""
            gk = 1

            illnessentrypos = 1

            ' First pass: a databank record counts as a flow chart when field 15 contains "flow
            ' chart". The text after its first "-" is translated and trimmed to form the title,
            ' and field 16 is the reference.
            While gdatabankworkrecords(illnessentrypos) <> ""

                tempdisanalysistitlex = GetFieldFromDatabank(gdatabankworkrecords(illnessentrypos), "15")

                t1 = InStr(tempdisanalysistitlex, "flow chart")

                If t1 > 0 Then

                    t1 = InStr(tempdisanalysistitlex, "-")

                    If t1 > 0 Then tempdisanalysistitlex = Mid(tempdisanalysistitlex, t1 + 1, 32000)

                    tempdisanalysistitlex = TranslateDescription(tempdisanalysistitlex)
                    tempdisanalysistitlex = Trim(tempdisanalysistitlex)

                    x6 = GetFieldFromDatabank(gdatabankworkrecords(illnessentrypos), "16")
                    x6 = TranslateDescription(x6)

                    eoldfreq = 1

                    ' The chart is offered when the cleaned inquiry contains its title, ignoring
                    ' case. Example: title "chest pain" and inquiry "chest pain, nausea" adds the
                    ' chart.
                    t1 = InStr(LCase(goriginalinquiry), LCase(tempdisanalysistitlex))

                    If t1 > 0 Then

                        ginformformmsg = "The following flow charts may be of use. Click on name or click OK to exit."

                        ginformformlist(gk) = tempdisanalysistitlex
                        ginformformlistref(gk) = x6
                        gk = gk + 1

                    End If

                End If

                illnessentrypos = illnessentrypos + 1

            End While

            t = 1
            ' Second pass over the top ten saved entries (t from 1 to 10, stopping at an empty
            ' slot): charts whose title contains the entry's translated name are offered too.
            While saveitpat(t) <> 0 And t < 11

                translatedillnessname = TranslateDescription(illness(saveitpat(t)))

                illnessentrypos = 1

                While gdatabankworkrecords(illnessentrypos) <> ""

                    tempdisanalysistitlex = GetFieldFromDatabank(gdatabankworkrecords(illnessentrypos), "15")

                    t1 = InStr(tempdisanalysistitlex, "flow chart")

                    If t1 > 0 Then

                        t1 = InStr(tempdisanalysistitlex, "-")

                        If t1 > 0 Then tempdisanalysistitlex = Mid(tempdisanalysistitlex, t1 + 1, 32000)

                        tempdisanalysistitlex = TranslateDescription(tempdisanalysistitlex)
                        tempdisanalysistitlex = Trim(tempdisanalysistitlex)

                        x6 = GetFieldFromDatabank(gdatabankworkrecords(illnessentrypos), "16")
                        x6 = TranslateDescription(x6)

                        eoldfreq = 1

                        t1 = InStr(LCase(tempdisanalysistitlex), LCase(translatedillnessname))

                        If t1 > 0 Then

                            Dim printflowchart As Boolean
                            Dim ptr22 As Short

                            printflowchart = True

                            ptr22 = 1

                            ' A chart whose field 16 reference is already listed is not added
                            ' again, so one chart reached from several entries appears once.
                            While Not ginformformlistref(ptr22) = ""

                                If ginformformlistref(ptr22) = x6 Then
                                    printflowchart = False
                                End If

                                ptr22 = ptr22 + 1

                            End While

                            If printflowchart = True Then

                                ginformformmsg = "The following flow charts may be of use. Click on name or click OK to exit."

                                ginformformlist(gk) = tempdisanalysistitlex
                                ginformformlistref(gk) = x6
                                gk = gk + 1

                            End If

                        End If

                    End If

                    illnessentrypos = illnessentrypos + 1

                End While 'databank work list

                t = t + 1

            End While 'loop for saveitpat

            If ginformformmsg <> "" Then

                ' InformForm1 opens as a modal dialog only when at least one chart was found,
                ' since ginformformmsg is set only when one is added.
                InformForm1.ShowDialog()

            End If

        End If

        ' The summary reaches Text22 only on this path. The early exit for an empty shortlist
        ' leaves Text22 unchanged.
        Text22.Text = gsavetex22catlist
        ganalysis1done = True

        checkbox = 0            'only used internally
        ' The selection in Text1 is cleared and focus goes back to the analyze control, ready for
        ' another run.
        Text1.SelectionLength = 0      'turn off highlighting
        analyze.Focus()

        Me.Cursor = Cursors.Default


    End Sub


End Class
