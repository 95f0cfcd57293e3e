Partial Class Databank
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Databank))
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.imagepaths = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.labelimages = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.header1 = New System.Windows.Forms.Label()
        Me.header2 = New System.Windows.Forms.Label()
        Me.header3 = New System.Windows.Forms.Label()
        Me.header4 = New System.Windows.Forms.Label()
        Me.header5 = New System.Windows.Forms.Label()
        Me.header6 = New System.Windows.Forms.Label()
        Me.header7 = New System.Windows.Forms.Label()
        Me.header8 = New System.Windows.Forms.Label()
        Me.header9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mncopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnundo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnNewEntry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearFieldsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddTheEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAddUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRenameSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnback = New System.Windows.Forms.ToolStripMenuItem()
        Me.mncopywork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPasteWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSearchText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnsearchor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSearchKeys = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnfindmark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnfindnext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnexitnosave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullDisplayViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HalfDisplayViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLoadData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLoadDictionary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLoadProcedures = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLoadDrugs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLoadSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLoadDocs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnList = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlowChartsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhotographsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadiologyAndXRayImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCrossRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchEntriesForMentionOfDiseaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAcidWater = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBoneClot = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBloodDis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnBones = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCancer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCarbo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDrugTesting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEarNose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEndocrine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEso = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnEye = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnheart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnimmune = New System.Windows.Forms.ToolStripMenuItem()
        Me.mninfect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnkidney = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnnerve = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnnut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnrep = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnrepmale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnrespsys = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnthyroid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCrossRef2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPregCat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mndrugelder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDAd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnmultitest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnendoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnmet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnderma = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnhemo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mncardio = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnresp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mngastro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnoral = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnrenal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnneuro = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnpsych = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnmusco = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnocular = New System.Windows.Forms.ToolStripMenuItem()
        Me.mndear = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnservete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mntop10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnhelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnhelpdrug = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnhelpmedprocs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnhelpsellist = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnhelprules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnexit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnexplain = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog()
        Me.CommonDialog1Font = New System.Windows.Forms.FontDialog()
        Me.CommonDialog1Color = New System.Windows.Forms.ColorDialog()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.searchtext = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.PictureArrowRight = New System.Windows.Forms.PictureBox()
        Me.PictureArrowLeft = New System.Windows.Forms.PictureBox()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.ListAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame2.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureArrowRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureArrowLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.RichTextBox1)
        Me.Frame2.Controls.Add(Me.Text4)
        Me.Frame2.Controls.Add(Me.Command1)
        Me.Frame2.Controls.Add(Me.imagepaths)
        Me.Frame2.Controls.Add(Me.Text3)
        Me.Frame2.Controls.Add(Me.Combo1)
        Me.Frame2.Controls.Add(Me.Text1)
        Me.Frame2.Controls.Add(Me.Text2)
        Me.Frame2.Controls.Add(Me.labelimages)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.header1)
        Me.Frame2.Controls.Add(Me.header2)
        Me.Frame2.Controls.Add(Me.header3)
        Me.Frame2.Controls.Add(Me.header4)
        Me.Frame2.Controls.Add(Me.header5)
        Me.Frame2.Controls.Add(Me.header6)
        Me.Frame2.Controls.Add(Me.header7)
        Me.Frame2.Controls.Add(Me.header8)
        Me.Frame2.Controls.Add(Me.header9)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(11, 465)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(577, 297)
        Me.Frame2.TabIndex = 38
        Me.Frame2.TabStop = False
        Me.Frame2.Visible = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(353, 121)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(152, 50)
        Me.RichTextBox1.TabIndex = 47
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(21, 108)
        Me.Text4.Margin = New System.Windows.Forms.Padding(4)
        Me.Text4.MaxLength = 0
        Me.Text4.Multiline = True
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text4.Size = New System.Drawing.Size(289, 40)
        Me.Text4.TabIndex = 46
        Me.Text4.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(469, 266)
        Me.Command1.Margin = New System.Windows.Forms.Padding(4)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(76, 30)
        Me.Command1.TabIndex = 44
        Me.Command1.Text = "browse"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'imagepaths
        '
        Me.imagepaths.AcceptsReturn = True
        Me.imagepaths.BackColor = System.Drawing.SystemColors.Window
        Me.imagepaths.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.imagepaths.ForeColor = System.Drawing.SystemColors.WindowText
        Me.imagepaths.Location = New System.Drawing.Point(101, 268)
        Me.imagepaths.Margin = New System.Windows.Forms.Padding(4)
        Me.imagepaths.MaxLength = 0
        Me.imagepaths.Name = "imagepaths"
        Me.imagepaths.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.imagepaths.Size = New System.Drawing.Size(347, 22)
        Me.imagepaths.TabIndex = 37
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(117, 10)
        Me.Text3.Margin = New System.Windows.Forms.Padding(4)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(247, 19)
        Me.Text3.TabIndex = 31
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.SystemColors.Window
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(448, 10)
        Me.Combo1.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(107, 25)
        Me.Combo1.Sorted = True
        Me.Combo1.TabIndex = 27
        Me.Combo1.Visible = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(11, 98)
        Me.Text1.Margin = New System.Windows.Forms.Padding(4)
        Me.Text1.MaxLength = 0
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(545, 119)
        Me.Text1.TabIndex = 6
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(101, 240)
        Me.Text2.Margin = New System.Windows.Forms.Padding(4)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(347, 22)
        Me.Text2.TabIndex = 5
        '
        'labelimages
        '
        Me.labelimages.BackColor = System.Drawing.SystemColors.Control
        Me.labelimages.Cursor = System.Windows.Forms.Cursors.Default
        Me.labelimages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labelimages.Location = New System.Drawing.Point(17, 270)
        Me.labelimages.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelimages.Name = "labelimages"
        Me.labelimages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labelimages.Size = New System.Drawing.Size(76, 21)
        Me.labelimages.TabIndex = 36
        Me.labelimages.Text = "Images"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(11, 12)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(108, 23)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = " Entry Name"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(373, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(76, 21)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Entry type"
        Me.Label2.Visible = False
        '
        'header1
        '
        Me.header1.BackColor = System.Drawing.SystemColors.Window
        Me.header1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header1.Cursor = System.Windows.Forms.Cursors.Default
        Me.header1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header1.Location = New System.Drawing.Point(11, 39)
        Me.header1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header1.Name = "header1"
        Me.header1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header1.Size = New System.Drawing.Size(185, 20)
        Me.header1.TabIndex = 16
        Me.header1.Text = "Summary"
        Me.header1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'header2
        '
        Me.header2.BackColor = System.Drawing.SystemColors.Window
        Me.header2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header2.Cursor = System.Windows.Forms.Cursors.Default
        Me.header2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header2.Location = New System.Drawing.Point(192, 39)
        Me.header2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header2.Name = "header2"
        Me.header2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header2.Size = New System.Drawing.Size(185, 20)
        Me.header2.TabIndex = 15
        Me.header2.Text = "Observations"
        Me.header2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'header3
        '
        Me.header3.BackColor = System.Drawing.SystemColors.Window
        Me.header3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header3.Cursor = System.Windows.Forms.Cursors.Default
        Me.header3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header3.Location = New System.Drawing.Point(373, 39)
        Me.header3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header3.Name = "header3"
        Me.header3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header3.Size = New System.Drawing.Size(185, 20)
        Me.header3.TabIndex = 14
        Me.header3.Text = "Symptoms and Signs"
        Me.header3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'header4
        '
        Me.header4.BackColor = System.Drawing.SystemColors.Window
        Me.header4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header4.Cursor = System.Windows.Forms.Cursors.Default
        Me.header4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header4.Location = New System.Drawing.Point(11, 59)
        Me.header4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header4.Name = "header4"
        Me.header4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header4.Size = New System.Drawing.Size(185, 20)
        Me.header4.TabIndex = 13
        Me.header4.Text = "Medications"
        Me.header4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'header5
        '
        Me.header5.BackColor = System.Drawing.SystemColors.Window
        Me.header5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header5.Cursor = System.Windows.Forms.Cursors.Default
        Me.header5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header5.Location = New System.Drawing.Point(192, 59)
        Me.header5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header5.Name = "header5"
        Me.header5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header5.Size = New System.Drawing.Size(185, 20)
        Me.header5.TabIndex = 12
        Me.header5.Text = "Procedures and Tests"
        Me.header5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'header6
        '
        Me.header6.BackColor = System.Drawing.SystemColors.Window
        Me.header6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header6.Cursor = System.Windows.Forms.Cursors.Default
        Me.header6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header6.Location = New System.Drawing.Point(373, 59)
        Me.header6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header6.Name = "header6"
        Me.header6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header6.Size = New System.Drawing.Size(185, 20)
        Me.header6.TabIndex = 11
        Me.header6.Text = "History"
        Me.header6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'header7
        '
        Me.header7.BackColor = System.Drawing.SystemColors.Window
        Me.header7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header7.Cursor = System.Windows.Forms.Cursors.Default
        Me.header7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header7.Location = New System.Drawing.Point(11, 79)
        Me.header7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header7.Name = "header7"
        Me.header7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header7.Size = New System.Drawing.Size(185, 20)
        Me.header7.TabIndex = 10
        Me.header7.Text = "Analysis 1 Results"
        Me.header7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'header8
        '
        Me.header8.BackColor = System.Drawing.SystemColors.Window
        Me.header8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header8.Cursor = System.Windows.Forms.Cursors.Default
        Me.header8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header8.Location = New System.Drawing.Point(192, 79)
        Me.header8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header8.Name = "header8"
        Me.header8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header8.Size = New System.Drawing.Size(185, 20)
        Me.header8.TabIndex = 9
        Me.header8.Text = "Clinical Developments"
        Me.header8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'header9
        '
        Me.header9.BackColor = System.Drawing.SystemColors.Window
        Me.header9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.header9.Cursor = System.Windows.Forms.Cursors.Default
        Me.header9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.header9.Location = New System.Drawing.Point(373, 79)
        Me.header9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.header9.Name = "header9"
        Me.header9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.header9.Size = New System.Drawing.Size(185, 20)
        Me.header9.TabIndex = 8
        Me.header9.Text = "Comments"
        Me.header9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(17, 240)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 21)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Keywords"
        '
        'mncopy
        '
        Me.mncopy.Name = "mncopy"
        Me.mncopy.Size = New System.Drawing.Size(385, 26)
        Me.mncopy.Text = "Copy"
        '
        'mnCut
        '
        Me.mnCut.Name = "mnCut"
        Me.mnCut.Size = New System.Drawing.Size(385, 26)
        Me.mnCut.Text = "Cut"
        '
        'mnundo
        '
        Me.mnundo.Name = "mnundo"
        Me.mnundo.Size = New System.Drawing.Size(385, 26)
        Me.mnundo.Text = "Undo (F2) (restore information in main area)"
        '
        'mnEdit
        '
        Me.mnEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnundo, Me.mnCut, Me.mncopy, Me.mnPaste, Me.mnNewEntry, Me.mnAddUpdate, Me.mnRenameSave, Me.mnRemove})
        Me.mnEdit.Name = "mnEdit"
        Me.mnEdit.Size = New System.Drawing.Size(49, 24)
        Me.mnEdit.Text = "Edit"
        '
        'mnPaste
        '
        Me.mnPaste.Name = "mnPaste"
        Me.mnPaste.Size = New System.Drawing.Size(385, 26)
        Me.mnPaste.Text = "Paste"
        '
        'mnNewEntry
        '
        Me.mnNewEntry.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearFieldsToolStripMenuItem, Me.AddTheEntryToolStripMenuItem})
        Me.mnNewEntry.Name = "mnNewEntry"
        Me.mnNewEntry.Size = New System.Drawing.Size(385, 26)
        Me.mnNewEntry.Text = "New Entry (add entry)"
        '
        'ClearFieldsToolStripMenuItem
        '
        Me.ClearFieldsToolStripMenuItem.Name = "ClearFieldsToolStripMenuItem"
        Me.ClearFieldsToolStripMenuItem.Size = New System.Drawing.Size(182, 26)
        Me.ClearFieldsToolStripMenuItem.Text = "Clear fields"
        '
        'AddTheEntryToolStripMenuItem
        '
        Me.AddTheEntryToolStripMenuItem.Name = "AddTheEntryToolStripMenuItem"
        Me.AddTheEntryToolStripMenuItem.Size = New System.Drawing.Size(182, 26)
        Me.AddTheEntryToolStripMenuItem.Text = "Add the entry"
        '
        'mnAddUpdate
        '
        Me.mnAddUpdate.Name = "mnAddUpdate"
        Me.mnAddUpdate.Size = New System.Drawing.Size(385, 26)
        Me.mnAddUpdate.Text = "Update entry (leave name same)"
        '
        'mnRenameSave
        '
        Me.mnRenameSave.Name = "mnRenameSave"
        Me.mnRenameSave.Size = New System.Drawing.Size(385, 26)
        Me.mnRenameSave.Text = "Rename entry (save entry with a new name)"
        '
        'mnRemove
        '
        Me.mnRemove.Name = "mnRemove"
        Me.mnRemove.Size = New System.Drawing.Size(385, 26)
        Me.mnRemove.Text = "Remove entry"
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject, Me.mnEdit, Me.ViewToolStripMenuItem, Me.mnInsert, Me.mnLoad, Me.mnList, Me.mnCrossRef, Me.mnCrossRef2, Me.mnhelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1184, 28)
        Me.MainMenu1.TabIndex = 40
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnback, Me.mncopywork, Me.mnPasteWork, Me.mnSearchText, Me.mnsearchor, Me.ToolStripMenuItem1, Me.mnSearchKeys, Me.mnfindmark, Me.mnfindnext, Me.mnend, Me.mnexitnosave})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(69, 24)
        Me.mnProject.Text = "Project"
        '
        'mnback
        '
        Me.mnback.Name = "mnback"
        Me.mnback.Size = New System.Drawing.Size(527, 26)
        Me.mnback.Text = "<--- back (F3) (and saves to file)"
        '
        'mncopywork
        '
        Me.mncopywork.Name = "mncopywork"
        Me.mncopywork.Size = New System.Drawing.Size(527, 26)
        Me.mncopywork.Text = "Copy Inquiry Symptoms/Signs to Worksheet (F11)"
        '
        'mnPasteWork
        '
        Me.mnPasteWork.Name = "mnPasteWork"
        Me.mnPasteWork.Size = New System.Drawing.Size(527, 26)
        Me.mnPasteWork.Text = "Paste Symptoms/Signs from Worksheet (F12)"
        '
        'mnSearchText
        '
        Me.mnSearchText.Name = "mnSearchText"
        Me.mnSearchText.Size = New System.Drawing.Size(527, 26)
        Me.mnSearchText.Text = "Search Entries (exact phrase)"
        '
        'mnsearchor
        '
        Me.mnsearchor.Name = "mnsearchor"
        Me.mnsearchor.Size = New System.Drawing.Size(527, 26)
        Me.mnsearchor.Text = "Search Entries (using AND, enter two words separated by comma)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(527, 26)
        Me.ToolStripMenuItem1.Text = "Search for side-effects (drugs database)"
        '
        'mnSearchKeys
        '
        Me.mnSearchKeys.Name = "mnSearchKeys"
        Me.mnSearchKeys.Size = New System.Drawing.Size(527, 26)
        Me.mnSearchKeys.Text = "Search Keywords"
        '
        'mnfindmark
        '
        Me.mnfindmark.Name = "mnfindmark"
        Me.mnfindmark.Size = New System.Drawing.Size(527, 26)
        Me.mnfindmark.Text = "Find and Mark word/s (in the display area)"
        '
        'mnfindnext
        '
        Me.mnfindnext.Name = "mnfindnext"
        Me.mnfindnext.Size = New System.Drawing.Size(527, 26)
        Me.mnfindnext.Text = "Find Next (F5)"
        '
        'mnend
        '
        Me.mnend.Name = "mnend"
        Me.mnend.Size = New System.Drawing.Size(527, 26)
        Me.mnend.Text = "Exit (and save to file)"
        '
        'mnexitnosave
        '
        Me.mnexitnosave.Name = "mnexitnosave"
        Me.mnexitnosave.Size = New System.Drawing.Size(527, 26)
        Me.mnexitnosave.Text = "Exit (without saving to file)"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullDisplayViewToolStripMenuItem, Me.HalfDisplayViewToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(55, 24)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'FullDisplayViewToolStripMenuItem
        '
        Me.FullDisplayViewToolStripMenuItem.Name = "FullDisplayViewToolStripMenuItem"
        Me.FullDisplayViewToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.FullDisplayViewToolStripMenuItem.Text = "Full Display View"
        '
        'HalfDisplayViewToolStripMenuItem
        '
        Me.HalfDisplayViewToolStripMenuItem.Name = "HalfDisplayViewToolStripMenuItem"
        Me.HalfDisplayViewToolStripMenuItem.Size = New System.Drawing.Size(209, 26)
        Me.HalfDisplayViewToolStripMenuItem.Text = "Half Display View"
        '
        'mnInsert
        '
        Me.mnInsert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnDate, Me.mnTime})
        Me.mnInsert.Name = "mnInsert"
        Me.mnInsert.Size = New System.Drawing.Size(59, 24)
        Me.mnInsert.Text = "Insert"
        '
        'mnDate
        '
        Me.mnDate.Name = "mnDate"
        Me.mnDate.Size = New System.Drawing.Size(125, 26)
        Me.mnDate.Text = "Date"
        '
        'mnTime
        '
        Me.mnTime.Name = "mnTime"
        Me.mnTime.Size = New System.Drawing.Size(125, 26)
        Me.mnTime.Text = "Time"
        '
        'mnLoad
        '
        Me.mnLoad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnLoadData, Me.mnLoadDictionary, Me.mnLoadProcedures, Me.mnLoadDrugs, Me.mnLoadSel, Me.mnLoadDocs, Me.mnRules})
        Me.mnLoad.Name = "mnLoad"
        Me.mnLoad.Size = New System.Drawing.Size(56, 24)
        Me.mnLoad.Text = "Load"
        '
        'mnLoadData
        '
        Me.mnLoadData.Name = "mnLoadData"
        Me.mnLoadData.Size = New System.Drawing.Size(300, 26)
        Me.mnLoadData.Text = "Databank"
        '
        'mnLoadDictionary
        '
        Me.mnLoadDictionary.Name = "mnLoadDictionary"
        Me.mnLoadDictionary.Size = New System.Drawing.Size(300, 26)
        Me.mnLoadDictionary.Text = "Dictionary"
        '
        'mnLoadProcedures
        '
        Me.mnLoadProcedures.Name = "mnLoadProcedures"
        Me.mnLoadProcedures.Size = New System.Drawing.Size(300, 26)
        Me.mnLoadProcedures.Text = "Procedures and Tests"
        '
        'mnLoadDrugs
        '
        Me.mnLoadDrugs.Name = "mnLoadDrugs"
        Me.mnLoadDrugs.Size = New System.Drawing.Size(300, 26)
        Me.mnLoadDrugs.Text = "Drugs and Drug Therapies"
        '
        'mnLoadSel
        '
        Me.mnLoadSel.Name = "mnLoadSel"
        Me.mnLoadSel.Size = New System.Drawing.Size(300, 26)
        Me.mnLoadSel.Text = "Selection List (symptoms/signs)"
        '
        'mnLoadDocs
        '
        Me.mnLoadDocs.Name = "mnLoadDocs"
        Me.mnLoadDocs.Size = New System.Drawing.Size(300, 26)
        Me.mnLoadDocs.Text = "Documentation/Helpfile"
        '
        'mnRules
        '
        Me.mnRules.Name = "mnRules"
        Me.mnRules.Size = New System.Drawing.Size(300, 26)
        Me.mnRules.Text = "Rules"
        '
        'mnList
        '
        Me.mnList.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListAllToolStripMenuItem, Me.FlowChartsToolStripMenuItem, Me.ImagesToolStripMenuItem, Me.PhotographsToolStripMenuItem, Me.RadiologyAndXRayImagesToolStripMenuItem})
        Me.mnList.Name = "mnList"
        Me.mnList.Size = New System.Drawing.Size(45, 24)
        Me.mnList.Text = "List"
        '
        'FlowChartsToolStripMenuItem
        '
        Me.FlowChartsToolStripMenuItem.Name = "FlowChartsToolStripMenuItem"
        Me.FlowChartsToolStripMenuItem.Size = New System.Drawing.Size(284, 26)
        Me.FlowChartsToolStripMenuItem.Text = "Flow Charts"
        '
        'ImagesToolStripMenuItem
        '
        Me.ImagesToolStripMenuItem.Name = "ImagesToolStripMenuItem"
        Me.ImagesToolStripMenuItem.Size = New System.Drawing.Size(284, 26)
        Me.ImagesToolStripMenuItem.Text = "Images"
        '
        'PhotographsToolStripMenuItem
        '
        Me.PhotographsToolStripMenuItem.Name = "PhotographsToolStripMenuItem"
        Me.PhotographsToolStripMenuItem.Size = New System.Drawing.Size(284, 26)
        Me.PhotographsToolStripMenuItem.Text = "Photographs"
        '
        'RadiologyAndXRayImagesToolStripMenuItem
        '
        Me.RadiologyAndXRayImagesToolStripMenuItem.Name = "RadiologyAndXRayImagesToolStripMenuItem"
        Me.RadiologyAndXRayImagesToolStripMenuItem.Size = New System.Drawing.Size(284, 26)
        Me.RadiologyAndXRayImagesToolStripMenuItem.Text = "Radiology and X-Ray Images"
        '
        'mnCrossRef
        '
        Me.mnCrossRef.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchEntriesForMentionOfDiseaseToolStripMenuItem, Me.mnAcidWater, Me.mnBoneClot, Me.mnBloodDis, Me.mnBones, Me.mnCancer, Me.mnCarbo, Me.mnDrugTesting, Me.mnEarNose, Me.mnEndocrine, Me.mnEso, Me.mnEye, Me.mnheart, Me.mnimmune, Me.mninfect, Me.mnkidney, Me.mnnerve, Me.mnnut, Me.mnrep, Me.mnrepmale, Me.mnrespsys, Me.mnthyroid})
        Me.mnCrossRef.Name = "mnCrossRef"
        Me.mnCrossRef.Size = New System.Drawing.Size(130, 24)
        Me.mnCrossRef.Text = "Cross-Reference"
        '
        'SearchEntriesForMentionOfDiseaseToolStripMenuItem
        '
        Me.SearchEntriesForMentionOfDiseaseToolStripMenuItem.Name = "SearchEntriesForMentionOfDiseaseToolStripMenuItem"
        Me.SearchEntriesForMentionOfDiseaseToolStripMenuItem.Size = New System.Drawing.Size(337, 26)
        Me.SearchEntriesForMentionOfDiseaseToolStripMenuItem.Text = "Search entries for mention of disease"
        '
        'mnAcidWater
        '
        Me.mnAcidWater.Name = "mnAcidWater"
        Me.mnAcidWater.Size = New System.Drawing.Size(337, 26)
        Me.mnAcidWater.Text = "Acid and Water Balance"
        '
        'mnBoneClot
        '
        Me.mnBoneClot.Name = "mnBoneClot"
        Me.mnBoneClot.Size = New System.Drawing.Size(337, 26)
        Me.mnBoneClot.Text = "Bone Clotting"
        '
        'mnBloodDis
        '
        Me.mnBloodDis.Name = "mnBloodDis"
        Me.mnBloodDis.Size = New System.Drawing.Size(337, 26)
        Me.mnBloodDis.Text = "Blood Disorders"
        '
        'mnBones
        '
        Me.mnBones.Name = "mnBones"
        Me.mnBones.Size = New System.Drawing.Size(337, 26)
        Me.mnBones.Text = "Bones and Joints"
        '
        'mnCancer
        '
        Me.mnCancer.Name = "mnCancer"
        Me.mnCancer.Size = New System.Drawing.Size(337, 26)
        Me.mnCancer.Text = "Cancer"
        '
        'mnCarbo
        '
        Me.mnCarbo.Name = "mnCarbo"
        Me.mnCarbo.Size = New System.Drawing.Size(337, 26)
        Me.mnCarbo.Text = "Carbohydrate Metabolism"
        '
        'mnDrugTesting
        '
        Me.mnDrugTesting.Name = "mnDrugTesting"
        Me.mnDrugTesting.Size = New System.Drawing.Size(337, 26)
        Me.mnDrugTesting.Text = "Drug Testing"
        '
        'mnEarNose
        '
        Me.mnEarNose.Name = "mnEarNose"
        Me.mnEarNose.Size = New System.Drawing.Size(337, 26)
        Me.mnEarNose.Text = "Ear, Nose and Throat"
        '
        'mnEndocrine
        '
        Me.mnEndocrine.Name = "mnEndocrine"
        Me.mnEndocrine.Size = New System.Drawing.Size(337, 26)
        Me.mnEndocrine.Text = "Endocrine System"
        '
        'mnEso
        '
        Me.mnEso.Name = "mnEso"
        Me.mnEso.Size = New System.Drawing.Size(337, 26)
        Me.mnEso.Text = "Esophagus, Stomach, Intestines"
        '
        'mnEye
        '
        Me.mnEye.Name = "mnEye"
        Me.mnEye.Size = New System.Drawing.Size(337, 26)
        Me.mnEye.Text = "Eye"
        '
        'mnheart
        '
        Me.mnheart.Name = "mnheart"
        Me.mnheart.Size = New System.Drawing.Size(337, 26)
        Me.mnheart.Text = "Heart and Blood Vessels"
        '
        'mnimmune
        '
        Me.mnimmune.Name = "mnimmune"
        Me.mnimmune.Size = New System.Drawing.Size(337, 26)
        Me.mnimmune.Text = "Immune System"
        '
        'mninfect
        '
        Me.mninfect.Name = "mninfect"
        Me.mninfect.Size = New System.Drawing.Size(337, 26)
        Me.mninfect.Text = "Infectious Diseases"
        '
        'mnkidney
        '
        Me.mnkidney.Name = "mnkidney"
        Me.mnkidney.Size = New System.Drawing.Size(337, 26)
        Me.mnkidney.Text = "Kidneys/Urinary Tract"
        '
        'mnnerve
        '
        Me.mnnerve.Name = "mnnerve"
        Me.mnnerve.Size = New System.Drawing.Size(337, 26)
        Me.mnnerve.Text = "Nervous System"
        '
        'mnnut
        '
        Me.mnnut.Name = "mnnut"
        Me.mnnut.Size = New System.Drawing.Size(337, 26)
        Me.mnnut.Text = "Nutritional Status/Vitamins/Minerals"
        '
        'mnrep
        '
        Me.mnrep.Name = "mnrep"
        Me.mnrep.Size = New System.Drawing.Size(337, 26)
        Me.mnrep.Text = "Reproduction (female)"
        '
        'mnrepmale
        '
        Me.mnrepmale.Name = "mnrepmale"
        Me.mnrepmale.Size = New System.Drawing.Size(337, 26)
        Me.mnrepmale.Text = "Reproduction (male)"
        '
        'mnrespsys
        '
        Me.mnrespsys.Name = "mnrespsys"
        Me.mnrespsys.Size = New System.Drawing.Size(337, 26)
        Me.mnrespsys.Text = "Respiratory System (Lungs)"
        '
        'mnthyroid
        '
        Me.mnthyroid.Name = "mnthyroid"
        Me.mnthyroid.Size = New System.Drawing.Size(337, 26)
        Me.mnthyroid.Text = "Thyroid Gland"
        '
        'mnCrossRef2
        '
        Me.mnCrossRef2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnPregCat, Me.mndrugelder, Me.mnDAd, Me.mnservete, Me.mntop10})
        Me.mnCrossRef2.Name = "mnCrossRef2"
        Me.mnCrossRef2.Size = New System.Drawing.Size(130, 24)
        Me.mnCrossRef2.Text = "Cross-Reference"
        '
        'mnPregCat
        '
        Me.mnPregCat.Name = "mnPregCat"
        Me.mnPregCat.Size = New System.Drawing.Size(401, 26)
        Me.mnPregCat.Text = "Pregnancy Risk Categories"
        '
        'mndrugelder
        '
        Me.mndrugelder.Name = "mndrugelder"
        Me.mndrugelder.Size = New System.Drawing.Size(401, 26)
        Me.mndrugelder.Text = "Drugs of particular risk to the elderly"
        '
        'mnDAd
        '
        Me.mnDAd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnmultitest, Me.mnendoc, Me.mnmet, Me.mnderma, Me.mnhemo, Me.mncardio, Me.mnresp, Me.mngastro, Me.mnoral, Me.mnrenal, Me.mnneuro, Me.mnpsych, Me.mnmusco, Me.mnocular, Me.mndear})
        Me.mnDAd.Name = "mnDAd"
        Me.mnDAd.Size = New System.Drawing.Size(401, 26)
        Me.mnDAd.Text = "Drugs causing a particular adverse reaction"
        '
        'mnmultitest
        '
        Me.mnmultitest.Name = "mnmultitest"
        Me.mnmultitest.Size = New System.Drawing.Size(297, 26)
        Me.mnmultitest.Text = "Multi-System Manifestations"
        '
        'mnendoc
        '
        Me.mnendoc.Name = "mnendoc"
        Me.mnendoc.Size = New System.Drawing.Size(297, 26)
        Me.mnendoc.Text = "Endocrine Manifestations"
        '
        'mnmet
        '
        Me.mnmet.Name = "mnmet"
        Me.mnmet.Size = New System.Drawing.Size(297, 26)
        Me.mnmet.Text = "Metabolic Manifestations"
        '
        'mnderma
        '
        Me.mnderma.Name = "mnderma"
        Me.mnderma.Size = New System.Drawing.Size(297, 26)
        Me.mnderma.Text = "Dermatological Manifestations"
        '
        'mnhemo
        '
        Me.mnhemo.Name = "mnhemo"
        Me.mnhemo.Size = New System.Drawing.Size(297, 26)
        Me.mnhemo.Text = "Hematological Manifestations"
        '
        'mncardio
        '
        Me.mncardio.Name = "mncardio"
        Me.mncardio.Size = New System.Drawing.Size(297, 26)
        Me.mncardio.Text = "Cardiovascular Manifestations"
        '
        'mnresp
        '
        Me.mnresp.Name = "mnresp"
        Me.mnresp.Size = New System.Drawing.Size(297, 26)
        Me.mnresp.Text = "Respiratory"
        '
        'mngastro
        '
        Me.mngastro.Name = "mngastro"
        Me.mngastro.Size = New System.Drawing.Size(297, 26)
        Me.mngastro.Text = "Gastrointestinal"
        '
        'mnoral
        '
        Me.mnoral.Name = "mnoral"
        Me.mnoral.Size = New System.Drawing.Size(297, 26)
        Me.mnoral.Text = "Oral Manifestations"
        '
        'mnrenal
        '
        Me.mnrenal.Name = "mnrenal"
        Me.mnrenal.Size = New System.Drawing.Size(297, 26)
        Me.mnrenal.Text = "Renal Manifestations"
        '
        'mnneuro
        '
        Me.mnneuro.Name = "mnneuro"
        Me.mnneuro.Size = New System.Drawing.Size(297, 26)
        Me.mnneuro.Text = "Neurologic Manifestations"
        '
        'mnpsych
        '
        Me.mnpsych.Name = "mnpsych"
        Me.mnpsych.Size = New System.Drawing.Size(297, 26)
        Me.mnpsych.Text = "Psychiatric Disorders"
        '
        'mnmusco
        '
        Me.mnmusco.Name = "mnmusco"
        Me.mnmusco.Size = New System.Drawing.Size(297, 26)
        Me.mnmusco.Text = "Muscoskeletal Manifestations"
        '
        'mnocular
        '
        Me.mnocular.Name = "mnocular"
        Me.mnocular.Size = New System.Drawing.Size(297, 26)
        Me.mnocular.Text = "Ocular Manifestations"
        '
        'mndear
        '
        Me.mndear.Name = "mndear"
        Me.mndear.Size = New System.Drawing.Size(297, 26)
        Me.mndear.Text = "Ear Manifestations"
        '
        'mnservete
        '
        Me.mnservete.Name = "mnservete"
        Me.mnservete.Size = New System.Drawing.Size(401, 26)
        Me.mnservete.Text = "Severe Cutaneous Reactions Caused by Drug"
        '
        'mntop10
        '
        Me.mntop10.Name = "mntop10"
        Me.mntop10.Size = New System.Drawing.Size(401, 26)
        Me.mntop10.Text = "Top 10 Medications Involved in Adverse Events"
        '
        'mnhelp
        '
        Me.mnhelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnOverview, Me.mnhelpdrug, Me.mnhelpmedprocs, Me.mnhelpsellist, Me.mnhelprules, Me.mnexit, Me.mnexplain})
        Me.mnhelp.Name = "mnhelp"
        Me.mnhelp.Size = New System.Drawing.Size(55, 24)
        Me.mnhelp.Text = "Help"
        '
        'mnOverview
        '
        Me.mnOverview.Name = "mnOverview"
        Me.mnOverview.Size = New System.Drawing.Size(363, 26)
        Me.mnOverview.Text = "Overview (of Databank)"
        '
        'mnhelpdrug
        '
        Me.mnhelpdrug.Name = "mnhelpdrug"
        Me.mnhelpdrug.Size = New System.Drawing.Size(363, 26)
        Me.mnhelpdrug.Text = "Drugs and Drug Therapies"
        '
        'mnhelpmedprocs
        '
        Me.mnhelpmedprocs.Name = "mnhelpmedprocs"
        Me.mnhelpmedprocs.Size = New System.Drawing.Size(363, 26)
        Me.mnhelpmedprocs.Text = "Medical Procedures and Laboratory Tests"
        '
        'mnhelpsellist
        '
        Me.mnhelpsellist.Name = "mnhelpsellist"
        Me.mnhelpsellist.Size = New System.Drawing.Size(363, 26)
        Me.mnhelpsellist.Text = "Selection List (Symptoms/Signs)"
        '
        'mnhelprules
        '
        Me.mnhelprules.Name = "mnhelprules"
        Me.mnhelprules.Size = New System.Drawing.Size(363, 26)
        Me.mnhelprules.Text = "Rules"
        '
        'mnexit
        '
        Me.mnexit.Name = "mnexit"
        Me.mnexit.Size = New System.Drawing.Size(363, 26)
        Me.mnexit.Text = "Exit from Full Screen Display"
        '
        'mnexplain
        '
        Me.mnexplain.Name = "mnexplain"
        Me.mnexplain.Size = New System.Drawing.Size(363, 26)
        Me.mnexplain.Text = "Explain Selected Word/s (in display area)"
        '
        'searchtext
        '
        Me.searchtext.AcceptsReturn = True
        Me.searchtext.BackColor = System.Drawing.SystemColors.Window
        Me.searchtext.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.searchtext.ForeColor = System.Drawing.SystemColors.WindowText
        Me.searchtext.Location = New System.Drawing.Point(977, 112)
        Me.searchtext.Margin = New System.Windows.Forms.Padding(4)
        Me.searchtext.MaxLength = 0
        Me.searchtext.Name = "searchtext"
        Me.searchtext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.searchtext.Size = New System.Drawing.Size(132, 22)
        Me.searchtext.TabIndex = 39
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(864, 112)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 25)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(79, 52)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictureBox1.Size = New System.Drawing.Size(33, 34)
        Me.PictureBox1.TabIndex = 42
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "display full image (hide text)")
        Me.PictureBox1.Visible = False
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = False
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(864, 144)
        Me.List1.Margin = New System.Windows.Forms.Padding(4)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(245, 511)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 37
        '
        'PictureArrowRight
        '
        Me.PictureArrowRight.Image = My.Resources.Resources.arroright1
        Me.PictureArrowRight.Location = New System.Drawing.Point(119, 48)
        Me.PictureArrowRight.Name = "PictureArrowRight"
        Me.PictureArrowRight.Size = New System.Drawing.Size(49, 42)
        Me.PictureArrowRight.TabIndex = 45
        Me.PictureArrowRight.TabStop = False
        Me.PictureArrowRight.Visible = False
        '
        'PictureArrowLeft
        '
        Me.PictureArrowLeft.Image = My.Resources.Resources.arrowleft
        Me.PictureArrowLeft.Location = New System.Drawing.Point(22, 50)
        Me.PictureArrowLeft.Name = "PictureArrowLeft"
        Me.PictureArrowLeft.Size = New System.Drawing.Size(50, 38)
        Me.PictureArrowLeft.TabIndex = 44
        Me.PictureArrowLeft.TabStop = False
        Me.PictureArrowLeft.Visible = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Window
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture2.Location = New System.Drawing.Point(22, 101)
        Me.Picture2.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(491, 356)
        Me.Picture2.TabIndex = 36
        Me.Picture2.TabStop = False
        '
        'ListAllToolStripMenuItem
        '
        Me.ListAllToolStripMenuItem.Name = "ListAllToolStripMenuItem"
        Me.ListAllToolStripMenuItem.Size = New System.Drawing.Size(284, 26)
        Me.ListAllToolStripMenuItem.Text = "List All"
        '
        'Databank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 786)
        Me.Controls.Add(Me.PictureArrowRight)
        Me.Controls.Add(Me.PictureArrowLeft)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.searchtext)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.List1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Databank"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DataBank"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureArrowRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureArrowLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
