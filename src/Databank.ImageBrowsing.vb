' Handles the databank form's menus and picture clicks: it adds a new named entry, filters List1
' by each record's type field, switches between half and full views, and steps backward or forward
' through an image table. Records live in parallel arrays gbigonetitle and gbigonedata, read from
' index 1 and ending at the first empty title, which every scan here uses as its stop. The image
' handlers share gcurrentpictureptr into gimagetable, where 0 means no image sequence is active.
' Empty neighbouring entries mark the ends of the sequence and decide which arrows are visible.
Partial Class Databank
    Inherits System.Windows.Forms.Form

    Private Sub AddTheEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddTheEntryToolStripMenuItem.Click
        ' Both checks run before the wait cursor is set, so these early exits have no cursor to
        ' restore.
        If Text3.Text = "" Then
            MsgBox("Missing entry name")
            Exit Sub
        End If

        ' In the selectionlist database an entry also needs gpatsfield1 set before it can be
        ' added.
        If gdatabankdatabasename = "selectionlist" And gpatsfield1 = "" Then
            MsgBox("Symptom/Sign/etc must be associated with a proper name")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' x stays 0 unless a title matches; it holds the matching index otherwise.
        Dim x As Integer = 0
        Dim r As Short
        Dim t As String = UCase(Text3.Text)
        r = 1

        ' The scan compares titles case-insensitively and stops at the first empty title or at the
        ' first match. With titles in slots 1 to 3 and slot 4 empty and no match, r ends at 4.
        Do While gbigonetitle(r) <> "" And x = 0
            If UCase(gbigonetitle(r)) = t Then
                x = r
            End If
            r = r + 1
        Loop
        ' When nothing matched, r is the first empty slot and becomes the new record's index. On a
        ' match, r has already moved past it, but the duplicate branch below leaves before r is
        ' used.
        gcurrentrecord = r
        If x > 0 Then
            MsgBox("Name already exists.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The title and the combined field data are written to the same index so the two arrays
        ' stay aligned.
        gbigonetitle(gcurrentrecord) = Text3.Text

        gbigonedata(gcurrentrecord) = CombineFields()
        ' The in-memory arrays are filled before StoreInOpenDatabase runs.
        StoreInOpenDatabase()
        ' Only the procedures database reloads its procedures after an add.
        If gdatabankdatabasename = "procedures" Then ReloadProcedures()


        gpatrecsupdated = 1
        MsgBox("Added")
        ' The list is rebuilt so the new title appears in it.
        BuildList1()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Databank_MouseHover(sender As Object, e As EventArgs) Handles Me.MouseHover

    End Sub
    Private Sub Databank_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick

    End Sub
    Private Sub Databank_MouseMoveButton(ByVal button As System.Int32, ByVal Shift As System.Int32, ByVal X As System.Single, ByVal Y As System.Single)

    End Sub


    Private Sub Databank_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus

    End Sub

    Private Sub Databank_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

    End Sub

    Private Sub mnList_Click(sender As Object, e As EventArgs) Handles mnList.Click

    End Sub


    ''' <summary>
    ''' Finds the help record whose field "15" matches the title, ignoring case, and shows its field
    ''' "03" in Text1. Each field is Chr(1), then a two-character key, then the value up to the next
    ''' Chr(1).
    ''' </summary>
    Private Function DisplayHelpInfor(titlteis As String)
        Dim j, x As Integer
        Dim k, m As Integer
        x = 0
        Dim c As String = Chr(9)
        gwantdoctitle = titlteis
        ' Both boxes are cleared first, so a title that is not found leaves them empty.
        Text1.Text = ""
        Text3.Text = ""
        Dim found As Boolean = False
        Dim t, attr, key As String
        j = 1
        ' The loop ends at the first empty help record or at the first match; x keeps the index of
        ' the match.
        Do While ghelprecords(j) <> "" And found = False
            t = ghelprecords(j)

            key = "15" ' doc title
            attr = ""
            key = Chr(1) + key
            k = InStr(t, key)

            If k > 0 Then
                ' k + 3 skips the delimiter and the two key characters. In
                ' "<Chr(1)>15Intro<Chr(1)>03Body", with k = 1, the value starts at 4 and is cut at
                ' the next Chr(1), giving "Intro".
                attr = Mid(t, k + 3, 32000)
                m = InStr(attr, Chr(1))
                If m > 0 Then attr = Mid(attr, 1, m - 1)
                attr = Trim(attr)
            End If

            If UCase(attr) = UCase(gwantdoctitle) Then
                found = True
                x = j
            End If
            j = j + 1
        Loop

        If found = True Then
            key = "03"
            attr = ""
            t = ghelprecords(x)
            key = Chr(1) + key
            k = InStr(t, key)

            If k > 0 Then
                attr = Mid(t, k + 3, 32000)
                m = InStr(attr, Chr(1))
                If m > 0 Then attr = Mid(attr, 1, m - 1)
                attr = Trim(attr)
            End If


            Dim s As String
            s = attr
            ' The raw description is translated and then formatted using the tab character in c.
            s = TranslateDescription(s)
            s = FormatViewSingleSpace(s, c)
            Text1.Text = s
            Text3.Text = gwantdoctitle

        End If

    End Function

    Private Sub FullDisplayViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FullDisplayViewToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        ' The half-view flag is cleared before resizing and formatting. The rich text box is shown
        ' only after its content is built.
        gdatabankhalfview = False
        WindowSizeFull()
        FormatFullPageDisplayUsingRichtextbox()
        RichTextBox1.Visible = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub HalfDisplayViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HalfDisplayViewToolStripMenuItem.Click
        ' Returns to the half view by hiding the full-page rich text.
        RichTextBox1.Visible = False
        gdatabankhalfview = True
        WindowSizeHalf()
    End Sub

    ''' <summary>
    ''' Lists records whose field "14" is RADIOLOGY or X-RAY, ignoring case.
    ''' </summary>
    Private Sub RadiologyAndXRayImagesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RadiologyAndXRayImagesToolStripMenuItem.Click
        Dim j As Short
        Dim haveone As Boolean = False
        Dim typ, t As String
        j = 1
        Do While gbigonetitle(j) <> ""
            typ = GetFieldValue(j, "14")
            If UCase(typ) = "RADIOLOGY" Or UCase(typ) = "X-RAY" Then
                ' List1 is cleared only when the first match is found. With no match, the previous
                ' list stays and no message is shown.
                If haveone = False Then
                    List1.Items.Clear()
                    haveone = True
                End If
                t = gbigonetitle(j)
                List1.Items.Add(t)
            End If
            j = j + 1
        Loop

    End Sub

    ''' <summary>
    ''' Works like the radiology filter but matches PHOTOGRAPH or PHOTOGRAPH(S).
    ''' </summary>
    Private Sub PhotographsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhotographsToolStripMenuItem.Click
        Dim j As Short
        Dim haveone As Boolean = False
        Dim typ, t As String
        j = 1
        Do While gbigonetitle(j) <> ""
            typ = GetFieldValue(j, "14")
            If UCase(typ) = "PHOTOGRAPH" Or UCase(typ) = "PHOTOGRAPH(S)" Then
                If haveone = False Then
                    List1.Items.Clear()
                    haveone = True
                End If
                t = gbigonetitle(j)
                List1.Items.Add(t)
            End If
            j = j + 1
        Loop


    End Sub


    Private Sub FlowChartsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FlowChartsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim j As Integer
        Dim haveone As Boolean
        Dim typ, t As String
        haveone = False
        j = 1
        Do While gbigonetitle(j) <> ""
            typ = UCase(GetFieldValue(j, "14"))
            ' This is a prefix test on the first 10 characters, so "FLOW CHARTS" and "Flow chart
            ' 2" both match.
            If Microsoft.VisualBasic.Left(typ, 10) = "FLOW CHART" Then
                If haveone = False Then
                    haveone = True
                    List1.Items.Clear()
                End If
                t = gbigonetitle(j)
                List1.Items.Add(t)
            End If
            j = j + 1
        Loop
        ' Unlike the radiology and photograph filters, this one reports when nothing matched.
        If haveone = False Then
            MsgBox("No flow charts found.")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Hides the list controls and enlarges Picture2 to the form size minus 100 in width and 250 in
    ''' height.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Frame2.Visible = False
        List1.Visible = False
        Button1.Visible = False
        searchtext.Visible = False
        Picture2.Width = ((Me.Width) - 100)
        Picture2.Height = ((Me.Height) - 250)
        Picture2.Visible = True
    End Sub

    ''' <summary>
    ''' Advances to the next image in gimagetable. A pointer of 0 or an empty next entry leaves
    ''' everything unchanged.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)
        If gcurrentpictureptr = 0 Then GoTo i20

        If Trim(gimagetable(gcurrentpictureptr + 1)) = "" Then GoTo i20
        gcurrentpictureptr = gcurrentpictureptr + 1
        Dim picturequalified As String
        Dim apicturefile As String
        Dim x As Integer
        apicturefile = gimagetable(gcurrentpictureptr)
        x = InStr(apicturefile, "/")
        If x = 0 Then x = InStr(apicturefile, "\")
        ' A path with no "/" or "\" is taken as a bare file name under gdrivetouse plus
        ' gusenetdirectory.
        If x = 0 Then apicturefile = gdrivetouse + gusenetdirectory + "\" + apicturefile
        ' Any error in loading jumps to Label989. By then the pointer has already advanced, so the
        ' fallback works on the new entry.
        On Error GoTo Label989
        ShowImage(Picture2, Image.FromFile(apicturefile))

        ' The left arrow shows when an earlier entry exists, and the right arrow shows when a
        ' later one exists.
        If gimagetable(gcurrentpictureptr - 1) <> "" Then
            PictureArrowLeft.Visible = True
        Else
            PictureArrowLeft.Visible = False
        End If
        If gimagetable(gcurrentpictureptr + 1) <> "" Then
            PictureArrowRight.Visible = True
        Else
            PictureArrowRight.Visible = False
        End If

        Exit Sub

Label989:
        ' LoadAPicture returns an empty string when it cannot resolve the entry, which triggers
        ' the not-found message. Otherwise its result is loaded directly.
        picturequalified = LoadAPicture(gimagetable(gcurrentpictureptr))
        If picturequalified = "" Then
            MsgBox("Picture " + gimagetable(gcurrentpictureptr) + " not found (or missing quote).")
        End If

        If picturequalified <> "" Then
            Picture2.Image = Image.FromFile(picturequalified)
            If gimagetable(gcurrentpictureptr - 1) <> "" Then
                PictureArrowLeft.Visible = True
            Else
                PictureArrowLeft.Visible = False
            End If
            If gimagetable(gcurrentpictureptr + 1) <> "" Then
                PictureArrowRight.Visible = True
            Else
                PictureArrowRight.Visible = False
            End If

        End If


i20:
    End Sub

    Private Sub Imageleftarrow_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Steps back one image, like PictureArrowLeft_Click. Here the image is assigned to
    ''' Picture2.Image directly instead of through ShowImage.
    ''' </summary>
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)
        If gcurrentpictureptr = 0 Then GoTo i20

        ' An empty previous entry means the first image is already shown, so nothing changes.
        If Trim(gimagetable(gcurrentpictureptr - 1)) = "" Then GoTo i20
        gcurrentpictureptr = gcurrentpictureptr - 1
        Dim picturequalified As String
        Dim apicturefile As String
        Dim x As Integer
        apicturefile = gimagetable(gcurrentpictureptr)
        x = InStr(apicturefile, "/")
        If x = 0 Then x = InStr(apicturefile, "\")
        If x = 0 Then apicturefile = gdrivetouse + gusenetdirectory + "\" + apicturefile
        On Error GoTo Label989
        Picture2.Image = Image.FromFile(apicturefile)

        If gimagetable(gcurrentpictureptr - 1) <> "" Then
            PictureArrowLeft.Visible = True
        Else
            PictureArrowLeft.Visible = False
        End If
        If gimagetable(gcurrentpictureptr + 1) <> "" Then
            PictureArrowRight.Visible = True
        Else
            PictureArrowRight.Visible = False
        End If

        Exit Sub

Label989:
        picturequalified = LoadAPicture(gimagetable(gcurrentpictureptr))
        If picturequalified = "" Then
            MsgBox("Picture " + gimagetable(gcurrentpictureptr) + " not found (or missing quote).")
        End If

        If picturequalified <> "" Then
            Picture2.Image = Image.FromFile(picturequalified)
            If gimagetable(gcurrentpictureptr - 1) <> "" Then
                PictureArrowLeft.Visible = True
            Else
                PictureArrowLeft.Visible = False
            End If
            If gimagetable(gcurrentpictureptr + 1) <> "" Then
                PictureArrowRight.Visible = True
            Else
                PictureArrowRight.Visible = False
            End If

        End If


i20:
    End Sub

    ''' <summary>
    ''' Unlike the type-field filters, this one matches any record whose whole data string contains
    ''' "IMAGE", ignoring case, wherever that text appears.
    ''' </summary>
    Private Sub ImagesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImagesToolStripMenuItem.Click
        Dim j As Short
        Dim x As Short
        Dim haveone As Boolean = False
        Dim typ, t As String
        j = 1
        Do While gbigonetitle(j) <> ""

            typ = gbigonedata(j)
            x = InStr(UCase(typ), "IMAGE")
            If x > 0 Then
                If haveone = False Then
                    List1.Items.Clear()
                    haveone = True
                End If
                t = gbigonetitle(j)
                List1.Items.Add(t)
            End If
            j = j + 1
        Loop

    End Sub

    ''' <summary>
    ''' Works like PictureBox2_Click, stepping forward, but assigns Picture2.Image directly.
    ''' </summary>
    Private Sub PictureBox2_Click_1(sender As Object, e As EventArgs)
        If gcurrentpictureptr = 0 Then GoTo i20

        If Trim(gimagetable(gcurrentpictureptr + 1)) = "" Then GoTo i20
        gcurrentpictureptr = gcurrentpictureptr + 1
        Dim picturequalified As String
        Dim apicturefile As String
        Dim x As Integer
        apicturefile = gimagetable(gcurrentpictureptr)
        x = InStr(apicturefile, "/")
        If x = 0 Then x = InStr(apicturefile, "\")
        If x = 0 Then apicturefile = gdrivetouse + gusenetdirectory + "\" + apicturefile
        On Error GoTo Label989
        Picture2.Image = Image.FromFile(apicturefile)

        If gimagetable(gcurrentpictureptr - 1) <> "" Then
            PictureArrowLeft.Visible = True
        Else
            PictureArrowLeft.Visible = False
        End If
        If gimagetable(gcurrentpictureptr + 1) <> "" Then
            PictureArrowRight.Visible = True
        Else
            PictureArrowRight.Visible = False
        End If

        Exit Sub

Label989:
        picturequalified = LoadAPicture(gimagetable(gcurrentpictureptr))
        If picturequalified = "" Then
            MsgBox("Picture " + gimagetable(gcurrentpictureptr) + " not found (or missing quote).")
        End If

        If picturequalified <> "" Then
            Picture2.Image = Image.FromFile(picturequalified)

            If gimagetable(gcurrentpictureptr - 1) <> "" Then
                PictureArrowLeft.Visible = True
            Else
                PictureArrowLeft.Visible = False
            End If
            If gimagetable(gcurrentpictureptr + 1) <> "" Then
                PictureArrowRight.Visible = True
            Else
                PictureArrowRight.Visible = False
            End If

        End If


i20:
    End Sub

    ''' <summary>
    ''' Shows the previous image in gimagetable and updates both arrows.
    ''' </summary>
    Private Sub PictureArrowLeft_Click(sender As Object, e As EventArgs) Handles PictureArrowLeft.Click
        If gcurrentpictureptr = 0 Then GoTo i20

        If Trim(gimagetable(gcurrentpictureptr - 1)) = "" Then GoTo i20
        gcurrentpictureptr = gcurrentpictureptr - 1
        Dim picturequalified As String
        Dim apicturefile As String
        Dim x As Integer
        apicturefile = gimagetable(gcurrentpictureptr)
        x = InStr(apicturefile, "/")
        If x = 0 Then x = InStr(apicturefile, "\")
        If x = 0 Then apicturefile = gdrivetouse + gusenetdirectory + "\" + apicturefile
        On Error GoTo Label989
        ' The image is decoded from an in-memory copy of the file's bytes. This way it does not
        ' keep the file open, as Image.FromFile does.
        ShowImage(Picture2, Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(apicturefile))))

        If gimagetable(gcurrentpictureptr - 1) <> "" Then
            PictureArrowLeft.Visible = True
        Else
            PictureArrowLeft.Visible = False
        End If
        If gimagetable(gcurrentpictureptr + 1) <> "" Then
            PictureArrowRight.Visible = True
        Else
            PictureArrowRight.Visible = False
        End If

        Exit Sub

Label989:
        ' The fallback path still uses Image.FromFile, so an image loaded here keeps its file
        ' open.
        picturequalified = LoadAPicture(gimagetable(gcurrentpictureptr))
        If picturequalified = "" Then
            MsgBox("Picture " + gimagetable(gcurrentpictureptr) + " not found (or missing quote).")
        End If

        If picturequalified <> "" Then
            ShowImage(Picture2, Image.FromFile(picturequalified))

            If gimagetable(gcurrentpictureptr - 1) <> "" Then
                PictureArrowLeft.Visible = True
            Else
                PictureArrowLeft.Visible = False
            End If
            If gimagetable(gcurrentpictureptr + 1) <> "" Then
                PictureArrowRight.Visible = True
            Else
                PictureArrowRight.Visible = False
            End If

        End If

i20:
    End Sub

    ''' <summary>
    ''' Mirrors the left arrow, moving forward. It does nothing when the pointer is 0 or the next
    ''' entry is blank.
    ''' </summary>
    Private Sub PictureArrowRight_Click(sender As Object, e As EventArgs) Handles PictureArrowRight.Click
        If gcurrentpictureptr = 0 Then GoTo i20

        If Trim(gimagetable(gcurrentpictureptr + 1)) = "" Then GoTo i20
        gcurrentpictureptr = gcurrentpictureptr + 1
        Dim picturequalified As String
        Dim apicturefile As String
        Dim x As Integer
        apicturefile = gimagetable(gcurrentpictureptr)
        x = InStr(apicturefile, "/")
        If x = 0 Then x = InStr(apicturefile, "\")
        If x = 0 Then apicturefile = gdrivetouse + gusenetdirectory + "\" + apicturefile
        On Error GoTo Label989
        ' The bytes are read into memory for the same reason as in the left-arrow handler, so the
        ' image file is not held open.
        ShowImage(Picture2, Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(apicturefile))))

        If gimagetable(gcurrentpictureptr - 1) <> "" Then
            PictureArrowLeft.Visible = True
        Else
            PictureArrowLeft.Visible = False
        End If
        If gimagetable(gcurrentpictureptr + 1) <> "" Then
            PictureArrowRight.Visible = True
        Else
            PictureArrowRight.Visible = False
        End If

        Exit Sub

Label989:
        ' Entries that fail to load directly are resolved through LoadAPicture before the
        ' not-found message is shown.
        picturequalified = LoadAPicture(gimagetable(gcurrentpictureptr))
        If picturequalified = "" Then
            MsgBox("Picture " + gimagetable(gcurrentpictureptr) + " not found (or missing quote).")
        End If

        If picturequalified <> "" Then
            ShowImage(Picture2, Image.FromFile(picturequalified))

            If gimagetable(gcurrentpictureptr - 1) <> "" Then
                PictureArrowLeft.Visible = True
            Else
                PictureArrowLeft.Visible = False
            End If
            If gimagetable(gcurrentpictureptr + 1) <> "" Then
                PictureArrowRight.Visible = True
            Else
                PictureArrowRight.Visible = False
            End If

        End If

i20:
    End Sub

    ''' <summary>
    ''' Returns to the half view and rebuilds the unfiltered list, undoing any type filter applied
    ''' earlier.
    ''' </summary>
    Private Sub ListAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListAllToolStripMenuItem.Click
        RichTextBox1.Visible = False
        gdatabankhalfview = True
        WindowSizeHalf()
        BuildList1()
    End Sub
End Class
