' Scores the candidate disorders, shows the short list a page at a time, lays out the form when it
' is resized, and handles the tab labels, result labels and list clicks. WorkSomeMaths runs a long
' fixed sequence of adjustment routines over two parallel arrays. saveitpat holds pattern indices
' and ends at the first zero; saveitsingle holds the matching probabilities. The sequence re-sorts
' the list several times, then drops entries under the minimum probability and rescores the rest
' against the original inquiry. ShowShortList reads the same arrays from gbeginat and passes each
' non-zero slot to SetCorrectField to fill the next display row. The result-label handlers set
' patternpointer and route through labdetails_Click, and the tab labels choose which of
' List1–List7 is visible through HideLists.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the result rows from eleven consecutive slots of saveitpat starting just after
    ''' gbeginat. It first clears the fields, so an early return leaves the page blank rather than
    ''' showing stale rows.
    ''' </summary>
    Private Sub ShowShortList()

        Dim answer As String
        Dim parts() As String
        Dim text As String
        Dim iY As Integer
        Dim value As Integer

        text = ""
        ' The flag is set before the empty check, and the empty branch below clears it again.
        gentriesshortlisted = True
        ClearTextFields()
        ResetColourToWhite()

        If glastselectedsptr = 0 Then
            gentriesshortlisted = False
            answer = "No information. Possible reasons: (a) no symptom/sign pattern satisfies, check your minimum P() value; (b) inquiry item mispelled; (c) analysis options set in such a way as to suppress an eligible disorder from appearing on the short list; (d) a Rule has rejected any eligible patterns; (e) EVVINIA-Doctor failed to load the diseases and medical conditions database in which case please restart."
            ' The flag is raised around each message box so that other code testing
            ' gmessageboxshown can tell a modal box is open.
            gmessageboxshown = True
            answer = MsgBox(answer)
            gmessageboxshown = False
            Cursor = Cursors.Default


            Return
        End If

        ' gbeginat itself is decremented, so each call shifts it down by one. For example, if
        ' gbeginat is 12 it becomes 11, and the page shows slots 12 to 22. If gbeginat is 0 it
        ' stays 0, and the page shows slots 1 to 11.
        If gbeginat <> 0 Then gbeginat = gbeginat - 1
        value = gbeginat + 1

        iY = 1

        ' The fields were already cleared above, so paging past the last selected entry leaves an
        ' empty page behind this message.
        If value > glastselectedsptr Then
            gmessageboxshown = True
            answer = MsgBox("No more")
            gmessageboxshown = False
            Cursor = Cursors.Default

            Return
        End If

        ' Set values into text fields
        If saveitpat(value) > 0 Then
            ' A slot holding zero is skipped without advancing iY, so later entries move up into
            ' the free row. temp1 keeps only the string from the last row filled.
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 2
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 3
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 4
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 5
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 6
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 7
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 8
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 9
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 10
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        value = gbeginat + 11
        If saveitpat(value) > 0 Then
            Dim tempV As String = SetCorrectField(value, iY)
            temp1 = tempV
            iY = iY + 1
        End If
        ' This is the last slot examined, whether or not it was shown, for example 11 when
        ' gbeginat is 0.
        lastpointer1 = gbeginat + 11

        Return
    End Sub
    ''' <summary>
    ''' Recomputes every probability for the current list. The order of these calls matters, because
    ''' later routines read values set by earlier ones, and the sorts sit at fixed points between
    ''' them.
    ''' </summary>
    Private Sub WorkSomeMaths()
        ' Only the probabilities are zeroed. The pattern indices in saveitpat are kept and
        ' rescored from zero.
        Array.Clear(saveitsingle, 0, saveitsingle.Length)

        guseprobability = 0.9

        GetProbMatches()
        GetProbTypical()
        GetProbStrong()
        AdjustForCommonDiseases()
        IdentifyMostLikelyCategories()
        GetProbBestCategory()
        ReduceForWeakMatches()
        GetProbExpectedInInquiry()
        GetProbDiscerned()
        GetProbIRCUniverse()
        ImproveLiverIfJaundice()
        ImproveBloodIfBleeding()
        AdjustForSevereSymptoms()
        GetProbTypicalMinus1()

        ' When gsuddenonset is set, AdjustForSuddenOnset runs here and runs again after
        ' AILisaDDXScan.
        If gsuddenonset Then
            AdjustForSuddenOnset()
        End If

        GetProbCancer()

        SortListByProbability()

        GetProbHighLevel()
        ProbAbdominal()
        ProbAnkleFootSymptoms()
        ProbBlood()
        ProbBrain()
        ProbBreastSymptoms()
        ProbChestSymptoms()
        ProbChildren()
        ProbDermatitis()
        ProbEyeVision()
        ProbHeartSymptoms()
        ProbInfection()
        ProbJointSymptoms()
        ProbKidney()
        ProbLiver()
        ProbNoseThroat()
        ProbPersonality()
        ProbPregnancy()
        ProbSexuaRep()
        ProbSleepSymps()
        ProbVoiceDisorders()
        ProbMissingSymptoms()
        AdjustForMatchesQuality()
        ProbBasedOnNearMatches()
        AdjustDivergence()
        GetProbNoHighFreqSymptoms()
        GetProbStrongMatches()
        CheckBestCategory()
        AdjustExpectInInquiry()
        ProbForCheckImplicitStrong()
        ProbCheckForCysts()
        DiscernFromInquiry()
        AdjustForRedundancy()
        AdjustDemyelination()
        AdjustCommonSenseStrong()
        AIBrain()

        ' The flag is reset before AICardiovascular so that a value left from an earlier run
        ' cannot suppress AIPulmonary below.
        gappearscardiovacular = False
        AICardiovascular()

        AINeurological()

        ' AIPulmonary is skipped whenever the cardiovascular step has set gappearscardiovacular.
        If gappearscardiovacular = False Then
            AIPulmonary()
        End If

        AIDermatitis()
        AIGastrointestinal()
        AIKidney()
        AILiver()
        AIDifferentialAbdPainFemaleChildBearingAge()
        AICommonSenseUnusualVaginalBleeding()
        GetProbLeastSymptom()
        CheckUnsualVaginalBleeding()
        AdjustForDistinctSymptoms()
        AdjustSpecialcaseFeverOnlyMatch()
        AdjustSpecialCaseNauseaOnlyMatch()

        AdjustSpecialCaseFeelingUnwellOnlyMatch()
        CheckShortListIntegrity()
        CheckIntegrityOfSelection()

        AdjustBasedOnThreeRelevantItems()
        AdjustForMoreLikelyMaleFemale()
        TotalEvaluationProb()
        RaionalizeProbs()
        GetProbHistory()
        I_AM_AWAKE = True
        I_AM_ABLE_TO_DO = True
        AILisaDDXScan()

        If gsuddenonset Then AdjustForSuddenOnset()

        AI_ElusiveScent()
        ImproveForHeartProblems()

        CheckIfOnlyRashMatched()
        FreeFormMatching()

        AdjustForOnlyOneElementUnmatched()
        GetProbStrongMatches()

        GetProbFirstElementMatched()

        SortListByProbability()
        I_AM = True
        I_AM_ABLE_TO_DO = True
        AIEspeciallyRelevant()

        AdjustIfNoIRCSatisfiesCompletely()
        ReduceIfInquiryHasRashPatternDoesnt()
        GetProbEspeciallyApplies()

        EstabilshConnection()
        RandomKeySelection()
        AdjustLowFrequency()
        AgeAdjustment()
        AIDE001()
        AdjustForRare()

        ReasoningInferHowWellPatternSatisfiesInquiry()
        AIDE002()
        AdjustForCountry()
        SpecificEspeciallyRules()
        RuleProcessorDecisionMaking()
        SortListByProbability()
        AIDifferentiaListConsideration()

        CheckIRCUniverseView()
        AdjustCommonSenseSympView()
        AdjustBasedOnSymps()
        Intuition001()
        ProbHighLevelPattern()
        AdjustExpeciallyRelevan02()
        RaionalizeProbs()
        AdjustForUnlikelySituation()

        UserAdjusment()
        SortListByProbability()

        ' A zero threshold is treated as 1 percent, so at least entries below 0.01 are dropped.
        If gminimumprobability = 0 Then
            gminimumprobability = 1
        End If

        Dim xxp As Single
        ' The setting is a percentage, so a value of 25 gives a cut-off of 0.25.
        xxp = gminimumprobability / 100

        Dim ptr1 As Integer = 1
        ' This walk relies on a zero slot to end the list. An entry zeroed here also becomes the
        ' point where the rescoring loop below stops.
        Do While saveitpat(ptr1) <> 0
            If saveitsingle(ptr1) < xxp Then
                saveitpat(ptr1) = 0
            End If
            ptr1 = ptr1 + 1
        Loop

        'I think the DX is NOT satisfiec but the cause of the current complaint
        ptr1 = 1

        Do While saveitpat(ptr1) <> 0


            Dim tmulti As Integer
            Dim piw As Short
            Dim dx As String
            ' The pattern's field "15" is split on commas. The loop then reads word() until an
            ' empty element and compares its count of matches with numberofwords. Matching is a
            ' case-insensitive substring search of goriginalinquiry. For example, "chest
            ' pain,cough" against the inquiry "Cough with chest pain" gives tmulti = 2, which sets
            ' P to 1 if numberofwords is 2.
            dx = GetFieldFromMain(elements(saveitpat(ptr1)), "15")

            If dx <> "" Then
                tmulti = 0
                dx = ParseUsingComma(dx)
                piw = 1
                Do While word(piw) <> ""
                    If InStr(UCase(goriginalinquiry), UCase(word(piw))) > 0 Then
                        tmulti = tmulti + 1
                    End If
                    piw = piw + 1
                Loop

                If tmulti = numberofwords Then
                    saveitsingle(ptr1) = 1
                End If

            End If

            ' Field "58" gets the same all-words test, so either field alone can lift the entry to
            ' 1.
            dx = GetFieldFromMain(elements(saveitpat(ptr1)), "58")

            If dx <> "" Then
                tmulti = 0
                dx = ParseUsingComma(dx)
                piw = 1
                Do While word(piw) <> ""
                    If InStr(UCase(goriginalinquiry), UCase(word(piw))) > 0 Then
                        tmulti = tmulti + 1
                    End If
                    piw = piw + 1
                Loop

                If tmulti = numberofwords Then
                    saveitsingle(ptr1) = 1
                End If

            End If

            ' a pattern may have 1 inquiry element,but contain more than 1 word.
            If saveitsingle(ptr1) < 1 Then
                ' A non-empty field "30" adds 0.1 only when the entry has not already reached 1.
                ' An overshoot is pulled back to 0.9, not 1; for example, 0.95 plus 0.1 gives
                ' 1.05, which becomes 0.9.
                dx = GetFieldFromMain(elements(saveitpat(ptr1)), "30")

                If dx <> "" Then
                    saveitsingle(ptr1) = saveitsingle(ptr1) + 0.1

                    If saveitsingle(ptr1) > 1 Then
                        saveitsingle(ptr1) = 0.9 'its ok, the pieces are there, there are two measures, this p() and the relevancy component.
                    End If
                End If

            End If

            ' This caps values that earlier routines pushed above 1.
            If saveitsingle(ptr1) > 1 Then
                saveitsingle(ptr1) = 1
            End If

            ' Any entry reached here that ended at zero or below is raised to 0.1, so every
            ' rescored entry ends above 0 and at most 1.
            If saveitsingle(ptr1) <= 0 Then
                saveitsingle(ptr1) = 0.1
            End If


            ptr1 = ptr1 + 1
        Loop

        ' The list is sorted again because entries lifted to 1 or raised to 0.1 change the order.
        SortListByProbability()

    End Sub

    Private Sub Analysis1_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Any assignment below that raises an error is skipped and the next line runs, so a very
        ' small window cannot stop the layout part-way with an exception.
        On Error Resume Next

        ' Text1 takes the width left over beside analyze and Button3, with a 60-pixel margin. For
        ' example, a form 1200 wide, with Text1.Left 10, Button3 100 and analyze 80, gives 1200 -
        ' 10 - 100 - 80 - 60 = 950. The two buttons then follow Text1 with 10-pixel gaps.
        Text1.Width = Width - Text1.Left - Button3.Width - analyze.Width - 60
        analyze.Left = Text1.Left + Text1.Width + 10
        Button3.Left = analyze.Left + analyze.Width + 10
        Button4.Left = Button3.Left
        Button1.Left = Button3.Left
        Button5.Left = Button3.Left
        Button6.Left = Button3.Left
        ' This width is Text1's width less 283.
        historytextbox.Width = Text1.Width - 355 + 72
        medicationsbox.Width = historytextbox.Width

        ListBox2.Left = Textabovelist.Left
        Frame6.Height = Height - Textabovelist.Bottom - 75
        text4.Width = (Me.Width - Frame6.Width) / 2
        text9.Width = Width - Frame6.Width - text4.Width - 50
        text9.Left = text4.Left + text4.Width

        ' Panel1 is placed 190 left of and 40 above the form's centre.
        Panel1.Left = Width / 2 - 190
        Panel1.Top = Height / 2 - 40

        ' Frame6's right edge lines up with Button3's right edge.
        Frame6.Left = Button3.Left + Button3.Width - Frame6.Width

        ' List2 to List7 are placed on top of List1 with the same size, so switching tabs shows
        ' each list in the same spot.
        List2.Left = List1.Left
        List3.Left = List1.Left
        List4.Left = List1.Left
        List5.Left = List1.Left
        List5.Left = List1.Left
        List6.Left = List1.Left
        List7.Left = List1.Left
        List2.Top = List1.Top
        List3.Top = List1.Top
        List4.Top = List1.Top
        List5.Top = List1.Top
        List6.Top = List1.Top
        List7.Top = List1.Top
        ListBox2.Top = Textabovelist.Bottom + 5

        ListBox2.Width = Textabovelist.Width
        ListBox2.Height = 200

        ' The list height keeps a 95-pixel margin inside Frame6.
        List1.Height = Frame6.Height - 95
        List2.Height = List1.Height
        List3.Height = List1.Height
        List4.Height = List1.Height
        List5.Height = List1.Height
        List6.Height = List1.Height
        List7.Height = List1.Height
        List2.Width = List1.Width
        List3.Width = List1.Width
        List4.Width = List1.Width
        List5.Width = List1.Width
        List6.Width = List1.Width
        List7.Width = List1.Width
        Label6.Left = text9.Left

        text4.Width = Width / 3 - 100
        text9.Width = Width - Frame6.Width - text4.Width - 170
        text9.Left = text4.Left + text4.Width
        VScrollBar1.Left = text9.Left + text9.Width

        text6.Width = text4.Width
        text10.Width = text9.Width
        text10.Left = text4.Left + text4.Width

        text8.Width = text4.Width
        text11.Width = text9.Width
        text11.Left = text4.Left + text4.Width

        Text13.Width = text4.Width
        text14.Width = text9.Width
        text14.Left = text4.Left + text4.Width

        text16.Width = text4.Width
        text17.Width = text9.Width
        text17.Left = text4.Left + text4.Width

        text19.Width = text4.Width
        text20.Width = text9.Width
        text20.Left = text4.Left + text4.Width

        Label9.Width = text4.Width
        Label11.Width = text9.Width
        Label11.Left = text4.Left + text4.Width

        Label13.Width = text4.Width
        Label14.Width = text9.Width
        Label14.Left = text4.Left + text4.Width

        Label40.Width = text4.Width
        Label41.Width = text9.Width
        Label41.Left = text4.Left + text4.Width

        Label44.Width = text4.Width
        Label45.Width = text9.Width
        Label45.Left = text4.Left + text4.Width

        Label7.Width = text4.Width
        Label19.Width = text9.Width
        Label19.Left = text4.Left + text4.Width

        Dim ui As Short
        ui = List1.Top + List1.Height


        ' ListBox1 covers the text3, text4 and text9 columns plus the scrollbar. It reaches down
        ' to 3 pixels past Button7's top.
        ListBox1.Left = text3.Left
        ListBox1.Top = text3.Top
        ListBox1.Width = text3.Width + text4.Width + text9.Width + VScrollBar1.Width
        ListBox1.Height = Button7.Top - text3.Top + 3

        Dim xx As Integer
        xx = Width - 1000

        ' Textabovelist is widened only when the form is wider than 1400. PictureBox1 stays
        ' right-aligned to it.
        If xx > 400 Then
            Textabovelist.Width = xx
            PictureBox1.Left = Textabovelist.Right - PictureBox1.Width
        End If

        SetNormalFrame5Properties()

        highlevelpattern.Width = Me.Width - 700

        Return
    End Sub

    Private Sub label18_Click(sender As Object, e As EventArgs) Handles label18.Click
        HideLists()
        ' This clears the guard flag that Check5_CheckedChanged tests before it acts.
        checkbox = 0
        List1.Visible = True
        label18.Visible = False
        label18b.Visible = True

        Return
    End Sub

    ''' <summary>
    ''' End stops the process at once after the setup file is saved. Form closing events and any
    ''' later code do not run.
    ''' </summary>
    Private Sub ExitFlag_Click(sender As Object, e As EventArgs) Handles ExitFlag.Click
        '    save the updated list
        SaveSetupFile()
        End
    End Sub

    Private Sub List1_Click(sender As Object, e As EventArgs) Handles List1.Click

        Return
    End Sub
    ''' <summary>
    ''' Returns every list tab to its hidden state: each list is hidden and each "b" label is
    ''' swapped back for its plain label. Callers then show one list and swap that one label pair.
    ''' List3, List6 and List7 have no label pair here.
    ''' </summary>
    Private Sub HideLists()
        List1.Visible = False
        List2.Visible = False
        List3.Visible = False
        List4.Visible = False
        List5.Visible = False
        List6.Visible = False
        List7.Visible = False
        label18b.Visible = False
        label18.Visible = True
        label25b.Visible = False
        label25.Visible = True
        label50b.Visible = False
        label50.Visible = True

        label23b.Visible = False
        label23.Visible = True
        label21b.Visible = False
        label21.Visible = True
        Return
    End Sub

    ''' <summary>
    ''' label25 selects List4.
    ''' </summary>
    Private Sub label25_Click(sender As Object, e As EventArgs) Handles label25.Click

        HideLists()
        List4.Visible = True
        label25.Visible = False
        label25b.Visible = True
        Return
    End Sub

    ''' <summary>
    ''' label23 selects List2.
    ''' </summary>
    Private Sub label23_Click(sender As Object, e As EventArgs) Handles label23.Click

        HideLists()
        List2.Visible = True
        label23.Visible = False
        label23b.Visible = True
        Return
    End Sub

    ''' <summary>
    ''' Needs a selected pattern. It hides the browser, shows the pattern's translated name, and
    ''' lists its matches through ShowMatches.
    ''' </summary>
    Private Sub labmatches_Click(sender As Object, e As EventArgs) Handles labmatches.Click

        If patternpointer = 0 Then Return

        If WebBrowser1.Visible Then
            WebBrowser1.Visible = False
        End If


        SetLabelColours()
        SetActiveLabelColours()

        Dim answer As String


        answer = illness(patternpointer)
        answer = TranslateDescription(answer)
        entryname.Text = answer

        ShowMatches(patternpointer)
        labmatches.Visible = False
        labmatches2.Visible = True
    End Sub

    ''' <summary>
    ''' Loads everything shown for the pattern at patternpointer: name, typical age, description,
    ''' advisory messages and an optional link. The result-label handlers call it after setting
    ''' patternpointer. It returns before the cursor changes if no pattern is selected.
    ''' </summary>
    Private Sub labdetails_Click(sender As Object, e As EventArgs) Handles labdetails.Click
        Dim display As String
        Dim description As String
        Dim str1 As String
        Dim answer As String
        Dim tabptr As Integer
        Dim t As String

        If patternpointer = 0 Then Return

        Cursor = Cursors.WaitCursor


        Text22.Text = ""
        nl = vbCrLf


        SetLabelColours()
        SetActiveLabelColours()
        LabURL1.Visible = False

        WebBrowserFullViewToolStripMenuItem.Enabled = False
        WebBrowserHalfViewToolStripMenuItem.Enabled = False
        HideWebBrowserToolStripMenuItem.Enabled = False

        WebBrowser1.Visible = False


        display = illness(patternpointer)
        display = TranslateDescription(display)
        entryname.Text = display
        Label1.Text = display
        labages.Text = ""

        Dim j As String
        ' When no typical age is given, a non-empty field "59" is taken as the pattern usually
        ' affecting children.
        j = GetTypicalAgeAtPresentation(patternpointer)

        If j <> "" Then
            labages.Text = "Typical age " & j
        End If

        If j = "" Then

            j = GetFieldFromMain(elements(patternpointer), "59")

            If j <> "" Then
                labages.Text = "Usually affects children"

            End If
        End If

        description = illdesc(patternpointer)
        description = TranslateDescription(description)


        Text22.Text = FormatForDisplayInTextField(description)

        Text22.Text = FormatViewSingleSpace(Text22.Text, vbTab)

        If gallowmessages Then

            ' Both history phrases are searched case-insensitively, and the second only when the
            ' first is absent. The text from the match onward, up to 3200 characters, goes to
            ' DecideIfShowMessage.
            tabptr = InStr(UCase(description), UCase("Only applies when patient history includes:"))

            If tabptr = 0 Then
                tabptr = InStr(UCase(description), UCase("May only apply when patient history includes:"))
            End If

            If tabptr > 0 Then
                str1 = Mid(description, tabptr, 3200)
                DecideIfShowMessage(str1)
            End If

            ' This search is case-sensitive, unlike the ones above. A description holding both
            ' kinds of text leads to two calls to DecideIfShowMessage.
            tabptr = InStr(description, "Advisory message:")

            If tabptr > 0 Then
                str1 = Mid(description, tabptr, 3200)
                DecideIfShowMessage(str1)
            End If

        End If
        labdetails2.Visible = True
        labdetails.Visible = False

        ' Only the text before the first comma of the translated field "54" is kept, so "abc, def"
        ' becomes "abc".
        t = GetFieldFromMain(elements(patternpointer), "54")
        t = TranslateDescription(t)

        tabptr = InStr(t, ",")

        If tabptr > 0 Then
            t = Mid(t, 1, tabptr - 1)

        End If

        t = Trim(t)

        If t <> "" Then

            ' The link and the browser menu items are offered only when a network is available.
            ' When the field is empty, gwebbrowseranalysis1infullmode keeps its earlier value.
            If My.Computer.Network.IsAvailable Then
                gwebbrowseranalysis1infullmode = True
                WebBrowserHalfViewToolStripMenuItem.Enabled = True

                HideWebBrowserToolStripMenuItem.Enabled = True

                WebBrowserFullViewToolStripMenuItem.Enabled = True
                LabURL1.Text = t

                LabURL1.Visible = True

                LabURL1.Font = New Font("Microsoft Sans Serif", 8.0F, FontStyle.Underline)
            Else
                gwebbrowseranalysis1infullmode = False
                WebBrowserHalfViewToolStripMenuItem.Enabled = False

                HideWebBrowserToolStripMenuItem.Enabled = False

                WebBrowserFullViewToolStripMenuItem.Enabled = False

            End If

        End If

        ' Command3 is enabled once a pattern's details are on show, so its handler has a
        ' patternpointer to work with.
        Command3.Enabled = True
        Cursor = Cursors.Default


    End Sub
    Private Sub Text22_TextChanged(sender As Object, e As EventArgs) Handles Text22.TextChanged

    End Sub

    ''' <summary>
    ''' Each of these result-label handlers maps its label to its own f1illnumber field. Any
    ''' medico-legal text is shown before the details load. A label with empty text does nothing.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        Dim r As String

        If Label11.Text = "" Then Return
        ResetColourToWhite2()


        patternpointer = f1illnumber7

        r = FindMedicoLegal(patternpointer)
        If r <> "" Then
            MsgBox(r)
        End If

        labdetails_Click(labdetails, New System.EventArgs())

        Return
    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click
        Dim answer As String

        If Label14.Text = "" Then Return

        ResetColourToWhite2()
        patternpointer = f1illnumber8
        answer = FindMedicoLegal(patternpointer)

        If answer <> "" Then
            MsgBox(answer)
        End If

        labdetails_Click(labdetails, New System.EventArgs())

        Return
    End Sub

    Private Sub Label41_Click(sender As Object, e As EventArgs) Handles Label41.Click
        Dim answer As String

        If Label41.Text = "" Then Return
        ResetColourToWhite2()



        patternpointer = f1illnumber9

        answer = FindMedicoLegal(patternpointer)

        If answer <> "" Then
            MsgBox(answer)
        End If
        labdetails_Click(labdetails, New System.EventArgs())

        Return
    End Sub

    Private Sub Label45_Click(sender As Object, e As EventArgs) Handles Label45.Click
        Dim answer As String

        If Label45.Text = "" Then Return

        ResetColourToWhite2()


        patternpointer = f1illnumber10

        answer = FindMedicoLegal(patternpointer)
        If answer <> "" Then
            MsgBox(answer)
        End If
        labdetails_Click(labdetails, New System.EventArgs())

        Return
    End Sub

    ''' <summary>
    ''' Label48, Label27 and Label19 have no Handles clause, so they run only if attached or called
    ''' elsewhere. Label48 keeps the current patternpointer. The other two skip the empty-text check
    ''' and the medico-legal lookup.
    ''' </summary>
    Private Sub Label48_Click(sender As Object, e As EventArgs)
        labdetails_Click(labdetails, New System.EventArgs())
        Return
    End Sub

    Private Sub Label27_Click(sender As Object, e As EventArgs)

        ResetColourToWhite2()

        patternpointer = f1illnumber12
        labdetails_Click(labdetails, New System.EventArgs())

        Return
    End Sub

    Private Sub Label19_Click(sender As Object, e As EventArgs)

        ResetColourToWhite2()

        patternpointer = f1illnumber13
        labdetails_Click(labdetails, New System.EventArgs())

        Return
    End Sub

    Private Sub Check5_CheckedChanged(sender As Object, e As EventArgs) Handles Check5.CheckedChanged

        ' The guard makes any nested call to this handler return at once while it changes Check3,
        ' because changing Checked raises the event synchronously.
        If checkbox = 1 Then Return
        checkbox = 1

        ' Elderly excludes child, baby and neonate. Unchecking clears only the elderly flag.
        If Check5.Checked Then
            gpatientisachild = False
            gpatientiselderly = True
            gpatientisababy = False
            gpatientisaneonate = False
            Check3.Checked = False
        End If
        If Check5.Checked = False Then
            gpatientiselderly = False
        End If

        checkbox = 0
        Return


    End Sub
    ''' <summary>
    ''' Despite its name, this handles label50 and selects List5.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles label50.Click

        HideLists()


        List5.Visible = True
        label50.Visible = False
        label50b.Visible = True
        Return
    End Sub

    ''' <summary>
    ''' Opens the disease entry form outside maintenance mode, but only once a pattern is selected.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click

        If patternpointer = 0 Then Return

        Cursor = Cursors.WaitCursor
        gmaintenancemode = False

        My.Forms.DiseaseEntry.Show()
        Cursor = Cursors.Default
        Return
    End Sub

    Private Sub List1_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles List1.SelectedIndexChanged

        ListClicked(List1.SelectedItem)


    End Sub

    Private Sub List3_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles List3.SelectedIndexChanged

        Cursor = Cursors.WaitCursor
        ListClicked(List3.SelectedItem)

        Cursor = Cursors.Default
        Return

    End Sub

    ''' <summary>
    ''' Records the picked history item, appends it to historytextbox, and lists the shortlisted
    ''' disorders whose history field mentions it.
    ''' </summary>
    Private Sub List2_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles List2.SelectedIndexChanged

        Dim i As Integer

        Cursor = Cursors.WaitCursor


        Dim answer As String = ""
        Dim value As Short
        Dim c As String
        Dim t As String

        c = List2.SelectedItem

        i = 1

        ' Takes the first empty slot; if no slot is empty, the item is not stored. Picking the
        ' same item twice stores it twice.
        Do While i <= UBound(savehistory) AndAlso savehistory(i) <> ""
            i = i + 1
        Loop

        If i <= UBound(savehistory) Then
            savehistory(i) = c
        End If

        ' Items are joined with commas. The stored and appended text is the untrimmed item, while
        ' matching below uses the trimmed text.
        If historytextbox.Text = "" Then

            historytextbox.Text = c
        Else
            historytextbox.Text = historytextbox.Text & "," & c

        End If

        c = Trim(c)


        Dim diag As String


        ' Slots 1 to gsavea1ptr - 1 are scanned. Field "28" is matched as a case-insensitive
        ' substring; for example, "diabetes" matches "Diabetes mellitus, obesity". The
        ' probabilities are not changed here; the message asks for a new run.
        For i = 1 To gsavea1ptr - 1

            value = saveitpat(i)

            diag = GetFieldFromMain(elements(value), "28")

            If diag <> "" Then

                diag = TranslateDescription(diag)

                If InStr(1, LCase(diag), LCase(c)) > 0 Then

                    t = illness(value)
                    t = TranslateDescription(t)

                    If answer = "" Then
                        answer = t

                    Else
                        answer = answer & "," & t

                    End If

                End If
            End If
        Next

        If answer <> "" Then

            t = "Run analysis again to obtain new P(). Disorders consistent with history (" & answer & ")"

            gmessageboxshown = True
            t = MsgBox(t)

            gmessageboxshown = False
        End If

        Cursor = Cursors.Default
        Return
    End Sub
End Class
