' Keeps patient records in the global array gpatientdata and lets the user list, view, edit, add
' and remove them. Each record is one string of fields, each written as ChrW(1), a two-character
' code and a value, then passed through EncodeText. Records are read from index 1 up to the first
' empty slot, and a removed record is kept as "0" so later records stay reachable. Choosing a name
' loads that record's index into gcurrentrecord, FormatFields spreads it over the controls and the
' gpatsfield globals, and the section buttons swap those globals in and out of Text2.
' CombineFields packs the form back into a record for mnAdd_Click or ToolStripMenuItem1_Click, and
' gpatrecsupdated marks unsaved changes for mnBack_Click and the close prompt.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Friend Class PatientData
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rebuilds List1 with each distinct name (field "15") among live records, using gbigone as a
    ''' scratch list of names already added. Example: records named Ann, Bob, Ann give List1 = Ann,
    ''' Bob and gbigone(1..2) = Ann, Bob.
    ''' </summary>
    Private Sub BuildList1()
        Dim recordfound As Boolean
        Dim newi, checki As Short
        Dim dataout As String
        Dim wpatrecno As Short
        Dim tempst As String

        ' Clearing sets every slot to Nothing, which VB string comparison treats as equal to "",
        ' so the duplicate scan below stops at the first unused slot.
        Array.Clear(gbigone, 0, gbigone.Length)
        newi = 1

        List1.Items.Clear()
        wpatrecno = 1
        ' Slots holding "0" are removed records and are skipped; only a truly empty slot ends the
        ' list.
        Do Until gpatientdata(wpatrecno) = ""
            If gpatientdata(wpatrecno) <> "0" Then
                dataout = GetFieldValuePatientData(wpatrecno, "15")

                recordfound = False
                checki = 1
                Do Until gbigone(checki) = "" Or recordfound = True
                    If gbigone(checki) = dataout Then
                        recordfound = True
                    End If
                    checki = checki + 1
                Loop
                ' Only the first record with a given name is listed, which matches how
                ' List1_SelectedIndexChanged resolves a name to the first record whose field "15"
                ' equals it.
                If recordfound = False Then
                    List1.Items.Add(dataout)
                    gbigone(newi) = dataout
                    newi = newi + 1

                End If
            End If
            wpatrecno = wpatrecno + 1
        Loop

    End Sub

    ''' <summary>
    ''' Lays the form out from its current size on each resize; any property assignment that fails
    ''' is skipped and the remaining ones still run.
    ''' </summary>
    Private Sub ChangeWindowSize()
        On Error Resume Next
        Picture1.Width = 900
        Picture1.Height = 780
        Picture1.Left = Me.Width / 2 - 500
        Picture1.Top = Me.Height / 2 - 500
        ' Each "Clicked" button sits exactly over its plain twin, so switching Visible between the
        ' two makes one button look pressed or not.
        ButGeneralClicked.Top = ButGeneral.Top
        ButGeneralClicked.Left = ButGeneral.Left
        ButHistoryClicked.Top = ButHistory.Top
        ButHistoryClicked.Left = ButHistory.Left
        ButSymptomsClicked.Top = ButSymptoms.Top
        ButSymptomsClicked.Left = ButSymptoms.Left
        ButMedicationsClicked.Top = ButMedications.Top
        ButMedicationsClicked.Left = ButMedications.Left
        ButLabsClicked.Top = ButLabs.Top
        ButLabsClicked.Left = ButLabs.Left
        ButNamesClicked.Top = ButNames.Top
        ButNamesClicked.Left = ButNames.Left
        ButSelectionsClicked.Left = ButSelections.Left
        ButSelectionsClicked.Top = ButSelections.Top

        ' Frame1 takes the height left after Frame3 and the width left after Frame2, and Frame2 is
        ' placed to its right with the same height.
        Frame1.Height = Me.Height - Frame3.Height - 170
        Frame1.Width = Me.Width - Frame2.Width - 100
        Frame2.Left = Frame1.Left + Frame1.Width + 10
        Frame2.Height = Frame1.Height
        Text2.Width = Frame1.Width - 30
        List1.Height = Frame2.Height - 130
        ' List3 occupies the same rectangle as List1; ButNames_Click and ButSelections_Click show
        ' only one of them at a time.
        List3.Top = List1.Top
        List3.Left = List1.Left
        List3.Height = List1.Height
        List3.Width = List1.Width
        Text2.Height = Frame1.Height - 60

    End Sub

    ''' <summary>
    ''' Packs the form into one record string. Codes 15, 16 and 01 to 04 are written even when
    ''' empty; 05 only when a sex box is checked; 21 to 27 come from the gpatsfield section globals
    ''' and 51 to 54 from the work boxes, each only when non-empty; 31 to 47 appear as "Y" only for
    ''' checked boxes. Example: name Ann and nothing else gives
    ''' ChrW(1)+"15Ann"+ChrW(1)+"16"+ChrW(1)+"01" and so on, then ChrW(1)+" ".
    ''' </summary>
    Private Function CombineFields() As String
        Dim tempst As String = ""

        ' The name is always the first field, so every record begins with ChrW(1)+"15"+name;
        ' mnAdd_Click's duplicate check looks for that prefix at position 1.
        tempst = ChrW(1) + "15" + nameis.Text
        tempst = tempst + ChrW(1) + "16" + visitdatetime.Text
        tempst = tempst + ChrW(1) + "01" + address.Text
        tempst = tempst + ChrW(1) + "02" + dateofbirth.Text
        tempst = tempst + ChrW(1) + "03" + contactdetails.Text
        tempst = tempst + ChrW(1) + "04" + other.Text
        ' The female and male CheckStateChanged handlers keep at most one of these checked, so at
        ' most one 05 field is written through the UI.
        If female.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "05F"
        End If
        If male.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "05M"
        End If
        ' Sections are taken from the globals, not Text2, because Text2 shows only one section at
        ' a time; Text2_TextChanged keeps the shown section's global current.
        If gpatsfield1 <> "" Then
            tempst = tempst + ChrW(1) + "21" + gpatsfield1
        End If
        If gpatsfield2 <> "" Then
            tempst = tempst + ChrW(1) + "22" + gpatsfield2
        End If
        If gpatsfield3 <> "" Then
            tempst = tempst + ChrW(1) + "23" + gpatsfield3
        End If
        If gpatsfield4 <> "" Then
            tempst = tempst + ChrW(1) + "24" + gpatsfield4
        End If
        If gpatsfield5 <> "" Then
            tempst = tempst + ChrW(1) + "25" + gpatsfield5
        End If
        If gpatsfield6 <> "" Then
            tempst = tempst + ChrW(1) + "26" + gpatsfield6
        End If
        If gpatsfield7 <> "" Then
            tempst = tempst + ChrW(1) + "27" + gpatsfield7
        End If
        If diabetes.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "31Y"
        End If
        If dialysis.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "32Y"
        End If
        If immunity.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "33Y"
        End If
        If pregnant.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "34Y"
        End If
        If smoker.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "35Y"
        End If
        If chronic.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "36Y"
        End If
        If alzheimers.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "37Y"
        End If
        If aneurysms.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "38Y"
        End If
        If migraines.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "39Y"
        End If
        If strokes.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "40Y"
        End If
        If braintumours.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "41Y"
        End If
        If breastcancer.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "42Y"
        End If
        If inherited.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "43Y"
        End If
        If schizophrenia.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "44Y"
        End If
        If bowelcancer.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "45Y"
        End If
        If penicilin.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "46Y"
        End If
        If allergies.CheckState = CheckState.Checked Then
            tempst = tempst + ChrW(1) + "47Y"
        End If

        If work1.Text <> "" Then
            tempst = tempst + ChrW(1) + "51" + work1.Text
        End If
        If work2.Text <> "" Then
            tempst = tempst + ChrW(1) + "52" + work2.Text
        End If
        If work3.Text <> "" Then
            tempst = tempst + ChrW(1) + "53" + work3.Text
        End If
        If work4.Text <> "" Then
            tempst = tempst + ChrW(1) + "54" + work4.Text
        End If

        ' The trailing delimiter means every field, including the last, is followed by ChrW(1).
        tempst = tempst + ChrW(1) + " "

        ' The stored record is the encoded string, not the raw one built above.
        tempst = EncodeText(tempst)

        Return tempst

    End Function

    ''' <summary>
    ''' Blanks every input control and all seven section globals; gcurrentrecord,
    ''' gmaintmainfieldname and the undo array are left alone.
    ''' </summary>
    Private Sub EraseFields()

        gpatsfield1 = ""
        gpatsfield2 = ""
        gpatsfield3 = ""
        gpatsfield4 = ""
        gpatsfield5 = ""
        gpatsfield6 = ""
        gpatsfield7 = ""
        nameis.Text = ""
        address.Text = ""
        visitdatetime.Text = ""
        dateofbirth.Text = ""
        ageis.Text = ""
        contactdetails.Text = ""
        other.Text = ""
        female.CheckState = CheckState.Unchecked
        male.CheckState = CheckState.Unchecked
        diabetes.CheckState = CheckState.Unchecked
        immunity.CheckState = CheckState.Unchecked
        pregnant.CheckState = CheckState.Unchecked
        dialysis.CheckState = CheckState.Unchecked
        smoker.CheckState = CheckState.Unchecked
        chronic.CheckState = CheckState.Unchecked
        alzheimers.CheckState = CheckState.Unchecked
        aneurysms.CheckState = CheckState.Unchecked
        migraines.CheckState = CheckState.Unchecked
        strokes.CheckState = CheckState.Unchecked
        braintumours.CheckState = CheckState.Unchecked
        breastcancer.CheckState = CheckState.Unchecked
        inherited.CheckState = CheckState.Unchecked
        schizophrenia.CheckState = CheckState.Unchecked
        bowelcancer.CheckState = CheckState.Unchecked
        penicilin.CheckState = CheckState.Unchecked
        allergies.CheckState = CheckState.Unchecked
        work1.Text = ""
        work2.Text = ""
        work3.Text = ""
        work4.Text = ""
        ' Clearing Text2 fires Text2_TextChanged, which writes "" into the section global named by
        ' gmaintmainfieldname, already cleared above.
        Text2.Text = ""

    End Sub

    ''' <summary>
    ''' Loads record gcurrentrecord into the controls after blanking them. Multi-line fields go
    ''' through FormatViewSingleSpace with vbTab; the seven sections go into the gpatsfield globals
    ''' rather than Text2, so the caller picks one to show with a section button. Ends with an age
    ''' estimate.
    ''' </summary>
    Private Sub FormatFields()
        Dim dataout As String
        Dim sexis, tempst, finalt As String
        Dim sextempd, tempstd, finaltd As String
        Dim year1, year2 As String
        Dim age1 As Integer
        Dim age2 As Short
        Dim agediff As Integer

        ' Zero means no record is selected, as set by the form load, mnnew_Click_1, or a List1
        ' lookup that found no name.
        If gcurrentrecord = 0 Then Exit Sub

        EraseFields()
        nameis.Text = GetFieldValuePatientData(gcurrentrecord, "15")
        visitdatetime.Text = GetFieldValuePatientData(gcurrentrecord, "16")
        address.Text = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "01"), vbTab)
        dateofbirth.Text = GetFieldValuePatientData(gcurrentrecord, "02")
        contactdetails.Text = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "03"), vbTab)
        other.Text = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "04"), vbTab)
        sexis = GetFieldValuePatientData(gcurrentrecord, "05")
        ' Any stored value other than "F" or "M" leaves both boxes unchecked.
        If sexis = "F" Then female.CheckState = CheckState.Checked
        If sexis = "M" Then male.CheckState = CheckState.Checked

        gpatsfield1 = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "21"), vbTab)
        gpatsfield2 = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "22"), vbTab)
        gpatsfield3 = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "23"), vbTab)
        gpatsfield4 = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "24"), vbTab)
        gpatsfield5 = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "25"), vbTab)
        gpatsfield6 = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "26"), vbTab)
        gpatsfield7 = FormatViewSingleSpace(GetFieldValuePatientData(gcurrentrecord, "27"), vbTab)
        tempst = ""
        dataout = GetFieldValuePatientData(gcurrentrecord, "31")
        ' Only an exact "Y" checks a box, which is what CombineFields writes for a checked one.
        If dataout = "Y" Then diabetes.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "32")
        If dataout = "Y" Then dialysis.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "33")
        If dataout = "Y" Then immunity.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "34")
        If dataout = "Y" Then pregnant.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "35")
        If dataout = "Y" Then smoker.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "36")
        If dataout = "Y" Then chronic.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "37")
        If dataout = "Y" Then alzheimers.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "38")
        If dataout = "Y" Then aneurysms.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "39")
        If dataout = "Y" Then migraines.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "40")
        If dataout = "Y" Then strokes.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "41")
        If dataout = "Y" Then braintumours.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "42")
        If dataout = "Y" Then breastcancer.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "43")
        If dataout = "Y" Then inherited.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "44")
        If dataout = "Y" Then schizophrenia.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "45")
        If dataout = "Y" Then bowelcancer.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "46")
        If dataout = "Y" Then penicilin.CheckState = CheckState.Checked
        dataout = GetFieldValuePatientData(gcurrentrecord, "47")
        If dataout = "Y" Then allergies.CheckState = CheckState.Checked

        If work1.Text <> "" Then
            tempst = tempst + ChrW(1) + "51" + work1.Text
        End If
        If work2.Text <> "" Then
            tempst = tempst + ChrW(1) + "52" + work2.Text
        End If
        If work3.Text <> "" Then
            tempst = tempst + ChrW(1) + "53" + work3.Text
        End If
        If work4.Text <> "" Then
            tempst = tempst + ChrW(1) + "54" + work4.Text
        End If

        ' EraseFields already blanked the work boxes, so an empty stored value leaves them blank.
        dataout = GetFieldValuePatientData(gcurrentrecord, "51")
        If dataout <> "" Then work1.Text = dataout
        dataout = GetFieldValuePatientData(gcurrentrecord, "52")
        If dataout <> "" Then work2.Text = dataout
        dataout = GetFieldValuePatientData(gcurrentrecord, "53")
        If dataout <> "" Then work3.Text = dataout
        dataout = GetFieldValuePatientData(gcurrentrecord, "54")
        If dataout <> "" Then work4.Text = dataout

        ' Age counts years only: the last four characters of the birth date, if numeric, are
        ' subtracted from the current year, ignoring month and day. A birth date not ending in
        ' four digits leaves ageis blank from EraseFields.
        finaltd = Trim(dateofbirth.Text)
        finaltd = Microsoft.VisualBasic.Right(finaltd, 4)
        If IsNumeric(finaltd) Then
            tempstd = CStr(Today)
            sextempd = CStr(Month(CDate(tempstd)))
            year2 = CStr(Year(CDate(tempstd)))
            If IsNumeric(year2) Then
                age2 = CShort(Val(year2))
                age1 = CInt(Val(finaltd))
                agediff = age2 - age1
                ' Str puts a leading space before a non-negative number, so 40 shows as " 40".
                ageis.Text = Str(agediff)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps female and male mutually exclusive. The global checkbox is a reentry guard: unchecking
    ''' male fires male_CheckStateChanged, which sees checkbox = 1 and does nothing. Unchecking
    ''' female leaves male alone, so both may end up unchecked.
    ''' </summary>
    Private Sub female_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles female.CheckStateChanged

        If checkbox <> 1 Then
            checkbox = 1
            If female.CheckState = CheckState.Checked Then
                male.CheckState = CheckState.Unchecked
            End If
            checkbox = 0
        End If

    End Sub

    ''' <summary>
    ''' Runs once, when the form loads, so coming back from another window (a message, the main
    ''' window) keeps the sections being edited and adds no second copy of the ComboBox1 items.
    ''' Help opens Databank, which keeps its own record in the same gpatsfield globals.
    ''' </summary>
    Private Sub PatientData_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The menu item for ProcessInformationToolStripMenuItem_Click is shown only in development
        ' mode.
        If gdevelopmentmode = True Then
            ProcessInformationToolStripMenuItem.Visible = True
        End If
        gpatsfield1 = ""
        gpatsfield2 = ""
        gpatsfield3 = ""
        gpatsfield4 = ""
        gpatsfield5 = ""
        gpatsfield6 = ""
        gpatsfield7 = ""

        ' An empty gmaintmainfieldname is taken as "field1" by Text2_TextChanged, so typing before
        ' any section is picked goes into gpatsfield1.
        gmaintmainfieldname = ""

        ' Choosing an item appends its text to the other box, comma-separated, through
        ' ComboBox1_SelectedIndexChanged.
        ComboBox1.Items.Add("adolescent")
        ComboBox1.Items.Add("alcohol related")
        ComboBox1.Items.Add("chemotherapy")
        ComboBox1.Items.Add("drug user")
        ComboBox1.Items.Add("diabetes")
        ComboBox1.Items.Add("dialysis")
        ComboBox1.Items.Add("elderly")
        ComboBox1.Items.Add("gay male")
        ComboBox1.Items.Add("high blood pressure")
        ComboBox1.Items.Add("hospital patient")
        ComboBox1.Items.Add("medication/drug user")
        ComboBox1.Items.Add("menopausal")
        ComboBox1.Items.Add("neonate")
        ComboBox1.Items.Add("nursing mother")
        ComboBox1.Items.Add("obese patient")
        ComboBox1.Items.Add("paraplegic")
        ComboBox1.Items.Add("postmenopause")
        ComboBox1.Items.Add("postpartum")
        ComboBox1.Items.Add("post surgery")
        ComboBox1.Items.Add("reduced immunity")
        ComboBox1.Items.Add("radiation therapy")
        ComboBox1.Items.Add("young adult")
        ComboBox1.Items.Add("cancer")
        ComboBox1.Items.Add("epilepsy")
        ComboBox1.Items.Add("HIV/AIDS")
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads the records with OpenPatientData, fills List1 with names and List3 with every
    ''' CombinedSymptoms entry, then shows the names list. Starting with gcurrentrecord = 0 means
    ''' nothing is selected; gpatrecsupdated = 0 means closing does not prompt until a record
    ''' changes.
    ''' </summary>
    Private Sub PatientData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim boot As Object
        boot = True
        gcurrentrecord = 0
        gpatrecsupdated = 0

        OpenPatientData()
        BuildList1()
        List3.Items.Clear()
        Dim newi As Integer = 1
        ' CombinedSymptoms uses the same convention as gpatientdata: entries from index 1 up to
        ' the first empty one.
        Do Until CombinedSymptoms(newi) = ""
            List3.Items.Add(CombinedSymptoms(newi))
            newi = newi + 1
        Loop

        ' Calling the handler directly brings List1 to the front and hides List3.
        ButNames_Click(ButNames, New System.EventArgs)

    End Sub

    Private Sub PatientData_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ChangeWindowSize()
    End Sub

    ''' <summary>
    ''' Adds, updates and removals live only in memory until SavePatientData runs; declining here
    ''' discards them.
    ''' </summary>
    Private Sub PatientData_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If gpatrecsupdated = 1 Then
            If MsgBox("Database has been updated. Do you wish to save changes?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Cursor = Cursors.WaitCursor
                SavePatientData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the chosen name back to a record by scanning gpatientdata for the first record whose
    ''' field "15" equals it. If none matches, for instance a "word ( n)" line placed in List1 by
    ''' ProcessInformationToolStripMenuItem_Click, statusgot stays 0 and FormatFields exits without
    ''' changing the form.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        Dim statusgot As Integer
        Dim tempi As Integer
        Dim checking As String

        Cursor = Cursors.WaitCursor
        statusgot = 0
        tempi = 1
        Do Until gpatientdata(tempi) = "" Or statusgot <> 0
            checking = GetFieldValuePatientData(tempi, "15")
            If checking = List1.SelectedItem Then statusgot = tempi
            tempi = tempi + 1
        Loop
        gcurrentrecord = statusgot
        FormatFields()
        ' The undo history belongs to the previous text, so it is dropped when a record loads.
        ' Clearing both flags stops the section buttons moving focus to Text2 and stops
        ' mnAdd_Click switching lists.
        Array.Clear(gundo, 0, gundo.Length)
        gpatientdatanewvisit = False
        gpatientdatanewpatient = False

        ' All section buttons are reset to unpressed before ButGeneral_Click marks General as
        ' pressed.
        ButGeneralClicked.Visible = False
        ButGeneral.Visible = True
        ButHistoryClicked.Visible = False
        ButHistory.Visible = True
        ButSymptomsClicked.Visible = False
        ButSymptoms.Visible = True
        ButMedicationsClicked.Visible = False
        ButMedications.Visible = True
        ButLabsClicked.Visible = False
        ButLabs.Visible = True

        ButGeneral_Click(ButGeneral, New System.EventArgs)


        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Appends the chosen symptom, passed through ImproveFormat and trimmed, to Text2 with a comma.
    ''' Example: Text2 "fever" plus a processed item "cough" gives "fever,cough". The change fires
    ''' Text2_TextChanged, so it lands in the current section and in the undo history.
    ''' </summary>
    Private Sub List3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.SelectedIndexChanged
        Dim processedtext As String

        processedtext = List3.SelectedItem
        processedtext = ImproveFormat(processedtext)
        processedtext = Trim(processedtext)
        If Text2.Text = "" Then
            Text2.Text = processedtext
        Else
            Text2.Text = Text2.Text + "," + processedtext
        End If

    End Sub

    ''' <summary>
    ''' Mirror of female_CheckStateChanged: checking male unchecks female, with checkbox stopping
    ''' the female handler from reacting.
    ''' </summary>
    Private Sub male_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles male.CheckStateChanged

        If checkbox <> 1 Then
            checkbox = 1
            If male.CheckState = CheckState.Checked Then
                female.CheckState = CheckState.Unchecked
            End If
            checkbox = 0
        End If

    End Sub

    ''' <summary>
    ''' Adds the form as a new record. A name is required, and the visit date and time are always
    ''' replaced with the current moment. A record whose stored string starts with the same name
    ''' field is refused.
    ''' </summary>
    Public Sub mnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnAdd.Click
        Dim newi As Short
        Dim recordcheck As String
        Dim newentry As String
        Dim Date1, Time1 As String

        nameis.Text = Trim(nameis.Text)
        visitdatetime.Text = Trim(visitdatetime.Text)
        If nameis.Text = "" Then
            MsgBox("Missing name")
            Exit Sub
        End If
        Date1 = FormatDateTime(Now, vbLongDate)
        Time1 = CStr(TimeOfDay)

        ' Long date, two spaces, then time of day, the same layout mnnew_Click_1 uses.
        visitdatetime.Text = Date1 + "  " + Time1

        If visitdatetime.Text = "" Then
            MsgBox("Missing visit date and time")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        newentry = CombineFields()

        ' The trailing ChrW(1) makes the match exact: "Ann" does not match a record named "Anne".
        ' Only position 1 is checked, relying on CombineFields putting the name first.
        recordcheck = ChrW(1) + "15" + nameis.Text + ChrW(1)
        newi = 1
        Do Until gpatientdata(newi) = ""
            If InStr(gpatientdata(newi), recordcheck, CompareMethod.Binary) = 1 Then
                MsgBox("Record by the same name already exists")
                Cursor = Cursors.Default
                Exit Sub
            End If
            newi = newi + 1
        Loop
        ' The new record takes the empty slot that ended the scan, so it becomes the last record
        ' and the next slot marks the end; "0" slots of removed records are not reused.
        gpatientdata(newi) = newentry
        MsgBox("Added")
        gpatrecsupdated = 1
        BuildList1()
        ' For a new patient the names list is brought forward so the added name is visible.
        If gpatientdatanewpatient = True Then
            ButNames_Click(ButNames, New System.EventArgs)
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' An empty selection leaves the clipboard as it was. A clipboard error is reported and the
    ''' selection is kept.
    ''' </summary>
    Public Sub mnCut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCut.Click
        On Error GoTo CutFailed
        If Text2.SelectedText = "" Then Exit Sub
        My.Computer.Clipboard.Clear()
        Clipboard.SetText(Text2.SelectedText)
        ' Replacing the selection with "" removes the cut text from Text2 and fires
        ' Text2_TextChanged, so the section global and undo history follow.
        Text2.SelectedText = ""
        Exit Sub
CutFailed:
        MsgBox("Unable to copy to the clipboard")
    End Sub

    ''' <summary>
    ''' End stops the process at once without raising FormClosed, so the save prompt there is not
    ''' shown; only the setup file is saved here.
    ''' </summary>
    Public Sub mnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnExit.Click
        SaveSetupFile()
        End
    End Sub

    Public Sub mnhelpoverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnhelpoverview.Click
        Cursor = Cursors.WaitCursor
        ' The document title and database name are passed through globals set before Databank is
        ' shown.
        gwantdoctitle = "Patient Database"
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    ''' <summary>
    ''' Replaces the selection in Text2 with the clipboard text; any error, such as an unavailable
    ''' clipboard, is ignored.
    ''' </summary>
    Public Sub mnPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnPaste.Click
        On Error Resume Next
        Text2.SelectedText = Clipboard.GetText
    End Sub

    ''' <summary>
    ''' Writes a plain-text summary of the general fields to a new file. The path comes from an
    ''' InputBox and gets a space, today's date as dd-MMM-yyyy and ".txt" appended; an existing file
    ''' is never overwritten. Only the section currently in Text2 is written; the other sections and
    ''' the check boxes are not.
    ''' </summary>
    Public Sub mnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnPrint.Click

        Dim filename, tempst, timeis As String
        On Error GoTo cancelled

        timeis = CStr(TimeOfDay)
        ' A cancelled or empty InputBox returns "", and nothing is written.
        filename = InputBox("Enter file path", ggeneraltitle, "c:\" + gusenetdirectory)
        If filename = "" Then Exit Sub

        filename = filename & " " & DateTime.Today.ToString("dd-MMM-yyyy") & ".txt"
        If File.Exists(filename) Then
            MsgBox("File already exists, not written")
            Exit Sub
        End If
        ' 31 is a fixed VB file number; the handler below closes it too, so an error during
        ' writing does not leave the file open.
        FileOpen(31, filename, OpenMode.Output)
        tempst = "EVVINIA-Doctor.Net Patient Record " & DateTime.Today.ToString("dd-MMM-yyyy")
        PrintLine(31, tempst)
        tempst = "File name " & filename & "  Time " & timeis
        PrintLine(31, tempst)
        tempst = " "
        PrintLine(31, tempst)
        If nameis.Text <> "" Then
            tempst = "Name: " & nameis.Text
            PrintLine(31, tempst)
        End If
        If visitdatetime.Text <> "" Then
            tempst = "Visit date and time: " & visitdatetime.Text
            PrintLine(31, tempst)
        End If
        If dateofbirth.Text <> "" Then
            tempst = "Date of birth: " & dateofbirth.Text
            PrintLine(31, tempst)
        End If
        If address.Text <> "" Then
            tempst = "Address: " & address.Text
            PrintLine(31, tempst)
        End If
        If contactdetails.Text <> "" Then
            tempst = "Contact details: " & contactdetails.Text
            PrintLine(31, tempst)
        End If
        If other.Text <> "" Then
            tempst = "Additional Information: " & other.Text
            PrintLine(31, tempst)
        End If
        If Text2.Text <> "" Then
            tempst = "Additional Information: " & Text2.Text
            PrintLine(31, tempst)
        End If

        FileClose(31)

        MsgBox("Written to file")
        Exit Sub

' Any error while opening or writing, such as an invalid path, ends here.
cancelled:

        FileClose(31)
        MsgBox("File not written. May already exist")

    End Sub

    ''' <summary>
    ''' Removes the selected record by setting its slot to "0" rather than emptying it, so the
    ''' empty-slot end marker is not moved and later records stay in the list. BuildList1 and the
    ''' Text1 filter skip such slots.
    ''' </summary>
    Public Sub mnRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnRemove.Click
        Dim userok As Integer

        If gcurrentrecord = 0 Then
            MsgBox("No record has been selected")
            Exit Sub
        End If

        ' Under Option Strict Off the MsgBoxResult is stored as an Integer; any answer other than
        ' Cancel goes ahead.
        userok = MsgBox("Confirm remove request", MsgBoxStyle.OkCancel, ggeneraltitle)
        If userok = MsgBoxResult.Cancel Then
            MsgBox("Request cancelled")

            Exit Sub
        End If
        gpatientdata(gcurrentrecord) = "0"
        MsgBox("Removed")
        gpatrecsupdated = 1
        BuildList1()
        ButNames_Click(ButNames, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' gundo is a stack of Text2 snapshots pushed from index 1 by Text2_TextChanged. The top is
    ''' found by walking to the first empty slot (or 51) and stepping back one. If the top equals
    ''' the current text, the one just pushed by the latest edit, it steps back once more, but only
    ''' above index 2. Example: after typing a, ab, abc the slots hold a, ab, abc; undo shows "ab"
    ''' and empties slot 2, and the next undo shows "a" from slot 1.
    ''' </summary>
    Public Sub mnundo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnundo.Click
        Dim localindex As Short

        ' While gundoactive is set, Text2_TextChanged still copies the restored text into the
        ' section global but does not push it as a new snapshot.
        gundoactive = True
        localindex = 1
        ' Both this walk and the one in Text2_TextChanged stop at 51, so the stack needs at least
        ' 51 slots.
        Do Until gundo(localindex) = "" Or localindex = 51
            localindex = localindex + 1
        Loop
        If localindex > 1 Then localindex = localindex - 1
        If gundo(localindex) <> "" Then
            If gundo(localindex) = Text2.Text And localindex > 2 Then localindex = localindex - 1
            Text2.Text = gundo(localindex)
            gundo(localindex) = ""
        End If
        gundoactive = False

    End Sub

    ''' <summary>
    ''' Clicking the picture hides it.
    ''' </summary>
    Private Sub Picture1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture1.Click
        Picture1.Visible = False
    End Sub

    ''' <summary>
    ''' Checking pregnant forces female on and male off. checkbox is set around the two assignments
    ''' so the female and male handlers skip their own logic; unchecking pregnant changes neither
    ''' box.
    ''' </summary>
    Private Sub pregnant_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pregnant.CheckStateChanged

        If pregnant.CheckState = CheckState.Checked Then
            checkbox = 1
            male.CheckState = CheckState.Unchecked
            female.CheckState = CheckState.Checked
            checkbox = 0
        End If
    End Sub

    ''' <summary>
    ''' Filters whichever of List1 or List3 is visible as the search text changes. Lengths 1 and 2
    ''' are ignored, so filtering starts at three characters; an empty box matches every entry,
    ''' because InStr finds "" at position 1, which restores the full list.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged

        If Len(Text1.Text) = 1 Or Len(Text1.Text) = 2 Then Exit Sub

        Cursor = Cursors.WaitCursor

        Dim mException As Integer
        Dim newi As Integer
        Dim dataout As String
        Dim processedtext, processedtext2 As String
        Dim tempst, temp3 As String
        Dim temp1, temp2 As String

        processedtext = LCase(Text1.Text)
        processedtext2 = ""

        ' The text is split at the first comma, or if there is none at the first space, into two
        ' terms that must both appear. Example: "chest pain" or "chest, pain" requires "chest" and
        ' "pain".
        mException = InStr(processedtext, ",", CompareMethod.Binary)
        If mException = 0 Then
            mException = InStr(processedtext, " ", CompareMethod.Binary)
        End If
        If mException > 0 Then
            ' Mid with 3200 takes the rest of the text after the separator.
            temp3 = Mid(processedtext, mException + 1, 3200)
            processedtext = Mid(processedtext, 1, mException - 1)
            processedtext = Trim(processedtext)
            processedtext2 = Trim(temp3)
        End If
        temp2 = ""

        If List3.Visible = True Then
            List3.Items.Clear()
            newi = 1
            Do Until CombinedSymptoms(newi) = ""
                tempst = CombinedSymptoms(newi)
                ' Matching is case-insensitive because both the entry and the search terms are
                ' lowercased.
                mException = InStr(LCase(CombinedSymptoms(newi)), processedtext, CompareMethod.Binary)
                If mException > 0 Then
                    If processedtext2 = "" Then
                        List3.Items.Add(CombinedSymptoms(newi))
                    Else
                        mException = InStr(LCase(CombinedSymptoms(newi)), processedtext2, CompareMethod.Binary)
                        If mException > 0 Then
                            List3.Items.Add(CombinedSymptoms(newi))
                        End If
                    End If
                End If
                newi = newi + 1
            Loop
        End If
        ' Removed "0" records are skipped here, but unlike BuildList1 the filtered names are not
        ' de-duplicated.
        If List1.Visible = True Then
            List1.Items.Clear()
            newi = 1
            Do Until gpatientdata(newi) = ""
                If gpatientdata(newi) <> "0" Then
                    dataout = GetFieldValuePatientData(newi, "15")
                    temp1 = dataout
                    mException = InStr(LCase(temp1), processedtext, CompareMethod.Binary)
                    If mException > 0 Then
                        If processedtext2 = "" Then
                            List1.Items.Add(temp1)
                        Else
                            mException = InStr(LCase(temp1), processedtext2, CompareMethod.Binary)
                            If mException > 0 Then
                                List1.Items.Add(temp1)
                            End If
                        End If
                    End If
                End If
                newi = newi + 1
            Loop

        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Copies every change in Text2 into the section global named by gmaintmainfieldname, then,
    ''' unless mnundo_Click is restoring, pushes the text onto the undo stack at the first empty
    ''' slot. Once slots 1 to 50 are full, each new snapshot overwrites slot 51.
    ''' </summary>
    Private Sub Text2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.TextChanged
        Dim localindex As Short

        If gmaintmainfieldname = "" Then gmaintmainfieldname = "field1"
        If gmaintmainfieldname = "field1" Then gpatsfield1 = Text2.Text
        If gmaintmainfieldname = "field2" Then gpatsfield2 = Text2.Text
        If gmaintmainfieldname = "field3" Then gpatsfield3 = Text2.Text
        If gmaintmainfieldname = "field4" Then gpatsfield4 = Text2.Text
        If gmaintmainfieldname = "field5" Then gpatsfield5 = Text2.Text
        If gmaintmainfieldname = "field6" Then gpatsfield6 = Text2.Text
        If gmaintmainfieldname = "field7" Then gpatsfield7 = Text2.Text

        If gundoactive = True Then Exit Sub
        localindex = 1
        Do Until gundo(localindex) = "" Or localindex = 51
            localindex = localindex + 1
        Loop
        gundo(localindex) = Text2.Text

    End Sub

    Private Sub Frame1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Frame1.Enter

    End Sub

    ''' <summary>
    ''' Saves without asking when anything changed, then closes; FormClosed then applies its own
    ''' check of gpatrecsupdated.
    ''' </summary>
    Private Sub mnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBack.Click
        If gpatrecsupdated = 1 Then
            SavePatientData()
        End If
        Me.Close()
    End Sub

    Private Sub mnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCopy.Click
        ' With nothing selected, the clipboard is left as it was. A clipboard error is reported
        ' to the user.
        On Error GoTo CopyFailed
        If Text2.SelectedText = "" Then Exit Sub
        My.Computer.Clipboard.Clear()
        Clipboard.SetText(Text2.SelectedText)
        Exit Sub
CopyFailed:
        MsgBox("Unable to copy to the clipboard")
    End Sub

    ''' <summary>
    ''' Prepares a blank form for a new patient. Both "new" flags make the section buttons move
    ''' focus to Text2 and make mnAdd_Click show the names list after adding. gcurrentrecord = 0
    ''' makes ToolStripMenuItem1_Click and mnRemove_Click refuse until a record is selected.
    ''' </summary>
    Private Sub mnnew_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnnew.Click
        Dim Date1, Time1 As String

        ' Set before EraseFields so clearing Text2 writes into gpatsfield1, the section
        ' ButGeneral_Click shows next.
        gmaintmainfieldname = "field1"
        EraseFields()
        gpatientdatanewvisit = True
        gpatientdatanewpatient = True
        Date1 = FormatDateTime(Now, vbLongDate)
        Time1 = CStr(TimeOfDay)
        visitdatetime.Text = Date1 + "  " + Time1
        gcurrentrecord = 0

        ButGeneralClicked.Visible = False
        ButGeneral.Visible = True
        ButHistoryClicked.Visible = False
        ButHistory.Visible = True
        ButSymptomsClicked.Visible = False
        ButSymptoms.Visible = True
        ButMedicationsClicked.Visible = False
        ButMedications.Visible = True
        ButLabsClicked.Visible = False
        ButLabs.Visible = True

        ButGeneral_Click(ButGeneral, New System.EventArgs)
        nameis.Focus()


    End Sub

    Private Sub dateofbirth_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dateofbirth.TextChanged

    End Sub

    Private Sub contactdetails_TextChanged(sender As Object, e As EventArgs) Handles contactdetails.TextChanged

    End Sub

    ''' <summary>
    ''' Overwrites the selected record in place with CombineFields output. Unlike mnAdd_Click it
    ''' keeps the visit date and time as typed and does no duplicate-name check, and it needs a
    ''' selected record.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim tempst As String

        nameis.Text = Trim(nameis.Text)
        visitdatetime.Text = Trim(visitdatetime.Text)
        If nameis.Text = "" Then
            MsgBox("Missing name")
            Exit Sub
        End If
        If visitdatetime.Text = "" Then
            MsgBox("Missing visit date and time")
            Exit Sub
        End If
        If gcurrentrecord = 0 Then
            MsgBox("No record has been selected")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        tempst = CombineFields()

        gpatientdata(gcurrentrecord) = tempst
        MsgBox("Updated")
        gpatrecsupdated = 1
        ' BuildList1 clears List1, which can fire List1_SelectedIndexChanged and change
        ' gcurrentrecord; the saved index is restored so FormatFields reloads the record just
        ' stored.
        Dim localhold As Short
        localhold = gcurrentrecord
        BuildList1()
        gcurrentrecord = localhold
        ' Reloading from the stored string shows the form as it was saved, with
        ' FormatViewSingleSpace applied.
        FormatFields()
        ButNames_Click(ButNames, New System.EventArgs)

        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' F2 runs undo and F3 runs the Back command.
    ''' </summary>
    Private Sub PatientData_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then
            mnundo_Click(mnundo, New System.EventArgs())
        End If
        If e.KeyCode = Keys.F3 Then
            mnBack_Click(mnBack, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Each section button names its global in gmaintmainfieldname before loading Text2 from it.
    ''' The order matters: the Text2 assignment fires Text2_TextChanged, which writes into the named
    ''' global, so setting the name first writes the section's own text back to itself instead of
    ''' over the previous section. General maps to gpatsfield1.
    ''' </summary>
    Private Sub ButGeneral_Click(sender As Object, e As EventArgs) Handles ButGeneral.Click
        gmaintmainfieldname = "field1"
        Text2.Text = gpatsfield1
        ButGeneralClicked.Visible = True
        ButGeneral.Visible = False
        ButHistoryClicked.Visible = False
        ButHistory.Visible = True
        ButSymptomsClicked.Visible = False
        ButSymptoms.Visible = True
        ButMedicationsClicked.Visible = False
        ButMedications.Visible = True
        ButLabsClicked.Visible = False
        ButLabs.Visible = True
        ' Drops any selection left in Text2 so a later paste or cut does not act on text from the
        ' previous section.
        Text2.SelectionLength = 0
        If gpatientdatanewvisit = True Then Text2.Focus()
    End Sub

    ''' <summary>
    ''' History maps to field2 and gpatsfield2, in the same order as ButGeneral_Click.
    ''' </summary>
    Private Sub ButHistory_Click(sender As Object, e As EventArgs) Handles ButHistory.Click
        gmaintmainfieldname = "field2"
        Text2.Text = gpatsfield2
        ButGeneralClicked.Visible = False
        ButGeneral.Visible = True
        ButHistoryClicked.Visible = True
        ButHistory.Visible = True
        ButSymptomsClicked.Visible = False
        ButSymptoms.Visible = True
        ButMedicationsClicked.Visible = False
        ButMedications.Visible = True
        ButLabsClicked.Visible = False
        ButLabs.Visible = True
        Text2.SelectionLength = 0
        If gpatientdatanewvisit = True Then Text2.Focus()
    End Sub

    ''' <summary>
    ''' Symptoms maps to field4 and gpatsfield4.
    ''' </summary>
    Private Sub ButSymptoms_Click(sender As Object, e As EventArgs) Handles ButSymptoms.Click
        gmaintmainfieldname = "field4"
        Text2.Text = gpatsfield4
        ButGeneralClicked.Visible = False
        ButGeneral.Visible = True
        ButHistoryClicked.Visible = False
        ButHistory.Visible = True
        ButSymptomsClicked.Visible = True
        ButSymptoms.Visible = False
        ButMedicationsClicked.Visible = False
        ButMedications.Visible = True
        ButLabsClicked.Visible = False
        ButLabs.Visible = True
        Text2.SelectionLength = 0
        If gpatientdatanewvisit = True Then Text2.Focus()
    End Sub

    ''' <summary>
    ''' Medications maps to field6 and gpatsfield6.
    ''' </summary>
    Private Sub ButMedications_Click(sender As Object, e As EventArgs) Handles ButMedications.Click
        gmaintmainfieldname = "field6"
        Text2.Text = gpatsfield6
        ButGeneralClicked.Visible = False
        ButGeneral.Visible = True
        ButHistoryClicked.Visible = False
        ButHistory.Visible = True
        ButSymptomsClicked.Visible = False
        ButSymptoms.Visible = True
        ButMedicationsClicked.Visible = True
        ButMedications.Visible = False
        ButLabsClicked.Visible = False
        ButLabs.Visible = True
        Text2.SelectionLength = 0
        If gpatientdatanewvisit = True Then Text2.Focus()
    End Sub

    ''' <summary>
    ''' Labs maps to field7 and gpatsfield7.
    ''' </summary>
    Private Sub ButLabs_Click(sender As Object, e As EventArgs) Handles ButLabs.Click
        gmaintmainfieldname = "field7"
        Text2.Text = gpatsfield7
        ButGeneralClicked.Visible = False
        ButGeneral.Visible = True
        ButHistoryClicked.Visible = False
        ButHistory.Visible = True
        ButSymptomsClicked.Visible = False
        ButSymptoms.Visible = True
        ButMedicationsClicked.Visible = False
        ButMedications.Visible = True
        ButLabsClicked.Visible = True
        ButLabs.Visible = False
        Text2.SelectionLength = 0
        If gpatientdatanewvisit = True Then Text2.Focus()
    End Sub

    ''' <summary>
    ''' Which list is visible decides what Text1_TextChanged filters: here the patient names.
    ''' </summary>
    Private Sub ButNames_Click(sender As Object, e As EventArgs) Handles ButNames.Click
        List1.Visible = True
        List3.Visible = False
        ButNamesClicked.Visible = True
        ButNames.Visible = False
        ButSelectionsClicked.Visible = False
        ButSelections.Visible = True
    End Sub

    ''' <summary>
    ''' Shows the symptom list List3 in place of the names, so Text1 filters symptoms.
    ''' </summary>
    Private Sub ButSelections_Click(sender As Object, e As EventArgs) Handles ButSelections.Click

        Cursor = Cursors.WaitCursor


        List1.Visible = False
        List3.Visible = True
        ButSelectionsClicked.Visible = True
        ButSelections.Visible = False
        ButNamesClicked.Visible = False
        ButNames.Visible = True
        Cursor = Cursors.Default

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Splits Text2 into words and counts each kept word in the parallel arrays savematchedsymptoms
    ''' and saveitmatches, filled from index 1. It lists them as "word ( n)" in List1, then appends
    ''' to address each CombinedSymptomsProperName entry whose lowercase text contains two different
    ''' collected words. Example: "fever, coughs and chills" keeps "fever" and "cough"; "and" is
    ''' dropped as too short; "chills" is never read, since only words followed by a delimiter are
    ''' taken.
    ''' </summary>
    Private Sub ProcessInformationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProcessInformationToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor

        Array.Clear(savematchedsymptoms, 0, savematchedsymptoms.Length)
        Array.Clear(saveitmatches, 0, saveitmatches.Length)

        Dim wf As String
        Dim i As Short
        Dim si As Short
        Dim fi As Short
        Dim newi As Short
        Dim tempsf As String
        Dim wordx As String
        Dim readup As Short
        Dim wdo, wprev, getarg, itmatches As Short
        Dim tempstf As String
        Dim checker As Boolean
        Dim symptarray As Integer

        newi = 1
        wf = LCase(Text2.Text)

        ' The next delimiter is whichever of the first space and the first comma comes earlier.
        wdo = InStr(wf, " ", CompareMethod.Binary) 'seek to delimeter
        wprev = InStr(wf, ",", CompareMethod.Binary)
        If wdo = 0 Then wdo = wprev
        If wdo > 0 And wprev > 0 And wprev < wdo Then wdo = wprev
        Do While wdo > 0
            wordx = Mid$(wf, 1, wdo - 1) 'get word up to delimeter
            wordx = Trim(wordx)
            ' One trailing ".", ":", ";" and then "s" are each stripped once, so "coughs." becomes
            ' "cough".
            If Microsoft.VisualBasic.Right(wordx, 1) = "." Then wordx = Mid$(wordx, 1, Len(wordx) - 1)
            If Microsoft.VisualBasic.Right(wordx, 1) = ":" Then wordx = Mid$(wordx, 1, Len(wordx) - 1)
            If Microsoft.VisualBasic.Right(wordx, 1) = ";" Then wordx = Mid$(wordx, 1, Len(wordx) - 1)
            If Microsoft.VisualBasic.Right(wordx, 1) = "s" Then wordx = Mid$(wordx, 1, Len(wordx) - 1)
            wf = Mid$(wf, wdo + 1, 32000) 'remove word
            wf = Trim(wf)
            wdo = 0

            ' When the part of the text not yet split contains "behav", "stealing" or "stole", the
            ' entry "stealing" is written at slot newi.
            wdo = InStr(wf, "behav")
            If wdo = 0 Then wdo = InStr(wf, "stealing")
            If wdo = 0 Then wdo = InStr(wf, "stole")
            If wdo > 0 Then
                savematchedsymptoms(newi) = "stealing"
                newi = newi + 1
            End If

            wdo = InStr(wf, "heart")

            ' The scan leaves readup at the slot of an already collected word, or newi at the
            ' first empty slot, where a new word goes.
            newi = 1
            readup = 0
            Do While savematchedsymptoms(newi) <> "" And readup = 0
                If savematchedsymptoms(newi) = wordx Then
                    readup = newi
                End If
                newi = newi + 1
            Loop

            If readup = 0 Then
                checker = False
                ' Only words longer than three characters are kept, and then only if they are not
                ' in the list below.
                If Len(wordx) > 3 Then
                    checker = True
                    If wordx = "a" Then checker = False
                    If wordx = "about" Then checker = False
                    If wordx = "an" Then checker = False
                    If wordx = "all" Then checker = False
                    If wordx = "almost" Then checker = False
                    If wordx = "and" Then checker = False
                    If wordx = "any" Then checker = False
                    If wordx = "anything" Then checker = False
                    If wordx = "around" Then checker = False
                    If wordx = "as" Then checker = False
                    If wordx = "at" Then checker = False
                    If wordx = "been" Then checker = False
                    If wordx = "but" Then checker = False
                    If wordx = "by" Then checker = False
                    If wordx = "do" Then checker = False
                    If wordx = "for" Then checker = False
                    If wordx = "he" Then checker = False
                    If wordx = "if" Then checker = False
                    If wordx = "in" Then checker = False
                    If wordx = "is" Then checker = False
                    If wordx = "it" Then checker = False
                    If wordx = "no" Then checker = False
                    If wordx = "on" Then checker = False
                    If wordx = "or" Then checker = False
                    If wordx = "out" Then checker = False
                    If wordx = "she" Then checker = False
                    If wordx = "so" Then checker = False
                    If wordx = "the" Then checker = False
                    If wordx = "that" Then checker = False
                    If wordx = "then" Then checker = False
                    If wordx = "there" Then checker = False
                    If wordx = "this" Then checker = False
                    If wordx = "to" Then checker = False
                    If wordx = "up" Then checker = False
                    If wordx = "what" Then checker = False
                    If wordx = "when" Then checker = False
                    If wordx = "who" Then checker = False
                    If wordx = "with" Then checker = False
                End If
                If checker = True Then
                    savematchedsymptoms(newi) = wordx
                    saveitmatches(newi) = 1
                End If

            End If

            ' A word seen again raises its count instead of adding a second entry.
            If readup > 0 Then
                saveitmatches(readup) = saveitmatches(readup) + 1
            End If

            wdo = InStr(wf, " ", CompareMethod.Binary) 'seek to delimeter
            wprev = InStr(wf, ",", CompareMethod.Binary)
            If wdo = 0 Then wdo = wprev
            If wdo > 0 And wprev > 0 And wprev < wdo Then wdo = wprev

        Loop

        List1.Items.Clear()

        newi = 1

        Do Until savematchedsymptoms(newi) = ""
            ' Str leaves a leading space for the count, so "fever" seen twice shows as "fever (
            ' 2)".
            tempsf = savematchedsymptoms(newi) + " (" + Str(saveitmatches(newi)) + ")"
            List1.Items.Add(tempsf)
            newi = newi + 1
        Loop

        newi = 1

        ' For each proper name, the outer loop finds a collected word inside it and the inner loop
        ' looks for a second, different one; checker stops the search for that name once a pair is
        ' found. Names are appended to address comma-separated, unless InStr finds the lowercased
        ' name already in it.
        Do Until CombinedSymptomsProperName(newi) = ""
            checker = False
            getarg = 1
            Do Until savematchedsymptoms(getarg) = "" Or checker = True
                wdo = InStr(LCase(CombinedSymptomsProperName(newi)), savematchedsymptoms(getarg), CompareMethod.Binary)
                If wdo > 0 Then
                    wdo = InStr(address.Text, LCase(CombinedSymptomsProperName(newi)), CompareMethod.Binary)
                    If wdo = 0 Then

                        itmatches = 1
                        Do Until savematchedsymptoms(itmatches) = ""
                            If itmatches <> getarg Then
                                wdo = InStr(LCase(CombinedSymptomsProperName(newi)), savematchedsymptoms(itmatches), CompareMethod.Binary)
                                If wdo > 0 Then
                                    wdo = InStr(address.Text, LCase(CombinedSymptomsProperName(newi)), CompareMethod.Binary)
                                    If wdo = 0 Then
                                        address.Text = address.Text + "," + CombinedSymptomsProperName(newi)
                                    End If
                                    checker = True
                                End If
                            End If

                            itmatches = itmatches + 1
                        Loop
                    End If
                End If

                getarg = getarg + 1
            Loop

            newi = newi + 1

        Loop

        Cursor = Cursors.Default

    End Sub


    Private Sub ButLabsClicked_Click(sender As Object, e As EventArgs) Handles ButLabsClicked.Click

    End Sub

    Private Sub ButMedicationsClicked_Click(sender As Object, e As EventArgs) Handles ButMedicationsClicked.Click

    End Sub

    Private Sub ButSymptomsClicked_Click(sender As Object, e As EventArgs) Handles ButSymptomsClicked.Click

    End Sub

    Private Sub ButGeneralClicked_Click(sender As Object, e As EventArgs) Handles ButGeneralClicked.Click

    End Sub

    Private Sub ButHistoryClicked_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub address_TextChanged(sender As Object, e As EventArgs) Handles address.TextChanged

    End Sub

    Private Sub diabetes_CheckedChanged(sender As Object, e As EventArgs) Handles diabetes.CheckedChanged

    End Sub

    Private Sub work2_TextChanged(sender As Object, e As EventArgs) Handles work2.TextChanged

    End Sub

    Private Sub pregnant_CheckedChanged(sender As Object, e As EventArgs) Handles pregnant.CheckedChanged

    End Sub

    Private Sub other_TextChanged(sender As Object, e As EventArgs) Handles other.TextChanged

    End Sub

    ''' <summary>
    ''' Appends the chosen item to the other box, with a comma when it already has text.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If other.Text <> "" Then
            other.Text = other.Text + "," + ComboBox1.Text
        Else
            other.Text = ComboBox1.Text
        End If
    End Sub

End Class
