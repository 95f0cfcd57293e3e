<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpenSave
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Saved records:"
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(20, 35)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(280, 199)
        Me.List1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 245)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name to save under:"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(20, 265)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(280, 20)
        Me.Text1.TabIndex = 3
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(320, 35)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(85, 25)
        Me.Command1.TabIndex = 4
        Me.Command1.Text = "Open"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(320, 262)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(85, 25)
        Me.Command2.TabIndex = 5
        Me.Command2.Text = "Save"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Location = New System.Drawing.Point(320, 70)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(85, 25)
        Me.Command3.TabIndex = 6
        Me.Command3.Text = "Delete"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Command4
        '
        Me.Command4.Location = New System.Drawing.Point(320, 209)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(85, 25)
        Me.Command4.TabIndex = 7
        Me.Command4.Text = "Cancel"
        Me.Command4.UseVisualStyleBackColor = True
        '
        'OpenSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command4
        Me.ClientSize = New System.Drawing.Size(425, 305)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OpenSave"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open/Save/Save As"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Command4 As System.Windows.Forms.Button
End Class
