''' <summary>Databank: the databases it opens, its record view, searches, editing and saving.</summary>
Public Class DatabankTests
    ''' <summary>
    ''' This runs before each fact, so every test begins with the host started.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
    End Sub

    ''' <summary>Clicks a main-window menu item that opens Databank, as the window manager activates it.</summary>
    Friend Shared Function Open(item As ToolStripMenuItem) As Databank
        ' The click and the activation run inside one Ui.Run, so any box raised while the databank
        ' loads is answered there. The form is read after the click, so it is the instance the
        ' item showed.
        Dim db As Databank = Nothing
        Ui.Run(Sub()
                   item.PerformClick()
                   db = TestHost.Forms.Databank
                   Ui.Raise(db, "OnActivated")
               End Sub)
        Return db
    End Function

    ''' <summary>Answers an InputBox with the text, and a MsgBox with the named button (closing it otherwise).</summary>
    Friend Shared Function Answer(text As String, Optional button As String = "") As Action(Of Form)
        ' An input box is recognised by its TextBox: the text is typed and OK pressed whatever
        ' button was passed. Because button is captured, setting it to OK also makes later message
        ' boxes in the same run be answered OK. A message box is matched on the exact caption,
        ' with no access-key stripping, and with no match it is closed.
        Return Sub(f)
                   Dim box As TextBox = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                   If box IsNot Nothing Then box.Text = text : button = "OK"
                   Dim b As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text = button)
                   If b Is Nothing Then f.Close() Else b.PerformClick()
               End Sub
    End Function

    Private Shared Function Listed(db As Databank) As String()
        ' CStr turns each ListBox item into a string, so the lists compare directly with
        ' Assert.Equal and Contains.
        Return db.List1.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    Private Shared Sub Pick(db As Databank, title As String)
        ' Selection happens inside Ui.Run so any box the selection change raises is handled.
        Ui.Run(Sub() db.List1.SelectedItem = title)
    End Sub

    Private ReadOnly Property Main As StartupForm
        Get
            Return TestHost.Forms.StartupForm
        End Get
    End Property

    <Fact>
    Public Sub EachDatabaseOpensWithItsTitlesAndAHelpItemOnItsRecord()
        ' The selection list and the help file are loaded when they are not yet in memory.
        Array.Clear(symptomsarray, 0, symptomsarray.Length)
        symptomsfileopened = 0
        Array.Clear(ghelprecords, 0, ghelprecords.Length)
        Dim expected As New Dictionary(Of ToolStripMenuItem, String()) From {
            {Main.mndatabank, {"DataBank", "flow chart - Chest Pain", "Skin Structure"}},
            {Main.mndictionary, {"Dictionary", "Anaemia", "Wheeze"}},
            {Main.mnDBdrugs, {"Drugs and Drug Therapies", "Aspirin", "Trimethoprim"}},
            {Main.mnDBlabs, {"Procedures and Laboratory Tests", "Ferritin", "serum ferritin"}},
            {Main.mndbsellist, {"Symptoms/Signs Selection List", "abdominal pain"}},
            {Main.mnRules, {"Rules", "Stiff neck with fever"}}}
        ' The first element of each array is the expected caption and the rest are sample titles.
        ' The work-record title must be absent from every databank, and mnback closes each one
        ' before the next opens.
        For Each kv In expected
            Dim db As Databank = Open(kv.Key)
            Assert.Equal(kv.Value(0), db.Text)
            For Each title As String In kv.Value.Skip(1)
                Assert.Contains(title, Listed(db))
            Next
            Assert.DoesNotContain("Work Record: John Smith 01/03/2024", Listed(db))
            Ui.Run(Sub() db.mnback.PerformClick())
        Next
        ' The help item opens Databank on its own record: the topic in Text3 and its body in
        ' Text1.
        Dim help As Databank = Open(Main.AboutMedicalDiagnosisToolStripMenuItem)
        Assert.Equal("About Medical Diagnosis", help.Text3.Text)
        Assert.StartsWith("Medical diagnosis is the process", help.Text1.Text)
        Assert.Contains("Databank", Listed(help))
        Ui.Run(Sub() help.mnback.PerformClick())
    End Sub

    <Fact>
    Public Sub PickingATitleShowsTheRecordAndEachHeaderItsSection()
        Dim db As Databank = Open(Main.mnDBdrugs)
        ' Picking a title fills Text3 and Text1 with the record's first section and appends its
        ' added/updated note to the caption.
        Pick(db, "Aspirin")
        Assert.Equal("Aspirin", db.Text3.Text)
        Assert.Equal("Prevention of heart attack and stroke; pain relief in adults.", db.Text1.Text)
        Assert.Equal("Drugs and Drug Therapies(added/updated on 01/03/2024)", db.Text)
        ' Clicking a header shows that header's section in Text1 and leaves the header captioned
        ' with its section name.
        Ui.Run(Sub() Ui.Raise(db.header4, "OnClick"))
        Assert.Equal("Side Effects", db.header4.Text)
        Assert.Equal("abdominal pain or tenderness, nausea, bleeding. Stomach ulcer.", db.Text1.Text)
        Ui.Run(Sub() Ui.Raise(db.header7, "OnClick"))
        Assert.Equal("Warfarin, ibuprofen.", db.Text1.Text)
        ' Full view writes every section into RichTextBox1, each header followed by a blank line.
        ' Carriage returns are dropped first so only line feeds are compared.
        Ui.Run(Sub() db.FullDisplayViewToolStripMenuItem.PerformClick())
        Assert.True(db.RichTextBox1.Visible)
        Assert.Contains("Side Effects" & vbLf & vbLf & "abdominal pain", db.RichTextBox1.Text.Replace(vbCr, ""))
        ' In full view, mnExit only shows the double-click hint; half view then hides the rich
        ' box.
        Ui.Run(Sub() db.mnExit.PerformClick())
        Assert.Contains("Double click mouse to close the full screen display", Ui.Said.Single())
        Ui.Run(Sub() db.HalfDisplayViewToolStripMenuItem.PerformClick())
        Assert.False(db.RichTextBox1.Visible)
        Ui.Run(Sub() db.mnback.PerformClick())
    End Sub

    <Fact>
    Public Sub TheSearchesTheEntryTypeFilterAndTheListMenuListTheirEntries()
        Dim db As Databank = Open(Main.mndatabank)
        ' Each search asks through an input box and replaces List1 with the matching titles.
        ' Typing into searchtext filters without a box.
        Ui.Run(Sub() db.mnSearchText.PerformClick(), Answer("right lower lobe"))
        Assert.Equal({"Chest X-ray: Pneumonia"}, Listed(db))
        Ui.Run(Sub() db.mnsearchor.PerformClick(), Answer("fever, child"))
        Assert.Equal({"flow chart - Fever in Children"}, Listed(db))
        Ui.Run(Sub() db.mnSearchKeys.PerformClick(), Answer("chart, flow"))
        Assert.Equal({"flow chart - Chest Pain", "flow chart - Fever in Children"}, Listed(db))
        Ui.Run(Sub() db.searchtext.Text = "skin")
        Assert.Equal({"Skin Structure"}, Listed(db))
        ' Button1 brings back all 11 shipped titles, and Combo1 then narrows them to the "general"
        ' entry type.
        Ui.Run(Sub() db.Button1.PerformClick())
        Assert.Equal(11, db.List1.Items.Count)
        Ui.Run(Sub() db.Combo1.SelectedItem = "general")
        Assert.Equal({"Hand Washing", "Normal Vital Signs", "Skin Structure"}, Listed(db))
        Ui.Run(Sub() db.PhotographsToolStripMenuItem.PerformClick())
        Assert.Equal({"Chickenpox Rash Photographs"}, Listed(db))
        Ui.Run(Sub() db.RadiologyAndXRayImagesToolStripMenuItem.PerformClick())
        Assert.Equal({"Chest X-ray: Pneumonia"}, Listed(db))
        Ui.Run(Sub() db.FlowChartsToolStripMenuItem.PerformClick())
        Assert.Equal({"flow chart - Chest Pain", "flow chart - Fever in Children"}, Listed(db))
        ' No record holds the word "image", so the list stays as it was.
        Ui.Run(Sub() db.ImagesToolStripMenuItem.PerformClick())
        Assert.Equal(2, db.List1.Items.Count)
        Ui.Run(Sub() db.ListAllToolStripMenuItem.PerformClick())
        Assert.Equal(11, db.List1.Items.Count)
        Ui.Run(Sub() db.mnback.PerformClick())

        db = Open(Main.mnDBdrugs)
        ' The drugs and procedures databanks have their own search items, each answered through an
        ' input box.
        Ui.Run(Sub() db.ToolStripMenuItem1.PerformClick(), Answer("nausea, bleeding"))
        Assert.Equal({"Aspirin", "Ibuprofen"}, Listed(db))
        Ui.Run(Sub() db.mnback.PerformClick())
        db = Open(Main.mnDBlabs)
        Ui.Run(Sub() db.SearchEntriesForMentionOfDiseaseToolStripMenuItem.PerformClick(), Answer("anaemia"))
        Assert.Equal({"Ferritin", "Haemoglobin", "Mean Cell Volume"}, Listed(db))
        Ui.Run(Sub() db.mnback.PerformClick())
        ' The global is reset so the next test does not start from this test's search text.
        gsavesearchtext = ""
    End Sub

    <Fact>
    Public Sub TheEditToolsWorkOnTheDisplayAreaAndTheWorksheet()
        ' F11 and F12 below change saved worksheet state, so gsavedinquiry is kept here and put
        ' back at the end for other tests.
        Dim kept As String = gsavedinquiry
        Dim db As Databank = Open(Main.mndatabank)
        Pick(db, "Hand Washing")
        Dim original As String = db.Text1.Text
        db.Text1.Text = original & " A"
        db.Text1.Text = original & " AB"
        ' F2 undoes one step: after edits ending in " A" and then " AB", it returns to " A".
        Ui.PressKey(db, Keys.F2)
        Assert.Equal(original & " A", db.Text1.Text)

        db.Text1.Text = "soap and water"
        db.Text1.Select(0, 4)
        ' Cutting "soap" leaves " and water" and pasting at the end gives " and watersoap".
        ' Copying characters 1 to 3 ("and") and pasting at 0 gives "and and watersoap".
        Ui.Run(Sub() db.mnCut.PerformClick())
        Assert.Equal(" and water", db.Text1.Text)
        db.Text1.Select(db.Text1.TextLength, 0)
        Ui.Run(Sub() db.mnPaste.PerformClick())
        Assert.Equal(" and watersoap", db.Text1.Text)
        db.Text1.Select(1, 3)
        Ui.Run(Sub() db.mncopy.PerformClick())
        db.Text1.Select(0, 0)
        Ui.Run(Sub() db.mnPaste.PerformClick())
        Assert.Equal("and and watersoap", db.Text1.Text)

        db.Text1.Select(0, 0)
        Ui.Run(Sub() db.mnDate.PerformClick())
        ' The long date is inserted at the caret with no separating space.
        Assert.Equal(FormatDateTime(Now, DateFormat.LongDate) & "and and watersoap", db.Text1.Text)
        db.Text1.Text = ""
        Ui.Run(Sub() db.mnTime.PerformClick())
        ' Only an h:mm shape is checked because the time changes from run to run.
        Assert.Matches("\d:\d\d", db.Text1.Text)

        db.Text1.Text = "wash, rinse, wash again"
        ' Find ignores case: "WASH" marks 0 to 4. F5 moves to the next match at 13, the length of
        ' "wash, rinse, ", and a third search finds nothing and says so.
        Ui.Run(Sub() db.mnfindmark.PerformClick(), Answer("WASH"))
        Assert.Equal(0, db.Text1.SelectionStart)
        Assert.Equal(4, db.Text1.SelectionLength)
        Ui.Run(Sub() Ui.PressKey(db, Keys.F5))
        Assert.Equal(13, db.Text1.SelectionStart)
        Ui.Run(Sub() Ui.PressKey(db, Keys.F5))
        Assert.Contains("Search words not found", Ui.Said.Last())

        ' F11 keeps the text as the worksheet, and F12 restores it after Text1 is emptied.
        Ui.Run(Sub() Ui.PressKey(db, Keys.F11))
        Assert.Contains("Saved", Ui.Said.Last())
        db.Text1.Text = ""
        Ui.Run(Sub() Ui.PressKey(db, Keys.F12))
        Assert.Equal("wash, rinse, wash again", db.Text1.Text)
        ' F3 here closes and disposes the databank.
        Ui.Run(Sub() Ui.PressKey(db, Keys.F3))
        Assert.True(db.IsDisposed)
        gsavedinquiry = kept
        gsavesearchtext = ""
    End Sub

    <Fact>
    Public Sub EntriesAddedUpdatedRenamedAndRemovedAreSavedOnBackAndReadWholeOnTheNextOpen()
        Try
            Dim db As Databank = Open(Main.mndatabank)
            Pick(db, "Hand Washing")
            ' Said.Single after each step shows that Ui.Said holds only the messages of the latest
            ' Ui.Run.
            Ui.Run(Sub() db.ClearFieldsToolStripMenuItem.PerformClick())
            Assert.Equal("", db.Text3.Text & db.Text1.Text)
            db.Text3.Text = "Ear Care"
            db.Text1.Text = "Keep ears dry, and clean."
            Ui.Run(Sub() db.AddTheEntryToolStripMenuItem.PerformClick())
            Assert.Contains("Added", Ui.Said.Single())
            Assert.Contains("Ear Care", Listed(db))
            db.Text1.Text = "Keep ears dry, clean, and warm."
            ' Update keeps the title. Rename saves under a new title that contains a comma, which
            ' the reopen below must read back as one title.
            Ui.Run(Sub() db.mnAddUpdate.PerformClick())
            Assert.Contains("Updated", Ui.Said.Single())
            db.Text3.Text = "Ear Care, Basic"
            Ui.Run(Sub() db.mnRenameSave.PerformClick())
            Assert.Contains("Renamed", Ui.Said.Single())
            Pick(db, "Hand Washing")
            ' The removal's box is answered OK, and the last message reports the removal.
            Ui.Run(Sub() db.mnRemove.PerformClick(), Answer("", "OK"))
            Assert.Contains("Removed", Ui.Said.Last())
            Assert.DoesNotContain("Hand Washing", Listed(db))
            ' F3 saves. Reopening reads the file again, checking the rename, the removal, the
            ' updated text, and that another entry's comma-separated image list survived the
            ' rewrite.
            Ui.Run(Sub() Ui.PressKey(db, Keys.F3))

            db = Open(Main.mndatabank)
            Assert.Contains("Ear Care, Basic", Listed(db))
            Assert.DoesNotContain("Hand Washing", Listed(db))
            Pick(db, "Ear Care, Basic")
            Assert.Equal("Keep ears dry, clean, and warm.", db.Text1.Text)
            Pick(db, "Chickenpox Rash Photographs")
            Assert.Equal("chickenpox1.png,chickenpox2.png", db.imagepaths.Text)
            Ui.Run(Sub() db.mnback.PerformClick())
        Finally
            ' Restoring the shipped file keeps these edits from reaching other tests.
            TestHost.RestoreDataFile("Databank")
        End Try
    End Sub

    <Fact>
    Public Sub AnEntryWithoutATitleHidesNoLaterEntryAndIsKeptOnSave()
        Dim file As String = Path.Combine(TestHost.DataFolder, "Databank")
        Try
            Dim lines As String() = IO.File.ReadAllLines(file)
            ' The regex removes from the third line each Chr(1) followed by 15, together with the
            ' characters up to the next Chr(1), which gives the entry the test name calls without
            ' a title.
            lines(2) = Text.RegularExpressions.Regex.Replace(lines(2), Chr(1) & "15[^" & Chr(1) & "]*", "")
            IO.File.WriteAllLines(file, lines)
            Dim db As Databank = Open(Main.mndatabank)
            Assert.Contains("Inhaler Technique", Listed(db))
            Pick(db, "Hand Washing")
            db.Text1.Text = "Wash the hands with soap."
            Ui.Run(Sub() db.mnAddUpdate.PerformClick())
            Ui.Run(Sub() db.mnback.PerformClick())
            lines = IO.File.ReadAllLines(file)
            Assert.Equal(12, lines.Length)
            Assert.Contains("lobar pneumonia", TranslateDescription(lines(2)))
        Finally
            TestHost.RestoreDataFile("Databank")
        End Try
    End Sub

    <Fact>
    Public Sub CrossReferencesTopTenHelpTopicsExplainAndPictures()
        Dim db As Databank = Open(Main.mnDBlabs)
        Pick(db, "serum ferritin")
        ' Picking "serum ferritin" opens the Ferritin record, so that title leads to another
        ' entry.
        Assert.Equal("Ferritin", db.Text3.Text)
        Ui.Run(Sub() db.mnBloodDis.PerformClick())
        Assert.Equal("Blood Disorders", db.Text3.Text)
        Pick(db, "Ferritin")
        Assert.Equal("Measures the body iron stores.", db.Text1.Text)
        Ui.Run(Sub() Ui.Raise(db.header3, "OnClick"))
        ' The word "ferritin" (8 letters) is selected in header3's section, and Explain opens
        ' Form13 headed by the word in capitals.
        db.Text1.Select(db.Text1.Text.IndexOf("ferritin"), 8)
        Ui.Run(Sub() db.mnexplain.PerformClick())
        Dim f13 As Form13 = TestHost.Forms.Form13
        Assert.True(f13.Visible)
        Assert.StartsWith("FERRITIN" & vbCrLf & vbCrLf & "A protein that stores iron", f13.Text1.Text)
        f13.Close()
        ' Each pair is a help item and the Text3 title it must show; only a non-empty body is
        ' checked.
        For Each kv In {({db.mnOverview, "Databank"}), ({db.mnhelpdrug, "Drug and Drug Therapies Help"}), ({db.mnhelpmedprocs, "Medical Procedures and Laboratory Tests Help"}), ({db.mnhelpsellist, "Selection List"}), ({db.mnhelprules, "Rules"})}
            Ui.Run(Sub() CType(kv(0), ToolStripMenuItem).PerformClick())
            Assert.Equal(kv(1), db.Text3.Text)
            Assert.NotEqual("", db.Text1.Text)
        Next
        Ui.Run(Sub() db.mnback.PerformClick())

        db = Open(Main.mnDBdrugs)
        Ui.Run(Sub() db.mntop10.PerformClick())
        Assert.Equal("Top 10 Medications Involved in Adverse Events", db.Text3.Text)
        Ui.Run(Sub() db.mnderma.PerformClick())
        Assert.StartsWith("Acne", db.Text1.Text)
        Ui.Run(Sub() db.mnback.PerformClick())

        db = Open(Main.mndatabank)
        Pick(db, "Chickenpox Rash Photographs")
        ' The photograph record opens with no message, showing its first image with only the right
        ' arrow.
        Assert.Empty(Ui.Said)
        Assert.True(db.Picture2.Visible AndAlso db.Picture2.Image IsNot Nothing)
        Assert.True(db.PictureArrowRight.Visible)
        Dim first As Object = db.Picture2.Image
        ' The record has two pictures. Moving right shows another image and swaps which arrow is
        ' visible, and moving left swaps them back.
        Ui.Run(Sub() Ui.Raise(db.PictureArrowRight, "OnClick"))
        Assert.NotSame(first, db.Picture2.Image)
        Assert.True(db.PictureArrowLeft.Visible)
        Assert.False(db.PictureArrowRight.Visible)
        Ui.Run(Sub() Ui.Raise(db.PictureArrowLeft, "OnClick"))
        Assert.False(db.PictureArrowLeft.Visible)
        Assert.True(db.PictureArrowRight.Visible)
        ' In the file dialog, the full path goes into the last empty ComboBox and Open is pressed.
        ' The path is then appended to imagepaths after a comma.
        Dim picture As String = Path.Combine(TestHost.DataFolder, "measles1.png")
        Ui.Run(Sub() db.Command1.PerformClick(), Ui.OnceListed(Sub(f)
                                                                 f.Controls.OfType(Of ComboBox)().Last(Function(c) c.Text = "").Text = picture
                                                                 f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                                             End Sub))
        Assert.Equal("chickenpox1.png,chickenpox2.png," & picture, db.imagepaths.Text)
        ' Clicking the picture hides List1.
        Ui.Run(Sub() Ui.Raise(db.PictureBox1, "OnClick"))
        Assert.False(db.List1.Visible)
        Ui.Run(Sub() db.mnback.PerformClick())
    End Sub

    <Fact>
    Public Sub AHelpTopicReadInDatabankLeavesTheNextDatabankListingItsTitles()
        ' After a help topic is read, the next databank must list its own 11 titles again;
        ' gwantdoctitle is reset afterwards.
        Dim db As Databank = Open(Main.mndatabank)
        Ui.Run(Sub() db.mnOverview.PerformClick())
        Ui.Run(Sub() db.mnback.PerformClick())
        db = Open(Main.mndatabank)
        Assert.Equal(11, db.List1.Items.Count)
        Ui.Run(Sub() db.mnback.PerformClick())
        gwantdoctitle = ""
    End Sub

    <Fact>
    Public Sub AnEntryCannotBeAddedOrUpdatedUnderAnotherEntrysNameOrANameNoEntryHas()
        Dim db As Databank = Open(Main.mnDBdrugs)
        Pick(db, "Aspirin")
        ' "ibuprofen" is another drug's name in other case. Add, update and rename are all
        ' refused, and a name no entry has then gives "Not found." gpatrecsupdated staying 0 shows
        ' that nothing was counted as updated.
        db.Text3.Text = "ibuprofen"
        Ui.Run(Sub() db.AddTheEntryToolStripMenuItem.PerformClick())
        Assert.Contains("Name already exists.", Ui.Said.Single())
        Ui.Run(Sub() db.mnAddUpdate.PerformClick())
        Assert.Contains("Need to choose 'Save entry with a new name'", Ui.Said.Single())
        Ui.Run(Sub() db.mnRenameSave.PerformClick())
        Assert.Contains("Entry by the same name already exists", Ui.Said.Single())
        db.Text3.Text = "Aspirin Tablets"
        Ui.Run(Sub() db.mnAddUpdate.PerformClick())
        Assert.Contains("Not found.", Ui.Said.Single())
        Assert.Equal(0, CInt(gpatrecsupdated))
        Ui.Run(Sub() db.mnback.PerformClick())
    End Sub

    <Fact>
    Public Sub KeywordsOfAnAddedEntryShowAsTypedAndSearchKeywordsFindsThem()
        Try
            Dim db As Databank = Open(Main.mndictionary)
            Ui.Run(Sub() db.ClearFieldsToolStripMenuItem.PerformClick())
            db.Text3.Text = "Febrile Convulsion"
            db.Text1.Text = "A fit in a young child with a high temperature."
            db.Text2.Text = "fever, child"
            Ui.Run(Sub() db.AddTheEntryToolStripMenuItem.PerformClick())
            Pick(db, "Febrile Convulsion")
            Assert.Equal("fever, child", db.Text2.Text)
            Ui.Run(Sub() db.mnSearchKeys.PerformClick(), Answer("fever"))
            Assert.Equal({"Febrile Convulsion"}, Listed(db))
            Ui.Run(Sub() db.mnback.PerformClick())
        Finally
            TestHost.RestoreDataFile("Dictionary")
        End Try
    End Sub

    <Fact>
    Public Sub UpdatingASelectedProcedureSaysUpdatedOnceAndKeepsItOnScreen()
        Dim db As Databank = Open(Main.mnDBlabs)
        ' With the list filtered to "serum", picking "serum ferritin" shows Ferritin. Updating
        ' reports once and keeps Ferritin on screen.
        Pick(db, "Haemoglobin")
        Ui.Run(Sub() db.searchtext.Text = "serum")
        Pick(db, "serum ferritin")
        Ui.Run(Sub() db.mnAddUpdate.PerformClick())
        Assert.Contains("Updated", Ui.Said.Single())
        Assert.Equal("Ferritin", db.Text3.Text)
        Assert.Equal("Measures the body iron stores.", db.Text1.Text)
        gpatrecsupdated = 0
        Ui.Run(Sub() db.mnback.PerformClick())
    End Sub

    <Fact>
    Public Sub RenamingADrugLeavesTheHelpTopicsAsTheyWere()
        Try
            ' The help topics must be the same after the drug rename, and the working HelpFile
            ' must equal the repository copy. medicationfileopened is zeroed so the next opening
            ' rereads the restored drugs.
            Dim db As Databank = Open(Main.mnDocs)
            Dim topics As String() = Listed(db)
            Assert.Contains("Brain/Mental Concerns Results Interpretation", topics)
            Ui.Run(Sub() db.mnback.PerformClick())
            db = Open(Main.mnDBdrugs)
            Pick(db, "Aspirin")
            db.Text3.Text = "Aspirin Tablets"
            Ui.Run(Sub() db.mnRenameSave.PerformClick())
            Assert.Contains("Renamed", Ui.Said.Single())
            Ui.Run(Sub() db.mnback.PerformClick())
            db = Open(Main.mnDocs)
            Assert.Equal(topics, Listed(db))
            Ui.Run(Sub() db.mnback.PerformClick())
            Assert.Equal(File.ReadAllText(Path.Combine(TestHost.Repo, "data", "HelpFile")), File.ReadAllText(Path.Combine(TestHost.DataFolder, "HelpFile")))
        Finally
            TestHost.RestoreDataFile("Drugs")
            medicationfileopened = 0
        End Try
    End Sub

    <Fact>
    Public Sub SavingTheShippedRulesAndDatabankAsksNoQuestion()
        Try
            ' Said is checked after the back run, so it is the save on back that must raise no box
            ' for either databank.
            For Each item As ToolStripMenuItem In {Main.mnRules, Main.mndatabank}
                Dim db As Databank = Open(item)
                Pick(db, Listed(db)(0))
                Ui.Run(Sub() db.mnAddUpdate.PerformClick())
                Ui.Run(Sub() db.mnback.PerformClick())
                Assert.Empty(Ui.Said)
            Next
        Finally
            TestHost.RestoreDataFile("Rules")
            TestHost.RestoreDataFile("Databank")
        End Try
    End Sub
End Class
