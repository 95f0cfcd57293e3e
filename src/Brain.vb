' Keeps a list of brain-related entries in memory as gbrainmindarray, one record per slot, lets
' the user add, edit, remove and search them, and loads and saves them through the BrainMindData
' file. Each record is a string of fields, each introduced by Chr(2) and a two-character code: 15
' holds the entry name, 01–08 the text fields, 20 comma-separated image paths and 21 the summary.
' GetFieldValue reads one field and CombineFields builds a whole record, so the two must agree on
' that layout. Selecting an entry sets gmaintmaincurptr and calls FormatFields, which copies the
' fields into gfield1–gfield8 and the controls; the label click handlers choose which field Text1
' edits, and Text1_TextChanged writes edits back and pushes undo snapshots. Add, Update and Remove
' change the array and set gdatabaseupdated, which SaveToFile checks before it writes; removed
' records stay as "0" placeholders until a save drops them.
Partial Class Brain

	Dim i As Object
	Dim j As String
	Dim k As Integer

    ''' <summary>
    ''' Refills List1 with the translated name (field 15) of each record from slot 1 up to the first
    ''' empty slot, skipping the "0" placeholders left by mnRemove_Click. Clearing List1 fires
    ''' List1_SelectedIndexChanged with no selected item, and that handler ignores it.
    ''' </summary>
    Private Sub BuildList1()
        Dim a As String
		Dim aptr As Short
		List1.Items.Clear()
		aptr = 1
		Do While gbrainmindarray(aptr) <> ""
			If gbrainmindarray(aptr) <> "0" Then
				a = GetFieldValue(gbrainmindarray(aptr), "15")
				a = TranslateDescription(a)
				List1.Items.Add(a)
			End If
			aptr = aptr + 1
		Loop
	End Sub
	''' <summary>
	''' Resets the name, the image path box and the picture navigation controls. The field texts,
	''' the summary and the globals are left for FormatFields or mnnewentry_Click to reset.
	''' </summary>
	Private Sub ClearFields()
		entryname.Text = ""
		images.Text = ""
		leftarrowmain.Visible = False
		rightarrowmain.Visible = False
		Command6.Visible = False
	End Sub
	''' <summary>
	''' Shows gimagetable(gcurrentpictureptr) in Picture1, using the path LoadAPicture returns; an
	''' empty path leaves the picture as it was. The right arrow appears only when the next slot
	''' holds a path. The left arrow keeps the state ClearFields gave it, so it stays hidden on the
	''' first picture.
	''' </summary>
	Private Sub displayimage()
		Dim b As String
		b = LoadAPicture(gimagetable(gcurrentpictureptr))
		' A file that cannot be opened or shown makes the handler report the path that failed.
		On Error GoTo DisplayImageError
		If b = "" Then Return
		ShowImage(Picture1, System.Drawing.Image.FromFile(b))
		Picture1.Visible = True
		If gimagetable(gcurrentpictureptr + 1) <> "" Then rightarrowmain.Visible = True
		Command6.Visible = True
		Return
DisplayImageError: 
		MsgBox("Missing picture " & gimagetable(gcurrentpictureptr))
	End Sub
	''' <summary>
	''' Loads the record at gmaintmaincurptr into the form. The name and summary go to controls,
	''' fields 01–08 go to gfield1–gfield8 after TranslateDescription and FormatViewSingleSpace, and
	''' field 20 goes to gimage and the image table. When gmaintmaincurptr is 0 it returns before
	''' changing anything. Callers then call labfield1_Click so that Text1 shows field 1 of the new
	''' record.
	''' </summary>
	Private Sub FormatFields()
		Dim iptr As Short
        Dim c As Short
        Dim a As Short
        Dim s As String
        If gmaintmaincurptr = 0 Then Return
        ClearFields()
        ' Picture4 is hidden here and shown again at the end only if the entry name matches an
        ' item in illness.
        Picture4.Visible = False
        ' The old image is disposed before Picture1 is cleared, so its resources are freed before
        ' a new picture is loaded.
        If Picture1.Image IsNot Nothing Then Picture1.Image.Dispose()
        Picture1.Image = Nothing
        ' Clearing the whole table, slot 0 included, is what the arrow handlers' bounds checks
        ' depend on: slot 0 and the slot after the last path stay empty.
        Array.Clear(gimagetable, 0, gimagetable.Length)
        gimage = ""
        gentrypointer = 0
        ' gsavecurptr is cleared here; Picture4_Click_1 sets it again when it opens the disease
        ' form.
        gsavecurptr = 0
        entryname.Text = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "15")
        entryname.Text = TranslateDescription(entryname.Text)
        gfield1 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "01")
        gfield2 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "02")
        gfield3 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "03")
        gfield4 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "04")
        gfield5 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "05")
        gfield6 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "06")
        gfield7 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "07")
        gfield8 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "08")
        gimage = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "20")
        summaryfield.Text = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "21")
        summaryfield.Text = TranslateDescription(summaryfield.Text)

		' A record with no summary gets a template of labelled slots. This template differs in its
		' slots and their order from the one mnnewentry_Click uses.
		If summaryfield.Text = "" Then summaryfield.Text = "type= ; subtype= ; location= ; disease name = ; braintype= ; misdiagnosed as= ; additional info= ;"

        gfield1 = TranslateDescription(gfield1)
		gfield2 = TranslateDescription(gfield2)
		gfield3 = TranslateDescription(gfield3)
		gfield4 = TranslateDescription(gfield4)
		gfield5 = TranslateDescription(gfield5)
		gfield6 = TranslateDescription(gfield6)
		gfield7 = TranslateDescription(gfield7)
		gfield8 = TranslateDescription(gfield8)
		gimage = TranslateDescription(gimage)
		' Only the eight text fields go through FormatViewSingleSpace; the name, the summary and
		' the image list do not.
		gfield1 = FormatViewSingleSpace(gfield1, vbTab)
		gfield2 = FormatViewSingleSpace(gfield2, vbTab)
		gfield3 = FormatViewSingleSpace(gfield3, vbTab)
		gfield4 = FormatViewSingleSpace(gfield4, vbTab)
		gfield5 = FormatViewSingleSpace(gfield5, vbTab)
		gfield6 = FormatViewSingleSpace(gfield6, vbTab)
		gfield7 = FormatViewSingleSpace(gfield7, vbTab)
		gfield8 = FormatViewSingleSpace(gfield8, vbTab)
		If gimage = "" Then Picture1.Visible = False
		' Splits the comma-separated image list into gimagetable, starting at slot 1. Example:
		' "a.jpg,b.jpg" puts "a.jpg" in slot 1, then the text left after the last comma, "b.jpg",
		' in slot 2, leaving iptr at 3. A trailing comma adds no extra slot.
		If gimage <> "" Then
			s = gimage
			iptr = 1
			gcurrentpictureptr = 1
			gpicturepresent = True
			c = InStr(s, ",")
			Do While c > 0
				Dim tempbasdata As String
				tempbasdata = Mid(s, 1, c - 1)
				s = Mid(s, c + 1, 32000)
				gimagetable(iptr) = tempbasdata
				iptr = iptr + 1
				c = InStr(s, ",")
			Loop 
			If s <> "" Then gimagetable(iptr) = s : iptr = iptr + 1
			' gcurrentpictureptr was just set to 1, so the first path is the one shown.
			displayimage()
			images.Text = gimage
		End If
		' Each field label gets one colour when its field holds text and another when it is empty,
		' so the user can see which fields have content before clicking them.
		If gfield1 <> "" Then
			labfield1.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
		Else
			labfield1.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		End If
		If gfield2 <> "" Then
			labfield2.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
		Else
			labfield2.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		End If
		If gfield3 <> "" Then
			labfield3.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
		Else
			labfield3.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		End If
		If gfield4 <> "" Then
			labfield4.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
		Else
			labfield4.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		End If
		If gfield5 <> "" Then
			labfield5.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
		Else
			labfield5.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		End If
		If gfield6 <> "" Then
			labfield6.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
		Else
			labfield6.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		End If
		If gfield7 <> "" Then
			labfield7.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
		Else
			labfield7.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		End If
		If gfield8 <> "" Then
			labfield8.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
		Else
			labfield8.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
		End If
		' Looks up the entry name in illness, ignoring case. Picture4 becoming visible ends the
		' loop, so gentrypointer keeps the first matching index. Example: name "Stroke" with
		' illness(3) translating to "stroke" gives gentrypointer = 3.
		s = LCase(entryname.Text)
		a = 1
		Do While illness(a) <> "" And Not Picture4.Visible
			If LCase(TranslateDescription(illness(a))) = s Then
				Picture4.Visible = True
				gentrypointer = a
			End If
			a = a + 1
		Loop
	End Sub
	''' <summary>
	''' Returns the trimmed text of one field. It finds Chr(2) followed by the two-character code,
	''' skips those three characters and stops at the next Chr(2) or at the end of the record.
	''' Example: a record of Chr(2) + "15Stroke " + Chr(2) + "01x" with field "15" gives k = 1 and
	''' text from position 4, which is cut at the next Chr(2) and trimmed to "Stroke". A code that
	''' is not present gives "".
	''' </summary>
	Private Function GetFieldValue(ByVal recordis As String, ByVal field As String) As String
		fieldvalue = ""
		j = recordis
		i = Chr(2) & field
		k = InStr(1, j, CStr(i))
		If Not (k = 0) Then
			fieldvalue = Mid(j, k + 3, 60000)
			k = InStr(fieldvalue, Chr(2))
			If Not (k = 0) Then fieldvalue = Mid(fieldvalue, 1, k - 1)
			fieldvalue = Trim(fieldvalue)
		End If
		GetFieldValue = fieldvalue
	End Function
	''' <summary>
	''' Builds the record for the form's current state in the layout GetFieldValue reads: the name
	''' first, then only the non-empty fields 01–08 and 20, then the summary (even when empty), and
	''' a closing Chr(2). Example: name "X", gfield2 "y" and summary "s", with the rest empty, give
	''' Chr(2)+"15X"+Chr(2)+"02y"+Chr(2)+"21s"+Chr(2). The whole string then goes through
	''' EncodeText.
	''' </summary>
	Private Sub CombineFields()
		gcombinedfield = Chr(2) & "15" & entryname.Text
		If gfield1 <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "01" & gfield1
		If gfield2 <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "02" & gfield2
		If gfield3 <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "03" & gfield3
		If gfield4 <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "04" & gfield4
		If gfield5 <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "05" & gfield5
		If gfield6 <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "06" & gfield6
		If gfield7 <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "07" & gfield7
		If gfield8 <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "08" & gfield8
        If gimage <> "" Then gcombinedfield = gcombinedfield & Chr(2) & "20" & gimage
        gcombinedfield = gcombinedfield & Chr(2) & "21" & summaryfield.Text
		gcombinedfield = gcombinedfield & Chr(2)
		gcombinedfield = EncodeText(gcombinedfield)
	End Sub
	''' <summary>
	''' When slot 1 already holds a record, the file is not read again, so records changed but not
	''' yet saved survive a reopening of the form. Lines go into slots 1, 2 and on in file order. An
	''' error stops the reading, keeps the lines already read and closes the file.
	''' </summary>
	Friend Sub OpenFile()
		If gbrainmindarray(1) <> "" Then Return
        Dim a As Short
        Dim filein As String = gdrivetouse & "\" & gusenetdirectory & "\BrainMindData"
		On Error GoTo OpenFileError
        a = 1
        FileOpen(72, filein, OpenMode.Input)
        Do Until (EOF(72))
			gbrainmindarray(a) = LineInput(72)
			a = a + 1
		Loop 
		FileClose(72)
OpenFileError: 
		FileClose(72)
	End Sub
	''' <summary>
	''' Rewrites BrainMindData from the array only when gdatabaseupdated is set. It leaves out the
	''' "0" placeholders, so slot numbers shift on the next load.
	''' </summary>
	Private Sub SaveToFile()

		If Not gdatabaseupdated Then Return
		On Error GoTo SaveToFileError
        Dim a As Short
        Dim filetowrite As String = gdrivetouse & "\" & gusenetdirectory & "\BrainMindData"
        FileOpen(13, filetowrite, OpenMode.Output)
        a = 1
        Do While gbrainmindarray(a) <> ""
			If gbrainmindarray(a) <> "0" Then PrintLine(13, gbrainmindarray(a))
			a = a + 1
		Loop
		' The flag is cleared only after every line has been written. An error jumps past this
		' line, so the flag stays set, the user is told, and mnback_Click keeps the form open.
		gdatabaseupdated = False
		FileClose(13)
SaveToFileError: 
		FileClose(13)
		If gdatabaseupdated Then MsgBox("The data could not be saved", , ggeneraltitle)
	End Sub
	''' <summary>
	''' Gives all eight field labels the same background. Each labfield click handler calls this
	''' first and then gives its own label the WHITE background, which marks the field Text1 is
	''' editing.
	''' </summary>
	Private Sub SetLabelBackground()
		labfield1.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFC0)
		labfield2.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFC0)
		labfield3.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFC0)
		labfield4.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFC0)
		labfield5.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFC0)
		labfield6.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFC0)
		labfield7.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFC0)
		labfield8.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFC0)
	End Sub
	''' <summary>
	''' Appends the chosen file to the comma-separated list in images, the same format FormatFields
	''' splits. images_TextChanged then copies the list into gimage so that CombineFields saves it.
	''' Cancelling the dialog leaves the list unchanged.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command1.Click
		Dim dialog As OpenFileDialog
		Me.Cursor = Cursors.WaitCursor
		dialog = New OpenFileDialog
		dialog.InitialDirectory = "c:\"
		dialog.Filter = "All Files (*.*)|*.*|Data Files (*.jpg)|*.jpg"
		dialog.FilterIndex = 1
		dialog.RestoreDirectory = True
		If dialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Me.Cursor = Cursors.Default : Exit Sub
		If images.Text = "" Then
			images.Text = dialog.FileName
		Else
			images.Text = images.Text & "," & dialog.FileName
		End If
		Me.Cursor = Cursors.Default
	End Sub
	''' <summary>
	''' Toggles between an image-only view, where Picture1 fills most of the window and both frames
	''' are hidden, and the normal view. The normal view is laid out again by ChangeWindowSize with
	''' enlarged-text mode off. The button caption records which view is current.
	''' </summary>
	Private Sub Command6_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command6.Click
		If Command6.Text = "show only image" Then
			Picture1.Top = 73
			Frame1.Visible = False
			Frame2.Visible = False
			Picture1.Width = Me.Width - 40
			Picture1.Height = Me.Height - 150
			Command6.Text = "show text and image"
			Exit Sub
		End If
		Command6.Text = "show only image"
		Frame1.Visible = True
		Frame2.Visible = True
        gtextareaenlarged = False
        ChangeWindowSize()
	End Sub
	''' <summary>
	''' Runs the form's setup only while gbrainpresactive is false; later activations only reset the
	''' cursor. Setup loads the data file and fills List1 (entry names), List2 (glocalsymptoms),
	''' List4 (distinct field-08 values) and List6 (CombinedSymptoms). It then starts a blank entry
	''' and shows List1.
	''' </summary>
	Private Sub Brain_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
		Dim a, aptr As Short
		Dim b As Boolean
		Dim s, st As String

		If gbrainpresactive Then Me.Cursor = Cursors.Default : Return
		Me.Cursor = Cursors.WaitCursor
		gbrainpresactive = True
		gtextareaenlarged = False
		' A nonzero gsavecurptr, set by Picture4_Click_1, reloads that record and selects field 1.
		If Not (gsavecurptr = 0) Then gmaintmaincurptr = gsavecurptr : FormatFields() : labfield1_Click(labfield1, New System.EventArgs())
		If ghelpenabled Then MsgBox("There are two aspects to this function. There is the maintenance (add/update) and analysis funciton.")
		gbrainpresactive = True
		gentrypointer = 0
		gdatabaseupdated = False
		gsavecurptr = 0
		gtextareaenlarged = False
		gmaintmainfieldname = "field1"

		' nl is empty here, so the sample lines in gfield1 are joined without line breaks.
		nl = ""
		gfield1 = "Weight (typical): 1.4 kg (3 lbs); male brains on average 10% larger than female brain" & nl & nl & "Size (typical): 1200 cubic centimetres (71 cubic inches)" & nl & nl & "Range in size: from 750 cc to 2100 cc)" & nl & nl & "No difference in intelligence or function due to brain size"
		gfield2 = "Develops from the Spinal bulb."
		gfield3 = "The brain as a whole."

        OpenFile()

        BuildList1()

		List2.Items.Clear()
		a = 1
		Do While glocalsymptoms(a) <> ""
            List2.Items.Add(glocalsymptoms(a))
			a = a + 1
		Loop

        ' usertext8 is rebuilt from scratch. For each live record, field 08 is split by
        ' ParseUsingComma into word(), and each word not already present goes into the first empty
        ' slot of usertext8. Example: records holding "a,b" and "b,c" give usertext8 = "a", "b",
        ' "c".
        Array.Clear(usertext8, 0, usertext8.Length)

        List4.Items.Clear()
		gptr = 1
		aptr = 1
		Do While gbrainmindarray(aptr) <> ""
			If gbrainmindarray(aptr) <> "0" Then
				s = GetFieldValue(gbrainmindarray(aptr), "08")
				If s <> "" Then
					s = TranslateDescription(s)
					st = ParseUsingComma(s)
					a = 1
					Do While word(a) <> ""
						b = False
						gptr = 1
						' The scan stops on a match or at the first empty slot. With no match,
						' gptr is left on that empty slot, which is where the new word is stored.
						Do While Not (usertext8(gptr) = "") And Not b
							If word(a) = usertext8(gptr) Then b = True
							gptr = gptr + 1
						Loop 
						If Not b Then usertext8(gptr) = word(a)
						a = a + 1
					Loop
				End If
			End If
			aptr = aptr + 1
		Loop

        a = 1
		Do While usertext8(a) <> ""
			List4.Items.Add(usertext8(a))
			a = a + 1
		Loop
		List6.Items.Clear()
		a = 1
		Do While CombinedSymptoms(a) <> ""
			List6.Items.Add(CombinedSymptoms(a))
			a = a + 1
		Loop
		' Starting a blank entry leaves gmaintmaincurptr at 0, so Update refuses to run until a
		' record is picked, and Add creates a new record.
		mnnewentry_Click(mnNewEntry, New System.EventArgs())

        Button4_Click(Button4, New System.EventArgs())

        Me.Cursor = Cursors.Default
	End Sub
	''' <summary>
	''' Shift holds KeyData's modifier bits shifted down (1 for Shift, 2 for Control, 4 for Alt). F2
	''' therefore undoes only with no modifier held, while F3 (back, which saves first) and F5 (find
	''' next) act with any modifiers.
	''' </summary>
	Private Sub Brain_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
		Dim keycode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case Shift
			Case 0
				Select Case keycode

				Case System.Windows.Forms.Keys.F2
					mnundo_Click(mnundo, New System.EventArgs())
				End Select
			Case 4
				Select Case keycode
				End Select
			Case 5
				Select Case keycode
				End Select
		End Select
		If keycode = System.Windows.Forms.Keys.F3 Then mnback_Click(mnBack, New System.EventArgs())
		If keycode = System.Windows.Forms.Keys.F5 Then mnfindnext_Click(mnfindnext, New System.EventArgs())

        If gkeydownprocessing Then Return

    End Sub
	Private Sub Brain_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		Show()
	End Sub
	''' <summary>
	''' Every resize recomputes the layout, and gtextareaenlarged chooses between the two layouts in
	''' ChangeWindowSize.
	''' </summary>
	Private Sub Brain_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize
		ChangeWindowSize()
	End Sub
	''' <summary>
	''' Keeps gimage in step with the images box, for hand edits and for Command1_Click alike, so
	''' that CombineFields writes the list shown.
	''' </summary>
	Private Sub images_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles images.TextChanged
		gimage = images.Text
	End Sub
	Private Sub labfield2_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfield2.Click
		' The field name is set before Text1 is filled. Text1_TextChanged copies Text1 into the
		' field this name points to, so the reverse order would write this field's text into the
		' previously selected field.
		gmaintmainfieldname = "field2"
		Text1.Text = gfield2
		SetLabelBackground()
		labfield2.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		Text1.Focus()

	End Sub
	Private Sub labfield3_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfield3.Click
        ' Unlike the other label handlers, this one also sets nl to vbCrLf.
        nl = vbCrLf
		gmaintmainfieldname = "field3"
		Text1.Text = gfield3
		SetLabelBackground()
		labfield3.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		Text1.Focus()
	End Sub
	''' <summary>
	''' Field 1 is the field shown after a record loads. Focus moves to Text1 only when it is
	''' visible, and the caret is left with no selection.
	''' </summary>
	Private Sub labfield1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfield1.Click
		gmaintmainfieldname = "field1"
		Text1.Text = gfield1
		SetLabelBackground()
		labfield1.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		If Text1.Visible Then Text1.Focus()
        Text1.SelectionLength = 0
    End Sub
	Private Sub labfield4_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfield4.Click
		gmaintmainfieldname = "field4"
		Text1.Text = gfield4
		SetLabelBackground()
		labfield4.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		Text1.Focus()
	End Sub
	Private Sub labfield5_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfield5.Click
		gmaintmainfieldname = "field5"
		Text1.Text = gfield5
		SetLabelBackground()
		labfield5.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		Text1.Focus()
	End Sub
	Private Sub labfield6_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfield6.Click
		gmaintmainfieldname = "field6"
		Text1.Text = gfield6
		SetLabelBackground()
		labfield6.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		Text1.Focus()
	End Sub
	Private Sub labfield7_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfield7.Click
		gmaintmainfieldname = "field7"
		Text1.Text = gfield7
		SetLabelBackground()
		labfield7.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		Text1.Focus()
	End Sub
	Private Sub labfield8_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfield8.Click
		gmaintmainfieldname = "field8"
		Text1.Text = gfield8
		SetLabelBackground()
		labfield8.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		Text1.Focus()
	End Sub
	''' <summary>
	''' Steps back one picture. FormatFields leaves slot 0 empty, so on the first picture the check
	''' returns at once. The right arrow is shown because the picture just left lies after this one,
	''' and the left arrow stays only while an earlier slot holds a path.
	''' </summary>
	Private Sub leftarrowmain_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles leftarrowmain.Click
		Dim b As String
		If gimagetable(gcurrentpictureptr - 1) = "" Then Exit Sub
		gcurrentpictureptr = gcurrentpictureptr - 1
		b = LoadAPicture(gimagetable(gcurrentpictureptr))
		On Error GoTo DisplayImageError
		ShowImage(Picture1, System.Drawing.Image.FromFile(b))
		Picture1.Visible = True
		rightarrowmain.Visible = True

        If gimagetable(gcurrentpictureptr - 1) <> "" Then

            leftarrowmain.Visible = True

        Else

            leftarrowmain.Visible = False

        End If
		Exit Sub

DisplayImageError: 
		MsgBox("Missing picture " & gimagetable(gcurrentpictureptr))

    End Sub
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List1.SelectedIndexChanged
		Dim a, aptr As Short
		Dim b As Boolean
		Dim s, st As String
		' BuildList1 clears List1, which fires this with no item; the current entry is kept.
		If List1.SelectedItem Is Nothing Then Exit Sub
		Me.Cursor = Cursors.WaitCursor
        gmaintmaincurptr = 0
        gcurrententryname = ""

        ' An item may carry a bracketed suffix; the name is the text before the first "[",
        ' trimmed. Example: "Stroke [2]" gives "Stroke".
        st = CStr(List1.SelectedItem)

        aptr = InStr(st, "[")

			If aptr > 0 Then st = Mid(st, 1, aptr - 1)

            st = Trim(st)

			b = False

        a = 1
        ' Stops at the first record whose translated name matches, ignoring case. a is then one
        ' past that record, hence a - 1 below. With no match gmaintmaincurptr stays 0, and
        ' FormatFields returns at once.
        Do While gbrainmindarray(a) <> "" And Not b

			If gbrainmindarray(a) <> "0" Then

	            s = GetFieldValue(gbrainmindarray(a), "15")

	            s = TranslateDescription(s)

				s = LCase(s)

	            ' gcurrententryname keeps the lower-cased name; mnupdate_Click compares it with
	            ' the name box to decide whether to rebuild List1.
	            If s = LCase(st) Then b = True : gcurrententryname = s

			End If
			a = a + 1
		Loop

        If b Then gmaintmaincurptr = a - 1

		gimage = ""

		FormatFields()
		labfield1_Click(labfield1, New System.EventArgs())
		Me.Cursor = Cursors.Default
	End Sub
	''' <summary>
	''' Adds the selected symptom to field 6 as a comma-separated list. labfield6_Click first makes
	''' field 6 the field Text1 edits. The duplicate test wraps both sides in commas, so whole items
	''' are compared. Example: Text1 "back pain" and symptom "pain" give ",back pain," and ",pain,",
	''' which do not match, so Text1 becomes "back pain,pain".
	''' </summary>
	Private Sub List2_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List2.SelectedIndexChanged
        Dim x, b As String
		If List2.SelectedItem Is Nothing Then Exit Sub

        labfield6_Click(labfield6, New System.EventArgs())

        b = CStr(List2.SelectedItem)

        x = b

		' The result of ImproveFormat is used unless it is empty; in that case the item text is
		' kept.
		x = ImproveFormat(x)

        If x = "" Then x = b

        ' gmessageboxshown is set only while the message box is open.
        If (InStr("," & Text1.Text & ",", "," & x & ",")) > 0 Then gmessageboxshown = True : MsgBox("Symptom/Sign already part of the inquiry") : gmessageboxshown = False : Exit Sub

        If gmaintmainfieldname <> "field6" Then Exit Sub

        ' A trailing comma is not doubled: "a," plus "b" gives "a,b". An empty Text1 takes the
        ' item alone.
        If Text1.Text <> "" Then

			Text1.Text = Trim(Text1.Text)

            If Strings.Right(Text1.Text, 1) = "," Then

                Text1.Text = Text1.Text & x

            Else

                Text1.Text = Text1.Text & "," & x

            End If

		End If

        If Text1.Text = "" Then

			Text1.Text = x

        End If

	End Sub

	''' <summary>
	''' Opens the entry picked from the find results, after dropping a leading parenthesised prefix.
	''' Example: "(3) Stroke" becomes "Stroke". When no record matches, the form is left as it is,
	''' but gmaintmaincurptr has already been set to 0, so Update reports that no entry is selected.
	''' </summary>
	Private Sub List5_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List5.SelectedIndexChanged
		Dim a, aptr As Short
		Dim b As Boolean
		Dim st As String
		Me.Cursor = Cursors.WaitCursor
        gmaintmaincurptr = 0
        b = False
        st = CStr(List5.SelectedItem)
		st = Trim(st)
		If Strings.Left(st, 1) = "(" Then
			aptr = InStr(st, ")")
			If aptr > 0 Then st = Mid(st, aptr + 1, 3200)
			st = Trim(st)
		End If
		a = 1
		Do While Not (gbrainmindarray(a) = "") And Not b
			If gbrainmindarray(a) <> "0" AndAlso LCase(TranslateDescription(GetFieldValue(gbrainmindarray(a), "15"))) = LCase(st) Then b = True
			a = a + 1
		Loop 
		If b Then
			gmaintmaincurptr = a - 1
			gimage = ""
			FormatFields()
			labfield1_Click(labfield1, New System.EventArgs())
		End If
		Me.Cursor = Cursors.Default
	End Sub
	''' <summary>
	''' Works like List2_SelectedIndexChanged but takes items from CombinedSymptoms. The item is
	''' trimmed first, the field check runs before the duplicate test, and a duplicate also moves
	''' focus to searchlabel.
	''' </summary>
	Private Sub List6_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List6.SelectedIndexChanged
		Dim s, st As String
		If List6.SelectedItem Is Nothing Then Exit Sub

        labfield6_Click(labfield6, New System.EventArgs())

        st = CStr(List6.SelectedItem)
		s = st

            s = Trim(s)

        s = ImproveFormat(s)

        If s = "" Then s = st

        If gmaintmainfieldname <> "field6" Then Exit Sub
		If (InStr("," & Text1.Text & ",", "," & s & ",")) > 0 Then gmessageboxshown = True : MsgBox("Symptom/Sign already part of the inquiry") : gmessageboxshown = False : searchlabel.Focus() : Me.Cursor = Cursors.Default : Exit Sub
		If Text1.Text <> "" Then
			Text1.Text = Trim(Text1.Text)
			If Strings.Right(Text1.Text, 1) = "," Then
				Text1.Text = Text1.Text & s
			Else
				Text1.Text = Text1.Text & "," & s
			End If
		End If
		If Text1.Text = "" Then Text1.Text = s
    End Sub
	''' <summary>
	''' Adds one of the fixed phrases Button3_Click puts in List7, using the same comma and
	''' duplicate rules as List2_SelectedIndexChanged.
	''' </summary>
	Private Sub List7_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List7.SelectedIndexChanged
		Dim s, st As String

        labfield6_Click(labfield6, New System.EventArgs())

        st = CStr(List7.SelectedItem)
		s = st

            s = ImproveFormat(s)

            If s = "" Then s = st

        If (InStr("," & Text1.Text & ",", "," & s & ",")) > 0 Then gmessageboxshown = True : MsgBox("Symptom/Sign already part of the inquiry") : gmessageboxshown = False : Exit Sub

        If gmaintmainfieldname <> "field6" Then Exit Sub

        If Text1.Text <> "" Then

            Text1.Text = Trim(Text1.Text)

            If Strings.Right(Text1.Text, 1) = "," Then

                Text1.Text = Text1.Text & s

            Else

                Text1.Text = Text1.Text & "," & s

            End If

        End If

        If Text1.Text = "" Then

            Text1.Text = s

        End If
	End Sub
	''' <summary>
	''' Opens the entry named by the selected item, with the same "[" suffix stripping and name
	''' match as List1_SelectedIndexChanged.
	''' </summary>
	Private Sub List8_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List8.SelectedIndexChanged
		Dim a, aptr As Short
		Dim b As Boolean
		Dim st As String
		Me.Cursor = Cursors.WaitCursor
		gmaintmaincurptr = 0
		st = CStr(List8.SelectedItem)
		aptr = InStr(st, "[")
		If aptr > 0 Then st = Mid(st, 1, aptr - 1)
		st = Trim(st)
		b = False
		a = 1
		Do While Not (gbrainmindarray(a) = "") And Not b
			If gbrainmindarray(a) <> "0" AndAlso LCase(TranslateDescription(GetFieldValue(gbrainmindarray(a), "15"))) = LCase(st) Then b = True
			a = a + 1
		Loop 
		If b Then gmaintmaincurptr = a - 1
		gimage = ""
		FormatFields()
		labfield1_Click(labfield1, New System.EventArgs())
		Me.Cursor = Cursors.Default
	End Sub
	''' <summary>
	''' Adds the form's contents as a new record. Two duplicate checks run first. The first compares
	''' the translated names of live records, ignoring case. The second searches every stored record
	''' for the encoded name together with its Chr(2) delimiters.
	''' </summary>
	Public Sub mnAdd_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnAdd.Click
        Dim a As Short
        Dim x, s As String
		If entryname.Text = "" Then MsgBox("Entry has no name", , ggeneraltitle) : Exit Sub
		Me.Cursor = Cursors.WaitCursor
		a = 1
		Do While gbrainmindarray(a) <> ""
			If gbrainmindarray(a) <> "0" Then
				s = UCase(TranslateDescription((GetFieldValue(gbrainmindarray(a), "15"))))
				If s = UCase(entryname.Text) Then MsgBox("Entry by the same name already exists") : Me.Cursor = Cursors.Default : Exit Sub
			End If
			a = a + 1
		Loop
        nl = vbCrLf
        entryname.Text = Trim(entryname.Text)
		s = EncodeText(entryname.Text)
		x = Chr(2) & "15" & s & Chr(2)
		Dim aptr As Short
		Dim b As Boolean
		aptr = 1
		b = False
		Do While Not (gbrainmindarray(aptr) = "")
			If InStr(gbrainmindarray(aptr), x) > 0 Then b = True
			aptr = aptr + 1
		Loop 
		If b Then
			MsgBox("Entry by the same name already exists", , ggeneraltitle)
			Me.Cursor = Cursors.Default
			Exit Sub
		End If
		Me.Cursor = Cursors.WaitCursor
		' The record goes into the first empty slot, after any "0" placeholders, which are not
		' reused. gmaintmaincurptr then points to it, so a later Update overwrites this record
		' instead of adding another.
		aptr = 1
		Do While gbrainmindarray(aptr) <> ""
			aptr = aptr + 1
		Loop 
		gmaintmaincurptr = aptr
		aptr = gmaintmaincurptr
		CombineFields()
        gbrainmindarray(aptr) = gcombinedfield
        gdatabaseupdated = True
		BuildList1()
		Me.Cursor = Cursors.Default
		MsgBox("Added")

        searchlabel.Focus()
    End Sub
	''' <summary>
	''' Saves pending changes before closing. If SaveToFile leaves gdatabaseupdated set, the save
	''' failed, and the form stays open with the changes still in memory.
	''' </summary>
	Public Sub mnback_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnBack.Click
        Me.Cursor = Cursors.WaitCursor
		If gdatabaseupdated Then SaveToFile()
		If gdatabaseupdated Then Me.Cursor = Cursors.Default : Exit Sub
		Close()
	End Sub
	Public Sub mncopy_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnCopy.Click
		' With nothing selected, the clipboard is left as it was. A clipboard error is reported
		' to the user.
		On Error GoTo CopyFailed
		If Text1.SelectedText = "" Then Exit Sub
        My.Computer.Clipboard.Clear()
		Clipboard.SetText(Text1.SelectedText)
		Exit Sub
CopyFailed:
		MsgBox("Unable to copy to the clipboard")
	End Sub
	Public Sub mnCut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnCut.Click
		' As in copy, an empty selection leaves the clipboard as it was. A clipboard error is
		' reported and the selection is kept.
		On Error GoTo CutFailed
		If Text1.SelectedText = "" Then Exit Sub
        My.Computer.Clipboard.Clear()
		Clipboard.SetText(Text1.SelectedText)
		Text1.SelectedText = ""
		Exit Sub
CutFailed:
		MsgBox("Unable to copy to the clipboard")
	End Sub
	''' <summary>
	''' Writes the setup file, then ends the program with End without calling SaveToFile. Record
	''' changes made since the last save are therefore dropped.
	''' </summary>
	Public Sub mnexitnosave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnExitNoSave.Click
		SaveSetupFile()
		End
	End Sub
	''' <summary>
	''' Lists in List5 the name of each live record whose whole translated text contains the search
	''' text, ignoring case. The text is kept in gsavesearchtext as the default for the next search.
	''' </summary>
	Public Sub mnFind_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnfind.Click
		Dim found As Boolean
		Dim a As Short
		Dim c As Boolean
        Dim x, s As String

        s = gsavesearchtext
		s = InputBox("Enter what to look for", ggeneraltitle, s)
		If s = "" Then Exit Sub
		s = LCase(s)
		gsavesearchtext = s
		Me.Cursor = Cursors.WaitCursor
		c = False
		a = 1
		Do While Not (gbrainmindarray(a) = "") And Not found
			If gbrainmindarray(a) <> "0" Then
				If InStr(LCase(TranslateDescription(gbrainmindarray(a))), s) > 0 Then
					x = GetFieldValue(gbrainmindarray(a), "15")
					x = TranslateDescription(x)
					' List5 is cleared only at the first hit, so a search with no hits keeps the
					' previous results and shows a message instead.
					If Not c Then List5.Items.Clear() : c = True
					List5.Items.Add(x)
				End If
			End If
			a = a + 1
		Loop 
		If Not c Then MsgBox("No information")
		' The results replace the other lists on screen; the Button handlers switch back.
		If c Then List1.Visible = False : List2.Visible = False : List4.Visible = False : List6.Visible = False : List5.Visible = True
		Me.Cursor = Cursors.Default
    End Sub
	''' <summary>
	''' Selects the first match in Text1, ignoring case, and records its position in glastoffeset
	''' for mnfindnext_Click. When Text1 is hidden or the text is absent, glastoffeset becomes 0, so
	''' the next search starts at the beginning.
	''' </summary>
	Public Sub mnfindmark_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnfindmark.Click
		Dim s As String
		Dim t As String
		Dim u As String
		s = gsavesearchtext
		t = s
        s = InputBox("Enter what to look for", ggeneraltitle, s)
		Dim a As Integer
		If s = "" Then Exit Sub
		u = UCase(s)

		If Text1.Visible Then
            a = InStr(1, UCase(Text1.Text), u)
            If a = 0 Then MsgBox("Search words not found")
            Text1.Focus()
            If Not (a = 0) Then
                Text1.SelectionStart = a - 1
                Text1.SelectionLength = Len(s)
            End If
		End If
			gsavesearchtext = s
			glastoffeset = a

	End Sub
	Public Sub mnfindnext_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnfindnext.Click
		Dim a As Integer
		Dim s As String
		Dim u As String
		u = gsavesearchtext
		If u = "" Then Exit Sub

        s = UCase(u)
        ' The search starts one past the last match, so the same hit is not found again. Example:
        ' Text1 "ab ab", search "ab" and glastoffeset = 1 give a = 4. When nothing more is found,
        ' the offset is kept.
        a = InStr(glastoffeset + 1, UCase(Text1.Text), s)
        If a = 0 Then MsgBox("Search words not found") : Exit Sub
        Text1.Focus()
        ' InStr counts from 1 while SelectionStart counts from 0, hence a - 1, giving 3 in the
        ' example above.
        Text1.SelectionStart = a - 1
			Text1.SelectionLength = Len(u)
			glastoffeset = a

	End Sub
	''' <summary>
	''' Resets the form to a blank entry. Setting gmaintmaincurptr to 0 detaches it from any record,
	''' the fields are emptied and field 1 is marked current.
	''' </summary>
	Public Sub mnnewentry_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnNewEntry.Click
		ClearFields()
		SetLabelBackground()
		labfield1.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
		gmaintmaincurptr = 0
		Text1.Text = ""
		gfield1 = ""
		gfield2 = ""
		gfield3 = ""
		gfield4 = ""
		gfield5 = ""
		gfield6 = ""
		gfield7 = ""
		gfield8 = ""
		gimage = ""
		gmaintmainfieldname = "field1"
		Picture1.Visible = False
		summaryfield.Text = "type= ; subtype= ; location= ; size = ; disease name = ; misdiagnosed as= ; brain type = ; additional info= ;"

        summaryfield.SelectionStart = 0
    End Sub
	''' <summary>
	''' Replaces the selection in Text1 with the clipboard text. Errors are ignored, so a failed
	''' read leaves Text1 unchanged.
	''' </summary>
	Public Sub mnPaste_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnPaste.Click
		On Error Resume Next
		Text1.SelectedText = Clipboard.GetText()
	End Sub
	''' <summary>
	''' Passes the title and database name through globals, then shows the Databank form.
	''' </summary>
	Public Sub mnpres_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnpres.Click
		gwantdoctitle = "Brain"
		Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        My.Forms.Databank.Show()
    End Sub
	''' <summary>
	''' Marks the current record removed by writing "0" into its slot instead of shifting the array.
	''' The slot numbers of other records stay valid until SaveToFile drops the placeholder.
	''' </summary>
	Public Sub mnRemove_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnRemove.Click
		If Not (gmaintmaincurptr = 0) Then
		Else
			MsgBox("No entry has been selected")
			Exit Sub
		End If
		If MsgBox("Confirm remove request", MsgBoxStyle.OkCancel, ggeneraltitle) = MsgBoxResult.Cancel Then
			MsgBox("Request cancelled")
			Exit Sub
		End If
		gbrainmindarray(gmaintmaincurptr) = "0"

        gdatabaseupdated = True

		ClearFields()
		BuildList1()
		MsgBox("Removed")
	End Sub
	''' <summary>
	''' Undo takes the top of the stack, which is the slot before the first empty one. The top
	''' usually equals the current text, so it steps back one more when a &gt; 2. Example: stack
	''' "a","ab","abc" with Text1 "abc" gives a = 3, then 2, so Text1 becomes "ab" and slots 3 and 2
	''' are cleared.
	''' </summary>
	Public Sub mnundo_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnundo.Click
		Dim a As Short
		' gundoactive stops Text1_TextChanged from pushing the restored text back onto the stack.
		gundoactive = True
		a = 1
		Do While Not (gundo(a) = "") And a < 51
			a = a + 1
		Loop 
		If a > 1 Then a = a - 1
		If gundo(a) <> "" Then
			If gundo(a) = Text1.Text And a > 2 Then gundo(a) = "" : a = a - 1
			Text1.Text = gundo(a)
			gundo(a) = ""
		End If
		gundoactive = False
	End Sub
	''' <summary>
	''' Overwrites the current record's slot with the form's contents, so the record keeps its
	''' position. List1 is rebuilt only when the name box differs from gcurrententryname.
	''' </summary>
	Public Sub mnupdate_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnUpdate.Click
		If Not (gmaintmaincurptr = 0) Then
		Else
			MsgBox("No entry has been selected")
			Exit Sub
		End If
		If entryname.Text = "" Then MsgBox("Entry has no name", , ggeneraltitle) : Exit Sub
		Me.Cursor = Cursors.WaitCursor
		CombineFields()
        gbrainmindarray(gmaintmaincurptr) = gcombinedfield
        gdatabaseupdated = True
        If gcurrententryname <> entryname.Text Then BuildList1()
        Me.Cursor = Cursors.Default
        searchlabel.Focus()
		MsgBox("Updated")
    End Sub
	''' <summary>
	''' Mirrors leftarrowmain_Click. The slot after the last path is left empty by FormatFields,
	''' which stops the stepping at the final picture.
	''' </summary>
	Private Sub rightarrowmain_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles rightarrowmain.Click
		Dim b As String
		If gimagetable(gcurrentpictureptr + 1) = "" Then Exit Sub
		gcurrentpictureptr = gcurrentpictureptr + 1
		b = LoadAPicture(gimagetable(gcurrentpictureptr))
		On Error GoTo DisplayImageError
		ShowImage(Picture1, System.Drawing.Image.FromFile(b))
		Picture1.Visible = True
        leftarrowmain.Visible = True

        If gimagetable(gcurrentpictureptr + 1) <> "" Then

            rightarrowmain.Visible = True

        Else

            rightarrowmain.Visible = False

        End If
		Exit Sub
DisplayImageError: 
		MsgBox("Missing picture " & gimagetable(gcurrentpictureptr))
	End Sub
	''' <summary>
	''' Filters the visible side list as the search text changes. Input of one or two characters is
	''' ignored, and an empty box restores the full list. The text splits into two terms at the
	''' first comma, or failing that at the first space, and an item must contain both, ignoring
	''' case. Example: "head pain" gives s = "head" and s1 = "pain".
	''' </summary>
	Private Sub search_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles search.TextChanged
		Dim a, bb As Short
		Dim b As Boolean
        Dim x, s, s1 As String
        s = ""
        s1 = ""

        If Len(search.Text) = 1 Or Len(search.Text) = 2 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        s = Trim(search.Text)
		bb = InStr(search.Text, ",")
		If bb > 0 Then
			s1 = Mid(search.Text, bb + 1, 32000)
			s = Mid(search.Text, 1, bb - 1)
		End If
		If s1 = "" Then
			bb = InStr(search.Text, " ")
			If bb > 0 Then
				s1 = Mid(search.Text, bb + 1, 32000)
				s = Mid(search.Text, 1, bb - 1)
			End If
		End If
		s = Trim(s)
		s1 = Trim(s1)
		s = LCase(s)
		s1 = LCase(s1)

		If List1.Visible Then
            ' List1 is cleared only when the first match is found, so input that matches nothing
            ' leaves the previous list in place.
            If search.Text = "" Then List1.Items.Clear() : BuildList1() : Me.Cursor = Cursors.Default : Exit Sub
            b = False
			a = 1
			Do While Not (gbrainmindarray(a) = "")
				If gbrainmindarray(a) <> "0" Then
					x = GetFieldValue(gbrainmindarray(a), "15")
					x = TranslateDescription(x)
					x = x
					bb = InStr(LCase(x), LCase(s))
					If bb > 0 And s1 = "" Then
						If Not b Then List1.Items.Clear() : b = True
						List1.Items.Add(x)
					End If
					If bb > 0 And s1 <> "" Then
						bb = InStr(LCase(x), LCase(s1))
						If bb > 0 Then
							If Not b Then List1.Items.Clear() : b = True
							List1.Items.Add(x)
						End If
					End If
				End If
				a = a + 1
			Loop 
			Me.Cursor = Cursors.Default
			Exit Sub
		End If

        ' List2, List4 and List6 are cleared first and then refilled, so input with no match
        ' leaves them empty. List6 has no separate empty-text case; an empty s matches at position
        ' 1 in InStr, so every item is added back.
        If List2.Visible Then

            If search.Text = "" Then
				List2.Items.Clear()
				a = 1
				Do While Not (glocalsymptoms(a) = "")
					List2.Items.Add(glocalsymptoms(a))
					a = a + 1
				Loop
				Me.Cursor = Cursors.Default
				Exit Sub
			End If
			List2.Items.Clear()
			a = 1
			Do While glocalsymptoms(a) <> ""
				bb = InStr(LCase(glocalsymptoms(a)), s)
				If bb > 0 Then
					If s1 = "" Then List2.Items.Add(glocalsymptoms(a))
					If s1 <> "" Then bb = InStr(LCase(glocalsymptoms(a)), s1) : If bb > 0 Then List2.Items.Add(glocalsymptoms(a))
				End If
				a = a + 1
			Loop
		End If

        If List4.Visible Then

            If search.Text = "" Then
				List4.Items.Clear()
				a = 1
				Do While Not (usertext8(a) = "")
					List4.Items.Add(usertext8(a))
					a = a + 1
				Loop
				Me.Cursor = Cursors.Default
				Exit Sub
			End If
			List4.Items.Clear()
			a = 1
			Do While usertext8(a) <> ""
				' Slots holding "0" are skipped.
				If usertext8(a) <> "0" Then
					bb = InStr(LCase(usertext8(a)), LCase(s))
					If bb > 0 Then
						If s1 = "" Then List4.Items.Add(usertext8(a))
						If s1 <> "" Then bb = InStr(LCase(usertext8(a)), LCase(s1)) : If bb > 0 Then List4.Items.Add(usertext8(a))
					End If
				End If
				a = a + 1
			Loop
		End If

		If List6.Visible Then

			List6.Items.Clear()
			a = 1
			Do While CombinedSymptoms(a) <> ""
				bb = InStr(LCase(CombinedSymptoms(a)), s)
				If bb > 0 Then
					If s1 = "" Then List6.Items.Add(CombinedSymptoms(a))
					If s1 <> "" Then bb = InStr(LCase(CombinedSymptoms(a)), s1) : If bb > 0 Then List6.Items.Add(CombinedSymptoms(a))
				End If
				a = a + 1
			Loop
        End If
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Copies each change in Text1 into the gfield named by gmaintmainfieldname. Unless an undo is
    ''' being applied, it then stores the text in the first empty gundo slot. The scan stops at 51,
    ''' so once slots 1 to 50 are full, every further change is written to slot 51.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Text1.TextChanged
		Dim a As Short
		If gmaintmainfieldname = "field1" Then gfield1 = Text1.Text
		If gmaintmainfieldname = "field2" Then gfield2 = Text1.Text
		If gmaintmainfieldname = "field3" Then gfield3 = Text1.Text
		If gmaintmainfieldname = "field4" Then gfield4 = Text1.Text
		If gmaintmainfieldname = "field5" Then gfield5 = Text1.Text
		If gmaintmainfieldname = "field6" Then gfield6 = Text1.Text
		If gmaintmainfieldname = "field7" Then gfield7 = Text1.Text
		If gmaintmainfieldname = "field8" Then gfield8 = Text1.Text
		If gundoactive Then Exit Sub
		a = 1
		Do While Not (gundo(a) = "") And a < 51
			a = a + 1
		Loop 
		gundo(a) = Text1.Text
	End Sub

    Private Sub Picture1_Click_1(sender As Object, e As EventArgs) Handles Picture1.Click

    End Sub

    ''' <summary>
    ''' Appends the selected field-08 value to field 8 after a comma. Unlike the symptom lists, it
    ''' does no duplicate check and does not look for a trailing comma.
    ''' </summary>
    Private Sub List4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List4.SelectedIndexChanged
		If List4.SelectedItem Is Nothing Then Exit Sub
		labfield8_Click(labfield8, New System.EventArgs())

		If Text1.Text = "" Then Text1.Text = List4.SelectedItem : Exit Sub
		Text1.Text = Text1.Text + "," + List4.SelectedItem

    End Sub
	''' <summary>
	''' Hands the matched illness index to DiseaseEntry through patternpointer, and keeps the
	''' current record in gsavecurptr so that Brain_Activated can reload it.
	''' </summary>
	Private Sub Picture4_Click_1(sender As Object, e As EventArgs) Handles Picture4.Click
		Me.Cursor = Cursors.WaitCursor
		patternpointer = gentrypointer
		gsavecurptr = gmaintmaincurptr
		My.Forms.DiseaseEntry.Show()
	End Sub

    ''' <summary>
    ''' Sets the enlarged-text flag and lays the form out again; ChangeWindowSize then hides
    ''' Picture1 and gives Frame1 the full height of Frame2.
    ''' </summary>
    Private Sub mnEnlargeText_Click(sender As Object, e As EventArgs)
        gtextareaenlarged = True
        ChangeWindowSize()
    End Sub

    ''' <summary>
    ''' Positions the controls from the form size. Picture1 takes the upper half, Frame1 the lower
    ''' half and Frame2 the right side, and each side list gets List1's position and size, so
    ''' whichever list is visible sits in the same place. Example: a height of 800 gives
    ''' Picture1.Height = 330, Frame1.Top = 73 + 330 + 10 = 413 and Frame1.Height = 315. An error in
    ''' one step is skipped and the remaining steps still run.
    ''' </summary>
    Private Sub ChangeWindowSize()
		On Error Resume Next
		entryname.Top = 40
		Picture1.Top = 73
        Frame2.Left = Me.Width - 460
        Frame2.Height = Me.Height - Picture1.Top - 60
		Picture1.Height = Me.Height / 2 - 70
		Picture1.Width = Me.Width - 480
		Frame2.Height = Me.Height - Picture1.Top - 70
		Frame1.Top = Picture1.Top + Picture1.Height + 10
		Frame1.Width = Picture1.Width
		Frame1.Height = Me.Height / 2 - 85
		Text1.Width = Frame1.Width - 20
		Text1.Height = Frame1.Height - 110
		Label2.Top = Text1.Top + Text1.Height + 5
		summaryfield.Width = Text1.Width
		summaryfield.Top = Label2.Top

		images.Top = summaryfield.Top + summaryfield.Height + 5
		labelimage.Top = images.Top
		Command1.Top = images.Top
		List1.Height = Frame2.Height - 140
		List2.Top = List1.Top
		List2.Width = List1.Width
		List2.Height = List1.Height
		List4.Top = List1.Top
		List4.Width = List1.Width
		List4.Height = List1.Height
		List5.Top = List1.Top
		List5.Width = List1.Width
		List5.Height = List1.Height
		List6.Top = List1.Top
		List6.Width = List1.Width
		List6.Height = List1.Height
		List7.Top = List1.Top
		List7.Width = List1.Width
		List7.Height = List1.Height
		List8.Top = List1.Top
		List8.Width = List1.Width
		List8.Height = List1.Height
        If gtextareaenlarged Then
            Picture1.Visible = False
            Frame1.Top = Picture1.Top
            Frame1.Height = Frame2.Height
            Text1.Height = Frame1.Height - Text1.Top - 90
            images.Top = Text1.Top + Text1.Height + 5
            labelimage.Top = images.Top
            Command1.Top = images.Top
        End If
        ' Each ButtonNactive twin is placed over its button, and the Button click handlers show
        ' one or the other.
        Button1active.Top = Button1.Top
		Button1active.Left = Button1.Left
		Button2active.Top = Button2.Top
		Button2active.Left = Button2.Left
		Button3active.Top = Button3.Top
		Button3active.Left = Button3.Left
		Button4active.Top = Button4.Top
		Button4active.Left = Button4.Left
		Button5active.Top = Button5.Top
		Button5active.Left = Button5.Left
	End Sub

	Private Sub Frame2_Enter(sender As Object, e As EventArgs) Handles Frame2.Enter

	End Sub


    ''' <summary>
    ''' Each of Button1 to Button5 resets all five buttons, swaps itself for its active twin and
    ''' shows one side list; here that list is List2, the local symptoms.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
		Me.Cursor = Cursors.WaitCursor
		Button1active.Visible = False : Button1.Visible = True : Button2active.Visible = False : Button2.Visible = True : Button3active.Visible = False : Button3.Visible = True : Button4active.Visible = False : Button4.Visible = True : Button5active.Visible = False : Button5.Visible = True
		Button1.Visible = False
		Button1active.Visible = True
		List1.Visible = False
		List2.Visible = True
		List4.Visible = False
		List5.Visible = False

		List6.Visible = False

        List7.Visible = False

        List8.Visible = False

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows List6, the combined symptoms.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
		Me.Cursor = Cursors.WaitCursor
		Button1active.Visible = False : Button1.Visible = True : Button2active.Visible = False : Button2.Visible = True : Button3active.Visible = False : Button3.Visible = True : Button4active.Visible = False : Button4.Visible = True : Button5active.Visible = False : Button5.Visible = True
		Button2.Visible = False
		Button2active.Visible = True
		List1.Visible = False
		List2.Visible = False
		List4.Visible = False
		List5.Visible = False

		List6.Visible = True

        List7.Visible = False

        List8.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
		Me.Cursor = Cursors.WaitCursor
		Button1active.Visible = False : Button1.Visible = True : Button2active.Visible = False : Button2.Visible = True : Button3active.Visible = False : Button3.Visible = True : Button4active.Visible = False : Button4.Visible = True : Button5active.Visible = False : Button5.Visible = True
		Button3.Visible = False
		Button3active.Visible = True
		List1.Visible = False
		List2.Visible = False
		List4.Visible = False
		List5.Visible = False

		List6.Visible = False

        List7.Visible = True

        List8.Visible = False
        ' List7 is refilled with a fixed set of phrases on every click; the alternate spelling of
        ' the behaviour item is also added when gusaversion is set.
        List7.Items.Clear()
		List7.Items.Add("balance problems")
		List7.Items.Add("confusion or delirium")
		List7.Items.Add("cognition deficits")
		List7.Items.Add("collapse of fainting")
		List7.Items.Add("consciousness problems or alteration in consciousness")
		List7.Items.Add("depression")
		List7.Items.Add("diabetes")
		List7.Items.Add("disorientation")
		List7.Items.Add("eating problems")
		List7.Items.Add("emotional problems or anger control problems or mood swings")
		List7.Items.Add("eye/s problems")
        List7.Items.Add("fatigue")
        List7.Items.Add("gait or posture problems")
		List7.Items.Add("headache/s")
		List7.Items.Add("headache/s - severe")
		List7.Items.Add("hearing problems")
		List7.Items.Add("HIV/AIDS")
		List7.Items.Add("learning difficulties")
		List7.Items.Add("mathematical problems")
		List7.Items.Add("mental changes")
		List7.Items.Add("memory problems")
		List7.Items.Add("movement problems")
		List7.Items.Add("muscle contracture/s")
        List7.Items.Add("nausea")
        List7.Items.Add("numbness")
        List7.Items.Add("pain")
        List7.Items.Add("paralysis")
        List7.Items.Add("personality or behaviour")
		If gusaversion Then
			List7.Items.Add("personality or behavior")
		End If
		List7.Items.Add("seizure/s")
		List7.Items.Add("sleep problems or excessive sleep")
		List7.Items.Add("smell sensations")
		List7.Items.Add("sound sensations")
		List7.Items.Add("speech problems")
		List7.Items.Add("sweating")
		List7.Items.Add("taste sensations")
		List7.Items.Add("tingling")
		List7.Items.Add("tremors or trembling")
		List7.Items.Add("vision problems")
		List7.Items.Add("vomiting")
		List7.Items.Add("walking problems")
        List7.Items.Add("weakness - general")
        List7.Items.Add("weakness - muscle/s")
        List7.Items.Add("weight problems")


        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows List1, the entry names; Brain_Activated calls this to finish setup.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
		Me.Cursor = Cursors.WaitCursor
		Button1active.Visible = False : Button1.Visible = True : Button2active.Visible = False : Button2.Visible = True : Button3active.Visible = False : Button3.Visible = True : Button4active.Visible = False : Button4.Visible = True : Button5active.Visible = False : Button5.Visible = True
		Button4.Visible = False
		Button4active.Visible = True
		List1.Visible = True
		List2.Visible = False
		List4.Visible = False
		List5.Visible = False

		List6.Visible = False

        List7.Visible = False

        List8.Visible = False

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows List4, the distinct field-08 values that Brain_Activated gathers.
    ''' </summary>
    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click
		Me.Cursor = Cursors.WaitCursor
		Button1active.Visible = False : Button1.Visible = True : Button2active.Visible = False : Button2.Visible = True : Button3active.Visible = False : Button3.Visible = True : Button4active.Visible = False : Button4.Visible = True : Button5active.Visible = False : Button5.Visible = True
		Button5.Visible = False
		Button5active.Visible = True
		List1.Visible = False
		List2.Visible = False
		List4.Visible = True
		List5.Visible = False

		List6.Visible = False

        List7.Visible = False

        List8.Visible = False

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Brain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub

    ''' <summary>
    ''' Searches each live record for the entered word and up to three related terms, and lists the
    ''' names of matching records in List5. The input is lower-cased and a final "s" dropped, except
    ''' in "aids", so "headaches" becomes "headache". A record is checked for s, then term1, term4
    ''' and term3 in that order.
    ''' </summary>
    Private Sub InquiryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InquiryToolStripMenuItem.Click

		Dim c As String
		Dim d As Boolean
		Dim bbb As Boolean
        Dim a, aptr, gptr As Short
        Dim s, s1 As String
        Dim term1, term3, term4 As String

        Dim temp, temp2 As String

        gptr = 1
        s = gsavesearchtext
		s = InputBox("Enter reference to, or word/s to search for", ggeneraltitle, s)

        If s = "" Then Exit Sub
		s = LCase(s)
		If Microsoft.VisualBasic.Right(s, 1) = "s" AndAlso s <> "aids" Then
			s = Mid(s, 1, Len(s) - 1)
		End If

        ' Fixed synonyms: each listed word sets term1 and term4, and "visual" also sets term3. Any
        ' other word leaves term1 empty.
        term1 = ""

			If s = "aids" Then

				term1 = "hiv"

				term4 = "gay"

			End If

		If s = "hiv" Then

			term1 = "aids"

			term4 = "gay"

		End If

		If s = "anxiety" Then

			term1 = "nervous"

			term4 = "anxious"

		End If

        If s = "confusion" Then

			term1 = "confus"

			term4 = "disorient"

		End If

		If s = "depression" Then

			term1 = "depress"

			term4 = "sad"

		End If

		If s = "food" Then

			term1 = "eating"

			term4 = "feed"

		End If

        If s = "hallucination" Then

            term1 = "halluc"

            term4 = "delusion"

        End If

		If s = "god" Then

			term1 = "relig"

			term4 = "church"

		End If

		If s = "hearing" Then

			term1 = "heard"

			term4 = "sound"

		End If

		If s = "sexual" Then

			term1 = "sex"

			term4 = "porn"

		End If

        If s = "vision" Then

			term1 = "visual"

			term4 = "eyes"

		End If

		   If s = "visual" Then

			term1 = "vision"

			term4 = "eyes"

			term3 = "seeing"

		End If

		   If s = "voice" Then

			term1 = "larynx"

			term4 = "speak"

		End If

		   If s = "vomiting" Then

			term1 = "vomit"

			term4 = "spew"

		   End If

			   If s = "walking" Then

				   term1 = "walk"

				   term4 = "balance"

			   End If

			   If s = "memory loss" Then

				   term1 = "amnesia"

				   term4 = "forget"

        End If

			' For words not in the table that contain "ing", term1 and term4 come from the text
			' before the first "ing". Example: "sleeping" gives term1 "sleept" and term4
			' "sleeped".
			aptr = InStr(s, "ing")

		If aptr > 0 And term1 = "" Then

           term1 = Mid(s, 1, aptr - 1)

           term1 = term1 + "t"

           term4 = Mid(s, 1, aptr - 1)

           term4 = term4 + "ed"

        End If


        ' These checks run after the table and override it: "head" and "vomit" set term3, "talk"
        ' together with "nonsen" sets it to "rambling", and "behav" or "compuls" replace term1.
        If InStr(s, "head") > 0 Then
            term3 = "head"

        End If

		If InStr(s, "vomit") > 0 Then
            term3 = "vomit"

        End If

		temp = InStr(s, "talk")

        temp2 = InStr(s, "nonsen")

		If temp > 0 And temp2 > 0 Then
			term3 = "rambling"
		End If

        aptr = InStr(s, "behav")
		If aptr > 0 Then
			term1 = "behav"
		End If

		aptr = InStr(s, "compuls")

        If aptr > 0 Then

            term1 = "compuls"

        End If

        ' The stripped form, not the text as typed, becomes the next default.
        gsavesearchtext = s
		Me.Cursor = Cursors.WaitCursor

        d = False

		a = 1
		Do While Not (gbrainmindarray(a) = "") And Not bbb

			If gbrainmindarray(a) <> "0" Then

				' The whole record text is searched, so a hit can come from any field, not only
				' the name.
				s1 = TranslateDescription(gbrainmindarray(a))

				aptr = InStr(LCase(s1), s)
				If aptr = 0 And term1 <> "" Then

					aptr = InStr(LCase(s1), term1)

				End If
				If aptr = 0 And term4 <> "" Then

					aptr = InStr(LCase(s1), term4)

				End If
				If aptr = 0 And term3 <> "" Then

					aptr = InStr(LCase(s1), term3)

				End If

				If (aptr > 0) Then

					c = GetFieldValue(gbrainmindarray(a), "15")

					c = TranslateDescription(c)

                    ' List5 is cleared only at the first hit, so a search that finds nothing keeps
                    ' the earlier results and shows a message.
                    If Not d Then

                        List5.Items.Clear()

                        d = True

                    End If

                    List5.Items.Add(c)


				End If

                ' A record with no direct hit is passed to CheckfIfReferenceExists through
                ' gtexttoscanforreference and greferenceterm, and the answer comes back in
                ' greferenceexists.
                If (aptr = 0) Then

					gtexttoscanforreference = s1

					greferenceterm = s

					CheckfIfReferenceExists()

					If greferenceexists = True Then
						c = GetFieldValue(gbrainmindarray(a), "15")

						c = TranslateDescription(c)


						If Not d Then

							List5.Items.Clear()

							d = True

						End If

						List5.Items.Add(c)

					End If
				End If


			End If

			a = a + 1
		Loop

        If Not d Then MsgBox("Could not find anything, try other words")

		If d Then List1.Visible = False : List2.Visible = False : List4.Visible = False : List6.Visible = False : List5.Visible = True
		Me.Cursor = Cursors.Default

    End Sub

End Class
