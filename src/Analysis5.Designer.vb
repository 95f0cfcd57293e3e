<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Analysis5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Analysis5))
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.inquiry = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mnProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnback = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.aanalysis1 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.label2 = New System.Windows.Forms.Label()
        Me.minmatches = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Control
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.Location = New System.Drawing.Point(80, 262)
        Me.List1.Name = "List1"
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Size = New System.Drawing.Size(401, 314)
        Me.List1.TabIndex = 24
        '
        'inquiry
        '
        Me.inquiry.AcceptsReturn = True
        Me.inquiry.BackColor = System.Drawing.SystemColors.Window
        Me.inquiry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.inquiry.ForeColor = System.Drawing.SystemColors.WindowText
        Me.inquiry.Location = New System.Drawing.Point(79, 111)
        Me.inquiry.MaxLength = 0
        Me.inquiry.Multiline = True
        Me.inquiry.Name = "inquiry"
        Me.inquiry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.inquiry.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.inquiry.Size = New System.Drawing.Size(537, 65)
        Me.inquiry.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 25)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Inquiry"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(601, 49)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'mnProject
        '
        Me.mnProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnback, Me.mnExit})
        Me.mnProject.Name = "mnProject"
        Me.mnProject.Size = New System.Drawing.Size(56, 20)
        Me.mnProject.Text = "Project"
        '
        'mnback
        '
        Me.mnback.Name = "mnback"
        Me.mnback.Size = New System.Drawing.Size(148, 22)
        Me.mnback.Text = "<--- back (F3)"
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(148, 22)
        Me.mnExit.Text = "Exit"
        '
        'aanalysis1
        '
        Me.aanalysis1.BackColor = System.Drawing.Color.Red
        Me.aanalysis1.ForeColor = System.Drawing.Color.Black
        Me.aanalysis1.Image = Global._EVVINIA_Doctor_Net_Version_1._0.My.Resources.Resources.docpicturefor5GLDoctornet01
        Me.aanalysis1.Location = New System.Drawing.Point(645, 47)
        Me.aanalysis1.Name = "aanalysis1"
        Me.aanalysis1.Size = New System.Drawing.Size(89, 89)
        Me.aanalysis1.TabIndex = 18
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnProject})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(799, 24)
        Me.MainMenu1.TabIndex = 26
        '
        'label2
        '
        Me.label2.BackColor = System.Drawing.SystemColors.Control
        Me.label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label2.Location = New System.Drawing.Point(48, 203)
        Me.label2.Name = "label2"
        Me.label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label2.Size = New System.Drawing.Size(97, 17)
        Me.label2.TabIndex = 21
        Me.label2.Text = "Minimum Matches"
        '
        'minmatches
        '
        Me.minmatches.AcceptsReturn = True
        Me.minmatches.BackColor = System.Drawing.SystemColors.Window
        Me.minmatches.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.minmatches.ForeColor = System.Drawing.SystemColors.WindowText
        Me.minmatches.Location = New System.Drawing.Point(151, 203)
        Me.minmatches.MaxLength = 0
        Me.minmatches.Name = "minmatches"
        Me.minmatches.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.minmatches.Size = New System.Drawing.Size(41, 20)
        Me.minmatches.TabIndex = 22
        Me.minmatches.Text = "2"
        Me.minmatches.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(215, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(401, 33)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "(at least this number of inquiry elements must be found in a disease pattern befo" & _
            "re such is counted as pointing to a possible disease category)"
        '
        'Analysis5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 611)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.minmatches)
        Me.Controls.Add(Me.inquiry)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.aanalysis1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Analysis5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Category Hits View"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents inquiry As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents mnProject As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnback As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents aanalysis1 As System.Windows.Forms.Label
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents label2 As System.Windows.Forms.Label
    Public WithEvents minmatches As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
End Class
