' Menu handlers on the form fill the Text1 box with reference lists of drugs linked to
' cardiovascular, ear and skin manifestations, and offer editing tools on that same box. Each list
' handler does the same steps in order. It shows a wait cursor and sets nl to CRLF. It puts a
' title in Text3 and overwrites Text1 with an index of section names. It then appends each section
' as an upper-cased heading followed by its drug names, and restores the cursor. The copy, cut,
' paste and date handlers act on the text or selection the lists leave in Text1. The save handler
' copies that text into the module-level gsavedinquiry and raises gconfigchangeflag.
Option Strict Off
Option Explicit On

Partial Friend Class Databank
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The list is assembled directly in Text1.Text, re-reading and reassigning the whole text for
	''' every entry, so the control holds partial text until the last append.
	''' </summary>
	Sub mncardio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mncardio.Click
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		' nl is shared with the other list handlers, and each one sets it to CRLF before use. The
		' output therefore does not depend on which handler ran first or on what nl held before.
		nl = vbCrLf
		Text3.Text = "Cardiovascular Manifestations"
		' This assignment, unlike the appends after it, replaces everything in Text1, including
		' any user edits or inserted dates. The index lines that follow are separated by single
		' line breaks.
		Text1.Text = "Chest Pain (Acute) or Angina Excaberations"
		Text1.Text = Text1.Text & nl & "Arrhythmias"
		Text1.Text = Text1.Text & nl & "AV Block"
		Text1.Text = Text1.Text & nl & "Cardiomyopathy"
		' gusaversion picks the spelling: 0 gives "Oedema" and 1 gives "Edema". Any other value
		' skips both lines, so this index entry is left out.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "Fluid Retention/Congestive Heart Failure/Oedema"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "Fluid Retention/Congestive Heart Failure/Edema"
		Text1.Text = Text1.Text & nl & "Hypotension (see also arrhythmias)"
		Text1.Text = Text1.Text & nl & "Hypertension"
		Text1.Text = Text1.Text & nl & "Pericarditis or Pericardial Effusion"
		Text1.Text = Text1.Text & nl & "Thromboembolism"
		
		' Each section starts with a blank line and then its heading, upper-cased by UCase from
		' the same wording as the index entry. The first drug after a heading is preceded by
		' another blank line, and later drugs by a single line break.
		Text1.Text = Text1.Text & nl & nl & UCase("Chest Pain (Acute) or Angina Excaberations")
		
		' This sub-heading is written in capitals as a literal, not through UCase. It splits the
		' section into two lists, each opened by a blank line.
		Text1.Text = Text1.Text & nl & nl & "CHEST PAIN (ACUTE)"
		
		' -------------------- Chest pain (acute) ------------------------------
		Text1.Text = Text1.Text & nl & nl & "Bleomycin"

		Text1.Text = Text1.Text & nl & nl & "ANGINA EXACERBATION"
		Text1.Text = Text1.Text & nl & nl & "Alpha blockers"
		Text1.Text = Text1.Text & nl & "Beta-blocker withdrawal"
		Text1.Text = Text1.Text & nl & "Ergotamine"
		Text1.Text = Text1.Text & nl & "Excessive thyroxine"
		Text1.Text = Text1.Text & nl & "Hydralazine"
		Text1.Text = Text1.Text & nl & "Methylsergide"
		Text1.Text = Text1.Text & nl & "Minoxidil"
		Text1.Text = Text1.Text & nl & "Nifedipine"
		Text1.Text = Text1.Text & nl & "Oxytocin"
		Text1.Text = Text1.Text & nl & "Sumatriptan"
		Text1.Text = Text1.Text & nl & "Vasopressin"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Arrhythmias")
		Text1.Text = Text1.Text & nl & nl & "Adriamycin"
		Text1.Text = Text1.Text & nl & "Antiarrhythmics"
		Text1.Text = Text1.Text & nl & "Astemizole"
		Text1.Text = Text1.Text & nl & "Atropine"
		Text1.Text = Text1.Text & nl & "Anticholinesterases"
		Text1.Text = Text1.Text & nl & "Beta blockers"
		Text1.Text = Text1.Text & nl & "Cisapride"
		Text1.Text = Text1.Text & nl & "Daunorubicin"
		Text1.Text = Text1.Text & nl & "Digitalis"
		Text1.Text = Text1.Text & nl & "Emetine"
		Text1.Text = Text1.Text & nl & "Erythromycin"
		Text1.Text = Text1.Text & nl & "Guanethidine"
		Text1.Text = Text1.Text & nl & "Ketanserin"
		Text1.Text = Text1.Text & nl & "Lithium"
		Text1.Text = Text1.Text & nl & "Papaverine"
		Text1.Text = Text1.Text & nl & "Pentamidine"
		Text1.Text = Text1.Text & nl & "Phenothiazines, especially thioridazine"
		Text1.Text = Text1.Text & nl & "Probucol"
		Text1.Text = Text1.Text & nl & "Sympathomimetics"
		Text1.Text = Text1.Text & nl & "Terfenadine"
		Text1.Text = Text1.Text & nl & "Theophylline"
		Text1.Text = Text1.Text & nl & "Thryoid hormone"
		Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"
		Text1.Text = Text1.Text & nl & "Verapamil"
		
		Text1.Text = Text1.Text & nl & nl & UCase("AV Block")
		Text1.Text = Text1.Text & nl & nl & "Clonidine"
		Text1.Text = Text1.Text & nl & "Methyldopa"
		Text1.Text = Text1.Text & nl & "Verapamil"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Cardiomyopathy")
		Text1.Text = Text1.Text & nl & nl & "Adriamycin"
		Text1.Text = Text1.Text & nl & "Daunorubicin"
		Text1.Text = Text1.Text & nl & "Emetine"
		Text1.Text = Text1.Text & nl & "Lithium"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		Text1.Text = Text1.Text & nl & "Sympathomimetics"
		
		' The section heading follows the same gusaversion choice as the index entry above. With a
		' value other than 0 or 1 the heading is dropped, but the drug names below are still
		' appended under the previous section.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & nl & UCase("Fluid Retention/Congestive Heart Failure/Oedema")
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & nl & UCase("Fluid Retention/Congestive Heart Failure/Edema")
		Text1.Text = Text1.Text & nl & nl & "Beta-blockers (Beta Blocking Agents)"
		Text1.Text = Text1.Text & nl & "Calcium channel blockers"
		Text1.Text = Text1.Text & nl & "Carbenoxolone"
		Text1.Text = Text1.Text & nl & "Diazoxide"
		Text1.Text = Text1.Text & nl & "Estrogens"
		Text1.Text = Text1.Text & nl & "Indomethacin"
		Text1.Text = Text1.Text & nl & "Mannitol"
		Text1.Text = Text1.Text & nl & "Minoxidil"
		Text1.Text = Text1.Text & nl & "Phenylbutazone"
		Text1.Text = Text1.Text & nl & "Steroids"
		Text1.Text = Text1.Text & nl & "Verapamil"
		
		' The heading keeps the "(see also arrhythmias)" text, so it matches its index entry word
		' for word after upper-casing.
		Text1.Text = Text1.Text & nl & nl & UCase("Hypotension (see also arrhythmias)")
		Text1.Text = Text1.Text & nl & nl & "Amiodarone (perioperative)"
		Text1.Text = Text1.Text & nl & "Calcium channel blockers (eg. nifedipine)"
		Text1.Text = Text1.Text & nl & "Citrated blood"
		Text1.Text = Text1.Text & nl & "Diuretics"
		Text1.Text = Text1.Text & nl & "Interleukin 2"
		Text1.Text = Text1.Text & nl & "Levodopa"
		Text1.Text = Text1.Text & nl & "Morphine"
		Text1.Text = Text1.Text & nl & "Nitroglycerin"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & "Protamine"
		Text1.Text = Text1.Text & nl & "Quinidine"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Hypertension")
		Text1.Text = Text1.Text & nl & nl & "Clonidine withdrawal"
		Text1.Text = Text1.Text & nl & "Corticotropin"
		Text1.Text = Text1.Text & nl & "Cyclosporine"
		Text1.Text = Text1.Text & nl & "Glucocorticoids"
		Text1.Text = Text1.Text & nl & "Monoamine oxidase inhibitors with sympathomimetics"
		Text1.Text = Text1.Text & nl & "some NSAIDs"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Sympathomimetics"
		Text1.Text = Text1.Text & nl & "Tricyclic antidepressants with sympathomimetics"
		
		' Like the chest pain section, this one holds two literal upper-case sub-headings, each
		' followed by its own list.
		Text1.Text = Text1.Text & nl & nl & UCase("Pericarditis or Pericardial Effusion")
		Text1.Text = Text1.Text & nl & nl & "PERICARDITIS"
		Text1.Text = Text1.Text & nl & nl & "Emetine"
		Text1.Text = Text1.Text & nl & "Hydralazine"
		Text1.Text = Text1.Text & nl & "Methysergide"
		Text1.Text = Text1.Text & nl & "Procainamide"
		
		Text1.Text = Text1.Text & nl & nl & "PERICARDIAL EFFUSION"
		Text1.Text = Text1.Text & nl & nl & "Minoxidil"

		Text1.Text = Text1.Text & nl & nl & UCase("Thromboembolism")
		Text1.Text = Text1.Text & nl & nl & "Oral contraceptives"
		
		' The cursor is only restored here, after the last append.
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Sub mncopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mncopy.Click
		' With nothing selected, the clipboard is left as it was. A clipboard error is reported
		' to the user.
		On Error GoTo CopyFailed
		' The test is on SelectedText, not on Text1 as a whole. A full box with no selection
		' therefore still exits without touching the clipboard.
		If Text1.SelectedText = "" Then Exit Sub
		My.Computer.Clipboard.Clear()
		
		Clipboard.SetText(Text1.SelectedText) '--to place text on clipboard
		Exit Sub
