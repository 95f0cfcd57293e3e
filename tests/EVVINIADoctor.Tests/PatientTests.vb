''' <summary>Helpers the Patient Database, History Analysis and Laboratory Analysis tests share.</summary>
Friend Module PatientHistoryLabSteps
    ''' <summary>Answers a dialog by pressing the button with this text (a MsgBox's OK, Yes …).</summary>
    Friend Function Press(text As String) As Action(Of Form)
        ' Only the dialog's direct children are searched, unlike in Answer. First throws when no
        ' button has this caption, so a dialog without it fails the test.
        Return Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    ''' <summary>Types a path into the InputBox and presses OK; other dialogs are closed.</summary>
    Friend Function TypePath(pathis As String) As Action(Of Form)
        Return Sub(f)
                   ' Only a direct-child text box is considered. A dialog without one is closed,
                   ' and the handler returns.
                   Dim tb As TextBox = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                   If tb Is Nothing Then f.Close() : Exit Sub
                   tb.Text = pathis
                   ' The typed path is confirmed through the dialog's AcceptButton.
                   f.AcceptButton.PerformClick()
               End Sub
    End Function

    ''' <summary>The help record a form's Overview/Help item opens in Databank.</summary>
    Friend Function HelpTitleOpenedBy(item As ToolStripMenuItem) As String
        Dim d As Databank = TestHost.Forms.Databank
        Ui.Run(Sub()
                   item.PerformClick()
                   Ui.Raise(d, "OnActivated")
               End Sub)
        ' The title is read before Close, because the record fields are not read after that.
        HelpTitleOpenedBy = d.Text3.Text
        d.Close()
    End Function
End Module

''' <summary>Databases > Patient Database.</summary>
Public Class PatientTests
    Public Sub New()
        TestHost.Start()
    End Sub

    ''' <summary>
    ''' The form is opened through the main menu, and OnActivated is raised on it so that it loads
    ''' its patient list before the test reads it.
    ''' </summary>
    Private Shared Function Open() As PatientData
        Dim p As PatientData = TestHost.Forms.PatientData
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.mnSBpatients.PerformClick()
                   Ui.Raise(p, "OnActivated")
               End Sub)
        Return p
    End Function

    Private Shared Function FileRecords() As String()
        ' PatientData holds one record per line. Each line goes through TranslateDescription
        ' before it is compared.
        Return File.ReadAllLines(Path.Combine(TestHost.DataFolder, "PatientData")).Select(Function(r) TranslateDescription(r)).ToArray()
    End Function

    <Fact>
    Public Sub ThePatientListShowsAPatientsFieldsSectionsFilterFileAndHelp()
        Dim p As PatientData = Open()
        ' The shipped data file holds three patients, listed in this order.
        Assert.Equal({"John Smith", "Mary Jones", "Tom Brown"}, p.List1.Items.Cast(Of String)())
        p.List1.SelectedIndex = 0
        Assert.Equal("Review in one week", p.work1.Text)
        p.List1.SelectedIndex = 1
        Assert.Equal("02/03/2024  09:30:00", p.visitdatetime.Text)
        ' The expected age is only the difference in years from a 1990 birth year, formatted with
        ' Str's leading space.
        Assert.Equal(Str(Today.Year - 1990), p.ageis.Text)
        Assert.True(p.female.Checked And p.migraines.Checked And p.allergies.Checked And Not p.smoker.Checked)
        Assert.Equal("", p.work1.Text)
        Assert.Equal("Rash for two days after her son had chickenpox.", p.Text2.Text)
        ' Each section button replaces Text2 with that section of the selected patient.
        p.ButHistory.PerformClick()
        Assert.Equal({"asthma", "migraine"}, p.Text2.Lines)
        p.ButMedications.PerformClick()
        Assert.Equal("Salbutamol", p.Text2.Text)
        p.ButSymptoms.PerformClick()
        Assert.Equal({"rash", "itchy skin or irritated skin", "temperature or fever"}, p.Text2.Lines)

        Dim target As String = Path.Combine(TestHost.WorkFolder, "patient")
        ' The print item asks for a path, and the file is written as that path, a space, today's
        ' date as dd-MMM-yyyy, and ".txt".
        Ui.Run(Sub() p.mnPrint.PerformClick(), TypePath(target))
        Dim written As String = File.ReadAllText(target & " " & Today.ToString("dd-MMM-yyyy") & ".txt")
        Assert.Contains("Name: Mary Jones", written)
        Assert.Contains("Date of birth: 03/11/1990", written)
        Assert.Contains("Additional Information: rash", written)

        ' The two-word filter "mar jon" narrows the list to one patient. Clearing the filter
        ' restores all three.
        p.Text1.Text = "mar jon"
        Assert.Equal({"Mary Jones"}, p.List1.Items.Cast(Of String)())
        p.Text1.Text = ""
        Assert.Equal(3, p.List1.Items.Count)
        p.List1.SelectedIndex = 0
        p.ButLabs.PerformClick()
        Assert.Equal("ECG: ST depression on exercise", p.Text2.Text)

        Assert.Equal("Patient Database", HelpTitleOpenedBy(p.mnhelpoverview))
        p.Close()
    End Sub

    <Fact>
    Public Sub ASelectionListItemAsksItsQuestionOrShowsItsMessageThroughMessageBoxOur()
        ' The compilation matrix is built before the selection list is used.
        TestHost.BuildCompilationMatrix()
        Dim p As PatientData = Open()
        p.List1.SelectedIndex = 2
        p.ButSymptoms.PerformClick()
        p.ButSelections.PerformClick()
        Dim shown As New List(Of String)
        ' A dialog that shows Command3 is a question. Clicking Command3 is what stores YES, as
        ' checked below, and the follow-up message is recorded before Command1 closes it. Any
        ' other dialog is closed with Command2.
        Dim answer As Action(Of Form) = Sub(f)
                                            Dim m As MessageBoxOur = CType(f, MessageBoxOur)
                                            Ui.Raise(m, "OnActivated")
                                            shown.Add(m.Text1msgbox.Text)
                                            If m.Command3.Visible Then
                                                m.Command3.PerformClick()
                                                shown.Add(m.Text1msgbox.Text)
                                                m.Command1.PerformClick()
                                            Else
                                                m.Command2.PerformClick()
                                            End If
                                        End Sub
        Try
            p.Text1.Text = "stiff neck"
            ' The text in Text1 filters List3, so index 0 is the only matching item.
            Ui.Run(Sub() p.List3.SelectedIndex = 0, answer)
            Assert.Equal({"Is the stiff neck accompanied by fever and headache?", "Stiff neck with fever and headache may be meningitis: seek urgent medical care."}, shown)
            ' The question is stored in lisaquestions, and YES is stored at the same index of
            ' lisaresponses.
            Assert.Equal("YES", lisaresponses(Array.IndexOf(lisaquestions, shown(0))))
            ' The picked item is appended to the symptoms after a comma.
            Assert.EndsWith("catarrh or runny nose,stiff neck", p.Text2.Text)

            shown.Clear()
            p.Text1.Text = "radiating"
            ' Two different filters pick the same item. Its message appears only once, yet the
            ' item is appended twice, as the next two assertions show.
            Ui.Run(Sub() p.List3.SelectedIndex = 0, answer)
            p.Text1.Text = "pain spreading"
            Ui.Run(Sub() p.List3.SelectedIndex = 0, answer)
            Assert.Equal({"Chest pain spreading to the arm, neck or jaw can be a heart attack: get urgent medical help."}, shown)
            Assert.EndsWith(",stiff neck,radiating chest pain,radiating chest pain", p.Text2.Text)
            ' gpatsfield4 must hold the same symptom text as Text2.
            Assert.Equal(p.Text2.Text, gpatsfield4)
        Finally
            ' The three global memory arrays are cleared so that later tests start with no stored
            ' questions.
            Array.Clear(lisaquestions, 0, lisaquestions.Length)
            Array.Clear(lisaresponses, 0, lisaresponses.Length)
            Array.Clear(lisadonotshowmessage, 0, lisadonotshowmessage.Length)
            p.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EditingNewAddUpdateRemoveAreSavedOnBackAndReadOnReopening()
        Dim p As PatientData = Open()
        Try
            p.List1.SelectedIndex = 0
            p.Text2.Text = "Chest pain on stairs."
            ' Two successive edits are made so that F2 can be shown to bring back the earlier
            ' text, "Chest pain on stairs."
            p.Text2.Text = "Chest pain on stairs and hills."
            Ui.PressKey(p, Keys.F2)
            Assert.Equal("Chest pain on stairs.", p.Text2.Text)
            p.Text2.Select(0, 6)
            ' Cutting the first six characters, "Chest ", leaves "pain on stairs.", and pasting at
            ' the end appends them again.
            p.mnCut.PerformClick()
            Assert.Equal("pain on stairs.", p.Text2.Text)
            p.Text2.Select(p.Text2.TextLength, 0)
            p.mnPaste.PerformClick()
            Assert.Equal("pain on stairs.Chest ", p.Text2.Text)
            p.Text2.Select(0, 4)
            p.mnCopy.PerformClick()
            Assert.Equal("pain", Clipboard.GetText())
            ' Back from another window (the main window, a message) before the Update.
            Ui.Raise(p, "OnActivated")
            ' ToolStripMenuItem1 is the Update item. Exactly one message must appear, and it must
            ' contain "Updated".
            Ui.Run(Sub() p.ToolStripMenuItem1.PerformClick())
            Assert.Contains("Updated", Ui.Said.Single())

            p.mnnew.PerformClick()
            Assert.Equal("", p.work1.Text)
            p.nameis.Text = "Ann Lee"
            p.dateofbirth.Text = "01/01/2000"
            p.female.Checked = True
            p.Text2.Text = "First visit."
            Ui.Run(Sub() p.mnAdd.PerformClick())
            Assert.Contains("Added", Ui.Said.Single())
            ' The visit time set by Add is kept, because it becomes field 16 of the saved record
            ' below.
            Dim visit As String = p.visitdatetime.Text

            p.List1.SelectedIndex = p.List1.Items.IndexOf("Tom Brown")
            Ui.Run(Sub() p.mnRemove.PerformClick(), Press("OK"))
            ' The list is alphabetical, so the new patient comes first, and the removed one is
            ' gone.
            Assert.Equal({"Ann Lee", "John Smith", "Mary Jones"}, p.List1.Items.Cast(Of String)())
            ' F3 hides the form and writes the file, which now holds three records.
            Ui.PressKey(p, Keys.F3)
            Assert.False(p.Visible)
            Dim saved As String() = FileRecords()
            Assert.Equal(3, saved.Length)
            ' Each field is written as Chr(1), a two-digit field number and the value. Field 21 of
            ' the first record holds the edited note, trailing space included.
            Assert.Contains(Chr(1) & "21pain on stairs.Chest " & Chr(1), saved(0))
            ' The added record is the third line, so the file keeps adding order even though the
            ' list is sorted. Empty fields such as 01, 03 and 04 are still written with their
            ' markers.
            Assert.Equal(Chr(1) & "15Ann Lee" & Chr(1) & "16" & visit & Chr(1) & "01" & Chr(1) & "0201/01/2000" & Chr(1) & "03" & Chr(1) & "04" & Chr(1) & "05F" & Chr(1) & "21First visit." & Chr(1), saved(2))

            p = Open()
            Assert.Equal({"Ann Lee", "John Smith", "Mary Jones"}, p.List1.Items.Cast(Of String)())
            p.List1.SelectedIndex = 1
            ' After reopening, the note is shown without the trailing space it was saved with.
            Assert.Equal("pain on stairs.Chest", p.Text2.Text)
            Ui.Run(Sub() p.ToolStripMenuItem1.PerformClick())
            ' An Update with no changes, followed by Back, must leave the file with three records.
            p.mnBack.PerformClick()
            Assert.Equal(3, FileRecords().Length)
        Finally
            ' The update counter is reset and the shipped file restored. OpenPatientData then
            ' reloads the data, so later tests see the original patients.
            gpatrecsupdated = 0
            p.Close()
            TestHost.RestoreDataFile("PatientData")
            OpenPatientData()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingWithChangesAsksAndSavesOnYes()
        Dim p As PatientData = Open()
        Try
            p.List1.SelectedIndex = 2
            Ui.Run(Sub() p.mnRemove.PerformClick(), Press("OK"))
            ' Closing after a removal asks whether to save, and Yes writes the file without the
            ' removed patient.
            Ui.Run(Sub() p.Close(), Press("Yes"))
            Assert.Contains("Database has been updated. Do you wish to save changes?", Ui.Said.Single())
            Assert.DoesNotContain(FileRecords(), Function(r) r.Contains("Tom Brown"))
        Finally
            gpatrecsupdated = 0
            p.Close()
            TestHost.RestoreDataFile("PatientData")
            OpenPatientData()
        End Try
    End Sub

    <Fact>
    Public Sub AddRefusesAnExistingNameAndUpdateOrRemoveNeedASelectedRecord()
        Dim p As PatientData = Open()
        ' After New, Add with an existing name is refused. Update and Remove are then refused
        ' because no record is selected, and the update counter stays at 0.
        p.mnnew.PerformClick()
        p.nameis.Text = "John Smith"
        Ui.Run(Sub() p.mnAdd.PerformClick())
        Assert.Contains("Record by the same name already exists", Ui.Said.Single())
        Ui.Run(Sub() p.ToolStripMenuItem1.PerformClick())
        Assert.Contains("No record has been selected", Ui.Said.Single())
        Ui.Run(Sub() p.mnRemove.PerformClick())
        Assert.Contains("No record has been selected", Ui.Said.Single())
        Assert.Equal(0, CInt(gpatrecsupdated))
        p.Close()
    End Sub
End Class
