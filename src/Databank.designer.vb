<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Databank
    Inherits System.Windows.Forms.Form

    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents mntop10 As ToolStripMenuItem
    Friend WithEvents mnhelp As ToolStripMenuItem
    Friend WithEvents mnOverview As ToolStripMenuItem
    Friend WithEvents mnhelpdrug As ToolStripMenuItem
    Friend WithEvents mnhelpmedprocs As ToolStripMenuItem
    Friend WithEvents mnhelpsellist As ToolStripMenuItem
    Friend WithEvents mnhelprules As ToolStripMenuItem
    Friend WithEvents mnexit As ToolStripMenuItem
    Friend WithEvents mnexplain As ToolStripMenuItem
    Friend WithEvents CommonDialog1Save As SaveFileDialog
    Friend WithEvents CommonDialog1Font As FontDialog
    Friend WithEvents CommonDialog1Color As ColorDialog
    Friend WithEvents CommonDialog1Open As OpenFileDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Button1 As Button
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SearchEntriesForMentionOfDiseaseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearFieldsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddTheEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FullDisplayViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HalfDisplayViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RadiologyAndXRayImagesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PhotographsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FlowChartsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImagesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureArrowLeft As PictureBox
    Friend WithEvents PictureArrowRight As PictureBox
    Friend WithEvents ListAllToolStripMenuItem As ToolStripMenuItem
End Class
