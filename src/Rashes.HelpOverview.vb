' Sets two globals naming a help document and database, then shows the Databank form when the
' overview menu item is clicked, with a wait cursor meanwhile.
Option Strict Off
Option Explicit On

Partial Friend Class Rashes
    Inherits System.Windows.Forms.Form
    Public Sub mnOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnoverview.Click
        ' The wait cursor covers only the Databank.Show call and is reset to the default right
        ' after it returns.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        gwantdoctitle = "Skin Problems"
        gdatabankdatabasename = "helpfile"
        Databank.Show()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
