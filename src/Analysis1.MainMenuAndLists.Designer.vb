Partial Class Analysis1
    Inherits System.Windows.Forms.Form

    Public WithEvents Picture3 As System.Windows.Forms.PictureBox
    Public WithEvents IRCviewshow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnCarHits As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents F1DecOps As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents vac1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents useuserrules As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnAskInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnShowInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnoptline2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnSortByMatches As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnStandard As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnreloadsellist As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnViews As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnCritical As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hcritadult As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hcritchild As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hcritelder As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents critpreg As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents List6 As System.Windows.Forms.ListBox
    Public WithEvents Command7 As System.Windows.Forms.Button
    Public WithEvents List5 As System.Windows.Forms.ListBox
    Public WithEvents List2 As System.Windows.Forms.ListBox
    Public WithEvents countrytext As System.Windows.Forms.TextBox
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents List4 As System.Windows.Forms.CheckedListBox
    Public WithEvents List3 As System.Windows.Forms.ListBox
    Public WithEvents label21b As System.Windows.Forms.PictureBox
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
End Class
