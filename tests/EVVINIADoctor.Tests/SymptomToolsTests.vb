''' <summary>
''' Analysis Choices > Using Symptom Groups, Symptom/Sign Distribution in Disease Categories,
''' Compare Two Conditions and Symptom Finder, from the main window.
''' </summary>
Public Class SymptomToolsTests
    ''' <summary>
    ''' Every test here needs the compilation matrix, because the group, category and symptom lists
    ''' are filled from it.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
        TestHost.BuildCompilationMatrix()
    End Sub

    ''' <summary>DiseaseEntry as the click opened it, activated; returns the condition shown.</summary>
    Private Shared Function DiseaseEntryShows() As String
        ' Raising OnActivated fills entryname. Closing the form afterwards means the next call
        ' reads a new activation rather than stale text.
        Dim d As DiseaseEntry = TestHost.Forms.DiseaseEntry
        Ui.Raise(d, "OnActivated")
        Dim shown As String = d.entryname.Text
        d.Close()
        Return shown
    End Function

    ''' <summary>
    ''' The menu click sets gcurrentrecord, and the overview title is read from gbigonetitle after
    ''' Databank has been activated and closed.
    ''' </summary>
    Private Shared Function OverviewShows(open As ToolStripMenuItem) As String
        open.PerformClick()
        Dim db As Databank = TestHost.Forms.Databank
        Ui.Raise(db, "OnActivated")
        db.Close()
        Return gbigonetitle(gcurrentrecord)
    End Function

    <Fact>
    Public Sub SymptomGroupsAnalyzeRanksConditionsAndOpensThemAndTheirSymptoms()
        Dim g As SymptomGroups = TestHost.Forms.SymptomGroups
        gmaintenancemode = False
        TestHost.Forms.StartupForm.UsingSymptomGourpsToolStripMenuItem.PerformClick()
        Ui.Raise(g, "OnActivated")
        ' All 11 symptom groups show while the filter is empty.
        Assert.Equal(11, g.List1.Items.Count)
        ' Text2 filters List1 by prefix, so "Sk" leaves only Skin.
        g.Text2.Text = "Sk"
        Assert.Equal({"Skin"}, Items(g.List1))
        g.List1.SelectedIndex = 0
        ' The filter must be cleared before "Eyes" can be selected again. Each choice is appended
        ' to inquiry with commas, in the order chosen.
        g.Text2.Text = ""
        g.List1.SelectedItem = "Eyes"
        Assert.Equal("Skin,Eyes", g.inquiry.Text)

        ' The analysis fills List3 with the symptoms of the chosen groups and List2 with
        ' conditions prefixed by their count, highest first. The top two tie at 6, so their order
        ' is not fixed and they are sorted before comparing.
        Ui.Raise(g.aanalysis1, "OnClick")
        Assert.Equal(26, g.List3.Items.Count)
        Assert.Contains("red eyes", Items(g.List3))
        Assert.Equal({"6 Chickenpox", "6 Eczema"}, Items(g.List2).Take(2).OrderBy(Function(s) s).ToArray())
        Assert.Equal("1 Hypothyroidism", Items(g.List2).Last())

        ' A ranked item opens its condition without the count prefix.
        g.List2.SelectedItem = "5 Measles"
        Assert.Equal("Measles", DiseaseEntryShows())

        ' A symptom lists its conditions; one of them opens in DiseaseEntry by its full name.
        g.List3.SelectedItem = "lacy rash on arms and legs"
        Assert.Equal({"Fifth Disease"}, Items(g.List4))
        ' Ui.Run catches any modal raised while opening the condition, and the empty Said shows
        ' that none appeared.
        Ui.Run(Sub() g.List4.SelectedIndex = 0)
        Assert.Empty(Ui.Said)
        Assert.Equal("Fifth Disease", DiseaseEntryShows())

        Assert.Equal("Analysis Using Symptom Groups", OverviewShows(g.OverviewToolStripMenuItem))
        ' F3 closes the window.
        Ui.PressKey(g, Keys.F3)
        Assert.True(g.IsDisposed)
    End Sub

    <Fact>
    Public Sub DistributionListsCategoryConditionsAndTheirSymptomsByFrequencyAndName()
        Dim f As AnalysisSympFreq = TestHost.Forms.AnalysisSympFreq
        gmaintenancemode = False
        TestHost.Forms.StartupForm.mnStats.PerformClick()
        Ui.Raise(f, "OnActivated")
        ' Combo1 lists the 15 disease categories.
        Assert.Equal(15, f.Combo1.Items.Count)
        f.Combo1.SelectedItem = "Skin"
        Ui.Raise(f.analyze, "OnClick")
        ' List1 holds the conditions of the category. List2 holds their symptoms as "count  name"
        ' by frequency, and List3 holds the same symptoms as "name ( count)" in alphabetical
        ' order.
        Assert.Equal({"Chickenpox", "Fifth Disease", "Impetigo", "Eczema", "Psoriasis", "Urticaria"}, Items(f.List1))
        Assert.Equal({"5  itchy skin or irritated skin", "4  rash"}, Items(f.List2).Take(2).ToArray())
        Assert.Equal(Items(f.List2).Length, f.List3.Items.Count)
        Assert.Equal("blister/s or sore/s ( 2)", Items(f.List3)(0))

        ' The two labels switch which symptom list is visible, frequency or alphabetical.
        Ui.Raise(f.labfrequency, "OnClick")
        Assert.True(f.List2.Visible And Not f.List3.Visible)
        Ui.Raise(f.labalphabetical, "OnClick")
        Assert.True(f.List3.Visible And Not f.List2.Visible)
        ' Picking a symptom in either list narrows List1 to the conditions that have it. "4  rash"
        ' comes back to 6 conditions.
        f.List3.SelectedItem = "skin scaling ( 2)"
        Assert.Equal({"Eczema", "Psoriasis"}, Items(f.List1))
        Assert.True(f.List1.Visible)
        f.List2.SelectedItem = "4  rash"
        Assert.Equal(6, f.List1.Items.Count)

        ' Choosing a condition sets patternpointer to its record, and Text22 shows its description
        ' with tabs for line breaks.
        f.List1.SelectedItem = "Psoriasis"
        Assert.Equal("Psoriasis", f.entryname.Text)
        Dim p As Short = patternpointer
        Assert.Equal(FormatViewSingleSpace(FormatForDisplayInTextField(TranslateDescription(illdesc(p))), Chr(9)), f.Text22.Text)
        ' Each label fills Text22 with another view of the same record: the pattern, field 34
        ' (incidence), the diagnosis and the causes.
        Ui.Raise(f.labpattern, "OnClick")
        Assert.Equal(PreparePatternDisplay(p), f.Text22.Text)
        Ui.Raise(f.labincidence, "OnClick")
        Assert.Equal(FormatViewSingleSpace(GetFieldFromMain(elements(p), "34"), Chr(9)), f.Text22.Text)
        Ui.Raise(f.labdiagnosis, "OnClick")
        Assert.NotEqual("", f.Text22.Text)
        Ui.Raise(f.labcauses, "OnClick")
        Assert.NotEqual("", f.Text22.Text)
        f.Command3.PerformClick()
        Assert.Equal("Psoriasis", DiseaseEntryShows())

        ' Command1 empties all three lists and resets patternpointer to 0.
        f.Command1.PerformClick()
        Assert.Equal(0, f.List1.Items.Count + f.List2.Items.Count + f.List3.Items.Count)
        Assert.Equal(0, CInt(patternpointer))
        Assert.Equal("Symptom and Sign Distribution in Disease Category", OverviewShows(f.mnOverview))
        Ui.PressKey(f, Keys.F3)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub DistributionCategoriesCombineWithAndAndAreFilledInOrder()
        Dim f As AnalysisSympFreq = TestHost.Forms.AnalysisSympFreq
        f.Show()
        ' Choosing the second category while the first is empty is refused with a message.
        Ui.Run(Sub() f.Combo2.SelectedItem = "Allergy")
        Assert.Contains(Ui.Said, Function(s) s.Contains("Empty category 1."))
        ' Analyzing with no category chosen gives "No information".
        Ui.Run(Sub() Ui.Raise(f.analyze, "OnClick"))
        Assert.Contains(Ui.Said, Function(s) s.Contains("No information"))
        f.Combo1.SelectedItem = "Skin"
        Ui.Raise(f.analyze, "OnClick")
        ' The two categories combine with AND: only the Skin conditions that are also under
        ' Allergy are listed.
        Assert.Equal({"Eczema", "Urticaria"}, Items(f.List1))
        f.Close()
    End Sub

    <Fact>
    Public Sub CompareTwoConditionsShowsSharedAndOwnSymptoms()
        Dim s As SimilarDisorders = TestHost.Forms.SimilarDisorders
        TestHost.Forms.StartupForm.mnSim.PerformClick()
        ' Each text box filters its own list, and index 0 takes the first match.
        s.Text1.Text = "chicken"
        s.List1.SelectedIndex = 0
        s.Text2.Text = "measles"
        s.List2.SelectedIndex = 0
        ' List3 holds the symptoms both conditions share, List4 those only in the first and List5
        ' those only in the second. Label5 names the second condition.
        Assert.Equal({"rash", "temperature or fever"}, Items(s.List3))
        Assert.Equal("Only in Measles:", s.Label5.Text)
        Assert.Contains("itchy vesicles", Items(s.List4))
        Assert.Contains("white spots inside mouth", Items(s.List5))
        Assert.Equal(6, s.List4.Items.Count)
        ' A new filter refills the list; the comparison goes with the condition it named.
        s.Text2.Text = "psor"
        ' The comparison returns only when a condition in the refilled list is selected.
        Assert.Empty(s.List3.Items)
        Assert.Equal("Only in the second:", s.Label5.Text)
        s.Command2.PerformClick()
        Assert.True(s.IsDisposed)
    End Sub

    <Fact>
    Public Sub SymptomFinderFindsASymptomAndCopiesItToTheWorksheetInquiry()
        ' Command3 writes into gsavedinquiry, so the value is kept and put back in Finally.
        Dim kept As String = gsavedinquiry
        Dim f As SymptomFinder = TestHost.Forms.SymptomFinder
        Try
            ' Sections of the inquiry are separated by ";;;". The copied symptom is appended with
            ' a comma to the first section only.
            gsavedinquiry = "cough;;;rest"
            TestHost.Forms.StartupForm.SymptomFinderToolStripMenuItem.PerformClick()
            ' Word order does not matter: "nose runny" finds "runny nose". Label2 then shows the
            ' full symptom name and Text2 its definition.
            f.Text1.Text = "nose runny"
            f.Command1.PerformClick()
            Assert.Equal({"runny nose"}, Items(f.List1))
            f.List1.SelectedIndex = 0
            Assert.Equal("catarrh or runny nose", f.Label2.Text)
            Assert.Equal("Discharge of mucus from the nose.", f.Text2.Text)
            f.Command3.PerformClick()
            Assert.Equal("cough,catarrh or runny nose;;;rest", gsavedinquiry)
            Assert.EndsWith("cough,catarrh or runny nose", f.Label4.Text)

            ' A search with no match sets Label2 to "Nothing found".
            f.Text1.Text = "zzz"
            f.Command1.PerformClick()
            Assert.Equal("Nothing found", f.Label2.Text)
            f.Command2.PerformClick()
            Assert.True(f.IsDisposed)
        Finally
            gsavedinquiry = kept
        End Try
    End Sub

    <Fact>
    Public Sub SymptomFinderShowsEveryControlInsideItsWindow()
        Dim f As SymptomFinder = TestHost.Forms.SymptomFinder
        TestHost.Forms.StartupForm.SymptomFinderToolStripMenuItem.PerformClick()
        For Each c As Control In f.Controls
            ' The control's name is the failure message, so a control that lies partly outside the
            ' client area is named when it fails.
            Assert.True(f.ClientRectangle.Contains(c.Bounds), c.Name)
        Next
        f.Close()
    End Sub
End Class
