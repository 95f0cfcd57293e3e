<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrainAnalysisIRC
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
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BrainAnalysisIRC))
Me.inquiry = New System.Windows.Forms.TextBox()
Me.resultslist = New System.Windows.Forms.ListBox()
Me.results = New System.Windows.Forms.TextBox()
Me.analyze = New System.Windows.Forms.PictureBox()
Me.selectionlist = New System.Windows.Forms.ListBox()
Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
Me.ProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.BackF3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.PredefinedInquiriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.HeadacheLightSoundvisionnauseaauraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.ParkinsonsTremorhandarmFootToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.TumourCausingPsyhchiatricSymptomsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.AdolescentWithAuditoryHallucinationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.OverviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.Label1 = New System.Windows.Forms.Label()
Me.Button1 = New System.Windows.Forms.Button()
Me.Button2 = New System.Windows.Forms.Button()
Me.TextBox1 = New System.Windows.Forms.TextBox()
Me.Label2 = New System.Windows.Forms.Label()
Me.Label3 = New System.Windows.Forms.Label()
Me.Label4 = New System.Windows.Forms.Label()
Me.localsymptoms = New System.Windows.Forms.ListBox()
Me.Label5 = New System.Windows.Forms.Label()
Me.searchbox = New System.Windows.Forms.TextBox()
CType(Me.analyze, System.ComponentModel.ISupportInitialize).BeginInit()
Me.MenuStrip1.SuspendLayout()
Me.SuspendLayout()
'
'inquiry
'
Me.inquiry.Location = New System.Drawing.Point(103, 117)
Me.inquiry.Margin = New System.Windows.Forms.Padding(4)
Me.inquiry.Multiline = True
Me.inquiry.Name = "inquiry"
Me.inquiry.Size = New System.Drawing.Size(569, 101)
Me.inquiry.TabIndex = 0
'
'resultslist
'
Me.resultslist.FormattingEnabled = True
Me.resultslist.IntegralHeight = False
Me.resultslist.ItemHeight = 16
Me.resultslist.Location = New System.Drawing.Point(332, 292)
Me.resultslist.Margin = New System.Windows.Forms.Padding(4)
Me.resultslist.Name = "resultslist"
Me.resultslist.Size = New System.Drawing.Size(309, 308)
Me.resultslist.TabIndex = 1
Me.resultslist.Visible = False
'
'results
'
Me.results.Location = New System.Drawing.Point(651, 255)
Me.results.Margin = New System.Windows.Forms.Padding(4)
Me.results.Multiline = True
Me.results.Name = "results"
Me.results.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.results.Size = New System.Drawing.Size(295, 345)
Me.results.TabIndex = 2
'
'analyze
'
Me.analyze.Image = CType(resources.GetObject("analyze.Image"), System.Drawing.Image)
Me.analyze.Location = New System.Drawing.Point(681, 117)
Me.analyze.Margin = New System.Windows.Forms.Padding(4)
Me.analyze.Name = "analyze"
Me.analyze.Size = New System.Drawing.Size(132, 102)
Me.analyze.TabIndex = 97
Me.analyze.TabStop = False
'
'selectionlist
'
Me.selectionlist.FormattingEnabled = True
Me.selectionlist.IntegralHeight = False
Me.selectionlist.ItemHeight = 16
Me.selectionlist.Location = New System.Drawing.Point(20, 255)
Me.selectionlist.Margin = New System.Windows.Forms.Padding(4)
Me.selectionlist.Name = "selectionlist"
Me.selectionlist.Size = New System.Drawing.Size(295, 345)
Me.selectionlist.Sorted = True
Me.selectionlist.TabIndex = 98
'
'MenuStrip1
'
Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProjectToolStripMenuItem, Me.PredefinedInquiriesToolStripMenuItem, Me.HelpToolStripMenuItem})
Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
Me.MenuStrip1.Name = "MenuStrip1"
Me.MenuStrip1.Size = New System.Drawing.Size(985, 28)
Me.MenuStrip1.TabIndex = 99
Me.MenuStrip1.Text = "MenuStrip1"
'
'ProjectToolStripMenuItem
'
Me.ProjectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackF3ToolStripMenuItem, Me.ExitToolStripMenuItem})
Me.ProjectToolStripMenuItem.Name = "ProjectToolStripMenuItem"
Me.ProjectToolStripMenuItem.Size = New System.Drawing.Size(69, 24)
Me.ProjectToolStripMenuItem.Text = "Project"
'
'BackF3ToolStripMenuItem
'
Me.BackF3ToolStripMenuItem.Name = "BackF3ToolStripMenuItem"
Me.BackF3ToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
Me.BackF3ToolStripMenuItem.Text = "<--- back (F3)"
'
'ExitToolStripMenuItem
'
Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
Me.ExitToolStripMenuItem.Text = "Exit"
'
'PredefinedInquiriesToolStripMenuItem
'
Me.PredefinedInquiriesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem, Me.HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem, Me.MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem, Me.HeadacheLightSoundvisionnauseaauraToolStripMenuItem, Me.ParkinsonsTremorhandarmFootToolStripMenuItem, Me.AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem, Me.TumourCausingPsyhchiatricSymptomsToolStripMenuItem, Me.AdolescentWithAuditoryHallucinationsToolStripMenuItem})
Me.PredefinedInquiriesToolStripMenuItem.Name = "PredefinedInquiriesToolStripMenuItem"
Me.PredefinedInquiriesToolStripMenuItem.Size = New System.Drawing.Size(155, 24)
Me.PredefinedInquiriesToolStripMenuItem.Text = "Predefined Inquiries"
'
'SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem
'
Me.SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem.Name = "SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem"
Me.SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem.Size = New System.Drawing.Size(1090, 26)
Me.SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem.Text = "severe headache,double vision,dizziness upon standing,feeling faint on standing " & _
    "up,sweating"
