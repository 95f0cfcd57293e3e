<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnalysisSympFreq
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AnalysisSympFreq))
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.labfrequency = New System.Windows.Forms.PictureBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.labresultsb = New System.Windows.Forms.PictureBox()
        Me.labfrequencyb = New System.Windows.Forms.PictureBox()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.labalphabeticalb = New System.Windows.Forms.PictureBox()
        Me.labalphabetical = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.labresults = New System.Windows.Forms.PictureBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.analyze = New System.Windows.Forms.PictureBox()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.Text22 = New System.Windows.Forms.TextBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.labdetails = New System.Windows.Forms.PictureBox()
        Me.labdetails2 = New System.Windows.Forms.PictureBox()
        Me.labpattern = New System.Windows.Forms.PictureBox()
        Me.labpattern2 = New System.Windows.Forms.PictureBox()
        Me.labdiagnosis = New System.Windows.Forms.PictureBox()
        Me.labincidence = New System.Windows.Forms.PictureBox()
        Me.labdiagnosis2 = New System.Windows.Forms.PictureBox()
        Me.labcauses2 = New System.Windows.Forms.PictureBox()
        Me.labincidence2 = New System.Windows.Forms.PictureBox()
        Me.labincidence3 = New System.Windows.Forms.PictureBox()
        Me.labcauses3 = New System.Windows.Forms.PictureBox()
        Me.labdiagnosis3 = New System.Windows.Forms.PictureBox()
        Me.labcauses = New System.Windows.Forms.PictureBox()
        Me.entryname = New System.Windows.Forms.Label()
        Me.labages = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.labfrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labresultsb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labfrequencyb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        CType(Me.labalphabeticalb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labalphabetical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.labresults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.analyze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        CType(Me.labdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdetails2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labpattern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labpattern2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdiagnosis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdiagnosis2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labcauses2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labcauses3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdiagnosis3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labcauses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.SystemColors.Window
        Me.Combo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo3.Location = New System.Drawing.Point(107, 94)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo3.Size = New System.Drawing.Size(281, 21)
        Me.Combo3.Sorted = True
        Me.Combo3.TabIndex = 40
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(107, 40)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(281, 21)
        Me.Combo1.Sorted = True
        Me.Combo1.TabIndex = 37
        '
        'labfrequency
        '
        Me.labfrequency.BackColor = System.Drawing.SystemColors.Control
        Me.labfrequency.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfrequency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfrequency.Image = CType(resources.GetObject("labfrequency.Image"), System.Drawing.Image)
        Me.labfrequency.Location = New System.Drawing.Point(104, 16)
        Me.labfrequency.Name = "labfrequency"
        Me.labfrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfrequency.Size = New System.Drawing.Size(86, 29)
        Me.labfrequency.TabIndex = 27
        Me.labfrequency.TabStop = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(717, 126)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(95, 25)
        Me.Command1.TabIndex = 36
        Me.Command1.Text = "Clear"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'labresultsb
        '
        Me.labresultsb.BackColor = System.Drawing.SystemColors.Control
        Me.labresultsb.Cursor = System.Windows.Forms.Cursors.Default
        Me.labresultsb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labresultsb.Image = CType(resources.GetObject("labresultsb.Image"), System.Drawing.Image)
        Me.labresultsb.Location = New System.Drawing.Point(376, 144)
        Me.labresultsb.Name = "labresultsb"
        Me.labresultsb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labresultsb.Size = New System.Drawing.Size(86, 29)
        Me.labresultsb.TabIndex = 29
        Me.labresultsb.TabStop = False
        Me.labresultsb.Visible = False
        '
        'labfrequencyb
        '
        Me.labfrequencyb.BackColor = System.Drawing.SystemColors.Control
        Me.labfrequencyb.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfrequencyb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfrequencyb.Image = CType(resources.GetObject("labfrequencyb.Image"), System.Drawing.Image)
        Me.labfrequencyb.Location = New System.Drawing.Point(440, 112)
        Me.labfrequencyb.Name = "labfrequencyb"
        Me.labfrequencyb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfrequencyb.Size = New System.Drawing.Size(86, 29)
        Me.labfrequencyb.TabIndex = 28
        Me.labfrequencyb.TabStop = False
        Me.labfrequencyb.Visible = False
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBack, Me.mnExit})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(56, 20)
        Me.mnProject.Text = "Project"
        '
        'mnBack
        '
        Me.mnBack.Name = "mnBack"
        Me.mnBack.Size = New System.Drawing.Size(148, 22)
        Me.mnBack.Text = "<--- back (F3)"
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(148, 22)
        Me.mnExit.Text = "Exit"
        '
        'mnHelp
        '
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnOverview})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnHelp.Text = "Help"
        '
        'mnOverview
        '
        Me.mnOverview.Name = "mnOverview"
        Me.mnOverview.Size = New System.Drawing.Size(123, 22)
        Me.mnOverview.Text = "Overview"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.mnHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(855, 24)
        Me.MainMenu1.TabIndex = 43
        '
        'List3
        '
        Me.List3.BackColor = System.Drawing.SystemColors.Window
        Me.List3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List3.Cursor = System.Windows.Forms.Cursors.Default
        Me.List3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List3.Location = New System.Drawing.Point(208, 48)
        Me.List3.Name = "List3"
        Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List3.Size = New System.Drawing.Size(73, 119)
        Me.List3.Sorted = True
        Me.List3.TabIndex = 33
        Me.List3.Visible = False
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.SystemColors.Window
        Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List2.Cursor = System.Windows.Forms.Cursors.Default
        Me.List2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List2.Location = New System.Drawing.Point(120, 48)
        Me.List2.Name = "List2"
        Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List2.Size = New System.Drawing.Size(81, 132)
        Me.List2.TabIndex = 32
        Me.List2.Visible = False
        '
        'labalphabeticalb
        '
        Me.labalphabeticalb.BackColor = System.Drawing.SystemColors.Control
        Me.labalphabeticalb.Cursor = System.Windows.Forms.Cursors.Default
        Me.labalphabeticalb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labalphabeticalb.Image = CType(resources.GetObject("labalphabeticalb.Image"), System.Drawing.Image)
        Me.labalphabeticalb.Location = New System.Drawing.Point(432, 176)
        Me.labalphabeticalb.Name = "labalphabeticalb"
        Me.labalphabeticalb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labalphabeticalb.Size = New System.Drawing.Size(94, 29)
        Me.labalphabeticalb.TabIndex = 31
        Me.labalphabeticalb.TabStop = False
        Me.labalphabeticalb.Visible = False
        '
        'labalphabetical
        '
        Me.labalphabetical.BackColor = System.Drawing.SystemColors.Control
        Me.labalphabetical.Cursor = System.Windows.Forms.Cursors.Default
        Me.labalphabetical.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labalphabetical.Image = CType(resources.GetObject("labalphabetical.Image"), System.Drawing.Image)
        Me.labalphabetical.Location = New System.Drawing.Point(192, 16)
        Me.labalphabetical.Name = "labalphabetical"
        Me.labalphabetical.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labalphabetical.Size = New System.Drawing.Size(94, 29)
        Me.labalphabetical.TabIndex = 30
        Me.labalphabetical.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.List3)
        Me.Frame1.Controls.Add(Me.List2)
        Me.Frame1.Controls.Add(Me.labalphabeticalb)
        Me.Frame1.Controls.Add(Me.labalphabetical)
        Me.Frame1.Controls.Add(Me.labresultsb)
        Me.Frame1.Controls.Add(Me.labfrequencyb)
        Me.Frame1.Controls.Add(Me.labfrequency)
        Me.Frame1.Controls.Add(Me.labresults)
        Me.Frame1.Controls.Add(Me.List1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(11, 189)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(545, 225)
        Me.Frame1.TabIndex = 42
        Me.Frame1.TabStop = False
        '
        'labresults
        '
        Me.labresults.BackColor = System.Drawing.SystemColors.Control
        Me.labresults.Cursor = System.Windows.Forms.Cursors.Default
        Me.labresults.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labresults.Image = CType(resources.GetObject("labresults.Image"), System.Drawing.Image)
        Me.labresults.Location = New System.Drawing.Point(16, 16)
        Me.labresults.Name = "labresults"
        Me.labresults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labresults.Size = New System.Drawing.Size(86, 29)
        Me.labresults.TabIndex = 26
        Me.labresults.TabStop = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.Location = New System.Drawing.Point(16, 48)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(97, 145)
        Me.List1.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(417, 17)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Clicking an entry will list disease entries containing that symptom/sign."
        Me.Label2.Visible = False
        '
        'analyze
        '
        Me.analyze.Image = My.Resources.Resources.docpicturefor5GLDoctornet01
        Me.analyze.Location = New System.Drawing.Point(717, 40)
        Me.analyze.Name = "analyze"
        Me.analyze.Size = New System.Drawing.Size(95, 80)
        Me.analyze.TabIndex = 44
        Me.analyze.TabStop = False
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.SystemColors.Window
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Location = New System.Drawing.Point(107, 67)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(281, 21)
        Me.Combo2.Sorted = True
        Me.Combo2.TabIndex = 39
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Text22)
        Me.Frame5.Controls.Add(Me.Command3)
        Me.Frame5.Controls.Add(Me.labdetails)
        Me.Frame5.Controls.Add(Me.labdetails2)
        Me.Frame5.Controls.Add(Me.labpattern)
        Me.Frame5.Controls.Add(Me.labpattern2)
        Me.Frame5.Controls.Add(Me.labdiagnosis)
        Me.Frame5.Controls.Add(Me.labincidence)
        Me.Frame5.Controls.Add(Me.labdiagnosis2)
        Me.Frame5.Controls.Add(Me.labcauses2)
        Me.Frame5.Controls.Add(Me.labincidence2)
        Me.Frame5.Controls.Add(Me.labincidence3)
        Me.Frame5.Controls.Add(Me.labcauses3)
        Me.Frame5.Controls.Add(Me.labdiagnosis3)
        Me.Frame5.Controls.Add(Me.labcauses)
        Me.Frame5.Controls.Add(Me.entryname)
        Me.Frame5.Controls.Add(Me.labages)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(11, 421)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(793, 209)
        Me.Frame5.TabIndex = 41
        Me.Frame5.TabStop = False
        '
        'Text22
        '
        Me.Text22.AcceptsReturn = True
        Me.Text22.BackColor = System.Drawing.SystemColors.Window
        Me.Text22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text22.Location = New System.Drawing.Point(8, 80)
        Me.Text22.MaxLength = 0
        Me.Text22.Multiline = True
        Me.Text22.Name = "Text22"
        Me.Text22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text22.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text22.Size = New System.Drawing.Size(657, 49)
        Me.Text22.TabIndex = 21
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(664, 16)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(73, 25)
        Me.Command3.TabIndex = 20
        Me.Command3.Text = "Full Details"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'labdetails
        '
        Me.labdetails.BackColor = System.Drawing.SystemColors.Control
        Me.labdetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdetails.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdetails.Image = CType(resources.GetObject("labdetails.Image"), System.Drawing.Image)
        Me.labdetails.Location = New System.Drawing.Point(8, 40)
        Me.labdetails.Name = "labdetails"
        Me.labdetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdetails.Size = New System.Drawing.Size(96, 40)
        Me.labdetails.TabIndex = 19
        Me.labdetails.TabStop = False
        '
        'labdetails2
        '
        Me.labdetails2.BackColor = System.Drawing.SystemColors.Control
        Me.labdetails2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdetails2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdetails2.Image = CType(resources.GetObject("labdetails2.Image"), System.Drawing.Image)
        Me.labdetails2.Location = New System.Drawing.Point(408, 120)
        Me.labdetails2.Name = "labdetails2"
        Me.labdetails2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdetails2.Size = New System.Drawing.Size(96, 41)
        Me.labdetails2.TabIndex = 18
        Me.labdetails2.TabStop = False
        Me.labdetails2.Visible = False
        '
        'labpattern
        '
        Me.labpattern.BackColor = System.Drawing.SystemColors.Control
        Me.labpattern.Cursor = System.Windows.Forms.Cursors.Default
        Me.labpattern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labpattern.Image = CType(resources.GetObject("labpattern.Image"), System.Drawing.Image)
        Me.labpattern.Location = New System.Drawing.Point(104, 40)
        Me.labpattern.Name = "labpattern"
        Me.labpattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labpattern.Size = New System.Drawing.Size(96, 40)
        Me.labpattern.TabIndex = 17
        Me.labpattern.TabStop = False
        '
        'labpattern2
        '
        Me.labpattern2.BackColor = System.Drawing.SystemColors.Control
        Me.labpattern2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labpattern2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labpattern2.Image = CType(resources.GetObject("labpattern2.Image"), System.Drawing.Image)
        Me.labpattern2.Location = New System.Drawing.Point(536, 120)
        Me.labpattern2.Name = "labpattern2"
        Me.labpattern2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labpattern2.Size = New System.Drawing.Size(96, 41)
        Me.labpattern2.TabIndex = 16
        Me.labpattern2.TabStop = False
        Me.labpattern2.Visible = False
        '
        'labdiagnosis
        '
        Me.labdiagnosis.BackColor = System.Drawing.SystemColors.Control
        Me.labdiagnosis.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdiagnosis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdiagnosis.Image = CType(resources.GetObject("labdiagnosis.Image"), System.Drawing.Image)
        Me.labdiagnosis.Location = New System.Drawing.Point(200, 40)
        Me.labdiagnosis.Name = "labdiagnosis"
        Me.labdiagnosis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdiagnosis.Size = New System.Drawing.Size(96, 40)
        Me.labdiagnosis.TabIndex = 15
        Me.labdiagnosis.TabStop = False
        '
        'labincidence
        '
        Me.labincidence.BackColor = System.Drawing.SystemColors.Control
        Me.labincidence.Cursor = System.Windows.Forms.Cursors.Default
        Me.labincidence.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labincidence.Image = CType(resources.GetObject("labincidence.Image"), System.Drawing.Image)
        Me.labincidence.Location = New System.Drawing.Point(392, 40)
        Me.labincidence.Name = "labincidence"
        Me.labincidence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labincidence.Size = New System.Drawing.Size(96, 40)
        Me.labincidence.TabIndex = 14
        Me.labincidence.TabStop = False
        '
        'labdiagnosis2
        '
        Me.labdiagnosis2.BackColor = System.Drawing.SystemColors.Control
        Me.labdiagnosis2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdiagnosis2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdiagnosis2.Image = CType(resources.GetObject("labdiagnosis2.Image"), System.Drawing.Image)
        Me.labdiagnosis2.Location = New System.Drawing.Point(8, 128)
        Me.labdiagnosis2.Name = "labdiagnosis2"
        Me.labdiagnosis2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdiagnosis2.Size = New System.Drawing.Size(96, 41)
        Me.labdiagnosis2.TabIndex = 13
        Me.labdiagnosis2.TabStop = False
        Me.labdiagnosis2.Visible = False
        '
        'labcauses2
        '
        Me.labcauses2.BackColor = System.Drawing.SystemColors.Control
        Me.labcauses2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labcauses2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labcauses2.Image = CType(resources.GetObject("labcauses2.Image"), System.Drawing.Image)
        Me.labcauses2.Location = New System.Drawing.Point(144, 128)
        Me.labcauses2.Name = "labcauses2"
        Me.labcauses2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labcauses2.Size = New System.Drawing.Size(96, 41)
        Me.labcauses2.TabIndex = 12
        Me.labcauses2.TabStop = False
        Me.labcauses2.Visible = False
        '
        'labincidence2
        '
        Me.labincidence2.BackColor = System.Drawing.SystemColors.Control
        Me.labincidence2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labincidence2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labincidence2.Image = CType(resources.GetObject("labincidence2.Image"), System.Drawing.Image)
        Me.labincidence2.Location = New System.Drawing.Point(272, 128)
        Me.labincidence2.Name = "labincidence2"
        Me.labincidence2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labincidence2.Size = New System.Drawing.Size(96, 41)
        Me.labincidence2.TabIndex = 11
        Me.labincidence2.TabStop = False
        Me.labincidence2.Visible = False
        '
        'labincidence3
        '
        Me.labincidence3.BackColor = System.Drawing.SystemColors.Control
        Me.labincidence3.Cursor = System.Windows.Forms.Cursors.Default
        Me.labincidence3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labincidence3.Image = CType(resources.GetObject("labincidence3.Image"), System.Drawing.Image)
        Me.labincidence3.Location = New System.Drawing.Point(416, 160)
        Me.labincidence3.Name = "labincidence3"
        Me.labincidence3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labincidence3.Size = New System.Drawing.Size(96, 40)
        Me.labincidence3.TabIndex = 10
        Me.labincidence3.TabStop = False
        Me.labincidence3.Visible = False
        '
        'labcauses3
        '
        Me.labcauses3.BackColor = System.Drawing.SystemColors.Control
        Me.labcauses3.Cursor = System.Windows.Forms.Cursors.Default
        Me.labcauses3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labcauses3.Image = CType(resources.GetObject("labcauses3.Image"), System.Drawing.Image)
        Me.labcauses3.Location = New System.Drawing.Point(536, 160)
        Me.labcauses3.Name = "labcauses3"
        Me.labcauses3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labcauses3.Size = New System.Drawing.Size(96, 40)
        Me.labcauses3.TabIndex = 9
        Me.labcauses3.TabStop = False
        Me.labcauses3.Visible = False
        '
        'labdiagnosis3
        '
        Me.labdiagnosis3.BackColor = System.Drawing.SystemColors.Control
        Me.labdiagnosis3.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdiagnosis3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdiagnosis3.Image = CType(resources.GetObject("labdiagnosis3.Image"), System.Drawing.Image)
        Me.labdiagnosis3.Location = New System.Drawing.Point(672, 160)
        Me.labdiagnosis3.Name = "labdiagnosis3"
        Me.labdiagnosis3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdiagnosis3.Size = New System.Drawing.Size(96, 40)
        Me.labdiagnosis3.TabIndex = 8
        Me.labdiagnosis3.TabStop = False
        Me.labdiagnosis3.Visible = False
        '
        'labcauses
        '
        Me.labcauses.BackColor = System.Drawing.SystemColors.Control
        Me.labcauses.Cursor = System.Windows.Forms.Cursors.Default
        Me.labcauses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labcauses.Image = CType(resources.GetObject("labcauses.Image"), System.Drawing.Image)
        Me.labcauses.Location = New System.Drawing.Point(296, 40)
        Me.labcauses.Name = "labcauses"
        Me.labcauses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labcauses.Size = New System.Drawing.Size(96, 40)
        Me.labcauses.TabIndex = 7
        Me.labcauses.TabStop = False
        '
        'entryname
        '
        Me.entryname.BackColor = System.Drawing.SystemColors.Control
        Me.entryname.Cursor = System.Windows.Forms.Cursors.Default
        Me.entryname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.entryname.Location = New System.Drawing.Point(8, 16)
        Me.entryname.Name = "entryname"
        Me.entryname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.entryname.Size = New System.Drawing.Size(441, 25)
        Me.entryname.TabIndex = 23
        '
        'labages
        '
        Me.labages.BackColor = System.Drawing.SystemColors.Control
        Me.labages.Cursor = System.Windows.Forms.Cursors.Default
        Me.labages.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labages.Location = New System.Drawing.Point(464, 16)
        Me.labages.Name = "labages"
        Me.labages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labages.Size = New System.Drawing.Size(273, 25)
        Me.labages.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 33)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Disease Category(s)"
        '
        'AnalysisSympFreq
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 636)
        Me.Controls.Add(Me.Combo3)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.analyze)
        Me.Controls.Add(Me.Combo2)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "AnalysisSympFreq"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Symptom and Sign Distribution in Disease Category"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.labfrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labresultsb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labfrequencyb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.labalphabeticalb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labalphabetical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.labresults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.analyze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.labdetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdetails2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labpattern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labpattern2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdiagnosis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdiagnosis2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labcauses2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labcauses3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdiagnosis3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labcauses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Combo3 As System.Windows.Forms.ComboBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents labfrequency As System.Windows.Forms.PictureBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents labresultsb As System.Windows.Forms.PictureBox
    Public WithEvents labfrequencyb As System.Windows.Forms.PictureBox
    Public WithEvents mnProject As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnBack As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnOverview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents List3 As System.Windows.Forms.ListBox
    Public WithEvents List2 As System.Windows.Forms.ListBox
    Public WithEvents labalphabeticalb As System.Windows.Forms.PictureBox
    Public WithEvents labalphabetical As System.Windows.Forms.PictureBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents labresults As System.Windows.Forms.PictureBox
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents analyze As System.Windows.Forms.PictureBox
    Public WithEvents Combo2 As System.Windows.Forms.ComboBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents Text22 As System.Windows.Forms.TextBox
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents labdetails As System.Windows.Forms.PictureBox
    Public WithEvents labdetails2 As System.Windows.Forms.PictureBox
    Public WithEvents labpattern As System.Windows.Forms.PictureBox
    Public WithEvents labpattern2 As System.Windows.Forms.PictureBox
    Public WithEvents labdiagnosis As System.Windows.Forms.PictureBox
    Public WithEvents labincidence As System.Windows.Forms.PictureBox
    Public WithEvents labdiagnosis2 As System.Windows.Forms.PictureBox
    Public WithEvents labcauses2 As System.Windows.Forms.PictureBox
    Public WithEvents labincidence2 As System.Windows.Forms.PictureBox
    Public WithEvents labincidence3 As System.Windows.Forms.PictureBox
    Public WithEvents labcauses3 As System.Windows.Forms.PictureBox
    Public WithEvents labdiagnosis3 As System.Windows.Forms.PictureBox
    Public WithEvents labcauses As System.Windows.Forms.PictureBox
    Public WithEvents entryname As System.Windows.Forms.Label
    Public WithEvents labages As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
