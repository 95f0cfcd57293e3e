' Part of the Analysis1 form that scores, lists and displays the illnesses under consideration.
' Several private passes walk saveitpat, a 1-based list of illness pattern numbers ended by a 0
' entry, and adjust the matching scores in saveitsingle, which is indexed by list position rather
' than by pattern number. When gtraceillnessname is set, each pass reports its change through
' TraceAlgorithmResults. BuildListBox1 shows the scores as they stand when it runs, so it has to
' be called again after a pass changes them. A list selection is parsed back to an illness name,
' sets patternpointer and opens the details view through labdetails_Click, while the menu handlers
' show fixed advice text or switch the form between its list, half-browser and full-browser
' layouts.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each menu handler of this kind only shows a fixed advice text in a message box and changes
    ''' no state.
    ''' </summary>
    Private Sub BreastCancerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BreastCancerToolStripMenuItem.Click
        MsgBox("Common: a spread to lymph nodes, bone, liver, lungs and brain.")
    End Sub

    Private Sub SymptomsOfCancerSpreadingToBonesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymptomsOfCancerSpreadingToBonesToolStripMenuItem.Click
        MsgBox("Common: a constant ache or pain in a bone. The pain can become worse during movement and can make it difficult to sleep at night.")

    End Sub

    Private Sub SymptomsOfCancerSpreadingToLiverToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymptomsOfCancerSpreadingToLiverToolStripMenuItem.Click
        MsgBox("Common: weight loss, tiredness, discomfort in the area of the liver (right side of the abdomen). A person may feel sick or lose appetite. Less common: jaundice. Raree: a swollen abdomen because of a build up of fluid.")

    End Sub

    Private Sub SymptomsOfCancerSpreadingToLungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymptomsOfCancerSpreadingToLungToolStripMenuItem.Click
        MsgBox("Common: shortness of breath or a dry cough. Less common: chest pain or a feeling of heaviness in the chest.")

    End Sub

    Private Sub SymptomsOfCancerSpreadingToBrainToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymptomsOfCancerSpreadingToBrainToolStripMenuItem.Click
        MsgBox("Common: a headache that doesn’t go away, nausea (feeling sick), vomiting. Headaches may be worse in the morning. Less common: changes in the part of the body controlled by that part of the brain. An arm or leg might become weaker or vision blurred. Rarer, sizures and confusion or a change in personality.")

    End Sub

    Private Sub CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem.Click
        MsgBox("Even after treatment such as chemotherapy, and when tests may appear the body is clear of cancer, some cancer cells can survive and begin to spread. Also find and read specific cancer entries in the database.")

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached to an event elsewhere. It shows the same
    ''' text as BladderCancerToolStripMenuItem_Click.
    ''' </summary>
    Private Sub BladderCancerToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        MsgBox("pelvic lymph nodes, abdominal lymph nodes, liver, lungs, bones")

    End Sub

    Private Sub SymptomsOfBladderCancerSpreadingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymptomsOfBladderCancerSpreadingToolStripMenuItem.Click
        MsgBox("shortness of breath, jaundice, stomach pain, bone pain, pelvic pain, appetite loss, unintentional weight loss")

    End Sub

    Private Sub SymptomsOfCancerSpreadingToPancreasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymptomsOfCancerSpreadingToPancreasToolStripMenuItem.Click
        MsgBox("digestive problems, jaundice caused by narrowing of the common bile duct, vomiting and weight loss caused by a blockage in the stomach or small bowel, pain in the abdomen and middle back.")

    End Sub

    Private Sub SymptomsOfCancerSpreadingToKidneyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymptomsOfCancerSpreadingToKidneyToolStripMenuItem.Click
        MsgBox("blood in urine, weight loss, Lump in the abdomen, pain in the lower back, fever, loss of appetite")

    End Sub

    Private Sub BladderCancerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BladderCancerToolStripMenuItem.Click
        MsgBox("pelvic lymph nodes, abdominal lymph nodes, liver, lungs, bones")

    End Sub

    Private Sub UterusCancerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UterusCancerToolStripMenuItem.Click
        MsgBox("in stage 2 to cervix, in stage 3 to the ovaries, fallopian tubes, vagina, or lymph nodes. The bladder or rectum lining is not affected. In stage 4 to the bladder, rectum, or organs such as the lungs.")

    End Sub

    ''' <summary>
    ''' Averages each listed illness's score with guseprobability when the patient context suggests
    ''' cancer and the illness's pattern or common causes mention cancer or a related risk word.
    ''' </summary>
    Private Sub GetProbCancer()
        '******************************************************************************************
        'This sub will examine common illness causes to look for cancer.
        '******************************************************************************************

        Dim Length1 As Integer
        ' A Boolean starts False, so the pass goes ahead only when ganalysis1especially exactly
        ' equals one of the five context values tested below.
        Dim gcancerpatient11 As Boolean
        Dim pp As Integer
        Dim commoncause As String

        'logic will be done according to the illness name and the patients situation.

        If (ganalysis1especially = "cancer") Then
            gcancerpatient11 = True
        End If
        If (ganalysis1especially = "gay male") Then
            gcancerpatient11 = True
        End If
        If (ganalysis1especially = "reduced immunity") Then
            gcancerpatient11 = True
        End If
        If (ganalysis1especially = "chemotherapy") Then
            gcancerpatient11 = True
        End If
        If (ganalysis1especially = "AIDS/HIV") Then
            gcancerpatient11 = True
        End If

        If (gcancerpatient11 = True) Then

            GoTo OKG1

        End If

        ' Reached when no context value matched, which skips the whole pass and leaves every score
        ' unchanged.
        GoTo DoneCancer

