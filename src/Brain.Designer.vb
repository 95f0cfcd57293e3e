<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Brain
    Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Brain))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.InquiryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnfind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnfindmark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnfindnext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExitNoSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnundo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnNewEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnpres = New System.Windows.Forms.ToolStripMenuItem()
        Me.List8 = New System.Windows.Forms.ListBox()
        Me.List5 = New System.Windows.Forms.ListBox()
        Me.searchlabel = New System.Windows.Forms.Label()
        Me.List6 = New System.Windows.Forms.ListBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.leftarrowmain = New System.Windows.Forms.PictureBox()
        Me.rightarrowmain = New System.Windows.Forms.PictureBox()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.List4 = New System.Windows.Forms.ListBox()
        Me.List7 = New System.Windows.Forms.ListBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.search = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.images = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.summaryfield = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Picture4 = New System.Windows.Forms.PictureBox()
        Me.labfield1 = New System.Windows.Forms.Label()
        Me.labfield2 = New System.Windows.Forms.Label()
        Me.labfield3 = New System.Windows.Forms.Label()
        Me.labfield4 = New System.Windows.Forms.Label()
        Me.labfield6 = New System.Windows.Forms.Label()
        Me.labfield5 = New System.Windows.Forms.Label()
        Me.labfield7 = New System.Windows.Forms.Label()
        Me.labfield8 = New System.Windows.Forms.Label()
        Me.labelimage = New System.Windows.Forms.Label()
        Me.entryname = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button5active = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4active = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3active = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2active = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1active = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MainMenu1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.leftarrowmain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rightarrowmain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.mnEdit, Me.mnHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1523, 28)
        Me.MainMenu1.TabIndex = 85
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBack, Me.InquiryToolStripMenuItem, Me.mnfind, Me.mnfindmark, Me.mnfindnext, Me.mnExitNoSave})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(69, 24)
        Me.mnProject.Text = "Project"
        '
        'mnBack
        '
        Me.mnBack.Name = "mnBack"
        Me.mnBack.Size = New System.Drawing.Size(429, 26)
        Me.mnBack.Text = "<--- back with save (F3)"
        '
        'InquiryToolStripMenuItem
        '
        Me.InquiryToolStripMenuItem.Name = "InquiryToolStripMenuItem"
        Me.InquiryToolStripMenuItem.Size = New System.Drawing.Size(429, 26)
        Me.InquiryToolStripMenuItem.Text = "Inquiry (search for a reference to)"
        '
        'mnfind
        '
        Me.mnfind.Name = "mnfind"
        Me.mnfind.Size = New System.Drawing.Size(429, 26)
        Me.mnfind.Text = "Find and List (look at all of entry, if found list entry)"
        '
        'mnfindmark
        '
        Me.mnfindmark.Name = "mnfindmark"
        Me.mnfindmark.Size = New System.Drawing.Size(429, 26)
        Me.mnfindmark.Text = "Find and Mark Word/s (in the display area)"
        '
        'mnfindnext
        '
        Me.mnfindnext.Name = "mnfindnext"
        Me.mnfindnext.Size = New System.Drawing.Size(429, 26)
        Me.mnfindnext.Text = "Find Next (F5)"
        '
        'mnExitNoSave
        '
        Me.mnExitNoSave.Name = "mnExitNoSave"
        Me.mnExitNoSave.Size = New System.Drawing.Size(429, 26)
        Me.mnExitNoSave.Text = "Exit (without saving)"
        '
        'mnEdit
        '
        Me.mnEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnundo, Me.mnCut, Me.mnCopy, Me.mnPaste, Me.mnNewEntry, Me.mnAdd, Me.mnUpdate, Me.mnRemove})
        Me.mnEdit.Name = "mnEdit"
        Me.mnEdit.Size = New System.Drawing.Size(49, 24)
        Me.mnEdit.Text = "Edit"
        '
        'mnundo
        '
        Me.mnundo.Name = "mnundo"
        Me.mnundo.Size = New System.Drawing.Size(631, 26)
        Me.mnundo.Text = "Undo (F2) (restore information in main area)"
        '
        'mnCut
        '
        Me.mnCut.Name = "mnCut"
        Me.mnCut.Size = New System.Drawing.Size(631, 26)
        Me.mnCut.Text = "Cut"
        '
        'mnCopy
        '
        Me.mnCopy.Name = "mnCopy"
        Me.mnCopy.Size = New System.Drawing.Size(631, 26)
        Me.mnCopy.Text = "Copy"
        '
        'mnPaste
        '
        Me.mnPaste.Name = "mnPaste"
        Me.mnPaste.Size = New System.Drawing.Size(631, 26)
        Me.mnPaste.Text = "Paste"
        '
        'mnNewEntry
        '
        Me.mnNewEntry.Name = "mnNewEntry"
        Me.mnNewEntry.Size = New System.Drawing.Size(631, 26)
        Me.mnNewEntry.Text = "New Entry"
        '
        'mnAdd
        '
        Me.mnAdd.Name = "mnAdd"
        Me.mnAdd.Size = New System.Drawing.Size(631, 26)
        Me.mnAdd.Text = "Add entry"
        '
        'mnUpdate
        '
        Me.mnUpdate.Name = "mnUpdate"
        Me.mnUpdate.Size = New System.Drawing.Size(631, 26)
        Me.mnUpdate.Text = "Update entry (if name  changed, when done all, exit and enter this function again)"
        '
        'mnRemove
        '
        Me.mnRemove.Name = "mnRemove"
        Me.mnRemove.Size = New System.Drawing.Size(631, 26)
        Me.mnRemove.Text = "Remove entry"
        '
        'mnHelp
        '
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnpres})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(55, 24)
        Me.mnHelp.Text = "Help"
        '
        'mnpres
        '
        Me.mnpres.Name = "mnpres"
        Me.mnpres.Size = New System.Drawing.Size(153, 26)
        Me.mnpres.Text = "Overview"
        '
        'List8
        '
        Me.List8.BackColor = System.Drawing.SystemColors.Window
        Me.List8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List8.Cursor = System.Windows.Forms.Cursors.Default
        Me.List8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List8.IntegralHeight = False
        Me.List8.ItemHeight = 16
        Me.List8.Location = New System.Drawing.Point(11, 758)
        Me.List8.Margin = New System.Windows.Forms.Padding(4)
        Me.List8.Name = "List8"
        Me.List8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List8.Size = New System.Drawing.Size(171, 54)
        Me.List8.Sorted = True
        Me.List8.TabIndex = 62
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
        Me.List5.Location = New System.Drawing.Point(11, 502)
        Me.List5.Margin = New System.Windows.Forms.Padding(4)
        Me.List5.Name = "List5"
        Me.List5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List5.Size = New System.Drawing.Size(289, 87)
        Me.List5.Sorted = True
        Me.List5.TabIndex = 45
        Me.List5.Visible = False
        '
        'searchlabel
        '
        Me.searchlabel.BackColor = System.Drawing.SystemColors.Control
        Me.searchlabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.searchlabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.searchlabel.Location = New System.Drawing.Point(12, 52)
        Me.searchlabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.searchlabel.Name = "searchlabel"
        Me.searchlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.searchlabel.Size = New System.Drawing.Size(91, 21)
        Me.searchlabel.TabIndex = 58
        Me.searchlabel.Text = "Search"
        '
        'List6
        '
        Me.List6.BackColor = System.Drawing.SystemColors.Window
        Me.List6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List6.Cursor = System.Windows.Forms.Cursors.Default
        Me.List6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List6.IntegralHeight = False
        Me.List6.ItemHeight = 16
        Me.List6.Location = New System.Drawing.Point(11, 591)
        Me.List6.Margin = New System.Windows.Forms.Padding(4)
        Me.List6.Name = "List6"
        Me.List6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List6.Size = New System.Drawing.Size(278, 48)
        Me.List6.Sorted = True
        Me.List6.TabIndex = 44
        Me.List6.Visible = False
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(16, 90)
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(933, 294)
        Me.Picture1.TabIndex = 86
        Me.Picture1.TabStop = False
        '
        'leftarrowmain
        '
        Me.leftarrowmain.BackColor = System.Drawing.SystemColors.Window
        Me.leftarrowmain.Cursor = System.Windows.Forms.Cursors.Default
        Me.leftarrowmain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.leftarrowmain.Image = CType(resources.GetObject("leftarrowmain.Image"), System.Drawing.Image)
        Me.leftarrowmain.Location = New System.Drawing.Point(1187, 42)
        Me.leftarrowmain.Margin = New System.Windows.Forms.Padding(4)
        Me.leftarrowmain.Name = "leftarrowmain"
        Me.leftarrowmain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.leftarrowmain.Size = New System.Drawing.Size(44, 41)
        Me.leftarrowmain.TabIndex = 81
        Me.leftarrowmain.TabStop = False
        Me.leftarrowmain.Visible = False
        '
        'rightarrowmain
        '
        Me.rightarrowmain.BackColor = System.Drawing.SystemColors.ControlLight
        Me.rightarrowmain.Cursor = System.Windows.Forms.Cursors.Default
        Me.rightarrowmain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rightarrowmain.Image = CType(resources.GetObject("rightarrowmain.Image"), System.Drawing.Image)
        Me.rightarrowmain.Location = New System.Drawing.Point(1239, 42)
        Me.rightarrowmain.Margin = New System.Windows.Forms.Padding(4)
        Me.rightarrowmain.Name = "rightarrowmain"
        Me.rightarrowmain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rightarrowmain.Size = New System.Drawing.Size(44, 41)
        Me.rightarrowmain.TabIndex = 82
        Me.rightarrowmain.TabStop = False
        Me.rightarrowmain.Visible = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(957, 52)
        Me.Command6.Margin = New System.Windows.Forms.Padding(4)
        Me.Command6.Name = "Command6"
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(183, 31)
        Me.Command6.TabIndex = 84
        Me.Command6.Text = "show only image"
        Me.Command6.UseVisualStyleBackColor = False
        Me.Command6.Visible = False
        '
        'List4
        '
        Me.List4.BackColor = System.Drawing.SystemColors.Window
        Me.List4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List4.Cursor = System.Windows.Forms.Cursors.Default
        Me.List4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List4.IntegralHeight = False
        Me.List4.ItemHeight = 16
        Me.List4.Location = New System.Drawing.Point(15, 400)
        Me.List4.Margin = New System.Windows.Forms.Padding(4)
        Me.List4.Name = "List4"
        Me.List4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List4.Size = New System.Drawing.Size(289, 84)
        Me.List4.Sorted = True
        Me.List4.TabIndex = 61
        Me.List4.Visible = False
        '
        'List7
        '
        Me.List7.BackColor = System.Drawing.SystemColors.Window
        Me.List7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List7.Cursor = System.Windows.Forms.Cursors.Default
        Me.List7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List7.IntegralHeight = False
        Me.List7.ItemHeight = 16
        Me.List7.Location = New System.Drawing.Point(11, 699)
        Me.List7.Margin = New System.Windows.Forms.Padding(4)
        Me.List7.Name = "List7"
        Me.List7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List7.Size = New System.Drawing.Size(193, 48)
        Me.List7.Sorted = True
        Me.List7.TabIndex = 60
        Me.List7.Visible = False
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.SystemColors.Window
        Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List2.Cursor = System.Windows.Forms.Cursors.Default
        Me.List2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List2.IntegralHeight = False
        Me.List2.ItemHeight = 16
        Me.List2.Location = New System.Drawing.Point(11, 650)
        Me.List2.Margin = New System.Windows.Forms.Padding(4)
        Me.List2.Name = "List2"
        Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List2.Size = New System.Drawing.Size(235, 45)
        Me.List2.Sorted = True
        Me.List2.TabIndex = 59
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
        Me.List1.Location = New System.Drawing.Point(15, 114)
        Me.List1.Margin = New System.Windows.Forms.Padding(4)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(466, 247)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 48
        '
        'search
        '
        Me.search.AcceptsReturn = True
        Me.search.BackColor = System.Drawing.SystemColors.Window
        Me.search.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.search.ForeColor = System.Drawing.SystemColors.WindowText
        Me.search.Location = New System.Drawing.Point(104, 48)
        Me.search.Margin = New System.Windows.Forms.Padding(4)
        Me.search.MaxLength = 0
        Me.search.Name = "search"
        Me.search.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.search.Size = New System.Drawing.Size(195, 22)
        Me.search.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.search, "Narrows down the list below (need minimum 3 chars or blank to refresh)")
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(11, 66)
        Me.Text1.Margin = New System.Windows.Forms.Padding(4)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(694, 76)
        Me.Text1.TabIndex = 4
        '
        'images
        '
        Me.images.AcceptsReturn = True
        Me.images.BackColor = System.Drawing.SystemColors.Window
        Me.images.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.images.ForeColor = System.Drawing.SystemColors.WindowText
        Me.images.Location = New System.Drawing.Point(83, 190)
        Me.images.Margin = New System.Windows.Forms.Padding(4)
        Me.images.MaxLength = 0
        Me.images.Name = "images"
        Me.images.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.images.Size = New System.Drawing.Size(491, 22)
        Me.images.TabIndex = 3
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(583, 187)
        Me.Command1.Margin = New System.Windows.Forms.Padding(4)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(87, 31)
        Me.Command1.TabIndex = 2
        Me.Command1.Text = "Browse"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.summaryfield)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Picture4)
        Me.Frame1.Controls.Add(Me.Text1)
        Me.Frame1.Controls.Add(Me.images)
        Me.Frame1.Controls.Add(Me.Command1)
        Me.Frame1.Controls.Add(Me.labfield1)
        Me.Frame1.Controls.Add(Me.labfield2)
        Me.Frame1.Controls.Add(Me.labfield3)
        Me.Frame1.Controls.Add(Me.labfield4)
        Me.Frame1.Controls.Add(Me.labfield6)
        Me.Frame1.Controls.Add(Me.labfield5)
        Me.Frame1.Controls.Add(Me.labfield7)
        Me.Frame1.Controls.Add(Me.labfield8)
        Me.Frame1.Controls.Add(Me.labelimage)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 402)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(844, 238)
        Me.Frame1.TabIndex = 79
        Me.Frame1.TabStop = False
        '
        'summaryfield
        '
        Me.summaryfield.Location = New System.Drawing.Point(83, 155)
        Me.summaryfield.Margin = New System.Windows.Forms.Padding(4)
        Me.summaryfield.Name = "summaryfield"
        Me.summaryfield.Size = New System.Drawing.Size(588, 22)
        Me.summaryfield.TabIndex = 16
        Me.summaryfield.Text = "type= ; subtype = ; location = ; size= ; misdiagnosed as = ; additionainfo = ;"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 155)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Summary"
        '
        'Picture4
        '
        Me.Picture4.Location = New System.Drawing.Point(708, 43)
        Me.Picture4.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.Size = New System.Drawing.Size(88, 26)
        Me.Picture4.TabIndex = 14
        Me.Picture4.TabStop = False
        Me.Picture4.Visible = False
        '
        'labfield1
        '
        Me.labfield1.BackColor = System.Drawing.SystemColors.Window
        Me.labfield1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labfield1.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfield1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfield1.Location = New System.Drawing.Point(11, 27)
        Me.labfield1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labfield1.Name = "labfield1"
        Me.labfield1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfield1.Size = New System.Drawing.Size(171, 20)
        Me.labfield1.TabIndex = 13
        Me.labfield1.Text = "Description"
        Me.labfield1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labfield2
        '
        Me.labfield2.BackColor = System.Drawing.SystemColors.Window
        Me.labfield2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labfield2.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfield2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfield2.Location = New System.Drawing.Point(181, 27)
        Me.labfield2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labfield2.Name = "labfield2"
        Me.labfield2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfield2.Size = New System.Drawing.Size(171, 20)
        Me.labfield2.TabIndex = 12
        Me.labfield2.Text = "Anatomy/Function"
        Me.labfield2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labfield3
        '
        Me.labfield3.BackColor = System.Drawing.SystemColors.Window
        Me.labfield3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labfield3.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfield3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfield3.Location = New System.Drawing.Point(352, 27)
        Me.labfield3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labfield3.Name = "labfield3"
        Me.labfield3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfield3.Size = New System.Drawing.Size(171, 20)
        Me.labfield3.TabIndex = 11
        Me.labfield3.Text = "Detailed Summary"
        Me.labfield3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labfield4
        '
        Me.labfield4.BackColor = System.Drawing.SystemColors.Window
        Me.labfield4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labfield4.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfield4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfield4.Location = New System.Drawing.Point(523, 27)
        Me.labfield4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labfield4.Name = "labfield4"
        Me.labfield4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfield4.Size = New System.Drawing.Size(171, 20)
        Me.labfield4.TabIndex = 10
        Me.labfield4.Text = "Associations"
        Me.labfield4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labfield6
        '
        Me.labfield6.BackColor = System.Drawing.SystemColors.Window
        Me.labfield6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labfield6.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfield6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfield6.Location = New System.Drawing.Point(181, 47)
        Me.labfield6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labfield6.Name = "labfield6"
        Me.labfield6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfield6.Size = New System.Drawing.Size(171, 20)
        Me.labfield6.TabIndex = 9
        Me.labfield6.Text = "Symptoms/Signs"
        Me.labfield6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labfield5
        '
        Me.labfield5.BackColor = System.Drawing.SystemColors.Window
        Me.labfield5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labfield5.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfield5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfield5.Location = New System.Drawing.Point(11, 47)
        Me.labfield5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labfield5.Name = "labfield5"
        Me.labfield5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfield5.Size = New System.Drawing.Size(171, 20)
        Me.labfield5.TabIndex = 8
        Me.labfield5.Text = "Tests"
        Me.labfield5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labfield7
        '
        Me.labfield7.BackColor = System.Drawing.SystemColors.Window
        Me.labfield7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labfield7.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfield7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfield7.Location = New System.Drawing.Point(352, 47)
        Me.labfield7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labfield7.Name = "labfield7"
        Me.labfield7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfield7.Size = New System.Drawing.Size(171, 20)
        Me.labfield7.TabIndex = 7
        Me.labfield7.Text = "References"
        Me.labfield7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labfield8
        '
        Me.labfield8.BackColor = System.Drawing.SystemColors.Window
        Me.labfield8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labfield8.Cursor = System.Windows.Forms.Cursors.Default
        Me.labfield8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.labfield8.Location = New System.Drawing.Point(523, 47)
        Me.labfield8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labfield8.Name = "labfield8"
        Me.labfield8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labfield8.Size = New System.Drawing.Size(171, 20)
        Me.labfield8.TabIndex = 6
        Me.labfield8.Text = "Area/Type/or Psyche"
        Me.labfield8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labelimage
        '
        Me.labelimage.BackColor = System.Drawing.SystemColors.Control
        Me.labelimage.Cursor = System.Windows.Forms.Cursors.Default
        Me.labelimage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labelimage.Location = New System.Drawing.Point(11, 190)
        Me.labelimage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelimage.Name = "labelimage"
        Me.labelimage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelimage.Size = New System.Drawing.Size(65, 21)
        Me.labelimage.TabIndex = 5
        Me.labelimage.Text = "Images"
        '
        'entryname
        '
        Me.entryname.AcceptsReturn = True
        Me.entryname.BackColor = System.Drawing.SystemColors.Window
        Me.entryname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.entryname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.entryname.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.entryname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.entryname.Location = New System.Drawing.Point(16, 49)
        Me.entryname.Margin = New System.Windows.Forms.Padding(4)
        Me.entryname.MaxLength = 0
        Me.entryname.Name = "entryname"
        Me.entryname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.entryname.Size = New System.Drawing.Size(933, 32)
        Me.entryname.TabIndex = 80
        Me.entryname.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Button5active)
        Me.Frame2.Controls.Add(Me.Button5)
        Me.Frame2.Controls.Add(Me.Button4active)
        Me.Frame2.Controls.Add(Me.Button4)
        Me.Frame2.Controls.Add(Me.Button3active)
        Me.Frame2.Controls.Add(Me.Button3)
        Me.Frame2.Controls.Add(Me.Button2active)
        Me.Frame2.Controls.Add(Me.Button2)
        Me.Frame2.Controls.Add(Me.Button1active)
        Me.Frame2.Controls.Add(Me.Button1)
        Me.Frame2.Controls.Add(Me.List8)
        Me.Frame2.Controls.Add(Me.List4)
        Me.Frame2.Controls.Add(Me.List7)
        Me.Frame2.Controls.Add(Me.List2)
        Me.Frame2.Controls.Add(Me.List1)
        Me.Frame2.Controls.Add(Me.search)
        Me.Frame2.Controls.Add(Me.List5)
        Me.Frame2.Controls.Add(Me.List6)
        Me.Frame2.Controls.Add(Me.searchlabel)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(957, 90)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(503, 828)
        Me.Frame2.TabIndex = 83
        Me.Frame2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(401, 16)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Selecting item from some lists will place item in an appropriate field"
        '
        'Button5active
        '
        Me.Button5active.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button5active.Location = New System.Drawing.Point(349, 583)
        Me.Button5active.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5active.Name = "Button5active"
        Me.Button5active.Size = New System.Drawing.Size(112, 31)
        Me.Button5active.TabIndex = 72
        Me.Button5active.Text = "Area/Psyche"
        Me.Button5active.UseVisualStyleBackColor = False
        Me.Button5active.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(361, 80)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(112, 31)
        Me.Button5.TabIndex = 71
        Me.Button5.Text = "Area/Psyche"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4active
        '
        Me.Button4active.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button4active.Location = New System.Drawing.Point(377, 538)
        Me.Button4active.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4active.Name = "Button4active"
        Me.Button4active.Size = New System.Drawing.Size(88, 31)
        Me.Button4active.TabIndex = 70
        Me.Button4active.Text = "Entries"
        Me.Button4active.UseVisualStyleBackColor = False
        Me.Button4active.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(275, 80)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 31)
        Me.Button4.TabIndex = 69
        Me.Button4.Text = "Entries"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3active
        '
        Me.Button3active.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button3active.Location = New System.Drawing.Point(379, 486)
        Me.Button3active.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3active.Name = "Button3active"
        Me.Button3active.Size = New System.Drawing.Size(88, 31)
        Me.Button3active.TabIndex = 68
        Me.Button3active.Text = "High level"
        Me.Button3active.UseVisualStyleBackColor = False
        Me.Button3active.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(188, 80)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 31)
        Me.Button3.TabIndex = 67
        Me.Button3.Text = "High level"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2active
        '
        Me.Button2active.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button2active.Location = New System.Drawing.Point(376, 438)
        Me.Button2active.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2active.Name = "Button2active"
        Me.Button2active.Size = New System.Drawing.Size(88, 31)
        Me.Button2active.TabIndex = 66
        Me.Button2active.Text = "Standard"
        Me.Button2active.UseVisualStyleBackColor = False
        Me.Button2active.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(101, 80)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 31)
        Me.Button2.TabIndex = 65
        Me.Button2.Text = "Standard"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1active
        '
        Me.Button1active.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1active.Location = New System.Drawing.Point(376, 400)
        Me.Button1active.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1active.Name = "Button1active"
        Me.Button1active.Size = New System.Drawing.Size(91, 31)
        Me.Button1active.TabIndex = 64
        Me.Button1active.Text = "Local"
        Me.Button1active.UseVisualStyleBackColor = False
        Me.Button1active.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(15, 80)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 31)
        Me.Button1.TabIndex = 63
        Me.Button1.Text = "Local"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Brain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1523, 960)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.leftarrowmain)
        Me.Controls.Add(Me.rightarrowmain)
        Me.Controls.Add(Me.Command6)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.entryname)
        Me.Controls.Add(Me.Frame2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Brain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brain/Mental Concerns (Add/Update/Inquiry)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.leftarrowmain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rightarrowmain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As MenuStrip
	Public WithEvents mnProject As ToolStripMenuItem
	Public WithEvents mnBack As ToolStripMenuItem
	Public WithEvents mnfind As ToolStripMenuItem
	Public WithEvents mnfindmark As ToolStripMenuItem
	Public WithEvents mnfindnext As ToolStripMenuItem
	Public WithEvents mnExitNoSave As ToolStripMenuItem
	Public WithEvents mnEdit As ToolStripMenuItem
	Public WithEvents mnundo As ToolStripMenuItem
	Public WithEvents mnCut As ToolStripMenuItem
	Public WithEvents mnCopy As ToolStripMenuItem
	Public WithEvents mnPaste As ToolStripMenuItem
	Public WithEvents mnNewEntry As ToolStripMenuItem
	Public WithEvents mnAdd As ToolStripMenuItem
	Public WithEvents mnUpdate As ToolStripMenuItem
	Public WithEvents mnRemove As ToolStripMenuItem
	Public WithEvents mnHelp As ToolStripMenuItem
	Public WithEvents mnpres As ToolStripMenuItem
    Public WithEvents List8 As ListBox
    Public WithEvents List5 As ListBox
    Public WithEvents searchlabel As Label
    Public WithEvents List6 As ListBox
    Friend WithEvents Picture1 As PictureBox
    Public WithEvents leftarrowmain As PictureBox
    Public WithEvents rightarrowmain As PictureBox
    Public WithEvents Command6 As Button
    Public WithEvents Frame1 As GroupBox
    Friend WithEvents Picture4 As PictureBox
    Public WithEvents Text1 As TextBox
	Public WithEvents images As TextBox
	Public WithEvents Command1 As Button
	Public WithEvents labfield1 As Label
	Public WithEvents labfield2 As Label
	Public WithEvents labfield3 As Label
	Public WithEvents labfield4 As Label
	Public WithEvents labfield6 As Label
	Public WithEvents labfield5 As Label
	Public WithEvents labfield7 As Label
	Public WithEvents labfield8 As Label
	Public WithEvents labelimage As Label
    Public WithEvents entryname As TextBox
    Public WithEvents Frame2 As GroupBox
    Public WithEvents List4 As ListBox
    Public WithEvents List7 As ListBox
    Public WithEvents List2 As ListBox
    Public WithEvents List1 As ListBox
    Public WithEvents search As TextBox
    Public WithEvents ToolTip1 As ToolTip
    Friend WithEvents Button1 As Button
    Friend WithEvents Button1active As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2active As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3active As Button
    Friend WithEvents Button4active As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button5active As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents summaryfield As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents InquiryToolStripMenuItem As ToolStripMenuItem
End Class
