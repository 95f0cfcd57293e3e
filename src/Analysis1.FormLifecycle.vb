' Handles the Analysis1 form's lifecycle and keeps its controls in step with global flags and
' arrays. On the first activation after the disclaimer is accepted, Activated resets patient state
' and fills the category combo and both symptom lists from global arrays. It then loads the
' deduplicated patient entries into List7 and can show a one-time help dialog. Later activations
' only resync the menu check marks. The shared checkbox field is set to 1 while controls are
' changed from code and back to 0 afterwards. ganalysis1active, set on that first setup and
' cleared on Disposed, chooses between the full and the short path.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

	Private Sub Analysis1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Any failing statement is skipped and execution carries on, so an error in one step does
        ' not stop the rest of activation.
        On Error Resume Next
        Dim crm As String
        Dim t As Short
		Dim x5 As String
		Dim x15 As String
        Dim newline As String = vbCrLf

		checkbox = 0
		' Nothing is set up until gdisclaimneractive is True; the form is left with checkbox at 0.
		If gdisclaimneractive = False Then Exit Sub
		' Before the first full setup, gstandardlist is forced True so the Standard menu appears
		' checked.
		If ganalysis1active = False Then
			gstandardlist = True
		End If

		checkbox = 1
		If gstandardlist = True Then
			mnStandard.Checked = True
		Else
			mnStandard.Checked = False
		End If
		If gallowquestions = True Then
			mnAskInfo.Checked = True
		Else
			mnAskInfo.Checked = False
		End If
		If guseuserrules = True Then
			useuserrules.Checked = True
		Else
			useuserrules.Checked = False
		End If
		If gallowmessages = True Then
			mnShowInfo.Checked = True
		Else
			mnShowInfo.Checked = False
		End If
		' This flag can only set the check mark here; it never clears it.
		If gdonotrejectentry = True Then
			mnNotReject.Checked = True
		End If
		checkbox = 0
		' Once the form has been fully set up, a re-activation stops here, after the menu marks
		' are resynced.
		If ganalysis1active = True Then
			Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If

		ganalysis1active = True
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		gequateskinthings = False
		gstandardlist = True
		lastpointer1 = 0
		checkbox = 1
		gpatientisachild = False
		countrytext.Text = gcountry
		If grequiredmatches = "" Then
			requiredmatches.Text = "1" ' set default
		Else
			requiredmatches.Text = grequiredmatches ' this is set whan starting file compile to recompile
		End If
		checkbox = 0

		ResetGlobalPatientData()
		ganalysis1done = False
		mnopsignoreextrare.Checked = True
		gignoreextextrare = True
		countrytext.Text = gcountry
		maxpatterns = 0 ' force a get patterns call later
		selectedfile = ""
        gmaxwords = 100

		' This overwrites the 0 assigned just above, so maxpatterns ends up equal to mainpointer.
		maxpatterns = mainpointer 'get maximums
		Combo2.Items.Clear()
        Dim sympointer As Integer
        Dim catpointer As Short = 1
		' Reads categories from index 1 up to the first empty entry; index 0 is not used.
		While condcategory(catpointer) <> ""
            Dim temp As String = condcategory(catpointer)
            ' When gusaversion is 0, the category is shown with the "Tumour" spelling.
            If gusaversion = 0 And temp = "Cancer or Tumor" Then temp = "Cancer or Tumour"
			Combo2.Items.Add(temp)
            catpointer += 1
		End While
        ' Added after the loop, so it always comes after every category taken from condcategory.
        Combo2.Items.Add("Menstruation")


		'________________________________________ load the lists with data

		maxpatterns = mainpointer 'get maximums
        sympointer = 1
		' Walks CombinedSymptoms from index 1 to the first empty entry, adding each item to List1.
		While CombinedSymptoms(sympointer) <> ""
            Dim temp As String = CombinedSymptoms(sympointer)

            ' Each known lowercase prefix is upper-cased; for example "ct:head" becomes "CT:head"
            ' and "ecg:rate" becomes "ECG:rate". The tests run one after another, but a prefix
            ' that has been changed no longer matches any lowercase test. The 32000 length simply
            ' takes the rest of the string.
            If Microsoft.VisualBasic.Left(temp, 3) = "ct:" Then temp = UCase(Mid(temp, 1, 2)) & Mid(temp, 3, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "ecg:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "eeg:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "mri:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "img:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "lab:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 6) = "x-ray:" Then temp = UCase(Mid(temp, 1, 6)) & Mid(temp, 7, 32000)
			If Microsoft.VisualBasic.Left(temp, 3) = "us:" Then temp = UCase(Mid(temp, 1, 3)) & Mid(temp, 4, 32000)
			' Only the first letter is capitalised here, so "blood:count" becomes "Blood:count".
			If Microsoft.VisualBasic.Left(temp, 6) = "blood:" Then temp = UCase(Mid(temp, 1, 1)) & Mid(temp, 2, 32000)
			' For "brain mri:lesion" the parts are "B", "rain ", "MRI" and ":lesion", which gives
			' "Brain MRI:lesion".
			If Microsoft.VisualBasic.Left(temp, 10) = "brain mri:" Then temp = UCase(Mid(temp, 1, 1)) & Mid(temp, 2, 5) & UCase(Mid(temp, 7, 3)) & Mid(temp, 10, 32000)
			If Microsoft.VisualBasic.Left(temp, 11) = "angiograph:" Then temp = UCase(Mid(temp, 1, 1)) & Mid(temp, 2, 32000)
			If Microsoft.VisualBasic.Left(temp, 11) = "radiograph:" Then temp = UCase(Mid(temp, 1, 1)) & Mid(temp, 2, 32000)
			If Microsoft.VisualBasic.Left(temp, 7) = "obs-us:" Then temp = UCase(Mid(temp, 1, 7)) & Mid(temp, 8, 32000)
			List1.Items.Add(temp)
            sympointer += 1
		End While

		' List3 is cleared before it is refilled from newsymptoms.
		List3.Items.Clear()
        sympointer = 1
		' Uses the same prefix rules as List1, except that "eeg:" entries are left as they are.
		While newsymptoms(sympointer) <> ""
            Dim temp As String = newsymptoms(sympointer)
            If Microsoft.VisualBasic.Left(temp, 3) = "ct:" Then temp = UCase(Mid(temp, 1, 2)) & Mid(temp, 3, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "ecg:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "mri:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "img:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 4) = "lab:" Then temp = UCase(Mid(temp, 1, 4)) & Mid(temp, 5, 32000)
			If Microsoft.VisualBasic.Left(temp, 6) = "x-ray:" Then temp = UCase(Mid(temp, 1, 6)) & Mid(temp, 7, 32000)
			If Microsoft.VisualBasic.Left(temp, 3) = "us:" Then temp = UCase(Mid(temp, 1, 3)) & Mid(temp, 4, 32000)
			If Microsoft.VisualBasic.Left(temp, 6) = "blood:" Then temp = UCase(Mid(temp, 1, 1)) & Mid(temp, 2, 32000)
			If Microsoft.VisualBasic.Left(temp, 10) = "brain mri:" Then temp = UCase(Mid(temp, 1, 1)) & Mid(temp, 2, 5) & UCase(Mid(temp, 7, 3)) & Mid(temp, 10, 32000)
			If Microsoft.VisualBasic.Left(temp, 11) = "angiograph:" Then temp = UCase(Mid(temp, 1, 1)) & Mid(temp, 2, 32000)
			If Microsoft.VisualBasic.Left(temp, 7) = "obs-us:" Then temp = UCase(Mid(temp, 1, 7)) & Mid(temp, 8, 32000)
			If Microsoft.VisualBasic.Left(temp, 11) = "radiograph:" Then temp = UCase(Mid(temp, 1, 1)) & Mid(temp, 2, 32000)
			List3.Items.Add(temp)
            sympointer += 1
		End While

		'________________________________________ end of list load

		x15 = "After an analysis, clicking mouse in the 'Measure' column will display in this area the actual matches; clicking in the 'Pattern' field will display complete symptoms/sign pattern; clicking on disease name will display description and clicking in this field in that case will display complete details."
		x15 = x15 & " Clicking on the right arrow will display more details about the top 20 entries on the short list."
		' Calls the label18 click handler directly, as if the label had been clicked.
		label18_Click(label18, New System.EventArgs())

		' If every list is hidden, List1 is shown so that at least one list is visible.
		If List2.Visible = False And List3.Visible = False And List1.Visible = False Then
			List1.Visible = True
		End If

		' A pending help call is consumed here and returns early. The check boxes, Command7, the
		' carried-over inquiry and the patient data are then not set up on this activation.
		If ghelpcalled = 1 Then
			ghelpcalled = 0
			Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If

		Cursor = System.Windows.Forms.Cursors.WaitCursor
		gmaintenancemode = False
		checkbox = 1
		' These lines only tick boxes for flags that are True; they never untick any.
		If gpatientisachild = True Then Check3.CheckState = System.Windows.Forms.CheckState.Checked
		If gpatientisaman = True Then Check1.CheckState = System.Windows.Forms.CheckState.Checked
		If gpatientisawoman = True Then Check2.CheckState = System.Windows.Forms.CheckState.Checked
		If gsuddenonset = True Then Check9.CheckState = System.Windows.Forms.CheckState.Checked
		checkbox = 0
		' Runs the Command7 click handler with checkbox at 0.
		Command7_Click(Command7, New System.EventArgs())
		checkbox = 1
		Text21.Text = ""
		checkbox = 0

		If gusaversion = 1 Then gdevelopmentmode = False

		gbeginat = 0

		crm = 1

		ganalysis1active = True
		' A carried-over inquiry is placed in Text1 with the caret after its last character.
		If gdiagcarryacross <> "" Then
			Text1.Text = gdiagcarryacross
			Text1.SelectionStart = Len(Text1.Text)
		End If

		' One-shot installation message; gmessageboxshown stays True only while the box is open,
		' and ginstmsg is reset so the message is not shown again.
		If ginstmsg = 1 Then
			x5 = "Installation failed, partially complete"
			gmessageboxshown = True
			x5 = MsgBox(x5)
			gmessageboxshown = False
			ginstmsg = 0
		End If
		If t = 1 Then
			gmessageboxshown = True
			x5 = MsgBox(gerror)
			gmessageboxshown = False
		End If
		' LoadPatientData reads gpatientdata, so it runs after OpenPatientData.
		OpenPatientData()
		LoadPatientData()
		gfirstactivation = 0

		checkbox = 0
		Show()
		' Panel1 is shown whenever gcompileread is False.
		If gcompileread = False Then
			Panel1.Visible = True
		End If
        ' ghelp1on is set to 1 once the help has been shown, so it appears at most once. The title
        ' and text reach Form13 through globalsavetemp1 and globalsavetemp2, and the dialog opens
        ' modally.
        If (ghelpenabled = True And ghelp1on = 0) Then
            globalsavetemp1 = "Analysis 1 Help"
            globalsavetemp2 = "The lists on the right: "
            globalsavetemp2 = globalsavetemp2 & newline & newline & "Selection List (Symp/Signs) is the main symptoms/sign/other items list. It is very long. To narrow the list, enter letters to search for in the seach field. You need at least 3 letters to start the search - or erase this field to get the whole list again."
            globalsavetemp2 = globalsavetemp2 & newline & newline & "After an analysis, a History list is made available. This list contains the History/Risk Factors information as defined in the database for the top 20 entries on the short list."
            globalsavetemp2 = globalsavetemp2 & newline & newline & "The Filters can be used to tell this analysis that a less exact match will do. For example. If you enter 'temperature or fever' in the inquiry, a disease which mentions 'high fever' in its pattern but not 'temperature and fever' would not be picked up. But if you set a filter and tick 'fever', this would be picked up. Refer documentation on Analysis 1."
            globalsavetemp2 = globalsavetemp2 & newline & newline & "The Suggestion list is available after an analysis. It contains all the symptoms/signs found in the top 20 entries on the short list that are not part of the inquiry. You can select such and it becomes appended to the inquiry."
            globalsavetemp2 = globalsavetemp2 & newline & newline & "Make sure you enter the country/regions in which you work. Some diseases are only present in certain countries, and some have different names in different countries. If a country is not specified some diseases may not be picked up as applying in an area. For United States, enter United States. Use the full name not initials. Look up some of the disease entries (tropical diseases) for example, to gauge how best to define your country and/or region. You can only set the country in Analysis 1 but all analysis functions search for that information."
            globalsavetemp2 = globalsavetemp2 & newline & newline & "You can tell the analysis the minimal P() - probability - required before a disease is to be considered for short listing, and you can also set a symptom that must be present in the 'required' field (after you finish an inquiry, select a symptom (if you want) that must be present in a disease pattern to be eligible for short listing), and you can also restrict the analysis to a particular disease category."
            globalsavetemp2 = FormatViewSingleSpace(globalsavetemp2, vbTab)
            ghelp1on = 1
            Form13.ShowDialog()
        End If
        Text1.Focus()
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Clearing the flag makes the next activation of a new instance run the full setup again.
	''' </summary>
	Private Sub Analysis1_Disposed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Disposed
		ganalysis1active = False
	End Sub

	''' <summary>
	''' F3 goes back, F12 pastes the saved inquiry or reports that none exists, and F11 copies the
	''' inquiry only when Text1 is non-empty. gconfigchangeflag is set on every key that reaches
	''' this handler.
	''' </summary>
	Private Sub Analysis1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.F3 Then
			mnback_Click(mnBack, New System.EventArgs())
		End If
		If eventArgs.KeyCode = System.Windows.Forms.Keys.F12 Then
			If gsavedinquiry = "" Then
				MsgBox("No inquiry had been saved")
			Else
				mnPasteInquiry_Click(mnPasteInquiry, New System.EventArgs())
			End If
		End If
		If eventArgs.KeyCode = System.Windows.Forms.Keys.F11 And Text1.Text <> "" Then
			mnCopyInquiry_Click(mnCopyInquiry, New System.EventArgs())
		End If
		gconfigchangeflag = 1
	End Sub


	Private Sub Analysis1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		label23.Visible = False
		label23c.Visible = True
		label50.Visible = False
		label50c.Visible = True
		' Load shows the form and syncs the same four menu marks as Activated, but it does not
		' handle mnNotReject.
		gClarifyInquiryQuestions = True

		Show()
		checkbox = 1
		If gstandardlist = True Then
			mnStandard.Checked = True
		Else
			mnStandard.Checked = False
		End If
		If gallowquestions = True Then
			mnAskInfo.Checked = True
		Else
			mnAskInfo.Checked = False
		End If
		If guseuserrules = True Then
			useuserrules.Checked = True
		Else
			useuserrules.Checked = False
		End If
		If gallowmessages = True Then
			mnShowInfo.Checked = True
		Else
			mnShowInfo.Checked = False
		End If
		checkbox = 0

		' Fills ListBox2 with a fixed list of patient groups and conditions; each call to Load
		' adds these items again.
		ListBox2.Items.Add("adolescent")
		ListBox2.Items.Add("HIV/AIDS")
		ListBox2.Items.Add("alcohol related")
		ListBox2.Items.Add("chemotherapy")

		ListBox2.Items.Add("drug user")
		ListBox2.Items.Add("diabetes")
		ListBox2.Items.Add("dialysis")
		ListBox2.Items.Add("elderly")
		ListBox2.Items.Add("gay male")
		ListBox2.Items.Add("high blood pressure")
		ListBox2.Items.Add("hospital patient")
		ListBox2.Items.Add("medication/drug user")
		ListBox2.Items.Add("menopausal")
		ListBox2.Items.Add("neonate")
		ListBox2.Items.Add("nursing mother")
		ListBox2.Items.Add("obese patient")
		ListBox2.Items.Add("paraplegic")
		ListBox2.Items.Add("postmenopause")
		ListBox2.Items.Add("postpartum")
		ListBox2.Items.Add("post surgery")
		ListBox2.Items.Add("reduced immunity")
		ListBox2.Items.Add("radiation therapy")
		ListBox2.Items.Add("young adult")
		ListBox2.Items.Add("cancer")
		ListBox2.Items.Add("epilepsy")
	End Sub
	''' <summary>
	''' Fills List7 with one line per distinct pair of fields 15 and 16 from gpatientdata. It skips
	''' entries equal to "0" and stops at the first empty entry. For field 15 "A" and field 16 "B",
	''' the line shown is "A    [B]". The key is Chr(1)&amp;"15A"&amp;Chr(1)&amp;"16B"&amp;Chr(1),
	''' and a later entry with the same pair is skipped.
	''' </summary>
	Private Sub LoadPatientData()
		Dim entrytext, newstring, temp As String
        Dim wasfound As Boolean
        Dim itemcount As Integer
        Dim itemwriteback As Integer
        List7.Items.Clear()
        ' gbigone is cleared first so that keys left from an earlier load cannot hide entries as
        ' duplicates.
        Array.Clear(gbigone, 0, gbigone.Length)
        ' itemwriteback advances only when a key is stored, so gbigone stays packed from index 1
        ' with no gaps. The duplicate search can therefore stop at the first empty slot.
        itemwriteback = 1
        itemcount = 1
		While gpatientdata(itemcount) <> ""
			If gpatientdata(itemcount) = "0" Then GoTo nextone
			entrytext = GetFieldValuePatientData(itemcount, "15")
            temp = GetFieldValuePatientData(itemcount, "16")
			newstring = entrytext & "    [" & temp & "]"
			entrytext = Chr(1) & "15" & entrytext & Chr(1) & "16" & temp & Chr(1)
            Dim i As Short = 1
            wasfound = False

            ' i is a Short, so the search is limited to 32767 slots.
            While gbigone(i) <> "" And wasfound = False
                If gbigone(i) = entrytext Then wasfound = True ' already in array
                i = i + 1
            End While
            If wasfound = True Then GoTo nextone
			List7.Items.Add(newstring)
            gbigone(itemwriteback) = entrytext
            itemwriteback = itemwriteback + 1

nextone:
			itemcount += 1
		End While
	End Sub
	''' <summary>
	''' Reads the entry at patternpointer and hides its diagnosis and incidence labels when fields
	''' 27 and 34 are empty, showing the matching "3" label instead. The causes label is swapped
	''' only when both commoncauses and field 28 are empty. It never hides a "3" label, so
	''' SetLabelColours must run first to clear marks left from an earlier pattern.
	''' </summary>
	Private Sub SetActiveLabelColours()
        labdiagnosis.Visible = True
		labcauses.Visible = True
		labincidence.Visible = True
		If GetFieldFromMain(elements(patternpointer), "27") = "" Then
			labdiagnosis.Visible = False
			labdiagnosis3.Visible = True
		End If
		Dim crm As String = GetFieldFromMain(elements(patternpointer), "28")
		If commoncauses(patternpointer) = "" And crm = "" Then
			labcauses.Visible = False
			labcauses3.Visible = True
		End If
		If GetFieldFromMain(elements(patternpointer), "34") = "" Then
			labincidence.Visible = False
			labincidence3.Visible = True
		End If
	End Sub
	''' <summary>
	''' Resets every label group to its base state: the plain labels are visible, and the "2" and
	''' "3" variants are hidden.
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
		labmatches2.Visible = False
        labdetails.Visible = True
        labpattern.Visible = True
        labdiagnosis.Visible = True
		labcauses.Visible = True
		labincidence.Visible = True
		labmatches.Visible = True

	End Sub


End Class