'
'HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem
'
Me.HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem.Name = "HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestricted" & _
    "temperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem"
Me.HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem.Size = New System.Drawing.Size(1090, 26)
Me.HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem.Text = "headache (worse ever; like an explosion),walking,weakness,stiff neck or neck move" & _
    "ment restricted,temperature or fever,abdominal pain, light sensitivity "
'
'MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem
'
Me.MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem.Name = "MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem"
Me.MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem.Size = New System.Drawing.Size(1090, 26)
Me.MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem.Text = "motivation,depression,suicidal thoughts,behaviour.mood swings"
'
'HeadacheLightSoundvisionnauseaauraToolStripMenuItem
'
Me.HeadacheLightSoundvisionnauseaauraToolStripMenuItem.Name = "HeadacheLightSoundvisionnauseaauraToolStripMenuItem"
Me.HeadacheLightSoundvisionnauseaauraToolStripMenuItem.Size = New System.Drawing.Size(1090, 26)
Me.HeadacheLightSoundvisionnauseaauraToolStripMenuItem.Text = "Migraine - headache, light, sound,vision,nausea,aura"
'
'ParkinsonsTremorhandarmFootToolStripMenuItem
'
Me.ParkinsonsTremorhandarmFootToolStripMenuItem.Name = "ParkinsonsTremorhandarmFootToolStripMenuItem"
Me.ParkinsonsTremorhandarmFootToolStripMenuItem.Size = New System.Drawing.Size(1090, 26)
Me.ParkinsonsTremorhandarmFootToolStripMenuItem.Text = "Parkinson's - tremor,hand,arm, foot"
'
'AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem
'
Me.AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem.Name = "AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressym" & _
    "ptomsProgressivelyWorseToolStripMenuItem"
Me.AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem.Size = New System.Drawing.Size(1090, 26)
Me.AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem.Text = "adolescent,dizziness or vertigo, nausea,feeling unwell, weight loss,convulsions or" & _
    " seizures,symptoms progressively worse"
