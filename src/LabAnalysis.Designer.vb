<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LabAnalysis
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LabAnalysis))
		Me.mnCBC = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnSpecific = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnCardiac = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnHematology = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnKidney = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnLipids = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnLiver = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnThyroid = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnHideList = New System.Windows.Forms.ToolStripMenuItem()
		Me.List3 = New System.Windows.Forms.ListBox()
		Me.Check1 = New System.Windows.Forms.CheckBox()
		Me.Check2 = New System.Windows.Forms.CheckBox()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnBack = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnPrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DismissPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnOverview = New System.Windows.Forms.ToolStripMenuItem()
		Me.Text1 = New System.Windows.Forms.TextBox()
		Me.Check3 = New System.Windows.Forms.CheckBox()
		Me.analysis1 = New System.Windows.Forms.Label()
		Me.Check4 = New System.Windows.Forms.CheckBox()
		Me.Check5 = New System.Windows.Forms.CheckBox()
		Me.Check6 = New System.Windows.Forms.CheckBox()
		Me.Check7 = New System.Windows.Forms.CheckBox()
		Me.Check8 = New System.Windows.Forms.CheckBox()
		Me.Check9 = New System.Windows.Forms.CheckBox()
		Me.Check10 = New System.Windows.Forms.CheckBox()
		Me.Check11 = New System.Windows.Forms.CheckBox()
		Me.Check12 = New System.Windows.Forms.CheckBox()
		Me.Check13 = New System.Windows.Forms.CheckBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.atest2 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.atest1 = New System.Windows.Forms.Label()
		Me.aresult1 = New System.Windows.Forms.Label()
		Me.aresult2 = New System.Windows.Forms.Label()
		Me.aresult3 = New System.Windows.Forms.Label()
		Me.atest3 = New System.Windows.Forms.Label()
		Me.atest4 = New System.Windows.Forms.Label()
		Me.aresult4 = New System.Windows.Forms.Label()
		Me.atest5 = New System.Windows.Forms.Label()
		Me.aresult5 = New System.Windows.Forms.Label()
		Me.atest6 = New System.Windows.Forms.Label()
		Me.aresult6 = New System.Windows.Forms.Label()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Text3 = New System.Windows.Forms.TextBox()
		Me.Command2 = New System.Windows.Forms.Button()
		Me.List6 = New System.Windows.Forms.ListBox()
		Me.List1 = New System.Windows.Forms.ListBox()
		Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog()
		Me.Text2 = New System.Windows.Forms.TextBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
		Me.atest7 = New System.Windows.Forms.Label()
		Me.aresult7 = New System.Windows.Forms.Label()
		Me.atest8 = New System.Windows.Forms.Label()
		Me.aresult8 = New System.Windows.Forms.Label()
		Me.atest9 = New System.Windows.Forms.Label()
		Me.atest10 = New System.Windows.Forms.Label()
		Me.aresult9 = New System.Windows.Forms.Label()
		Me.aresult10 = New System.Windows.Forms.Label()
		Me.atest11 = New System.Windows.Forms.Label()
		Me.aresult11 = New System.Windows.Forms.Label()
		Me.atest12 = New System.Windows.Forms.Label()
		Me.aresult12 = New System.Windows.Forms.Label()
		Me.atest13 = New System.Windows.Forms.Label()
		Me.aresult13 = New System.Windows.Forms.Label()
		Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
		Me.MainMenu1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'mnCBC
		'
		Me.mnCBC.Name = "mnCBC"
		Me.mnCBC.Size = New System.Drawing.Size(244, 26)
		Me.mnCBC.Text = "Complete Blood Count"
		'
		'mnSpecific
		'
		Me.mnSpecific.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnCardiac, Me.mnCBC, Me.mnHematology, Me.mnKidney, Me.mnLipids, Me.mnLiver, Me.mnThyroid, Me.mnHideList})
		Me.mnSpecific.Name = "mnSpecific"
		Me.mnSpecific.Size = New System.Drawing.Size(186, 24)
		Me.mnSpecific.Text = "Specific Tests and Values"
		'
		'mnCardiac
		'
		Me.mnCardiac.Name = "mnCardiac"
		Me.mnCardiac.Size = New System.Drawing.Size(244, 26)
		Me.mnCardiac.Text = "Cardiac"
		'
		'mnHematology
		'
		Me.mnHematology.Name = "mnHematology"
		Me.mnHematology.Size = New System.Drawing.Size(244, 26)
		Me.mnHematology.Text = "Hematology"
		'
		'mnKidney
		'
		Me.mnKidney.Name = "mnKidney"
		Me.mnKidney.Size = New System.Drawing.Size(244, 26)
		Me.mnKidney.Text = "Kidney"
		'
		'mnLipids
		'
		Me.mnLipids.Name = "mnLipids"
		Me.mnLipids.Size = New System.Drawing.Size(244, 26)
		Me.mnLipids.Text = "Lipids"
		'
		'mnLiver
		'
		Me.mnLiver.Name = "mnLiver"
		Me.mnLiver.Size = New System.Drawing.Size(244, 26)
		Me.mnLiver.Text = "Liver"
		'
		'mnThyroid
		'
		Me.mnThyroid.Name = "mnThyroid"
		Me.mnThyroid.Size = New System.Drawing.Size(244, 26)
		Me.mnThyroid.Text = "Thyroid"
		'
		'mnHideList
		'
		Me.mnHideList.Name = "mnHideList"
		Me.mnHideList.Size = New System.Drawing.Size(244, 26)
		Me.mnHideList.Text = "Hide Specific List (F3)"
		'
		'List3
		'
		Me.List3.BackColor = System.Drawing.SystemColors.Window
		Me.List3.Cursor = System.Windows.Forms.Cursors.Default
		Me.List3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List3.IntegralHeight = False
		Me.List3.ItemHeight = 16
		Me.List3.Location = New System.Drawing.Point(11, 325)
		Me.List3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.List3.Name = "List3"
		Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List3.Size = New System.Drawing.Size(427, 37)
		Me.List3.TabIndex = 49
		'
		'Check1
		'
		Me.Check1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check1.Location = New System.Drawing.Point(448, 30)
		Me.Check1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check1.Name = "Check1"
		Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check1.Size = New System.Drawing.Size(23, 20)
		Me.Check1.TabIndex = 13
		Me.Check1.Text = "Check1"
		Me.Check1.UseVisualStyleBackColor = False
		'
		'Check2
		'
		Me.Check2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check2.Location = New System.Drawing.Point(448, 49)
		Me.Check2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check2.Name = "Check2"
		Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check2.Size = New System.Drawing.Size(23, 20)
		Me.Check2.TabIndex = 12
		Me.Check2.Text = "Check2"
		Me.Check2.UseVisualStyleBackColor = False
		'
		'MainMenu1
		'
		Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.mnSpecific, Me.mnHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(884, 28)
		Me.MainMenu1.TabIndex = 68
		'
		'mnProject
		'
		Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBack, Me.mnPrint, Me.PrintToolStripMenuItem, Me.mnExit})
		Me.mnProject.Name = "mnProject"
		Me.mnProject.Size = New System.Drawing.Size(69, 24)
		Me.mnProject.Text = "Project"
		'
		'mnBack
		'
		Me.mnBack.Name = "mnBack"
		Me.mnBack.Size = New System.Drawing.Size(224, 26)
		Me.mnBack.Text = "<--- back (F3)"
		'
		'mnPrint
		'
		Me.mnPrint.Name = "mnPrint"
		Me.mnPrint.Size = New System.Drawing.Size(224, 26)
		Me.mnPrint.Text = "Write to file"
		'
		'PrintToolStripMenuItem
		'
		Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewToolStripMenuItem, Me.DismissPreviewToolStripMenuItem, Me.PrintPreviewToolStripMenuItem})
		Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
		Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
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
		'mnExit
		'
		Me.mnExit.Name = "mnExit"
		Me.mnExit.Size = New System.Drawing.Size(224, 26)
		Me.mnExit.Text = "Exit"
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
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(11, 325)
		Me.Text1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Text1.MaxLength = 0
		Me.Text1.Multiline = True
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.Text1.Size = New System.Drawing.Size(427, 32)
		Me.Text1.TabIndex = 50
		Me.Text1.Visible = False
		'
		'Check3
		'
		Me.Check3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check3.Location = New System.Drawing.Point(448, 69)
		Me.Check3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check3.Name = "Check3"
		Me.Check3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check3.Size = New System.Drawing.Size(23, 20)
		Me.Check3.TabIndex = 11
		Me.Check3.Text = "Check3"
		Me.Check3.UseVisualStyleBackColor = False
		'
		'analysis1
		'
		Me.analysis1.BackColor = System.Drawing.Color.Red
		Me.analysis1.ForeColor = System.Drawing.Color.Black
		Me.analysis1.Image = My.Resources.Resources.docpicturefor5GLDoctornet01
		Me.analysis1.Location = New System.Drawing.Point(704, 74)
		Me.analysis1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.analysis1.Name = "analysis1"
		Me.analysis1.Size = New System.Drawing.Size(119, 100)
		Me.analysis1.TabIndex = 67
		'
		'Check4
		'
		Me.Check4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check4.Location = New System.Drawing.Point(448, 89)
		Me.Check4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check4.Name = "Check4"
		Me.Check4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check4.Size = New System.Drawing.Size(23, 20)
		Me.Check4.TabIndex = 10
		Me.Check4.Text = "Check4"
		Me.Check4.UseVisualStyleBackColor = False
		'
		'Check5
		'
		Me.Check5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check5.Location = New System.Drawing.Point(448, 108)
		Me.Check5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check5.Name = "Check5"
		Me.Check5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check5.Size = New System.Drawing.Size(23, 21)
		Me.Check5.TabIndex = 9
		Me.Check5.Text = "Check5"
		Me.Check5.UseVisualStyleBackColor = False
		'
		'Check6
		'
		Me.Check6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check6.Location = New System.Drawing.Point(448, 128)
		Me.Check6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check6.Name = "Check6"
		Me.Check6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check6.Size = New System.Drawing.Size(23, 20)
		Me.Check6.TabIndex = 8
		Me.Check6.Text = "Check6"
		Me.Check6.UseVisualStyleBackColor = False
		'
		'Check7
		'
		Me.Check7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check7.Location = New System.Drawing.Point(448, 148)
		Me.Check7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check7.Name = "Check7"
		Me.Check7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check7.Size = New System.Drawing.Size(23, 21)
		Me.Check7.TabIndex = 7
		Me.Check7.Text = "Check7"
		Me.Check7.UseVisualStyleBackColor = False
		'
		'Check8
		'
		Me.Check8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check8.Location = New System.Drawing.Point(448, 167)
		Me.Check8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check8.Name = "Check8"
		Me.Check8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check8.Size = New System.Drawing.Size(23, 20)
		Me.Check8.TabIndex = 6
		Me.Check8.Text = "Check8"
		Me.Check8.UseVisualStyleBackColor = False
		'
		'Check9
		'
		Me.Check9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check9.Location = New System.Drawing.Point(448, 187)
		Me.Check9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check9.Name = "Check9"
		Me.Check9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check9.Size = New System.Drawing.Size(23, 20)
		Me.Check9.TabIndex = 5
		Me.Check9.Text = "Check9"
		Me.Check9.UseVisualStyleBackColor = False
		'
		'Check10
		'
		Me.Check10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check10.Location = New System.Drawing.Point(448, 207)
		Me.Check10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check10.Name = "Check10"
		Me.Check10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check10.Size = New System.Drawing.Size(23, 20)
		Me.Check10.TabIndex = 4
		Me.Check10.Text = "Check10"
		Me.Check10.UseVisualStyleBackColor = False
		'
		'Check11
		'
		Me.Check11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check11.Location = New System.Drawing.Point(448, 226)
		Me.Check11.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check11.Name = "Check11"
		Me.Check11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check11.Size = New System.Drawing.Size(23, 21)
		Me.Check11.TabIndex = 3
		Me.Check11.Text = "Check11"
		Me.Check11.UseVisualStyleBackColor = False
		'
		'Check12
		'
		Me.Check12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check12.Location = New System.Drawing.Point(448, 246)
		Me.Check12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check12.Name = "Check12"
		Me.Check12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check12.Size = New System.Drawing.Size(23, 21)
		Me.Check12.TabIndex = 2
		Me.Check12.Text = "Check12"
		Me.Check12.UseVisualStyleBackColor = False
		'
		'Check13
		'
		Me.Check13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Check13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check13.Location = New System.Drawing.Point(448, 266)
		Me.Check13.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Check13.Name = "Check13"
		Me.Check13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Check13.Size = New System.Drawing.Size(23, 21)
		Me.Check13.TabIndex = 1
		Me.Check13.Text = "Check13"
		Me.Check13.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(11, 295)
		Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(332, 21)
		Me.Label2.TabIndex = 48
		Me.Label2.Text = "Test Results Satisfy"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(16, 357)
		Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(87, 21)
		Me.Label6.TabIndex = 65
		Me.Label6.Text = "Search List"
		'
		'atest2
		'
		Me.atest2.BackColor = System.Drawing.SystemColors.Window
		Me.atest2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest2.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest2.Location = New System.Drawing.Point(11, 49)
		Me.atest2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest2.Name = "atest2"
		Me.atest2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest2.Size = New System.Drawing.Size(225, 20)
		Me.atest2.TabIndex = 37
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(16, 234)
		Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(311, 21)
		Me.Label4.TabIndex = 64
		Me.Label4.Text = "Possible Results (Click on result to use)"
		'
		'atest1
		'
		Me.atest1.BackColor = System.Drawing.SystemColors.Window
		Me.atest1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest1.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest1.Location = New System.Drawing.Point(11, 30)
		Me.atest1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest1.Name = "atest1"
		Me.atest1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest1.Size = New System.Drawing.Size(225, 20)
		Me.atest1.TabIndex = 39
		'
		'aresult1
		'
		Me.aresult1.BackColor = System.Drawing.SystemColors.Window
		Me.aresult1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult1.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult1.Location = New System.Drawing.Point(245, 30)
		Me.aresult1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult1.Name = "aresult1"
		Me.aresult1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult1.Size = New System.Drawing.Size(193, 20)
		Me.aresult1.TabIndex = 38
		'
		'aresult2
		'
		Me.aresult2.BackColor = System.Drawing.SystemColors.Window
		Me.aresult2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult2.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult2.Location = New System.Drawing.Point(245, 49)
		Me.aresult2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult2.Name = "aresult2"
		Me.aresult2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult2.Size = New System.Drawing.Size(193, 20)
		Me.aresult2.TabIndex = 36
		'
		'aresult3
		'
		Me.aresult3.BackColor = System.Drawing.SystemColors.Window
		Me.aresult3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult3.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult3.Location = New System.Drawing.Point(245, 69)
		Me.aresult3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult3.Name = "aresult3"
		Me.aresult3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult3.Size = New System.Drawing.Size(193, 20)
		Me.aresult3.TabIndex = 35
		'
		'atest3
		'
		Me.atest3.BackColor = System.Drawing.SystemColors.Window
		Me.atest3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest3.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest3.Location = New System.Drawing.Point(11, 69)
		Me.atest3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest3.Name = "atest3"
		Me.atest3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest3.Size = New System.Drawing.Size(225, 20)
		Me.atest3.TabIndex = 34
		'
		'atest4
		'
		Me.atest4.BackColor = System.Drawing.SystemColors.Window
		Me.atest4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest4.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest4.Location = New System.Drawing.Point(11, 89)
		Me.atest4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest4.Name = "atest4"
		Me.atest4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest4.Size = New System.Drawing.Size(225, 20)
		Me.atest4.TabIndex = 33
		'
		'aresult4
		'
		Me.aresult4.BackColor = System.Drawing.SystemColors.Window
		Me.aresult4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult4.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult4.Location = New System.Drawing.Point(245, 89)
		Me.aresult4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult4.Name = "aresult4"
		Me.aresult4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult4.Size = New System.Drawing.Size(193, 20)
		Me.aresult4.TabIndex = 32
		'
		'atest5
		'
		Me.atest5.BackColor = System.Drawing.SystemColors.Window
		Me.atest5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest5.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest5.Location = New System.Drawing.Point(11, 108)
		Me.atest5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest5.Name = "atest5"
		Me.atest5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest5.Size = New System.Drawing.Size(225, 20)
		Me.atest5.TabIndex = 31
		'
		'aresult5
		'
		Me.aresult5.BackColor = System.Drawing.SystemColors.Window
		Me.aresult5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult5.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult5.Location = New System.Drawing.Point(245, 108)
		Me.aresult5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult5.Name = "aresult5"
		Me.aresult5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult5.Size = New System.Drawing.Size(193, 20)
		Me.aresult5.TabIndex = 30
		'
		'atest6
		'
		Me.atest6.BackColor = System.Drawing.SystemColors.Window
		Me.atest6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest6.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest6.Location = New System.Drawing.Point(11, 128)
		Me.atest6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest6.Name = "atest6"
		Me.atest6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest6.Size = New System.Drawing.Size(225, 20)
		Me.atest6.TabIndex = 29
		'
		'aresult6
		'
		Me.aresult6.BackColor = System.Drawing.SystemColors.Window
		Me.aresult6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult6.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult6.Location = New System.Drawing.Point(245, 128)
		Me.aresult6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult6.Name = "aresult6"
		Me.aresult6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult6.Size = New System.Drawing.Size(193, 20)
		Me.aresult6.TabIndex = 28
		'
		'Text3
		'
		Me.Text3.AcceptsReturn = True
		Me.Text3.BackColor = System.Drawing.SystemColors.Window
		Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.Location = New System.Drawing.Point(101, 357)
		Me.Text3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Text3.MaxLength = 0
		Me.Text3.Name = "Text3"
		Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text3.Size = New System.Drawing.Size(235, 22)
		Me.Text3.TabIndex = 66
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(704, 182)
		Me.Command2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(119, 31)
		Me.Command2.TabIndex = 63
		Me.Command2.Text = "Clear"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'List6
		'
		Me.List6.BackColor = System.Drawing.SystemColors.Window
		Me.List6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.List6.Cursor = System.Windows.Forms.Cursors.Default
		Me.List6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List6.IntegralHeight = False
		Me.List6.ItemHeight = 16
		Me.List6.Location = New System.Drawing.Point(16, 262)
		Me.List6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.List6.Name = "List6"
		Me.List6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List6.Size = New System.Drawing.Size(321, 87)
		Me.List6.TabIndex = 62
		'
		'List1
		'
		Me.List1.BackColor = System.Drawing.SystemColors.Window
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.IntegralHeight = False
		Me.List1.ItemHeight = 16
		Me.List1.Location = New System.Drawing.Point(20, 389)
		Me.List1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.List1.Name = "List1"
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Size = New System.Drawing.Size(316, 274)
		Me.List1.Sorted = True
		Me.List1.TabIndex = 61
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Control
		Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(16, 73)
		Me.Text2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Text2.MaxLength = 0
		Me.Text2.Multiline = True
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.Text2.Size = New System.Drawing.Size(683, 140)
		Me.Text2.TabIndex = 60
		Me.Text2.Text = "Select test and details are displayed in this area. Then select possible results " &
    "from the appropriate list. When done, click on doctors picture." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.RichTextBox1)
		Me.Frame1.Controls.Add(Me.Text1)
		Me.Frame1.Controls.Add(Me.List3)
		Me.Frame1.Controls.Add(Me.Check1)
		Me.Frame1.Controls.Add(Me.Check2)
		Me.Frame1.Controls.Add(Me.Check3)
		Me.Frame1.Controls.Add(Me.Check4)
		Me.Frame1.Controls.Add(Me.Check5)
		Me.Frame1.Controls.Add(Me.Check6)
		Me.Frame1.Controls.Add(Me.Check7)
		Me.Frame1.Controls.Add(Me.Check8)
		Me.Frame1.Controls.Add(Me.Check9)
		Me.Frame1.Controls.Add(Me.Check10)
		Me.Frame1.Controls.Add(Me.Check11)
		Me.Frame1.Controls.Add(Me.Check12)
		Me.Frame1.Controls.Add(Me.Check13)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.atest1)
		Me.Frame1.Controls.Add(Me.aresult1)
		Me.Frame1.Controls.Add(Me.atest2)
		Me.Frame1.Controls.Add(Me.aresult2)
		Me.Frame1.Controls.Add(Me.aresult3)
		Me.Frame1.Controls.Add(Me.atest3)
		Me.Frame1.Controls.Add(Me.atest4)
		Me.Frame1.Controls.Add(Me.aresult4)
		Me.Frame1.Controls.Add(Me.atest5)
		Me.Frame1.Controls.Add(Me.aresult5)
		Me.Frame1.Controls.Add(Me.atest6)
		Me.Frame1.Controls.Add(Me.aresult6)
		Me.Frame1.Controls.Add(Me.atest7)
		Me.Frame1.Controls.Add(Me.aresult7)
		Me.Frame1.Controls.Add(Me.atest8)
		Me.Frame1.Controls.Add(Me.aresult8)
		Me.Frame1.Controls.Add(Me.atest9)
		Me.Frame1.Controls.Add(Me.atest10)
		Me.Frame1.Controls.Add(Me.aresult9)
		Me.Frame1.Controls.Add(Me.aresult10)
		Me.Frame1.Controls.Add(Me.atest11)
		Me.Frame1.Controls.Add(Me.aresult11)
		Me.Frame1.Controls.Add(Me.atest12)
		Me.Frame1.Controls.Add(Me.aresult12)
		Me.Frame1.Controls.Add(Me.atest13)
		Me.Frame1.Controls.Add(Me.aresult13)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(345, 260)
		Me.Frame1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(481, 422)
		Me.Frame1.TabIndex = 59
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Test and Result"
		'
		'RichTextBox1
		'
		Me.RichTextBox1.Location = New System.Drawing.Point(68, 372)
		Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.RichTextBox1.Name = "RichTextBox1"
		Me.RichTextBox1.Size = New System.Drawing.Size(113, 19)
		Me.RichTextBox1.TabIndex = 51
		Me.RichTextBox1.Text = ""
		Me.RichTextBox1.Visible = False
		'
		'atest7
		'
		Me.atest7.BackColor = System.Drawing.SystemColors.Window
		Me.atest7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest7.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest7.Location = New System.Drawing.Point(11, 148)
		Me.atest7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest7.Name = "atest7"
		Me.atest7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest7.Size = New System.Drawing.Size(225, 20)
		Me.atest7.TabIndex = 27
		'
		'aresult7
		'
		Me.aresult7.BackColor = System.Drawing.SystemColors.Window
		Me.aresult7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult7.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult7.Location = New System.Drawing.Point(245, 148)
		Me.aresult7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult7.Name = "aresult7"
		Me.aresult7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult7.Size = New System.Drawing.Size(193, 20)
		Me.aresult7.TabIndex = 26
		'
		'atest8
		'
		Me.atest8.BackColor = System.Drawing.SystemColors.Window
		Me.atest8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest8.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest8.Location = New System.Drawing.Point(11, 167)
		Me.atest8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest8.Name = "atest8"
		Me.atest8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest8.Size = New System.Drawing.Size(225, 20)
		Me.atest8.TabIndex = 25
		'
		'aresult8
		'
		Me.aresult8.BackColor = System.Drawing.SystemColors.Window
		Me.aresult8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult8.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult8.Location = New System.Drawing.Point(245, 167)
		Me.aresult8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult8.Name = "aresult8"
		Me.aresult8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult8.Size = New System.Drawing.Size(193, 20)
		Me.aresult8.TabIndex = 24
		'
		'atest9
		'
		Me.atest9.BackColor = System.Drawing.SystemColors.Window
		Me.atest9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest9.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest9.Location = New System.Drawing.Point(11, 187)
		Me.atest9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest9.Name = "atest9"
		Me.atest9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest9.Size = New System.Drawing.Size(225, 20)
		Me.atest9.TabIndex = 23
		'
		'atest10
		'
		Me.atest10.BackColor = System.Drawing.SystemColors.Window
		Me.atest10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest10.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest10.Location = New System.Drawing.Point(11, 207)
		Me.atest10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest10.Name = "atest10"
		Me.atest10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest10.Size = New System.Drawing.Size(225, 20)
		Me.atest10.TabIndex = 22
		'
		'aresult9
		'
		Me.aresult9.BackColor = System.Drawing.SystemColors.Window
		Me.aresult9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult9.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult9.Location = New System.Drawing.Point(245, 187)
		Me.aresult9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult9.Name = "aresult9"
		Me.aresult9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult9.Size = New System.Drawing.Size(193, 20)
		Me.aresult9.TabIndex = 21
		'
		'aresult10
		'
		Me.aresult10.BackColor = System.Drawing.SystemColors.Window
		Me.aresult10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult10.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult10.Location = New System.Drawing.Point(245, 207)
		Me.aresult10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult10.Name = "aresult10"
		Me.aresult10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult10.Size = New System.Drawing.Size(193, 20)
		Me.aresult10.TabIndex = 20
		'
		'atest11
		'
		Me.atest11.BackColor = System.Drawing.SystemColors.Window
		Me.atest11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest11.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest11.Location = New System.Drawing.Point(11, 226)
		Me.atest11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest11.Name = "atest11"
		Me.atest11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest11.Size = New System.Drawing.Size(225, 20)
		Me.atest11.TabIndex = 19
		'
		'aresult11
		'
		Me.aresult11.BackColor = System.Drawing.SystemColors.Window
		Me.aresult11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult11.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult11.Location = New System.Drawing.Point(245, 226)
		Me.aresult11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult11.Name = "aresult11"
		Me.aresult11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult11.Size = New System.Drawing.Size(193, 20)
		Me.aresult11.TabIndex = 18
		'
		'atest12
		'
		Me.atest12.BackColor = System.Drawing.SystemColors.Window
		Me.atest12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest12.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest12.Location = New System.Drawing.Point(11, 246)
		Me.atest12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest12.Name = "atest12"
		Me.atest12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest12.Size = New System.Drawing.Size(225, 20)
		Me.atest12.TabIndex = 17
		'
		'aresult12
		'
		Me.aresult12.BackColor = System.Drawing.SystemColors.Window
		Me.aresult12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult12.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult12.Location = New System.Drawing.Point(245, 246)
		Me.aresult12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult12.Name = "aresult12"
		Me.aresult12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult12.Size = New System.Drawing.Size(193, 20)
		Me.aresult12.TabIndex = 16
		'
		'atest13
		'
		Me.atest13.BackColor = System.Drawing.SystemColors.Window
		Me.atest13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.atest13.Cursor = System.Windows.Forms.Cursors.Default
		Me.atest13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.atest13.Location = New System.Drawing.Point(11, 266)
		Me.atest13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.atest13.Name = "atest13"
		Me.atest13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.atest13.Size = New System.Drawing.Size(225, 20)
		Me.atest13.TabIndex = 15
		'
		'aresult13
		'
		Me.aresult13.BackColor = System.Drawing.SystemColors.Window
		Me.aresult13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.aresult13.Cursor = System.Windows.Forms.Cursors.Default
		Me.aresult13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.aresult13.Location = New System.Drawing.Point(245, 266)
		Me.aresult13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.aresult13.Name = "aresult13"
		Me.aresult13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.aresult13.Size = New System.Drawing.Size(193, 20)
		Me.aresult13.TabIndex = 14
		'
		'LabAnalysis
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(884, 702)
		Me.Controls.Add(Me.MainMenu1)
		Me.Controls.Add(Me.analysis1)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Text3)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.List6)
		Me.Controls.Add(Me.List1)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.Frame1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Name = "LabAnalysis"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Laboratory Analysis"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents mnCBC As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnSpecific As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnCardiac As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnHematology As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnKidney As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnLipids As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnLiver As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnThyroid As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnHideList As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents Check2 As System.Windows.Forms.CheckBox
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents mnProject As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnBack As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnOverview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Check3 As System.Windows.Forms.CheckBox
	Public WithEvents analysis1 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents List6 As System.Windows.Forms.ListBox
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Check4 As System.Windows.Forms.CheckBox
	Public WithEvents Check5 As System.Windows.Forms.CheckBox
	Public WithEvents Check6 As System.Windows.Forms.CheckBox
	Public WithEvents Check7 As System.Windows.Forms.CheckBox
	Public WithEvents Check8 As System.Windows.Forms.CheckBox
	Public WithEvents Check9 As System.Windows.Forms.CheckBox
	Public WithEvents Check10 As System.Windows.Forms.CheckBox
	Public WithEvents Check11 As System.Windows.Forms.CheckBox
	Public WithEvents Check12 As System.Windows.Forms.CheckBox
	Public WithEvents Check13 As System.Windows.Forms.CheckBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents atest1 As System.Windows.Forms.Label
	Public WithEvents aresult1 As System.Windows.Forms.Label
	Public WithEvents atest2 As System.Windows.Forms.Label
	Public WithEvents aresult2 As System.Windows.Forms.Label
	Public WithEvents aresult3 As System.Windows.Forms.Label
	Public WithEvents atest3 As System.Windows.Forms.Label
	Public WithEvents atest4 As System.Windows.Forms.Label
	Public WithEvents aresult4 As System.Windows.Forms.Label
	Public WithEvents atest5 As System.Windows.Forms.Label
	Public WithEvents aresult5 As System.Windows.Forms.Label
	Public WithEvents atest6 As System.Windows.Forms.Label
	Public WithEvents aresult6 As System.Windows.Forms.Label
	Public WithEvents atest7 As System.Windows.Forms.Label
	Public WithEvents aresult7 As System.Windows.Forms.Label
	Public WithEvents atest8 As System.Windows.Forms.Label
	Public WithEvents aresult8 As System.Windows.Forms.Label
	Public WithEvents atest9 As System.Windows.Forms.Label
	Public WithEvents atest10 As System.Windows.Forms.Label
	Public WithEvents aresult9 As System.Windows.Forms.Label
	Public WithEvents aresult10 As System.Windows.Forms.Label
	Public WithEvents atest11 As System.Windows.Forms.Label
	Public WithEvents aresult11 As System.Windows.Forms.Label
	Public WithEvents atest12 As System.Windows.Forms.Label
	Public WithEvents aresult12 As System.Windows.Forms.Label
	Public WithEvents atest13 As System.Windows.Forms.Label
	Public WithEvents aresult13 As System.Windows.Forms.Label
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CommonDialog1Color As System.Windows.Forms.ColorDialog
	Public WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents DismissPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
End Class
