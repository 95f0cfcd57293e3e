<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartupForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartupForm))
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.labelnotconnected = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.licenseactive = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.compname = New System.Windows.Forms.TextBox()
        Me.Analysis1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrainAnalysisUsingOnlyIRCsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHist = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaboratoryAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSim = New System.Windows.Forms.ToolStripMenuItem()
        Me.RashesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStats = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomFinderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsingSymptomGourpsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mndbsellist = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDBlabs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSBpatients = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDBdrugs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mndictionary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mndatabank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBrainAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDBBrain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDisAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDisBrowse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDisease = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDatabases = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDocs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mhhowto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMedicalDiagnosisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutTheBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyrightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LastActivationCodeDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FunctionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuForm1 = New System.Windows.Forms.MenuStrip()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackF3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnClearLisa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelpMsgs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDelMatrix = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearBrowsetrCacheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadDatabasesFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateBackupOfDatabasesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChnageSpellingInAllEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenuForm1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(795, 52)
        Me.Button13.Margin = New System.Windows.Forms.Padding(4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(65, 26)
        Me.Button13.TabIndex = 97
        Me.Button13.Text = "--->"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(639, 52)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 26)
        Me.Button3.TabIndex = 92
        Me.Button3.Text = "Go"
        Me.ToolTip1.SetToolTip(Me.Button3, "go to the URL")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'labelnotconnected
        '
        Me.labelnotconnected.AutoSize = True
        Me.labelnotconnected.Location = New System.Drawing.Point(668, 90)
        Me.labelnotconnected.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelnotconnected.Name = "labelnotconnected"
        Me.labelnotconnected.Size = New System.Drawing.Size(141, 16)
        Me.labelnotconnected.TabIndex = 91
        Me.labelnotconnected.Text = "No Internet Connection"
        Me.labelnotconnected.Visible = False
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(877, 52)
        Me.Button14.Margin = New System.Windows.Forms.Padding(4)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(65, 26)
        Me.Button14.TabIndex = 98
        Me.Button14.Text = "Stop"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'licenseactive
        '
        Me.licenseactive.Location = New System.Drawing.Point(879, 89)
        Me.licenseactive.Margin = New System.Windows.Forms.Padding(4)
        Me.licenseactive.Name = "licenseactive"
        Me.licenseactive.ReadOnly = True
        Me.licenseactive.Size = New System.Drawing.Size(293, 22)
        Me.licenseactive.TabIndex = 96
        Me.licenseactive.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(29, 85)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 90
        Me.Button1.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.Button1, "Refresh display. You may need to clear the cache first.")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(721, 52)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 26)
        Me.Button2.TabIndex = 94
        Me.Button2.Text = "<---"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(144, 86)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Maximum = 150
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(483, 26)
        Me.ProgressBar1.TabIndex = 89
        '
        'compname
        '
        Me.compname.Enabled = False
        Me.compname.Location = New System.Drawing.Point(1071, 52)
        Me.compname.Margin = New System.Windows.Forms.Padding(4)
        Me.compname.Name = "compname"
        Me.compname.ReadOnly = True
        Me.compname.Size = New System.Drawing.Size(180, 22)
        Me.compname.TabIndex = 88
        Me.compname.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Analysis1ToolStripMenuItem
        '
        Me.Analysis1ToolStripMenuItem.Name = "Analysis1ToolStripMenuItem"
        Me.Analysis1ToolStripMenuItem.Size = New System.Drawing.Size(419, 26)
        Me.Analysis1ToolStripMenuItem.Text = "Analysis 1 (General Symptoms/Signs)"
        '
        'mnAnalysis
        '
        Me.mnAnalysis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Analysis1ToolStripMenuItem, Me.BrainAnalysisUsingOnlyIRCsToolStripMenuItem, Me.mnHist, Me.LaboratoryAnalysisToolStripMenuItem, Me.mnSim, Me.RashesToolStripMenuItem, Me.mnStats, Me.SymptomFinderToolStripMenuItem, Me.UsingSymptomGourpsToolStripMenuItem})
        Me.mnAnalysis.Name = "mnAnalysis"
        Me.mnAnalysis.Size = New System.Drawing.Size(131, 26)
        Me.mnAnalysis.Text = "Analysis Choices"
        '
        'BrainAnalysisUsingOnlyIRCsToolStripMenuItem
        '
        Me.BrainAnalysisUsingOnlyIRCsToolStripMenuItem.Name = "BrainAnalysisUsingOnlyIRCsToolStripMenuItem"
        Me.BrainAnalysisUsingOnlyIRCsToolStripMenuItem.Size = New System.Drawing.Size(419, 26)
        Me.BrainAnalysisUsingOnlyIRCsToolStripMenuItem.Text = "Brain/Mental Concerns  Analysis"
        '
        'mnHist
        '
        Me.mnHist.Name = "mnHist"
        Me.mnHist.Size = New System.Drawing.Size(419, 26)
        Me.mnHist.Text = "History Analysis"
        '
        'LaboratoryAnalysisToolStripMenuItem
        '
        Me.LaboratoryAnalysisToolStripMenuItem.Name = "LaboratoryAnalysisToolStripMenuItem"
        Me.LaboratoryAnalysisToolStripMenuItem.Size = New System.Drawing.Size(419, 26)
        Me.LaboratoryAnalysisToolStripMenuItem.Text = "Laboratory Analysis"
        '
        'mnSim
        '
        Me.mnSim.Name = "mnSim"
        Me.mnSim.Size = New System.Drawing.Size(419, 26)
        Me.mnSim.Text = "Compare Two Conditions"
        '
        'RashesToolStripMenuItem
        '
        Me.RashesToolStripMenuItem.Name = "RashesToolStripMenuItem"
        Me.RashesToolStripMenuItem.Size = New System.Drawing.Size(419, 26)
        Me.RashesToolStripMenuItem.Text = "Skin Problems (Rashes)"
        '
        'mnStats
        '
        Me.mnStats.Name = "mnStats"
        Me.mnStats.Size = New System.Drawing.Size(419, 26)
        Me.mnStats.Text = "Symptom/Sign Distribution in Disease Categories"
        '
        'SymptomFinderToolStripMenuItem
        '
        Me.SymptomFinderToolStripMenuItem.Name = "SymptomFinderToolStripMenuItem"
        Me.SymptomFinderToolStripMenuItem.Size = New System.Drawing.Size(419, 26)
        Me.SymptomFinderToolStripMenuItem.Text = "Symptom Finder/Picture Aided Inquiry"
        '
        'UsingSymptomGourpsToolStripMenuItem
        '
        Me.UsingSymptomGourpsToolStripMenuItem.Name = "UsingSymptomGourpsToolStripMenuItem"
        Me.UsingSymptomGourpsToolStripMenuItem.Size = New System.Drawing.Size(419, 26)
        Me.UsingSymptomGourpsToolStripMenuItem.Text = "Using Symptom Groups"
        '
        'mndbsellist
        '
        Me.mndbsellist.Name = "mndbsellist"
        Me.mndbsellist.Size = New System.Drawing.Size(333, 26)
        Me.mndbsellist.Text = "Selection List (Symptoms/Signs/etc.)"
        '
        'mnRules
        '
        Me.mnRules.Name = "mnRules"
        Me.mnRules.Size = New System.Drawing.Size(333, 26)
        Me.mnRules.Text = "Rules"
        '
        'mnDBlabs
        '
        Me.mnDBlabs.Name = "mnDBlabs"
        Me.mnDBlabs.Size = New System.Drawing.Size(333, 26)
        Me.mnDBlabs.Text = "Medical Procedures and Labs"
        '
        'mnSBpatients
        '
        Me.mnSBpatients.Name = "mnSBpatients"
        Me.mnSBpatients.Size = New System.Drawing.Size(333, 26)
        Me.mnSBpatients.Text = "Patient Database"
        '
        'mnDBdrugs
        '
        Me.mnDBdrugs.Name = "mnDBdrugs"
        Me.mnDBdrugs.Size = New System.Drawing.Size(333, 26)
        Me.mnDBdrugs.Text = "Drugs and Drug Therapies"
        '
        'mndictionary
        '
        Me.mndictionary.Name = "mndictionary"
        Me.mndictionary.Size = New System.Drawing.Size(333, 26)
        Me.mndictionary.Text = "Dictionary"
        '
        'mndatabank
        '
        Me.mndatabank.Name = "mndatabank"
        Me.mndatabank.Size = New System.Drawing.Size(333, 26)
        Me.mndatabank.Text = "Databank"
        '
        'mnAdd
        '
        Me.mnAdd.Name = "mnAdd"
        Me.mnAdd.Size = New System.Drawing.Size(226, 26)
        Me.mnAdd.Text = "Add/Update/Inquiry"
        '
        'mnBrainAnalysis
        '
        Me.mnBrainAnalysis.Name = "mnBrainAnalysis"
        Me.mnBrainAnalysis.Size = New System.Drawing.Size(226, 26)
        Me.mnBrainAnalysis.Text = "Analysis"
        '
        'mnDBBrain
        '
        Me.mnDBBrain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBrainAnalysis, Me.mnAdd})
        Me.mnDBBrain.Name = "mnDBBrain"
        Me.mnDBBrain.Size = New System.Drawing.Size(333, 26)
        Me.mnDBBrain.Text = "Brain/Mental Concerns"
        '
        'mnDisAdd
        '
        Me.mnDisAdd.Name = "mnDisAdd"
        Me.mnDisAdd.Size = New System.Drawing.Size(232, 26)
        Me.mnDisAdd.Text = "Add New Entry"
        '
        'mnDisBrowse
        '
        Me.mnDisBrowse.Name = "mnDisBrowse"
        Me.mnDisBrowse.Size = New System.Drawing.Size(232, 26)
        Me.mnDisBrowse.Text = "Browse/Update Entry"
        '
        'mnDisease
        '
        Me.mnDisease.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnDisBrowse, Me.mnDisAdd})
        Me.mnDisease.Name = "mnDisease"
        Me.mnDisease.Size = New System.Drawing.Size(333, 26)
        Me.mnDisease.Text = "Diseases and Medical Conditions"
        '
        'mnDatabases
        '
        Me.mnDatabases.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnDisease, Me.mnDBBrain, Me.mndatabank, Me.mndictionary, Me.mnDBdrugs, Me.mnDBlabs, Me.mnRules, Me.mndbsellist, Me.mnSBpatients})
        Me.mnDatabases.Name = "mnDatabases"
        Me.mnDatabases.Size = New System.Drawing.Size(92, 26)
        Me.mnDatabases.Text = "Databases"
        '
        'mnDocs
        '
        Me.mnDocs.Name = "mnDocs"
        Me.mnDocs.Size = New System.Drawing.Size(264, 26)
        Me.mnDocs.Text = "Documentation"
        '
        'mhhowto
        '
        Me.mhhowto.Name = "mhhowto"
        Me.mhhowto.Size = New System.Drawing.Size(264, 26)
        Me.mhhowto.Text = "How to Order"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(29, 53)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(65, 26)
        Me.Button5.TabIndex = 105
        Me.Button5.Text = "Home"
        Me.ToolTip1.SetToolTip(Me.Button5, "You may also need to clear browser cache ")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(102, 58)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 16)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "URL"
        '
        'mnHelp
        '
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMedicalDiagnosisToolStripMenuItem, Me.AboutTheBrowserToolStripMenuItem, Me.mnDocs, Me.mhhowto, Me.CopyrightToolStripMenuItem, Me.LastActivationCodeDateToolStripMenuItem})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(164, 26)
        Me.mnHelp.Text = "Help/Documentation"
        '
        'AboutMedicalDiagnosisToolStripMenuItem
        '
        Me.AboutMedicalDiagnosisToolStripMenuItem.Name = "AboutMedicalDiagnosisToolStripMenuItem"
        Me.AboutMedicalDiagnosisToolStripMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.AboutMedicalDiagnosisToolStripMenuItem.Text = "About Medical Diagnosis"
        '
        'AboutTheBrowserToolStripMenuItem
        '
        Me.AboutTheBrowserToolStripMenuItem.Name = "AboutTheBrowserToolStripMenuItem"
        Me.AboutTheBrowserToolStripMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.AboutTheBrowserToolStripMenuItem.Text = "About the Browser"
        '
        'CopyrightToolStripMenuItem
        '
        Me.CopyrightToolStripMenuItem.Name = "CopyrightToolStripMenuItem"
        Me.CopyrightToolStripMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.CopyrightToolStripMenuItem.Text = "Copyright"
        '
        'LastActivationCodeDateToolStripMenuItem
        '
        Me.LastActivationCodeDateToolStripMenuItem.Name = "LastActivationCodeDateToolStripMenuItem"
        Me.LastActivationCodeDateToolStripMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.LastActivationCodeDateToolStripMenuItem.Text = "Last Activation Code Date"
        '
        'SearchToolStripMenuItem1
        '
        Me.SearchToolStripMenuItem1.Name = "SearchToolStripMenuItem1"
        Me.SearchToolStripMenuItem1.Size = New System.Drawing.Size(184, 26)
        Me.SearchToolStripMenuItem1.Text = "Search"
        '
        'FunctionsToolStripMenuItem
        '
        Me.FunctionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchToolStripMenuItem1, Me.ConversationsToolStripMenuItem})
        Me.FunctionsToolStripMenuItem.Name = "FunctionsToolStripMenuItem"
        Me.FunctionsToolStripMenuItem.Size = New System.Drawing.Size(85, 26)
        Me.FunctionsToolStripMenuItem.Text = "Functions"
        '
        'ConversationsToolStripMenuItem
        '
        Me.ConversationsToolStripMenuItem.Name = "ConversationsToolStripMenuItem"
        Me.ConversationsToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.ConversationsToolStripMenuItem.Text = "Conversations"
        '
        'MainMenuForm1
        '
        Me.MainMenuForm1.AllowDrop = True
        Me.MainMenuForm1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenuForm1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.mnAnalysis, Me.mnDatabases, Me.FunctionsToolStripMenuItem, Me.mnHelp})
        Me.MainMenuForm1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuForm1.Name = "MainMenuForm1"
        Me.MainMenuForm1.Size = New System.Drawing.Size(1468, 30)
        Me.MainMenuForm1.TabIndex = 83
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackF3ToolStripMenuItem, Me.mnClearLisa, Me.mnHelpMsgs, Me.mnDelMatrix, Me.ClearBrowsetrCacheToolStripMenuItem, Me.DownloadDatabasesFilesToolStripMenuItem, Me.CreateBackupOfDatabasesToolStripMenuItem, Me.ChnageSpellingInAllEntriesToolStripMenuItem, Me.mnExit})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(69, 26)
        Me.mnProject.Text = "Project"
        '
        'BackF3ToolStripMenuItem
        '
        Me.BackF3ToolStripMenuItem.Name = "BackF3ToolStripMenuItem"
        Me.BackF3ToolStripMenuItem.Size = New System.Drawing.Size(434, 26)
        Me.BackF3ToolStripMenuItem.Text = "<--- back (F3) when entry from disease else nothing"
        '
        'mnClearLisa
        '
        Me.mnClearLisa.Name = "mnClearLisa"
        Me.mnClearLisa.Size = New System.Drawing.Size(434, 26)
        Me.mnClearLisa.Text = "Clear EVVINIA Memory"
        '
        'mnHelpMsgs
        '
        Me.mnHelpMsgs.Name = "mnHelpMsgs"
        Me.mnHelpMsgs.Size = New System.Drawing.Size(434, 26)
        Me.mnHelpMsgs.Text = "Help Messages"
        '
        'mnDelMatrix
        '
        Me.mnDelMatrix.Name = "mnDelMatrix"
        Me.mnDelMatrix.Size = New System.Drawing.Size(434, 26)
        Me.mnDelMatrix.Text = "Delete Compilation Matrix"
        '
        'ClearBrowsetrCacheToolStripMenuItem
        '
        Me.ClearBrowsetrCacheToolStripMenuItem.Name = "ClearBrowsetrCacheToolStripMenuItem"
        Me.ClearBrowsetrCacheToolStripMenuItem.Size = New System.Drawing.Size(434, 26)
        Me.ClearBrowsetrCacheToolStripMenuItem.Text = "Clear Browser Cache"
        '
        'DownloadDatabasesFilesToolStripMenuItem
        '
        Me.DownloadDatabasesFilesToolStripMenuItem.Name = "DownloadDatabasesFilesToolStripMenuItem"
        Me.DownloadDatabasesFilesToolStripMenuItem.Size = New System.Drawing.Size(434, 26)
        Me.DownloadDatabasesFilesToolStripMenuItem.Text = "Download Databases/Files"
        '
        'CreateBackupOfDatabasesToolStripMenuItem
        '
        Me.CreateBackupOfDatabasesToolStripMenuItem.Name = "CreateBackupOfDatabasesToolStripMenuItem"
        Me.CreateBackupOfDatabasesToolStripMenuItem.Size = New System.Drawing.Size(434, 26)
        Me.CreateBackupOfDatabasesToolStripMenuItem.Text = "Create Backup of Databases"
        '
        'ChnageSpellingInAllEntriesToolStripMenuItem
        '
        Me.ChnageSpellingInAllEntriesToolStripMenuItem.Name = "ChnageSpellingInAllEntriesToolStripMenuItem"
        Me.ChnageSpellingInAllEntriesToolStripMenuItem.Size = New System.Drawing.Size(434, 26)
        Me.ChnageSpellingInAllEntriesToolStripMenuItem.Text = "Change spelling in all entries"
        Me.ChnageSpellingInAllEntriesToolStripMenuItem.Visible = False
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(434, 26)
        Me.mnExit.Text = "Exit"
        '
        'Timer1
        '
        Me.Timer1.Interval = 100000
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(144, 52)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(485, 22)
        Me.TextBox1.TabIndex = 101
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(43, 119)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(624, 256)
        Me.WebBrowser1.TabIndex = 102
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 24
        Me.ListBox2.Location = New System.Drawing.Point(35, 119)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(559, 292)
        Me.ListBox2.TabIndex = 103
        Me.ListBox2.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1280, 41)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(152, 31)
        Me.Button4.TabIndex = 104
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 20
        '
        'StartupForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1468, 796)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.labelnotconnected)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.licenseactive)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.compname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MainMenuForm1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMenuForm1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "StartupForm"
        Me.Text = "EVVINIA-Doctor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenuForm1.ResumeLayout(False)
        Me.MainMenuForm1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents labelnotconnected As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents licenseactive As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents compname As System.Windows.Forms.TextBox
    Friend WithEvents Analysis1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnAnalysis As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnHist As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnSim As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnStats As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaboratoryAnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SymptomFinderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RashesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mndbsellist As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnRules As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDBlabs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnSBpatients As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDBdrugs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mndictionary As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mndatabank As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnAdd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnBrainAnalysis As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDBBrain As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDisAdd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDisBrowse As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDisease As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDatabases As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDocs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mhhowto As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents mnHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FunctionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenuForm1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnProject As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnClearLisa As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnHelpMsgs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnDelMatrix As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConversationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutTheBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents AboutMedicalDiagnosisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsingSymptomGourpsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackF3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CopyrightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadDatabasesFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrainAnalysisUsingOnlyIRCsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastActivationCodeDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearBrowsetrCacheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CreateBackupOfDatabasesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChnageSpellingInAllEntriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
