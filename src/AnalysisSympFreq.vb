' A form that lets the user pick up to three condition categories and lists the disease entries
' filed under them. It also counts how often each comma-separated symptom or sign word occurs
' across those entries' patterns. analyze_Click fills List1 with the matching diseases and records
' their indexes in saveitpat and userflags. It then tallies the words into the parallel gbigone
' (word) and gbigone2 (count as text) arrays and writes each word and count to List2 and List3.
' Picking a word in List2 or List3 narrows List1 through userflags, and picking a disease in List1
' sets patternpointer. The detail labels then read patternpointer to show that entry's text in
' Text22. The shared arrays are 1-based and end at the first empty string or zero, so each run
' clears them first.
Imports System.Windows.Forms.Cursors

Friend Class AnalysisSympFreq
    Inherits Form

    ''' <summary>
    ''' Despite the name, only Visible is changed: the plain tab labels are shown and their stacked
    ''' "2" (selected) and "3" (no content) variants are hidden, giving every detail tab its default
    ''' look before one is highlighted.
    ''' </summary>
    Private Sub SetLabelColours()
        'set up default label/picturebox colours
        labdiagnosis3.Visible = False
        labcauses3.Visible = False
        labincidence3.Visible = False
        labdetails2.Visible = False
        labpattern2.Visible = False
        labdiagnosis2.Visible = False
        labcauses2.Visible = False
        labincidence2.Visible = False
        labdetails.Visible = True
        labpattern.Visible = True
        labdiagnosis.Visible = True
        labcauses.Visible = True
        labincidence.Visible = True

    End Sub

    ''' <summary>
    ''' For the entry at patternpointer, swaps a tab to its "3" variant when its data is blank:
    ''' diagnosis when field "27" is empty, causes when both commoncauses and field "28" are empty,
    ''' incidence when field "34" is empty. Callers run SetLabelColours first so the "3" labels
    ''' start hidden.
    ''' </summary>
    Private Sub SetActiveLabelColours()
        labdiagnosis.Visible = True
        labcauses.Visible = True
        labincidence.Visible = True

        'Indicate whether the entry being posted contains no additional information in each category
        If GetFieldFromMain(elements(patternpointer), "27") = "" Then
            labdiagnosis.Visible = False
            labdiagnosis3.Visible = True
        End If
        Dim tempcauses As String
        tempcauses = GetFieldFromMain(elements(patternpointer), "28")
        If commoncauses(patternpointer) = "" And tempcauses = "" Then
            labcauses.Visible = False
            labcauses3.Visible = True
        End If
        ' tempa is not declared in this method, so this writes the class or module-level variable
        ' of that name, not a local.
        tempa = GetFieldFromMain(elements(patternpointer), "34")
        If tempa = "" Then
            labincidence.Visible = False
            labincidence3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Splits the form height between the two frames and stretches the lists and the detail box to
    ''' the frame width. It also places each alternate label exactly over its base label, so
    ''' toggling Visible swaps them in place.
    ''' </summary>
    Private Sub ChangeWindowSize()
        ' Any error raised during the layout arithmetic jumps to L0, leaving the controls not yet
        ' reached at their previous size and position.
        On Error GoTo L0
        ' Example: a form 1000 high gives Frame1 a height of 350 at top 150, and Frame5 then
        ' starts at 510 with the same height.
        Frame1.Height = CInt((Me.Height / 2) - 150)
        Frame5.Height = Frame1.Height
        Frame1.Top = 150
        Frame5.Top = Frame1.Top + Frame1.Height + 10
        Frame1.Width = Me.Width - 80
        Frame5.Width = Frame1.Width
        ' List2 and List3 end 20 above List1's bottom, which leaves room for Label2 placed just
        ' below them.
        List1.Height = Frame1.Height - 100
        List2.Height = List1.Height - 20
        List3.Height = List2.Height
        List1.Width = Frame1.Width - 60
        List2.Width = List1.Width
        List3.Width = List1.Width

        List2.Left = List1.Left
        List3.Left = List1.Left

        Label2.Top = List2.Top + List2.Height + 5

        Command3.Left = Frame5.Width - Command3.Width - 20
        ' entryname takes the width left after Command3 and labages, and labages is then placed
        ' directly to its right.
        entryname.Width = Frame5.Width - Command3.Width - labages.Width - 30
        labages.Left = entryname.Left + entryname.Width
        Text22.Width = Frame5.Width - 20
        Text22.Height = Frame5.Height - 140
        labalphabeticalb.Top = labalphabetical.Top
        labalphabeticalb.Left = labalphabetical.Left
        labresultsb.Left = labresults.Left
        labresultsb.Top = labresults.Top
        labfrequencyb.Top = labfrequency.Top
        labfrequencyb.Left = labfrequency.Left
        labdetails2.Top = labdetails.Top
        labdetails2.Left = labdetails.Left
        labpattern2.Top = labpattern.Top
        labpattern2.Left = labpattern.Left
        labincidence2.Top = labincidence.Top
        labincidence3.Top = labincidence.Top
        labincidence2.Left = labincidence.Left
        labincidence3.Left = labincidence.Left
        labcauses2.Top = labcauses.Top
        labcauses3.Top = labcauses.Top
        labcauses2.Left = labcauses.Left
        labcauses3.Left = labcauses.Left
        labdiagnosis2.Top = labdiagnosis.Top
        labdiagnosis3.Top = labdiagnosis.Top
        labdiagnosis2.Left = labdiagnosis.Left
        labdiagnosis3.Left = labdiagnosis.Left