OKG1:

        pp = 1
dd56G:

        ' A 0 in saveitpat marks the end of the list, so scanning stops at the first empty slot.
        If (saveitpat(pp) = 0) Then

            'We are through with illnesses to process.

            GoTo DoneCancer
        End If


        ' The translated pattern is checked first. Only when it lacks "CANCER" are the common
        ' causes tried, and each later word is tested only while Length1 is still 0, so the first
        ' hit wins.
        Length1 = InStr(gxlatedpattern(saveitpat(pp)), "CANCER")
        If (Length1 = 0) Then
            commoncause = TranslateDescription(commoncauses(saveitpat(pp)))
            commoncause = UCase(commoncause)

            'Look at common cancer causes.

            Length1 = InStr(commoncause, "CANCER")
            If (Length1 = 0) Then

                Length1 = InStr(commoncause, "HIV")
            End If
            If (Length1 = 0) Then

                Length1 = InStr(commoncause, "CHEMOTHERAPY")
            End If
            If (Length1 = 0) Then

                Length1 = InStr(commoncause, "HOMOSEXUAL")
            End If
            If (Length1 = 0) Then

                Length1 = InStr(commoncause, "GAY MALE")
            End If
            If (Length1 = 0) Then

                Length1 = InStr(commoncause, "DRUG USER")
            End If

        End If

        ' An illness that matched is pulled halfway toward guseprobability. For example, a score
        ' of 0.4 with guseprobability 0.8 becomes (0.4 + 0.8) / 2 = 0.6, and a score above
        ' guseprobability is lowered.
        If (Length1 > 0) Then
            'We found a match to a cancer word in the pattern.

            saveitsingle(pp) = (saveitsingle(pp) + guseprobability) / 2

            If (gtraceillnessname <> "") Then
                ' The trace call receives the list position pp, not the pattern number in
                ' saveitpat(pp).
                Call TraceAlgorithmResults(pp, "MPCAN reduced immunity symptoms", saveitsingle(pp), "")
            End If
        End If

DoneAnalysis1202:
        pp = pp + 1
        GoTo dd56G

