''' <summary>Analysis Choices > History Analysis and Laboratory Analysis; PictureShow.</summary>
Public Class HistoryLabTests
    Public Sub New()
        TestHost.Start()
    End Sub

    Private Shared Function OpenHistory() As HistoryAnalysis
        ' The matrix is rebuilt before every History Analysis test. OpenLab does not rebuild it.
        TestHost.BuildCompilationMatrix()
        Dim h As HistoryAnalysis = TestHost.Forms.HistoryAnalysis
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.mnHist.PerformClick()
                   Ui.Raise(h, "OnActivated")
               End Sub)
        Return h
    End Function

    Private Shared Function OpenLab() As LabAnalysis
        Dim l As LabAnalysis = TestHost.Forms.LabAnalysis
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.LaboratoryAnalysisToolStripMenuItem.PerformClick()
                   Ui.Raise(l, "OnActivated")
               End Sub)
        Return l
    End Function

    ''' <summary>
    ''' The test name is selected first so that List6 offers that test's results. Choosing a result
    ''' runs inside Ui.Run because that step can show a message, such as refusing a repeat.
    ''' </summary>
    Private Shared Sub AddResult(l As LabAnalysis, test As String, result As String)
        l.List1.SelectedIndex = l.List1.Items.IndexOf(test)
        Ui.Run(Sub() l.List6.SelectedIndex = l.List6.Items.IndexOf(result))
    End Sub

    ''' <summary>The DiseaseEntry a Full Details or ranked diagnosis opened, then closed.</summary>
    Private Shared Function EntryShown() As String
        ' The entry form opened by Full Details or a ranked diagnosis is activated, its name is
        ' read, and the form is closed so the next test starts without it.
        Dim de As DiseaseEntry = TestHost.Forms.DiseaseEntry
        Assert.True(de.Visible)
        Ui.Run(Sub() Ui.Raise(de, "OnActivated"))
        EntryShown = de.entryname.Text
        de.Close()
    End Function

    <Fact>
    Public Sub HistoryAnalysisRanksConditionsByTheInquirysRiskTermsAndShowsTheirDetails()
        Dim h As HistoryAnalysis = OpenHistory()
        Assert.Contains("smoking", Items(h.List1))
        ' The filter is split at commas and every piece must match: "family,heart" leaves only one
        ' term.
        h.Text2.Text = "family,heart"
        Assert.Equal({"family history of heart disease"}, Items(h.List1))
        h.Text2.Text = ""
        ' Each term selected in List1 is added to the inquiry in Text1, separated by commas.
        h.List1.SelectedIndex = h.List1.Items.IndexOf("smoking")
        h.List1.SelectedIndex = h.List1.Items.IndexOf("high blood pressure")
        Assert.Equal("smoking,high blood pressure", h.Text1.Text)
        ' Each ranked row reads: the number of inquiry terms the condition lists, two spaces, then
        ' the name. For example, Myocardial Infarction lists both smoking and high blood pressure,
        ' so it scores 2.
        Ui.Run(Sub() Ui.Raise(h.analyze, "OnClick"))
        Assert.Equal({"2  Myocardial Infarction", "2  Angina Pectoris", "1  Pneumonia", "1  Asthma", "1  Type 2 Diabetes Mellitus", "1  Psoriasis"}, Items(h.List2))

        ' Selecting a ranked row loads that condition. The section labels then switch what Text22
        ' shows.
        h.List2.SelectedIndex = 0
        Assert.Equal("Myocardial Infarction", h.entryname.Text)
        Assert.Equal("Typical presentation age (30 to 99)", h.labages.Text)
        Assert.StartsWith("Death of part of the heart muscle", h.Text22.Text)
        Ui.Raise(h.labpattern, "OnClick")
        Assert.Contains("Typical presentation", h.Text22.Text)
        Ui.Raise(h.labcauses, "OnClick")
        Assert.StartsWith("HISTORY/RISK FACTORS", h.Text22.Text)
        Assert.Contains(vbCrLf & "smoking" & vbCrLf, h.Text22.Text)
        Ui.Raise(h.labdiagnosis, "OnClick")
        Assert.StartsWith("Angina Pectoris", h.Text22.Text)
        Ui.Raise(h.labincidence, "OnClick")
        Assert.StartsWith("About 1 in 200 adults", h.Text22.Text)
        ' Command3 opens the chosen condition in the disease entry form.
        Ui.Run(Sub() h.Command3.PerformClick())
        Assert.Equal("Myocardial Infarction", EntryShown())

        Assert.Equal("HISTORY ANALYSIS", HelpTitleOpenedBy(h.mnOverView))
        ' Command2 clears the inquiry, the display, the name and the ranked list.
        h.Command2.PerformClick()
        Assert.Equal("", h.Text1.Text & h.Text22.Text & h.entryname.Text)
        Assert.Equal(0, h.List2.Items.Count)
        Ui.PressKey(h, Keys.F3)
        Assert.False(h.Visible)
    End Sub

    <Fact>
    Public Sub HistoryAnalyzeWantsAnInquiryAndSaysWhenNothingMatches()
        Dim h As HistoryAnalysis = OpenHistory()
        ' An empty inquiry is refused. A term that no condition lists gives "No information" and
        ' leaves List2 empty.
        Ui.Run(Sub() Ui.Raise(h.analyze, "OnClick"))
        Assert.Contains("No inquiry has been entered", Ui.Said.Single())
        h.Text1.Text = "shipwreck"
        Ui.Run(Sub() Ui.Raise(h.analyze, "OnClick"))
        Assert.Contains("No information", Ui.Said.Single())
        Assert.Equal(0, h.List2.Items.Count)
        h.mnback.PerformClick()
    End Sub

    <Fact>
    Public Sub LabAnalysisRanksDiagnosesByTheChosenResultsThroughToDiseaseEntry()
        Dim l As LabAnalysis = OpenLab()
        ' List1 offers both full test names and abbreviations. The filter ignores case, so "haem"
        ' matches "Haemoglobin".
        Assert.Contains("White Cell Count", Items(l.List1))
        Assert.Contains("WBC", Items(l.List1))
        l.Text3.Text = "haem"
        Assert.Equal({"glycated haemoglobin", "Haemoglobin"}, Items(l.List1))
        l.Text3.Text = ""
        ' Selecting a test shows its description in Text2 and its possible results in List6.
        l.List1.SelectedIndex = l.List1.Items.IndexOf("WBC")
        Assert.Equal("Counts the infection-fighting white blood cells.", l.Text2.Text)
        Assert.Equal({"high", "low"}, Items(l.List6))
        AddResult(l, "WBC", "high")
        AddResult(l, "Electrocardiogram", "st depression")
        AddResult(l, "Troponin", "high")
        ' A row entered by abbreviation shows the full name, so "WBC" appears as "White Cell
        ' Count". Rows fill in the order the results were added.
        Assert.Equal({"White Cell Count", "high", "Electrocardiogram", "st depression", "Troponin", "high"}, {l.atest1.Text, l.aresult1.Text, l.atest2.Text, l.aresult2.Text, l.atest3.Text, l.aresult3.Text})
        Ui.Run(Sub() Ui.Raise(l.analysis1, "OnClick"))
        ' List3 shows lowercase names followed by a count. Myocardial infarction scores 2 because
        ' both the ECG result and the troponin result point to it.
        Assert.Equal({"myocardial infarction ( 2)", "urinary tract infection ( 1)", "streptococcal sore throat ( 1)", "meningitis ( 1)", "angina pectoris ( 1)", "pneumonia ( 1)"}, Items(l.List3))
        Ui.Run(Sub() l.List3.SelectedIndex = 0)
        Assert.Equal("Myocardial Infarction", EntryShown())
        l.mnBack.PerformClick()
    End Sub

    <Fact>
    Public Sub LabAnalysisMenusShowTheSpecificTextsPreviewWriteClearHelpAndBack()
        Dim l As LabAnalysis = OpenLab()
        AddResult(l, "Troponin", "high")
        Ui.Run(Sub() Ui.Raise(l.analysis1, "OnClick"))
        For Each item As ToolStripMenuItem In {l.mnCardiac, l.mnCBC, l.mnHematology, l.mnKidney, l.mnLipids, l.mnLiver, l.mnThyroid}
            ' Text1 is hidden before each click, so the assertion proves that this menu item
            ' showed it. The item's text names any item that fails.
            l.Text1.Visible = False
            item.PerformClick()
            Assert.True(l.Text1.Visible And l.Label2.Text <> "Test Results Satisfy" And l.Text1.Text <> "", item.Text)
        Next
        Assert.Equal("Thyroid Lab Values", l.Label2.Text)
        ' F3 hides only the specific-text panel, and the form stays open.
        Ui.PressKey(l, Keys.F3)
        Assert.False(l.Text1.Visible)
        Assert.True(l.Visible)

        l.PreviewToolStripMenuItem.PerformClick()
        Assert.True(l.RichTextBox1.Visible)
        ' The preview ends with the chosen results and then the ranked diagnoses. The preview
        ' shows names capitalised, while List3 shows them in lowercase.
        Assert.EndsWith(vbCrLf & "Troponin  HIGH" & vbCrLf & vbCrLf & "Myocardial Infarction ( 1)", l.RichTextBox1.Text)
        l.DismissPreviewToolStripMenuItem.PerformClick()
        Assert.False(l.RichTextBox1.Visible)

        Dim target As String = Path.Combine(TestHost.WorkFolder, "labs")
        ' TypePath answers the save dialog. The file name is the typed path, a space, today's date
        ' in dd-MMM-yyyy format and ".txt".
        Ui.Run(Sub() l.mnPrint.PerformClick(), TypePath(target))
        Dim written As String() = File.ReadAllLines(target & " " & Today.ToString("dd-MMM-yyyy") & ".txt")
        Assert.Contains("Troponin  HIGH", written)
        Assert.Contains("Myocardial Infarction ( 1)", written)
        Assert.Contains("THYROXINE (T4)", written)

        Assert.Equal("Laboratory Analysis", HelpTitleOpenedBy(l.mnOverview))
        l.Command2.PerformClick()
        Assert.Equal("", l.atest1.Text & l.aresult1.Text)
        Assert.Equal(0, l.List3.Items.Count)
        Ui.PressKey(l, Keys.F3)
        Assert.False(l.Visible)
    End Sub

    <Fact>
    Public Sub LabAnalysisRefusesARepeatedResultAndLeavesOutAnUntickedRow()
        Dim l As LabAnalysis = OpenLab()
        Ui.Run(Sub() Ui.Raise(l.analysis1, "OnClick"))
        Assert.Contains("No test results have been selected", Ui.Said.Single())
        AddResult(l, "White Cell Count", "high")
        ' "WCC" maps to "White Cell Count", which is already on the list, so it is refused.
        AddResult(l, "WCC", "high")
        Assert.Contains("Already selected and placed on results list", Ui.Said.Single())
        AddResult(l, "Troponin", "high")
        ' Unticking Check1 leaves that row out of the analysis, so only the troponin result is
        ' counted.
        l.Check1.Checked = False
        Ui.Run(Sub() Ui.Raise(l.analysis1, "OnClick"))
        Assert.Equal({"myocardial infarction ( 1)"}, Items(l.List3))
        l.mnBack.PerformClick()
    End Sub

    <Fact>
    Public Sub PictureShowShowsTheEntrysFirstPictureAndStepsWithTheArrows()
        Dim h As HistoryAnalysis = OpenHistory()
        h.List1.SelectedIndex = h.List1.Items.IndexOf("not had chickenpox before")
        Ui.Run(Sub() Ui.Raise(h.analyze, "OnClick"))
        h.List2.SelectedIndex = 0
        Ui.Run(Sub() h.Command3.PerformClick())
        Dim de As DiseaseEntry = TestHost.Forms.DiseaseEntry
        Ui.Raise(de, "OnActivated")
        Dim seen As New List(Of String)
        ' The handler is given the picture window. It records the picture name, whether an image
        ' is loaded and which arrows are visible, steps forward with Picture3 and back with
        ' Picture2, then closes the window with F3 so that Ui.Run can return.
        Ui.Run(Sub() de.Command8.PerformClick(), Sub(f)
                                                      Dim ps As PictureShow = CType(f, PictureShow)
                                                      Dim look As Action = Sub() seen.Add(gshowpicture & " " & (ps.Picture1.BackgroundImage IsNot Nothing) & " back " & ps.Picture2.Visible & " forward " & ps.Picture3.Visible)
                                                      look()
                                                      Ui.Raise(ps.Picture3, "OnClick")
                                                      look()
                                                      Ui.Raise(ps.Picture2, "OnClick")
                                                      look()
                                                      Ui.PressKey(ps, Keys.F3)
                                                  End Sub)
        Assert.Equal("Chickenpox (use F3 to close)", Ui.Said.Single().Split("|"c)(0))
        ' The back arrow is hidden on the first picture and the forward arrow on the last, as the
        ' recorded states show.
        Assert.Equal({"chickenpox1.png True back False forward True", "chickenpox2.png True back True forward False", "chickenpox1.png True back False forward True"}, seen)
        de.Close()
        h.Close()
    End Sub
End Class
