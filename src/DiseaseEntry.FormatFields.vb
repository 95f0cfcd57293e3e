' Fills the disease-entry form from the record that MainModule1.gmaintmaincurptr points at, and
' lets the user pick a record from a list or quit. List1_SelectedIndexChanged finds the index of
' the chosen name in MainModule1.illness, stores it in the shared pointer and calls FormatFields.
' FormatFields reads two-character coded fields out of the translated element string and maps them
' onto checkboxes, text boxes and the incidence wording. It also copies the longer text sections
' into MainModule1 globals and colours each section label by whether that section has text.
Option Strict Off
Option Explicit On

Partial Public Class DiseaseEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every control and global for the current record; the pointer must be set before the
    ''' call, and each control is written only where its field is present or matches.
    ''' </summary>
    Private Sub FormatFields()
        ' Comparing with Nothing tests against the type's default, so the 0 that
        ' List1_SelectedIndexChanged leaves when no name matches ends the load here, before any
        ' control is cleared.
        If MainModule1.gmaintmaincurptr = Nothing Then
            Return
        End If
        ' The shared checkbox flag stays 1 for the whole load and is set back to 0 near the end,
        ' so every checkbox change made below happens while it is 1.
        MainModule1.checkbox = 1
        ClearFields()
        'Clear the Decision tree list
        ListBox1.Items.Clear()
        ' Disabled first and enabled again near the end only if Text4 holds a link, so a previous
        ' record's state does not carry over.
        GotoURLToolStripMenuItem.Enabled = False
        Dim xp, xyzp As Integer
        Dim lineip, tbd As String
        Dim tbdt As String
        Dim agerange1, sub1 As String
        ' tbd is the coded element record for this entry; every GetFieldValue call below pulls one
        ' field out of it by its two-character key.
        tbd = MainModule1.elements(MainModule1.gmaintmaincurptr)
        tbd = MainModule1.TranslateDescription(tbd)
        lineip = Me.GetFieldValue(tbd, "30")
        ' For most flag fields any non-empty value ticks the box; fields "33", "56", "57", "59",
        ' "17" and "18" instead need a specific letter.
        If lineip <> "" Then emergency.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "31")
        If lineip <> "" Then suddenonset.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "32")
        If lineip <> "" Then hospital.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "33")
        If lineip = "f" Then likelyfemale.CheckState = System.Windows.Forms.CheckState.Checked
        If lineip = "m" Then likelymale.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "35")
        If lineip <> "" Then trauma.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "36")
        If lineip <> "" Then bite.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "37")
        If lineip <> "" Then drugreaction.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "38")
        If lineip <> "" Then environment.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "40")
        If lineip <> "" Then pregnancy.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "50")
        If lineip <> "" Then baby.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "51")
        If lineip <> "" Then child.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "52")
        If lineip <> "" Then elderly.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "53")
        If lineip <> "" Then adolescent.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "54")
        ' In a single-line If, the statements after the colon belong to the If too, so both
        ' assignments run only when field "54" is present.
        If lineip <> "" Then Text4.Text = lineip : Text4.Text = MainModule1.FormatViewSingleSpace(Text4.Text, vbTab)
        lineip = Me.GetFieldValue(tbd, "56")
        ' Field "56" holds one onset letter, so at most one of the four onset boxes gets ticked;
        ' any other letter ticks none.
        If lineip = "A" Then acuteonset.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "56")
        If lineip = "I" Then insiduousonset.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "56")
        If lineip = "G" Then gradualonset.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "56")
        If lineip = "S" Then subacuteonset.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "57")
        If lineip = "C" Then chronic.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "59")
        If lineip = "Y" Then children.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "62")
        If lineip <> "" Then complicationsa.Text = lineip
        lineip = Me.GetFieldValue(tbd, "61")
        If lineip <> "" Then childbearingage.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "69")
        If lineip <> "" Then unlikely.Text = lineip
        lineip = Me.GetFieldValue(tbd, "67")
        ' Unlike the fields around it, field "67" is assigned even when empty, so adjustment
        ' always reflects the current record.
        adjustment.Text = lineip
        lineip = Me.GetFieldValue(tbd, "39")
        If lineip <> "" Then organlist.Text = lineip
        datemod.Text = Me.GetFieldValue(tbd, "02")
        category.Text = Me.GetFieldValue(tbd, "04")
        ' The category, key symptom and required lists are copied into globals as loaded here, so
        ' other code can compare them with later edits.
        gsavecategory = category.Text
        strong.Text = Me.GetFieldValue(tbd, "06")
        strong.Text = MainModule1.TranslateDiagCode(strong.Text)
        gkeysymptom1 = strong.Text
        requiredor.Text = Me.GetFieldValue(tbd, "65")
        gsaverequiredor = requiredor.Text
        requiredand.Text = Me.GetFieldValue(tbd, "64")
        gsaverequiredand = requiredand.Text
        ' The details for field "34" go only to a global, run through TranslateDescription and
        ' then tab formatting; they also decide the incidence label colour further down.
        MainModule1.gmaintincdetails = Me.GetFieldValue(tbd, "34")
        gmaintincdetails = TranslateDescription(gmaintincdetails)
        gmaintincdetails = MainModule1.FormatViewSingleSpace(gmaintincdetails, vbTab)
        acute.Text = Me.GetFieldValue(tbd, "13")
        acute.Text = MainModule1.TranslateDiagCode(acute.Text)
        advanced.Text = Me.GetFieldValue(tbd, "14")
        advanced.Text = MainModule1.TranslateDiagCode(advanced.Text)
        conclusivesymps.Text = Me.GetFieldValue(tbd, "15")
        conclusivesymps2.Text = Me.GetFieldValue(tbd, "58")
        conclusivelabs.Text = Me.GetFieldValue(tbd, "16")
        lineip = Me.GetFieldValue(tbd, "17")
        If lineip = "m" Then male.CheckState = System.Windows.Forms.CheckState.Checked
        If lineip = "f" Then female.CheckState = System.Windows.Forms.CheckState.Checked
        lineip = Me.GetFieldValue(tbd, "18")
        If lineip = "h" Then hiv.CheckState = System.Windows.Forms.CheckState.Checked
        ' Field "20" holds dot-prefixed one-letter markers anywhere in the string; each marker
        ' found adds its phrase with a leading comma.
        lineip = Me.GetFieldValue(tbd, "20")
        If lineip <> "" Then
            ' Phrases come out in the order of these tests, not the order in the field: ".E.C"
            ' gives ",child,elderly".
            tbdt = ""
            xp = InStr(lineip, ".C")
            If xp > 0 Then tbdt = tbdt & ",child"
            xp = InStr(lineip, ".B")
            If xp > 0 Then tbdt = tbdt & ",baby"
            xp = InStr(lineip, ".N")
            If xp > 0 Then tbdt = tbdt & ",neonate"
            xp = InStr(lineip, ".E")
            If xp > 0 Then tbdt = tbdt & ",elderly"
            xp = InStr(lineip, ".P")
            If xp > 0 Then tbdt = tbdt & ",pregnant"
            xp = InStr(lineip, ".I")
            If xp > 0 Then tbdt = tbdt & ",reduced immunity"
            xp = InStr(lineip, ".D")
            If xp > 0 Then tbdt = tbdt & ",diabetes"
            xp = InStr(lineip, ".X")
            If xp > 0 Then tbdt = tbdt & ",postmenopause"
            xp = InStr(lineip, ".L")
            If xp > 0 Then tbdt = tbdt & ",adolescent"
            xp = InStr(lineip, ".K")
            If xp > 0 Then tbdt = tbdt & ",dialysis"
            xp = InStr(lineip, ".A")
            If xp > 0 Then tbdt = tbdt & ",alcohol related"
            xp = InStr(lineip, ".F")
            If xp > 0 Then tbdt = tbdt & ",postpartum"
            xp = InStr(lineip, ".Q")
            If xp > 0 Then tbdt = tbdt & ",paraplegic"
            xp = InStr(lineip, ".H")
            If xp > 0 Then tbdt = tbdt & ",chemotherapy"
            xp = InStr(lineip, ".R")
            If xp > 0 Then tbdt = tbdt & ",radiation therapy"
            xp = InStr(lineip, ".S")
            If xp > 0 Then tbdt = tbdt & ",post surgey"
            xp = InStr(lineip, ".M")
            If xp > 0 Then tbdt = tbdt & ",nursing mother"
            xp = InStr(lineip, ".U")
            If xp > 0 Then tbdt = tbdt & ",drug user"
            xp = InStr(lineip, ".Y")
            If xp > 0 Then tbdt = tbdt & ",young adult"
            xp = InStr(lineip, ".V")
            If xp > 0 Then tbdt = tbdt & ",history of miscarriage"
            xp = InStr(lineip, ".W")
            If xp > 0 Then tbdt = tbdt & ",menopausal"
            xp = InStr(lineip, ".J")
            If xp > 0 Then tbdt = tbdt & ",epilepsy"
            xp = InStr(lineip, ".G")
            If xp > 0 Then tbdt = tbdt & ",cancer"
            xp = InStr(lineip, ".T")
            If xp > 0 Then tbdt = tbdt & ",obese patient"
            ' Dropping the first character removes the leading comma, so ",child,elderly" becomes
            ' "child,elderly"; if no marker matched, tbdt stays empty.
            tbdt = Mid(tbdt, 2, 32000)
            gsaverelevant = tbdt

            especiallyrelevant.Text = tbdt
        End If
        ' Fields "01" and "19" each hold an age range written as "from to to".
        agerange1 = Me.GetFieldValue(tbd, "01")
        sub1 = Me.GetFieldValue(tbd, "19")
        If agerange1 <> "" Then
            ' For "20 to 45", InStr returns 3, so the from box gets "20" and the to box gets the
            ' text from position 7, "45". A range without " to " leaves both boxes untouched.
            xyzp = InStr(agerange1, " to ")
            If xyzp > 0 Then
                agefrom1.Text = Mid(agerange1, 1, xyzp - 1)
                ageto1.Text = Mid(agerange1, xyzp + 4, 3200)
                agefrom1.Text = Trim(agefrom1.Text)
                ageto1.Text = Trim(ageto1.Text)
            End If
        End If
        If sub1 <> "" Then
            xyzp = InStr(sub1, " to ")
            If xyzp > 0 Then
                agefrom2.Text = Mid(sub1, 1, xyzp - 1)
                ageto2.Text = Mid(sub1, xyzp + 4, 3200)
                agefrom2.Text = Trim(agefrom2.Text)
                ageto2.Text = Trim(ageto2.Text)
            End If
        End If
        countryarea.Text = Me.GetFieldValue(tbd, "21")
        ' Field "22" may hold a letter code, a number from 1 to 16 or an older wording; the tests
        ' below rewrite each into a band phrase.
        incidence.Text = Me.GetFieldValue(tbd, "22")
        ' No replacement phrase matches a later test, so the chain works as a lookup table, and a
        ' value not listed is shown as stored.
        If incidence.Text = "C" Then incidence.Text = "1 or less in 20"
        If incidence.Text = "R" Then incidence.Text = "1 or less in 150"
        If incidence.Text = "V" Then incidence.Text = "1 or less in 1,000"
        If incidence.Text = "E" Then incidence.Text = "1 or less in 15,000"
        If incidence.Text = "X" Then incidence.Text = "1 or less in 150,000"
        If incidence.Text = "W" Then incidence.Text = "> 150,000"
        If incidence.Text = "1 or less in a million" Then incidence.Text = "> 150,000"
        If incidence.Text = "1" Then incidence.Text = "1 or less in 20"
        If incidence.Text = "2" Then incidence.Text = "1 or less in 20"
        If incidence.Text = "3" Then incidence.Text = "1 or less in 150"
        If incidence.Text = "4" Then incidence.Text = "1 or less in 1,000"
        If incidence.Text = "5" Then incidence.Text = "1 or less in 1,000"
        If incidence.Text = "6" Then incidence.Text = "1 or less in 15,000"
        If incidence.Text = "7" Then incidence.Text = "1 or less in 15,000"
        If incidence.Text = "8" Then incidence.Text = "1 or less in 150,000"
        If incidence.Text = "9" Then incidence.Text = "> 150,000"
        If incidence.Text = "10" Then incidence.Text = "> 150,000"
        If incidence.Text = "11" Then incidence.Text = "> 150,000"
        If incidence.Text = "12" Then incidence.Text = "> 150,000"
        If incidence.Text = "13" Then incidence.Text = "> 150,000"
        If incidence.Text = "14" Then incidence.Text = "> 150,000"
        If incidence.Text = "15" Then incidence.Text = "> 150,000"
        If incidence.Text = "16" Then incidence.Text = "> 150,000"

        mutuallyexclusive.Text = Me.GetFieldValue(tbd, "23")

        ' Field "25" is a comma-separated list of pictures; only its first entry, trimmed, goes
        ' into gshowpicture. For "a.jpg, b.jpg" that is "a.jpg".
        images.Text = Me.GetFieldValue(tbd, "25")
        gpicturestring = images.Text
        If images.Text <> "" Then
            ' The picture button is enabled only when a list is present; nothing here disables it
            ' for an empty list.
            Command8.Enabled = True
            gshowpicture = gpicturestring
            xp = InStr(gpicturestring, ",")
            If xp > 0 Then
                gshowpicture = Mid(gshowpicture, 1, xp - 1)
            End If
            gshowpicture = Trim(gshowpicture)
        End If
        ' The name and the long text sections come from parallel MainModule1 arrays indexed by the
        ' same pointer, not from tbd.
        entryname.Text = MainModule1.TranslateDescription(MainModule1.illness(MainModule1.gmaintmaincurptr))
        MainModule1.gmaintilldesc = MainModule1.TranslateDescription(MainModule1.illdesc(MainModule1.gmaintmaincurptr))
        MainModule1.gmaintilldesc = MainModule1.FormatViewSingleSpace(MainModule1.gmaintilldesc, vbTab)
        ' The pattern and the typical text (field "26") go through TranslateDiagCode; the other
        ' sections get tab-based single-space formatting instead.
        MainModule1.gmaintillpat = MainModule1.TranslateDescription(MainModule1.patterns(MainModule1.gmaintmaincurptr))
        MainModule1.gmaintillpat = MainModule1.TranslateDiagCode(MainModule1.gmaintillpat)
        MainModule1.gmaintilldiag = MainModule1.TranslateDescription(MainModule1.diagnosis(MainModule1.gmaintmaincurptr))
        MainModule1.gmaintilldiag = MainModule1.FormatViewSingleSpace(MainModule1.gmaintilldiag, vbTab)
        MainModule1.gmaintilltreat = MainModule1.TranslateDescription(MainModule1.treatment(MainModule1.gmaintmaincurptr))
        MainModule1.gmaintilltreat = MainModule1.FormatViewSingleSpace(MainModule1.gmaintilltreat, vbTab)
        MainModule1.gmaintillarticles = MainModule1.TranslateDescription(MainModule1.articles(MainModule1.gmaintmaincurptr))
        MainModule1.gmaintillarticles = MainModule1.FormatViewSingleSpace(MainModule1.gmaintillarticles, vbTab)
        MainModule1.gmaintilldrugs = MainModule1.TranslateDescription(MainModule1.medication(MainModule1.gmaintmaincurptr))
        MainModule1.gmaintilldrugs = MainModule1.FormatViewSingleSpace(MainModule1.gmaintilldrugs, vbTab)
        MainModule1.gmaintillcauses = MainModule1.TranslateDescription(MainModule1.commoncauses(MainModule1.gmaintmaincurptr))
        MainModule1.gmaintillcauses = MainModule1.FormatViewSingleSpace(MainModule1.gmaintillcauses, vbTab)
        ' The incidence global takes field "22" as stored, before the band wording applied to the
        ' incidence box above.
        MainModule1.gmaintincidence = MainModule1.TranslateDescription(Me.GetFieldValue(tbd, "22"))
        MainModule1.gmaintsynonyms = MainModule1.TranslateDescription(Me.GetFieldValue(tbd, "24"))
        MainModule1.gmaintsynonyms = MainModule1.FormatViewSingleSpace(MainModule1.gmaintsynonyms, vbTab)
        MainModule1.gmainttypical = MainModule1.TranslateDescription(Me.GetFieldValue(tbd, "26"))
        MainModule1.gmainttypical = MainModule1.TranslateDiagCode(MainModule1.gmainttypical)
        MainModule1.gmaintdifferential = MainModule1.TranslateDescription(Me.GetFieldValue(tbd, "27"))
        MainModule1.gmaintdifferential = MainModule1.FormatViewSingleSpace(MainModule1.gmaintdifferential, vbTab)
        MainModule1.gmaintlegals = MainModule1.TranslateDescription(Me.GetFieldValue(tbd, "28"))
        MainModule1.gmaintlegals = MainModule1.FormatViewSingleSpace(MainModule1.gmaintlegals, vbTab)

        ' Each section label gets one colour when its global has text and another when it is
        ' empty, so the user can see which sections are filled in.
        If gmaintilldesc <> "" Then
            labdescription.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labdescription.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintillpat <> "" Then
            labpattern.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labpattern.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintdifferential <> "" Then
            labdifferential.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labdifferential.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmainttypical <> "" Then
            labtypical.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labtypical.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintsynonyms <> "" Then
            labsynonyms.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labsynonyms.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintillcauses <> "" Then
            labcauses.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labcauses.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintillarticles <> "" Then
            labarticles.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labarticles.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintlegals <> "" Then
            lablegal.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            lablegal.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintilldrugs <> "" Then
            labdrugs.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labdrugs.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gmaintincdetails <> "" Then
            labincidence.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labincidence.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintilldiag <> "" Then
            labdiagnosis.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labdiagnosis.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If
        If gmaintilltreat <> "" Then
            labtreatment.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            labtreatment.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        Dim kfj As String

        ' kfj joins the typical text and the pattern with a comma when both exist; otherwise it is
        ' whichever one is non-empty, or "" when both are empty.
        kfj = ""
        If gmainttypical <> "" Then kfj = gmainttypical
        If gmainttypical <> "" And gmaintillpat <> "" Then kfj = gmainttypical & "," & gmaintillpat
        If gmainttypical = "" And gmaintillpat <> "" Then kfj = gmaintillpat
        Dim hjk As String
        ' The joined text has line breaks removed by RemoveCRLF and is then passed through
        ' ParseUsingComma.
        hjk = ParseUsingComma(RemoveCRLF(kfj))

        Dim keysymptom As String
        keysymptom = strong.Text
        strong.Text = keysymptom
        checkbox = 0
        ' Uppercasing first makes the search for "HTTP" case-insensitive, so "http" or "Http" in
        ' Text4 also turn on the link menu.
        xp = InStr(UCase(Text4.Text), "HTTP")
        If xp > 0 Then GotoURLToolStripMenuItem.Enabled = True
        ' The description label's click handler is called directly with the label as sender, so it
        ' runs after the record's globals have all been loaded.
        Dim eventSender As System.Object = labdescription
        Dim eventArgs As System.EventArgs = New EventArgs()
        labdescription_Click(eventSender, eventArgs)
        ' Text1 is set to the description after that click handler has run.
        Text1.Text = MainModule1.gmaintilldesc
    End Sub
    ''' <summary>
    ''' SaveSetupFile must run before End, because End stops the process at once without raising the
    ''' form's closing events.
    ''' </summary>
    Private Sub mnEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnEnd.Click
        'Write All Setup Parameters
        MainModule1.SaveSetupFile()
        End
    End Sub
    ''' <summary>
    ''' Finds the list entry for the chosen name, points the shared pointer at it and reloads the
    ''' form.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        Dim k As Short
        Dim matchfound As Boolean

        Me.Cursor = Cursors.WaitCursor
        ' The pointer is reset before the search so that a failed search leaves 0 rather than the
        ' previous record's index.
        MainModule1.gmaintmaincurptr = 0
        matchfound = False
        k = 1
        ' A 1-based linear scan that stops at the first empty name, which marks the end of the
        ' used entries, or at the first match.
        Do While MainModule1.illness(k) <> "" And Not matchfound
            ' Entries whose stored name is "0" are skipped and never matched.
            If MainModule1.illness(k) <> "0" Then
                ' Stored names are compared after TranslateDescription because the list shows
                ' translated names; with duplicate names the lowest index wins.
                If MainModule1.TranslateDescription(MainModule1.illness(k)) = List1.SelectedItem Then
                    matchfound = True
                End If
            End If
            k = k + 1
        Loop
        ' k is incremented once more after the match, so k - 1 is the matching index. Without a
        ' match the pointer stays 0 and FormatFields returns without loading anything.
        If matchfound Then MainModule1.gmaintmaincurptr = k - 1
        ' gmaintnewentry is set to False before the reload.
        MainModule1.gmaintnewentry = False
        FormatFields()
        ' The click handler runs a second time after FormatFields has already called it, and Text1
        ' then gets the focus with no text selected.
        labdescription_Click(labdescription, New System.EventArgs())
        Text1.Focus()
        Text1.SelectionLength = 0
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DiseaseEntry_LocationChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.LocationChanged
    End Sub
End Class
