Partial Class BrainAnalysis
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnSamp8 As ToolStripMenuItem
    Friend WithEvents mnSamp9 As ToolStripMenuItem
    Friend WithEvents mnSample10 As ToolStripMenuItem
    Friend WithEvents mnSamp15 As ToolStripMenuItem
    Friend WithEvents mnSamp11 As ToolStripMenuItem
    Friend WithEvents mnSamp13 As ToolStripMenuItem
    Friend WithEvents mnSamp14 As ToolStripMenuItem
    Friend WithEvents mnSamp16a As ToolStripMenuItem
    Friend WithEvents mnSamp16 As ToolStripMenuItem
    Friend WithEvents mnSamp12 As ToolStripMenuItem
    Friend WithEvents mnSampe17 As ToolStripMenuItem
    Friend WithEvents mnRepPsych As ToolStripMenuItem
    Friend WithEvents mnRepMig As ToolStripMenuItem
    Friend WithEvents mnOpen As ToolStripMenuItem
    Friend WithEvents mnRepInf As ToolStripMenuItem
    Friend WithEvents mnSamp7 As ToolStripMenuItem
    Friend WithEvents mnSamp6 As ToolStripMenuItem
    Friend WithEvents mnRepTIA As ToolStripMenuItem
    Friend WithEvents mnRepAppInc As ToolStripMenuItem
    Friend WithEvents mnrepvot1 As ToolStripMenuItem
    Friend WithEvents mnRepMigTrig As ToolStripMenuItem
    Friend WithEvents mnRepStroke As ToolStripMenuItem
    Friend WithEvents mnRepMisd As ToolStripMenuItem
    Friend WithEvents mnSamples As ToolStripMenuItem
    Friend WithEvents mnSamp1 As ToolStripMenuItem
    Friend WithEvents mnSamp2 As ToolStripMenuItem
    Friend WithEvents mnSamp3 As ToolStripMenuItem
    Friend WithEvents mnSamp4 As ToolStripMenuItem
    Friend WithEvents mnSamp5 As ToolStripMenuItem
    Friend WithEvents mnProject As ToolStripMenuItem
    Friend WithEvents mnExit As ToolStripMenuItem
    Friend WithEvents mnsampaneuart As ToolStripMenuItem
    Friend WithEvents mnsampaneuhead As ToolStripMenuItem
    Friend WithEvents mnsamplkeflu As ToolStripMenuItem
    Friend WithEvents mnsampmig1 As ToolStripMenuItem
End Class