DoneCancer:

    End Sub

    ''' <summary>
    ''' Toggles between the list box and the label-and-scrollbar view. Each branch sets every one of
    ''' the five controls, so the two views never show together.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If ListBox1.Visible = True Then
            ListBox1.Visible = False
            Label2.Visible = True
            Label7.Visible = True
            Label19.Visible = True
            VScrollBar1.Visible = True
        Else
            ListBox1.Visible = True
            Label2.Visible = False
            Label7.Visible = False
            Label19.Visible = False
            VScrollBar1.Visible = False

        End If

    End Sub


    ''' <summary>
    ''' Rebuilds ListBox1 with one line per entry in saveitpat. Each line holds a 3-character
    ''' percent, the translated illness name and the lower-cased translated pattern in brackets.
    ''' </summary>
    Public Sub BuildListBox1()
        Dim ListBox1Entry As String
        Dim Percent As String
        Dim VarLength As Integer
        Dim Length1 As Integer
        Dim pp As Integer

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        'Rebuild the listbox with new percents.

        ListBox1.Items.Clear()

        pp = 1
dd56H:

        If (saveitpat(pp) = 0) Then

            'We are through with illnesses to process.

            GoTo DoneProcessOpts4
        End If

        ' Scores are fractions, so multiplying by 100 gives a percent. A score of 0.456 gives
        ' "45.6" and a score of 1 gives "100".
        Percent = CStr(saveitsingle(pp) * 100)

        Percent = Trim(Percent)

        VarLength = Len(Percent)

        ' Left padding makes a 1- or 2-character percent three characters wide. This keeps the
        ' Substring(0, 3) below in range; "5" becomes "  5" and "45" becomes " 45".
        If (VarLength = 1) Then

            Percent = "  " & Percent
        Else


        End If

        If (VarLength = 2) Then
            Percent = " " & Percent
        End If


        ' Keeps the first three characters. "45.6" gives "45." and "4.5" stays "4.5".
        ListBox1Entry = Percent.Substring(0, 3)
        ' A trailing decimal point is replaced by a space, so "45." is shown as "45 ".
        If (Microsoft.VisualBasic.Right(ListBox1Entry, 1) = ".") Then
            ListBox1Entry = Microsoft.VisualBasic.Mid(ListBox1Entry, 1, 2) & " "


        End If
        ' This second padding only acts if the entry were shorter than three characters. After the
        ' steps above it already has three, so the following Substring keeps it unchanged.
        VarLength = Len(ListBox1Entry)

        If (VarLength = 1) Then

            ListBox1Entry = "  " & ListBox1Entry
        Else


        End If

        If (VarLength = 2) Then
            ListBox1Entry = " " & ListBox1Entry
        End If
        ListBox1Entry = ListBox1Entry.Substring(0, 3)

        ListBox1Entry = ListBox1Entry & " " & TranslateDescription(illness(saveitpat(pp)))

        ' An illness description containing Chr(8) followed by "BS" gets its pattern tagged
        ' "(hist)"; any other description gets two spaces instead. The selection handlers cut at
        ' "[" to strip this suffix.
        Length1 = InStr(illdesc(saveitpat(pp)), Chr(8) & "BS")
        If (Length1 > 0) Then

            ListBox1Entry = ListBox1Entry & " [ (hist) " & LCase(gxlatedpattern(saveitpat(pp))) & "]"
        End If

        If (Length1 = 0) Then

            ListBox1Entry = ListBox1Entry & " [  " & LCase(gxlatedpattern(saveitpat(pp))) & "]"
        End If

        'Add the entry to the list box.

        ListBox1.Items.Add(ListBox1Entry)


DoneProcessOpts:
        pp = pp + 1
        GoTo dd56H

DoneProcessOpts4:

        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub


    End Sub

    ''' <summary>
    ''' Has no Handles clause. It turns the selected line back into an illness name and looks it up
    ''' in the current list.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim Length1 As Integer
        Dim lbselection As String
        Dim pp As Integer
        Dim gotit As Boolean


        lbselection = UCase(ListBox1.SelectedItem)

        ' Drops everything up to the first space, which is meant to remove the percent. For "45
        ' FLU [  COUGH]" the text becomes " FLU [  COUGH]".
        Length1 = InStr(lbselection, " ")
        If (Length1 > 0) Then

            lbselection = Microsoft.VisualBasic.Mid(lbselection, Length1 + 1, 3200)
        End If

        ' Cuts the bracketed pattern off, so after Trim only the upper-cased translated name is
        ' left for comparison.
        Length1 = InStr(lbselection, "[")
        If (Length1 > 0) Then

            lbselection = Microsoft.VisualBasic.Mid(lbselection, 1, Length1 - 1)
        End If

        Length1 = InStr(lbselection, "[ (hist) ")
        If (Length1 > 0) Then

            lbselection = Microsoft.VisualBasic.Mid(lbselection, Length1 + 1, 3200)
        End If

        lbselection = Trim(lbselection)

        'The user made a selection from the list box. Set the pattern.

        pp = 1
        gotit = False
