Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class BrainAnalysis
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' This builds a record from the current form, shows OpenSave modally, then clears the form and
	''' fills it again from guserdata(gcurrentrecord).
	''' </summary>
	Sub mnOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOpen.Click
		'Saves symptoms and signs
		
		gparmrecord = ""
		' Each field is Chr(1), a two-character code, then the value. With inquiry "ache", Combo1
		' "x" and only male ticked, the record is Chr(1) "03ache" Chr(1) "90x" Chr(1) "08M"
		' Chr(1).
		gparmrecord = gparmrecord & Chr(1) & "03" & inquiry.Text
		gparmrecord = gparmrecord & Chr(1) & "90" & Combo1.Text
		' Only CheckState 1 is written, so an indeterminate box is not saved.
		If male.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "08" & "M"
		' Each ticked box adds its own field, so ticking both male and female writes code "08"
		' twice.
		If female.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "08" & "F"
		If child.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "09" & "C"
		If over70.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "12" & "E"
		If headachehell.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "91" & "Y"
		If abuse.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "92" & "Y"
		If allergy.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "93" & "Y"
		If triggers.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "94" & "Y"
		If intermittent.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "95" & "Y"
		If light.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "96" & "Y"
		If sound.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "97" & "Y"
		If historyofmigraines.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "98" & "Y"
		If migrainesfamily.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "99" & "Y"
		If historyoftumor.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9a" & "Y"
		If largehead.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9b" & "Y"
		If quiver.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9c" & "Y"
		If infections.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9d" & "Y"
		If nightheadache.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9e" & "Y"
		If drowning.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9f" & "Y"
		If weird.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9g" & "Y"
		If heavylifting.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9h" & "Y"
		If painbehindeyes.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9i" & "Y"
		If aneurysmsinfamily.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9j" & "Y"
		If heatinhead.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9k" & "Y"
		If regularevent.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9l" & "Y"
		If firstevent.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9m" & "Y"
		If onceoffevent.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9n" & "Y"
		If continualevent.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9o" & "Y"
		If progressive.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9p" & "Y"
		If progressiveoverdays.CheckState = 1 Then gparmrecord = gparmrecord & Chr(1) & "9q" & "Y"
		gparmname = "" ''gparmname is the name of the current record
		' The closing Chr(1) ends the last field, so every value sits between two Chr(1) marks.
		gparmrecord = gparmrecord & Chr(1)
		' ShowDialog is modal, so the lines below run only after OpenSave closes. They reload from
		' whichever record is current by then.
		OpenSave.ShowDialog() ''default to current record name for saving..modal show
		
		'Clear fields
		Call Command5_Click(Command5, New System.EventArgs())
		Call Command6_Click(Command6, New System.EventArgs())

		' The loading lines only ever set CheckState to 1 and never untick a box. Clearing the
		' form first is what stops ticks from the earlier state from surviving into the loaded
		' record.
		inquiry.Text = GetFieldFromUserData(guserdata(gcurrentrecord), "03")
		
		Combo1.Text = GetFieldFromUserData(guserdata(gcurrentrecord), "90")
		If GetFieldFromUserData(guserdata(gcurrentrecord), "08") = "M" Then male.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "08") = "F" Then female.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "09") = "C" Then child.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "12") = "E" Then over70.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "91") = "Y" Then headachehell.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "92") = "Y" Then abuse.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "93") = "Y" Then allergy.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "94") = "Y" Then triggers.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "95") = "Y" Then intermittent.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "96") = "Y" Then light.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "97") = "Y" Then sound.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "98") = "Y" Then historyofmigraines.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "99") = "Y" Then migrainesfamily.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9a") = "Y" Then historyoftumor.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9b") = "Y" Then largehead.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9c") = "Y" Then quiver.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9d") = "Y" Then infections.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9e") = "Y" Then nightheadache.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9f") = "Y" Then drowning.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9g") = "Y" Then weird.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9h") = "Y" Then heavylifting.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9i") = "Y" Then painbehindeyes.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9j") = "Y" Then aneurysmsinfamily.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9k") = "Y" Then heatinhead.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9l") = "Y" Then regularevent.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9m") = "Y" Then firstevent.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9n") = "Y" Then onceoffevent.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9o") = "Y" Then continualevent.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9p") = "Y" Then progressive.CheckState = 1
		If GetFieldFromUserData(guserdata(gcurrentrecord), "9q") = "Y" Then progressiveoverdays.CheckState = 1

	End Sub
	
	
	Sub mnOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOverview.Click
		'open on Brain overview
		gwantdoctitle = "Brain/Mental Concerns Analysis"
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		gdatabankdatabasename = "helpfile" : ''with this call, need to set the database name first before the call
		Databank.Show()
	End Sub

	Sub mnPasteInquiry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnPasteInquiry.Click
		'Paste in set of words entered into the inquiry..(if any)
		Dim tempstr As String : ''Temp string
		Dim p As Integer
			
		If gsavedinquiry = "" Then
			' The flag is True only while the message box is open.
			gmessageboxshown = True
			MsgBox("No saved symptoms/signs")
			gmessageboxshown = False
			Exit Sub
		End If

		tempstr = gsavedinquiry
		'preserve words entered here
		p = InStr(tempstr, ";")
		' Only the text before the first ";" is kept, so "ache;other" pastes as "ache". With no
		' ";" the whole saved string is used.
		If p > 0 Then tempstr = Mid(tempstr, 1, p - 1)

		Me.inquiry.Text = tempstr
		' The caret is placed at the end so further typing appends to the pasted words.
		Me.inquiry.SelectionStart = Len(Me.inquiry.Text)

	End Sub

	
	''' <summary>
	''' This lists the "A" entries, sorted by SortShortList, in List8 and copies the same lines into
	''' gbigone.
	''' </summary>
	Sub mnRepAne_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepAne.Click
		'longlist is the list used for printing longlist or short list (option)
		'it is reset here because at this stage of inquiry, could be first or subsequent reports)
		Dim s As String
		Dim i As Short
		Dim k As Short
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' gbigone is cleared along with the saveit arrays so it holds only this report's lines.
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)


		gcurrentlist = "re" : ''reversed
		List8.Items.Clear() : ''listbox name used in all EVVINIA
		
		k = 1
		i = 1
		' The scan is 1-based and stops at the first empty name, so entries after an empty one are
		' never considered.
		Do While (gbrainsymptom(i) <> "")
			' Only entries tagged "A" in gbrainsymptom2 are listed here.
			If gbrainsymptom2(i) = "A" Then
				saveitprob(k) = gbrainsymptom3(i) : ''get price as modified
				saveitkeysymp(k) = gbrainsymptom(i)
				' Setting the marker to 1 is what makes the display loop below include this slot.
				saveitpat(k) = 1
				k = k + 1
			End If
			i = i + 1
		Loop 
		' k is one past the last filled slot. Three matches give 4.
		gsavea1ptr = k
		SortShortList()


		'screen out eligible items; don't use zero values
		i = 1
		Do While saveitpat(i) <> 0
			' Str puts a leading space before a non-negative number, so a value of 5 shows as "(
			' 5) name".
			s = "(" & Str(saveitprob(i)) & ")" & " " & saveitkeysymp(i)
			List8.Items.Add((s))
			gbigone(i) = s
			i = i + 1
		Loop 


		' This is set before the call so that Label6_Click sees a report as open.
		greportavailable = True : ''need to have open an important report before asking for a (sort of) subreport
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default

	End Sub
	
	Sub mnRepAppInc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepAppInc.Click
		'used for behavioral/disorder incidence in entire population
		'Displays data only
		
		'longlist is the list used for printing longlist or short list (option)
		'it is reset here because at this stage of inquiry, could be first or subsequent reports)
		List8.Items.Clear() : ''listbox name used in all EVVINIA
		' These are fixed figures that do not depend on any ticked box. This report never touches
		' the saveit arrays, gbigone or gcurrentlist.
		List8.Items.Add(("Aneurysm (no symptoms) 1 in 15"))
		List8.Items.Add(("Migraine 1 in 25"))
		List8.Items.Add(("Alzheimer's 1 in 100 and increasing"))
		List8.Items.Add(("Stroke 1 in 500"))
		List8.Items.Add(("Multiple Sclerosis 1 in 700"))
		List8.Items.Add(("Aneurysm (burst)about 1 in 10,000 in USA"))
		List8.Items.Add(("Huntington's disease (chorea) 1 in 10,000"))
		If gusaversion <> 1 Then List8.Items.Add(("Brain tumour 1 in 20,000"))
		
		If gusaversion = 1 Then
			List8.Items.Add(("Brain tumor 1 in 20,000"))
		End If 
		List8.Items.Add(("Conversion disorder 1 in 100,000 to 15 in 100,000"))
		List8.Items.Add(("Guillan Barre 1 in 100,000"))
		List8.Items.Add(("Myasthenia Gravis 1 in 100,000"))
		
		greportavailable = True : ''need to have open an important report before asking for a (sort of) subreport
		Call Label6_Click(Label6, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' This lists every entry except child and adolescent, with duplicate names merged.
	''' </summary>
	Sub mnRepBrain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepBrain.Click
		Dim s As String
		Dim i, j As Short
		Dim kptr As Short
		
		'longlist is the list used for printing longlist or short list (option)
		'it is reset here because at this stage of inquiry, could be first or subsequent reports)
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' The arrays are cleared so that slots from an earlier, longer report cannot keep the
		' zero-terminated loops running.
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)


		gcurrentlist = "re" : ''reversed
		List8.Items.Clear() : ''listbox name used in all EVVINIA

		kptr = 1
		i = 1
		Do While (gbrainsymptom(i) <> "")
			' Entries named "child" and "adolescent" are left out of this combined report.
			If gbrainsymptom(i) <> "child" And gbrainsymptom(i) <> "adolescent" Then
				' This stores the source index, which is never below 1. That keeps the slot
				' nonzero, so it marks the slot as used for the loops that stop at 0.
				saveitpat(kptr) = i
				saveitprob(kptr) = gbrainsymptom3(i) : ''get first price as modified 
				saveitkeysymp(kptr) = gbrainsymptom(i)
				kptr = kptr + 1
			End If
			i = i + 1
		Loop 

		i = 1
		' This merges duplicate names by summing into the first occurrence and setting the later
		' ones to 0. Two "stroke" entries with 3 and 2 become one of 5 and one of 0. The loop is
		' quadratic in the number of kept entries.
		Do While (saveitpat(i) <> 0)
			j = i + 1
			Do While (saveitpat(j) <> 0)
				If saveitkeysymp(i) = saveitkeysymp(j) Then
					saveitprob(i) = saveitprob(i) + saveitprob(j) : ''sum up priorities
					saveitprob(j) = 0 : ''after adding, make the added item 0
				End If
				j = j + 1
			Loop 
			i = i + 1
		Loop 

		' kptr is one past the last filled slot. With 3 kept entries it is 4.
		gsavea1ptr = kptr
		SortShortList()


		i = 1
		Do While saveitpat(i) <> 0
			' The zeroed duplicates are hidden here. An entry whose own value is 0 is hidden too.
			If saveitprob(i) <> 0 Then
				s = "(" & Str(saveitprob(i)) & ")" & " " & saveitkeysymp(i)
				List8.Items.Add((s))
			End If
			i = i + 1
		Loop 

		greportavailable = True : ''need to have open an important report before asking for a (sort of) subreport
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default

	End Sub
	
	''' <summary>
	''' This lists the "D" entries in the same way as mnRepAne_Click.
	''' </summary>
	Sub mnRepDisease_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepDisease.Click
		'longlist is the list used for printing longlist or short list (option)
		'it is reset here because at this stage of inquiry, could be first or subsequent reports)
		Dim s As String
		Dim i As Short
		Dim k As Short
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)


		gcurrentlist = "re" : ''reversed
		List8.Items.Clear() : ''listbox name used in all EVVINIA
		
		k = 1
		i = 1
		Do While (gbrainsymptom(i) <> "")
			' Only entries tagged "D" in gbrainsymptom2 are listed here.
			If gbrainsymptom2(i) = "D" Then
				saveitprob(k) = gbrainsymptom3(i) : ''get price as modified
				saveitkeysymp(k) = gbrainsymptom(i)
				saveitpat(k) = 1
				k = k + 1
			End If
			i = i + 1
		Loop 
		gsavea1ptr = k
		SortShortList()


		'screen out eligible items; don't use zero values
		i = 1
		Do While saveitpat(i) <> 0
			s = "(" & Str(saveitprob(i)) & ")" & " " & saveitkeysymp(i)
			List8.Items.Add((s))
			gbigone(i) = s
			i = i + 1
		Loop 


		greportavailable = True : ''need to have open an important report before asking for a (sort of) subreport
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' This lists the "I" entries in the same way as mnRepAne_Click.
	''' </summary>
	Sub mnRepInf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepInf.Click
		'longlist is the list used for printing longlist or short list (option)
		'it is reset here because at this stage of inquiry, could be first or subsequent reports)
		Dim s As String
		Dim i As Short
		Dim k As Short
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)


		gcurrentlist = "re" : ''reversed
		List8.Items.Clear() : ''listbox name used in all EVVINIA
		
		k = 1
		i = 1
		Do While (gbrainsymptom(i) <> "")
			' Only entries tagged "I" in gbrainsymptom2 are listed here.
			If gbrainsymptom2(i) = "I" Then
				saveitprob(k) = gbrainsymptom3(i) : ''get price as modified
				saveitkeysymp(k) = gbrainsymptom(i)
				saveitpat(k) = 1
				k = k + 1
			End If
			i = i + 1
		Loop 
		gsavea1ptr = k
		SortShortList()


		'screen out eligible items; don't use zero values
		i = 1
		Do While saveitpat(i) <> 0
			s = "(" & Str(saveitprob(i)) & ")" & " " & saveitkeysymp(i)
			List8.Items.Add((s))
			gbigone(i) = s
			i = i + 1
		Loop 


		greportavailable = True : ''need to have open an important report before asking for a (sort of) subreport
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' This lists the "M" entries in the same way as mnRepAne_Click.
	''' </summary>
	Sub mnRepMig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepMig.Click
		'longlist is the list used for printing longlist or short list (option)
		'it is reset here because at this stage of inquiry, could be first or subsequent reports)
		Dim s As String
		Dim i As Short
		Dim k As Short
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)


		gcurrentlist = "re" : ''reversed
		List8.Items.Clear() : ''listbox name used in all EVVINIA
		
		k = 1
		i = 1
		Do While (gbrainsymptom(i) <> "")
			' Only entries tagged "M" in gbrainsymptom2 are listed here.
			If gbrainsymptom2(i) = "M" Then
				saveitprob(k) = gbrainsymptom3(i) : ''get price as modified
				saveitkeysymp(k) = gbrainsymptom(i)
				saveitpat(k) = 1
				k = k + 1
			End If
			i = i + 1
		Loop 
		gsavea1ptr = k
		SortShortList()


		'screen out eligible items; don't use zero values
		i = 1
		Do While saveitpat(i) <> 0
			s = "(" & Str(saveitprob(i)) & ")" & " " & saveitkeysymp(i)
			List8.Items.Add((s))
			gbigone(i) = s
			i = i + 1
		Loop 


		greportavailable = True : ''need to have open an important report before asking for a (sort of) subreport
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
End Class
