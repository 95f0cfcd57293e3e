' Fills the analysis form from a stored patient record when a name is picked in List7. The picked
' name is parsed, set as the search text and searched through Button1_Click. The global patient
' data array is then scanned for records whose leading name fields match, and coded fields from
' the record are copied into text boxes, check boxes and shared patient globals. Two menu items
' set a document title and database name in globals, then open Databank.
Partial Public Class Analysis1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' List entries take the form "forename [surname]"; the trimmed text before "[" becomes the
    ''' search text passed to Button1_Click.
    ''' </summary>
    Private Sub List7_SelectedIndexChanged_1(sender As Object, e As System.EventArgs) Handles List7.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Dim n As Integer

        gpatienthistoryfrompatientdata = ""

        Dim i As Integer

        gpatientnamefrompatientdata = List7.SelectedItem
        i = InStr(gpatientnamefrompatientdata, "[")
        If i > 0 Then
            gpatientnamefrompatientdata = Mid(gpatientnamefrompatientdata, 1, i - 1)
        End If
        gpatientnamefrompatientdata = Trim(gpatientnamefrompatientdata)
        gsavesearchtext = gpatientnamefrompatientdata

        Button1_Click(Button1, New System.EventArgs())

        Dim count As Integer
        Dim found As Integer
        count = 1

        ' The scan starts at index 1 and stops at the first empty entry. Each matching record is
        ' loaded in turn, so later matches overwrite earlier ones and found keeps the last; with
        ' no match found stays 0.
        Do Until gpatientdata(count) = ""
            Dim aaa As String
            aaa = List7.SelectedItem
            i = InStr(aaa, "[")
            Dim forename As String
            Dim surname As String
            Dim name As String
            ' For "John [Smith]", i is 6, forename is "John", and the text after "[" is "Smith]",
            ' which loses its last character to give "Smith". Without "[", both names stay unset
            ' and act as empty strings.
            If i > 0 Then
                forename = Mid(aaa, 1, i - 1)
                forename = Trim(forename)
                surname = Mid(aaa, i + 1, 32000)
                surname = Mid(surname, 1, Len(surname) - 1)
            End If

            ' Fields are marked by Chr(1) plus a two-digit code. The match requires the record to
            ' begin with field 15 then field 16, and the trailing Chr(1) stops "Jo" from matching
            ' "John".
            name = Chr(1) & "15" & forename & Chr(1) & "16" & surname & Chr(1)
            i = InStr(gpatientdata(count), name)
            If i = 1 Then
                found = count
                ' Button3_Click runs before any field is copied in, so the values loaded below
                ' come after whatever it does to the form.
                Button3_Click(Button3, New System.EventArgs())
                patrealage.Text = ""
                gpatagenum = ""
                Dim patdob As String
                patdob = GetFieldValuePatientData(count, "24")


                ' Each tab in field 24 becomes a comma with the text on both sides trimmed, e.g.
                ' "a<tab> b" becomes "a,b"; the loop repeats until no tab is left.
                i = InStr(patdob, Chr(9))
                Do Until i = 0
                    Dim dobfield1 As String
                    Dim dobfield2 As String
                    dobfield1 = Trim(Mid(patdob, 1, i - 1))
                    dobfield2 = Mid(patdob, i + 1, 32000)
                    dobfield2 = Trim(dobfield2)
                    patdob = dobfield1 & "," & dobfield2

                    i = InStr(patdob, Chr(9))

                Loop

                Dim ptext As String
                ptext = patdob
                Text1.Text = ptext

                ' These keyword checks only ever tick boxes, never clear them; "baby", "child" and
                ' "neonate" all tick Check3.
                i = InStr(ptext, "sudden onset")
                If i > 0 Then
                    Check9.Checked = True
                End If

                i = InStr(ptext, "baby")
                If i > 0 Then
                    Check3.Checked = True
                End If

                i = InStr(ptext, "child")
                If i > 0 Then
                    Check3.Checked = True
                End If

                i = InStr(ptext, "neonate")
                If i > 0 Then
                    Check3.Checked = True
                End If

                Dim a03 As String
                a03 = GetFieldValuePatientData(count, "04")
                If a03 <> "" Then
                    ' Only the text before the first period of field 04 is shown.
                    i = InStr(a03, ".")
                    If i > 0 Then
                        a03 = Mid(a03, 1, i - 1)
                    End If

                    Textabovelist.Text = a03
                End If

                a03 = GetFieldValuePatientData(count, "05")
                ' Only the exact values "M" and "F" tick a box; anything else leaves both
                ' unchanged.
                If a03 = "M" Then
                    Check1.Checked = True
                End If
                If a03 = "F" Then
                    Check2.Checked = True
                End If

                '110807 add reduced immunity
                a03 = GetFieldValuePatientData(count, "33")
                ' Any non-empty field 33 adds "reduced immunity", unless the list already contains
                ' it in any letter case.
                If a03 <> "" Then
                    If Textabovelist.Text <> "" Then
                        i = InStr(UCase(Textabovelist.Text), UCase("reduced immunity"))
                        If i = 0 Then
                            Textabovelist.Text = Textabovelist.Text & "," & "reduced immunity"
                        End If
                    Else
                        Textabovelist.Text = "reduced immunity"
                    End If
                End If


                'medications: 110307

                a03 = GetFieldValuePatientData(count, "26")
                If a03 <> "" Then
                    medicationsbox.Text = a03
                End If


                ' Any non-empty value in field 34 ticks Check4.
                a03 = GetFieldValuePatientData(count, "34")
                If a03 <> "" Then
                    Check4.Checked = True
                End If

                ' History keeps only the text before the first period of field 22.
                gpatienthistoryfrompatientdata = GetFieldValuePatientData(count, "22")
                i = InStr(gpatienthistoryfrompatientdata, ".")
                If i > 0 Then
                    gpatienthistoryfrompatientdata = Mid(gpatienthistoryfrompatientdata, 1, i - 1)
                End If

                Dim dateofnoteentry As String
                dateofnoteentry = GetFieldValuePatientData(count, "02")


                dateofnoteentry = Trim(dateofnoteentry)
                ' The last four characters of field 02 are taken as a year, e.g. "12 03 1950"
                ' gives "1950".
                dateofnoteentry = Microsoft.VisualBasic.Strings.Right(dateofnoteentry, 4)
                dateofnoteentry = Trim(dateofnoteentry)
                If IsNumeric(dateofnoteentry) = True Then
                    n = Val(dateofnoteentry)

                    Dim fieldtoday As String
                    Dim lengthtoday As Integer
                    Dim thisyearinteger As Integer
                    Dim realage As Integer


                    ' The current year is read from the last four characters of today's formatted
                    ' date. Age is the plain year difference, with no allowance for whether the
                    ' birthday has passed.
                    fieldtoday = Trim(Format(Today, "dd mm yyyy"))
                    lengthtoday = Len(fieldtoday)
                    thisyearinteger = CInt(Mid(fieldtoday, lengthtoday - 3, 4))
                    If IsNumeric(thisyearinteger) = True Then
                        realage = thisyearinteger - n

                        ' An age of 11 or under sets the child, baby and neonate flags together.
                        ' 65 or over sets elderly, so a year difference of 60 sets neither.
                        If realage <= 11 Then Check3.Checked = True : gpatientisachild = True : gpatientisababy = True : gpatientisaneonate = True
                        If realage >= 65 Then Check5.Checked = True : gpatientiselderly = True

                        Dim textage As String

                        textage = CStr(realage)
                        patrealage.Text = textage
                    End If
                End If
            End If

            count = count + 1
        Loop

        ' The history box is replaced here, then flag-based terms are appended after it.
        historytextbox.Text = gpatienthistoryfrompatientdata

        'smoking:
        Dim z As String

        ' These lookups use found, the last matched record, or index 0 when nothing matched.
        z = GetFieldValuePatientData(found, "35")

        ' A "Y" adds the term as the first entry when the box is empty, otherwise after ", ".
        If z = "Y" Then
            If historytextbox.Text = "" Then
                historytextbox.Text = "smoking"
            Else
                historytextbox.Text = historytextbox.Text & ", smoke"
            End If
        End If

        '31082019  dialysis:
        z = GetFieldValuePatientData(found, "32")

        If z = "Y" Then
            If historytextbox.Text = "" Then
                historytextbox.Text = "dialysis"
            Else
                historytextbox.Text = historytextbox.Text & ", dialysis"
            End If

        End If

        z = GetFieldValuePatientData(found, "31")

        If z = "Y" Then
            If historytextbox.Text = "" Then
                historytextbox.Text = "diabetes"
            Else
                historytextbox.Text = historytextbox.Text & ", diabetes"
            End If

        End If

        '100523  allerg:
        z = GetFieldValuePatientData(found, "47")

        If z = "Y" Then
            If historytextbox.Text = "" Then
                historytextbox.Text = "allerg"
            Else
                historytextbox.Text = historytextbox.Text & ", allerg"
            End If

        End If

        ' Focus moves to analyze once loading is done, and the cursor is restored.
        analyze.Focus()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub label50b_Click(sender As Object, e As EventArgs) Handles label50b.Click

    End Sub

    Private Sub ProbabilityCalculationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProbabilityCalculationsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Both globals are set before Show, so they are in place when Databank opens.
        gwantdoctitle = "Analysis 1 - Probability Calculations"
        gdatabankdatabasename = "helpfile"
        Databank.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like the probability item, but with a different document title.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        gwantdoctitle = "Analysis 1 - Specific Fields"
        gdatabankdatabasename = "helpfile"
        Databank.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MainMenu1_Click(sender As Object, e As EventArgs) Handles MainMenu1.Click

    End Sub

    Private Sub MainMenu1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MainMenu1.ItemClicked

    End Sub
End Class
