<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Analysis1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents List7 As ListBox
    Friend WithEvents ProbabilityCalculationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label3 As Label
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents historytextbox As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Button2 As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents LabURL1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents SymptomSignAssociationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SignificanceOfProbability100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Textabovelist As TextBox
    Friend WithEvents patrealage As TextBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents highlevelpattern As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents IncludePoisonsDrugReactionsEnvironmentalExposureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IgnoreSingleMatchesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TraceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TraceOnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TraceOffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowTraceResultsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllowInquiryClarificationQuestionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents PreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DismissPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Analysis1PrintingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InsertToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecentlyReturnedFromToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Analysis1OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PatientRecordsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReloadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HowToSelectSymptomssignsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MostCommonDiagnosisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HypertensionhighBloodPressureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HyperlipidemiaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DiabetesbloodGlucoseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackPainToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnxietyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HypothyroidismToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GastroesophagealRefluxDiseaseWithoutEsophagitisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnginaOrAtheroscleroticHeartDiseaseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button5 As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents medicationsbox As TextBox
    Friend WithEvents Button6 As Button
    Friend WithEvents TypicalCancerSpreadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProstateCancerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BreastCancerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SymptomsOfCancerSpreadingToBonesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SymptomsOfCancerSpreadingToLiverToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SymptomsOfCancerSpreadingToLungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SymptomsOfCancerSpreadingToBrainToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CancerCanSpreadmetastasizeEvenAfterItAppearsToHaveClearedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BladderCancerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SymptomsOfBladderCancerSpreadingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SymptomsOfCancerSpreadingToPancreasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SymptomsOfCancerSpreadingToKidneyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UterusCancerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button7 As Button
    Friend WithEvents WebBrowserFullViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebBrowserHalfViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HideWebBrowserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents VScrollBar1 As VScrollBar
    Friend WithEvents RandomlySelectInquiryElementAsClueToDiagnosisToolStripMenuItem As ToolStripMenuItem
End Class