'
'TumourCausingPsyhchiatricSymptomsToolStripMenuItem
'
Me.TumourCausingPsyhchiatricSymptomsToolStripMenuItem.Name = "TumourCausingPsyhchiatricSymptomsToolStripMenuItem"
Me.TumourCausingPsyhchiatricSymptomsToolStripMenuItem.Size = New System.Drawing.Size(1090, 26)
Me.TumourCausingPsyhchiatricSymptomsToolStripMenuItem.Text = "tumour causing psychiatric symptoms"
'
'AdolescentWithAuditoryHallucinationsToolStripMenuItem
'
Me.AdolescentWithAuditoryHallucinationsToolStripMenuItem.Name = "AdolescentWithAuditoryHallucinationsToolStripMenuItem"
Me.AdolescentWithAuditoryHallucinationsToolStripMenuItem.Size = New System.Drawing.Size(1090, 26)
Me.AdolescentWithAuditoryHallucinationsToolStripMenuItem.Text = "adolescent with auditory hallucinations"
'
'HelpToolStripMenuItem
'
Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OverviewToolStripMenuItem})
Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(55, 24)
Me.HelpToolStripMenuItem.Text = "Help"
'
'OverviewToolStripMenuItem
'
Me.OverviewToolStripMenuItem.Name = "OverviewToolStripMenuItem"
Me.OverviewToolStripMenuItem.Size = New System.Drawing.Size(153, 26)
Me.OverviewToolStripMenuItem.Text = "Overview"
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.Location = New System.Drawing.Point(16, 114)
Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(46, 16)
Me.Label1.TabIndex = 100
Me.Label1.Text = "Inquiry"
'
'Button1
'
Me.Button1.Location = New System.Drawing.Point(821, 118)
Me.Button1.Margin = New System.Windows.Forms.Padding(4)
Me.Button1.Name = "Button1"
Me.Button1.Size = New System.Drawing.Size(111, 31)
Me.Button1.TabIndex = 101
Me.Button1.Text = "Clear"
Me.Button1.UseVisualStyleBackColor = True
'
'Button2
'
Me.Button2.Location = New System.Drawing.Point(821, 156)
Me.Button2.Margin = New System.Windows.Forms.Padding(4)
Me.Button2.Name = "Button2"
Me.Button2.Size = New System.Drawing.Size(111, 31)
Me.Button2.TabIndex = 102
Me.Button2.Text = "Remove Last"
Me.Button2.UseVisualStyleBackColor = True
'
'TextBox1
'
Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
Me.TextBox1.Enabled = False
Me.TextBox1.Location = New System.Drawing.Point(37, 38)
Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
Me.TextBox1.Multiline = True
Me.TextBox1.Name = "TextBox1"
Me.TextBox1.Size = New System.Drawing.Size(893, 70)
Me.TextBox1.TabIndex = 104
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.Location = New System.Drawing.Point(328, 272)
Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(52, 16)
Me.Label2.TabIndex = 105
Me.Label2.Text = "Results"
Me.Label2.Visible = False
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.Location = New System.Drawing.Point(20, 235)
Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(138, 16)
Me.Label3.TabIndex = 106
Me.Label3.Text = "High Level Symptoms"
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.Location = New System.Drawing.Point(651, 235)
Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(85, 16)
Me.Label4.TabIndex = 107
Me.Label4.Text = "Display Area"
'
'localsymptoms
'
Me.localsymptoms.FormattingEnabled = True
Me.localsymptoms.IntegralHeight = False
Me.localsymptoms.ItemHeight = 16
Me.localsymptoms.Location = New System.Drawing.Point(324, 324)
Me.localsymptoms.Margin = New System.Windows.Forms.Padding(4)
Me.localsymptoms.Name = "localsymptoms"
Me.localsymptoms.Size = New System.Drawing.Size(297, 276)
Me.localsymptoms.Sorted = True
Me.localsymptoms.TabIndex = 108
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.Location = New System.Drawing.Point(329, 235)
Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(50, 16)
Me.Label5.TabIndex = 109
Me.Label5.Text = "Search"
'
'searchbox
'
Me.searchbox.Location = New System.Drawing.Point(392, 226)
Me.searchbox.Margin = New System.Windows.Forms.Padding(4)
Me.searchbox.Name = "searchbox"
Me.searchbox.Size = New System.Drawing.Size(239, 22)
Me.searchbox.TabIndex = 110
'
'BrainAnalysisIRC
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(985, 663)
Me.Controls.Add(Me.searchbox)
Me.Controls.Add(Me.Label5)
Me.Controls.Add(Me.localsymptoms)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.TextBox1)
Me.Controls.Add(Me.Button2)
Me.Controls.Add(Me.Button1)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.selectionlist)
Me.Controls.Add(Me.analyze)
Me.Controls.Add(Me.results)
Me.Controls.Add(Me.resultslist)
Me.Controls.Add(Me.inquiry)
Me.Controls.Add(Me.MenuStrip1)
Me.DoubleBuffered = True
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.KeyPreview = True
Me.MainMenuStrip = Me.MenuStrip1
Me.Margin = New System.Windows.Forms.Padding(4)
Me.Name = "BrainAnalysisIRC"
Me.Text = "EVVINIA-Doctor Brain Analysis 1"
Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
CType(Me.analyze, System.ComponentModel.ISupportInitialize).EndInit()
Me.MenuStrip1.ResumeLayout(False)
Me.MenuStrip1.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents inquiry As System.Windows.Forms.TextBox
    Friend WithEvents resultslist As System.Windows.Forms.ListBox
    Friend WithEvents results As System.Windows.Forms.TextBox
    Friend WithEvents analyze As System.Windows.Forms.PictureBox
    Friend WithEvents selectionlist As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackF3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PredefinedInquiriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SevereHeadachedoubleVisiondizzinessUponStandingcoldSweatsfeelingFaintOnStandingUpsweatingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeadacheworseEverLikeAnExplosionwalkingweaknessstiffNeckOrNeckMovementRestrictedtemperatureOrFeverabdominalPainLightSensitivityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MotivationdepressionsuicidalThoughtsbehaviormoodSwingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeadacheLightSoundvisionnauseaauraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParkinsonsTremorhandarmFootToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents localsymptoms As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents searchbox As System.Windows.Forms.TextBox
    Friend WithEvents AdolescentdizzinessOrVertigoNauseafeelingUnwellWeightLossconvulsionsOrSeizuressymptomsProgressivelyWorseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TumourCausingPsyhchiatricSymptomsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdolescentWithAuditoryHallucinationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
