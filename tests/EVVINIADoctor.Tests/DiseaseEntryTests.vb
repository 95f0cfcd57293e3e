''' <summary>
''' Databases > Diseases and Medical Conditions: the list of diseases (ListofDiseases) and the
''' condition form (DiseaseEntry) in Browse mode and in Add/Update mode.
''' </summary>
Public Class DiseaseEntryTests
    ''' <summary>
    ''' Runs before every test. The host must be started first, because the activation below is
    ''' raised on TestHost.Forms.StartupForm. The gform1active check stops that start-up activation
    ''' from being raised again once it is set.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
        ' The main window's first activation (the program's start) sets the database size limit.
        If Not gform1active Then Ui.Run(Sub() Ui.Raise(TestHost.Forms.StartupForm, "OnActivated"))
        ' Called only after the start-up activation, so the matrix is built once the database size
        ' limit has been applied.
        TestHost.BuildCompilationMatrix()
    End Sub

    ''' <summary>Answers a dialog: types text into its box (InputBox, file name), then clicks a button.</summary>
    Private Shared Function Answer(Optional text As String = Nothing, Optional button As String = "OK") As Action(Of Form)
        ' The handler walks the dialog's whole control tree, depth first from the form itself.
        ' This is needed because the box and the buttons can sit inside nested containers rather
        ' than directly on the form.
        Return Sub(f)
                   Dim all As New List(Of Control)
                   Dim walk As Action(Of Control) = Sub(c)
                                                        all.Add(c)
                                                        For Each k As Control In c.Controls : walk(k) : Next
                                                    End Sub
                   walk(f)
                   ' The target is the first TextBox found, or the first ComboBox whose text is
                   ' still empty. A ComboBox that already shows text is passed over, so a filled
                   ' drop-down is not overwritten.
                   Dim box As Control = all.FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso c.Text = ""))
                   ' When text is Nothing, as with Answer(), nothing is typed and only the button
                   ' is used.
                   If text IsNot Nothing AndAlso box IsNot Nothing Then box.Text = text
                   Dim b As Button = all.OfType(Of Button)().FirstOrDefault(Function(x) x.Text = button)
                   ' The button caption must match exactly. If no button matches, the dialog is
                   ' closed instead, so the handler still ends the dialog.
                   If b IsNot Nothing Then b.PerformClick() Else f.Close()
               End Sub
    End Function

    ''' <summary>
    ''' The list is opened the way a user would, through the main form's Browse menu item, and then
    ''' its OnActivated handler is raised. Both steps run inside Ui.Run, so any message the form
    ''' shows is captured in Ui.Said.
    ''' </summary>
    Private Shared Function OpenList() As ListofDiseases
        Dim lst As ListofDiseases = TestHost.Forms.ListofDiseases
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.mnDisBrowse.PerformClick()
                   Ui.Raise(lst, "OnActivated")
               End Sub)
        Return lst
    End Function

    ''' <summary>
    ''' This follows the same path as OpenList, but through the Add menu item. The assertion
    ''' guarantees that every Add-mode test starts from a form that opened without showing any
    ''' message.
    ''' </summary>
    Private Shared Function OpenForAdding() As DiseaseEntry
        Dim de As DiseaseEntry = TestHost.Forms.DiseaseEntry
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.mnDisAdd.PerformClick()
                   Ui.Raise(de, "OnActivated")
               End Sub)
        Assert.Empty(Ui.Said)
        Return de
    End Function

    <Fact>
    Public Sub ListofDiseasesListsNamesAndAliasesAndFiltersThem()
        Dim lst As ListofDiseases = OpenList()
        Try
            Assert.Empty(Ui.Said)
            Assert.Contains("Measles", Items(lst.List1))
            Assert.Contains("rubeola", Items(lst.List1))
            ' The filter ignores case, since "mea" keeps "Measles". It is also not a plain
            ' substring test: neither "strep throat" nor "Streptococcal Sore Throat" contains "st
            ' thr", yet both are listed, so the pieces separated by the space are matched one by
            ' one.
            lst.Text1.Text = "mea"
            Assert.Equal({"Measles"}, Items(lst.List1))
            lst.Text1.Text = "st thr"
            Assert.Equal({"strep throat", "Streptococcal Sore Throat"}, Items(lst.List1))
            ' Picking a category clears the text filter and lists only that category's entries.
            ' Aliases such as "hives" are listed alongside the names.
            lst.Combo1.SelectedItem = "Skin"
            Assert.Equal("", lst.Text1.Text)
            Assert.Contains("Psoriasis", Items(lst.List1))
            Assert.Contains("hives", Items(lst.List1))
            Assert.DoesNotContain("Measles", Items(lst.List1))
            ' The overview menu records the title of the help document in gwantdoctitle, and the
            ' Databank form shows that document.
            Ui.Run(Sub() lst.OverviewToolStripMenuItem.PerformClick())
            Assert.True(TestHost.Forms.Databank.Visible)
            Assert.Equal("List of Diseases", gwantdoctitle)
            TestHost.Forms.Databank.Close()
            ' F3 only hides the list. The Finally block still closes it, so a failed assertion
            ' does not leave it open.
            Ui.PressKey(lst, Keys.F3)
            Assert.False(lst.Visible)
        Finally
            lst.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BrowseShowsTheChosenConditionItsSectionsSummaryImagesLinkAndExplanations()
        Dim lst As ListofDiseases = OpenList()
        Dim de As DiseaseEntry = TestHost.Forms.DiseaseEntry
        Dim main As StartupForm = TestHost.Forms.StartupForm
        Try
            ' The filter is applied first so that "Chickenpox" is present in List1 before it is
            ' selected. The selection and the entry form's activation run together in Ui.Run,
            ' which opens the condition in Browse mode.
            lst.Text1.Text = "chickenpox"
            Ui.Run(Sub()
                       lst.List1.SelectedItem = "Chickenpox"
                       Ui.Raise(de, "OnActivated")
                   End Sub)
            Assert.Empty(Ui.Said)
            Assert.True(de.Visible)
            Assert.Equal("Chickenpox", de.entryname.Text)
            Assert.StartsWith("A highly contagious viral illness", de.Text1.Text)
            Assert.True(de.Frame5.Visible)
            ' Text2 holds the summary. Blank lines are dropped before the first three lines are
            ' taken, and each symptom is indented three spaces under its heading.
            Assert.Equal({"Typical Presentation", "   rash", "   itchy vesicles"}, de.Text2.Lines.Where(Function(l) l <> "").Take(3))
            Assert.Contains("Possible Presentations", de.Text2.Lines)
            ' Clicking a section label replaces Text1 with that section's text. For the typical
            ' section this is the comma-separated string held in gmainttypical.
            Ui.Raise(de.labtypical, "OnClick")
            Assert.Equal(gmainttypical, de.Text1.Text)
            Assert.StartsWith("rash, itchy vesicles", de.Text1.Text)
            ' Every section label, once clicked, must show non-empty text and turn white. The loop
            ' ends on the differential section, which names Measles.
            For Each section In {de.labpattern, de.labdiagnosis, de.labtreatment, de.labcauses, de.labsynonyms, de.lablegal, de.labdifferential}
                Ui.Raise(section, "OnClick")
                Assert.NotEqual("", de.Text1.Text)
                Assert.Equal(Drawing.Color.White.ToArgb(), section.BackColor.ToArgb())
            Next
            Assert.Contains("Measles", de.Text1.Text)
            Ui.Raise(de.labdescription, "OnClick")

            ' Display All, closed again with F3
            de.Command7.PerformClick()
            Assert.True(de.Text3.Visible)
            Assert.Contains("TREATMENT/OUTCOME", de.Text3.Text)
            Ui.PressKey(de, Keys.F3)
            Assert.False(de.Text3.Visible)
            Assert.True(de.Visible)

            ' Ui.Said entries are fields separated by "|". Field 0 holds the caption, which here
            ' names the entry and tells how to close the picture window.
            Ui.Run(Sub() de.Command8.PerformClick())
            Assert.Equal({"Chickenpox (use F3 to close)"}, Ui.Said.Select(Function(s) s.Split("|"c)(0)))

            ' The address reaches the main form's TextBox1 only once that form's activation is
            ' raised.
            Assert.True(de.GotoURLToolStripMenuItem.Enabled)
            de.GotoURLToolStripMenuItem.PerformClick()
            Ui.Run(Sub() Ui.Raise(main, "OnActivated"))
            Assert.Equal("http://localhost:8080/index.html", main.TextBox1.Text)

            ' InStr is 1-based and Select is 0-based, hence the minus one. For example, if InStr
            ' returns 12, the selection starts at index 11 and covers the 10 letters of
            ' "contagious".
            de.Text1.Select(InStr(de.Text1.Text, "contagious") - 1, Len("contagious"))
            ' Explain looks up the selected word. Form13 shows the word in capitals, followed by
            ' its definition.
            Ui.Run(Sub() de.mnexplain.PerformClick())
            Assert.True(TestHost.Forms.Form13.Visible)
            Assert.StartsWith("CONTAGIOUS", TestHost.Forms.Form13.Text1.Text)
            Assert.Contains("Able to spread from one person to another.", TestHost.Forms.Form13.Text1.Text)
            TestHost.Forms.Form13.Close()

            ' The form's own overview sets a different help title from the list's overview.
            Ui.Run(Sub() de.mnOverview.PerformClick())
            Assert.True(TestHost.Forms.Databank.Visible)
            Assert.Equal("DISEASES AND MEDICAL CONDITIONS", gwantdoctitle)
            TestHost.Forms.Databank.Close()

            ' With no panel open, F3 in Browse mode hides the form without asking anything. Add
            ' mode asks whether to save instead.
            Ui.Run(Sub() Ui.PressKey(de, Keys.F3))
            Assert.Empty(Ui.Said)
            Assert.False(de.Visible)
        Finally
            ' TopMost is cleared so that later tests do not start with the main window forced on
            ' top.
            main.TopMost = False
            de.Close()
            lst.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AddUpdateAndRemoveThenBackWithSaveRewritesTheDatabaseThatTheNextStartLoads()
        Dim de As DiseaseEntry = OpenForAdding()
        Try
            ' While the description section is shown, typing into Text1 is copied straight into
            ' gmaintilldesc.
            de.entryname.Text = "Test Fever"
            de.Text1.Text = "A test condition."
            Assert.Equal("A test condition.", gmaintilldesc)

            ' the selection list, searched, and the display / acute / advanced buttons
            Ui.Raise(de.labtypical, "OnClick")
            ' Button7 opens the selection list. The search text narrows List4 to terms containing
            ' "cough".
            de.Button7.PerformClick()
            Assert.True(de.List2.Visible)
            de.searchtext.Text = "cough"
            Assert.Equal({"cough", "coughing", "night time cough", "nocturnal cough"}, Items(de.List4))
            de.List4.SelectedItem = "cough"
            ' Button1 adds the selected term to the section. Button2 copies the selection to the
            ' acute field, and Button3 copies it to the advanced field. That is why "cough" ends
            ' up acute and "night time cough" ends up advanced.
            de.Button1.PerformClick()
            de.Button2.PerformClick()
            de.List4.SelectedItem = "night time cough"
            de.Button1.PerformClick()
            de.Button3.PerformClick()
            Assert.Equal("cough,night time cough", gmainttypical)
            Assert.Equal("cough", de.acute.Text)
            Assert.Equal("night time cough", de.advanced.Text)

            ' the category, key-indicator and especially-relevant pickers
            Ui.Raise(de.PictureBox1, "OnClick")
            de.ListBox1.SelectedItem = "Infection"
            Assert.False(de.ListBox1.Visible)
            Ui.Raise(de.PictureBox2, "OnClick")
            Assert.Equal({"cough", "night time cough"}, Items(de.ListBox1))
            de.ListBox1.SelectedItem = "cough"
            ' Each click on PictureBox3 reopens ListBox2. Each pick is appended to the
            ' especially-relevant field with a comma.
            Ui.Raise(de.PictureBox3, "OnClick")
            de.ListBox2.SelectedItem = "child"
            Ui.Raise(de.PictureBox3, "OnClick")
            de.ListBox2.SelectedItem = "elderly"
            For Each group In {"history of miscarriage", "menopausal"}
                Ui.Raise(de.PictureBox3, "OnClick")
                de.ListBox2.SelectedItem = group
            Next
            Assert.Equal({"Infection", "cough", "child,elderly,history of miscarriage,menopausal"}, {de.category.Text, de.strong.Text, de.especiallyrelevant.Text})

            Dim picture As String = Path.Combine(TestHost.DataFolder, "measles1.png")
            ' Ui.OnceListed answers the file dialog that Command5 opens. It types the picture's
            ' path and clicks Open.
            Ui.Run(Sub() de.Command5.PerformClick(), Ui.OnceListed(Answer(picture, "Open")))
            Assert.Equal(picture, de.images.Text)

            ' After an add, gmaintmaincurptr holds the new slot in illness. Names are stored
            ' encoded, so TranslateDescription gives back the typed name. The slot after it must
            ' be empty, which means the entry was placed at the end.
            Ui.Run(Sub() de.mnAddentry.PerformClick())
            Assert.Equal({"Added"}, Ui.Said.Select(Function(s) s.Split("|"c)(2)))
            Dim added As Integer = gmaintmaincurptr
            Assert.Equal("Test Fever", TranslateDescription(illness(added)))
            Assert.True(illness(added + 1) = "")
            Assert.Contains("Test Fever", Items(de.List1))

            Ui.Raise(de.labdescription, "OnClick")
            de.Text1.Text = "An updated test condition."
            ' An update rewrites the entry in place, so the pointer is unchanged.
            Ui.Run(Sub() de.mnupdate.PerformClick())
            Assert.Equal({"Updated"}, Ui.Said.Select(Function(s) s.Split("|"c)(2)))
            Assert.Equal(added, CInt(gmaintmaincurptr))

            ' remove a shipped condition picked from the list; the search no longer finds it
            de.Button6.PerformClick()
            de.List1.SelectedItem = "Test Fever"
            Assert.Equal("child,elderly,history of miscarriage,menopausal", de.especiallyrelevant.Text)
            de.List1.SelectedItem = "Infant Colic"
            Assert.Equal("Infant Colic", de.entryname.Text)
            ' the update rebuilds List1 under the selection: the chosen condition stays loaded
            Ui.Run(Sub() de.mnupdate.PerformClick())
            Assert.Equal("Infant Colic", de.entryname.Text)
            Assert.Equal("Infant Colic", TranslateDescription(illness(gmaintmaincurptr)))
            ' Answer() clicks OK on the removal confirmation. The removal message is therefore the
            ' second entry in Ui.Said.
            Ui.Run(Sub() de.mnRemove.PerformClick(), Answer())
            Assert.Equal("Removed", Ui.Said(1).Split("|"c)(2))
            de.searchtext.Text = "colic"
            ' Button5 searches all entries for the search text and lists matches in List3. It
            ' finds nothing once Infant Colic has been removed.
            de.Button5.PerformClick()
            Assert.Empty(Items(de.List3))

            ' After changes in Add mode, F3 asks to save. Clicking OK writes the database file and
            ' hides the form.
            Ui.Run(Sub() Ui.PressKey(de, Keys.F3), Answer())
            Assert.Equal({"Confirm 'back with save'"}, Ui.Said.Select(Function(s) s.Split("|"c)(2)))
            Assert.False(de.Visible)

            ' Reloading from disk shows that the save was written. The list of names skips slot 0
            ' and stops at the first empty slot.
            LoadMainDBA()
            Dim names As List(Of String) = illness.Skip(1).TakeWhile(Function(n) n <> "").Select(Function(n) TranslateDescription(n)).ToList()
            Assert.DoesNotContain("Infant Colic", names)
            ' The plus one is needed because Skip(1) shifts every index down by one. names(0) is
            ' illness(1), so a match at index 4 is slot 5.
            Dim i As Integer = names.IndexOf("Test Fever") + 1
            Assert.True(i > 0)
            Assert.Equal("An updated test condition.", TranslateDescription(illdesc(i)))
            ' Fields are wrapped in ChrW(2) and begin with a two-digit code. The values set above
            ' show up under 04 (category), 06 (key indicator), 13 (acute), 14 (advanced) and 25
            ' (image path).
            Dim fields As String = TranslateDescription(elements(i))
            For Each f In {"04Infection", "06cough", "13cough", "14night time cough", "20.C.E.V.W", "25" & picture, "260A8,night time cough"}
                Assert.Contains(ChrW(2) & f & ChrW(2), fields)
            Next
        Finally
            de.Close()
            ' The shipped data file is restored and reloaded, so later tests do not see the test
            ' entry or the removal.
            TestHost.RestoreDataFile("MeddbaHosp")
            LoadMainDBA()
        End Try
    End Sub

    <Fact>
    Public Sub FindsMarksAndEditsTheMainDisplayArea()
        Dim de As DiseaseEntry = OpenForAdding()
        Try
            ' Answer fills the input box with the search word. Find List puts the matching
            ' condition names in List3.
            Ui.Run(Sub() de.mnFindList.PerformClick(), Answer("contagious"))
            Assert.True(de.List3.Visible)
            Assert.Equal({"Chickenpox", "Impetigo", "Measles"}, Items(de.List3))
            ' A second search replaces the earlier results rather than adding to them, so Impetigo
            ' drops out.
            Ui.Run(Sub() de.findsearchall.PerformClick(), Answer("paracetamol"))
            Assert.Contains("Influenza", Items(de.List3))
            Assert.DoesNotContain("Impetigo", Items(de.List3))

            de.List3.SelectedItem = "Measles"
            Assert.Equal("Measles", de.entryname.Text)
            ' Find-and-mark ignores case: "RASH" selects "rash". F5 moves to the next match, and
            ' when none is left it shows "Search words not found".
            Ui.Run(Sub() de.mnfindmark.PerformClick(), Answer("RASH"))
            Dim first As Integer = de.Text1.SelectionStart
            Assert.Equal("rash", de.Text1.SelectedText)
            Ui.PressKey(de, Keys.F5)
            Assert.True(de.Text1.SelectionStart > first)
            Assert.Equal("rash", de.Text1.SelectedText)
            Ui.Run(Sub() Ui.PressKey(de, Keys.F5))
            Assert.Equal({"Search words not found"}, Ui.Said.Select(Function(s) s.Split("|"c)(2)))

            ' Editing the causes section is copied into gmaintillcauses.
            Ui.Raise(de.labcauses, "OnClick")
            Assert.Equal("Measles virus spread through the air.", de.Text1.Text)
            ' Selecting (0, 7) copies "Measles", which is pasted at the end. Selecting (0, 8) also
            ' takes the trailing space, so the cut text is "Measles " and Undo brings it back.
            de.Text1.Select(0, 7)
            de.mnCopy.PerformClick()
            de.Text1.Select(Len(de.Text1.Text), 0)
            de.mnPaste.PerformClick()
            Assert.Equal("Measles virus spread through the air.Measles", gmaintillcauses)
            de.Text1.Select(0, 8)
            de.mnCut.PerformClick()
            Assert.Equal("virus spread through the air.Measles", de.Text1.Text)
            de.mnUndo.PerformClick()
            Assert.Equal("Measles virus spread through the air.Measles", de.Text1.Text)
        Finally
            de.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheLastTenListShowsTheNewestEntriesAndCopesWithFewerThanTen()
        Dim de As DiseaseEntry = OpenForAdding()
        ' Slot 6 is saved so that the Finally block can put it back, whatever happens.
        Dim kept As String = illness(6)
        Try
            de.ListLast10EntriesAddedToolStripMenuItem.PerformClick()
            ' The first item is a header, followed by the ten newest names, so there are 11 items.
            ' Older entries such as Type 2 Diabetes Mellitus are left out.
            Assert.Equal(11, de.List1.Items.Count)
            Assert.Equal("- Last 10 Entries Added (Total entries is 24)", de.List1.Items(0))
            Assert.Contains("Infant Colic", Items(de.List1))
            Assert.DoesNotContain("Type 2 Diabetes Mellitus", Items(de.List1))

            ' Emptying slot 6 ends the list there. Only the five names in slots 1 to 5 remain,
            ' fewer than ten, and the header reports 6.
            illness(6) = ""
            de.ListLast10EntriesAddedToolStripMenuItem.PerformClick()
            Assert.Equal({"- Last 10 Entries Added (Total entries is 6)", "Asthma", "Common Cold", "Influenza", "Pneumonia", "Streptococcal Sore Throat"}, Items(de.List1))
        Finally
            illness(6) = kept
            de.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AddRefusesADuplicateNameAndBackWithSaveCanBeCancelled()
        Dim de As DiseaseEntry = OpenForAdding()
        Try
            ' The duplicate check ignores case, so "measles" clashes with "Measles". Slot 24 stays
            ' empty because nothing was added.
            de.entryname.Text = "measles"
            de.Text1.Text = "Another measles."
            Ui.Raise(de.labtypical, "OnClick")
            de.Text1.Text = "rash"
            Ui.Run(Sub() de.mnAddentry.PerformClick())
            Assert.Equal({"Entry by the same name already exists"}, Ui.Said.Select(Function(s) s.Split("|"c)(2)))
            Assert.True(illness(24) = "")

            de.entryname.Text = "Measles Two"
            Ui.Run(Sub() de.mnAddentry.PerformClick())
            ' The file time is read before pressing F3, so the assertion below shows that Cancel
            ' left the file untouched.
            Dim before As Date = File.GetLastWriteTimeUtc(Path.Combine(TestHost.DataFolder, "MeddbaHosp"))
            ' Clicking Cancel on the save prompt gives a second message, and the form stays open.
            Ui.Run(Sub() Ui.PressKey(de, Keys.F3), Answer(button:="Cancel"))
            Assert.Equal({"Confirm 'back with save'", "Request cancelled"}, Ui.Said.Select(Function(s) s.Split("|"c)(2)))
            Assert.True(de.Visible)
            Assert.Equal(before, File.GetLastWriteTimeUtc(Path.Combine(TestHost.DataFolder, "MeddbaHosp")))
        Finally
            ' The flag is cleared and the database reloaded, so the unsaved in-memory addition
            ' does not carry over into later tests.
            gdatabaseupdated = False
            de.Close()
            LoadMainDBA()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateRefusesAnAgePastTheSixteenBitRange()
        Dim de As DiseaseEntry = OpenForAdding()
        Try
            de.Button6.PerformClick()
            de.List1.SelectedItem = "Measles"
            de.agefrom1.Text = "0"
            ' 40000 is larger than 32767, the largest Int16 value. The update refuses it with the
            ' message about the upper limit of 120.
            de.ageto1.Text = "40000"
            Ui.Run(Sub() de.mnupdate.PerformClick())
            Assert.Equal({"Invalid age range - upper range must be 120"}, Ui.Said.Select(Function(s) s.Split("|"c)(2)))
        Finally
            gdatabaseupdated = False
            de.Close()
            LoadMainDBA()
        End Try
    End Sub
End Class
