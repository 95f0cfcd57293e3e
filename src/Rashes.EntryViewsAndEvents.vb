Partial Friend Class Rashes
    Inherits System.Windows.Forms.Form

    Private Sub widespread_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles widespread.CheckStateChanged
    End Sub
    Private Sub HScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll
        ' The brackets let the keyword Type serve as a local variable name.
        Dim [Type] As System.Windows.Forms.ScrollEventType = eventArgs.Type
        ' Only the final EndScroll event moves to a new picture, so dragging the thumb does not
        ' load a picture at every step.
        If [Type] = System.Windows.Forms.ScrollEventType.EndScroll Then
            ' The position comes from the event's NewValue, and HScroll1_Change shows slot
            ' NewValue + 1, so releasing the thumb at position 2 shows gpicturearray(3).
            HScroll1_Change(eventArgs.NewValue)
        End If
    End Sub
    Private Sub Rashes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub enlarging_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enlarging.CheckedChanged

    End Sub

    Private Sub DistributionIsKeyToDiagnosisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistributionIsKeyToDiagnosisToolStripMenuItem.Click
        ' MsgBox blocks until it is dismissed; this menu item needs no picked entry and does not
        ' touch patternpointer.
        MsgBox("A rash may be relatively indistinct but its distribution can help make a diagnosis. Consider a child with recent fever who has a papulovesicular rash confined to the cheeks, outer arms, buttocks and lower legs. This is called Gianotti-Crosti syndrome and is simply a post viral exanthem.")
    End Sub

    Private Sub mnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnHelp.Click

    End Sub

    ''' <summary>
    ''' Finds the illness whose translated description equals the trimmed name. Shows its first
    ''' stored picture and then opens its details. If no illness matches, only the cursor is
    ''' restored, and the picture stays hidden.
    ''' </summary>
    Private Sub ShowEntry(ByVal entryname As String)
        ' pointer is declared without a value and so starts at 0, the not-found mark the search
        ' loop below tests.
        Dim pointer As Short
        Dim i As Short
        Dim temp As String
        Dim searchName As String

        ' Both ways out of this method, the not-found exit and the normal end, put the default
        ' cursor back.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' A failing step falls through to the next one, so the cursor is still reset at the end.
        On Error Resume Next
        ' The picture is hidden and the scroll bar set to 0 before the search, so a failed search
        ' leaves no picture of the last entry on show, and a found entry starts at position 0,
        ' which HScroll1_Change maps to gpicturearray(1).
        Picturemain.Visible = False
        HScroll1.Value = 0

        temp = entryname
        temp = Trim(temp)
        ' Trimming lets a name with stray spaces, such as one cut from a list line, still match;
        ' otherwise the whole translated description must equal it.
        searchName = temp

        ' The search starts at index 1 and stops at the first empty name or the first match. A
        ' pointer of 0 means not found.
        i = 1
        ' For example, with illness(1) = "A" and illness(2) = "B", a search for "B" fails at i =
        ' 1, sets pointer to 2 at i = 2, and the loop then stops on pointer <> 0 with i at 3.
        While illness(i) <> "" And pointer = 0
            If TranslateDescription(illness(i)) = searchName Then
                pointer = i
            End If
            i = i + 1
        End While
        If pointer = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' patternpointer is the form-wide choice that labdetails_Click, labcauses_Click,
        ' labdiagnosis_Click, labincidence_Click, labpattern_Click and Command3_Click read; each
        ' does nothing while it is 0.
        patternpointer = pointer

        Dim pictureAddress As String

        ' An empty field 25 leaves the picture hidden, but the details still open.
        temp1 = GetFieldFromMain(elements(patternpointer), "25")
        ' Field 25 holds the entry's picture names separated by commas. For "a.jpg,b.jpg", word(1)
        ' is "a.jpg", word(2) is "b.jpg", and word(3) is empty and ends the copy, so
        ' gpicturearray(1) and gpicturearray(2) are filled and slot 0 stays empty.
        If temp1 <> "" Then
            gpicturestring = temp1
            ' Clearing first keeps names from the previously shown illness out of the slots past
            ' the new list's end.
            Array.Clear(gpicturearray, 0, gpicturearray.Length)
            ParseUsingComma(temp1)
            i = 1
            ' The copy starts at 1 to keep gpicturearray in step with word, which is what
            ' HScroll1_Change relies on when it adds 1 to the scroll position.
            While word(i) <> ""
                gpicturearray(i) = word(i)
                i = i + 1
            End While
            Picturemain.Visible = True
            ' The first name goes on show, matching scroll position 0 set above. LoadAPicture
            ' turns the name into the file path; if loading fails, On Error Resume Next carries on
            ' to the details.
            gshowpicture = word(1)
            pictureAddress = LoadAPicture(gshowpicture)
            Picturemain.Image = Image.FromFile(pictureAddress)
        End If
        ' The details open whether or not a picture was found.
        labdetails_Click(labdetails, New System.EventArgs())

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the form for a new inquiry: every box is unticked, the result list is emptied and the
    ''' shown entry, its picture and details are put away. patternpointer goes back to 0, so the
    ''' detail sections wait for a new pick.
    ''' </summary>
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        ' Unticking each box raises its CheckStateChanged handler; elderly's acts only on Checked,
        ' so it does nothing here.
        weals.CheckState = System.Windows.Forms.CheckState.Unchecked
        papulovesicular.CheckState = System.Windows.Forms.CheckState.Unchecked
        peeling.CheckState = System.Windows.Forms.CheckState.Unchecked
        scales.CheckState = System.Windows.Forms.CheckState.Unchecked
        papulopustular.CheckState = System.Windows.Forms.CheckState.Unchecked
        maculopapular.CheckState = System.Windows.Forms.CheckState.Unchecked
        lumps.CheckState = System.Windows.Forms.CheckState.Unchecked
        skinchanges.CheckState = System.Windows.Forms.CheckState.Unchecked
        plaques.CheckState = System.Windows.Forms.CheckState.Unchecked
        elevated.CheckState = System.Windows.Forms.CheckState.Unchecked
        linear.CheckState = System.Windows.Forms.CheckState.Unchecked
        blackdark.CheckState = System.Windows.Forms.CheckState.Unchecked
        pinkspots.CheckState = System.Windows.Forms.CheckState.Unchecked
        rashclearing.CheckState = System.Windows.Forms.CheckState.Unchecked
        redpurple.CheckState = System.Windows.Forms.CheckState.Unchecked
        ulcer.CheckState = System.Windows.Forms.CheckState.Unchecked
        wart.CheckState = System.Windows.Forms.CheckState.Unchecked
        whitepatch.CheckState = System.Windows.Forms.CheckState.Unchecked
        bullae.CheckState = System.Windows.Forms.CheckState.Unchecked
        mouth.CheckState = System.Windows.Forms.CheckState.Unchecked
        tongue.CheckState = System.Windows.Forms.CheckState.Unchecked
        buttocks.CheckState = System.Windows.Forms.CheckState.Unchecked
        blanches.CheckState = System.Windows.Forms.CheckState.Unchecked
        nodes.CheckState = System.Windows.Forms.CheckState.Unchecked
        bullseye.CheckState = System.Windows.Forms.CheckState.Unchecked
        enlarging.CheckState = System.Windows.Forms.CheckState.Unchecked
        petechiae.CheckState = System.Windows.Forms.CheckState.Unchecked
        yellownose.CheckState = System.Windows.Forms.CheckState.Unchecked
        joints.CheckState = System.Windows.Forms.CheckState.Unchecked
        toes.CheckState = System.Windows.Forms.CheckState.Unchecked
        fingers.CheckState = System.Windows.Forms.CheckState.Unchecked
        knuckles.CheckState = System.Windows.Forms.CheckState.Unchecked
        breast.CheckState = System.Windows.Forms.CheckState.Unchecked
        abdomen.CheckState = System.Windows.Forms.CheckState.Unchecked
        ears.CheckState = System.Windows.Forms.CheckState.Unchecked
        scalp.CheckState = System.Windows.Forms.CheckState.Unchecked
        neck.CheckState = System.Windows.Forms.CheckState.Unchecked
        elbow.CheckState = System.Windows.Forms.CheckState.Unchecked
        adolescent.CheckState = System.Windows.Forms.CheckState.Unchecked
        pregnant.CheckState = System.Windows.Forms.CheckState.Unchecked
        acne.CheckState = System.Windows.Forms.CheckState.Unchecked
        knee.CheckState = System.Windows.Forms.CheckState.Unchecked
        spots.CheckState = System.Windows.Forms.CheckState.Unchecked
        macules.CheckState = System.Windows.Forms.CheckState.Unchecked
        dryskin.CheckState = System.Windows.Forms.CheckState.Unchecked
        skinflaking.CheckState = System.Windows.Forms.CheckState.Unchecked
        crackedskin.CheckState = System.Windows.Forms.CheckState.Unchecked
        soles.CheckState = System.Windows.Forms.CheckState.Unchecked
        palms.CheckState = System.Windows.Forms.CheckState.Unchecked
        hands.CheckState = System.Windows.Forms.CheckState.Unchecked
        foot.CheckState = System.Windows.Forms.CheckState.Unchecked
        legs.CheckState = System.Windows.Forms.CheckState.Unchecked
        thighs.CheckState = System.Windows.Forms.CheckState.Unchecked
        papules.CheckState = System.Windows.Forms.CheckState.Unchecked
        vesicles.CheckState = System.Windows.Forms.CheckState.Unchecked
        spreadingheadtotrunk.CheckState = System.Windows.Forms.CheckState.Unchecked
        spreadtrunktohead.CheckState = System.Windows.Forms.CheckState.Unchecked
        elderly.CheckState = System.Windows.Forms.CheckState.Unchecked
        child.CheckState = System.Windows.Forms.CheckState.Unchecked
        blisters.CheckState = System.Windows.Forms.CheckState.Unchecked
        pustules.CheckState = System.Windows.Forms.CheckState.Unchecked
        malaise.CheckState = System.Windows.Forms.CheckState.Unchecked
        itching.CheckState = System.Windows.Forms.CheckState.Unchecked
        jointpain.CheckState = System.Windows.Forms.CheckState.Unchecked
        headaches.CheckState = System.Windows.Forms.CheckState.Unchecked
        fever.CheckState = System.Windows.Forms.CheckState.Unchecked
        genitals.CheckState = System.Windows.Forms.CheckState.Unchecked
        chest.CheckState = System.Windows.Forms.CheckState.Unchecked
        arms.CheckState = System.Windows.Forms.CheckState.Unchecked
        shoulders.CheckState = System.Windows.Forms.CheckState.Unchecked
        face.CheckState = System.Windows.Forms.CheckState.Unchecked
        widespread.CheckState = System.Windows.Forms.CheckState.Unchecked

        List1.Items.Clear()
        Picturemain.Visible = False
        entryname.Text = ""
        labages.Text = ""
        Text22.Text = ""
        ' With patternpointer at 0, every detail label and the Full Details button do nothing
        ' until ShowEntry picks an entry again.
        patternpointer = 0
        ' Only SetLabelColours is called here, without the SetActiveLabelColours that each detail
        ' handler calls after it.
        SetLabelColours()
    End Sub

    ''' <summary>
    ''' Shows picture newScrollValue + 1 of the entry's list in gpicturearray, since slot 0 is not
    ''' used. A position past the last picture, or a picture that cannot be found, leaves the one
    ''' on show.
    ''' </summary>
    Private Sub HScroll1_Change(ByVal newScrollValue As Integer)
        Dim pictureAddress As String

        ' The empty-slot check comes before On Error. An entry with two pictures fills slots 1 and
        ' 2, so scroll position 2 reads slot 3, finds it empty and returns.
        If gpicturearray(newScrollValue + 1) = "" Then Exit Sub
        On Error Resume Next
        gshowpicture = gpicturearray(newScrollValue + 1)
        pictureAddress = LoadAPicture(gshowpicture)
        ' An empty path leaves the current picture and its visibility as they are.
        If pictureAddress <> "" Then
            Picturemain.Image = Image.FromFile(pictureAddress)
            Picturemain.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the description of the entry at patternpointer in Text22, with its name and typical
    ''' age of presentation above it. Nothing happens until an entry is picked.
    ''' </summary>
    Private Sub labdetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labdetails.Click
        If patternpointer <> 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim caption As String
            Dim tempage As String
            Dim tempdesc As String
            Text22.Text = ""
            ' nl is set again to carriage return plus line feed before the formatting calls, as in
            ' each detail handler.
            nl = Chr(13) + Chr(10)
            SetLabelColours()
            ' Every detail handler calls SetLabelColours and then SetActiveLabelColours, in that
            ' order, before filling Text22.
            SetActiveLabelColours()
            caption = illness(patternpointer)
            ' This is the same translation ShowEntry compared against, so the caption equals the
            ' name that found the entry.
            caption = TranslateDescription(caption)

            entryname.Text = caption
            labages.Text = ""
            tempage = GetTypicalAgeAtPresentation(patternpointer)
            If tempage <> "" Then
                labages.Text = "Typical presentation age " + tempage
            End If
            tempdesc = TranslateDescription(illdesc(patternpointer))
            ' The description is formatted twice: first by FormatForDisplayInTextField, then the
            ' box's own text goes through FormatViewSingleSpace with a tab, the call the other
            ' detail handlers make too.
            Text22.Text = FormatForDisplayInTextField(tempdesc)

            Text22.Text = FormatViewSingleSpace(Text22.Text, Chr(9))

            ' Each detail handler hides its own plain label and shows its counterpart label with a
            ' 2 at the end of its name.
            labdetails2.Visible = True
            labdetails.Visible = False
            ' Focus goes to Command3, which opens the full entry for the same patternpointer.
            Command3.Focus()

            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub Picture1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture1.Click
        ' These picture buttons pass fixed names; each must equal an illness's translated
        ' description, or ShowEntry only resets the cursor.
        ShowEntry("Chickenpox")
    End Sub

    Private Sub Picture2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture2.Click
        ShowEntry("Measles")
    End Sub

    Private Sub Picture3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture3.Click
        ShowEntry("Fifth Disease")
    End Sub

    Private Sub Picture7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture7.Click

    End Sub

    Private Sub rashclearing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rashclearing.CheckedChanged

    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' The slide show starts on the picture on show; there is one only after ShowEntry found it.
        If Picturemain.Visible Then
            ' ShowDialog is modal, so this form waits until the slide show closes.
            PictureShow.ShowDialog()
        End If
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        If patternpointer <> 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Show is not modal and returns at once with the wait cursor still on;
            ' Rashes_Activated puts the default cursor back when this form is active again.
            DiseaseEntry.Show()
        End If
    End Sub

    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        Dim target As String
        Dim found As Short
        ' A line reads "score name", so the name is the text after the first space.
        target = Trim(CStr(List1.SelectedItem))
        ' For "12 Fifth Disease", found is 3 and Mid starts at 4, giving "Fifth Disease". A line
        ' with no space gives found 0, so the whole line is searched for; 3200 only caps the
        ' length taken.
        found = InStr(target, " ")
        ShowEntry(Mid(target, found + 1, 3200))
    End Sub

    Private Sub Rashes_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Full Details and Overview open another form and leave the wait cursor on.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Rashes_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F3 Then
            ' F3 closes the form through the same handler as the Back menu.
            mnback_Click(mnback, New System.EventArgs())
        End If
    End Sub

    Private Sub Rashes_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Every size change of the form goes through ChangeWindowSize.
        ChangeWindowSize()
    End Sub

    Private Sub elderly_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles elderly.CheckStateChanged
        ' Checking elderly clears the other patient groups. Unchecking it changes nothing.
        If elderly.CheckState = System.Windows.Forms.CheckState.Checked Then
            child.CheckState = System.Windows.Forms.CheckState.Unchecked
            adolescent.CheckState = System.Windows.Forms.CheckState.Unchecked
            pregnant.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Shows the entry's causes in Text22: field 28 and the common causes, joined under a "Causes"
    ''' heading when both are there.
    ''' </summary>
    Private Sub labcauses_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labcauses.Click
        If patternpointer <> 0 Then
            Dim caption3 As String
            Dim totalcauses As String
            Dim tempcauses As String

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Text22.Text = ""
            nl = Chr(13) + Chr(10)
            SetLabelColours()
            SetActiveLabelColours()
            caption3 = TranslateDescription(commoncauses(patternpointer))
            ' Field 28 is used as stored, while the common causes go through TranslateDescription.
            ' With field 28 "Virus" and common causes "Contact", the text is "Virus", two tabs,
            ' "Causes", two tabs, "Contact"; with only one of them present, that one is shown
            ' alone.
            tempcauses = GetFieldFromMain(elements(patternpointer), "28")
            totalcauses = ""
            If tempcauses <> "" Then totalcauses = tempcauses
            If caption3 <> "" Then
                If tempcauses = "" Then
                    totalcauses = caption3
                Else
                    totalcauses = totalcauses + Chr(9) + Chr(9) + "Causes" + Chr(9) + Chr(9) + caption3
                End If
            End If
            ' FormatViewSingleSpace runs only on text that is there; with neither source present,
            ' Text22 is left empty.
            If totalcauses <> "" Then
                totalcauses = FormatViewSingleSpace(totalcauses, Chr(9))
            End If
            Text22.Text = totalcauses
            labcauses.Visible = False
            labcauses2.Visible = True
            Command3.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub labdiagnosis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labdiagnosis.Click
        If patternpointer <> 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Text22.Text = ""
            nl = Chr(13) + Chr(10)
            SetLabelColours()
            SetActiveLabelColours()
            ' Field 27 is translated and then formatted, and the result is kept in
            ' gmaintdifferential as well as shown.
            gmaintdifferential = TranslateDescription(GetFieldFromMain(elements(patternpointer), "27"))
            gmaintdifferential = FormatViewSingleSpace(gmaintdifferential, Chr(9))
            Text22.Text = gmaintdifferential
            labdiagnosis.Visible = False
            labdiagnosis2.Visible = True
            Command3.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub labincidence_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labincidence.Click
        If patternpointer <> 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Text22.Text = ""
            nl = Chr(13) + Chr(10)
            SetLabelColours()
            SetActiveLabelColours()
            ' Field 34 goes through TranslateDescription and FormatViewSingleSpace, like the
            ' differential in field 27.
            gmaintincdetails = GetFieldFromMain(elements(patternpointer), "34")
            gmaintincdetails = TranslateDescription(gmaintincdetails)
            gmaintincdetails = FormatViewSingleSpace(gmaintincdetails, Chr(9))
            Text22.Text = gmaintincdetails
            Command3.Focus()
            labincidence.Visible = False
            labincidence2.Visible = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub labpattern_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labpattern.Click
        If patternpointer <> 0 Then
            Dim caption2 As String

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Text22.Text = ""
            SetLabelColours()
            SetActiveLabelColours()
            ' The name and age lines are set again here as in labdetails_Click, so this view shows
            ' them even when the previous view was another section.
            labages.Text = ""
            caption2 = GetTypicalAgeAtPresentation(patternpointer)
            If caption2 <> "" Then
                labages.Text = "Typical presentation age " + caption2
            End If
            entryname.Text = TranslateDescription(illness(patternpointer))
            ' Text22 is filled from PreparePatternDisplay as returned, with no
            ' FormatViewSingleSpace pass, unlike the other sections.
            Text22.Text = PreparePatternDisplay(patternpointer)
            labpattern2.Visible = True
            labpattern.Visible = False
            Command3.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Public Sub mnback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnback.Click
        ' Close shuts only this form and the program carries on; mnExit_Click is the handler that
        ' ends it.
        Me.Close()
    End Sub

    Public Sub mnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnExit.Click
        ' End stops the program at once, so the settings are saved first.
        SaveSetupFile()
        End
    End Sub
End Class
