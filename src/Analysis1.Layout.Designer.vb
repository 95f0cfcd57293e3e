Partial Class Analysis1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Analysis1))
        Me.Textabovelist = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.requiredmatches = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.text3 = New System.Windows.Forms.Label()
        Me.text5 = New System.Windows.Forms.Label()
        Me.text7 = New System.Windows.Forms.Label()
        Me.text12 = New System.Windows.Forms.Label()
        Me.text15 = New System.Windows.Forms.Label()
        Me.xyz = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCopyInquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPasteInquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mline1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnClearLisa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnprintit = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatientRecordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DismissPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraceOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraceOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowTraceResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitFlag = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSearchList = New System.Windows.Forms.ToolStripMenuItem()
        Me.text18 = New System.Windows.Forms.Label()
        Me.mhfkeys = New System.Windows.Forms.ToolStripMenuItem()
        Me.hfirstime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExplain = New System.Windows.Forms.ToolStripMenuItem()
        Me.hdocs = New System.Windows.Forms.ToolStripMenuItem()
        Me.instructions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Analysis1OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Analysis1PrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProbabilityCalculationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SignificanceOfProbability100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowToSelectSymptomssignsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnNotReject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnopsignoreextrare = New System.Windows.Forms.ToolStripMenuItem()
        Me.text19 = New System.Windows.Forms.Label()
        Me.text16 = New System.Windows.Forms.Label()
        Me.Text13 = New System.Windows.Forms.Label()
        Me.text8 = New System.Windows.Forms.Label()
        Me.text4 = New System.Windows.Forms.Label()
        Me.text20 = New System.Windows.Forms.Label()
        Me.text17 = New System.Windows.Forms.Label()
        Me.text14 = New System.Windows.Forms.Label()
        Me.text11 = New System.Windows.Forms.Label()
        Me.text10 = New System.Windows.Forms.Label()
        Me.text9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2hg = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.labcauses = New System.Windows.Forms.PictureBox()
        Me.labdiagnosis3 = New System.Windows.Forms.PictureBox()
        Me.labcauses3 = New System.Windows.Forms.PictureBox()
        Me.labincidence3 = New System.Windows.Forms.PictureBox()
        Me.labmatches2 = New System.Windows.Forms.PictureBox()
        Me.labincidence2 = New System.Windows.Forms.PictureBox()
        Me.labmatches = New System.Windows.Forms.PictureBox()
        Me.labcauses2 = New System.Windows.Forms.PictureBox()
        Me.labdiagnosis2 = New System.Windows.Forms.PictureBox()
        Me.labincidence = New System.Windows.Forms.PictureBox()
        Me.labdiagnosis = New System.Windows.Forms.PictureBox()
        Me.labpattern2 = New System.Windows.Forms.PictureBox()
        Me.labpattern = New System.Windows.Forms.PictureBox()
        Me.labdetails2 = New System.Windows.Forms.PictureBox()
        Me.labdetails = New System.Windows.Forms.PictureBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Text22 = New System.Windows.Forms.TextBox()
        Me.labages = New System.Windows.Forms.Label()
        Me.entryname = New System.Windows.Forms.Label()
        Me.Text21 = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Check6 = New System.Windows.Forms.CheckBox()
        Me.Check5 = New System.Windows.Forms.CheckBox()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check9 = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.text6 = New System.Windows.Forms.Label()
        Me.IRCviewshow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCarHits = New System.Windows.Forms.ToolStripMenuItem()
        Me.F1DecOps = New System.Windows.Forms.ToolStripMenuItem()
        Me.IgnoreSingleMatchesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.vac1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.useuserrules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAskInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnShowInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllowInquiryClarificationQuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnoptline2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSortByMatches = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnStandard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnreloadsellist = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnViews = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomSignAssociationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebBrowserFullViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebBrowserHalfViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideWebBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnCritical = New System.Windows.Forms.ToolStripMenuItem()
        Me.hcritadult = New System.Windows.Forms.ToolStripMenuItem()
        Me.hcritchild = New System.Windows.Forms.ToolStripMenuItem()
        Me.hcritelder = New System.Windows.Forms.ToolStripMenuItem()
        Me.critpreg = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostCommonDiagnosisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HypertensionhighBloodPressureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HyperlipidemiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiabetesbloodGlucoseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackPainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnxietyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HypothyroidismToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentlyReturnedFromToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypicalCancerSpreadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BladderCancerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BreastCancerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProstateCancerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UterusCancerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomsOfBladderCancerSpreadingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomsOfCancerSpreadingToBonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomsOfCancerSpreadingToBrainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomsOfCancerSpreadingToKidneyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomsOfCancerSpreadingToLiverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomsOfCancerSpreadingToLungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymptomsOfCancerSpreadingToPancreasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.List6 = New System.Windows.Forms.ListBox()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.List5 = New System.Windows.Forms.ListBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.countrytext = New System.Windows.Forms.TextBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.List4 = New System.Windows.Forms.CheckedListBox()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.label50c = New System.Windows.Forms.PictureBox()
        Me.label21 = New System.Windows.Forms.PictureBox()
        Me.label25 = New System.Windows.Forms.PictureBox()
        Me.label23 = New System.Windows.Forms.PictureBox()
        Me.label50 = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.historytextbox = New System.Windows.Forms.TextBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.List7 = New System.Windows.Forms.ListBox()
        Me.label21b = New System.Windows.Forms.PictureBox()
        Me.label23c = New System.Windows.Forms.PictureBox()
        Me.label50b = New System.Windows.Forms.PictureBox()
        Me.label23b = New System.Windows.Forms.PictureBox()
        Me.label18b = New System.Windows.Forms.PictureBox()
        Me.label25b = New System.Windows.Forms.PictureBox()
        Me.label18 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.LabURL1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.patrealage = New System.Windows.Forms.TextBox()
        Me.highlevelpattern = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.analyze = New System.Windows.Forms.Label()
        Me.Picture3 = New System.Windows.Forms.PictureBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.medicationsbox = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame5.SuspendLayout()
        CType(Me.labcauses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdiagnosis3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labcauses3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labmatches2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labmatches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labcauses2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdiagnosis2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdiagnosis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labpattern2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labpattern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdetails2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        CType(Me.label50c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label50, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        CType(Me.label21b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label23c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label50b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label23b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label18b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label25b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Textabovelist
        '
        Me.Textabovelist.Location = New System.Drawing.Point(398, 222)
        Me.Textabovelist.Margin = New System.Windows.Forms.Padding(4)
        Me.Textabovelist.Name = "Textabovelist"
        Me.Textabovelist.Size = New System.Drawing.Size(499, 22)
        Me.Textabovelist.TabIndex = 61
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(284, 223)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Esp Relevant"
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.SystemColors.Window
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Location = New System.Drawing.Point(473, 162)
        Me.Combo2.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(255, 24)
        Me.Combo2.Sorted = True
        Me.Combo2.TabIndex = 56
        '
        'Combo4
        '
        Me.Combo4.BackColor = System.Drawing.SystemColors.Window
        Me.Combo4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo4.Location = New System.Drawing.Point(487, 191)
        Me.Combo4.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo4.Size = New System.Drawing.Size(255, 24)
        Me.Combo4.Sorted = True
        Me.Combo4.TabIndex = 55
        '
        'requiredmatches
        '
        Me.requiredmatches.AcceptsReturn = True
        Me.requiredmatches.BackColor = System.Drawing.SystemColors.Window
        Me.requiredmatches.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.requiredmatches.ForeColor = System.Drawing.SystemColors.WindowText
        Me.requiredmatches.Location = New System.Drawing.Point(370, 187)
        Me.requiredmatches.Margin = New System.Windows.Forms.Padding(4)
        Me.requiredmatches.MaxLength = 0
        Me.requiredmatches.Name = "requiredmatches"
        Me.requiredmatches.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.requiredmatches.Size = New System.Drawing.Size(32, 22)
        Me.requiredmatches.TabIndex = 53
        Me.requiredmatches.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(395, 164)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(65, 21)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = "Category"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(411, 194)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(76, 21)
        Me.Label28.TabIndex = 57
        Me.Label28.Text = "Required"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(279, 190)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(93, 23)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "Minimum P()"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(279, 149)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(44, 21)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Age"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(492, 21)
        Me.Label1.TabIndex = 229
        Me.Label1.Text = "(click Disease or Condition above to view details)"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label45.Location = New System.Drawing.Point(267, 446)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(193, 20)
        Me.Label45.TabIndex = 225
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label44.Location = New System.Drawing.Point(96, 446)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(171, 20)
        Me.Label44.TabIndex = 224
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label42.Location = New System.Drawing.Point(11, 446)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(86, 20)
        Me.Label42.TabIndex = 223
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Window
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label41.Location = New System.Drawing.Point(267, 426)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(193, 20)
        Me.Label41.TabIndex = 222
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Window
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label40.Location = New System.Drawing.Point(96, 426)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(171, 20)
        Me.Label40.TabIndex = 221
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.White
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label39.Location = New System.Drawing.Point(11, 426)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(86, 20)
        Me.Label39.TabIndex = 220
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(267, 406)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(193, 20)
        Me.Label14.TabIndex = 219
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(96, 406)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(171, 20)
        Me.Label13.TabIndex = 218
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(11, 406)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(86, 20)
        Me.Label12.TabIndex = 217
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(267, 386)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(193, 20)
        Me.Label11.TabIndex = 216
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Window
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(96, 386)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(171, 20)
        Me.Label9.TabIndex = 215
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(11, 386)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(86, 20)
        Me.Label8.TabIndex = 214
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'text3
        '
        Me.text3.BackColor = System.Drawing.SystemColors.Window
        Me.text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text3.Cursor = System.Windows.Forms.Cursors.Default
        Me.text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text3.Location = New System.Drawing.Point(11, 268)
        Me.text3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text3.Name = "text3"
        Me.text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text3.Size = New System.Drawing.Size(86, 20)
        Me.text3.TabIndex = 202
        Me.text3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'text5
        '
        Me.text5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.text5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text5.Cursor = System.Windows.Forms.Cursors.Default
        Me.text5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text5.Location = New System.Drawing.Point(11, 288)
        Me.text5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text5.Name = "text5"
        Me.text5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text5.Size = New System.Drawing.Size(86, 20)
        Me.text5.TabIndex = 213
        Me.text5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'text7
        '
        Me.text7.BackColor = System.Drawing.SystemColors.Window
        Me.text7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text7.Cursor = System.Windows.Forms.Cursors.Default
        Me.text7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text7.Location = New System.Drawing.Point(11, 308)
        Me.text7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text7.Name = "text7"
        Me.text7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text7.Size = New System.Drawing.Size(86, 20)
        Me.text7.TabIndex = 212
        Me.text7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'text12
        '
        Me.text12.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.text12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text12.Cursor = System.Windows.Forms.Cursors.Default
        Me.text12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text12.Location = New System.Drawing.Point(11, 327)
        Me.text12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text12.Name = "text12"
        Me.text12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text12.Size = New System.Drawing.Size(86, 20)
        Me.text12.TabIndex = 211
        Me.text12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'text15
        '
        Me.text15.BackColor = System.Drawing.SystemColors.Window
        Me.text15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text15.Cursor = System.Windows.Forms.Cursors.Default
        Me.text15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text15.Location = New System.Drawing.Point(11, 347)
        Me.text15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text15.Name = "text15"
        Me.text15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text15.Size = New System.Drawing.Size(86, 20)
        Me.text15.TabIndex = 210
        Me.text15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'xyz
        '
        Me.xyz.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBack, Me.mnOpen, Me.mnCopyInquiry, Me.mnPasteInquiry, Me.mline1, Me.mnClearLisa, Me.mnprintit, Me.PatientRecordsToolStripMenuItem, Me.PrintToolStripMenuItem, Me.TraceToolStripMenuItem, Me.ExitFlag})
        Me.xyz.Name = "xyz"
        Me.xyz.Size = New System.Drawing.Size(69, 24)
        Me.xyz.Text = "Project"
        '
        'mnBack
        '
        Me.mnBack.Name = "mnBack"
        Me.mnBack.Size = New System.Drawing.Size(340, 26)
        Me.mnBack.Text = "<--- back (F3)"
        '
        'mnOpen
        '
        Me.mnOpen.Name = "mnOpen"
        Me.mnOpen.Size = New System.Drawing.Size(340, 26)
        Me.mnOpen.Text = "Open/Save/Save As"
        '
        'mnCopyInquiry
        '
        Me.mnCopyInquiry.Name = "mnCopyInquiry"
        Me.mnCopyInquiry.Size = New System.Drawing.Size(340, 26)
        Me.mnCopyInquiry.Text = "Copy/Save Inquiry to Worksheet (F11)"
        '
        'mnPasteInquiry
        '
        Me.mnPasteInquiry.Name = "mnPasteInquiry"
        Me.mnPasteInquiry.Size = New System.Drawing.Size(340, 26)
        Me.mnPasteInquiry.Text = "Paste Inquiry from Worksheet (F12)"
        '
        'mline1
        '
        Me.mline1.Name = "mline1"
        Me.mline1.Size = New System.Drawing.Size(340, 26)
        Me.mline1.Text = "Delete Compilation Matrix"
        '
        'mnClearLisa
        '
        Me.mnClearLisa.Name = "mnClearLisa"
        Me.mnClearLisa.Size = New System.Drawing.Size(340, 26)
        Me.mnClearLisa.Text = "Clear EVVINIA Memory"
        '
        'mnprintit
        '
        Me.mnprintit.Name = "mnprintit"
        Me.mnprintit.Size = New System.Drawing.Size(340, 26)
        Me.mnprintit.Text = "Write to File"
        '
        'PatientRecordsToolStripMenuItem
        '
        Me.PatientRecordsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ReloadToolStripMenuItem})
        Me.PatientRecordsToolStripMenuItem.Name = "PatientRecordsToolStripMenuItem"
        Me.PatientRecordsToolStripMenuItem.Size = New System.Drawing.Size(340, 26)
        Me.PatientRecordsToolStripMenuItem.Text = "Patient Records"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(302, 26)
        Me.SaveToolStripMenuItem.Text = "Save snapshot as patient record"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(302, 26)
        Me.DeleteToolStripMenuItem.Text = "Remove record"
        '
        'ReloadToolStripMenuItem
        '
        Me.ReloadToolStripMenuItem.Name = "ReloadToolStripMenuItem"
        Me.ReloadToolStripMenuItem.Size = New System.Drawing.Size(302, 26)
        Me.ReloadToolStripMenuItem.Text = "Reload records"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewToolStripMenuItem, Me.DismissPreviewToolStripMenuItem, Me.PrintPreviewToolStripMenuItem})
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(340, 26)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Size = New System.Drawing.Size(247, 26)
        Me.PreviewToolStripMenuItem.Text = "Preview"
        '
        'DismissPreviewToolStripMenuItem
        '
        Me.DismissPreviewToolStripMenuItem.Name = "DismissPreviewToolStripMenuItem"
        Me.DismissPreviewToolStripMenuItem.Size = New System.Drawing.Size(247, 26)
        Me.DismissPreviewToolStripMenuItem.Text = "Dismiss Preview"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(247, 26)
        Me.PrintPreviewToolStripMenuItem.Text = "Send preview to printer"
        '
        'TraceToolStripMenuItem
        '
        Me.TraceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TraceOnToolStripMenuItem, Me.TraceOffToolStripMenuItem, Me.ShowTraceResultsToolStripMenuItem})
        Me.TraceToolStripMenuItem.Name = "TraceToolStripMenuItem"
        Me.TraceToolStripMenuItem.Size = New System.Drawing.Size(340, 26)
        Me.TraceToolStripMenuItem.Text = "Trace"
        '
        'TraceOnToolStripMenuItem
        '
        Me.TraceOnToolStripMenuItem.Name = "TraceOnToolStripMenuItem"
        Me.TraceOnToolStripMenuItem.Size = New System.Drawing.Size(217, 26)
        Me.TraceOnToolStripMenuItem.Text = "Trace On"
        '
        'TraceOffToolStripMenuItem
        '
        Me.TraceOffToolStripMenuItem.Name = "TraceOffToolStripMenuItem"
        Me.TraceOffToolStripMenuItem.Size = New System.Drawing.Size(217, 26)
        Me.TraceOffToolStripMenuItem.Text = "Trace Off"
        '
        'ShowTraceResultsToolStripMenuItem
        '
        Me.ShowTraceResultsToolStripMenuItem.Name = "ShowTraceResultsToolStripMenuItem"
        Me.ShowTraceResultsToolStripMenuItem.Size = New System.Drawing.Size(217, 26)
        Me.ShowTraceResultsToolStripMenuItem.Text = "Show Trace Results"
        '
        'ExitFlag
        '
        Me.ExitFlag.Name = "ExitFlag"
        Me.ExitFlag.Size = New System.Drawing.Size(340, 26)
        Me.ExitFlag.Text = "Exit"
        '
        'mnSearchList
        '
        Me.mnSearchList.Name = "mnSearchList"
        Me.mnSearchList.Size = New System.Drawing.Size(417, 26)
        Me.mnSearchList.Text = "Search List"
        '
        'text18
        '
        Me.text18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.text18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text18.Cursor = System.Windows.Forms.Cursors.Default
        Me.text18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text18.Location = New System.Drawing.Point(11, 367)
        Me.text18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text18.Name = "text18"
        Me.text18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text18.Size = New System.Drawing.Size(86, 20)
        Me.text18.TabIndex = 209
        Me.text18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mhfkeys
        '
        Me.mhfkeys.Name = "mhfkeys"
        Me.mhfkeys.Size = New System.Drawing.Size(417, 26)
        Me.mhfkeys.Text = "Function Keys"
        '
        'hfirstime
        '
        Me.hfirstime.Name = "hfirstime"
        Me.hfirstime.Size = New System.Drawing.Size(417, 26)
        Me.hfirstime.Text = "Analysis 1 Overview"
        '
        'mnExplain
        '
        Me.mnExplain.Name = "mnExplain"
        Me.mnExplain.Size = New System.Drawing.Size(417, 26)
        Me.mnExplain.Text = "Explain Selected Word/s (in bottom display area)"
        '
        'hdocs
        '
        Me.hdocs.Name = "hdocs"
        Me.hdocs.Size = New System.Drawing.Size(417, 26)
        Me.hdocs.Text = "Documentation"
        '
        'instructions
        '
        Me.instructions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.hdocs, Me.hfirstime, Me.ToolStripMenuItem1, Me.mhfkeys, Me.Analysis1OptionsToolStripMenuItem, Me.mnSearchList, Me.Analysis1PrintingToolStripMenuItem, Me.ProbabilityCalculationsToolStripMenuItem, Me.SignificanceOfProbability100ToolStripMenuItem, Me.mnExplain, Me.HowToSelectSymptomssignsToolStripMenuItem})
        Me.instructions.Name = "instructions"
        Me.instructions.Size = New System.Drawing.Size(55, 24)
        Me.instructions.Text = "Help"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(417, 26)
        Me.ToolStripMenuItem1.Text = "Specific Fields"
        '
        'Analysis1OptionsToolStripMenuItem
        '
        Me.Analysis1OptionsToolStripMenuItem.Name = "Analysis1OptionsToolStripMenuItem"
        Me.Analysis1OptionsToolStripMenuItem.Size = New System.Drawing.Size(417, 26)
        Me.Analysis1OptionsToolStripMenuItem.Text = "Analysis 1 Options"
        '
        'Analysis1PrintingToolStripMenuItem
        '
        Me.Analysis1PrintingToolStripMenuItem.Name = "Analysis1PrintingToolStripMenuItem"
        Me.Analysis1PrintingToolStripMenuItem.Size = New System.Drawing.Size(417, 26)
        Me.Analysis1PrintingToolStripMenuItem.Text = "Analysis 1 Printing"
        '
        'ProbabilityCalculationsToolStripMenuItem
        '
        Me.ProbabilityCalculationsToolStripMenuItem.Name = "ProbabilityCalculationsToolStripMenuItem"
        Me.ProbabilityCalculationsToolStripMenuItem.Size = New System.Drawing.Size(417, 26)
        Me.ProbabilityCalculationsToolStripMenuItem.Text = "Probability Calculations"
        '
        'SignificanceOfProbability100ToolStripMenuItem
        '
        Me.SignificanceOfProbability100ToolStripMenuItem.Name = "SignificanceOfProbability100ToolStripMenuItem"
        Me.SignificanceOfProbability100ToolStripMenuItem.Size = New System.Drawing.Size(417, 26)
        Me.SignificanceOfProbability100ToolStripMenuItem.Text = "Significance of Probability 100"
        '
        'HowToSelectSymptomssignsToolStripMenuItem
        '
        Me.HowToSelectSymptomssignsToolStripMenuItem.Name = "HowToSelectSymptomssignsToolStripMenuItem"
        Me.HowToSelectSymptomssignsToolStripMenuItem.Size = New System.Drawing.Size(417, 26)
        Me.HowToSelectSymptomssignsToolStripMenuItem.Text = "How to select symptoms/signs"
        '
        'mnNotReject
        '
        Me.mnNotReject.Name = "mnNotReject"
        Me.mnNotReject.Size = New System.Drawing.Size(600, 26)
        Me.mnNotReject.Text = "Do Not Reject Any Entry"
        '
        'mnopsignoreextrare
        '
        Me.mnopsignoreextrare.Checked = True
        Me.mnopsignoreextrare.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnopsignoreextrare.Name = "mnopsignoreextrare"
        Me.mnopsignoreextrare.Size = New System.Drawing.Size(600, 26)
        Me.mnopsignoreextrare.Text = "Ignore > 150,000"
        '
        'text19
        '
        Me.text19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.text19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text19.Cursor = System.Windows.Forms.Cursors.Default
        Me.text19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text19.Location = New System.Drawing.Point(96, 367)
        Me.text19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text19.Name = "text19"
        Me.text19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text19.Size = New System.Drawing.Size(171, 20)
        Me.text19.TabIndex = 207
        '
        'text16
        '
        Me.text16.BackColor = System.Drawing.SystemColors.Window
        Me.text16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text16.Cursor = System.Windows.Forms.Cursors.Default
        Me.text16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text16.Location = New System.Drawing.Point(96, 347)
        Me.text16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text16.Name = "text16"
        Me.text16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text16.Size = New System.Drawing.Size(171, 20)
        Me.text16.TabIndex = 206
        '
        'Text13
        '
        Me.Text13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Text13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Text13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text13.Location = New System.Drawing.Point(96, 327)
        Me.Text13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Text13.Name = "Text13"
        Me.Text13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text13.Size = New System.Drawing.Size(171, 20)
        Me.Text13.TabIndex = 205
        '
        'text8
        '
        Me.text8.BackColor = System.Drawing.SystemColors.Window
        Me.text8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text8.Cursor = System.Windows.Forms.Cursors.Default
        Me.text8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text8.Location = New System.Drawing.Point(96, 308)
        Me.text8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text8.Name = "text8"
        Me.text8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text8.Size = New System.Drawing.Size(171, 20)
        Me.text8.TabIndex = 204
        '
        'text4
        '
        Me.text4.BackColor = System.Drawing.SystemColors.Window
        Me.text4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text4.Cursor = System.Windows.Forms.Cursors.Default
        Me.text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text4.Location = New System.Drawing.Point(96, 268)
        Me.text4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text4.Name = "text4"
        Me.text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text4.Size = New System.Drawing.Size(171, 20)
        Me.text4.TabIndex = 201
        '
        'text20
        '
        Me.text20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.text20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text20.Cursor = System.Windows.Forms.Cursors.Default
        Me.text20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text20.Location = New System.Drawing.Point(267, 367)
        Me.text20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text20.Name = "text20"
        Me.text20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text20.Size = New System.Drawing.Size(193, 20)
        Me.text20.TabIndex = 200
        '
        'text17
        '
        Me.text17.BackColor = System.Drawing.SystemColors.Window
        Me.text17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text17.Cursor = System.Windows.Forms.Cursors.Default
        Me.text17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text17.Location = New System.Drawing.Point(267, 347)
        Me.text17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text17.Name = "text17"
        Me.text17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text17.Size = New System.Drawing.Size(193, 20)
        Me.text17.TabIndex = 199
        '
        'text14
        '
        Me.text14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.text14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text14.Cursor = System.Windows.Forms.Cursors.Default
        Me.text14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text14.Location = New System.Drawing.Point(267, 327)
        Me.text14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text14.Name = "text14"
        Me.text14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text14.Size = New System.Drawing.Size(193, 20)
        Me.text14.TabIndex = 198
        '
        'text11
        '
        Me.text11.BackColor = System.Drawing.SystemColors.Window
        Me.text11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text11.Cursor = System.Windows.Forms.Cursors.Default
        Me.text11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text11.Location = New System.Drawing.Point(267, 308)
        Me.text11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text11.Name = "text11"
        Me.text11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text11.Size = New System.Drawing.Size(193, 20)
        Me.text11.TabIndex = 197
        '
        'text10
        '
        Me.text10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.text10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text10.Cursor = System.Windows.Forms.Cursors.Default
        Me.text10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text10.Location = New System.Drawing.Point(267, 288)
        Me.text10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text10.Name = "text10"
        Me.text10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text10.Size = New System.Drawing.Size(193, 20)
        Me.text10.TabIndex = 196
        '
        'text9
        '
        Me.text9.BackColor = System.Drawing.Color.White
        Me.text9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text9.Cursor = System.Windows.Forms.Cursors.Default
        Me.text9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text9.Location = New System.Drawing.Point(267, 268)
        Me.text9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text9.Name = "text9"
        Me.text9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text9.Size = New System.Drawing.Size(193, 20)
        Me.text9.TabIndex = 195
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(267, 249)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(225, 21)
        Me.Label6.TabIndex = 194
        Me.Label6.Text = "Disease or Condition"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(11, 249)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(204, 21)
        Me.Label5.TabIndex = 193
        Me.Label5.Text = "Probability P() and Pattern"
        '
        'Label2hg
        '
        Me.Label2hg.BackColor = System.Drawing.SystemColors.Control
        Me.Label2hg.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2hg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2hg.Location = New System.Drawing.Point(21, 52)
        Me.Label2hg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2hg.Name = "Label2hg"
        Me.Label2hg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2hg.Size = New System.Drawing.Size(64, 31)
        Me.Label2hg.TabIndex = 192
        Me.Label2hg.Text = "Inquiry"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.White
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(97, 52)
        Me.Text1.Margin = New System.Windows.Forms.Padding(4)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(585, 51)
        Me.Text1.TabIndex = 191
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(11, 111)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(129, 21)
        Me.Label4.TabIndex = 236
        Me.Label4.Text = "Country/Regions"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.RichTextBox1)
        Me.Frame5.Controls.Add(Me.WebBrowser1)
        Me.Frame5.Controls.Add(Me.labcauses)
        Me.Frame5.Controls.Add(Me.labdiagnosis3)
        Me.Frame5.Controls.Add(Me.labcauses3)
        Me.Frame5.Controls.Add(Me.labincidence3)
        Me.Frame5.Controls.Add(Me.labmatches2)
        Me.Frame5.Controls.Add(Me.Label1)
        Me.Frame5.Controls.Add(Me.labincidence2)
        Me.Frame5.Controls.Add(Me.labmatches)
        Me.Frame5.Controls.Add(Me.labcauses2)
        Me.Frame5.Controls.Add(Me.labdiagnosis2)
        Me.Frame5.Controls.Add(Me.labincidence)
        Me.Frame5.Controls.Add(Me.labdiagnosis)
        Me.Frame5.Controls.Add(Me.labpattern2)
        Me.Frame5.Controls.Add(Me.labpattern)
        Me.Frame5.Controls.Add(Me.labdetails2)
        Me.Frame5.Controls.Add(Me.labdetails)
        Me.Frame5.Controls.Add(Me.Command3)
        Me.Frame5.Controls.Add(Me.Text22)
        Me.Frame5.Controls.Add(Me.labages)
        Me.Frame5.Controls.Add(Me.entryname)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(11, 509)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(1016, 257)
        Me.Frame5.TabIndex = 238
        Me.Frame5.TabStop = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(31, 106)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(197, 111)
        Me.RichTextBox1.TabIndex = 265
        Me.RichTextBox1.Text = "This is" & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "a test" & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "of printing"
        Me.RichTextBox1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(875, 68)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(137, 82)
        Me.WebBrowser1.TabIndex = 125
        Me.WebBrowser1.Visible = False
        '
        'labcauses
        '
        Me.labcauses.BackColor = System.Drawing.SystemColors.Control
        Me.labcauses.Cursor = System.Windows.Forms.Cursors.Default
        Me.labcauses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labcauses.Image = CType(resources.GetObject("labcauses.Image"), System.Drawing.Image)
        Me.labcauses.Location = New System.Drawing.Point(395, 49)
        Me.labcauses.Margin = New System.Windows.Forms.Padding(4)
        Me.labcauses.Name = "labcauses"
        Me.labcauses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labcauses.Size = New System.Drawing.Size(128, 49)
        Me.labcauses.TabIndex = 123
        Me.labcauses.TabStop = False
        '
        'labdiagnosis3
        '
        Me.labdiagnosis3.BackColor = System.Drawing.SystemColors.Control
        Me.labdiagnosis3.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdiagnosis3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdiagnosis3.Image = CType(resources.GetObject("labdiagnosis3.Image"), System.Drawing.Image)
        Me.labdiagnosis3.Location = New System.Drawing.Point(896, 207)
        Me.labdiagnosis3.Margin = New System.Windows.Forms.Padding(4)
        Me.labdiagnosis3.Name = "labdiagnosis3"
        Me.labdiagnosis3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdiagnosis3.Size = New System.Drawing.Size(128, 49)
        Me.labdiagnosis3.TabIndex = 109
        Me.labdiagnosis3.TabStop = False
        Me.labdiagnosis3.Visible = False
        '
        'labcauses3
        '
        Me.labcauses3.BackColor = System.Drawing.SystemColors.Control
        Me.labcauses3.Cursor = System.Windows.Forms.Cursors.Default
        Me.labcauses3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labcauses3.Image = CType(resources.GetObject("labcauses3.Image"), System.Drawing.Image)
        Me.labcauses3.Location = New System.Drawing.Point(715, 207)
        Me.labcauses3.Margin = New System.Windows.Forms.Padding(4)
        Me.labcauses3.Name = "labcauses3"
        Me.labcauses3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labcauses3.Size = New System.Drawing.Size(128, 49)
        Me.labcauses3.TabIndex = 108
        Me.labcauses3.TabStop = False
        Me.labcauses3.Visible = False
        '
        'labincidence3
        '
        Me.labincidence3.BackColor = System.Drawing.SystemColors.Control
        Me.labincidence3.Cursor = System.Windows.Forms.Cursors.Default
        Me.labincidence3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labincidence3.Image = CType(resources.GetObject("labincidence3.Image"), System.Drawing.Image)
        Me.labincidence3.Location = New System.Drawing.Point(555, 207)
        Me.labincidence3.Margin = New System.Windows.Forms.Padding(4)
        Me.labincidence3.Name = "labincidence3"
        Me.labincidence3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labincidence3.Size = New System.Drawing.Size(128, 49)
        Me.labincidence3.TabIndex = 107
        Me.labincidence3.TabStop = False
        Me.labincidence3.Visible = False
        '
        'labmatches2
        '
        Me.labmatches2.BackColor = System.Drawing.SystemColors.Control
        Me.labmatches2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labmatches2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labmatches2.Image = CType(resources.GetObject("labmatches2.Image"), System.Drawing.Image)
        Me.labmatches2.Location = New System.Drawing.Point(885, 158)
        Me.labmatches2.Margin = New System.Windows.Forms.Padding(4)
        Me.labmatches2.Name = "labmatches2"
        Me.labmatches2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labmatches2.Size = New System.Drawing.Size(128, 50)
        Me.labmatches2.TabIndex = 106
        Me.labmatches2.TabStop = False
        Me.labmatches2.Visible = False
        '
        'labincidence2
        '
        Me.labincidence2.BackColor = System.Drawing.SystemColors.Control
        Me.labincidence2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labincidence2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labincidence2.Image = CType(resources.GetObject("labincidence2.Image"), System.Drawing.Image)
        Me.labincidence2.Location = New System.Drawing.Point(363, 158)
        Me.labincidence2.Margin = New System.Windows.Forms.Padding(4)
        Me.labincidence2.Name = "labincidence2"
        Me.labincidence2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labincidence2.Size = New System.Drawing.Size(128, 50)
        Me.labincidence2.TabIndex = 105
        Me.labincidence2.TabStop = False
        Me.labincidence2.Visible = False
        '
        'labmatches
        '
        Me.labmatches.BackColor = System.Drawing.SystemColors.Control
        Me.labmatches.Cursor = System.Windows.Forms.Cursors.Default
        Me.labmatches.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labmatches.Image = CType(resources.GetObject("labmatches.Image"), System.Drawing.Image)
        Me.labmatches.Location = New System.Drawing.Point(651, 49)
        Me.labmatches.Margin = New System.Windows.Forms.Padding(4)
        Me.labmatches.Name = "labmatches"
        Me.labmatches.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labmatches.Size = New System.Drawing.Size(128, 49)
        Me.labmatches.TabIndex = 104
        Me.labmatches.TabStop = False
        '
        'labcauses2
        '
        Me.labcauses2.BackColor = System.Drawing.SystemColors.Control
        Me.labcauses2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labcauses2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labcauses2.Image = CType(resources.GetObject("labcauses2.Image"), System.Drawing.Image)
        Me.labcauses2.Location = New System.Drawing.Point(192, 158)
        Me.labcauses2.Margin = New System.Windows.Forms.Padding(4)
        Me.labcauses2.Name = "labcauses2"
        Me.labcauses2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labcauses2.Size = New System.Drawing.Size(128, 50)
        Me.labcauses2.TabIndex = 103
        Me.labcauses2.TabStop = False
        Me.labcauses2.Visible = False
        '
        'labdiagnosis2
        '
        Me.labdiagnosis2.BackColor = System.Drawing.SystemColors.Control
        Me.labdiagnosis2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdiagnosis2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdiagnosis2.Image = CType(resources.GetObject("labdiagnosis2.Image"), System.Drawing.Image)
        Me.labdiagnosis2.Location = New System.Drawing.Point(11, 158)
        Me.labdiagnosis2.Margin = New System.Windows.Forms.Padding(4)
        Me.labdiagnosis2.Name = "labdiagnosis2"
        Me.labdiagnosis2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdiagnosis2.Size = New System.Drawing.Size(128, 50)
        Me.labdiagnosis2.TabIndex = 102
        Me.labdiagnosis2.TabStop = False
        Me.labdiagnosis2.Visible = False
        '
        'labincidence
        '
        Me.labincidence.BackColor = System.Drawing.SystemColors.Control
        Me.labincidence.Cursor = System.Windows.Forms.Cursors.Default
        Me.labincidence.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labincidence.Image = CType(resources.GetObject("labincidence.Image"), System.Drawing.Image)
        Me.labincidence.Location = New System.Drawing.Point(523, 49)
        Me.labincidence.Margin = New System.Windows.Forms.Padding(4)
        Me.labincidence.Name = "labincidence"
        Me.labincidence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labincidence.Size = New System.Drawing.Size(128, 49)
        Me.labincidence.TabIndex = 101
        Me.labincidence.TabStop = False
        '
        'labdiagnosis
        '
        Me.labdiagnosis.BackColor = System.Drawing.SystemColors.Control
        Me.labdiagnosis.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdiagnosis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdiagnosis.Image = CType(resources.GetObject("labdiagnosis.Image"), System.Drawing.Image)
        Me.labdiagnosis.Location = New System.Drawing.Point(267, 49)
        Me.labdiagnosis.Margin = New System.Windows.Forms.Padding(4)
        Me.labdiagnosis.Name = "labdiagnosis"
        Me.labdiagnosis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdiagnosis.Size = New System.Drawing.Size(128, 49)
        Me.labdiagnosis.TabIndex = 100
        Me.labdiagnosis.TabStop = False
        '
        'labpattern2
        '
        Me.labpattern2.BackColor = System.Drawing.SystemColors.Control
        Me.labpattern2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labpattern2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labpattern2.Image = CType(resources.GetObject("labpattern2.Image"), System.Drawing.Image)
        Me.labpattern2.Location = New System.Drawing.Point(715, 148)
        Me.labpattern2.Margin = New System.Windows.Forms.Padding(4)
        Me.labpattern2.Name = "labpattern2"
        Me.labpattern2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labpattern2.Size = New System.Drawing.Size(128, 50)
        Me.labpattern2.TabIndex = 99
        Me.labpattern2.TabStop = False
        Me.labpattern2.Visible = False
        '
        'labpattern
        '
        Me.labpattern.BackColor = System.Drawing.SystemColors.Control
        Me.labpattern.Cursor = System.Windows.Forms.Cursors.Default
        Me.labpattern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labpattern.Image = CType(resources.GetObject("labpattern.Image"), System.Drawing.Image)
        Me.labpattern.Location = New System.Drawing.Point(139, 49)
        Me.labpattern.Margin = New System.Windows.Forms.Padding(4)
        Me.labpattern.Name = "labpattern"
        Me.labpattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labpattern.Size = New System.Drawing.Size(128, 49)
        Me.labpattern.TabIndex = 98
        Me.labpattern.TabStop = False
        '
        'labdetails2
        '
        Me.labdetails2.BackColor = System.Drawing.SystemColors.Control
        Me.labdetails2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdetails2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdetails2.Image = CType(resources.GetObject("labdetails2.Image"), System.Drawing.Image)
        Me.labdetails2.Location = New System.Drawing.Point(544, 148)
        Me.labdetails2.Margin = New System.Windows.Forms.Padding(4)
        Me.labdetails2.Name = "labdetails2"
        Me.labdetails2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdetails2.Size = New System.Drawing.Size(128, 50)
        Me.labdetails2.TabIndex = 97
        Me.labdetails2.TabStop = False
        Me.labdetails2.Visible = False
        '
        'labdetails
        '
        Me.labdetails.BackColor = System.Drawing.SystemColors.Control
        Me.labdetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdetails.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdetails.Image = CType(resources.GetObject("labdetails.Image"), System.Drawing.Image)
        Me.labdetails.Location = New System.Drawing.Point(11, 49)
        Me.labdetails.Margin = New System.Windows.Forms.Padding(4)
        Me.labdetails.Name = "labdetails"
        Me.labdetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdetails.Size = New System.Drawing.Size(128, 49)
        Me.labdetails.TabIndex = 96
        Me.labdetails.TabStop = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.Enabled = False
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(885, 20)
        Me.Command3.Margin = New System.Windows.Forms.Padding(4)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(97, 31)
        Me.Command3.TabIndex = 66
        Me.Command3.Text = "Full Details"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Text22
        '
        Me.Text22.AcceptsReturn = True
        Me.Text22.BackColor = System.Drawing.SystemColors.Window
        Me.Text22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text22.Location = New System.Drawing.Point(11, 98)
        Me.Text22.Margin = New System.Windows.Forms.Padding(4)
        Me.Text22.MaxLength = 0
        Me.Text22.Multiline = True
        Me.Text22.Name = "Text22"
        Me.Text22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text22.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text22.Size = New System.Drawing.Size(875, 60)
        Me.Text22.TabIndex = 65
        '
        'labages
        '
        Me.labages.BackColor = System.Drawing.SystemColors.Control
        Me.labages.Cursor = System.Windows.Forms.Cursors.Default
        Me.labages.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labages.Location = New System.Drawing.Point(567, 20)
        Me.labages.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labages.Name = "labages"
        Me.labages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labages.Size = New System.Drawing.Size(311, 21)
        Me.labages.TabIndex = 68
        '
        'entryname
        '
        Me.entryname.BackColor = System.Drawing.SystemColors.Control
        Me.entryname.Cursor = System.Windows.Forms.Cursors.Default
        Me.entryname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.entryname.Location = New System.Drawing.Point(11, 20)
        Me.entryname.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.entryname.Name = "entryname"
        Me.entryname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.entryname.Size = New System.Drawing.Size(333, 31)
        Me.entryname.TabIndex = 67
        '
        'Text21
        '
        Me.Text21.AcceptsReturn = True
        Me.Text21.BackColor = System.Drawing.SystemColors.Window
        Me.Text21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text21.Location = New System.Drawing.Point(75, 25)
        Me.Text21.Margin = New System.Windows.Forms.Padding(4)
        Me.Text21.MaxLength = 0
        Me.Text21.Name = "Text21"
        Me.Text21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text21.Size = New System.Drawing.Size(160, 22)
        Me.Text21.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.Text21, "Use space or comma as separator. Need 3 characters to begin search.")
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.CheckBox1)
        Me.Frame2.Controls.Add(Me.Check6)
        Me.Frame2.Controls.Add(Me.Check5)
        Me.Frame2.Controls.Add(Me.Check4)
        Me.Frame2.Controls.Add(Me.Check3)
        Me.Frame2.Controls.Add(Me.Check9)
        Me.Frame2.Controls.Add(Me.Check2)
        Me.Frame2.Controls.Add(Me.Check1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(11, 130)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(260, 119)
        Me.Frame2.TabIndex = 234
        Me.Frame2.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(95, 64)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(146, 19)
        Me.CheckBox1.TabIndex = 125
        Me.CheckBox1.Text = "Outside child-bearing"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Check6
        '
        Me.Check6.BackColor = System.Drawing.SystemColors.Control
        Me.Check6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check6.Location = New System.Drawing.Point(11, 86)
        Me.Check6.Margin = New System.Windows.Forms.Padding(4)
        Me.Check6.Name = "Check6"
        Me.Check6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check6.Size = New System.Drawing.Size(92, 26)
        Me.Check6.TabIndex = 124
        Me.Check6.Text = "baby (0-2)"
        Me.Check6.UseVisualStyleBackColor = False
        '
        'Check5
        '
        Me.Check5.BackColor = System.Drawing.SystemColors.Control
        Me.Check5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check5.Location = New System.Drawing.Point(11, 37)
        Me.Check5.Margin = New System.Windows.Forms.Padding(4)
        Me.Check5.Name = "Check5"
        Me.Check5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check5.Size = New System.Drawing.Size(76, 26)
        Me.Check5.TabIndex = 63
        Me.Check5.Text = "age 65+"
        Me.Check5.UseVisualStyleBackColor = False
        '
        'Check4
        '
        Me.Check4.BackColor = System.Drawing.SystemColors.Control
        Me.Check4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check4.Location = New System.Drawing.Point(95, 39)
        Me.Check4.Margin = New System.Windows.Forms.Padding(4)
        Me.Check4.Name = "Check4"
        Me.Check4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check4.Size = New System.Drawing.Size(87, 21)
        Me.Check4.TabIndex = 62
        Me.Check4.Text = "pregnant"
        Me.Check4.UseVisualStyleBackColor = False
        '
        'Check3
        '
        Me.Check3.BackColor = System.Drawing.SystemColors.Control
        Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check3.Location = New System.Drawing.Point(11, 64)
        Me.Check3.Margin = New System.Windows.Forms.Padding(4)
        Me.Check3.Name = "Check3"
        Me.Check3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check3.Size = New System.Drawing.Size(65, 21)
        Me.Check3.TabIndex = 61
        Me.Check3.Text = "child"
        Me.Check3.UseVisualStyleBackColor = False
        '
        'Check9
        '
        Me.Check9.BackColor = System.Drawing.SystemColors.Control
        Me.Check9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check9.Location = New System.Drawing.Point(111, 86)
        Me.Check9.Margin = New System.Windows.Forms.Padding(4)
        Me.Check9.Name = "Check9"
        Me.Check9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check9.Size = New System.Drawing.Size(119, 21)
        Me.Check9.TabIndex = 46
        Me.Check9.Text = "sudden onset"
        Me.Check9.UseVisualStyleBackColor = False
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(87, 16)
        Me.Check2.Margin = New System.Windows.Forms.Padding(4)
        Me.Check2.Name = "Check2"
        Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check2.Size = New System.Drawing.Size(76, 20)
        Me.Check2.TabIndex = 45
        Me.Check2.Text = "female"
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(11, 14)
        Me.Check1.Margin = New System.Windows.Forms.Padding(4)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(76, 26)
        Me.Check1.TabIndex = 44
        Me.Check1.Text = "male"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'text6
        '
        Me.text6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.text6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text6.Cursor = System.Windows.Forms.Cursors.Default
        Me.text6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.text6.Location = New System.Drawing.Point(96, 288)
        Me.text6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.text6.Name = "text6"
        Me.text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.text6.Size = New System.Drawing.Size(171, 20)
        Me.text6.TabIndex = 203
        '
        'IRCviewshow
        '
        Me.IRCviewshow.Name = "IRCviewshow"
        Me.IRCviewshow.Size = New System.Drawing.Size(277, 26)
        Me.IRCviewshow.Text = "IRC Universe View"
        '
        'mnCarHits
        '
        Me.mnCarHits.Name = "mnCarHits"
        Me.mnCarHits.Size = New System.Drawing.Size(277, 26)
        Me.mnCarHits.Text = "Category Hits"
        '
        'F1DecOps
        '
        Me.F1DecOps.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnopsignoreextrare, Me.IgnoreSingleMatchesToolStripMenuItem, Me.mnNotReject, Me.IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem, Me.RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem, Me.vac1, Me.useuserrules, Me.mnAskInfo, Me.mnShowInfo, Me.AllowInquiryClarificationQuestionsToolStripMenuItem, Me.mnoptline2, Me.mnSortByMatches, Me.mnStandard, Me.mnreloadsellist})
        Me.F1DecOps.Name = "F1DecOps"
        Me.F1DecOps.Size = New System.Drawing.Size(75, 24)
        Me.F1DecOps.Text = "Options"
        '
        'IgnoreSingleMatchesToolStripMenuItem
        '
        Me.IgnoreSingleMatchesToolStripMenuItem.Name = "IgnoreSingleMatchesToolStripMenuItem"
        Me.IgnoreSingleMatchesToolStripMenuItem.Size = New System.Drawing.Size(600, 26)
        Me.IgnoreSingleMatchesToolStripMenuItem.Text = "Ignore Single Matches (eg. P()=100, usually a definition or summary"
        '
        'IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem
        '
        Me.IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem.Name = "IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem"
        Me.IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem.Size = New System.Drawing.Size(600, 26)
        Me.IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem.Text = "Include poisons, drug reactions, environmental exposure"
        '
        'vac1
        '
        Me.vac1.Enabled = False
        Me.vac1.Name = "vac1"
        Me.vac1.Size = New System.Drawing.Size(600, 26)
        Me.vac1.Text = "---------------------------------------------------------------------------"
        '
        'useuserrules
        '
        Me.useuserrules.Checked = True
        Me.useuserrules.CheckState = System.Windows.Forms.CheckState.Checked
        Me.useuserrules.Name = "useuserrules"
        Me.useuserrules.Size = New System.Drawing.Size(600, 26)
        Me.useuserrules.Text = "Use Rules (also enables messages from rules about conversations)"
        '
        'mnAskInfo
        '
        Me.mnAskInfo.Checked = True
        Me.mnAskInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnAskInfo.Name = "mnAskInfo"
        Me.mnAskInfo.Size = New System.Drawing.Size(600, 26)
        Me.mnAskInfo.Text = "Ask Questions"
        '
        'mnShowInfo
        '
        Me.mnShowInfo.Checked = True
        Me.mnShowInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnShowInfo.Name = "mnShowInfo"
        Me.mnShowInfo.Size = New System.Drawing.Size(600, 26)
        Me.mnShowInfo.Text = "Display Information Messages"
        '
        'AllowInquiryClarificationQuestionsToolStripMenuItem
        '
        Me.AllowInquiryClarificationQuestionsToolStripMenuItem.Checked = True
        Me.AllowInquiryClarificationQuestionsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AllowInquiryClarificationQuestionsToolStripMenuItem.Name = "AllowInquiryClarificationQuestionsToolStripMenuItem"
        Me.AllowInquiryClarificationQuestionsToolStripMenuItem.Size = New System.Drawing.Size(600, 26)
        Me.AllowInquiryClarificationQuestionsToolStripMenuItem.Text = "Allow Inquiry Clarification Questions"
        '
        'mnoptline2
        '
        Me.mnoptline2.Name = "mnoptline2"
        Me.mnoptline2.Size = New System.Drawing.Size(600, 26)
        Me.mnoptline2.Text = "---------------------------------------------------------------------------"
        '
        'mnSortByMatches
        '
        Me.mnSortByMatches.Name = "mnSortByMatches"
        Me.mnSortByMatches.Size = New System.Drawing.Size(600, 26)
        Me.mnSortByMatches.Text = "Sort by Matches"
        '
        'mnStandard
        '
        Me.mnStandard.Checked = True
        Me.mnStandard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnStandard.Name = "mnStandard"
        Me.mnStandard.Size = New System.Drawing.Size(600, 26)
        Me.mnStandard.Text = "Standard Selection List (uncheck for Additional Selections list)"
        '
        'mnreloadsellist
        '
        Me.mnreloadsellist.Name = "mnreloadsellist"
        Me.mnreloadsellist.Size = New System.Drawing.Size(600, 26)
        Me.mnreloadsellist.Text = "Reload Standard Selection List (may be required after disease entries added)"
        '
        'mnViews
        '
        Me.mnViews.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IRCviewshow, Me.mnCarHits, Me.SymptomSignAssociationsToolStripMenuItem, Me.WebBrowserFullViewToolStripMenuItem, Me.WebBrowserHalfViewToolStripMenuItem, Me.HideWebBrowserToolStripMenuItem})
        Me.mnViews.Name = "mnViews"
        Me.mnViews.Size = New System.Drawing.Size(61, 24)
        Me.mnViews.Text = "Views"
        '
        'SymptomSignAssociationsToolStripMenuItem
        '
        Me.SymptomSignAssociationsToolStripMenuItem.Name = "SymptomSignAssociationsToolStripMenuItem"
        Me.SymptomSignAssociationsToolStripMenuItem.Size = New System.Drawing.Size(277, 26)
        Me.SymptomSignAssociationsToolStripMenuItem.Text = "Symptom/Sign Associations"
        '
        'WebBrowserFullViewToolStripMenuItem
        '
        Me.WebBrowserFullViewToolStripMenuItem.Enabled = False
        Me.WebBrowserFullViewToolStripMenuItem.Name = "WebBrowserFullViewToolStripMenuItem"
        Me.WebBrowserFullViewToolStripMenuItem.Size = New System.Drawing.Size(277, 26)
        Me.WebBrowserFullViewToolStripMenuItem.Text = "Web Browser Full View"
        '
        'WebBrowserHalfViewToolStripMenuItem
        '
        Me.WebBrowserHalfViewToolStripMenuItem.Enabled = False
        Me.WebBrowserHalfViewToolStripMenuItem.Name = "WebBrowserHalfViewToolStripMenuItem"
        Me.WebBrowserHalfViewToolStripMenuItem.Size = New System.Drawing.Size(277, 26)
        Me.WebBrowserHalfViewToolStripMenuItem.Text = "Web Browser Half View"
        '
        'HideWebBrowserToolStripMenuItem
        '
        Me.HideWebBrowserToolStripMenuItem.Enabled = False
        Me.HideWebBrowserToolStripMenuItem.Name = "HideWebBrowserToolStripMenuItem"
        Me.HideWebBrowserToolStripMenuItem.Size = New System.Drawing.Size(277, 26)
        Me.HideWebBrowserToolStripMenuItem.Text = "Hide Web Browser"
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.xyz, Me.mnViews, Me.F1DecOps, Me.mnCritical, Me.MostCommonDiagnosisToolStripMenuItem, Me.InsertToolStripMenuItem, Me.TypicalCancerSpreadToolStripMenuItem, Me.instructions})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1515, 28)
        Me.MainMenu1.TabIndex = 249
        '
        'mnCritical
        '
        Me.mnCritical.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.hcritadult, Me.hcritchild, Me.hcritelder, Me.critpreg})
        Me.mnCritical.Name = "mnCritical"
        Me.mnCritical.Size = New System.Drawing.Size(143, 24)
        Me.mnCritical.Text = "Critical Symptoms"
        '
        'hcritadult
        '
        Me.hcritadult.Name = "hcritadult"
        Me.hcritadult.Size = New System.Drawing.Size(209, 26)
        Me.hcritadult.Text = "In Adults"
        '
        'hcritchild
        '
        Me.hcritchild.Name = "hcritchild"
        Me.hcritchild.Size = New System.Drawing.Size(209, 26)
        Me.hcritchild.Text = "In Children"
        '
        'hcritelder
        '
        Me.hcritelder.Name = "hcritelder"
        Me.hcritelder.Size = New System.Drawing.Size(209, 26)
        Me.hcritelder.Text = "In the Elderly"
        '
        'critpreg
        '
        Me.critpreg.Name = "critpreg"
        Me.critpreg.Size = New System.Drawing.Size(209, 26)
        Me.critpreg.Text = "During Pregnancy"
        '
        'MostCommonDiagnosisToolStripMenuItem
        '
        Me.MostCommonDiagnosisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HypertensionhighBloodPressureToolStripMenuItem, Me.HyperlipidemiaToolStripMenuItem, Me.DiabetesbloodGlucoseToolStripMenuItem, Me.BackPainToolStripMenuItem, Me.AnxietyToolStripMenuItem, Me.HypothyroidismToolStripMenuItem, Me.GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem, Me.AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem})
        Me.MostCommonDiagnosisToolStripMenuItem.Name = "MostCommonDiagnosisToolStripMenuItem"
        Me.MostCommonDiagnosisToolStripMenuItem.Size = New System.Drawing.Size(153, 24)
        Me.MostCommonDiagnosisToolStripMenuItem.Text = "Common Diagnosis"
        '
        'HypertensionhighBloodPressureToolStripMenuItem
        '
        Me.HypertensionhighBloodPressureToolStripMenuItem.Name = "HypertensionhighBloodPressureToolStripMenuItem"
        Me.HypertensionhighBloodPressureToolStripMenuItem.Size = New System.Drawing.Size(446, 26)
        Me.HypertensionhighBloodPressureToolStripMenuItem.Text = "Hypertension (high blood pressure)"
        '
        'HyperlipidemiaToolStripMenuItem
        '
        Me.HyperlipidemiaToolStripMenuItem.Name = "HyperlipidemiaToolStripMenuItem"
        Me.HyperlipidemiaToolStripMenuItem.Size = New System.Drawing.Size(446, 26)
        Me.HyperlipidemiaToolStripMenuItem.Text = "Hyperlipidemia (lipids, cholestrol)"
        '
        'DiabetesbloodGlucoseToolStripMenuItem
        '
        Me.DiabetesbloodGlucoseToolStripMenuItem.Name = "DiabetesbloodGlucoseToolStripMenuItem"
        Me.DiabetesbloodGlucoseToolStripMenuItem.Size = New System.Drawing.Size(446, 26)
        Me.DiabetesbloodGlucoseToolStripMenuItem.Text = "Diabetes (blood glucose)"
        '
        'BackPainToolStripMenuItem
        '
        Me.BackPainToolStripMenuItem.Name = "BackPainToolStripMenuItem"
        Me.BackPainToolStripMenuItem.Size = New System.Drawing.Size(446, 26)
        Me.BackPainToolStripMenuItem.Text = "Back Pain (good bed important)"
        '
        'AnxietyToolStripMenuItem
        '
        Me.AnxietyToolStripMenuItem.Name = "AnxietyToolStripMenuItem"
        Me.AnxietyToolStripMenuItem.Size = New System.Drawing.Size(446, 26)
        Me.AnxietyToolStripMenuItem.Text = "Anxiety"
        '
        'HypothyroidismToolStripMenuItem
        '
        Me.HypothyroidismToolStripMenuItem.Name = "HypothyroidismToolStripMenuItem"
        Me.HypothyroidismToolStripMenuItem.Size = New System.Drawing.Size(446, 26)
        Me.HypothyroidismToolStripMenuItem.Text = "Hypothyroidism (thyroid gland issue)"
        '
        'GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem
        '
        Me.GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem.Name = "GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem"
        Me.GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem.Size = New System.Drawing.Size(446, 26)
        Me.GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem.Text = "Gastro-esophageal reflux disease without esophagitis"
        '
        'AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem
        '
        Me.AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem.Name = "AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem"
        Me.AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem.Size = New System.Drawing.Size(446, 26)
        Me.AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem.Text = "Angina or Atherosclerotic Heart Disease"
        '
        'InsertToolStripMenuItem
        '
        Me.InsertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecentlyReturnedFromToolStripMenuItem})
        Me.InsertToolStripMenuItem.Name = "InsertToolStripMenuItem"
        Me.InsertToolStripMenuItem.Size = New System.Drawing.Size(59, 24)
        Me.InsertToolStripMenuItem.Text = "Insert"
        '
        'RecentlyReturnedFromToolStripMenuItem
        '
        Me.RecentlyReturnedFromToolStripMenuItem.Name = "RecentlyReturnedFromToolStripMenuItem"
        Me.RecentlyReturnedFromToolStripMenuItem.Size = New System.Drawing.Size(365, 26)
        Me.RecentlyReturnedFromToolStripMenuItem.Text = "Insert into history: Recently returned from"
        '
        'TypicalCancerSpreadToolStripMenuItem
        '
        Me.TypicalCancerSpreadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem, Me.BladderCancerToolStripMenuItem, Me.BreastCancerToolStripMenuItem, Me.ProstateCancerToolStripMenuItem, Me.UterusCancerToolStripMenuItem, Me.SymptomsOfBladderCancerSpreadingToolStripMenuItem, Me.SymptomsOfCancerSpreadingToBonesToolStripMenuItem, Me.SymptomsOfCancerSpreadingToBrainToolStripMenuItem, Me.SymptomsOfCancerSpreadingToKidneyToolStripMenuItem, Me.SymptomsOfCancerSpreadingToLiverToolStripMenuItem, Me.SymptomsOfCancerSpreadingToLungToolStripMenuItem, Me.SymptomsOfCancerSpreadingToPancreasToolStripMenuItem})
        Me.TypicalCancerSpreadToolStripMenuItem.Name = "TypicalCancerSpreadToolStripMenuItem"
        Me.TypicalCancerSpreadToolStripMenuItem.Size = New System.Drawing.Size(169, 24)
        Me.TypicalCancerSpreadToolStripMenuItem.Text = "Typical Cancer Spread"
        '
        'CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem
        '
        Me.CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem.Name = "CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem"
        Me.CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem.Text = "Cancer can spread (metastasize) even after it appears to have cleared"
        '
        'BladderCancerToolStripMenuItem
        '
        Me.BladderCancerToolStripMenuItem.Name = "BladderCancerToolStripMenuItem"
        Me.BladderCancerToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.BladderCancerToolStripMenuItem.Text = "Bladder cancer"
        '
        'BreastCancerToolStripMenuItem
        '
        Me.BreastCancerToolStripMenuItem.Name = "BreastCancerToolStripMenuItem"
        Me.BreastCancerToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.BreastCancerToolStripMenuItem.Text = "Breast cancer"
        '
        'ProstateCancerToolStripMenuItem
        '
        Me.ProstateCancerToolStripMenuItem.Name = "ProstateCancerToolStripMenuItem"
        Me.ProstateCancerToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.ProstateCancerToolStripMenuItem.Text = "Prostate cancer"
        '
        'UterusCancerToolStripMenuItem
        '
        Me.UterusCancerToolStripMenuItem.Name = "UterusCancerToolStripMenuItem"
        Me.UterusCancerToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.UterusCancerToolStripMenuItem.Text = "Uterus cancer"
        '
        'SymptomsOfBladderCancerSpreadingToolStripMenuItem
        '
        Me.SymptomsOfBladderCancerSpreadingToolStripMenuItem.Name = "SymptomsOfBladderCancerSpreadingToolStripMenuItem"
        Me.SymptomsOfBladderCancerSpreadingToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.SymptomsOfBladderCancerSpreadingToolStripMenuItem.Text = "Symptoms of cancer spreading to bladder"
        '
        'SymptomsOfCancerSpreadingToBonesToolStripMenuItem
        '
        Me.SymptomsOfCancerSpreadingToBonesToolStripMenuItem.Name = "SymptomsOfCancerSpreadingToBonesToolStripMenuItem"
        Me.SymptomsOfCancerSpreadingToBonesToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.SymptomsOfCancerSpreadingToBonesToolStripMenuItem.Text = "Symptoms of cancer spreading to bones"
        '
        'SymptomsOfCancerSpreadingToBrainToolStripMenuItem
        '
        Me.SymptomsOfCancerSpreadingToBrainToolStripMenuItem.Name = "SymptomsOfCancerSpreadingToBrainToolStripMenuItem"
        Me.SymptomsOfCancerSpreadingToBrainToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.SymptomsOfCancerSpreadingToBrainToolStripMenuItem.Text = "Symptoms of cancer spreading to brain"
        '
        'SymptomsOfCancerSpreadingToKidneyToolStripMenuItem
        '
        Me.SymptomsOfCancerSpreadingToKidneyToolStripMenuItem.Name = "SymptomsOfCancerSpreadingToKidneyToolStripMenuItem"
        Me.SymptomsOfCancerSpreadingToKidneyToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.SymptomsOfCancerSpreadingToKidneyToolStripMenuItem.Text = "Symptoms of cancer spreading to kidney"
        '
        'SymptomsOfCancerSpreadingToLiverToolStripMenuItem
        '
        Me.SymptomsOfCancerSpreadingToLiverToolStripMenuItem.Name = "SymptomsOfCancerSpreadingToLiverToolStripMenuItem"
        Me.SymptomsOfCancerSpreadingToLiverToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.SymptomsOfCancerSpreadingToLiverToolStripMenuItem.Text = "Symptoms of cancer spreading to liver"
        '
        'SymptomsOfCancerSpreadingToLungToolStripMenuItem
        '
        Me.SymptomsOfCancerSpreadingToLungToolStripMenuItem.Name = "SymptomsOfCancerSpreadingToLungToolStripMenuItem"
        Me.SymptomsOfCancerSpreadingToLungToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.SymptomsOfCancerSpreadingToLungToolStripMenuItem.Text = "Symptoms of cancer spreading to lung"
        '
        'SymptomsOfCancerSpreadingToPancreasToolStripMenuItem
        '
        Me.SymptomsOfCancerSpreadingToPancreasToolStripMenuItem.Name = "SymptomsOfCancerSpreadingToPancreasToolStripMenuItem"
        Me.SymptomsOfCancerSpreadingToPancreasToolStripMenuItem.Size = New System.Drawing.Size(551, 26)
        Me.SymptomsOfCancerSpreadingToPancreasToolStripMenuItem.Text = "Symptoms of cancer spreading to pancreas"
        '
        'List6
        '
        Me.List6.BackColor = System.Drawing.SystemColors.Window
        Me.List6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List6.Cursor = System.Windows.Forms.Cursors.Default
        Me.List6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List6.IntegralHeight = False
        Me.List6.ItemHeight = 16
        Me.List6.Location = New System.Drawing.Point(119, 341)
        Me.List6.Margin = New System.Windows.Forms.Padding(4)
        Me.List6.Name = "List6"
        Me.List6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List6.Size = New System.Drawing.Size(86, 44)
        Me.List6.Sorted = True
        Me.List6.TabIndex = 91
        Me.List6.Visible = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(245, 20)
        Me.Command7.Margin = New System.Windows.Forms.Padding(4)
        Me.Command7.Name = "Command7"
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(97, 31)
        Me.Command7.TabIndex = 90
        Me.Command7.Text = "clear filters"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'List5
        '
        Me.List5.BackColor = System.Drawing.SystemColors.Window
        Me.List5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List5.Cursor = System.Windows.Forms.Cursors.Default
        Me.List5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List5.IntegralHeight = False
        Me.List5.ItemHeight = 16
        Me.List5.Location = New System.Drawing.Point(76, 295)
        Me.List5.Margin = New System.Windows.Forms.Padding(4)
        Me.List5.Name = "List5"
        Me.List5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List5.Size = New System.Drawing.Size(107, 67)
        Me.List5.Sorted = True
        Me.List5.TabIndex = 88
        Me.List5.Visible = False
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.SystemColors.Window
        Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List2.Cursor = System.Windows.Forms.Cursors.Default
        Me.List2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List2.IntegralHeight = False
        Me.List2.ItemHeight = 16
        Me.List2.Location = New System.Drawing.Point(11, 197)
        Me.List2.Margin = New System.Windows.Forms.Padding(4)
        Me.List2.Name = "List2"
        Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List2.Size = New System.Drawing.Size(161, 93)
        Me.List2.Sorted = True
        Me.List2.TabIndex = 84
        Me.List2.Visible = False
        '
        'countrytext
        '
        Me.countrytext.AcceptsReturn = True
        Me.countrytext.BackColor = System.Drawing.Color.White
        Me.countrytext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.countrytext.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.countrytext.ForeColor = System.Drawing.SystemColors.WindowText
        Me.countrytext.Location = New System.Drawing.Point(149, 111)
        Me.countrytext.Margin = New System.Windows.Forms.Padding(4)
        Me.countrytext.MaxLength = 0
        Me.countrytext.Name = "countrytext"
        Me.countrytext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.countrytext.Size = New System.Drawing.Size(231, 15)
        Me.countrytext.TabIndex = 237
        Me.ToolTip1.SetToolTip(Me.countrytext, "Name the country or regions in which the software is used to better refine some s" &
        "hort lists. Separate regions by commas.")
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = False
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(9, 106)
        Me.List1.Margin = New System.Windows.Forms.Padding(4)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(458, 54)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 83
        Me.List1.Visible = False
        '
        'List4
        '
        Me.List4.BackColor = System.Drawing.SystemColors.Window
        Me.List4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List4.CheckOnClick = True
        Me.List4.Cursor = System.Windows.Forms.Cursors.Default
        Me.List4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List4.IntegralHeight = False
        Me.List4.Location = New System.Drawing.Point(11, 138)
        Me.List4.Margin = New System.Windows.Forms.Padding(4)
        Me.List4.Name = "List4"
        Me.List4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List4.Size = New System.Drawing.Size(182, 80)
        Me.List4.Sorted = True
        Me.List4.TabIndex = 82
        Me.List4.Visible = False
        '
        'List3
        '
        Me.List3.BackColor = System.Drawing.SystemColors.Window
        Me.List3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List3.Cursor = System.Windows.Forms.Cursors.Default
        Me.List3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List3.IntegralHeight = False
        Me.List3.ItemHeight = 16
        Me.List3.Location = New System.Drawing.Point(21, 148)
        Me.List3.Margin = New System.Windows.Forms.Padding(4)
        Me.List3.Name = "List3"
        Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List3.Size = New System.Drawing.Size(242, 54)
        Me.List3.Sorted = True
        Me.List3.TabIndex = 81
        Me.List3.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(11, 25)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(55, 21)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "Search"
        Me.ToolTip1.SetToolTip(Me.Label20, "Searches the list. Note that usually 3 letters are required for the search to beg" &
        "in.")
        '
        'label50c
        '
        Me.label50c.BackColor = System.Drawing.SystemColors.Control
        Me.label50c.Cursor = System.Windows.Forms.Cursors.Default
        Me.label50c.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label50c.Image = CType(resources.GetObject("label50c.Image"), System.Drawing.Image)
        Me.label50c.Location = New System.Drawing.Point(213, 368)
        Me.label50c.Margin = New System.Windows.Forms.Padding(4)
        Me.label50c.Name = "label50c"
        Me.label50c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label50c.Size = New System.Drawing.Size(115, 36)
        Me.label50c.TabIndex = 121
        Me.label50c.TabStop = False
        Me.ToolTip1.SetToolTip(Me.label50c, "Other symptoms/signs not in inquiry but found in top 10 entries on short list")
        Me.label50c.Visible = False
        '
        'label21
        '
        Me.label21.BackColor = System.Drawing.SystemColors.Control
        Me.label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label21.Image = CType(resources.GetObject("label21.Image"), System.Drawing.Image)
        Me.label21.Location = New System.Drawing.Point(353, 20)
        Me.label21.Margin = New System.Windows.Forms.Padding(4)
        Me.label21.Name = "label21"
        Me.label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label21.Size = New System.Drawing.Size(115, 36)
        Me.label21.TabIndex = 115
        Me.label21.TabStop = False
        Me.ToolTip1.SetToolTip(Me.label21, "The patient database - contains as supplied sample records")
        '
        'label25
        '
        Me.label25.BackColor = System.Drawing.SystemColors.Control
        Me.label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label25.Image = CType(resources.GetObject("label25.Image"), System.Drawing.Image)
        Me.label25.Location = New System.Drawing.Point(125, 59)
        Me.label25.Margin = New System.Windows.Forms.Padding(4)
        Me.label25.Name = "label25"
        Me.label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label25.Size = New System.Drawing.Size(115, 36)
        Me.label25.TabIndex = 114
        Me.label25.TabStop = False
        Me.ToolTip1.SetToolTip(Me.label25, "Can be used to expand the analysis to cover all of certain events")
        '
        'label23
        '
        Me.label23.BackColor = System.Drawing.SystemColors.Control
        Me.label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label23.Image = CType(resources.GetObject("label23.Image"), System.Drawing.Image)
        Me.label23.Location = New System.Drawing.Point(352, 59)
        Me.label23.Margin = New System.Windows.Forms.Padding(4)
        Me.label23.Name = "label23"
        Me.label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label23.Size = New System.Drawing.Size(115, 36)
        Me.label23.TabIndex = 113
        Me.label23.TabStop = False
        Me.ToolTip1.SetToolTip(Me.label23, "History and risk factors found in the entries on short list")
        '
        'label50
        '
        Me.label50.BackColor = System.Drawing.SystemColors.Control
        Me.label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.label50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label50.Image = CType(resources.GetObject("label50.Image"), System.Drawing.Image)
        Me.label50.Location = New System.Drawing.Point(239, 59)
        Me.label50.Margin = New System.Windows.Forms.Padding(4)
        Me.label50.Name = "label50"
        Me.label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label50.Size = New System.Drawing.Size(115, 36)
        Me.label50.TabIndex = 112
        Me.label50.TabStop = False
        Me.ToolTip1.SetToolTip(Me.label50, "Shows other symptoms not in inquiry but in the top 20 entries on short list")
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(853, 68)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(119, 27)
        Me.Button4.TabIndex = 259
        Me.Button4.Text = "Explain"
        Me.ToolTip1.SetToolTip(Me.Button4, "explains marked words in description or a symptom")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'historytextbox
        '
        Me.historytextbox.Location = New System.Drawing.Point(473, 108)
        Me.historytextbox.Margin = New System.Windows.Forms.Padding(4)
        Me.historytextbox.Name = "historytextbox"
        Me.historytextbox.Size = New System.Drawing.Size(208, 22)
        Me.historytextbox.TabIndex = 252
        Me.ToolTip1.SetToolTip(Me.historytextbox, "Enter key words only separated by a comma")
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.List7)
        Me.Frame6.Controls.Add(Me.label21b)
        Me.Frame6.Controls.Add(Me.label50c)
        Me.Frame6.Controls.Add(Me.label23c)
        Me.Frame6.Controls.Add(Me.label50b)
        Me.Frame6.Controls.Add(Me.label23b)
        Me.Frame6.Controls.Add(Me.label18b)
        Me.Frame6.Controls.Add(Me.label25b)
        Me.Frame6.Controls.Add(Me.label21)
        Me.Frame6.Controls.Add(Me.label25)
        Me.Frame6.Controls.Add(Me.label23)
        Me.Frame6.Controls.Add(Me.label50)
        Me.Frame6.Controls.Add(Me.label18)
        Me.Frame6.Controls.Add(Me.List6)
        Me.Frame6.Controls.Add(Me.Command7)
        Me.Frame6.Controls.Add(Me.List5)
        Me.Frame6.Controls.Add(Me.List2)
        Me.Frame6.Controls.Add(Me.List1)
        Me.Frame6.Controls.Add(Me.List4)
        Me.Frame6.Controls.Add(Me.List3)
        Me.Frame6.Controls.Add(Me.Text21)
        Me.Frame6.Controls.Add(Me.Label20)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(949, 201)
        Me.Frame6.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(481, 405)
        Me.Frame6.TabIndex = 244
        Me.Frame6.TabStop = False
        '
        'List7
        '
        Me.List7.FormattingEnabled = True
        Me.List7.ItemHeight = 16
        Me.List7.Location = New System.Drawing.Point(163, 187)
        Me.List7.Margin = New System.Windows.Forms.Padding(4)
        Me.List7.Name = "List7"
        Me.List7.Size = New System.Drawing.Size(83, 68)
        Me.List7.Sorted = True
        Me.List7.TabIndex = 251
        Me.List7.Visible = False
        '
        'label21b
        '
        Me.label21b.BackColor = System.Drawing.SystemColors.Control
        Me.label21b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label21b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label21b.Image = CType(resources.GetObject("label21b.Image"), System.Drawing.Image)
        Me.label21b.Location = New System.Drawing.Point(239, 167)
        Me.label21b.Margin = New System.Windows.Forms.Padding(4)
        Me.label21b.Name = "label21b"
        Me.label21b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label21b.Size = New System.Drawing.Size(115, 36)
        Me.label21b.TabIndex = 122
        Me.label21b.TabStop = False
        Me.label21b.Visible = False
        '
        'label23c
        '
        Me.label23c.BackColor = System.Drawing.SystemColors.Control
        Me.label23c.Cursor = System.Windows.Forms.Cursors.Default
        Me.label23c.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label23c.Image = CType(resources.GetObject("label23c.Image"), System.Drawing.Image)
        Me.label23c.Location = New System.Drawing.Point(192, 276)
        Me.label23c.Margin = New System.Windows.Forms.Padding(4)
        Me.label23c.Name = "label23c"
        Me.label23c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label23c.Size = New System.Drawing.Size(115, 36)
        Me.label23c.TabIndex = 120
        Me.label23c.TabStop = False
        Me.label23c.Visible = False
        '
        'label50b
        '
        Me.label50b.BackColor = System.Drawing.SystemColors.Control
        Me.label50b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label50b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label50b.Image = CType(resources.GetObject("label50b.Image"), System.Drawing.Image)
        Me.label50b.Location = New System.Drawing.Point(345, 172)
        Me.label50b.Margin = New System.Windows.Forms.Padding(4)
        Me.label50b.Name = "label50b"
        Me.label50b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label50b.Size = New System.Drawing.Size(115, 36)
        Me.label50b.TabIndex = 118
        Me.label50b.TabStop = False
        Me.label50b.Visible = False
        '
        'label23b
        '
        Me.label23b.BackColor = System.Drawing.SystemColors.Control
        Me.label23b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label23b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label23b.Image = CType(resources.GetObject("label23b.Image"), System.Drawing.Image)
        Me.label23b.Location = New System.Drawing.Point(192, 231)
        Me.label23b.Margin = New System.Windows.Forms.Padding(4)
        Me.label23b.Name = "label23b"
        Me.label23b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label23b.Size = New System.Drawing.Size(115, 36)
        Me.label23b.TabIndex = 119
        Me.label23b.TabStop = False
        Me.label23b.Visible = False
        '
        'label18b
        '
        Me.label18b.BackColor = System.Drawing.SystemColors.Control
        Me.label18b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label18b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label18b.Image = CType(resources.GetObject("label18b.Image"), System.Drawing.Image)
        Me.label18b.Location = New System.Drawing.Point(320, 207)
        Me.label18b.Margin = New System.Windows.Forms.Padding(4)
        Me.label18b.Name = "label18b"
        Me.label18b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label18b.Size = New System.Drawing.Size(115, 36)
        Me.label18b.TabIndex = 117
        Me.label18b.TabStop = False
        Me.label18b.Visible = False
        '
        'label25b
        '
        Me.label25b.BackColor = System.Drawing.SystemColors.Control
        Me.label25b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label25b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label25b.Image = CType(resources.GetObject("label25b.Image"), System.Drawing.Image)
        Me.label25b.Location = New System.Drawing.Point(320, 246)
        Me.label25b.Margin = New System.Windows.Forms.Padding(4)
        Me.label25b.Name = "label25b"
        Me.label25b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label25b.Size = New System.Drawing.Size(115, 36)
        Me.label25b.TabIndex = 116
        Me.label25b.TabStop = False
        Me.label25b.Visible = False
        '
        'label18
        '
        Me.label18.BackColor = System.Drawing.SystemColors.Control
        Me.label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label18.Image = CType(resources.GetObject("label18.Image"), System.Drawing.Image)
        Me.label18.Location = New System.Drawing.Point(11, 59)
        Me.label18.Margin = New System.Windows.Forms.Padding(4)
        Me.label18.Name = "label18"
        Me.label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label18.Size = New System.Drawing.Size(115, 36)
        Me.label18.TabIndex = 111
        Me.label18.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(401, 111)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 16)
        Me.Label10.TabIndex = 251
        Me.Label10.Text = "History"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Location = New System.Drawing.Point(516, 295)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 187)
        Me.Panel1.TabIndex = 253
        Me.Panel1.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(129, 68)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(187, 16)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "building the Compilation Matrix"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(113, 38)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(235, 16)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "No Compilation Matrix. Click OK to start"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(21, 127)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(296, 21)
        Me.ProgressBar1.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(325, 124)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 25)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.White
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 16
        Me.ListBox2.Location = New System.Drawing.Point(1083, 50)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(155, 116)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 262
        Me.ListBox2.Visible = False
        '
        'LabURL1
        '
        Me.LabURL1.AutoSize = True
        Me.LabURL1.Location = New System.Drawing.Point(188, 493)
        Me.LabURL1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabURL1.Name = "LabURL1"
        Me.LabURL1.Size = New System.Drawing.Size(64, 16)
        Me.LabURL1.TabIndex = 254
        Me.LabURL1.Text = "LabURL1"
        Me.LabURL1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(853, 94)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(119, 31)
        Me.Button1.TabIndex = 257
        Me.Button1.Text = "Clear Ticks"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(853, 43)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(119, 25)
        Me.Button3.TabIndex = 258
        Me.Button3.Text = "Clear"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'patrealage
        '
        Me.patrealage.Location = New System.Drawing.Point(315, 149)
        Me.patrealage.Margin = New System.Windows.Forms.Padding(4)
        Me.patrealage.Name = "patrealage"
        Me.patrealage.Size = New System.Drawing.Size(40, 22)
        Me.patrealage.TabIndex = 261
        Me.patrealage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'highlevelpattern
        '
        Me.highlevelpattern.Location = New System.Drawing.Point(853, 178)
        Me.highlevelpattern.Margin = New System.Windows.Forms.Padding(4)
        Me.highlevelpattern.Name = "highlevelpattern"
        Me.highlevelpattern.Size = New System.Drawing.Size(385, 22)
        Me.highlevelpattern.TabIndex = 263
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(766, 181)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 16)
        Me.Label29.TabIndex = 264
        Me.Label29.Text = "High level"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(870, 222)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(27, 22)
        Me.PictureBox1.TabIndex = 62
        Me.PictureBox1.TabStop = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Window
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
        Me.Picture2.Location = New System.Drawing.Point(1035, 672)
        Me.Picture2.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(236, 119)
        Me.Picture2.TabIndex = 246
        Me.Picture2.TabStop = False
        Me.Picture2.Visible = False
        '
        'analyze
        '
        Me.analyze.BackColor = System.Drawing.Color.Red
        Me.analyze.ForeColor = System.Drawing.Color.Black
        Me.analyze.Image = My.Resources.Resources.docpicturefor5GLDoctornet01
        Me.analyze.Location = New System.Drawing.Point(727, 50)
        Me.analyze.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.analyze.Name = "analyze"
        Me.analyze.Size = New System.Drawing.Size(119, 100)
        Me.analyze.TabIndex = 208
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.SystemColors.Window
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture3.Image = CType(resources.GetObject("Picture3.Image"), System.Drawing.Image)
        Me.Picture3.Location = New System.Drawing.Point(352, 721)
        Me.Picture3.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(151, 100)
        Me.Picture3.TabIndex = 247
        Me.Picture3.TabStop = False
        Me.Picture3.Visible = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(11, 731)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(161, 100)
        Me.Picture1.TabIndex = 245
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(853, 124)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(119, 30)
        Me.Button5.TabIndex = 265
        Me.Button5.Text = "Clear history"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(380, 138)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 16)
        Me.Label31.TabIndex = 266
        Me.Label31.Text = "Medications"
        '
        'medicationsbox
        '
        Me.medicationsbox.Location = New System.Drawing.Point(473, 136)
        Me.medicationsbox.Name = "medicationsbox"
        Me.medicationsbox.Size = New System.Drawing.Size(208, 22)
        Me.medicationsbox.TabIndex = 267
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(853, 153)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(119, 25)
        Me.Button6.TabIndex = 268
        Me.Button6.Text = "Clear Meds"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(14, 491)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(154, 25)
        Me.Button7.TabIndex = 270
        Me.Button7.Text = "List View Show/Hide"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(11, 465)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 271
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(96, 465)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(171, 20)
        Me.Label7.TabIndex = 272
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(267, 465)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(193, 20)
        Me.Label19.TabIndex = 273
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(491, 465)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(192, 36)
        Me.ListBox1.TabIndex = 274
        Me.ListBox1.Visible = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(465, 268)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(23, 214)
        Me.VScrollBar1.TabIndex = 275
        '
        'RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem
        '
        Me.RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem.Name = "RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem"
        Me.RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem.Size = New System.Drawing.Size(600, 26)
        Me.RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem.Text = "Randomly select inquiry element as clue to diagnosis"
        '
        'Analysis1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1515, 895)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.medicationsbox)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.highlevelpattern)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.patrealage)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Textabovelist)
        Me.Controls.Add(Me.requiredmatches)
        Me.Controls.Add(Me.Combo2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Combo4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabURL1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.historytextbox)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.text3)
        Me.Controls.Add(Me.text5)
        Me.Controls.Add(Me.text7)
        Me.Controls.Add(Me.text12)
        Me.Controls.Add(Me.text15)
        Me.Controls.Add(Me.text18)
        Me.Controls.Add(Me.text19)
        Me.Controls.Add(Me.text16)
        Me.Controls.Add(Me.Text13)
        Me.Controls.Add(Me.text8)
        Me.Controls.Add(Me.text4)
        Me.Controls.Add(Me.text20)
        Me.Controls.Add(Me.text17)
        Me.Controls.Add(Me.text14)
        Me.Controls.Add(Me.text11)
        Me.Controls.Add(Me.text10)
        Me.Controls.Add(Me.text9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2hg)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.analyze)
        Me.Controls.Add(Me.text6)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.countrytext)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame6)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMenu1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Analysis1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EVVINIA-Doctor Analysis 1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.labcauses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdiagnosis3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labcauses3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labmatches2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labmatches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labcauses2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdiagnosis2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdiagnosis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labpattern2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labpattern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdetails2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.label50c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label50, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        CType(Me.label21b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label23c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label50b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label23b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label18b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label25b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
