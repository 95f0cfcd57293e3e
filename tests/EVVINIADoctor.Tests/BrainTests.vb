''' <summary>Brain and mental concerns: BrainAnalysis, BrainAnalysisIRC, Brain and IRCview.</summary>
Public Class BrainTests
    ''' <summary>
    ''' xUnit builds a new instance of this class for every test, so TestHost.Start runs before each
    ''' one, and the tests below can assume the host is up.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
    End Sub

    ''' <summary>Types into an InputBox (Nothing keeps its text) and presses OK; presses a message's OK.</summary>
    Private Shared Function Answer(text As String) As Action(Of Form)
        ' The handler checks three cases in order. A form with an OK button and no text box is
        ' treated as a message and acknowledged. A form with no text box or no OK button is
        ' closed. Otherwise the first text box is filled and OK is pressed.
        Return Sub(f)
                   Dim boxes = AllControls(f).OfType(Of TextBox)().ToList()
                   Dim ok = AllControls(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "OK")
                   ' This check must come before the close fallback. A message form has an OK
                   ' button but no text box, so the fallback would close it instead of
                   ' acknowledging it.
                   If ok IsNot Nothing AndAlso boxes.Count = 0 Then ok.PerformClick() : Exit Sub
                   If boxes.Count = 0 OrElse ok Is Nothing Then f.Close() : Exit Sub
                   ' Passing Nothing leaves the dialog's offered text as it stands. Write To File
                   ' relies on this to accept its offered path, and so does the remove
                   ' confirmation in the Brain tests.
                   If text IsNot Nothing Then boxes(0).Text = text
                   ok.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Walks the control tree depth first, yielding each child before that child's own descendants,
    ''' so controls inside nested containers are found too. The root control itself is not yielded.
    ''' </summary>
    Private Shared Iterator Function AllControls(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grand As Control In AllControls(child)
                Yield grand
            Next
        Next
    End Function

    ''' <summary>Databases > Brain/Mental Concerns > Analysis, as the window manager activates it.</summary>
    Private Shared Function OpenBrainAnalysis() As BrainAnalysis
        ' ba is set inside the lambda and read after Ui.Run returns, so the instance returned is
        ' the one the menu click left in TestHost.Forms.
        Dim ba As BrainAnalysis = Nothing
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.mnBrainAnalysis.PerformClick()
                   ba = TestHost.Forms.BrainAnalysis
                   Ui.Raise(ba, "OnActivated")
               End Sub)
        Return ba
    End Function

    ' ---------------------------------------------------------------- BrainAnalysis

    <Fact>
    Public Sub BrainAnalysisOpensWithItsSelectionListsFilled()
        ' The compilation matrix is built before the window opens, because List1 is searched from
        ' the matrix's symptoms.
        TestHost.BuildCompilationMatrix()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            ' There are twelve age groups, running from 0-2 through 90-120, in this order.
            Assert.Equal({"0-2", "3-5", "6-9", "10-19", "20-29", "30-39", "40-49", "50-59", "60-69", "70-79", "80-89", "90-120"}, ba.Combo1.Items.Cast(Of String)())
            ' IndexOf starts at index 1 and finds the first Nothing. Subtracting 1 gives the
            ' number of filled entries from index 1 on. For example, if entries 1 to 250 are
            ' filled and entry 251 is Nothing, IndexOf returns 251 and List7 must hold 250 items.
            Assert.Equal(Array.IndexOf(CombinedSymptoms, Nothing, 1) - 1, ba.List7.Items.Count)
            ' glocalsymptoms is read from index 1, like CombinedSymptoms above.
            Assert.Contains(glocalsymptoms(1), Items(ba.List5))
            Assert.Equal(10, ba.List4.Items.Count)
            Assert.Contains("Migraine with aura - case 1", Items(ba.List4))
            ' Each patient entry is a name, four spaces, then the date and time in brackets with
            ' two spaces between them.
            Assert.Equal({"John Smith    [01/03/2024  10:15:00]", "Mary Jones    [02/03/2024  09:30:00]", "Tom Brown    [03/03/2024  16:45:00]"}, Items(ba.List13))
            Assert.Contains("occipital lobe", usertext8)
            Assert.Equal("st", gcurrentlist)
            Assert.True(ba.List7.Visible)
            Assert.True(ba.AskQuestionsToolStripMenuItem.Checked)
            ' These are the option defaults right after opening. The options test below flips each
            ' one twice, which leaves them as they were.
            Assert.True(gmax20brainresultstolist)
        Finally
            ' The window comes from the shared TestHost.Forms, so each test closes it in Finally
            ' to leave a clean state for the next OpenBrainAnalysis.
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AnInquiryIsBuiltFromTheListsTheSearchAndAPatient()
        TestHost.BuildCompilationMatrix()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            Ui.Run(Sub()
                       ' Two events are combined here: selecting the first List5 item builds the
                       ' start of the inquiry, and typing into search fills List1.
                       ba.List5.SelectedIndex = 0
                       ba.search.Text = "headache"
                   End Sub)
            Dim first As String = CStr(ba.List5.Items(0))
            Assert.StartsWith(ImproveFormat(first), ba.inquiry.Text)
            ' The relationship list (the matrix's symptoms) is searched into List1.
            Assert.True(ba.List1.Visible)
            Assert.NotEmpty(Items(ba.List1))
            ' Every item shown in List1 must contain the search word, compared in lower case.
            Assert.All(Items(ba.List1), Sub(s) Assert.Contains("headache", s.ToLower()))
            Ui.Run(Sub()
                       ' Selecting the third patient replaces the inquiry with that patient's
                       ' symptoms and sets the sex, child tick and age group from the record.
                       ba.List13.SelectedIndex = 2
                   End Sub)
            Assert.Equal("temperature or fever,slapped cheek facial rash,catarrh or runny nose", ba.inquiry.Text)
            Assert.True(ba.male.Checked)
            ' The age is counted from 2016 against the current year, so the expectations move with
            ' time. At age 8, child is ticked and the group is 6-9. At age 10, child is still
            ' ticked but the group is 10-19. At age 12, child is cleared.
            Dim age As Integer = Today.Year - 2016
            Assert.Equal(age <= 11, ba.child.Checked)
            Assert.Equal(If(age < 10, "6-9", "10-19"), ba.Combo1.Text)
        Finally
            ' Command6 is pressed before closing so the patient's ticks and fields do not carry
            ' into later tests.
            Ui.Run(Sub() ba.Command6.PerformClick())
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AShorterSymptomJoinsAnInquiryThatHoldsALongerOneAndTwoTermsFindOnlyPatientsWithBoth()
        TestHost.BuildCompilationMatrix()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            Ui.Run(Sub()
                       ba.search.Text = "rash"
                       ' The longer symptom is picked first, then the shorter one it contains.
                       ba.List1.SelectedIndex = ba.List1.Items.IndexOf("slapped cheek facial rash")
                       ba.List1.SelectedIndex = ba.List1.Items.IndexOf("rash")
                   End Sub)
            ' "rash" is still appended. Being a substring of a symptom already in the inquiry does
            ' not count as a duplicate.
            Assert.Equal("slapped cheek facial rash,rash", ba.inquiry.Text)
            Ui.Run(Sub()
                       ' After the Label17 click, the search text is matched against the patient
                       ' list. Each of the two words matches a different patient from the list
                       ' checked in the first test, but no single patient matches both, so nothing
                       ' is found and List8 stays empty.
                       Ui.Raise(ba.Label17, "OnClick")
                       ba.search.Text = "john jones"
                   End Sub)
            Assert.Contains(Ui.Said, Function(m) m.Contains("Not found"))
            Assert.Empty(Items(ba.List8))
        Finally
            Ui.Run(Sub() ba.Command6.PerformClick())
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AnalyzeRanksEntriesAreasNeurotransmittersAndIrcsAndShowsAResultsDetails()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            Ui.Run(Sub()
                       ba.inquiry.Text = "throbbing headache,nausea,sensitivity to light"
                       Ui.Raise(ba.analyze, "OnClick")
                   End Sub)
            ' Each result is its score in parentheses, padded on the left to a fixed width, then
            ' the entry name. The best score comes first.
            Assert.Equal("( 60) Migraine with aura - case 1", ba.ListBox1.Items(0))
            Assert.Equal(5, ba.ListBox1.Items.Count)
            Dim areas As String() = Items(ba.List3)
            ' The areas list opens with a heading line. Each area row is a count, three spaces,
            ' then the area. A neurotransmitter name closes the list.
            Assert.Equal("Exact matches areas/functions", areas(0))
            Assert.Contains("3   occipital lobe", areas)
            Assert.Equal("Serotonin", areas.Last())
            Dim ircs As String() = Items(ba.List6)
            Assert.Equal("Logical/Mathematical Reasoning IRCs", ircs(0))
            ' Migraine appears twice in the IRC list: once with a whole-number score padded to
            ' three characters, and once with a three-decimal probability.
            Assert.Contains(" 97   migraine", ircs)
            Assert.Contains("1.000   migraine", ircs)
            ' When the analysis ends, text2 holds a single-IRC conclusion that joins the
            ' condition, the area and the neurotransmitter with commas.
            Assert.Equal("One IRC concludes/suggests: migraine,occipital lobe,serotonin", ba.text2.Text)

            ' Selecting the second result swaps text2 for that entry's details, headed by its name
            ' in upper case. It also fills the RichTextBox1 preview, which repeats the inquiry.
            Ui.Run(Sub() ba.ListBox1.SelectedIndex = 1)
            Assert.StartsWith("MIGRAINE WITHOUT AURA - CASE 2", ba.text2.Text)
            Assert.Contains("Symptoms/Signs", ba.text2.Text)
            Assert.True(ba.RichTextBox1.Visible)
            Assert.Contains("Inquiry: throbbing headache,nausea,sensitivity to light", ba.RichTextBox1.Text)

            ' An inquiry with no matching symptoms gives a "No information" message, caught
            ' through Ui.Said, instead of results.
            Ui.Run(Sub()
                       ba.inquiry.Text = "purple elbows"
                       Ui.Raise(ba.analyze, "OnClick")
                   End Sub)
            Assert.Contains(Ui.Said, Function(m) m.Contains("No information"))
        Finally
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ACorneaSymptomIsScoredLikeTheOtherEyePartsInTheIrcs()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            ' The helper runs one analysis and returns the resulting IRC list, so two inquiries
            ' can be compared item by item.
            Dim ircs = Function(inquiry As String) As String()
                           Ui.Run(Sub()
                                      ba.inquiry.Text = inquiry
                                      Ui.Raise(ba.analyze, "OnClick")
                                  End Sub)
                           Return Items(ba.List6)
                       End Function
            Dim retina As String() = ircs("retina ulcer,headache")
            ' The two inquiries differ only in the eye part, so equal IRC lists show that cornea
            ' and retina are scored alike.
            Assert.Equal(retina, ircs("cornea ulcer,headache"))
        Finally
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AnalyzeListsTheNewAreasOfARecordThatAlsoNamesAnAreaListedBefore()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            ' case 2 names migraine, already listed from case 1, before trigeminal nerve
            Ui.Run(Sub()
                       ba.inquiry.Text = "sensitivity to light"
                       Ui.Raise(ba.analyze, "OnClick")
                   End Sub)
            ' EndsWith is used because each area row starts with its count.
            Assert.Contains(Items(ba.List3), Function(s) s.EndsWith("trigeminal nerve"))
        Finally
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Combo1sChildAndAdolescentAgeGroupsJoinTheAnalyzedInquiry()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            ' Each pair is the Combo1 age group and the word that group must add to the analyzed
            ' inquiry. Children cover 3-5 and 6-9; adolescents cover 10-19.
            For Each pair In {({"3-5", "child"}), ({"6-9", "child"}), ({"10-19", "adolescent"})}
                Ui.Run(Sub()
                           ba.inquiry.Text = "headache"
                           ba.Combo1.Text = pair(0)
                           Ui.Raise(ba.analyze, "OnClick")
                       End Sub)
                ' saveword is read after analyze, so it holds the inquiry as analyzed, age word
                ' included.
                Assert.Contains(pair(1), saveword)
            Next
        Finally
            ' Combo1 is emptied before closing so an age group does not carry into later analyses.
            ba.Combo1.Text = ""
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheChildTickSetsTheChildFlagAndExcludesOver70()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            ' The ticks are exclusive. Ticking child clears over70 and the elderly flag, and
            ' ticking over70 clears child and its flag. A second click on child unticks it and
            ' clears the flag without bringing over70 back.
            Ui.Raise(ba.over70, "OnClick")
            Ui.Raise(ba.child, "OnClick")
            Assert.True(gpatientisachild)
            Assert.False(gpatientiselderly)
            Assert.False(ba.over70.Checked)
            Ui.Raise(ba.over70, "OnClick")
            Assert.False(ba.child.Checked)
            Assert.False(gpatientisachild)
            Ui.Raise(ba.child, "OnClick")
            Ui.Raise(ba.child, "OnClick")
            Assert.False(gpatientisachild)
            Assert.False(ba.over70.Checked)
        Finally
            Ui.Run(Sub() ba.Command6.PerformClick())
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReportsPredefinedInquiriesAndHelpItemsEachGiveTheirList()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Try
            ' Every report item except mnextract and the separators is run. Answer("head") answers
            ' any prompt an item shows, and the item text labels a failing assertion.
            For Each item As ToolStripItem In ba.mnReports.DropDownItems
                If item Is ba.mnextract OrElse TypeOf item IsNot ToolStripMenuItem Then Continue For
                ba.List8.Items.Clear()
                Ui.Run(Sub() item.PerformClick(), Answer("head"))
                Assert.True(ba.List8.Items.Count > 0, item.Text)
                Assert.True(ba.List8.Visible, item.Text)
            Next
            ' Each sample inquiry must fill the inquiry box and then give either results or a "No
            ' information" message.
            For Each menu As ToolStripMenuItem In {ba.mnSamples, ba.mnSamples2}
                For Each item As ToolStripItem In menu.DropDownItems
                    If TypeOf item IsNot ToolStripMenuItem Then Continue For
                    ba.inquiry.Text = ""
                    Ui.Run(Sub() item.PerformClick())
                    Assert.True(ba.inquiry.Text <> "", item.Text)
                    Assert.True(ba.ListBox1.Items.Count > 0 OrElse Ui.Said.Any(Function(m) m.Contains("No information")), item.Text)
                Next
            Next
            For Each item As ToolStripMenuItem In {ba.mnHelpCom, ba.mnAcor}
                ba.List8.Items.Clear()
                Ui.Run(Sub() item.PerformClick())
                Assert.True(ba.List8.Items.Count > 0, item.Text)
            Next
            ' Each help item must open the databank on the help file with its own document title.
            ' OnActivated is raised by hand so the databank acts on gwantdoctitle while still
            ' inside Ui.Run.
            For Each pair In {Tuple.Create(ba.mnOverview, "Brain/Mental Concerns Analysis"), Tuple.Create(ba.mnHelpInf, "Brain/Mental Concerns Results Interpretation"), Tuple.Create(ba.helpircconcepts, "IRCs")}
                Dim wanted As String = ""
                Ui.Run(Sub()
                           pair.Item1.PerformClick()
                           wanted = gwantdoctitle
                           Ui.Raise(TestHost.Forms.Databank, "OnActivated")
                       End Sub)
                Assert.Equal("helpfile", gdatabankdatabasename)
                Assert.Equal(pair.Item2, wanted)
                Assert.True(TestHost.Forms.Databank.Visible)
                TestHost.Forms.Databank.Close()
            Next
        Finally
            ba.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheMisdiagnosisReportReadsTheHistoryAfterItsLabelAndRanksEveryCount()
        ' A record is added whose Diagnosis history lists three diagnoses. The report reads the
        ' text after that label in each record and counts each diagnosis, so the new record adds
        ' one each to anxiety, sinusitis and migraine.
        Dim br As Brain = OpenBrain()
        Dim ba As BrainAnalysis = Nothing
        Try
            Ui.Run(Sub()
                       br.mnNewEntry.PerformClick()
                       br.entryname.Text = "Headache - case 11"
                       Ui.Raise(br.labfield1, "OnClick")
                       br.Text1.Text = "Seen by the GP, diagnosis history: anxiety, sinusitis, migraine. Now improved."
                       br.mnAdd.PerformClick()
                   End Sub)
            ba = OpenBrainAnalysis()
            Ui.Run(Sub() ba.mnRepMisd.PerformClick())
            ' The three most frequent diagnoses come first, with counts 5, 2 and 2. Every other
            ' row must have a count of 1.
            Assert.Equal({"( 5) migraine", "( 2) sinusitis", "( 2) anxiety"}, Items(ba.List8).Take(3))
            Assert.All(Items(ba.List8).Skip(3), Sub(x) Assert.StartsWith("( 1) ", x))
        Finally
            If ba IsNot Nothing Then ba.Close()
            ' Cleanup puts the database back. The update flag is cleared before closing the Brain
            ' window, then the in-memory records are emptied and read again from the file, which
            ' never received the test's record.
            gdatabaseupdated = False
            br.Close()
            Array.Clear(gbrainmindarray, 0, gbrainmindarray.Length)
            TestHost.Forms.Brain.OpenFile()
            TestHost.Forms.Brain.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClearSaveOpenWorksheetFilePreviewOptionsAndBackWork()
        Dim ba As BrainAnalysis = OpenBrainAnalysis()
        Dim userdata As String = Path.Combine(TestHost.DataFolder, "UserData")
        ' The file name uses the current day as two-digit day, abbreviated month and four-digit
        ' year, the name Write To File is expected to offer.
        Dim written As String = Path.Combine(TestHost.DataFolder, "temp " & Date.Today.ToString("dd-MMM-yyyy") & ".txt")
        Try
            Ui.Run(Sub()
                       ba.inquiry.Text = "throbbing headache,nausea"
                       ' The male tick is set here so the reopen step below can show that the tick
                       ' is saved and restored along with the inquiry.
                       Ui.Raise(ba.male, "OnClick")
                       Ui.Raise(ba.analyze, "OnClick")
                   End Sub)
            ' Save under a name through OpenSave, then clear and open it again.
            Ui.Run(Sub() ba.mnOpen.PerformClick(), Sub(f)
                                                     CType(f, OpenSave).Text1.Text = "brain case"
                                                     CType(f, OpenSave).Command2.PerformClick()
                                                 End Sub)
            Assert.Contains("brain case", File.ReadAllText(userdata))
            Ui.Run(Sub()
                       ' Command5 and Command6 together empty the inquiry, all three result lists
                       ' and the male tick, which proves the reopen below really restores them.
                       ba.Command5.PerformClick()
                       ba.Command6.PerformClick()
                   End Sub)
            Assert.Equal("", ba.inquiry.Text)
            Assert.Equal(0, ba.ListBox1.Items.Count + ba.List3.Items.Count + ba.List6.Items.Count)
            Assert.False(ba.male.Checked)
            ' Reopening means selecting the saved name in OpenSave's list and pressing Command1.
            Ui.Run(Sub() ba.mnOpen.PerformClick(), Sub(f)
                                                     Dim os As OpenSave = CType(f, OpenSave)
                                                     os.List1.SelectedIndex = os.List1.Items.IndexOf("brain case")
                                                     os.Command1.PerformClick()
                                                 End Sub)
            Assert.Equal("throbbing headache,nausea", ba.inquiry.Text)
            Assert.True(ba.male.Checked)

            ' Worksheet: copy (F11), clear, paste (F12).
            Ui.Run(Sub() Ui.PressKey(ba, Keys.F11))
            Assert.Contains(Ui.Said, Function(m) m.Contains("Saved"))
            ba.inquiry.Text = ""
            Ui.Run(Sub() ba.mnPasteInquiry.PerformClick())
            Assert.Equal("throbbing headache,nausea", ba.inquiry.Text)

            ' Write To File at the path it offers.
            Ui.Run(Sub()
                       ' The inquiry is analyzed again just before writing, so the file holds
                       ' fresh results.
                       Ui.Raise(ba.analyze, "OnClick")
                       ba.WriteToFileToolStripMenuItem.PerformClick()
                   End Sub, Answer(Nothing))
            Dim lines As String() = File.ReadAllLines(written)
            Assert.StartsWith("EVVINIA-Doctor Brain Inquiry Analysis Results", lines(0))
            Assert.Equal("throbbing headache,nausea", lines(3))
            Assert.Equal("( 30) Migraine with aura - case 1", lines(5))
            Assert.Equal(lines.Length - 5, lines.Skip(5).Distinct().Count())

            ' Print preview and dismiss.
            ba.PrintPreviewToolStripMenuItem.PerformClick()
            Assert.True(ba.RichTextBox1.Visible)
            Assert.Contains("Inquiry: throbbing headache,nausea", ba.RichTextBox1.Text)
            Assert.Contains("( 30) Migraine with aura - case 1", ba.RichTextBox1.Text)
            ba.DimissPreviewToolStripMenuItem.PerformClick()
            Assert.False(ba.RichTextBox1.Visible)

            ' Options: each click flips the tick and the setting together.
            Dim settings As New Dictionary(Of ToolStripMenuItem, Func(Of Boolean)) From {
                {ba.UseRulesToolStripMenuItem, Function() guseuserrules}, {ba.AskQuestionsToolStripMenuItem, Function() gallowquestions},
                {ba.DisplayInformationMessagesToolStripMenuItem, Function() gallowmessages}, {ba.ListMaximumof20ResultsOnlyToolStripMenuItem, Function() gmax20brainresultstolist}}
            For Each pair In settings
                For i As Integer = 1 To 2
                    pair.Key.PerformClick()
                    Assert.True(pair.Key.Checked = pair.Value.Invoke(), pair.Key.Text)
                Next
            Next

            ' Back (F3) closes the window.
            Ui.Run(Sub() Ui.PressKey(ba, Keys.F3))
            Assert.True(ba.IsDisposed)
        Finally
            ' Cleanup empties the saved worksheet inquiry and the user data array, deletes both
            ' files, and resets and closes the window only if F3 did not already dispose it.
            gsavedinquiry = ""
            Array.Clear(guserdata, 0, guserdata.Length)
            File.Delete(userdata)
            File.Delete(written)
            If Not ba.IsDisposed Then
                ba.Command6.PerformClick()
                ba.Close()
            End If
        End Try
    End Sub

    ' ---------------------------------------------------------------- BrainAnalysisIRC

    <Fact>
    Public Sub BrainAnalysisIRCOpensFromAnalysisChoicesAndAnalyzes()
        TestHost.BuildCompilationMatrix()
        ' The IRC window is taken from TestHost.Forms and activated by hand after the menu click,
        ' the same way the analysis window is opened.
        Dim irc As BrainAnalysisIRC = TestHost.Forms.BrainAnalysisIRC
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.BrainAnalysisUsingOnlyIRCsToolStripMenuItem.PerformClick()
                   Ui.Raise(irc, "OnActivated")
               End Sub)
        Try
            Assert.True(irc.Visible)
            ' Opening the IRC-only analysis leaves the combined analysis window hidden.
            Assert.False(TestHost.Forms.BrainAnalysis.Visible)
            Assert.Contains("headache", Items(irc.selectionlist))
            ' The search box filters localsymptoms: every item left must contain the typed text.
            irc.searchbox.Text = "vision"
            Assert.All(Items(irc.localsymptoms), Sub(x) Assert.Contains("vision", x))
            irc.localsymptoms.SelectedIndex = 0
            Dim picked As String = CStr(irc.localsymptoms.SelectedItem)
            ' Picking from selectionlist appends to the inquiry after a comma. Button2 then
            ' removes the last item added.
            irc.selectionlist.SelectedIndex = irc.selectionlist.Items.IndexOf("headache")
            Assert.Equal(picked & ",headache", irc.inquiry.Text)
            irc.Button2.PerformClick()
            Assert.Equal(picked, irc.inquiry.Text)
            irc.inquiry.Text = "headache,nausea,light"
            Ui.Run(Sub() Ui.Raise(irc.analyze, "OnClick"))
            Assert.True(irc.resultslist.Visible)
            ' Each IRC result is a count padded to two characters, three spaces, then the entry
            ' name.
            Assert.Equal(" 3   Migraine with aura - case 1", CStr(irc.resultslist.Items(0)))
            Assert.StartsWith("IRC view: Migraine P(", irc.results.Text)
            Assert.Contains("In the top 10 entries on the shortlist the following had been found:", irc.results.Text)
            irc.resultslist.SelectedIndex = 0
            ' Selecting a result replaces the summary with that entry's details, starting with its
            ' name.
            Assert.StartsWith("Entry Name: Migraine with aura - case 1", irc.results.Text)
            ' The shared shortlist arrays stay usable by the other screens.
            Assert.Equal(2002, saveitpat.Length)
            Assert.Equal(saveitprob.Length, saveitkeysymp.Length)

            ' The emerging symptoms leave out the inquiry's own words.
            irc.inquiry.Text = "headache,light,vomiting"
            Ui.Run(Sub() Ui.Raise(irc.analyze, "OnClick"))
            ' The results text is split into non-empty lines on CR and LF, and exactly one line
            ' must carry the emerging-symptoms heading. The part after the colon is split on
            ' commas and trimmed, so each symptom is compared whole.
            Dim emerging As String = irc.results.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Single(Function(l) l.StartsWith("IRC suggests new symptoms that may emerge include: "))
            Assert.Contains("stiff neck", emerging)
            Assert.DoesNotContain("vomiting", emerging.Split(":"c)(1).Split(","c).Select(Function(x) x.Trim()))

            ' Button1 resets the screen: the inquiry and results are emptied and the symptom list
            ' is shown again.
            irc.Button1.PerformClick()
            Assert.Equal("", irc.inquiry.Text)
            Assert.Equal(0, irc.resultslist.Items.Count)
            Assert.True(irc.localsymptoms.Visible)

            ' Each predefined inquiry must fill the inquiry box. Results are summed across items,
            ' because a single item may find nothing, but together they must find something.
            Dim found As Integer = 0
            For Each item As ToolStripItem In irc.PredefinedInquiriesToolStripMenuItem.DropDownItems
                irc.inquiry.Text = ""
                Ui.Run(Sub() item.PerformClick())
                Assert.True(irc.inquiry.Text <> "", item.Text)
                found += irc.resultslist.Items.Count
            Next
            Assert.True(found > 0)
            ' The stiff-neck item of the meningitis inquiry counts for the records that name a stiff neck.
            Ui.Run(Sub() irc.HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem.PerformClick())
            Assert.Contains(" 3   Bacterial meningitis - case 9", Items(irc.resultslist))

            Dim wanted As String = ""
            Ui.Run(Sub()
                       ' The overview help asks the databank for the "Brain Analysis 1" document
                       ' and shows it.
                       irc.OverviewToolStripMenuItem.PerformClick()
                       wanted = gwantdoctitle
                   End Sub)
            Assert.Equal("Brain Analysis 1", wanted)
            Assert.True(TestHost.Forms.Databank.Visible)
            TestHost.Forms.Databank.Close()

            ' The Back menu item closes the window, confirmed by IsDisposed.
            Ui.Run(Sub() irc.BackF3ToolStripMenuItem.PerformClick())
            Assert.True(irc.IsDisposed)
        Finally
            If Not irc.IsDisposed Then irc.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BrainAnalysisIRCCountsTheMoyamoyaMentionsAndThePsychiatricEntriesOfTheTopEntries()
        TestHost.BuildCompilationMatrix()
        Dim irc As BrainAnalysisIRC = TestHost.Forms.BrainAnalysisIRC
        ' A copy of the transient ischaemic attack record is kept, and its text is changed to name
        ' moyamoya disease. The Finally block puts the kept text back so later tests see the stock
        ' record.
        Dim i As Integer = Array.FindIndex(gbrainmindarray, Function(r) r IsNot Nothing AndAlso r.Contains("Transient ischaemic attack"))
        Dim kept As String = gbrainmindarray(i)
        gbrainmindarray(i) = kept.Replace("TIA, ischaemia", "moyamoya disease (MD), ischaemia")
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.BrainAnalysisUsingOnlyIRCsToolStripMenuItem.PerformClick()
                   Ui.Raise(irc, "OnActivated")
               End Sub)
        Try
            irc.inquiry.Text = "slurred speech"
            Ui.Run(Sub() Ui.Raise(irc.analyze, "OnClick"))
            ' The results text counts the top entries that mention moyamoya. The changed record
            ' gives a count of 1.
            Assert.Contains("Moyamoya Disease (1)", irc.results.Text)
            irc.inquiry.Text = "poor sleep"
            Ui.Run(Sub() Ui.Raise(irc.analyze, "OnClick"))
            ' Among the top entries for "poor sleep", two are expected to count as psychiatric.
            Assert.Contains("Psychiatric (2)", irc.results.Text)
        Finally
            gbrainmindarray(i) = kept
            irc.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- Brain

    ''' <summary>Databases > Brain/Mental Concerns > Add/Update/Inquiry.</summary>
    Private Shared Function OpenBrain() As Brain
        ' Like OpenBrainAnalysis, this clicks the menu and raises OnActivated by hand, and returns
        ' the shared Brain window.
        Dim br As Brain = TestHost.Forms.Brain
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.mnAdd.PerformClick()
                   Ui.Raise(br, "OnActivated")
               End Sub)
        Return br
    End Function

    <Fact>
    Public Sub BrainShowsEntriesFieldsImagesAndAddsFromTheSelectionLists()
        TestHost.BuildCompilationMatrix()
        Dim br As Brain = OpenBrain()
        Try
            ' The stock Brain database shows ten entries in List1.
            Assert.Equal(10, br.List1.Items.Count)
            br.List1.SelectedIndex = br.List1.Items.IndexOf("Migraine with aura - case 1")
            Assert.Equal("Migraine with aura - case 1", br.entryname.Text)
            ' Selecting an entry fills the name, the field shown in Text1 and the summary from
            ' that record.
            Assert.StartsWith("Diagnosis history: tension headache", br.Text1.Text)
            Assert.StartsWith("type= headache; subtype= migraine with aura", br.summaryfield.Text)
            ' The picture is looked for under c:\ with backslashes, which Mono's image loader cannot open here.
            Assert.Equal("migraine_aura.png", gimagetable(1))
            Assert.Equal("migraine_aura.png", br.images.Text)
            ' Picture4 is hidden for this entry. The Meningitis entry below, named like a
            ' condition, shows it.
            Assert.False(br.Picture4.Visible)
            ' Clicking labfield6 swaps Text1 to that field's text. The additions below go to
            ' whichever field Text1 shows.
            Ui.Raise(br.labfield6, "OnClick")
            Assert.StartsWith("throbbing headache", br.Text1.Text)

            ' Button1 opens List2. Picking from it appends the symptom after a comma to both Text1
            ' and gfield6.
            br.Button1.PerformClick()
            br.List2.SelectedIndex = br.List2.Items.IndexOf("blurred vision")
            Assert.EndsWith(",blurred vision", br.Text1.Text)
            Assert.EndsWith(",blurred vision", gfield6)
            ' Button5 opens List4. Picking dopamine appends it after a bare comma, while the
            ' earlier items keep their comma and space.
            br.Button5.PerformClick()
            br.List4.SelectedIndex = br.List4.Items.IndexOf("dopamine")
            Assert.Equal("migraine, occipital lobe, serotonin,dopamine", br.Text1.Text)
            Assert.Equal(br.Text1.Text, gfield8)
        Finally
            ' mnNewEntry empties the form, and the update flag is cleared before closing.
            Ui.Run(Sub() br.mnNewEntry.PerformClick())
            gdatabaseupdated = False
            br.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BrainAddsUpdatesRemovesEditsSavesOnBackAndLinksToTheCondition()
        Dim br As Brain = OpenBrain()
        Try
            Ui.Run(Sub()
                       ' Three edits are made in turn, then mnundo takes back only the last one,
                       ' so Text1 returns to the second text.
                       br.mnNewEntry.PerformClick()
                       br.entryname.Text = "Meningitis"
                       Ui.Raise(br.labfield1, "OnClick")
                       br.Text1.Text = "first"
                       br.Text1.Text = "first text"
                       br.Text1.Text = "first text and more"
                       br.mnundo.PerformClick()
                   End Sub)
            Assert.Equal("first text", br.Text1.Text)
            Ui.Run(Sub() br.mnAdd.PerformClick())
            Assert.Contains(Ui.Said, Function(m) m.Contains("Added"))
            Assert.Contains("Meningitis", Items(br.List1))
            ' Adding a second time under the same name is refused with a message.
            Ui.Run(Sub() br.mnAdd.PerformClick())
            Assert.Contains(Ui.Said, Function(m) m.Contains("Entry by the same name already exists"))

            ' Cut, copy and paste within the field text.
            br.Text1.Select(0, 5)
            br.mnCopy.PerformClick()
            br.Text1.Select(br.Text1.Text.Length, 0)
            br.mnPaste.PerformClick()
            Assert.Equal("first textfirst", br.Text1.Text)
            br.Text1.Select(10, 5)
            br.mnCut.PerformClick()
            Assert.Equal("first text", br.Text1.Text)
            br.Text1.Text = "updated text"
            Ui.Run(Sub() br.mnUpdate.PerformClick())
            Assert.Contains(Ui.Said, Function(m) m.Contains("Updated"))

            ' The entry named as a condition links to it in DiseaseEntry.
            br.List1.SelectedIndex = br.List1.Items.IndexOf("Meningitis")
            Assert.Equal("updated text", br.Text1.Text)
            Assert.True(br.Picture4.Visible)
            Ui.Run(Sub() Ui.Raise(br.Picture4, "OnClick"))
            Assert.Equal("Meningitis", TranslateDescription(illness(patternpointer)))
            Assert.True(TestHost.Forms.DiseaseEntry.Visible)
            TestHost.Forms.DiseaseEntry.Close()

            ' Remove the Parkinson entry, then Back saves and the next start reads the file.
            br.List1.SelectedIndex = br.List1.Items.IndexOf("Parkinson disease - case 10")
            ' Removing asks for confirmation, and the offered answer is accepted.
            Ui.Run(Sub() br.mnRemove.PerformClick(), Answer(Nothing))
            ' Back via F3 writes the database file. In the file, the name and the field text each
            ' follow a Chr(2) and a two-digit tag.
            Ui.Run(Sub() Ui.PressKey(br, Keys.F3))
            Assert.True(br.IsDisposed)
            Dim saved As String = File.ReadAllText(Path.Combine(TestHost.DataFolder, "BrainMindData"))
            Assert.Contains(Chr(2) & "15Meningitis" & Chr(2) & "01updated text", saved)
            Assert.DoesNotContain("Parkinson disease", saved)
            ' The in-memory records are emptied, so reopening must read the saved file. One entry
            ' was added and one removed, so the count stays at ten.
            Array.Clear(gbrainmindarray, 0, gbrainmindarray.Length)
            br = OpenBrain()
            Assert.Equal(10, br.List1.Items.Count)
            Assert.Contains("Meningitis", Items(br.List1))
        Finally
            br.Close()
            ' Cleanup restores the data file, reloads the records from it, and clears the update
            ' flag and the undo buffer.
            TestHost.RestoreDataFile("BrainMindData")
            Array.Clear(gbrainmindarray, 0, gbrainmindarray.Length)
            TestHost.Forms.Brain.OpenFile()
            TestHost.Forms.Brain.Close()
            gdatabaseupdated = False
            Array.Clear(gundo, 0, gundo.Length)
        End Try
    End Sub

    <Fact>
    Public Sub BrainReferenceSearchFindAndListFindAndMarkAndFindNext()
        Dim br As Brain = OpenBrain()
        Try
            ' The inquiry prompt searches the records and lists the matching entry names in List5.
            Ui.Run(Sub() br.InquiryToolStripMenuItem.PerformClick(), Answer("depression"))
            Assert.True(br.List5.Visible)
            Assert.Contains("Major depression - case 6", Items(br.List5))
            Ui.Run(Sub() br.mnfind.PerformClick(), Answer("stiff neck"))
            ' mnfind lists every record that contains the phrase. The names are sorted before
            ' comparing, so their order on screen does not matter.
            Assert.Equal({"Bacterial meningitis - case 9", "Subarachnoid haemorrhage - case 4"}, Items(br.List5).OrderBy(Function(x) x))
            br.List5.SelectedIndex = br.List5.Items.IndexOf("Subarachnoid haemorrhage - case 4")
            Ui.Raise(br.labfield6, "OnClick")
            ' Once an entry and its field 6 are shown, find-and-mark selects the first occurrence
            ' of the answer in Text1.
            Ui.Run(Sub() br.mnfindmark.PerformClick(), Answer("vomiting"))
            Assert.Equal("vomiting", br.Text1.SelectedText)
            ' The search text and offset are set directly so the find-next steps work on "e". F5
            ' must then move to the next "e" after the current selection start.
            gsavesearchtext = "e"
            glastoffeset = 0
            Ui.Run(Sub() br.mnfindnext.PerformClick())
            Dim at As Integer = br.Text1.SelectionStart
            Ui.Run(Sub() Ui.PressKey(br, Keys.F5))
            Assert.Equal(br.Text1.Text.IndexOf("e"c, at + 1), br.Text1.SelectionStart)
            ' A phrase found in no record gives the "No information" message.
            Ui.Run(Sub() br.mnfind.PerformClick(), Answer("purple elbows"))
            Assert.Contains(Ui.Said, Function(m) m.Contains("No information"))
        Finally
            gsavesearchtext = ""
            Ui.Run(Sub() br.mnNewEntry.PerformClick())
            br.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- IRCview

    <Fact>
    Public Sub IRCviewRanksUniversesAfterAnAnalysis1AnalysisAndOpensAConditionsEntry()
        ' BuildCompilationMatrix returns the Analysis1 window. An analysis there must run before
        ' IRCviewshow, because the view is filled from that analysis.
        Dim a1 As Analysis1 = TestHost.BuildCompilationMatrix()
        Dim view As IRCview = TestHost.Forms.IRCview
        Try
            Ui.Run(Sub()
                       a1.Text1.Text = "headache,vomiting,temperature or fever"
                       Ui.Raise(a1.analyze, "OnClick")
                       a1.IRCviewshow.PerformClick()
                   End Sub)
            Assert.True(view.Visible)
            Assert.Equal("headache,vomiting,temperature or fever", view.inquiry.Text)
            ' The number of inquiry elements is padded to two characters: three symptoms give "
            ' 3".
            Assert.Equal(" 3", view.inquiryelements.Text)
            Assert.NotEqual("", view.ircname1.Text)
            ' Val reads the leading number of each probability. The first-ranked universe must
            ' score at least as high as the second.
            Assert.True(Val(view.ircprob1.Text) >= Val(view.ircprob2.Text))
            ' Combo1 lists the first universe's matching symptoms, so its count equals
            ' ircmatches1. Each item must appear among that universe's symptoms, found by matching
            ' the universe name in gIRCunivername.
            Assert.Equal(Val(view.ircmatches1.Text), view.Combo1.Items.Count)
            Dim universe As Integer = Array.IndexOf(gIRCunivername, view.ircname1.Text)
            Assert.All(view.Combo1.Items.Cast(Of String)(), Sub(x) Assert.Contains(x, gIRCuniversymptoms(universe)))
            ' Choosing a symptom fills List1 with conditions. Selecting one sets patternpointer to
            ' that condition and opens DiseaseEntry on it.
            view.Combo1.SelectedIndex = 0
            Assert.True(view.List1.Items.Count > 0)
            Ui.Run(Sub() view.List1.SelectedIndex = 0)
            Assert.Equal(CStr(view.List1.Items(0)), TranslateDescription(illness(patternpointer)))
            Assert.True(TestHost.Forms.DiseaseEntry.Visible)
            TestHost.Forms.DiseaseEntry.Close()
            ' F3 closes the view, confirmed by IsDisposed. The Analysis1 window is hidden in
            ' Finally.
            Ui.Run(Sub() Ui.PressKey(view, Keys.F3))
            Assert.True(view.IsDisposed)
        Finally
            If Not view.IsDisposed Then view.Close()
            a1.Hide()
        End Try
    End Sub
End Class
