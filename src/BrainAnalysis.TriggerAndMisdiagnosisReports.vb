' Builds ranked tally reports in List8. Each menu handler follows the same order of calls. It
' clears the shared arrays saveitpat, saveitkeysymp, saveitprob and gbigone, then fills 1-based
' slots with a label and a count, and sets gsavea1ptr to one past the last filled slot. It then
' calls SortShortList and writes "(count) label" lines to both List8 and gbigone. Finally it sets
' greportavailable and calls Label6_Click. Two handlers count phrases found in the records of
' gbrainmindarray, while four copy the gbrainsymptom entries that carry a given letter code. The
' array scans stop at the first empty string or zero, so each array needs a blank slot after its
' last used entry.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System
Partial Friend Class BrainAnalysis
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Counts trigger phrases, looking only in records whose field "08" contains "migraine" and
	''' reading them from the translated field "06".
	''' </summary>
	Sub mnRepMigTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepMigTrig.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)
		gcurrentlist = "re"
		List8.Items.Clear()
		Dim sortedlistindex As Short
		Dim a1word As String
		Dim brainpointer, pointer, p As Short
		Dim templist, td, thefield As String
		Dim foundone As Boolean
		
		
		brainpointer = 1
		sortedlistindex = 1
		Do While gbrainmindarray(brainpointer) <> ""
			thefield = GetFieldValueBrain(gbrainmindarray(brainpointer), "08")
			
			If thefield <> "" Then
				
				'keysymptoms have been located
				
				pointer = VB.InStr(thefield, "migraine")
				
				If pointer > 0 Then
					
					'get the differential diagnosis
					
					templist = GetFieldValueBrain(gbrainmindarray(brainpointer), "06")
					templist = TranslateDescription(templist)
					
					'look for possibles
					pointer = VB.InStr(templist, "trigger appears to be")
					Do While pointer > 0
						' 21 is the length of "trigger appears to be", so the text starts just
						' after the phrase, leading space included, which Trim later removes.
						' Cutting templist the same way makes the next InStr find the following
						' occurrence. For example, "trigger appears to be stress, noise" yields
						' "stress".
						td = Mid(templist, pointer + 21, 32000)
						templist = Mid(templist, pointer + 21, 32000)
						a1word = td
						' With no comma, the whole remaining text becomes the trigger word.
						pointer = VB.InStr(a1word, ",")
						If pointer > 0 Then
							a1word = Mid(a1word, 1, pointer - 1)
						End If
						a1word = Trim(a1word)
						
						foundone = False
						p = 1
						
						'find out if word already in list
						Do While saveitkeysymp(p) <> ""
							' This scan has no early exit, but entries are only added when no
							' match exists, so a label appears at most once and is counted once.
							If saveitkeysymp(p) = a1word Then
								saveitprob(p) = saveitprob(p) + 1
								foundone = True
							End If
							p = p + 1
						Loop 
						
						
						' sortedlistindex always points at the first empty slot, because new
						' entries are only ever appended there.
						If foundone = False Then
							
							'enter into a sorted list
							saveitprob(sortedlistindex) = 1
							saveitkeysymp(sortedlistindex) = a1word
							' The value 1 in saveitpat only marks the slot as used, since the
							' output loop stops at the first zero there.
							saveitpat(sortedlistindex) = 1
							sortedlistindex = sortedlistindex + 1
						End If
						
						pointer = VB.InStr(templist, "trigger appears to be")
					Loop 
				End If
			End If
			
			brainpointer = brainpointer + 1
		Loop 
		
		' Holds one past the last entry; for example, three distinct triggers give 4.
		gsavea1ptr = sortedlistindex
		SortShortList()
		
		brainpointer = 1
		Do While saveitpat(brainpointer) <> 0
			' Str puts a leading space before a positive number, so a count of 3 shows as "( 3)
			' stress".
			td = "(" & CStr(Str(saveitprob(brainpointer))) & ") " & saveitkeysymp(brainpointer)
			List8.Items.Add(td)
			gbigone(brainpointer) = td
			brainpointer = brainpointer + 1
		Loop 
		greportavailable = True
		
		' Runs only after greportavailable has been set for the new list.
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Counts each diagnosis listed after "Diagnosis history:" in field "01" of every record.
	''' </summary>
	Sub mnRepMisd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepMisd.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(gbigone, 0, gbigone.Length)
		gcurrentlist = "re"
		List8.Items.Clear()
		Dim looper As Short
		Dim brainpointer, pointer, p As Short
		Dim templist, thefield As String
		Dim missionflag As Boolean
		
		brainpointer = 1
		Do While gbrainmindarray(brainpointer) <> ""
			
			thefield = GetFieldValue(gbrainmindarray(brainpointer), "01")
			
			If thefield <> "" Then
				
				' Only text before the first period is used, so the label and its list must come
				' before it. For example, "Diagnosis history: a, b. Other" keeps "Diagnosis
				' history: a, b".
				pointer = VB.InStr(thefield, ".")
				If pointer > 0 Then
					thefield = Mid(thefield, 1, pointer - 1)
					
					thefield = TranslateDescription(thefield)
					
					'find out if diagnosis list is present
					pointer = VB.InStr(LCase(thefield), "diagnosis history:")
					' The search runs on a lowercased copy, so the label matches in any case, but
					' the cut is made on the original text.
					If pointer > 0 Then
						' Len("Diagnosis history:") is 18, so the text is taken from the character
						' just after the label, at whatever position InStr found it.
						thefield = Mid(thefield, pointer + Len("Diagnosis history:"), 32000)
						thefield = Trim(thefield)
						templist = ParseUsingComma(thefield)
						
						looper = 1
						' ParseUsingComma is called just before, and the loop reads word from
						' index 1 until it reaches an empty entry.
						Do While word(looper) <> ""
							
							missionflag = False
							
							p = 1
							' The scan stops at the first match. When nothing matches, p is left
							' on the first empty slot, which is where the new entry goes.
							Do While saveitkeysymp(p) <> "" And missionflag = False
								If saveitkeysymp(p) = word(looper) Then
									saveitprob(p) = saveitprob(p) + 1
									missionflag = True
								End If
								p = p + 1
							Loop 
							
							If missionflag = False Then
								' Stores the record index, which is at least 1, so it also serves
								' as the non-zero marker for the output loop.
								saveitpat(p) = brainpointer
								saveitkeysymp(p) = word(looper)
								saveitprob(p) = 1
							End If
							
							looper = looper + 1
						Loop 
					End If
				End If
			End If
			
			brainpointer = brainpointer + 1
		Loop 
		
		' Finds the first empty slot to get the same one-past-last value that the other handlers
		' track while appending.
		p = 1
		Do While saveitkeysymp(p) <> ""
			p = p + 1
		Loop 
		gsavea1ptr = p
		SortShortList()
		
		pointer = 1
		Do While saveitpat(pointer) <> 0
			thefield = "(" & CStr(Str(saveitprob(pointer))) & ") " & saveitkeysymp(pointer)
			List8.Items.Add(thefield)
			gbigone(pointer) = thefield
			pointer = pointer + 1
		Loop 
		greportavailable = True
		
		Call Label6_Click(Label6, New System.EventArgs())

		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Copies every gbrainsymptom entry coded "P" into the report. The count comes from
	''' gbrainsymptom3 rather than from a tally, and saveitpat is set to 1 as the used-slot marker.
	''' </summary>
	Sub mnRepPsych_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepPsych.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)
		gcurrentlist = "re"
		List8.Items.Clear()
		Dim prestuff As String
		Dim appender, pointer As Short
		
		appender = 1
		pointer = 1
		Do While gbrainsymptom(pointer) <> ""
			If gbrainsymptom2(pointer) = "P" Then
				saveitprob(appender) = gbrainsymptom3(pointer)
				saveitkeysymp(appender) = gbrainsymptom(pointer)
				saveitpat(appender) = 1
				appender = appender + 1
			End If
			pointer = pointer + 1
		Loop 
		
		gsavea1ptr = appender
		SortShortList()
		
		pointer = 1
		Do While saveitpat(pointer) <> 0
			prestuff$ = "(" & CStr(Str(saveitprob(pointer))) & ") " & saveitkeysymp(pointer)
			List8.Items.Add(prestuff$)
			gbigone(pointer) = prestuff$
			pointer = pointer + 1
		Loop 
		greportavailable = True
		
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Same steps as the "P" report, but it selects entries coded "B".
	''' </summary>
	Sub mnRepStroke_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepStroke.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)
		gcurrentlist = "re"
		List8.Items.Clear()
		Dim prestuff As String
		Dim appender, pointer As Short
		
		appender = 1
		pointer = 1
		Do While gbrainsymptom(pointer) <> ""
			If gbrainsymptom2(pointer) = "B" Then
				saveitprob(appender) = gbrainsymptom3(pointer)
				saveitkeysymp(appender) = gbrainsymptom(pointer)
				saveitpat(appender) = 1
				appender = appender + 1
			End If
			pointer = pointer + 1
		Loop 
		
		gsavea1ptr = appender
		SortShortList()
		
		pointer = 1
		Do While saveitpat(pointer) <> 0
			prestuff$ = "(" & CStr(Str(saveitprob(pointer))) & ") " & saveitkeysymp(pointer)
			List8.Items.Add(prestuff$)
			gbigone(pointer) = prestuff$
			pointer = pointer + 1
		Loop 
		greportavailable = True
		
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Same steps as the "P" report, but it selects entries coded "Z".
	''' </summary>
	Sub mnRepTIA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepTIA.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)
		gcurrentlist = "re"
		List8.Items.Clear()
		Dim prestuff As String
		Dim appender, pointer As Short
		
		appender = 1
		pointer = 1
		Do While gbrainsymptom(pointer) <> ""
			If gbrainsymptom2(pointer) = "Z" Then
				saveitprob(appender) = gbrainsymptom3(pointer)
				saveitkeysymp(appender) = gbrainsymptom(pointer)
				saveitpat(appender) = 1
				appender = appender + 1
			End If
			pointer = pointer + 1
		Loop 
		
		gsavea1ptr = appender
		SortShortList()
		
		pointer = 1
		Do While saveitpat(pointer) <> 0
			prestuff$ = "(" & CStr(Str(saveitprob(pointer))) & ") " & saveitkeysymp(pointer)
			List8.Items.Add(prestuff$)
			gbigone(pointer) = prestuff$
			pointer = pointer + 1
		Loop 
		greportavailable = True
		
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Same steps as the "P" report, but it selects entries coded "T".
	''' </summary>
	Sub mnRepTumor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRepTumor.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Array.Clear(saveitpat, 0, saveitpat.Length)
		Array.Clear(saveitkeysymp, 0, saveitkeysymp.Length)
		Array.Clear(saveitprob, 0, saveitprob.Length)
		Array.Clear(gbigone, 0, gbigone.Length)
		gcurrentlist = "re"
		List8.Items.Clear()
		Dim prestuff As String
		Dim appender, pointer As Short
		
		appender = 1
		pointer = 1
		Do While gbrainsymptom(pointer) <> ""
			If gbrainsymptom2(pointer) = "T" Then
				saveitprob(appender) = gbrainsymptom3(pointer)
				saveitkeysymp(appender) = gbrainsymptom(pointer)
				saveitpat(appender) = 1
				appender = appender + 1
			End If
			pointer = pointer + 1
		Loop 
		
		gsavea1ptr = appender
		SortShortList()
		
		pointer = 1
		Do While saveitpat(pointer) <> 0
			prestuff$ = "(" & CStr(Str(saveitprob(pointer))) & ") " & saveitkeysymp(pointer)
			List8.Items.Add(prestuff$)
			gbigone(pointer) = prestuff$
			pointer = pointer + 1
		Loop 
		greportavailable = True
		
		Call Label6_Click(Label6, New System.EventArgs())
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
End Class
