''' <summary>Search (Functions > Search) over the conditions' fields.</summary>
Public Class SearchTests
    Public Sub New()
        TestHost.Start()
    End Sub

    Private Shared Function OpenSearch() As SearchForm
        ' The form is taken from TestHost.Forms after the menu click, inside the same Run call,
        ' and returned through the captured variable.
        Dim s As SearchForm = Nothing
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.SearchToolStripMenuItem1.PerformClick()
                   s = TestHost.Forms.SearchForm
                   Ui.Raise(s, "OnActivated")
               End Sub)
        Return s
    End Function

    Private Shared Function Found(s As SearchForm, i1 As String, i2 As String, Optional i3 As String = "", Optional i4 As String = "") As String()
        s.inquiry1.Text = i1 : s.inquiry2.Text = i2 : s.inquiry3.Text = i3 : s.inquiry4.Text = i4
        Ui.Run(Sub() Ui.Raise(s.search, "OnClick"))
        ' Each result is cut at "   [", so "Chickenpox   [A highly contagious …" becomes
        ' "Chickenpox".
        Return s.List1.Items.Cast(Of Object)().Select(Function(o) Split(CStr(o), "   [")(0)).ToArray()
    End Function

    <Fact>
    Public Sub TheSearchListsConditionsMatchingEveryAndGroupWithTheWholeWordAndSynonymOptions()
        Dim s As SearchForm = OpenSearch()
        Assert.Equal("Description", s.Combo1.Text)
        Assert.Equal({"Chickenpox", "Urticaria"}, Found(s, "rash", "itch,blister"))
        Assert.StartsWith("Chickenpox   [A highly contagious viral illness", CStr(s.List1.Items(0)))
        Assert.Equal({"Chickenpox"}, Found(s, "rash", "itch,blister", "crust", "spots,face"))
        ' A search with no match leaves the list empty and shows exactly one message.
        Assert.Empty(Found(s, "viral", "pyrexia"))
        Assert.Contains("No information", Ui.Said.Single())
        ' The option puts spaces round the first group's words and adds the synonyms of the others.
        s.CheckBox1.Checked = True
        ' With the option on, "rash" no longer matches Urticaria, while "pyrexia" now finds
        ' Measles.
        Assert.Equal({"Chickenpox"}, Found(s, "rash", "itch,blister"))
        Assert.Equal({"Measles"}, Found(s, "viral", "pyrexia"))
        s.CheckBox1.Checked = False
        ' A different field is searched, so the same words give other matches.
        s.Combo1.Text = "Symptoms/Signs"
        Assert.Equal({"Chickenpox", "Measles"}, Found(s, "fever", "red"))
        ' Four empty boxes are refused with a message, and no search is run.
        Found(s, "", "")
        Assert.Contains("No search entered", Ui.Said.Single())
        Ui.Run(Sub() s.mnBack.PerformClick())
        Assert.True(s.IsDisposed)
    End Sub

    <Fact>
    Public Sub TheCausesAndIncidenceSearchesListEachMatchWithItsOwnField()
        Dim s As SearchForm = OpenSearch()
        s.Combo1.Text = "Causes and Associations"
        ' For Causes and Associations, each match shows its own matching field in brackets, as the
        ' third item shows.
        Assert.Equal({"Influenza", "Streptococcal Sore Throat", "Chickenpox", "Fifth Disease"}, Found(s, "droplets", ""))
        Assert.Equal("Chickenpox   [Varicella zoster virus spread by droplets and contact with blisters.]", CStr(s.List1.Items(2)))
        s.Combo1.Text = "Incidence"
        ' Searching Incidence for "V" lists each condition whose incidence field holds that value.
        Found(s, "V", "")
        Assert.Equal({"Hepatitis A   [V]", "Measles   [V]"}, Items(s.List1))
        Ui.Run(Sub() s.mnBack.PerformClick())
    End Sub

    <Fact>
    Public Sub TheAdjustOptionAndEachSampleRunTheirSearches()
        Dim s As SearchForm = OpenSearch()
        ' No condition in the shipped data carries an Adjust value.
        Ui.Run(Sub() s.CheckBox2.Checked = True)
        Assert.Contains("No informaiton", Ui.Said.Single())
        For Each sample As ToolStripMenuItem In s.mnSampleSmart.DropDownItems
            ' Label3 is cleared first, so the StartsWith check proves that this sample set it.
            ' Each sample must also fill inquiry1 and leave the Adjust box unticked.
            s.Label3.Text = ""
            Ui.Run(Sub() sample.PerformClick())
            Assert.StartsWith("Searching for", s.Label3.Text)
            Assert.NotEqual("", s.inquiry1.Text)
            Assert.False(s.CheckBox2.Checked)
        Next
        ' Both handlers of the kidney sample run; the second search's result stays.
        s.Combo1.Text = "Description"
        ' The kidney sample fills inquiry1 with "kidney,renal" and ends with a single result.
        Ui.Run(Sub() s.mnkidney.PerformClick())
        Assert.Equal("kidney,renal", s.inquiry1.Text)
        Assert.StartsWith("Urinary Tract Infection   [", CStr(s.List1.Items.Cast(Of Object)().Single()))
        Ui.Run(Sub() Ui.PressKey(s, Keys.F3))
        Assert.True(s.IsDisposed)
    End Sub

    <Fact>
    Public Sub AResultOpensDiseaseEntryAndClearHelpAndBackWork()
        Dim s As SearchForm = OpenSearch()
        Found(s, "slapped cheek", "")
        ' Selecting a result opens DiseaseEntry and points patternpointer at that condition.
        Ui.Run(Sub() s.List1.SelectedIndex = 0)
        Dim entry As DiseaseEntry = TestHost.Forms.DiseaseEntry
        Assert.True(entry.Visible)
        Assert.Equal("Fifth Disease", TranslateDescription(illness(patternpointer)))
        entry.Close()
        ' Command1 empties all four inquiry boxes and the result list.
        Ui.Run(Sub() s.Command1.PerformClick())
        Assert.Equal("", s.inquiry1.Text & s.inquiry2.Text & s.inquiry3.Text & s.inquiry4.Text)
        Assert.Empty(s.List1.Items)
        Dim help As Databank = Nothing
        Ui.Run(Sub()
                   s.mnOverview.PerformClick()
                   help = TestHost.Forms.Databank
                   Ui.Raise(help, "OnActivated")
               End Sub)
        ' The overview opens the SEARCH record, and its text body must not be empty.
        Assert.Equal("SEARCH", help.Text3.Text)
        Assert.NotEqual("", help.Text1.Text)
        Ui.Run(Sub() help.mnback.PerformClick())
        Ui.Run(Sub() s.mnBack.PerformClick())
        Assert.True(s.IsDisposed)
    End Sub
End Class
