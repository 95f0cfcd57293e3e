<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class IRCview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IRCview))
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.inquiryelements = New System.Windows.Forms.Label()
        Me.mnOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Combo15 = New System.Windows.Forms.ComboBox()
        Me.Combo14 = New System.Windows.Forms.ComboBox()
        Me.Combo13 = New System.Windows.Forms.ComboBox()
        Me.Combo12 = New System.Windows.Forms.ComboBox()
        Me.Combo11 = New System.Windows.Forms.ComboBox()
        Me.Combo10 = New System.Windows.Forms.ComboBox()
        Me.Combo9 = New System.Windows.Forms.ComboBox()
        Me.Combo8 = New System.Windows.Forms.ComboBox()
        Me.Combo7 = New System.Windows.Forms.ComboBox()
        Me.Combo6 = New System.Windows.Forms.ComboBox()
        Me.Combo5 = New System.Windows.Forms.ComboBox()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.ircprob15 = New System.Windows.Forms.Label()
        Me.ircprob14 = New System.Windows.Forms.Label()
        Me.ircprob13 = New System.Windows.Forms.Label()
        Me.ircmatches15 = New System.Windows.Forms.Label()
        Me.ircmatches14 = New System.Windows.Forms.Label()
        Me.ircmatches13 = New System.Windows.Forms.Label()
        Me.ircname15 = New System.Windows.Forms.Label()
        Me.ircname14 = New System.Windows.Forms.Label()
        Me.ircname13 = New System.Windows.Forms.Label()
        Me.ircprob12 = New System.Windows.Forms.Label()
        Me.ircprob11 = New System.Windows.Forms.Label()
        Me.ircmatches12 = New System.Windows.Forms.Label()
        Me.ircmatches11 = New System.Windows.Forms.Label()
        Me.ircname12 = New System.Windows.Forms.Label()
        Me.ircname11 = New System.Windows.Forms.Label()
        Me.ircprob10 = New System.Windows.Forms.Label()
        Me.ircmatches10 = New System.Windows.Forms.Label()
        Me.ircname10 = New System.Windows.Forms.Label()
        Me.ircprob9 = New System.Windows.Forms.Label()
        Me.ircmatches9 = New System.Windows.Forms.Label()
        Me.ircname9 = New System.Windows.Forms.Label()
        Me.ircprob8 = New System.Windows.Forms.Label()
        Me.ircprob7 = New System.Windows.Forms.Label()
        Me.ircmatches8 = New System.Windows.Forms.Label()
        Me.ircmatches7 = New System.Windows.Forms.Label()
        Me.ircname8 = New System.Windows.Forms.Label()
        Me.ircname7 = New System.Windows.Forms.Label()
        Me.ircprob6 = New System.Windows.Forms.Label()
        Me.ircmatches6 = New System.Windows.Forms.Label()
        Me.ircname6 = New System.Windows.Forms.Label()
        Me.ircprob5 = New System.Windows.Forms.Label()
        Me.ircmatches5 = New System.Windows.Forms.Label()
        Me.ircname5 = New System.Windows.Forms.Label()
        Me.ircprob4 = New System.Windows.Forms.Label()
        Me.ircmatches4 = New System.Windows.Forms.Label()
        Me.ircname4 = New System.Windows.Forms.Label()
        Me.ircprob3 = New System.Windows.Forms.Label()
        Me.ircmatches3 = New System.Windows.Forms.Label()
        Me.ircname3 = New System.Windows.Forms.Label()
        Me.ircprob2 = New System.Windows.Forms.Label()
        Me.ircmatches2 = New System.Windows.Forms.Label()
        Me.ircname2 = New System.Windows.Forms.Label()
        Me.ircprob1 = New System.Windows.Forms.Label()
        Me.ircmatches1 = New System.Windows.Forms.Label()
        Me.ircname1 = New System.Windows.Forms.Label()
        Me.inquiry = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = False
        Me.List1.Location = New System.Drawing.Point(720, 213)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(202, 407)
        Me.List1.TabIndex = 81
        '
        'inquiryelements
        '
        Me.inquiryelements.BackColor = System.Drawing.SystemColors.Control
        Me.inquiryelements.Cursor = System.Windows.Forms.Cursors.Default
        Me.inquiryelements.ForeColor = System.Drawing.SystemColors.ControlText
        Me.inquiryelements.Location = New System.Drawing.Point(127, 135)
        Me.inquiryelements.Name = "inquiryelements"
        Me.inquiryelements.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inquiryelements.Size = New System.Drawing.Size(97, 17)
        Me.inquiryelements.TabIndex = 78
        '
        'mnOverview
        '
        Me.mnOverview.Name = "mnOverview"
        Me.mnOverview.Size = New System.Drawing.Size(123, 22)
        Me.mnOverview.Text = "Overview"
        '
        'mnHelp
        '
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnOverview})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnHelp.Text = "Help"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.mnHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(994, 24)
        Me.MainMenu1.TabIndex = 83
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
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 629)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(697, 33)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Selecting a particular symptom/sign from the scroll down box will list names of c" &
    "onditions in that IRC universe that contain that symptom. Click on disease name " &
    "for full details."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Inquiry elements"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 17)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Inquiry"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Combo15)
        Me.Frame1.Controls.Add(Me.Combo14)
        Me.Frame1.Controls.Add(Me.Combo13)
        Me.Frame1.Controls.Add(Me.Combo12)
        Me.Frame1.Controls.Add(Me.Combo11)
        Me.Frame1.Controls.Add(Me.Combo10)
        Me.Frame1.Controls.Add(Me.Combo9)
        Me.Frame1.Controls.Add(Me.Combo8)
        Me.Frame1.Controls.Add(Me.Combo7)
        Me.Frame1.Controls.Add(Me.Combo6)
        Me.Frame1.Controls.Add(Me.Combo5)
        Me.Frame1.Controls.Add(Me.Combo4)
        Me.Frame1.Controls.Add(Me.Combo3)
        Me.Frame1.Controls.Add(Me.Combo2)
        Me.Frame1.Controls.Add(Me.Combo1)
        Me.Frame1.Controls.Add(Me.ircprob15)
        Me.Frame1.Controls.Add(Me.ircprob14)
        Me.Frame1.Controls.Add(Me.ircprob13)
        Me.Frame1.Controls.Add(Me.ircmatches15)
        Me.Frame1.Controls.Add(Me.ircmatches14)
        Me.Frame1.Controls.Add(Me.ircmatches13)
        Me.Frame1.Controls.Add(Me.ircname15)
        Me.Frame1.Controls.Add(Me.ircname14)
        Me.Frame1.Controls.Add(Me.ircname13)
        Me.Frame1.Controls.Add(Me.ircprob12)
        Me.Frame1.Controls.Add(Me.ircprob11)
        Me.Frame1.Controls.Add(Me.ircmatches12)
        Me.Frame1.Controls.Add(Me.ircmatches11)
        Me.Frame1.Controls.Add(Me.ircname12)
        Me.Frame1.Controls.Add(Me.ircname11)
        Me.Frame1.Controls.Add(Me.ircprob10)
        Me.Frame1.Controls.Add(Me.ircmatches10)
        Me.Frame1.Controls.Add(Me.ircname10)
        Me.Frame1.Controls.Add(Me.ircprob9)
        Me.Frame1.Controls.Add(Me.ircmatches9)
        Me.Frame1.Controls.Add(Me.ircname9)
        Me.Frame1.Controls.Add(Me.ircprob8)
        Me.Frame1.Controls.Add(Me.ircprob7)
        Me.Frame1.Controls.Add(Me.ircmatches8)
        Me.Frame1.Controls.Add(Me.ircmatches7)
        Me.Frame1.Controls.Add(Me.ircname8)
        Me.Frame1.Controls.Add(Me.ircname7)
        Me.Frame1.Controls.Add(Me.ircprob6)
        Me.Frame1.Controls.Add(Me.ircmatches6)
        Me.Frame1.Controls.Add(Me.ircname6)
        Me.Frame1.Controls.Add(Me.ircprob5)
        Me.Frame1.Controls.Add(Me.ircmatches5)
        Me.Frame1.Controls.Add(Me.ircname5)
        Me.Frame1.Controls.Add(Me.ircprob4)
        Me.Frame1.Controls.Add(Me.ircmatches4)
        Me.Frame1.Controls.Add(Me.ircname4)
        Me.Frame1.Controls.Add(Me.ircprob3)
        Me.Frame1.Controls.Add(Me.ircmatches3)
        Me.Frame1.Controls.Add(Me.ircname3)
        Me.Frame1.Controls.Add(Me.ircprob2)
        Me.Frame1.Controls.Add(Me.ircmatches2)
        Me.Frame1.Controls.Add(Me.ircname2)
        Me.Frame1.Controls.Add(Me.ircprob1)
        Me.Frame1.Controls.Add(Me.ircmatches1)
        Me.Frame1.Controls.Add(Me.ircname1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(24, 205)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(697, 417)
        Me.Frame1.TabIndex = 76
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "IRC Universe Name        Inquiry Items Satisfying        Probability Inquiry Belo" &
    "ngs            Matching Elements"
        '
        'Combo15
        '
        Me.Combo15.BackColor = System.Drawing.SystemColors.Window
        Me.Combo15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo15.Location = New System.Drawing.Point(285, 384)
        Me.Combo15.Name = "Combo15"
        Me.Combo15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo15.Size = New System.Drawing.Size(193, 21)
        Me.Combo15.Sorted = True
        Me.Combo15.TabIndex = 62
        '
        'Combo14
        '
        Me.Combo14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo14.Location = New System.Drawing.Point(285, 360)
        Me.Combo14.Name = "Combo14"
        Me.Combo14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo14.Size = New System.Drawing.Size(193, 21)
        Me.Combo14.Sorted = True
        Me.Combo14.TabIndex = 61
        '
        'Combo13
        '
        Me.Combo13.BackColor = System.Drawing.SystemColors.Window
        Me.Combo13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo13.Location = New System.Drawing.Point(285, 336)
        Me.Combo13.Name = "Combo13"
        Me.Combo13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo13.Size = New System.Drawing.Size(193, 21)
        Me.Combo13.Sorted = True
        Me.Combo13.TabIndex = 60
        '
        'Combo12
        '
        Me.Combo12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo12.Location = New System.Drawing.Point(285, 312)
        Me.Combo12.Name = "Combo12"
        Me.Combo12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo12.Size = New System.Drawing.Size(193, 21)
        Me.Combo12.Sorted = True
        Me.Combo12.TabIndex = 50
        '
        'Combo11
        '
        Me.Combo11.BackColor = System.Drawing.SystemColors.Window
        Me.Combo11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo11.Location = New System.Drawing.Point(285, 288)
        Me.Combo11.Name = "Combo11"
        Me.Combo11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo11.Size = New System.Drawing.Size(193, 21)
        Me.Combo11.Sorted = True
        Me.Combo11.TabIndex = 49
        '
        'Combo10
        '
        Me.Combo10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo10.Location = New System.Drawing.Point(288, 264)
        Me.Combo10.Name = "Combo10"
        Me.Combo10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo10.Size = New System.Drawing.Size(193, 21)
        Me.Combo10.Sorted = True
        Me.Combo10.TabIndex = 42
        '
        'Combo9
        '
        Me.Combo9.BackColor = System.Drawing.SystemColors.Window
        Me.Combo9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo9.Location = New System.Drawing.Point(288, 240)
        Me.Combo9.Name = "Combo9"
        Me.Combo9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo9.Size = New System.Drawing.Size(193, 21)
        Me.Combo9.Sorted = True
        Me.Combo9.TabIndex = 38
        '
        'Combo8
        '
        Me.Combo8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo8.Location = New System.Drawing.Point(285, 216)
        Me.Combo8.Name = "Combo8"
        Me.Combo8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo8.Size = New System.Drawing.Size(193, 21)
        Me.Combo8.Sorted = True
        Me.Combo8.TabIndex = 34
        '
        'Combo7
        '
        Me.Combo7.BackColor = System.Drawing.SystemColors.Window
        Me.Combo7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo7.Location = New System.Drawing.Point(288, 192)
        Me.Combo7.Name = "Combo7"
        Me.Combo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo7.Size = New System.Drawing.Size(193, 21)
        Me.Combo7.Sorted = True
        Me.Combo7.TabIndex = 33
        '
        'Combo6
        '
        Me.Combo6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo6.Location = New System.Drawing.Point(285, 168)
        Me.Combo6.Name = "Combo6"
        Me.Combo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo6.Size = New System.Drawing.Size(193, 21)
        Me.Combo6.Sorted = True
        Me.Combo6.TabIndex = 26
        '
        'Combo5
        '
        Me.Combo5.BackColor = System.Drawing.SystemColors.Window
        Me.Combo5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo5.Location = New System.Drawing.Point(288, 141)
        Me.Combo5.Name = "Combo5"
        Me.Combo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo5.Size = New System.Drawing.Size(193, 21)
        Me.Combo5.Sorted = True
        Me.Combo5.TabIndex = 22
        '
        'Combo4
        '
        Me.Combo4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo4.Location = New System.Drawing.Point(285, 120)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo4.Size = New System.Drawing.Size(193, 21)
        Me.Combo4.Sorted = True
        Me.Combo4.TabIndex = 18
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.SystemColors.Window
        Me.Combo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo3.Location = New System.Drawing.Point(285, 96)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo3.Size = New System.Drawing.Size(193, 21)
        Me.Combo3.Sorted = True
        Me.Combo3.TabIndex = 14
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Location = New System.Drawing.Point(285, 72)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(193, 21)
        Me.Combo2.Sorted = True
        Me.Combo2.TabIndex = 13
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(285, 48)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(196, 21)
        Me.Combo1.Sorted = True
        Me.Combo1.TabIndex = 12
        '
        'ircprob15
        '
        Me.ircprob15.BackColor = System.Drawing.Color.White
        Me.ircprob15.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob15.Location = New System.Drawing.Point(244, 384)
        Me.ircprob15.Name = "ircprob15"
        Me.ircprob15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob15.Size = New System.Drawing.Size(35, 17)
        Me.ircprob15.TabIndex = 59
        Me.ircprob15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircprob14
        '
        Me.ircprob14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircprob14.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob14.Location = New System.Drawing.Point(244, 360)
        Me.ircprob14.Name = "ircprob14"
        Me.ircprob14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob14.Size = New System.Drawing.Size(35, 17)
        Me.ircprob14.TabIndex = 58
        Me.ircprob14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircprob13
        '
        Me.ircprob13.BackColor = System.Drawing.Color.White
        Me.ircprob13.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob13.Location = New System.Drawing.Point(244, 336)
        Me.ircprob13.Name = "ircprob13"
        Me.ircprob13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob13.Size = New System.Drawing.Size(35, 17)
        Me.ircprob13.TabIndex = 57
        Me.ircprob13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches15
        '
        Me.ircmatches15.BackColor = System.Drawing.Color.White
        Me.ircmatches15.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches15.Location = New System.Drawing.Point(199, 384)
        Me.ircmatches15.Name = "ircmatches15"
        Me.ircmatches15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches15.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches15.TabIndex = 56
        Me.ircmatches15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches14
        '
        Me.ircmatches14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircmatches14.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches14.Location = New System.Drawing.Point(199, 360)
        Me.ircmatches14.Name = "ircmatches14"
        Me.ircmatches14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches14.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches14.TabIndex = 55
        Me.ircmatches14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches13
        '
        Me.ircmatches13.BackColor = System.Drawing.Color.White
        Me.ircmatches13.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches13.Location = New System.Drawing.Point(199, 336)
        Me.ircmatches13.Name = "ircmatches13"
        Me.ircmatches13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches13.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches13.TabIndex = 54
        Me.ircmatches13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname15
        '
        Me.ircname15.BackColor = System.Drawing.Color.White
        Me.ircname15.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname15.Location = New System.Drawing.Point(8, 384)
        Me.ircname15.Name = "ircname15"
        Me.ircname15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname15.Size = New System.Drawing.Size(185, 17)
        Me.ircname15.TabIndex = 53
        '
        'ircname14
        '
        Me.ircname14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircname14.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname14.Location = New System.Drawing.Point(8, 360)
        Me.ircname14.Name = "ircname14"
        Me.ircname14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname14.Size = New System.Drawing.Size(185, 17)
        Me.ircname14.TabIndex = 52
        '
        'ircname13
        '
        Me.ircname13.BackColor = System.Drawing.Color.White
        Me.ircname13.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname13.Location = New System.Drawing.Point(8, 336)
        Me.ircname13.Name = "ircname13"
        Me.ircname13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname13.Size = New System.Drawing.Size(185, 17)
        Me.ircname13.TabIndex = 51
        '
        'ircprob12
        '
        Me.ircprob12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircprob12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob12.Location = New System.Drawing.Point(244, 312)
        Me.ircprob12.Name = "ircprob12"
        Me.ircprob12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob12.Size = New System.Drawing.Size(35, 17)
        Me.ircprob12.TabIndex = 48
        Me.ircprob12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircprob11
        '
        Me.ircprob11.BackColor = System.Drawing.Color.White
        Me.ircprob11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob11.Location = New System.Drawing.Point(244, 288)
        Me.ircprob11.Name = "ircprob11"
        Me.ircprob11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob11.Size = New System.Drawing.Size(35, 17)
        Me.ircprob11.TabIndex = 47
        Me.ircprob11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches12
        '
        Me.ircmatches12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircmatches12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches12.Location = New System.Drawing.Point(199, 312)
        Me.ircmatches12.Name = "ircmatches12"
        Me.ircmatches12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches12.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches12.TabIndex = 46
        Me.ircmatches12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches11
        '
        Me.ircmatches11.BackColor = System.Drawing.Color.White
        Me.ircmatches11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches11.Location = New System.Drawing.Point(199, 288)
        Me.ircmatches11.Name = "ircmatches11"
        Me.ircmatches11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches11.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches11.TabIndex = 45
        Me.ircmatches11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname12
        '
        Me.ircname12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircname12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname12.Location = New System.Drawing.Point(8, 312)
        Me.ircname12.Name = "ircname12"
        Me.ircname12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname12.Size = New System.Drawing.Size(185, 17)
        Me.ircname12.TabIndex = 44
        '
        'ircname11
        '
        Me.ircname11.BackColor = System.Drawing.Color.White
        Me.ircname11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname11.Location = New System.Drawing.Point(8, 288)
        Me.ircname11.Name = "ircname11"
        Me.ircname11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname11.Size = New System.Drawing.Size(185, 17)
        Me.ircname11.TabIndex = 43
        '
        'ircprob10
        '
        Me.ircprob10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircprob10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob10.Location = New System.Drawing.Point(244, 264)
        Me.ircprob10.Name = "ircprob10"
        Me.ircprob10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob10.Size = New System.Drawing.Size(35, 17)
        Me.ircprob10.TabIndex = 41
        Me.ircprob10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches10
        '
        Me.ircmatches10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircmatches10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches10.Location = New System.Drawing.Point(199, 264)
        Me.ircmatches10.Name = "ircmatches10"
        Me.ircmatches10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches10.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches10.TabIndex = 40
        Me.ircmatches10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname10
        '
        Me.ircname10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircname10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname10.Location = New System.Drawing.Point(8, 264)
        Me.ircname10.Name = "ircname10"
        Me.ircname10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname10.Size = New System.Drawing.Size(185, 17)
        Me.ircname10.TabIndex = 39
        '
        'ircprob9
        '
        Me.ircprob9.BackColor = System.Drawing.Color.White
        Me.ircprob9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob9.Location = New System.Drawing.Point(244, 240)
        Me.ircprob9.Name = "ircprob9"
        Me.ircprob9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob9.Size = New System.Drawing.Size(35, 17)
        Me.ircprob9.TabIndex = 37
        Me.ircprob9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches9
        '
        Me.ircmatches9.BackColor = System.Drawing.Color.White
        Me.ircmatches9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches9.Location = New System.Drawing.Point(199, 240)
        Me.ircmatches9.Name = "ircmatches9"
        Me.ircmatches9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches9.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches9.TabIndex = 36
        Me.ircmatches9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname9
        '
        Me.ircname9.BackColor = System.Drawing.Color.White
        Me.ircname9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname9.Location = New System.Drawing.Point(8, 240)
        Me.ircname9.Name = "ircname9"
        Me.ircname9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname9.Size = New System.Drawing.Size(185, 17)
        Me.ircname9.TabIndex = 35
        '
        'ircprob8
        '
        Me.ircprob8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircprob8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob8.Location = New System.Drawing.Point(244, 216)
        Me.ircprob8.Name = "ircprob8"
        Me.ircprob8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob8.Size = New System.Drawing.Size(35, 17)
        Me.ircprob8.TabIndex = 32
        Me.ircprob8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircprob7
        '
        Me.ircprob7.BackColor = System.Drawing.Color.White
        Me.ircprob7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob7.Location = New System.Drawing.Point(244, 192)
        Me.ircprob7.Name = "ircprob7"
        Me.ircprob7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob7.Size = New System.Drawing.Size(35, 17)
        Me.ircprob7.TabIndex = 31
        Me.ircprob7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches8
        '
        Me.ircmatches8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircmatches8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches8.Location = New System.Drawing.Point(199, 216)
        Me.ircmatches8.Name = "ircmatches8"
        Me.ircmatches8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches8.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches8.TabIndex = 30
        Me.ircmatches8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches7
        '
        Me.ircmatches7.BackColor = System.Drawing.Color.White
        Me.ircmatches7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches7.Location = New System.Drawing.Point(199, 192)
        Me.ircmatches7.Name = "ircmatches7"
        Me.ircmatches7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches7.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches7.TabIndex = 29
        Me.ircmatches7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname8
        '
        Me.ircname8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircname8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname8.Location = New System.Drawing.Point(8, 216)
        Me.ircname8.Name = "ircname8"
        Me.ircname8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname8.Size = New System.Drawing.Size(185, 17)
        Me.ircname8.TabIndex = 28
        '
        'ircname7
        '
        Me.ircname7.BackColor = System.Drawing.Color.White
        Me.ircname7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname7.Location = New System.Drawing.Point(8, 192)
        Me.ircname7.Name = "ircname7"
        Me.ircname7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname7.Size = New System.Drawing.Size(185, 17)
        Me.ircname7.TabIndex = 27
        '
        'ircprob6
        '
        Me.ircprob6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircprob6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob6.Location = New System.Drawing.Point(244, 168)
        Me.ircprob6.Name = "ircprob6"
        Me.ircprob6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob6.Size = New System.Drawing.Size(35, 17)
        Me.ircprob6.TabIndex = 25
        Me.ircprob6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches6
        '
        Me.ircmatches6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircmatches6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches6.Location = New System.Drawing.Point(199, 168)
        Me.ircmatches6.Name = "ircmatches6"
        Me.ircmatches6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches6.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches6.TabIndex = 24
        Me.ircmatches6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname6
        '
        Me.ircname6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircname6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname6.Location = New System.Drawing.Point(8, 168)
        Me.ircname6.Name = "ircname6"
        Me.ircname6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname6.Size = New System.Drawing.Size(185, 17)
        Me.ircname6.TabIndex = 23
        '
        'ircprob5
        '
        Me.ircprob5.BackColor = System.Drawing.Color.White
        Me.ircprob5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob5.Location = New System.Drawing.Point(244, 144)
        Me.ircprob5.Name = "ircprob5"
        Me.ircprob5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob5.Size = New System.Drawing.Size(35, 17)
        Me.ircprob5.TabIndex = 21
        Me.ircprob5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches5
        '
        Me.ircmatches5.BackColor = System.Drawing.Color.White
        Me.ircmatches5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches5.Location = New System.Drawing.Point(199, 144)
        Me.ircmatches5.Name = "ircmatches5"
        Me.ircmatches5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches5.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches5.TabIndex = 20
        Me.ircmatches5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname5
        '
        Me.ircname5.BackColor = System.Drawing.Color.White
        Me.ircname5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname5.Location = New System.Drawing.Point(8, 144)
        Me.ircname5.Name = "ircname5"
        Me.ircname5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname5.Size = New System.Drawing.Size(185, 17)
        Me.ircname5.TabIndex = 19
        '
        'ircprob4
        '
        Me.ircprob4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircprob4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob4.Location = New System.Drawing.Point(244, 120)
        Me.ircprob4.Name = "ircprob4"
        Me.ircprob4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob4.Size = New System.Drawing.Size(35, 17)
        Me.ircprob4.TabIndex = 17
        Me.ircprob4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches4
        '
        Me.ircmatches4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircmatches4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches4.Location = New System.Drawing.Point(199, 123)
        Me.ircmatches4.Name = "ircmatches4"
        Me.ircmatches4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches4.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches4.TabIndex = 16
        Me.ircmatches4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname4
        '
        Me.ircname4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircname4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname4.Location = New System.Drawing.Point(8, 120)
        Me.ircname4.Name = "ircname4"
        Me.ircname4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname4.Size = New System.Drawing.Size(185, 17)
        Me.ircname4.TabIndex = 15
        '
        'ircprob3
        '
        Me.ircprob3.BackColor = System.Drawing.Color.White
        Me.ircprob3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob3.Location = New System.Drawing.Point(244, 96)
        Me.ircprob3.Name = "ircprob3"
        Me.ircprob3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob3.Size = New System.Drawing.Size(35, 17)
        Me.ircprob3.TabIndex = 11
        Me.ircprob3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches3
        '
        Me.ircmatches3.BackColor = System.Drawing.Color.White
        Me.ircmatches3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches3.Location = New System.Drawing.Point(199, 96)
        Me.ircmatches3.Name = "ircmatches3"
        Me.ircmatches3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches3.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches3.TabIndex = 10
        Me.ircmatches3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname3
        '
        Me.ircname3.BackColor = System.Drawing.Color.White
        Me.ircname3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname3.Location = New System.Drawing.Point(8, 96)
        Me.ircname3.Name = "ircname3"
        Me.ircname3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname3.Size = New System.Drawing.Size(185, 17)
        Me.ircname3.TabIndex = 9
        '
        'ircprob2
        '
        Me.ircprob2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircprob2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob2.Location = New System.Drawing.Point(244, 72)
        Me.ircprob2.Name = "ircprob2"
        Me.ircprob2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob2.Size = New System.Drawing.Size(35, 17)
        Me.ircprob2.TabIndex = 8
        Me.ircprob2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches2
        '
        Me.ircmatches2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircmatches2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches2.Location = New System.Drawing.Point(199, 72)
        Me.ircmatches2.Name = "ircmatches2"
        Me.ircmatches2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches2.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches2.TabIndex = 7
        Me.ircmatches2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname2
        '
        Me.ircname2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ircname2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname2.Location = New System.Drawing.Point(8, 72)
        Me.ircname2.Name = "ircname2"
        Me.ircname2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname2.Size = New System.Drawing.Size(185, 17)
        Me.ircname2.TabIndex = 6
        '
        'ircprob1
        '
        Me.ircprob1.BackColor = System.Drawing.Color.White
        Me.ircprob1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircprob1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircprob1.Location = New System.Drawing.Point(244, 48)
        Me.ircprob1.Name = "ircprob1"
        Me.ircprob1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircprob1.Size = New System.Drawing.Size(35, 17)
        Me.ircprob1.TabIndex = 4
        Me.ircprob1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircmatches1
        '
        Me.ircmatches1.BackColor = System.Drawing.Color.White
        Me.ircmatches1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircmatches1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircmatches1.Location = New System.Drawing.Point(199, 48)
        Me.ircmatches1.Name = "ircmatches1"
        Me.ircmatches1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircmatches1.Size = New System.Drawing.Size(35, 17)
        Me.ircmatches1.TabIndex = 3
        Me.ircmatches1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ircname1
        '
        Me.ircname1.BackColor = System.Drawing.Color.White
        Me.ircname1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ircname1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ircname1.Location = New System.Drawing.Point(8, 48)
        Me.ircname1.Name = "ircname1"
        Me.ircname1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ircname1.Size = New System.Drawing.Size(185, 17)
        Me.ircname1.TabIndex = 1
        '
        'inquiry
        '
        Me.inquiry.AcceptsReturn = True
        Me.inquiry.BackColor = System.Drawing.SystemColors.Window
        Me.inquiry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.inquiry.ForeColor = System.Drawing.SystemColors.WindowText
        Me.inquiry.Location = New System.Drawing.Point(120, 53)
        Me.inquiry.MaxLength = 0
        Me.inquiry.Multiline = True
        Me.inquiry.Name = "inquiry"
        Me.inquiry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inquiry.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.inquiry.Size = New System.Drawing.Size(585, 49)
        Me.inquiry.TabIndex = 77
        '
        'IRCview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 692)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.inquiryelements)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.inquiry)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "IRCview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IRCView"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents inquiryelements As System.Windows.Forms.Label
    Public WithEvents mnOverview As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnProject As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnBack As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Combo15 As System.Windows.Forms.ComboBox
    Public WithEvents Combo14 As System.Windows.Forms.ComboBox
    Public WithEvents Combo13 As System.Windows.Forms.ComboBox
    Public WithEvents Combo12 As System.Windows.Forms.ComboBox
    Public WithEvents Combo11 As System.Windows.Forms.ComboBox
    Public WithEvents Combo10 As System.Windows.Forms.ComboBox
    Public WithEvents Combo9 As System.Windows.Forms.ComboBox
    Public WithEvents Combo8 As System.Windows.Forms.ComboBox
    Public WithEvents Combo7 As System.Windows.Forms.ComboBox
    Public WithEvents Combo6 As System.Windows.Forms.ComboBox
    Public WithEvents Combo5 As System.Windows.Forms.ComboBox
    Public WithEvents Combo4 As System.Windows.Forms.ComboBox
    Public WithEvents Combo3 As System.Windows.Forms.ComboBox
    Public WithEvents Combo2 As System.Windows.Forms.ComboBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents ircprob15 As System.Windows.Forms.Label
    Public WithEvents ircprob14 As System.Windows.Forms.Label
    Public WithEvents ircprob13 As System.Windows.Forms.Label
    Public WithEvents ircmatches15 As System.Windows.Forms.Label
    Public WithEvents ircmatches14 As System.Windows.Forms.Label
    Public WithEvents ircmatches13 As System.Windows.Forms.Label
    Public WithEvents ircname15 As System.Windows.Forms.Label
    Public WithEvents ircname14 As System.Windows.Forms.Label
    Public WithEvents ircname13 As System.Windows.Forms.Label
    Public WithEvents ircprob12 As System.Windows.Forms.Label
    Public WithEvents ircprob11 As System.Windows.Forms.Label
    Public WithEvents ircmatches12 As System.Windows.Forms.Label
    Public WithEvents ircmatches11 As System.Windows.Forms.Label
    Public WithEvents ircname12 As System.Windows.Forms.Label
    Public WithEvents ircname11 As System.Windows.Forms.Label
    Public WithEvents ircprob10 As System.Windows.Forms.Label
    Public WithEvents ircmatches10 As System.Windows.Forms.Label
    Public WithEvents ircname10 As System.Windows.Forms.Label
    Public WithEvents ircprob9 As System.Windows.Forms.Label
    Public WithEvents ircmatches9 As System.Windows.Forms.Label
    Public WithEvents ircname9 As System.Windows.Forms.Label
    Public WithEvents ircprob8 As System.Windows.Forms.Label
    Public WithEvents ircprob7 As System.Windows.Forms.Label
    Public WithEvents ircmatches8 As System.Windows.Forms.Label
    Public WithEvents ircmatches7 As System.Windows.Forms.Label
    Public WithEvents ircname8 As System.Windows.Forms.Label
    Public WithEvents ircname7 As System.Windows.Forms.Label
    Public WithEvents ircprob6 As System.Windows.Forms.Label
    Public WithEvents ircmatches6 As System.Windows.Forms.Label
    Public WithEvents ircname6 As System.Windows.Forms.Label
    Public WithEvents ircprob5 As System.Windows.Forms.Label
    Public WithEvents ircmatches5 As System.Windows.Forms.Label
    Public WithEvents ircname5 As System.Windows.Forms.Label
    Public WithEvents ircprob4 As System.Windows.Forms.Label
    Public WithEvents ircmatches4 As System.Windows.Forms.Label
    Public WithEvents ircname4 As System.Windows.Forms.Label
    Public WithEvents ircprob3 As System.Windows.Forms.Label
    Public WithEvents ircmatches3 As System.Windows.Forms.Label
    Public WithEvents ircname3 As System.Windows.Forms.Label
    Public WithEvents ircprob2 As System.Windows.Forms.Label
    Public WithEvents ircmatches2 As System.Windows.Forms.Label
    Public WithEvents ircname2 As System.Windows.Forms.Label
    Public WithEvents ircprob1 As System.Windows.Forms.Label
    Public WithEvents ircmatches1 As System.Windows.Forms.Label
    Public WithEvents ircname1 As System.Windows.Forms.Label
    Public WithEvents inquiry As System.Windows.Forms.TextBox
#End Region
End Class
