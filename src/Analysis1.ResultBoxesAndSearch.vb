' Handles the Analysis1 form's menu toggles, its clickable result boxes, its free-text search box
' and its list scroll bar. Most handlers set one of the shared g-prefixed settings or
' patternpointer and then pass control to other handlers of the form (labmatches_Click,
' labdetails_Click, label18_Click, label23_Click) or to ShowShortList. The form-level checkbox
' value works as a busy flag: it is set to 1 while lists are rebuilt, and handlers that test it
' return at once. Every symptom and cause array read here is walked from index 1 and stops at its
' first empty string.
Imports System.Math

Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Naming Styles
    Sub mnShowInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnShowInfo.Click
#Enable Warning IDE1006 ' Naming Styles
        ' While checkbox is 1 a list rebuild is in progress, so the toggle is ignored.
        If checkbox = 1 Then Exit Sub
        ' Keeps the menu tick and gallowmessages in step, so the setting always matches what the
        ' menu shows.
        If mnShowInfo.Checked = True Then
            mnShowInfo.Checked = False
            gallowmessages = False
        Else
            If mnShowInfo.Checked = False Then
                mnShowInfo.Checked = True
                gallowmessages = True
            End If
        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Sub mnSortByMatches_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnSortByMatches.Click
#Enable Warning IDE1006 ' Naming Styles
        ' The flag is set before sorting so that later redraws of the short list know which order
        ' is in force.
        gsortbymatches = True
        Label5.Text = "Matches and Pattern"
        ' The sort has to run before ShowShortList, which only draws the list in its current
        ' order.
        SortListByMatches()
        ShowShortList()
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Sub mnStandard_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnStandard.Click
#Enable Warning IDE1006 ' Naming Styles
        ' This guard plus setting checkbox to 1 stops this handler, and other handlers that test
        ' checkbox, from running again while List1 is being refilled.
        If checkbox = 1 Then Exit Sub
        checkbox = 1
        Cursor = Cursors.WaitCursor
        ' Unticked → tick it and fill List1 with the standard CombinedSymptoms list; ticked →
        ' untick it and fill List1 with newsymptoms instead.
        If mnStandard.Checked = False Then
            mnStandard.Checked = True
            checkbox = 0
            gstandardlist = True
            List1.Items.Clear()

            Dim x As Integer = 1
            ' Walks CombinedSymptoms from index 1 up to the first empty entry; index 0 is never
            ' read.
            Do While CombinedSymptoms(x) <> ""
                List1.Items.Add(CombinedSymptoms(x))
                x = x + 1
            Loop
            ' Lets label18's handler lay out the lists for the standard set before returning
            ' early.
            label18_Click(label18, New EventArgs())
            Cursor = Cursors.Default
            Exit Sub
        End If

        mnStandard.Checked = False
        gstandardlist = False
        List1.Items.Clear()
        Dim y As Integer = 1
        ' Same walk as above over newsymptoms, stopping at the first empty string.
        Do While newsymptoms(y) <> ""
            List1.Items.Add(newsymptoms(y))
            y = y + 1
        Loop
        Cursor = Cursors.Default
        label18_Click(label18, New EventArgs())
        ' The non-standard branch ends with List3 in view and List1 hidden.
        List1.Visible = False
        List3.Visible = True
        checkbox = 0
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Picture1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture1.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Each click moves to the next picture: 1 → 2 → 3, and a click on 3 hides the last one.
        Picture1.Visible = False
        Picture2.Visible = True
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Picture2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture2.Click
#Enable Warning IDE1006 ' Naming Styles
        Picture2.Visible = False
        Picture3.Visible = True
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Picture3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture3.Click
#Enable Warning IDE1006 ' Naming Styles
        Picture3.Visible = False
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub requiredmatches_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles requiredmatches.TextChanged
#Enable Warning IDE1006 ' Naming Styles
        ' Stored as typed on every change, with no check that it is a number.
        grequiredmatches = requiredmatches.Text
    End Sub

    'UPGRADE_WARNING: Event Text1.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
