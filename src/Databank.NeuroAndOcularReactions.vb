' Menu handlers on the Databank form fill its display with fixed reference text. Text3 gets the
' topic title, and Text1 is rebuilt from scratch by appending lines joined with the shared nl
' field, which each text-building handler sets to vbCrLf first. A topic's text first lists its
' headings, then repeats each heading in upper case with its drugs underneath. The global
' gusaversion picks the spelling: 0 gives British forms and 1 gives American forms, and any other
' value drops those lines. The nutrition item fills List1 instead, the overview item calls
' DisplayHelpInfor, and the paste item copies the global gsavedinquiry into Text1.
Option Strict Off
Option Explicit On
Partial Friend Class Databank
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
#End Region 
	
	Public Sub mnneuro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnneuro.Click
		
		
		' The wait cursor stays on while the long chain of string appends below runs, and is set
		' back to Default only at the handler's last line.
		Me.Cursor = Cursors.WaitCursor
		' nl is a shared field, so it is set here rather than relying on another handler having
		' set it first; this handler still works when it is the first menu item clicked.
		nl = vbCrLf
		Text3.Text = "Neurological Manifestations"
		' Assigning instead of appending throws away whatever topic Text1 showed before, so every
		' later line builds on this first heading.
		Text1.Text = "Aseptic Meningitis/Stroke"
		
		Text1.Text = Text1.Text & nl & "Seizures"
		' At most one of this pair runs: gusaversion 0 adds the British spelling and 1 adds the
		' American one. With any other value the heading is missing here and also from its detail
		' section further down.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "CNS/Vasculitis/Cerebral Haemorrhage"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "CNS/Vasculitis/Cerebral Hemorrhage"
		Text1.Text = Text1.Text & nl & "Excaberations of Myasthenia"
		Text1.Text = Text1.Text & nl & "Extrapyramidal Effects"
		Text1.Text = Text1.Text & nl & "Headaches"
		Text1.Text = Text1.Text & nl & "Peripheral Neuropathy"
		Text1.Text = Text1.Text & nl & "Pseudomoto Cerebri (or intracranial hypertension)"
		Text1.Text = Text1.Text & nl & "Sleep Disorders"
		Text1.Text = Text1.Text & nl & "Tremor"
		' The index of headings ends here. Each detail section starts with a blank line and the
		' same heading run through UCase, so a heading edited in the index must be edited here too
		' for the two to match.
		Text1.Text = Text1.Text & nl & nl & UCase("Aseptic Meningitis/Stroke")
		
		Text1.Text = Text1.Text & nl & nl & "ASEPTIC MENINGITIS"
		Text1.Text = Text1.Text & nl & "Intravenous immune globulin"
		Text1.Text = Text1.Text & nl & nl & "STROKE"
		' The two nl values leave a blank line under the STROKE sub-heading, the same blank-line
		' pattern the top-level sections use before their first drug.
		Text1.Text = Text1.Text & nl & nl & "Cocaine"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & nl & UCase("Seizures")
		
		Text1.Text = Text1.Text & nl & nl & "Amphetamines"
		Text1.Text = Text1.Text & nl & "Analeptics"
		Text1.Text = Text1.Text & nl & "Imipenem"
		Text1.Text = Text1.Text & nl & "Isoniazid"
		Text1.Text = Text1.Text & nl & "Lidocaine"
		Text1.Text = Text1.Text & nl & "Lithium"
		Text1.Text = Text1.Text & nl & "Nalidixic acid"
		Text1.Text = Text1.Text & nl & "Meperidine"
		Text1.Text = Text1.Text & nl & "Penicillins"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & "Physostigmine"
		Text1.Text = Text1.Text & nl & "Theophylline"
		Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"
		Text1.Text = Text1.Text & nl & "Vincristine"
		' The detail heading uses the same gusaversion test as the index entry above, so the index
		' and the section always agree on spelling.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & nl & UCase("CNS/Vasculitis/Cerebral Haemorrhage")
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & nl & UCase("CNS/Vasculitis/Cerebral Hemorrhage")
		
		Text1.Text = Text1.Text & nl & nl & "Phenylpropanolamine"
		Text1.Text = Text1.Text & nl & nl & UCase("Excaberations of Myasthenia")
		Text1.Text = Text1.Text & nl & nl & "Aminoglycosides"
		Text1.Text = Text1.Text & nl & "D-Penicillamine"
		Text1.Text = Text1.Text & nl & "Polymyxins"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Extrapyramidal Effects")
		Text1.Text = Text1.Text & nl & nl & "Butyrophenones (eg. haloperidol)"
		Text1.Text = Text1.Text & nl & "Levodopa"
		Text1.Text = Text1.Text & nl & "Methyldopa"
		Text1.Text = Text1.Text & nl & "Metoclopramide"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & "Reserpine"
		Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Headaches")
		' Only one nl comes before the first drug here, so no blank line separates this heading
		' from its list, unlike the sections that use two.
		Text1.Text = Text1.Text & nl & "Bromides"
		Text1.Text = Text1.Text & nl & "Ergotamine (withdrawal)"
		Text1.Text = Text1.Text & nl & "Glyceryl trinitrate"
		Text1.Text = Text1.Text & nl & "Hydralazine"
		Text1.Text = Text1.Text & nl & "Indomethacin"
		Text1.Text = Text1.Text & nl & "Intravenous immune globulin"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Peripheral Neuropathy")
		Text1.Text = Text1.Text & nl & nl & "Amiodarone"
		Text1.Text = Text1.Text & nl & "Chloramphenicol"
		Text1.Text = Text1.Text & nl & "Chloroquine"
		Text1.Text = Text1.Text & nl & "Chlorpropamide"
		Text1.Text = Text1.Text & nl & "Cisplatin"
		Text1.Text = Text1.Text & nl & "Clioquinol"
		Text1.Text = Text1.Text & nl & "Clofibrate"
		Text1.Text = Text1.Text & nl & "Demeclocycline"
		Text1.Text = Text1.Text & nl & "Disopyramide"
		Text1.Text = Text1.Text & nl & "Ethambutol"
		Text1.Text = Text1.Text & nl & "Ethionamide"
		Text1.Text = Text1.Text & nl & "Glutethimide"
		Text1.Text = Text1.Text & nl & "Hydralazine"
		Text1.Text = Text1.Text & nl & "Isoniazid"
		Text1.Text = Text1.Text & nl & "Methysergide"
		Text1.Text = Text1.Text & nl & "Metronidazole"
		Text1.Text = Text1.Text & nl & "Mustine"
		Text1.Text = Text1.Text & nl & "Nalidixic acid"
		Text1.Text = Text1.Text & nl & "Nitrofurantoin"
		Text1.Text = Text1.Text & nl & "Perhexiline"
		Text1.Text = Text1.Text & nl & "Phenelzine"
		Text1.Text = Text1.Text & nl & "Phenytoin"
		Text1.Text = Text1.Text & nl & "Polymyxin, colistin"
		Text1.Text = Text1.Text & nl & "Procarbazine"
		Text1.Text = Text1.Text & nl & "Streptomycin"
		Text1.Text = Text1.Text & nl & "Tolbutamide"
		Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"
		Text1.Text = Text1.Text & nl & "Vincristine"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Pseudomoto Cerebri (or intracranial hypertension)")
		Text1.Text = Text1.Text & nl & nl & "Amiodarone"
		Text1.Text = Text1.Text & nl & "Glucocorticoids, mineralocorticoids"
		Text1.Text = Text1.Text & nl & "Vitamin A (hypervitaminosis A)"
		Text1.Text = Text1.Text & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & "Tetracyclines"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Sleep Disorders")
		Text1.Text = Text1.Text & nl & "Lovastatin"

		Text1.Text = Text1.Text & nl & nl & UCase("Tremor")
		Text1.Text = Text1.Text & nl & nl & "Beta-adrenergic agonists"
		' The cursor is restored only after Text1 holds the full text for every heading.
		Me.Cursor = Cursors.Default
	End Sub
	
	Public Sub mnnewentry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnNewEntry.Click
		
	End Sub
	
	Public Sub mnnut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnnut.Click
		
		' Unlike the text topics, this handler does not set the wait cursor.
		Text3.Text = "Nutritional Status/Vitamins/Minerals"
		' This handler only fills List1. Text1 is not touched, so the text of the last topic
		' stays on the form beside this list while Text3 shows the new title.
		List1.Items.Clear()
		' Because List1 is emptied just before, clicking this item again still gives the same 22
		' entries rather than adding a second copy.
		List1.Items.Add("Albumin")
		List1.Items.Add("Albumin/globulin ratio")
		List1.Items.Add("Aluminium")
		List1.Items.Add("Calcium")
		List1.Items.Add("Carotene")
		List1.Items.Add("Chromium")
		List1.Items.Add("Copper")
		List1.Items.Add("Folic acid")
		List1.Items.Add("Magnesium")
		List1.Items.Add("Manganese")
		List1.Items.Add("Molybdenum")
		List1.Items.Add("Phosphate")
		List1.Items.Add("Protein")
		List1.Items.Add("Vitamin A")
		List1.Items.Add("Vitamin B1")
		List1.Items.Add("Vitamin B2")
		List1.Items.Add("Vitamin B6")
		List1.Items.Add("Vitamin B12")
		List1.Items.Add("Vitamin C")
		List1.Items.Add("Vitamin D")
		List1.Items.Add("Vitamin E")
		List1.Items.Add("Zinc")
	End Sub
	
	Public Sub mnocular_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnocular.Click
		
		' Same pattern as the neurological topic: wait cursor, then nl set locally before any
		' appending.
		Me.Cursor = Cursors.WaitCursor
		nl = vbCrLf
		Text3.Text = "Ocular Manifestations"
		' Assigning here clears the previous topic from Text1.
		Text1.Text = "Cataracts"
		Text1.Text = Text1.Text & nl & "Eye Pain"
		' Two headings in this index depend on gusaversion, colour and oedema. A value other than
		' 0 or 1 drops both, here and in their detail sections.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "Colour Vision Changes"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "Color Vision Changes"
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "Corneal Oedema"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "Corneal Edema"
		
		Text1.Text = Text1.Text & nl & "Corneal Opacities"
		Text1.Text = Text1.Text & nl & "Glaucoma"
		Text1.Text = Text1.Text & nl & "Optic Neuritis"
		Text1.Text = Text1.Text & nl & "Retinopathy"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Cataracts")
		Text1.Text = Text1.Text & nl & nl & "Busulfan"
		Text1.Text = Text1.Text & nl & "Chlorambucil"
		Text1.Text = Text1.Text & nl & "Glucocorticoids"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Eye Pain")
		Text1.Text = Text1.Text & nl & nl & "Nifedipine"
		
		' The detail heading repeats the gusaversion test so that its spelling matches the index
		' line.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & nl & UCase("Colour Vision Changes")
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & nl & UCase("Color Vision Changes")
		Text1.Text = Text1.Text & nl & nl & "Barbiturates"
		Text1.Text = Text1.Text & nl & "Digitalis"
		Text1.Text = Text1.Text & nl & "Methaqualone"
		Text1.Text = Text1.Text & nl & "Streptomycin"
		Text1.Text = Text1.Text & nl & "Sulfonamides"
		Text1.Text = Text1.Text & nl & "Thiazides"
		Text1.Text = Text1.Text & nl & "Troxidone"
		
		' Oral contraceptives is the only entry under this heading. The next heading follows
		' straight after it with no other drugs.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & nl & UCase("Corneal Oedema")
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & nl & UCase("Corneal Edema")
		Text1.Text = Text1.Text & nl & nl & "Oral contraceptives"
		Text1.Text = Text1.Text & nl & nl & UCase("Corneal Opacities")
		Text1.Text = Text1.Text & nl & nl & "Chloroquine"
		Text1.Text = Text1.Text & nl & "Indomethacin"
		Text1.Text = Text1.Text & nl & "Mepacrine"
		Text1.Text = Text1.Text & nl & "Vitamin D"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Glaucoma")
		Text1.Text = Text1.Text & nl & nl & "Ipratropium bromide"
		Text1.Text = Text1.Text & nl & "Mydriatics"
		Text1.Text = Text1.Text & nl & "Sympathomimetics"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Optic Neuritis")
		Text1.Text = Text1.Text & nl & nl & "Aminosalicylic acid"
		Text1.Text = Text1.Text & nl & "Chloramphenicol"
		Text1.Text = Text1.Text & nl & "Clioquinol"
		Text1.Text = Text1.Text & nl & "Ethambutol"
		Text1.Text = Text1.Text & nl & "Isoniazid"
		Text1.Text = Text1.Text & nl & "Penicillamine"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		Text1.Text = Text1.Text & nl & "Quinine"
		Text1.Text = Text1.Text & nl & "Streptomycin"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Retinopathy")
		Text1.Text = Text1.Text & nl & nl & "Chloroquine"
		Text1.Text = Text1.Text & nl & "Phenothiazines"
		' The cursor is reset only once every section has been appended.
		Me.Cursor = Cursors.Default
	End Sub
	
	Public Sub mnoral_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnoral.Click
		
		' Same sequence as the other text topics: wait cursor, nl set, title in Text3, and Text1
		' replaced by its first heading.
		Me.Cursor = Cursors.WaitCursor
		nl = vbCrLf
		Text3.Text = "Oral Manifestations"
		Text1.Text = "Salivary Gland Swelling"
		Text1.Text = Text1.Text & nl & "Taste Disturbances"
		Text1.Text = Text1.Text & nl & "Mouth Ulceration"
		' Only the dental heading depends on gusaversion in this topic. Its detail heading below
		' uses the same test so the spelling agrees.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "Dental Discolouration"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "Dental Discoloration"
		Text1.Text = Text1.Text & nl & "Dry Mouth"
		Text1.Text = Text1.Text & nl & "Gingival Hyperplasia"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Salivary Gland Swelling")
		' A single nl comes before the first drug, so this section has no blank line under its
		' heading, while the later sections have one.
		Text1.Text = Text1.Text & nl & "Bethanidine"
		Text1.Text = Text1.Text & nl & "Bretylium"
		Text1.Text = Text1.Text & nl & "Clonidine"
		Text1.Text = Text1.Text & nl & "Guanethidine"
		Text1.Text = Text1.Text & nl & "Iodides"
		Text1.Text = Text1.Text & nl & "Phenylbutazone"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Taste Disturbances")
		Text1.Text = Text1.Text & nl & nl & "Acetazolamide"
		Text1.Text = Text1.Text & nl & "Biguanides"
		Text1.Text = Text1.Text & nl & "Captopril"
		Text1.Text = Text1.Text & nl & "Griseofulvin"
		Text1.Text = Text1.Text & nl & "Lithium"
		Text1.Text = Text1.Text & nl & "Metronidazole"
		Text1.Text = Text1.Text & nl & "Penicillamine"
		Text1.Text = Text1.Text & nl & "Rifampin"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Mouth Ulceration")
		Text1.Text = Text1.Text & nl & nl & "Aspirin"
		Text1.Text = Text1.Text & nl & "Cytotoxic agents"
		Text1.Text = Text1.Text & nl & "Gentian violet"
		Text1.Text = Text1.Text & nl & "Isoproterenol (sublingual)"
		' This detail heading follows the mouth-ulceration drugs directly. The two nl values
		' supply the blank line that separates the sections.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & nl & UCase("Dental Discolouration")
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & nl & UCase("Dental Discoloration")
		Text1.Text = Text1.Text & nl & nl & "Tetracycline"
		
		Text1.Text = Text1.Text & nl & nl & UCase("Dry Mouth")
		Text1.Text = Text1.Text & nl & nl & "Anticholinergics"
		Text1.Text = Text1.Text & nl & "Clonidine"
		Text1.Text = Text1.Text & nl & "Levodopa"
		Text1.Text = Text1.Text & nl & "Methyldopa"
		Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"
		Text1.Text = Text1.Text & nl & nl & UCase("Gingival Hyperplasia")
		' Each of these entries repeats the section name in brackets after the drug name.
		Text1.Text = Text1.Text & nl & nl & "Calcium antagonists (gingival hyperplasia)"
		Text1.Text = Text1.Text & nl & "Cyclosporine (gingival hyperplasia)"
		Text1.Text = Text1.Text & nl & "Phenytoin (gingival hyperplasia)"
		' The cursor goes back to Default after the gingival section, the last of the six headings
		' listed in the index.
		Me.Cursor = Cursors.Default
		
	End Sub
	
	
	Public Sub mnOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnOverview.Click
		
		' The string "Databank" is the only argument; what DisplayHelpInfor shows for it is
		' decided inside that routine.
		DisplayHelpInfor("Databank")
		
	End Sub
	
	Public Sub mnPasteWork_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnPasteWork.Click
		
		Dim strtempi As String
		' In Visual Basic a string that is Nothing compares equal to "", so a gsavedinquiry that
		' was never assigned also gets this message and leaves Text1 unchanged.
		If gsavedinquiry = "" Then
			MsgBox("No saved symptoms/signs")
			Exit Sub
		End If
		strtempi = ""
		' Trim writes back to the global, so the stored inquiry loses its outer spaces for later
		' pastes as well. A value of only spaces passes the empty check above but becomes "" here,
		' which leaves Text1 blank.
		gsavedinquiry = Trim(gsavedinquiry)
		' The saved text replaces all of Text1 rather than being inserted at the caret.
		Text1.Text = gsavedinquiry
		' strtempi is still "", so Len returns 0 and the caret is placed at the start of the
		' pasted text.
		Text1.SelectionStart = Len(strtempi)
		
	End Sub
	
	Public Sub mnPregCat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnPregCat.Click
		
		' This topic does not switch to the wait cursor. It only sets nl before building the text.
		nl = vbCrLf
		Text3.Text = "Pregnancy Risk Categories"
		' Text1 is cleared first, and every later line appends to this empty string.
		Text1.Text = ""
		Text1.Text = Text1.Text & "Supplied Database"
		Text1.Text = Text1.Text & nl & nl & "As supplied, the Risk Categories are either Australian or United States defined risk categories. (Usually United States). In our analysis, no significant difference has been found in definitions of Australian and United States categories. However, sometimes some authors from the same country associate a different category with a particular drug. In the cases we noted there did not seem much difference whether one or the other category is decided as the category. However, check for the latest information on risk categories from an approved source."
		' Each gusaversion pair differs only in the spelling of foetus and fetus. Exactly one line
		' of a pair is added when gusaversion is 0 or 1.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & nl & "Clearly, the major risk of giving an inappropriate drug is to the foetus of a pregnant woman; and some drugs are contraindicated in some medical conditions. Again, check with the most up to date approved source."
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & nl & "Clearly, the major risk of giving an inappropriate drug is to the fetus of a pregnant woman; and some drugs are contraindicated in some medical conditions. Again, check with the most up to date approved source."
		' This heading is why two C lines appear below: the first depends on gusaversion, and the
		' second is always appended.
		Text1.Text = Text1.Text & nl & nl & "Pregnancy Risk Categories (depending on country, there can be slight variations thus for example two definitions for category C)"
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & nl & "A  -  No proven direct or indirect harmful effects to the foetus"
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & nl & "A  -  No proven direct or indirect harmful effects to the fetus"
		' The B lines are added whatever gusaversion holds. Each one follows a single nl, so the
		' categories form one block with no blank lines between them.
		Text1.Text = Text1.Text & nl & "B1 - Animal studies have shown no evidence of increased fetal damage"
		Text1.Text = Text1.Text & nl & "B2 - Animal studies are inadequate, but available data shows no evidence of increased fetal damage."
		Text1.Text = Text1.Text & nl & "B3 - Animal studies have shown evidence of increased fetal damage."
		' The D line is appended before both C lines, so the categories appear in the order the
		' code writes them: A, B1, B2, B3, D, C, C, X.
		Text1.Text = Text1.Text & nl & "D  -  Causes an increased incidence of fetal malformations or other irreversible damage (another way to phrase this: fetal risk shown in humans; use only if benefits outweigh risk to foetus)"
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "C -   May have harmful effects on the foetus, but no malformations or other irreversible damage."
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "C -   May have harmful effects on the fetus, but no malformations or other irreversible damage."
		Text1.Text = Text1.Text & nl & "C -   Safety for use during pregnancy has not been established."
		' With gusaversion 0 or 1 the list ends with this X line. With any other value the A line,
		' the first C line and the X line are all absent.
		If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "X -   High risk of permanent damage to the foetus. Should not be used if pregnancy is a possibility."
		If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "X -   High risk of permanent damage to the fetus. Should not be used if pregnancy is a possibility."
		
	End Sub
End Class
