<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SymptomFinder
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
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(430, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Type words of the symptom or sign and click Find"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(20, 45)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(430, 20)
        Me.Text1.TabIndex = 1
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(465, 43)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(85, 25)
        Me.Command1.TabIndex = 2
        Me.Command1.Text = "Find"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(565, 43)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(85, 25)
        Me.Command2.TabIndex = 3
        Me.Command2.Text = "Close"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(20, 80)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(250, 329)
        Me.List1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(290, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(360, 40)
        Me.Label2.TabIndex = 5
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(290, 125)
        Me.Text2.Multiline = True
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text2.Size = New System.Drawing.Size(360, 150)
        Me.Text2.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(290, 285)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(360, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Question to ask:"
        '
        'Text3
        '
        Me.Text3.Location = New System.Drawing.Point(290, 305)
        Me.Text3.Multiline = True
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.Size = New System.Drawing.Size(360, 60)
        Me.Text3.TabIndex = 8
        '
        'Command3
        '
        Me.Command3.Location = New System.Drawing.Point(290, 380)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(200, 25)
        Me.Command3.TabIndex = 9
        Me.Command3.Text = "Add to Worksheet Inquiry"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 420)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(630, 40)
        Me.Label4.TabIndex = 10
        '
        'SymptomFinder
        '
        Me.AcceptButton = Me.Command1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(670, 470)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Label4)
        Me.Name = "SymptomFinder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Symptom Finder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