#Enable Warning IDE1006 ' Naming Styles
        Dim yes As Short

        ' Skips the keyword checks and Combo4 refill while another handler has checkbox set.
        If checkbox = 1 Then Exit Sub

        ' "child" ticks Check3 before the "baby" check runs, so text containing both words does
        ' not set gpatientisababy.
        yes = InStr(1, Text1.Text, "child")
        If yes > 0 Then
            If Check3.CheckState = 0 Then
                Check3.CheckState = 1 'True
            End If
        End If

        yes = InStr(1, Text1.Text, "baby")
        If yes > 0 Then
            If Check3.CheckState = 0 Then
                gpatientisababy = True
            End If
        End If

        ' Combo4 is rebuilt on every edit from word(), read from index 1 to the first empty entry,
        ' after ParseUsingComma has been run on the text.
        Combo4.Items.Clear()
        temp1 = ParseUsingComma(Text1.Text)
        Dim y As Short = 1
        Do While word(y) <> ""
            Combo4.Items.Add(word(y))
            y = y + 1
        Loop

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Click
#Enable Warning IDE1006 ' Naming Styles
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
#Enable Warning IDE1006 ' Naming Styles
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Backspace on the "No Matches Found" message clears the whole box, so the user does not
        ' have to delete the message a character at a time.
        If KeyAscii = 8 And Text1.Text = "No Matches Found" Then
            Text1.Text = ""
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A key code of 0 marks the key press as handled so the box ignores it.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub text10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text10.Click
#Enable Warning IDE1006 ' Naming Styles

        Dim medico As String
        ' An empty box means there is no result in this slot, so no lookup is made.
        If text10.Text = "" Then Exit Sub

        ' text9, text10, text11, text14, text17 and text20 are the detail boxes for results 1 to
        ' 6; each resets the highlight colours, points patternpointer at its result, shows any
        ' FindMedicoLegal text, then opens labdetails.
        ResetColourToWhite2()
        patternpointer = f1illnumber2
        ' A non-empty string from FindMedicoLegal is shown to the user before the details view
        ' opens.
        medico = FindMedicoLegal(patternpointer)
        If medico <> "" Then
            MsgBox(medico)
        End If
        labdetails_Click(labdetails, New EventArgs())
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub text10_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text10.DoubleClick
#Enable Warning IDE1006 ' Naming Styles
        Cursor = Cursors.WaitCursor
        ' Every detail box opens the DiseaseEntry form on a double click, with this form's cursor
        ' set to wait first.
        DiseaseEntry.Show()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text11.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim medico As String
        If text11.Text = "" Then Exit Sub

        ResetColourToWhite2()
        patternpointer = f1illnumber3
        medico = FindMedicoLegal(patternpointer)
        If medico <> "" Then
            MsgBox(medico)
        End If
        labdetails_Click(labdetails, New EventArgs())
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text11_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text11.DoubleClick
#Enable Warning IDE1006 ' Naming Styles
        Cursor = Cursors.WaitCursor
        DiseaseEntry.Show()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text12.Click
#Enable Warning IDE1006 ' Naming Styles
        ' text3, text5, text7, text12, text15 and text18 are the match boxes for results 1 to 6:
        ' each one sets patternpointer to its result number and then hands over to
        ' labmatches_Click.
        patternpointer = f1illnumber4
        labmatches_Click(labmatches, New EventArgs())
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text13.Click
#Enable Warning IDE1006 ' Naming Styles
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text14.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim medico As String
        If text14.Text = "" Then Exit Sub

        ResetColourToWhite2()
        patternpointer = f1illnumber4
        medico = FindMedicoLegal(patternpointer)
        If medico <> "" Then
            MsgBox(medico)
        End If
        labdetails_Click(labdetails, New EventArgs())

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub text14_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text14.DoubleClick
#Enable Warning IDE1006 ' Naming Styles
        Cursor = Cursors.WaitCursor
        DiseaseEntry.Show()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text15.Click
