' Menu and list handlers for the Analysis1 form that move the inquiry and patient options between
' the form's controls and shared global state. Copy and paste go through gsavedinquiry as text
' tagged ";;;NN", while Open/Save builds gparmrecord from Chr(1)-separated tagged fields, runs the
' OpenSave dialog and reads the chosen guserdata record back into the controls. A click on the
' history list raises saveitprob for entries whose field "28" contains the clicked term, then
' re-sorts and redisplays the short list. The print handler writes the ranked list held in
' saveitpat, saveitsingle and illness to a dated text file. Each message box is bracketed by
' setting gmessageboxshown True before it and False after it.
Partial Class Analysis1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Checking an item in List4 does nothing here.
	''' </summary>
	Private Sub List4_ItemCheck(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ItemCheckEventArgs) Handles List4.ItemCheck
		
	End Sub
	
	''' <summary>
	''' Each selection appends the item to Text1 as a comma-separated list. For example, Text1
	''' "fever" followed by a selection of "cough" gives "fever,cough". Duplicates are not checked,
	''' so selecting the same item twice appends it twice.
	''' </summary>
	Private Sub List5_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List5.SelectedIndexChanged

        ' The first term gets no leading comma.
        If Text1.Text = "" Then
            Text1.Text = CStr(List5.SelectedItem)
        Else
            Text1.Text = Text1.Text & "," & List5.SelectedItem
        End If

    End Sub
	
	''' <summary>
	''' Outside history mode the selection goes to ListClicked. In history mode the clicked term is
	''' recorded in savehistory and used to boost matching candidates.
	''' </summary>
	Private Sub List6_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List6.SelectedIndexChanged
		If gsearchedonlist <> "history" Then
			ListClicked(CStr(List6.SelectedItem))
		End If
		If gsearchedonlist = "history" Then
			Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
			Dim zless As String
			Dim zess1 As String
            Dim itillstr As String
            Dim j As Integer
            Dim exstr As String
            Dim adjust As Integer
            Dim k As Short
            Dim message As String
            message = ""
            zless = CStr(List6.SelectedItem)
            j = 1
            ' The term is stored in the first empty slot of savehistory. If no slot is empty,
            ' the term is not stored.
            Do While j <= UBound(savehistory) AndAlso savehistory(j) <> ""
                j = j + 1
            Loop
            ' When j has run past UBound every slot is full, so nothing is stored.
            If j <= UBound(savehistory) Then
                savehistory(j) = zless
            End If
            ' The trimmed term is matched case-insensitively as a substring against each
            ' candidate's field "28".
            zess1 = Trim(zless)
            j = 1
            ' Walks candidate slots 1 to gsavea1ptr-1. saveitpat(j) is the index into elements and
            ' illness for slot j.
            Do While j < gsavea1ptr
                ' Each matching entry gets a fixed bump of 20. For example, saveitprob(j) = 35
                ' becomes 55.
                adjust = 20
                k = saveitpat(j)
                exstr = GetFieldFromMain(elements(k), "28")
                ' An entry with an empty field "28" is never boosted.
                If exstr <> "" Then
                    exstr = TranslateDescription(exstr)
                    ' Because this is a substring test, a term such as "ache" also matches
                    ' "headache".
                    If InStr(1, LCase(exstr), LCase(zess1)) > 0 Then
                        itillstr = illness(k)
                        itillstr = TranslateDescription(itillstr)
                        saveitprob(j) = saveitprob(j) + adjust
                        ' Collects the translated names of the boosted entries, comma-separated,
                        ' for one summary message.
                        If message = "" Then
                            message = itillstr
                        Else
                            message = message & "," & itillstr
                        End If
                    End If
                End If
                j = j + 1
            Loop
            If message <> "" Then
                Dim xstr As String
                xstr = "Measure adjusted for disorders (" & message & ")"
                gmessageboxshown = True
                Dim xans As String
                xans = MsgBox(xstr)
                gmessageboxshown = False
            End If
			' Re-sorting after the bumps lets boosted entries move up before the list is redrawn.
			SortShortList()
			ShowShortList()
			Me.Cursor = System.Windows.Forms.Cursors.Default
		End If
	End Sub

    ''' <summary>
    ''' Puts the help title and text into globalsavetemp1 and globalsavetemp2, clears
    ''' globalsavetemp3, and shows Form13, which displays them.
    ''' </summary>
    Public Sub mhfkeys_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mhfkeys.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        globalsavetemp3 = ""
        globalsavetemp1 = "FUNCTION KEYS"
        ' nl must be set here because the help text below is built with it.
        nl = vbCrLf
        globalsavetemp2 = "May vary between functions but often much the same. In Analysis 1 supported keys are:"
        globalsavetemp2 = globalsavetemp2 + nl + nl + "F3 exit function or hide a list"
        globalsavetemp2 = globalsavetemp2 + nl + "F11 save current inquiry"
        globalsavetemp2 = globalsavetemp2 + nl + "F12 recall saved inquiry"
        Form13.Show()
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Ignored while checkbox is 1, which mnNotReject_Click sets during its own change. Otherwise
    ''' each click flips mnAskInfo.Checked and gallowquestions together. The Return after the first
    ''' branch keeps the second If from flipping the value straight back.
    ''' </summary>
    Public Sub mnAskInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnAskInfo.Click
        If checkbox <> 1 Then
            If mnAskInfo.Checked = True Then
                mnAskInfo.Checked = False
                gallowquestions = False

                Return
            End If
            If mnAskInfo.Checked = False Then
                mnAskInfo.Checked = True
                gallowquestions = True
                Return
            End If
        End If
    End Sub

    Public Sub mnback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnBack.Click
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Settings are saved before the form closes. ganalysis1active is cleared only after Close
        ' returns.
        Call SaveSetupFile()
        Me.Close()
        ganalysis1active = False
    End Sub
	
	Public Sub mnCarHits_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCarHits.Click
		' Needs both an inquiry and at least one analysis result; saveitpat(1) = 0 means the
		' result list is empty.
		If goriginalinquiry = "" Or saveitpat(1) = 0 Then
			gmessageboxshown = True
			Dim xstr As String
			xstr = "No inquiry has been entered or no analysis performed"
			Dim Zans As Object
			Zans = MsgBox(xstr)
			gmessageboxshown = False
			Exit Sub
		End If
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' saveitpat is saved before the modal Analysis5 dialog and reloaded after it, so the
		' current result list survives whatever the dialog does with it.
		Call Savesaveitpat()
		gcategoryviewactive = False
		Analysis5.ShowDialog()
		Reloadsaveitpat()
		Me.Cursor = Windows.Forms.Cursors.Default
	End Sub
	
	Public Sub mnClearLisa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnClearLisa.Click
		' Resets the four arrays to default values in place without resizing them, and also clears
		' globalsavetemp1.
		System.Array.Clear(lisadonotshowmessage, 0, lisadonotshowmessage.Length)
		System.Array.Clear(lisaquestions, 0, lisaquestions.Length)
		System.Array.Clear(lisaresponses, 0, lisaresponses.Length)
		System.Array.Clear(gconversationcheck, 0, gconversationcheck.Length)
        globalsavetemp1 = ""
        gmessageboxshown = True
        Dim xstr As String
        xstr = "EVVINIA memory cleared"
        Dim Zans As Object
        Zans = MsgBox(xstr)
        gmessageboxshown = False
        Exit Sub
	End Sub
	
	''' <summary>
	''' Refuses an empty inquiry. Otherwise it packs the inquiry and options into gsavedinquiry,
	''' marks the configuration changed and saves the setup file.
	''' </summary>
	Public Sub mnCopyInquiry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCopyInquiry.Click
		If Text1.Text = "" Then
			gmessageboxshown = True
			Dim xstr As String
			xstr = "No inquiry to copy/save"
			Dim Zans As Object
			Zans = MsgBox(xstr)
			gmessageboxshown = False
            Exit Sub
        End If
        Dim holdinq As String
        ' CR/LF are removed from the inquiry text so the saved string stays on one line.
        holdinq = RemoveCRLF(Text1.Text)
        ' Layout is inquiry, then ";;;" plus a two-digit tag plus value for each text field. Paste
        ' reads each value up to the next ";;;", so a field ends at the next tag. For example,
        ' inquiry "cough" with above-list text "x" starts "cough;;;02x;;;03".
        gsavedinquiry = holdinq & ";;;02" & Textabovelist.Text & ";;;03" & historytextbox.Text & ";;;04" & Combo2.Text & ";;;05" & requiredmatches.Text & ";;;06" & patrealage.Text & ";;;07" & Combo4.Text & ";;;17" & medicationsbox.Text
        ' Each ticked check box adds its bare tag with no value. Paste tests only whether the tag
        ' is present.
        If Check1.Checked = True Then
            gsavedinquiry = gsavedinquiry & ";;;08"
        End If
        If Check2.Checked = True Then
            gsavedinquiry = gsavedinquiry & ";;;09"
        End If
        If Check3.Checked = True Then
            gsavedinquiry = gsavedinquiry & ";;;10"
        End If
        If Check4.Checked = True Then
            gsavedinquiry = gsavedinquiry & ";;;11"
        End If
        If Check5.Checked = True Then
            gsavedinquiry = gsavedinquiry & ";;;12"
        End If
        If Check6.Checked = True Then
            gsavedinquiry = gsavedinquiry & ";;;13"
        End If
        If Check9.Checked = True Then
            gsavedinquiry = gsavedinquiry & ";;;14"
        End If
        If CheckBox1.Checked = True Then
            gsavedinquiry = gsavedinquiry & ";;;15"
        End If
        ' The closing ";;;16" guarantees a ";;;" after the medications field, even when no box is
        ' ticked, so paste can find where that field ends.
        gsavedinquiry = gsavedinquiry & ";;;16"
        Dim xstr2 As String
        xstr2 = "Current inquiry copied/saved"
        Dim Zans2 As Object
        Zans2 = MsgBox(xstr2)
        gconfigchangeflag = 1
        Call SaveSetupFile()
    End Sub
	
	''' <summary>
	''' Explains the phrase selected in Text22 by looking it up with GetExplanation and showing the
	''' result in Form13.
	''' </summary>
	Public Sub mnexplain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnExplain.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim spotloc As Short
        Dim xstr As String
        Dim xvalue As String
        Dim phrase As String
        Dim exstr As String
        Dim Zans As String
		
		Dim retstr As String
        ' From here on, any runtime error moves on to the next statement instead of stopping the
        ' handler.
        On Error Resume Next

        gcurkeyword = ""
		nl = vbCrLf
		Dim selectedphrase As String
		selectedphrase = Text22.SelectedText
		selectedphrase = Trim(selectedphrase)
		Dim zptr As Integer
		' zptr is the length before any character is removed, so at most one trailing comma or
		' period is dropped. For example, "fever," becomes "fever" and "fever." becomes "fever",
		' but "fever.," becomes "fever." because the period check then looks past the new end.
		zptr = Len(selectedphrase)
		If zptr > 0 Then
			If Mid(selectedphrase, zptr, 1) = "," Then
                selectedphrase = Mid(selectedphrase, 1, Len(selectedphrase) - 1)
            End If
			If Mid(selectedphrase, zptr, 1) = "." Then
                selectedphrase = Mid(selectedphrase, 1, Len(selectedphrase) - 1)
            End If
		End If
		globalsavetemp1 = selectedphrase
		If selectedphrase = "" Then
			gmessageboxshown = True
            xstr = "First mark a word or phrase by placing mouse pointer before word, then while holding the left mouse button drag the mouse pointer to the end, then select this option. Note that if the dictionary is not already loaded then it will be loaded first which takes a bit of time prior."
			Zans = MsgBox(xstr)
			gmessageboxshown = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim keycopy As String
        Dim parenid As String
        ' A selection of four characters or fewer is first searched for as "(term)" in the current
        ' entry's description. If found, up to 60 characters of context are shown, and the user
        ' can cancel or go on to the general lookup.
        If Len(selectedphrase) <= 4 Then
            keycopy = selectedphrase
            parenid = "(" & Trim(String.Copy(keycopy)) & ")"
            spotloc = InStr(Trim(illdesc(patternpointer)), parenid)
            If spotloc > 0 Then
                ' Starts the context 50 characters before the match where possible. For example, a
                ' match at 120 shows characters 70 to 129, and a match at 30 starts at 1.
                If spotloc > 50 Then
                    spotloc = spotloc - 50
                Else
                    spotloc = 1
                End If
                phrase = Mid(illdesc(patternpointer), spotloc, 60)
                phrase = TranslateDescription(phrase)
                exstr = parenid & " found in this entry in such a way as to suggest this may be valid for this entry only. The actual phrase found: ..." & phrase
                exstr = exstr & "....  Continue search for an explantion in the dictionary and other knowledge pools or cancel?"
                gmessageboxshown = True
                retstr = MsgBox(exstr, MsgBoxStyle.OkCancel, ggeneraltitle)
                gmessageboxshown = False
                If retstr = MsgBoxResult.Cancel Then
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If
        End If
        ' The shared temps are cleared before the lookup. GetExplanation returning "" means
        ' nothing was found.
        globalsavetemp1 = ""
        globalsavetemp2 = ""
        globalsavetemp3 = ""
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		xvalue = GetExplanation(0, selectedphrase)
        If xvalue = "" Then
            gmessageboxshown = True
            Dim xstr2 As String
            xstr2 = "No explanation found"
            Dim Zans2 As String
            Zans2 = MsgBox(xstr2)
            gmessageboxshown = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        globalsavetemp1 = ""
        ' The help window title is gactualterm in upper case.
        globalsavetemp2 = gactualterm
        globalsavetemp2 = UCase(globalsavetemp2)
		' Text from "USEPICTURE(" onward is cut off, so that marker and what follows it are not
		' shown.
		spotloc = InStr(1, xvalue, "USEPICTURE(")
		If spotloc > 0 Then
			xvalue = Mid(xvalue, 1, spotloc - 1)
		End If
		globalsavetemp3 = xvalue
		' ghelpcalled is set only around Form13.Show. Show is modeless, so the flag is reset as
		' soon as the window opens.
		gform9help = 1
        ghelpcalled = 1
        Form13.Show()
        ghelpcalled = 0
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
	
	Public Sub mnHelpMsgs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
	''' <summary>
	''' Uses checkbox as a busy flag: it is set to 1 while the change is made and back to 0
	''' afterwards, which makes mnAskInfo_Click ignore clicks in between. Each click flips
	''' mnNotReject.Checked and gdonotrejectentry together.
	''' </summary>
	Public Sub mnNotReject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnNotReject.Click
        If checkbox <> 1 Then
            checkbox = 1
            If mnNotReject.Checked = False Then
                mnNotReject.Checked = True
                gdonotrejectentry = True
                checkbox = 0
                Return
            Else
                mnNotReject.Checked = False
                gdonotrejectentry = False
                checkbox = 0
            End If
        End If
    End Sub
	
	''' <summary>
	''' Builds gparmrecord as Chr(1) + two-digit tag + value for each field, ending with Chr(1), and
	''' opens OpenSave modally. If gcurrentrecord is nonzero afterwards, that guserdata record is
	''' loaded back into the controls.
	''' </summary>
	Public Sub mnOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOpen.Click

        gparmrecord = ""
        gparmrecord = gparmrecord & Chr(1) & "03" & Text1.Text
		gparmrecord = gparmrecord & Chr(1) & "04" & Combo2.Text
		gparmrecord = gparmrecord & Chr(1) & "05" & Combo4.Text
		gparmrecord = gparmrecord & Chr(1) & "06" & requiredmatches.Text
		gparmrecord = gparmrecord & Chr(1) & "07" & patrealage.Text
		' Check1 and Check2 share tag "08", with values M and F. Check6 and CheckBox1 are neither
		' written nor restored here.
		If Check1.CheckState = CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "08" & "M"
		End If
		If Check2.CheckState = CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "08" & "F"
		End If
		If Check3.CheckState = CheckState.Checked Then
			gparmrecord = gparmrecord & Chr(1) & "09" & "C"
		End If
        If Check9.CheckState = CheckState.Checked Then
            gparmrecord = gparmrecord & Chr(1) & "10" & "S"
        End If
        If Check4.CheckState = CheckState.Checked Then
            gparmrecord = gparmrecord & Chr(1) & "11" & "P"
        End If
        If Check5.CheckState = CheckState.Checked Then
            gparmrecord = gparmrecord & Chr(1) & "12" & "E"
        End If
		gparmrecord = gparmrecord & Chr(1) & "30" & historytextbox.Text
		gopensaveactive = False
		gparmname = ""
		gparmrecord = gparmrecord & Chr(1)
		OpenSave.ShowDialog()
        ' When gcurrentrecord is 0 the controls are left untouched.
        If gcurrentrecord <> 0 Then
			Text1.Text = GetFieldFromUserData(guserdata(gcurrentrecord), "03")
			' Setting goriginalinquiry lets mnCarHits_Click see that an inquiry exists.
			goriginalinquiry = Text1.Text
			Combo2.Text = GetFieldFromUserData(guserdata(gcurrentrecord), "04")
			Combo4.Text = GetFieldFromUserData(guserdata(gcurrentrecord), "05")
			requiredmatches.Text = GetFieldFromUserData(guserdata(gcurrentrecord), "06")
			patrealage.Text = GetFieldFromUserData(guserdata(gcurrentrecord), "07")
			' All six boxes are cleared first, so any tag missing from the record leaves its box
			' unchecked.
			Check1.CheckState = CheckState.Unchecked
			Check2.CheckState = CheckState.Unchecked
			Check3.CheckState = CheckState.Unchecked
			Check9.CheckState = CheckState.Unchecked
			Check4.CheckState = CheckState.Unchecked
			Check5.CheckState = CheckState.Unchecked
			If GetFieldFromUserData(guserdata(gcurrentrecord), "08") = "M" Then
				Check1.CheckState = CheckState.Checked
			End If
			If GetFieldFromUserData(guserdata(gcurrentrecord), "08") = "F" Then
				Check2.CheckState = CheckState.Checked
			End If
			If GetFieldFromUserData(guserdata(gcurrentrecord), "09") = "C" Then
				Check3.CheckState = CheckState.Checked
			End If
            If GetFieldFromUserData(guserdata(gcurrentrecord), "10") = "S" Then
                Check9.CheckState = CheckState.Checked
            End If
            If GetFieldFromUserData(guserdata(gcurrentrecord), "11") = "P" Then
                Check4.CheckState = CheckState.Checked
            End If
            If GetFieldFromUserData(guserdata(gcurrentrecord), "12") = "E" Then
                Check5.CheckState = CheckState.Checked
            End If
            historytextbox.Text = GetFieldFromUserData(guserdata(gcurrentrecord), "30")
        End If
    End Sub

    ''' <summary>
    ''' Each click flips the menu check mark and gignoreextextrare together, and the Return stops
    ''' the second If from undoing the change.
    ''' </summary>
    Public Sub mnopsignoreextrare_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnopsignoreextrare.Click
        If mnopsignoreextrare.Checked = True Then
            mnopsignoreextrare.Checked = False
            gignoreextextrare = False

            Return
        End If
        If mnopsignoreextrare.Checked = False Then
            mnopsignoreextrare.Checked = True
            gignoreextextrare = True
            Return
        End If
    End Sub
	
	Public Sub mnPasteInquiry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnPasteInquiry.Click
		If gsavedinquiry = "" Then
			gmessageboxshown = True
			Dim xstr As String
			xstr = "No saved inquiry"
			Dim Zans As Object
			Zans = MsgBox(xstr)
			gmessageboxshown = False
			Exit Sub
		End If
		Dim spot As Integer
		Dim dummyinquiry As String
		' The inquiry is the text before ";;;02", or the whole string if that tag is absent, and
		' it is then trimmed.
		spot = InStr(gsavedinquiry, ";;;02")
		If spot > 0 Then
			Text1.Text = Mid(gsavedinquiry, 1, spot - 1)
		Else
			Text1.Text = gsavedinquiry
		End If
		Text1.Text = Trim(Text1.Text)
		If spot > 0 Then
			' Each text field is read from just after its five-character tag up to the next ";;;".
			' The length of 32000 simply takes the rest of the string.
			dummyinquiry = Mid(gsavedinquiry, spot + 5, 32000)
			spot = InStr(dummyinquiry, ";;;")
            dummyinquiry = Mid(dummyinquiry, 1, spot - 1)
            Textabovelist.Text = dummyinquiry
        End If
        spot = InStr(gsavedinquiry, ";;;03")
        If spot > 0 Then
            dummyinquiry = Mid(gsavedinquiry, spot + 5, 32000)
            spot = InStr(dummyinquiry, ";;;")
            dummyinquiry = Mid(dummyinquiry, 1, spot - 1)
            historytextbox.Text = dummyinquiry
        End If
        spot = InStr(gsavedinquiry, ";;;17")
        If spot > 0 Then
            dummyinquiry = Mid(gsavedinquiry, spot + 5, 32000)
            spot = InStr(dummyinquiry, ";;;")
            dummyinquiry = Mid(dummyinquiry, 1, spot - 1)
            medicationsbox.Text = dummyinquiry
        End If
        spot = InStr(gsavedinquiry, ";;;05")
        If spot > 0 Then
            dummyinquiry = Mid(gsavedinquiry, spot + 5, 32000)
            spot = InStr(dummyinquiry, ";;;")
            dummyinquiry = Mid(dummyinquiry, 1, spot - 1)
            requiredmatches.Text = dummyinquiry
        End If
        spot = InStr(gsavedinquiry, ";;;06")
        If spot > 0 Then
            dummyinquiry = Mid(gsavedinquiry, spot + 5, 32000)
            spot = InStr(dummyinquiry, ";;;")
            dummyinquiry = Mid(dummyinquiry, 1, spot - 1)
            patrealage.Text = dummyinquiry
        End If
        ' Every box and patient flag is reset first, so only the tags present in the string set
        ' them.
        Check1.Checked = False
        Check2.Checked = False
        Check3.Checked = False
        Check4.Checked = False
        Check5.Checked = False
        Check6.Checked = False
        Check9.Checked = False
        CheckBox1.Checked = False
        gsuddenonset = False
        gpatientiselderly = False
        gpatientisachild = False
        gpatientisababy = False
        gpatientisaneonate = False
        gpatientisaman = False
        gpatientisawoman = False
        gpatientispregnant = False
        gfemaleoutsidechildbearingage = False
        ' Tags are handled in order, so later tags override flags set by earlier ones. For
        ' example, ";;;11" sets gpatientispregnant True, and a later ";;;15" sets it back to False
        ' and clears gpatientisaman.
        spot = InStr(gsavedinquiry, ";;;08")
        If spot > 0 Then
            Check1.Checked = True
            gpatientisawoman = False
            gpatientisaman = True
            gpatientispregnant = False
        End If
        spot = InStr(gsavedinquiry, ";;;09")
        If spot > 0 Then
            Check2.Checked = True
            gpatientisawoman = True
            gpatientisaman = False
        End If
        spot = InStr(gsavedinquiry, ";;;10")
        If spot > 0 Then
            Check3.Checked = True
            gpatientisachild = True
            gpatientiselderly = False
        End If
        spot = InStr(gsavedinquiry, ";;;11")
        If spot > 0 Then
            Check4.Checked = True
            gpatientisawoman = True
            gpatientispregnant = True
            gpatientisaman = False
        End If
        spot = InStr(gsavedinquiry, ";;;12")
        If spot > 0 Then
            Check5.Checked = True
            gpatientisachild = False
            gpatientisababy = False
            gpatientisaneonate = False
            gpatientiselderly = True
        End If
        spot = InStr(gsavedinquiry, ";;;13")
        If spot > 0 Then
            Check6.Checked = True
            gpatientisaneonate = True
            gpatientisababy = True
            gpatientisachild = True
        End If
        spot = InStr(gsavedinquiry, ";;;14")
        If spot > 0 Then
            Check9.Checked = True
            gsuddenonset = True
        End If
        spot = InStr(gsavedinquiry, ";;;15")
        If spot > 0 Then
            CheckBox1.Checked = True
            gfemaleoutsidechildbearingage = True
            gpatientispregnant = False
            gpatientisaman = False
        End If
        ' Puts the caret at the end of the pasted inquiry so typing continues from there.
        Text1.Focus()
        Text1.SelectionStart = Len(Text1.Text)
    End Sub
	
	''' <summary>
	''' Writes the inquiry, the history if present, and one line per ranked result to a new text
	''' file at a path the user chooses. Any error jumps to L0, which closes file unit 31 and
	''' reports failure.
	''' </summary>
	Public Sub mnprintit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnprintit.Click
        Dim drivepathstr As String
        Dim imp As Integer
        Dim importantstr As String
        Dim pellet As String

        ' The time is captured once at the start and written into the header.
        Dim timestr As String = TimeOfDay()
        On Error GoTo L0

        drivepathstr = "c:\" & gusenetdirectory & "\temp"
        drivepathstr = InputBox("Enter file path", ggeneraltitle, drivepathstr)
        If drivepathstr = "" Then
            Exit Sub
        End If
        ' The date in dd-MMM-yyyy form and ".txt" are appended to the entered path. An existing
        ' file is never overwritten.
        drivepathstr = drivepathstr & " " & Date.Today.ToString("dd-MMM-yyyy") & ".txt"
        If System.IO.File.Exists(drivepathstr) = True Then
            MsgBox("File already exists, not written")
            Exit Sub
        End If
        FileOpen(31, drivepathstr, OpenMode.Output)
        importantstr = "EVVINIA-Doctor ES Analysis 1 Results " & Date.Today.ToString("dd-MMM-yyyy")
        PrintLine(31, importantstr)
        importantstr = "File name " & drivepathstr & "  Time " & timestr
        PrintLine(31, importantstr)
        importantstr = " "
        PrintLine(31, importantstr)
        importantstr = "Inquiry: " & Text1.Text
        PrintLine(31, importantstr)
        importantstr = ""
        PrintLine(31, importantstr)
        If historytextbox.Text <> "" Then
            importantstr = "History: " & historytextbox.Text
            PrintLine(31, importantstr)
            importantstr = ""
            PrintLine(31, importantstr)
        End If
        imp = 1
        ' Stops at the first zero entry in saveitpat or at imp 200, so at most 199 result lines
        ' are written.
        Do While saveitpat(imp) <> 0 And imp < 200
            ' The score is saveitsingle times 100, rounded and padded to three characters. For
            ' example, 0.07 gives "  7" and 0.456 gives CInt(45.6) = 46, which becomes " 46".
            pellet = CStr(CInt(saveitsingle(imp) * 100))
            Dim ll As Integer
            ll = pellet.Length
            If ll = 1 Then
                pellet = "  " & pellet
            End If
            If ll = 2 Then
                pellet = " " & pellet
            End If
            ' A value of four or more digits keeps only its first three; for example, 1234 becomes
            ' "123".
            pellet = pellet.Substring(0, 3)
            importantstr = pellet
            ' When sorting by matches, the score column is replaced by Str(saveitmatches), which
            ' carries a leading space for positive numbers.
            If gsortbymatches = True Then
                importantstr = Str(saveitmatches(imp))
            End If
            importantstr = importantstr & "   " & TranslateDescription(illness(saveitpat(imp)))
            PrintLine(31, importantstr)
            imp = imp + 1
        Loop
        FileClose(31)
        MsgBox("Written to file")
        Exit Sub
' Error path. On Error Resume Next lets FileClose run even if the file never opened.
L0:
        On Error Resume Next
        FileClose(31)
        MsgBox("File not written. May already exist")
        Exit Sub

    End Sub

    Public Sub mnReloadPatientDBA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
	Public Sub mnreloadsellist_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnreloadsellist.Click
		' Switches to the standard list, then reuses label18's click handler to reload it.
		mnStandard.Checked = True
		gstandardlist = True
		label18_Click(label18, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Shows only the search usage text; no search is started here.
	''' </summary>
	Public Sub mnSearchList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSearchList.Click
		gmessageboxshown = True
		Dim xstr As String
		xstr = "Enter word or partial word. Use a comma or a space to separate words. The comma (or space) implies an AND relationship. You need to enter at least three characters before a seach is begun."
		Dim Zans As Object
		Zans = MsgBox(xstr)
		gmessageboxshown = False
	End Sub
#End Region 
End Class
