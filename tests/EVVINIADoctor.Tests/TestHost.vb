Imports System.Collections.ObjectModel
Imports System.Reflection
Imports App = _EVVINIA_Doctor_Net_Version_1._0.My


<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Lays a working folder in which the program's c:\ paths resolve under MONO_IOMAP=all, with the
''' shipped data/ as the data folder, leaves the SetupFile that Installation writes, and runs the
''' program's own start sequence once.
''' </summary>
Friend Module TestHost
    Friend WorkFolder As String
    Friend DataFolder As String
    Private started As Boolean

    Friend ReadOnly Property Repo As String
        Get
            Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            Do Until File.Exists(Path.Combine(d.FullName, "data", "MeddbaHosp"))
                d = d.Parent
            Loop
            Return d.FullName
        End Get
    End Property

    ''' <summary>The program's default form instances (My.Forms).</summary>
    Friend ReadOnly Property Forms As App.MyProject.MyForms
        Get
            Return App.MyProject.Forms
        End Get
    End Property

    ''' <summary>A fresh working folder holding a copy of data/ in c:/EVVINIADirPro1.</summary>
    Friend Sub LayWorkFolder()
        WorkFolder = Path.Combine(Path.GetTempPath(), "evvinia-tests-" & Process.GetCurrentProcess().Id)
        If Directory.Exists(WorkFolder) Then Directory.Delete(WorkFolder, True)
        DataFolder = Path.Combine(WorkFolder, "c:", "EVVINIADirPro1")
        Directory.CreateDirectory(DataFolder)
        For Each f As String In Directory.GetFiles(Path.Combine(Repo, "data"))
            File.Copy(f, Path.Combine(DataFolder, Path.GetFileName(f)))
        Next
        Environment.CurrentDirectory = WorkFolder
        ' Mono's file dialogs open in the folder they last used, kept in ~/.mono/mwf_config by every
        ' run on this machine; a folder since deleted leaves them on a virtual Desktop that refuses
        ' a typed full path. Start them in the data folder, as "c:\" would be on Windows.
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(Nothing, {"FileDialog", "LastFolder", DataFolder})
        gdrivetouse = "c:"
        gusenetdirectory = "\EVVINIADirPro1"
    End Sub

    ''' <summary>Puts back the shipped copy of a data file that a test rewrote.</summary>
    Friend Sub RestoreDataFile(name As String)
        File.Copy(Path.Combine(Repo, "data", name), Path.Combine(DataFolder, name), True)
    End Sub

    ''' <summary>
    ''' What Installation's OK leaves once its checks pass: the trial licence (flag 1), with the
    ''' start help messages off.
    ''' </summary>
    Friend Sub WriteSetupAsInstallationDoes()
        gusaversion = 0
        gemailaddress = "clinic@example.org"
        gclientname = "Test Clinic"
        gcountry = "Australia"
        ghelpenabled = False
        guseuserrules = True
        gallowquestions = True
        gallowmessages = True
        gactiveversionflag = 1
        gmonthlastactivationcodeinput = Now.ToString("MM")
        gyearlastactivationcodeinput = Now.Year - 13
        gconfigchangeflag = 1
        versionnumber = ChrW(2)
        GetUniqueCode()
        SaveSetupFile()
    End Sub

    ''' <summary>Raises the application's Startup event as the application framework does.</summary>
    Friend Function RunStartSequence() As Boolean
        Dim app As New App.MyApplication()
        Dim onStartup As MethodInfo = GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnStartup", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return CBool(onStartup.Invoke(app, {New ApplicationServices.StartupEventArgs(New ReadOnlyCollection(Of String)(New List(Of String)))}))
    End Function

    ''' <summary>
    ''' Analysis Choices > Analysis 1, with the compilation matrix built as the start message asks
    ''' (OK) when it is not yet in memory: the selection lists, groups and categories come from it.
    ''' The Compile file and the flags are then put back as the start left them. Analysis1 is hidden,
    ''' never closed: closing disposes its WebBrowser, after which Mono's WebBrowsers throw.
    ''' </summary>
    Friend Function BuildCompilationMatrix() As Analysis1
        Dim a As Analysis1 = Forms.Analysis1
        Ui.Run(Sub()
                   Forms.StartupForm.Analysis1ToolStripMenuItem.PerformClick()
                   Ui.Raise(a, "OnActivated")
                   If CombinedSymptoms(1) = "" Then
                       a.Button2.PerformClick()
                       File.Delete(Path.Combine(DataFolder, "Compile"))
                       gcompileread = False
                       gcompmessage = 0
                   End If
               End Sub)
        a.Hide()
        Return a
    End Function

    ''' <summary>Installs and starts the program once for the whole test run.</summary>
    Friend Sub Start()
        If started Then
            Tidy()
            Exit Sub
        End If
        started = True
        LayWorkFolder()
        WriteSetupAsInstallationDoes()
        If Not RunStartSequence() Then Throw New InvalidOperationException("start sequence cancelled")
    End Sub

    ''' <summary>
    ''' Each test starts where a user stands after the start, whatever ran before: the windows an
    ''' earlier test left open are hidden, and the globals that a window closed without its Back
    ''' (or a condition opened from another screen) leaves behind are cleared.
    ''' </summary>
    Private Sub Tidy()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Visible Then f.Hide()
        Next
        gmaintenancemode = False
        patternpointer = 0
        gentrytobrowserfromdisease = False
        gmaintmainfieldname = ""
    End Sub
End Module