#Enable Warning IDE1006 ' Naming Styles
        patternpointer = f1illnumber5
        labmatches_Click(labmatches, New EventArgs())
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text16.Click
#Enable Warning IDE1006 ' Naming Styles
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text17.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim medico As String
        If text17.Text = "" Then Exit Sub

        ResetColourToWhite2()
        patternpointer = f1illnumber5
        medico = FindMedicoLegal(patternpointer)
        If medico <> "" Then
            MsgBox(medico)
        End If
        labdetails_Click(labdetails, New EventArgs())
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text17_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text17.DoubleClick
#Enable Warning IDE1006 ' Naming Styles
        Cursor = Cursors.WaitCursor
        DiseaseEntry.Show()
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub text18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text18.Click
#Enable Warning IDE1006 ' Naming Styles

        patternpointer = f1illnumber6
        labmatches_Click(labmatches, New EventArgs())

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub text19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text19.Click
#Enable Warning IDE1006 ' Naming Styles
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text20.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim medico As String
        If text20.Text = "" Then Exit Sub

        ResetColourToWhite2()
        patternpointer = f1illnumber6
        medico = FindMedicoLegal(patternpointer)
        If medico <> "" Then
            MsgBox(medico)
        End If
        labdetails_Click(labdetails, New EventArgs())
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text20_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text20.DoubleClick
#Enable Warning IDE1006 ' Naming Styles
        Cursor = Cursors.WaitCursor
        DiseaseEntry.Show()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text21_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text21.TextChanged
