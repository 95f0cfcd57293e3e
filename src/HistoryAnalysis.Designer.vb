<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HistoryAnalysis
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents CommonDialog1Color As System.Windows.Forms.ColorDialog
	Public WithEvents CommonDialog1Font As System.Windows.Forms.FontDialog
	Public WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HistoryAnalysis))
		Me.mnproject = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnback = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnexit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnOverView = New System.Windows.Forms.ToolStripMenuItem()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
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
		Me.analyze = New System.Windows.Forms.Label()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
		Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog()
		Me.Text2 = New System.Windows.Forms.TextBox()
		Me.CommonDialog1Font = New System.Windows.Forms.FontDialog()
		Me.List2 = New System.Windows.Forms.ListBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Command2 = New System.Windows.Forms.Button()
		Me.Text1 = New System.Windows.Forms.TextBox()
		Me.List1 = New System.Windows.Forms.ListBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.MainMenu1.SuspendLayout()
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
		'mnproject
		'
		Me.mnproject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnback, Me.mnexit})
		Me.mnproject.Name = "mnproject"
		Me.mnproject.Size = New System.Drawing.Size(56, 20)
		Me.mnproject.Text = "Project"
		'
		'mnback
		'
		Me.mnback.Name = "mnback"
		Me.mnback.Size = New System.Drawing.Size(410, 22)
		Me.mnback.Text = "<--- back (F3)"
		'
		'mnexit
		'
		Me.mnexit.Name = "mnexit"
		Me.mnexit.Size = New System.Drawing.Size(410, 22)
		Me.mnexit.Text = "Exit"
		'
		'mnOverView
		'
		Me.mnOverView.Name = "mnOverView"
		Me.mnOverView.Size = New System.Drawing.Size(123, 22)
		Me.mnOverView.Text = "Overview"
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnproject, Me.mnHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(828, 24)
		Me.MainMenu1.TabIndex = 158
		'
		'mnHelp
		'
		Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnOverView})
		Me.mnHelp.Name = "mnHelp"
		Me.mnHelp.Size = New System.Drawing.Size(44, 20)
		Me.mnHelp.Text = "Help"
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
		Me.Frame5.Location = New System.Drawing.Point(8, 484)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(793, 209)
		Me.Frame5.TabIndex = 157
		Me.Frame5.TabStop = False
		'
		'Text22
		'
		Me.Text22.AcceptsReturn = True
		Me.Text22.BackColor = System.Drawing.SystemColors.Window
		Me.Text22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Text22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text22.Location = New System.Drawing.Point(8, 80)
		Me.Text22.MaxLength = 0
		Me.Text22.Multiline = True
		Me.Text22.Name = "Text22"
		Me.Text22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text22.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.Text22.Size = New System.Drawing.Size(657, 49)
		Me.Text22.TabIndex = 25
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
		Me.Command3.TabIndex = 24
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
		Me.labdetails.TabIndex = 23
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
		Me.labdetails2.TabIndex = 22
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
		Me.labpattern.TabIndex = 21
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
		Me.labpattern2.TabIndex = 20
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
		Me.labdiagnosis.TabIndex = 19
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
		Me.labincidence.TabIndex = 18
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
		Me.labdiagnosis2.TabIndex = 17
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
		Me.labcauses2.TabIndex = 16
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
		Me.labincidence2.TabIndex = 15
		Me.labincidence2.TabStop = False
		Me.labincidence2.Visible = False
		'
		'labincidence3
		'
		Me.labincidence3.BackColor = System.Drawing.SystemColors.Control
		Me.labincidence3.Cursor = System.Windows.Forms.Cursors.Default
		Me.labincidence3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.labincidence3.Image = CType(resources.GetObject("labincidence3.Image"), System.Drawing.Image)
		Me.labincidence3.Location = New System.Drawing.Point(416, 168)
		Me.labincidence3.Name = "labincidence3"
		Me.labincidence3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labincidence3.Size = New System.Drawing.Size(96, 40)
		Me.labincidence3.TabIndex = 14
		Me.labincidence3.TabStop = False
		Me.labincidence3.Visible = False
		'
		'labcauses3
		'
		Me.labcauses3.BackColor = System.Drawing.SystemColors.Control
		Me.labcauses3.Cursor = System.Windows.Forms.Cursors.Default
		Me.labcauses3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.labcauses3.Image = CType(resources.GetObject("labcauses3.Image"), System.Drawing.Image)
		Me.labcauses3.Location = New System.Drawing.Point(536, 168)
		Me.labcauses3.Name = "labcauses3"
		Me.labcauses3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labcauses3.Size = New System.Drawing.Size(96, 40)
		Me.labcauses3.TabIndex = 13
		Me.labcauses3.TabStop = False
		Me.labcauses3.Visible = False
		'
		'labdiagnosis3
		'
		Me.labdiagnosis3.BackColor = System.Drawing.SystemColors.Control
		Me.labdiagnosis3.Cursor = System.Windows.Forms.Cursors.Default
		Me.labdiagnosis3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.labdiagnosis3.Image = CType(resources.GetObject("labdiagnosis3.Image"), System.Drawing.Image)
		Me.labdiagnosis3.Location = New System.Drawing.Point(672, 168)
		Me.labdiagnosis3.Name = "labdiagnosis3"
		Me.labdiagnosis3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labdiagnosis3.Size = New System.Drawing.Size(96, 40)
		Me.labdiagnosis3.TabIndex = 12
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
		Me.labcauses.TabIndex = 11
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
		Me.entryname.TabIndex = 27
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
		Me.labages.TabIndex = 26
		'
		'analyze
		'
		Me.analyze.BackColor = System.Drawing.Color.Red
		Me.analyze.ForeColor = System.Drawing.Color.Black
		Me.analyze.Image = CType(resources.GetObject("analyze.Image"), System.Drawing.Image)
		Me.analyze.Location = New System.Drawing.Point(544, 68)
		Me.analyze.Name = "analyze"
		Me.analyze.Size = New System.Drawing.Size(89, 81)
		Me.analyze.TabIndex = 159
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(64, 140)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(201, 20)
		Me.Text2.TabIndex = 154
		'
		'List2
		'
		Me.List2.BackColor = System.Drawing.SystemColors.Window
		Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.List2.Cursor = System.Windows.Forms.Cursors.Default
		Me.List2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List2.IntegralHeight = False
		Me.List2.Location = New System.Drawing.Point(376, 204)
		Me.List2.Name = "List2"
		Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List2.Size = New System.Drawing.Size(249, 276)
		Me.List2.TabIndex = 153
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(376, 180)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(113, 17)
		Me.Label5.TabIndex = 156
		Me.Label5.Text = "Results"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 142)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(73, 17)
		Me.Label2.TabIndex = 151
		Me.Label2.Text = "Search"
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(544, 148)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(89, 25)
		Me.Command2.TabIndex = 152
		Me.Command2.Text = "Clear"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.AcceptsTab = True
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(64, 80)
		Me.Text1.MaxLength = 0
		Me.Text1.Multiline = True
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.Text1.Size = New System.Drawing.Size(473, 53)
		Me.Text1.TabIndex = 148
		'
		'List1
		'
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.List1.ColumnWidth = 300
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.IntegralHeight = False
		Me.List1.Location = New System.Drawing.Point(8, 204)
		Me.List1.MultiColumn = True
		Me.List1.Name = "List1"
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Size = New System.Drawing.Size(353, 279)
		Me.List1.Sorted = True
		Me.List1.TabIndex = 149
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(12, 80)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(49, 17)
		Me.Label1.TabIndex = 150
		Me.Label1.Text = "Inquiry"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 180)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(353, 17)
		Me.Label4.TabIndex = 155
		Me.Label4.Text = "Select from list below or enter inquiry in plain words"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(16, 41)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(506, 26)
		Me.Label3.TabIndex = 160
		Me.Label3.Text = resources.GetString("Label3.Text")
		'
		'HistoryAnalysis
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(828, 705)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.MainMenu1)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.analyze)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.List2)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Text1)
		Me.Controls.Add(Me.List1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label4)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MainMenuStrip = Me.MainMenu1
		Me.Name = "HistoryAnalysis"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "History Analysis"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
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
    Public WithEvents mnproject As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnback As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnexit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnOverView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnHelp As System.Windows.Forms.ToolStripMenuItem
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
	Public WithEvents analyze As System.Windows.Forms.Label
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents List2 As System.Windows.Forms.ListBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As Label
#End Region
End Class
