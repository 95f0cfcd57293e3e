<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimilarDisorders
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
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.List4 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.List5 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "First condition (type to narrow the list):"
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(20, 32)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(300, 20)
        Me.Text1.TabIndex = 1
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.Location = New System.Drawing.Point(20, 58)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(300, 147)
        Me.List1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(340, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Second condition (type to narrow the list):"
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(340, 32)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(300, 20)
        Me.Text2.TabIndex = 4
        '
        'List2
        '
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(340, 58)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(300, 147)
        Me.List2.TabIndex = 5
        '
        'Command2
        '
        Me.Command2.Location = New System.Drawing.Point(660, 58)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(85, 25)
        Me.Command2.TabIndex = 7
        Me.Command2.Text = "Close"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(235, 30)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Symptoms and signs of both:"
        '
        'List3
        '
        Me.List3.FormattingEnabled = True
        Me.List3.HorizontalScrollbar = True
        Me.List3.Location = New System.Drawing.Point(20, 253)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(235, 251)
        Me.List3.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(265, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(235, 30)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Only in the first:"
        '
        'List4
        '
        Me.List4.FormattingEnabled = True
        Me.List4.HorizontalScrollbar = True
        Me.List4.Location = New System.Drawing.Point(265, 253)
        Me.List4.Name = "List4"
        Me.List4.Size = New System.Drawing.Size(235, 251)
        Me.List4.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(510, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(235, 30)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Only in the second:"
        '
        'List5
        '
        Me.List5.FormattingEnabled = True
        Me.List5.HorizontalScrollbar = True
        Me.List5.Location = New System.Drawing.Point(510, 253)
        Me.List5.Name = "List5"
        Me.List5.Size = New System.Drawing.Size(235, 251)
        Me.List5.TabIndex = 13
        '
        'SimilarDisorders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 520)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.List3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.List4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.List5)
        Me.Name = "SimilarDisorders"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compare Two Conditions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents List3 As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents List4 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents List5 As System.Windows.Forms.ListBox
End Class
