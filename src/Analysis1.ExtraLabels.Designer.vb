Partial Class Analysis1
    Inherits System.Windows.Forms.Form

    Public WithEvents Label2 As Label
    Public WithEvents Label7 As Label
    Public WithEvents Label19 As Label
End Class
