' Scores a list of candidate illnesses against the user's inquiry and builds a printable preview
' of the results. The candidates sit in two parallel 1-based arrays: saveitpat holds pattern
' indexes and ends at the first zero entry, and saveitsingle holds each candidate's score at the
' same position. Each rule method reads goriginalinquiry, changes saveitsingle in place, and logs
' its change through TraceAlgorithmResults when gtraceillnessname is non-empty. The preview
' handler writes the same arrays as text into RichTextBox1, and the print handler prints whatever
' RichTextBox1 holds at that moment.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

#Region "Analysis Rules"

    ''' <summary>
    ''' Moves each candidate's score toward the share of listed symptom terms that its translated
    ''' pattern has, compared with the inquiry. The same term list is checked on both sides, so the
    ''' two counts can be compared.
    ''' </summary>
    Private Sub FreeFormMatching()

        Dim Countws As Integer = 0

        Dim Tvar As String
        Dim Counter As Integer
        Dim Total As Integer

        ' UCase makes every check below case-insensitive. Each term adds at most 1 however often
        ' it appears, but overlapping terms add separately: "SEVERE HEADACHE" also matches
        ' "HEADACHE" and counts 2.
        Tvar = UCase(goriginalinquiry)

        If inStr(Tvar, "ANXIETY") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "ANEMIA") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "ANAEMIA") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "ABDOMINAL CRAMP") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "ABDOMINAL MASS") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "BEHAV") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "BRADYCARDIA") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "BLOOD VESSEL") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "BRUISING") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "CHEST MASS") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "CHEST PAIN") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "CLUMS") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "CONSTIP") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "DIARR") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "DISCOMFORT AND STIFFNESS") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "EYE") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "FAINT") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "FLANK PAIN") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "HALLUCINATION") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "HEARING") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "HEARTBEAT") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "HEADACHE") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "HIGH BLOOD") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "HIGH FEVER") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "INFECTION") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "INFLAM") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "JAUNDICE") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "JOINT") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "MENTAL") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "PALE SKIN (PALLOR)") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "RADIATING") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "RECURRENT INFECTIONS") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "SEIZURE") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "SEVERE HEADACHE") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "SPEECH") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "SLEEP") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "SWEATING") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "SWALLOW") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "TACHYCARDIA") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "THROAT") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "URIN") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "VERTIGO") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "VOMIT") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "WHEEZ") > 0 Then Countws = Countws + 1
        If inStr(Tvar, "WIDESPREAD SKIN") > 0 Then Countws = Countws + 1

        Total = Countws
        ' An inquiry with none of the terms would make Total zero and the division below
        ' impossible, so no score changes in that case.
        If Total = 0 Then Exit Sub

        Counter = 1
        ' Stops at the first zero in saveitpat, so every candidate array must end with a zero
        ' entry.
        Do While saveitpat(Counter) <> 0

            Countws = 0

            ' Each candidate's count starts again from zero, while Total keeps the inquiry's
            ' count.
            Tvar = UCase(gxlatedpattern(saveitpat(Counter)))

            If inStr(Tvar, "ANXIETY") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "ANEMIA") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "ANAEMIA") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "ABDOMINAL CRAMP") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "ABDOMINAL MASS") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "BEHAV") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "BRADYCARDIA") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "BRUISING") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "BLOOD VESSEL") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "CHEST MASS") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "CHEST PAIN") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "CLUMS") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "CONSTIP") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "DIARR") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "DISCOMFORT AND STIFFNESS") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "EYE") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "FAINT") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "FLANK PAIN") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "HALLUCINATION") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "HEARING") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "HEARTBEAT") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "HEADACHE") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "HIGH BLOOD") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "HIGH FEVER") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "INFECTION") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "INFLAM") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "JAUNDICE") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "JOINT") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "MENTAL") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "PALE SKIN (PALLOR)") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "RADIATING") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "RECURRENT INFECTIONS") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "SEIZURE") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "SEVERE HEADACHE") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "SLEEP") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "SPEECH") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "SWEATING") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "SWALLOW") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "TACHYCARDIA") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "THROAT") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "URIN") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "VERTIGO") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "VOMIT") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "WHEEZ") > 0 Then Countws = Countws + 1
            If inStr(Tvar, "WIDESPREAD SKIN") > 0 Then Countws = Countws + 1

            ' A candidate whose pattern has none of the terms keeps its score, so the rule only
            ' ever rewards candidates.
            If Countws > 0 Then
                ' Integer / Integer gives a fractional result in VB, so no truncation happens. A
                ' pattern can match more terms than the inquiry: 5 against 2 gives 2.5, which is
                ' capped at 1.
                Dim ff As Single = Countws / Total
                If ff > 1 Then ff = 1
                ' Averages the old score with the ratio. For example, inquiry 4 terms, pattern 2,
                ' old score 0.8 gives ff 0.5 and a new score of 0.65.
                saveitsingle(Counter) = (saveitsingle(Counter) + ff) / 2

                If gtraceillnessname <> "" Then TraceAlgorithmResults(Counter, "free form matching prob", saveitsingle(Counter), "")

            End If

            Counter = Counter + 1
        Loop

    End Sub

    Private Sub AdjustLowFrequency()

        Dim IllArray(20) As String
        Dim IllFreqArray(20) As Integer

    End Sub

    ''' <summary>
    ''' Halves the score of strong candidates whose pattern has no skin-related word, but only when
    ''' the inquiry itself mentions one.
    ''' </summary>
    Private Sub ReduceIfInquiryHasRashPatternDoesnt()

        Dim inquirycontainsderm As Integer
        Dim Counter As Integer
        Dim Tvar As String

        Tvar = UCase(goriginalinquiry)

        inquirycontainsderm = 0

        ' Each InStr runs only while no earlier word has matched, so inquirycontainsderm ends up
        ' as the position of the first listed word found, or 0 if none is found.
        inquirycontainsderm = InStr(Tvar, "SKIN")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "DERMAT")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "RASH")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "PLAQUE")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "ACNE")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "PAPUL")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "BLISTER")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "BLEMISH")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "ACNE")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "PATCH")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "WEAL")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "WHEAL")
        If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "CANCER")
        ' Inquiries with no skin word leave every score unchanged.
        If inquirycontainsderm = 0 Then Exit Sub

        Counter = 1
        Do While saveitpat(Counter) <> 0

            Tvar = UCase(gxlatedpattern(saveitpat(Counter)))

            ' The pattern list also accepts "LESION", which the inquiry list does not check.
            inquirycontainsderm = InStr(Tvar, "SKIN")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "ACNE")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "DERMAT")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "RASH")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "PLAQUE")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "ACNE")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "PAPUL")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "PATCH")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "BLISTER")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "BLEMISH")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "WEAL")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "LESION")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "WHEAL")
            If inquirycontainsderm = 0 Then inquirycontainsderm = InStr(Tvar, "CANCER")

            If inquirycontainsderm = 0 Then
                ' Only scores above 0.4 are cut. For example, 0.7 becomes 0.35, while 0.4 or lower
                ' stays as it is. A halved score can fall below the threshold.
                If saveitsingle(Counter) > 0.4 Then
                    saveitsingle(Counter) = saveitsingle(Counter) / 2
                    If gtraceillnessname <> "" Then TraceAlgorithmResults(Counter, "MPDRM No dermatitis suggestion in the pattern", saveitsingle(Counter), "")
                End If
            End If

            Counter = Counter + 1
        Loop

    End Sub

    ''' <summary>
    ''' Applies a rule for one combination: the especially-relevant text mentions postmenopause and
    ''' the inquiry mentions unusual vaginal bleeding.
    ''' </summary>
    Private Sub SpecificEspeciallyRules()

        Dim postmenopause As Integer
        Dim unusualbleeding As Integer
        Dim FoundPostmenopause As Boolean
        Dim FoundBleeding As Boolean
        Dim FoundBoth As Boolean
        Dim Counter As Integer
        Dim Tvar As String

        'A postmenopausal woman with unusual vaginal bleeding is suspicious of having endometrial cancer, or polypus 
        'Or HRT with progestins. E02 elaborates this priority.

        If ganalysis1especially = "" Then Exit Sub

        FoundBoth = False
        ' The postmenopause word is searched in ganalysis1especially, but the bleeding phrase is
        ' searched in the inquiry. Both must be present, or the method leaves all scores as they
        ' are.
        postmenopause = InStr(UCase(ganalysis1especially), "POSTMENOPAUSE")
        If postmenopause > 0 Then FoundPostmenopause = True

        unusualbleeding = InStr(UCase(goriginalinquiry), "UNUSUAL VAGINAL BLEEDING")
        If unusualbleeding > 0 Then FoundBleeding = True

        If postmenopause > 0 And unusualbleeding > 0 Then FoundBoth = True

        If FoundBoth = False Then Exit Sub

        Counter = 1
        Do While saveitpat(Counter) <> 0
            ' The illness name is compared as a whole uppercased string, so only an exact
            ' translated name gets through the checks below.
            Tvar = UCase(TranslateDescription(illness(saveitpat(Counter))))

            If FoundBleeding = True And FoundPostmenopause = True And Tvar = "ENDOMETRIAL CARCINOMA" Then
                ' Averages with 1, pulling the score up halfway to certainty. For example, 0.6
                ' becomes 0.8.
                saveitsingle(Counter) = (saveitsingle(Counter) + 1) / 2
                If gtraceillnessname <> "" Then TraceAlgorithmResults(Counter, "MPE02 strong candidate given postmenopause", saveitsingle(Counter), "")
            End If

            If FoundBleeding = True And FoundPostmenopause = True And Tvar = "INCORRECT CONTRACEPTIVE PILL" Then
                ' Halving pushes this candidate down. For example, 0.5 becomes 0.25.
                saveitsingle(Counter) = saveitsingle(Counter) / 2
                If gtraceillnessname <> "" Then TraceAlgorithmResults(Counter, "MPE02 unlikely cnadidate", saveitsingle(Counter), "")
            End If

            Counter = Counter + 1
        Loop

    End Sub
    Private Sub ZetoneDummmy()

    End Sub

#End Region

#Region "Print/Preview"

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviewToolStripMenuItem.Click
        ' Any error jumps to the end. If it happens before RichTextBox1.Text is set, the preview
        ' box is neither filled nor shown.
        On Error GoTo L0
        Dim timenow As String = CStr(TimeOfDay)
        Dim listtext As String
        Dim percent As String
        ' The header carries today's date in day-month name-year form, for example 05-Mar-2024.
        Dim previewtext As String = "EVVINIA-Doctor Analysis 1  " & DateTime.Today.ToString("dd-MMM-yyyy")
        previewtext = previewtext & vbCrLf
        previewtext = previewtext & vbCrLf & "Inquiry: " & Text1.Text
        previewtext = previewtext & vbCrLf
        If historytextbox.Text <> "" Then
            previewtext = previewtext & vbCrLf & "History: " & historytextbox.Text
            previewtext = previewtext & vbCrLf
        End If
        If Textabovelist.Text <> "" Then
            previewtext = previewtext & vbCrLf & "Especially Relevant: " & Textabovelist.Text
            previewtext = previewtext & vbCrLf
        End If
        listtext = ""
        Dim ptr As Integer
        ptr = 1
        ' Stops at the zero entry or after 199 rows, whichever comes first.
        Do While saveitpat(ptr) <> 0 And ptr < 200
            ' The score is turned into a whole percent and padded to three characters, so 0.05
            ' gives "  5", 0.857 gives " 86" and 1 gives "100". Mid cuts anything longer to three
            ' characters.
            percent = CStr(CInt(saveitsingle(ptr) * 100))
            If Len(percent) = 1 Then percent = "  " & percent
            If Len(percent) = 2 Then percent = " " & percent
            percent = Mid(percent, 1, 3)
            If Not gsortbymatches Then listtext = listtext & vbCrLf & percent
            ' In match-count mode the count replaces the percent. Str puts a leading space before
            ' non-negative numbers.
            If gsortbymatches Then listtext = listtext & vbCrLf & Str(saveitmatches(ptr))
            listtext = listtext & "   " & TranslateDescription(illness(saveitpat(ptr)))
            ptr = ptr + 1
        Loop
        ' listtext starts with a line break, so these three spaces land at the end of the header
        ' line rather than before the first row.
        previewtext = previewtext & "   " & listtext
        RichTextBox1.Text = previewtext
        ' The preview takes Text22's exact position and size, so it covers that control while
        ' visible.
        RichTextBox1.Top = Text22.Top
        RichTextBox1.Width = Text22.Width
        RichTextBox1.Height = Text22.Height
        RichTextBox1.Left = Text22.Left
        RichTextBox1.Visible = True
L0:
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        ' Errors are ignored, so the preview is hidden and the form brought forward even if
        ' printing fails.
        On Error Resume Next
        My.Printer.Print(RichTextBox1.Text)
        RichTextBox1.Visible = False
        Me.BringToFront()
    End Sub

    Private Sub DismissPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DismissPreviewToolStripMenuItem.Click
        RichTextBox1.Visible = False
    End Sub

    Private Sub Analysis1PrintingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Analysis1PrintingToolStripMenuItem.Click
        ' Both globals are set before the Databank form is shown, so they already hold these
        ' values when it appears.
        gwantdoctitle = "Analysis 1 - Printing"
        gdatabankdatabasename = "helpfile"
        My.Forms.Databank.Show()
    End Sub

#End Region

    Private Sub RecentlyReturnedFromToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecentlyReturnedFromToolStripMenuItem.Click
        ' The ". " separator is added only when there is earlier text. For example, "Diabetic"
        ' becomes "Diabetic. Recently returned from ", ready for the user to finish the sentence.
        If historytextbox.Text = "" Then
            historytextbox.Text = "Recently returned from "
        Else
            historytextbox.Text = historytextbox.Text & ". Recently returned from "
        End If
    End Sub

    Private Sub CurrentMedicationsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Follows the same pattern as the travel phrase: "Current medications " is appended after
        ' ". " only if the box already has text.
        If historytextbox.Text = "" Then
            historytextbox.Text = "Current medications "
        Else
            historytextbox.Text = historytextbox.Text & ". Current medications "
        End If
    End Sub

    Private Sub Analysis1OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Analysis1OptionsToolStripMenuItem.Click
        gwantdoctitle = "Analysis 1 - Options"
        ' The wait cursor covers the time taken to open the Databank form and is reset afterward.
        Me.Cursor = Cursors.WaitCursor
        gdatabankdatabasename = "helpfile"
        My.Forms.Databank.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Text21_GotFocus(sender As Object, e As EventArgs) Handles Text21.GotFocus
        ' HideLists runs first and List1 is made visible afterward, so List1 ends up shown
        ' whatever HideLists did to it. Setting checkbox to 0 and swapping label18 for label18b
        ' happen with it.
        HideLists()
        checkbox = 0
        List1.Visible = True
        label18.Visible = False
        label18b.Visible = True
    End Sub

End Class
