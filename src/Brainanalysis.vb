' Declares the designer-managed fields of a Windows Forms window (two labels, a rich text box, a
' list box, a text box and a menu item), each WithEvents so Handles clauses can bind their events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrainAnalysis
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents text2 As System.Windows.Forms.TextBox
    Friend WithEvents ListMaximumof20ResultsOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
