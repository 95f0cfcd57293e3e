' Validates a disease entry held in the form's controls and shared global buffers, then writes it
' into parallel global arrays that share one slot index. The update handler overwrites the
' selected slot, and the add handler appends to the first empty slot. Both run the same checks in
' order: a name, at least one symptom pattern, two optional age ranges, and then a
' case-insensitive duplicate-name scan. On success each field is encoded into its array at the
' slot, CombineFields fills gcombinedfield for elements, and gdatabaseupdated is set. Most message
' boxes are bracketed by setting gmessageboxshown to True and back to False.
Partial Public Class DiseaseEntry
	Inherits System.Windows.Forms.Form

    Private Sub mnupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnupdate.Click
        ' A gmaintmaincurptr of 0 means no entry is selected. The name scans start at slot 1, so 0
        ' is never a stored entry.
        If gmaintmaincurptr = 0 Then
            gmessageboxshown = True
            MsgBox("No entry has been selected")
            gmessageboxshown = False
            Exit Sub
        End If

        If entryname.Text = "" Then
            gmessageboxshown = True
            MsgBox("Entry has no name", , ggeneraltitle)
            gmessageboxshown = False
            Exit Sub
        End If

        ' The entry is rejected only when both the typical and the possible pattern buffers are
        ' empty; either one alone is enough.
        If gmainttypical = "" And gmaintillpat = "" Then
            gmessageboxshown = True
            MsgBox("Missing typical and possible symptom/sign pattern. One of which must be specified.")
            gmessageboxshown = False
            Exit Sub
        End If

        ' This check and the next reject a range with only one end filled. After both pass, the
        ' two ends are either both blank or both filled.
        If agefrom1.Text <> "" And ageto1.Text = "" Then
            gmessageboxshown = True
            MsgBox("Invalid age range")
            gmessageboxshown = False
            Exit Sub
        End If

        If agefrom1.Text = "" And ageto1.Text <> "" Then
            gmessageboxshown = True
            MsgBox("Invalid age range")
            gmessageboxshown = False
            Exit Sub
        End If

        ' AndAlso skips this test when the lower bound is blank. When the bounds are filled, it
        ' rejects the range if either end is not numeric.
        If agefrom1.Text <> "" AndAlso (IsNumeric(agefrom1.Text) = False Or IsNumeric(ageto1.Text) = False) Then
            gmessageboxshown = True
            MsgBox("Age range must be numeric")
            gmessageboxshown = False
            Exit Sub
        Else
        Dim start, finish As System.Int32


            ' IsNumeric("") is False, so a blank range skips these checks. Val returns a Double
            ' that is rounded into Int32, so "12.7" becomes 13. For example, 10 to 5 fails as
            ' reversed, -5 to 10 fails as negative, and 30 to 130 fails the 120 cap.
            If IsNumeric(agefrom1.Text) and IsNumeric(ageto1.Text) Then
                 start = Val(agefrom1.Text)
                finish = Val(ageto1.Text)
                If finish < start Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range")
                    gmessageboxshown = False
                    Exit Sub
                End If
                If finish < 0 Or start < 0 Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range")
                    gmessageboxshown = False
                    Exit Sub
                End If
                If finish > 120 Or start > 120 Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range - upper range must be 120")
                    gmessageboxshown = False
                    Exit Sub
                End If
            End If
        End If

        ' The second age range is checked independently, with exactly the same rules as the first.
        If agefrom2.Text <> "" And ageto2.Text = "" Then
            gmessageboxshown = True
            MsgBox("Invalid age range")
            gmessageboxshown = False
            Exit Sub
        End If

        If agefrom2.Text = "" And ageto2.Text <> "" Then
            gmessageboxshown = True
            MsgBox("Invalid age range")
            gmessageboxshown = False
            Exit Sub
        End If

        If agefrom2.Text <> "" AndAlso (IsNumeric(agefrom2.Text) = False Or IsNumeric(ageto2.Text) = False) Then
            gmessageboxshown = True
            MsgBox("Age range must be numeric")
            gmessageboxshown = False
            Exit Sub
        Else
        Dim start, finish As System.Int32


            If IsNumeric(agefrom2.Text) and IsNumeric(ageto2.Text) Then
                 start = Val(agefrom2.Text)
                finish = Val(ageto2.Text)
                If finish < start Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range")
                    gmessageboxshown = False
                    Exit Sub
                End If
                If finish < 0 Or start < 0 Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range")
                    gmessageboxshown = False
                    Exit Sub
                End If
                If finish > 120 Or start > 120 Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range - upper range must be 120")
                    gmessageboxshown = False
                    Exit Sub
                End If
            End If
        End If


        nl = Chr(13) & Chr(10)
        Dim findname As String
        findname = Trim(entryname.Text)
        Dim i As Short
        i = 1
        Dim o As Boolean
        o = False
        ' The scan runs from slot 1 up to the first empty name, so it relies on entries being
        ' contiguous. Each stored name is passed through TranslateDescription, upper-cased and
        ' compared with the trimmed typed name.
        While illness(i) <> ""
            ' Not applies only to the equality test, so the condition reads "a different slot and
            ' the same name". Keeping the entry's own name is therefore allowed. Renaming slot 5
            ' to "flu" while slot 3 holds "Flu" is rejected.
            If Not gmaintmaincurptr = i And UCase(TranslateDescription(illness(i))) = UCase(findname) Then
                o = True
            End If
            i = i + 1
        End While
        If o Then
            gmessageboxshown = True
            MsgBox("Entry by the same name already exists", , ggeneraltitle)
            gmessageboxshown = False
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Every array is written at the same index, which keeps the parallel arrays aligned for
        ' this entry.
        i = gmaintmaincurptr
        illness(i) = EncodeText(entryname.Text)
        illdesc(i) = EncodeText(gmaintilldesc)
        diagnosis(i) = EncodeText(gmaintilldiag)
        treatment(i) = EncodeText(gmaintilltreat)
        articles(i) = EncodeText(gmaintillarticles)
        medication(i) = EncodeText(gmaintilldrugs)
        commoncauses(i) = EncodeText(gmaintillcauses)
        ' The pattern gets three steps where the other fields get one: EncodePattern, then
        ' RemoveCRLF to strip line breaks, then EncodeText.
        temp1 = EncodePattern(gmaintillpat)
        temp1 = RemoveCRLF(temp1)
        temp1 = EncodeText(temp1)
        patterns(i) = temp1
        Dim datemodentry As String
        ' The current time is formatted as a long date and shown in datemod.
        datemodentry = FormatDateTime(Now, DateFormat.LongDate)
        datemod.Text = datemodentry
        ' CombineFields returns its result through the shared gcombinedfield, so elements can only
        ' be copied after the call.
        CombineFields()
        elements(i) = gcombinedfield
        gdatabaseupdated = True
        ' Outside development mode, gbigone(1) is cleared and BuildList1 runs. In development mode
        ' both steps are skipped, whereas the add handler always does them.
        If gdevelopmentmode = False Then
            gbigone(1) = ""
            BuildList1()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        gmessageboxshown = True
        MsgBox("Updated")
        gmessageboxshown = False
        Command7.Focus()
	End Sub
    ''' <summary>
    ''' Runs the same validation as the update handler but needs no selection. It then stores the
    ''' entry in the first empty slot and makes that slot current.
    ''' </summary>
    Public Sub mnAddentry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnAddentry.Click

        If entryname.Text = "" Then
            Dim mes As String
            mes = "Entry has no name"
            gmessageboxshown = True
            MsgBox(mes, , ggeneraltitle)
            gmessageboxshown = False
            Exit Sub
        End If

        If gmainttypical = "" And gmaintillpat = "" Then
            gmessageboxshown = True
            MsgBox("Missing typical and possible symptom/sign pattern. One of which must be specified.")
            gmessageboxshown = False
            Exit Sub
        End If

        If agefrom1.Text <> "" And ageto1.Text = "" Then
			MsgBox("Invalid age range")
			Exit Sub
		End If

        If agefrom1.Text = "" And ageto1.Text <> "" Then
            MsgBox("Invalid age range")
            Exit Sub
        End If

        If agefrom1.Text <> "" AndAlso (IsNumeric(agefrom1.Text) = False Or IsNumeric(ageto1.Text) = False) Then
            gmessageboxshown = True
            MsgBox("Age range must be numeric")
            gmessageboxshown = False
            Exit Sub
        Else
            Dim start, finish As System.Int32
            If IsNumeric(agefrom1.Text) And IsNumeric(ageto1.Text) Then
                start = Val(agefrom1.Text)
                finish = Val(ageto1.Text)
                If finish < start Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range")
                    gmessageboxshown = False
                    Exit Sub
                End If
                If finish < 0 Or start < 0 Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range")
                    gmessageboxshown = False
                    Exit Sub
                End If
                If finish > 120 Or start > 120 Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range - upper range must be 120")
                    gmessageboxshown = False
                    Exit Sub
                End If
            End If
        End If

		If agefrom2.Text <> "" And ageto2.Text = "" Then
			gmessageboxshown = True
			MsgBox("Invalid age range")
			gmessageboxshown = False
			Exit Sub
		End If

		If agefrom2.Text = "" And ageto2.Text <> "" Then
			gmessageboxshown = True
			MsgBox("Invalid age range")
			gmessageboxshown = False
			Exit Sub
		End If

		If agefrom2.Text <> "" AndAlso (IsNumeric(agefrom2.Text) = False Or IsNumeric(ageto2.Text) = False) Then
			gmessageboxshown = True
			MsgBox("Age range must be numeric")
			gmessageboxshown = False
			Exit Sub
		Else
            Dim start, finish As System.Int32
            If IsNumeric(agefrom2.Text) And IsNumeric(ageto2.Text) Then
                start = Val(agefrom2.Text)
                finish = Val(ageto2.Text)
                If finish < start Then
                    MsgBox("Invalid age range")
                    Exit Sub
                End If
                If finish < 0 Or start < 0 Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range")
                    gmessageboxshown = False
                    Exit Sub
                End If
                If finish > 120 Or start > 120 Then
                    gmessageboxshown = True
                    MsgBox("Invalid age range - upper range must be 120")
                    gmessageboxshown = False
                    Exit Sub
                End If
            End If
        End If

        ' The wait cursor is set before the scans, so each early exit after this point puts back
        ' the default cursor itself.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        nl = Chr(13) & Chr(10)
        Dim findname As String
        findname = Trim(entryname.Text)
        Dim i As Short
        i = 1
        Dim o As Boolean
        o = False
        ' This duplicate scan lower-cases both sides and skips no slot, because the new entry has
        ' no slot yet. It stops at the first empty name or once i passes gmaxmaindatabaseentries.
        While illness(i) <> "" And i <= gmaxmaindatabaseentries
            If LCase(TranslateDescription(illness(i))) = LCase(findname) Then
                o = True
            End If
            i = i + 1
        End While
        ' This fires when the scan stopped exactly at index gmaxmaindatabaseentries. For example,
        ' with a maximum of 500 and slots 1 to 499 named, i ends at 500.
        If i = gmaxmaindatabaseentries Then
            gmessageboxshown = True
            MsgBox("Database full. No more entries can be added")
            gmessageboxshown = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        If o = True Then
            Dim mes As String
            mes = "Entry by the same name already exists"
            gmessageboxshown = True
            MsgBox(mes, , ggeneraltitle)
            gmessageboxshown = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' This second scan looks for the first empty slot. The loop stops at
        ' gmaxmaindatabaseentries whether or not that slot is empty, and the next check treats
        ' that as full. New entries therefore land only in slots 1 to gmaxmaindatabaseentries
        ' minus 1.
        i = 1
        While illness(i) <> "" And i < gmaxmaindatabaseentries
            i = i + 1
        End While
        If i = gmaxmaindatabaseentries Then
            gmessageboxshown = True
            MsgBox("Database full. No more entries can be added")
            gmessageboxshown = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' The new slot becomes the current selection, so a later Update edits this entry instead
        ' of the one selected before.
        gmaintmaincurptr = i

        i = gmaintmaincurptr
        ' This is the same encoding sequence as in the update handler, so added and updated
        ' entries are stored in the same form.
        illness(i) = EncodeText(entryname.Text)
        illdesc(i) = EncodeText(gmaintilldesc)
        diagnosis(i) = EncodeText(gmaintilldiag)
        treatment(i) = EncodeText(gmaintilltreat)
        articles(i) = EncodeText(gmaintillarticles)
        medication(i) = EncodeText(gmaintilldrugs)
        commoncauses(i) = EncodeText(gmaintillcauses)
        temp1 = EncodePattern(gmaintillpat)
        temp1 = RemoveCRLF(temp1)
        temp1 = EncodeText(temp1)
        patterns(i) = temp1
        Dim datemodentry As String
        datemodentry = FormatDateTime(Now, DateFormat.LongDate)
        datemod.Text = datemodentry
        CombineFields()
        elements(i) = gcombinedfield
        gdatabaseupdated = True
        ' Unlike the update handler, this always clears gbigone(1) and calls BuildList1, whatever
        ' gdevelopmentmode is.
        gbigone(1) = ""
        BuildList1()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        gmessageboxshown = True
        MsgBox("Added")
        gmessageboxshown = False
        ' Focus moves to Command7 after the confirmation, as it does at the end of the update
        ' handler.
        Command7.Focus()
    End Sub
End Class
