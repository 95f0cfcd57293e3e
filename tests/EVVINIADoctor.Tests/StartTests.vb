''' <summary>The start sequence: Installation first, then the code tables and data files.</summary>
Public Class StartTests
    ''' <summary>
    ''' The shared start runs once, and here it only tidies.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
    End Sub

    <Fact>
    Public Sub StartLoadsTheShippedDatabaseRulesAndCodeTables()
        ' Index 0 is always taken and then skipped, so the names run from index 1 up to the first
        ' empty entry, each expanded by TranslateDescription.
        Dim names As List(Of String) = illness.TakeWhile(Function(n, i) i = 0 OrElse n <> "").Skip(1).Select(Function(n) TranslateDescription(n)).ToList()
        Assert.Contains("Chickenpox", names)
        Assert.Contains("Measles", names)
        Assert.True(names.Count >= 10)
        ' The rules are cut off at the first empty entry in the same way, and at least one of them
        ' must mention WebBrowserStartUpPage.
        Assert.Contains(DecisionLaws.TakeWhile(Function(r, i) i = 0 OrElse r <> ""), Function(r) r IsNot Nothing AndAlso r.Contains("WebBrowserStartUpPage"))
        ' codearray2 and codearray are parallel: the index of a code in codearray2 gives its text
        ' in codearray.
        Assert.Equal("temperature or fever", codearray(Array.IndexOf(codearray2, "0C6")))
        Assert.NotEqual("", symptomsarray(1))
        Assert.True(gdisclaimneractive)
    End Sub

    <Fact>
    Public Sub WithoutASetupFileTheStartShowsInstallationInstead()
        ' The setup file is kept as bytes, written back in Finally and reloaded, so later tests
        ' still find the installed setup even when an assertion fails.
        Dim setup As String = Path.Combine(TestHost.DataFolder, "SetupFile")
        Dim kept As Byte() = File.ReadAllBytes(setup)
        File.Delete(setup)
        Dim shown As String = ""
        Dim went As Boolean = True
        Try
            ' Ui.Run answers each modal form by recording its name and closing it, so Installation
            ' cannot block the start.
            Ui.Run(Sub() went = TestHost.RunStartSequence(), Sub(f)
                                                                 shown = f.Name
                                                                 f.Close()
                                                             End Sub)
        Finally
            File.WriteAllBytes(setup, kept)
            LoadSetupFile()
        End Try
        ' RunStartSequence returns the Startup result, which is False when the start is cancelled.
        Assert.False(went)
        Assert.Equal("Installation", shown)
    End Sub
    <Fact>
    Public Sub TheMainWindowPassesTheMachineNameCheckAndWarnsOfNoCompilationMatrix()
        Dim main As StartupForm = TestHost.Forms.StartupForm
        gform1active = False
        Ui.Run(Sub()
                   main.Show()
                   ' Calling OnActivated directly runs the Activated handlers even when the window
                   ' manager does not activate the form. The warning it shows is a modal that
                   ' Ui.Run records in Said and closes.
                   Ui.Raise(main, "OnActivated")
               End Sub)
        Assert.Equal(Environment.MachineName, main.compname.Text)
        Assert.Contains(Ui.Said, Function(s) s.Contains("No Compilation Matrix"))
        Assert.Equal("http://localhost:8080/index.html", main.TextBox1.Text)
        main.Hide()
    End Sub
    <Fact>
    Public Sub EveryFormFindsTheResourcesItsDesignerAsksFor()
        ' The main window ends the program when it is disposed; the test above makes it.
        For Each t As Type In GetType(StartupForm).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso x IsNot GetType(StartupForm))
            ' Creating each form runs its designer code, which loads the resources, so a missing
            ' icon or resource fails here. Using disposes the form again.
            Using f As Form = CType(Activator.CreateInstance(t), Form)
                Assert.NotNull(f.Icon)
            End Using
        Next
    End Sub
End Class
