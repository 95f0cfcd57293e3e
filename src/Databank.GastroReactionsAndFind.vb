' Partial Databank form code that handles menu commands: a case-insensitive Find and Find Next
' over the Text1 box, a builder that fills Text1 with gastrointestinal drug reactions, a builder
' that fills List1 with heart tests, and help items that hand a title string to DisplayHelpInfor.
' Find and Find Next share state through gsavesearchtext and glastoffeset. Find must run first to
' set them, and Find Next then searches forward from the last hit. In the gastro builder,
' gusaversion picks British (0) or US (1) spellings.
Partial Friend Class Databank
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Prompts for a search string, selects its first case-insensitive match in Text1, and records
	''' the string and match position so Find Next can continue from there.
	''' </summary>
	Sub mnfindmark_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnfindmark.Click
		Dim sfind As String
		Dim loffset As Integer
		Dim buf As String
		
		buf = gsavesearchtext
		' The previous search text is offered as the default. InputBox returns an empty string on
		' Cancel, so both Cancel and a blank entry leave through the check below without changing
		' the saved search state.
		buf = InputBox("Enter what to look for",  ggeneraltitle, buf)
		If buf = "" Then
			Exit Sub
		End If
		' Both the search text and the box text are upper-cased before a binary InStr, which makes
		' the match ignore case.
		sfind = UCase(buf)
		' Finds the search string "sfind" in the text box
		If Text1.Visible = True Then
			' InStr returns a 1-based position, or 0 when there is no match. For example,
			' searching "dog" in "The Dog" gives 5.
			loffset = InStr(1, UCase(Text1.Text), sfind, CompareMethod.Binary)
			If loffset = 0 Then
				MsgBox("Search words not found")
			End If
			Text1.Focus()
			' When found, selects the sfind string in the text box
			If loffset > 0 Then
				' SelectionStart is 0-based, so the 1-based InStr result is reduced by one. A hit
				' at 5 selects from index 4 for Len(buf) characters, which is 3 for "dog".
				Text1.SelectionStart = loffset - 1
				Text1.SelectionLength = Len(buf)
			End If
		End If
		' Saves the current search entry and offset location for FindNext usage
		gsavesearchtext = buf
		' A failed search stores 0 here, so the next Find Next scans from position 1.
		glastoffeset = loffset
	End Sub

	''' <summary>
	''' Repeats the last saved search, starting one character after the previous hit and selecting
	''' the next match in Text1.
	''' </summary>
	Sub mnfindnext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnfindnext.Click
		Dim sfind As String
		Dim loffset As Integer
		Dim buf As String
		
		' Retrieves last search text string and offset location
		buf = gsavesearchtext
		' Nothing has been searched yet, or the last Find was cancelled before any text was ever
		' saved.
		If buf = "" Then
			Exit Sub
		End If
		sfind = UCase(buf)
		' The scan starts one past the previous start position, so matches can overlap. With "aa"
		' in "aaa", the first hit is at 1 and the next at 2. If the start lies past the end of the
		' text, InStr returns 0.
		loffset = InStr(glastoffeset + 1, UCase(Text1.Text), sfind, CompareMethod.Binary)
		If loffset = 0 Then
			MsgBox("Search words not found")
			' The exit comes before glastoffeset is updated. It keeps the last successful
			' position, so repeating Find Next reports the same result instead of wrapping to the
			' top.
			Exit Sub
		End If
		Text1.Focus()
		Text1.SelectionStart = loffset - 1
		Text1.SelectionLength = Len(buf)
		' Saves the search offset for the next FindNext coommand usage
		glastoffeset = loffset
	End Sub

	''' <summary>
	''' Replaces Text1 with a list of gastrointestinal reaction categories, then one section per
	''' category listing its drugs. Text3 is set as the heading, and a wait cursor shows while the
	''' text is built.
	''' </summary>
	Sub mngastro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mngastro.Click
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		' nl is the carriage return plus line feed pair that a multiline TextBox needs to show a
		' line break.
		nl = Chr(13) + Chr(10)
		Text3.Text = "Gastrointestinal Manifestations"
		' Plain assignment, not append, clears whatever Text1 held before, so each click starts
		' the display fresh.
		Text1.Text = "Cholestatic Hepatitis"
		Text1.Text = Text1.Text & nl & "Constipation or Ileus"
		' gusaversion 0 adds the British spelling and 1 adds the US one. Any other value adds
		' neither, and the category is left out.
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "Diarrhoea or Colitis"
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "Diarrhea or Colitis"
		End If
		Text1.Text = Text1.Text & nl & "Diffuse Hepatocellular Damage"
		Text1.Text = Text1.Text & nl & "Malabsorption"
		Text1.Text = Text1.Text & nl & "Nausea or Vomiting"
		Text1.Text = Text1.Text & nl & "Pancreatitis"
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "Peptic Ulceration or Haemorrhage"
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "Peptic Ulceration or Hemorrhage"
		End If
		Text1.Text = Text1.Text & nl & "Gallstones/Biliary Pseudolithiasis"
		Text1.Text = Text1.Text & nl & "Intestinal Ulceration"
		' The category index ends here. Each section that follows has a blank line, the category
		' name in upper case, another blank line, and then its drugs one per line.
		Text1.Text = Text1.Text & nl & nl & UCase("Cholestatic Hepatitis")
		Text1.Text = Text1.Text & nl & nl & "Acetohexamide"
		Text1.Text = Text1.Text & nl & "Anabolic steroids"
		Text1.Text = Text1.Text & nl & "Androgens"
		Text1.Text = Text1.Text & nl & "Chlorpropamide"
		Text1.Text = Text1.Text & nl & "Clavulanic acid/amoxicillin"
		Text1.Text = Text1.Text & nl & "Cyclosporine"
		Text1.Text = Text1.Text & nl & "Erythromycin acid/amoxicillin"
		Text1.Text = Text1.Text & nl & "Flucloxacillin"
		Text1.Text = Text1.Text & nl & "Gold salts"
		Text1.Text = Text1.Text & nl & "Methimazole"
		Text1.Text = Text1.Text & nl & "Nitrofurantoin"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & nl & UCase("Constipation or Ileus")
		Text1.Text = Text1.Text & nl & nl & "Aluminium hydroxide"
		Text1.Text = Text1.Text & nl & "Barium sulfate"
		Text1.Text = Text1.Text & nl & "Calcium carbonate"
		Text1.Text = Text1.Text & nl & "Ferrous sulfate"
		Text1.Text = Text1.Text & nl & "Ganglionic blockers"
		Text1.Text = Text1.Text & nl & "Ion exchange resins"
		Text1.Text = Text1.Text & nl & "Opiates"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"
		Text1.Text = Text1.Text & nl & "Verapamil"
		' The section heading follows the same spelling choice as the index entry, so the index
		' and the heading read alike.
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & nl & UCase("Diarrhoea or Colitis")
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & nl & UCase("Diarrhea or Colitis")
		End If
		Text1.Text = Text1.Text & nl & nl & "Antibiotics (broad-spectrum)"
		Text1.Text = Text1.Text & nl & "Clindamycin"
		Text1.Text = Text1.Text & nl & "Cocaine"
		Text1.Text = Text1.Text & nl & "Colchicine"
		Text1.Text = Text1.Text & nl & "Digitalis"
		Text1.Text = Text1.Text & nl & "Guanethidine"
		Text1.Text = Text1.Text & nl & "Lactose excipients"
		Text1.Text = Text1.Text & nl & "Lincomycin"
		Text1.Text = Text1.Text & nl & "Magnesium in antacids"
		Text1.Text = Text1.Text & nl & "Methyldopa"
		Text1.Text = Text1.Text & nl & "Misoprostol"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Purgatives"
		Text1.Text = Text1.Text & nl & "Reserpine"
		Text1.Text = Text1.Text & nl & "Triclopidine"
		Text1.Text = Text1.Text & nl & nl & UCase("Diffuse Hepatocellular Damage")
		Text1.Text = Text1.Text & nl & nl & "Acetaminophen (paracetamol)"
		Text1.Text = Text1.Text & nl & "Acebutolol"
		Text1.Text = Text1.Text & nl & "Allopurinol"
		Text1.Text = Text1.Text & nl & "Aminosalicylic acid"
		Text1.Text = Text1.Text & nl & "Amiodarone"
		Text1.Text = Text1.Text & nl & "Aprindine"
		Text1.Text = Text1.Text & nl & "Carbenicillin"
		Text1.Text = Text1.Text & nl & "Cyclophosphamide"
		Text1.Text = Text1.Text & nl & "Dapsone"
		Text1.Text = Text1.Text & nl & "Diclofenac"
		Text1.Text = Text1.Text & nl & "Erythromycin estolate"
		Text1.Text = Text1.Text & nl & "Ethionamide"
		Text1.Text = Text1.Text & nl & "Felbamate"
		Text1.Text = Text1.Text & nl & "Glyburide"
		Text1.Text = Text1.Text & nl & "Halothane"
		Text1.Text = Text1.Text & nl & "Isoniazid"
		Text1.Text = Text1.Text & nl & "Ketoconazole"
		Text1.Text = Text1.Text & nl & "Lebatalol"
		Text1.Text = Text1.Text & nl & "Lovastatin"
		Text1.Text = Text1.Text & nl & "Methimazole"
		Text1.Text = Text1.Text & nl & "Methotrexate"
		Text1.Text = Text1.Text & nl & "Methoxyflurane"
		Text1.Text = Text1.Text & nl & "Methyldopa"
		Text1.Text = Text1.Text & nl & "Monoamine oxidase inhibitors"
		Text1.Text = Text1.Text & nl & "Niacin"
		Text1.Text = Text1.Text & nl & "Nifedipine"
		Text1.Text = Text1.Text & nl & "Nitrofurantoin"
		Text1.Text = Text1.Text & nl & "Oxyphenisatin"
		Text1.Text = Text1.Text & nl & "Phenytoin and other hydantoins"
		Text1.Text = Text1.Text & nl & "Propoxyphene"
		Text1.Text = Text1.Text & nl & "Propylthiouracil"
		Text1.Text = Text1.Text & nl & "Pyridium"
		Text1.Text = Text1.Text & nl & "Quinidine"
		Text1.Text = Text1.Text & nl & "Rifampin"
		Text1.Text = Text1.Text & nl & "Salicylates"
		Text1.Text = Text1.Text & nl & "Sodium valproate"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		Text1.Text = Text1.Text & nl & "Tacrine"
		Text1.Text = Text1.Text & nl & "Tetracyclines"
		Text1.Text = Text1.Text & nl & "Trazodone"
		Text1.Text = Text1.Text & nl & "Verapamil"
		Text1.Text = Text1.Text & nl & "Zidovudine (AZT)"
		Text1.Text = Text1.Text & nl & nl & UCase("Malabsorption")
		Text1.Text = Text1.Text & nl & nl & "Aminosalicylic acid"
		Text1.Text = Text1.Text & nl & "Antibiotics (broad-spectrum)"
		Text1.Text = Text1.Text & nl & "Cholestyramine"
		Text1.Text = Text1.Text & nl & "Colchicine"
		Text1.Text = Text1.Text & nl & "Colestipol"
		Text1.Text = Text1.Text & nl & "Cytotoxic agents"
		Text1.Text = Text1.Text & nl & "Neomycin"
		Text1.Text = Text1.Text & nl & "Phenobarbital"
		Text1.Text = Text1.Text & nl & "Phenytoin"
		Text1.Text = Text1.Text & nl & "Primidone"
		Text1.Text = Text1.Text & nl & nl & UCase("Nausea or Vomiting")
		Text1.Text = Text1.Text & nl & nl & "Digitalis"
		Text1.Text = Text1.Text & nl & "Estrogens"
		Text1.Text = Text1.Text & nl & "Ferrous sulfate"
		Text1.Text = Text1.Text & nl & "Levodopa"
		Text1.Text = Text1.Text & nl & "Opiates"
		Text1.Text = Text1.Text & nl & "Potassium chloride"
		Text1.Text = Text1.Text & nl & "Tetracyclines"
		Text1.Text = Text1.Text & nl & "Theophylline"
		Text1.Text = Text1.Text & nl & nl & UCase("Pancreatitis")
		Text1.Text = Text1.Text & nl & nl & "Asparaginase"
		Text1.Text = Text1.Text & nl & "Azathioprine"
		Text1.Text = Text1.Text & nl & "Didanosine"
		' Each spelling is placed so the list stays alphabetical. US "Estrogens" goes before
		' "Ethacrynic acid", and British "Oestrogens" is added after "Mercaptopurine" further
		' down.
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & "Estrogens"
		End If
		Text1.Text = Text1.Text & nl & "Ethacrynic acid"
		Text1.Text = Text1.Text & nl & "Furosemide"
		Text1.Text = Text1.Text & nl & "Glucocorticoids"
		Text1.Text = Text1.Text & nl & "Mercaptopurine"
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & "Oestrogens"
		End If
		Text1.Text = Text1.Text & nl & "Opiates"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Pentamidine"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		Text1.Text = Text1.Text & nl & "Thiazides"
		Text1.Text = Text1.Text & nl & "Valproic acid"
		If gusaversion = 0 Then
			Text1.Text = Text1.Text & nl & nl & UCase("Peptic Ulceration or Haemorrhage")
		End If
		If gusaversion = 1 Then
			Text1.Text = Text1.Text & nl & nl & UCase("Peptic Ulceration or Hemorrhage")
		End If
		Text1.Text = Text1.Text & nl & nl & "Aspirin"
		Text1.Text = Text1.Text & nl & "Ethacrynic acid"
		Text1.Text = Text1.Text & nl & "Glucocorticoids"
		Text1.Text = Text1.Text & nl & "NSAIDs"
		Text1.Text = Text1.Text & nl & "Reserpine (large doses)"
		' These last two headings are written directly in upper case. They give the same text
		' UCase would produce for the matching index entries.
		Text1.Text = Text1.Text & nl & nl & "GALLSTONES/BILIARY PSEUDOLITHIASIS"
		Text1.Text = Text1.Text & nl & nl & "Ceftriaxone"
		Text1.Text = Text1.Text & nl & nl & "INTESTINAL ULCERATION"
		Text1.Text = Text1.Text & nl & nl & "Solid KCI preparations"
		' Restores the normal cursor once the full text has been assigned.
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Shows the heart and blood vessel tests as separate selectable entries in List1, with Text3
	''' as the heading. Text1 is left untouched.
	''' </summary>
	Sub mnHeart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnheart.Click
		Text3.Text = "Heart and Blood Vessels"
        ' Clearing first stops a repeated click from adding every entry twice.
        List1.Items.Clear()
		List1.Items.Add("Apolipoprotein A and B")
		List1.Items.Add("Cardiac catherization")
		List1.Items.Add("Cardiac enzymes")
		List1.Items.Add("Catecholamines")
		List1.Items.Add("Cholestrol")
		List1.Items.Add("Computed Tomography")
		List1.Items.Add("Creatine kinase")
		List1.Items.Add("Echocardiogram")
		List1.Items.Add("Electrocardiogram")
		List1.Items.Add("Heart scan")
		List1.Items.Add("Holter monitor")
		List1.Items.Add("Homocysteine")
		List1.Items.Add("Homovanillic acid")
		List1.Items.Add("Invasive electrophysiologic studies")
		List1.Items.Add("Lactic dehydrogenase")
		List1.Items.Add("Lipid profile")
		List1.Items.Add("Magnetic Resonance Imaging")
		List1.Items.Add("Metanephrines")
		List1.Items.Add("Pericardiocentesis")
		List1.Items.Add("Renin")
		List1.Items.Add("Renin sitmulation test")
		List1.Items.Add("Right heart catheterization")
		List1.Items.Add("Sleep study")
		List1.Items.Add("Stress test")
		List1.Items.Add("Transesophageal echocardiohraphy")
		List1.Items.Add("Triglycerides")
		List1.Items.Add("Ultrasound")
		List1.Items.Add("Vanillylmandelic acid")
	End Sub

	''' <summary>
	''' Each help menu item only passes its own fixed title string to DisplayHelpInfor. Which help
	''' is shown depends entirely on that string.
	''' </summary>
	Sub mnhelpdrug_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnhelpdrug.Click
		DisplayHelpInfor("Drug and Drug Therapies Help")
	End Sub

	Sub mnhelpmedprocs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnhelpmedprocs.Click
		DisplayHelpInfor("Medical Procedures and Laboratory Tests Help")
	End Sub

	Sub mnhelprules_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnhelprules.Click
		DisplayHelpInfor("Rules")
	End Sub

	Sub mnhelpsellist_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnhelpsellist.Click
		DisplayHelpInfor("Selection List")
	End Sub
End Class
