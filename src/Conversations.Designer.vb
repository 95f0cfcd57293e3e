<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Conversations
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Conversations))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackF3SaveChangesIfAnyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InteractiveModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaintenanceModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateConversationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsNewConversationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveConversationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitnoSaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleasrInputAreasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OverviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InteractiveAndMaintenanceModesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversationsAndStatementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SampleConversationInSimplifiedChineseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AskAndAskReplyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DecisionBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DEFINEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ENDAndINFORMANDENDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GOTOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFStatementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFHIGHESTVARIABLEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFREPLYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFREPLYNOTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFREPLYCONTAINSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFVARIABLEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFREPLYLESSTHANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IFREPLYMORETHANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.INFORMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LOADToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MULTIPLECHOICEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SETMAINTITLEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SETMESSAGEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SETOPTIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SETREPLYANDGOTOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SETVARIABLEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SHOWDANGERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SHOWDISORDERToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SHOWNOTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SHOWPICTUREToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplyTestingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALIDREPLYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALIDREPLYRANGEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALIDREPLYCHOICESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WRITELOGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame1 = New System.Windows.Forms.Panel()
        Me.label7b = New System.Windows.Forms.PictureBox()
        Me.label6b = New System.Windows.Forms.PictureBox()
        Me.label8b = New System.Windows.Forms.PictureBox()
        Me.label5b = New System.Windows.Forms.PictureBox()
        Me.label8 = New System.Windows.Forms.PictureBox()
        Me.label6 = New System.Windows.Forms.PictureBox()
        Me.label7 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.PictureBox()
        Me.List5 = New System.Windows.Forms.ListBox()
        Me.List4 = New System.Windows.Forms.ListBox()
        Me.List3 = New System.Windows.Forms.ListBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.label7b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label6b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label8b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label5b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProjectToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem, Me.StatementsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1020, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ProjectToolStripMenuItem
        '
        Me.ProjectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackF3SaveChangesIfAnyToolStripMenuItem, Me.InteractiveModeToolStripMenuItem, Me.MaintenanceModeToolStripMenuItem, Me.UpdateConversationToolStripMenuItem, Me.SaveAsNewConversationToolStripMenuItem, Me.RemoveConversationToolStripMenuItem, Me.LogToolStripMenuItem, Me.PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem, Me.ExitnoSaveToolStripMenuItem})
        Me.ProjectToolStripMenuItem.Name = "ProjectToolStripMenuItem"
        Me.ProjectToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.ProjectToolStripMenuItem.Text = "Project"
        '
        'BackF3SaveChangesIfAnyToolStripMenuItem
        '
        Me.BackF3SaveChangesIfAnyToolStripMenuItem.Name = "BackF3SaveChangesIfAnyToolStripMenuItem"
        Me.BackF3SaveChangesIfAnyToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.BackF3SaveChangesIfAnyToolStripMenuItem.Text = "<---- back (F3) ( save changes if any)"
        '
        'InteractiveModeToolStripMenuItem
        '
        Me.InteractiveModeToolStripMenuItem.Name = "InteractiveModeToolStripMenuItem"
        Me.InteractiveModeToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.InteractiveModeToolStripMenuItem.Text = "Interactive Mode"
        '
        'MaintenanceModeToolStripMenuItem
        '
        Me.MaintenanceModeToolStripMenuItem.Name = "MaintenanceModeToolStripMenuItem"
        Me.MaintenanceModeToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.MaintenanceModeToolStripMenuItem.Text = "Maintenance Mode"
        '
        'UpdateConversationToolStripMenuItem
        '
        Me.UpdateConversationToolStripMenuItem.Name = "UpdateConversationToolStripMenuItem"
        Me.UpdateConversationToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.UpdateConversationToolStripMenuItem.Text = "Update Conversation"
        '
        'SaveAsNewConversationToolStripMenuItem
        '
        Me.SaveAsNewConversationToolStripMenuItem.Name = "SaveAsNewConversationToolStripMenuItem"
        Me.SaveAsNewConversationToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SaveAsNewConversationToolStripMenuItem.Text = "Save as New Conversation"
        '
        'RemoveConversationToolStripMenuItem
        '
        Me.RemoveConversationToolStripMenuItem.Name = "RemoveConversationToolStripMenuItem"
        Me.RemoveConversationToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.RemoveConversationToolStripMenuItem.Text = "Remove Conversation"
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.HideToolStripMenuItem})
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.LogToolStripMenuItem.Text = "Log"
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'HideToolStripMenuItem
        '
        Me.HideToolStripMenuItem.Name = "HideToolStripMenuItem"
        Me.HideToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.HideToolStripMenuItem.Text = "Hide"
        '
        'PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem
        '
        Me.PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem.Name = "PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem"
        Me.PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem.Text = "Write to file"
        '
        'ExitnoSaveToolStripMenuItem
        '
        Me.ExitnoSaveToolStripMenuItem.Name = "ExitnoSaveToolStripMenuItem"
        Me.ExitnoSaveToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.ExitnoSaveToolStripMenuItem.Text = "Exit (no save)"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.CleasrInputAreasToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'CleasrInputAreasToolStripMenuItem
        '
        Me.CleasrInputAreasToolStripMenuItem.Name = "CleasrInputAreasToolStripMenuItem"
        Me.CleasrInputAreasToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.CleasrInputAreasToolStripMenuItem.Text = "Cleasr Input Areas"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OverviewToolStripMenuItem, Me.InteractiveAndMaintenanceModesToolStripMenuItem, Me.ConversationsAndStatementsToolStripMenuItem, Me.SampleConversationInSimplifiedChineseToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'OverviewToolStripMenuItem
        '
        Me.OverviewToolStripMenuItem.Name = "OverviewToolStripMenuItem"
        Me.OverviewToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.OverviewToolStripMenuItem.Text = "Overview"
        '
        'InteractiveAndMaintenanceModesToolStripMenuItem
        '
        Me.InteractiveAndMaintenanceModesToolStripMenuItem.Name = "InteractiveAndMaintenanceModesToolStripMenuItem"
        Me.InteractiveAndMaintenanceModesToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.InteractiveAndMaintenanceModesToolStripMenuItem.Text = "Interactive and Maintenance Modes"
        '
        'ConversationsAndStatementsToolStripMenuItem
        '
        Me.ConversationsAndStatementsToolStripMenuItem.Name = "ConversationsAndStatementsToolStripMenuItem"
        Me.ConversationsAndStatementsToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.ConversationsAndStatementsToolStripMenuItem.Text = "Conversations and Statements"
        '
        'SampleConversationInSimplifiedChineseToolStripMenuItem
        '
        Me.SampleConversationInSimplifiedChineseToolStripMenuItem.Name = "SampleConversationInSimplifiedChineseToolStripMenuItem"
        Me.SampleConversationInSimplifiedChineseToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.SampleConversationInSimplifiedChineseToolStripMenuItem.Text = "Sample Conversation in Simplified Chinese"
        Me.SampleConversationInSimplifiedChineseToolStripMenuItem.Visible = False
        '
        'StatementsToolStripMenuItem
        '
        Me.StatementsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AskAndAskReplyToolStripMenuItem, Me.DecisionBoxToolStripMenuItem, Me.DEFINEToolStripMenuItem, Me.ENDAndINFORMANDENDToolStripMenuItem, Me.GOTOToolStripMenuItem, Me.IFStatementsToolStripMenuItem, Me.INFORMToolStripMenuItem, Me.LOADToolStripMenuItem, Me.MULTIPLECHOICEToolStripMenuItem, Me.SETMAINTITLEToolStripMenuItem, Me.ToolStripMenuItem1, Me.SETMESSAGEToolStripMenuItem, Me.SETOPTIONToolStripMenuItem, Me.SETREPLYANDGOTOToolStripMenuItem, Me.SETVARIABLEToolStripMenuItem, Me.SHOWDANGERToolStripMenuItem, Me.SHOWDISORDERToolStripMenuItem, Me.SHOWNOTEToolStripMenuItem, Me.SHOWPICTUREToolStripMenuItem, Me.ReplyTestingToolStripMenuItem, Me.WRITELOGToolStripMenuItem})
        Me.StatementsToolStripMenuItem.Name = "StatementsToolStripMenuItem"
        Me.StatementsToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.StatementsToolStripMenuItem.Text = "Statements"
        '
        'AskAndAskReplyToolStripMenuItem
        '
        Me.AskAndAskReplyToolStripMenuItem.Name = "AskAndAskReplyToolStripMenuItem"
        Me.AskAndAskReplyToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.AskAndAskReplyToolStripMenuItem.Text = "&&ASK and &&ASKREPLY"
        '
        'DecisionBoxToolStripMenuItem
        '
        Me.DecisionBoxToolStripMenuItem.Name = "DecisionBoxToolStripMenuItem"
        Me.DecisionBoxToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.DecisionBoxToolStripMenuItem.Text = "&&DECISIONBOX"
        '
        'DEFINEToolStripMenuItem
        '
        Me.DEFINEToolStripMenuItem.Name = "DEFINEToolStripMenuItem"
        Me.DEFINEToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.DEFINEToolStripMenuItem.Text = "&&DEFINE"
        '
        'ENDAndINFORMANDENDToolStripMenuItem
        '
        Me.ENDAndINFORMANDENDToolStripMenuItem.Name = "ENDAndINFORMANDENDToolStripMenuItem"
        Me.ENDAndINFORMANDENDToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.ENDAndINFORMANDENDToolStripMenuItem.Text = "&&END and &&INFORMANDEND"
        '
        'GOTOToolStripMenuItem
        '
        Me.GOTOToolStripMenuItem.Name = "GOTOToolStripMenuItem"
        Me.GOTOToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.GOTOToolStripMenuItem.Text = "&&GOTO"
        '
        'IFStatementsToolStripMenuItem
        '
        Me.IFStatementsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IFHIGHESTVARIABLEToolStripMenuItem, Me.IFREPLYToolStripMenuItem, Me.IFREPLYNOTToolStripMenuItem, Me.IFREPLYCONTAINSToolStripMenuItem, Me.IFVARIABLEToolStripMenuItem, Me.IFREPLYLESSTHANToolStripMenuItem, Me.IFREPLYMORETHANToolStripMenuItem})
        Me.IFStatementsToolStripMenuItem.Name = "IFStatementsToolStripMenuItem"
        Me.IFStatementsToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.IFStatementsToolStripMenuItem.Text = "IF Statements"
        '
        'IFHIGHESTVARIABLEToolStripMenuItem
        '
        Me.IFHIGHESTVARIABLEToolStripMenuItem.Name = "IFHIGHESTVARIABLEToolStripMenuItem"
        Me.IFHIGHESTVARIABLEToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.IFHIGHESTVARIABLEToolStripMenuItem.Text = "&&IFHIGHESTVARIABLE"
        '
        'IFREPLYToolStripMenuItem
        '
        Me.IFREPLYToolStripMenuItem.Name = "IFREPLYToolStripMenuItem"
        Me.IFREPLYToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.IFREPLYToolStripMenuItem.Text = "&&IFREPLY"
        '
        'IFREPLYNOTToolStripMenuItem
        '
        Me.IFREPLYNOTToolStripMenuItem.Name = "IFREPLYNOTToolStripMenuItem"
        Me.IFREPLYNOTToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.IFREPLYNOTToolStripMenuItem.Text = "&&IFREPLYNOT"
        '
        'IFREPLYCONTAINSToolStripMenuItem
        '
        Me.IFREPLYCONTAINSToolStripMenuItem.Name = "IFREPLYCONTAINSToolStripMenuItem"
        Me.IFREPLYCONTAINSToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.IFREPLYCONTAINSToolStripMenuItem.Text = "&&IFREPLYCONTAINS"
        '
        'IFVARIABLEToolStripMenuItem
        '
        Me.IFVARIABLEToolStripMenuItem.Name = "IFVARIABLEToolStripMenuItem"
        Me.IFVARIABLEToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.IFVARIABLEToolStripMenuItem.Text = "&&IFVARIABLE"
        '
        'IFREPLYLESSTHANToolStripMenuItem
        '
        Me.IFREPLYLESSTHANToolStripMenuItem.Name = "IFREPLYLESSTHANToolStripMenuItem"
        Me.IFREPLYLESSTHANToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.IFREPLYLESSTHANToolStripMenuItem.Text = "&&IFREPLYLESSTHAN"
        '
        'IFREPLYMORETHANToolStripMenuItem
        '
        Me.IFREPLYMORETHANToolStripMenuItem.Name = "IFREPLYMORETHANToolStripMenuItem"
        Me.IFREPLYMORETHANToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.IFREPLYMORETHANToolStripMenuItem.Text = "&&IFREPLYMORETHAN"
        '
        'INFORMToolStripMenuItem
        '
        Me.INFORMToolStripMenuItem.Name = "INFORMToolStripMenuItem"
        Me.INFORMToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.INFORMToolStripMenuItem.Text = "&&INFORM"
        '
        'LOADToolStripMenuItem
        '
        Me.LOADToolStripMenuItem.Name = "LOADToolStripMenuItem"
        Me.LOADToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.LOADToolStripMenuItem.Text = "&&LOAD"
        '
        'MULTIPLECHOICEToolStripMenuItem
        '
        Me.MULTIPLECHOICEToolStripMenuItem.Name = "MULTIPLECHOICEToolStripMenuItem"
        Me.MULTIPLECHOICEToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.MULTIPLECHOICEToolStripMenuItem.Text = "&&MULTIPLECHOICE"
        '
        'SETMAINTITLEToolStripMenuItem
        '
        Me.SETMAINTITLEToolStripMenuItem.Name = "SETMAINTITLEToolStripMenuItem"
        Me.SETMAINTITLEToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SETMAINTITLEToolStripMenuItem.Text = "&&SETMAINTITLE"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(444, 22)
        Me.ToolStripMenuItem1.Text = "&&SETMULTIPLECHOICEMULTIPLE and &&SETMULTIPLECHOICESINGLE"
        '
        'SETMESSAGEToolStripMenuItem
        '
        Me.SETMESSAGEToolStripMenuItem.Name = "SETMESSAGEToolStripMenuItem"
        Me.SETMESSAGEToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SETMESSAGEToolStripMenuItem.Text = "&&SETMESSAGE"
        '
        'SETOPTIONToolStripMenuItem
        '
        Me.SETOPTIONToolStripMenuItem.Name = "SETOPTIONToolStripMenuItem"
        Me.SETOPTIONToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SETOPTIONToolStripMenuItem.Text = "&&SETOPTION"
        '
        'SETREPLYANDGOTOToolStripMenuItem
        '
        Me.SETREPLYANDGOTOToolStripMenuItem.Name = "SETREPLYANDGOTOToolStripMenuItem"
        Me.SETREPLYANDGOTOToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SETREPLYANDGOTOToolStripMenuItem.Text = "&&SETREPLYANDGOTO"
        '
        'SETVARIABLEToolStripMenuItem
        '
        Me.SETVARIABLEToolStripMenuItem.Name = "SETVARIABLEToolStripMenuItem"
        Me.SETVARIABLEToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SETVARIABLEToolStripMenuItem.Text = "&&SETVARIABLE"
        '
        'SHOWDANGERToolStripMenuItem
        '
        Me.SHOWDANGERToolStripMenuItem.Name = "SHOWDANGERToolStripMenuItem"
        Me.SHOWDANGERToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SHOWDANGERToolStripMenuItem.Text = "&&SHOWDANGER"
        '
        'SHOWDISORDERToolStripMenuItem
        '
        Me.SHOWDISORDERToolStripMenuItem.Name = "SHOWDISORDERToolStripMenuItem"
        Me.SHOWDISORDERToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SHOWDISORDERToolStripMenuItem.Text = "&&SHOWDISORDER"
        '
        'SHOWNOTEToolStripMenuItem
        '
        Me.SHOWNOTEToolStripMenuItem.Name = "SHOWNOTEToolStripMenuItem"
        Me.SHOWNOTEToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SHOWNOTEToolStripMenuItem.Text = "&&SHOWNOTE"
        '
        'SHOWPICTUREToolStripMenuItem
        '
        Me.SHOWPICTUREToolStripMenuItem.Name = "SHOWPICTUREToolStripMenuItem"
        Me.SHOWPICTUREToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.SHOWPICTUREToolStripMenuItem.Text = "&&SHOWPICTURE"
        '
        'ReplyTestingToolStripMenuItem
        '
        Me.ReplyTestingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALIDREPLYToolStripMenuItem, Me.VALIDREPLYRANGEToolStripMenuItem, Me.VALIDREPLYCHOICESToolStripMenuItem})
        Me.ReplyTestingToolStripMenuItem.Name = "ReplyTestingToolStripMenuItem"
        Me.ReplyTestingToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.ReplyTestingToolStripMenuItem.Text = "Reply Testing"
        '
        'VALIDREPLYToolStripMenuItem
        '
        Me.VALIDREPLYToolStripMenuItem.Name = "VALIDREPLYToolStripMenuItem"
        Me.VALIDREPLYToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.VALIDREPLYToolStripMenuItem.Text = "&&VALIDREPLY"
        '
        'VALIDREPLYRANGEToolStripMenuItem
        '
        Me.VALIDREPLYRANGEToolStripMenuItem.Name = "VALIDREPLYRANGEToolStripMenuItem"
        Me.VALIDREPLYRANGEToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.VALIDREPLYRANGEToolStripMenuItem.Text = "&&VALIDREPLYRANGE"
        '
        'VALIDREPLYCHOICESToolStripMenuItem
        '
        Me.VALIDREPLYCHOICESToolStripMenuItem.Name = "VALIDREPLYCHOICESToolStripMenuItem"
        Me.VALIDREPLYCHOICESToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.VALIDREPLYCHOICESToolStripMenuItem.Text = "&&VALIDREPLYCHOICES"
        '
        'WRITELOGToolStripMenuItem
        '
        Me.WRITELOGToolStripMenuItem.Name = "WRITELOGToolStripMenuItem"
        Me.WRITELOGToolStripMenuItem.Size = New System.Drawing.Size(444, 22)
        Me.WRITELOGToolStripMenuItem.Text = "&&WRITETOLOG"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.label7b)
        Me.Frame1.Controls.Add(Me.label6b)
        Me.Frame1.Controls.Add(Me.label8b)
        Me.Frame1.Controls.Add(Me.label5b)
        Me.Frame1.Controls.Add(Me.label8)
        Me.Frame1.Controls.Add(Me.label6)
        Me.Frame1.Controls.Add(Me.label7)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.List5)
        Me.Frame1.Controls.Add(Me.List4)
        Me.Frame1.Controls.Add(Me.List3)
        Me.Frame1.Controls.Add(Me.List2)
        Me.Frame1.Location = New System.Drawing.Point(506, 100)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(430, 498)
        Me.Frame1.TabIndex = 2
        '
        'label7b
        '
        Me.label7b.Image = CType(resources.GetObject("label7b.Image"), System.Drawing.Image)
        Me.label7b.Location = New System.Drawing.Point(311, 448)
        Me.label7b.Name = "label7b"
        Me.label7b.Size = New System.Drawing.Size(104, 30)
        Me.label7b.TabIndex = 12
        Me.label7b.TabStop = False
        Me.label7b.Visible = False
        '
        'label6b
        '
        Me.label6b.Image = CType(resources.GetObject("label6b.Image"), System.Drawing.Image)
        Me.label6b.Location = New System.Drawing.Point(310, 406)
        Me.label6b.Name = "label6b"
        Me.label6b.Size = New System.Drawing.Size(104, 30)
        Me.label6b.TabIndex = 11
        Me.label6b.TabStop = False
        Me.label6b.Visible = False
        '
        'label8b
        '
        Me.label8b.Image = CType(resources.GetObject("label8b.Image"), System.Drawing.Image)
        Me.label8b.Location = New System.Drawing.Point(308, 360)
        Me.label8b.Name = "label8b"
        Me.label8b.Size = New System.Drawing.Size(104, 30)
        Me.label8b.TabIndex = 10
        Me.label8b.TabStop = False
        Me.label8b.Visible = False
        '
        'label5b
        '
        Me.label5b.Image = CType(resources.GetObject("label5b.Image"), System.Drawing.Image)
        Me.label5b.Location = New System.Drawing.Point(306, 309)
        Me.label5b.Name = "label5b"
        Me.label5b.Size = New System.Drawing.Size(104, 30)
        Me.label5b.TabIndex = 9
        Me.label5b.TabStop = False
        Me.label5b.Visible = False
        '
        'label8
        '
        Me.label8.Image = CType(resources.GetObject("label8.Image"), System.Drawing.Image)
        Me.label8.Location = New System.Drawing.Point(318, 7)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(105, 30)
        Me.label8.TabIndex = 8
        Me.label8.TabStop = False
        '
        'label6
        '
        Me.label6.Image = CType(resources.GetObject("label6.Image"), System.Drawing.Image)
        Me.label6.Location = New System.Drawing.Point(217, 7)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(105, 30)
        Me.label6.TabIndex = 7
        Me.label6.TabStop = False
        '
        'label7
        '
        Me.label7.Image = CType(resources.GetObject("label7.Image"), System.Drawing.Image)
        Me.label7.Location = New System.Drawing.Point(116, 7)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(105, 30)
        Me.label7.TabIndex = 6
        Me.label7.TabStop = False
        '
        'Label5
        '
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(14, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 30)
        Me.Label5.TabIndex = 5
        Me.Label5.TabStop = False
        '
        'List5
        '
        Me.List5.FormattingEnabled = True
        Me.List5.Location = New System.Drawing.Point(21, 258)
        Me.List5.Name = "List5"
        Me.List5.Size = New System.Drawing.Size(263, 30)
        Me.List5.Sorted = True
        Me.List5.TabIndex = 4
        '
        'List4
        '
        Me.List4.FormattingEnabled = True
        Me.List4.Location = New System.Drawing.Point(19, 211)
        Me.List4.Name = "List4"
        Me.List4.Size = New System.Drawing.Size(265, 30)
        Me.List4.Sorted = True
        Me.List4.TabIndex = 3
        '
        'List3
        '
        Me.List3.FormattingEnabled = True
        Me.List3.Location = New System.Drawing.Point(19, 151)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(401, 43)
        Me.List3.Sorted = True
        Me.List3.TabIndex = 2
        '
        'List2
        '
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(14, 52)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(406, 82)
        Me.List2.Sorted = True
        Me.List2.TabIndex = 1
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(12, 42)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(186, 26)
        Me.Command1.TabIndex = 3
        Me.Command1.Text = "Execute Conversation"
        Me.Command1.UseVisualStyleBackColor = True
        Me.Command1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Conversation"
        Me.Label1.Visible = False
        '
        'Text2
        '
        Me.Text2.Location = New System.Drawing.Point(98, 74)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(100, 20)
        Me.Text2.TabIndex = 5
        Me.Text2.Visible = False
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Location = New System.Drawing.Point(20, 100)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Text1.Size = New System.Drawing.Size(434, 467)
        Me.Text1.TabIndex = 6
        Me.Text1.Visible = False
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.TextBox1)
        Me.Frame2.Location = New System.Drawing.Point(214, 396)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(286, 84)
        Me.Frame2.TabIndex = 7
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(83, 15)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(174, 66)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "Interactive Mode. Select a Conversation/Medical algortihm from the lists"
        '
        'Conversations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 610)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Conversations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conversations"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.label7b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label6b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label8b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label5b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackF3SaveChangesIfAnyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InteractiveModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintenanceModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateConversationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsNewConversationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveConversationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Frame1 As System.Windows.Forms.Panel
    Friend WithEvents List5 As System.Windows.Forms.ListBox
    Friend WithEvents List4 As System.Windows.Forms.ListBox
    Friend WithEvents List3 As System.Windows.Forms.ListBox
    Friend WithEvents List2 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.PictureBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleasrInputAreasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Frame2 As System.Windows.Forms.Panel
    Friend WithEvents ExitnoSaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents label8 As System.Windows.Forms.PictureBox
    Friend WithEvents label6 As System.Windows.Forms.PictureBox
    Friend WithEvents label7 As System.Windows.Forms.PictureBox
    Friend WithEvents label7b As System.Windows.Forms.PictureBox
    Friend WithEvents label6b As System.Windows.Forms.PictureBox
    Friend WithEvents label8b As System.Windows.Forms.PictureBox
    Friend WithEvents label5b As System.Windows.Forms.PictureBox
    Friend WithEvents OverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InteractiveAndMaintenanceModesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConversationsAndStatementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AskAndAskReplyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SampleConversationInSimplifiedChineseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DecisionBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DEFINEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ENDAndINFORMANDENDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GOTOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IFStatementsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IFHIGHESTVARIABLEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IFREPLYToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IFREPLYNOTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IFREPLYCONTAINSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents INFORMToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IFVARIABLEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IFREPLYLESSTHANToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IFREPLYMORETHANToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LOADToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MULTIPLECHOICEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SETMAINTITLEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SETMESSAGEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SETOPTIONToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SETREPLYANDGOTOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SETVARIABLEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SHOWDANGERToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SHOWDISORDERToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SHOWNOTEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SHOWPICTUREToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReplyTestingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VALIDREPLYToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VALIDREPLYRANGEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VALIDREPLYCHOICESToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WRITELOGToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem As ToolStripMenuItem
End Class
