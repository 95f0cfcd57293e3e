<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SearchForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchForm))
        Me.search = New System.Windows.Forms.PictureBox()
        Me.Sample5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sample4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sample1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sample2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnkidney = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSample8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSampleEye = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sample3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSampleSmart = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaseStudyinfectionlungfungalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.CommonDialog1Font = New System.Windows.Forms.FontDialog()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.inquiry3 = New System.Windows.Forms.TextBox()
        Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog()
        Me.inquiry2 = New System.Windows.Forms.TextBox()
        Me.inquiry1 = New System.Windows.Forms.TextBox()
        Me.inquiry4 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.FevermalaiserashurineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsAboveButDifferentlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.search, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'search
        '
        Me.search.Image = My.Resources.Resources.docpicturefor5GLDoctornet01
        Me.search.Location = New System.Drawing.Point(687, 62)
        Me.search.Margin = New System.Windows.Forms.Padding(4)
        Me.search.Name = "search"
        Me.search.Size = New System.Drawing.Size(127, 100)
        Me.search.TabIndex = 48
        Me.search.TabStop = False
        '
        'Sample5
        '
        Me.Sample5.Name = "Sample5"
        Me.Sample5.Size = New System.Drawing.Size(516, 26)
        Me.Sample5.Text = "angiographic evidence of significant coronary artery obstruction"
        '
        'Sample4
        '
        Me.Sample4.Name = "Sample4"
        Me.Sample4.Size = New System.Drawing.Size(516, 26)
        Me.Sample4.Text = "hard to arouse"
        '
        'Sample1
        '
        Me.Sample1.Name = "Sample1"
        Me.Sample1.Size = New System.Drawing.Size(516, 26)
        Me.Sample1.Text = "plasma sodium concentration less than 135 mmol/L"
        '
        'Sample2
        '
        Me.Sample2.Name = "Sample2"
        Me.Sample2.Size = New System.Drawing.Size(516, 26)
        Me.Sample2.Text = "premature closing of the cranial suture lines"
        '
        'mnkidney
        '
        Me.mnkidney.Name = "mnkidney"
        Me.mnkidney.Size = New System.Drawing.Size(516, 26)
        Me.mnkidney.Text = "kidney"
        '
        'mnSample8
        '
        Me.mnSample8.Name = "mnSample8"
        Me.mnSample8.Size = New System.Drawing.Size(516, 26)
        Me.mnSample8.Text = "enlarging red or brown-red rash on abdomen"
        '
        'mnSampleEye
        '
        Me.mnSampleEye.Name = "mnSampleEye"
        Me.mnSampleEye.Size = New System.Drawing.Size(516, 26)
        Me.mnSampleEye.Text = "eye symptoms"
        '
        'Sample3
        '
        Me.Sample3.Name = "Sample3"
        Me.Sample3.Size = New System.Drawing.Size(516, 26)
        Me.Sample3.Text = "abnormally high acidity in tissues"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(364, 335)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(251, 16)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "(after search click on result to see details)"
        '
        'MainMenu1
        '
        Me.MainMenu1.AllowDrop = True
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.mnSampleSmart, Me.mnHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(893, 28)
        Me.MainMenu1.TabIndex = 46
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBack, Me.mnExit})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(69, 24)
        Me.mnProject.Text = "Project"
        '
        'mnBack
        '
        Me.mnBack.Name = "mnBack"
        Me.mnBack.Size = New System.Drawing.Size(184, 26)
        Me.mnBack.Text = "<--- back (F3)"
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(184, 26)
        Me.mnExit.Text = "Exit"
        '
        'mnSampleSmart
        '
        Me.mnSampleSmart.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sample3, Me.Sample5, Me.Sample4, Me.Sample1, Me.Sample2, Me.mnkidney, Me.mnSample8, Me.mnSampleEye, Me.CaseStudyinfectionlungfungalToolStripMenuItem, Me.FevermalaiserashurineToolStripMenuItem, Me.AsAboveButDifferentlyToolStripMenuItem})
        Me.mnSampleSmart.Name = "mnSampleSmart"
        Me.mnSampleSmart.Size = New System.Drawing.Size(79, 24)
        Me.mnSampleSmart.Text = "Samples"
        '
        'CaseStudyinfectionlungfungalToolStripMenuItem
        '
        Me.CaseStudyinfectionlungfungalToolStripMenuItem.Name = "CaseStudyinfectionlungfungalToolStripMenuItem"
        Me.CaseStudyinfectionlungfungalToolStripMenuItem.Size = New System.Drawing.Size(516, 26)
        Me.CaseStudyinfectionlungfungalToolStripMenuItem.Text = "case study,infection,lung,fungal"
        '
        'mnHelp
        '
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnOverview})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(55, 24)
        Me.mnHelp.Text = "Help"
        '
        'mnOverview
        '
        Me.mnOverview.Name = "mnOverview"
        Me.mnOverview.Size = New System.Drawing.Size(153, 26)
        Me.mnOverview.Text = "Overview"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(23, 62)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(641, 78)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(95, 331)
        Me.Combo1.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(252, 24)
        Me.Combo1.Sorted = True
        Me.Combo1.TabIndex = 44
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(566, 224)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(271, 20)
        Me.CheckBox1.TabIndex = 49
        Me.CheckBox1.Text = "a space before and after first search term"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(687, 169)
        Me.Command1.Margin = New System.Windows.Forms.Padding(4)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(127, 31)
        Me.Command1.TabIndex = 39
        Me.Command1.Text = "Clear"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'inquiry3
        '
        Me.inquiry3.AcceptsReturn = True
        Me.inquiry3.BackColor = System.Drawing.SystemColors.Window
        Me.inquiry3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.inquiry3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inquiry3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.inquiry3.Location = New System.Drawing.Point(96, 258)
        Me.inquiry3.Margin = New System.Windows.Forms.Padding(4)
        Me.inquiry3.MaxLength = 0
        Me.inquiry3.Name = "inquiry3"
        Me.inquiry3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inquiry3.Size = New System.Drawing.Size(457, 26)
        Me.inquiry3.TabIndex = 37
        '
        'inquiry2
        '
        Me.inquiry2.AcceptsReturn = True
        Me.inquiry2.BackColor = System.Drawing.SystemColors.Window
        Me.inquiry2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.inquiry2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inquiry2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.inquiry2.Location = New System.Drawing.Point(95, 224)
        Me.inquiry2.Margin = New System.Windows.Forms.Padding(4)
        Me.inquiry2.MaxLength = 0
        Me.inquiry2.Name = "inquiry2"
        Me.inquiry2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inquiry2.Size = New System.Drawing.Size(458, 26)
        Me.inquiry2.TabIndex = 36
        '
        'inquiry1
        '
        Me.inquiry1.AcceptsReturn = True
        Me.inquiry1.BackColor = System.Drawing.SystemColors.Window
        Me.inquiry1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.inquiry1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inquiry1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.inquiry1.Location = New System.Drawing.Point(96, 190)
        Me.inquiry1.Margin = New System.Windows.Forms.Padding(4)
        Me.inquiry1.MaxLength = 0
        Me.inquiry1.Name = "inquiry1"
        Me.inquiry1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inquiry1.Size = New System.Drawing.Size(457, 26)
        Me.inquiry1.TabIndex = 35
        '
        'inquiry4
        '
        Me.inquiry4.AcceptsReturn = True
        Me.inquiry4.BackColor = System.Drawing.SystemColors.Window
        Me.inquiry4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.inquiry4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inquiry4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.inquiry4.Location = New System.Drawing.Point(96, 293)
        Me.inquiry4.Margin = New System.Windows.Forms.Padding(4)
        Me.inquiry4.MaxLength = 0
        Me.inquiry4.Name = "inquiry4"
        Me.inquiry4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inquiry4.Size = New System.Drawing.Size(457, 26)
        Me.inquiry4.TabIndex = 42
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = False
        Me.List1.ItemHeight = 20
        Me.List1.Location = New System.Drawing.Point(16, 364)
        Me.List1.Margin = New System.Windows.Forms.Padding(4)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(811, 234)
        Me.List1.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 335)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(87, 31)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Search in"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(51, 289)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(65, 21)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "AND"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(43, 258)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(55, 21)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "AND"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(32, 224)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(55, 21)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "AND"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(23, 190)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 21)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Inquiry"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(566, 264)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(205, 20)
        Me.CheckBox2.TabIndex = 50
        Me.CheckBox2.Text = "Find entries with 'Adjust' value"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'FevermalaiserashurineToolStripMenuItem
        '
        Me.FevermalaiserashurineToolStripMenuItem.Name = "FevermalaiserashurineToolStripMenuItem"
        Me.FevermalaiserashurineToolStripMenuItem.Size = New System.Drawing.Size(516, 26)
        Me.FevermalaiserashurineToolStripMenuItem.Text = "fever,malaise,rash,urine"
        '
        'AsAboveButDifferentlyToolStripMenuItem
        '
        Me.AsAboveButDifferentlyToolStripMenuItem.Name = "AsAboveButDifferentlyToolStripMenuItem"
        Me.AsAboveButDifferentlyToolStripMenuItem.Size = New System.Drawing.Size(516, 26)
        Me.AsAboveButDifferentlyToolStripMenuItem.Text = "as above but differently"
        '
        'SearchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(893, 638)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.search)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.inquiry3)
        Me.Controls.Add(Me.inquiry2)
        Me.Controls.Add(Me.inquiry1)
        Me.Controls.Add(Me.inquiry4)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "SearchForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.search, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents search As System.Windows.Forms.PictureBox
        Public WithEvents Sample5 As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents Sample4 As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents Sample1 As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents Sample2 As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnkidney As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnSample8 As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnSampleEye As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents Sample3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
        Public WithEvents mnProject As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnBack As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnExit As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnSampleSmart As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnHelp As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnOverview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public WithEvents CommonDialog1Font As System.Windows.Forms.FontDialog
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents inquiry3 As System.Windows.Forms.TextBox
    Public WithEvents CommonDialog1Color As System.Windows.Forms.ColorDialog
    Public WithEvents inquiry2 As System.Windows.Forms.TextBox
    Public WithEvents inquiry1 As System.Windows.Forms.TextBox
    Public WithEvents inquiry4 As System.Windows.Forms.TextBox
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CaseStudyinfectionlungfungalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents FevermalaiserashurineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsAboveButDifferentlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
