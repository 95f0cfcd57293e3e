''' <summary>
''' The main window (StartupForm): browser buttons, the Project and Help menus, Download
''' Databases/Files against the stand-in site (python3 -m http.server), and printing to the stand-in PDF
''' printer (scripts/printer.sh).
''' </summary>
Public Class MainWindowTests
    Private ReadOnly main As StartupForm

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so TestHost.Start runs before every
    ''' test. The window is read only after Start, because TestHost.Forms is filled from there.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
        main = TestHost.Forms.StartupForm
    End Sub

    ''' <summary>Types into a dialog's text box (if any) and clicks the button with that caption.</summary>
    Private Shared Function Answer(Optional typed As String = Nothing, Optional button As String = "OK") As Action(Of Form)
        ' The handler walks the whole control tree recursively instead of only the form's direct
        ' children, so a text box or button nested inside a panel or group is still found.
        Return Sub(f)
                   Dim all As New List(Of Control)
                   Dim walk As Action(Of Control) = Sub(c)
                                                        all.Add(c)
                                                        For Each k As Control In c.Controls : walk(k) : Next
                                                    End Sub
                   walk(f)
                   ' Only the first text box found gets the typed text. With typed left as
                   ' Nothing, every box keeps its contents.
                   If typed IsNot Nothing AndAlso all.OfType(Of TextBox)().Any() Then all.OfType(Of TextBox)().First().Text = typed
                   ' Captions are compared with the "&" mnemonic markers removed, so a button
                   ' captioned "&No" matches button:="No".
                   Dim b As Button = all.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = button)
                   ' If no button has the wanted caption, the dialog is closed, so a form of an
                   ' unexpected shape does not stay open.
                   If b IsNot Nothing Then b.PerformClick() Else f.Close()
               End Sub
    End Function

    ''' <summary>Shows the main window and activates it as the window manager would, from its first activation.</summary>
    Private Sub ActivateMain()
        ' An earlier test in the same process may have left this global set, so it is cleared
        ' before OnActivated is raised.
        gform1active = False
        Ui.Run(Sub()
                   main.Show()
                   Ui.Raise(main, "OnActivated")
               End Sub)
    End Sub

    <Fact>
    Public Sub GoHomeBackForwardStopAndClearCacheDriveTheBrowser()
        ActivateMain()
        ' Holds the home address that activation put into TextBox1. The steps below expect it to
        ' contain "index.html", so that Replace yields a sibling page on the same site.
        Dim page As String = main.TextBox1.Text
        Ui.Run(Sub()
                   main.TextBox1.Text = page.Replace("index.html", "Rules")
                   main.Button3.PerformClick()
               End Sub)
        Assert.Empty(Ui.Said)
        ' A successful navigation is expected to leave the progress bar at 140 and to produce no
        ' message.
        Assert.Equal(140, main.ProgressBar1.Value)
        Assert.Equal(page.Replace("index.html", "Rules"), main.TextBox1.Text)
        ' Button5 is expected to return to the home address captured above.
        Ui.Run(Sub() main.Button5.PerformClick())
        Assert.Equal(page, main.TextBox1.Text)
        Ui.Run(Sub()
                   ' These three buttons and the cache item are clicked in one batch. The test
                   ' checks only that none of them produces a message and that gbrowserstopbutton
                   ' ends up True.
                   main.Button2.PerformClick()
                   main.Button13.PerformClick()
                   main.Button14.PerformClick()
                   main.ClearBrowsetrCacheToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Empty(Ui.Said)
        Assert.True(gbrowserstopbutton)
        ' The global is reset by hand so that later tests start with it False.
        gbrowserstopbutton = False
        Ui.Run(Sub()
                   ' An address with neither a scheme nor a dot must be refused with the format
                   ' message, and the progress bar must be reset to 0.
                   main.TextBox1.Text = "localhost 8080"
                   main.Button3.PerformClick()
               End Sub)
        Assert.Contains(Ui.Said, Function(s) s.Contains("Format of URL not determined"))
        Assert.Equal(0, main.ProgressBar1.Value)
        ' The window is hidden, not closed, so the one StartupForm instance stays usable by the
        ' other tests.
        main.Hide()
    End Sub

    <Fact>
    Public Sub HelpMessagesIsToggledAndSavedInTheSetupFileThatTheNextStartReads()
        ActivateMain()
        Dim was As Boolean = ghelpenabled
        Ui.Run(Sub() main.mnHelpMsgs.PerformClick())
        ' The in-memory flag is put back to its old value. The toggled value can then come back
        ' only through LoadSetupFile, which proves that the click wrote it to the setup file.
        ghelpenabled = was
        LoadSetupFile()
        Assert.Equal(Not was, ghelpenabled)
        Assert.Equal(Not was, main.mnHelpMsgs.Checked)
        ' The second click toggles the option back and writes the original value, leaving the
        ' setup file as it was found.
        Ui.Run(Sub() main.mnHelpMsgs.PerformClick())
        LoadSetupFile()
        Assert.Equal(was, ghelpenabled)
        main.Hide()
    End Sub

    <Fact>
    Public Sub ClearEvviniaMemoryForgetsTheStoredQuestionsAndResponses()
        ' Index 1 is seeded with a question and its answer, so that clearing has something to
        ' remove.
        lisaquestions(1) = "Does the baby cry?"
        lisaresponses(1) = "Yes"
        Ui.Run(Sub() main.mnClearLisa.PerformClick())
        Assert.Contains(Ui.Said, Function(s) s.Contains("EVVINIA memory cleared"))
        ' Both seeded entries must now be empty strings.
        Assert.True(lisaquestions(1) = "" AndAlso lisaresponses(1) = "")
    End Sub

    ''' <summary>Yes deletes Compile and ends the program (End): that branch is left to a manual run.</summary>
    <Fact>
    Public Sub DeleteCompilationMatrixAnsweredNoKeepsTheMatrix()
        Dim compile As String = Path.Combine(TestHost.DataFolder, "Compile")
        ' An empty Compile file is created so the delete request has a file to act on. Finally
        ' removes it whatever the outcome.
        File.WriteAllText(compile, "")
        Try
            Ui.Run(Sub() main.mnDelMatrix.PerformClick(), Answer(button:="No"))
            Assert.Contains(Ui.Said, Function(s) s.Contains("Confirm delete request?"))
            Assert.True(File.Exists(compile))
        Finally
            File.Delete(compile)
        End Try
    End Sub

    <Fact>
    Public Sub CreateBackupCopiesTheDataFilesIntoTheFolderTypedAndRefusesAnExistingOne()
        Dim folder As String = Path.Combine(TestHost.WorkFolder, "backup")
        ' The folder must not exist yet. The second run below types the same path and expects a
        ' refusal.
        Ui.Run(Sub() main.CreateBackupOfDatabasesToolStripMenuItem.PerformClick(), Answer(folder))
        Assert.Contains(Ui.Said, Function(s) s.Contains("|Success"))
        ' All eleven data files are compared byte for byte between the data folder and the backup.
        For Each name As String In {"Symptoms", "MeddbaHosp", "Drugs", "Procedures", "HelpFile", "Rules", "Databank", "PatientData", "Dictionary", "BrainMindData", "Conversations"}
            Assert.Equal(File.ReadAllBytes(Path.Combine(TestHost.DataFolder, name)), File.ReadAllBytes(Path.Combine(folder, name)))
        Next
        Ui.Run(Sub() main.CreateBackupOfDatabasesToolStripMenuItem.PerformClick(), Answer(folder))
        Assert.Contains(Ui.Said, Function(s) s.Contains("Failed. File error, the folder already exists"))
    End Sub

    <Fact>
    Public Sub DownloadDatabasesRefusesAWrongKey()
        ' Any key other than the right one must be refused before the DownloadFiles form can open.
        Ui.Run(Sub() main.DownloadDatabasesFilesToolStripMenuItem.PerformClick(), Answer("letmein"))
        Assert.Contains(Ui.Said, Function(s) s.Contains("Invalid authorization"))
        Assert.False(Application.OpenForms.OfType(Of DownloadFiles)().Any())
    End Sub

    ''' <summary>The stand-in download site: python3 -m http.server serving the folder on a free loopback port; gives its address.</summary>
    Private Shared Function Serve(folder As String, ByRef server As Process) As String
        server = Process.Start(New ProcessStartInfo("python3", "-u -m http.server 0 --bind 127.0.0.1 --directory """ & folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim said As String = server.StandardOutput.ReadLine()
        Return "http://127.0.0.1:" & said.Split({" port "}, StringSplitOptions.None)(1).Split(" "c)(0)
    End Function

    ''' <summary>DownloadFiles as the right key opens it (the key is not typed here): site typed, items ticked, Start Download.</summary>
    Private Shared Function Download(site As String, ParamArray items As String()) As List(Of String)
        Dim form As DownloadFiles = TestHost.Forms.DownloadFiles
        form.Show()
        form.TextBox1.Text = site
        For Each item As String In items
            ' IndexOf returns -1 when no item has exactly this caption, and SetItemChecked then
            ' throws. Item names must therefore match the list's captions exactly.
            form.CheckedListBox1.SetItemChecked(form.CheckedListBox1.Items.IndexOf(item), True)
        Next
        Ui.Run(Sub() form.Button1.PerformClick())
        ' The result lines are copied into the return value while the form is still open, because
        ' Close disposes the shown form.
        Download = form.ListBox1.Items.Cast(Of String)().ToList()
        form.Close()
    End Function

    <Fact>
    Public Sub DownloadFilesFetchesEachTickedFileFromTheSiteTypedIntoTheDataFolder()
        ' Both files are overwritten with "old" first, so the byte comparison below can pass only
        ' if the download replaced them.
        File.WriteAllText(Path.Combine(TestHost.DataFolder, "MeddbaHosp"), "old")
        File.WriteAllText(Path.Combine(TestHost.DataFolder, "Rules"), "old")
        Dim server As Process = Nothing
        Dim site As String = Serve(Path.Combine(TestHost.Repo, "data"), server)
        Try
            ' The caption "Diseases and Conditions" is saved as MeddbaHosp, as the loop below
            ' checks. Results come back in the order the items were ticked.
            Assert.Equal({"Diseases and Conditions download: success", "Rules download: success"}, Download(site, "Diseases and Conditions", "Rules"))
            For Each name As String In {"MeddbaHosp", "Rules"}
                Assert.Equal(File.ReadAllBytes(Path.Combine(TestHost.Repo, "data", name)), File.ReadAllBytes(Path.Combine(TestHost.DataFolder, name)))
            Next
            ' http.server answers 404 for a path that does not exist, and the form must report
            ' that item as Failed.
            Assert.Equal({"Drugs download: Failed"}, Download(site & "/nowhere", "Drugs"))
        Finally
            ' The server is killed in Finally so that no Python process outlives the test. The two
            ' overwritten data files are put back.
            server.Kill()
            TestHost.RestoreDataFile("MeddbaHosp")
            TestHost.RestoreDataFile("Rules")
        End Try
    End Sub

    <Fact>
    Public Sub HelpMenuShowsTheHelpRecordsTheBrowserNoteAndTheMessages()
        Ui.Run(Sub()
                   main.AboutMedicalDiagnosisToolStripMenuItem.PerformClick()
                   ' Databank fills in its record only when activated, so OnActivated is raised
                   ' before its title field Text3 is read.
                   Ui.Raise(TestHost.Forms.Databank, "OnActivated")
               End Sub)
        Assert.Equal("About Medical Diagnosis", TestHost.Forms.Databank.Text3.Text)
        TestHost.Forms.Databank.Close()
        Ui.Run(Sub()
                   main.mnDocs.PerformClick()
                   Ui.Raise(TestHost.Forms.Databank, "OnActivated")
               End Sub)
        Assert.Equal("Basic Concepts that Should be Understood", TestHost.Forms.Databank.Text3.Text)
        TestHost.Forms.Databank.Close()
        ' This item opens Form13 directly, and only the window title is checked.
        main.AboutTheBrowserToolStripMenuItem.PerformClick()
        Assert.Equal("EVVINIA-Doctor Net Browser", TestHost.Forms.Form13.Text)
        TestHost.Forms.Form13.Close()
        Ui.Run(Sub()
                   main.mhhowto.PerformClick()
                   main.CopyrightToolStripMenuItem.PerformClick()
                   main.LastActivationCodeDateToolStripMenuItem.PerformClick()
               End Sub)
        ' Exactly three messages are expected, in the order the three items were clicked.
        Assert.Equal(3, Ui.Said.Count)
        Assert.Contains("Refer http://medsite.example", Ui.Said(0))
        Assert.Contains("Fabrikam Labs, Australia; Version May, 2023", Ui.Said(1))
        ' Str puts a space before a non-negative number, so month 07 becomes " 7", and the
        ' expected text repeats that space after the colon and after the slash.
        Assert.Contains("Last activation code entered on month/year: " & Str(CInt(Now.ToString("MM"))) & "/" & Str(Now.Year), Ui.Said(2))
    End Sub

    ''' <summary>The text of the PDFs that the stand-in printer (cups-pdf) writes after the given time, waiting up to 30 s for one holding the text.</summary>
    Private Shared Function PrintedSince(since As Date, wanted As String) As String
        ' Both the per-user PDF folder and the cups-pdf spool folder are searched. The
        ' Directory.Exists filter skips whichever one is missing.
        Dim folders As String() = {Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "/var/spool/cups-pdf"}
        ' 60 tries with a 500 ms pause between them give the 30-second limit.
        For tries As Integer = 1 To 60
            For Each pdf As String In folders.Where(AddressOf Directory.Exists).SelectMany(Function(d) Directory.GetFiles(d, "*.pdf", SearchOption.AllDirectories))
                ' PDFs written before the start time are skipped, so output left over from an
                ' earlier run cannot match.
                If File.GetLastWriteTime(pdf) < since Then Continue For
                ' pdftotext -layout writes the text to standard output ("-"). The output is read
                ' to the end before WaitForExit, so a full pipe cannot stall both processes.
                Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim text As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If text.Contains(wanted) Then Return text
            Next
            Threading.Thread.Sleep(500)
        Next
        ' An empty string on timeout makes the caller's Contains assertion fail.
        Return ""
    End Function

    <Fact>
    Public Sub SendPreviewToPrinterPrintsTheAnalysisToThePdfPrinter()
        ' The start time is moved one second back to allow for coarse file timestamps.
        Dim since As Date = Now.AddSeconds(-1)
        Dim form As Analysis1 = TestHost.Forms.Analysis1
        Ui.Run(Sub()
                   main.Analysis1ToolStripMenuItem.PerformClick()
                   Ui.Raise(form, "OnActivated")
                   ' The process id makes the inquiry text unique to this run, so PrintedSince
                   ' cannot pick up another run's PDF.
                   form.Text1.Text = "printed inquiry " & Process.GetCurrentProcess().Id
                   form.PreviewToolStripMenuItem.PerformClick()
                   form.PrintPreviewToolStripMenuItem.PerformClick()
               End Sub)
        Dim printed As String = PrintedSince(since, "printed inquiry " & Process.GetCurrentProcess().Id)
        ' The -layout output pads words with runs of spaces, so these are collapsed to single
        ' spaces before the header and the dd-MMM-yyyy date are looked for.
        Assert.Contains("EVVINIA-Doctor Analysis 1 " & Date.Today.ToString("dd-MMM-yyyy"), String.Join(" ", printed.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)))
        ' After printing, the form is expected to have hidden its preview box.
        Assert.False(form.RichTextBox1.Visible)
        form.Hide()
    End Sub
End Class