L0:
    End Sub

    ''' <summary>
    ''' Follows the same flow as analyze_Click, but a disease qualifies when any non-empty combo
    ''' equals one of the first three comma-separated words of its field "04", compared without
    ''' lower-casing. It does not fill userflags, so a later List2 or List3 pick searches whatever
    ''' userflags already held.
    ''' </summary>
    Private Sub BuildLists()
        'Description: Determines which diseases contain the specified symptom combinations
        'Also sorted by symptom/sign frequency within the category of diseases that have a match.

        'The possible states of this analysis are:
        '1) frequency of symptom/sign within category
        '      - this is the default. This highlights the most common symptoms/signs in a category
        '2) alphabetical sorting of symptoms/signs in category
        '      - makes viewing a smaller list easier
        '3) emphasis on diseases by name within the specified category
        '4) emphasis on specific symptom/sign distribution in diseases within the category

        List2.Items.Clear()
        List3.Items.Clear()
        Cursor = WaitCursor
        Array.Clear(gbigone, 0, gbigone.Length)
        Array.Clear(gbigone2, 0, gbigone2.Length)
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)

        'Dimension variables

        Dim tempfaster2 As String
        Dim tempfaster As String
        Dim tempa As String
        Dim tryptr As Short
        Dim ptr2 As Short
        Dim goodenough As Boolean
        Dim tempit3 As String
        Dim tempit2 As String
        Dim tempit As String
        Dim ptr1 As Short
        Dim trycategory As String
        Dim trycategory2 As String
        Dim trycategory3 As String

        trycategory = Combo1.Text
        trycategory2 = Combo2.Text
        trycategory3 = Combo3.Text

        List1.Items.Clear()

        gptr = 1
        ptr1 = 1
        ' illness is walked from index 1 up to the first empty name, and saveitpat collects the
        ' qualifying indexes in the order found, starting at slot 1.
        While illness(ptr1) <> ""

            temp1 = GetFieldFromMain(elements(ptr1), "04")
            If temp1 <> "" Then

                ' Only word(1), word(2) and word(3) from this parse are tested against the
                ' categories.
                ParseUsingComma(temp1)
                tempit = word(1)
                tempit2 = word(2)
                tempit3 = word(3)
                goodenough = False
                If trycategory <> "" Then
                    If trycategory = tempit Or trycategory = tempit2 Or trycategory = tempit3 Then
                        goodenough = True
                    End If
                End If
                If trycategory2 <> "" Then
                    If trycategory2 = tempit Or trycategory2 = tempit2 Or trycategory2 = tempit3 Then
                        goodenough = True
                    End If
                End If
                If trycategory3 <> "" Then
                    If trycategory3 = tempit Or trycategory3 = tempit2 Or trycategory3 = tempit3 Then
                        goodenough = True
                    End If
                End If
                If (goodenough) Then
                    List1.Items.Add(TranslateDescription(illness(ptr1)))
                    saveitpat(gptr) = ptr1
                    gptr = gptr + 1
                End If
            End If
            ptr1 = ptr1 + 1
        End While

        'This next piece cycles through the diseases, which will alway be a smaller subset
        'than illnesses due to the requirement to list a category at minimum, reading 
        'each pattern, and sorting the words in the pattern.

        gmaxwords = 100
        gptr = 1
        ptr1 = 1
        ' Each qualifying entry's gxlatedpattern is split on commas. Every word except the four
        ' age or pregnancy qualifiers is either appended to gbigone with count 1 or has its count
        ' in gbigone2 raised by one.
        While saveitpat(ptr1) <> 0
            ParseUsingComma(gxlatedpattern(saveitpat(ptr1)))
            ptr2 = 1
            Do While word(ptr2) <> ""
                If word(ptr2) <> "child" And word(ptr2) <> "baby" And word(ptr2) <> "pregnant" And word(ptr2) <> "neonate" Then
                    tryptr = 0
                    ' The search restarts at slot 1 for every word and stops at the first stored
                    ' entry containing the word's upper-case form. When nothing matches, gptr is
                    ' left on the first empty slot, which is where the new word is appended.
                    gptr = 1

                    Do While gbigone(gptr) <> "" And tryptr = 0
                        If InStr(gbigone(gptr), UCase(word(ptr2))) > 0 Then
                            tryptr = gptr
                        End If
                        gptr = gptr + 1
                    Loop

                    If tryptr = 0 Then
                        gbigone(gptr) = word(ptr2)
                        gbigone2(gptr) = CStr(1)
                        gptr = gptr + 1
                    End If

                    If tryptr > 0 Then
                        ' Counts are held as text: Val("2") + 1 gives 3, and Str turns that into "
                        ' 3" with a leading space, which Val reads back unchanged at the next
                        ' increment.
                        tempa = Str(CShort(Val(gbigone2(tryptr))) + 1S)
                        gbigone2(tryptr) = tempa
                    End If
                End If
                ptr2 = ptr2 + 1
            Loop

            ptr1 = ptr1 + 1
        End While

        'Sort the symptom array

        gsavea1ptr = ptr1
        SortShortList()

        'Convert all the symptom values to a storage array which sorting works on

        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)

        'Cycle through the symptom/sign frequencies

        ptr1 = 1
        While gbigone(ptr1) <> ""
            'This inverts the pattern number and the symptom/sign combination frequency
            'for easier sorting. 

            saveitpat(ptr1) = ptr1
            saveitprob(ptr1) = CShort(Val(gbigone2(ptr1)))
            ptr1 = ptr1 + 1
        End While

        gsavea1ptr = ptr1
        SortShortList()

        'Convert values back to string format. The one with an extra space
        'is for the second listbox.
        'Grab the symptom/(sign) frequency string from the symptom/signs already
        'pulled up from the pattern list.

        ptr1 = 1
        ' Each word gives two lines. For a count of 3 and the word "fever", List2 gets count
        ' first, "3  fever", and List3 gets word first, "fever ( 3)". The space inside the
        ' parentheses comes from Str.
        While saveitpat(ptr1) <> 0
            tempfaster = Str(saveitprob(ptr1)) + "  " + LCase(gbigone(saveitpat(ptr1)))
            tempfaster = Trim(tempfaster)
            tempfaster2 = LCase(gbigone(saveitpat(ptr1))) + " (" + Str(saveitprob(ptr1)) + ")"
            tempfaster2 = Trim(tempfaster2)
            List2.Items.Add(tempfaster)
            List3.Items.Add(tempfaster2)
            ptr1 = ptr1 + 1
        End While

        Cursor = [Default]

    End Sub


    ''' <summary>
    ''' Only warns when category 2 is picked while category 1 is empty; no list is rebuilt here,
    ''' because the analysis runs from analyze_Click.
    ''' </summary>
    Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Combo2.SelectedIndexChanged
        If Combo1.Text = "" Then
            MsgBox("Empty category 1.")
            Exit Sub
        End If
        If Combo2.Text = "" Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same check for category 3, which requires categories 1 and 2 to be filled first.
    ''' </summary>
    Private Sub Combo3_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Combo3.SelectedIndexChanged

        If Combo1.Text = "" Then
            MsgBox("Empty category 1")
            Exit Sub
        End If
        If Combo2.Text = "" Then
            MsgBox("Empty category 2")
            Exit Sub
        End If
        If Combo3.Text = "" Then
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Clears all lists, combos and the detail text and sets patternpointer to 0. That disables the
    ''' detail tabs and Command3 until a disease is picked again.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command1.Click
        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        Combo1.Text = ""
        Combo2.Text = ""
        Combo3.Text = ""
        Text22.Text = ""
        patternpointer = 0
        SetLabelColours()
    End Sub

    ''' <summary>
    ''' Opens DiseaseEntry only when a disease is selected. The Activated handler puts the cursor
    ''' set here back to default when this form becomes active again.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Command3.Click
        If patternpointer <> 0 Then
            Cursor = WaitCursor
            DiseaseEntry.Show()
        End If
    End Sub

    Private Sub AnalysisSympFreq_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        Cursor = [Default]
    End Sub

    ''' <summary>
    ''' F3 acts like the Back menu item and closes the form.
    ''' </summary>
    Private Sub AnalysisSympFreq_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)

        If KeyCode = System.Windows.Forms.Keys.F3 Then
            mnback_Click(mnBack, New EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Fills all three combos from condcategory, starting at index 1 and stopping at the first
    ''' empty entry, so the three category lists are identical.
    ''' </summary>
    Private Sub AnalysisSympFreq_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load


        gorganname = ""
        gdonotrejectentry = False
        Combo1.Items.Clear()
        Combo2.Items.Clear()
        Combo3.Items.Clear()
        Dim i As Short = 1
        While condcategory(i) <> ""
            Combo1.Items.Add(condcategory(i))
            Combo2.Items.Add(condcategory(i))
            Combo3.Items.Add(condcategory(i))
            i = i + 1
        End While
        Me.Top = 0
        Me.Left = 0
    End Sub

    Private Sub AnalysisSympFreq_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize
        ChangeWindowSize()
    End Sub

    ''' <summary>
    ''' The results area shows one of three controls: List1 (diseases), List2 (count first) or List3
    ''' (word first). Each of the three view label handlers shows one, hides the other two, and
    ''' swaps its clicked label for the "b" variant stacked on it.
    ''' </summary>
    Private Sub labalphabetical_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labalphabetical.Click
        labalphabeticalb.Visible = True
        labalphabetical.Visible = False
        labfrequencyb.Visible = False
        labfrequency.Visible = True
        labresults.Visible = True
        labresultsb.Visible = False
        Label2.Visible = True
        List2.Visible = False
        List3.Visible = True
        List1.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the entry's field "28" text and, when commoncauses for the entry is non-empty, its
    ''' translated text after a separator of two tabs, "Causes", and two tabs. Either part alone is
    ''' shown without the separator. The result goes through FormatViewSingleSpace with tab as the
    ''' delimiter.
    ''' </summary>
    Private Sub labcauses_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labcauses.Click

        If patternpointer <> 0 Then
            Dim caption3 As String
            Dim totalcauses As String
            Dim tempcauses As String

            Cursor = WaitCursor
            nl = Chr(13) + Chr(10)
            Text22.Text = ""
            nl = Chr(13) + Chr(10)
            ' The order matters: SetLabelColours restores the defaults, SetActiveLabelColours
            ' marks empty tabs, and only then is the clicked tab switched to its "2" variant.
            SetLabelColours()
            SetActiveLabelColours()
            'cycle through array to fetch common causes prepared earlier
            caption3 = TranslateDescription(commoncauses(patternpointer))
            tempcauses = GetFieldFromMain(elements(patternpointer), "28")
            totalcauses = ""
            If tempcauses <> "" Then totalcauses = tempcauses
            If caption3 <> "" Then
                If tempcauses = "" Then
                    totalcauses = caption3
                Else
                    totalcauses = totalcauses + Chr(9) + Chr(9) + "Causes" + Chr(9) + Chr(9) + caption3
                End If
            End If
            If totalcauses <> "" Then
                totalcauses = FormatViewSingleSpace(totalcauses, Chr(9))
            End If
            Text22.Text = totalcauses
            labcauses.Visible = False
            labcauses2.Visible = True
            Command3.Focus()
            Cursor = [Default]
        End If

    End Sub

    ''' <summary>
    ''' Also refreshes the header: entryname gets the translated illness name and labages the
    ''' typical presentation age. labages stays blank when GetTypicalAgeAtPresentation returns an
    ''' empty string.
    ''' </summary>
    Private Sub labdetails_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labdetails.Click

        If patternpointer <> 0 Then
            Cursor = WaitCursor
            Dim caption As String
            Text22.Text = ""
            nl = Chr(13) + Chr(10)
            SetLabelColours()
            SetActiveLabelColours()
            caption = illness(patternpointer)
            caption = TranslateDescription(caption)

            entryname.Text = caption
            Dim tempage As String
            labages.Text = ""
            tempage = GetTypicalAgeAtPresentation(patternpointer)
            If tempage <> "" Then
                labages.Text = "Typical presentation age " + tempage
            End If
            Dim tempdesc As String
            tempdesc = TranslateDescription(illdesc(patternpointer))
            Text22.Text = FormatForDisplayInTextField(tempdesc)

            Text22.Text = FormatViewSingleSpace(Text22.Text, Chr(9))

            labdetails2.Visible = True
            labdetails.Visible = False
            Command3.Focus()

            Cursor = [Default]
        End If

    End Sub


    ''' <summary>
    ''' Shows the translated field "27" and also keeps it in gmaintdifferential.
    ''' </summary>
    Private Sub labdiagnosis_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labdiagnosis.Click

        If patternpointer <> 0 Then
            Cursor = WaitCursor
            Text22.Text = ""
            nl = Chr(13) + Chr(10)
            SetLabelColours()
            SetActiveLabelColours()
            gmaintdifferential = TranslateDescription(GetFieldFromMain(elements(patternpointer), "27"))
            gmaintdifferential = FormatViewSingleSpace(gmaintdifferential, Chr(9))
            Text22.Text = gmaintdifferential

            labdiagnosis.Visible = False
            labdiagnosis2.Visible = True
            Command3.Focus()
            Cursor = [Default]

        End If


    End Sub

    Private Sub labfrequency_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labfrequency.Click
        labalphabeticalb.Visible = False
        labalphabetical.Visible = True
        labfrequencyb.Visible = True
        labfrequency.Visible = False
        labresults.Visible = True
        labresultsb.Visible = False
        Label2.Visible = True
        List2.Visible = True
        List3.Visible = False
        List1.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the translated field "34" and also keeps it in gmaintincdetails.
    ''' </summary>
    Private Sub labincidence_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labincidence.Click


        If patternpointer <> 0 Then

            Cursor = WaitCursor
            Text22.Text = ""
            nl = Chr(13) + Chr(10)
            SetLabelColours()
            SetActiveLabelColours()
            gmaintincdetails = GetFieldFromMain(elements(patternpointer), "34")
            gmaintincdetails = TranslateDescription(gmaintincdetails)
            gmaintincdetails = FormatViewSingleSpace(gmaintincdetails, Chr(9))
            Text22.Text = gmaintincdetails

            Command3.Focus()
            labincidence.Visible = False
            labincidence2.Visible = True
            Cursor = [Default]

        End If

    End Sub

    ''' <summary>
    ''' Shows the text built by PreparePatternDisplay and refreshes the name and age header, as
    ''' labdetails_Click does.
    ''' </summary>
    Private Sub labpattern_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labpattern.Click
        If patternpointer <> 0 Then
            Dim caption2 As String
            Dim caption As String

            Cursor = WaitCursor
            Text22.Text = ""
            SetLabelColours()
            SetActiveLabelColours()


            labages.Text = ""
            caption2 = GetTypicalAgeAtPresentation(patternpointer)
            If caption2 <> "" Then
                labages.Text = "Typical presentation age " + caption2
            End If
            caption = illness(patternpointer)
            caption = TranslateDescription(caption)
            entryname.Text = caption
            Text22.Text = PreparePatternDisplay(patternpointer)
            labpattern2.Visible = True
            labpattern.Visible = False
            Command3.Focus()
            Cursor = [Default]
        End If
    End Sub

    ''' <summary>
    ''' This view is also forced at the end of analyze_Click and after a List2 or List3 pick, so the
    ''' filtered diseases are visible.
    ''' </summary>
    Private Sub labresults_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles labresults.Click
        labalphabeticalb.Visible = False
        labalphabetical.Visible = True
        labfrequencyb.Visible = False
        labfrequency.Visible = True
        labresults.Visible = False
        labresultsb.Visible = True
        Label2.Visible = False
        List2.Visible = False
        List3.Visible = False
        List1.Visible = True
    End Sub

    ''' <summary>
    ''' Compares the chosen text with every translated illness name from index 1, and the first
    ''' equal name wins, so entries sharing a display name resolve to the lowest index. When nothing
    ''' matches, the cursor is reset and patternpointer keeps its old value.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List1.SelectedIndexChanged
        'finds the selected pattern in the resulting list box
        Cursor = WaitCursor
        Dim target As String
        target = Trim(CStr(List1.SelectedItem))
        Dim found As Short
        found = 0
        Dim tempword As String

        Dim p As Short = 1
        While illness(p) <> "" And found = 0
            tempword = TranslateDescription(illness(p))
            If tempword = target Then found = p
            p = p + 1
        End While
        If found = 0 Then
            Cursor = [Default]
            Exit Sub
        End If
        patternpointer = found
        labdetails_Click(labdetails, New EventArgs())
    End Sub

    ''' <summary>
    ''' Takes the text after the first space of the List2 line, so "3  fever" gives "fever". It then
    ''' lists every disease from the last analyze_Click run (userflags, ended by 0) whose
    ''' lower-cased pattern contains that text anywhere in it.
    ''' </summary>
    Private Sub List2_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List2.SelectedIndexChanged
        'provides a list of disease entries that contain the selected symptom/sign
        Dim tempword As String
        Dim targetb As String
        Dim foundb As Short
        targetb = Trim(CStr(List2.SelectedItem))
        If targetb = "" Then Exit Sub
        foundb = InStr(targetb, " ")
        targetb = Mid(targetb, foundb + 1, 3200)
        targetb = Trim(targetb)
        Cursor = WaitCursor
        List1.Items.Clear()
        Dim p As Short = 1
        Do While userflags(p) <> 0
            foundb = InStr(LCase(gxlatedpattern(userflags(p))), targetb)
            If foundb > 0 Then
                tempword = illness(userflags(p))
                tempword = TranslateDescription(tempword)
                List1.Items.Add(tempword)
            End If
            p = p + 1
        Loop
        labresults_Click(labresults, New EventArgs())
        Cursor = [Default]
    End Sub

    ''' <summary>
    ''' Works like the List2 handler but takes the text before "(" in the List3 line, so "fever (
    ''' 3)" gives "fever". Lines without "(" are ignored.
    ''' </summary>
    Private Sub List3_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles List3.SelectedIndexChanged
        Dim tempword As String
        Dim targetb As String
        Dim foundb As Short
        targetb = Trim(CStr(List3.SelectedItem))
        foundb = InStr(targetb, "(")
        If foundb = 0 Then Exit Sub
        targetb = Mid(targetb, 1, foundb - 1)
        targetb = Trim(targetb)
        Cursor = WaitCursor
        List1.Items.Clear()
        Dim p As Short = 1
        Do While userflags(p) <> 0
            foundb = InStr(LCase(gxlatedpattern(userflags(p))), targetb)
            If foundb > 0 Then
                tempword = illness(userflags(p))
                tempword = TranslateDescription(tempword)
                List1.Items.Add(tempword)
            End If
            p = p + 1
        Loop
        labresults_Click(labresults, New EventArgs())
        Cursor = [Default]
    End Sub

    Public Sub mnback_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnBack.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' SaveSetupFile has to run first, because End terminates the application immediately.
    ''' </summary>
    Public Sub mnExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnExit.Click
        SaveSetupFile()
        End
    End Sub

    ''' <summary>
    ''' Sets the title and database name globals, then shows Databank with them set.
    ''' </summary>
    Public Sub mnOverview_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnOverview.Click
        Cursor = WaitCursor
        gwantdoctitle = "Symptom and Sign Distribution in Disease Category"
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    ''' <summary>
    ''' Category 1 is required. A disease qualifies only if its field "04", lower-cased and wrapped
    ''' in commas, contains each chosen category as a whole comma-delimited item. For example,
    ''' "Cardiac,Renal" becomes ",cardiac,renal,", which matches "Renal" but not "ren". Combo3 is
    ''' checked only when Combo2 is non-empty.
    ''' </summary>
    Private Sub analyze_Click(sender As Object, e As EventArgs) Handles analyze.Click

        List1.Items.Clear()
        List2.Items.Clear()
        List3.Items.Clear()
        Cursor = WaitCursor

        Array.Clear(gbigone, 0, gbigone.Length)
        Array.Clear(gbigone2, 0, gbigone2.Length)
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        ' userflags is filled alongside saveitpat but is not cleared again afterwards, so the
        ' List2 and List3 handlers can find this run's diseases.
        Array.Clear(userflags, 0, userflags.Length)
        Dim tryword As String
        Dim tryword2 As String
        Dim tryword3 As String
        Dim tryptr As Short
        Dim ptr2 As Short
        Dim goodenough As Boolean
        Dim ptr1 As Short
        Dim trycategory As String
        Dim trycategory2 As String
        Dim trycategory3 As String

        trycategory = LCase(Combo1.Text)
        trycategory2 = LCase(Combo2.Text)
        trycategory3 = LCase(Combo3.Text)

        List1.Items.Clear()
        gptr = 1
        ptr1 = 1
        While illness(ptr1) <> ""

            temp1 = GetFieldFromMain(elements(ptr1), "04")
            temp1 = LCase(temp1)
            temp1 = "," + temp1 + ","

            goodenough = False
            If trycategory <> "" Then
                If InStr(temp1, "," + trycategory + ",") > 0 Then

                    goodenough = True
                    If trycategory2 <> "" Then
                        goodenough = False
                        If InStr(temp1, "," + trycategory2 + ",") > 0 Then

                            goodenough = True
                            If trycategory3 <> "" Then
                                goodenough = False
                                If InStr(temp1, "," + trycategory3 + ",") > 0 Then


                                    goodenough = True
                                End If
                            End If
                        End If
                    End If

                End If

            End If
            If goodenough Then
                List1.Items.Add(TranslateDescription(illness(ptr1)))
                saveitpat(gptr) = ptr1
                userflags(gptr) = ptr1
                gptr = gptr + 1
            End If
            ptr1 = ptr1 + 1
        End While
        ' With no matching disease the run stops after the message, leaving all three lists empty.
        If saveitpat(1) = 0 Then
            MsgBox("No information")
            Cursor = [Default]
            Exit Sub
        End If

        ' gsavea1ptr here receives one past the last illness index scanned before this first
        ' SortShortList call.
        gsavea1ptr = ptr1
        SortShortList()
        gmaxwords = 100

        gptr = 1
        ptr1 = 1
        ' Tallies the symptom words exactly as BuildLists does; an empty word(ptr2) ends each
        ' pattern.
        Do While saveitpat(ptr1) <> 0
            ParseUsingComma(gxlatedpattern(saveitpat(ptr1)))
            ptr2 = 1
            Do While word(ptr2) <> ""
                If word(ptr2) <> "child" And word(ptr2) <> "baby" And word(ptr2) <> "pregnant" And word(ptr2) <> "neonate" Then

                    tryptr = 0
                    gptr = 1
                    Do While gbigone(gptr) <> "" And tryptr = 0

                        If InStr(gbigone(gptr), UCase(word(ptr2))) > 0 Then
                            tryptr = gptr
                        End If

                        gptr = gptr + 1
                    Loop

                    If tryptr = 0 Then
                        gbigone(gptr) = word(ptr2)
                        gbigone2(gptr) = CStr(1)
                        gptr = gptr + 1
                    End If

                    If tryptr > 0 Then
                        tryword3 = Str(CShort(Val(gbigone2(tryptr))) + 1S)
                        gbigone2(tryptr) = tryword3
                    End If

                End If
                ptr2 = ptr2 + 1
            Loop

            ptr1 = ptr1 + 1
        Loop
        ' Rebuilds saveitpat and saveitprob as slot and count pairs for the second sort, with
        ' gsavea1ptr again one past the last filled slot.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        ptr1 = 1

        Do While gbigone(ptr1) <> ""
            saveitpat(ptr1) = ptr1


            saveitprob(ptr1) = CShort(Val(gbigone2(ptr1)))


            ptr1 = ptr1 + 1

        Loop

        gsavea1ptr = ptr1
        SortShortList()

        ptr1 = 1


        ' Writes the same two line formats as BuildLists, count first to List2 and word first to
        ' List3.
        Do While saveitpat(ptr1) <> 0
            tryword2 = Str(saveitprob(ptr1)) + "  " + LCase(gbigone(saveitpat(ptr1)))
            tryword2 = Trim(tryword2)
            tryword = LCase(gbigone(saveitpat(ptr1))) + " (" + Str(saveitprob(ptr1)) + ")"
            tryword = Trim(tryword)
            List2.Items.Add(tryword2)
            List3.Items.Add(tryword)

            ptr1 = ptr1 + 1
        Loop

        ' Switches the results area to the disease list view.
        labresults_Click(labresults, New EventArgs())


        Cursor = [Default]
    End Sub

End Class