10:     If (saveitpat(pp) <> 0 And Not gotit) Then
            ' Names are compared after the same translation and upper-casing used when the list
            ' was built. The first match sets patternpointer, and if nothing matches,
            ' patternpointer keeps its previous value.
            If (UCase(TranslateDescription(illness(saveitpat(pp)))) = lbselection) Then
                gotit = True
                patternpointer = saveitpat(pp)

            End If
            pp = pp + 1
            GoTo 10
        End If

        WebBrowser1.Visible = False
        ' The browser is hidden before the details handler runs for whichever pattern
        ' patternpointer now holds.
        labdetails_Click(labdetails, New EventArgs)

    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    ''' <summary>
    ''' Acts only while WebBrowser1 is visible. It stretches Frame5 and the browser over most of the
    ''' form and hides the disorder fields, buttons, list and labels.
    ''' </summary>
    Private Sub WebBrowserFullViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebBrowserFullViewToolStripMenuItem.Click
        'Do full view of the web.

        If WebBrowser1.Visible = True Then
            ' The frame's position and size come from the form's own Top, Height and Width, so
            ' they follow the current size of the form.
            Frame5.Top = Top + 25
            Frame5.Height = Height - 70

            Frame5.Width = Width - 40

            WebBrowser1.Top = Frame5.Top + 15

            WebBrowser1.Left = Frame5.Left
            WebBrowser1.Height = Frame5.Height - 10
            WebBrowser1.Width = Frame5.Width - 5
            HideDisorderFields()
            Button5.Visible = False
            Button6.Visible = False
            Button7.Visible = False
            Label31.Visible = False

            medicationsbox.visible = False
            LabURL1.Visible = False

            ' Records full mode in a flag that is visible beyond this method. The half-view and
            ' hide handlers set it back to False.
            gwebbrowseranalysis1infullmode = True

            ' Enables the two menu items that undo full view.
            WebBrowserHalfViewToolStripMenuItem.Enabled = True
            HideWebBrowserToolStripMenuItem.Enabled = True

            gwebbrowseranalysis1infullmode = True
            Label2.Visible = False
            Label7.Visible = False
            Label19.Visible = False

            ListBox1.Visible = False
            VScrollBar1.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Restores the normal frame layout and the controls hidden by full view, shows the browser and
    ''' the labels, and hides the list box.
    ''' </summary>
    Private Sub WebBrowserHalfViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebBrowserHalfViewToolStripMenuItem.Click
        SetNormalFrame5Properties()
        MakeDisorderFieldsVisible()

        Button5.Visible = True
        Button6.Visible = True
        Button7.Visible = True
        Label31.Visible = True
        gwebbrowseranalysis1infullmode = False

        medicationsbox.Visible = True

        WebBrowser1.Visible = True
        Label2.Visible = True
        Label7.Visible = True
        Label19.Visible = True

        VScrollBar1.Visible = True

        ListBox1.Visible = False

    End Sub

    ''' <summary>
    ''' Restores the same controls as half view but hides the browser. It leaves Label2, Label7,
    ''' Label19, the list box and the scrollbar as they were.
    ''' </summary>
    Private Sub HideWebBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideWebBrowserToolStripMenuItem.Click
        SetNormalFrame5Properties()
        MakeDisorderFieldsVisible()


        Button5.Visible = True
        Button6.Visible = True
        Button7.Visible = True
        Label31.Visible = True

        gwebbrowseranalysis1infullmode = False

        medicationsbox.Visible = True

        WebBrowser1.Visible = False
    End Sub

    ''' <summary>
    ''' For each of the first nine listed illnesses, reads the illness's consider-further text and
    ''' moves toward 0.5 the score of any later listed illness named in that text. Each illness is
    ''' adjusted at most once.
    ''' </summary>
    Private Sub AIDifferentiaListConsideration()
        'This sub will deal with the list of illnesses to consider further.
        '****************************************************************************************

        Dim Length1 As Integer
        Dim illplace As Integer
        Dim chkplace As Integer
        Dim pp As Integer
        Dim ecapt As String
        Dim aa9 As String
        Dim chkname As String
        Dim testname As String
        Dim tempmunge As String
        Dim dontadd As Boolean
        ' Holds the upper-cased translated names already handled, filled from index 1. The first
        ' empty slot ends the duplicate scan.
        Dim testexist(1000) As String
        Dim mungeanother As String
        Dim ii As Integer
        Dim semical As String

        'first, reduce by 1/2 for each illness on the list of illnesses to get evaluated.

        Dim HoldSaveitPat As Integer 'the current pattern
        Dim HoldSavePlace As Integer 'Where we found it
        Dim HoldSaveForwrd As Integer 'The current place to look at each pattern.
        Dim Temptname As String

        illplace = 1

        'Create a list of current list of titles.

        HoldSavePlace = 1
        ' Stops at the list end or after position 9, so at most nine illnesses act as sources.
        Do While saveitpat(HoldSavePlace) <> 0 And HoldSavePlace < 10

            'get the Translated name of the illness to look for.

            chkname = elements(saveitpat(HoldSavePlace))

            ' The field marked by Chr(2) followed by "27" inside elements() holds the
            ' consider-further text. An illness without this marker is skipped, and it is not
            ' recorded in testexist.
            semical = Chr(2) & "27"

            Length1 = InStr(1, chkname, semical)

            If Length1 > 0 Then

                'Get the patient translated version of the name of the illness.


                chkname = Microsoft.VisualBasic.Mid(chkname, Length1 + 3, 60000)

                Length1 = InStr(chkname, Chr(2))
                If (Length1 > 0) Then

                    chkname = Microsoft.VisualBasic.Mid(chkname, 1, Length1 - 1)
                End If

                chkname = UCase(chkname)
                chkname = Trim(chkname)
                ' Only the text before the first period is kept, and it is limited to 300
                ' characters before translation.
                Length1 = InStr(chkname, ".")

                If (Length1 > 0) Then

                    chkname = Microsoft.VisualBasic.Mid(chkname, 1, Length1 - 1)
                End If

                If ((Len(chkname)) > 300) Then
                    chkname = Microsoft.VisualBasic.Mid(chkname, 1, 300)
                End If
                chkname = TranslateDescription(chkname)
                chkname = UCase(chkname)
                'We have the pattern translated version of the parse.

                ecapt = illness(saveitpat(HoldSavePlace))
                ecapt = TranslateDescription(ecapt)
                ecapt = UCase(ecapt)
                ' The source illness is recorded first, so later entries with the same translated
                ' name are never adjusted by this pass.
                testexist(illplace) = ecapt

                illplace = illplace + 1

                'We have the name of the illness to see if it has already been selected.

                HoldSaveForwrd = HoldSavePlace + 1
                ' Only illnesses after the source in the list are candidates for adjustment.
                Do While saveitpat(HoldSaveForwrd) <> 0

                    'Get the translated version of the ForWrd illness.

                    testname = illness(saveitpat(HoldSaveForwrd))
                    testname = TranslateDescription(testname)
                    testname = UCase(testname)

                    'Make sure this text is nto already in the ovviously chosen list.

                    dontadd = True
                    ' Despite its name, dontadd ends False when the candidate's name is already in
                    ' testexist, and such a candidate is skipped.
                    ii = 1
                    Do While testexist(ii) <> ""

                        If (testname = testexist(ii)) Then

                            dontadd = False
                        End If
                        ii = ii + 1
                    Loop
                    If (dontadd = False) Then

                        GoTo nextHoldSaveForwrd3
                    End If

                    ' A candidate counts as listed when its translated name occurs anywhere inside
                    ' the source's consider-further text.
                    Length1 = InStr(chkname, testname)
                    ' The new score is (old + 0.5) / 2 and is written only when it stays below the
                    ' source's score. For example, 0.3 becomes 0.4 under a source at 0.6, but not
                    ' under a source at 0.35.
                    If Length1 > 0 Then

                        'We found the name of another possibility of the current illness being examined  in
                        'the list of this one being examined, in the list of consider further.

                        'We now increase the possibility of the HoldSaveForwrded illness according to the current illnesses percentage value.

                        If CSng((saveitsingle(HoldSaveForwrd) + 0.5) / 2) < saveitsingle(HoldSavePlace) Then

                            'We are only interested in increasing our assessment if the new assessment would be greater

                            saveitsingle(HoldSaveForwrd) = (saveitsingle(HoldSaveForwrd) + 0.5) / 2

                            If gtraceillnessname <> "" Then

                                'We are tracing this illness, notify the user.

                                mungeanother = "AIDDX adjustment, on differential diagnosis list of " & ecapt
                                Call TraceAlgorithmResults(HoldSaveForwrd, mungeanother, saveitsingle(HoldSaveForwrd), "")
                            End If
                            ' The adjusted candidate is added to testexist so that a later source
                            ' cannot adjust it again.
                            testexist(illplace) = testname
                            illplace = illplace + 1
                        End If


                    End If

nextHoldSaveForwrd3:
                    HoldSaveForwrd = HoldSaveForwrd + 1
                Loop
            End If

            HoldSavePlace = HoldSavePlace + 1
        Loop

        Exit Sub

    End Sub

    ''' <summary>
    ''' Moves an illness's score halfway toward 1 when any inquiry token begins the first presenting
    ''' symptom of that illness.
    ''' </summary>
    Private Sub GetProbFirstElementMatched()
        'If the first element in the saveitpat we currently have
        'is the same as the first element of the presenting symptoms listed in the
        'original ILLPATNT1 it gets a bonus.

        Dim Length1 As Integer
        Dim ss As Integer
        Dim pp As Integer
        Dim firstelem As String
        Dim chkfirstelem As Boolean

        pp = 1
jj2:
        If (saveitpat(pp) = 0) Then

            'We are through with illnesses to process.

            Exit Sub
        End If

        chkfirstelem = False

        'In the input usual data, the first element is followed up to the first comma.

        firstelem = gusualpresentingsymptoms(saveitpat(pp))
        ' The first symptom is the text before the first comma of gusualpresentingsymptoms,
        ' trimmed and upper-cased. Without a comma the whole text is used.
        Length1 = InStr(firstelem, ",")
        If (Length1 > 0) Then

            'Remove stuff after the first comma.
            firstelem = Microsoft.VisualBasic.Mid(firstelem, 1, Length1 - 1)
        End If

        firstelem = Trim(firstelem)

        firstelem = UCase(firstelem)

        'Now look at the list of inqurey words to see if this pattern is contained in it.

        ss = 1
BeginCycle2:
        ' temparrayinquiry is read from index 1 up to its first empty entry. Every token is
        ' checked even after a match is found.
        If temparrayinquiry(ss) <> "" Then


            'If the first element of the pattern is the same as the first
            'element of the translated original entry (gusualpresentingsymptoms), then

            Length1 = InStr(firstelem, UCase(temparrayinquiry(ss)))

            'If length1=1 then it is the first element in the pattern.

            If (Length1 = 1) Then
                chkfirstelem = True

            End If

            ss = ss + 1

            GoTo BeginCycle2
        End If
        If (chkfirstelem = True) Then

            ' A match averages the score with 1. For example, 0.4 becomes 0.7 and 0.9 becomes
            ' 0.95, so a score that started at or below 1 stays at or below 1.
            saveitsingle(pp) = (saveitsingle(pp) + 1) / 2
            If (gtraceillnessname <> "") Then

                Call TraceAlgorithmResults(pp, "AIELE First element in pattern is part of the inquiry, improving", saveitsingle(pp), "")
            End If
        End If
DoneAnalysis30:
        pp = pp + 1
        GoTo jj2

    End Sub


    Private Sub medicationsbox_TextChanged(sender As Object, e As EventArgs) Handles medicationsbox.TextChanged

    End Sub

    ''' <summary>
    ''' Adds 0.1, 0.2 or 0.3 to each listed illness's score by how many inquiry tokens appear in its
    ''' description, common causes and field-28 name. This happens only when the form holds some
    ''' patient context.
    ''' </summary>
    Private Sub TotalEvaluationProb()
        'If the total illness name is part of the patients total evaluation
        '****************************************************************************************
        Dim Length1 As Integer
        Dim pp As Integer
        Dim pp20 As Integer
        Dim currentcount As Integer
        Dim incamount As Single
        Dim dosmall As Boolean
        Dim Testname As String
        Dim mungeillname As String
        Dim mungecause As String
        Dim mungehByV20 As String

        'Get information about the subject illness.

        'Collect data about the illness.

        On Error GoTo donednewchk

        ' The pass runs only if at least one of the medications, history, text-above-list or age
        ' boxes is non-empty.
        dosmall = False
        If (medicationsbox.Text <> "") Then

            dosmall = True
        End If
        If (historytextbox.Text <> "") Then

            dosmall = True
        End If
        If (Textabovelist.Text <> "") Then

            dosmall = True
        End If

        If (patrealage.Text <> "") Then

            dosmall = True
        End If


        If (dosmall = True) Then

            pp = 1
