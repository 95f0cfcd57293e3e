' Runs the brain symptom analysis behind the analyze button and writes the results into the form's
' lists. The click handler joins the inquiry text, the age band and each checked symptom box into
' one comma-separated string, splits it into words, and scores each brain record's key-symptom
' field against those words. The scored records go into the shared saveitpat, saveitprob and
' saveitkeysymp arrays. Those arrays are then reused for the sorted short list, the IRC universe
' scores and the brain-area counts, with Savesaveitpat called before that reuse and
' Reloadsaveitpat at the end. ShowShortList reads the same arrays, starting from the shared
' gbeginat position.
Partial Class BrainAnalysis
    Inherits System.Windows.Forms.Form

    Private Sub analyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles analyze.Click
        RichTextBox1.Visible = False
        ' An empty inquiry ends the click here, before the cursor changes, so nothing needs
        ' restoring; RichTextBox1 stays hidden either way.
        If inquiry.Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        nl = vbNewLine
        Dim y, df, cp, ci, fc, o As String
        Dim bw As Short
        Dim bv As String
        Dim bn, bq, ax, bz As Short
        Dim cb As String
        Dim be, fe As Short
        Dim ff As Integer
        Dim fl, fu, fv As String

        Dim pq As Boolean
        ' Each checked option appends a tag that starts with a comma. Once the tags are joined to
        ' the inquiry, ParseUsingComma treats every tag as its own word. The raw age-band text is
        ' appended first, and mapped again to a word further down.
        Dim resources As String = ""
        If Combo1.Text <> "" Then
            resources = resources & "," & Combo1.Text

        End If
        If headachehell.CheckState = CheckState.Checked Then
            resources = resources + ",headache from hell"
        End If
        If male.CheckState = CheckState.Checked Then
            resources = resources + ",male"
        End If

        If female.CheckState = CheckState.Checked Then
            resources = resources + ",female"
        End If
        If allergy.CheckState = CheckState.Checked Then
            resources = resources + ",history of allergy"
        End If

        If historyoftumor.CheckState = CheckState.Checked Then
            resources = resources + ",history of tumor"
        End If
        If drowning.CheckState = CheckState.Checked Then
            resources = resources + ",sensation of drowning"
        End If
        If triggers.CheckState = CheckState.Checked Then
            resources = resources + ",triggers"
        End If
        ' pq records whether the child box was ticked, so the age bands 3-5 and 6-9 do not add a
        ' second ",child" tag.
        pq = False
        If child.CheckState = CheckState.Checked Then
            resources = resources + ",child"
            pq = True
        End If
        If over70.CheckState = CheckState.Checked Then
            resources = resources + ",elderly"
        End If
        If largehead.CheckState = CheckState.Checked Then
            resources = resources + ",large head"
        End If

        If intermittent.CheckState = CheckState.Checked Then
            resources = resources + ",intermittent"
        End If

        If infections.CheckState = CheckState.Checked Then
            ' One checkbox adds three tags, so every phrasing of infection history takes part in
            ' the word scoring.
            resources = resources + ",infections,history of infections,recurrent infections"
        End If
        If weird.CheckState = CheckState.Checked Then
            resources = resources + ",weird"
        End If
        If light.CheckState = CheckState.Checked Then
            resources = resources + ",sensitivity to light"
        End If
        If abuse.CheckState = CheckState.Checked Then
            resources = resources + ",history of abuse"
        End If
        If sound.CheckState = CheckState.Checked Then
            resources = resources + ",sensitivity to sound"
        End If
        If historyofmigraines.CheckState = CheckState.Checked Then
            resources = resources + ",history of migraines"
        End If
        If onceoffevent.CheckState = CheckState.Checked Then
            resources = resources + ",once off event"
        End If
        If continualevent.CheckState = CheckState.Checked Then
            resources = resources + ",continual event"
        End If
        If progressiveoverdays.CheckState = CheckState.Checked Then
            resources = resources + ",symptoms continue and worsen over days"
        End If
        If heavylifting.CheckState = CheckState.Checked Then
            resources = resources + ",dizziness during or following heavy lifting"
        End If
        If nightheadache.CheckState = CheckState.Checked Then
            resources = resources + ",awakening at night because of headache"
        End If
        If painbehindeyes.CheckState = CheckState.Checked Then
            resources = resources + ",headache pain behind eye/s"
        End If
        If aneurysmsinfamily.CheckState = CheckState.Checked Then
            resources = resources + ",family history of aneurysms"
        End If
        If migrainesfamily.CheckState = CheckState.Checked Then
            resources = resources + ",family history of migraines"
        End If
        If heatinhead.CheckState = CheckState.Checked Then
            resources = resources + ",heat flowing throughout the head"
        End If
        If firstevent.CheckState = CheckState.Checked Then
            resources = resources + ",first and continual event"
        End If
        If onesidedweakness.CheckState = CheckState.Checked Then
            resources = resources + ",one sided clumsiness or weakness"
        End If

        If Combo1.Text <> "" Then
            ' The age band maps to a life-stage word: "0-2" gives baby and "10-19" gives
            ' adolescent. Any other band text only contributes its raw value appended above.
            If Combo1.Text = "0-2" Then resources = resources + ",baby"
            If pq = False Then
                If Combo1.Text = "3-5" Then resources = resources + ",child"
                If Combo1.Text = "6-9" Then resources = resources + ",child"
            End If
            If Combo1.Text = "10-19" Then resources = resources + ",adolescent"

        End If
        ' Trim removes only spaces, so a leading comma survives here and is relied on in the next
        ' step.
        resources = Trim(resources)

        Dim zz As String = inquiry.Text
        ' zz keeps the leading comma, so inquiry "headache" with male ticked gives
        ' "headache,male". Stripping the comma from resources afterwards leaves zz unchanged.
        If resources <> "" Then zz = zz + resources
        If Mid(resources, 1, 1) = "," Then resources = Mid(resources, 2, 32000)

        ' The result arrays are read until their first zero or empty entry. Clearing them first
        ' stops entries from a previous click from extending this run's lists.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
        Array.Clear(gsaveword, 0, gsaveword.Length)
        Array.Clear(gsavelist, 0, gsavelist.Length)
        ' Only the bare inquiry, without the tags, goes to this call. Its result is held until the
        ' end, where a non-empty value replaces text2.
        y = AIIdentifyDiseaseProcess(inquiry.Text)
        ff = 1
        List3.Items.Clear()
        List6.Items.Clear()
        cb = ParseUsingComma(zz)
        Array.Clear(saveword, 0, saveword.Length)
        be = 1
        fe = 1
        ' This reads word after ParseUsingComma has run, from index 1 to the first empty entry.
        ' saveword gets the lower-cased copy used for scoring, and gsaveword keeps the original
        ' case.
        Do While word(fe) <> ""
            saveword(fe) = LCase(word(fe))
            gsaveword(fe) = word(fe)
            fe = fe + 1
        Loop
        RulesProcessor(zz, "?", "?", Combo1.Text)


        Me.Cursor = Cursors.WaitCursor
        bn = 1
        be = 1
        ' Walks the brain records from index 1 to the first empty entry. be is the record index
        ' that is stored for each match.
        Do While gbrainmindarray(be) <> ""
            bw = 10
            bv = GetFieldValueBrain(gbrainmindarray(be), "06") ' key symptoms
            ' A record with no key-symptom field is skipped and never scored.
            If bv = "" Then GoTo nextbm
            bv = TranslateDescription(bv)
            ' Both the field and the saved words are lower case, so the InStr match below ignores
            ' case.
            bv = LCase(bv)

            bw = 0
            bz = 1
            bq = 1
            Do While saveword(bq) <> ""
                ' A literal hit scores more the more hits came before it: the first adds 10, the
                ' second 20, the third 30. Three hits therefore give 60. A miss adds whatever
                ' HighLevelMeasure returns instead.
                ax = InStr(bv, saveword(bq))

                If ax > 0 Then
                    bw = bw + (bz * 10)
                    bz = bz + 1
                End If
                If ax = 0 Then
                    bw = bw + HighLevelMeasure(saveword(bq), bv)
                End If
                bq = bq + 1
            Loop
            ' Only records with a positive score are kept. bn packs them from index 1 with no
            ' gaps, so the zero sentinel after the last entry still ends later loops.
            If bw > 0 Then
                fl = GetFieldValueBrain(gbrainmindarray(be), "15")
                fl = TranslateDescription(fl)
                saveitkeysymp(bn) = fl
                saveitprob(bn) = bw
                saveitpat(bn) = be
                bn = bn + 1
            End If
