''' <summary>Analysis Choices > Skin Problems (Rashes), from the main window.</summary>
Public Class RashesTests
    Public Sub New()
        TestHost.Start()
    End Sub

    ''' <summary>Opens Rashes from the main menu as the user does, cleared.</summary>
    Private Function OpenRashes() As Rashes
        ' OpenRashes opens the shared Rashes form from the main menu, raises OnActivated, and
        ' clears the form with Command4.
        Dim r As Rashes = TestHost.Forms.Rashes
        TestHost.Forms.StartupForm.RashesToolStripMenuItem.PerformClick()
        Ui.Raise(r, "OnActivated")
        r.Command4.PerformClick()
        Return r
    End Function

    Private Function Listed(r As Rashes) As String()
        ' Each list item is converted with CStr, so the results can be compared as strings.
        Return r.List1.Items.Cast(Of Object)().Select(Function(x) CStr(x)).ToArray()
    End Function

    <Fact>
    Public Sub TickedAreasAndFindingsRankConditionsAndTheKneeBoxFindsKnees()
        Dim r As Rashes = OpenRashes()
        Ui.Run(Sub()
                   r.knee.Checked = True
                   r.fever.Checked = True
                   ' Raising OLE1's click runs the ranking for the ticked boxes.
                   Ui.Raise(r.OLE1, "OnClick")
               End Sub)
        ' Score: areas and findings in the pattern, plus 5 less the field 22 prevalence penalty.
        Assert.Equal({" 6 Chickenpox", " 5 Fifth Disease", " 5 Psoriasis", " 4 Measles", " 3 Meningitis"}, Listed(r).OrderByDescending(Function(s) Val(s)).ThenBy(Function(s) s).ToArray())
        ' Val reads the leading score and skips the leading space, so Val(" 6 Chickenpox") is 6.
        ' This line checks that the list itself already puts the highest score first.
        Assert.Equal(" 6 Chickenpox", Listed(r)(0))

        ' The hands box looks for "hand", which no shipped rash pattern holds.
        Ui.Run(Sub()
                   r.Command4.PerformClick()
                   r.hands.Checked = True
                   Ui.Raise(r.OLE1, "OnClick")
               End Sub)
        ' With no matching pattern, a message containing "No information" appears, and the list
        ' stays empty.
        Assert.Contains(Ui.Said, Function(s) s.Contains("No information"))
        Assert.Empty(r.List1.Items)
        r.Command4.PerformClick()
        ' The form is cleared and hidden, not closed, so OpenRashes can reuse the same instance.
        r.Hide()
    End Sub

    <Fact>
    Public Sub APickedConditionShowsItsDetailsPicturesSlideShowAndFullDetails()
        Dim r As Rashes = OpenRashes()
        Ui.Run(Sub()
                   r.fever.Checked = True
                   Ui.Raise(r.OLE1, "OnClick")
                   r.List1.SelectedIndex = 0
               End Sub)
        Assert.Equal("Chickenpox", r.entryname.Text)
        ' patternpointer is set to the index of the picked condition in illness.
        Assert.Equal(TranslateDescription(illness(patternpointer)), "Chickenpox")
        Assert.True(r.Picturemain.Visible)
        Assert.Equal("chickenpox1.png", gshowpicture)
        ' The details text is kept so the Details view can be checked later to restore it.
        Dim details As String = r.Text22.Text

        ' The picture scroll bar moves to the condition's second picture.
        Ui.Raise(r.HScroll1, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, 1))
        Assert.Equal("chickenpox2.png", gshowpicture)

        ' The detail views fill Text22 from the condition's fields.
        Ui.Raise(r.labpattern, "OnClick")
        Assert.Equal(PreparePatternDisplay(patternpointer), r.Text22.Text)
        Ui.Raise(r.labdiagnosis, "OnClick")
        Assert.Contains("Measles", r.Text22.Text)
        Ui.Raise(r.labincidence, "OnClick")
        ' The incidence view shows field 34, laid out by FormatViewSingleSpace with a tab as
        ' separator.
        Assert.Equal(FormatViewSingleSpace(GetFieldFromMain(elements(patternpointer), "34"), Chr(9)), r.Text22.Text)
        Ui.Raise(r.labcauses, "OnClick")
        ' Only the first tab-separated part of field 28 is looked for in the causes view.
        Assert.Contains(GetFieldFromMain(elements(patternpointer), "28").Split(Chr(9))(0), r.Text22.Text)
        Ui.Raise(r.labdetails, "OnClick")
        Assert.Equal(details, r.Text22.Text)

        ' Slide show: PictureShow opens on the condition.
        Ui.Run(Sub() r.Command1.PerformClick())
        Assert.Contains(Ui.Said, Function(s) s.StartsWith("Chickenpox (use F3 to close)"))

        ' Full Details: DiseaseEntry opens on the same condition.
        gmaintenancemode = False
        r.Command3.PerformClick()
        Dim d As DiseaseEntry = TestHost.Forms.DiseaseEntry
        ' DiseaseEntry loads the condition only when activated.
        Ui.Raise(d, "OnActivated")
        Assert.Equal("Chickenpox", d.entryname.Text)
        d.Close()
        r.Command4.PerformClick()
        r.Hide()
    End Sub

    <Fact>
    Public Sub ElderlyClearsTheOtherGroupsResizeLaysOutAndF3GoesBack()
        Dim r As Rashes = OpenRashes()
        ' A click on a box, as the user gives it (Mono's Checked setter raises no CheckStateChanged).
        Ui.Raise(r.child, "OnClick")
        ' Ticking elderly clears child, and ticking child afterwards clears elderly, so the two
        ' groups cannot be ticked together.
        Ui.Raise(r.elderly, "OnClick")
        Assert.False(r.child.Checked)
        Ui.Raise(r.child, "OnClick")
        Assert.False(r.elderly.Checked)
        ' Shrinking the width runs the resize layout, which places Command1 5 pixels to the right
        ' of HScroll1.
        r.Width = r.Width - 100
        Assert.Equal(r.HScroll1.Left + r.HScroll1.Width + 5, r.Command1.Left)
        ' F3 closes the form, and the closed form is disposed.
        Ui.PressKey(r, Keys.F3)
        Assert.True(r.IsDisposed)
    End Sub

    <Fact>
    Public Sub SaveKeepsTheTickedBoxesChildIncludedAndOpenBringsThemBack()
        Dim r As Rashes = OpenRashes()
        ' The handler names the case "rash case" and saves it with Command2 of the OpenSave
        ' dialog.
        Dim saveAs As Action(Of Form) = Sub(f)
                                            Dim os As OpenSave = DirectCast(f, OpenSave)
                                            os.Text1.Text = "rash case"
                                            os.Command2.PerformClick()
                                        End Sub
        Try
            r.child.Checked = True
            r.knee.Checked = True
            Ui.Run(Sub() r.mnOpen.PerformClick(), saveAs)
            ' Saving must leave the ticked boxes as they were.
            Assert.True(r.child.Checked)
            Assert.True(r.knee.Checked)

            r.Command4.PerformClick()
            Ui.Run(Sub() r.mnOpen.PerformClick(), Sub(f)
                                                     Dim os As OpenSave = DirectCast(f, OpenSave)
                                                     ' The first saved case is picked and opened with
                                                     ' Command1. Only the saved boxes come back ticked.
                                                     os.List1.SelectedIndex = 0
                                                     os.Command1.PerformClick()
                                                 End Sub)
            Assert.True(r.child.Checked)
            Assert.True(r.knee.Checked)
            Assert.False(r.hands.Checked)
        Finally
            ' The UserData file the save created is deleted, so later runs start without saved
            ' cases.
            File.Delete(Path.Combine(TestHost.DataFolder, "UserData"))
            r.Command4.PerformClick()
            r.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub TheExamplePicturesAndHelpOpen()
        Dim r As Rashes = OpenRashes()
        ' Clicking the third example picture opens its condition and the condition's first
        ' picture.
        Ui.Raise(r.Picture3, "OnClick")
        Assert.Equal("Fifth Disease", r.entryname.Text)
        Assert.Equal("fifthdisease1.png", gshowpicture)

        Ui.Run(Sub() r.DistributionIsKeyToDiagnosisToolStripMenuItem.PerformClick())
        Assert.Contains(Ui.Said, Function(s) s.Contains("Gianotti-Crosti"))
        r.mnoverview.PerformClick()
        Dim db As Databank = TestHost.Forms.Databank
        Ui.Raise(db, "OnActivated")
        ' The help record opened by the overview item is the one at gcurrentrecord.
        Assert.Equal("Skin Problems", gbigonetitle(gcurrentrecord))
        db.Close()
        r.Command4.PerformClick()
        r.Hide()
    End Sub
End Class
