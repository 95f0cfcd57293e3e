' Menu handlers for the Databank form, in two groups that share the form's controls and global
' state. The reference handlers rewrite the Text3 title and either fill Text1 with a drug reaction
' listing (psychiatric, renal, respiratory) or refill List1 with test names for a body system. In
' those handlers, gusaversion picks British (0) or American (1) spellings. The record handlers
' work on the slot gcurrentrecord in gbigonetitle and in the array of whichever database
' gdatabankdatabasename names; they set gpatrecsupdated and end by rebuilding List1 through
' BuildList1. The Rules handler calls SaveToFile before switching gdatabankdatabasename to
' "rules", then reopens the records and resets the view.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Partial Friend Class Databank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole psychiatric page in Text1. First it writes an index of the nine category
    ''' names, one per line. Then it repeats each name in upper case as a section heading, followed
    ''' by the drugs in that section. Each line is appended with Text1.Text = Text1.Text &amp; ...,
    ''' so the control's text is rebuilt and reassigned once per entry.
    ''' </summary>
    Sub mnpsych_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnpsych.Click
        ' The wait cursor stays on while the text is built and is put back to Default only as the
        ' last step of the handler.
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' nl is a form-level value, not a local. Every text-building handler sets it to vbCrLf
        ' before using it as its line separator.
        nl = vbCrLf

        ' Text3 gets the page title. The first Text1 assignment has no "Text1.Text &" prefix, so
        ' it replaces whatever page was shown before instead of adding to it.
        Text3.Text = "Psychiatric Disorders"
        Text1.Text = "Confusion"
        Text1.Text = Text1.Text & nl & "Depression"
        Text1.Text = Text1.Text & nl & "Drowsiness"
        Text1.Text = Text1.Text & nl & "Hallucinations"
        Text1.Text = Text1.Text & nl & "Excited Reaction/Mania"
        Text1.Text = Text1.Text & nl & "Hypersexuality"
        Text1.Text = Text1.Text & nl & "Sleep Disturbances"
        Text1.Text = Text1.Text & nl & "Memory Loss"
        Text1.Text = Text1.Text & nl & "Schizophrenia or Paranoid Reactions"

        ' Each section heading is preceded by nl & nl, which leaves a blank line after the
        ' previous section. The first entry under it also starts with nl & nl, so a blank line
        ' separates the heading from its list. For example, "Confusion" appears once in the index
        ' and once here as "CONFUSION".
        Text1.Text = Text1.Text & nl & nl & UCase("Confusion")
        Text1.Text = Text1.Text & nl & nl & "Amantadine"
        Text1.Text = Text1.Text & nl & "Aminophylline"
        Text1.Text = Text1.Text & nl & "Anticholinergics"
        Text1.Text = Text1.Text & nl & "Antidepressants"
        Text1.Text = Text1.Text & nl & "Bromides"
        Text1.Text = Text1.Text & nl & "Cimetidine"
        Text1.Text = Text1.Text & nl & "Digitalis"
        Text1.Text = Text1.Text & nl & "Glucocorticoids"
        Text1.Text = Text1.Text & nl & "Isoniazid"
        Text1.Text = Text1.Text & nl & "Levodopa"
        Text1.Text = Text1.Text & nl & "Methyldopa"
        Text1.Text = Text1.Text & nl & "Penicillins"
        Text1.Text = Text1.Text & nl & "Phenothiazines"
        Text1.Text = Text1.Text & nl & "Ranitidine"
        Text1.Text = Text1.Text & nl & "Sedatives and hypnotics"
        Text1.Text = Text1.Text & nl & "Vigabatrin"

        Text1.Text = Text1.Text & nl & nl & UCase("Depression")
        Text1.Text = Text1.Text & nl & nl & "Amphetamine withdrawal"
        Text1.Text = Text1.Text & nl & "Beta blockers"
        Text1.Text = Text1.Text & nl & "Centrally acting antihypertensives (reserpine, methyldopa, clonidine)"
        Text1.Text = Text1.Text & nl & "Glucocorticoids"
        Text1.Text = Text1.Text & nl & "Levodopa"

        Text1.Text = Text1.Text & nl & nl & UCase("Drowsiness")
        Text1.Text = Text1.Text & nl & nl & "Antihistamines"
        Text1.Text = Text1.Text & nl & "Anxiolytic drugs"
        Text1.Text = Text1.Text & nl & "Clonidine"
        Text1.Text = Text1.Text & nl & "Major tranquilizers"
        Text1.Text = Text1.Text & nl & "Methyldopa"
        Text1.Text = Text1.Text & nl & "Reserpine"
        Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"

        Text1.Text = Text1.Text & nl & nl & UCase("Hallucinations")
        Text1.Text = Text1.Text & nl & nl & "Amantadine"
        Text1.Text = Text1.Text & nl & "Beta blockers"
        Text1.Text = Text1.Text & nl & "Levodopa"
        Text1.Text = Text1.Text & nl & "Meperidine"
        Text1.Text = Text1.Text & nl & "Narcotics"
        Text1.Text = Text1.Text & nl & "Pentazocine"
        Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"

        Text1.Text = Text1.Text & nl & nl & UCase("Excited Reaction/Mania")
        Text1.Text = Text1.Text & nl & nl & "Glucocorticoids"
        Text1.Text = Text1.Text & nl & "Levodopa"
        Text1.Text = Text1.Text & nl & "MAO inhibitors"
        Text1.Text = Text1.Text & nl & "Sympathomimetics"
        Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"

        Text1.Text = Text1.Text & nl & nl & UCase("Hypersexuality")
        ' This entry is joined with a single nl, so "Antiparkinsonian agents" sits directly under
        ' the HYPERSEXUALITY heading with no blank line, unlike the other sections.
        Text1.Text = Text1.Text & nl & "Antiparkinsonian agents"

        Text1.Text = Text1.Text & nl & nl & UCase("Sleep Disturbances")
        Text1.Text = Text1.Text & nl & nl & "Anorexiants"
        Text1.Text = Text1.Text & nl & "Levodopa"
        Text1.Text = Text1.Text & nl & "Monoamine oxidase inhibitors"
        Text1.Text = Text1.Text & nl & "Sympathomimetics"

        Text1.Text = Text1.Text & nl & nl & UCase("Memory Loss")
        Text1.Text = Text1.Text & nl & nl & "Triazolam"

        Text1.Text = Text1.Text & nl & nl & UCase("Schizophrenia or Paranoid Reactions")
        Text1.Text = Text1.Text & nl & nl & "Amphetamines"
        Text1.Text = Text1.Text & nl & "Bromides"
        Text1.Text = Text1.Text & nl & "Glucocorticoids"
        Text1.Text = Text1.Text & nl & "Levodopa"
        Text1.Text = Text1.Text & nl & "Lysergic acid"
        Text1.Text = Text1.Text & nl & "Monoamine oxidase inhibitors"
        Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"

        Cursor = System.Windows.Forms.Cursors.Default


    End Sub

    ''' <summary>
    ''' Removes the selected record by marking it, not deleting it. The title slot and the slot at
    ''' the same index in the open database's own array are both overwritten with "0", so record
    ''' numbers of the other entries do not shift. A gcurrentrecord of 0 means nothing is selected.
    ''' </summary>
    Public Sub mnRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRemove.Click
        If gcurrentrecord = 0 Then
            MsgBox("No record has been selected")
            Exit Sub
        End If
        ' With Option Strict Off, the string from CStr can be compared with vbCancel. Choosing
        ' Cancel exits before any array or flag has been touched.
        If CStr(MsgBox("Confirm remove request", MsgBoxStyle.OkCancel, ggeneraltitle)) = vbCancel Then
            Exit Sub
        End If
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' gbigonetitle and the per-database arrays are indexed by the same record number. That is
        ' why one index marks both.
        gbigonetitle(gcurrentrecord) = "0"
        ' Flags that the record set has changed since it was loaded.
        gpatrecsupdated = 1
        ' Only the branch whose name matches gdatabankdatabasename runs. If the name matches none
        ' of these six, only the gbigonetitle slot is marked.
        If gdatabankdatabasename = "helpfile" Then
            ghelprecords(gcurrentrecord) = "0"
        End If
        If gdatabankdatabasename = "dictionary" Then
            meddefs1(gcurrentrecord) = "0"
        End If
        If gdatabankdatabasename = "procedures" Then
            DiagnosisFile(gcurrentrecord) = "0"
            'Needed because rebuild of List2 takes place automatically when another record is selected
            ReloadProcedures()
        End If
        If gdatabankdatabasename = "drugs" Then
            MedicationFile(gcurrentrecord) = "0"
        End If
        If gdatabankdatabasename = "selectionlist" Then
            symptomsarray(gcurrentrecord) = "0"
        End If
        If gdatabankdatabasename = "rules" Then
            DecisionLaws(gcurrentrecord) = "0"
        End If
        ' Setting this to 0 before BuildList1 means the rebuilt list has no selection. A second
        ' click on Remove then stops at the "No record has been selected" guard.
        gcurrentrecord = 0
        BuildList1()
        ' gmessageboxshown is raised only for the time the "Removed" dialog is open, then lowered
        ' again.
        gmessageboxshown = True
        MsgBox("Removed")
        gmessageboxshown = False
        ' Nothing is selected after removal, so the fields are emptied and both arrow pictures and
        ' PictureBox1 are hidden.
        ClearFields()
        PictureArrowLeft.Visible = False
        PictureArrowRight.Visible = False
        PictureBox1.Visible = False
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the renal page the same way as the psychiatric one: first an index of categories,
    ''' then uppercase sections with drug lists. Where gusaversion is 0 it writes "Haemorrhage", and
    ''' where it is 1 it writes "Hemorrhage". Any other value skips those lines entirely.
    ''' </summary>
    Sub mnrenal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnrenal.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        nl = vbCrLf
        Text3.Text = "Renal Manifestations"

        Text1.Text = "Bladder Dysfunction/Incontinence/Calculi"
        ' Only one of each pair of gusaversion lines can fire, because both test the same value
        ' for 0 and 1.
        If gusaversion = 0 Then Text1.Text = Text1.Text & nl & "Haemorrhage Cystitis/Interstitial Nephritis"
        If gusaversion = 1 Then Text1.Text = Text1.Text & nl & "Hemorrhage Cystitis/Interstitial Nephritis"
        Text1.Text = Text1.Text & nl & "Nephropathies or Nephrotic Syndrome"
        Text1.Text = Text1.Text & nl & "Obstructive Uropathy (extrarenal/intrarenal)"
        Text1.Text = Text1.Text & nl & "Renal Dysfunction"
        Text1.Text = Text1.Text & nl & "Renal Tubular Acidosis"
        Text1.Text = Text1.Text & nl & "Tubular Necrosis"
        ' The first section heading follows the index directly. Inside it, the two subheadings
        ' below split the entries into bladder dysfunction and calculi drugs.
        Text1.Text = Text1.Text & nl & nl & UCase("Bladder Dysfunction/Incontinence/Calculi")

        Text1.Text = Text1.Text & nl & nl & "BLADDER DYSFUNCTION/INCONTINENCE"
        Text1.Text = Text1.Text & nl & nl & "Anticholinergics"
        Text1.Text = Text1.Text & nl & "Disopyramide"
        Text1.Text = Text1.Text & nl & "Monoamine oxidase inhibitors"
        Text1.Text = Text1.Text & nl & "Prazosin"
        Text1.Text = Text1.Text & nl & "Terazosin"
        Text1.Text = Text1.Text & nl & "Tricyclic antidepressants"
        Text1.Text = Text1.Text & nl & nl & "CALCULI"
        Text1.Text = Text1.Text & nl & nl & "Acetazolamide"
        Text1.Text = Text1.Text & nl & "Vitamin D"

        ' This section heading is written in the body but has no line in the index at the top of
        ' the page.
        Text1.Text = Text1.Text & nl & nl & UCase("Concentrating Defect with Polyuria (or nephrogenic diabetes)")
        Text1.Text = Text1.Text & nl & nl & "Demeclocycline"
        Text1.Text = Text1.Text & nl & "Lithium"
        Text1.Text = Text1.Text & nl & "Methoxyflurane"
        Text1.Text = Text1.Text & nl & "Vitamin D"

        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Haemorrhage Cystitis/Interstitial Nephritis")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Hemorrhage Cystitis/Interstitial Nephritis")
        End If

        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & nl & "HAEMORRHAGE CYSTITIS"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & "HEMORRHAGE CYSTITIS"
        End If
        Text1.Text = Text1.Text & nl & nl & "Cyclophosphamide"

        Text1.Text = Text1.Text & nl & nl & "INTERSTITIAL NEPHRITIS"
        ' Appends a line holding a single space. The next entry adds nl & nl, so there is extra
        ' vertical space before the drug list.
        Text1.Text = Text1.Text & nl & " "

        Text1.Text = Text1.Text & nl & nl & "Cephalosporins"
        Text1.Text = Text1.Text & nl & "Ciprofloxacin"
        Text1.Text = Text1.Text & nl & "Allopurinol"
        Text1.Text = Text1.Text & nl & "Furosemide"
        Text1.Text = Text1.Text & nl & "NSAIDs"
        Text1.Text = Text1.Text & nl & "Penicillins especially methicillin"
        Text1.Text = Text1.Text & nl & "Phenindione"
        Text1.Text = Text1.Text & nl & "Rifampin"
        Text1.Text = Text1.Text & nl & "Sulfonamides"
        Text1.Text = Text1.Text & nl & "Thiazides"

        Text1.Text = Text1.Text & nl & nl & UCase("Nephropathies or Nephrotic Syndrome")
        ' Joined with a single nl, so the NEPHROPATHIES subheading sits directly under its section
        ' heading.
        Text1.Text = Text1.Text & nl & "NEPHROPATHIES"
        Text1.Text = Text1.Text & nl & nl & "Analgesics (eg. phenacetin)"
        Text1.Text = Text1.Text & nl & " "
        Text1.Text = Text1.Text & nl & "NEPHROTIC SYNDROME"
        Text1.Text = Text1.Text & nl & nl & "Captopril"
        Text1.Text = Text1.Text & nl & "Gold salts"
        Text1.Text = Text1.Text & nl & "Ketoprofen"
        Text1.Text = Text1.Text & nl & "Penicillamine"
        Text1.Text = Text1.Text & nl & "Phenidione"
        Text1.Text = Text1.Text & nl & "Probenecid"

        Text1.Text = Text1.Text & nl & nl & UCase("Obstructive Uropathy (extrarenal/intrarenal)")
        Text1.Text = Text1.Text & nl & nl & "OBSTRUCTIVE UROPATHY"
        ' Obstructive uropathy has two levels of subheading, EXTRARENAL and INTRARENAL. Each is
        ' separated by nl & nl like the drug lists.
        Text1.Text = Text1.Text & nl & nl & "EXTRARENAL"
        Text1.Text = Text1.Text & nl & nl & "Methysergide"
        Text1.Text = Text1.Text & nl & nl & "INTRARENAL"
        Text1.Text = Text1.Text & nl & nl & "Acyclovir"
        Text1.Text = Text1.Text & nl & "Cytotoxic agents"
        Text1.Text = Text1.Text & nl & "Methotrexate"
        Text1.Text = Text1.Text & nl & "Metyrosine"

        Text1.Text = Text1.Text & nl & nl & UCase("Renal Dysfunction")
        Text1.Text = Text1.Text & nl & nl & "ACE inhibitors"
        Text1.Text = Text1.Text & nl & "Cyclosporine"
        Text1.Text = Text1.Text & nl & "NSAIDs"
        Text1.Text = Text1.Text & nl & "Pentamidine"
        Text1.Text = Text1.Text & nl & "Triamterene"

        Text1.Text = Text1.Text & nl & nl & UCase("Renal Tubular Acidosis")
        Text1.Text = Text1.Text & nl & nl & "Acetazolamide"
        Text1.Text = Text1.Text & nl & "Amphotericin B"
        Text1.Text = Text1.Text & nl & "Degraded tetracycline"

        Text1.Text = Text1.Text & nl & nl & UCase("Tubular Necrosis")
        Text1.Text = Text1.Text & nl & nl & "Aminoglycosides"
        Text1.Text = Text1.Text & nl & "Amphotericin B"
        Text1.Text = Text1.Text & nl & "Cephaloridine"
        Text1.Text = Text1.Text & nl & "Colistin"
        Text1.Text = Text1.Text & nl & "Cyclosporine"
        Text1.Text = Text1.Text & nl & "Intravenous immune globulin"
        Text1.Text = Text1.Text & nl & "Methoxyflurane"
        Text1.Text = Text1.Text & nl & "Polymyxins"
        Text1.Text = Text1.Text & nl & "Radioiodinated contrast medium"
        Text1.Text = Text1.Text & nl & "Sulfonamides"
        Text1.Text = Text1.Text & nl & "Tetracyclines"
        Cursor = System.Windows.Forms.Cursors.Default


    End Sub

    ''' <summary>
    ''' Saves the edited fields under the name in Text3. First it rejects an empty name. Then it
    ''' scans gbigonetitle from index 1 onward and compares each title with Text3 in upper case, so
    ''' "Rules A" and "rules a" count as the same name. Slot 0 is not checked. The scan stops at the
    ''' first empty title or at the first match.
    ''' </summary>
    Public Sub mnRenameSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRenameSave.Click
        If Text3.Text = "" Then
            MsgBox("Entry must have a name")
            Exit Sub
        End If
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' i is a Short, so the scan counts through record numbers from 1 within that type's range.
        Dim i As Short
        Dim twice As Boolean
        twice = False
        i = 1
        ' Removed records hold "0", not an empty string. The scan therefore continues past them
        ' and stops only at a truly empty slot. The current record's own title is also in the
        ' scan, so keeping its existing name counts as a match.
        Do While gbigonetitle(i) <> "" And Not twice
            If UCase(gbigonetitle(i)) = UCase(Text3.Text) Then
                twice = True
            End If
            i = i + 1
        Loop

        ' On a duplicate, only the message is shown. No field, array or flag changes, and the
        ' cursor is restored at the end of the handler.
        If twice = True Then
            MsgBox("Entry by the same name already exists")
        End If

        If twice = False Then
            ' Writes into the existing slot gcurrentrecord, so a rename keeps the record number
            ' and never adds an entry. The record goes into the open database's own array only.
            gbigonedata(gcurrentrecord) = CombineFields()
            ' gbigonedata is filled first and StoreInOpenDatabase is called next. The title slot
            ' is overwritten only after both, using the same gcurrentrecord.
            StoreInOpenDatabase()
            gbigonetitle(gcurrentrecord) = Text3.Text
            ' Marks the record set as changed, the same flag Remove sets.
            gpatrecsupdated = 1
            gmessageboxshown = True
            MsgBox("Renamed")
            gmessageboxshown = False
            'Needed because the title of the associated plan template must also be renamed
            If gdatabankdatabasename = "procedures" Then
                ReloadProcedures()
            End If
            ' Rebuilt last, so List1 shows the new title.
            BuildList1()
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Replaces List1 with the female reproduction tests in a fixed order. gusaversion chooses
    ''' "Oestrogen" (0) or "Estrogen" (1). With any other value, neither spelling is added. Unlike
    ''' the text pages, this handler does not switch the cursor.
    ''' </summary>
    Sub mnRep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnrep.Click
        Text3.Text = "Female Reproduction"

        ' Clearing first stops repeated clicks from adding the same items again.
        List1.Items.Clear()

        List1.Items.Add("Amniocentesis")
        List1.Items.Add("Breast biopsy")
        List1.Items.Add("Cervical punch biopsy")
        List1.Items.Add("Colposcopy")
        If gusaversion = 0 Then
            List1.Items.Add("Oestrogen")
        End If
        If gusaversion = 1 Then
            List1.Items.Add("Estrogen")
        End If
        List1.Items.Add("Follicle stimulating hormone")
        List1.Items.Add("Hysterosalpingogram")
        List1.Items.Add("Laparoscopy")
        List1.Items.Add("Luteinizing hormone")
        List1.Items.Add("Mammogram")
        List1.Items.Add("Pap smear")
        List1.Items.Add("Pregnancy test")

    End Sub

    ''' <summary>
    ''' Same pattern as the female list, with no spelling variants, so the seven items are always
    ''' added.
    ''' </summary>
    Sub mnrepmale_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnrepmale.Click
        Text3.Text = "Male Reproduction"

        List1.Items.Clear()
        List1.Items.Add("Penile blood flow")
        List1.Items.Add("Penile injection test")
        List1.Items.Add("Prostate biopsy")
        List1.Items.Add("Semen analysis")
        List1.Items.Add("Sleep erection monitoring")
        List1.Items.Add("Testosterone")
        List1.Items.Add("Ultrasound")
    End Sub

    ''' <summary>
    ''' Builds the respiratory page: an index of five categories, then each category in upper case
    ''' with its drugs. The edema lines take their spelling from gusaversion in the same way as the
    ''' renal page.
    ''' </summary>
    Sub mnresp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnresp.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        nl = vbCrLf

        Text3.Text = "Respiratory Manifestations"
        Text1.Text = "Airway Obstruction (see also anaphylaxis)"
        Text1.Text = Text1.Text & nl & "Cough or Nasal Congestion"
        If gusaversion = 0 Then
            Text1.Text = Text1.Text & nl & "Pulmonary Oedema/Pulmonary Hypertension"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "Pulmonary Edema/Pulmonary Hypertension"
        End If
        Text1.Text = Text1.Text & nl & "Pulmonary Infiltrates"
        Text1.Text = Text1.Text & nl & "Respiratory Depression"
        Text1.Text = Text1.Text & nl & nl & UCase("Airway Obstruction (see also anaphylaxis)")
        Text1.Text = Text1.Text & nl & nl & "Adenosine"
        Text1.Text = Text1.Text & nl & "Beta blockers"
        Text1.Text = Text1.Text & nl & "Cephalosporins"
        Text1.Text = Text1.Text & nl & "Cholinergic drugs"
        Text1.Text = Text1.Text & nl & "NSAIDs (eg. aspirin, indomethacin"
        Text1.Text = Text1.Text & nl & "Penicillins"
        Text1.Text = Text1.Text & nl & "Pentazocine"
        Text1.Text = Text1.Text & nl & "Streptomycin"
        Text1.Text = Text1.Text & nl & "Tartrazine (drugs with a yellow dye)"

        Text1.Text = Text1.Text & nl & nl & UCase("Cough or Nasal Congestion")
        ' Cough and nasal congestion share one section, split by two subheadings. COUGH has a
        ' single entry.
        Text1.Text = Text1.Text & nl & nl & "COUGH"
        Text1.Text = Text1.Text & nl & nl & "ACE inhibitors"
        Text1.Text = Text1.Text & nl & nl & "NASAL CONGESTION"
        Text1.Text = Text1.Text & nl & nl & "Decongestant abuse"
        Text1.Text = Text1.Text & nl & "Guanethidine"
        Text1.Text = Text1.Text & nl & "Isoproterenol"
        Text1.Text = Text1.Text & nl & "Oral contraceptives"
        Text1.Text = Text1.Text & nl & "Reserpine"
        If gusaversion = 0 Then
            ' The heading text passed to UCase here ends with a ")" that the index line above does
            ' not have.
            Text1.Text = Text1.Text & nl & nl & UCase("Pulmonary Oedema/Pulmonary Hypertension)")
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & nl & UCase("Pulmonary Edema/Pulmonary Hypertension)")
        End If
        If gusaversion = 0 Then
            ' Joined with a single nl, so the edema subheading sits right under the section
            ' heading, while PULMONARY HYPERTENSION below gets a blank line before it.
            Text1.Text = Text1.Text & nl & "PULMONARY OEDEMA"
        End If
        If gusaversion = 1 Then
            Text1.Text = Text1.Text & nl & "PULMONARY EDEMA"
        End If
        Text1.Text = Text1.Text & nl & nl & "Contrast media"
        Text1.Text = Text1.Text & nl & "Heroin"
        Text1.Text = Text1.Text & nl & "Hydrochlorthiazide"
        Text1.Text = Text1.Text & nl & "Interleukin 2"
        Text1.Text = Text1.Text & nl & "Methadone"
        Text1.Text = Text1.Text & nl & "Propoxyphene"
        Text1.Text = Text1.Text & nl & nl & "PULMONARY HYPERTENSION"
        Text1.Text = Text1.Text & nl & nl & "Fenfluramine"

        Text1.Text = Text1.Text & nl & nl & UCase("Pulmonary Infiltrates")
        Text1.Text = Text1.Text & nl & nl & "Acyclovir"
        Text1.Text = Text1.Text & nl & "Amiodarone"
        Text1.Text = Text1.Text & nl & "Azothioprine"
        Text1.Text = Text1.Text & nl & "Bleomycin"
        Text1.Text = Text1.Text & nl & "Busulfan"
        Text1.Text = Text1.Text & nl & "Carmustine (BCNU)"
        Text1.Text = Text1.Text & nl & "Chlorambucil"
        Text1.Text = Text1.Text & nl & "Cyclophosphamide"
        Text1.Text = Text1.Text & nl & "Gold"
        Text1.Text = Text1.Text & nl & "Melphalan"
        Text1.Text = Text1.Text & nl & "Methotrexate"
        Text1.Text = Text1.Text & nl & "Methysergide"
        Text1.Text = Text1.Text & nl & "Mitomycin C"
        Text1.Text = Text1.Text & nl & "Nitrofurantoin"
        Text1.Text = Text1.Text & nl & "Procarbazine"
        Text1.Text = Text1.Text & nl & "Sulfonamides"

        Text1.Text = Text1.Text & nl & nl & UCase("Respiratory Depression")
        Text1.Text = Text1.Text & nl & nl & "Aminoglycosides"
        Text1.Text = Text1.Text & nl & "Hypnotics"
        Text1.Text = Text1.Text & nl & "Opiates"
        Text1.Text = Text1.Text & nl & "Polymyxins"
        Text1.Text = Text1.Text & nl & "Sedatives"
        Text1.Text = Text1.Text & nl & "Trimethaphan"
        Cursor = System.Windows.Forms.Cursors.Default


    End Sub

    ''' <summary>
    ''' Refills List1 with the lung tests. Clear runs first, so the items replace the previous list
    ''' rather than adding to it.
    ''' </summary>
    Sub mnrespsys_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnrespsys.Click
        Text3.Text = "Respiratory System (Lungs)"
        List1.Items.Clear()

        List1.Items.Add("Allergic lung antibodies")
        List1.Items.Add("Blood gas")
        List1.Items.Add("Bronchography")
        List1.Items.Add("Bronchoscopy")
        List1.Items.Add("Computed Tomography")
        List1.Items.Add("Lung scan")
        List1.Items.Add("Magnetic Resonance Imaging")
        List1.Items.Add("Pleural biopsy")
        List1.Items.Add("Pulmonary function tests")
        List1.Items.Add("Sputum culture")
        List1.Items.Add("Sputum induction")
        List1.Items.Add("Sweat tests")
        List1.Items.Add("Thoracentesis")
        List1.Items.Add("Tuberculin skin test")
        List1.Items.Add("X-ray")

    End Sub

    ''' <summary>
    ''' Switches the form to the rules database. SaveToFile runs first, while gdatabankdatabasename
    ''' still names the previous database. Only after that is the name set to "rules". OpenRecords,
    ''' ClearFields and SetHeaders then run in that order with the new name in place.
    ''' </summary>
    Sub mnRules_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRules.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        SaveToFile()
        ' Both cross-reference menu items are hidden while rules are shown.
        mnCrossRef.Visible = False
        mnCrossRef2.Visible = False
        gdatabankdatabasename = "rules"
        gdatabankhalfview = False
        OpenRecords()
        ClearFields()
        SetHeaders()
        Text = "Rules"
        ' gsavedatankcaption keeps a copy of the caption just set.
        gsavedatankcaption = Text
        ' gdatabankhalfview is assigned False both before OpenRecords and after SetHeaders.
        ' Whatever those calls leave in it, it is False when WindowSizeFull runs.
        gdatabankhalfview = False

        ' ToolStripMenuItem1 is disabled for the rules view, and the wait cursor is cleared only
        ' after the window has been resized.
        ToolStripMenuItem1.Enabled = False
        WindowSizeFull()
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

End Class
