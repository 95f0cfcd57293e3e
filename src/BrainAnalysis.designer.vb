Partial Friend Class BrainAnalysis
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BrainAnalysis))
        Me.mnPasteInquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSample10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp16a = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSampe17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepPsych = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepMig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepInf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCopyInquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.painbehindeyes = New System.Windows.Forms.CheckBox()
        Me.mnSamp6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.aneurysmsinfamily = New System.Windows.Forms.CheckBox()
        Me.onceoffevent = New System.Windows.Forms.CheckBox()
        Me.regularevent = New System.Windows.Forms.CheckBox()
        Me.heavylifting = New System.Windows.Forms.CheckBox()
        Me.progressiveoverdays = New System.Windows.Forms.CheckBox()
        Me.progressive = New System.Windows.Forms.CheckBox()
        Me.continualevent = New System.Windows.Forms.CheckBox()
        Me.mnRepTIA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepAppInc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepTumor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnrepvot1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepMigTrig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepStroke = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepMisd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamples = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DimissPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnsampaneuart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnsampaneuhead = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnsamplkeflu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnsampmig1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mncompmig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelpInf = New System.Windows.Forms.ToolStripMenuItem()
        Me.helpircconcepts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelpCom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAcor = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CommonDialog1Font = New System.Windows.Forms.FontDialog()
        Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog()
        Me.mnsamprectias = New System.Windows.Forms.ToolStripMenuItem()
        Me.inquiry = New System.Windows.Forms.TextBox()
        Me.mnsampaneu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UseRulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AskQuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayInformationMessagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListMaximumof20ResultsOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnextract = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepAne = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepBrain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRepDisease = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamples2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp201 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp202 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp203 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp2004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp205 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp0206 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSamp207 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnsamplossofarm = New System.Windows.Forms.ToolStripMenuItem()
        Me.BipolarDisorderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommonMentalIssuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelfHarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PsttraumaticStressDisorderPTSDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AntenatalAndPostnatalMentalHealthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepressionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnxietyAndPanicDisordersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObsessivecompulsiveDisordeCOPDOrOCDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SocialAnxietyDisorderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.firstevent = New System.Windows.Forms.CheckBox()
        Me.heatinhead = New System.Windows.Forms.CheckBox()
        Me.analyze = New System.Windows.Forms.PictureBox()
        Me.Label6b = New System.Windows.Forms.PictureBox()
        Me.Label17b = New System.Windows.Forms.PictureBox()
        Me.Label16b = New System.Windows.Forms.PictureBox()
        Me.label2b = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.search = New System.Windows.Forms.TextBox()
        Me.label15b = New System.Windows.Forms.PictureBox()
        Me.label14b = New System.Windows.Forms.PictureBox()
        Me.label13b = New System.Windows.Forms.PictureBox()
        Me.Label6c = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.PictureBox()
        Me.label15 = New System.Windows.Forms.PictureBox()
        Me.label14 = New System.Windows.Forms.PictureBox()
        Me.label13 = New System.Windows.Forms.PictureBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.label2 = New System.Windows.Forms.PictureBox()
        Me.List13 = New System.Windows.Forms.ListBox()
        Me.List4 = New System.Windows.Forms.ListBox()
        Me.List8 = New System.Windows.Forms.ListBox()
        Me.List5 = New System.Windows.Forms.ListBox()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.List7 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.searchlabel = New System.Windows.Forms.Label()
        Me.intermittent = New System.Windows.Forms.CheckBox()
        Me.nightheadache = New System.Windows.Forms.CheckBox()
        Me.infections = New System.Windows.Forms.CheckBox()
        Me.quiver = New System.Windows.Forms.CheckBox()
        Me.largehead = New System.Windows.Forms.CheckBox()
        Me.triggers = New System.Windows.Forms.CheckBox()
        Me.allergy = New System.Windows.Forms.CheckBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.weird = New System.Windows.Forms.CheckBox()
        Me.drowning = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.migrainesfamily = New System.Windows.Forms.CheckBox()
        Me.historyofmigraines = New System.Windows.Forms.CheckBox()
        Me.sound = New System.Windows.Forms.CheckBox()
        Me.light = New System.Windows.Forms.CheckBox()
        Me.abuse = New System.Windows.Forms.CheckBox()
        Me.headachehell = New System.Windows.Forms.CheckBox()
        Me.over70 = New System.Windows.Forms.CheckBox()
        Me.male = New System.Windows.Forms.CheckBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.onesidedweakness = New System.Windows.Forms.CheckBox()
        Me.historyoftumor = New System.Windows.Forms.CheckBox()
        Me.child = New System.Windows.Forms.CheckBox()
        Me.female = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.List6 = New System.Windows.Forms.ListBox()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.text2 = New System.Windows.Forms.TextBox()
        Me.MainMenu1.SuspendLayout()
        CType(Me.analyze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label15b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label14b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label13b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        CType(Me.label2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnPasteInquiry
        '
        Me.mnPasteInquiry.Name = "mnPasteInquiry"
        Me.mnPasteInquiry.Size = New System.Drawing.Size(418, 26)
        Me.mnPasteInquiry.Text = "Paste Symptoms/Signs from Worksheet (F12)"
        '
        'mnSamp8
        '
        Me.mnSamp8.Name = "mnSamp8"
        Me.mnSamp8.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp8.Text = "aneurysm diagnosed as migraine"
        '
        'mnSamp9
        '
        Me.mnSamp9.Name = "mnSamp9"
        Me.mnSamp9.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp9.Text = "Thalamus symptoms"
        '
        'mnSample10
        '
        Me.mnSample10.Name = "mnSample10"
        Me.mnSample10.Size = New System.Drawing.Size(715, 26)
        Me.mnSample10.Text = "child saved days before death"
        '
        'mnSamp15
        '
        Me.mnSamp15.Name = "mnSamp15"
        Me.mnSamp15.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp15.Text = "loss of taste in an elderly"
        '
        'mnSamp11
        '
        Me.mnSamp11.Name = "mnSamp11"
        Me.mnSamp11.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp11.Text = "Multiple Sclerosis symptoms"
        '
        'mnSamp13
        '
        Me.mnSamp13.Name = "mnSamp13"
        Me.mnSamp13.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp13.Text = "Meningitis symptoms"
        '
        'mnSamp14
        '
        Me.mnSamp14.Name = "mnSamp14"
        Me.mnSamp14.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp14.Text = "Myasthenia Gravis symptoms"
        '
        'mnSamp16a
        '
        Me.mnSamp16a.Name = "mnSamp16a"
        Me.mnSamp16a.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp16a.Text = "Stroke symptoms"
        '
        'mnSamp16
        '
        Me.mnSamp16.Name = "mnSamp16"
        Me.mnSamp16.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp16.Text = "depression,loss of orientation"
        '
        'mnSamp12
        '
        Me.mnSamp12.Name = "mnSamp12"
        Me.mnSamp12.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp12.Text = "elderly,deterioration in function,sleepiness,poor concentration"
        '
        'mnSampe17
        '
        Me.mnSampe17.Name = "mnSampe17"
        Me.mnSampe17.Size = New System.Drawing.Size(715, 26)
        Me.mnSampe17.Text = "sleep-walkiing,vomiting,mood swings,suicidal"
        '
        'mnRepPsych
        '
        Me.mnRepPsych.Name = "mnRepPsych"
        Me.mnRepPsych.Size = New System.Drawing.Size(499, 26)
        Me.mnRepPsych.Text = "Psychiatric symptoms/stats"
        '
        'mnRepMig
        '
        Me.mnRepMig.Name = "mnRepMig"
        Me.mnRepMig.Size = New System.Drawing.Size(499, 26)
        Me.mnRepMig.Text = "Migraine symptoms/stats"
        '
        'mnOpen
        '
        Me.mnOpen.Name = "mnOpen"
        Me.mnOpen.Size = New System.Drawing.Size(418, 26)
        Me.mnOpen.Text = "Open/Save/Save As"
        '
        'mnRepInf
        '
        Me.mnRepInf.Name = "mnRepInf"
        Me.mnRepInf.Size = New System.Drawing.Size(499, 26)
        Me.mnRepInf.Text = "Infection (brain) symptoms/stats"
        '
        'mnCopyInquiry
        '
        Me.mnCopyInquiry.Name = "mnCopyInquiry"
        Me.mnCopyInquiry.Size = New System.Drawing.Size(418, 26)
        Me.mnCopyInquiry.Text = "Copy Inquiry Symptoms/Signs to Worksheet (F11)"
        '
        'mnBack
        '
        Me.mnBack.Name = "mnBack"
        Me.mnBack.Size = New System.Drawing.Size(418, 26)
        Me.mnBack.Text = "<--- back (F3)"
        '
        'mnSamp7
        '
        Me.mnSamp7.Name = "mnSamp7"
        Me.mnSamp7.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp7.Text = "Parkinson's symptoms"
        '
        'painbehindeyes
        '
        Me.painbehindeyes.BackColor = System.Drawing.SystemColors.Control
        Me.painbehindeyes.Cursor = System.Windows.Forms.Cursors.Default
        Me.painbehindeyes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.painbehindeyes.Location = New System.Drawing.Point(4, 145)
        Me.painbehindeyes.Margin = New System.Windows.Forms.Padding(4)
        Me.painbehindeyes.Name = "painbehindeyes"
        Me.painbehindeyes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.painbehindeyes.Size = New System.Drawing.Size(183, 21)
        Me.painbehindeyes.TabIndex = 61
        Me.painbehindeyes.Text = "pain behind eye/s"
        Me.painbehindeyes.UseVisualStyleBackColor = False
        '
        'mnSamp6
        '
        Me.mnSamp6.Name = "mnSamp6"
        Me.mnSamp6.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp6.Text = "Conversion disorder symptoms"
        '
        'aneurysmsinfamily
        '
        Me.aneurysmsinfamily.BackColor = System.Drawing.SystemColors.Control
        Me.aneurysmsinfamily.Cursor = System.Windows.Forms.Cursors.Default
        Me.aneurysmsinfamily.ForeColor = System.Drawing.SystemColors.ControlText
        Me.aneurysmsinfamily.Location = New System.Drawing.Point(4, 172)
        Me.aneurysmsinfamily.Margin = New System.Windows.Forms.Padding(4)
        Me.aneurysmsinfamily.Name = "aneurysmsinfamily"
        Me.aneurysmsinfamily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.aneurysmsinfamily.Size = New System.Drawing.Size(261, 21)
        Me.aneurysmsinfamily.TabIndex = 62
        Me.aneurysmsinfamily.Text = "aneurysms or strokes in the family"
        Me.aneurysmsinfamily.UseVisualStyleBackColor = False
        '
        'onceoffevent
        '
        Me.onceoffevent.BackColor = System.Drawing.SystemColors.Control
        Me.onceoffevent.Cursor = System.Windows.Forms.Cursors.Default
        Me.onceoffevent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.onceoffevent.Location = New System.Drawing.Point(24, 312)
        Me.onceoffevent.Margin = New System.Windows.Forms.Padding(4)
        Me.onceoffevent.Name = "onceoffevent"
        Me.onceoffevent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.onceoffevent.Size = New System.Drawing.Size(812, 22)
        Me.onceoffevent.TabIndex = 55
        Me.onceoffevent.Text = "event lasted a few minutes or less than 40 minutes and no more than 24 hours and h" & _
    "as not come back in the last month"
        Me.onceoffevent.UseVisualStyleBackColor = False
        '
        'regularevent
        '
        Me.regularevent.BackColor = System.Drawing.SystemColors.Control
        Me.regularevent.Cursor = System.Windows.Forms.Cursors.Default
        Me.regularevent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.regularevent.Location = New System.Drawing.Point(90, 290)
        Me.regularevent.Margin = New System.Windows.Forms.Padding(4)
        Me.regularevent.Name = "regularevent"
        Me.regularevent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.regularevent.Size = New System.Drawing.Size(302, 22)
        Me.regularevent.TabIndex = 54
        Me.regularevent.Text = "regular event happening for at least 2 months"
        Me.regularevent.UseVisualStyleBackColor = False
        '
        'heavylifting
        '
        Me.heavylifting.BackColor = System.Drawing.SystemColors.Control
        Me.heavylifting.Cursor = System.Windows.Forms.Cursors.Default
        Me.heavylifting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.heavylifting.Location = New System.Drawing.Point(4, 105)
        Me.heavylifting.Margin = New System.Windows.Forms.Padding(4)
        Me.heavylifting.Name = "heavylifting"
        Me.heavylifting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.heavylifting.Size = New System.Drawing.Size(215, 37)
        Me.heavylifting.TabIndex = 60
        Me.heavylifting.Text = "dizziness upon heavy lifting (e.g. picking up a child)"
        Me.heavylifting.UseVisualStyleBackColor = False
        '
        'progressiveoverdays
        '
        Me.progressiveoverdays.BackColor = System.Drawing.SystemColors.Control
        Me.progressiveoverdays.Cursor = System.Windows.Forms.Cursors.Default
        Me.progressiveoverdays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.progressiveoverdays.Location = New System.Drawing.Point(24, 381)
        Me.progressiveoverdays.Margin = New System.Windows.Forms.Padding(4)
        Me.progressiveoverdays.Name = "progressiveoverdays"
        Me.progressiveoverdays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.progressiveoverdays.Size = New System.Drawing.Size(695, 22)
        Me.progressiveoverdays.TabIndex = 58
        Me.progressiveoverdays.Text = "symptoms came unexpectedly and worsened in days (or less) and became debilitating"
        Me.progressiveoverdays.UseVisualStyleBackColor = False
        '
        'progressive
        '
        Me.progressive.BackColor = System.Drawing.SystemColors.Control
        Me.progressive.Cursor = System.Windows.Forms.Cursors.Default
        Me.progressive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.progressive.Location = New System.Drawing.Point(24, 361)
        Me.progressive.Margin = New System.Windows.Forms.Padding(4)
        Me.progressive.Name = "progressive"
        Me.progressive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.progressive.Size = New System.Drawing.Size(780, 22)
        Me.progressive.TabIndex = 57
        Me.progressive.Text = "symptoms are best described as progressive (getting worse) even though there may " & _
    "be good and bad days"
        Me.progressive.UseVisualStyleBackColor = False
        '
        'continualevent
        '
        Me.continualevent.BackColor = System.Drawing.SystemColors.Control
        Me.continualevent.Cursor = System.Windows.Forms.Cursors.Default
        Me.continualevent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.continualevent.Location = New System.Drawing.Point(24, 340)
        Me.continualevent.Margin = New System.Windows.Forms.Padding(4)
        Me.continualevent.Name = "continualevent"
        Me.continualevent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.continualevent.Size = New System.Drawing.Size(684, 22)
        Me.continualevent.TabIndex = 56
        Me.continualevent.Text = "some symptoms have been present for at least 6 months and have been diagnosed in " & _
    "different ways"
        Me.continualevent.UseVisualStyleBackColor = False
        '
        'mnRepTIA
        '
        Me.mnRepTIA.Name = "mnRepTIA"
        Me.mnRepTIA.Size = New System.Drawing.Size(499, 26)
        Me.mnRepTIA.Text = "TIA symptoms/stats"
        '
        'mnRepAppInc
        '
        Me.mnRepAppInc.Name = "mnRepAppInc"
        Me.mnRepAppInc.Size = New System.Drawing.Size(499, 26)
        Me.mnRepAppInc.Text = "Approximate Incidences"
        '
        'mnRepTumor
        '
        Me.mnRepTumor.Name = "mnRepTumor"
        Me.mnRepTumor.Size = New System.Drawing.Size(499, 26)
        Me.mnRepTumor.Text = "Tumor symptoms/stats"
        '
        'mnrepvot1
        '
        Me.mnrepvot1.Name = "mnrepvot1"
        Me.mnrepvot1.Size = New System.Drawing.Size(499, 26)
        Me.mnrepvot1.Text = "List specific symptom types (or partial) in each brain category"
        '
        'mnRepMigTrig
        '
        Me.mnRepMigTrig.Name = "mnRepMigTrig"
        Me.mnRepMigTrig.Size = New System.Drawing.Size(499, 26)
        Me.mnRepMigTrig.Text = "Migraine Triggers (from database)"
        '
        'mnRepStroke
        '
        Me.mnRepStroke.Name = "mnRepStroke"
        Me.mnRepStroke.Size = New System.Drawing.Size(499, 26)
        Me.mnRepStroke.Text = "Stroke symptoms/stats"
        '
        'mnRepMisd
        '
        Me.mnRepMisd.Name = "mnRepMisd"
        Me.mnRepMisd.Size = New System.Drawing.Size(499, 26)
        Me.mnRepMisd.Text = "Misdiagnosis History"
        '
        'mnSamples
        '
        Me.mnSamples.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSamp1, Me.mnSamp2, Me.mnSamp3, Me.mnSamp4, Me.mnSamp5, Me.mnSamp6, Me.mnSamp7, Me.mnSamp8, Me.mnSamp9, Me.mnSample10, Me.mnSamp15, Me.mnSamp11, Me.mnSamp13, Me.mnSamp14, Me.mnSamp16a, Me.mnSamp16, Me.mnSamp12, Me.mnSampe17})
        Me.mnSamples.Name = "mnSamples"
        Me.mnSamples.Size = New System.Drawing.Size(155, 24)
        Me.mnSamples.Text = "Predefined Inquiries"
        '
        'mnSamp1
        '
        Me.mnSamp1.Name = "mnSamp1"
        Me.mnSamp1.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp1.Text = "headaches,light sensitivity"
        '
        'mnSamp2
        '
        Me.mnSamp2.Name = "mnSamp2"
        Me.mnSamp2.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp2.Text = "headaches,gait,sensitivity to light"
        '
        'mnSamp3
        '
        Me.mnSamp3.Name = "mnSamp3"
        Me.mnSamp3.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp3.Text = "severe headache,gait,light sensitivity"
        '
        'mnSamp4
        '
        Me.mnSamp4.Name = "mnSamp4"
        Me.mnSamp4.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp4.Text = "gradual onset,motor symptoms"
        '
        'mnSamp5
        '
        Me.mnSamp5.Name = "mnSamp5"
        Me.mnSamp5.Size = New System.Drawing.Size(715, 26)
        Me.mnSamp5.Text = "child,headache/s,taste symptoms,vomiting,severe headache,balance problems,vision " & _
    "problems"
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBack, Me.mnOpen, Me.mnCopyInquiry, Me.mnPasteInquiry, Me.WriteToFileToolStripMenuItem, Me.PrintToolStripMenuItem, Me.mnExit})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(69, 24)
        Me.mnProject.Text = "Project"
        '
        'WriteToFileToolStripMenuItem
        '
        Me.WriteToFileToolStripMenuItem.Name = "WriteToFileToolStripMenuItem"
        Me.WriteToFileToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.WriteToFileToolStripMenuItem.Text = "Write To File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintPreviewToolStripMenuItem, Me.DimissPreviewToolStripMenuItem, Me.PrintPreviewToolStripMenuItem1})
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.PrintPreviewToolStripMenuItem.Text = "Preview"
        '
        'DimissPreviewToolStripMenuItem
        '
        Me.DimissPreviewToolStripMenuItem.Name = "DimissPreviewToolStripMenuItem"
        Me.DimissPreviewToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.DimissPreviewToolStripMenuItem.Text = "Dimiss Preview"
        '
        'PrintPreviewToolStripMenuItem1
        '
        Me.PrintPreviewToolStripMenuItem1.Name = "PrintPreviewToolStripMenuItem1"
        Me.PrintPreviewToolStripMenuItem1.Size = New System.Drawing.Size(252, 26)
        Me.PrintPreviewToolStripMenuItem1.Text = "Send prreview to printer"
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(418, 26)
        Me.mnExit.Text = "Exit"
        '
        'mnsampaneuart
        '
        Me.mnsampaneuart.Name = "mnsampaneuart"
        Me.mnsampaneuart.Size = New System.Drawing.Size(848, 26)
        Me.mnsampaneuart.Text = "aneurysm in cerebral artery"
        '
        'mnsampaneuhead
        '
        Me.mnsampaneuhead.Name = "mnsampaneuhead"
        Me.mnsampaneuhead.Size = New System.Drawing.Size(848, 26)
        Me.mnsampaneuhead.Text = "aneurysm presenting as history of headaches"
        '
        'mnsamplkeflu
        '
        Me.mnsamplkeflu.Name = "mnsamplkeflu"
        Me.mnsamplkeflu.Size = New System.Drawing.Size(848, 26)
        Me.mnsamplkeflu.Text = "recurrent influenza-like symptoms"
        '
        'mnsampmig1
        '
        Me.mnsampmig1.Name = "mnsampmig1"
        Me.mnsampmig1.Size = New System.Drawing.Size(848, 26)
        Me.mnsampmig1.Text = "migraine symptoms"
        '
        'mncompmig
        '
        Me.mncompmig.Name = "mncompmig"
        Me.mncompmig.Size = New System.Drawing.Size(848, 26)
        Me.mncompmig.Text = "complex migraine symptoms"
        '
        'mnHelp
        '
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnOverview, Me.mnHelpInf, Me.helpircconcepts, Me.mnHelpCom, Me.mnAcor})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(55, 24)
        Me.mnHelp.Text = "Help"
        '
        'mnOverview
        '
        Me.mnOverview.Name = "mnOverview"
        Me.mnOverview.Size = New System.Drawing.Size(364, 26)
        Me.mnOverview.Text = "Overview"
        '
        'mnHelpInf
        '
        Me.mnHelpInf.Name = "mnHelpInf"
        Me.mnHelpInf.Size = New System.Drawing.Size(364, 26)
        Me.mnHelpInf.Text = "Analysis/Inference Result Interpretation"
        '
        'helpircconcepts
        '
        Me.helpircconcepts.Name = "helpircconcepts"
        Me.helpircconcepts.Size = New System.Drawing.Size(364, 26)
        Me.helpircconcepts.Text = "IRC terminoloogy and concepts"
        '
        'mnHelpCom
        '
        Me.mnHelpCom.Name = "mnHelpCom"
        Me.mnHelpCom.Size = New System.Drawing.Size(364, 26)
        Me.mnHelpCom.Text = "Common Brain Symptoms (from sources)"
        '
        'mnAcor
        '
        Me.mnAcor.Name = "mnAcor"
        Me.mnAcor.Size = New System.Drawing.Size(364, 26)
        Me.mnAcor.Text = "Acronyms/Abbreviations"
        '
        'mnsamprectias
        '
        Me.mnsamprectias.Name = "mnsamprectias"
        Me.mnsamprectias.Size = New System.Drawing.Size(848, 26)
        Me.mnsamprectias.Text = "aneurysm causing recurrent TIAs"
        '
        'inquiry
        '
        Me.inquiry.Location = New System.Drawing.Point(79, 44)
        Me.inquiry.Margin = New System.Windows.Forms.Padding(4)
        Me.inquiry.Multiline = True
        Me.inquiry.Name = "inquiry"
        Me.inquiry.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.inquiry.Size = New System.Drawing.Size(776, 43)
        Me.inquiry.TabIndex = 76
        '
        'mnsampaneu1
        '
        Me.mnsampaneu1.Name = "mnsampaneu1"
        Me.mnsampaneu1.Size = New System.Drawing.Size(848, 26)
        Me.mnsampaneu1.Text = "anurysms in the family"
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.OptionsToolStripMenuItem, Me.mnReports, Me.mnSamples, Me.mnSamples2, Me.CommonMentalIssuesToolStripMenuItem, Me.mnHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1393, 28)
        Me.MainMenu1.TabIndex = 81
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UseRulesToolStripMenuItem, Me.AskQuestionsToolStripMenuItem, Me.DisplayInformationMessagesToolStripMenuItem, Me.ListMaximumof20ResultsOnlyToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(75, 24)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'UseRulesToolStripMenuItem
        '
        Me.UseRulesToolStripMenuItem.Name = "UseRulesToolStripMenuItem"
        Me.UseRulesToolStripMenuItem.Size = New System.Drawing.Size(300, 26)
        Me.UseRulesToolStripMenuItem.Text = "Use Rules"
        '
        'AskQuestionsToolStripMenuItem
        '
        Me.AskQuestionsToolStripMenuItem.Name = "AskQuestionsToolStripMenuItem"
        Me.AskQuestionsToolStripMenuItem.Size = New System.Drawing.Size(300, 26)
        Me.AskQuestionsToolStripMenuItem.Text = "Ask Questions"
        '
        'DisplayInformationMessagesToolStripMenuItem
        '
        Me.DisplayInformationMessagesToolStripMenuItem.Name = "DisplayInformationMessagesToolStripMenuItem"
        Me.DisplayInformationMessagesToolStripMenuItem.Size = New System.Drawing.Size(300, 26)
        Me.DisplayInformationMessagesToolStripMenuItem.Text = "Display Information Messages"
        '
        'ListMaximumof20ResultsOnlyToolStripMenuItem
        '
        Me.ListMaximumof20ResultsOnlyToolStripMenuItem.Name = "ListMaximumof20ResultsOnlyToolStripMenuItem"
        Me.ListMaximumof20ResultsOnlyToolStripMenuItem.Size = New System.Drawing.Size(300, 26)
        Me.ListMaximumof20ResultsOnlyToolStripMenuItem.Text = "List maximum of 20 results only"
        '
        'mnReports
        '
        Me.mnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnextract, Me.mnRepAne, Me.mnRepBrain, Me.mnRepDisease, Me.mnRepInf, Me.mnRepMig, Me.mnRepMigTrig, Me.mnRepMisd, Me.mnRepPsych, Me.mnRepStroke, Me.mnRepTumor, Me.mnRepTIA, Me.mnRepAppInc, Me.mnrepvot1})
        Me.mnReports.Name = "mnReports"
        Me.mnReports.Size = New System.Drawing.Size(74, 24)
        Me.mnReports.Text = "Reports"
        '
        'mnextract
        '
        Me.mnextract.Enabled = False
        Me.mnextract.Name = "mnextract"
        Me.mnextract.Size = New System.Drawing.Size(499, 26)
        Me.mnextract.Text = "(information is extracted from this database)"
        '
        'mnRepAne
        '
        Me.mnRepAne.Name = "mnRepAne"
        Me.mnRepAne.Size = New System.Drawing.Size(499, 26)
        Me.mnRepAne.Text = "Aneurysm Symptoms/Stats"
        '
        'mnRepBrain
        '
        Me.mnRepBrain.Name = "mnRepBrain"
        Me.mnRepBrain.Size = New System.Drawing.Size(499, 26)
        Me.mnRepBrain.Text = "Brain symptoms summary"
        '
        'mnRepDisease
        '
        Me.mnRepDisease.Name = "mnRepDisease"
        Me.mnRepDisease.Size = New System.Drawing.Size(499, 26)
        Me.mnRepDisease.Text = "Disease Process symptoms/stats"
        '
        'mnSamples2
        '
        Me.mnSamples2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSamp201, Me.mnSamp202, Me.mnSamp203, Me.mnSamp2004, Me.mnSamp205, Me.mnSamp0206, Me.mnSamp207, Me.mnsamplossofarm, Me.mnsampaneu1, Me.mnsamprectias, Me.mnsampaneuart, Me.mnsampaneuhead, Me.mnsamplkeflu, Me.mnsampmig1, Me.mncompmig, Me.BipolarDisorderToolStripMenuItem})
        Me.mnSamples2.Name = "mnSamples2"
        Me.mnSamples2.Size = New System.Drawing.Size(155, 24)
        Me.mnSamples2.Text = "Predefined Inquiries"
        '
        'mnSamp201
        '
        Me.mnSamp201.Name = "mnSamp201"
        Me.mnSamp201.Size = New System.Drawing.Size(848, 26)
        Me.mnSamp201.Text = "periods stopped, blurred vision"
        '
        'mnSamp202
        '
        Me.mnSamp202.Name = "mnSamp202"
        Me.mnSamp202.Size = New System.Drawing.Size(848, 26)
        Me.mnSamp202.Text = "headache/s,personality changes,lethargy or lassitude"
        '
        'mnSamp203
        '
        Me.mnSamp203.Name = "mnSamp203"
        Me.mnSamp203.Size = New System.Drawing.Size(848, 26)
        Me.mnSamp203.Text = "elevated blood pressure,palpitations,severe headache,recurrent infections"
        '
        'mnSamp2004
        '
        Me.mnSamp2004.Name = "mnSamp2004"
        Me.mnSamp2004.Size = New System.Drawing.Size(848, 26)
        Me.mnSamp2004.Text = "TIA - absent speech,speech difficulties,paralysis in legs,paralysis in arm,an unwa" & _
    "nted word popping into a sentence"
        '
        'mnSamp205
        '
        Me.mnSamp205.Name = "mnSamp205"
        Me.mnSamp205.Size = New System.Drawing.Size(848, 26)
        Me.mnSamp205.Text = "not MS diagnosis so TIA diagnosed"
        '
        'mnSamp0206
        '
        Me.mnSamp0206.Name = "mnSamp0206"
        Me.mnSamp0206.Size = New System.Drawing.Size(848, 26)
        Me.mnSamp0206.Text = "tingling,numbness,continual"
        '
        'mnSamp207
        '
        Me.mnSamp207.Name = "mnSamp207"
        Me.mnSamp207.Size = New System.Drawing.Size(848, 26)
        Me.mnSamp207.Text = "Guillan Barre symptoms"
        '
        'mnsamplossofarm
        '
        Me.mnsamplossofarm.Name = "mnsamplossofarm"
        Me.mnsamplossofarm.Size = New System.Drawing.Size(848, 26)
        Me.mnsamplossofarm.Text = "loss of arm control and other symptoms"
        '
        'BipolarDisorderToolStripMenuItem
        '
        Me.BipolarDisorderToolStripMenuItem.Name = "BipolarDisorderToolStripMenuItem"
        Me.BipolarDisorderToolStripMenuItem.Size = New System.Drawing.Size(848, 26)
        Me.BipolarDisorderToolStripMenuItem.Text = "bipolar disorder"
        '
        'CommonMentalIssuesToolStripMenuItem
        '
        Me.CommonMentalIssuesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelfHarmToolStripMenuItem, Me.PsttraumaticStressDisorderPTSDToolStripMenuItem, Me.AntenatalAndPostnatalMentalHealthToolStripMenuItem, Me.DepressionToolStripMenuItem, Me.AnxietyAndPanicDisordersToolStripMenuItem, Me.ObsessivecompulsiveDisordeCOPDOrOCDToolStripMenuItem, Me.SocialAnxietyDisorderToolStripMenuItem})
        Me.CommonMentalIssuesToolStripMenuItem.Name = "CommonMentalIssuesToolStripMenuItem"
        Me.CommonMentalIssuesToolStripMenuItem.Size = New System.Drawing.Size(176, 24)
        Me.CommonMentalIssuesToolStripMenuItem.Text = "Common Mental Issues"
        '
        'SelfHarmToolStripMenuItem
        '
        Me.SelfHarmToolStripMenuItem.Name = "SelfHarmToolStripMenuItem"
        Me.SelfHarmToolStripMenuItem.Size = New System.Drawing.Size(400, 26)
        Me.SelfHarmToolStripMenuItem.Text = "Self Harm"
        '
        'PsttraumaticStressDisorderPTSDToolStripMenuItem
        '
        Me.PsttraumaticStressDisorderPTSDToolStripMenuItem.Name = "PsttraumaticStressDisorderPTSDToolStripMenuItem"
        Me.PsttraumaticStressDisorderPTSDToolStripMenuItem.Size = New System.Drawing.Size(400, 26)
        Me.PsttraumaticStressDisorderPTSDToolStripMenuItem.Text = "Post-traumatic Stress Disorder (PTSD)"
        '
        'AntenatalAndPostnatalMentalHealthToolStripMenuItem
        '
        Me.AntenatalAndPostnatalMentalHealthToolStripMenuItem.Name = "AntenatalAndPostnatalMentalHealthToolStripMenuItem"
        Me.AntenatalAndPostnatalMentalHealthToolStripMenuItem.Size = New System.Drawing.Size(400, 26)
        Me.AntenatalAndPostnatalMentalHealthToolStripMenuItem.Text = "Antenatal and Postnatal Mental Health"
        '
        'DepressionToolStripMenuItem
        '
        Me.DepressionToolStripMenuItem.Name = "DepressionToolStripMenuItem"
        Me.DepressionToolStripMenuItem.Size = New System.Drawing.Size(400, 26)
        Me.DepressionToolStripMenuItem.Text = "Depression"
        '
        'AnxietyAndPanicDisordersToolStripMenuItem
        '
        Me.AnxietyAndPanicDisordersToolStripMenuItem.Name = "AnxietyAndPanicDisordersToolStripMenuItem"
        Me.AnxietyAndPanicDisordersToolStripMenuItem.Size = New System.Drawing.Size(400, 26)
        Me.AnxietyAndPanicDisordersToolStripMenuItem.Text = "Anxiety and Panic Disorders"
        '
        'ObsessivecompulsiveDisordeCOPDOrOCDToolStripMenuItem
        '
        Me.ObsessivecompulsiveDisordeCOPDOrOCDToolStripMenuItem.Name = "ObsessivecompulsiveDisordeCOPDOrOCDToolStripMenuItem"
        Me.ObsessivecompulsiveDisordeCOPDOrOCDToolStripMenuItem.Size = New System.Drawing.Size(400, 26)
        Me.ObsessivecompulsiveDisordeCOPDOrOCDToolStripMenuItem.Text = "Obsessive-compulsive Disorde (COPD or OCD)"
        '
        'SocialAnxietyDisorderToolStripMenuItem
        '
        Me.SocialAnxietyDisorderToolStripMenuItem.Name = "SocialAnxietyDisorderToolStripMenuItem"
        Me.SocialAnxietyDisorderToolStripMenuItem.Size = New System.Drawing.Size(400, 26)
        Me.SocialAnxietyDisorderToolStripMenuItem.Text = "Social Anxiety Disorder"
        '
        'firstevent
        '
        Me.firstevent.BackColor = System.Drawing.SystemColors.Control
        Me.firstevent.Cursor = System.Windows.Forms.Cursors.Default
        Me.firstevent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.firstevent.Location = New System.Drawing.Point(414, 292)
        Me.firstevent.Margin = New System.Windows.Forms.Padding(4)
        Me.firstevent.Name = "firstevent"
        Me.firstevent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.firstevent.Size = New System.Drawing.Size(227, 22)
        Me.firstevent.TabIndex = 53
        Me.firstevent.Text = "first event and continual"
        Me.ToolTip1.SetToolTip(Me.firstevent, "one or more symptoms take place at least once a week")
        Me.firstevent.UseVisualStyleBackColor = False
        '
        'heatinhead
        '
        Me.heatinhead.BackColor = System.Drawing.SystemColors.Control
        Me.heatinhead.Cursor = System.Windows.Forms.Cursors.Default
        Me.heatinhead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.heatinhead.Location = New System.Drawing.Point(4, 193)
        Me.heatinhead.Margin = New System.Windows.Forms.Padding(4)
        Me.heatinhead.Name = "heatinhead"
        Me.heatinhead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.heatinhead.Size = New System.Drawing.Size(272, 33)
        Me.heatinhead.TabIndex = 64
        Me.heatinhead.Text = "heat flowing in the head"
        Me.heatinhead.UseVisualStyleBackColor = False
        '
        'analyze
        '
        Me.analyze.Image = CType(resources.GetObject("analyze.Image"), System.Drawing.Image)
        Me.analyze.Location = New System.Drawing.Point(179, 20)
        Me.analyze.Margin = New System.Windows.Forms.Padding(4)
        Me.analyze.Name = "analyze"
        Me.analyze.Size = New System.Drawing.Size(132, 119)
        Me.analyze.TabIndex = 96
        Me.analyze.TabStop = False
        '
        'Label6b
        '
        Me.Label6b.BackColor = System.Drawing.SystemColors.Control
        Me.Label6b.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6b.Image = CType(resources.GetObject("Label6b.Image"), System.Drawing.Image)
        Me.Label6b.Location = New System.Drawing.Point(309, 857)
        Me.Label6b.Margin = New System.Windows.Forms.Padding(4)
        Me.Label6b.Name = "Label6b"
        Me.Label6b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6b.Size = New System.Drawing.Size(115, 36)
        Me.Label6b.TabIndex = 95
        Me.Label6b.TabStop = False
        Me.Label6b.Visible = False
        '
        'Label17b
        '
        Me.Label17b.BackColor = System.Drawing.SystemColors.Control
        Me.Label17b.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17b.Image = CType(resources.GetObject("Label17b.Image"), System.Drawing.Image)
        Me.Label17b.Location = New System.Drawing.Point(331, 508)
        Me.Label17b.Margin = New System.Windows.Forms.Padding(4)
        Me.Label17b.Name = "Label17b"
        Me.Label17b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17b.Size = New System.Drawing.Size(115, 36)
        Me.Label17b.TabIndex = 94
        Me.Label17b.TabStop = False
        Me.Label17b.Visible = False
        '
        'Label16b
        '
        Me.Label16b.BackColor = System.Drawing.SystemColors.Control
        Me.Label16b.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16b.Image = CType(resources.GetObject("Label16b.Image"), System.Drawing.Image)
        Me.Label16b.Location = New System.Drawing.Point(341, 798)
        Me.Label16b.Margin = New System.Windows.Forms.Padding(4)
        Me.Label16b.Name = "Label16b"
        Me.Label16b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16b.Size = New System.Drawing.Size(125, 36)
        Me.Label16b.TabIndex = 93
        Me.Label16b.TabStop = False
        Me.Label16b.Visible = False
        '
        'label2b
        '
        Me.label2b.BackColor = System.Drawing.SystemColors.Control
        Me.label2b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label2b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label2b.Image = CType(resources.GetObject("label2b.Image"), System.Drawing.Image)
        Me.label2b.Location = New System.Drawing.Point(341, 699)
        Me.label2b.Margin = New System.Windows.Forms.Padding(4)
        Me.label2b.Name = "label2b"
        Me.label2b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label2b.Size = New System.Drawing.Size(115, 36)
        Me.label2b.TabIndex = 92
        Me.label2b.TabStop = False
        Me.label2b.Visible = False
        '
        'search
        '
        Me.search.AcceptsReturn = True
        Me.search.BackColor = System.Drawing.SystemColors.Window
        Me.search.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.search.ForeColor = System.Drawing.SystemColors.WindowText
        Me.search.Location = New System.Drawing.Point(160, 158)
        Me.search.Margin = New System.Windows.Forms.Padding(4)
        Me.search.MaxLength = 0
        Me.search.Name = "search"
        Me.search.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.search.Size = New System.Drawing.Size(171, 22)
        Me.search.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.search, "Narrows down the Selection List (symptoms/signs). Use space or comma as separator" & _
        ".")
        '
        'label15b
        '
        Me.label15b.BackColor = System.Drawing.SystemColors.Control
        Me.label15b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label15b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label15b.Image = CType(resources.GetObject("label15b.Image"), System.Drawing.Image)
        Me.label15b.Location = New System.Drawing.Point(331, 551)
        Me.label15b.Margin = New System.Windows.Forms.Padding(4)
        Me.label15b.Name = "label15b"
        Me.label15b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label15b.Size = New System.Drawing.Size(115, 36)
        Me.label15b.TabIndex = 91
        Me.label15b.TabStop = False
        Me.label15b.Visible = False
        '
        'label14b
        '
        Me.label14b.BackColor = System.Drawing.SystemColors.Control
        Me.label14b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label14b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label14b.Image = CType(resources.GetObject("label14b.Image"), System.Drawing.Image)
        Me.label14b.Location = New System.Drawing.Point(331, 601)
        Me.label14b.Margin = New System.Windows.Forms.Padding(4)
        Me.label14b.Name = "label14b"
        Me.label14b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label14b.Size = New System.Drawing.Size(115, 36)
        Me.label14b.TabIndex = 90
        Me.label14b.TabStop = False
        Me.label14b.Visible = False
        '
        'label13b
        '
        Me.label13b.BackColor = System.Drawing.SystemColors.Control
        Me.label13b.Cursor = System.Windows.Forms.Cursors.Default
        Me.label13b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label13b.Image = CType(resources.GetObject("label13b.Image"), System.Drawing.Image)
        Me.label13b.Location = New System.Drawing.Point(331, 650)
        Me.label13b.Margin = New System.Windows.Forms.Padding(4)
        Me.label13b.Name = "label13b"
        Me.label13b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label13b.Size = New System.Drawing.Size(115, 36)
        Me.label13b.TabIndex = 89
        Me.label13b.TabStop = False
        Me.label13b.Visible = False
        '
        'Label6c
        '
        Me.Label6c.BackColor = System.Drawing.SystemColors.Control
        Me.Label6c.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6c.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6c.Image = CType(resources.GetObject("Label6c.Image"), System.Drawing.Image)
        Me.Label6c.Location = New System.Drawing.Point(341, 758)
        Me.Label6c.Margin = New System.Windows.Forms.Padding(4)
        Me.Label6c.Name = "Label6c"
        Me.Label6c.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6c.Size = New System.Drawing.Size(115, 36)
        Me.Label6c.TabIndex = 88
        Me.Label6c.TabStop = False
        Me.Label6c.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.Location = New System.Drawing.Point(373, 226)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(115, 36)
        Me.Label6.TabIndex = 87
        Me.Label6.TabStop = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.Location = New System.Drawing.Point(256, 226)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(115, 36)
        Me.Label17.TabIndex = 86
        Me.Label17.TabStop = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.Location = New System.Drawing.Point(128, 226)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(125, 36)
        Me.Label16.TabIndex = 85
        Me.Label16.TabStop = False
        '
        'label15
        '
        Me.label15.BackColor = System.Drawing.SystemColors.Control
        Me.label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label15.Image = CType(resources.GetObject("label15.Image"), System.Drawing.Image)
        Me.label15.Location = New System.Drawing.Point(341, 187)
        Me.label15.Margin = New System.Windows.Forms.Padding(4)
        Me.label15.Name = "label15"
        Me.label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label15.Size = New System.Drawing.Size(115, 36)
        Me.label15.TabIndex = 84
        Me.label15.TabStop = False
        '
        'label14
        '
        Me.label14.BackColor = System.Drawing.SystemColors.Control
        Me.label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label14.Image = CType(resources.GetObject("label14.Image"), System.Drawing.Image)
        Me.label14.Location = New System.Drawing.Point(224, 187)
        Me.label14.Margin = New System.Windows.Forms.Padding(4)
        Me.label14.Name = "label14"
        Me.label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label14.Size = New System.Drawing.Size(115, 36)
        Me.label14.TabIndex = 83
        Me.label14.TabStop = False
        '
        'label13
        '
        Me.label13.BackColor = System.Drawing.SystemColors.Control
        Me.label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label13.Image = CType(resources.GetObject("label13.Image"), System.Drawing.Image)
        Me.label13.Location = New System.Drawing.Point(107, 187)
        Me.label13.Margin = New System.Windows.Forms.Padding(4)
        Me.label13.Name = "label13"
        Me.label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label13.Size = New System.Drawing.Size(115, 36)
        Me.label13.TabIndex = 82
        Me.label13.TabStop = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.analyze)
        Me.Frame4.Controls.Add(Me.Label6b)
        Me.Frame4.Controls.Add(Me.Label17b)
        Me.Frame4.Controls.Add(Me.Label16b)
        Me.Frame4.Controls.Add(Me.label2b)
        Me.Frame4.Controls.Add(Me.label15b)
        Me.Frame4.Controls.Add(Me.label14b)
        Me.Frame4.Controls.Add(Me.label13b)
        Me.Frame4.Controls.Add(Me.Label6c)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.Controls.Add(Me.Label17)
        Me.Frame4.Controls.Add(Me.Label16)
        Me.Frame4.Controls.Add(Me.label15)
        Me.Frame4.Controls.Add(Me.label14)
        Me.Frame4.Controls.Add(Me.label13)
        Me.Frame4.Controls.Add(Me.label2)
        Me.Frame4.Controls.Add(Me.List13)
        Me.Frame4.Controls.Add(Me.List4)
        Me.Frame4.Controls.Add(Me.List8)
        Me.Frame4.Controls.Add(Me.List5)
        Me.Frame4.Controls.Add(Me.Command6)
        Me.Frame4.Controls.Add(Me.Command5)
        Me.Frame4.Controls.Add(Me.search)
        Me.Frame4.Controls.Add(Me.List7)
        Me.Frame4.Controls.Add(Me.List1)
        Me.Frame4.Controls.Add(Me.Label12)
        Me.Frame4.Controls.Add(Me.searchlabel)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(863, 44)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(503, 873)
        Me.Frame4.TabIndex = 80
        Me.Frame4.TabStop = False
        '
        'label2
        '
        Me.label2.BackColor = System.Drawing.SystemColors.Control
        Me.label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.label2.Image = CType(resources.GetObject("label2.Image"), System.Drawing.Image)
        Me.label2.Location = New System.Drawing.Point(11, 226)
        Me.label2.Margin = New System.Windows.Forms.Padding(4)
        Me.label2.Name = "label2"
        Me.label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label2.Size = New System.Drawing.Size(115, 36)
        Me.label2.TabIndex = 81
        Me.label2.TabStop = False
        '
        'List13
        '
        Me.List13.BackColor = System.Drawing.SystemColors.Window
        Me.List13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List13.Cursor = System.Windows.Forms.Cursors.Default
        Me.List13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List13.IntegralHeight = False
        Me.List13.ItemHeight = 16
        Me.List13.Location = New System.Drawing.Point(11, 798)
        Me.List13.Margin = New System.Windows.Forms.Padding(4)
        Me.List13.Name = "List13"
        Me.List13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List13.Size = New System.Drawing.Size(267, 45)
        Me.List13.Sorted = True
        Me.List13.TabIndex = 80
        Me.List13.Visible = False
        '
        'List4
        '
        Me.List4.BackColor = System.Drawing.SystemColors.Window
        Me.List4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List4.Cursor = System.Windows.Forms.Cursors.Default
        Me.List4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List4.IntegralHeight = False
        Me.List4.ItemHeight = 16
        Me.List4.Location = New System.Drawing.Point(11, 738)
        Me.List4.Margin = New System.Windows.Forms.Padding(4)
        Me.List4.Name = "List4"
        Me.List4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List4.Size = New System.Drawing.Size(267, 45)
        Me.List4.Sorted = True
        Me.List4.TabIndex = 79
        Me.List4.Visible = False
        '
        'List8
        '
        Me.List8.BackColor = System.Drawing.SystemColors.Window
        Me.List8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List8.Cursor = System.Windows.Forms.Cursors.Default
        Me.List8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List8.IntegralHeight = False
        Me.List8.ItemHeight = 16
        Me.List8.Location = New System.Drawing.Point(11, 679)
        Me.List8.Margin = New System.Windows.Forms.Padding(4)
        Me.List8.Name = "List8"
        Me.List8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List8.Size = New System.Drawing.Size(278, 48)
        Me.List8.TabIndex = 50
        Me.List8.Visible = False
        '
        'List5
        '
        Me.List5.BackColor = System.Drawing.SystemColors.Window
        Me.List5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List5.Cursor = System.Windows.Forms.Cursors.Default
        Me.List5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List5.IntegralHeight = False
        Me.List5.ItemHeight = 16
        Me.List5.Location = New System.Drawing.Point(11, 591)
        Me.List5.Margin = New System.Windows.Forms.Padding(4)
        Me.List5.Name = "List5"
        Me.List5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List5.Size = New System.Drawing.Size(289, 87)
        Me.List5.Sorted = True
        Me.List5.TabIndex = 49
        Me.List5.Visible = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(331, 58)
        Me.Command6.Margin = New System.Windows.Forms.Padding(4)
        Me.Command6.Name = "Command6"
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(151, 50)
        Me.Command6.TabIndex = 25
        Me.Command6.Text = "clear checked items"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(331, 20)
        Me.Command5.Margin = New System.Windows.Forms.Padding(4)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(151, 31)
        Me.Command5.TabIndex = 24
        Me.Command5.Text = "clear inquiry"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'List7
        '
        Me.List7.BackColor = System.Drawing.SystemColors.Window
        Me.List7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List7.Cursor = System.Windows.Forms.Cursors.Default
        Me.List7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List7.IntegralHeight = False
        Me.List7.ItemHeight = 16
        Me.List7.Location = New System.Drawing.Point(11, 463)
        Me.List7.Margin = New System.Windows.Forms.Padding(4)
        Me.List7.Name = "List7"
        Me.List7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List7.Size = New System.Drawing.Size(299, 126)
        Me.List7.Sorted = True
        Me.List7.TabIndex = 8
        Me.List7.Visible = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = False
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(7, 260)
        Me.List1.Margin = New System.Windows.Forms.Padding(4)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(481, 136)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(11, 197)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(87, 16)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "Selection List"
        '
        'searchlabel
        '
        Me.searchlabel.BackColor = System.Drawing.SystemColors.Control
        Me.searchlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.searchlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.searchlabel.Location = New System.Drawing.Point(11, 162)
        Me.searchlabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.searchlabel.Name = "searchlabel"
        Me.searchlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.searchlabel.Size = New System.Drawing.Size(140, 21)
        Me.searchlabel.TabIndex = 9
        Me.searchlabel.Text = "Search Selection List"
        '
        'intermittent
        '
        Me.intermittent.BackColor = System.Drawing.SystemColors.Control
        Me.intermittent.Cursor = System.Windows.Forms.Cursors.Default
        Me.intermittent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.intermittent.Location = New System.Drawing.Point(11, 73)
        Me.intermittent.Margin = New System.Windows.Forms.Padding(4)
        Me.intermittent.Name = "intermittent"
        Me.intermittent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.intermittent.Size = New System.Drawing.Size(225, 44)
        Me.intermittent.TabIndex = 31
        Me.intermittent.Text = "symptoms may last for days but go away eventually"
        Me.intermittent.UseVisualStyleBackColor = False
        '
        'nightheadache
        '
        Me.nightheadache.BackColor = System.Drawing.SystemColors.Control
        Me.nightheadache.Cursor = System.Windows.Forms.Cursors.Default
        Me.nightheadache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nightheadache.Location = New System.Drawing.Point(11, 135)
        Me.nightheadache.Margin = New System.Windows.Forms.Padding(4)
        Me.nightheadache.Name = "nightheadache"
        Me.nightheadache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nightheadache.Size = New System.Drawing.Size(215, 41)
        Me.nightheadache.TabIndex = 59
        Me.nightheadache.Text = "awakening at night because of headache"
        Me.nightheadache.UseVisualStyleBackColor = False
        '
        'infections
        '
        Me.infections.BackColor = System.Drawing.SystemColors.Control
        Me.infections.Cursor = System.Windows.Forms.Cursors.Default
        Me.infections.ForeColor = System.Drawing.SystemColors.ControlText
        Me.infections.Location = New System.Drawing.Point(11, 111)
        Me.infections.Margin = New System.Windows.Forms.Padding(4)
        Me.infections.Name = "infections"
        Me.infections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.infections.Size = New System.Drawing.Size(193, 29)
        Me.infections.TabIndex = 39
        Me.infections.Text = "history of infections"
        Me.infections.UseVisualStyleBackColor = False
        '
        'quiver
        '
        Me.quiver.BackColor = System.Drawing.SystemColors.Control
        Me.quiver.Cursor = System.Windows.Forms.Cursors.Default
        Me.quiver.ForeColor = System.Drawing.SystemColors.ControlText
        Me.quiver.Location = New System.Drawing.Point(11, 76)
        Me.quiver.Margin = New System.Windows.Forms.Padding(4)
        Me.quiver.Name = "quiver"
        Me.quiver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.quiver.Size = New System.Drawing.Size(225, 37)
        Me.quiver.TabIndex = 38
        Me.quiver.Text = "tremor, or quiver in a limb, in a neonate or newborn"
        Me.quiver.UseVisualStyleBackColor = False
        '
        'largehead
        '
        Me.largehead.BackColor = System.Drawing.SystemColors.Control
        Me.largehead.Cursor = System.Windows.Forms.Cursors.Default
        Me.largehead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.largehead.Location = New System.Drawing.Point(11, 48)
        Me.largehead.Margin = New System.Windows.Forms.Padding(4)
        Me.largehead.Name = "largehead"
        Me.largehead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.largehead.Size = New System.Drawing.Size(215, 30)
        Me.largehead.TabIndex = 37
        Me.largehead.Text = "large head in a child"
        Me.largehead.UseVisualStyleBackColor = False
        '
        'triggers
        '
        Me.triggers.BackColor = System.Drawing.SystemColors.Control
        Me.triggers.Cursor = System.Windows.Forms.Cursors.Default
        Me.triggers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.triggers.Location = New System.Drawing.Point(11, 55)
        Me.triggers.Margin = New System.Windows.Forms.Padding(4)
        Me.triggers.Name = "triggers"
        Me.triggers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.triggers.Size = New System.Drawing.Size(243, 21)
        Me.triggers.TabIndex = 30
        Me.triggers.Text = "there appear to be triggers"
        Me.triggers.UseVisualStyleBackColor = False
        '
        'allergy
        '
        Me.allergy.BackColor = System.Drawing.SystemColors.Control
        Me.allergy.Cursor = System.Windows.Forms.Cursors.Default
        Me.allergy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.allergy.Location = New System.Drawing.Point(11, 30)
        Me.allergy.Margin = New System.Windows.Forms.Padding(4)
        Me.allergy.Name = "allergy"
        Me.allergy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.allergy.Size = New System.Drawing.Size(193, 21)
        Me.allergy.TabIndex = 29
        Me.allergy.Text = "history of allergy"
        Me.allergy.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.heatinhead)
        Me.Frame6.Controls.Add(Me.aneurysmsinfamily)
        Me.Frame6.Controls.Add(Me.painbehindeyes)
        Me.Frame6.Controls.Add(Me.heavylifting)
        Me.Frame6.Controls.Add(Me.weird)
        Me.Frame6.Controls.Add(Me.drowning)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(521, 68)
        Me.Frame6.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(308, 226)
        Me.Frame6.TabIndex = 28
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Aneurysm Related (tick if experienced)"
        '
        'weird
        '
        Me.weird.BackColor = System.Drawing.SystemColors.Control
        Me.weird.Cursor = System.Windows.Forms.Cursors.Default
        Me.weird.ForeColor = System.Drawing.SystemColors.ControlText
        Me.weird.Location = New System.Drawing.Point(4, 59)
        Me.weird.Margin = New System.Windows.Forms.Padding(4)
        Me.weird.Name = "weird"
        Me.weird.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.weird.Size = New System.Drawing.Size(272, 44)
        Me.weird.TabIndex = 40
        Me.weird.Text = "time lapses or ""weird"" experiences lasting a relatively say 40 minutes max)"
        Me.weird.UseVisualStyleBackColor = False
        '
        'drowning
        '
        Me.drowning.BackColor = System.Drawing.SystemColors.Control
        Me.drowning.Cursor = System.Windows.Forms.Cursors.Default
        Me.drowning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.drowning.Location = New System.Drawing.Point(4, 20)
        Me.drowning.Margin = New System.Windows.Forms.Padding(4)
        Me.drowning.Name = "drowning"
        Me.drowning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.drowning.Size = New System.Drawing.Size(272, 38)
        Me.drowning.TabIndex = 36
        Me.drowning.Text = "a sensation of drowning or water over the head or similar"
        Me.drowning.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.migrainesfamily)
        Me.Frame2.Controls.Add(Me.historyofmigraines)
        Me.Frame2.Controls.Add(Me.sound)
        Me.Frame2.Controls.Add(Me.light)
        Me.Frame2.Controls.Add(Me.intermittent)
        Me.Frame2.Controls.Add(Me.triggers)
        Me.Frame2.Controls.Add(Me.allergy)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(22, 60)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(247, 228)
        Me.Frame2.TabIndex = 26
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Migraine Related"
        '
        'migrainesfamily
        '
        Me.migrainesfamily.BackColor = System.Drawing.SystemColors.Control
        Me.migrainesfamily.Cursor = System.Windows.Forms.Cursors.Default
        Me.migrainesfamily.ForeColor = System.Drawing.SystemColors.ControlText
        Me.migrainesfamily.Location = New System.Drawing.Point(11, 185)
        Me.migrainesfamily.Margin = New System.Windows.Forms.Padding(4)
        Me.migrainesfamily.Name = "migrainesfamily"
        Me.migrainesfamily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.migrainesfamily.Size = New System.Drawing.Size(172, 25)
        Me.migrainesfamily.TabIndex = 63
        Me.migrainesfamily.Text = "migraines in the family"
        Me.migrainesfamily.UseVisualStyleBackColor = False
        '
        'historyofmigraines
        '
        Me.historyofmigraines.BackColor = System.Drawing.SystemColors.Control
        Me.historyofmigraines.Cursor = System.Windows.Forms.Cursors.Default
        Me.historyofmigraines.ForeColor = System.Drawing.SystemColors.ControlText
        Me.historyofmigraines.Location = New System.Drawing.Point(11, 165)
        Me.historyofmigraines.Margin = New System.Windows.Forms.Padding(4)
        Me.historyofmigraines.Name = "historyofmigraines"
        Me.historyofmigraines.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.historyofmigraines.Size = New System.Drawing.Size(225, 21)
        Me.historyofmigraines.TabIndex = 52
        Me.historyofmigraines.Text = "history of migraines"
        Me.historyofmigraines.UseVisualStyleBackColor = False
        '
        'sound
        '
        Me.sound.BackColor = System.Drawing.SystemColors.Control
        Me.sound.Cursor = System.Windows.Forms.Cursors.Default
        Me.sound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sound.Location = New System.Drawing.Point(11, 134)
        Me.sound.Margin = New System.Windows.Forms.Padding(4)
        Me.sound.Name = "sound"
        Me.sound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sound.Size = New System.Drawing.Size(215, 32)
        Me.sound.TabIndex = 51
        Me.sound.Text = "unusual sensitivity to sound"
        Me.sound.UseVisualStyleBackColor = False
        '
        'light
        '
        Me.light.BackColor = System.Drawing.SystemColors.Control
        Me.light.Cursor = System.Windows.Forms.Cursors.Default
        Me.light.ForeColor = System.Drawing.SystemColors.ControlText
        Me.light.Location = New System.Drawing.Point(11, 113)
        Me.light.Margin = New System.Windows.Forms.Padding(4)
        Me.light.Name = "light"
        Me.light.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.light.Size = New System.Drawing.Size(193, 21)
        Me.light.TabIndex = 34
        Me.light.Text = "unusual sensitivity to light"
        Me.light.UseVisualStyleBackColor = False
        '
        'abuse
        '
        Me.abuse.BackColor = System.Drawing.SystemColors.Control
        Me.abuse.Cursor = System.Windows.Forms.Cursors.Default
        Me.abuse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.abuse.Location = New System.Drawing.Point(405, 39)
        Me.abuse.Margin = New System.Windows.Forms.Padding(4)
        Me.abuse.Name = "abuse"
        Me.abuse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.abuse.Size = New System.Drawing.Size(257, 21)
        Me.abuse.TabIndex = 23
        Me.abuse.Text = "history of sexual or physical abuse"
        Me.abuse.UseVisualStyleBackColor = False
        '
        'headachehell
        '
        Me.headachehell.BackColor = System.Drawing.SystemColors.Control
        Me.headachehell.Cursor = System.Windows.Forms.Cursors.Default
        Me.headachehell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.headachehell.Location = New System.Drawing.Point(405, 20)
        Me.headachehell.Margin = New System.Windows.Forms.Padding(4)
        Me.headachehell.Name = "headachehell"
        Me.headachehell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.headachehell.Size = New System.Drawing.Size(257, 21)
        Me.headachehell.TabIndex = 22
        Me.headachehell.Text = "headache from hell, worst ever"
        Me.headachehell.UseVisualStyleBackColor = False
        '
        'over70
        '
        Me.over70.BackColor = System.Drawing.SystemColors.Control
        Me.over70.Cursor = System.Windows.Forms.Cursors.Default
        Me.over70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.over70.Location = New System.Drawing.Point(299, 39)
        Me.over70.Margin = New System.Windows.Forms.Padding(4)
        Me.over70.Name = "over70"
        Me.over70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.over70.Size = New System.Drawing.Size(76, 21)
        Me.over70.TabIndex = 21
        Me.over70.Text = "65 +"
        Me.over70.UseVisualStyleBackColor = False
        '
        'male
        '
        Me.male.BackColor = System.Drawing.SystemColors.Control
        Me.male.Cursor = System.Windows.Forms.Cursors.Default
        Me.male.ForeColor = System.Drawing.SystemColors.ControlText
        Me.male.Location = New System.Drawing.Point(204, 39)
        Me.male.Margin = New System.Windows.Forms.Padding(4)
        Me.male.Name = "male"
        Me.male.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.male.Size = New System.Drawing.Size(76, 21)
        Me.male.TabIndex = 19
        Me.male.Text = "male"
        Me.male.UseVisualStyleBackColor = False
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(77, 15)
        Me.Combo1.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(107, 24)
        Me.Combo1.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(18, 15)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(65, 21)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Age group"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.progressiveoverdays)
        Me.Frame1.Controls.Add(Me.progressive)
        Me.Frame1.Controls.Add(Me.continualevent)
        Me.Frame1.Controls.Add(Me.onceoffevent)
        Me.Frame1.Controls.Add(Me.regularevent)
        Me.Frame1.Controls.Add(Me.firstevent)
        Me.Frame1.Controls.Add(Me.Frame6)
        Me.Frame1.Controls.Add(Me.Frame5)
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.Controls.Add(Me.abuse)
        Me.Frame1.Controls.Add(Me.headachehell)
        Me.Frame1.Controls.Add(Me.over70)
        Me.Frame1.Controls.Add(Me.child)
        Me.Frame1.Controls.Add(Me.male)
        Me.Frame1.Controls.Add(Me.female)
        Me.Frame1.Controls.Add(Me.Combo1)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(22, 92)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(833, 405)
        Me.Frame1.TabIndex = 78
        Me.Frame1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 292)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "General"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.onesidedweakness)
        Me.Frame5.Controls.Add(Me.nightheadache)
        Me.Frame5.Controls.Add(Me.infections)
        Me.Frame5.Controls.Add(Me.quiver)
        Me.Frame5.Controls.Add(Me.largehead)
        Me.Frame5.Controls.Add(Me.historyoftumor)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(277, 68)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(240, 226)
        Me.Frame5.TabIndex = 27
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Tumor Related"
        '
        'onesidedweakness
        '
        Me.onesidedweakness.AutoSize = True
        Me.onesidedweakness.Location = New System.Drawing.Point(11, 172)
        Me.onesidedweakness.Margin = New System.Windows.Forms.Padding(4)
        Me.onesidedweakness.Name = "onesidedweakness"
        Me.onesidedweakness.Size = New System.Drawing.Size(214, 36)
        Me.onesidedweakness.TabIndex = 60
        Me.onesidedweakness.Text = "clumsiness or weakness in one" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "arm or leg"
        Me.onesidedweakness.UseVisualStyleBackColor = True
        '
        'historyoftumor
        '
        Me.historyoftumor.BackColor = System.Drawing.SystemColors.Control
        Me.historyoftumor.Cursor = System.Windows.Forms.Cursors.Default
        Me.historyoftumor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.historyoftumor.Location = New System.Drawing.Point(11, 30)
        Me.historyoftumor.Margin = New System.Windows.Forms.Padding(4)
        Me.historyoftumor.Name = "historyoftumor"
        Me.historyoftumor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.historyoftumor.Size = New System.Drawing.Size(225, 21)
        Me.historyoftumor.TabIndex = 35
        Me.historyoftumor.Text = "family history of brain tumor"
        Me.historyoftumor.UseVisualStyleBackColor = False
        '
        'child
        '
        Me.child.BackColor = System.Drawing.SystemColors.Control
        Me.child.Cursor = System.Windows.Forms.Cursors.Default
        Me.child.ForeColor = System.Drawing.SystemColors.ControlText
        Me.child.Location = New System.Drawing.Point(299, 18)
        Me.child.Margin = New System.Windows.Forms.Padding(4)
        Me.child.Name = "child"
        Me.child.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.child.Size = New System.Drawing.Size(65, 21)
        Me.child.TabIndex = 20
        Me.child.Text = "child"
        Me.child.UseVisualStyleBackColor = False
        '
        'female
        '
        Me.female.BackColor = System.Drawing.SystemColors.Control
        Me.female.Cursor = System.Windows.Forms.Cursors.Default
        Me.female.ForeColor = System.Drawing.SystemColors.ControlText
        Me.female.Location = New System.Drawing.Point(204, 17)
        Me.female.Margin = New System.Windows.Forms.Padding(4)
        Me.female.Name = "female"
        Me.female.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.female.Size = New System.Drawing.Size(87, 21)
        Me.female.TabIndex = 18
        Me.female.Text = "female"
        Me.female.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 52)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Inquiry"
        '
        'List6
        '
        Me.List6.FormattingEnabled = True
        Me.List6.ItemHeight = 16
        Me.List6.Location = New System.Drawing.Point(33, 520)
        Me.List6.Name = "List6"
        Me.List6.Size = New System.Drawing.Size(236, 404)
        Me.List6.TabIndex = 85
        '
        'List3
        '
        Me.List3.FormattingEnabled = True
        Me.List3.ItemHeight = 16
        Me.List3.Location = New System.Drawing.Point(277, 520)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(248, 420)
        Me.List3.TabIndex = 86
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 501)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 16)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "IRC Score"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(275, 501)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(139, 16)
        Me.Label10.TabIndex = 88
        Me.Label10.Text = "Area/Psyche/Function"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(538, 501)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(192, 16)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "Resulsts. Click to display more."
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(23, 688)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(490, 347)
        Me.RichTextBox1.TabIndex = 106
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(533, 520)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(318, 436)
        Me.ListBox1.TabIndex = 107
        '
        'text2
        '
        Me.text2.Location = New System.Drawing.Point(874, 924)
        Me.text2.Name = "text2"
        Me.text2.Size = New System.Drawing.Size(123, 22)
        Me.text2.TabIndex = 108
        Me.text2.Visible = False
        '
        'BrainAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1393, 1047)
        Me.Controls.Add(Me.text2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.List3)
        Me.Controls.Add(Me.List6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.inquiry)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "BrainAnalysis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EVVINIA-Doctor Brain/Mental Concerns Analysis"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.analyze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label15b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label14b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label13b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.label2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
