' Handles the Databank form's menu items in two groups. The reference handlers fill the form with
' fixed content: the hematology item writes a drug-by-condition listing into Text1, and the
' immune, infectious and kidney items fill List1 with test names. Each load handler follows the
' same sequence. It calls SaveToFile first, then sets the shared gdatabankdatabasename and
' gdatabankhalfview globals and calls OpenRecords. After that it resets the fields, headers,
' caption and menu visibility, and copies the caption into gsavedatankcaption. gusaversion chooses
' between the two spellings wherever a term differs, such as "Haemolytic" and "Hemolytic".
Option Strict Off
Option Explicit On

Partial Friend Class Databank
	Inherits System.Windows.Forms.Form

    Sub mnhemo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnhemo.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' NL is a shared field set to a carriage return plus line feed here, so every appended
        ' line below depends on this assignment coming first.
        NL = vbCrLf
        ' The British spelling is written first, and the next test replaces it only when
        ' gusaversion is 1.
        Text3.Text = "Haemological Manifestations"
        If gusaversion = 1 Then
            Text3.Text = "Hemological Manifestations"
        End If
        ' The first assignment replaces whatever Text1 held, so the listing is rebuilt from
        ' scratch on each click. It starts with an index of condition names, and the same names
        ' are then repeated in capitals as section headings with their drugs.
        Text1.Text = "Agranulocytosis (see also pancytopenia)"
        Text1.Text = Text1.Text & NL & "Clotting and Bleeding Abnormalities"
        Text1.Text = Text1.Text & NL & "Eosinophilia"
        ' The spelling variants test 0 and 1 separately, so for any other gusaversion value
        ' neither line is added. For example, gusaversion = 2 drops both hemolytic entries, the
        ' megaloblastic entry and the aplastic entry from the index.
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & NL & "Haemolytic Anaemia)"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & NL & "Hemolytic Anemia"
        End If
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & NL & "Haemolytic Anaemia (in G6DP deficiency)"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & NL & "Hemolytic Anemia (in G6DP deficiency)"
        End If
        Text1.Text = Text1.Text & NL & "Leukocytosis"
        Text1.Text = Text1.Text & NL & "Lymphadenopathy"
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & NL & "Megaloblastic Anaemia"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & NL & "Megaloblastic Anemia"
        End If
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & NL & "Aplatic Anaemia (Pancytopenia)"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & NL & "Aplatic Anemia (Pancytopenia)"
        End If
        Text1.Text = Text1.Text & NL & "Pure Red Cell Aplasia"
        Text1.Text = Text1.Text & NL & "Thrombocytopenia"
        ' NL & NL leaves one blank line after the index, and UCase sets the heading apart from the
        ' mixed-case drug names that follow.
        Text1.Text = Text1.Text & NL & NL & UCase("Agranulocytosis (see also pancytopenia)")
        ' The first drug of each section is preceded by NL & NL, giving a blank line under the
        ' heading, while later drugs use a single NL.
        Text1.Text = Text1.Text & NL & NL & "Aprindine"
        Text1.Text = Text1.Text & NL & "Captopril"
        Text1.Text = Text1.Text & NL & "Carbimazole"
        Text1.Text = Text1.Text & NL & "Cefotaxime"
        Text1.Text = Text1.Text & NL & "Chloramphenicol"
        Text1.Text = Text1.Text & NL & "Clozapine"
        Text1.Text = Text1.Text & NL & "Co-trimoxazole"
        Text1.Text = Text1.Text & NL & "Cytotoxics"
        Text1.Text = Text1.Text & NL & "Gold salts"
        Text1.Text = Text1.Text & NL & "Indomethacin"
        Text1.Text = Text1.Text & NL & "Methimazole"
        Text1.Text = Text1.Text & NL & "Oxyphenbutazone"
        Text1.Text = Text1.Text & NL & "Phenothiazines"
        Text1.Text = Text1.Text & NL & "Phenylbutazone"
        Text1.Text = Text1.Text & NL & "Propylthiouracil"
        Text1.Text = Text1.Text & NL & "Sulfonamides"
        Text1.Text = Text1.Text & NL & "Ticlopidine"
        Text1.Text = Text1.Text & NL & "Tolbutamide"
        Text1.Text = Text1.Text & NL & "Tricyclic antidepressants"
        ' Each section uses the same pattern: a blank line, the capitalised heading, a blank line,
        ' then one drug per line.
        Text1.Text = Text1.Text & NL & NL & UCase("Clotting and Bleeding Abnormalities")
        Text1.Text = Text1.Text & NL & NL & "Cefamandole"
        Text1.Text = Text1.Text & NL & "Cefoperazone"
        Text1.Text = Text1.Text & NL & "Ketorolac"
        Text1.Text = Text1.Text & NL & "Mezlocillin"
        Text1.Text = Text1.Text & NL & "Moxalactam"
        Text1.Text = Text1.Text & NL & "Piperacillin"
        Text1.Text = Text1.Text & NL & "Valproic acid"
        Text1.Text = Text1.Text & NL & NL & UCase("Eosinophilia")
        Text1.Text = Text1.Text & NL & NL & "Aminosalicylic acid"
        Text1.Text = Text1.Text & NL & "Chlorpropamide"
        Text1.Text = Text1.Text & NL & "Erythromycin estolate"
        Text1.Text = Text1.Text & NL & "Imipramine"
        Text1.Text = Text1.Text & NL & "L-Tryptophan"
        Text1.Text = Text1.Text & NL & "Methotrexate"
        Text1.Text = Text1.Text & NL & "Nitrofurantoin"
        Text1.Text = Text1.Text & NL & "Procarbazine"
        Text1.Text = Text1.Text & NL & "Sulfonamides"
        ' The section heading uses the same 0/1 tests as the index entry, so with any other
        ' gusaversion value the drugs below appear with no heading. They would then run on from
        ' the eosinophilia list.
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & NL & NL & UCase("Haemolytic Anaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & NL & NL & UCase("Hemolytic Anemia")
        End If
        Text1.Text = Text1.Text & NL & NL & "Aminosalicylic acid"
        Text1.Text = Text1.Text & NL & "Cephalosporins"
        Text1.Text = Text1.Text & NL & "Chlorpromazine"
        Text1.Text = Text1.Text & NL & "Dapsone"
        Text1.Text = Text1.Text & NL & "Insulin"
        Text1.Text = Text1.Text & NL & "Isoniazid"
        Text1.Text = Text1.Text & NL & "Levodopa"
        Text1.Text = Text1.Text & NL & "Mefenamic acid"
        Text1.Text = Text1.Text & NL & "Melphalan"
        Text1.Text = Text1.Text & NL & "Methyldopa"
        Text1.Text = Text1.Text & NL & "Penicillins"
        Text1.Text = Text1.Text & NL & "Phenacetin"
        Text1.Text = Text1.Text & NL & "Procainamide"
        Text1.Text = Text1.Text & NL & "Quinidine"
        Text1.Text = Text1.Text & NL & "Rifampin"
        Text1.Text = Text1.Text & NL & "Sulfonamides"
        ' This appends a line holding a single space before the next heading, so a wider gap
        ' separates this section from the next one than anywhere else.
        Text1.Text = Text1.Text & NL & " "
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & NL & NL & UCase("Haemolytic Anaemia (in G6DP deficiency)")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & NL & NL & UCase("Hemolytic Anemia (in G6DP deficiency)")
        End If
        Text1.Text = Text1.Text & NL & NL & "Aminosalicylic acid"
        Text1.Text = Text1.Text & NL & "Antimalarials (eg. primaquine)"
        Text1.Text = Text1.Text & NL & "Aspirin"
        Text1.Text = Text1.Text & NL & "Chloramphenicol"
        Text1.Text = Text1.Text & NL & "Co-trimoxazole"
        Text1.Text = Text1.Text & NL & "Dapsone"
        Text1.Text = Text1.Text & NL & "Nalidixic acid"
        Text1.Text = Text1.Text & NL & "Nitrofurantoin"
        Text1.Text = Text1.Text & NL & "Phenacetin"
        Text1.Text = Text1.Text & NL & "Probenecid"
        Text1.Text = Text1.Text & NL & "Procainamide"
        Text1.Text = Text1.Text & NL & "Quinidine"
        Text1.Text = Text1.Text & NL & "Sulfonamides"
        Text1.Text = Text1.Text & NL & "Vitamin C"
        Text1.Text = Text1.Text & NL & "Vitamin K"
        Text1.Text = Text1.Text & NL & NL & UCase("Leukocytosis")
        Text1.Text = Text1.Text & NL & NL & "Glucocorticoids"
        Text1.Text = Text1.Text & NL & "Lithium"
        Text1.Text = Text1.Text & NL & NL & UCase("Lymphadenopathy")
        Text1.Text = Text1.Text & NL & NL & "Phenytoin"
        Text1.Text = Text1.Text & NL & "Primidone"
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & NL & NL & UCase("Megaloblastic Anaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & NL & NL & UCase("Megaloblastic Anemia")
        End If
        Text1.Text = Text1.Text & NL & NL & "Co-trimoxazole"
        Text1.Text = Text1.Text & NL & "Folate antagonists"
        Text1.Text = Text1.Text & NL & "Nitrous oxide (repeated or prolonged exposure)"
        Text1.Text = Text1.Text & NL & "Oral contraceptives"
        Text1.Text = Text1.Text & NL & "Phenobarbital"
        Text1.Text = Text1.Text & NL & "Phenytoin"
        Text1.Text = Text1.Text & NL & "Primidone"
        Text1.Text = Text1.Text & NL & "Triamterene"
        Text1.Text = Text1.Text & NL & "Trimethoprim"
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & NL & NL & UCase("Aplatic Anaemia (Pancytopenia)")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & NL & NL & UCase("Aplatic Anemia (Pancytopenia)")
        End If
        Text1.Text = Text1.Text & NL & NL & "Carbamazepine"
        Text1.Text = Text1.Text & NL & "Carbimazole"
        Text1.Text = Text1.Text & NL & "Chloramphenicol"
        Text1.Text = Text1.Text & NL & "Cytotoxics"
        Text1.Text = Text1.Text & NL & "Felbamate"
        Text1.Text = Text1.Text & NL & "Gold salts"
        Text1.Text = Text1.Text & NL & "Mepacrine"
        Text1.Text = Text1.Text & NL & "Mephenytoin"
        Text1.Text = Text1.Text & NL & "Oxyphenbutazone"
        Text1.Text = Text1.Text & NL & "Phenytoin"
        Text1.Text = Text1.Text & NL & "Potassium perchlorate"
        Text1.Text = Text1.Text & NL & "Quinacrine"
        Text1.Text = Text1.Text & NL & "Sulfonamides"
        Text1.Text = Text1.Text & NL & "Thiouracils"
        Text1.Text = Text1.Text & NL & "Trimethadione"
        Text1.Text = Text1.Text & NL & "Zidovudine (AZT)"
        Text1.Text = Text1.Text & NL & NL & UCase("Pure Red Cell Aplasia")
        Text1.Text = Text1.Text & NL & NL & "Azathioprine"
        Text1.Text = Text1.Text & NL & "Chlorpropamide"
        Text1.Text = Text1.Text & NL & "Isoniazid"
        Text1.Text = Text1.Text & NL & "Phenytoin"
        Text1.Text = Text1.Text & NL & NL & UCase("Thrombocytopenia")
        Text1.Text = Text1.Text & NL & NL & "Acetazolamine"
        Text1.Text = Text1.Text & NL & "Aspirin"
        Text1.Text = Text1.Text & NL & "Carbamazepine"
        Text1.Text = Text1.Text & NL & "Chlorpropamide"
        Text1.Text = Text1.Text & NL & "Chlorthalidone"
        Text1.Text = Text1.Text & NL & "Co-trimoxazole"
        Text1.Text = Text1.Text & NL & "Digitoxin"
        Text1.Text = Text1.Text & NL & "Furosemide"
        Text1.Text = Text1.Text & NL & "Gold salts"
        Text1.Text = Text1.Text & NL & "Heparin"
        Text1.Text = Text1.Text & NL & "Indomethacin"
        Text1.Text = Text1.Text & NL & "Isoniazid"
        Text1.Text = Text1.Text & NL & "Methyldopa"
        Text1.Text = Text1.Text & NL & "Moxalactam"
        Text1.Text = Text1.Text & NL & "Novobiocin"
        Text1.Text = Text1.Text & NL & "Oxyphenbutazone"
        Text1.Text = Text1.Text & NL & "Phenylbutazone"
        Text1.Text = Text1.Text & NL & "Phenytoin and other hydantoins"
        Text1.Text = Text1.Text & NL & "Quinidine"
        Text1.Text = Text1.Text & NL & "Quinine"
        Text1.Text = Text1.Text & NL & "Thiazides"
        Text1.Text = Text1.Text & NL & "Ticarcillin"
        ' This is reached only if all the appends above finish, since nothing here catches an
        ' exception.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Sub mnImmune_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnimmune.Click
        Text3.Text = "Immune System"
        ' Clearing first makes the list show only this category, replacing whatever an earlier
        ' menu or load put in List1. Text1 is not touched, so it keeps its previous content.
        List1.Items.Clear()
        List1.Items.Add("Allergy skin testing")
        List1.Items.Add("Anergy skin testing")
        List1.Items.Add("Anti-DNA")
        List1.Items.Add("Antimitochondrial antibody")
        List1.Items.Add("C-reactive protein")
        List1.Items.Add("Cold agglutinins")
        List1.Items.Add("Complement")
        List1.Items.Add("Cryoglobulin")
        List1.Items.Add("Eosinophil count")
        List1.Items.Add("Eosinophil smear")
        List1.Items.Add("Food allergy tests")
        List1.Items.Add("Immunofixation electrophoresis")
        List1.Items.Add("Immunoglobulin A")
        List1.Items.Add("Immunoglobulin E")
        List1.Items.Add("Immunoglobulin G")
        List1.Items.Add("Immunoglobulin G subclass")
        List1.Items.Add("Immunoglobulin M")
        List1.Items.Add("LE cell test")
        List1.Items.Add("Lip biopsy for Sjogren's syndrome")
        List1.Items.Add("Lymphocyte transformatio test")
        List1.Items.Add("Lymphocyte typing")
        List1.Items.Add("Mixed lymphocyte culture")
        List1.Items.Add("Patch test")
        List1.Items.Add("Pemphigus antibody")
        List1.Items.Add("Pemphigoid antibody")
        List1.Items.Add("Radioallergosorbent test")
        List1.Items.Add("Rheumatoid factor")
        List1.Items.Add("Scleroderma antibody")
        List1.Items.Add("Sjogren's antibodies")
        List1.Items.Add("Skeletal muscle antibody")
        List1.Items.Add("Smooth muscle antibody")
        List1.Items.Add("Thyroid antibodies")
    End Sub
    Sub mninfect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mninfect.Click
        Text3.Text = "Infectious Diseases"
        ' Same clear-then-fill pattern as the immune list, with Text3 set to the category title
        ' first.
        List1.Items.Clear()
        List1.Items.Add("Acid fast smear")
        List1.Items.Add("Antibacterial activity")
        List1.Items.Add("Antideoxyribonuclease-B")
        List1.Items.Add("Antihyaluronidase")
        List1.Items.Add("Bacterial antibodies")
        List1.Items.Add("Bacterial antigens")
        List1.Items.Add("Bacterial culture")
        List1.Items.Add("Bacterial sensitivity")
        List1.Items.Add("Blood culture")
        ' Unlike the hematology handler, this uses Else, so every gusaversion value other than 0
        ' gets the US spelling and one of the two entries is always added.
        If gusaversion = 0 Then
            List1.Items.Add("Buffy coat bacteraemia detection")
        Else
            List1.Items.Add("Buffy coat bacteremia detection")
        End If
        List1.Items.Add("Darkfield examination")
        List1.Items.Add("Febrile agglutinins")
        List1.Items.Add("FTA-ABS")
        List1.Items.Add("Fungal antibodies")
        List1.Items.Add("Fungal culture")
        List1.Items.Add("Fungal sensitivity")
        List1.Items.Add("Fungal skin testing")
        List1.Items.Add("Gram stain")
        List1.Items.Add("Hepatitis A antibody")
        List1.Items.Add("Hepatitis B tests")
        List1.Items.Add("Hepatitis C antibody")
        List1.Items.Add("Hepatitis D antibody")
        List1.Items.Add("Hepatitis screening tests")
        List1.Items.Add("Herpes antigen")
        List1.Items.Add("Herpes blood tests")
        List1.Items.Add("HIV tests")
        List1.Items.Add("Infectious mononucleosis screen")
        List1.Items.Add("Lyme disease antibody")
        List1.Items.Add("Malaria smear")
        List1.Items.Add("Parasite antibodies")
        List1.Items.Add("Pinworm identification")
        List1.Items.Add("Serologic test for syphilis")
        List1.Items.Add("Sputum culture")
        List1.Items.Add("Stool ova and parasites")
        List1.Items.Add("Streptozyme")
        List1.Items.Add("Throat swab for strep throat")
        List1.Items.Add("TORCH")
        List1.Items.Add("Trichomonas preparation")
        List1.Items.Add("Urine culture")
        List1.Items.Add("Viral antibodies")
        List1.Items.Add("Viral culture")
        List1.Items.Add("Viral direct detection")
        List1.Items.Add("White blood cell competence")
        List1.Items.Add("White blood cell scan")
    End Sub
    Sub mnKidney_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnkidney.Click
        Text3.Text = "Kidneys and Urinary Tract"
        ' Clearing before adding keeps the kidney list from stacking on top of a previous
        ' category's items.
        List1.Items.Clear()
        List1.Items.Add("Blood urea nitrogen")
        List1.Items.Add("BUN/creatinine ratio")
        List1.Items.Add("Computed tomography")
        List1.Items.Add("Creatinine")
        List1.Items.Add("Creatinine clearance")
        List1.Items.Add("Cystogram")
        List1.Items.Add("Cystometry")
        List1.Items.Add("Cystoscopy")
        List1.Items.Add("Electromyogram")
        List1.Items.Add("Glomerular basement membrane antibody")
        List1.Items.Add("Kidney biopsy")
        List1.Items.Add("Kidney function tests")
        List1.Items.Add("Kidney scan")
        List1.Items.Add("Kidney stone analysis, Urinalysis")
        List1.Items.Add("Magnetic Resonance Imagining")
        List1.Items.Add("Ultrasound")
        List1.Items.Add("Urinalysis")
        List1.Items.Add("Urine culture")
        List1.Items.Add("Uroflowmetry")
        List1.Items.Add("Urography")
        List1.Items.Add("X-ray")
        List1.Items.Add("X-ray constrast studies")
    End Sub
	
	''' <summary>
	''' This is the only load handler that calls PopulateEntryTypesCombo, shows Combo1 and Label2,
	''' and skips SetHeaders.
	''' </summary>
	Sub mnLoadData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnLoadData.Click
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		' Saving happens before the data-set globals are changed below. Whatever SaveToFile reads
		' from them therefore still describes the data set being left.
		SaveToFile()
		mnCrossRef.Visible = False
		mnCrossRef2.Visible = False
		gdatabankhalfview = True
		' An empty name is what this handler passes to OpenRecords, as opposed to the named sets
		' used by the other loads.
		gdatabankdatabasename = ""
		' OpenRecords runs only after both the name and the half-view flag are set, so it sees the
		' new selection.
		OpenRecords()
		PopulateEntryTypesCombo()
		ClearFields()
		Text = "Databank"
		Combo1.Visible = True
		Label2.Visible = True
		' The caption is copied into the global after it is set, so gsavedatankcaption always
		' matches the title of the set just loaded.
		gsavedatankcaption = Text
        ToolStripMenuItem1.Enabled = False
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	Sub mnLoadDictionary_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnLoadDictionary.Click
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		SaveToFile()
		mnCrossRef.Visible = False
		mnCrossRef2.Visible = False
		' Like the general data load, the dictionary opens in half view, while documentation,
		' drugs, procedures and the selection list set the flag to False.
		gdatabankdatabasename = "dictionary"
		gdatabankhalfview = True
		OpenRecords()
		ClearFields()
		SetHeaders()
		Text = "Dictionary"
		Combo1.Visible = False
		Label2.Visible = False
		gsavedatankcaption = Text
        ToolStripMenuItem1.Enabled = False
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	Sub mnLoadDocs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnLoadDocs.Click
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		SaveToFile()
		mnCrossRef.Visible = False
		mnCrossRef2.Visible = False
		gdatabankdatabasename = "helpfile"
		gdatabankhalfview = False
		OpenRecords()
		ClearFields()
		SetHeaders()
		Text = "Documentation"
		Combo1.Visible = False
		Label2.Visible = False
		gsavedatankcaption = Text
        ' The second assignment on the next line decides the final state, so the item ends up
        ' disabled as in the other loads.
        ToolStripMenuItem1.Enabled = True
		ToolStripMenuItem1.Enabled = False
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	Sub mnLoadDrugs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnLoadDrugs.Click
		' This handler hides mnCrossRef both before and after loading and is the only one that
		' shows mnCrossRef2.
		mnCrossRef.Visible = False
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		SaveToFile()
		' The drugs data set opens in the full view, whatever view the previous load left.
		gdatabankdatabasename = "drugs"
		gdatabankhalfview = False
		OpenRecords()
		Text = "Drugs and Drug Therapies"
		gsavedatankcaption = Text
		' The cursor is restored before ClearFields and SetHeaders run, so those two calls run
		' under the default cursor.
		Cursor = System.Windows.Forms.Cursors.Default
		mnCrossRef.Visible = False
		mnCrossRef2.Visible = True
		Combo1.Visible = False
		Label2.Visible = False
		ClearFields()
		SetHeaders()
		ToolStripMenuItem1.Enabled = False
	End Sub
	
	Sub mnLoadProcedures_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnLoadProcedures.Click
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		SaveToFile()
		gdatabankdatabasename = "procedures"
		' mnCrossRef2 is hidden before loading and mnCrossRef is shown afterwards, which makes
		' procedures the only load that exposes mnCrossRef.
		mnCrossRef2.Visible = False
		gdatabankhalfview = False
		OpenRecords()
		Text = "Procedures and Laboratory Tests"
		gsavedatankcaption = Text
		Cursor = System.Windows.Forms.Cursors.Default
		mnCrossRef.Visible = True
		mnCrossRef2.Visible = False
		Combo1.Visible = False
		Label2.Visible = False
		ClearFields()
		SetHeaders()
		' Both arrays are cleared before refilling. Without this, entries left from an earlier,
		' longer load would remain past the last index written below.
		Array.Clear(usertext6,0, usertext6.Length)
		Array.Clear(userflags,0, userflags.Length)
		Dim j As Short
		' j is the next free slot in usertext6 and userflags. It starts at 1, so slot 0 is never
		' filled, and it keeps counting across all records rather than restarting for each record.
		j = 1
		Dim index As Short ' index to word array
		Dim i As Short ' count thru records
		Dim temp As String ' line from record
		i = 1
		' Records are read from index 1 up to the first empty entry in gbigonedata, so any records
		' after an empty entry are not scanned. The array needs an empty entry before its upper
		' bound for the loop to stop.
		Do While gbigonedata(i) <> ""
			' Field "08" of record i is read. An empty value means the record adds nothing to the
			' list.
			temp = GetFieldValue(i, "08")
			If temp <> "" Then
				temp = TranslateDescription(temp)
				' The loop below reads the shared word array, which this code expects
				' ParseUsingComma to have filled from index 1 up to the first empty entry.
				ParseUsingComma(temp)
				index = 1
				Do While word(index) <> ""
					' usertext6, List1 and userflags grow in step. Slot j holds the word, List1
					' item j - 1 shows it, and userflags(j) holds the record number i it came
					' from. For example, if record 3 yields two words and record 5 yields one,
					' usertext6(1..3) hold those words and userflags(1..3) are 3, 3, 5.
					usertext6(j) = word(index)
					List1.Items.Add(word(index))
					userflags(j) = i
					j = j + 1
					index = index + 1
				Loop
			End If
			' i advances whether or not the record had a field "08" value, so record numbers
			' stored in userflags stay aligned with gbigonedata.
			i = i + 1
		Loop
		ToolStripMenuItem1.Enabled = False
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Unlike the other loads, this handler leaves ToolStripMenuItem1 in whatever state the
	''' previous load set.
	''' </summary>
	Sub mnLoadSel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnLoadSel.Click
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		SaveToFile()
		mnCrossRef.Visible = False
		mnCrossRef2.Visible = False
		gdatabankdatabasename = "selectionlist"
		' The selection list opens in full view and hides both cross-reference items, the combo
		' and its label.
		gdatabankhalfview = False
		OpenRecords()
		ClearFields()
		SetHeaders()
		Combo1.Visible = False
		Label2.Visible = False
		Text = "Symptoms/Signs Selection List"
		gsavedatankcaption = Text
		Cursor = System.Windows.Forms.Cursors.Default
	End Sub
End Class
