' Fills the Databank form's display with fixed reference text when a menu item is chosen. Three
' handlers build a titled listing of drugs grouped by metabolic, multi-system or musculoskeletal
' effect, and a fourth fills a list box with nervous-system test names. Each text handler sets the
' title box Text3, then rebuilds Text1 from scratch: first an index of condition names, then one
' section per condition under an upper-cased heading set off by blank lines. The form-level field
' gusaversion chooses spelling: 0 gives the British forms and 1 the US forms. The handlers can run
' in any order, since each replaces what the previous one showed.
Option Strict Off
Option Explicit On
Partial Friend Class Databank
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the metabolic listing. Each condition with two spellings is written by a pair of If
    ''' blocks, so exactly one line appears when gusaversion is 0 or 1, and neither line appears for
    ''' any other value. Terms with a single spelling are appended unconditionally.
    ''' </summary>
    Sub mnmet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnmet.Click
        ' The wait cursor covers the whole build. Every append reads the full control text back
        ' and writes a longer copy, so the work grows faster than the number of lines; the cursor
        ' goes back to Default as the last step.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' nl is a form-level field rather than a local, so it is set here before any use instead
        ' of relying on another handler having set it.
        nl = vbCrLf
        Text3.Text = "Metabolic Manifestations"
        ' This is a plain assignment, not an append, so whatever an earlier handler left in Text1
        ' is discarded. With gusaversion 0, after the next block Text1 holds "Acne", a
        ' carriage-return line feed, then "Hyperbilirubinaemia".
        Text1.Text = "Acne"
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Hyperbilirubinaemia"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Hyperbilirubinemia"
        End If
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Hypercalcaemia"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Hypercalcemia"
        End If
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Hyperglycaemia"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Hyperglycemia"
        End If
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Hyperkalaemia"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Hyperkalemia"
        End If
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Hypokalaemia"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Hypokalemia"
        End If
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Hyperuricaemia"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Hyperuricemia"
        End If
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Hyponatraemia"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Hyponatremia"
        End If
        ' These two index entries have no spelling variant and are appended whatever gusaversion
        ' holds; they close the index block.
        Text1.Text = Text1.Text & nl & "Metabolic Acidosis"
        Text1.Text = Text1.Text & nl & "Excaberation of porphyria"
        If gusaversion = 0 Then
            ' From here on each section starts with nl & nl, which leaves one empty line before
            ' the heading, and UCase capitalises it, so "Hyperbilirubinaemia" shows as
            ' HYPERBILIRUBINAEMIA. The first drug under a heading is also preceded by nl & nl, and
            ' the remaining drugs by a single nl.
            Text1.Text = Text1.Text & nl & nl & UCase("Hyperbilirubinaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyperbilirubinemia")
        End If
        ' Each drug is its own append, so adding a drug means inserting one line in the right
        ' section. A new condition also needs an entry in the opening index block if it is to be
        ' listed there.
        Text1.Text = Text1.Text & nl & nl & "Novobiocin"
        Text1.Text = Text1.Text & nl & "Rifampin"
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hypercalcaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hypercalcemia")
        End If
        Text1.Text = Text1.Text & nl & nl & "Antacids with absorbable alkali"
        Text1.Text = Text1.Text & nl & "Calcitonin"
        Text1.Text = Text1.Text & nl & "Thiazides"
        Text1.Text = Text1.Text & nl & "Vitamin C"
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyperglycaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyperglycemia")
        End If
        Text1.Text = Text1.Text & nl & nl & "Asparaginase"
        Text1.Text = Text1.Text & nl & "Chlorthalidone"
        Text1.Text = Text1.Text & nl & "Diazoxide"
        Text1.Text = Text1.Text & nl & "Encainide"
        Text1.Text = Text1.Text & nl & "Ethacrynic acid"
        Text1.Text = Text1.Text & nl & "Furosemide"
        Text1.Text = Text1.Text & nl & "Glucocorticoids"
        Text1.Text = Text1.Text & nl & "Growth hormone"
        Text1.Text = Text1.Text & nl & "Niacin"
        Text1.Text = Text1.Text & nl & "Oral contraceptives"
        Text1.Text = Text1.Text & nl & "Phenytoin"
        Text1.Text = Text1.Text & nl & "Pentamidine"
        Text1.Text = Text1.Text & nl & "Thiazides"
        Text1.Text = Text1.Text & nl & nl & UCase("acne")

        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hypoglycaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hypoglycemia")
        End If
        Text1.Text = Text1.Text & nl & nl & "Insulin"
        Text1.Text = Text1.Text & nl & "Octreotide"
        Text1.Text = Text1.Text & nl & "Oral hypoglycemics"
        Text1.Text = Text1.Text & nl & "Pentamidine"
        Text1.Text = Text1.Text & nl & "Quinine"
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyperkalaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyperkalemia")
        End If
        Text1.Text = Text1.Text & nl & nl & "ACE Inhibitors"
        Text1.Text = Text1.Text & nl & "Amiloride"
        Text1.Text = Text1.Text & nl & "Cyclosporin"
        Text1.Text = Text1.Text & nl & "Cytotoxics"
        Text1.Text = Text1.Text & nl & "Digitalis overdose"
        Text1.Text = Text1.Text & nl & "Heparin"
        Text1.Text = Text1.Text & nl & "Lithium"
        Text1.Text = Text1.Text & nl & "NSAIDs"
        Text1.Text = Text1.Text & nl & "Pentamidine"
        Text1.Text = Text1.Text & nl & "Potassium preparations including salt substitute"
        Text1.Text = Text1.Text & nl & "Potassium salts of drugs"
        Text1.Text = Text1.Text & nl & "Spironolactone"
        Text1.Text = Text1.Text & nl & "Succinylcholine"
        Text1.Text = Text1.Text & nl & "Triamterene"
        Text1.Text = Text1.Text & nl & "Trimethoprin"

        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hypokalaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hypokalemia")
        End If
        Text1.Text = Text1.Text & nl & nl & "Alkali-induced alkalosis"
        Text1.Text = Text1.Text & nl & "Amphotericin B"
        Text1.Text = Text1.Text & nl & "Carbenoxolone"
        Text1.Text = Text1.Text & nl & "Corticosteroids"
        Text1.Text = Text1.Text & nl & "Diuretics"
        Text1.Text = Text1.Text & nl & "Gentamicin"
        Text1.Text = Text1.Text & nl & "Insulin"
        Text1.Text = Text1.Text & nl & "Laxatives (abused)"
        Text1.Text = Text1.Text & nl & "Mineralocorticoids, some glucocorticoids"
        Text1.Text = Text1.Text & nl & "Osmotic diuretics"
        Text1.Text = Text1.Text & nl & "Sympathomimetic agents"
        Text1.Text = Text1.Text & nl & "Tetracycline (degraded)"
        Text1.Text = Text1.Text & nl & "Theophylline"
        Text1.Text = Text1.Text & nl & "Vitamin B12"

        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyperuricaemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyperuricemia")
        End If
        Text1.Text = Text1.Text & nl & nl & "Aspirin (low dose)"
        Text1.Text = Text1.Text & nl & "Chlorthalidone"
        Text1.Text = Text1.Text & nl & "Cyclosporine"
        Text1.Text = Text1.Text & nl & "Cytotoxics"
        Text1.Text = Text1.Text & nl & "Ethacrynic acid"
        Text1.Text = Text1.Text & nl & "Fructose (IV)"
        Text1.Text = Text1.Text & nl & "Furosemide"
        Text1.Text = Text1.Text & nl & "Hyperalimenation"
        Text1.Text = Text1.Text & nl & "Pyrazinamide"
        Text1.Text = Text1.Text & nl & "Thiazides"

        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyponatraemia")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hyponatremia")
        End If
        ' Hyponatraemia is split into two sub-groups, DILUTIONAL and SALT-WASTING. These are
        ' written as literal capitals rather than through UCase, and each is followed by a blank
        ' line before its drugs.
        Text1.Text = Text1.Text & nl & nl & "DILUTIONAL"
        Text1.Text = Text1.Text & nl & nl & "Antipsychotics"
        Text1.Text = Text1.Text & nl & "Carbamazepine"
        Text1.Text = Text1.Text & nl & "Chlorpropamide"
        Text1.Text = Text1.Text & nl & "Cyclophosphamide"
        Text1.Text = Text1.Text & nl & "Desmopressin"
        Text1.Text = Text1.Text & nl & "Diuretics"
        Text1.Text = Text1.Text & nl & "Intravenous immune globulin"
        Text1.Text = Text1.Text & nl & "Octreotide"
        Text1.Text = Text1.Text & nl & "Vincristine"
        Text1.Text = Text1.Text & nl & nl & "SALT-WASTING"
        ' Diuretics appears under both sub-groups, so the word occurs twice in this section.
        Text1.Text = Text1.Text & nl & nl & "Diuretics"
        Text1.Text = Text1.Text & nl & "Enemas"
        Text1.Text = Text1.Text & nl & "Mannitol"

        ' This heading is followed by a single nl, so, unlike the other sections, its first drug
        ' sits on the line directly beneath it with no blank line between.
        Text1.Text = Text1.Text & nl & nl & UCase("Metabolic Acidosis")
        Text1.Text = Text1.Text & nl & "Acetazolamide"
        Text1.Text = Text1.Text & nl & "Metformin"
        Text1.Text = Text1.Text & nl & "Peraldehyde (degraded)"
        Text1.Text = Text1.Text & nl & "Phenformin"
        Text1.Text = Text1.Text & nl & "Salicylates"
        Text1.Text = Text1.Text & nl & "Spironolactone"

        ' This is the last section of the metabolic listing; only the cursor reset follows it.
        Text1.Text = Text1.Text & nl & nl & UCase("excaberation of porphyria")
        Text1.Text = Text1.Text & nl & nl & "Barbiturates"
        Text1.Text = Text1.Text & nl & "Chlordiazepoxide"
        Text1.Text = Text1.Text & nl & "Chlorpropamide"
        Text1.Text = Text1.Text & nl & "Estrogens"
        Text1.Text = Text1.Text & nl & "Glutethimide"
        Text1.Text = Text1.Text & nl & "Griseofulvin"
        Text1.Text = Text1.Text & nl & "Meprobamate"
        Text1.Text = Text1.Text & nl & "Oral contraceptives"
        Text1.Text = Text1.Text & nl & "Phenytoin"
        Text1.Text = Text1.Text & nl & "Rifampin"
        Text1.Text = Text1.Text & nl & "Sulfonamides"
        ' Restores the normal pointer once Text1 holds the complete text.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the multi-system listing with the same layout as the metabolic one. It has no
    ''' spelling-dependent terms, so gusaversion is never read here and the output is identical on
    ''' every call.
    ''' </summary>
    Sub mnmultitest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnmultitest.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        nl = vbCrLf
        Text3.Text = "Multi-System Manifestations"
        ' The assignment resets Text1, and the five appends that follow complete an index of six
        ' headings.
        Text1.Text = "Anaphylaxis"
        Text1.Text = Text1.Text & nl & "Angioedema"
        Text1.Text = Text1.Text & nl & "Drugs Which Can Induce Systemic Lupus Erythematosus"
        Text1.Text = Text1.Text & nl & "Fever"
        Text1.Text = Text1.Text & nl & "Pulmonary Infiltrates"
        Text1.Text = Text1.Text & nl & "Respiratory Depression"
        ' Section bodies begin here, each opening with a blank line, an upper-cased heading,
        ' another blank line, and then its drugs one per line.
        Text1.Text = Text1.Text & nl & nl & UCase("Anaphylaxis")
        Text1.Text = Text1.Text & nl & nl & "ACE inhibitors and dialysis"
        Text1.Text = Text1.Text & nl & "Cephalosporins"
        Text1.Text = Text1.Text & nl & "Demeclocycline"
        Text1.Text = Text1.Text & nl & "Dextran"
        Text1.Text = Text1.Text & nl & "Insulin"
        Text1.Text = Text1.Text & nl & "Intravenous immune globulin"
        Text1.Text = Text1.Text & nl & "Iodinated drugs or constract media"
        Text1.Text = Text1.Text & nl & "Iron dextran"
        Text1.Text = Text1.Text & nl & "Lidocaine"
        Text1.Text = Text1.Text & nl & "Penicillins"
        Text1.Text = Text1.Text & nl & "Procaine"
        Text1.Text = Text1.Text & nl & "Streptomycin"
        Text1.Text = Text1.Text & nl & "Sulfobromophthalein"
        Text1.Text = Text1.Text & nl & nl & UCase("Angioedema")
        Text1.Text = Text1.Text & nl & nl & "ACE inhibitors"
        Text1.Text = Text1.Text & nl & "Penicillin"

        Text1.Text = Text1.Text & nl & nl & UCase("Drugs Which Can Induce Systemic Lupus Erythematosuss")
        Text1.Text = Text1.Text & nl & nl & "Acebutolol"
        Text1.Text = Text1.Text & nl & "Asparaginase"
        Text1.Text = Text1.Text & nl & "Barbiturates"
        Text1.Text = Text1.Text & nl & "Bleomycin"
        Text1.Text = Text1.Text & nl & "Cephalosporins"
        Text1.Text = Text1.Text & nl & "Hydralazine"
        Text1.Text = Text1.Text & nl & "Iodides"
        Text1.Text = Text1.Text & nl & "Isoniazid"
        Text1.Text = Text1.Text & nl & "Methyldopa"
        Text1.Text = Text1.Text & nl & "Phenolphthalein"
        Text1.Text = Text1.Text & nl & "Phenytoin"
        Text1.Text = Text1.Text & nl & "Procainamide"
        Text1.Text = Text1.Text & nl & "Quinidine"
        Text1.Text = Text1.Text & nl & "Sulfonamides"
        Text1.Text = Text1.Text & nl & "Thiouracil"

        Text1.Text = Text1.Text & nl & nl & UCase("Fever")
        Text1.Text = Text1.Text & nl & nl & "Aminosalicylic acid"
        Text1.Text = Text1.Text & nl & "Amphotericin B"
        Text1.Text = Text1.Text & nl & "Antihistamines"
        Text1.Text = Text1.Text & nl & "Carbenicillin"
        Text1.Text = Text1.Text & nl & "Intravenous immune globulin"
        Text1.Text = Text1.Text & nl & "Novobiocin"
        Text1.Text = Text1.Text & nl & "Pamidronate"
        Text1.Text = Text1.Text & nl & "Penicillins"
        Text1.Text = Text1.Text & nl & "Streptokinase"

        ' Hyperpyrexia, Neuroleptic Malignant Syndrome, Serum Sickness and Vasculitis follow with
        ' the same heading layout. The opening index names only the six headings written above.
        Text1.Text = Text1.Text & nl & nl & UCase("Hyperpyrexia")
        Text1.Text = Text1.Text & nl & nl & "Antipsychotics"
        Text1.Text = Text1.Text & nl & nl & UCase("Neuroleptic Malignant Syndrome")
        Text1.Text = Text1.Text & nl & nl & "Antipsychotics"
        Text1.Text = Text1.Text & nl & "Antidopaminergenics"
        Text1.Text = Text1.Text & nl & nl & UCase("Serum Sickness")
        Text1.Text = Text1.Text & nl & nl & "Aspirin"
        Text1.Text = Text1.Text & nl & "Beta-lactams"
        Text1.Text = Text1.Text & nl & "Penicillins"
        Text1.Text = Text1.Text & nl & "Propylthiouracil"
        Text1.Text = Text1.Text & nl & "Streptokinase"
        Text1.Text = Text1.Text & nl & "Streptomycin"
        Text1.Text = Text1.Text & nl & "Sulfonamides"

        Text1.Text = Text1.Text & nl & nl & UCase("Vasculitis")
        Text1.Text = Text1.Text & nl & nl & "Allopurinol"
        Text1.Text = Text1.Text & nl & "Aminopenicillins"
        Text1.Text = Text1.Text & nl & "Hydantoins"
        Text1.Text = Text1.Text & nl & "Penicillin"
        Text1.Text = Text1.Text & nl & "Propylthiouracil"
        Text1.Text = Text1.Text & nl & "Sulfonamides"
        Text1.Text = Text1.Text & nl & "Thiazides"

        ' Resets the pointer after the last Vasculitis entry has been appended.
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds the musculoskeletal listing. Only the gout cross-reference depends on gusaversion; it
    ''' points to the hyperuricaemia or hyperuricemia section, which is shown by the metabolic menu
    ''' handler above.
    ''' </summary>
    Sub mnmusco_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnmusco.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        nl = vbCrLf
        Text3.Text = "Muscoskeleteal Manifestations"
        ' The assignment clears any earlier listing, and the next two appends complete a
        ' three-entry index.
        Text1.Text = "Bone Disease/Osteoporosis/Osteomalacia"
        Text1.Text = Text1.Text & nl & "Myopathy or Myalgia"
        Text1.Text = Text1.Text & nl & "Rhabdomyolysis"
        ' Within this section, BONE DISORDERS, OSTEOPOROSIS, GOUT and OSTEOMALACIA are literal
        ' capitalised sub-headings, each preceded by a blank line.
        Text1.Text = Text1.Text & nl & nl & UCase("Bone Disease/Osteoporosis/Osteomalacia")
        Text1.Text = Text1.Text & nl & nl & "BONE DISORDERS"
        Text1.Text = Text1.Text & nl & nl & "OSTEOPOROSIS"
        Text1.Text = Text1.Text & nl & nl & "Glucocorticoids"
        Text1.Text = Text1.Text & nl & "Heparin"
        Text1.Text = Text1.Text & nl & nl & "GOUT"
        ' When gusaversion is outside 0 and 1, neither cross-reference is written, so the GOUT
        ' sub-heading is followed directly by OSTEOMALACIA.
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & "(see: hyperuricaemia)"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & "(see: hyperuricemia)"
        End If
        Text1.Text = Text1.Text & nl & nl & "OSTEOMALACIA"
        Text1.Text = Text1.Text & nl & nl & "Aluminium hydroxide"
        Text1.Text = Text1.Text & nl & "Anticonvulsants"
        Text1.Text = Text1.Text & nl & "Glutethimide"
        Text1.Text = Text1.Text & nl & nl & UCase("Myopathy or Myalgia")
        Text1.Text = Text1.Text & nl & nl & "Amphotericin B"
        Text1.Text = Text1.Text & nl & "Carbenoxolone"
        Text1.Text = Text1.Text & nl & "Chloroquine"
        Text1.Text = Text1.Text & nl & "Cimetidine"
        Text1.Text = Text1.Text & nl & "Clofibrate"
        Text1.Text = Text1.Text & nl & "Glucocorticoids"
        Text1.Text = Text1.Text & nl & "Oral contraceptives"
        Text1.Text = Text1.Text & nl & "Zidovudine"

        ' The rhabdomyolysis section repeats its own title as a literal sub-heading and closes
        ' with a TENDON RUPTURE group.
        Text1.Text = Text1.Text & nl & nl & UCase("Rhabdomyolysis")
        Text1.Text = Text1.Text & nl & nl & "RHABDOMYOLYSIS"
        ' Spacing here uses nl & " ", which gives a line holding one space rather than the truly
        ' empty lines that nl & nl gives elsewhere.
        Text1.Text = Text1.Text & nl & " "
        Text1.Text = Text1.Text & nl & "Gemfibrozil"
        Text1.Text = Text1.Text & nl & "Lovastatin"
        Text1.Text = Text1.Text & nl & " "
        Text1.Text = Text1.Text & nl & "TENDON RUPTURE"
        Text1.Text = Text1.Text & nl & " "
        Text1.Text = Text1.Text & nl & "Quinolones"
        ' Restores the normal pointer after the final Quinolones line.
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Shows nervous-system test names in the list box List1 instead of building text in Text1. It
    ''' leaves the cursor unchanged and does not use nl or gusaversion.
    ''' </summary>
    Sub mnnerve_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnnerve.Click
        Text3.Text = "Nervous System"
        ' Clearing first means a second click leaves sixteen entries rather than thirty-two.
        List1.Items.Clear()
        ' Entries are added one at a time in the order written here, which is alphabetical, so a
        ' new test should be inserted at its alphabetical position to keep that order.
        List1.Items.Add("Acetylcholine receptor antibody")
        List1.Items.Add("Brain scan")
        List1.Items.Add("Cholinesterase")
        List1.Items.Add("Computed tomography")
        List1.Items.Add("Contrast CT Scan")
        List1.Items.Add("Dibucaine number")
        List1.Items.Add("Electroencephalogram")
        List1.Items.Add("Electromyogram")
        List1.Items.Add("Magnetic Resonance Imagining")
        List1.Items.Add("Myelogram")
        List1.Items.Add("Nerve conduction studies")
        List1.Items.Add("Somatosensory response studies")
        List1.Items.Add("Spinal tap")
        List1.Items.Add("Ultrasound")
        List1.Items.Add("X-ray")
        List1.Items.Add("X-ray contrast studies")
    End Sub
End Class
