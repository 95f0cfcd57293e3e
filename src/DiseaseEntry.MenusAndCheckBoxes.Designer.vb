Partial Class DiseaseEntry
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents mnback As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnProject As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnFindList As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents findsearchall As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnfindmark As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnfindnext As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnshowmaint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnEnd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnimport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnmod As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents mnEdit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnUndo As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnCut As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnCopy As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnPaste As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnnewentry As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnAddentry As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnupdate As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnRemove As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnSpecial As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnapply1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents insertu As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnOverview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnfields As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnexplain As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mntest As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents environment As System.Windows.Forms.CheckBox
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents drugreaction As System.Windows.Forms.CheckBox
	Public WithEvents bite As System.Windows.Forms.CheckBox
	Public WithEvents trauma As System.Windows.Forms.CheckBox
	Public WithEvents chronic As System.Windows.Forms.CheckBox
	Public WithEvents hospital As System.Windows.Forms.CheckBox
	Public WithEvents emergency As System.Windows.Forms.CheckBox
	Public WithEvents children As System.Windows.Forms.CheckBox
	Public WithEvents conclusivelabs As System.Windows.Forms.ComboBox
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents adolescent As System.Windows.Forms.CheckBox
	Public WithEvents child As System.Windows.Forms.CheckBox
	Public WithEvents baby As System.Windows.Forms.CheckBox
	Public WithEvents elderly As System.Windows.Forms.CheckBox
	Public WithEvents female As System.Windows.Forms.CheckBox
	Public WithEvents hiv As System.Windows.Forms.CheckBox
	Public WithEvents male As System.Windows.Forms.CheckBox
	Public WithEvents pregnancy As System.Windows.Forms.CheckBox
	Public WithEvents organlist As System.Windows.Forms.ComboBox
	Public WithEvents datemod As System.Windows.Forms.TextBox
	Public WithEvents likelyfemale As System.Windows.Forms.CheckBox
#End Region 
End Class
