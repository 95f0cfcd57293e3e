<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientData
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
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientData))
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.mnPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnhelpoverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnhelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnnew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.other = New System.Windows.Forms.TextBox()
        Me.mpProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mnCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.work2 = New System.Windows.Forms.TextBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog()
        Me.work1 = New System.Windows.Forms.TextBox()
        Me.CommonDialog1Font = New System.Windows.Forms.FontDialog()
        Me.allergies = New System.Windows.Forms.CheckBox()
        Me.smoker = New System.Windows.Forms.CheckBox()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnundo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.chronic = New System.Windows.Forms.CheckBox()
        Me.migraines = New System.Windows.Forms.CheckBox()
        Me.penicilin = New System.Windows.Forms.CheckBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.schizophrenia = New System.Windows.Forms.CheckBox()
        Me.bowelcancer = New System.Windows.Forms.CheckBox()
        Me.breastcancer = New System.Windows.Forms.CheckBox()
        Me.braintumours = New System.Windows.Forms.CheckBox()
        Me.alzheimers = New System.Windows.Forms.CheckBox()
        Me.inherited = New System.Windows.Forms.CheckBox()
        Me.strokes = New System.Windows.Forms.CheckBox()
        Me.aneurysms = New System.Windows.Forms.CheckBox()
        Me.work3 = New System.Windows.Forms.TextBox()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.work4 = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.visitdatetime = New System.Windows.Forms.TextBox()
        Me.contactdetails = New System.Windows.Forms.TextBox()
        Me.dialysis = New System.Windows.Forms.CheckBox()
        Me.address = New System.Windows.Forms.TextBox()
        Me.pregnant = New System.Windows.Forms.CheckBox()
        Me.immunity = New System.Windows.Forms.CheckBox()
        Me.diabetes = New System.Windows.Forms.CheckBox()
        Me.female = New System.Windows.Forms.CheckBox()
        Me.male = New System.Windows.Forms.CheckBox()
        Me.dateofbirth = New System.Windows.Forms.TextBox()
        Me.nameis = New System.Windows.Forms.TextBox()
        Me.ageis = New System.Windows.Forms.Label()
        Me.labage = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ButLabsClicked = New System.Windows.Forms.Button()
        Me.ButLabs = New System.Windows.Forms.Button()
        Me.ButMedicationsClicked = New System.Windows.Forms.Button()
        Me.ButMedications = New System.Windows.Forms.Button()
        Me.ButSymptomsClicked = New System.Windows.Forms.Button()
        Me.ButSymptoms = New System.Windows.Forms.Button()
        Me.ButHistoryClicked = New System.Windows.Forms.Button()
        Me.ButHistory = New System.Windows.Forms.Button()
        Me.ButGeneralClicked = New System.Windows.Forms.Button()
        Me.ButGeneral = New System.Windows.Forms.Button()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButSelectionsClicked = New System.Windows.Forms.Button()
        Me.ButSelections = New System.Windows.Forms.Button()
        Me.ButNamesClicked = New System.Windows.Forms.Button()
        Me.ButNames = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(11, 64)
        Me.Text2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text2.MaxLength = 0
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(705, 365)
        Me.Text2.TabIndex = 21
        '
        'mnPrint
        '
        Me.mnPrint.Name = "mnPrint"
        Me.mnPrint.Size = New System.Drawing.Size(332, 26)
        Me.mnPrint.Text = "Write to file"
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(332, 26)
        Me.mnExit.Text = "Exit (without saving)"
        '
        'mnBack
        '
        Me.mnBack.Name = "mnBack"
        Me.mnBack.Size = New System.Drawing.Size(332, 26)
        Me.mnBack.Text = "<--- back (F3) ( saves changed data)"
        '
        'mnCopy
        '
        Me.mnCopy.Name = "mnCopy"
        Me.mnCopy.Size = New System.Drawing.Size(197, 26)
        Me.mnCopy.Text = "Copy"
        '
        'mnPaste
        '
        Me.mnPaste.Name = "mnPaste"
        Me.mnPaste.Size = New System.Drawing.Size(197, 26)
        Me.mnPaste.Text = "Paste"
        '
        'mnRemove
        '
        Me.mnRemove.Name = "mnRemove"
        Me.mnRemove.Size = New System.Drawing.Size(197, 26)
        Me.mnRemove.Text = "Remove Record"
        '
        'mnhelpoverview
        '
        Me.mnhelpoverview.Name = "mnhelpoverview"
        Me.mnhelpoverview.Size = New System.Drawing.Size(153, 26)
        Me.mnhelpoverview.Text = "Overview"
        '
        'mnhelp
        '
        Me.mnhelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnhelpoverview})
        Me.mnhelp.Name = "mnhelp"
        Me.mnhelp.Size = New System.Drawing.Size(55, 24)
        Me.mnhelp.Text = "Help"
        '
        'mnnew
        '
        Me.mnnew.Name = "mnnew"
        Me.mnnew.Size = New System.Drawing.Size(197, 26)
        Me.mnnew.Text = "New Record"
        '
        'mnAdd
        '
        Me.mnAdd.Name = "mnAdd"
        Me.mnAdd.Size = New System.Drawing.Size(197, 26)
        Me.mnAdd.Text = "Add Record"
        '
        'other
        '
        Me.other.AcceptsReturn = True
        Me.other.BackColor = System.Drawing.SystemColors.Window
        Me.other.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.other.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.other.ForeColor = System.Drawing.SystemColors.WindowText
        Me.other.Location = New System.Drawing.Point(101, 217)
        Me.other.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.other.MaxLength = 0
        Me.other.Multiline = True
        Me.other.Name = "other"
        Me.other.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.other.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.other.Size = New System.Drawing.Size(411, 50)
        Me.other.TabIndex = 28
        '
        'mpProject
        '
        Me.mpProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBack, Me.mnPrint, Me.mnExit, Me.ProcessInformationToolStripMenuItem})
        Me.mpProject.Name = "mpProject"
        Me.mpProject.Size = New System.Drawing.Size(69, 24)
        Me.mpProject.Text = "Project"
        '
        'ProcessInformationToolStripMenuItem
        '
        Me.ProcessInformationToolStripMenuItem.Name = "ProcessInformationToolStripMenuItem"
        Me.ProcessInformationToolStripMenuItem.Size = New System.Drawing.Size(332, 26)
        Me.ProcessInformationToolStripMenuItem.Text = "Process Information"
        Me.ProcessInformationToolStripMenuItem.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(11, 22)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(55, 21)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Name"
        '
        'mnCut
        '
        Me.mnCut.Name = "mnCut"
        Me.mnCut.Size = New System.Drawing.Size(197, 26)
        Me.mnCut.Text = "Cut"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 46)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(204, 16)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "Intended as a temporary storage."
        '
        'work2
        '
        Me.work2.AcceptsReturn = True
        Me.work2.BackColor = System.Drawing.SystemColors.Window
        Me.work2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.work2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.work2.Location = New System.Drawing.Point(11, 59)
        Me.work2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.work2.MaxLength = 0
        Me.work2.Name = "work2"
        Me.work2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.work2.Size = New System.Drawing.Size(235, 22)
        Me.work2.TabIndex = 58
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(971, 793)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(119, 70)
        Me.Picture1.TabIndex = 72
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'work1
        '
        Me.work1.AcceptsReturn = True
        Me.work1.BackColor = System.Drawing.SystemColors.Window
        Me.work1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.work1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.work1.Location = New System.Drawing.Point(11, 30)
        Me.work1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.work1.MaxLength = 0
        Me.work1.Name = "work1"
        Me.work1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.work1.Size = New System.Drawing.Size(235, 22)
        Me.work1.TabIndex = 57
        '
        'allergies
        '
        Me.allergies.BackColor = System.Drawing.SystemColors.Control
        Me.allergies.Cursor = System.Windows.Forms.Cursors.Default
        Me.allergies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.allergies.Location = New System.Drawing.Point(533, 138)
        Me.allergies.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.allergies.Name = "allergies"
        Me.allergies.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.allergies.Size = New System.Drawing.Size(87, 21)
        Me.allergies.TabIndex = 52
        Me.allergies.Text = "allergies"
        Me.allergies.UseVisualStyleBackColor = False
        '
        'smoker
        '
        Me.smoker.BackColor = System.Drawing.SystemColors.Control
        Me.smoker.Cursor = System.Windows.Forms.Cursors.Default
        Me.smoker.ForeColor = System.Drawing.SystemColors.ControlText
        Me.smoker.Location = New System.Drawing.Point(640, 118)
        Me.smoker.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.smoker.Name = "smoker"
        Me.smoker.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.smoker.Size = New System.Drawing.Size(140, 21)
        Me.smoker.TabIndex = 36
        Me.smoker.Text = "cigarette smoker"
        Me.smoker.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mpProject, Me.mnEdit, Me.mnhelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1281, 28)
        Me.MainMenu1.TabIndex = 73
        '
        'mnEdit
        '
        Me.mnEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnundo, Me.mnCut, Me.mnCopy, Me.mnPaste, Me.mnnew, Me.mnAdd, Me.ToolStripMenuItem1, Me.mnRemove})
        Me.mnEdit.Name = "mnEdit"
        Me.mnEdit.Size = New System.Drawing.Size(49, 24)
        Me.mnEdit.Text = "Edit"
        '
        'mnundo
        '
        Me.mnundo.Name = "mnundo"
        Me.mnundo.Size = New System.Drawing.Size(197, 26)
        Me.mnundo.Text = "Undo (F2)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(197, 26)
        Me.ToolStripMenuItem1.Text = "Update Record"
        '
        'chronic
        '
        Me.chronic.BackColor = System.Drawing.SystemColors.Control
        Me.chronic.Cursor = System.Windows.Forms.Cursors.Default
        Me.chronic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chronic.Location = New System.Drawing.Point(800, 138)
        Me.chronic.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chronic.Name = "chronic"
        Me.chronic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chronic.Size = New System.Drawing.Size(152, 21)
        Me.chronic.TabIndex = 37
        Me.chronic.Text = "chronic condition"
        Me.chronic.UseVisualStyleBackColor = False
        '
        'migraines
        '
        Me.migraines.BackColor = System.Drawing.SystemColors.Control
        Me.migraines.Cursor = System.Windows.Forms.Cursors.Default
        Me.migraines.ForeColor = System.Drawing.SystemColors.ControlText
        Me.migraines.Location = New System.Drawing.Point(11, 69)
        Me.migraines.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.migraines.Name = "migraines"
        Me.migraines.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.migraines.Size = New System.Drawing.Size(87, 21)
        Me.migraines.TabIndex = 42
        Me.migraines.Text = "migraines"
        Me.migraines.UseVisualStyleBackColor = False
        '
        'penicilin
        '
        Me.penicilin.BackColor = System.Drawing.SystemColors.Control
        Me.penicilin.Cursor = System.Windows.Forms.Cursors.Default
        Me.penicilin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.penicilin.Location = New System.Drawing.Point(640, 138)
        Me.penicilin.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.penicilin.Name = "penicilin"
        Me.penicilin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.penicilin.Size = New System.Drawing.Size(151, 21)
        Me.penicilin.TabIndex = 51
        Me.penicilin.Text = "penicilin allergy"
        Me.penicilin.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.schizophrenia)
        Me.Frame4.Controls.Add(Me.bowelcancer)
        Me.Frame4.Controls.Add(Me.breastcancer)
        Me.Frame4.Controls.Add(Me.braintumours)
        Me.Frame4.Controls.Add(Me.alzheimers)
        Me.Frame4.Controls.Add(Me.inherited)
        Me.Frame4.Controls.Add(Me.strokes)
        Me.Frame4.Controls.Add(Me.aneurysms)
        Me.Frame4.Controls.Add(Me.migraines)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(533, 167)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(407, 100)
        Me.Frame4.TabIndex = 41
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "family history"
        '
        'schizophrenia
        '
        Me.schizophrenia.BackColor = System.Drawing.SystemColors.Control
        Me.schizophrenia.Cursor = System.Windows.Forms.Cursors.Default
        Me.schizophrenia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.schizophrenia.Location = New System.Drawing.Point(245, 47)
        Me.schizophrenia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.schizophrenia.Name = "schizophrenia"
        Me.schizophrenia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.schizophrenia.Size = New System.Drawing.Size(129, 21)
        Me.schizophrenia.TabIndex = 50
        Me.schizophrenia.Text = "schizophrenia"
        Me.schizophrenia.UseVisualStyleBackColor = False
        '
        'bowelcancer
        '
        Me.bowelcancer.BackColor = System.Drawing.SystemColors.Control
        Me.bowelcancer.Cursor = System.Windows.Forms.Cursors.Default
        Me.bowelcancer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bowelcancer.Location = New System.Drawing.Point(245, 69)
        Me.bowelcancer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.bowelcancer.Name = "bowelcancer"
        Me.bowelcancer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bowelcancer.Size = New System.Drawing.Size(129, 21)
        Me.bowelcancer.TabIndex = 49
        Me.bowelcancer.Text = "bowel cancer"
        Me.bowelcancer.UseVisualStyleBackColor = False
        '
        'breastcancer
        '
        Me.breastcancer.BackColor = System.Drawing.SystemColors.Control
        Me.breastcancer.Cursor = System.Windows.Forms.Cursors.Default
        Me.breastcancer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.breastcancer.Location = New System.Drawing.Point(117, 69)
        Me.breastcancer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.breastcancer.Name = "breastcancer"
        Me.breastcancer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.breastcancer.Size = New System.Drawing.Size(129, 21)
        Me.breastcancer.TabIndex = 48
        Me.breastcancer.Text = "breast cancer"
        Me.breastcancer.UseVisualStyleBackColor = False
        '
        'braintumours
        '
        Me.braintumours.BackColor = System.Drawing.SystemColors.Control
        Me.braintumours.Cursor = System.Windows.Forms.Cursors.Default
        Me.braintumours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.braintumours.Location = New System.Drawing.Point(117, 47)
        Me.braintumours.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.braintumours.Name = "braintumours"
        Me.braintumours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.braintumours.Size = New System.Drawing.Size(129, 21)
        Me.braintumours.TabIndex = 47
        Me.braintumours.Text = "brain tumours"
        Me.braintumours.UseVisualStyleBackColor = False
        '
        'alzheimers
        '
        Me.alzheimers.BackColor = System.Drawing.SystemColors.Control
        Me.alzheimers.Cursor = System.Windows.Forms.Cursors.Default
        Me.alzheimers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.alzheimers.Location = New System.Drawing.Point(11, 20)
        Me.alzheimers.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.alzheimers.Name = "alzheimers"
        Me.alzheimers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.alzheimers.Size = New System.Drawing.Size(108, 26)
        Me.alzheimers.TabIndex = 46
        Me.alzheimers.Text = "Alzheimer's"
        Me.alzheimers.UseVisualStyleBackColor = False
        '
        'inherited
        '
        Me.inherited.BackColor = System.Drawing.SystemColors.Control
        Me.inherited.Cursor = System.Windows.Forms.Cursors.Default
        Me.inherited.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inherited.Location = New System.Drawing.Point(245, 20)
        Me.inherited.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.inherited.Name = "inherited"
        Me.inherited.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inherited.Size = New System.Drawing.Size(151, 26)
        Me.inherited.TabIndex = 45
        Me.inherited.Text = "inherited disorders"
        Me.inherited.UseVisualStyleBackColor = False
        '
        'strokes
        '
        Me.strokes.BackColor = System.Drawing.SystemColors.Control
        Me.strokes.Cursor = System.Windows.Forms.Cursors.Default
        Me.strokes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.strokes.Location = New System.Drawing.Point(117, 20)
        Me.strokes.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.strokes.Name = "strokes"
        Me.strokes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.strokes.Size = New System.Drawing.Size(108, 26)
        Me.strokes.TabIndex = 44
        Me.strokes.Text = "strokes"
        Me.strokes.UseVisualStyleBackColor = False
        '
        'aneurysms
        '
        Me.aneurysms.BackColor = System.Drawing.SystemColors.Control
        Me.aneurysms.Cursor = System.Windows.Forms.Cursors.Default
        Me.aneurysms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.aneurysms.Location = New System.Drawing.Point(11, 47)
        Me.aneurysms.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.aneurysms.Name = "aneurysms"
        Me.aneurysms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.aneurysms.Size = New System.Drawing.Size(97, 21)
        Me.aneurysms.TabIndex = 43
        Me.aneurysms.Text = "aneurysm"
        Me.aneurysms.UseVisualStyleBackColor = False
        '
        'work3
        '
        Me.work3.AcceptsReturn = True
        Me.work3.BackColor = System.Drawing.SystemColors.Window
        Me.work3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.work3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.work3.Location = New System.Drawing.Point(11, 89)
        Me.work3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.work3.MaxLength = 0
        Me.work3.Name = "work3"
        Me.work3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.work3.Size = New System.Drawing.Size(235, 22)
        Me.work3.TabIndex = 59
        '
        'work4
        '
        Me.work4.AcceptsReturn = True
        Me.work4.BackColor = System.Drawing.SystemColors.Window
        Me.work4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.work4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.work4.Location = New System.Drawing.Point(11, 118)
        Me.work4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.work4.MaxLength = 0
        Me.work4.Name = "work4"
        Me.work4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.work4.Size = New System.Drawing.Size(235, 22)
        Me.work4.TabIndex = 60
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.ComboBox1)
        Me.Frame3.Controls.Add(Me.Frame5)
        Me.Frame3.Controls.Add(Me.allergies)
        Me.Frame3.Controls.Add(Me.penicilin)
        Me.Frame3.Controls.Add(Me.Frame4)
        Me.Frame3.Controls.Add(Me.chronic)
        Me.Frame3.Controls.Add(Me.smoker)
        Me.Frame3.Controls.Add(Me.visitdatetime)
        Me.Frame3.Controls.Add(Me.other)
        Me.Frame3.Controls.Add(Me.contactdetails)
        Me.Frame3.Controls.Add(Me.dialysis)
        Me.Frame3.Controls.Add(Me.address)
        Me.Frame3.Controls.Add(Me.pregnant)
        Me.Frame3.Controls.Add(Me.immunity)
        Me.Frame3.Controls.Add(Me.diabetes)
        Me.Frame3.Controls.Add(Me.female)
        Me.Frame3.Controls.Add(Me.male)
        Me.Frame3.Controls.Add(Me.dateofbirth)
        Me.Frame3.Controls.Add(Me.nameis)
        Me.Frame3.Controls.Add(Me.ageis)
        Me.Frame3.Controls.Add(Me.labage)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(22, 82)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(1217, 309)
        Me.Frame3.TabIndex = 71
        Me.Frame3.TabStop = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.work4)
        Me.Frame5.Controls.Add(Me.work3)
        Me.Frame5.Controls.Add(Me.work2)
        Me.Frame5.Controls.Add(Me.work1)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(949, 69)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(257, 159)
        Me.Frame5.TabIndex = 56
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Usual Work/Hobbies"
        '
        'visitdatetime
        '
        Me.visitdatetime.AcceptsReturn = True
        Me.visitdatetime.BackColor = System.Drawing.SystemColors.Window
        Me.visitdatetime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.visitdatetime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.visitdatetime.Location = New System.Drawing.Point(683, 20)
        Me.visitdatetime.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.visitdatetime.MaxLength = 0
        Me.visitdatetime.Name = "visitdatetime"
        Me.visitdatetime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.visitdatetime.Size = New System.Drawing.Size(321, 22)
        Me.visitdatetime.TabIndex = 30
        Me.visitdatetime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'contactdetails
        '
        Me.contactdetails.AcceptsReturn = True
        Me.contactdetails.BackColor = System.Drawing.SystemColors.Window
        Me.contactdetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.contactdetails.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.contactdetails.ForeColor = System.Drawing.SystemColors.WindowText
        Me.contactdetails.Location = New System.Drawing.Point(103, 138)
        Me.contactdetails.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.contactdetails.MaxLength = 0
        Me.contactdetails.Multiline = True
        Me.contactdetails.Name = "contactdetails"
        Me.contactdetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.contactdetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.contactdetails.Size = New System.Drawing.Size(410, 70)
        Me.contactdetails.TabIndex = 26
        '
        'dialysis
        '
        Me.dialysis.BackColor = System.Drawing.SystemColors.Control
        Me.dialysis.Cursor = System.Windows.Forms.Cursors.Default
        Me.dialysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dialysis.Location = New System.Drawing.Point(533, 118)
        Me.dialysis.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dialysis.Name = "dialysis"
        Me.dialysis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dialysis.Size = New System.Drawing.Size(87, 21)
        Me.dialysis.TabIndex = 23
        Me.dialysis.Text = "dialysis"
        Me.dialysis.UseVisualStyleBackColor = False
        '
        'address
        '
        Me.address.AcceptsReturn = True
        Me.address.BackColor = System.Drawing.SystemColors.Window
        Me.address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.address.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.address.ForeColor = System.Drawing.SystemColors.WindowText
        Me.address.Location = New System.Drawing.Point(103, 59)
        Me.address.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.address.MaxLength = 0
        Me.address.Multiline = True
        Me.address.Name = "address"
        Me.address.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.address.Size = New System.Drawing.Size(410, 70)
        Me.address.TabIndex = 22
        '
        'pregnant
        '
        Me.pregnant.BackColor = System.Drawing.SystemColors.Control
        Me.pregnant.Cursor = System.Windows.Forms.Cursors.Default
        Me.pregnant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pregnant.Location = New System.Drawing.Point(800, 118)
        Me.pregnant.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pregnant.Name = "pregnant"
        Me.pregnant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pregnant.Size = New System.Drawing.Size(97, 21)
        Me.pregnant.TabIndex = 20
        Me.pregnant.Text = "pregnant"
        Me.pregnant.UseVisualStyleBackColor = False
        '
        'immunity
        '
        Me.immunity.BackColor = System.Drawing.SystemColors.Control
        Me.immunity.Cursor = System.Windows.Forms.Cursors.Default
        Me.immunity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.immunity.Location = New System.Drawing.Point(640, 98)
        Me.immunity.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.immunity.Name = "immunity"
        Me.immunity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.immunity.Size = New System.Drawing.Size(152, 21)
        Me.immunity.TabIndex = 19
        Me.immunity.Text = "reduced immunity"
        Me.immunity.UseVisualStyleBackColor = False
        '
        'diabetes
        '
        Me.diabetes.BackColor = System.Drawing.SystemColors.Control
        Me.diabetes.Cursor = System.Windows.Forms.Cursors.Default
        Me.diabetes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.diabetes.Location = New System.Drawing.Point(533, 98)
        Me.diabetes.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.diabetes.Name = "diabetes"
        Me.diabetes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.diabetes.Size = New System.Drawing.Size(99, 21)
        Me.diabetes.TabIndex = 18
        Me.diabetes.Text = "diabetes"
        Me.diabetes.UseVisualStyleBackColor = False
        '
        'female
        '
        Me.female.BackColor = System.Drawing.SystemColors.Control
        Me.female.Cursor = System.Windows.Forms.Cursors.Default
        Me.female.ForeColor = System.Drawing.SystemColors.ControlText
        Me.female.Location = New System.Drawing.Point(800, 69)
        Me.female.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.female.Name = "female"
        Me.female.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.female.Size = New System.Drawing.Size(76, 21)
        Me.female.TabIndex = 13
        Me.female.Text = "female"
        Me.female.UseVisualStyleBackColor = False
        '
        'male
        '
        Me.male.BackColor = System.Drawing.SystemColors.Control
        Me.male.Cursor = System.Windows.Forms.Cursors.Default
        Me.male.ForeColor = System.Drawing.SystemColors.ControlText
        Me.male.Location = New System.Drawing.Point(800, 98)
        Me.male.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.male.Name = "male"
        Me.male.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.male.Size = New System.Drawing.Size(65, 21)
        Me.male.TabIndex = 12
        Me.male.Text = "male"
        Me.male.UseVisualStyleBackColor = False
        '
        'dateofbirth
        '
        Me.dateofbirth.AcceptsReturn = True
        Me.dateofbirth.BackColor = System.Drawing.SystemColors.Window
        Me.dateofbirth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dateofbirth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dateofbirth.Location = New System.Drawing.Point(640, 69)
        Me.dateofbirth.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dateofbirth.MaxLength = 0
        Me.dateofbirth.Name = "dateofbirth"
        Me.dateofbirth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dateofbirth.Size = New System.Drawing.Size(117, 22)
        Me.dateofbirth.TabIndex = 11
        '
        'nameis
        '
        Me.nameis.AcceptsReturn = True
        Me.nameis.BackColor = System.Drawing.SystemColors.Window
        Me.nameis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nameis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nameis.Location = New System.Drawing.Point(103, 20)
        Me.nameis.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.nameis.MaxLength = 0
        Me.nameis.Name = "nameis"
        Me.nameis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nameis.Size = New System.Drawing.Size(399, 22)
        Me.nameis.TabIndex = 8
        '
        'ageis
        '
        Me.ageis.BackColor = System.Drawing.SystemColors.Control
        Me.ageis.Cursor = System.Windows.Forms.Cursors.Default
        Me.ageis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ageis.Location = New System.Drawing.Point(1077, 22)
        Me.ageis.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ageis.Name = "ageis"
        Me.ageis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ageis.Size = New System.Drawing.Size(44, 21)
        Me.ageis.TabIndex = 34
        '
        'labage
        '
        Me.labage.BackColor = System.Drawing.SystemColors.Control
        Me.labage.Cursor = System.Windows.Forms.Cursors.Default
        Me.labage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labage.Location = New System.Drawing.Point(1013, 22)
        Me.labage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labage.Name = "labage"
        Me.labage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labage.Size = New System.Drawing.Size(55, 21)
        Me.labage.TabIndex = 33
        Me.labage.Text = "Age"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(540, 22)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(151, 16)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Visit Date and Time"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 217)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(83, 41)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Additional Information"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(11, 138)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(65, 31)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Contact Details"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(11, 59)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 31)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Address"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(533, 69)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(87, 21)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Date of birth"
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(84, 64)
        Me.Text1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(268, 22)
        Me.Text1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Text1, "At least 3 characters are required before search begins")
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.ButLabsClicked)
        Me.Frame1.Controls.Add(Me.ButLabs)
        Me.Frame1.Controls.Add(Me.ButMedicationsClicked)
        Me.Frame1.Controls.Add(Me.ButMedications)
        Me.Frame1.Controls.Add(Me.ButSymptomsClicked)
        Me.Frame1.Controls.Add(Me.ButSymptoms)
        Me.Frame1.Controls.Add(Me.ButHistoryClicked)
        Me.Frame1.Controls.Add(Me.ButHistory)
        Me.Frame1.Controls.Add(Me.ButGeneralClicked)
        Me.Frame1.Controls.Add(Me.ButGeneral)
        Me.Frame1.Controls.Add(Me.Text2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(11, 399)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(844, 444)
        Me.Frame1.TabIndex = 69
        Me.Frame1.TabStop = False
        '
        'ButLabsClicked
        '
        Me.ButLabsClicked.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButLabsClicked.Location = New System.Drawing.Point(693, 315)
        Me.ButLabsClicked.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButLabsClicked.Name = "ButLabsClicked"
        Me.ButLabsClicked.Size = New System.Drawing.Size(143, 46)
        Me.ButLabsClicked.TabIndex = 72
        Me.ButLabsClicked.Text = "Labs"
        Me.ButLabsClicked.UseVisualStyleBackColor = False
        Me.ButLabsClicked.Visible = False
        '
        'ButLabs
        '
        Me.ButLabs.Location = New System.Drawing.Point(613, 20)
        Me.ButLabs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButLabs.Name = "ButLabs"
        Me.ButLabs.Size = New System.Drawing.Size(143, 46)
        Me.ButLabs.TabIndex = 71
        Me.ButLabs.Text = "Labs"
        Me.ButLabs.UseVisualStyleBackColor = True
        '
        'ButMedicationsClicked
        '
        Me.ButMedicationsClicked.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButMedicationsClicked.Location = New System.Drawing.Point(693, 262)
        Me.ButMedicationsClicked.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButMedicationsClicked.Name = "ButMedicationsClicked"
        Me.ButMedicationsClicked.Size = New System.Drawing.Size(143, 46)
        Me.ButMedicationsClicked.TabIndex = 70
        Me.ButMedicationsClicked.Text = "Medications"
        Me.ButMedicationsClicked.UseVisualStyleBackColor = False
        Me.ButMedicationsClicked.Visible = False
        '
        'ButMedications
        '
        Me.ButMedications.Location = New System.Drawing.Point(463, 20)
        Me.ButMedications.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButMedications.Name = "ButMedications"
        Me.ButMedications.Size = New System.Drawing.Size(143, 46)
        Me.ButMedications.TabIndex = 69
        Me.ButMedications.Text = "Medications"
        Me.ButMedications.UseVisualStyleBackColor = True
        '
        'ButSymptomsClicked
        '
        Me.ButSymptomsClicked.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButSymptomsClicked.Location = New System.Drawing.Point(692, 209)
        Me.ButSymptomsClicked.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButSymptomsClicked.Name = "ButSymptomsClicked"
        Me.ButSymptomsClicked.Size = New System.Drawing.Size(143, 46)
        Me.ButSymptomsClicked.TabIndex = 68
        Me.ButSymptomsClicked.Text = "Symptoms/Signs"
        Me.ButSymptomsClicked.UseVisualStyleBackColor = False
        Me.ButSymptomsClicked.Visible = False
        '
        'ButSymptoms
        '
        Me.ButSymptoms.Location = New System.Drawing.Point(312, 20)
        Me.ButSymptoms.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButSymptoms.Name = "ButSymptoms"
        Me.ButSymptoms.Size = New System.Drawing.Size(143, 46)
        Me.ButSymptoms.TabIndex = 67
        Me.ButSymptoms.Text = "Symptoms/Signs"
        Me.ButSymptoms.UseVisualStyleBackColor = True
        '
        'ButHistoryClicked
        '
        Me.ButHistoryClicked.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButHistoryClicked.Location = New System.Drawing.Point(693, 103)
        Me.ButHistoryClicked.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButHistoryClicked.Name = "ButHistoryClicked"
        Me.ButHistoryClicked.Size = New System.Drawing.Size(143, 46)
        Me.ButHistoryClicked.TabIndex = 66
        Me.ButHistoryClicked.Text = "History"
        Me.ButHistoryClicked.UseVisualStyleBackColor = False
        Me.ButHistoryClicked.Visible = False
        '
        'ButHistory
        '
        Me.ButHistory.Location = New System.Drawing.Point(161, 20)
        Me.ButHistory.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButHistory.Name = "ButHistory"
        Me.ButHistory.Size = New System.Drawing.Size(143, 46)
        Me.ButHistory.TabIndex = 65
        Me.ButHistory.Text = "History"
        Me.ButHistory.UseVisualStyleBackColor = True
        '
        'ButGeneralClicked
        '
        Me.ButGeneralClicked.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButGeneralClicked.Location = New System.Drawing.Point(692, 156)
        Me.ButGeneralClicked.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButGeneralClicked.Name = "ButGeneralClicked"
        Me.ButGeneralClicked.Size = New System.Drawing.Size(143, 46)
        Me.ButGeneralClicked.TabIndex = 64
        Me.ButGeneralClicked.Text = "General"
        Me.ButGeneralClicked.UseVisualStyleBackColor = False
        Me.ButGeneralClicked.Visible = False
        '
        'ButGeneral
        '
        Me.ButGeneral.Location = New System.Drawing.Point(11, 20)
        Me.ButGeneral.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButGeneral.Name = "ButGeneral"
        Me.ButGeneral.Size = New System.Drawing.Size(143, 46)
        Me.ButGeneral.TabIndex = 63
        Me.ButGeneral.Text = "General"
        Me.ButGeneral.UseVisualStyleBackColor = True
        '
        'List3
        '
        Me.List3.BackColor = System.Drawing.SystemColors.Window
        Me.List3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List3.Cursor = System.Windows.Forms.Cursors.Default
        Me.List3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List3.IntegralHeight = False
        Me.List3.ItemHeight = 16
        Me.List3.Location = New System.Drawing.Point(25, 252)
        Me.List3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.List3.Name = "List3"
        Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List3.Size = New System.Drawing.Size(161, 44)
        Me.List3.Sorted = True
        Me.List3.TabIndex = 40
        Me.List3.Visible = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = False
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(11, 145)
        Me.List1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(354, 109)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(21, 64)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(55, 21)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Search"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.ButSelectionsClicked)
        Me.Frame2.Controls.Add(Me.ButSelections)
        Me.Frame2.Controls.Add(Me.ButNamesClicked)
        Me.Frame2.Controls.Add(Me.ButNames)
        Me.Frame2.Controls.Add(Me.List3)
        Me.Frame2.Controls.Add(Me.Text1)
        Me.Frame2.Controls.Add(Me.List1)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(864, 399)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(379, 385)
        Me.Frame2.TabIndex = 70
        Me.Frame2.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(288, 32)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Selecting from the Selection List places the item" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the Symptoms/Signs field"
        '
        'ButSelectionsClicked
        '
        Me.ButSelectionsClicked.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButSelectionsClicked.Location = New System.Drawing.Point(185, 334)
        Me.ButSelectionsClicked.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButSelectionsClicked.Name = "ButSelectionsClicked"
        Me.ButSelectionsClicked.Size = New System.Drawing.Size(176, 46)
        Me.ButSelectionsClicked.TabIndex = 44
        Me.ButSelectionsClicked.Text = "Selection List"
        Me.ButSelectionsClicked.UseVisualStyleBackColor = False
        Me.ButSelectionsClicked.Visible = False
        '
        'ButSelections
        '
        Me.ButSelections.Location = New System.Drawing.Point(185, 92)
        Me.ButSelections.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButSelections.Name = "ButSelections"
        Me.ButSelections.Size = New System.Drawing.Size(176, 46)
        Me.ButSelections.TabIndex = 43
        Me.ButSelections.Text = "Selection List"
        Me.ButSelections.UseVisualStyleBackColor = True
        '
        'ButNamesClicked
        '
        Me.ButNamesClicked.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButNamesClicked.Location = New System.Drawing.Point(195, 251)
        Me.ButNamesClicked.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButNamesClicked.Name = "ButNamesClicked"
        Me.ButNamesClicked.Size = New System.Drawing.Size(176, 46)
        Me.ButNamesClicked.TabIndex = 42
        Me.ButNamesClicked.Text = "Entries"
        Me.ButNamesClicked.UseVisualStyleBackColor = False
        Me.ButNamesClicked.Visible = False
        '
        'ButNames
        '
        Me.ButNames.Location = New System.Drawing.Point(11, 92)
        Me.ButNames.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButNames.Name = "ButNames"
        Me.ButNames.Size = New System.Drawing.Size(176, 46)
        Me.ButNames.TabIndex = 41
        Me.ButNames.Text = "Entries"
        Me.ButNames.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(103, 274)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(383, 24)
        Me.ComboBox1.Sorted = True
        Me.ComboBox1.TabIndex = 57
        '
        'PatientData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1281, 866)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "PatientData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Patient Database (Temporary Store)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
#End Region
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents mnPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnBack As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnCopy As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnPaste As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnRemove As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnhelpoverview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnhelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnnew As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnAdd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents other As System.Windows.Forms.TextBox
	Public WithEvents mpProject As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents mnCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As Label
    Public WithEvents work2 As System.Windows.Forms.TextBox
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents CommonDialog1Color As System.Windows.Forms.ColorDialog
	Public WithEvents work1 As System.Windows.Forms.TextBox
	Public WithEvents CommonDialog1Font As System.Windows.Forms.FontDialog
	Public WithEvents allergies As System.Windows.Forms.CheckBox
	Public WithEvents smoker As System.Windows.Forms.CheckBox
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents mnEdit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnundo As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents work4 As System.Windows.Forms.TextBox
	Public WithEvents work3 As System.Windows.Forms.TextBox
	Public WithEvents penicilin As System.Windows.Forms.CheckBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents schizophrenia As System.Windows.Forms.CheckBox
	Public WithEvents bowelcancer As System.Windows.Forms.CheckBox
	Public WithEvents breastcancer As System.Windows.Forms.CheckBox
	Public WithEvents braintumours As System.Windows.Forms.CheckBox
	Public WithEvents alzheimers As System.Windows.Forms.CheckBox
	Public WithEvents inherited As System.Windows.Forms.CheckBox
	Public WithEvents strokes As System.Windows.Forms.CheckBox
	Public WithEvents aneurysms As System.Windows.Forms.CheckBox
	Public WithEvents migraines As System.Windows.Forms.CheckBox
	Public WithEvents chronic As System.Windows.Forms.CheckBox
	Public WithEvents visitdatetime As System.Windows.Forms.TextBox
	Public WithEvents contactdetails As System.Windows.Forms.TextBox
	Public WithEvents dialysis As System.Windows.Forms.CheckBox
	Public WithEvents address As System.Windows.Forms.TextBox
	Public WithEvents pregnant As System.Windows.Forms.CheckBox
	Public WithEvents immunity As System.Windows.Forms.CheckBox
	Public WithEvents diabetes As System.Windows.Forms.CheckBox
	Public WithEvents female As System.Windows.Forms.CheckBox
	Public WithEvents male As System.Windows.Forms.CheckBox
	Public WithEvents dateofbirth As System.Windows.Forms.TextBox
	Public WithEvents nameis As System.Windows.Forms.TextBox
	Public WithEvents ageis As System.Windows.Forms.Label
	Public WithEvents labage As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButGeneral As Button
    Friend WithEvents ButHistory As Button
    Friend WithEvents ButLabs As Button
    Friend WithEvents ButMedications As Button
    Friend WithEvents ButSymptoms As Button
    Friend WithEvents ButSelectionsClicked As Button
    Friend WithEvents ButSelections As Button
    Friend WithEvents ButNamesClicked As Button
    Friend WithEvents ButNames As Button
    Friend WithEvents ProcessInformationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label2 As Label
    Friend WithEvents ButLabsClicked As Button
    Friend WithEvents ButMedicationsClicked As Button
    Friend WithEvents ButSymptomsClicked As Button
    Friend WithEvents ButHistoryClicked As Button
    Friend WithEvents ButGeneralClicked As Button
    Friend WithEvents ComboBox1 As ComboBox
End Class
