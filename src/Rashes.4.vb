Partial Friend Class Rashes
    Inherits System.Windows.Forms.Form

    Private Sub widespread_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles widespread.CheckStateChanged
    End Sub
    Private Sub HScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll
        Dim [Type] As System.Windows.Forms.ScrollEventType = eventArgs.Type
        ' Only the final EndScroll event moves to a new picture, so dragging the thumb does not
        ' load a picture at every step.
        If [Type] = System.Windows.Forms.ScrollEventType.EndScroll Then
            HScroll1_Change(eventArgs.NewValue)
        End If
    End Sub
    Private Sub Rashes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub enlarging_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enlarging.CheckedChanged

    End Sub

    Private Sub DistributionIsKeyToDiagnosisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistributionIsKeyToDiagnosisToolStripMenuItem.Click
        MsgBox("A rash may be relatively indistinct but its distribution can help make a diagnosis. Consider a child with recent fever who has a papulovesicular rash confined to the cheeks, outer arms, buttocks and lower legs. This is called Gianotti-Crosti syndrome and is simply a post viral exanthem.")
    End Sub

    Private Sub mnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnHelp.Click

    End Sub

    ''' <summary>
    ''' Finds the illness whose translated description equals the trimmed name. Shows its first
    ''' stored picture and then opens its details. If no illness matches, only the cursor is
    ''' restored, and the picture stays hidden.
    ''' </summary>
    Private Sub ShowEntry(ByVal entryname As String)
        Dim pointer As Short
        Dim i As Short
        Dim temp As String
        Dim searchName As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' A failing step falls through to the next one, so the cursor is still reset at the end.
        On Error Resume Next
        Picturemain.Visible = False
        HScroll1.Value = 0

        temp = entryname
        temp = Trim(temp)
        searchName = temp

        ' The search starts at index 1 and stops at the first empty name or the first match. A
        ' pointer of 0 means not found.
        i = 1
        While illness(i) <> "" And pointer = 0
            If TranslateDescription(illness(i)) = searchName Then
                pointer = i
            End If
            i = i + 1
        End While
        If pointer = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        patternpointer = pointer

        Dim pictureAddress As String

        ' An empty field 25 leaves the picture hidden, but the details still open.
        temp1 = GetFieldFromMain(elements(patternpointer), "25")
        If temp1 <> "" Then
            gpicturestring = temp1
            ' Clearing first keeps names from the previously shown illness out of the slots past
            ' the new list's end.
            Array.Clear(gpicturearray, 0, gpicturearray.Length)
            ParseUsingComma(temp1)
            i = 1
            While word(i) <> ""
                gpicturearray(i) = word(i)
                i = i + 1
            End While
            Picturemain.Visible = True
            gshowpicture = word(1)
            pictureAddress = LoadAPicture(gshowpicture)
            Picturemain.Image = Image.FromFile(pictureAddress)
        End If
        ' The details open whether or not a picture was found.
        labdetails_Click(labdetails, New System.EventArgs())

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Picture1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture1.Click
        ShowEntry("Chickenpox")
    End Sub

    Private Sub Picture2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture2.Click
        ShowEntry("Measles")
    End Sub

    Private Sub Picture3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture3.Click
        ShowEntry("Fifth Disease")
    End Sub

    Private Sub Picture7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture7.Click

    End Sub

    Private Sub rashclearing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rashclearing.CheckedChanged

    End Sub
End Class
