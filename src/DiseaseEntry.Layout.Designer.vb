Imports System.ComponentModel

Partial Class DiseaseEntry
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New Container
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(DiseaseEntry))
        Me.Frame5 = New GroupBox
        Me.Text2 = New TextBox
        Me.mnback = New ToolStripMenuItem
        Me.mnProject = New ToolStripMenuItem
        Me.GotoURLToolStripMenuItem = New ToolStripMenuItem
        Me.mnFindList = New ToolStripMenuItem
        Me.findsearchall = New ToolStripMenuItem
        Me.mnfindmark = New ToolStripMenuItem
        Me.mnfindnext = New ToolStripMenuItem
        Me.mnshowmaint = New ToolStripMenuItem
        Me.ListLast10EntriesAddedToolStripMenuItem = New ToolStripMenuItem
        Me.mnEnd = New ToolStripMenuItem
        Me.mnimport = New ToolStripMenuItem
        Me.mnmod = New ToolStripMenuItem
        Me.MainMenu1 = New MenuStrip
        Me.mnEdit = New ToolStripMenuItem
        Me.mnUndo = New ToolStripMenuItem
        Me.mnCut = New ToolStripMenuItem
        Me.mnCopy = New ToolStripMenuItem
        Me.mnPaste = New ToolStripMenuItem
        Me.mnnewentry = New ToolStripMenuItem
        Me.mnAddentry = New ToolStripMenuItem
        Me.mnupdate = New ToolStripMenuItem
        Me.mnRemove = New ToolStripMenuItem
        Me.mnSpecial = New ToolStripMenuItem
        Me.mnapply1 = New ToolStripMenuItem
        Me.insertu = New ToolStripMenuItem
        Me.AdvisoryMessageF7ToolStripMenuItem = New ToolStripMenuItem
        Me.mnHelp = New ToolStripMenuItem
        Me.mnOverview = New ToolStripMenuItem
        Me.mnfields = New ToolStripMenuItem
        Me.mnexplain = New ToolStripMenuItem
        Me.mntest = New ToolStripMenuItem
        Me.Frame1 = New GroupBox
        Me.ListBox2 = New ListBox
        Me.PictureBox3 = New PictureBox
        Me.especiallyrelevant = New TextBox
        Me.environment = New CheckBox
        Me.drugreaction = New CheckBox
        Me.bite = New CheckBox
        Me.trauma = New CheckBox
        Me.chronic = New CheckBox
        Me.hospital = New CheckBox
        Me.emergency = New CheckBox
        Me.children = New CheckBox
        Me.likelymale = New CheckBox
        Me.conclusivelabs = New ComboBox
        Me.Frame6 = New GroupBox
        Me.childbearingage = New CheckBox
        Me.adolescent = New CheckBox
        Me.child = New CheckBox
        Me.baby = New CheckBox
        Me.elderly = New CheckBox
        Me.female = New CheckBox
        Me.hiv = New CheckBox
        Me.male = New CheckBox
        Me.pregnancy = New CheckBox
        Me.organlist = New ComboBox
        Me.datemod = New TextBox
        Me.likelyfemale = New CheckBox
        Me.mutuallyexclusive = New TextBox
        Me.incidence = New ComboBox
        Me.ageto2 = New TextBox
        Me.agefrom2 = New TextBox
        Me.ageto1 = New TextBox
        Me.agefrom1 = New TextBox
        Me.Label4 = New Label
        Me.Label18 = New Label
        Me.Label17 = New Label
        Me.Label16 = New Label
        Me.Label15 = New Label
        Me.Label24 = New Label
        Me.Label23 = New Label
        Me.Label9 = New Label
        Me.Label8 = New Label
        Me.Label7 = New Label
        Me.Command7 = New Button
        Me.CommonDialog1Font = New FontDialog
        Me.labtreatment = New Label
        Me.labdiagnosis = New Label
        Me.labpattern = New Label
        Me.labtypical = New Label
        Me.labdescription = New Label
        Me.Frame3 = New GroupBox
        Me.Command5 = New Button
        Me.images = New TextBox
        Me.Text1 = New TextBox
        Me.Label26 = New Label
        Me.labincidence = New Label
        Me.lablegal = New Label
        Me.Label28 = New Label
        Me.labdifferential = New Label
        Me.labdrugs = New Label
        Me.labarticles = New Label
        Me.labsynonyms = New Label
        Me.labcauses = New Label
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.conclusivesymps = New TextBox
        Me.subacuteonset = New CheckBox
        Me.gradualonset = New CheckBox
        Me.insiduousonset = New CheckBox
        Me.acuteonset = New CheckBox
        Me.suddenonset = New CheckBox
        Me.advanced = New TextBox
        Me.acute = New TextBox
        Me.Label6 = New Label
        Me.conclusivesymps2 = New TextBox
        Me.Text4 = New TextBox
        Me.countryarea = New TextBox
        Me.Button5 = New Button
        Me.searchtext = New TextBox
        Me.strong = New TextBox
        Me.category = New TextBox
        Me.requiredand = New TextBox
        Me.requiredor = New TextBox
        Me.adjustment = New TextBox
        Me.unlikely = New TextBox
        Me.CommonDialog1Color = New ColorDialog
        Me.CommonDialog1Save = New SaveFileDialog
        Me.CommonDialog1Open = New OpenFileDialog
        Me.Label21 = New Label
        Me.Command8 = New Button
        Me.Frame2 = New GroupBox
        Me.ListBox1 = New ListBox
        Me.Label14 = New Label
        Me.Label11 = New Label
        Me.PictureBox2 = New PictureBox
        Me.complicationsa = New TextBox
        Me.Label1 = New Label
        Me.PictureBox1 = New PictureBox
        Me.Frame9 = New GroupBox
        Me.Frame8 = New GroupBox
        Me.Label2 = New Label
        Me.Label13 = New Label
        Me.Label12 = New Label
        Me.Label10 = New Label
        Me.Label5 = New Label
        Me.Label3 = New Label
        Me.Frame4 = New GroupBox
        Me.Button9 = New Button
        Me.Button8 = New Button
        Me.Button7 = New Button
        Me.Button6 = New Button
        Me.Label20 = New Label
        Me.Button3 = New Button
        Me.Label27 = New Label
        Me.Button2 = New Button
        Me.Button1 = New Button
        Me.List4 = New ListBox
        Me.List3 = New ListBox
        Me.List2 = New ListBox
        Me.List1 = New ListBox
        Me.entryname = New TextBox
        Me.Text3 = New TextBox
        Me.Picture1 = New PictureBox
        Me.Frame5.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Text2)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(683, 522)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(172, 228)
        Me.Frame5.TabIndex = 103
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Presentation Summary"
        Me.Frame5.Visible = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(21, 30)
        Me.Text2.Margin = New System.Windows.Forms.Padding(4)
        Me.Text2.MaxLength = 0
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(139, 178)
        Me.Text2.TabIndex = 59
        Me.Text2.Text = "Text2"
        '
        'mnback
        '
        Me.mnback.Name = "mnback"
        Me.mnback.Size = New System.Drawing.Size(453, 26)
        Me.mnback.Text = "<--- back with save (F3)"
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnback, Me.GotoURLToolStripMenuItem, Me.mnFindList, Me.findsearchall, Me.mnfindmark, Me.mnfindnext, Me.mnshowmaint, Me.ListLast10EntriesAddedToolStripMenuItem, Me.mnEnd, Me.mnimport, Me.mnmod})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(69, 24)
        Me.mnProject.Text = "Project"
        '
        'GotoURLToolStripMenuItem
        '
        Me.GotoURLToolStripMenuItem.Name = "GotoURLToolStripMenuItem"
        Me.GotoURLToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.GotoURLToolStripMenuItem.Text = "Goto URL"
        '
        'mnFindList
        '
        Me.mnFindList.Name = "mnFindList"
        Me.mnFindList.Size = New System.Drawing.Size(453, 26)
        Me.mnFindList.Text = "Find and list (search description)"
        '
        'findsearchall
        '
        Me.findsearchall.Name = "findsearchall"
        Me.findsearchall.Size = New System.Drawing.Size(453, 26)
        Me.findsearchall.Text = "Find and list (search all except description)"
        '
        'mnfindmark
        '
        Me.mnfindmark.Name = "mnfindmark"
        Me.mnfindmark.Size = New System.Drawing.Size(453, 26)
        Me.mnfindmark.Text = "Find and mark (in main display area)"
        '
        'mnfindnext
        '
        Me.mnfindnext.Name = "mnfindnext"
        Me.mnfindnext.Size = New System.Drawing.Size(453, 26)
        Me.mnfindnext.Text = "Find Next (from above search) (F5)"
        '
        'mnshowmaint
        '
        Me.mnshowmaint.Name = "mnshowmaint"
        Me.mnshowmaint.Size = New System.Drawing.Size(453, 26)
        Me.mnshowmaint.Text = "Show Maintenance Frame (Diseases and Selection List)"
        '
        'ListLast10EntriesAddedToolStripMenuItem
        '
        Me.ListLast10EntriesAddedToolStripMenuItem.Name = "ListLast10EntriesAddedToolStripMenuItem"
        Me.ListLast10EntriesAddedToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.ListLast10EntriesAddedToolStripMenuItem.Text = "List Last 10 Entries Added"
        '
        'mnEnd
        '
        Me.mnEnd.Name = "mnEnd"
        Me.mnEnd.Size = New System.Drawing.Size(453, 26)
        Me.mnEnd.Text = "Exit (no save)"
        '
        'mnimport
        '
        Me.mnimport.Enabled = False
        Me.mnimport.Name = "mnimport"
        Me.mnimport.Size = New System.Drawing.Size(453, 26)
        Me.mnimport.Text = "Import"
        Me.mnimport.Visible = False
        '
        'mnmod
        '
        Me.mnmod.Enabled = False
        Me.mnmod.Name = "mnmod"
        Me.mnmod.Size = New System.Drawing.Size(453, 26)
        Me.mnmod.Text = "ModifyDatabase"
        Me.mnmod.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.mnEdit, Me.mnSpecial, Me.mnHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1521, 28)
        Me.MainMenu1.TabIndex = 106
        '
        'mnEdit
        '
        Me.mnEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnUndo, Me.mnCut, Me.mnCopy, Me.mnPaste, Me.mnnewentry, Me.mnAddentry, Me.mnupdate, Me.mnRemove})
        Me.mnEdit.Name = "mnEdit"
        Me.mnEdit.Size = New System.Drawing.Size(49, 24)
        Me.mnEdit.Text = "Edit"
        '
        'mnUndo
        '
        Me.mnUndo.Name = "mnUndo"
        Me.mnUndo.Size = New System.Drawing.Size(387, 26)
        Me.mnUndo.Text = "Undo, applies to main display area only  (F2)"
        '
        'mnCut
        '
        Me.mnCut.Name = "mnCut"
        Me.mnCut.Size = New System.Drawing.Size(387, 26)
        Me.mnCut.Text = "Cut"
        '
        'mnCopy
        '
        Me.mnCopy.Name = "mnCopy"
        Me.mnCopy.Size = New System.Drawing.Size(387, 26)
        Me.mnCopy.Text = "Copy"
        '
        'mnPaste
        '
        Me.mnPaste.Name = "mnPaste"
        Me.mnPaste.Size = New System.Drawing.Size(387, 26)
        Me.mnPaste.Text = "Paste"
        '
        'mnnewentry
        '
        Me.mnnewentry.Name = "mnnewentry"
        Me.mnnewentry.Size = New System.Drawing.Size(387, 26)
        Me.mnnewentry.Text = "New Entry"
        '
        'mnAddentry
        '
        Me.mnAddentry.Name = "mnAddentry"
        Me.mnAddentry.Size = New System.Drawing.Size(387, 26)
        Me.mnAddentry.Text = "Add entry"
        '
        'mnupdate
        '
        Me.mnupdate.Name = "mnupdate"
        Me.mnupdate.Size = New System.Drawing.Size(387, 26)
        Me.mnupdate.Text = "Update entry"
        '
        'mnRemove
        '
        Me.mnRemove.Name = "mnRemove"
        Me.mnRemove.Size = New System.Drawing.Size(387, 26)
        Me.mnRemove.Text = "Remove entry"
        '
        'mnSpecial
        '
        Me.mnSpecial.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnapply1, Me.insertu, Me.AdvisoryMessageF7ToolStripMenuItem})
        Me.mnSpecial.Name = "mnSpecial"
        Me.mnSpecial.Size = New System.Drawing.Size(158, 24)
        Me.mnSpecial.Text = "Insert Special Phrase"
        '
        'mnapply1
        '
        Me.mnapply1.Name = "mnapply1"
        Me.mnapply1.Size = New System.Drawing.Size(392, 26)
        Me.mnapply1.Text = "May only apply when patient history includes:"
        '
        'insertu
        '
        Me.insertu.Name = "insertu"
        Me.insertu.Size = New System.Drawing.Size(392, 26)
        Me.insertu.Text = "insert  µ"
        '
        'AdvisoryMessageF7ToolStripMenuItem
        '
        Me.AdvisoryMessageF7ToolStripMenuItem.Name = "AdvisoryMessageF7ToolStripMenuItem"
        Me.AdvisoryMessageF7ToolStripMenuItem.Size = New System.Drawing.Size(392, 26)
        Me.AdvisoryMessageF7ToolStripMenuItem.Text = "Advisory message:"
        '
        'mnHelp
        '
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnOverview, Me.mnfields, Me.mnexplain, Me.mntest})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(55, 24)
        Me.mnHelp.Text = "Help"
        '
        'mnOverview
        '
        Me.mnOverview.Name = "mnOverview"
        Me.mnOverview.Size = New System.Drawing.Size(417, 26)
        Me.mnOverview.Text = "Overview"
        '
        'mnfields
        '
        Me.mnfields.Name = "mnfields"
        Me.mnfields.Size = New System.Drawing.Size(417, 26)
        Me.mnfields.Text = "Specific Fields"
        '
        'mnexplain
        '
        Me.mnexplain.Name = "mnexplain"
        Me.mnexplain.Size = New System.Drawing.Size(417, 26)
        Me.mnexplain.Text = "Explain Selected Word/s (in bottom display area)"
        '
        'mntest
        '
        Me.mntest.Enabled = False
        Me.mntest.Name = "mntest"
        Me.mntest.Size = New System.Drawing.Size(417, 26)
        Me.mntest.Text = "test"
        Me.mntest.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.ListBox2)
        Me.Frame1.Controls.Add(Me.PictureBox3)
        Me.Frame1.Controls.Add(Me.especiallyrelevant)
        Me.Frame1.Controls.Add(Me.environment)
        Me.Frame1.Controls.Add(Me.drugreaction)
        Me.Frame1.Controls.Add(Me.bite)
        Me.Frame1.Controls.Add(Me.trauma)
        Me.Frame1.Controls.Add(Me.chronic)
        Me.Frame1.Controls.Add(Me.hospital)
        Me.Frame1.Controls.Add(Me.emergency)
        Me.Frame1.Controls.Add(Me.children)
        Me.Frame1.Controls.Add(Me.likelymale)
        Me.Frame1.Controls.Add(Me.conclusivelabs)
        Me.Frame1.Controls.Add(Me.Frame6)
        Me.Frame1.Controls.Add(Me.organlist)
        Me.Frame1.Controls.Add(Me.datemod)
        Me.Frame1.Controls.Add(Me.likelyfemale)
        Me.Frame1.Controls.Add(Me.mutuallyexclusive)
        Me.Frame1.Controls.Add(Me.incidence)
        Me.Frame1.Controls.Add(Me.ageto2)
        Me.Frame1.Controls.Add(Me.agefrom2)
        Me.Frame1.Controls.Add(Me.ageto1)
        Me.Frame1.Controls.Add(Me.agefrom1)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label18)
        Me.Frame1.Controls.Add(Me.Label17)
        Me.Frame1.Controls.Add(Me.Label16)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.Label24)
        Me.Frame1.Controls.Add(Me.Label23)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(11, 59)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(577, 395)
        Me.Frame1.TabIndex = 96
        Me.Frame1.TabStop = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 16
        Me.ListBox2.Location = New System.Drawing.Point(338, 240)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(226, 84)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 96
        Me.ListBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.Image = My.Resources.Resources.arrowdown
        Me.PictureBox3.Location = New System.Drawing.Point(539, 161)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(29, 20)
        Me.PictureBox3.TabIndex = 95
        Me.PictureBox3.TabStop = False
        '
        'especiallyrelevant
        '
        Me.especiallyrelevant.Location = New System.Drawing.Point(184, 159)
        Me.especiallyrelevant.Margin = New System.Windows.Forms.Padding(4)
        Me.especiallyrelevant.Name = "especiallyrelevant"
        Me.especiallyrelevant.Size = New System.Drawing.Size(384, 22)
        Me.especiallyrelevant.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.especiallyrelevant, "choose groups especially relevant")
        '
        'environment
        '
        Me.environment.BackColor = System.Drawing.SystemColors.Control
        Me.environment.Cursor = System.Windows.Forms.Cursors.Default
        Me.environment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.environment.Location = New System.Drawing.Point(320, 335)
        Me.environment.Margin = New System.Windows.Forms.Padding(4)
        Me.environment.Name = "environment"
        Me.environment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.environment.Size = New System.Drawing.Size(225, 21)
        Me.environment.TabIndex = 93
        Me.environment.Text = "environment or poisoning"
        Me.ToolTip1.SetToolTip(Me.environment, "covers any poisoning or environmental exposure")
        Me.environment.UseVisualStyleBackColor = False
        '
        'drugreaction
        '
        Me.drugreaction.BackColor = System.Drawing.SystemColors.Control
        Me.drugreaction.Cursor = System.Windows.Forms.Cursors.Default
        Me.drugreaction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.drugreaction.Location = New System.Drawing.Point(192, 335)
        Me.drugreaction.Margin = New System.Windows.Forms.Padding(4)
        Me.drugreaction.Name = "drugreaction"
        Me.drugreaction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.drugreaction.Size = New System.Drawing.Size(119, 21)
        Me.drugreaction.TabIndex = 92
        Me.drugreaction.Text = "drug reaction"
        Me.ToolTip1.SetToolTip(Me.drugreaction, "tick if this condition is a reaction or response to a drug")
        Me.drugreaction.UseVisualStyleBackColor = False
        '
        'bite
        '
        Me.bite.BackColor = System.Drawing.SystemColors.Control
        Me.bite.Cursor = System.Windows.Forms.Cursors.Default
        Me.bite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bite.Location = New System.Drawing.Point(21, 335)
        Me.bite.Margin = New System.Windows.Forms.Padding(4)
        Me.bite.Name = "bite"
        Me.bite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bite.Size = New System.Drawing.Size(151, 21)
        Me.bite.TabIndex = 91
        Me.bite.Text = "animal or insect bite"
        Me.ToolTip1.SetToolTip(Me.bite, "tick if this condition is about an animal or insect bite")
        Me.bite.UseVisualStyleBackColor = False
        '
        'trauma
        '
        Me.trauma.BackColor = System.Drawing.SystemColors.Control
        Me.trauma.Cursor = System.Windows.Forms.Cursors.Default
        Me.trauma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.trauma.Location = New System.Drawing.Point(427, 364)
        Me.trauma.Margin = New System.Windows.Forms.Padding(4)
        Me.trauma.Name = "trauma"
        Me.trauma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.trauma.Size = New System.Drawing.Size(87, 21)
        Me.trauma.TabIndex = 88
        Me.trauma.Text = "trauma"
        Me.trauma.UseVisualStyleBackColor = False
        '
        'chronic
        '
        Me.chronic.BackColor = System.Drawing.SystemColors.Control
        Me.chronic.Cursor = System.Windows.Forms.Cursors.Default
        Me.chronic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chronic.Location = New System.Drawing.Point(267, 364)
        Me.chronic.Margin = New System.Windows.Forms.Padding(4)
        Me.chronic.Name = "chronic"
        Me.chronic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chronic.Size = New System.Drawing.Size(151, 21)
        Me.chronic.TabIndex = 87
        Me.chronic.Text = "chronic condition"
        Me.chronic.UseVisualStyleBackColor = False
        '
        'hospital
        '
        Me.hospital.BackColor = System.Drawing.SystemColors.Control
        Me.hospital.Cursor = System.Windows.Forms.Cursors.Default
        Me.hospital.ForeColor = System.Drawing.SystemColors.ControlText
        Me.hospital.Location = New System.Drawing.Point(137, 363)
        Me.hospital.Margin = New System.Windows.Forms.Padding(4)
        Me.hospital.Name = "hospital"
        Me.hospital.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hospital.Size = New System.Drawing.Size(132, 21)
        Me.hospital.TabIndex = 86
        Me.hospital.Text = "hospitalization"
        Me.ToolTip1.SetToolTip(Me.hospital, "tick if hospital stay is required")
        Me.hospital.UseVisualStyleBackColor = False
        '
        'emergency
        '
        Me.emergency.BackColor = System.Drawing.SystemColors.Control
        Me.emergency.Cursor = System.Windows.Forms.Cursors.Default
        Me.emergency.ForeColor = System.Drawing.SystemColors.ControlText
        Me.emergency.Location = New System.Drawing.Point(21, 364)
        Me.emergency.Margin = New System.Windows.Forms.Padding(4)
        Me.emergency.Name = "emergency"
        Me.emergency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.emergency.Size = New System.Drawing.Size(108, 21)
        Me.emergency.TabIndex = 85
        Me.emergency.Text = "emergency"
        Me.ToolTip1.SetToolTip(Me.emergency, "tick if this is an emergency condition")
        Me.emergency.UseVisualStyleBackColor = False
        '
        'children
        '
        Me.children.BackColor = System.Drawing.SystemColors.Control
        Me.children.Cursor = System.Windows.Forms.Cursors.Default
        Me.children.ForeColor = System.Drawing.SystemColors.ControlText
        Me.children.Location = New System.Drawing.Point(388, 44)
        Me.children.Margin = New System.Windows.Forms.Padding(4)
        Me.children.Name = "children"
        Me.children.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.children.Size = New System.Drawing.Size(180, 26)
        Me.children.TabIndex = 80
        Me.children.Text = "usually affects children"
        Me.children.UseVisualStyleBackColor = False
        '
        'likelymale
        '
        Me.likelymale.BackColor = System.Drawing.SystemColors.Control
        Me.likelymale.Cursor = System.Windows.Forms.Cursors.Default
        Me.likelymale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.likelymale.Location = New System.Drawing.Point(229, 44)
        Me.likelymale.Margin = New System.Windows.Forms.Padding(4)
        Me.likelymale.Name = "likelymale"
        Me.likelymale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.likelymale.Size = New System.Drawing.Size(140, 26)
        Me.likelymale.TabIndex = 45
        Me.likelymale.Text = "more likely male"
        Me.likelymale.UseVisualStyleBackColor = False
        '
        'conclusivelabs
        '
        Me.conclusivelabs.BackColor = System.Drawing.SystemColors.Window
        Me.conclusivelabs.Cursor = System.Windows.Forms.Cursors.Default
        Me.conclusivelabs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.conclusivelabs.Location = New System.Drawing.Point(181, 300)
        Me.conclusivelabs.Margin = New System.Windows.Forms.Padding(4)
        Me.conclusivelabs.Name = "conclusivelabs"
        Me.conclusivelabs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.conclusivelabs.Size = New System.Drawing.Size(384, 24)
        Me.conclusivelabs.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.conclusivelabs, "any labs which conclusively diagnose this condition")
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.childbearingage)
        Me.Frame6.Controls.Add(Me.adolescent)
        Me.Frame6.Controls.Add(Me.child)
        Me.Frame6.Controls.Add(Me.baby)
        Me.Frame6.Controls.Add(Me.elderly)
        Me.Frame6.Controls.Add(Me.female)
        Me.Frame6.Controls.Add(Me.hiv)
        Me.Frame6.Controls.Add(Me.male)
        Me.Frame6.Controls.Add(Me.pregnancy)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(27, 70)
        Me.Frame6.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(545, 80)
        Me.Frame6.TabIndex = 62
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Applies only to"
        '
        'childbearingage
        '
        Me.childbearingage.AutoSize = True
        Me.childbearingage.Location = New System.Drawing.Point(337, 12)
        Me.childbearingage.Margin = New System.Windows.Forms.Padding(4)
        Me.childbearingage.Name = "childbearingage"
        Me.childbearingage.Size = New System.Drawing.Size(192, 20)
        Me.childbearingage.TabIndex = 71
        Me.childbearingage.Text = "female of child-bearing age"
        Me.childbearingage.UseVisualStyleBackColor = True
        '
        'adolescent
        '
        Me.adolescent.BackColor = System.Drawing.SystemColors.Control
        Me.adolescent.Cursor = System.Windows.Forms.Cursors.Default
        Me.adolescent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.adolescent.Location = New System.Drawing.Point(373, 49)
        Me.adolescent.Margin = New System.Windows.Forms.Padding(4)
        Me.adolescent.Name = "adolescent"
        Me.adolescent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.adolescent.Size = New System.Drawing.Size(151, 21)
        Me.adolescent.TabIndex = 70
        Me.adolescent.Text = "adolescent (12-18)"
        Me.adolescent.UseVisualStyleBackColor = False
        '
        'child
        '
        Me.child.BackColor = System.Drawing.SystemColors.Control
        Me.child.Cursor = System.Windows.Forms.Cursors.Default
        Me.child.ForeColor = System.Drawing.SystemColors.ControlText
        Me.child.Location = New System.Drawing.Point(249, 11)
        Me.child.Margin = New System.Windows.Forms.Padding(4)
        Me.child.Name = "child"
        Me.child.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.child.Size = New System.Drawing.Size(77, 21)
        Me.child.TabIndex = 69
        Me.child.Text = "child (0-11)"
        Me.child.UseVisualStyleBackColor = False
        '
        'baby
        '
        Me.baby.BackColor = System.Drawing.SystemColors.Control
        Me.baby.Cursor = System.Windows.Forms.Cursors.Default
        Me.baby.ForeColor = System.Drawing.SystemColors.ControlText
        Me.baby.Location = New System.Drawing.Point(249, 51)
        Me.baby.Margin = New System.Windows.Forms.Padding(4)
        Me.baby.Name = "baby"
        Me.baby.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.baby.Size = New System.Drawing.Size(108, 21)
        Me.baby.TabIndex = 68
        Me.baby.Text = "baby (0-2)"
        Me.baby.UseVisualStyleBackColor = False
        '
        'elderly
        '
        Me.elderly.BackColor = System.Drawing.SystemColors.Control
        Me.elderly.Cursor = System.Windows.Forms.Cursors.Default
        Me.elderly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.elderly.Location = New System.Drawing.Point(249, 31)
        Me.elderly.Margin = New System.Windows.Forms.Padding(4)
        Me.elderly.Name = "elderly"
        Me.elderly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.elderly.Size = New System.Drawing.Size(119, 21)
        Me.elderly.TabIndex = 67
        Me.elderly.Text = "age 65+"
        Me.elderly.UseVisualStyleBackColor = False
        '
        'female
        '
        Me.female.BackColor = System.Drawing.SystemColors.Control
        Me.female.Cursor = System.Windows.Forms.Cursors.Default
        Me.female.ForeColor = System.Drawing.SystemColors.ControlText
        Me.female.Location = New System.Drawing.Point(11, 30)
        Me.female.Margin = New System.Windows.Forms.Padding(4)
        Me.female.Name = "female"
        Me.female.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.female.Size = New System.Drawing.Size(77, 21)
        Me.female.TabIndex = 66
        Me.female.Text = "female"
        Me.female.UseVisualStyleBackColor = False
        '
        'hiv
        '
        Me.hiv.BackColor = System.Drawing.SystemColors.Control
        Me.hiv.Cursor = System.Windows.Forms.Cursors.Default
        Me.hiv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.hiv.Location = New System.Drawing.Point(96, 30)
        Me.hiv.Margin = New System.Windows.Forms.Padding(4)
        Me.hiv.Name = "hiv"
        Me.hiv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hiv.Size = New System.Drawing.Size(147, 21)
        Me.hiv.TabIndex = 65
        Me.hiv.Text = "reduced immunity"
        Me.hiv.UseVisualStyleBackColor = False
        '
        'male
        '
        Me.male.BackColor = System.Drawing.SystemColors.Control
        Me.male.Cursor = System.Windows.Forms.Cursors.Default
        Me.male.ForeColor = System.Drawing.SystemColors.ControlText
        Me.male.Location = New System.Drawing.Point(11, 49)
        Me.male.Margin = New System.Windows.Forms.Padding(4)
        Me.male.Name = "male"
        Me.male.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.male.Size = New System.Drawing.Size(76, 21)
        Me.male.TabIndex = 64
        Me.male.Text = "male"
        Me.male.UseVisualStyleBackColor = False
        '
        'pregnancy
        '
        Me.pregnancy.BackColor = System.Drawing.SystemColors.Control
        Me.pregnancy.Cursor = System.Windows.Forms.Cursors.Default
        Me.pregnancy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pregnancy.Location = New System.Drawing.Point(96, 49)
        Me.pregnancy.Margin = New System.Windows.Forms.Padding(4)
        Me.pregnancy.Name = "pregnancy"
        Me.pregnancy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pregnancy.Size = New System.Drawing.Size(108, 21)
        Me.pregnancy.TabIndex = 63
        Me.pregnancy.Text = "pregnancy"
        Me.pregnancy.UseVisualStyleBackColor = False
        '
        'organlist
        '
        Me.organlist.BackColor = System.Drawing.SystemColors.Window
        Me.organlist.Cursor = System.Windows.Forms.Cursors.Default
        Me.organlist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.organlist.Location = New System.Drawing.Point(181, 269)
        Me.organlist.Margin = New System.Windows.Forms.Padding(4)
        Me.organlist.Name = "organlist"
        Me.organlist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.organlist.Size = New System.Drawing.Size(384, 24)
        Me.organlist.Sorted = True
        Me.organlist.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.organlist, "primary organ affected or the primary effect; add a as you need")
        '
        'datemod
        '
        Me.datemod.AcceptsReturn = True
        Me.datemod.BackColor = System.Drawing.SystemColors.Menu
        Me.datemod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.datemod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.datemod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.datemod.Location = New System.Drawing.Point(123, 16)
        Me.datemod.Margin = New System.Windows.Forms.Padding(4)
        Me.datemod.MaxLength = 0
        Me.datemod.Name = "datemod"
        Me.datemod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.datemod.Size = New System.Drawing.Size(311, 15)
        Me.datemod.TabIndex = 50
        '
        'likelyfemale
        '
        Me.likelyfemale.BackColor = System.Drawing.SystemColors.Control
        Me.likelyfemale.Cursor = System.Windows.Forms.Cursors.Default
        Me.likelyfemale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.likelyfemale.Location = New System.Drawing.Point(75, 44)
        Me.likelyfemale.Margin = New System.Windows.Forms.Padding(4)
        Me.likelyfemale.Name = "likelyfemale"
        Me.likelyfemale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.likelyfemale.Size = New System.Drawing.Size(161, 26)
        Me.likelyfemale.TabIndex = 46
        Me.likelyfemale.Text = "more likely female"
        Me.likelyfemale.UseVisualStyleBackColor = False
        '
        'mutuallyexclusive
        '
        Me.mutuallyexclusive.AcceptsReturn = True
        Me.mutuallyexclusive.BackColor = System.Drawing.SystemColors.Window
        Me.mutuallyexclusive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mutuallyexclusive.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mutuallyexclusive.Location = New System.Drawing.Point(181, 244)
        Me.mutuallyexclusive.Margin = New System.Windows.Forms.Padding(4)
        Me.mutuallyexclusive.MaxLength = 0
        Me.mutuallyexclusive.Name = "mutuallyexclusive"
        Me.mutuallyexclusive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mutuallyexclusive.Size = New System.Drawing.Size(384, 22)
        Me.mutuallyexclusive.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.mutuallyexclusive, "a condition with which this condition is exclusive with")
        '
        'incidence
        '
        Me.incidence.BackColor = System.Drawing.SystemColors.Window
        Me.incidence.Cursor = System.Windows.Forms.Cursors.Default
        Me.incidence.ForeColor = System.Drawing.SystemColors.WindowText
        Me.incidence.Location = New System.Drawing.Point(181, 215)
        Me.incidence.Margin = New System.Windows.Forms.Padding(4)
        Me.incidence.Name = "incidence"
        Me.incidence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.incidence.Size = New System.Drawing.Size(384, 24)
        Me.incidence.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.incidence, "relative incidence of this condition relative to other conditions which may be s" & _
                "imilar in some respects")
        '
        'ageto2
        '
        Me.ageto2.AcceptsReturn = True
        Me.ageto2.BackColor = System.Drawing.SystemColors.Window
        Me.ageto2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ageto2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ageto2.Location = New System.Drawing.Point(453, 187)
        Me.ageto2.Margin = New System.Windows.Forms.Padding(4)
        Me.ageto2.MaxLength = 0
        Me.ageto2.Name = "ageto2"
        Me.ageto2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ageto2.Size = New System.Drawing.Size(43, 22)
        Me.ageto2.TabIndex = 5
        Me.ageto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'agefrom2
        '
        Me.agefrom2.AcceptsReturn = True
        Me.agefrom2.BackColor = System.Drawing.SystemColors.Window
        Me.agefrom2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.agefrom2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.agefrom2.Location = New System.Drawing.Point(371, 187)
        Me.agefrom2.Margin = New System.Windows.Forms.Padding(4)
        Me.agefrom2.MaxLength = 0
        Me.agefrom2.Name = "agefrom2"
        Me.agefrom2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.agefrom2.Size = New System.Drawing.Size(43, 22)
        Me.agefrom2.TabIndex = 4
        Me.agefrom2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ageto1
        '
        Me.ageto1.AcceptsReturn = True
        Me.ageto1.BackColor = System.Drawing.SystemColors.Window
        Me.ageto1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ageto1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ageto1.Location = New System.Drawing.Point(256, 187)
        Me.ageto1.Margin = New System.Windows.Forms.Padding(4)
        Me.ageto1.MaxLength = 0
        Me.ageto1.Name = "ageto1"
        Me.ageto1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ageto1.Size = New System.Drawing.Size(43, 22)
        Me.ageto1.TabIndex = 3
        Me.ageto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'agefrom1
        '
        Me.agefrom1.AcceptsReturn = True
        Me.agefrom1.BackColor = System.Drawing.SystemColors.Window
        Me.agefrom1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.agefrom1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.agefrom1.Location = New System.Drawing.Point(181, 187)
        Me.agefrom1.Margin = New System.Windows.Forms.Padding(4)
        Me.agefrom1.MaxLength = 0
        Me.agefrom1.Name = "agefrom1"
        Me.agefrom1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.agefrom1.Size = New System.Drawing.Size(43, 22)
        Me.agefrom1.TabIndex = 2
        Me.agefrom1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(21, 305)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(140, 21)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Conclusive labs"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(22, 271)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(151, 21)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Primary effect/impact"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(423, 190)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(23, 21)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "to"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(317, 190)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(36, 21)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = "OR"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(7, 16)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(115, 16)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "Added/Modified"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(21, 247)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(151, 21)
        Me.Label24.TabIndex = 30
        Me.Label24.Text = "Mutually Exclusive with"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(21, 220)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(151, 21)
        Me.Label23.TabIndex = 29
        Me.Label23.Text = "EVVINIA Rating"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(235, 190)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(23, 21)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "to"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(21, 190)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(119, 21)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Likely Age from"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(21, 161)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(151, 21)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Especially Relevant to"
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(596, 30)
        Me.Command7.Margin = New System.Windows.Forms.Padding(4)
        Me.Command7.Name = "Command7"
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(129, 31)
        Me.Command7.TabIndex = 100
        Me.Command7.Text = "Display All"
        Me.ToolTip1.SetToolTip(Me.Command7, "Shows a ful screen display. Double click to close, or use F3.")
        Me.Command7.UseVisualStyleBackColor = False
        '
        'labtreatment
        '
        Me.labtreatment.BackColor = System.Drawing.SystemColors.Window
        Me.labtreatment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labtreatment.Cursor = System.Windows.Forms.Cursors.Default
        Me.labtreatment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labtreatment.Location = New System.Drawing.Point(181, 49)
        Me.labtreatment.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labtreatment.Name = "labtreatment"
        Me.labtreatment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labtreatment.Size = New System.Drawing.Size(171, 20)
        Me.labtreatment.TabIndex = 24
        Me.labtreatment.Text = "Treatment"
        Me.labtreatment.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labdiagnosis
        '
        Me.labdiagnosis.BackColor = System.Drawing.SystemColors.Window
        Me.labdiagnosis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labdiagnosis.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdiagnosis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdiagnosis.Location = New System.Drawing.Point(523, 30)
        Me.labdiagnosis.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labdiagnosis.Name = "labdiagnosis"
        Me.labdiagnosis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdiagnosis.Size = New System.Drawing.Size(171, 20)
        Me.labdiagnosis.TabIndex = 23
        Me.labdiagnosis.Text = "Diagnosis"
        Me.labdiagnosis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labpattern
        '
        Me.labpattern.BackColor = System.Drawing.SystemColors.Window
        Me.labpattern.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labpattern.Cursor = System.Windows.Forms.Cursors.Default
        Me.labpattern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labpattern.Location = New System.Drawing.Point(352, 30)
        Me.labpattern.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labpattern.Name = "labpattern"
        Me.labpattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labpattern.Size = New System.Drawing.Size(171, 20)
        Me.labpattern.TabIndex = 22
        Me.labpattern.Text = "Possible Presentations"
        Me.labpattern.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labtypical
        '
        Me.labtypical.BackColor = System.Drawing.SystemColors.Window
        Me.labtypical.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labtypical.Cursor = System.Windows.Forms.Cursors.Default
        Me.labtypical.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labtypical.Location = New System.Drawing.Point(181, 30)
        Me.labtypical.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labtypical.Name = "labtypical"
        Me.labtypical.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labtypical.Size = New System.Drawing.Size(171, 20)
        Me.labtypical.TabIndex = 21
        Me.labtypical.Text = "Typical Presentation"
        Me.labtypical.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labdescription
        '
        Me.labdescription.BackColor = System.Drawing.SystemColors.Window
        Me.labdescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labdescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdescription.Location = New System.Drawing.Point(11, 30)
        Me.labdescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labdescription.Name = "labdescription"
        Me.labdescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdescription.Size = New System.Drawing.Size(171, 20)
        Me.labdescription.TabIndex = 20
        Me.labdescription.Text = "Description"
        Me.labdescription.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Command5)
        Me.Frame3.Controls.Add(Me.images)
        Me.Frame3.Controls.Add(Me.Text1)
        Me.Frame3.Controls.Add(Me.Label26)
        Me.Frame3.Controls.Add(Me.labincidence)
        Me.Frame3.Controls.Add(Me.lablegal)
        Me.Frame3.Controls.Add(Me.Label28)
        Me.Frame3.Controls.Add(Me.labdifferential)
        Me.Frame3.Controls.Add(Me.labdrugs)
        Me.Frame3.Controls.Add(Me.labarticles)
        Me.Frame3.Controls.Add(Me.labsynonyms)
        Me.Frame3.Controls.Add(Me.labcauses)
        Me.Frame3.Controls.Add(Me.labtreatment)
        Me.Frame3.Controls.Add(Me.labdiagnosis)
        Me.Frame3.Controls.Add(Me.labpattern)
        Me.Frame3.Controls.Add(Me.labtypical)
        Me.Frame3.Controls.Add(Me.labdescription)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(18, 452)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(833, 228)
        Me.Frame3.TabIndex = 98
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Details"
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(597, 185)
        Me.Command5.Margin = New System.Windows.Forms.Padding(4)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(87, 31)
        Me.Command5.TabIndex = 40
        Me.Command5.Text = "Browse"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'images
        '
        Me.images.AcceptsReturn = True
        Me.images.BackColor = System.Drawing.SystemColors.Window
        Me.images.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.images.ForeColor = System.Drawing.SystemColors.WindowText
        Me.images.Location = New System.Drawing.Point(85, 187)
        Me.images.Margin = New System.Windows.Forms.Padding(4)
        Me.images.MaxLength = 0
        Me.images.Name = "images"
        Me.images.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.images.Size = New System.Drawing.Size(491, 22)
        Me.images.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.images, "You can associate images with an entry. Seperate more than 1 by a comma.")
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(11, 89)
        Me.Text1.Margin = New System.Windows.Forms.Padding(4)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(683, 92)
        Me.Text1.TabIndex = 25
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(704, 30)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(119, 21)
        Me.Label26.TabIndex = 105
        '
        'labincidence
        '
        Me.labincidence.BackColor = System.Drawing.SystemColors.Window
        Me.labincidence.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labincidence.Cursor = System.Windows.Forms.Cursors.Default
        Me.labincidence.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labincidence.Location = New System.Drawing.Point(523, 69)
        Me.labincidence.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labincidence.Name = "labincidence"
        Me.labincidence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labincidence.Size = New System.Drawing.Size(171, 20)
        Me.labincidence.TabIndex = 47
        Me.labincidence.Text = "Incidence/Prelevance"
        Me.labincidence.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lablegal
        '
        Me.lablegal.BackColor = System.Drawing.SystemColors.Window
        Me.lablegal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lablegal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lablegal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lablegal.Location = New System.Drawing.Point(352, 69)
        Me.lablegal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lablegal.Name = "lablegal"
        Me.lablegal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lablegal.Size = New System.Drawing.Size(171, 20)
        Me.lablegal.TabIndex = 37
        Me.lablegal.Text = "History/Risks"
        Me.lablegal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(21, 187)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(65, 21)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "Images"
        '
        'labdifferential
        '
        Me.labdifferential.BackColor = System.Drawing.SystemColors.Window
        Me.labdifferential.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labdifferential.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdifferential.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdifferential.Location = New System.Drawing.Point(523, 49)
        Me.labdifferential.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labdifferential.Name = "labdifferential"
        Me.labdifferential.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdifferential.Size = New System.Drawing.Size(171, 20)
        Me.labdifferential.TabIndex = 32
        Me.labdifferential.Text = "Differential Diagnosis"
        Me.labdifferential.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labdrugs
        '
        Me.labdrugs.BackColor = System.Drawing.SystemColors.Window
        Me.labdrugs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labdrugs.Cursor = System.Windows.Forms.Cursors.Default
        Me.labdrugs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labdrugs.Location = New System.Drawing.Point(181, 69)
        Me.labdrugs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labdrugs.Name = "labdrugs"
        Me.labdrugs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labdrugs.Size = New System.Drawing.Size(171, 20)
        Me.labdrugs.TabIndex = 31
        Me.labdrugs.Text = "Medications"
        Me.labdrugs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labarticles
        '
        Me.labarticles.BackColor = System.Drawing.SystemColors.Window
        Me.labarticles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labarticles.Cursor = System.Windows.Forms.Cursors.Default
        Me.labarticles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labarticles.Location = New System.Drawing.Point(352, 49)
        Me.labarticles.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labarticles.Name = "labarticles"
        Me.labarticles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labarticles.Size = New System.Drawing.Size(171, 20)
        Me.labarticles.TabIndex = 28
        Me.labarticles.Text = "Articles"
        Me.labarticles.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labsynonyms
        '
        Me.labsynonyms.BackColor = System.Drawing.SystemColors.Window
        Me.labsynonyms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labsynonyms.Cursor = System.Windows.Forms.Cursors.Default
        Me.labsynonyms.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labsynonyms.Location = New System.Drawing.Point(11, 49)
        Me.labsynonyms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labsynonyms.Name = "labsynonyms"
        Me.labsynonyms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labsynonyms.Size = New System.Drawing.Size(171, 20)
        Me.labsynonyms.TabIndex = 27
        Me.labsynonyms.Text = "Synonyms/Related"
        Me.labsynonyms.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labcauses
        '
        Me.labcauses.BackColor = System.Drawing.SystemColors.Window
        Me.labcauses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labcauses.Cursor = System.Windows.Forms.Cursors.Default
        Me.labcauses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labcauses.Location = New System.Drawing.Point(11, 69)
        Me.labcauses.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labcauses.Name = "labcauses"
        Me.labcauses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labcauses.Size = New System.Drawing.Size(171, 20)
        Me.labcauses.TabIndex = 26
        Me.labcauses.Text = "Causes/Associations"
        Me.labcauses.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'conclusivesymps
        '
        Me.conclusivesymps.AcceptsReturn = True
        Me.conclusivesymps.BackColor = System.Drawing.SystemColors.Window
        Me.conclusivesymps.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.conclusivesymps.ForeColor = System.Drawing.SystemColors.WindowText
        Me.conclusivesymps.Location = New System.Drawing.Point(11, 20)
        Me.conclusivesymps.Margin = New System.Windows.Forms.Padding(4)
        Me.conclusivesymps.MaxLength = 0
        Me.conclusivesymps.Name = "conclusivesymps"
        Me.conclusivesymps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.conclusivesymps.Size = New System.Drawing.Size(405, 22)
        Me.conclusivesymps.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.conclusivesymps, "a symptom/sign that indicates this condition is the diagnosis")
        '
        'subacuteonset
        '
        Me.subacuteonset.BackColor = System.Drawing.SystemColors.Control
        Me.subacuteonset.Cursor = System.Windows.Forms.Cursors.Default
        Me.subacuteonset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.subacuteonset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.subacuteonset.Location = New System.Drawing.Point(181, 364)
        Me.subacuteonset.Margin = New System.Windows.Forms.Padding(4)
        Me.subacuteonset.Name = "subacuteonset"
        Me.subacuteonset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.subacuteonset.Size = New System.Drawing.Size(87, 21)
        Me.subacuteonset.TabIndex = 74
        Me.subacuteonset.Text = "subacute"
        Me.ToolTip1.SetToolTip(Me.subacuteonset, "onset subacute")
        Me.subacuteonset.UseVisualStyleBackColor = False
        '
        'gradualonset
        '
        Me.gradualonset.BackColor = System.Drawing.SystemColors.Control
        Me.gradualonset.Cursor = System.Windows.Forms.Cursors.Default
        Me.gradualonset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gradualonset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gradualonset.Location = New System.Drawing.Point(363, 364)
        Me.gradualonset.Margin = New System.Windows.Forms.Padding(4)
        Me.gradualonset.Name = "gradualonset"
        Me.gradualonset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gradualonset.Size = New System.Drawing.Size(87, 21)
        Me.gradualonset.TabIndex = 73
        Me.gradualonset.Text = "gradual"
        Me.ToolTip1.SetToolTip(Me.gradualonset, "onset gradual")
        Me.gradualonset.UseVisualStyleBackColor = False
        '
        'insiduousonset
        '
        Me.insiduousonset.BackColor = System.Drawing.SystemColors.Control
        Me.insiduousonset.Cursor = System.Windows.Forms.Cursors.Default
        Me.insiduousonset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insiduousonset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.insiduousonset.Location = New System.Drawing.Point(277, 364)
        Me.insiduousonset.Margin = New System.Windows.Forms.Padding(4)
        Me.insiduousonset.Name = "insiduousonset"
        Me.insiduousonset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.insiduousonset.Size = New System.Drawing.Size(87, 21)
        Me.insiduousonset.TabIndex = 72
        Me.insiduousonset.Text = "insidious"
        Me.ToolTip1.SetToolTip(Me.insiduousonset, "onset insidious")
        Me.insiduousonset.UseVisualStyleBackColor = False
        '
        'acuteonset
        '
        Me.acuteonset.BackColor = System.Drawing.SystemColors.Control
        Me.acuteonset.Cursor = System.Windows.Forms.Cursors.Default
        Me.acuteonset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acuteonset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.acuteonset.Location = New System.Drawing.Point(107, 364)
        Me.acuteonset.Margin = New System.Windows.Forms.Padding(4)
        Me.acuteonset.Name = "acuteonset"
        Me.acuteonset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.acuteonset.Size = New System.Drawing.Size(76, 21)
        Me.acuteonset.TabIndex = 71
        Me.acuteonset.Text = "acute"
        Me.ToolTip1.SetToolTip(Me.acuteonset, "onset acute")
        Me.acuteonset.UseVisualStyleBackColor = False
        '
        'suddenonset
        '
        Me.suddenonset.BackColor = System.Drawing.SystemColors.Control
        Me.suddenonset.Cursor = System.Windows.Forms.Cursors.Default
        Me.suddenonset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.suddenonset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.suddenonset.Location = New System.Drawing.Point(21, 364)
        Me.suddenonset.Margin = New System.Windows.Forms.Padding(4)
        Me.suddenonset.Name = "suddenonset"
        Me.suddenonset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.suddenonset.Size = New System.Drawing.Size(76, 21)
        Me.suddenonset.TabIndex = 44
        Me.suddenonset.Text = "sudden"
        Me.ToolTip1.SetToolTip(Me.suddenonset, "onset sudden")
        Me.suddenonset.UseVisualStyleBackColor = False
        '
        'advanced
        '
        Me.advanced.AcceptsReturn = True
        Me.advanced.BackColor = System.Drawing.SystemColors.Window
        Me.advanced.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.advanced.ForeColor = System.Drawing.SystemColors.WindowText
        Me.advanced.Location = New System.Drawing.Point(137, 139)
        Me.advanced.Margin = New System.Windows.Forms.Padding(4)
        Me.advanced.MaxLength = 0
        Me.advanced.Name = "advanced"
        Me.advanced.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.advanced.Size = New System.Drawing.Size(299, 22)
        Me.advanced.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.advanced, "symptoms/signs in advanced cases")
        '
        'acute
        '
        Me.acute.AcceptsReturn = True
        Me.acute.BackColor = System.Drawing.SystemColors.Window
        Me.acute.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.acute.ForeColor = System.Drawing.SystemColors.WindowText
        Me.acute.Location = New System.Drawing.Point(139, 112)
        Me.acute.Margin = New System.Windows.Forms.Padding(4)
        Me.acute.MaxLength = 0
        Me.acute.Name = "acute"
        Me.acute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.acute.Size = New System.Drawing.Size(299, 22)
        Me.acute.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.acute, "symptoms/signs in acute cases")
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(21, 226)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(108, 21)
        Me.Label6.TabIndex = 94
        Me.Label6.Text = "Country/Group"
        Me.ToolTip1.SetToolTip(Me.Label6, "Countries/regions in which this is common or racial groups particularly affected.")
        '
        'conclusivesymps2
        '
        Me.conclusivesymps2.AcceptsReturn = True
        Me.conclusivesymps2.BackColor = System.Drawing.SystemColors.Window
        Me.conclusivesymps2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.conclusivesymps2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.conclusivesymps2.Location = New System.Drawing.Point(11, 49)
        Me.conclusivesymps2.Margin = New System.Windows.Forms.Padding(4)
        Me.conclusivesymps2.MaxLength = 0
        Me.conclusivesymps2.Name = "conclusivesymps2"
        Me.conclusivesymps2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.conclusivesymps2.Size = New System.Drawing.Size(405, 22)
        Me.conclusivesymps2.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.conclusivesymps2, "as above")
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(11, 20)
        Me.Text4.Margin = New System.Windows.Forms.Padding(4)
        Me.Text4.MaxLength = 0
        Me.Text4.Multiline = True
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text4.Size = New System.Drawing.Size(118, 40)
        Me.Text4.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.Text4, "reserved for any user information")
        '
        'countryarea
        '
        Me.countryarea.AcceptsReturn = True
        Me.countryarea.BackColor = System.Drawing.SystemColors.Window
        Me.countryarea.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.countryarea.ForeColor = System.Drawing.SystemColors.WindowText
        Me.countryarea.Location = New System.Drawing.Point(139, 226)
        Me.countryarea.Margin = New System.Windows.Forms.Padding(4)
        Me.countryarea.MaxLength = 0
        Me.countryarea.Name = "countryarea"
        Me.countryarea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.countryarea.Size = New System.Drawing.Size(299, 22)
        Me.countryarea.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.countryarea, "areas or groups to which this condition is specific")
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(19, 86)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 31)
        Me.Button5.TabIndex = 108
        Me.Button5.Text = "search"
        Me.ToolTip1.SetToolTip(Me.Button5, "Search either diseases or selection list, then select item, then click above to a" & _
                "dd to required field")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'searchtext
        '
        Me.searchtext.AcceptsReturn = True
        Me.searchtext.BackColor = System.Drawing.SystemColors.Window
        Me.searchtext.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.searchtext.ForeColor = System.Drawing.SystemColors.WindowText
        Me.searchtext.Location = New System.Drawing.Point(119, 89)
        Me.searchtext.Margin = New System.Windows.Forms.Padding(4)
        Me.searchtext.MaxLength = 0
        Me.searchtext.Name = "searchtext"
        Me.searchtext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.searchtext.Size = New System.Drawing.Size(271, 22)
        Me.searchtext.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.searchtext, "enter words separated by comma or space and click on search")
        '
        'strong
        '
        Me.strong.Location = New System.Drawing.Point(139, 81)
        Me.strong.Margin = New System.Windows.Forms.Padding(4)
        Me.strong.Name = "strong"
        Me.strong.Size = New System.Drawing.Size(299, 22)
        Me.strong.TabIndex = 114
        Me.ToolTip1.SetToolTip(Me.strong, "select one or more strong indicators from the typical symptoms/signs")
        '
        'category
        '
        Me.category.Location = New System.Drawing.Point(139, 197)
        Me.category.Margin = New System.Windows.Forms.Padding(4)
        Me.category.Name = "category"
        Me.category.Size = New System.Drawing.Size(299, 22)
        Me.category.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.category, "Choose category or more to which this condition belongs")
        '
        'requiredand
        '
        Me.requiredand.Location = New System.Drawing.Point(139, 49)
        Me.requiredand.Margin = New System.Windows.Forms.Padding(4)
        Me.requiredand.Name = "requiredand"
        Me.requiredand.Size = New System.Drawing.Size(299, 22)
        Me.requiredand.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.requiredand, "words or partial words, separated by a comma, to expect in inquiry else unlikely " & _
                "candidate")
        '
        'requiredor
        '
        Me.requiredor.Location = New System.Drawing.Point(139, 21)
        Me.requiredor.Margin = New System.Windows.Forms.Padding(4)
        Me.requiredor.Name = "requiredor"
        Me.requiredor.Size = New System.Drawing.Size(299, 22)
        Me.requiredor.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.requiredor, "partial word that must be present else this condition is not to be considered")
        '
        'adjustment
        '
        Me.adjustment.Location = New System.Drawing.Point(109, 258)
        Me.adjustment.Margin = New System.Windows.Forms.Padding(4)
        Me.adjustment.Name = "adjustment"
        Me.adjustment.Size = New System.Drawing.Size(66, 22)
        Me.adjustment.TabIndex = 117
        Me.ToolTip1.SetToolTip(Me.adjustment, "number betwee -1 and 1 by which the final short list P() will be adjusted for this" & _
                " disorder")
        '
        'unlikely
        '
        Me.unlikely.Location = New System.Drawing.Point(363, 260)
        Me.unlikely.Margin = New System.Windows.Forms.Padding(4)
        Me.unlikely.Name = "unlikely"
        Me.unlikely.Size = New System.Drawing.Size(72, 22)
        Me.unlikely.TabIndex = 120
        Me.ToolTip1.SetToolTip(Me.unlikely, "a symptom that if not present in the inquiry makes this condition unlikley")
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(17, 33)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(97, 31)
        Me.Label21.TabIndex = 104
        Me.Label21.Text = "Entry Name"
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command8.Enabled = False
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(725, 30)
        Me.Command8.Margin = New System.Windows.Forms.Padding(4)
        Me.Command8.Name = "Command8"
        Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command8.Size = New System.Drawing.Size(129, 31)
        Me.Command8.TabIndex = 101
        Me.Command8.Text = "Dsiplay Image(s)"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.ListBox1)
        Me.Frame2.Controls.Add(Me.unlikely)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.adjustment)
        Me.Frame2.Controls.Add(Me.PictureBox2)
        Me.Frame2.Controls.Add(Me.strong)
        Me.Frame2.Controls.Add(Me.complicationsa)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.PictureBox1)
        Me.Frame2.Controls.Add(Me.category)
        Me.Frame2.Controls.Add(Me.requiredor)
        Me.Frame2.Controls.Add(Me.requiredand)
        Me.Frame2.Controls.Add(Me.countryarea)
        Me.Frame2.Controls.Add(Me.Frame9)
        Me.Frame2.Controls.Add(Me.Frame8)
        Me.Frame2.Controls.Add(Me.subacuteonset)
        Me.Frame2.Controls.Add(Me.gradualonset)
        Me.Frame2.Controls.Add(Me.insiduousonset)
        Me.Frame2.Controls.Add(Me.acuteonset)
        Me.Frame2.Controls.Add(Me.suddenonset)
        Me.Frame2.Controls.Add(Me.advanced)
        Me.Frame2.Controls.Add(Me.acute)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(597, 59)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(656, 395)
        Me.Frame2.TabIndex = 97
        Me.Frame2.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(468, 30)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(151, 148)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 121
        Me.ListBox1.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(189, 262)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(159, 16)
        Me.Label14.TabIndex = 119
        Me.Label14.Text = "Unlikely in the absence of"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 259)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 16)
        Me.Label11.TabIndex = 118
        Me.Label11.Text = "Adjustment"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Image = My.Resources.Resources.arrowdown
        Me.PictureBox2.Location = New System.Drawing.Point(409, 84)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(27, 20)
        Me.PictureBox2.TabIndex = 115
        Me.PictureBox2.TabStop = False
        '
        'complicationsa
        '
        Me.complicationsa.Location = New System.Drawing.Point(137, 169)
        Me.complicationsa.Margin = New System.Windows.Forms.Padding(4)
        Me.complicationsa.Name = "complicationsa"
        Me.complicationsa.Size = New System.Drawing.Size(299, 22)
        Me.complicationsa.TabIndex = 113
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 175)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Complications"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.arrowdown
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(409, 199)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(27, 20)
        Me.PictureBox1.TabIndex = 110
        Me.PictureBox1.TabStop = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.Text4)
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(459, 286)
        Me.Frame9.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(188, 100)
        Me.Frame9.TabIndex = 82
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Comments/URL"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.conclusivesymps2)
        Me.Frame8.Controls.Add(Me.conclusivesymps)
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(11, 286)
        Me.Frame8.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(428, 80)
        Me.Frame8.TabIndex = 75
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Possibly Conclusive Presentation/Findings"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 201)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(87, 21)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "Category"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(36, 144)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(83, 21)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Advanced"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(57, 116)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(61, 21)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Acute"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(-5, 49)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(124, 21)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Expect in Inquiry"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 81)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(115, 21)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Key Indicators"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(4, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(115, 21)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Inquiry Refers to"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.Button9)
        Me.Frame4.Controls.Add(Me.Button8)
        Me.Frame4.Controls.Add(Me.Button7)
        Me.Frame4.Controls.Add(Me.Button6)
        Me.Frame4.Controls.Add(Me.Label20)
        Me.Frame4.Controls.Add(Me.Button5)
        Me.Frame4.Controls.Add(Me.Button3)
        Me.Frame4.Controls.Add(Me.Label27)
        Me.Frame4.Controls.Add(Me.Button2)
        Me.Frame4.Controls.Add(Me.Button1)
        Me.Frame4.Controls.Add(Me.List4)
        Me.Frame4.Controls.Add(Me.List3)
        Me.Frame4.Controls.Add(Me.searchtext)
        Me.Frame4.Controls.Add(Me.List2)
        Me.Frame4.Controls.Add(Me.List1)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(863, 462)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(479, 366)
        Me.Frame4.TabIndex = 99
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Disorders and Conditions"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button9.Location = New System.Drawing.Point(349, 149)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(123, 30)
        Me.Button9.TabIndex = 113
        Me.Button9.Text = "Selection List"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button8.Location = New System.Drawing.Point(285, 127)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(123, 30)
        Me.Button8.TabIndex = 112
        Me.Button8.Text = "Diseases"
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(144, 123)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(123, 30)
        Me.Button7.TabIndex = 111
        Me.Button7.Text = "Selection List"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(17, 123)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(123, 30)
        Me.Button6.TabIndex = 110
        Me.Button6.Text = "Diseases"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(15, 50)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(318, 30)
        Me.Label20.TabIndex = 109
        Me.Label20.Text = "(after search for symp/sign, select item from list, then click" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "an above button to plac" & _
            "e item in an appropriate field)"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(265, 20)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(91, 27)
        Me.Button3.TabIndex = 106
        Me.Button3.Text = "advanced"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(15, 25)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 16)
        Me.Label27.TabIndex = 105
        Me.Label27.Text = "add to"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(167, 20)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(91, 27)
        Me.Button2.TabIndex = 104
        Me.Button2.Text = "acute"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(68, 20)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 27)
        Me.Button1.TabIndex = 103
        Me.Button1.Text = "display"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'List4
        '
        Me.List4.BackColor = System.Drawing.SystemColors.Window
        Me.List4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List4.Cursor = System.Windows.Forms.Cursors.Default
        Me.List4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List4.IntegralHeight = False
        Me.List4.ItemHeight = 16
        Me.List4.Location = New System.Drawing.Point(256, 246)
        Me.List4.Margin = New System.Windows.Forms.Padding(4)
        Me.List4.Name = "List4"
        Me.List4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List4.Size = New System.Drawing.Size(118, 84)
        Me.List4.Sorted = True
        Me.List4.TabIndex = 102
        Me.List4.Visible = False
        '
        'List3
        '
        Me.List3.BackColor = System.Drawing.SystemColors.Window
        Me.List3.Cursor = System.Windows.Forms.Cursors.Default
        Me.List3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List3.IntegralHeight = False
        Me.List3.ItemHeight = 16
        Me.List3.Location = New System.Drawing.Point(119, 188)
        Me.List3.Margin = New System.Windows.Forms.Padding(4)
        Me.List3.Name = "List3"
        Me.List3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List3.Size = New System.Drawing.Size(139, 100)
        Me.List3.Sorted = True
        Me.List3.TabIndex = 100
        Me.List3.Visible = False
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.SystemColors.Window
        Me.List2.Cursor = System.Windows.Forms.Cursors.Default
        Me.List2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List2.IntegralHeight = False
        Me.List2.ItemHeight = 16
        Me.List2.Location = New System.Drawing.Point(11, 207)
        Me.List2.Margin = New System.Windows.Forms.Padding(4)
        Me.List2.Name = "List2"
        Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List2.Size = New System.Drawing.Size(160, 146)
        Me.List2.Sorted = True
        Me.List2.TabIndex = 38
        Me.List2.Visible = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = False
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(12, 164)
        Me.List1.Margin = New System.Windows.Forms.Padding(4)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(445, 75)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 36
        '
        'entryname
        '
        Me.entryname.AcceptsReturn = True
        Me.entryname.BackColor = System.Drawing.SystemColors.Window
        Me.entryname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.entryname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.entryname.Location = New System.Drawing.Point(120, 30)
        Me.entryname.Margin = New System.Windows.Forms.Padding(4)
        Me.entryname.MaxLength = 0
        Me.entryname.Name = "entryname"
        Me.entryname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.entryname.Size = New System.Drawing.Size(455, 22)
        Me.entryname.TabIndex = 105
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.Location = New System.Drawing.Point(1276, 178)
        Me.Text3.Margin = New System.Windows.Forms.Padding(4)
        Me.Text3.Multiline = True
        Me.Text3.Name = "Text3"
        Me.Text3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text3.Size = New System.Drawing.Size(224, 136)
        Me.Text3.TabIndex = 107
        Me.Text3.Visible = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(932, 20)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(75, 40)
        Me.Picture1.TabIndex = 102
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'DiseaseEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1521, 821)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.entryname)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "DiseaseEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EVVINIA-Doctor Medical Condition"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
