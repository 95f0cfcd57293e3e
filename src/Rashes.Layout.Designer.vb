Partial Class Rashes
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rashes))
        Me.Picture5 = New System.Windows.Forms.PictureBox()
        Me.labcauses = New System.Windows.Forms.PictureBox()
        Me.labdiagnosis3 = New System.Windows.Forms.PictureBox()
        Me.labcauses3 = New System.Windows.Forms.PictureBox()
        Me.labincidence3 = New System.Windows.Forms.PictureBox()
        Me.labincidence2 = New System.Windows.Forms.PictureBox()
        Me.labcauses2 = New System.Windows.Forms.PictureBox()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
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
        Me.DistributionIsKeyToDiagnosisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnoverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnback = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Picture4 = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.weals = New System.Windows.Forms.CheckBox()
        Me.papulovesicular = New System.Windows.Forms.CheckBox()
        Me.peeling = New System.Windows.Forms.CheckBox()
        Me.scales = New System.Windows.Forms.CheckBox()
        Me.papulopustular = New System.Windows.Forms.CheckBox()
        Me.maculopapular = New System.Windows.Forms.CheckBox()
        Me.lumps = New System.Windows.Forms.CheckBox()
        Me.skinchanges = New System.Windows.Forms.CheckBox()
        Me.plaques = New System.Windows.Forms.CheckBox()
        Me.elevated = New System.Windows.Forms.CheckBox()
        Me.linear = New System.Windows.Forms.CheckBox()
        Me.blackdark = New System.Windows.Forms.CheckBox()
        Me.pinkspots = New System.Windows.Forms.CheckBox()
        Me.rashclearing = New System.Windows.Forms.CheckBox()
        Me.redpurple = New System.Windows.Forms.CheckBox()
        Me.ulcer = New System.Windows.Forms.CheckBox()
        Me.wart = New System.Windows.Forms.CheckBox()
        Me.whitepatch = New System.Windows.Forms.CheckBox()
        Me.bullae = New System.Windows.Forms.CheckBox()
        Me.mouth = New System.Windows.Forms.CheckBox()
        Me.tongue = New System.Windows.Forms.CheckBox()
        Me.buttocks = New System.Windows.Forms.CheckBox()
        Me.blanches = New System.Windows.Forms.CheckBox()
        Me.nodes = New System.Windows.Forms.CheckBox()
        Me.bullseye = New System.Windows.Forms.CheckBox()
        Me.enlarging = New System.Windows.Forms.CheckBox()
        Me.petechiae = New System.Windows.Forms.CheckBox()
        Me.yellownose = New System.Windows.Forms.CheckBox()
        Me.joints = New System.Windows.Forms.CheckBox()
        Me.toes = New System.Windows.Forms.CheckBox()
        Me.fingers = New System.Windows.Forms.CheckBox()
        Me.knuckles = New System.Windows.Forms.CheckBox()
        Me.breast = New System.Windows.Forms.CheckBox()
        Me.abdomen = New System.Windows.Forms.CheckBox()
        Me.ears = New System.Windows.Forms.CheckBox()
        Me.scalp = New System.Windows.Forms.CheckBox()
        Me.neck = New System.Windows.Forms.CheckBox()
        Me.elbow = New System.Windows.Forms.CheckBox()
        Me.adolescent = New System.Windows.Forms.CheckBox()
        Me.pregnant = New System.Windows.Forms.CheckBox()
        Me.acne = New System.Windows.Forms.CheckBox()
        Me.knee = New System.Windows.Forms.CheckBox()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.spots = New System.Windows.Forms.CheckBox()
        Me.macules = New System.Windows.Forms.CheckBox()
        Me.dryskin = New System.Windows.Forms.CheckBox()
        Me.skinflaking = New System.Windows.Forms.CheckBox()
        Me.crackedskin = New System.Windows.Forms.CheckBox()
        Me.soles = New System.Windows.Forms.CheckBox()
        Me.palms = New System.Windows.Forms.CheckBox()
        Me.hands = New System.Windows.Forms.CheckBox()
        Me.foot = New System.Windows.Forms.CheckBox()
        Me.legs = New System.Windows.Forms.CheckBox()
        Me.thighs = New System.Windows.Forms.CheckBox()
        Me.papules = New System.Windows.Forms.CheckBox()
        Me.vesicles = New System.Windows.Forms.CheckBox()
        Me.spreadingheadtotrunk = New System.Windows.Forms.CheckBox()
        Me.spreadtrunktohead = New System.Windows.Forms.CheckBox()
        Me.elderly = New System.Windows.Forms.CheckBox()
        Me.child = New System.Windows.Forms.CheckBox()
        Me.blisters = New System.Windows.Forms.CheckBox()
        Me.pustules = New System.Windows.Forms.CheckBox()
        Me.malaise = New System.Windows.Forms.CheckBox()
        Me.itching = New System.Windows.Forms.CheckBox()
        Me.jointpain = New System.Windows.Forms.CheckBox()
        Me.headaches = New System.Windows.Forms.CheckBox()
        Me.fever = New System.Windows.Forms.CheckBox()
        Me.genitals = New System.Windows.Forms.CheckBox()
        Me.chest = New System.Windows.Forms.CheckBox()
        Me.arms = New System.Windows.Forms.CheckBox()
        Me.shoulders = New System.Windows.Forms.CheckBox()
        Me.face = New System.Windows.Forms.CheckBox()
        Me.widespread = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.OLE1 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.HScroll1 = New System.Windows.Forms.HScrollBar()
        Me.Picturemain = New System.Windows.Forms.PictureBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Picture6 = New System.Windows.Forms.PictureBox()
        Me.Picture7 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Picture3 = New System.Windows.Forms.PictureBox()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.Picture5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labcauses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdiagnosis3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labcauses3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labcauses2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        CType(Me.labdiagnosis2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labincidence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdiagnosis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labpattern2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labpattern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdetails2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labdetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Picturemain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture5
        '
        Me.Picture5.BackColor = System.Drawing.SystemColors.Control
        Me.Picture5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture5.Image = CType(resources.GetObject("Picture5.Image"), System.Drawing.Image)
        Me.Picture5.Location = New System.Drawing.Point(638, 42)
        Me.Picture5.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture5.Name = "Picture5"
        Me.Picture5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture5.Size = New System.Drawing.Size(149, 109)
        Me.Picture5.TabIndex = 124
        Me.Picture5.TabStop = False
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
        Me.labcauses.TabIndex = 110
        Me.labcauses.TabStop = False
        '
        'labdiagnosis3
        '
        Me.labdiagnosis3.BackColor = System.Drawing.SystemColors.Control
        Me.labdiagnosis3.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdiagnosis3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdiagnosis3.Image = CType(resources.GetObject("labdiagnosis3.Image"), System.Drawing.Image)
        Me.labdiagnosis3.Location = New System.Drawing.Point(736, 197)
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
        Me.labcauses3.Location = New System.Drawing.Point(576, 197)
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
        Me.labincidence3.Location = New System.Drawing.Point(416, 197)
        Me.labincidence3.Margin = New System.Windows.Forms.Padding(4)
        Me.labincidence3.Name = "labincidence3"
        Me.labincidence3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labincidence3.Size = New System.Drawing.Size(128, 49)
        Me.labincidence3.TabIndex = 107
        Me.labincidence3.TabStop = False
        Me.labincidence3.Visible = False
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
        Me.labincidence2.TabIndex = 106
        Me.labincidence2.TabStop = False
        Me.labincidence2.Visible = False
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
        Me.labcauses2.TabIndex = 105
        Me.labcauses2.TabStop = False
        Me.labcauses2.Visible = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.labcauses)
        Me.Frame5.Controls.Add(Me.labdiagnosis3)
        Me.Frame5.Controls.Add(Me.labcauses3)
        Me.Frame5.Controls.Add(Me.labincidence3)
        Me.Frame5.Controls.Add(Me.labincidence2)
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
        Me.Frame5.Location = New System.Drawing.Point(15, 542)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(983, 257)
        Me.Frame5.TabIndex = 131
        Me.Frame5.TabStop = False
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
        Me.labdiagnosis2.TabIndex = 104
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
        Me.labincidence.TabIndex = 103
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
        Me.labdiagnosis.TabIndex = 102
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
        Me.labpattern2.TabIndex = 101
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
        Me.labpattern.TabIndex = 100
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
        Me.labdetails2.TabIndex = 99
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
        Me.labdetails.TabIndex = 98
        Me.labdetails.TabStop = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(864, 20)
        Me.Command3.Margin = New System.Windows.Forms.Padding(4)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(97, 31)
        Me.Command3.TabIndex = 97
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
        Me.Text22.TabIndex = 96
        '
        'labages
        '
        Me.labages.BackColor = System.Drawing.SystemColors.Control
        Me.labages.Cursor = System.Windows.Forms.Cursors.Default
        Me.labages.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labages.Location = New System.Drawing.Point(597, 20)
        Me.labages.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labages.Name = "labages"
        Me.labages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labages.Size = New System.Drawing.Size(364, 31)
        Me.labages.TabIndex = 112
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
        Me.entryname.Size = New System.Drawing.Size(588, 31)
        Me.entryname.TabIndex = 111
        '
        'DistributionIsKeyToDiagnosisToolStripMenuItem
        '
        Me.DistributionIsKeyToDiagnosisToolStripMenuItem.Name = "DistributionIsKeyToDiagnosisToolStripMenuItem"
        Me.DistributionIsKeyToDiagnosisToolStripMenuItem.Size = New System.Drawing.Size(295, 26)
        Me.DistributionIsKeyToDiagnosisToolStripMenuItem.Text = "Distribution is key to diagnosis"
        '
        'mnoverview
        '
        Me.mnoverview.Name = "mnoverview"
        Me.mnoverview.Size = New System.Drawing.Size(295, 26)
        Me.mnoverview.Text = "Overview"
        '
        'mnHelp
        '
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnoverview, Me.DistributionIsKeyToDiagnosisToolStripMenuItem})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(55, 24)
        Me.mnHelp.Text = "Help"
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnback, Me.mnOpen, Me.mnExit})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(69, 24)
        Me.mnProject.Text = "Project"
        '
        'mnback
        '
        Me.mnback.Name = "mnback"
        Me.mnback.Size = New System.Drawing.Size(222, 26)
        Me.mnback.Text = "<--- back (F3)"
        '
        'mnOpen
        '
        Me.mnOpen.Name = "mnOpen"
        Me.mnOpen.Size = New System.Drawing.Size(222, 26)
        Me.mnOpen.Text = "Open/Save/Save As"
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(222, 26)
        Me.mnExit.Text = "Exit"
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.SystemColors.Control
        Me.Picture4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture4.Image = CType(resources.GetObject("Picture4.Image"), System.Drawing.Image)
        Me.Picture4.Location = New System.Drawing.Point(482, 42)
        Me.Picture4.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(149, 109)
        Me.Picture4.TabIndex = 122
        Me.Picture4.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.weals)
        Me.Frame1.Controls.Add(Me.papulovesicular)
        Me.Frame1.Controls.Add(Me.peeling)
        Me.Frame1.Controls.Add(Me.scales)
        Me.Frame1.Controls.Add(Me.papulopustular)
        Me.Frame1.Controls.Add(Me.maculopapular)
        Me.Frame1.Controls.Add(Me.lumps)
        Me.Frame1.Controls.Add(Me.skinchanges)
        Me.Frame1.Controls.Add(Me.plaques)
        Me.Frame1.Controls.Add(Me.elevated)
        Me.Frame1.Controls.Add(Me.linear)
        Me.Frame1.Controls.Add(Me.blackdark)
        Me.Frame1.Controls.Add(Me.pinkspots)
        Me.Frame1.Controls.Add(Me.rashclearing)
        Me.Frame1.Controls.Add(Me.redpurple)
        Me.Frame1.Controls.Add(Me.ulcer)
        Me.Frame1.Controls.Add(Me.wart)
        Me.Frame1.Controls.Add(Me.whitepatch)
        Me.Frame1.Controls.Add(Me.bullae)
        Me.Frame1.Controls.Add(Me.mouth)
        Me.Frame1.Controls.Add(Me.tongue)
        Me.Frame1.Controls.Add(Me.buttocks)
        Me.Frame1.Controls.Add(Me.blanches)
        Me.Frame1.Controls.Add(Me.nodes)
        Me.Frame1.Controls.Add(Me.bullseye)
        Me.Frame1.Controls.Add(Me.enlarging)
        Me.Frame1.Controls.Add(Me.petechiae)
        Me.Frame1.Controls.Add(Me.yellownose)
        Me.Frame1.Controls.Add(Me.joints)
        Me.Frame1.Controls.Add(Me.toes)
        Me.Frame1.Controls.Add(Me.fingers)
        Me.Frame1.Controls.Add(Me.knuckles)
        Me.Frame1.Controls.Add(Me.breast)
        Me.Frame1.Controls.Add(Me.abdomen)
        Me.Frame1.Controls.Add(Me.ears)
        Me.Frame1.Controls.Add(Me.scalp)
        Me.Frame1.Controls.Add(Me.neck)
        Me.Frame1.Controls.Add(Me.elbow)
        Me.Frame1.Controls.Add(Me.adolescent)
        Me.Frame1.Controls.Add(Me.pregnant)
        Me.Frame1.Controls.Add(Me.acne)
        Me.Frame1.Controls.Add(Me.knee)
        Me.Frame1.Controls.Add(Me.Command4)
        Me.Frame1.Controls.Add(Me.spots)
        Me.Frame1.Controls.Add(Me.macules)
        Me.Frame1.Controls.Add(Me.dryskin)
        Me.Frame1.Controls.Add(Me.skinflaking)
        Me.Frame1.Controls.Add(Me.crackedskin)
        Me.Frame1.Controls.Add(Me.soles)
        Me.Frame1.Controls.Add(Me.palms)
        Me.Frame1.Controls.Add(Me.hands)
        Me.Frame1.Controls.Add(Me.foot)
        Me.Frame1.Controls.Add(Me.legs)
        Me.Frame1.Controls.Add(Me.thighs)
        Me.Frame1.Controls.Add(Me.papules)
        Me.Frame1.Controls.Add(Me.vesicles)
        Me.Frame1.Controls.Add(Me.spreadingheadtotrunk)
        Me.Frame1.Controls.Add(Me.spreadtrunktohead)
        Me.Frame1.Controls.Add(Me.elderly)
        Me.Frame1.Controls.Add(Me.child)
        Me.Frame1.Controls.Add(Me.blisters)
        Me.Frame1.Controls.Add(Me.pustules)
        Me.Frame1.Controls.Add(Me.malaise)
        Me.Frame1.Controls.Add(Me.itching)
        Me.Frame1.Controls.Add(Me.jointpain)
        Me.Frame1.Controls.Add(Me.headaches)
        Me.Frame1.Controls.Add(Me.fever)
        Me.Frame1.Controls.Add(Me.genitals)
        Me.Frame1.Controls.Add(Me.chest)
        Me.Frame1.Controls.Add(Me.arms)
        Me.Frame1.Controls.Add(Me.shoulders)
        Me.Frame1.Controls.Add(Me.face)
        Me.Frame1.Controls.Add(Me.widespread)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.OLE1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(11, 180)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(983, 362)
        Me.Frame1.TabIndex = 121
        Me.Frame1.TabStop = False
        '
        'weals
        '
        Me.weals.BackColor = System.Drawing.SystemColors.Control
        Me.weals.Cursor = System.Windows.Forms.Cursors.Default
        Me.weals.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.weals.ForeColor = System.Drawing.SystemColors.ControlText
        Me.weals.Location = New System.Drawing.Point(627, 305)
        Me.weals.Margin = New System.Windows.Forms.Padding(4)
        Me.weals.Name = "weals"
        Me.weals.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.weals.Size = New System.Drawing.Size(236, 26)
        Me.weals.TabIndex = 94
        Me.weals.Text = "swellings (weals, wheals, welts)"
        Me.weals.UseVisualStyleBackColor = False
        '
        'papulovesicular
        '
        Me.papulovesicular.BackColor = System.Drawing.SystemColors.Control
        Me.papulovesicular.Cursor = System.Windows.Forms.Cursors.Default
        Me.papulovesicular.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.papulovesicular.ForeColor = System.Drawing.SystemColors.ControlText
        Me.papulovesicular.Location = New System.Drawing.Point(587, 98)
        Me.papulovesicular.Margin = New System.Windows.Forms.Padding(4)
        Me.papulovesicular.Name = "papulovesicular"
        Me.papulovesicular.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.papulovesicular.Size = New System.Drawing.Size(131, 22)
        Me.papulovesicular.TabIndex = 93
        Me.papulovesicular.Text = "papulovesicular"
        Me.ToolTip1.SetToolTip(Me.papulovesicular, "A rash marked by the presence of both papules and vesicles.")
        Me.papulovesicular.UseVisualStyleBackColor = False
        '
        'peeling
        '
        Me.peeling.BackColor = System.Drawing.SystemColors.Control
        Me.peeling.Cursor = System.Windows.Forms.Cursors.Default
        Me.peeling.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.peeling.ForeColor = System.Drawing.SystemColors.ControlText
        Me.peeling.Location = New System.Drawing.Point(4, 209)
        Me.peeling.Margin = New System.Windows.Forms.Padding(4)
        Me.peeling.Name = "peeling"
        Me.peeling.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.peeling.Size = New System.Drawing.Size(70, 26)
        Me.peeling.TabIndex = 92
        Me.peeling.Text = "peeling"
        Me.peeling.UseVisualStyleBackColor = False
        '
        'scales
        '
        Me.scales.BackColor = System.Drawing.SystemColors.Control
        Me.scales.Cursor = System.Windows.Forms.Cursors.Default
        Me.scales.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.scales.Location = New System.Drawing.Point(82, 210)
        Me.scales.Margin = New System.Windows.Forms.Padding(4)
        Me.scales.Name = "scales"
        Me.scales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scales.Size = New System.Drawing.Size(87, 25)
        Me.scales.TabIndex = 91
        Me.scales.Text = "scales"
        Me.scales.UseVisualStyleBackColor = False
        '
        'papulopustular
        '
        Me.papulopustular.BackColor = System.Drawing.SystemColors.Control
        Me.papulopustular.Cursor = System.Windows.Forms.Cursors.Default
        Me.papulopustular.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.papulopustular.ForeColor = System.Drawing.SystemColors.ControlText
        Me.papulopustular.Location = New System.Drawing.Point(585, 70)
        Me.papulopustular.Margin = New System.Windows.Forms.Padding(4)
        Me.papulopustular.Name = "papulopustular"
        Me.papulopustular.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.papulopustular.Size = New System.Drawing.Size(119, 21)
        Me.papulopustular.TabIndex = 90
        Me.papulopustular.Text = "papulopustular"
        Me.ToolTip1.SetToolTip(Me.papulopustular, resources.GetString("papulopustular.ToolTip"))
        Me.papulopustular.UseVisualStyleBackColor = False
        '
        'maculopapular
        '
        Me.maculopapular.BackColor = System.Drawing.SystemColors.Control
        Me.maculopapular.Cursor = System.Windows.Forms.Cursors.Default
        Me.maculopapular.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maculopapular.ForeColor = System.Drawing.SystemColors.ControlText
        Me.maculopapular.Location = New System.Drawing.Point(587, 30)
        Me.maculopapular.Margin = New System.Windows.Forms.Padding(4)
        Me.maculopapular.Name = "maculopapular"
        Me.maculopapular.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.maculopapular.Size = New System.Drawing.Size(119, 41)
        Me.maculopapular.TabIndex = 89
        Me.maculopapular.Text = "morbilliform or maculopapular"
        Me.ToolTip1.SetToolTip(Me.maculopapular, resources.GetString("maculopapular.ToolTip"))
        Me.maculopapular.UseVisualStyleBackColor = False
        '
        'lumps
        '
        Me.lumps.BackColor = System.Drawing.SystemColors.Control
        Me.lumps.Cursor = System.Windows.Forms.Cursors.Default
        Me.lumps.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lumps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lumps.Location = New System.Drawing.Point(796, 185)
        Me.lumps.Margin = New System.Windows.Forms.Padding(4)
        Me.lumps.Name = "lumps"
        Me.lumps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lumps.Size = New System.Drawing.Size(161, 21)
        Me.lumps.TabIndex = 87
        Me.lumps.Text = "lump/s or nodule/s"
        Me.lumps.UseVisualStyleBackColor = False
        '
        'skinchanges
        '
        Me.skinchanges.BackColor = System.Drawing.SystemColors.Control
        Me.skinchanges.Cursor = System.Windows.Forms.Cursors.Default
        Me.skinchanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.skinchanges.ForeColor = System.Drawing.SystemColors.ControlText
        Me.skinchanges.Location = New System.Drawing.Point(21, 112)
        Me.skinchanges.Margin = New System.Windows.Forms.Padding(4)
        Me.skinchanges.Name = "skinchanges"
        Me.skinchanges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.skinchanges.Size = New System.Drawing.Size(129, 26)
        Me.skinchanges.TabIndex = 86
        Me.skinchanges.Text = "skin changes"
        Me.skinchanges.UseVisualStyleBackColor = False
        '
        'plaques
        '
        Me.plaques.BackColor = System.Drawing.SystemColors.Control
        Me.plaques.Cursor = System.Windows.Forms.Cursors.Default
        Me.plaques.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.plaques.ForeColor = System.Drawing.SystemColors.ControlText
        Me.plaques.Location = New System.Drawing.Point(480, 148)
        Me.plaques.Margin = New System.Windows.Forms.Padding(4)
        Me.plaques.Name = "plaques"
        Me.plaques.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.plaques.Size = New System.Drawing.Size(97, 21)
        Me.plaques.TabIndex = 85
        Me.plaques.Text = "plaque"
        Me.ToolTip1.SetToolTip(Me.plaques, resources.GetString("plaques.ToolTip"))
        Me.plaques.UseVisualStyleBackColor = False
        '
        'elevated
        '
        Me.elevated.BackColor = System.Drawing.SystemColors.Control
        Me.elevated.Cursor = System.Windows.Forms.Cursors.Default
        Me.elevated.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elevated.ForeColor = System.Drawing.SystemColors.ControlText
        Me.elevated.Location = New System.Drawing.Point(627, 185)
        Me.elevated.Margin = New System.Windows.Forms.Padding(4)
        Me.elevated.Name = "elevated"
        Me.elevated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.elevated.Size = New System.Drawing.Size(193, 21)
        Me.elevated.TabIndex = 84
        Me.elevated.Text = "elevated skin lesions"
        Me.elevated.UseVisualStyleBackColor = False
        '
        'linear
        '
        Me.linear.BackColor = System.Drawing.SystemColors.Control
        Me.linear.Cursor = System.Windows.Forms.Cursors.Default
        Me.linear.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.linear.Location = New System.Drawing.Point(627, 234)
        Me.linear.Margin = New System.Windows.Forms.Padding(4)
        Me.linear.Name = "linear"
        Me.linear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.linear.Size = New System.Drawing.Size(204, 22)
        Me.linear.TabIndex = 83
        Me.linear.Text = "skin lesions in linear form"
        Me.linear.UseVisualStyleBackColor = False
        '
        'blackdark
        '
        Me.blackdark.BackColor = System.Drawing.SystemColors.Control
        Me.blackdark.Cursor = System.Windows.Forms.Cursors.Default
        Me.blackdark.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blackdark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.blackdark.Location = New System.Drawing.Point(501, 207)
        Me.blackdark.Margin = New System.Windows.Forms.Padding(4)
        Me.blackdark.Name = "blackdark"
        Me.blackdark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.blackdark.Size = New System.Drawing.Size(119, 26)
        Me.blackdark.TabIndex = 82
        Me.blackdark.Text = "black/dark"
        Me.blackdark.UseVisualStyleBackColor = False
        '
        'pinkspots
        '
        Me.pinkspots.BackColor = System.Drawing.SystemColors.Control
        Me.pinkspots.Cursor = System.Windows.Forms.Cursors.Default
        Me.pinkspots.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pinkspots.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pinkspots.Location = New System.Drawing.Point(501, 227)
        Me.pinkspots.Margin = New System.Windows.Forms.Padding(4)
        Me.pinkspots.Name = "pinkspots"
        Me.pinkspots.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pinkspots.Size = New System.Drawing.Size(87, 30)
        Me.pinkspots.TabIndex = 81
        Me.pinkspots.Text = "pink"
        Me.pinkspots.UseVisualStyleBackColor = False
        '
        'rashclearing
        '
        Me.rashclearing.BackColor = System.Drawing.SystemColors.Control
        Me.rashclearing.Cursor = System.Windows.Forms.Cursors.Default
        Me.rashclearing.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rashclearing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rashclearing.Location = New System.Drawing.Point(15, 328)
        Me.rashclearing.Margin = New System.Windows.Forms.Padding(4)
        Me.rashclearing.Name = "rashclearing"
        Me.rashclearing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rashclearing.Size = New System.Drawing.Size(428, 26)
        Me.rashclearing.TabIndex = 80
        Me.rashclearing.Text = "skin rash spreads from hairline downward clearing as it spreads"
        Me.rashclearing.UseVisualStyleBackColor = False
        '
        'redpurple
        '
        Me.redpurple.BackColor = System.Drawing.SystemColors.Control
        Me.redpurple.Cursor = System.Windows.Forms.Cursors.Default
        Me.redpurple.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.redpurple.ForeColor = System.Drawing.SystemColors.ControlText
        Me.redpurple.Location = New System.Drawing.Point(501, 252)
        Me.redpurple.Margin = New System.Windows.Forms.Padding(4)
        Me.redpurple.Name = "redpurple"
        Me.redpurple.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.redpurple.Size = New System.Drawing.Size(108, 32)
        Me.redpurple.TabIndex = 79
        Me.redpurple.Text = "red/purple"
        Me.redpurple.UseVisualStyleBackColor = False
        '
        'ulcer
        '
        Me.ulcer.BackColor = System.Drawing.SystemColors.Control
        Me.ulcer.Cursor = System.Windows.Forms.Cursors.Default
        Me.ulcer.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulcer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ulcer.Location = New System.Drawing.Point(448, 280)
        Me.ulcer.Margin = New System.Windows.Forms.Padding(4)
        Me.ulcer.Name = "ulcer"
        Me.ulcer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ulcer.Size = New System.Drawing.Size(76, 26)
        Me.ulcer.TabIndex = 78
        Me.ulcer.Text = "ulcer"
        Me.ulcer.UseVisualStyleBackColor = False
        '
        'wart
        '
        Me.wart.BackColor = System.Drawing.SystemColors.Control
        Me.wart.Cursor = System.Windows.Forms.Cursors.Default
        Me.wart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.wart.Location = New System.Drawing.Point(532, 284)
        Me.wart.Margin = New System.Windows.Forms.Padding(4)
        Me.wart.Name = "wart"
        Me.wart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.wart.Size = New System.Drawing.Size(65, 20)
        Me.wart.TabIndex = 77
        Me.wart.Text = "wart"
        Me.wart.UseVisualStyleBackColor = False
        '
        'whitepatch
        '
        Me.whitepatch.BackColor = System.Drawing.SystemColors.Control
        Me.whitepatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.whitepatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.whitepatch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.whitepatch.Location = New System.Drawing.Point(479, 331)
        Me.whitepatch.Margin = New System.Windows.Forms.Padding(4)
        Me.whitepatch.Name = "whitepatch"
        Me.whitepatch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.whitepatch.Size = New System.Drawing.Size(129, 26)
        Me.whitepatch.TabIndex = 76
        Me.whitepatch.Text = "white patche/s"
        Me.whitepatch.UseVisualStyleBackColor = False
        '
        'bullae
        '
        Me.bullae.BackColor = System.Drawing.SystemColors.Control
        Me.bullae.Cursor = System.Windows.Forms.Cursors.Default
        Me.bullae.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bullae.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bullae.Location = New System.Drawing.Point(480, 69)
        Me.bullae.Margin = New System.Windows.Forms.Padding(4)
        Me.bullae.Name = "bullae"
        Me.bullae.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bullae.Size = New System.Drawing.Size(76, 22)
        Me.bullae.TabIndex = 75
        Me.bullae.Text = "bullae"
        Me.ToolTip1.SetToolTip(Me.bullae, "bulla: blisters larger than 5 mm containing serous fluid")
        Me.bullae.UseVisualStyleBackColor = False
        '
        'mouth
        '
        Me.mouth.BackColor = System.Drawing.SystemColors.Control
        Me.mouth.Cursor = System.Windows.Forms.Cursors.Default
        Me.mouth.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mouth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mouth.Location = New System.Drawing.Point(203, 99)
        Me.mouth.Margin = New System.Windows.Forms.Padding(4)
        Me.mouth.Name = "mouth"
        Me.mouth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mouth.Size = New System.Drawing.Size(76, 26)
        Me.mouth.TabIndex = 74
        Me.mouth.Text = "mouth"
        Me.mouth.UseVisualStyleBackColor = False
        '
        'tongue
        '
        Me.tongue.BackColor = System.Drawing.SystemColors.Control
        Me.tongue.Cursor = System.Windows.Forms.Cursors.Default
        Me.tongue.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tongue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tongue.Location = New System.Drawing.Point(224, 118)
        Me.tongue.Margin = New System.Windows.Forms.Padding(4)
        Me.tongue.Name = "tongue"
        Me.tongue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tongue.Size = New System.Drawing.Size(76, 36)
        Me.tongue.TabIndex = 73
        Me.tongue.Text = "tongue"
        Me.tongue.UseVisualStyleBackColor = False
        '
        'buttocks
        '
        Me.buttocks.BackColor = System.Drawing.SystemColors.Control
        Me.buttocks.Cursor = System.Windows.Forms.Cursors.Default
        Me.buttocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttocks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.buttocks.Location = New System.Drawing.Point(341, 138)
        Me.buttocks.Margin = New System.Windows.Forms.Padding(4)
        Me.buttocks.Name = "buttocks"
        Me.buttocks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.buttocks.Size = New System.Drawing.Size(108, 25)
        Me.buttocks.TabIndex = 72
        Me.buttocks.Text = "buttock"
        Me.buttocks.UseVisualStyleBackColor = False
        '
        'blanches
        '
        Me.blanches.BackColor = System.Drawing.SystemColors.Control
        Me.blanches.Cursor = System.Windows.Forms.Cursors.Default
        Me.blanches.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blanches.ForeColor = System.Drawing.SystemColors.ControlText
        Me.blanches.Location = New System.Drawing.Point(627, 209)
        Me.blanches.Margin = New System.Windows.Forms.Padding(4)
        Me.blanches.Name = "blanches"
        Me.blanches.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.blanches.Size = New System.Drawing.Size(204, 26)
        Me.blanches.TabIndex = 71
        Me.blanches.Text = "rash blanches on pressure"
        Me.blanches.UseVisualStyleBackColor = False
        '
        'nodes
        '
        Me.nodes.BackColor = System.Drawing.SystemColors.Control
        Me.nodes.Cursor = System.Windows.Forms.Cursors.Default
        Me.nodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nodes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nodes.Location = New System.Drawing.Point(627, 258)
        Me.nodes.Margin = New System.Windows.Forms.Padding(4)
        Me.nodes.Name = "nodes"
        Me.nodes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nodes.Size = New System.Drawing.Size(247, 21)
        Me.nodes.TabIndex = 70
        Me.nodes.Text = "nodes/glands inflamed or swollen"
        Me.nodes.UseVisualStyleBackColor = False
        '
        'bullseye
        '
        Me.bullseye.BackColor = System.Drawing.SystemColors.Control
        Me.bullseye.Cursor = System.Windows.Forms.Cursors.Default
        Me.bullseye.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bullseye.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bullseye.Location = New System.Drawing.Point(627, 160)
        Me.bullseye.Margin = New System.Windows.Forms.Padding(4)
        Me.bullseye.Name = "bullseye"
        Me.bullseye.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bullseye.Size = New System.Drawing.Size(204, 20)
        Me.bullseye.TabIndex = 69
        Me.bullseye.Text = "bull's-eye skin lesion"
        Me.bullseye.UseVisualStyleBackColor = False
        '
        'enlarging
        '
        Me.enlarging.BackColor = System.Drawing.SystemColors.Control
        Me.enlarging.Cursor = System.Windows.Forms.Cursors.Default
        Me.enlarging.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enlarging.ForeColor = System.Drawing.SystemColors.ControlText
        Me.enlarging.Location = New System.Drawing.Point(627, 282)
        Me.enlarging.Margin = New System.Windows.Forms.Padding(4)
        Me.enlarging.Name = "enlarging"
        Me.enlarging.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.enlarging.Size = New System.Drawing.Size(183, 22)
        Me.enlarging.TabIndex = 66
        Me.enlarging.Text = "enlarging lesion or rash"
        Me.enlarging.UseVisualStyleBackColor = False
        '
        'petechiae
        '
        Me.petechiae.BackColor = System.Drawing.SystemColors.Control
        Me.petechiae.Cursor = System.Windows.Forms.Cursors.Default
        Me.petechiae.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.petechiae.ForeColor = System.Drawing.SystemColors.ControlText
        Me.petechiae.Location = New System.Drawing.Point(480, 128)
        Me.petechiae.Margin = New System.Windows.Forms.Padding(4)
        Me.petechiae.Name = "petechiae"
        Me.petechiae.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.petechiae.Size = New System.Drawing.Size(108, 21)
        Me.petechiae.TabIndex = 65
        Me.petechiae.Text = "petechiae"
        Me.ToolTip1.SetToolTip(Me.petechiae, "petechiae: purple pinsize skin spots, dark blue and purple spots caused by small " &
        "internal bleeding")
        Me.petechiae.UseVisualStyleBackColor = False
        '
        'yellownose
        '
        Me.yellownose.BackColor = System.Drawing.SystemColors.Control
        Me.yellownose.Cursor = System.Windows.Forms.Cursors.Default
        Me.yellownose.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.yellownose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.yellownose.Location = New System.Drawing.Point(627, 331)
        Me.yellownose.Margin = New System.Windows.Forms.Padding(4)
        Me.yellownose.Name = "yellownose"
        Me.yellownose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.yellownose.Size = New System.Drawing.Size(332, 21)
        Me.yellownose.TabIndex = 62
        Me.yellownose.Text = "yellow scabby sores around the mouth and nose"
        Me.yellownose.UseVisualStyleBackColor = False
        '
        'joints
        '
        Me.joints.BackColor = System.Drawing.SystemColors.Control
        Me.joints.Cursor = System.Windows.Forms.Cursors.Default
        Me.joints.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.joints.ForeColor = System.Drawing.SystemColors.ControlText
        Me.joints.Location = New System.Drawing.Point(321, 284)
        Me.joints.Margin = New System.Windows.Forms.Padding(4)
        Me.joints.Name = "joints"
        Me.joints.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.joints.Size = New System.Drawing.Size(65, 22)
        Me.joints.TabIndex = 61
        Me.joints.Text = "joints"
        Me.joints.UseVisualStyleBackColor = False
        '
        'toes
        '
        Me.toes.BackColor = System.Drawing.SystemColors.Control
        Me.toes.Cursor = System.Windows.Forms.Cursors.Default
        Me.toes.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toes.Location = New System.Drawing.Point(341, 258)
        Me.toes.Margin = New System.Windows.Forms.Padding(4)
        Me.toes.Name = "toes"
        Me.toes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.toes.Size = New System.Drawing.Size(65, 30)
        Me.toes.TabIndex = 60
        Me.toes.Text = "toes"
        Me.toes.UseVisualStyleBackColor = False
        '
        'fingers
        '
        Me.fingers.BackColor = System.Drawing.SystemColors.Control
        Me.fingers.Cursor = System.Windows.Forms.Cursors.Default
        Me.fingers.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fingers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fingers.Location = New System.Drawing.Point(257, 258)
        Me.fingers.Margin = New System.Windows.Forms.Padding(4)
        Me.fingers.Name = "fingers"
        Me.fingers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fingers.Size = New System.Drawing.Size(76, 22)
        Me.fingers.TabIndex = 59
        Me.fingers.Text = "finger"
        Me.fingers.UseVisualStyleBackColor = False
        '
        'knuckles
        '
        Me.knuckles.BackColor = System.Drawing.SystemColors.Control
        Me.knuckles.Cursor = System.Windows.Forms.Cursors.Default
        Me.knuckles.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.knuckles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.knuckles.Location = New System.Drawing.Point(174, 258)
        Me.knuckles.Margin = New System.Windows.Forms.Padding(4)
        Me.knuckles.Name = "knuckles"
        Me.knuckles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.knuckles.Size = New System.Drawing.Size(75, 26)
        Me.knuckles.TabIndex = 58
        Me.knuckles.Text = "knuckle"
        Me.knuckles.UseVisualStyleBackColor = False
        '
        'breast
        '
        Me.breast.BackColor = System.Drawing.SystemColors.Control
        Me.breast.Cursor = System.Windows.Forms.Cursors.Default
        Me.breast.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.breast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.breast.Location = New System.Drawing.Point(383, 36)
        Me.breast.Margin = New System.Windows.Forms.Padding(4)
        Me.breast.Name = "breast"
        Me.breast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.breast.Size = New System.Drawing.Size(66, 26)
        Me.breast.TabIndex = 57
        Me.breast.Text = "breast"
        Me.breast.UseVisualStyleBackColor = False
        '
        'abdomen
        '
        Me.abdomen.BackColor = System.Drawing.SystemColors.Control
        Me.abdomen.Cursor = System.Windows.Forms.Cursors.Default
        Me.abdomen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.abdomen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.abdomen.Location = New System.Drawing.Point(309, 62)
        Me.abdomen.Margin = New System.Windows.Forms.Padding(4)
        Me.abdomen.Name = "abdomen"
        Me.abdomen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.abdomen.Size = New System.Drawing.Size(97, 26)
        Me.abdomen.TabIndex = 56
        Me.abdomen.Text = "abdomen"
        Me.abdomen.UseVisualStyleBackColor = False
        '
        'ears
        '
        Me.ears.BackColor = System.Drawing.SystemColors.Control
        Me.ears.Cursor = System.Windows.Forms.Cursors.Default
        Me.ears.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ears.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ears.Location = New System.Drawing.Point(203, 79)
        Me.ears.Margin = New System.Windows.Forms.Padding(4)
        Me.ears.Name = "ears"
        Me.ears.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ears.Size = New System.Drawing.Size(65, 26)
        Me.ears.TabIndex = 55
        Me.ears.Text = "ear"
        Me.ears.UseVisualStyleBackColor = False
        '
        'scalp
        '
        Me.scalp.BackColor = System.Drawing.SystemColors.Control
        Me.scalp.Cursor = System.Windows.Forms.Cursors.Default
        Me.scalp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scalp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.scalp.Location = New System.Drawing.Point(181, 33)
        Me.scalp.Margin = New System.Windows.Forms.Padding(4)
        Me.scalp.Name = "scalp"
        Me.scalp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.scalp.Size = New System.Drawing.Size(65, 26)
        Me.scalp.TabIndex = 54
        Me.scalp.Text = "scalp"
        Me.scalp.UseVisualStyleBackColor = False
        '
        'neck
        '
        Me.neck.BackColor = System.Drawing.SystemColors.Control
        Me.neck.Cursor = System.Windows.Forms.Cursors.Default
        Me.neck.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.neck.Location = New System.Drawing.Point(181, 143)
        Me.neck.Margin = New System.Windows.Forms.Padding(4)
        Me.neck.Name = "neck"
        Me.neck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neck.Size = New System.Drawing.Size(76, 26)
        Me.neck.TabIndex = 53
        Me.neck.Text = "neck"
        Me.neck.UseVisualStyleBackColor = False
        '
        'elbow
        '
        Me.elbow.BackColor = System.Drawing.SystemColors.Control
        Me.elbow.Cursor = System.Windows.Forms.Cursors.Default
        Me.elbow.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elbow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.elbow.Location = New System.Drawing.Point(213, 207)
        Me.elbow.Margin = New System.Windows.Forms.Padding(4)
        Me.elbow.Name = "elbow"
        Me.elbow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.elbow.Size = New System.Drawing.Size(87, 26)
        Me.elbow.TabIndex = 52
        Me.elbow.Text = "elbow"
        Me.elbow.UseVisualStyleBackColor = False
        '
        'adolescent
        '
        Me.adolescent.BackColor = System.Drawing.SystemColors.Control
        Me.adolescent.Cursor = System.Windows.Forms.Cursors.Default
        Me.adolescent.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adolescent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.adolescent.Location = New System.Drawing.Point(21, 44)
        Me.adolescent.Margin = New System.Windows.Forms.Padding(4)
        Me.adolescent.Name = "adolescent"
        Me.adolescent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.adolescent.Size = New System.Drawing.Size(97, 21)
        Me.adolescent.TabIndex = 51
        Me.adolescent.Text = "adolescent"
        Me.adolescent.UseVisualStyleBackColor = False
        '
        'pregnant
        '
        Me.pregnant.BackColor = System.Drawing.SystemColors.Control
        Me.pregnant.Cursor = System.Windows.Forms.Cursors.Default
        Me.pregnant.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pregnant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pregnant.Location = New System.Drawing.Point(21, 65)
        Me.pregnant.Margin = New System.Windows.Forms.Padding(4)
        Me.pregnant.Name = "pregnant"
        Me.pregnant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pregnant.Size = New System.Drawing.Size(87, 26)
        Me.pregnant.TabIndex = 50
        Me.pregnant.Text = "pregnant"
        Me.pregnant.UseVisualStyleBackColor = False
        '
        'acne
        '
        Me.acne.BackColor = System.Drawing.SystemColors.Control
        Me.acne.Cursor = System.Windows.Forms.Cursors.Default
        Me.acne.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.acne.Location = New System.Drawing.Point(480, 23)
        Me.acne.Margin = New System.Windows.Forms.Padding(4)
        Me.acne.Name = "acne"
        Me.acne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.acne.Size = New System.Drawing.Size(76, 25)
        Me.acne.TabIndex = 49
        Me.acne.Text = "acne"
        Me.ToolTip1.SetToolTip(Me.acne, "acne or pimple/s: small swelling/s containing pus")
        Me.acne.UseVisualStyleBackColor = False
        '
        'knee
        '
        Me.knee.BackColor = System.Drawing.SystemColors.Control
        Me.knee.Cursor = System.Windows.Forms.Cursors.Default
        Me.knee.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.knee.ForeColor = System.Drawing.SystemColors.ControlText
        Me.knee.Location = New System.Drawing.Point(341, 189)
        Me.knee.Margin = New System.Windows.Forms.Padding(4)
        Me.knee.Name = "knee"
        Me.knee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.knee.Size = New System.Drawing.Size(76, 26)
        Me.knee.TabIndex = 48
        Me.knee.Text = "knee"
        Me.knee.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(843, 138)
        Me.Command4.Margin = New System.Windows.Forms.Padding(4)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(119, 31)
        Me.Command4.TabIndex = 46
        Me.Command4.Text = "clear"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'spots
        '
        Me.spots.BackColor = System.Drawing.SystemColors.Control
        Me.spots.Cursor = System.Windows.Forms.Cursors.Default
        Me.spots.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spots.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spots.Location = New System.Drawing.Point(480, 187)
        Me.spots.Margin = New System.Windows.Forms.Padding(4)
        Me.spots.Name = "spots"
        Me.spots.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spots.Size = New System.Drawing.Size(87, 23)
        Me.spots.TabIndex = 45
        Me.spots.Text = "spots"
        Me.spots.UseVisualStyleBackColor = False
        '
        'macules
        '
        Me.macules.BackColor = System.Drawing.SystemColors.Control
        Me.macules.Cursor = System.Windows.Forms.Cursors.Default
        Me.macules.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.macules.ForeColor = System.Drawing.SystemColors.ControlText
        Me.macules.Location = New System.Drawing.Point(480, 89)
        Me.macules.Margin = New System.Windows.Forms.Padding(4)
        Me.macules.Name = "macules"
        Me.macules.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.macules.Size = New System.Drawing.Size(87, 21)
        Me.macules.TabIndex = 43
        Me.macules.Text = "macule/s"
        Me.ToolTip1.SetToolTip(Me.macules, "macule/s: skin blemish, flat, small, colored spot on the skin (eg. freckle, flat " &
        "mole). Size is less than 10 mm (0.4 inch).")
        Me.macules.UseVisualStyleBackColor = False
        '
        'dryskin
        '
        Me.dryskin.BackColor = System.Drawing.SystemColors.Control
        Me.dryskin.Cursor = System.Windows.Forms.Cursors.Default
        Me.dryskin.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dryskin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dryskin.Location = New System.Drawing.Point(32, 163)
        Me.dryskin.Margin = New System.Windows.Forms.Padding(4)
        Me.dryskin.Name = "dryskin"
        Me.dryskin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dryskin.Size = New System.Drawing.Size(97, 26)
        Me.dryskin.TabIndex = 42
        Me.dryskin.Text = "dry skin"
        Me.dryskin.UseVisualStyleBackColor = False
        '
        'skinflaking
        '
        Me.skinflaking.BackColor = System.Drawing.SystemColors.Control
        Me.skinflaking.Cursor = System.Windows.Forms.Cursors.Default
        Me.skinflaking.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.skinflaking.ForeColor = System.Drawing.SystemColors.ControlText
        Me.skinflaking.Location = New System.Drawing.Point(32, 189)
        Me.skinflaking.Margin = New System.Windows.Forms.Padding(4)
        Me.skinflaking.Name = "skinflaking"
        Me.skinflaking.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.skinflaking.Size = New System.Drawing.Size(108, 26)
        Me.skinflaking.TabIndex = 41
        Me.skinflaking.Text = "flaking skin"
        Me.skinflaking.UseVisualStyleBackColor = False
        '
        'crackedskin
        '
        Me.crackedskin.BackColor = System.Drawing.SystemColors.Control
        Me.crackedskin.Cursor = System.Windows.Forms.Cursors.Default
        Me.crackedskin.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crackedskin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.crackedskin.Location = New System.Drawing.Point(32, 138)
        Me.crackedskin.Margin = New System.Windows.Forms.Padding(4)
        Me.crackedskin.Name = "crackedskin"
        Me.crackedskin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.crackedskin.Size = New System.Drawing.Size(129, 26)
        Me.crackedskin.TabIndex = 40
        Me.crackedskin.Text = "cracked skin"
        Me.crackedskin.UseVisualStyleBackColor = False
        '
        'soles
        '
        Me.soles.BackColor = System.Drawing.SystemColors.Control
        Me.soles.Cursor = System.Windows.Forms.Cursors.Default
        Me.soles.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.soles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.soles.Location = New System.Drawing.Point(341, 237)
        Me.soles.Margin = New System.Windows.Forms.Padding(4)
        Me.soles.Name = "soles"
        Me.soles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.soles.Size = New System.Drawing.Size(65, 26)
        Me.soles.TabIndex = 33
        Me.soles.Text = "soles"
        Me.soles.UseVisualStyleBackColor = False
        '
        'palms
        '
        Me.palms.BackColor = System.Drawing.SystemColors.Control
        Me.palms.Cursor = System.Windows.Forms.Cursors.Default
        Me.palms.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.palms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.palms.Location = New System.Drawing.Point(257, 229)
        Me.palms.Margin = New System.Windows.Forms.Padding(4)
        Me.palms.Name = "palms"
        Me.palms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.palms.Size = New System.Drawing.Size(76, 26)
        Me.palms.TabIndex = 32
        Me.palms.Text = "palms"
        Me.palms.UseVisualStyleBackColor = False
        '
        'hands
        '
        Me.hands.BackColor = System.Drawing.SystemColors.Control
        Me.hands.Cursor = System.Windows.Forms.Cursors.Default
        Me.hands.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hands.ForeColor = System.Drawing.SystemColors.ControlText
        Me.hands.Location = New System.Drawing.Point(174, 231)
        Me.hands.Margin = New System.Windows.Forms.Padding(4)
        Me.hands.Name = "hands"
        Me.hands.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hands.Size = New System.Drawing.Size(83, 22)
        Me.hands.TabIndex = 31
        Me.hands.Text = "hands"
        Me.hands.UseVisualStyleBackColor = False
        '
        'foot
        '
        Me.foot.BackColor = System.Drawing.SystemColors.Control
        Me.foot.Cursor = System.Windows.Forms.Cursors.Default
        Me.foot.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.foot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.foot.Location = New System.Drawing.Point(341, 212)
        Me.foot.Margin = New System.Windows.Forms.Padding(4)
        Me.foot.Name = "foot"
        Me.foot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.foot.Size = New System.Drawing.Size(65, 26)
        Me.foot.TabIndex = 30
        Me.foot.Text = "foot"
        Me.foot.UseVisualStyleBackColor = False
        '
        'legs
        '
        Me.legs.BackColor = System.Drawing.SystemColors.Control
        Me.legs.Cursor = System.Windows.Forms.Cursors.Default
        Me.legs.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.legs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.legs.Location = New System.Drawing.Point(309, 112)
        Me.legs.Margin = New System.Windows.Forms.Padding(4)
        Me.legs.Name = "legs"
        Me.legs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.legs.Size = New System.Drawing.Size(65, 25)
        Me.legs.TabIndex = 29
        Me.legs.Text = "legs"
        Me.legs.UseVisualStyleBackColor = False
        '
        'thighs
        '
        Me.thighs.BackColor = System.Drawing.SystemColors.Control
        Me.thighs.Cursor = System.Windows.Forms.Cursors.Default
        Me.thighs.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thighs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.thighs.Location = New System.Drawing.Point(341, 163)
        Me.thighs.Margin = New System.Windows.Forms.Padding(4)
        Me.thighs.Name = "thighs"
        Me.thighs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.thighs.Size = New System.Drawing.Size(87, 26)
        Me.thighs.TabIndex = 28
        Me.thighs.Text = "thighs"
        Me.thighs.UseVisualStyleBackColor = False
        '
        'papules
        '
        Me.papules.BackColor = System.Drawing.SystemColors.Control
        Me.papules.Cursor = System.Windows.Forms.Cursors.Default
        Me.papules.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.papules.ForeColor = System.Drawing.SystemColors.ControlText
        Me.papules.Location = New System.Drawing.Point(480, 108)
        Me.papules.Margin = New System.Windows.Forms.Padding(4)
        Me.papules.Name = "papules"
        Me.papules.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.papules.Size = New System.Drawing.Size(87, 21)
        Me.papules.TabIndex = 27
        Me.papules.Text = "papule/s"
        Me.ToolTip1.SetToolTip(Me.papules, "papule/s: skin blemish, solid, elevated, usually less than 10 mm in diameter (les" &
        "s than 0.4 of an inch). Acne is an example.")
        Me.papules.UseVisualStyleBackColor = False
        '
        'vesicles
        '
        Me.vesicles.BackColor = System.Drawing.SystemColors.Control
        Me.vesicles.Cursor = System.Windows.Forms.Cursors.Default
        Me.vesicles.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vesicles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.vesicles.Location = New System.Drawing.Point(479, 305)
        Me.vesicles.Margin = New System.Windows.Forms.Padding(4)
        Me.vesicles.Name = "vesicles"
        Me.vesicles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.vesicles.Size = New System.Drawing.Size(87, 32)
        Me.vesicles.TabIndex = 24
        Me.vesicles.Text = "vesicle/s"
        Me.vesicles.UseVisualStyleBackColor = False
        '
        'spreadingheadtotrunk
        '
        Me.spreadingheadtotrunk.BackColor = System.Drawing.SystemColors.Control
        Me.spreadingheadtotrunk.Cursor = System.Windows.Forms.Cursors.Default
        Me.spreadingheadtotrunk.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spreadingheadtotrunk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spreadingheadtotrunk.Location = New System.Drawing.Point(15, 305)
        Me.spreadingheadtotrunk.Margin = New System.Windows.Forms.Padding(4)
        Me.spreadingheadtotrunk.Name = "spreadingheadtotrunk"
        Me.spreadingheadtotrunk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spreadingheadtotrunk.Size = New System.Drawing.Size(215, 26)
        Me.spreadingheadtotrunk.TabIndex = 23
        Me.spreadingheadtotrunk.Text = "spreading head to trunk"
        Me.spreadingheadtotrunk.UseVisualStyleBackColor = False
        '
        'spreadtrunktohead
        '
        Me.spreadtrunktohead.BackColor = System.Drawing.SystemColors.Control
        Me.spreadtrunktohead.Cursor = System.Windows.Forms.Cursors.Default
        Me.spreadtrunktohead.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spreadtrunktohead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spreadtrunktohead.Location = New System.Drawing.Point(14, 278)
        Me.spreadtrunktohead.Margin = New System.Windows.Forms.Padding(4)
        Me.spreadtrunktohead.Name = "spreadtrunktohead"
        Me.spreadtrunktohead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spreadtrunktohead.Size = New System.Drawing.Size(171, 26)
        Me.spreadtrunktohead.TabIndex = 22
        Me.spreadtrunktohead.Text = "spreading trunk to head"
        Me.spreadtrunktohead.UseVisualStyleBackColor = False
        '
        'elderly
        '
        Me.elderly.BackColor = System.Drawing.SystemColors.Control
        Me.elderly.Cursor = System.Windows.Forms.Cursors.Default
        Me.elderly.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.elderly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.elderly.Location = New System.Drawing.Point(21, 87)
        Me.elderly.Margin = New System.Windows.Forms.Padding(4)
        Me.elderly.Name = "elderly"
        Me.elderly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.elderly.Size = New System.Drawing.Size(87, 26)
        Me.elderly.TabIndex = 21
        Me.elderly.Text = "over 65"
        Me.elderly.UseVisualStyleBackColor = False
        '
        'child
        '
        Me.child.BackColor = System.Drawing.SystemColors.Control
        Me.child.Cursor = System.Windows.Forms.Cursors.Default
        Me.child.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.child.ForeColor = System.Drawing.SystemColors.ControlText
        Me.child.Location = New System.Drawing.Point(21, 20)
        Me.child.Margin = New System.Windows.Forms.Padding(4)
        Me.child.Name = "child"
        Me.child.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.child.Size = New System.Drawing.Size(87, 26)
        Me.child.TabIndex = 20
        Me.child.Text = "child"
        Me.child.UseVisualStyleBackColor = False
        '
        'blisters
        '
        Me.blisters.BackColor = System.Drawing.SystemColors.Control
        Me.blisters.Cursor = System.Windows.Forms.Cursors.Default
        Me.blisters.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blisters.ForeColor = System.Drawing.SystemColors.ControlText
        Me.blisters.Location = New System.Drawing.Point(480, 49)
        Me.blisters.Margin = New System.Windows.Forms.Padding(4)
        Me.blisters.Name = "blisters"
        Me.blisters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.blisters.Size = New System.Drawing.Size(108, 21)
        Me.blisters.TabIndex = 19
        Me.blisters.Text = "blister/s"
        Me.ToolTip1.SetToolTip(Me.blisters, "blister/s: swelling containing watery fluid and sometimes blood, often caused by " &
        "friction against skin")
        Me.blisters.UseVisualStyleBackColor = False
        '
        'pustules
        '
        Me.pustules.BackColor = System.Drawing.SystemColors.Control
        Me.pustules.Cursor = System.Windows.Forms.Cursors.Default
        Me.pustules.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pustules.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pustules.Location = New System.Drawing.Point(480, 167)
        Me.pustules.Margin = New System.Windows.Forms.Padding(4)
        Me.pustules.Name = "pustules"
        Me.pustules.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pustules.Size = New System.Drawing.Size(97, 26)
        Me.pustules.TabIndex = 18
        Me.pustules.Text = "pustule/s"
        Me.ToolTip1.SetToolTip(Me.pustules, resources.GetString("pustules.ToolTip"))
        Me.pustules.UseVisualStyleBackColor = False
        '
        'malaise
        '
        Me.malaise.BackColor = System.Drawing.SystemColors.Control
        Me.malaise.Cursor = System.Windows.Forms.Cursors.Default
        Me.malaise.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.malaise.ForeColor = System.Drawing.SystemColors.ControlText
        Me.malaise.Location = New System.Drawing.Point(725, 128)
        Me.malaise.Margin = New System.Windows.Forms.Padding(4)
        Me.malaise.Name = "malaise"
        Me.malaise.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.malaise.Size = New System.Drawing.Size(76, 21)
        Me.malaise.TabIndex = 17
        Me.malaise.Text = "malaise"
        Me.malaise.UseVisualStyleBackColor = False
        '
        'itching
        '
        Me.itching.BackColor = System.Drawing.SystemColors.Control
        Me.itching.Cursor = System.Windows.Forms.Cursors.Default
        Me.itching.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itching.ForeColor = System.Drawing.SystemColors.ControlText
        Me.itching.Location = New System.Drawing.Point(725, 82)
        Me.itching.Margin = New System.Windows.Forms.Padding(4)
        Me.itching.Name = "itching"
        Me.itching.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.itching.Size = New System.Drawing.Size(87, 22)
        Me.itching.TabIndex = 16
        Me.itching.Text = "itching"
        Me.itching.UseVisualStyleBackColor = False
        '
        'jointpain
        '
        Me.jointpain.BackColor = System.Drawing.SystemColors.Control
        Me.jointpain.Cursor = System.Windows.Forms.Cursors.Default
        Me.jointpain.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jointpain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.jointpain.Location = New System.Drawing.Point(725, 98)
        Me.jointpain.Margin = New System.Windows.Forms.Padding(4)
        Me.jointpain.Name = "jointpain"
        Me.jointpain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.jointpain.Size = New System.Drawing.Size(97, 32)
        Me.jointpain.TabIndex = 15
        Me.jointpain.Text = "joint pain"
        Me.jointpain.UseVisualStyleBackColor = False
        '
        'headaches
        '
        Me.headaches.BackColor = System.Drawing.SystemColors.Control
        Me.headaches.Cursor = System.Windows.Forms.Cursors.Default
        Me.headaches.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.headaches.ForeColor = System.Drawing.SystemColors.ControlText
        Me.headaches.Location = New System.Drawing.Point(725, 57)
        Me.headaches.Margin = New System.Windows.Forms.Padding(4)
        Me.headaches.Name = "headaches"
        Me.headaches.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.headaches.Size = New System.Drawing.Size(97, 31)
        Me.headaches.TabIndex = 14
        Me.headaches.Text = "headaches"
        Me.headaches.UseVisualStyleBackColor = False
        '
        'fever
        '
        Me.fever.BackColor = System.Drawing.SystemColors.Control
        Me.fever.Cursor = System.Windows.Forms.Cursors.Default
        Me.fever.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fever.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fever.Location = New System.Drawing.Point(725, 30)
        Me.fever.Margin = New System.Windows.Forms.Padding(4)
        Me.fever.Name = "fever"
        Me.fever.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fever.Size = New System.Drawing.Size(97, 32)
        Me.fever.TabIndex = 13
        Me.fever.Text = "fever"
        Me.fever.UseVisualStyleBackColor = False
        '
        'genitals
        '
        Me.genitals.BackColor = System.Drawing.SystemColors.Control
        Me.genitals.Cursor = System.Windows.Forms.Cursors.Default
        Me.genitals.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.genitals.ForeColor = System.Drawing.SystemColors.ControlText
        Me.genitals.Location = New System.Drawing.Point(308, 87)
        Me.genitals.Margin = New System.Windows.Forms.Padding(4)
        Me.genitals.Name = "genitals"
        Me.genitals.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.genitals.Size = New System.Drawing.Size(87, 26)
        Me.genitals.TabIndex = 12
        Me.genitals.Text = "genitals"
        Me.genitals.UseVisualStyleBackColor = False
        '
        'chest
        '
        Me.chest.BackColor = System.Drawing.SystemColors.Control
        Me.chest.Cursor = System.Windows.Forms.Cursors.Default
        Me.chest.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chest.Location = New System.Drawing.Point(309, 33)
        Me.chest.Margin = New System.Windows.Forms.Padding(4)
        Me.chest.Name = "chest"
        Me.chest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chest.Size = New System.Drawing.Size(87, 26)
        Me.chest.TabIndex = 11
        Me.chest.Text = "chest"
        Me.chest.UseVisualStyleBackColor = False
        '
        'arms
        '
        Me.arms.BackColor = System.Drawing.SystemColors.Control
        Me.arms.Cursor = System.Windows.Forms.Cursors.Default
        Me.arms.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.arms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.arms.Location = New System.Drawing.Point(181, 188)
        Me.arms.Margin = New System.Windows.Forms.Padding(4)
        Me.arms.Name = "arms"
        Me.arms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.arms.Size = New System.Drawing.Size(76, 22)
        Me.arms.TabIndex = 10
        Me.arms.Text = "arms"
        Me.arms.UseVisualStyleBackColor = False
        '
        'shoulders
        '
        Me.shoulders.BackColor = System.Drawing.SystemColors.Control
        Me.shoulders.Cursor = System.Windows.Forms.Cursors.Default
        Me.shoulders.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shoulders.ForeColor = System.Drawing.SystemColors.ControlText
        Me.shoulders.Location = New System.Drawing.Point(180, 167)
        Me.shoulders.Margin = New System.Windows.Forms.Padding(4)
        Me.shoulders.Name = "shoulders"
        Me.shoulders.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.shoulders.Size = New System.Drawing.Size(87, 22)
        Me.shoulders.TabIndex = 9
        Me.shoulders.Text = "shoulders"
        Me.shoulders.UseVisualStyleBackColor = False
        '
        'face
        '
        Me.face.BackColor = System.Drawing.SystemColors.Control
        Me.face.Cursor = System.Windows.Forms.Cursors.Default
        Me.face.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.face.ForeColor = System.Drawing.SystemColors.ControlText
        Me.face.Location = New System.Drawing.Point(181, 59)
        Me.face.Margin = New System.Windows.Forms.Padding(4)
        Me.face.Name = "face"
        Me.face.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.face.Size = New System.Drawing.Size(87, 26)
        Me.face.TabIndex = 8
        Me.face.Text = "face"
        Me.face.UseVisualStyleBackColor = False
        '
        'widespread
        '
        Me.widespread.BackColor = System.Drawing.SystemColors.Control
        Me.widespread.Cursor = System.Windows.Forms.Cursors.Default
        Me.widespread.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.widespread.ForeColor = System.Drawing.SystemColors.ControlText
        Me.widespread.Location = New System.Drawing.Point(4, 244)
        Me.widespread.Margin = New System.Windows.Forms.Padding(4)
        Me.widespread.Name = "widespread"
        Me.widespread.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.widespread.Size = New System.Drawing.Size(108, 26)
        Me.widespread.TabIndex = 7
        Me.widespread.Text = "widespread"
        Me.widespread.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(181, 20)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(247, 21)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "------------------- localized -------------------------"
        '
        'OLE1
        '
        Me.OLE1.BackColor = System.Drawing.Color.Red
        Me.OLE1.ForeColor = System.Drawing.Color.Black
        Me.OLE1.Image = My.Resources.Resources.docpicturefor5GLDoctornet01
        Me.OLE1.Location = New System.Drawing.Point(843, 20)
        Me.OLE1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.OLE1.Name = "OLE1"
        Me.OLE1.Size = New System.Drawing.Size(119, 110)
        Me.OLE1.TabIndex = 47
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnProject, Me.mnHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1388, 28)
        Me.MainMenu1.TabIndex = 132
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(239, 276)
        Me.Command1.Margin = New System.Windows.Forms.Padding(4)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(104, 26)
        Me.Command1.TabIndex = 44
        Me.Command1.Text = "slide show"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Command1)
        Me.Frame2.Controls.Add(Me.HScroll1)
        Me.Frame2.Controls.Add(Me.Picturemain)
        Me.Frame2.Controls.Add(Me.List1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(1003, 191)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(364, 553)
        Me.Frame2.TabIndex = 125
        Me.Frame2.TabStop = False
        '
        'HScroll1
        '
        Me.HScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HScroll1.LargeChange = 1
        Me.HScroll1.Location = New System.Drawing.Point(11, 276)
        Me.HScroll1.Maximum = 25
        Me.HScroll1.Name = "HScroll1"
        Me.HScroll1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScroll1.Size = New System.Drawing.Size(224, 17)
        Me.HScroll1.TabIndex = 39
        Me.HScroll1.TabStop = True
        '
        'Picturemain
        '
        Me.Picturemain.BackColor = System.Drawing.SystemColors.Control
        Me.Picturemain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picturemain.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picturemain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picturemain.Location = New System.Drawing.Point(11, 20)
        Me.Picturemain.Margin = New System.Windows.Forms.Padding(4)
        Me.Picturemain.Name = "Picturemain"
        Me.Picturemain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picturemain.Size = New System.Drawing.Size(320, 178)
        Me.Picturemain.TabIndex = 37
        Me.Picturemain.TabStop = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(11, 315)
        Me.List1.Margin = New System.Windows.Forms.Padding(4)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(320, 212)
        Me.List1.TabIndex = 36
        '
        'Picture6
        '
        Me.Picture6.BackColor = System.Drawing.SystemColors.Control
        Me.Picture6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture6.Image = CType(resources.GetObject("Picture6.Image"), System.Drawing.Image)
        Me.Picture6.Location = New System.Drawing.Point(795, 42)
        Me.Picture6.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture6.Name = "Picture6"
        Me.Picture6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture6.Size = New System.Drawing.Size(149, 109)
        Me.Picture6.TabIndex = 127
        Me.Picture6.TabStop = False
        '
        'Picture7
        '
        Me.Picture7.BackColor = System.Drawing.SystemColors.Control
        Me.Picture7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture7.Image = CType(resources.GetObject("Picture7.Image"), System.Drawing.Image)
        Me.Picture7.Location = New System.Drawing.Point(952, 42)
        Me.Picture7.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture7.Name = "Picture7"
        Me.Picture7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture7.Size = New System.Drawing.Size(149, 109)
        Me.Picture7.TabIndex = 129
        Me.Picture7.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(29, 155)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(129, 21)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "Chickenpox (back)"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(636, 155)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(151, 21)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "granuloma annularre"
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.SystemColors.Control
        Me.Picture3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture3.Image = CType(resources.GetObject("Picture3.Image"), System.Drawing.Image)
        Me.Picture3.Location = New System.Drawing.Point(320, 42)
        Me.Picture3.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(149, 109)
        Me.Picture3.TabIndex = 119
        Me.Picture3.TabStop = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Control
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
        Me.Picture2.Location = New System.Drawing.Point(172, 42)
        Me.Picture2.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(139, 109)
        Me.Picture2.TabIndex = 117
        Me.Picture2.TabStop = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(25, 42)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(142, 109)
        Me.Picture1.TabIndex = 115
        Me.Picture1.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(961, 155)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(129, 21)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "pityriasis rosea"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(804, 155)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(140, 21)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "lichen planus (elbow)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(182, 155)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(129, 21)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Measles (shoulder)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(509, 155)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(108, 21)
        Me.Label5.TabIndex = 123
        Me.Label5.Text = "pustules"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(319, 155)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(151, 21)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "Fifth disease (face)"
        '
        'Rashes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1388, 891)
        Me.Controls.Add(Me.Picture5)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Picture6)
        Me.Controls.Add(Me.Picture7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Rashes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Skin Problems"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Picture5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labcauses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdiagnosis3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labcauses3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labcauses2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.labdiagnosis2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labincidence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdiagnosis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labpattern2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labpattern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdetails2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labdetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        CType(Me.Picturemain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