#Enable Warning IDE1006 ' Naming Styles
        Dim findtext, ustext, baktext As String
        Dim hits As Integer
        Dim pstr As Integer

        ' One or two characters trigger no search, so searching starts at the third typed
        ' character; clearing the box restores the full list.
        If Len(Text21.Text) = 1 Or Len(Text21.Text) = 2 Then Exit Sub

        ' Reached when the box is emptied: List1 is refilled from CombinedSymptoms with the known
        ' prefixes shown in upper case, and the search results in List6 are hidden.
        If Text21.Text = "" Then
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            List1.Items.Clear()
            ustext = Text21.Text

            Dim x As Short = 1
            Do While CombinedSymptoms(x) <> ""
                ustext = CombinedSymptoms(x)
                ' Only the prefix is capitalised, e.g. "mri:head" becomes "MRI:head"; once
                ' changed, an entry no longer matches the lower-case tests below it.
                If Strings.Left(ustext, 3) = "ct:" Then ustext = UCase(Mid(ustext, 1, 2)) & Mid(ustext, 3, 32000)
                If Strings.Left(ustext, 4) = "ecg:" Then ustext = UCase(Mid(ustext, 1, 4)) & Mid(ustext, 5, 32000)
                If Strings.Left(ustext, 4) = "mri:" Then ustext = UCase(Mid(ustext, 1, 4)) & Mid(ustext, 5, 32000)
                If Strings.Left(ustext, 4) = "img:" Then ustext = UCase(Mid(ustext, 1, 4)) & Mid(ustext, 5, 32000)
                If Strings.Left(ustext, 4) = "lab:" Then ustext = UCase(Mid(ustext, 1, 4)) & Mid(ustext, 5, 32000)
                If Strings.Left(ustext, 6) = "x-ray:" Then ustext = UCase(Mid(ustext, 1, 6)) & Mid(ustext, 7, 32000)
                If Strings.Left(ustext, 3) = "us:" Then ustext = UCase(Mid(ustext, 1, 3)) & Mid(ustext, 4, 32000)
                ' For "blood:", "angiograph:" and "radiograph:" only the first letter is raised,
                ' e.g. "blood:x" becomes "Blood:x".
                If Strings.Left(ustext, 6) = "blood:" Then ustext = UCase(Mid(ustext, 1, 1)) & Mid(ustext, 2, 32000)
                ' "brain mri:scan" → "B" & "rain " & "MRI" & ":scan" = "Brain MRI:scan".
                If Strings.Left(ustext, 10) = "brain mri:" Then ustext = UCase(Mid(ustext, 1, 1)) & Mid(ustext, 2, 5) & UCase(Mid(ustext, 7, 3)) & Mid(ustext, 10, 32000)
                If Strings.Left(ustext, 11) = "angiograph:" Then ustext = UCase(Mid(ustext, 1, 1)) & Mid(ustext, 2, 32000)
                If Strings.Left(ustext, 11) = "radiograph:" Then ustext = UCase(Mid(ustext, 1, 1)) & Mid(ustext, 2, 32000)
                If Strings.Left(ustext, 7) = "obs-us:" Then ustext = UCase(Mid(ustext, 1, 7)) & Mid(ustext, 8, 32000)
                List1.Items.Add(ustext)
                x = x + 1
            Loop

            List6.Visible = False
            List1.Visible = True

            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        baktext = ""
        ' The search text is split at its first comma, or else at its first space: "chest pain"
        ' gives findtext "chest" and baktext "pain".
        findtext = LCase(Text21.Text)
        findtext = Trim(findtext)
        pstr = InStr(1, findtext, ",")
        If pstr = 0 Then pstr = InStr(1, findtext, " ")
        If pstr > 0 Then
            baktext = Mid(findtext, pstr + 1, 1000)
            findtext = Mid(findtext, 1, pstr - 1)
            baktext = Trim(baktext)
            findtext = Trim(findtext)
        End If

        ' If nothing is left before the split, e.g. "   " or ",abc", the search is dropped and the
        ' list that was last searched is redrawn through its own label handler.
        If findtext = "" Then
            If gsearchedonlist = "sel list" Then
                label18_Click(label18, New EventArgs())
            End If
            If gsearchedonlist = "history" Then
                label23_Click(label23, New EventArgs())
            End If
            gsearchedonlist = ""

            Cursor = System.Windows.Forms.Cursors.Default
            checkbox = 0
            Exit Sub
        End If

        ' Marks the search as busy so handlers that check checkbox do nothing until it is cleared
        ' below.
        checkbox = 1
        ' List6 already showing results means the user is refining a search, so the list recorded
        ' in gsearchedonlist is searched again.
        If List6.Visible = True Then
            If gsearchedonlist = "sel list" Then
                CombListSearch()
            End If

            If gsearchedonlist = "additionals" Then
                List6.Items.Clear()

                Dim y As Short = 1
                Do While newsymptoms(y) <> ""
                    hits = InStr(LCase(newsymptoms(y)), findtext)
                    ' When a second term exists its result replaces the first, so here an entry is
                    ' kept if it contains baktext, whatever findtext gives.
                    If baktext <> "" Then hits = InStr(LCase(newsymptoms(y)), baktext)
                    If hits > 0 Then
                        List6.Items.Add(newsymptoms(y))
                    End If
                    y = y + 1
                Loop

            End If

            If gsearchedonlist = "history" Then
                List6.Items.Clear()

                Dim y As Short = 1
                Do While usercauses(y) <> ""
                    hits = InStr(LCase(usercauses(y)), findtext)
                    If baktext <> "" Then hits = InStr(LCase(usercauses(y)), baktext)
                    If hits > 0 Then
                        List6.Items.Add(usercauses(y))
                    End If
                    y = y + 1
                Loop

            End If

            If gsearchedonlist = "suggestions" Then
                List6.Items.Clear()

                Dim y As Short = 1
                Do While gbigone(y) <> ""
                    hits = InStr(LCase(gbigone(y)), findtext)
                    If baktext <> "" Then hits = InStr(LCase(gbigone(y)), baktext)
                    If hits > 0 Then
                        List6.Items.Add(gbigone(y))
                    End If
                    y = y + 1
                Loop

            End If

            List6.Visible = True
            checkbox = 0

            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' A new search uses whichever source list is visible: List1 by CombListSearch, List2 over
        ' usercauses, List3 over newsymptoms, List5 over gbigone; only findtext is used in these
        ' branches.
        If List1.Visible = True Then
            CombListSearch()
            ' gsearchedonlist records the source so that a refine, or an empty search, knows which
            ' list to go back to.
            gsearchedonlist = "sel list"
        End If

        If List2.Visible = True Then
            List6.Items.Clear()

            Dim y As Short = 1
            Do While usercauses(y) <> ""
                ' LCase on the entry and on the search text makes the match ignore case, and any
                ' position in the entry counts as a hit.
                hits = InStr(LCase(usercauses(y)), findtext)
                If hits > 0 Then
                    List6.Items.Add(usercauses(y))
                End If
                y = y + 1
            Loop
            gsearchedonlist = "history"
        End If

        If List3.Visible = True Then
            List6.Items.Clear()

            Dim y As Short = 1
            Do While newsymptoms(y) <> ""
                hits = InStr(LCase(newsymptoms(y)), findtext)
                If hits > 0 Then
                    List6.Items.Add(newsymptoms(y))
                End If
                y = y + 1
            Loop
            gsearchedonlist = "additionals"
        End If

        If List5.Visible = True Then
            List6.Items.Clear()

            Dim y As Short = 1
            Do While gbigone(y) <> ""
                hits = InStr(LCase(gbigone(y)), findtext)
                If hits > 0 Then
                    List6.Items.Add(gbigone(y))
                End If
                y = y + 1
            Loop
            gsearchedonlist = "suggestions"
        End If

        ' All source lists are hidden and List6 shown, so the results replace whatever list was on
        ' screen.
        checkbox = 0
        List1.Visible = False
        List2.Visible = False
        List3.Visible = False
        List4.Visible = False
        List5.Visible = False
        List6.Visible = True
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text3.Click
#Enable Warning IDE1006 ' Naming Styles
        patternpointer = f1illnumber1
        labmatches_Click(labmatches, New EventArgs())
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text4.Click
#Enable Warning IDE1006 ' Naming Styles
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub Text5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text5.Click
#Enable Warning IDE1006 ' Naming Styles
        patternpointer = f1illnumber2
        labmatches_Click(labmatches, New EventArgs())
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub text6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text6.Click
#Enable Warning IDE1006 ' Naming Styles
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text7.Click
#Enable Warning IDE1006 ' Naming Styles
        patternpointer = f1illnumber3
        labmatches_Click(labmatches, New EventArgs())
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text8.Click
#Enable Warning IDE1006 ' Naming Styles
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub text9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text9.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim medico As String = ""

        If text9.Text = "" Then
            ' With no diagnosis yet, the box itself shows a prompt and no lookup is made.
            text9.Text = "First perform a diagnosis"
            Exit Sub
        End If

        ResetColourToWhite2()
        patternpointer = f1illnumber1
        medico = FindMedicoLegal(patternpointer)
        If medico <> "" Then
            MsgBox(medico)
        End If

        labdetails_Click(labdetails, New EventArgs())
    End Sub

    ''' <summary>
    ''' Returns 1 when keyword1 should not be added to lookattext and 0 when it may be; it shares
    ''' posit1, posit2, keyword2, keyword3, assess and answer with the rest of the form rather than
    ''' using locals.
    ''' </summary>
    Function CheckIfThere(ByVal lookattext As String, ByVal keyword1 As String) As Integer
        CheckIfThere = 0

        ' An empty text or a keyword that is not found anywhere gives 0 without any message.
        If lookattext = "" Then Exit Function

        posit1 = InStr(1, lookattext, keyword1)
        If posit1 = 0 Then Exit Function

        ' Text without a comma holds one item, so only an exact match counts as already present:
        ' "fever" with keyword "fever" gives 1, while "high fever" with "fever" goes on to the
        ' comma tests and returns 0.
        posit2 = InStr(1, lookattext, ",")
        If posit2 = 0 Then
            If lookattext = keyword1 Then
                ' gmessageboxshown is True only while a message box is on screen, so other code
                ' can tell a dialog is open.
                gmessageboxshown = True
                assess = MsgBox("Symptom/Sign is already part of the inquiry")
                gmessageboxshown = False
                CheckIfThere = 1 'yes, already there
                Exit Function
            Else
                'not exactly, so continue
            End If
        End If

        ' Looks for the keyword next to a comma: for "fever,cough" with keyword "cough", ",cough"
        ' is found. This is a substring test, so "ever" in "fever,cough" also hits through
        ' "ever,".
        keyword2 = "," & keyword1
        keyword3 = keyword1 & ","
        posit1 = InStr(1, lookattext, keyword2)
        If posit1 = 0 Then
            posit1 = InStr(1, lookattext, keyword3)
        End If
        If posit1 > 0 Then
            gmessageboxshown = True
            answer = MsgBox("Symptom/sign might already be defined as part of the inquiry, click OK to add symptom/sign anyway", MsgBoxStyle.OkCancel, ggeneraltitle)
            gmessageboxshown = False
            ' OK keeps the result 0 and lets the symptom be added; only Cancel returns 1.
            If answer = vbCancel Then
                CheckIfThere = 1 'should exit function
            End If
            'continue also if text1.text contains the commas or spaces
        End If

    End Function


#Disable Warning IDE1006 ' Naming Styles
    Private Sub text9_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text9.DoubleClick
#Enable Warning IDE1006 ' Naming Styles
        Cursor = Cursors.WaitCursor
        DiseaseEntry.Show()
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Sub useuserrules_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles useuserrules.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Flips the menu tick and guseuserrules together, so the flag always matches what the menu
        ' shows.
        If useuserrules.Checked = True Then
            guseuserrules = False
            useuserrules.Checked = False
        Else
            useuserrules.Checked = True
            guseuserrules = True
        End If

    End Sub


    ''' <summary>
    ''' Sets the background of every result text box and result label back to the WHITE OLE colour,
    ''' converted by ColorTranslator.FromOle, so that no result is left highlighted.
    ''' </summary>
    Sub ResetColourToWhite()

        text3.BackColor = ColorTranslator.FromOle(WHITE)
        text4.BackColor = ColorTranslator.FromOle(WHITE)
        text9.BackColor = ColorTranslator.FromOle(WHITE)
        text5.BackColor = ColorTranslator.FromOle(WHITE)
        text6.BackColor = ColorTranslator.FromOle(WHITE)
        text10.BackColor = ColorTranslator.FromOle(WHITE)
        text7.BackColor = ColorTranslator.FromOle(WHITE)
        text8.BackColor = ColorTranslator.FromOle(WHITE)
        text11.BackColor = ColorTranslator.FromOle(WHITE)
        text12.BackColor = ColorTranslator.FromOle(WHITE)
        Text13.BackColor = ColorTranslator.FromOle(WHITE)
        text14.BackColor = ColorTranslator.FromOle(WHITE)
        text15.BackColor = ColorTranslator.FromOle(WHITE)
        text16.BackColor = ColorTranslator.FromOle(WHITE)
        text17.BackColor = ColorTranslator.FromOle(WHITE)
        text18.BackColor = ColorTranslator.FromOle(WHITE)
        text19.BackColor = ColorTranslator.FromOle(WHITE)
        text20.BackColor = ColorTranslator.FromOle(WHITE)
        Label8.BackColor = ColorTranslator.FromOle(WHITE)
        Label9.BackColor = ColorTranslator.FromOle(WHITE)
        Label11.BackColor = ColorTranslator.FromOle(WHITE)
        Label12.BackColor = ColorTranslator.FromOle(WHITE)
        Label13.BackColor = ColorTranslator.FromOle(WHITE)
        Label14.BackColor = ColorTranslator.FromOle(WHITE)
        Label39.BackColor = ColorTranslator.FromOle(WHITE)
        Label40.BackColor = ColorTranslator.FromOle(WHITE)
        Label41.BackColor = ColorTranslator.FromOle(WHITE)
        Label42.BackColor = ColorTranslator.FromOle(WHITE)
        Label44.BackColor = ColorTranslator.FromOle(WHITE)
        Label45.BackColor = ColorTranslator.FromOle(WHITE)
        Label2.BackColor = ColorTranslator.FromOle(WHITE)
        Label7.BackColor = ColorTranslator.FromOle(WHITE)
        Label19.BackColor = ColorTranslator.FromOle(WHITE)

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Private Sub VScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs)
#Enable Warning IDE1006 ' Naming Styles
        ' Only EndScroll is acted on, so the list is redrawn once when the thumb is released and
        ' not at each step of a drag.
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                VScroll1_Change(eventArgs.NewValue)

        End Select
    End Sub

    Private Sub VScroll1_Change(newScrollValue As Integer)
        Dim beginat As Integer = 1

        ' vscroll1flag = 1 skips exactly one change and clears itself, so a scroll position set by
        ' code does not redraw the list.
        If vscroll1flag = 1 Then
            vscroll1flag = 0
            Exit Sub
        End If

        ' The scroll value is 0-based and the arrays start at 1: a value of 24 gives gbeginat 25.
        ' A value of 32000 or more leaves beginat at 1.
        If newScrollValue < 32000 Then
            beginat = newScrollValue + 1
        End If

        gbeginat = beginat
        ' ShowShortList reads gbeginat, so the value has to be stored before the call.
        ShowShortList()

    End Sub

End Class
