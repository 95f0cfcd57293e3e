' Handlers for the Analysis1 form that swap the shared text pane Text22 between views of the
' illness picked by patternpointer, such as pattern, differential, causes and incidence, and track
' which view label is active. The critical-symptom menus join fixed slices of the critical array
' into globalsavetemp1/2/3 before showing Form13, and the help menus set gwantdoctitle and
' gdatabankdatabasename before showing Databank. Checked items in List4 map onto gf* filter flags
' by exact text. Patient-category check boxes keep the gpatient* globals in step, using the
' checkbox field to stop linked boxes from re-running each other's handlers. Several result labels
' load an illness number into patternpointer and reuse labmatches_Click to show it.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    Private d As String
	
    ''' <summary>
    ''' Builds the pattern view of the illness in patternpointer: age line, translated title and the
    ''' text from PreparePatternDisplay. A zero patternpointer returns before any control changes,
    ''' so the pane keeps what it showed before.
    ''' </summary>
    Private Sub labpattern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labpattern.Click
        Dim temp As String
        Dim titletranslate As String = ""

		If patternpointer = 0 Then
			Exit Sub
		End If

        ' Each view handler hides WebBrowser1 first and then writes into Text22.
        If WebBrowser1.Visible = True Then
            WebBrowser1.Visible = False
        End If

        Me.Cursor = Cursors.WaitCursor

        Text22.Text = ""


        ' Each view handler calls these two in this order before filling the pane.
        SetLabelColours()
        SetActiveLabelColours()

        labages.Text = ""

        ' When GetTypicalAgeAtPresentation returns an empty string, labages stays blank and no
        ' prefix is shown.
        temp = GetTypicalAgeAtPresentation(patternpointer)
        If temp <> "" Then
            labages.Text = "Typical presentation age " & temp
        End If

        ' The title comes from the illness array at the same index as the pattern, then goes
        ' through TranslateDescription.
        titletranslate = illness(patternpointer)
        titletranslate = TranslateDescription(titletranslate)
        entryname.Text = titletranslate


        Text22.Text = PreparePatternDisplay(patternpointer)


        ' The clicked label is swapped for its "2" twin, the same swap made by labdiagnosis,
        ' labcauses and labincidence; only this view also enables Command3.
        labpattern2.Visible = True
        labpattern.Visible = False
        Command3.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub
	
    Private Sub mnViews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnViews.Click
        'v304

    End Sub
	
    Private Sub label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label21.Click
        HideLists()
        List7.Visible = True
		label21.Visible = False
		label21b.Visible = True
    End Sub
	
    ''' <summary>
    ''' Differential view: a zero patternpointer leaves the pane untouched, as in the other view
    ''' handlers.
    ''' </summary>
    Private Sub labdiagnosis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labdiagnosis.Click
        'v304b
        If patternpointer = 0 Then
            Exit Sub
        End If


        If WebBrowser1.Visible = True Then
            WebBrowser1.Visible = False
        End If

        Me.Cursor = Cursors.WaitCursor

        Text22.Text = ""

        nl = Chr(13) & Chr(10)

        SetLabelColours()
        SetActiveLabelColours()

        ' The text is field "27" of the record held in elements(patternpointer). It is translated,
        ' then reformatted with a tab separator, and is kept in gmaintdifferential as well as
        ' shown in Text22.
        gmaintdifferential = GetFieldFromMain(elements(patternpointer), "27") 'v304b
        gmaintdifferential = TranslateDescription(gmaintdifferential) 'v1740
        gmaintdifferential = FormatViewSingleSpace(gmaintdifferential, vbTab)

        Text22.Text = gmaintdifferential 'v304b
        labdiagnosis.Visible = False 'v304b
        labdiagnosis2.Visible = True 'v304b
        Me.Cursor = Cursors.Default 'v304b

    End Sub
	
    ''' <summary>
    ''' Causes view: joins field "28" of the main record with the translated commoncauses entry for
    ''' the same index.
    ''' </summary>
    Private Sub labcauses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labcauses.Click

        'v304b
        If patternpointer = 0 Then
            Exit Sub
        End If

        If WebBrowser1.Visible = True Then
            WebBrowser1.Visible = False
        End If
        Me.Cursor = Cursors.WaitCursor


        nl = Chr(13) & Chr(10)

        Text22.Text = ""


        nl = Chr(13) & Chr(10)

        SetLabelColours()
        SetActiveLabelColours()

        Dim temptext As String
        Dim temphpi As String
        Dim temp As String

        temptext = TranslateDescription(commoncauses(patternpointer))
        temphpi = GetFieldFromMain(elements(patternpointer), "28")

        ' With field 28 = "A" and causes = "B", temp becomes "A" Tab Tab "Causes" Tab Tab "B". If
        ' only one part is non-empty, that part is used alone. If both are empty, formatting is
        ' skipped and the pane is left empty.
        temp = ""
        If temphpi <> "" Then
            temp = temphpi
        End If
        If temptext <> "" Then
            If temphpi = "" Then
                temp = temptext
            Else
                temp = temp & vbTab & vbTab & "Causes" & vbTab & vbTab & temptext
            End If
        End If

        If temp <> "" Then
            temp = FormatViewSingleSpace(temp, vbTab)
        End If


        Text22.Text = temp
        labcauses.Visible = False
        labcauses2.Visible = True
        Me.Cursor = Cursors.Default


    End Sub
	
    ''' <summary>
    ''' Incidence view: field "34" of the record for patternpointer is translated and reformatted,
    ''' then kept in gmaintincdetails and shown.
    ''' </summary>
    Private Sub labincidence_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labincidence.Click

        'v304b
        If patternpointer = 0 Then
            Exit Sub
        End If
        If WebBrowser1.Visible = True Then
            WebBrowser1.Visible = False 'v312
        End If

        Me.Cursor = Cursors.WaitCursor 'v304b

        Text22.Text = ""

        nl = Chr(13) & Chr(10)

        SetLabelColours()
        SetActiveLabelColours()
        'v304b
        gmaintincdetails = GetFieldFromMain(elements(patternpointer), "34")
        gmaintincdetails = TranslateDescription(gmaintincdetails) 'v1740
        gmaintincdetails = FormatViewSingleSpace(gmaintincdetails, vbTab)
        Text22.Text = gmaintincdetails 'v304b
        labincidence.Visible = False 'v304b
        labincidence2.Visible = True 'v304b
        Me.Cursor = Cursors.Default 'v304b

    End Sub
	
    ''' <summary>
    ''' Joins critical(1) to critical(34) with a blank line between entries. The title goes in
    ''' globalsavetemp1 and the body in globalsavetemp2, and globalsavetemp3 is cleared before
    ''' Form13 is shown. The child, elderly and pregnancy handlers repeat this with other slices.
    ''' </summary>
    Public Sub hcritadult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hcritadult.Click
        Dim i As Short

        Me.Cursor = Cursors.WaitCursor

        globalsavetemp3 = "" 'v1850

        globalsavetemp1 = "Critical Symptoms in Adults"
        nl = Chr(13) & Chr(10)
        globalsavetemp2 = critical(1)
        ' The loop starts at 2 because the first entry seeds the string, so there is no leading
        ' separator. With 34 entries, 33 double CR-LF breaks are inserted.
        For i = 2 To 34
            globalsavetemp2 = globalsavetemp2 & nl & nl & critical(i)
        Next i
        globalsavetemp2 = TranslateDescription(globalsavetemp2)
        ' Each critical-symptoms handler sets ghelpcalled to 0 before Form13.Show.
        ghelpcalled = 0 'v1770
        Form13.Show() 'v12
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Children use critical(35) to critical(53), 19 entries, in the same layout as the adult list.
    ''' </summary>
    Public Sub hcritchild_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hcritchild.Click
        Dim i As Short

        Me.Cursor = Cursors.WaitCursor

        globalsavetemp3 = "" 'v1850
        globalsavetemp1 = "Critical Symptoms in Children"
        nl = Chr(13) & Chr(10)
        globalsavetemp2 = critical(35)
        For i = 36 To 53
            globalsavetemp2 = globalsavetemp2 & nl & nl & critical(i)
        Next i
        globalsavetemp2 = TranslateDescription(globalsavetemp2)
        ghelpcalled = 0 'v1770
        Form13.Show() 'v12
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The elderly list uses critical(54) to critical(63), 10 entries.
    ''' </summary>
    Public Sub hcritelder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hcritelder.Click
        Dim i As Short

        Me.Cursor = Cursors.WaitCursor

        globalsavetemp3 = "" 'v1850
        globalsavetemp1 = "Critical Symptoms in the Elderly"
        nl = Chr(13) & Chr(10)
        globalsavetemp2 = critical(54)
        For i = 55 To 63
            globalsavetemp2 = globalsavetemp2 & nl & nl & critical(i)
        Next i
        globalsavetemp2 = TranslateDescription(globalsavetemp2)
        ghelpcalled = 0 'v1770
        Form13.Show() 'v12
        Me.Cursor = Cursors.Default
    End Sub
	
    ''' <summary>
    ''' Both help handlers set gwantdoctitle and gdatabankdatabasename = "helpfile" before
    ''' Databank.Show. Only the requested title differs between them.
    ''' </summary>
    Public Sub hdocs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hdocs.Click
        Me.Cursor = Cursors.WaitCursor
        gwantdoctitle = "Documentation and General Concepts"
        gdatabankdatabasename = "helpfile"
        Databank.Show() 'v6
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub hfirstime_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hfirstime.Click
        gwantdoctitle = "Analysis 1 - Overview"
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        Databank.Show() 'v6
        Me.Cursor = Cursors.Default
    End Sub
	
    Private Sub Combo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo4.SelectedIndexChanged
    End Sub
	
    ''' <summary>
    ''' Asks for confirmation and then deletes the file "Compile" under gdrivetouse &amp;
    ''' gusenetdirectory. Answering No returns without changes.
    ''' </summary>
    Private Sub mline1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mline1.Click	
		Dim response As String
        'v1640
        On Error GoTo norecord

        response = MsgBox("Confirm delete request?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "User Response Required")
        If response = vbYes Then
            Kill(gdrivetouse & gusenetdirectory & "\Compile")
            ' gmessageboxshown is set to True only while the message box is open, as in the other
            ' MsgBox calls here.
            gmessageboxshown = True 'v1792
            MsgBox("Compilation Matrix deleted. " & gproduct & " will terminate") 'v1720
            gmessageboxshown = False 'v1792
            End
        Else
            Exit Sub
        End If
norecord:
    End Sub
	
    ''' <summary>
    ''' Opens IRCview only when an inquiry text exists and saveitpat(1) is non-zero. Otherwise it
    ''' shows a message and returns.
    ''' </summary>
    Private Sub IRCviewshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IRCviewshow.Click

        If goriginalinquiry = "" Or saveitpat(1) = 0 Then 'v1676
            gmessageboxshown = True 'v1792
            MsgBox("No inquiry has been entered or no analysis performed")
            gmessageboxshown = False 'v1792
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        IRCview.Show() 'v1724
        Me.Cursor = Cursors.Default

    End Sub
	
    Private Sub List4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List4.SelectedIndexChanged

    End Sub
	
    ''' <summary>
    ''' Rebuilds List4 in a fixed order and clears every gf* filter flag. Items.Clear also drops any
    ''' check marks. Each added string must match a literal in CheckList4CheckedItems exactly, or
    ''' checking it sets no flag.
    ''' </summary>
    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command7.Click
        List4.Items.Clear()
		List4.Items.Add("abdomen")
        List4.Items.Add("abdominal symptoms related to meals") 'v1794
		List4.Items.Add("anxiety,nervousness")
        ' gusaversion picks the spelling. For any value other than 0 or 1, neither "behaviour" nor
        ' "behavior" is added, and the same holds for diarrhoea and diarrhea.
        If gusaversion = 0 Then
            List4.Items.Add("behaviour")
        End If
		If gusaversion = 1 Then
            List4.Items.Add("behavior")
        End If

        List4.Items.Add("breast")  'v1608
		List4.Items.Add("breathing")
		List4.Items.Add("chest")
        List4.Items.Add("chest (severe or crushing or stabbing or squeezing)")
        List4.Items.Add("cough")
        If gusaversion = 0 Then
            List4.Items.Add("diarrhoea")
        End If
        If gusaversion = 1 Then
            List4.Items.Add("diarrhea")
        End If
        List4.Items.Add("gait,balance,coordination")
        List4.Items.Add("ECG (EKG)") 'v304b
        List4.Items.Add("fever")
        List4.Items.Add("headache")
        List4.Items.Add("itching")
        List4.Items.Add("joint")
        List4.Items.Add("muscle spasm")
        List4.Items.Add("muscle stiffness")
        List4.Items.Add("muscle wasting")
        List4.Items.Add("muscle weakness")
        List4.Items.Add("tingling, numbness")
        List4.Items.Add("tremor,trembling")
        List4.Items.Add("radiating")
        List4.Items.Add("rash")
        List4.Items.Add("urinary")
        List4.Items.Add("vomiting")
        List4.Items.Add("vulva or vagina or mestruation") 'v1608
        List4.Items.Add("vision")
        List4.Items.Add("swelling, inflammation")

        gfabdomen = False
        gfanxiety = False
        gfbehave = False
        gfbreathing = False
        gfchest = False
		gfchestsevere = False 'v1774
		gfcough = False
		gfdiarrhea = False
		gffever = False
		gfgait = False
		gfheadache = False
		gfitch = False
		gfjoint = False
		gftingling = False
		gfrash = False
		gftremble = False
		gfvomiting = False
		gfvision = False
        gfradiating = False
        gfswell = False
        gfitch = False
        gfmusclespasm = False
        gfmuscleweakness = False
        gfmusclewasting = False
        gfmusclestiffness = False
        gftremble = False
        gfvulva = False 'v1608
        gfabdomenmeals = False  'v1794
        gfbreast = False
        gfurinary = False
        gfecg = False
    End Sub
	
    ''' <summary>
    ''' Recomputes every gf* flag from the items now checked in List4. All flags are first set to
    ''' False, so an unchecked or unrecognised item leaves its flag off, and an empty checked set
    ''' clears them all.
    ''' </summary>
    Private Sub CheckList4CheckedItems()

        'v304b
        Dim itm As Object 'does not seem possible to declare as something else
        ' this approach allows for the fact that List4 was originally a single column list
        gfabdomen = False
        gfanxiety = False
        gfbehave = False
        gfbreathing = False
        gfchest = False
        gfchestsevere = False 'v1774
        gfcough = False
        gfdiarrhea = False
        gffever = False
        gfitch = False
        gfgait = False
        gfheadache = False
        gfitch = False
        gfjoint = False
        gftingling = False
        gfrash = False
        gftremble = False
        gfvomiting = False
        gfvision = False
        gfradiating = False 'v262
        gfswell = False 'v137
        gfitch = False
        gfmusclespasm = False
        gfmuscleweakness = False
        gfmusclewasting = False
        gfmusclestiffness = False
        gfvulva = False 'v1608
        gftremble = False 'v1608
        gfabdomenmeals = False  'v1794
        gfbreast = False
        gfurinary = False
        gfecg = False


        ' Each checked item is compared against every literal. A match sets its flag, and repeated
        ' matches just set it again.
        For Each itm In List4.CheckedItems

            If itm = "abdomen" Then
                gfabdomen = True
            End If

            If itm = "abdominal symptoms related to meals" Then
                gfabdomenmeals = True
            End If

            If itm = "anxiety,nervousness" Then
                gfanxiety = True
            End If


            ' Both spellings map to gfbehave, so the filter works whichever list variant Command7
            ' built.
            If itm = "behaviour" Then
                gfbehave = True
            End If
            If itm = "behavior" Then
                gfbehave = True
            End If

            If itm = "breathing" Then
                gfbreathing = True
            End If
            If itm = "chest" Then
                gfchest = True
            End If
            ' Besides setting gfchestsevere, this appends "severe chest symptoms" to Text1 unless
            ' goriginalinquiry already contains that phrase. It is comma-joined, so a Text1 of
            ' "cough" becomes "cough,severe chest symptoms".
            If itm = "chest (severe or crushing or stabbing or squeezing)" Then
                If InStr(goriginalinquiry, "severe chest symptoms") = 0 Then
                    If Text1.Text = "" Then
                        Text1.Text = "severe chest symptoms"
                    Else
                        Text1.Text = Text1.Text & "," & "severe chest symptoms"
                    End If
                End If
                gfchestsevere = True
            End If

            If itm = "cough" Then
                gfcough = True
            End If
            ' Both spellings set the one gfdiarrhea flag.
            If itm = "diarrhoea" Or itm = "diarrhea" Then
                gfdiarrhea = True
            End If
            If itm = "fever" Then
                gffever = True
            End If

            If itm = "gait,balance,coordination" Then
                gfgait = True
            End If
            If itm = "headache" Then
                gfheadache = True
            End If
            If itm = "itching" Then
                gfitch = True
            End If
            If itm = "itching" Then
                gfitch = True
            End If
            If itm = "joint" Then
                gfjoint = True
            End If
            If itm = "muscle spasm" Then
                gfmusclespasm = True
            End If
            If itm = "muscle stiffness" Then
                gfmusclestiffness = True
            End If
            If itm = "muscle wasting" Then
                gfmusclewasting = True
            End If
            If itm = "muscle weakness" Then
                gfmuscleweakness = True
            End If
            If itm = "tingling, numbness" Then
                gftingling = True
            End If
            If itm = "rash" Then 'v1676
                gfrash = True
            End If

            If itm = "vomiting" Then
                gfvomiting = True
            End If
            If itm = "vision" Then
                gfvision = True
            End If
            If itm = "breast" Then
                gfbreast = True
            End If
            If itm = "urinary" Then
                gfurinary = True
            End If
            If itm = "ECG (EKG)" Then
                gfecg = True
            End If


            If itm = "tremor,trembling" Then
                gftremble = True 'v262
            End If

            If itm = "radiating" Then
                gfradiating = True 'v262
            End If

            ' Both the spaced and unspaced forms set gfswell. Command7 adds the spaced form.
            If itm = "swelling,inflammation" Or itm = "swelling, inflammation" Then
                gfswell = True 'v137
            End If

            If itm = "vulva or vagina or mestruation" Then
                gfvulva = True 'v1608
            End If


        Next itm

    End Sub

    ''' <summary>
    ''' The checkbox field guards against re-entry. Setting Check1.Checked below raises
    ''' Check1_CheckedChanged, which returns at once because checkbox is 1. Each handler therefore
    ''' sets the globals for linked boxes itself. Here ticking Check2 sets gpatientisawoman, clears
    ''' gpatientisaman and unticks Check1.
    ''' </summary>
    Private Sub Check2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check2.CheckedChanged
        If checkbox = 1 Then Exit Sub

        checkbox = 1

        If Check2.Checked = True Then
            gpatientisawoman = True
            gpatientisaman = False
            Check1.Checked = False
        End If
        If Check2.Checked = False Then
            gpatientisawoman = False
        End If

        checkbox = 0

    End Sub

    ''' <summary>
    ''' Ticking pregnancy also ticks Check2 and sets the woman flag. It clears the man flag and
    ''' Check1, and the elderly flag and Check5. Unticking clears only gpatientispregnant, so the
    ''' woman flag stays set.
    ''' </summary>
    Private Sub Check4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check4.CheckedChanged
        If checkbox = 1 Then Exit Sub

        checkbox = 1

        If Check4.Checked = True Then
            Check5.Checked = False
            gpatientiselderly = False
            gpatientisawoman = True
            Check2.Checked = True
            gpatientispregnant = True
            gpatientisaman = False
            Check1.Checked = False
        End If
        If Check4.Checked = False Then
            gpatientispregnant = False
        End If

        checkbox = 0
    End Sub


    ''' <summary>
    ''' Ticking Check1 clears the woman and pregnant flags and unticks Check2 and Check4. Their
    ''' handlers do not run while checkbox is 1.
    ''' </summary>
    Private Sub Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        If checkbox = 1 Then Exit Sub

        checkbox = 1

        If Check1.Checked = True Then
            gpatientisawoman = False
            gpatientisaman = True
            Check2.Checked = False
            gpatientispregnant = False
            Check4.Checked = False
        End If
        If Check1.Checked = False Then
            gpatientisaman = False
        End If


        checkbox = 0


    End Sub

    ''' <summary>
    ''' Ticking Check3 sets the child flag and clears the elderly flag and Check5. Unticking clears
    ''' only gpatientisachild.
    ''' </summary>
    Private Sub Check3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check3.CheckedChanged
        If checkbox = 1 Then Exit Sub

        checkbox = 1

        If Check3.Checked = True Then

            gpatientisachild = True
            gpatientiselderly = False
            Check5.Checked = False
        End If
        If Check3.Checked = False Then
            gpatientisachild = False
        End If

        checkbox = 0
    End Sub

    ''' <summary>
    ''' The neonate and baby flags are reset first, so unticking clears both. Ticking also sets the
    ''' child flag, ticks Check3 and clears the elderly flag and Check5. Unticking leaves
    ''' gpatientisachild as it was.
    ''' </summary>
    Private Sub Check6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check6.CheckedChanged
        If checkbox = 1 Then Exit Sub

        checkbox = 1

        gpatientisaneonate = False
        gpatientisababy = False

        If Check6.Checked = True Then
            gpatientisaneonate = True
            gpatientisababy = True
            gpatientisachild = True
            Check3.Checked = True
        End If

        If Check6.Checked = True Then
            gpatientiselderly = False
            Check5.Checked = False
        End If

        checkbox = 0
    End Sub

    ''' <summary>
    ''' Every text change copies the box into gcountry and sets gconfigchangeflag to 1.
    ''' </summary>
    Private Sub countrytext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles countrytext.TextChanged
        'ver3616
        gcountry = countrytext.Text
        gconfigchangeflag = 1

    End Sub
	
    Private Sub mnCritical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCritical.Click
	End Sub
	
    Private Sub xyz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xyz.Click

	End Sub
	
    ''' <summary>
    ''' The pregnancy list uses critical(64) to critical(74), 11 entries, joined like the other
    ''' critical lists.
    ''' </summary>
    Private Sub critpreg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles critpreg.Click

        Dim i As Short

        Me.Cursor = Cursors.WaitCursor

        globalsavetemp3 = "" 'v1850
        globalsavetemp1 = "Critical Symptoms during Pregnancy"
        nl = Chr(13) & Chr(10)
        globalsavetemp2 = critical(64)
        For i = 65 To 74
            globalsavetemp2 = globalsavetemp2 & nl & nl & critical(i)
        Next i
        globalsavetemp2 = TranslateDescription(globalsavetemp2)
        ghelpcalled = 0
        Form13.Show()
        Me.Cursor = Cursors.Default

    End Sub
	
    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub
	
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub
	
    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click

    End Sub
	
    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click

    End Sub
	
    ''' <summary>
    ''' Loads illness number f1illnumber7 into patternpointer and calls labmatches_Click directly,
    ''' with labmatches as the sender. Label12, Label39 and Label42 do the same with numbers 8, 9
    ''' and 10.
    ''' </summary>
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        patternpointer = f1illnumber7
        labmatches_Click(labmatches, New System.EventArgs())
    End Sub
	
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        patternpointer = f1illnumber8
        labmatches_Click(labmatches, New System.EventArgs())

    End Sub
	
    Private Sub Label39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label39.Click
        patternpointer = f1illnumber9
        labmatches_Click(labmatches, New System.EventArgs())

    End Sub
	
    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click
        patternpointer = f1illnumber10
        labmatches_Click(labmatches, New System.EventArgs())

    End Sub
	
    ''' <summary>
    ''' Same routing as Label8_Click, using f1illnumber11.
    ''' </summary>
    Private Sub Label46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        patternpointer = f1illnumber11
        labmatches_Click(labmatches, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Same routing as Label8_Click, using f1illnumber1.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs)
        patternpointer = f1illnumber1
        labmatches_Click(labmatches, New System.EventArgs())
    End Sub
End Class
