<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageBoxOur
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MessageBoxOur))
		Me.Command4 = New System.Windows.Forms.Button
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Command3 = New System.Windows.Forms.Button
		Me.Text1msgbox = New System.Windows.Forms.TextBox
		Me.Command2 = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.image1 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.Command4.BackColor = System.Drawing.SystemColors.Control
		Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Location = New System.Drawing.Point(21, 173)
		Me.Command4.Name = "Command4"
		Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command4.Size = New System.Drawing.Size(169, 33)
		Me.Command4.TabIndex = 22
		Me.Command4.Text = "Don't Ask Questions"
		Me.Command4.UseVisualStyleBackColor = False
		Me.Command4.Visible = False
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(116, 16)
		Me.Text2.MaxLength = 0
		Me.Text2.Multiline = True
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.Text2.Size = New System.Drawing.Size(251, 137)
		Me.Text2.TabIndex = 20
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(208, 173)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(65, 33)
		Me.Command3.TabIndex = 19
		Me.Command3.Text = "Yes"
		Me.Command3.UseVisualStyleBackColor = False
		Me.Command3.Visible = False
		Me.Text1msgbox.AcceptsReturn = True
		Me.Text1msgbox.BackColor = System.Drawing.SystemColors.Window
		Me.Text1msgbox.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text1msgbox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1msgbox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1msgbox.Location = New System.Drawing.Point(116, 15)
		Me.Text1msgbox.MaxLength = 0
		Me.Text1msgbox.Multiline = True
		Me.Text1msgbox.Name = "Text1msgbox"
		Me.Text1msgbox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1msgbox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.Text1msgbox.Size = New System.Drawing.Size(209, 121)
		Me.Text1msgbox.TabIndex = 18
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(21, 175)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(169, 33)
		Me.Command2.TabIndex = 17
		Me.Command2.Text = "Do not show this exact message again during this session"
		Me.Command2.UseVisualStyleBackColor = False
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(279, 173)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(65, 33)
		Me.Command1.TabIndex = 16
		Me.Command1.Text = "OK"
		Me.Command1.UseVisualStyleBackColor = False
		Me.image1.BackColor = System.Drawing.Color.Red
		Me.image1.ForeColor = System.Drawing.Color.Black
		Me.image1.Image = My.Resources.Resources.docpicturefor5GLDoctornet01
		Me.image1.Location = New System.Drawing.Point(21, 15)
		Me.image1.Name = "image1"
		Me.image1.Size = New System.Drawing.Size(89, 97)
		Me.image1.TabIndex = 23
		Me.Label1.BackColor = System.Drawing.Color.Red
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(21, 173)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(169, 33)
		Me.Label1.TabIndex = 21
		Me.Label1.Text = "WARNING"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label1.Visible = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(379, 222)
		Me.Controls.Add(Me.Command4)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.Command3)
		Me.Controls.Add(Me.Text1msgbox)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.image1)
		Me.Controls.Add(Me.Label1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "MessageBoxOur"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Message"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Text1msgbox As System.Windows.Forms.TextBox
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents image1 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