nextbm:     be = be + 1
        Loop
        be = 1
        Do While saveitpat(be) <> 0
            ' The raw field 06 is searched here, before TranslateDescription. The marker strings
            ' below are matched against the stored text, and each marker adds a fixed bonus when
            ' its checkbox is ticked.
            fu = GetFieldValueBrain(gbrainmindarray(saveitpat(be)), "06")

            ax = InStr(fu, "YJ")
            If ax > 0 Then
                If firstevent.CheckState = CheckState.Checked Then
                    saveitprob(be) = saveitprob(be) + 15
                End If
                If continualevent.CheckState = CheckState.Checked Then
                    saveitprob(be) = saveitprob(be) + 15
                End If
            End If
            ax = InStr(fu, "migraine")
            If ax > 0 Then
                ' This bonus needs both the exact phrase in the inquiry text and the regularevent
                ' box.
                If InStr(inquiry.Text, "eyes sensitive to light") > 0 And regularevent.CheckState = CheckState.Checked Then
                    saveitprob(be) = saveitprob(be) + 10
                End If
            End If
            ax = InStr(fu, "TIA")
            If ax > 0 Then
                If onceoffevent.CheckState = CheckState.Checked Then
                    saveitprob(be) = saveitprob(be) + 15
                End If
            End If
            ax = InStr(fu, "51")
            If ax > 0 Then
                If progressive.CheckState = CheckState.Checked Then
                    saveitprob(be) = saveitprob(be) + 15
                End If
            End If
            be = be + 1
        Loop



        ' gsavea1ptr is one past the last stored entry, and glastselectedsptr is the count of
        ' stored entries. Both are set before SortShortList runs.
        gsavea1ptr = bn
        glastselectedsptr = bn - 1

        SortShortList()
        If saveitpat(1) <> 0 Then
            be = 1
            Do While saveitpat(be) <> 0
                fl = "(" & Str(saveitprob(be)) & ") " & saveitkeysymp(be)
                be = be + 1
            Loop
            ' ShowShortList lowers gbeginat by one before it starts, so 1 here makes the listing
            ' begin at entry 1.
            gbeginat = 1
            ShowShortList()
            ' The scored records are saved before the next blocks clear and refill the same
            ' arrays. Reloadsaveitpat at the end of the click brings them back.
            Savesaveitpat()
        End If

        ' No record scored above zero, so the click ends here. The cursor is restored, and the
        ' message box is shown with gmessageboxshown set only while it is open.
        If saveitpat(1) = 0 Then
            gmessageboxshown = True
            MsgBox("No information")
            gmessageboxshown = False
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        fv = Inferon002("brain", inquiry.Text)
        Dim didone As Boolean = False

        If saveitpat(1) <> 0 Then
            didone = True
            List3.Items.Add("Exact matches areas/functions")
            List3.Items.Add(" ")
            ' gsavelist mirrors each List3 line as newline-prefixed text, and ff is its next free
            ' slot across all the blocks below.
            gsavelist(ff) = vbNewLine + vbNewLine + "Exact matches areas/functions" + vbNewLine
            ff = ff + 1
            be = 1
            Do While saveitpat(be) <> 0
                fl = Str(saveitprob(be)) + "  " + saveitkeysymp(be)
                List3.Items.Add(fl)
                gsavelist(ff) = vbNewLine + fl
                ff = ff + 1
                be = be + 1
            Loop

        End If

        Dim abc As String = ""
        text2.Text = Inferon006(zz, "", abc)

        Dim fp As String = Inferon005(zz)


        ' The header is added only when Inferon007 returns text. The loop after it reads ginf007
        ' and ginf007val on its own, until the first empty code.
        If CStr(Inferon007(zz)) <> "" Then
            List6.Items.Add("Logical/Mathematical Reasoning IRCs")
            List6.Items.Add("(combined IRC score)")
            List6.Items.Add(" ")
        End If
        be = 1
        Do While ginf007(be) <> ""
            fc = ginf007(be)
            ' Single-letter codes become readable names. gusaversion = 1 picks the spelling
            ' "tumor", and codes with no mapping are listed as they are.
            If fc = "T" Then
                fc = "tumour"
                If gusaversion = 1 Then
                    fc = "tumor"
                End If
            End If
            If fc = "M" Then fc = "migraine"
            If fc = "A" Then fc = "aneurysm"
            If fc = "B" Then fc = "bleeding"
            If fc = "I" Then fc = "infection"
            If fc = "P" Then fc = "psychiatric"
            If fc = "D" Then fc = "disease process"
            If fc = "S" Then fc = "immune response"
            If fc = "Z" Then fc = "TIA"
            ' Only codes with a positive value reach List6.
            If ginf007val(be) > 0 Then
                fl = Str(ginf007val(be)) + "   " + fc
                List6.Items.Add(fl)
            End If
            be = be + 1
        Loop

        If guniversename(1) <> "" Then
            Array.Clear(saveitpat, 0, saveitpat.Length)
            Array.Clear(saveitprob, 0, saveitprob.Length)
            Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
            Array.Clear(gsaveword, 0, gsaveword.Length)

            be = 1
            Do While guniversename(be) <> ""
                ' saveitpat is set to 1 only as a non-zero marker, so the sentinel loops and
                ' SortShortList see every universe entry.
                saveitpat(be) = 1
                ' Measures are scaled to thousandths, so 0.734 becomes 734. CShort raises
                ' OverflowException when the scaled value falls outside the Short range.
                saveitprob(be) = CShort(guniversemeasure(be) * 1000)
                saveitkeysymp(be) = guniversename(be)
                ci = TranslateDescription(saveitkeysymp(be))
                ' A tumour entry loses 50 unless the upper-cased inquiry plus tags contains HEAD,
                ' VISI or VOMIT. With no such word, 734 becomes 684.
                If ci = "tumor" Or ci = "tumour" Then
                    ax = InStr(UCase(zz), "HEAD")
                    If ax = 0 Then ax = InStr(UCase(zz), "VISI")
                    If ax = 0 Then ax = InStr(UCase(zz), "VOMIT")

                    If ax = 0 Then
                        saveitprob(be) = saveitprob(be) - 50
                    End If
                End If
                be = be + 1

            Loop

            gsavea1ptr = be

            SortShortList()
            List6.Items.Add(" ")
            List6.Items.Add("Mathematical IRCs Only")
            List6.Items.Add("(IRC universe score)")
            List6.Items.Add(" ")

            be = 1
            Do While saveitkeysymp(be) <> ""
                ' Entries of zero or below are left out, which includes those pushed down by the
                ' tumour penalty.
                If saveitprob(be) > 0 Then
                    cp = Str(saveitprob(be))
                    cp = Trim(cp)
                    ' The score is left-padded and cut to four digits, then shown with three
                    ' decimals. For example, 734 becomes "0734" and then "0.734", and 1250 becomes
                    ' "1.250".
                    cp = "0000" + cp
                    cp = Strings.Right(cp, 4)
                    df = Strings.Right(cp, 3)
                    cp = Strings.Left(cp, 1) + "." + df

                    ci = TranslateDescription(saveitkeysymp(be))
                    If ci = "tumor" And gusaversion = 0 Then ci = "tumour"
                    fl = cp + "   " + ci
                    List6.Items.Add(fl)
                End If
                be = be + 1
            Loop
        Else
            ' The generic view is used only when no universe names were produced and the first
            ' ginferon measure is above 1.
            If ginferon(1) <> "" And ginferonmeasure(1) > 1 Then

                be = 1
                Do While ginferon2(be) <> ""
                    cp = Str(ginferonmeasure2(be))
                    cp = Trim(cp)
                    ' The measure is handled as text. Val parses it, the penalty is applied, and
                    ' the result is written back as a trimmed string for the listing loop below to
                    ' read.
                    Dim altcp As Single = Val(cp)
                    ci = ginferon2(be)
                    If ci = "tumor" Or ci = "tumour" Then
                        ax = InStr(UCase(zz), "HEAD")
                        If ax = 0 Then ax = InStr(UCase(zz), "VISI")
                        If ax = 0 Then ax = InStr(UCase(zz), "VOMIT")

                        If ax = 0 Then
                            altcp = altcp - 50
                            ginferonmeasure2(be) = CStr(altcp)
                            ginferonmeasure2(be) = Trim(ginferonmeasure2(be))
                        End If
                    End If
                    be = be + 1
                Loop

                'below is mathematical IRC only listing
            End If

            If ginferon(1) <> "" And ginferonmeasure(1) > 1 Then

                List6.Items.Add(" ")
                List6.Items.Add("Mathematical IRCs Only")
                List6.Items.Add("(IRC generic view universe score)")
                List6.Items.Add(" ")


                be = 1
                Do While ginferon2(be) <> ""
                    If ginferonmeasure2(be) > 0 Then
                        cp = Str(ginferonmeasure2(be))
                        cp = Trim(cp)
                        ' This uses the same four-digit thousandths format as the universe
                        ' listing, so 684 shows as "0.684".
                        cp = "0000" + cp
                        cp = Strings.Right(cp, 4)
                        df = Strings.Right(cp, 3)
                        cp = Strings.Left(cp, 1) + "." + df
                        ci = ginferon2(be)
                        If ci = "tumor" And gusaversion = 0 Then ci = "tumour"
                        fl = cp + "   " + ci
                        List6.Items.Add(fl)


                    End If
                    be = be + 1
                Loop
            End If

        End If


        'above is mathematical IRC only listing
        o = CompareWithMainDatabase(inquiry.Text)

        If o <> "" Then
            o = "Also consider matches with main database which include: " + o
            ' gallowmessages is set to True before DecideIfShowMessage, so the main-database hint
            ' can be shown.
            gallowmessages = True
            DecideIfShowMessage(o)

        End If

        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
        be = 1
        ' The arrays are refilled with brain areas and their hit counts, using the same marker 1
        ' in saveitpat so the sort and the loops see every area.
        Do While guniversebrainarea(be) <> ""
            saveitpat(be) = 1
            saveitprob(be) = guniversebrainareahits(be)
            saveitkeysymp(be) = guniversebrainarea(be)
            be = be + 1

        Loop

        gsavea1ptr = be

        SortShortList()

        be = 1
        Do While saveitkeysymp(be) <> ""
            If saveitprob(be) > 0 Then
                cp = Str(saveitprob(be))
                cp = Trim(cp)

                fl = cp + "   " + TranslateDescription(saveitkeysymp(be))
                ' The section header is written only when exact matches were listed and the first
                ' entry itself has a positive count.
                If didone = True And be = 1 Then
                    List3.Items.Add(" ")
                    List3.Items.Add("Brain Areas/Processes")
                    List3.Items.Add("(associated with 1 or more")
                    List3.Items.Add("symptoms in the inquiry)")
                    List3.Items.Add(" ")
                    gsavelist(ff) = vbNewLine + vbNewLine + "Brain Areas/Processes (associated with 1 or more symptoms in the inquiry" + vbNewLine
                    ff = ff + 1

                End If


                List3.Items.Add(fl)
                gsavelist(ff) = vbNewLine + fl
                ff = ff + 1
            End If

            be = be + 1
        Loop

        be = 1
        ax = 0
        cp = ""
        fl = ""

        'neuro procesing below

        Do While saveitkeysymp(be) <> ""
            ' Each brain-area description is checked in turn for a neurotransmitter name, and the
            ' first name found is the one used.
            ci = TranslateDescription(saveitkeysymp(be))

            ax = InStr(UCase(ci), "DOPAMINE")
            If ax > 0 Then
                cp = "Dopamine"

            End If
            If ax = 0 Then
                ax = InStr(UCase(ci), "GLUTAMATE")
                If ax > 0 Then
                    cp = "Glutamate"

                End If

            End If
            If ax = 0 Then
                ax = InStr(UCase(ci), "SEROTONIN")
                If ax > 0 Then
                    cp = "Serotonin"

                End If

            End If
            If ax = 0 Then
                ax = InStr(UCase(ci), "HISTAMINE")
                If ax > 0 Then
                    cp = "Histamine"

                End If

            End If
            ' NOREPINEPHRINE is tested before EPINEPHRINE because the longer name contains the
            ' shorter one. If the order were reversed, norepinephrine areas would be reported as
            ' epinephrine.
            If ax = 0 Then
                ax = InStr(UCase(ci), "NOREPINEPHRINE")
                If ax > 0 Then
                    cp = "Norepinephrine"

                End If

            End If
            If ax = 0 Then
                ax = InStr(UCase(ci), "EPINEPHRINE")
                If ax > 0 Then
                    cp = "Epinephrine"

                End If

            End If
            If ax = 0 Then
                ax = InStr(UCase(ci), "ENDORPHIN")
                If ax > 0 Then
                    cp = "Endorphins"

                End If

            End If
            If ax = 0 Then
                ax = InStr(UCase(ci), "ACETYLCHOLINE")
                If ax > 0 Then
                    cp = "Acetylcholine"

                End If

            End If
            If ax = 0 Then
                ax = InStr(UCase(ci), "GLYCINE")
                If ax > 0 Then
                    cp = "Glycine"

                End If

            End If
            ' cp is set here even when nothing matched, but it is used only when ax is positive,
            ' so GABA is listed only on a real match.
            If ax = 0 Then
                ax = InStr(UCase(ci), "GAMMA-AMINOBUTR")
                cp = "Gamma-aminobutryic acid (GABA)"

            End If


            If ax > 0 Then

                ' An empty fl means no neurotransmitter has been listed yet, so the header is
                ' added once, before the first name.
                If fl = "" Then
                    List3.Items.Add(" ")
                    List3.Items.Add("Neurotransmitters Mentioned")
                    If fl = "" Then List3.Items.Add(" ")
                End If
                ' fl accumulates the names already listed, so each neurotransmitter appears once
                ' however many areas mention it.
                ax = InStr(fl, cp)
                If ax = 0 Then List3.Items.Add(cp)
                fl = fl + " " + cp
            End If

            be = be + 1
        Loop


        Reloadsaveitpat()

        ' A non-empty conclusion from AIIdentifyDiseaseProcess replaces the text written earlier
        ' by Inferon006.
        If y <> "" Then
            text2.Text = "One IRC concludes/suggests: " + y
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Scores a word that is not a literal part of the key symptoms through the same high-level
    ''' measure the brain IRCs use.
    ''' </summary>
    Private Function HighLevelMeasure(ByVal symptomis As String, ByVal patternis As String) As Short
        ' Returns the brain IRC measure as a Short. The scoring loop adds it for each saved word
        ' that is not found literally in the key symptoms.
        HighLevelMeasure = HighLevelMeasureBrain(symptomis, patternis)
    End Function

    ''' <summary>
    ''' These handlers have empty bodies. The ones with Handles clauses are wired to their controls
    ''' but do nothing; the last two have no Handles clause.
    ''' </summary>
    Private Sub Combo1_RightToLeftChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.RightToLeftChanged
    End Sub


    Private Sub Combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged
    End Sub

    Private Sub inquiry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inquiry.TextChanged
    End Sub

    Private Sub Label17b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17b.Click
    End Sub

    Private Sub List6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub List3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ShowShortList()
        Dim ej As String = ""

        ' The shortlisted flag is set even when no entries follow.
        gentriesshortlisted = True

        ListBox1.Items.Clear()
        ' The decrement is written back to the shared field, so each call leaves gbeginat one
        ' lower. Callers set it again before every call, as analyze_Click does with 1.
        If gbeginat <> 0 Then gbeginat = gbeginat - 1
        Dim strs As String
        Dim n As Integer = gbeginat + 1
        Dim ok As Boolean = True
        ' Listing stops at the first zero in saveitpat. When gmax20brainresultstolist is True, n
        ' becomes 21 after entry 20 is added, which ends the loop.
        Do While saveitpat(n) > 0 And ok = True
            strs = "(" & Str(saveitprob(n)) & ") " & saveitkeysymp(n)
            ListBox1.Items.Add(strs)
            n = n + 1
            If gmax20brainresultstolist = True And n > 20 Then ok = False
        Loop

    End Sub
End Class