dd57:

            If (saveitpat(pp) = 0) Then

                'We are through with illnesses to process.

                GoTo Donednewchk
            End If

            currentcount = 0

            'Get the data about the illness.

            mungehByV20 = Microsoft.VisualBasic.Left(illdesc(saveitpat(pp)), 200)
            mungehByV20 = TranslateDescription(mungehByV20)

            Testname = elements(saveitpat(pp))
            mungecause = Microsoft.VisualBasic.Left((commoncauses(saveitpat(pp))), 200)
            mungecause = TranslateDescription(mungecause)

            mungeillname = TranslateDescription(GetFieldFromMain(elements(saveitpat(pp)), "28"))
            mungeillname = TranslateDescription(mungeillname)

            'For each token entered check to see if it matches
            'something in the current illness's data.


            Length1 = 0
            pp20 = 1

            ' Each token can add up to three hits, one for each text it appears in, and matching
            ' ignores case. Two tokens both found in all three texts give 6 hits.
            Do While temparrayinquiry(pp20) <> ""
                If InStr(UCase(mungecause), UCase(temparrayinquiry(pp20))) > 0 Then

                    Length1 = Length1 + 1
                End If
                If InStr(UCase(mungeillname), UCase(temparrayinquiry(pp20))) > 0 Then

                    Length1 = Length1 + 1
                End If
                If InStr(UCase(mungehByV20), UCase(temparrayinquiry(pp20))) > 0 Then

                    Length1 = Length1 + 1
                End If
                pp20 = pp20 + 1
            Loop

            If Length1 > 0 Then

                'Give it the appropriate raise in probability because of name in total patient evaluation.

                Dim incamount1 As Single

                ' One hit adds 0.1, two hits add 0.2, and three or more add 0.3. The amount is
                ' added directly rather than averaged, so 0.5 with two hits becomes 0.7.
                incamount1 = 0.1
                If Length1 > 1 Then incamount1 = 0.2
                If Length1 > 2 Then incamount1 = 0.3

                ' For each match add .1 to the probability, to a maximum of 0.3.

                saveitsingle(pp) = saveitsingle(pp) + incamount1
                If (gtraceillnessname <> "") Then

                    Call TraceAlgorithmResults(pp, "AITOT A total view adjustment", saveitsingle(pp), "")
                End If

            End If

