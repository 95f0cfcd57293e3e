''' <summary>Analysis 1 (general symptoms): the analysis, its lists, options and patient data.</summary>
Public Class Analysis1Tests
    Public Sub New()
        TestHost.Start()
    End Sub

    Private Const Inquiry As String = "temperature or fever,sore throat,catarrh or runny nose"

    ''' <summary>Analysis Choices > Analysis 1 on the main window, activated as the window manager does.</summary>
    Friend Shared Function Open() As Analysis1
        Dim a As Analysis1 = Nothing
        Ui.Run(Sub()
                   TestHost.Forms.StartupForm.Analysis1ToolStripMenuItem.PerformClick()
                   a = TestHost.Forms.Analysis1
                   Ui.Raise(a, "OnActivated")
                   a.Button3.PerformClick()
                   a.Button5.PerformClick()
               End Sub)
        Return a
    End Function

    Friend Shared Sub Analyse(a As Analysis1, terms As String, Optional answer As Action(Of Form) = Nothing)
        a.Text1.Text = terms
        Ui.Run(Sub() Ui.Raise(a.analyze, "OnClick"), answer)
    End Sub

    Private Shared Function Items(l As ListBox) As String()
        Return l.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    Private Shared Function Ranked(a As Analysis1) As String()
        Return Items(a.ListBox1).Select(Function(s) s.Substring(3, s.IndexOf("[") - 3).Trim()).ToArray()
    End Function

    Private Shared Sub Click(c As Control, Optional answer As Action(Of Form) = Nothing)
        Ui.Run(Sub() Ui.Raise(c, "OnClick"), answer)
    End Sub

    <Fact>
    Public Sub TheAnalysisRanksTheInquiryAndShowsEachRowsViews()
        Dim a As Analysis1 = Open()
        Analyse(a, "")
        Assert.Empty(Ui.Said)
        a.patrealage.Text = "150"
        Analyse(a, Inquiry)
        a.patrealage.Text = ""
        Assert.Contains(Ui.Said, Function(s) s.Contains("Age must be between 0 And 130"))

        Analyse(a, Inquiry)
        ' The scores depend on whether the compilation matrix is built (its symptom groups), the
        ' order does not.
        Assert.Equal("Influenza", a.text9.Text)
        Assert.Equal({"Common Cold", "Streptococcal Sore Throat"}, {a.text10.Text, a.text11.Text}.OrderBy(Function(n) n))
        Assert.True(Val(a.text3.Text) >= 98 And Val(a.text3.Text) > Val(a.text5.Text) And Val(a.text5.Text) >= Val(a.text7.Text))
        Assert.StartsWith("temperature or fever, headache/s", a.text4.Text)
        Assert.Equal({"Influenza", a.text10.Text, a.text11.Text, "Measles"}, Ranked(a).Take(4).ToArray())
        Assert.Contains("headache/s", Items(a.List5))
        Assert.Contains("Times symptom/sign/etc. appears in short listed conditions", a.Text22.Text)
        Ui.Run(Sub() a.Button7.PerformClick())
        Assert.True(a.ListBox1.Visible)
        Ui.Run(Sub() a.Button7.PerformClick())
        Assert.False(a.ListBox1.Visible)
        a.VScrollBar1.Value = 3
        Ui.Run(Sub() Ui.Raise(a.VScrollBar1, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 3)))
        Assert.Equal("Measles", a.text9.Text)
        a.VScrollBar1.Value = 0
        Ui.Run(Sub() Ui.Raise(a.VScrollBar1, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 0)))
        Assert.Equal("Influenza", a.text9.Text)

        Click(a.text3)
        Assert.Equal("Inquiry items matched", a.Text22.Lines(0))
        Click(a.text9)
        Assert.StartsWith("An acute viral infection of the nose, throat and lungs", a.Text22.Text)
        Click(a.labpattern)
        Assert.StartsWith("Strong indicators", a.Text22.Text)
        Click(a.labdiagnosis)
        Assert.Equal("Common Cold", a.Text22.Lines(0))
        Click(a.labcauses)
        Assert.Contains("Influenza A or B virus spread by droplets", a.Text22.Text)
        Click(a.labincidence)
        Assert.Equal("Very common; seasonal epidemics every winter.", a.Text22.Text)
        Ui.Run(Sub() a.Command3.PerformClick())
        Assert.True(TestHost.Forms.DiseaseEntry.Visible)
        TestHost.Forms.DiseaseEntry.Hide()

        ' Pneumonia's field 54 is the link shown with its details, opened in the embedded browser.
        Analyse(a, "cough,sweating,rapid breathing")
        Assert.Equal("Pneumonia", a.text9.Text)
        Click(a.text9)
        Assert.Equal("http://localhost:8080/index.html", a.LabURL1.Text)
        Assert.True(a.LabURL1.Visible)
        Click(a.LabURL1)
        Assert.Empty(Ui.Said)
        Assert.True(a.WebBrowser1.Visible)
        a.WebBrowser1.Visible = False
    End Sub

    <Fact>
    Public Sub OKBuildsTheCompilationMatrixTheNextStartReadsBackAndItsListsFeedTheInquiry()
        Dim compile As String = Path.Combine(TestHost.DataFolder, "Compile")
        Dim wasRead As Boolean = gcompileread
        Dim a As Analysis1 = Open()
        Try
            Ui.Run(Sub() a.Button2.PerformClick())
            Assert.False(a.Panel1.Visible)
            Assert.True(File.Exists(compile))
            Assert.Contains("abdominal pain", Items(a.List1))
            Assert.Contains("Infection", a.Combo2.Items.Cast(Of Object).Select(Function(o) CStr(o)))
            Assert.Contains(File.ReadAllLines(compile), Function(l) l = "Fcontact with infected person" OrElse l = "Rcontact with infected person")

            ' Side lists: search, pick, history.
            a.Text21.Text = "cough"
            Assert.Equal({"cough"}, Items(a.List1).Where(Function(s) s.Contains("cough")).Take(1).ToArray())
            a.Text1.Text = "sneezing"
            Ui.Run(Sub() a.List1.SelectedItem = "cough")
            Assert.Equal("sneezing,cough", a.Text1.Text)
            Analyse(a, Inquiry)
            Ui.Run(Sub() a.List2.SelectedItem = "elderly")
            Assert.Contains(Ui.Said, Function(s) s.Contains("Disorders consistent with history (Influenza,Pneumonia)"))
            Assert.Equal("elderly", a.historytextbox.Text)
            Analyse(a, Inquiry)
            Assert.Contains(Ui.Said, Function(s) s.Contains("Based on patient history some disorders that were adjusted: Influenza,Pneumonia"))
            Ui.Run(Sub() a.Button5.PerformClick())
            Ui.Run(Sub() a.List5.SelectedItem = "headache/s")
            Assert.Equal(Inquiry & ",headache/s", a.Text1.Text)

            ' The next start reads Compile back and the main window no longer warns.
            Array.Clear(CombinedSymptoms, 0, CombinedSymptoms.Length)
            Assert.True(TestHost.RunStartSequence())
            Assert.True(gcompileread)
            Assert.Contains("abdominal pain", CombinedSymptoms)
            Dim main As StartupForm = TestHost.Forms.StartupForm
            gform1active = False
            Ui.Run(Sub()
                       main.Show()
                       Ui.Raise(main, "OnActivated")
                   End Sub)
            Assert.DoesNotContain(Ui.Said, Function(s) s.Contains("No Compilation Matrix"))
            main.Hide()
        Finally
            File.Delete(compile)
            gcompileread = wasRead
        End Try
    End Sub
End Class
