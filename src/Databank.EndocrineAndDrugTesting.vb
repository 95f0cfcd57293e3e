' Menu click handlers on the Databank form that fill its shared display controls. The list
' handlers clear List1, load a fixed set of test or substance names and set the Text3 heading. The
' report handlers build a long text in Text1 by repeated concatenation, with nl as the CRLF line
' break. Many branches choose British spelling when gusaversion is 0 and American spelling when it
' is 1. The exit handlers save through SaveToFile and SaveSetupFile before End. mnexplain looks up
' the word selected in Text1 with GetExplanation and hands the result to Form13 through global
' variables.
Option Strict Off
Option Explicit On
Partial Friend Class Databank
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a text report in Text1 rather than a list. Each category heading is preceded by three
    ''' line breaks and each drug note by one or two, so categories stand apart from their entries.
    ''' </summary>
    Public Sub mndrugelder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mndrugelder.Click
        Text3.Text = "Drugs that Pose an Increased Risk to the Elderly"
        ' nl is a shared variable, so it is set here before its first use in this handler. CRLF is
        ' the pair a multiline TextBox needs to start a new line.
        nl = Chr(13) & Chr(10)

        Text1.Text = ""
        ' Plain assignment rather than concatenation, so any report left by an earlier handler is
        ' replaced, not appended to.
        Text1.Text = "Analgesics"
        Text1.Text = Text1.Text & nl & nl & "Propoxyphene has the same pain relief effect as acetaminophen, but propoxyphene has a narcotic side effect. It can become addictive, and can can cause the following side effects: constipation, drowsiness, confusion, and in rare cases slowed breathing."
        Text1.Text = Text1.Text & nl & "Indomethacin (an NSAID) most affects the brain sometimes causing confusion or dizziness."
        Text1.Text = Text1.Text & nl & "Meperidine is a strong analgesic when injected, but when taken orally is not very effective and often causes confusion."
        Text1.Text = Text1.Text & nl & "Pentazocine is a narcotic analgesic which is more likely to cause confusion and hallucinations than any other narcotic."
        ' The pattern "nl & nl & nl & heading" followed by "nl & nl & first entry" repeats for
        ' every category below. New categories should keep it so the spacing stays uniform.
        Text1.Text = Text1.Text & nl & nl & nl & "Anticlotting drugs"
        Text1.Text = Text1.Text & nl & nl & "Dipyridamole can cause light-headedness while an elderly person is standing.  For most people this drug offers little advantage over aspirin."
        Text1.Text = Text1.Text & nl & "Ticlopidine is no more efficient than aspirin but is more toxic.  However, it is useful for people who can not take aspirin."

        Text1.Text = Text1.Text & nl & nl & nl & "Antiulcer drugs"
        Text1.Text = Text1.Text & nl & nl & "Normal doses of some histamine blockers (notably cimetidine, but also to some extent ranitidine, nizatidine, and famotidine) may cause adverse effects especially confusion."

        Text1.Text = Text1.Text & nl & nl & nl & "Antidepressants"
        Text1.Text = Text1.Text & nl & nl & "Amitriptuline and doxepin are not the best antidepressants for the elderly because of their strong anticholinergic properties."

        Text1.Text = Text1.Text & nl & nl & nl & "Antiemetics (anti - nausea)"
        Text1.Text = Text1.Text & nl & nl & "Trimethobenzamide is not only one of the least effective of these drugs, it can also cause abnormal movements of the arms, leg, and body."

        Text1.Text = Text1.Text & nl & nl & nl & "Antihistamines"
        Text1.Text = Text1.Text & nl & nl & "Cough and cold remedies which do not contain antihistamines are generrally safer for the elderly."
        Text1.Text = Text1.Text & nl & nl & "All over-the-counter and may prescription antihistamines have powerful anticholinergic effects, such drugs include: combination cough remedies, chlorpheniramine, diphenhydramine, hydroxyzine, cyproheptadine, promethazine, tripelennamine, dexchlorpheniramine."

        Text1.Text = Text1.Text & nl & nl & nl & "Antihypertensives"
        Text1.Text = Text1.Text & nl & nl & "Methyldopa can slow the heartbeat and worsen depression (alone or in combination with other drugs)."
        Text1.Text = Text1.Text & nl & nl & "Reserpine can induce depression, impotence, sedation, and dizziness when standing."

        Text1.Text = Text1.Text & nl & nl & nl & "Antipsychotics"
        Text1.Text = Text1.Text & nl & nl & "Elderly people should use antipsychotics in small doses, if at all, and these should be discontinued as soon as possible."

        Text1.Text = Text1.Text & nl & nl & nl & "Gastrointestinal antispasmodics"
        Text1.Text = Text1.Text & nl & nl & "These are often highly anticholinergic and their usefulness in the elderly, because of the small doses used in the elderly, is questionable."

        Text1.Text = Text1.Text & nl & nl & nl & "Hypoglycemics (anti - diabetics)"
        Text1.Text = Text1.Text & nl & nl & "The effects of chlorpropamide are exaggerated in the elderly, and can cause prolonged low blood sugar, and can also lower the level of sodium in the blood."

        Text1.Text = Text1.Text & nl & nl & nl & "Iron supplements"
        Text1.Text = Text1.Text & nl & nl & "Doses of ferrous sulfate greater than 325 mg are likely to cause constipation."

        Text1.Text = Text1.Text & nl & nl & nl & "Muscle relaxants And antispasmodics"
        Text1.Text = Text1.Text & nl & nl & "These can lead to anticholinergic side effects, sedation, and weakness. The use of any of these drugs in the low doses use"

        ' Shows Text1 once the report is complete, so it appears even if it was hidden before this
        ' handler ran.
        Text1.Visible = True
    End Sub

    ''' <summary>
    ''' Fills List1 with substance names in alphabetical order. Text3 gets the heading that
    ''' describes the list.
    ''' </summary>
    Public Sub mnDrugTesting_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnDrugTesting.Click
        Text3.Text = "Drug Testing (some substances which can be identified in a blood test)"
        ' Clearing first means a repeated click, or a switch from another category, replaces the
        ' list instead of adding duplicates under the new heading.
        List1.Items.Clear()
        List1.Items.Add("Acetominophen")
        List1.Items.Add("Alcohol")
        List1.Items.Add("Amiodarone")
        List1.Items.Add("Amitriptyline")
        List1.Items.Add("Amoxapine")
        List1.Items.Add("Amphetamines")
        List1.Items.Add("Amphoterecin B")
        List1.Items.Add("Antibiotics")
        List1.Items.Add("Anticonvulsants")
        List1.Items.Add("Antidepressants")
        List1.Items.Add("Antipsychotics")
        List1.Items.Add("Arsenic")
        List1.Items.Add("Aspirin and other salicylates")
        List1.Items.Add("Barbiturates")
        List1.Items.Add("Benzodiazepines - Halcion")
        List1.Items.Add("Benzodiazepines - Librium")
        List1.Items.Add("Benzodiazepines - Valium")
        List1.Items.Add("Benzodiazepines - Others")
        List1.Items.Add("Cadmium")
        List1.Items.Add("Caffeine")
        List1.Items.Add("Carbamazepine (Tegretol)")
        List1.Items.Add("Chloramphenicol (Chloromycetin)")
        List1.Items.Add("Chlorpromazine")
        List1.Items.Add("Clonazepam")
        List1.Items.Add("Cocaine")
        List1.Items.Add("Codeine")
        List1.Items.Add("Cyanide")
        List1.Items.Add("Cyclosporine")
        List1.Items.Add("Diazepam")
        List1.Items.Add("Digoxin")
        List1.Items.Add("Disopyramide")
        List1.Items.Add("Doxepin")
        List1.Items.Add("Encainide (Enkaid)")
        List1.Items.Add("Ethchlorvynol")
        List1.Items.Add("Ethosuximide")
        List1.Items.Add("Ethotoin")
        List1.Items.Add("Ethylene glycol")
        List1.Items.Add("Felbamate")
        List1.Items.Add("Flecainide")
        List1.Items.Add("Flucytosine")
        List1.Items.Add("Fluoride")
        List1.Items.Add("Fluoxetine")
        List1.Items.Add("Fluphenazine")
        List1.Items.Add("Flurazepam")
        List1.Items.Add("Gentamicin")
        List1.Items.Add("Glutethimide")
        List1.Items.Add("Gold")
        List1.Items.Add("Haloperidol")
        List1.Items.Add("Heroin")
        List1.Items.Add("Imipramine")
        List1.Items.Add("Itraconazole")
        List1.Items.Add("Lead")
        List1.Items.Add("Lidocaine")
        List1.Items.Add("Lithium")
        List1.Items.Add("Maprotiline")
        List1.Items.Add("Marijuana and other cannabinoids")
        List1.Items.Add("Meperidine")
        List1.Items.Add("Mephenytoin")
        List1.Items.Add("Meprobamate")
        List1.Items.Add("Mercury")
        List1.Items.Add("Methadone")
        List1.Items.Add("Methaqualone")
        List1.Items.Add("Methotrexate")
        List1.Items.Add("Mexiletine")
        List1.Items.Add("Morphine")
        List1.Items.Add("Nortriptyline")
        List1.Items.Add("Opiates")
        List1.Items.Add("Oxazepam")
        List1.Items.Add("Phenacemide")
        List1.Items.Add("Phencyclidine")
        List1.Items.Add("Phenothiazines")
        List1.Items.Add("Phenytoin (Dilantin)")
        List1.Items.Add("Primidone")
        List1.Items.Add("Procainamide")
        List1.Items.Add("Propoxyphene")
        List1.Items.Add("Propranolol")
        List1.Items.Add("Quinidine")
        List1.Items.Add("Thallium")
        List1.Items.Add("Theophylline")
        List1.Items.Add("Thiocyanate")
        List1.Items.Add("Tocainide")
        List1.Items.Add("Trazodone")
        List1.Items.Add("Valproic acid")
        List1.Items.Add("Verapamil")
        List1.Items.Add("Warfarin")
        List1.Items.Add("Zidovudine")
    End Sub

    ''' <summary>
    ''' Same clear-then-add pattern as the other category handlers, with the ear, nose and throat
    ''' tests in alphabetical order.
    ''' </summary>
    Public Sub mnEarNose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnEarNose.Click
        Text3.Text = "Ear, Nose and Throat"
        List1.Items.Clear()
        List1.Items.Add("Acoustic admittance test")
        List1.Items.Add("Brain stem auditory evoked response")
        List1.Items.Add("Computed tomography")
        List1.Items.Add("Hearing tests")
        List1.Items.Add("Magnetic Resonance Imaging")
        List1.Items.Add("Nasal endoscopy")
        List1.Items.Add("Otoscopy")
        List1.Items.Add("Vestibular tests")
        List1.Items.Add("X-ray")
    End Sub

    ''' <summary>
    ''' Exits with saving. The wait cursor is set first because two saves run before the program
    ''' stops.
    ''' </summary>
    Public Sub mnEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnend.Click
        Me.Cursor = Cursors.WaitCursor
        ' Both save routines run before End. End stops the program at once, so nothing after it
        ' runs and the cursor is never restored.
        SaveToFile()
        SaveSetupFile()
        End
    End Sub

    ''' <summary>
    ''' Builds a two-part report in Text1. The first part is an index of the manifestation names,
    ''' one per line. The second part repeats each name in uppercase as a heading, followed by the
    ''' drugs listed under it. The wait cursor stays until the last line is appended.
    ''' </summary>
    Public Sub mnendoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnendoc.Click
        Me.Cursor = Cursors.WaitCursor

        ' Plain assignment starts a fresh report. Every later line is appended with nl.
        Text1.Text = "Addisionian-like syndrome"
        ' Two separate If tests instead of If/Else. If gusaversion is neither 0 nor 1, neither
        ' spelling of this line is added.
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Galactorrhoea (may also cause amenorrhoea)"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Galactorrhea (may also cause amenorrhea)"
        End If
        Text1.Text = Text1.Text & nl & "Gynecomastia"
        Text1.Text = Text1.Text & nl & "Impaired ejaculation"
        Text1.Text = Text1.Text & nl & "Decreased libido (also impotence)"
        Text1.Text = Text1.Text & nl & "Spermatogenesis or Oogenesis"
        Text1.Text = Text1.Text & nl & "Priapism"
        Text1.Text = Text1.Text & nl & "Thyroid dysfunction (disorders causing abnormal results on thyroid function tests)"
        Text1.Text = Text1.Text & nl & "Vaginal Carcinoma"

        nl = Chr(13) & Chr(10)
        Text3.Text = "Endocrine Manifestations"

        ' UCase sets the headings apart from the drug names beneath them. Each heading is the same
        ' text as its index line at the top.
        Text1.Text = Text1.Text & nl & nl & UCase("Addisionian-like syndrome")
        Text1.Text = Text1.Text & nl & nl & "Busulfan"
        Text1.Text = Text1.Text & nl & "Etomidate"
        Text1.Text = Text1.Text & nl & "Ketoconazole"

        ' Same two-test spelling choice as in the index, so the heading matches whichever index
        ' line was written.
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Galactorrhoea (may also cause amenorrhoea)")

        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Galactorrhea (may also cause amenorrhea)")
        End If

        Text1.Text = Text1.Text & nl & nl & "Domperidone"
        Text1.Text = Text1.Text & nl & "Methyldopa"
        Text1.Text = Text1.Text & nl & "Metoclopramide"
        Text1.Text = Text1.Text & nl & "Phenothiazines"
        Text1.Text = Text1.Text & nl & "Reserpine"
        Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"

        Text1.Text = Text1.Text & nl & nl & UCase("Gynecomastia")
        Text1.Text = Text1.Text & nl & nl & "Calcium channel antagonists"
        Text1.Text = Text1.Text & nl & "Clomiphene"
        Text1.Text = Text1.Text & nl & "Digitalis"
        ' The two spellings sit in different places so each list stays alphabetical. "Estrogens"
        ' goes between Digitalis and Ethionamide, while "Oestrogens" goes after Methyldopa.
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Estrogens"
        End If
        Text1.Text = Text1.Text & nl & "Ethionamide"
        Text1.Text = Text1.Text & nl & "Griseofulvin"
        Text1.Text = Text1.Text & nl & "Isoniazid"
        Text1.Text = Text1.Text & nl & "Methyldopa"

        ' British-spelling counterpart of the Estrogens entry above. For gusaversion values other
        ' than 0 or 1, neither entry appears.
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Oestrogens"
        End If
        Text1.Text = Text1.Text & nl & "Phenytoin"
        Text1.Text = Text1.Text & nl & "Reserpine"
        Text1.Text = Text1.Text & nl & "Spironolactone"
        Text1.Text = Text1.Text & nl & "Testosterone"

        Text1.Text = Text1.Text & nl & nl & UCase("Impaired ejaculation")
        Text1.Text = Text1.Text & nl & nl & "Bethanidine"
        Text1.Text = Text1.Text & nl & "Debrisoquin"
        Text1.Text = Text1.Text & nl & "Guanethidine"
        Text1.Text = Text1.Text & nl & "Thioridazine"

        Text1.Text = Text1.Text & nl & nl & UCase("decreased libido (also impotence)")
        Text1.Text = Text1.Text & nl & nl & "Beta blockers"
        Text1.Text = Text1.Text & nl & "Clonidine"
        Text1.Text = Text1.Text & nl & "Diuretics"
        Text1.Text = Text1.Text & nl & "Lithium"
        Text1.Text = Text1.Text & nl & "Major tranquilizers"
        Text1.Text = Text1.Text & nl & "Methyldopa"
        Text1.Text = Text1.Text & nl & "Oral contraceptives"
        Text1.Text = Text1.Text & nl & "Sedatives"

        Text1.Text = Text1.Text & nl & nl & UCase("Spermatogenesis or Oogenesis")
        Text1.Text = Text1.Text & nl & nl & "Cytotoxic agents"

        Text1.Text = Text1.Text & nl & nl & UCase("priapism")
        Text1.Text = Text1.Text & nl & nl & "Trazodone"

        Text1.Text = Text1.Text & nl & nl & UCase("thyroid dysfunction (disorders causing abnormal results on thyroid function tests)")
        Text1.Text = Text1.Text & nl & nl & "Acetazolamide"
        Text1.Text = Text1.Text & nl & "Amiodarone"
        Text1.Text = Text1.Text & nl & "Bromsulfophthalein"
        Text1.Text = Text1.Text & nl & "Chlorpropamide"
        Text1.Text = Text1.Text & nl & "Clofibrate"
        Text1.Text = Text1.Text & nl & "Colestipol and nicotinic acid"
        Text1.Text = Text1.Text & nl & "Dimercaprol"
        Text1.Text = Text1.Text & nl & "Gold salts"
        Text1.Text = Text1.Text & nl & "Iodides"
        Text1.Text = Text1.Text & nl & "Lithium"
        Text1.Text = Text1.Text & nl & "Oral contraceptives"
        Text1.Text = Text1.Text & nl & "Phenindione"
        Text1.Text = Text1.Text & nl & "Phenothiazines (long-term use)"
        Text1.Text = Text1.Text & nl & "Phenylbutazone"
        Text1.Text = Text1.Text & nl & "Phenytoin"
        Text1.Text = Text1.Text & nl & "Sulfonamides"
        Text1.Text = Text1.Text & nl & "Tolbutamide"

        Text1.Text = Text1.Text & nl & nl & UCase("Vaginal Carcinoma")
        Text1.Text = Text1.Text & nl & nl & "Diethylstilbestrol (given to mother)"
        ' Restores the normal cursor that was replaced at the start of the handler.
        Me.Cursor = Cursors.Default
    End Sub

	''' <summary>
	''' Loads the hormone tests. Unlike mnendoc, the spelling choices here use If/Else, so any
	''' gusaversion other than 0 gets the American spelling.
	''' </summary>
	Public Sub mnEndocrine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnEndocrine.Click
        Text3.Text = "Endocrine (Hormones)"

        List1.Items.Clear()
        List1.Items.Add("Adrenal antibody")
        List1.Items.Add("Adrenocorticotropic hormone")
        List1.Items.Add("Aldosterone")
        List1.Items.Add("Calcitonin")
        List1.Items.Add("Cortisol")
        List1.Items.Add("Cosyntropin test")
        List1.Items.Add("Dehydroepiandosterone")
        List1.Items.Add("Dexamethasone suppression test")
        ' Each pair adds exactly one spelling. Both spellings are added at the same point, so the
        ' item count and position do not depend on gusaversion.
        If gusaversion = 0 Then
            List1.Items.Add("Oestradiol")
        Else
            List1.Items.Add("Estradiol")
        End If
        If gusaversion = 0 Then
            List1.Items.Add("Oestriol")
        Else
            List1.Items.Add("Estriol")
        End If
        If gusaversion = 0 Then
            List1.Items.Add("Oestrogens")
        Else
            List1.Items.Add("Estrogens")
        End If
        List1.Items.Add("Follice stimulating hormone")
        List1.Items.Add("Glucagon")
        List1.Items.Add("Growth hormone")
        List1.Items.Add("Human chorionic gonadotropin")
        List1.Items.Add("Insulin")
        List1.Items.Add("17-ketogenic steroids")
        List1.Items.Add("17-ketosteroids")
        List1.Items.Add("Luteinizing hormone")
        List1.Items.Add("Parathyroid hormone")
        List1.Items.Add("Parathyroid scan")
        List1.Items.Add("Placental lactogen")
        List1.Items.Add("Progesterone")
        List1.Items.Add("Prolactin")
        List1.Items.Add("Testosterone")
        List1.Items.Add("Thorn test")
        List1.Items.Add("Thyroid stimulating hormone")
        List1.Items.Add("Thyroxine")
        List1.Items.Add("Triiodothyronine")
        List1.Items.Add("Triiodothyronine uptake")
        List1.Items.Add("Water deprivation test")

    End Sub

	''' <summary>
	''' Sets the heading with two separate If tests. For a gusaversion other than 0 or 1, Text3
	''' keeps the heading from the previous handler.
	''' </summary>
	Public Sub mnEso_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnEso.Click
		If gusaversion = 0 Then
			Text3.Text = "Oesophagus, Stomach, Intestines"
		End If
		If gusaversion = 1 Then
			Text3.Text = "Esophagus, Stomach, Intestines"
		End If

        ' Clears and refills List1 with the digestive-tract tests.
        List1.Items.Clear()
        List1.Items.Add("Acid reflux test")
        List1.Items.Add("Alaninine aminotransferase")
        List1.Items.Add("Alkaline phosphatase")
        List1.Items.Add("Ammonia")
        List1.Items.Add("Anal rectal motility")
        List1.Items.Add("Anoscopy")
        List1.Items.Add("Aspartate aminotransferase")
        List1.Items.Add("Barium enema")
        List1.Items.Add("Barium meal")
        List1.Items.Add("Barium swallow")
        List1.Items.Add("Bernstein test")
        List1.Items.Add("Bilirubin")
        List1.Items.Add("Blood loss localization")
        List1.Items.Add("Ceruloplasmin")
        List1.Items.Add("Cholecystogram")
        List1.Items.Add("Colonoscopy")
        List1.Items.Add("Computed tomography")
        List1.Items.Add("Endomysial antibodies")
        List1.Items.Add("Endoscopic retrograde choangiopancreatography")
        ' If/Else here, so exactly one spelling is always added. Either way the entry lands in the
        ' same slot, after the E entries.
        If gusaversion = 0 Then
            List1.Items.Add("Oesophageal motility")
        Else
            List1.Items.Add("Esophageal motility")
        End If
        If gusaversion = 0 Then
            List1.Items.Add("Oesophageal pH study")
        Else
            List1.Items.Add("Esophageal pH study")
        End If

        List1.Items.Add("Fecal fat")
        List1.Items.Add("Gamma glutamyl transferase")
        List1.Items.Add("Gastric intubation")
        List1.Items.Add("Gastrin")
        List1.Items.Add("Helicobacter pylori antibody")

        List1.Items.Add("Hepatitis screening tests")
        List1.Items.Add("Hollander test")
        List1.Items.Add("Lactose tolerance test")
        List1.Items.Add("Laparoscopy")
        List1.Items.Add("Leucine aminopeptidase")
        List1.Items.Add("Lipase")
        List1.Items.Add("Liver and spleen scan")
        List1.Items.Add("Liver biopsy")
        List1.Items.Add("Liver function tests")
        List1.Items.Add("Magnetic Resonance Imagining")
        List1.Items.Add("Pancreatic peptide")
        List1.Items.Add("Paracentesis")
        List1.Items.Add("Sigmoidoscopy")
        List1.Items.Add("Small bowel biopsy")
        List1.Items.Add("Stomach saline load test")
        List1.Items.Add("Stool muscle fibre")
        List1.Items.Add("Stool occult blood")
        List1.Items.Add("Stool ova and parasites")
        List1.Items.Add("Ultrasound")
        List1.Items.Add("Upper gastrointestinal endoscopy")
        List1.Items.Add("Vasoactive intestinal peptide")
        List1.Items.Add("X-ray")
    End Sub

	''' <summary>
	''' Shows an instruction only. This handler closes nothing itself.
	''' </summary>
	Public Sub mnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnExit.Click
		MsgBox("Double click mouse to close the full screen display")
	End Sub
	
	''' <summary>
	''' Exits without saving the records. A confirmation is asked only when gpatrecsupdated is 1.
	''' </summary>
	Public Sub mnexitnosave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnexitnosave.Click
        If gpatrecsupdated = 1 Then
            ' Cancel leaves the handler and the program keeps running with its changes still in
            ' memory.
            If MsgBox("Confirm exit without saving changes or cancel", MsgBoxStyle.OkCancel, ggeneraltitle) = MsgBoxResult.Cancel Then Exit Sub
        End If

        ' The setup file is still written. SaveToFile is not called, unlike in mnEnd_Click.
        SaveSetupFile()
        End
    End Sub

    ''' <summary>
    ''' Explains the word or phrase selected in Text1. The selection is trimmed and rejected if
    ''' empty. A short term is first checked against the current entry's description. The lookup is
    ''' done by GetExplanation, and the result is passed to Form13 through global variables.
    ''' </summary>
    Public Sub mnexplain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnexplain.Click

        Me.Cursor = Cursors.WaitCursor

        Dim search_for As String
        Dim result As String
        Dim break_pos As Short
        Dim forward As String
        Dim templeft As Integer
        Dim tempsearch As String
        Dim texttypeselect As String
        Dim short1 As Short

        ' Resets gcurkeyword before the new lookup starts.
        gcurkeyword = ""

        nl = Chr(13) & Chr(10)

        search_for = Text1.SelectedText
        search_for = Trim(search_for)
        ' Holds the search term in globalsavetemp1 only until it is cleared, with the other two
        ' globals, before the lookup.
        globalsavetemp1 = search_for
        ' An empty or all-blank selection stops here with instructions, and the cursor is restored
        ' before leaving.
        If search_for = "" Then
            MsgBox("First mark a word or phrase by placing mouse pointer before word, then while holding the left mouse button drag the mouse pointer to the end, then select this option. Note that if the dictionary is not already loaded then it will be loaded first which takes a bit of time prior.")
            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        ' A term of four characters or fewer is searched for in parentheses within
        ' illdesc(patternpointer). A parenthesised match suggests a meaning defined inside this
        ' entry, so the user may stop before the general lookup.
        If Len(search_for) <= 4 Then
            tempsearch = "(" & search_for & ")"

            ' InStr gives the 1-based position of the match, or 0 when absent, so only a found
            ' term leads to the confirmation.
            templeft = InStr(illdesc(patternpointer), tempsearch)
            If templeft > 0 Then
                ' Builds a 60-character excerpt that starts 50 characters before the match. A
                ' match at 120 gives a start of 70 and covers characters 70 to 129, which includes
                ' the term. A match at 30 starts the excerpt at 1 instead of going negative.
                If templeft > 50 Then
                    templeft = templeft - 50
                Else
                    templeft = 1
                End If
                forward = Mid(illdesc(patternpointer), templeft, 60)
                forward = TranslateDescription(forward)
                ' Cancel ends the command and restores the cursor. OK continues to the lookup.
                If MsgBox(tempsearch & " found in this entry in such a way as to suggest this may be valid for this entry only. The actual phrase found: ..." & forward & "....  Continue search for an explantion in the dictionary and other knowledge pools or cancel?", MsgBoxStyle.OkCancel, ggeneraltitle) = MsgBoxResult.Cancel Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
        End If

        globalsavetemp1 = ""
        globalsavetemp2 = ""
        globalsavetemp3 = ""

        texttypeselect = ""

        Me.Cursor = Cursors.WaitCursor

        ' texttypeselect is set to "" above, so short1 stays 0 when passed to GetExplanation.
        short1 = 0
        If texttypeselect = "Symptoms/Signs" Then
            short1 = 1
        End If

        result = GetExplanation(short1, search_for)

        ' An empty result means nothing was found. The user is told so and no form is opened.
        If result = "" Then
            MsgBox("No explanation found")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        globalsavetemp1 = ""
        ' gactualterm is read only after GetExplanation returns. Its uppercase form becomes the
        ' title value in globalsavetemp2.
        globalsavetemp2 = UCase(gactualterm)
        ' Drops everything from the first "USEPICTURE(" onward. For "abc USEPICTURE(x)", break_pos
        ' is 5 and Mid keeps the first 4 characters, "abc ".
        break_pos = InStr(1, result, "USEPICTURE(")
        If break_pos > 0 Then result = Mid(result, 1, break_pos - 1)
        globalsavetemp3 = result
        ' globalsavetemp3 and gform9help are set before Form13.Show, so they already hold these
        ' values when the form opens.
        gform9help = 1
        Form13.Show()

        Me.Cursor = Cursors.Default
    End Sub
	
	''' <summary>
	''' Clears and refills List1 with the eye tests. The single spelling choice uses If/Else, so
	''' exactly one form of the colour vision entry is added.
	''' </summary>
	Public Sub mnEye_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnEye.Click
        List1.Items.Clear()
        Text3.Text = "Eye"
        List1.Items.Add("Amsler grid test")
        If gusaversion = 0 Then
            List1.Items.Add("Colour vision tests")
        Else
            List1.Items.Add("Color vision tests")
        End If
        List1.Items.Add("Computer tomography")
        List1.Items.Add("Corneal topography")
        List1.Items.Add("Electophysiologic eye testing")
        List1.Items.Add("Endothelial photography")
        List1.Items.Add("Exophthalmometry")
        List1.Items.Add("Fluorescein angiography")
        List1.Items.Add("Ophthalmoscopy")
        List1.Items.Add("Refraction")
        List1.Items.Add("Schirmer test")
        List1.Items.Add("Slit-lamp examination")
        List1.Items.Add("Tanometry")
        List1.Items.Add("Ultrasound")
        List1.Items.Add("Visual acuity")
        List1.Items.Add("Visual fields")
        List1.Items.Add("X-ray")
    End Sub
End Class