nextpp3425:
            pp = pp + 1
            GoTo dd57

        End If
Donednewchk:

    End Sub

    Private Sub instructions_Click(sender As Object, e As EventArgs) Handles instructions.Click

    End Sub

    ''' <summary>
    ''' Returns the Medical-Legal Pitfalls text from diagnosis(ptr) with a heading added. When no
    ''' heading is found, or an error occurs, the return value is left unset, and callers test it
    ''' against an empty string.
    ''' </summary>
    Private Function FindMedicoLegal(ptr As Integer) As String
        Dim Length1 As Integer
        Dim Length2 As Integer
        Dim Mungevar As String

        On Error GoTo FindLegalPit1

        Mungevar = diagnosis(ptr)

        'Find the legal pitfalls subject.

        Mungevar = RemoveCRLF(Mungevar)


        ' Accepts either heading spelling. The second search runs only when the first finds
        ' nothing, so at most one of Length1 and Length2 is non-zero.
        Length1 = InStr(UCase(Mungevar), "MEDICO-LEGAL PITFALLS")
        If Length1 = 0 Then Length2 = InStr(UCase(Mungevar), "MEDICAL-LEGAL PITFALLS")

        If (Length1 > 0) Or (Length2 > 0) Then
            ' The offsets 21 and 22 are the lengths of the two heading strings, so the text starts
            ' right after the matched heading.
            If Length1 > 0 Then Mungevar = Microsoft.VisualBasic.Mid(Mungevar, Length1 + 21)
            If Length2 > 0 Then Mungevar = Microsoft.VisualBasic.Mid(Mungevar, Length2 + 22)

            Mungevar = RemoveCRLFf(Mungevar)

            Mungevar = Trim(Mungevar)

            Length1 = InStr(Mungevar, Chr(9))

            ' Removes tab characters one at a time while the text begins with one.
            Do Until Length1 <> 1

                Mungevar = Microsoft.VisualBasic.Mid(Mungevar, 2)
                Length1 = InStr(Mungevar, Chr(9))

            Loop

            Mungevar = TranslateDescription(Mungevar)
            Mungevar = "Medical-Legal Pitfalls:  " & Mungevar

            FindMedicoLegal = Mungevar

        End If

FindLegalPit1:

    End Function

    ''' <summary>
    ''' Points patternpointer at f1illnumber11 and then runs the matches view for it.
    ''' </summary>
    Private Sub Label2_Click_1(sender As Object, e As EventArgs) Handles Label2.Click
        'Set the pattern pointer.

        patternpointer = f1illnumber11
        labmatches_Click(labmatches, New EventArgs)
    End Sub


    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    ''' <summary>
    ''' When Label19 shows text, it resets the colours, selects f1illnumber11 and shows that
    ''' illness's medico-legal pitfalls if it has any, then opens the details view.
    ''' </summary>
    Private Sub Label19_Click_1(sender As Object, e As EventArgs) Handles Label19.Click
        Dim hh As String
        Dim mungey As String
        If (Label19.Text <> "") Then

            ResetColourToWhite2()
            patternpointer = f1illnumber11

            hh = FindMedicoLegal(patternpointer)
            If hh <> "" Then MsgBox(hh)
            labdetails_Click(labdetails, New EventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Handles list selection. It skips any leading pad spaces before the percent, then extracts
    ''' the illness name and looks it up in the current list.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        'A selection was made from other illnesses to consider.

        Dim hreturnptr As Int16
        Dim mungehByV20 As String
        Dim Length1 As Integer
        Dim Length As Integer
        Dim lbselection As String
        Dim pp As Integer
        Dim gotit As Boolean

        lbselection = UCase(ListBox1.SelectedItem)

        'Everything after the first blank is translated name of the 
        'illness.

        Length = 1
        ' The scan looks for the first digit among the first 199 characters. For "  5 FLU [
        ' COUGH]" it stops at position 3, giving "5 FLU [  COUGH]".
        gotit = False
11:     If (gotit = False And Length < 200) Then

            'Get the translated version of the selected list of items.

            If (Mid(lbselection, Length, 1) = "0") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "1") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "2") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "3") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "4") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "5") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "6") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "7") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "8") Then

                gotit = True
            End If
            If (Mid(lbselection, Length, 1) = "9") Then

                gotit = True
            End If
            If (gotit = False) Then

                Length = Length + 1
            End If

            GoTo 11
        End If

        lbselection = Microsoft.VisualBasic.Mid(lbselection, Length, 32000)


        ' Removing the percent and the bracketed pattern leaves "FLU" in the example above.
        Length1 = InStr(lbselection, " ")
        If (Length1 > 0) Then

            lbselection = Microsoft.VisualBasic.Mid(lbselection, Length1 + 1, 3200)
        End If

        Length1 = InStr(lbselection, "[")
        If (Length1 > 0) Then

            lbselection = Microsoft.VisualBasic.Mid(lbselection, 1, Length1 - 1)
        End If

        Length1 = InStr(lbselection, "[ (hist) ")
        If (Length1 > 0) Then

            lbselection = Microsoft.VisualBasic.Mid(lbselection, Length1 + 1, 3200)
        End If

        lbselection = Trim(lbselection)

        'The user made a selection from the list box. Set the pattern.

        pp = 1
        gotit = False
10:     If (saveitpat(pp) <> 0 And Not gotit) Then
            ' The first illness whose translated, upper-cased name equals the selection becomes
            ' patternpointer. When nothing matches, the earlier pointer is kept.
            If (UCase(TranslateDescription(illness(saveitpat(pp)))) = lbselection) Then
                gotit = True
                patternpointer = saveitpat(pp)

            End If
            pp = pp + 1
            GoTo 10
        End If

        WebBrowser1.Visible = False
        labdetails_Click(labdetails, New EventArgs)

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Turns the scrollbar position into a 1-based starting index for ShowShortList. A value of 0
    ''' starts at 1 and a value of 5 starts at 6.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar1.Scroll
        'Manage the scroll bar.

        Dim vscroll1 As Integer
        Dim startat As Integer

        vscroll1 = VScrollBar1.Value
        startat = 1
        ' When vscroll1flag is 1, this one scroll event is ignored and the flag is cleared,
        ' leaving gbeginat unchanged.
        If vscroll1flag = 1 Then vscroll1flag = 0 : Exit Sub
        ' Values of 32000 or more fall back to starting at 1.
        If vscroll1 < 32000 Then
            startat = vscroll1 + 1
        End If
        gbeginat = startat
        ShowShortList()

    End Sub

End Class
