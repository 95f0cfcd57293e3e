' Handles the list selections and menu items of the brain analysis form, moving data between
' module-level arrays and the form's controls. Picking a saved patient in List13 finds its record
' in gpatientdata and fills the inquiry box, check boxes and age band from its fields. Picking a
' brain area in List4 finds its entry in gbrainmindarray and writes a report with headings into
' text2. List5 and List7 append picked terms to the comma-separated inquiry text, which the
' analysis, saved-inquiry and example menu items then work on. Several handlers call other
' handlers directly (Command5, Command6, Label6, analyze), and each MsgBox is framed by setting
' gmessageboxshown to True and back to False.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BrainAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the patient record matching the picked List13 entry. The entry is read as a name, then
    ''' a bracketed part. A record matches only if it begins with field 15 holding the name and
    ''' field 16 holding the bracketed part, each framed by Chr(1). For example, "abc [12]" gives
    ''' the key Chr(1) &amp; "15abc" &amp; Chr(1) &amp; "1612" &amp; Chr(1).
    ''' </summary>
    Private Sub List13_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List13.SelectedIndexChanged
        Dim gg As Short
        Dim gs, gd As String
        Dim gz3 As String
        Dim gage As Short
        Dim gsdate As String
        Dim gyearstring As Integer
        Dim gi As Short
        Dim gln As String
        Dim gtempinquiry As String
        Dim gf As String
        Dim gtempstring, gyear, gbdate As String

        ' Both ways out of this handler, the early Exit Sub and the normal end, put the cursor
        ' back to Default.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        gs = ""
        gf = ""
        gi = 1
        ' The scan starts at index 1 and stops at the first empty element, so the array needs an
        ' empty slot after its last record.
        Do While gpatientdata(gi) <> ""

            ' The entry is parsed again on every pass, with the same result each time. With no "["
            ' in it, gf and gs stay empty, and the key can only match a record whose fields 15 and
            ' 16 are empty.
            gln = List13.Text
            gg = InStr(gln, "[")
            If gg > 0 Then
                gf = Mid(gln, 1, gg - 1)
                gf = Trim(gf)
                gs = Mid(gln, gg + 1, 32000)
                ' Drops the final character, which is the closing bracket when the entry ends in
                ' "]", so "abc [12]" gives gf "abc" and gs "12".
                gs = Mid(gs, 1, Len(gs) - 1)
            End If

            gd = Chr(1) & "15" & gf & Chr(1) & "16" & gs & Chr(1)

            gg = InStr(gpatientdata(gi), gd)
            ' Only a match at position 1 counts, so the same text further inside some other record
            ' is ignored.
            If gg = 1 Then 'one of the inquiries
                ' The two command handlers run before any field is applied, so the settings below
                ' land on the state they leave. This handler itself only ever sets boxes to
                ' Checked and never clears one.
                Command5_Click(Command5, New System.EventArgs())
                Command6_Click(Command6, New System.EventArgs())
                Combo1.Text = ""
                gpatagenum = ""

                gg = InStr(gf, ",")
                gtempinquiry = GetFieldValuePatientData(gi, "24")

                ' Each pass replaces the first tab with a comma and trims spaces on both sides, so
                ' "a<tab> b<tab>c" becomes "a,b<tab>c" and then "a,b,c".
                gg = InStr(gtempinquiry, Chr(9))
                Do While gg > 0
                    gz3 = Trim(Mid(gtempinquiry, 1, gg - 1))
                    gbdate = Mid(gtempinquiry, gg + 1, 32000)
                    gbdate = Trim(gbdate)
                    gtempinquiry = gz3 & "," & gbdate
                    gg = InStr(gtempinquiry, Chr(9))

                Loop
                inquiry.Text = gtempinquiry

                ' These are substring tests, so "photophobia" or "photophobic" both match
                ' "photophob".
                gg = InStr(gtempinquiry, "light sensi")
                If gg > 0 Then light.CheckState = System.Windows.Forms.CheckState.Checked
                gg = InStr(gtempinquiry, "photophob")
                If gg > 0 Then light.CheckState = System.Windows.Forms.CheckState.Checked
                gg = InStr(gtempinquiry, "sound sensi")
                If gg > 0 Then sound.CheckState = System.Windows.Forms.CheckState.Checked

                ' Any non-empty value in these history fields counts as yes, whatever its text.
                ' Fields 38 and 40 both set the same aneurysm box.
                gtempstring = GetFieldValuePatientData(gi, "39") 'history of migraines
                If gtempstring <> "" Then
                    historyofmigraines.CheckState = System.Windows.Forms.CheckState.Checked
                End If

                gtempstring = GetFieldValuePatientData(gi, "47") 'has allergies
                If gtempstring <> "" Then
                    allergy.CheckState = System.Windows.Forms.CheckState.Checked
                End If

                gtempstring = GetFieldValuePatientData(gi, "41") 'history of cns tumors
                If gtempstring <> "" Then
                    historyoftumor.CheckState = System.Windows.Forms.CheckState.Checked
                End If

                gtempstring = GetFieldValuePatientData(gi, "38") 'history of aneurysms in family
                If gtempstring <> "" Then
                    aneurysmsinfamily.CheckState = System.Windows.Forms.CheckState.Checked
                End If

                gtempstring = GetFieldValuePatientData(gi, "39") 'history of migraines
                If gtempstring <> "" Then
                    historyofmigraines.CheckState = System.Windows.Forms.CheckState.Checked
                End If

                gtempstring = GetFieldValuePatientData(gi, "40") 'history of aneurysms in parents
                If gtempstring <> "" Then
                    aneurysmsinfamily.CheckState = System.Windows.Forms.CheckState.Checked
                End If

                ' Field 22 is only searched for keywords, and it is the only field here that can
                ' check the infections box.
                gyear = GetFieldValuePatientData(gi, "22")
                If gyear <> "" Then
                    gg = InStr(gyear, "migraine")
                    If gg > 0 Then historyofmigraines.CheckState = System.Windows.Forms.CheckState.Checked
                    gg = InStr(gyear, "light sensit")
                    If gg > 0 Then light.CheckState = System.Windows.Forms.CheckState.Checked
                    gg = InStr(gyear, "photophob")
                    If gg > 0 Then light.CheckState = System.Windows.Forms.CheckState.Checked
                    gg = InStr(gyear, "sound sensit")
                    If gg > 0 Then sound.CheckState = System.Windows.Forms.CheckState.Checked
                    gg = InStr(gyear, "infection")
                    If gg > 0 Then infections.CheckState = System.Windows.Forms.CheckState.Checked
                End If
                ' The sex field must be exactly "M" or "F". Any other value leaves both boxes as
                ' they were.
                gyear = GetFieldValuePatientData(gi, "05")
                If gyear = "M" Then male.CheckState = System.Windows.Forms.CheckState.Checked
                If gyear = "F" Then female.CheckState = System.Windows.Forms.CheckState.Checked

                gsdate = GetFieldValuePatientData(gi, "34")

                gbdate = GetFieldValuePatientData(gi, "02")
                gbdate = Trim(gbdate)

                ' VB.Right is needed because, inside a Form, Right alone names the form's own
                ' position property. The birth year is taken as the last four characters of field
                ' 02.
                gbdate = VB.Right(gbdate, 4) 'take only last 4 digits of year
                gbdate = Trim(gbdate)
                ' When those characters are not numeric, no age data is set and there is no early
                ' exit. The scan then goes on, so a later record with the same key is loaded over
                ' this one.
                If IsNumeric(gbdate) Then
                    gtempstring = CStr(Today)
                    gyear = CStr(Month(CDate(gtempstring)))
                    gyear = CStr(Year(CDate(gtempstring)))
                    If IsNumeric(gyear) Then
                        ' Age is the current year minus the birth year, ignoring month and day, so
                        ' it can be one more than the true age.
                        gage = CShort(Val(gyear)) - CShort(Val(gbdate))

                        gyearstring = Str(gage)
                        ' The flags overlap the bands. Age 8 checks child and gives "6-9", and age
                        ' 67 checks over70 and gives "60-69".
                        If gage <= 11 Then child.CheckState = System.Windows.Forms.CheckState.Checked
                        If gage >= 65 Then over70.CheckState = System.Windows.Forms.CheckState.Checked

                        ' An age below 0 matches no band, so Combo1 stays empty. Ages above
                        ' 89 all fall into "90-120".
                        If gage >= 0 And gage < 3 Then Combo1.Text = "0-2"
                        If gage > 2 And gage < 6 Then Combo1.Text = "3-5"
                        If gage > 5 And gage < 10 Then Combo1.Text = "6-9"
                        If gage > 9 And gage < 20 Then Combo1.Text = "10-19"
                        If gage > 19 And gage < 30 Then Combo1.Text = "20-29"
                        If gage > 29 And gage < 40 Then Combo1.Text = "30-39"
                        If gage > 39 And gage < 50 Then Combo1.Text = "40-49"
                        If gage > 49 And gage < 60 Then Combo1.Text = "50-59"
                        If gage > 59 And gage < 70 Then Combo1.Text = "60-69"
                        If gage > 69 And gage < 80 Then Combo1.Text = "70-79"
                        If gage > 79 And gage < 90 Then Combo1.Text = "80-89"
                        If gage > 89 Then Combo1.Text = "90-120"

                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If
                End If

            End If
            gi = gi + 1
        Loop
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Shows the description of the brain entry picked in List4. A leading "(...)" prefix is
    ''' removed, so "(3) cortex" becomes "cortex". The remaining name is compared, ignoring case,
    ''' with the translated field 15 of each gbrainmindarray entry.
    ''' </summary>
    Private Sub List4_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List4.SelectedIndexChanged
        Dim i As Short
        Dim gxz3 As String
        Dim gg2 As Short
        Dim gln As String
        Dim found As Boolean

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Reset first, so the pointer stays 0 when nothing matches.
        gmaintmaincurptr = 0

        nl = vbCrLf
        found = False
        gln = List4.SelectedItem
        gln = Trim(gln)

        If VB.Left(gln, 1) = "(" Then
            gg2 = InStr(gln, ")")
            If gg2 > 0 Then
                gln = Mid(gln, gg2 + 1, 3200)
            End If
            gln = Trim(gln)
        End If
        i = 1
        ' The loop ends at the first empty entry or at a match. Entries equal to "0" are skipped
        ' without ending the scan.
        Do While gbrainmindarray(i) <> "" And Not found
            If gbrainmindarray(i) <> "0" Then
                If LCase(TranslateDescription(GetFieldValue(gbrainmindarray(i), "15"))) = LCase(gln) Then
                    found = True
                End If
            End If
            i = i + 1
        Loop
        If found Then
            text2.Text = ""
            ' i was incremented once more after the match, so a match at entry 4 leaves i at 5 and
            ' the pointer at 4.
            gmaintmaincurptr = i - 1
            gxz3 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "15")
            text2.Text = TranslateDescription(gxz3)
            ' The section texts go into shared gfield variables, which still hold these values
            ' after the handler returns.
            gfield1 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "01")
            gfield2 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "02")
            gfield3 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "03")
            gfield4 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "04")
            gfield5 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "05")
            gfield6 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "06")
            gfield8 = GetFieldValue(gbrainmindarray(gmaintmaincurptr), "08")

            gfield1 = TranslateDescription(gfield1)
            gfield2 = TranslateDescription(gfield2)
            gfield3 = TranslateDescription(gfield3)
            gfield4 = TranslateDescription(gfield4)
            gfield5 = TranslateDescription(gfield5)
            gfield6 = TranslateDescription(gfield6)
            gfield8 = TranslateDescription(gfield8)

            ' Each non-empty field gets a heading and a blank line. Empty fields add nothing, so
            ' text2 holds the title and then only the sections that have content, each separated
            ' by a blank line.
            If gfield1 <> "" Then gfield1 = "Description" & nl & nl & FormatViewSingleSpace(gfield1, vbTab)
            If gfield2 <> "" Then gfield2 = "Anatomy/Function" & nl & nl & FormatViewSingleSpace(gfield2, vbTab)
            If gfield3 <> "" Then gfield3 = "Detailed Summary" & nl & nl & FormatViewSingleSpace(gfield3, vbTab)
            If gfield4 <> "" Then gfield4 = "Associations" & nl & nl & FormatViewSingleSpace(gfield4, vbTab)
            If gfield5 <> "" Then gfield5 = "Tests" & nl & nl & FormatViewSingleSpace(gfield5, vbTab)
            If gfield6 <> "" Then gfield6 = "Symptoms/Signs" & nl & nl & FormatViewSingleSpace(gfield6, vbTab)
            If gfield8 <> "" Then gfield8 = "Area/Psyche/Function" & nl & nl & FormatViewSingleSpace(gfield8, vbTab)

            gfield8 = FormatViewSingleSpace(gfield8, vbTab)
            If gfield1 <> "" Then text2.Text = text2.Text & nl & nl & gfield1
            If gfield2 <> "" Then text2.Text = text2.Text & nl & nl & gfield2
            If gfield3 <> "" Then text2.Text = text2.Text & nl & nl & gfield3
            If gfield4 <> "" Then text2.Text = text2.Text & nl & nl & gfield4
            If gfield5 <> "" Then text2.Text = text2.Text & nl & nl & gfield5
            If gfield6 <> "" Then text2.Text = text2.Text & nl & nl & gfield6
            If gfield8 <> "" Then text2.Text = text2.Text & nl & nl & gfield8

        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Appends the term picked in List5 to the inquiry, unless it is already one of its entries.
    ''' ImproveFormat reformats the term except when gcurrentlist is "hl".
    ''' </summary>
    Private Sub List5_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List5.SelectedIndexChanged
        Dim ginquiry As String
        Dim gx As Short

        ginquiry = List5.SelectedItem
        If gcurrentlist <> "hl" Then ginquiry = ImproveFormat(ginquiry)

        ' Only a whole comma-separated entry counts as already present, so "headache" can join an
        ' inquiry that holds "throbbing headache".
        gx = InStr("," & Replace(inquiry.Text, ", ", ",") & ",", "," & ginquiry & ",")
        ' Replacing ", " with "," first lets both "a, b" and "a,b" count as already holding the
        ' term "b".
        If gx > 0 Then
            gmessageboxshown = True
            MsgBox("Already part of the inquiry")
            gmessageboxshown = False
            Exit Sub
        End If

        ' Trimming first lets a closing comma be seen: "a," becomes "a,x", "a" becomes "a,x", and
        ' an empty inquiry becomes just "x".
        inquiry.Text = Trim(inquiry.Text)
        If inquiry.Text <> "" Then
            If VB.Right(inquiry.Text, 1) = "," Then
                inquiry.Text = inquiry.Text & ginquiry
            Else
                inquiry.Text = inquiry.Text & "," & ginquiry
            End If
        End If
        If inquiry.Text = "" Then
            inquiry.Text = ginquiry
        End If

    End Sub
    ''' <summary>
    ''' Appends the picked List7 term the same way as List5, but ImproveFormat always applies and
    ''' the term is added even when already present.
    ''' </summary>
    Private Sub List7_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List7.SelectedIndexChanged
        Dim ginquiry As String


        ginquiry = List7.SelectedItem
        ginquiry = ImproveFormat(ginquiry)
        inquiry.Text = Trim(inquiry.Text)
        If inquiry.Text <> "" Then
            If VB.Right(inquiry.Text, 1) = "," Then
                inquiry.Text = inquiry.Text & ginquiry
            Else
                inquiry.Text = inquiry.Text & "," & ginquiry
            End If
        End If
        If inquiry.Text = "" Then
            inquiry.Text = ginquiry
        End If
    End Sub
    ''' <summary>
    ''' CheckState 1 is Checked. Checking male unchecks female and clears gpatientisawoman.
    ''' Unchecking male only clears gpatientisaman and leaves female as it is.
    ''' </summary>
    Private Sub male_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles male.CheckStateChanged
        If male.CheckState = 1 Then gpatientisaman = True Else gpatientisaman = False

        If male.CheckState = 1 Then
            gpatientisawoman = False
            female.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

    End Sub
    ''' <summary>
    ''' Refills List8 with abbreviated condition names, then runs Label6_Click as if the label had
    ''' been clicked. gusaversion 0 or 1 picks the spelling of the TIA entry; any other value leaves
    ''' that entry out.
    ''' </summary>
    Public Sub mnAcor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnAcor.Click
        List8.Items.Clear()
        List8.Items.Add("AD Alzheimer's disease")
        List8.Items.Add("ADHD Attention Deficit Disorder")
        List8.Items.Add("GB Guillan Barre syndrome")
        List8.Items.Add("HD Huntington's disease (chorea)")
        List8.Items.Add("MD Moyamoya disease")
        List8.Items.Add("MS Multiple Sclerosis")
        List8.Items.Add("MG Myesthenia Gravis")
        List8.Items.Add("PD Parkinson's")
        If gusaversion = 0 Then
            List8.Items.Add("TIA Transient Ischaemic Attack")
        End If
        If gusaversion = 1 Then
            List8.Items.Add("TIA Transient Ischemic Attack")
        End If
        Label6_Click(Label6, New System.EventArgs())

    End Sub
    Public Sub mnback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnBack.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Overwrites whatever the inquiry held with a fixed example, then runs the analysis on it at
    ''' once through analyze_Click.
    ''' </summary>
    Public Sub mncompmig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mncompmig.Click
        inquiry.Text = "headache/s,eyes sensitive to light,severe headache, severe headache, head feeling as if it was being blown out from the side,severe pain on one side of the head,trigger appears to be perfume"
        analyze_Click(analyze, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Keeps a copy of the inquiry in gsavedinquiry, with line breaks removed by RemoveCRLF, and
    ''' sets gconfigchangeflag to 1. An empty inquiry is refused and leaves the earlier saved copy
    ''' untouched.
    ''' </summary>
    Public Sub mnCopyInquiry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCopyInquiry.Click
        If inquiry.Text = "" Then
            gmessageboxshown = True
            MsgBox("No symptoms/signs to save")
            gmessageboxshown = False
            Exit Sub
        End If
        gsavedinquiry = inquiry.Text
        gsavedinquiry = RemoveCRLF(gsavedinquiry)

        gmessageboxshown = True
        MsgBox("Saved")
        gmessageboxshown = False
        gconfigchangeflag = 1
    End Sub
    ''' <summary>
    ''' SaveSetupFile must run first, because End stops the whole program at once without the form's
    ''' normal closing.
    ''' </summary>
    Public Sub mnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnExit.Click
        SaveSetupFile()
        End
    End Sub
    ''' <summary>
    ''' Of the six lists, only List4 is left visible. List8 is refilled with two groups of suggested
    ''' signs while hidden, and then Label6_Click runs.
    ''' </summary>
    Public Sub mnHelpCom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnHelpCom.Click
        List1.Visible = False
        List4.Visible = True
        List5.Visible = False
        List7.Visible = False
        List8.Visible = False
        List13.Visible = False

        List8.Items.Clear()
        List8.Items.Add("Source 1 suggests")
        List8.Items.Add(" ")
        List8.Items.Add("frequent headaches")
        List8.Items.Add("vomiting")
        List8.Items.Add("loss of appetite")
        List8.Items.Add("changes in mood and personality")
        List8.Items.Add("changes in ability to think and learn")
        List8.Items.Add("seizures")
        List8.Items.Add(" ")
        List8.Items.Add(" ")
        List8.Items.Add("Source 2 suggests")
        List8.Items.Add(" ")
        List8.Items.Add("headaches that often are worse in the morning")
        List8.Items.Add("seizures(convulsions)")
        List8.Items.Add("nausea or vomiting")
        List8.Items.Add("weakness or loss of feeling in the arms or legs")
        List8.Items.Add("stumbling or lack of coordination when walking")
        List8.Items.Add("abnormal eye movements or changes in vision")
        List8.Items.Add("drowsiness")
        List8.Items.Add("changes in personality or memory")
        List8.Items.Add("changes in speech")
        List8.Items.Add("changes in hearing")

        Label6_Click(Label6, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Stores a document title and "helpfile" in shared variables before showing the Databank form.
    ''' The wait cursor is set here and is not reset in this method.
    ''' </summary>
    Public Sub mnHelpInf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnHelpInf.Click
        gwantdoctitle = "Brain/Mental Concerns Results Interpretation"
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub
End Class
