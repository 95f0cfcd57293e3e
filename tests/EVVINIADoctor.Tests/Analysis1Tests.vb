''' <summary>Analysis 1 (general symptoms): the analysis, its lists, options and patient data.</summary>
Public Class Analysis1Tests
    ''' <summary>
    ''' xUnit makes a new instance of the class for each fact, so TestHost.Start runs before every
    ''' test here.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
    End Sub

    ''' <summary>
    ''' Three comma-separated terms, the same form the analysis box holds. Later tests append to it,
    ''' so picking "headache/s" must give this text plus ",headache/s".
    ''' </summary>
    Private Const Inquiry As String = "temperature or fever,sore throat,catarrh or runny nose"

    ''' <summary>Analysis Choices > Analysis 1 on the main window, activated as the window manager does.</summary>
    Friend Shared Function Open() As Analysis1
        ' Opens the form and then resets its settings: six unticked boxes, no age, no medications,
        ' one required match. Each test therefore starts from the same settings whatever an
        ' earlier test left behind.
        Dim a As Analysis1 = Nothing
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.Analysis1ToolStripMenuItem.PerformClick()
                   a = TestHost.Forms.Analysis1
                   Ui.Raise(a, "OnActivated")
                   a.Button3.PerformClick()
                   a.Button5.PerformClick()
                   For Each c As CheckBox In {a.Check1, a.Check2, a.Check3, a.Check4, a.Check5, a.CheckBox1}
                       c.Checked = False
                   Next
                   a.patrealage.Text = ""
                   a.medicationsbox.Text = ""
                   ' "1" is the low setting: the minimum-match test records the row count under
                   ' it, then expects fewer rows, but at least one, under "70".
                   a.requiredmatches.Text = "1"
               End Sub)
        Return a
    End Function

    ''' <summary>
    ''' Typing into Text1 and raising the analyze button's OnClick is the whole analysis. The
    ''' optional answer goes to Ui.Run with it, so any form the analysis shows can be handled, such
    ''' as the Read action or the InformForm1 handler in the flow-chart test.
    ''' </summary>
    Friend Shared Sub Analyse(a As Analysis1, terms As String, Optional answer As Action(Of Form) = Nothing)
        a.Text1.Text = terms
        Ui.Run(Sub() Ui.Raise(a.analyze, "OnClick"), answer)
    End Sub

    ''' <summary>
    ''' Takes each ListBox1 row from its fourth character up to the first "[" and trims it. For
    ''' example, a row "01 Influenza   [98]" yields "Influenza". A row with no "[" gives IndexOf -1
    ''' and a negative length, so each row must carry one.
    ''' </summary>
    Private Shared Function Ranked(a As Analysis1) As String()
        Return Items(a.ListBox1).Select(Function(s) s.Substring(3, s.IndexOf("[") - 3).Trim()).ToArray()
    End Function

    ''' <summary>Answers the program's own message form (MessageBoxOur) and Analysis5, which fill themselves on activation.</summary>
    Private Shared ReadOnly Read As Action(Of Form) = Sub(f)
                                                          ' OnActivated is raised by hand because these forms
                                                          ' fill their own text and lists only on activation.
                                                          Ui.Raise(f, "OnActivated")
                                                          ' Replaces the last entry of Ui.Said with title,
                                                          ' text and every ListBox item joined by "|". Tests
                                                          ' can then match on "Category Hits View|" or on a
                                                          ' line of the message.
                                                          Ui.Said(Ui.Said.Count - 1) = f.Text & "|" & Ui.TextOf(f) & "|" & String.Join("|", f.Controls.OfType(Of ListBox)().SelectMany(Function(l) Items(l)))
                                                          f.Close()
                                                      End Sub

    ''' <summary>
    ''' Raises OnClick directly because labels and text boxes such as text3 or labpattern have no
    ''' PerformClick.
    ''' </summary>
    Private Shared Sub Click(c As Control, Optional answer As Action(Of Form) = Nothing)
        Ui.Run(Sub() Ui.Raise(c, "OnClick"), answer)
    End Sub

    <Fact>
    Public Sub TheAnalysisRanksTheInquiryAndShowsEachRowsViews()
        Dim a As Analysis1 = Open()
        ' An empty inquiry must show no message at all.
        Analyse(a, "")
        Assert.Empty(Ui.Said)
        ' Age 150 is out of range and gives the age message. The box is cleared before the next
        ' analysis so the message is not raised again.
        a.patrealage.Text = "150"
        Analyse(a, Inquiry)
        a.patrealage.Text = ""
        Assert.Contains(Ui.Said, Function(s) s.Contains("Age must be between 0 And 130"))

        Analyse(a, Inquiry)
        ' The scores depend on whether the compilation matrix is built (its symptom groups), the
        ' order does not.
        Assert.Equal("Influenza", a.text9.Text)
        ' Both names are sorted before comparing, so either order of second and third place
        ' passes.
        Assert.Equal({"Common Cold", "Streptococcal Sore Throat"}, {a.text10.Text, a.text11.Text}.OrderBy(Function(n) n))
        ' text3, text5 and text7 are read with Val. The top score must be at least 98, strictly
        ' above the second, and the second no lower than the third.
        Assert.True(Val(a.text3.Text) >= 98 And Val(a.text3.Text) > Val(a.text5.Text) And Val(a.text5.Text) >= Val(a.text7.Text))
        Assert.StartsWith("temperature or fever, headache/s", a.text4.Text)
        ' Reuses text10 and text11 so the ranked list matches whichever order the second and third
        ' names took; Measles must be fourth.
        Assert.Equal({"Influenza", a.text10.Text, a.text11.Text, "Measles"}, Ranked(a).Take(4).ToArray())
        Assert.Contains("headache/s", Items(a.List5))
        Assert.Contains("Times symptom/sign/etc. appears in short listed conditions", a.Text22.Text)
        ' Button7 toggles ListBox1; two clicks leave it hidden again.
        Ui.Run(Sub() a.Button7.PerformClick())
        Assert.True(a.ListBox1.Visible)
        Ui.Run(Sub() a.Button7.PerformClick())
        Assert.False(a.ListBox1.Visible)
        ' Setting Value alone raises no Scroll event, so OnScroll is raised too. Position 3 puts
        ' the fourth ranked row, Measles, at the top; position 0 brings Influenza back.
        a.VScrollBar1.Value = 3
        Ui.Run(Sub() Ui.Raise(a.VScrollBar1, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 3)))
        Assert.Equal("Measles", a.text9.Text)
        a.VScrollBar1.Value = 0
        Ui.Run(Sub() Ui.Raise(a.VScrollBar1, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 0)))
        Assert.Equal("Influenza", a.text9.Text)

        ' Each click below refills Text22 with a different view of the top row, checked by its
        ' first line or its text.
        Click(a.text3)
        Assert.Equal("Inquiry items matched", a.Text22.Lines(0))
        Click(a.text9)
        Assert.StartsWith("An acute viral infection of the nose, throat and lungs", a.Text22.Text)
        Click(a.labpattern)
        Assert.StartsWith("Strong indicators", a.Text22.Text)
        Click(a.labdiagnosis)
        Assert.Equal("Common Cold", a.Text22.Lines(0))
        Click(a.labcauses)
        Assert.Contains("Influenza A or B virus spread by droplets", a.Text22.Text)
        Click(a.labincidence)
        Assert.Equal("Very common; seasonal epidemics every winter.", a.Text22.Text)
        ' Command3 shows DiseaseEntry; it is hidden again so later tests see it closed.
        Ui.Run(Sub() a.Command3.PerformClick())
        Assert.True(TestHost.Forms.DiseaseEntry.Visible)
        TestHost.Forms.DiseaseEntry.Hide()

        ' Pneumonia's field 54 is the link shown with its details, opened in the embedded browser.
        Analyse(a, "cough,sweating,rapid breathing")
        Assert.Equal("Pneumonia", a.text9.Text)
        Click(a.text9)
        Assert.Equal("http://localhost:8080/index.html", a.LabURL1.Text)
        Assert.True(a.LabURL1.Visible)
        ' Opening the link must give no message, only the browser. The browser is hidden
        ' afterwards.
        Click(a.LabURL1)
        Assert.Empty(Ui.Said)
        Assert.True(a.WebBrowser1.Visible)
        a.WebBrowser1.Visible = False
    End Sub

    <Fact>
    Public Sub OKBuildsTheCompilationMatrixTheNextStartReadsBackAndItsListsFeedTheInquiry()
        Dim compile As String = Path.Combine(TestHost.DataFolder, "Compile")
        ' gcompileread is kept so the Finally block can restore it together with deleting Compile.
        ' Later tests then see no matrix built.
        Dim wasRead As Boolean = gcompileread
        Dim a As Analysis1 = Open()
        Try
            ' Button2 is OK: it hides Panel1, writes Compile, and fills List1 and Combo2 from the
            ' matrix.
            Ui.Run(Sub() a.Button2.PerformClick())
            Assert.False(a.Panel1.Visible)
            Assert.True(File.Exists(compile))
            Assert.Contains("abdominal pain", Items(a.List1))
            Assert.Contains("Infection", a.Combo2.Items.Cast(Of Object).Select(Function(o) CStr(o)))
            ' Each Compile line carries a one-letter prefix before the term; either F or R is
            ' accepted here.
            Assert.Contains(File.ReadAllLines(compile), Function(l) l = "Fcontact with infected person" OrElse l = "Rcontact with infected person")

            ' Side lists: search, pick, history.
            a.Text21.Text = "cough"
            ' With "cough" in Text21, the first List1 item containing "cough" must be "cough"
            ' itself.
            Assert.Equal({"cough"}, Items(a.List1).Where(Function(s) s.Contains("cough")).Take(1).ToArray())
            a.Text1.Text = "sneezing"
            ' Picking from List1 appends the term after a comma: "sneezing" becomes
            ' "sneezing,cough".
            Ui.Run(Sub() a.List1.SelectedItem = "cough")
            Assert.Equal("sneezing,cough", a.Text1.Text)
            Analyse(a, Inquiry)
            ' Picking a history item after an analysis reports the disorders it fits and writes it
            ' into historytextbox. The next analysis then reports those disorders as adjusted.
            Ui.Run(Sub() a.List2.SelectedItem = "elderly")
            Assert.Contains(Ui.Said, Function(s) s.Contains("Disorders consistent with history (Influenza,Pneumonia)"))
            Assert.Equal("elderly", a.historytextbox.Text)
            Analyse(a, Inquiry)
            Assert.Contains(Ui.Said, Function(s) s.Contains("Based on patient history some disorders that were adjusted: Influenza,Pneumonia"))
            Ui.Run(Sub() a.Button5.PerformClick())
            ' Picking from List5 appends to the inquiry the same way List1 does.
            Ui.Run(Sub() a.List5.SelectedItem = "headache/s")
            Assert.Equal(Inquiry & ",headache/s", a.Text1.Text)

            ' The next start reads Compile back and the main window no longer warns.
            Array.Clear(CombinedSymptoms, 0, CombinedSymptoms.Length)
            ' CombinedSymptoms was cleared just above, so finding "abdominal pain" again proves
            ' the start sequence read Compile back.
            Assert.True(TestHost.RunStartSequence())
            Assert.True(gcompileread)
            Assert.Contains("abdominal pain", CombinedSymptoms)
            Dim main As StartupForm = TestHost.Forms.StartupForm
            gform1active = False
            Ui.Run(Sub()
                       main.Show()
                       Ui.Raise(main, "OnActivated")
                   End Sub)
            ' With the matrix read, activating the main window must not warn about a missing
            ' matrix.
            Assert.DoesNotContain(Ui.Said, Function(s) s.Contains("No Compilation Matrix"))
            main.Hide()
        Finally
            File.Delete(compile)
            gcompileread = wasRead
        End Try
    End Sub

    <Fact>
    Public Sub PickingHistoryItemsPastTheLastHistorySlotGoesOn()
        Dim a As Analysis1 = Open()
        ' A history of 149 items fills as many history slots; the third pick after it finds none
        ' free.
        a.historytextbox.Text = String.Join(",", Enumerable.Range(1, 149).Select(Function(i) "visit " & i))
        ' The analysis fills List2. Its first two items are picked, then the first again, so the
        ' third pick is a repeat.
        Analyse(a, Inquiry)
        Dim two As String() = Items(a.List2).Take(2).ToArray()
        Ui.Run(Sub()
                   For Each item As String In {two(0), two(1), two(0)}
                       a.List2.SelectedItem = item
                   Next
               End Sub)
        ' All three picks must be appended after "visit 149", the repeat included.
        Assert.EndsWith("visit 149," & two(0) & "," & two(1) & "," & two(0), a.historytextbox.Text)
        ' savehistory is cleared so the long history does not carry into later tests.
        Array.Clear(savehistory, 0, savehistory.Length)
        Ui.Run(Sub() a.Button5.PerformClick())
    End Sub

    Private Shared Function Index(name As String) As Integer
        ' Searches illness from index 1 upward for the entry whose translated description equals
        ' the name. First throws if no entry has it.
        Return Enumerable.Range(1, illness.Length - 1).First(Function(i) TranslateDescription(illness(i)) = name)
    End Function

    <Fact>
    Public Sub PatientFlagsAgeAndMinimumPChangeTheRanking()
        Dim a As Analysis1 = Open()
        Dim uti As Integer = Index("Urinary Tract Infection")
        ' The record is kept so the Finally block can put it back whether or not an assertion
        ' fails.
        Dim kept As String = elements(uti)
        Const urinary As String = "burning when urinating,frequent urination"
        ' A pattern that applies only to women of child-bearing age (field 61).
        elements(uti) = kept & Chr(2) & "61Y"
        Try
            ' Check2 ticked with age 30 keeps the condition; age 70 drops it, and so does Check1
            ' with age 30, because of the field 61 pattern added above.
            a.Check2.Checked = True
            a.patrealage.Text = "30"
            Analyse(a, urinary)
            Assert.Contains("Urinary Tract Infection", Ranked(a))
            a.patrealage.Text = "70"
            Analyse(a, urinary)
            Assert.DoesNotContain("Urinary Tract Infection", Ranked(a))
            a.Check2.Checked = False
            a.Check1.Checked = True
            a.patrealage.Text = "30"
            Analyse(a, urinary)
            Assert.DoesNotContain("Urinary Tract Infection", Ranked(a))
            ' A female term in the inquiry makes the patient a woman, and no longer a man.
            Analyse(a, "breast lump")
            Assert.True(a.Check2.Checked And Not a.Check1.Checked And Not gpatientisaman)
        Finally
            elements(uti) = kept
            a.Check1.Checked = False
            a.Check2.Checked = False
        End Try
        a.patrealage.Text = ""
        ' The row count under one required match is the baseline. At "70" the list must shrink but
        ' not empty.
        Analyse(a, Inquiry)
        Dim all As Integer = a.ListBox1.Items.Count
        a.requiredmatches.Text = "70"
        Analyse(a, Inquiry)
        Assert.InRange(a.ListBox1.Items.Count, 1, all - 1)
        ' "baby" in the inquiry marks the patient a baby for the age rules.
        gpatientisababy = False
        ' Only the text is set, with no analysis, so the baby flag must be set by the text change
        ' itself. It is cleared afterwards.
        a.Text1.Text = "excessive crying,baby"
        Assert.True(gpatientisababy)
        gpatientisababy = False
    End Sub

    Private Shared Function PickPatient(a As Analysis1, name As String) As String
        ' List7 rows start with the name, four spaces and "["; First throws if no patient has that
        ' name.
        Dim item As String = Items(a.List7).First(Function(s) s.StartsWith(name & "    ["))
        Ui.Run(Sub() a.List7.SelectedItem = item)
        Return item
    End Function

    <Fact>
    Public Sub APatientLoadsFromPatientDataAndSavesReloadsAndDeletesFieldForField()
        Dim a As Analysis1 = Open()
        Try
            PickPatient(a, "Mary Jones")
            Assert.Equal("rash,itchy skin or irritated skin,temperature or fever", a.Text1.Text)
            Assert.True(a.Check2.Checked)
            Assert.Equal("Salbutamol", a.medicationsbox.Text)
            ' The age is the current year minus 1990, so only the years are compared.
            Assert.Equal(CStr(Today.Year - 1990), a.patrealage.Text)
            ' Her record has allergies (47) but neither smoking, dialysis nor diabetes.
            Assert.Equal("asthma" & vbTab & "migraine, allerg", a.historytextbox.Text)
            PickPatient(a, "John Smith")
            Assert.Equal("smoking" & vbTab & "high blood pressure" & vbTab & "high cholesterol, smoke", a.historytextbox.Text)

            PickPatient(a, "Mary Jones")
            a.Textabovelist.Text = "diabetes"
            ' Saves the loaded patient under the name "Ann Test", given as the answer to the name
            ' prompt. The history typed in Textabovelist goes with the record.
            Ui.Run(Sub() a.SaveToolStripMenuItem.PerformClick(), DatabankTests.Answer("Ann Test"))
            Assert.Contains(Ui.Said, Function(s) s.Contains("Added to Patients"))
            Ui.Run(Sub() a.ReloadToolStripMenuItem.PerformClick())
            ' Finds the saved record by its opening field 15, framed by Chr(1) on both sides.
            Dim i As Integer = Array.FindIndex(gpatientdata, Function(r) r IsNot Nothing AndAlso r.StartsWith(Chr(1) & "15Ann Test" & Chr(1)))
            Dim f = Function(id As String) GetFieldValuePatientData(i, id)
            ' Field 04 gains a full stop ("diabetes."); fields 24 and 26 hold the inquiry and
            ' medications; field 05 is "F" because Check2 was ticked.
            Assert.Equal({"Ann Test", "F", "diabetes.", "rash,itchy skin or irritated skin,temperature or fever", "Salbutamol", "Y"}, {f("15"), f("05"), f("04"), f("24"), f("26"), f("31")})
            Assert.Contains("Ann Test", File.ReadAllText(Path.Combine(TestHost.DataFolder, "PatientData")))
            Ui.Run(Sub() a.Button3.PerformClick())
            ' Medications are cleared before reloading, so the assertion below proves they come
            ' back from the record.
            a.medicationsbox.Text = ""
            PickPatient(a, "Ann Test")
            Assert.Equal("rash,itchy skin or irritated skin,temperature or fever", a.Text1.Text)
            Assert.Equal("diabetes", a.Textabovelist.Text)
            Assert.Equal("Salbutamol", a.medicationsbox.Text)
            Assert.EndsWith(", diabetes", a.historytextbox.Text)

            ' Delete asks for the name; the reload and the file check then confirm the record is
            ' gone from both List7 and PatientData.
            Ui.Run(Sub() a.DeleteToolStripMenuItem.PerformClick(), DatabankTests.Answer("Ann Test"))
            Assert.Contains(Ui.Said, Function(s) s.Contains("Removed"))
            Ui.Run(Sub() a.ReloadToolStripMenuItem.PerformClick())
            Assert.DoesNotContain(Items(a.List7), Function(s) s.StartsWith("Ann Test"))
            Assert.DoesNotContain("Ann Test", File.ReadAllText(Path.Combine(TestHost.DataFolder, "PatientData")))
        Finally
            ' Restores the data file and reloads gpatientdata from it, so later tests see the
            ' original patients.
            TestHost.RestoreDataFile("PatientData")
            Array.Clear(gpatientdata, 0, gpatientdata.Length)
            OpenPatientData()
            ' Loading a patient leaves the name as the last search text.
            gsavesearchtext = ""
        End Try
    End Sub

    <Fact>
    Public Sub ExplainShowsTheExplanationInForm13()
        Dim a As Analysis1 = Open()
        a.Text22.Text = "wheeze"
        ' Button4 explains the selected text in Text22. With nothing selected and gcurkeyword
        ' empty, it asks for a selection instead.
        a.Text22.SelectAll()
        Ui.Run(Sub() a.Button4.PerformClick())
        Assert.Contains(Ui.Said, Function(s) s.Contains("A whistling sound made when air passes through narrowed airways."))
        a.Text22.Text = ""
        gcurkeyword = ""
        Ui.Run(Sub() a.Button4.PerformClick())
        Assert.Contains(Ui.Said, Function(s) s.Contains("First select a symptom from a list"))
    End Sub

    <Fact>
    Public Sub ExplainFindsAPluralTermSelectedWithTheFullStopAfterIt()
        Dim a As Analysis1 = Open()
        ' "coughs." must still find the entry for cough.
        a.Text22.Text = "coughs."
        a.Text22.SelectAll()
        Ui.Run(Sub() a.Button4.PerformClick())
        Assert.Contains(Ui.Said, Function(s) s.Contains("A sudden forceful release of air from the lungs."))
        a.Text22.Text = ""
    End Sub

    ''' <summary>Mono draws no caption on a button less than 22 pixels high.</summary>
    <Fact>
    Public Sub OKClearAndClearMedsAreTallEnoughToShowTheirCaptions()
        Dim a As Analysis1 = Open()
        For Each b As Button In {a.Button2, a.Button3, a.Button6}
            Assert.True(b.Height >= 22, b.Text)
        Next
    End Sub

    <Fact>
    Public Sub CategoryHitsAndTheIRCUniverseViewOpenOnTheResults()
        Dim a As Analysis1 = Open()
        ' The categories come from the compilation matrix, built first as the main window asks.
        Dim wasRead As Boolean = gcompileread
        ' The matrix is built for its categories. The Compile file is then deleted and
        ' gcompileread restored, so only the in-memory result remains for this test.
        Ui.Run(Sub() a.Button2.PerformClick())
        File.Delete(Path.Combine(TestHost.DataFolder, "Compile"))
        gcompileread = wasRead
        Analyse(a, Inquiry)
        ' Read activates the Category Hits form and records its title, text and list items.
        Ui.Run(Sub() a.mnCarHits.PerformClick(), Read)
        Assert.Contains(Ui.Said, Function(s) s.StartsWith("Category Hits View|") AndAlso s.Contains("Infection"))
        Assert.Contains(Ui.Said, Function(s) s.Contains("the number of inquiry elements found in its disease patterns"))
        Ui.Run(Sub() a.IRCviewshow.PerformClick())
        Assert.True(TestHost.Forms.IRCview.Visible)
        TestHost.Forms.IRCview.Close()
        ' Opening the views must leave the top row unchanged.
        Assert.Equal("Influenza", a.text9.Text)
    End Sub

    <Fact>
    Public Sub SymptomSignAssociationsListTheCategoryCountedMostOftenFirst()
        Dim a As Analysis1 = Open()
        ' Influenza is a category of all ten symptoms, Pneumonia of four of them.
        a.Text1.Text = "temperature or fever,headache/s,cough,sore throat,feeling unwell,breathing difficulties or shortness of breath,chest pain or discomfort,catarrh or runny nose,lethargy or lassitude or fatigue or exhaustion,muscle pain/s or muscle ache/s"
        Ui.Run(Sub() a.SymptomSignAssociationsToolStripMenuItem.PerformClick())
        Dim shown As String = Ui.Said.Single(Function(s) s.Contains("Count of categories"))
        ' Splits the text after "Count of categories" into lines. The first line is the heading,
        ' the next two are the most counted categories.
        Dim counts As String() = shown.Substring(shown.IndexOf("Count of categories")).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({"Influenza ( 10)", "Pneumonia ( 4)"}, counts.Skip(1).Take(2).ToArray())
    End Sub

    <Fact>
    Public Sub TheInquiryCopiesAndPastesAndTheResultsGoToAFileAndThePrinter()
        Dim a As Analysis1 = Open()
        ' gsavedinquiry is kept, then restored and written back with SaveSetupFile, so the copy
        ' made by F11 does not stay in the setup file.
        Dim kept As String = gsavedinquiry
        Try
            a.Check2.Checked = True
            a.Text1.Text = Inquiry
            Ui.Run(Sub() Ui.PressKey(a, Keys.F11))
            Assert.Contains(Ui.Said, Function(s) s.Contains("Current inquiry copied/saved"))
            Ui.Run(Sub() a.Button3.PerformClick())
            a.Check2.Checked = False
            ' After Button3 and unticking, F12 must restore both the inquiry text and the Check2
            ' tick from the copy.
            Ui.Run(Sub() Ui.PressKey(a, Keys.F12))
            Assert.Equal(Inquiry, a.Text1.Text)
            Assert.True(a.Check2.Checked)
        Finally
            gsavedinquiry = kept
            SaveSetupFile()
        End Try
        a.Check2.Checked = False
        Analyse(a, Inquiry)
        Dim target As String = Path.Combine(TestHost.WorkFolder, "results")
        Ui.Run(Sub() a.mnprintit.PerformClick(), DatabankTests.Answer(target))
        ' The file name is the answered path, a space, today's date as dd-MMM-yyyy and ".txt".
        Dim written As String = target & " " & Date.Today.ToString("dd-MMM-yyyy") & ".txt"
        Assert.Contains(Ui.Said, Function(s) s.Contains("Written to file"))
        Assert.Contains("Inquiry: " & Inquiry, File.ReadAllLines(written))
        ' One line of the file must end with three spaces and "Influenza".
        Assert.Contains(File.ReadAllLines(written), Function(l) l.EndsWith("   Influenza"))

        Ui.Run(Sub() a.PreviewToolStripMenuItem.PerformClick())
        Assert.True(a.RichTextBox1.Visible)
        Assert.Contains("Inquiry: " & Inquiry, a.RichTextBox1.Text)
        Ui.Run(Sub() a.DismissPreviewToolStripMenuItem.PerformClick())
        Assert.False(a.RichTextBox1.Visible)
        Ui.Run(Sub() a.PreviewToolStripMenuItem.PerformClick())
        ' Print Preview also hides the RichTextBox preview.
        Ui.Run(Sub() a.PrintPreviewToolStripMenuItem.PerformClick())
        Assert.False(a.RichTextBox1.Visible)
    End Sub

    <Fact>
    Public Sub OptionsRulesTraceAndCommonDiagnosisChangeWhatTheAnalysisGives()
        Dim a As Analysis1 = Open()
        Const strep As String = "sore throat,temperature or fever"
        ' IMPROVE[Streptococcal Sore Throat] raises its score while rules are on.
        Analyse(a, strep)
        Dim withRule As Double = Val(a.text3.Text)
        Assert.Equal("Streptococcal Sore Throat", a.text9.Text)
        ' Turning rules off must clear guseuserrules. The analysis below runs without rules, and
        ' the second click turns them back on for later tests.
        Ui.Run(Sub() a.useuserrules.PerformClick())
        Assert.False(guseuserrules)
        Analyse(a, strep)
        Ui.Run(Sub() a.useuserrules.PerformClick())
        Assert.True(guseuserrules)
        ' Without the rule, the strep score must fall below its score with rules, or strep must
        ' lose first place.
        Assert.True(Val(a.text3.Text) < withRule OrElse a.text9.Text <> "Streptococcal Sore Throat")
        ' A rule's THEN-INFORM message shows while messages are on.
        Analyse(a, "temperature or fever,stiff neck", Read)
        Assert.Contains(Ui.Said, Function(s) s.Contains("Fever with a stiff neck may be meningitis"))

        ' A lone match is dropped with Ignore Single Matches on.
        Ui.Run(Sub() a.IgnoreSingleMatchesToolStripMenuItem.PerformClick())
        ' With Ignore Single Matches on, one term gives no result. Switched off, the same term
        ' puts Common Cold first.
        Analyse(a, "sneezing")
        Assert.Contains(Ui.Said, Function(s) s.Contains("No information. Possible reasons"))
        Ui.Run(Sub() a.IgnoreSingleMatchesToolStripMenuItem.PerformClick())
        Analyse(a, "sneezing")
        Assert.Equal("Common Cold", a.text9.Text)

        ' Trace is turned on for Influenza, the name given as the answer to its prompt. Turning it
        ' off must clear gtraceillnessname.
        Ui.Run(Sub() a.TraceOnToolStripMenuItem.PerformClick(), DatabankTests.Answer("Influenza"))
        Analyse(a, Inquiry)
        Ui.Run(Sub() a.ShowTraceResultsToolStripMenuItem.PerformClick())
        Ui.Run(Sub() a.TraceOffToolStripMenuItem.PerformClick())
        Assert.StartsWith("Approximate total is " & a.text3.Text, a.Text22.Text)
        Assert.Equal("", gtraceillnessname)

        Ui.Run(Sub() a.HypothyroidismToolStripMenuItem.PerformClick())
        Assert.True(TestHost.Forms.DiseaseEntry.Visible)
        ' The Hypothyroidism item must open DiseaseEntry at that condition's illness index.
        Assert.Equal(Index("Hypothyroidism"), CInt(patternpointer))
        TestHost.Forms.DiseaseEntry.Hide()
    End Sub

    <Fact>
    Public Sub RulesWithAMedicationClauseUseTheMedicationsPassedIn()
        ' Takes the first empty rule slot from index 1 and clears it again in Finally. The record
        ' holds the rule's name in field 15 and its text in field 03.
        Dim slot As Integer = Array.IndexOf(DecisionLaws, "", 1)
        DecisionLaws(slot) = Chr(1) & "15m" & Chr(1) & "03IF-INQUIRY-CONTAINS[cough] MEDICATION[Aspirin] THEN-INFORM[Aspirin and cough]"
        Try
            ' With no medications passed, the rule asks about Aspirin; with Paracetamol passed,
            ' nothing is said.
            Ui.Run(Sub() RulesProcessor("cough", "", "", ""), Read)
            Assert.Contains(Ui.Said, Function(s) s.Contains("Is patient's using Aspirin"))
            Ui.Run(Sub() RulesProcessor("cough", "Paracetamol", "", ""), Read)
            Assert.Empty(Ui.Said)
        Finally
            DecisionLaws(slot) = ""
        End Try
    End Sub

    <Fact>
    Public Sub EachMatchingRuleAppliesOnlyItsOwnAdjustmentToItsOwnTarget()
        ' Two targets with equal weights 0.4; slot 3 is zeroed so nothing left from an earlier
        ' test follows them.
        saveitpat(1) = CShort(Index("Streptococcal Sore Throat")) : saveitpat(2) = CShort(Index("Measles")) : saveitpat(3) = 0
        saveitsingle(1) = 0.4F : saveitsingle(2) = 0.4F
        goriginalinquiry = "sore throat,temperature or fever,itchy skin or irritated skin,blister/s or sore/s"
        RuleProcessorDecisionMaking()
        ' From the same 0.4, strep must rise by 0.3 to 0.7 and Measles fall by 0.2 to 0.2. Neither
        ' may take the other's adjustment.
        Assert.Equal({0.7F, 0.2F}, {saveitsingle(1), saveitsingle(2)})
    End Sub

    <Fact>
    Public Sub ABodySystemReferenceIsFoundOnlyInATextThatNamesOneOfItsKeywords()
        ' "immune" is not found in "sore throat" but is in "hiv positive", and "cardiovascular" is
        ' found in "heart palpitations".
        gentryfrom = "Analysis 1" : greferenceterm = "immune" : gtexttoscanforreference = "sore throat"
        CheckfIfReferenceExists()
        Assert.False(greferenceexists)
        gentryfrom = "Analysis 1" : greferenceterm = "immune" : gtexttoscanforreference = "hiv positive"
        CheckfIfReferenceExists()
        Assert.True(greferenceexists)
        gentryfrom = "Analysis 1" : greferenceterm = "cardiovascular" : gtexttoscanforreference = "heart palpitations"
        CheckfIfReferenceExists()
        Assert.True(greferenceexists)
    End Sub

    <Fact>
    Public Sub AMedicationOnTwoRowsOfTheDrugsFileListsTheInquirySymptomsOfBothUnderItsName()
        Dim a As Analysis1 = Open()
        If MedicationFile(1) = "" Then LoadMedicationFile()
        ' First empty row from index 1; it is cleared again in Finally.
        Dim slot As Integer = Array.FindIndex(MedicationFile, 1, Function(r) r = "")
        ' A second row naming aspirin, as for another of its forms.
        MedicationFile(slot) = Chr(1) & "15Aspirin Dispersible" & Chr(1) & "04aspirin" & Chr(1) & "06rash, headache/s."
        ' A question that an earlier dialog left unanswered would be shown in its place.
        glisamsgaskyesorno = False
        Try
            a.medicationsbox.Text = "aspirin"
            Analyse(a, "nausea,rash,headache/s", Read)
            ' All three inquiry terms must be listed under aspirin; rash and headache/s can come
            ' only from the row added here.
            Assert.Contains(Ui.Said, Function(s) s.Contains("Medication(aspirin) can cause: nausea, rash, headache/s"))
        Finally
            MedicationFile(slot) = ""
            a.medicationsbox.Text = ""
        End Try
    End Sub

    <Fact>
    Public Sub HelpItemsShowTheirTextsAndBackCloses()
        Dim a As Analysis1 = Open()
        ' Each pair is a menu item's field name and the title Form13 must show for it.
        For Each kv In {({"hcritadult", "Critical Symptoms in Adults"}), ({"hcritchild", "Critical Symptoms in Children"}), ({"hcritelder", "Critical Symptoms in the Elderly"}), ({"critpreg", "Critical Symptoms during Pregnancy"})}
            ' Reads the menu item by reflection from the non-public instance field named "_"
            ' followed by the item name.
            Dim item As ToolStripMenuItem = CType(a.GetType().GetField("_" & kv(0), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(a), ToolStripMenuItem)
            Ui.Run(Sub() item.PerformClick())
            Dim f13 As Form13 = TestHost.Forms.Form13
            Assert.Equal(kv(1), f13.Text)
            Assert.NotEqual("", f13.Text1.Text)
            f13.Close()
        Next
        ' The documentation item opens Databank at its documentation entry; Back then leaves it.
        Ui.Run(Sub() a.hdocs.PerformClick())
        Dim db As Databank = TestHost.Forms.Databank
        Ui.Run(Sub() Ui.Raise(db, "OnActivated"))
        Assert.Equal("Documentation and General Concepts", db.Text3.Text)
        Ui.Run(Sub() db.mnback.PerformClick())
        ' Delete Compilation Matrix asks first; No leaves it (Yes ends the program).
        Ui.Run(Sub() a.mline1.PerformClick(), DatabankTests.Answer("", "No"))
        Assert.Contains(Ui.Said, Function(s) s.Contains("Confirm delete request?"))
        ' F3 hides the form and clears ganalysis1active.
        Ui.Run(Sub() Ui.PressKey(a, Keys.F3))
        Assert.False(a.Visible)
        Assert.False(ganalysis1active)
    End Sub
    <Fact>
    Public Sub OpenSaveKeepsTheInquiryAndTicksUnderANameAndOpensThemAgain()
        Dim a As Analysis1 = Open()
        Dim userdata As String = Path.Combine(TestHost.DataFolder, "UserData")
        Try
            a.Text1.Text = "sore throat,cough"
            a.Check2.Checked = True
            ' Saves the inquiry and ticks under "throat case" with Command2; the second run opens
            ' that name with Command1.
            Ui.Run(Sub() a.mnOpen.PerformClick(), Sub(f)
                                                    CType(f, OpenSave).Text1.Text = "throat case"
                                                    CType(f, OpenSave).Command2.PerformClick()
                                                End Sub)
            a.Text1.Text = ""
            a.Check2.Checked = False
            a.Check3.Checked = True ' a tick the saved inquiry does not hold
            Ui.Run(Sub() a.mnOpen.PerformClick(), Sub(f)
                                                    Dim os As OpenSave = CType(f, OpenSave)
                                                    os.List1.SelectedIndex = os.List1.Items.IndexOf("throat case")
                                                    os.Command1.PerformClick()
                                                End Sub)
            Assert.Equal("sore throat,cough", a.Text1.Text)
            Assert.True(a.Check2.Checked)
            ' Check3 must be cleared, so opening replaces every tick rather than adding the saved
            ' ones.
            Assert.False(a.Check3.Checked)
        Finally
            a.Text1.Text = ""
            a.Check2.Checked = False
            a.Check3.Checked = False
            File.Delete(userdata)
        End Try
    End Sub
    <Fact>
    Public Sub AFlowChartNamedInTheInquiryIsOfferedAndOpensItsDatabankRecord()
        Dim a As Analysis1 = Open()
        Dim offered As String() = {}
        ' The InformForm1 handler records the offered flow charts and clicks the first; any other
        ' form is closed.
        Analyse(a, "chest pain or discomfort", Sub(f)
                                                   If TypeOf f Is InformForm1 Then
                                                       Dim inf As InformForm1 = CType(f, InformForm1)
                                                       offered = Items(inf.List1)
                                                       inf.List1.SelectedIndex = 0
                                                       Ui.Raise(inf.List1, "OnClick")
                                                   Else
                                                       f.Close()
                                                   End If
                                               End Sub)
        Dim db As Databank = TestHost.Forms.Databank
        Ui.Run(Sub() Ui.Raise(db, "OnActivated"))
        Assert.Equal({"Chest Pain"}, offered)
        ' Databank must show the chosen chart's record, titled "flow chart - Chest Pain".
        Assert.Equal("flow chart - Chest Pain", db.Text3.Text)
        db.Close()
        a.Text1.Text = ""
    End Sub
End Class
