Option Strict Off
Option Explicit On
Partial Friend Class Rashes
	Inherits System.Windows.Forms.Form

	Public WithEvents pregnant As System.Windows.Forms.CheckBox
	Public WithEvents acne As System.Windows.Forms.CheckBox
	Public WithEvents knee As System.Windows.Forms.CheckBox
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents spots As System.Windows.Forms.CheckBox
	Public WithEvents macules As System.Windows.Forms.CheckBox
	Public WithEvents dryskin As System.Windows.Forms.CheckBox
	Public WithEvents skinflaking As System.Windows.Forms.CheckBox
	Public WithEvents crackedskin As System.Windows.Forms.CheckBox
	Public WithEvents soles As System.Windows.Forms.CheckBox
	Public WithEvents palms As System.Windows.Forms.CheckBox
	Public WithEvents hands As System.Windows.Forms.CheckBox
	Public WithEvents foot As System.Windows.Forms.CheckBox
	Public WithEvents legs As System.Windows.Forms.CheckBox
	Public WithEvents thighs As System.Windows.Forms.CheckBox
	Public WithEvents papules As System.Windows.Forms.CheckBox
	Public WithEvents vesicles As System.Windows.Forms.CheckBox
	Public WithEvents spreadingheadtotrunk As System.Windows.Forms.CheckBox
	Public WithEvents spreadtrunktohead As System.Windows.Forms.CheckBox
	Public WithEvents elderly As System.Windows.Forms.CheckBox
	Public WithEvents child As System.Windows.Forms.CheckBox
	Public WithEvents blisters As System.Windows.Forms.CheckBox
	Public WithEvents pustules As System.Windows.Forms.CheckBox
	Public WithEvents malaise As System.Windows.Forms.CheckBox
	Public WithEvents itching As System.Windows.Forms.CheckBox
	Public WithEvents jointpain As System.Windows.Forms.CheckBox
	Public WithEvents headaches As System.Windows.Forms.CheckBox
	Public WithEvents fever As System.Windows.Forms.CheckBox
	Public WithEvents genitals As System.Windows.Forms.CheckBox
	Public WithEvents chest As System.Windows.Forms.CheckBox
	Public WithEvents arms As System.Windows.Forms.CheckBox
	Public WithEvents shoulders As System.Windows.Forms.CheckBox
	Public WithEvents face As System.Windows.Forms.CheckBox
	Public WithEvents widespread As System.Windows.Forms.CheckBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents OLE1 As System.Windows.Forms.Label
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents HScroll1 As System.Windows.Forms.HScrollBar
	Public WithEvents Picturemain As System.Windows.Forms.PictureBox
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Picture6 As System.Windows.Forms.PictureBox
	Public WithEvents Picture7 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Picture3 As System.Windows.Forms.PictureBox
	Public WithEvents Picture2 As System.Windows.Forms.PictureBox
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	
	Private Function FormRichTextBoxArray(ByVal textdata As String) As String
		
		Dim MidText, NewText, StartText As String
		Dim TitlePointer, StartTitlePointer, EndTitlePointer As Short
		
		' The result is always an empty string. The output is in usertext3 (the kind of each slot)
		' and usertext4 (the text of each slot).
		FormRichTextBoxArray = ""
		
		' Cleared so entries from an earlier call do not remain past the last slot this call
		' writes. Filling starts at index 1; index 0 is never written.
		Array.Clear(usertext3, 0, usertext3.Length)
		Array.Clear(usertext4, 0, usertext4.Length)
		
		
		Dim FormDone As Boolean
		Dim arraypoint As Short
		Dim Rsktext As String
		
		'first set the array index to 1
		'then look at the textdata given in the rich text format
		'pick out the text, title and text and put it in the
		'next form, place etc
		'if we have reached the end of the rich text then set
		'rsktext to "" and exit etc
		FormDone = True
		arraypoint = 1
		Rsktext = textdata
		
		'first of all pick out the main text and put it in the untitles text
		'place of the rich text location.
		' usertext3 is used to show if the text is titled or not
		'n=notitle
		'b=open title bar
		'u=close title bar
		usertext3(1) = "n"
		' With no titles, slot 1 holds the whole text as untitled.
		usertext4(1) = Rsktext
		
		'lets just see if there are any titles within the text
		
		'--titles are entered into the text area as...
		'&&Title 'Cause 3''Intro 1'If you eat badly...blah blah
		'...here we have
		'"&&Title '"
		'"Cause 3" = the contents of the first title box data
		'"'"
		'"intro 1" = the contents of the second title box data
		'"'"
		'"If you eat badly...blah blah" = the plain text to be entered into the text box
		
		TitlePointer = InStr(Rsktext, "&&Title '") ' &&Title is 9 characters long so must start at 10
		
		' If a title has no closing apostrophe, FormDone stays False and the loop ends. Rsktext is
		' unchanged then, so the search would otherwise find the same title forever.
		Do While TitlePointer > 0 And FormDone = True
			'we have found a title
			FormDone = False
			StartTitlePointer = TitlePointer
			'first fill in any text before the title
			StartText = Microsoft.VisualBasic.Left(Rsktext, StartTitlePointer - 1)
			' Skips the 9-character marker so MidText starts at the title text, taking at most
			' 32000 characters.
			MidText = Mid(Rsktext, TitlePointer + 9, 32000)
			EndTitlePointer = InStr(MidText, "'") 'apostrophe end of first title
			StartTitlePointer = InStr(MidText, "''") 'check to see if it is a double apostrophe used for rich text.
			' If the first apostrophe begins a doubled pair, the title ends at the next apostrophe
			' after that pair. Only the first doubled pair is skipped this way.
			If EndTitlePointer > 0 And EndTitlePointer = StartTitlePointer Then
				'it is a richtext apostrophe so ignore, move on to next one
				EndTitlePointer = InStr(EndTitlePointer + 2, MidText, "'")
			End If
			If EndTitlePointer > 0 Then
				FormDone = True 'second apostrophe
				NewText = Mid(MidText, EndTitlePointer + 1, 32000) 'and up to here it is the text till next title
				MidText = Microsoft.VisualBasic.Left(MidText, EndTitlePointer - 1)
				usertext3(arraypoint) = "n" 'the text before the next title
				usertext4(arraypoint) = StartText
				usertext3(arraypoint + 1) = "b" '...then a title bar...
				usertext4(arraypoint + 1) = MidText
				' get rid of any double apostrophes before entering them into titleboxarray for reading optionbox
				StartTitlePointer = InStr(usertext4(arraypoint + 1), "''")
				If StartTitlePointer > 0 Then
					StartText = Microsoft.VisualBasic.Left(usertext4(arraypoint + 1), StartTitlePointer - 1)
					EndTitlePointer = StartTitlePointer + 1
					MidText = Mid(usertext4(arraypoint + 1), EndTitlePointer, 32000)
					usertext4(arraypoint + 1) = StartText & MidText
				End If
				
				
				usertext3(arraypoint + 2) = "n" '...and then the text till the next title...or end of text!
				usertext4(arraypoint + 2) = NewText
				' The next search runs only on the text after this title.
				Rsktext = usertext4(arraypoint + 2)
				' Advancing by 2 lets the next title's text-before overwrite this trailing slot.
				' For example, "A&&Title 'T'B&&Title 'U'C" gives 1:n A, 2:b T, 3:n B, 4:b U, 5:n
				' C.
				arraypoint = arraypoint + 2 'add 2 to arraypointer
			End If
			'look for multiple titles
			TitlePointer = InStr(Rsktext, "&&Title '") ' &&Title is 9 characters long so must start at 10
		Loop 
		
		'NOTE: The array pointer is only incremented when a DELIBERATE TITLE is found
	End Function
	
	Private Sub ChangeWindowSize()

		' Any assignment that fails is skipped and the rest still run.
		On Error Resume Next
		'Set the Size of the window
		Frame2.Top = Frame1.Top
		Frame2.Width = Me.Width - Frame1.Width - 80
		Frame2.Height = Me.Height - 250
		Frame5.Width = Frame1.Width
		Frame5.Height = Me.Height - Frame1.Top - Frame1.Height - 70
		Text22.Height = Frame5.Height - 87
		Text22.Width = Frame5.Width - 20
		Command3.Left = Text22.Left + Text22.Width - Command3.Width
		' Order matters here. Picturemain's height comes from List1's height, HScroll1 sits under
		' Picturemain, and List1 then moves below HScroll1.
		List1.Height = Frame2.Height / 2 - 10
		Picturemain.Height = List1.Height - 7 - 19
		HScroll1.Top = Picturemain.Top + Picturemain.Height + 5
		List1.Top = HScroll1.Top + HScroll1.Height + 10
		List1.Width = Frame2.Width - 25
		Picturemain.Width = List1.Width
		HScroll1.Width = List1.Width - Command1.Width - 5
		' Uses HScroll1's new width, so it must follow the line above.
		Command1.Left = HScroll1.Left + HScroll1.Width + 5
		Command1.Top = HScroll1.Top
		' The second and third labels sit on top of each base label, so swapping Visible swaps
		' what is shown at the same spot.
		labdetails2.Top = labdetails.Top
		labdetails2.Left = labdetails.Left
		labpattern2.Top = labpattern.Top
		labpattern2.Left = labpattern.Left
		labincidence2.Top = labincidence.Top
		labincidence3.Top = labincidence.Top
		labincidence2.Left = labincidence.Left
		labincidence3.Left = labincidence.Left
		labcauses2.Top = labcauses.Top
		labcauses3.Top = labcauses.Top
		labcauses2.Left = labcauses.Left
		labcauses3.Left = labcauses.Left
		labdiagnosis2.Top = labdiagnosis.Top
		labdiagnosis3.Top = labdiagnosis.Top
		labdiagnosis2.Left = labdiagnosis.Left
		labdiagnosis3.Left = labdiagnosis.Left

		
	End Sub
	
	''' <summary>
	''' Restores every base label. This must run before SetActiveLabelColours, which only switches
	''' labels away and never back.
	''' </summary>
	Private Sub SetLabelColours()
		labdiagnosis3.Visible = False
		labcauses3.Visible = False
		labincidence3.Visible = False
		labdetails2.Visible = False
		labpattern2.Visible = False

		labdiagnosis2.Visible = False
		labcauses2.Visible = False
		labincidence2.Visible = False

		labdetails.Visible = True
		labpattern.Visible = True
		labdiagnosis.Visible = True
		labcauses.Visible = True
		labincidence.Visible = True
	End Sub
	
	Private Sub child_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles child.CheckStateChanged
		' Checking child clears the other patient groups. Unchecking it changes nothing.
		If child.CheckState = System.Windows.Forms.CheckState.Checked Then
			elderly.CheckState = System.Windows.Forms.CheckState.Unchecked
			adolescent.CheckState = System.Windows.Forms.CheckState.Unchecked
			pregnant.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
	End Sub
	
	Private Sub SetActiveLabelColours()
		Dim newfield As String
		If GetFieldFromMain(elements(patternpointer), "27") = "" Then
			labdiagnosis.Visible = False
			labdiagnosis3.Visible = True
		End If

		newfield = GetFieldFromMain(elements(patternpointer), "28")
		' Causes count as empty only when both commoncauses and field 28 are empty.
		If commoncauses(patternpointer) = "" And newfield = "" Then
			labcauses.Visible = False
			labcauses3.Visible = True
		End If

		tempa = GetFieldFromMain(elements(patternpointer), "34")
		If tempa = "" Then
			labincidence.Visible = False
			labincidence3.Visible = True
		End If
	End Sub
	
End Class