CopyFailed:
		MsgBox("Unable to copy to the clipboard")
		
	End Sub
	
	''' <summary>
	''' Stores the whole of Text1, not just the selection, for later use elsewhere in the program.
	''' </summary>
	Sub mncopywork_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mncopywork.Click
		' With an empty box, neither gsavedinquiry nor gconfigchangeflag changes.
		If Text1.Text = "" Then
			MsgBox("No symptoms/signs to save")
		Else
			gsavedinquiry = Text1.Text
			' The extra parentheses make the argument an expression, so RemoveCRLF gets a copy
			' even if its parameter is ByRef. Its return value is what is kept.
			gsavedinquiry = RemoveCRLF((gsavedinquiry))
			MsgBox("Saved")
			' Setting the flag to 1 marks that the saved settings have changed; nothing here
			' resets it.
			gconfigchangeflag = 1
		End If
	End Sub
	
	Sub mnCut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCut.Click
		' As with copy, an empty selection leaves the clipboard as it was. A clipboard error is
		' reported and the selection is kept.
		On Error GoTo CutFailed
		If Text1.SelectedText = "" Then Exit Sub
		My.Computer.Clipboard.Clear()
		
		Clipboard.SetText(Text1.SelectedText)
		' The selected text is removed only after SetText returns. If the clipboard call raises an
		' error, control jumps to CutFailed before this line, and the text stays in the box.
		Text1.SelectedText = ""
		Exit Sub
CutFailed:
		MsgBox("Unable to copy to the clipboard")
		
	End Sub
	
	Sub mnPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnPaste.Click
		' As with cut and copy, errors are passed over; the clipboard text replaces the selection.
		On Error Resume Next
		
		' Clipboard.GetText returns an empty string when the clipboard holds no text. In that case
		' the selected text is simply deleted. With no selection, the clipboard text is inserted
		' at the caret.
		Text1.SelectedText = Clipboard.GetText()
		
	End Sub
	
	Sub mnDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnDate.Click
		' Any error in the steps below is passed over, and the next statement runs.
		On Error Resume Next
		Dim starttext As String
		Dim endtext, datetext As String
		
		' The long date form follows the system's regional settings, so the inserted wording
		' varies by machine.
		datetext = FormatDateTime(Now, DateFormat.LongDate)
		
		' When the box is empty, the date becomes the whole text and the caret is not moved.
		If Text1.Text = "" Then
			Text1.Text = datetext
		Else
			If Text1.Text <> "" Then
				Dim textlength_Renamed As Short
				
				textlength_Renamed = Text1.TextLength
				' The text is split at the caret. Mid is 1-based, so taking SelectionStart
				' characters from position 1 gives everything before the caret. For example, with
				' "abcdef" and the caret at 2, starttext is "ab". With the caret at 0, starttext
				' is empty.
				starttext = Mid(Text1.Text, 1, Text1.SelectionStart)
				' The tail starts one past SelectionStart and takes up to 32000 characters. In the
				' "abcdef" example it is "cdef", so the result is "ab" followed by the date and
				' then "cdef". With the caret at the end, the start is past the last character and
				' endtext is empty.
				endtext = Mid(Text1.Text, Text1.SelectionStart + 1, 32000)
				' The date is inserted at the start of any selection rather than replacing it, so
				' selected text stays after the date.
				Text1.Text = starttext & datetext & endtext
			End If
			' After insertion the caret goes to the end of the whole text, not to just after the
			' date, and the box scrolls to it.
			Text1.SelectionStart = Text1.TextLength
			Text1.ScrollToCaret()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Follows the same steps as the cardiovascular handler: index of two section names, then each
	''' section with its drugs.
	''' </summary>
	Sub mndear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mndear.Click
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		nl = vbCrLf
		Text3.Text = "Ear Manifestations"
		' Again overwrites Text1 completely; the two index lines come before the sections.
		Text1.Text = "Deafness"
		Text1.Text = Text1.Text & nl & "Vestibular Disorders"
		' The heading repeats the index wording upper-cased, with a blank line before it and
		' before the first drug.
		Text1.Text = Text1.Text & nl & nl & UCase("Deafness")
		Text1.Text = Text1.Text & nl & nl & "Aminoglycosides"
		Text1.Text = Text1.Text & nl & "Aspirin"
		Text1.Text = Text1.Text & nl & "Bleomycin"
		Text1.Text = Text1.Text & nl & "Chloroquine"
		Text1.Text = Text1.Text & nl & "Cisplatin"
		Text1.Text = Text1.Text & nl & "Deferoxamine"
		Text1.Text = Text1.Text & nl & "Erythromycin"
		Text1.Text = Text1.Text & nl & "Ethacrynic acid"
		Text1.Text = Text1.Text & nl & "Furosemide"
		Text1.Text = Text1.Text & nl & "Interferon"
		Text1.Text = Text1.Text & nl & "Mustine"
		Text1.Text = Text1.Text & nl & "Nortriptyline"
		Text1.Text = Text1.Text & nl & "Quinine"
		
		' The second section reuses some drug names from the first, since the same entry can
		' appear under more than one heading.
		Text1.Text = Text1.Text & nl & nl & UCase("Vestibular Disorders")
		Text1.Text = Text1.Text & nl & nl & "Aminoglycosides"
		Text1.Text = Text1.Text & nl & "Mustine"
		Text1.Text = Text1.Text & nl & "Quinine"
		' The cursor is restored only after the last append.
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Follows the same steps as the other list handlers, with the longest index and section list
	''' in the file.
	''' </summary>
	Sub mnderma_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnderma.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		nl = vbCrLf
		Text3.Text = "Dermatological Manifestations"
		' First index entry. The assignment discards whatever Text1 held, and each later index
		' line is appended with a single break.
		Text1.Text = "Acne"
		Text1.Text = Text1.Text & nl & "Alopecia"
		Text1.Text = Text1.Text & nl & "Eczema)"
		Text1.Text = Text1.Text & nl & "Erythema Multiforme (or the Steven-Johnson syndrome)"
		Text1.Text = Text1.Text & nl & "Erythema Nodosum"
		Text1.Text = Text1.Text & nl & "Exfoliative Dermatitis"
		Text1.Text = Text1.Text & nl & "Fixed Drug Eruptions"
		Text1.Text = Text1.Text & nl & "Hyperpigmentation"
		Text1.Text = Text1.Text & nl & "Hypertrichosis"
		Text1.Text = Text1.Text & nl & "Lichenoid Eruptions"
		Text1.Text = Text1.Text & nl & "Nail Changes"
		Text1.Text = Text1.Text & nl & "Photodermatitis"
		Text1.Text = Text1.Text & nl & "Purpura"
		Text1.Text = Text1.Text & nl & "Raynaud's Disease/Digital Necrosis"
		Text1.Text = Text1.Text & nl & "Skin Necrosis"
		Text1.Text = Text1.Text & nl & "Urticaria"
		
		' UCase turns the lower-case literal into "ACNE". The heading matches the index entry
		' whatever case the literal is written in.
		Text1.Text = Text1.Text & nl & nl & UCase("acne")
		Text1.Text = Text1.Text & nl & nl & "Anabolic and androgenic steroids"
		Text1.Text = Text1.Text & nl & "Bromides"
		Text1.Text = Text1.Text & nl & "Glucocorticoids"
		Text1.Text = Text1.Text & nl & "Iodides"
		Text1.Text = Text1.Text & nl & "Isoniazid"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Troxidone"
		
		Text1.Text = Text1.Text & nl & nl & UCase("alopecia")
		Text1.Text = Text1.Text & nl & nl & "Beta blockers"
		Text1.Text = Text1.Text & nl & "Colchicine"
		Text1.Text = Text1.Text & nl & "Cytotoxics"
		Text1.Text = Text1.Text & nl & "Ethionamide"
		Text1.Text = Text1.Text & nl & "Fluconazole"
		Text1.Text = Text1.Text & nl & "Heparin"
		Text1.Text = Text1.Text & nl & "Interferon"
		Text1.Text = Text1.Text & nl & "Lithium"
		Text1.Text = Text1.Text & nl & "Oral contraceptives (withdrawal)"
		Text1.Text = Text1.Text & nl & "Retinoids"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Eczema")
		Text1.Text = Text1.Text & nl & nl & "Captopril"
		Text1.Text = Text1.Text & nl & "Cream and lotion preservatives"
		Text1.Text = Text1.Text & nl & "Lanolin"
		Text1.Text = Text1.Text & nl & "Topical antihistamines"
		Text1.Text = Text1.Text & nl & "Topical antimicrobials"
		Text1.Text = Text1.Text & nl & "Topical local anesthetics"
		
		' The heading includes the parenthesised alternate name, matching its index entry after
		' upper-casing.
		Text1.Text = Text1.Text & nl & nl & UCase("Erythema Multiforme (or the Steven-Johnson syndrome)")
		Text1.Text = Text1.Text & nl & nl & "Allopurinol"
		Text1.Text = Text1.Text & nl & "Aminopenicillins"
		Text1.Text = Text1.Text & nl & "Barbiturates"
		Text1.Text = Text1.Text & nl & "Carbamazepine"
		Text1.Text = Text1.Text & nl & "Cephalosporins"
		Text1.Text = Text1.Text & nl & "Chlorpropamide"
		Text1.Text = Text1.Text & nl & "Codeine"
		Text1.Text = Text1.Text & nl & "Ethosuximide"
		Text1.Text = Text1.Text & nl & "Imidazoles"
		Text1.Text = Text1.Text & nl & "Iodides"
		Text1.Text = Text1.Text & nl & "Lamorigine"
		Text1.Text = Text1.Text & nl & "Nalidixic acid"
		Text1.Text = Text1.Text & nl & "Penicillins"
		Text1.Text = Text1.Text & nl & "Phenolphthalein"
		Text1.Text = Text1.Text & nl & "Phenylbutazone"
		Text1.Text = Text1.Text & nl & "Phenytoin"
		Text1.Text = Text1.Text & nl & "Piroxicam"
		Text1.Text = Text1.Text & nl & "Quinolones"
		Text1.Text = Text1.Text & nl & "Salicylates"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		Text1.Text = Text1.Text & nl & "Sulfones"
		Text1.Text = Text1.Text & nl & "Tetracyclines"
		Text1.Text = Text1.Text & nl & "Thiazides"
		Text1.Text = Text1.Text & nl & "Tocainide"
		Text1.Text = Text1.Text & nl & "Valproic acid"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Erythema Nodosum")
		Text1.Text = Text1.Text & nl & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Penicillins"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Exfoliative Dermatitis")
		Text1.Text = Text1.Text & nl & nl & "Barbituates"
		Text1.Text = Text1.Text & nl & "Gold Salts"
		Text1.Text = Text1.Text & nl & "Penicillins"
		Text1.Text = Text1.Text & nl & "Phenylbutazone"
		Text1.Text = Text1.Text & nl & "Phenytoin"
		Text1.Text = Text1.Text & nl & "Quinidine"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Fixed Drug Eruptions")
		Text1.Text = Text1.Text & nl & nl & "Barbiturates"
		Text1.Text = Text1.Text & nl & "Captopril"
		' Qualifiers in parentheses are part of the drug line itself and are shown as written.
		Text1.Text = Text1.Text & nl & "Foscarnet (penile ulceration)"
		Text1.Text = Text1.Text & nl & "Phenolphthalein"
		Text1.Text = Text1.Text & nl & "Phenylbutazone"
		Text1.Text = Text1.Text & nl & "Quinine"
		Text1.Text = Text1.Text & nl & "Salicylates"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Hyperpigmentation")
		Text1.Text = Text1.Text & nl & nl & "Bleomycin"
		Text1.Text = Text1.Text & nl & "Busulfan"
		Text1.Text = Text1.Text & nl & "Chloroquine and other antimalarials"
		Text1.Text = Text1.Text & nl & "Corticotropin"
		Text1.Text = Text1.Text & nl & "Cyclophosphamide"
		Text1.Text = Text1.Text & nl & "Gold salts"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & "Vitamin A (hypervitaminosis A)"
		
		' After this heading the section name appears again as a plain line, with a blank line
		' before it and before the first drug.
		Text1.Text = Text1.Text & nl & nl & UCase("Hypertrichosis")
		Text1.Text = Text1.Text & nl & nl & "Hypertrichosis"
		Text1.Text = Text1.Text & nl & nl & "Cyclosporin"
		Text1.Text = Text1.Text & nl & "Minoxidil"
		Text1.Text = Text1.Text & nl & "Phenytoin"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Lichenoid Eruptions")
		Text1.Text = Text1.Text & nl & nl & "Aminosalicylic acid"
		Text1.Text = Text1.Text & nl & "Antimalarials"
		Text1.Text = Text1.Text & nl & "Chlorpropamide"
		Text1.Text = Text1.Text & nl & "Gold salts"
		Text1.Text = Text1.Text & nl & "Methyldopa"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Nail Changes")
		Text1.Text = Text1.Text & nl & nl & "Penicillamine"
		Text1.Text = Text1.Text & nl & "Retinoids"
		Text1.Text = Text1.Text & nl & "Tetracyclines"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Photodermatitis")
		Text1.Text = Text1.Text & nl & nl & "Captopril"
		Text1.Text = Text1.Text & nl & "Chlordiazepoxide"
		Text1.Text = Text1.Text & nl & "Furosemide"
		Text1.Text = Text1.Text & nl & "Griseofulvin"
		Text1.Text = Text1.Text & nl & "Nalidixic acid"
		Text1.Text = Text1.Text & nl & "NSAIDs"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		Text1.Text = Text1.Text & nl & "Sulfonylureas"
		Text1.Text = Text1.Text & nl & "Tetracyclines, especially demeclocycline"
		Text1.Text = Text1.Text & nl & "Thiazides"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Purpura")
		Text1.Text = Text1.Text & nl & nl & "Aspirin"
		Text1.Text = Text1.Text & nl & "Glucocortisteroids"
		Text1.Text = Text1.Text & nl & "Rashes (nonspecific)"
		Text1.Text = Text1.Text & nl & "Allopurinol"
		Text1.Text = Text1.Text & nl & "Ampicillin"
		Text1.Text = Text1.Text & nl & "Barbiturates"
		Text1.Text = Text1.Text & nl & "Indapamide"
		Text1.Text = Text1.Text & nl & "Methyldopa"
		Text1.Text = Text1.Text & nl & "Phenytoin"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Raynaud's Disease/Digital Necrosis")
		Text1.Text = Text1.Text & nl & nl & "Beta blockers"
		Text1.Text = Text1.Text & nl & "Bleomycin"
		Text1.Text = Text1.Text & nl & "Ergot alkaloids"
		
		' A section may hold a single drug; it still gets the blank line between heading and
		' entry.
		Text1.Text = Text1.Text & nl & nl & UCase("Skin Necrosis")
		Text1.Text = Text1.Text & nl & nl & "Warfarin"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Urticaria")
		Text1.Text = Text1.Text & nl & nl & "Aspirin"
		Text1.Text = Text1.Text & nl & "Barbiturates"
		Text1.Text = Text1.Text & nl & "Captopril"
		Text1.Text = Text1.Text & nl & "Enalapril"
		Text1.Text = Text1.Text & nl & "Intravenous immune globulin"
		Text1.Text = Text1.Text & nl & "Penicillins"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		
		' The wait cursor set at the top is restored only here, after the final section.
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
End Class
