' Shows one record of the open database on the Databank form and runs the form's setup, layout,
' keyboard and section-selection events. ShowRecords reads the record at gcurrentrecord field by
' field, using two-digit ids, into the globals gpatsfield1 to gpatsfield9 and into the form's
' controls. It then loads the first listed picture, labels and colours the section headers, and
' opens section 1. The header click handlers swap the chosen section into Text1. CombineFields
' packs the screen back into a Chr(1)-delimited record, and StoreInOpenDatabase copies the current
' record into the array of the open database. Databank_Activated does its setup once, guarded by
' gdatabankactive, which Databank_Disposed clears; gdatabankhalfview carries the chosen layout to
' Databank_Resize.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class Databank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the record at gcurrentrecord, so callers set that index first. Sections
    ''' 1 to 9 go into gpatsfield1 to gpatsfield9 rather than straight into controls, because only
    ''' one section at a time is shown, in Text1, through the header click handlers.
    ''' </summary>
    Private Sub ShowRecords()
        Dim tabchar As String
        Dim savedrecord, field9text As String
        Dim t, updatedon, p, r, picturepath As String
        Dim q As Short
        Dim s As Integer
        Dim headerno As Short
        Dim j As Boolean

        ' The index is saved around ClearFields and put back afterwards, so every read below uses
        ' the record that was asked for even if ClearFields changes gcurrentrecord.
        savedrecord = CStr(gcurrentrecord)

        ClearFields()
        gcurrentrecord = CShort(savedrecord)
        tabchar = vbTab
        ' Section N comes from field id N+2: section 1 is "03" and section 9 is "11".
        ' CombineFields writes the same ids back. Each value passes through TranslateDescription
        ' and then FormatViewSingleSpace with a tab.
        gpatsfield1 = GetFieldValue(gcurrentrecord, "03")
        gpatsfield1 = TranslateDescription(gpatsfield1)
        gpatsfield1 = FormatViewSingleSpace(gpatsfield1, tabchar)
        gpatsfield2 = GetFieldValue(gcurrentrecord, "04")
        gpatsfield2 = TranslateDescription(gpatsfield2)
        gpatsfield2 = FormatViewSingleSpace(gpatsfield2, tabchar)
        gpatsfield3 = GetFieldValue(gcurrentrecord, "05")
        gpatsfield3 = TranslateDescription(gpatsfield3)
        gpatsfield3 = FormatViewSingleSpace(gpatsfield3, tabchar)
        gpatsfield4 = GetFieldValue(gcurrentrecord, "06")
        gpatsfield4 = TranslateDescription(gpatsfield4)
        gpatsfield4 = FormatViewSingleSpace(gpatsfield4, tabchar)
        gpatsfield5 = GetFieldValue(gcurrentrecord, "07")
        gpatsfield5 = TranslateDescription(gpatsfield5)
        gpatsfield5 = FormatViewSingleSpace(gpatsfield5, tabchar)
        gpatsfield6 = GetFieldValue(gcurrentrecord, "08")
        gpatsfield6 = TranslateDescription(gpatsfield6)
        gpatsfield6 = FormatViewSingleSpace(gpatsfield6, tabchar)
        gpatsfield7 = GetFieldValue(gcurrentrecord, "09")
        gpatsfield7 = TranslateDescription(gpatsfield7)
        gpatsfield7 = FormatViewSingleSpace(gpatsfield7, tabchar)
        gpatsfield8 = GetFieldValue(gcurrentrecord, "10")
        gpatsfield8 = TranslateDescription(gpatsfield8)
        gpatsfield8 = FormatViewSingleSpace(gpatsfield8, tabchar)
        gpatsfield9 = GetFieldValue(gcurrentrecord, "11")
        gpatsfield9 = TranslateDescription(gpatsfield9)
        ' Field 11 is copied before its FormatViewSingleSpace pass, because the tab-separated
        ' header labels parsed further down are read from this copy.
        field9text = gpatsfield9
        gpatsfield9 = FormatViewSingleSpace(gpatsfield9, tabchar)
        ' Field 12 goes to Text2, 14 to Combo1 and 15 to Text3; only field 15 goes through
        ' TranslateDescription.
        Text2.Text = GetFieldValue(gcurrentrecord, "12")
        Combo1.Text = GetFieldValue(gcurrentrecord, "14")
        Text3.Text = GetFieldValue(gcurrentrecord, "15")
        Text3.Text = TranslateDescription(Text3.Text)
        ' Field 16 holds a comma-separated list of picture paths, which is split into gimagetable
        ' below.
        imagepaths.Text = GetFieldValue(gcurrentrecord, "16")


        t = field9text
        ' SetHeaders runs before the header labels are parsed from field 11, so labels taken from
        ' the record are written after it and take precedence.
        SetHeaders()

        ' The picture table, the presence flag and the picture pointer are reset, so no paths from
        ' the previous record are left behind when this one has fewer.
        Array.Clear(gimagetable, 0, gimagetable.Length)
        gpicturepresent = False


        gcurrentpictureptr = 0

        j = True

        q = 1
        picturepath = ""
        t = imagepaths.Text
        ' A record with no pictures gets the full-width layout; any picture path gives the half
        ' layout, which leaves room for the picture.
        If imagepaths.Text = "" Then
            WindowSizeFull()
        Else
            WindowSizeHalf()
        End If

        ' The flag is kept in step with the layout just chosen, so Databank_Resize restores the
        ' same layout.
        If imagepaths.Text = "" Then
            gdatabankhalfview = False
        Else
            gdatabankhalfview = True
        End If

        If imagepaths.Text <> "" Then
            ' The list is split at commas into gimagetable, starting at index 1. For
            ' "a.jpg,b.jpg", s is 6, p is "a.jpg" and t becomes "b.jpg". No comma is left in t, so
            ' the loop ends and the tail is stored below as entry 2.
            s = VB.InStr(imagepaths.Text, ",")
            Do While s > 0 And j
                j = False
                p = VB.Mid(t, 1, s - 1)
                t = VB.Mid(t, s + 1, 32000)
                gimagetable(q) = p
                q = q + 1
                gpicturepresent = True
                gcurrentpictureptr = 1
                j = True
                s = VB.InStr(t, ",")
            Loop
            ' The text after the last comma, or the whole list if it has no comma, is stored as
            ' the final entry.
            If t <> "" Then
                gimagetable(q) = t 'picture holding block left
                q = q + 1
            End If
        End If

        Text = gsavedatankcaption


        ' Field 13 holds the date CombineFields stamps on save. When present, it is added to the
        ' caption saved by Databank_Activated.
        updatedon = GetFieldValue(gcurrentrecord, "13")
        If updatedon <> "" Then
            Text = gsavedatankcaption & "(added/updated on " & updatedon & ")"
        End If


        ' Only the first picture is loaded. A bare name with no "/" or "\" is taken as relative:
        ' "heart.jpg" becomes gdrivetouse & gusenetdirectory & "\heart.jpg". A path with a
        ' separator is used as given.
        If gimagetable(1) <> "" Then
            picturepath = gimagetable(1)
            s = VB.InStr(picturepath, "/")
            If s = 0 Then
                s = VB.InStr(picturepath, "\")
            End If
            If s = 0 Then
                picturepath = gdrivetouse & gusenetdirectory & "\" & picturepath
            End If
            On Error GoTo L0
            ' The bytes are read into memory before decoding, so the file itself is not kept open
            ' by the image. A missing or unreadable file jumps to L0.
            Picture2.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(picturepath)))
            PictureBox1.Visible = True
            Picture2.Visible = True
            GoTo L1
' On failure, all picture controls are hidden and LoadAPicture is given the raw table entry. A
' non-empty result is loaded as a file path. An empty result tells the user the picture was not
' found, and the picture controls stay hidden.
L0:
            'Error handling for picture load
            PictureBox1.Visible = False
            PictureArrowLeft.Visible = False
            PictureArrowRight.Visible = False
            Picture2.Visible = False
            r = LoadAPicture(gimagetable(1))
            If r <> "" Then
                Picture2.Image = Image.FromFile(r)
                PictureBox1.Visible = True
                Picture2.Visible = True
            End If

            If r = "" Then
                MsgBox("Picture " & gimagetable(1) & " not found.")
            End If
        End If
L1:
        ' The right arrow appears only when a second picture is listed; the left arrow is not
        ' shown here.
        If gimagetable(2) <> "" Then
            PictureArrowRight.Visible = True
        End If

        ' Header labels 4 to 8 come from the tab-separated copy of field 11, after one leading tab
        ' is dropped. For "A\tB\tC", A goes to header4 and B to header5, and the remainder C goes
        ' to header6 after the loop.
        t = field9text
        If VB.Mid(t, 1, 1) = vbTab Then t = VB.Mid(t, 2, 1000)


        s = VB.InStr(t, vbTab)
        headerno = 4
        Do While s > 0
            p = VB.Mid(t, 1, s - 1)
            t = VB.Mid(t, s + 1, 10000)
            j = False

            ' The j flag makes sure each piece fills one label only. Without it, the header number
            ' raised in one branch would let the next branch take the same piece.
            If headerno = 4 Then
                header4.Text = p
                headerno = headerno + 1
                j = True
            End If

            If Not j And headerno = 5 Then
                header5.Text = p
                headerno = headerno + 1
                j = True
            End If

            If Not j And headerno = 6 Then
                header6.Text = p
                headerno = headerno + 1
                j = True
            End If

            If Not j And headerno = 7 Then
                header7.Text = p
                headerno = headerno + 1
                j = True
            End If

            ' After header8, headerno is 9 and no branch matches, so any further pieces, and a
            ' trailing remainder, are dropped.
            If Not j And headerno = 8 Then
                header8.Text = p
                headerno = headerno + 1
            End If


            s = VB.InStr(t, vbTab)
        Loop

        ' The text after the last tab goes to the label whose turn it is. With no tab at all, the
        ' whole text goes to header4.
        If t <> "" Then
            If headerno = 4 Then
                header4.Text = t
            End If
            If headerno = 5 Then
                header5.Text = t
            End If
            If headerno = 6 Then
                header6.Text = t
            End If
            If headerno = 7 Then
                header7.Text = t
            End If
            If headerno = 8 Then
                header8.Text = t
            End If
        End If

        ' Each header gets one colour when its section has text and another when the section is
        ' empty, so the filled sections stand out.
        If gpatsfield1 <> "" Then
            header1.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header1.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gpatsfield2 <> "" Then
            header2.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header2.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gpatsfield3 <> "" Then
            header3.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header3.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gpatsfield4 <> "" Then
            header4.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header4.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gpatsfield5 <> "" Then
            header5.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header5.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gpatsfield6 <> "" Then
            header6.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header6.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gpatsfield7 <> "" Then
            header7.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header7.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gpatsfield8 <> "" Then
            header8.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header8.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        If gpatsfield9 <> "" Then
            header9.ForeColor = ColorTranslator.FromOle(&HC00000)
        Else
            header9.ForeColor = ColorTranslator.FromOle(&H80000008)
        End If

        ' Section 1 is opened in Text1 with its header marked, the same as a click on header1.
        header1_Click(header1, New EventArgs())

        Text1.Text = gpatsfield1
    End Sub
    ''' <summary>
    ''' Fills List1 with the titles of every record whose field 14 equals Combo1's text exactly.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        Dim t As String
        Dim ga As Short
        Dim j As Boolean

        Cursor = Cursors.WaitCursor


        t = UCase(Combo1.Text)
        ga = 1
        j = False

        ' Titles are read from index 1 until the first empty entry. Slots cleared by Array.Clear
        ' hold Nothing, which VB compares as equal to "", so they also end the walk. A title of
        ' "0" is skipped.
        Do While gbigonetitle(ga) <> ""
            If gbigonetitle(ga) <> "0" Then
                ' Each record is looked up by its translated title and translated data joined with
                ' a space, and field 14 of the result is compared with the selection.
                temp1 = GetFieldFromDatabank(TranslateDescription(gbigonetitle(ga)) & " " & TranslateDescription(gbigonedata(ga)), "14")
                If temp1 = Combo1.Text Then
                    ' List1 is cleared only on the first match. With no match, the old list stays
                    ' as it was and the user sees "Not found".
                    If Not j Then
                        List1.Items.Clear()
                        j = True
                    End If
                    List1.Items.Add(gbigonetitle(ga))
                End If
            End If
            ga = ga + 1
        Loop

        If j = False Then
            MsgBox("Not found")
        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Adds each entry type (field 14) found in the open database to Combo1, leaving out the types
    ''' the list already holds. Titles are read up to the first empty one, skipping "0".
    ''' </summary>
    Private Sub PopulateEntryTypesCombo()
        Dim entrytype As String
        Dim ga As Short

        ga = 1
        Do While gbigonetitle(ga) <> ""
            If gbigonetitle(ga) <> "0" Then
                ' Field 14 is read by record index, so the list covers the open database. Types
                ' already in Combo1, including the fixed names added by Databank_Activated, are
                ' not added again.
                entrytype = TranslateDescription(GetFieldValue(ga, "14"))
                If entrytype <> "" And Not Combo1.Items.Contains(entrytype) Then Combo1.Items.Add(entrytype)
            End If
            ga = ga + 1
        Loop
    End Sub

    ''' <summary>
    ''' Builds the record from the screen, the reverse of ShowRecords: each field is Chr(1), a
    ''' two-digit id and the value. The title comes first; empty sections are left out. The record
    ''' is given as the loader leaves it: line breaks become tabs again, and nothing is
    ''' dictionary-coded (SaveToFile encodes when it writes).
    ''' </summary>
    Private Function CombineFields() As String
        Dim tempst As String

        tempst = Chr(1) & "15" & Text3.Text
        If gpatsfield1 <> "" Then tempst = tempst & Chr(1) & "03" & gpatsfield1
        If gpatsfield2 <> "" Then tempst = tempst & Chr(1) & "04" & gpatsfield2
        If gpatsfield3 <> "" Then tempst = tempst & Chr(1) & "05" & gpatsfield3
        If gpatsfield4 <> "" Then tempst = tempst & Chr(1) & "06" & gpatsfield4
        If gpatsfield5 <> "" Then tempst = tempst & Chr(1) & "07" & gpatsfield5
        If gpatsfield6 <> "" Then tempst = tempst & Chr(1) & "08" & gpatsfield6
        If gpatsfield7 <> "" Then tempst = tempst & Chr(1) & "09" & gpatsfield7
        If gpatsfield8 <> "" Then tempst = tempst & Chr(1) & "10" & gpatsfield8
        If gpatsfield9 <> "" Then tempst = tempst & Chr(1) & "11" & gpatsfield9
        If Text2.Text <> "" Then tempst = tempst & Chr(1) & "12" & Text2.Text
        ' The date is always written, so every save updates field 13, which ShowRecords shows in
        ' the caption.
        tempst = tempst & Chr(1) & "13" & FormatDateTime(Now, DateFormat.ShortDate)
        If Combo1.Text <> "" Then tempst = tempst & Chr(1) & "14" & Combo1.Text
        If imagepaths.Text <> "" Then tempst = tempst & Chr(1) & "16" & imagepaths.Text
        ' The closing Chr(1) ends the last field.
        tempst = tempst & Chr(1)

        ' Trim removes only spaces, so the leading Chr(1) stays. Carriage returns become tabs and
        ' line feeds are dropped: "a" & vbCrLf & "b" becomes "a" & vbTab & "b".
        CombineFields = Replace(Replace(Trim(tempst), vbCr, vbTab), vbLf, "")
    End Function

    ''' <summary>
    ''' Copies the current record into the open database's own array at the same index, so that
    ''' array stays aligned with gbigonetitle. Add, Update and Rename use it.
    ''' </summary>
    Private Sub StoreInOpenDatabase()
        ' At most one line matches the name. Any other name, "" included, copies nothing.
        If gdatabankdatabasename = "dictionary" Then meddefs1(gcurrentrecord) = gbigonedata(gcurrentrecord)
        If gdatabankdatabasename = "procedures" Then DiagnosisFile(gcurrentrecord) = gbigonedata(gcurrentrecord)
        If gdatabankdatabasename = "drugs" Then MedicationFile(gcurrentrecord) = gbigonedata(gcurrentrecord)
        If gdatabankdatabasename = "rules" Then DecisionLaws(gcurrentrecord) = gbigonedata(gcurrentrecord)
        If gdatabankdatabasename = "helpfile" Then ghelprecords(gcurrentrecord) = gbigonedata(gcurrentrecord)
        If gdatabankdatabasename = "selectionlist" Then symptomsarray(gcurrentrecord) = gbigonedata(gcurrentrecord)
    End Sub

    ''' <summary>
    ''' Adds a picture to the record by appending the chosen path to imagepaths. It uses the comma
    ''' separator that ShowRecords splits on.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim d As New OpenFileDialog

        Cursor = Cursors.WaitCursor

        d.InitialDirectory = "c:\"
        d.Filter = "All Files (*.*)|*.*|Data Files (*.jpg)|*.jpg"
        d.FilterIndex = 1
        d.RestoreDirectory = True
        d.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so imagepaths is left unchanged.
        If d.FileName <> "" Then
            If imagepaths.Text = "" Then
                imagepaths.Text = d.FileName
            Else
                imagepaths.Text = imagepaths.Text & "," & d.FileName
            End If
        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Activated fires each time the form gains focus. The menu item is enabled only for the drugs
    ''' database, and it is reset on every activation before the one-time guard.
    ''' </summary>
    Private Sub Databank_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If gdatabankdatabasename <> "drugs" Then
            ToolStripMenuItem1.Enabled = False
        Else
            ToolStripMenuItem1.Enabled = True
        End If

        ' Once the setup below has run, later activations only restore the cursor.
        ' Databank_Disposed clears the flag, so a new form instance runs the setup again.
        If gdatabankactive Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        gdatabankactive = True

        gdatabankhalfview = False
        WindowSizeFull()

        If gusaversion = 0 Then
            mnEso.Text = "Oesophagus, Stomach, Intestines"
            mnhemo.Text = "Haematological Manifestations"
        End If

        SetHeaders()
        nl = vbCrLf
        ' The title and data arrays are emptied before a database is opened, so the walks that
        ' stop at the first empty title do not run into old entries.
        Array.Clear(gbigonetitle, 0, gbigonetitle.Length)
        Array.Clear(gbigonedata, 0, gbigonedata.Length)

        gpatsfield1 = ""
        gpatsfield2 = ""
        gpatsfield3 = ""
        gpatsfield4 = ""
        gpatsfield5 = ""
        gpatsfield6 = ""
        gpatsfield7 = ""
        gpatsfield8 = ""
        gpatsfield9 = ""

        ' Combo1 is reseeded with fixed type names, and PopulateEntryTypesCombo later adds any
        ' other types found in the open database.
        Combo1.Items.Clear()
        Combo1.Items.Add("dictionary")
        Combo1.Items.Add("drug")
        Combo1.Items.Add("rule")
        Combo1.Items.Add("procedure")
        Combo1.Items.Add("general")
        Combo1.Items.Add("help")
        Combo1.Items.Add("symptom/sign")

        ' The chosen database is opened for browsing, the help file only when no document title is
        ' requested. Its caption is kept in gsavedatankcaption so ShowRecords can append the update
        ' date to it.
        If gwantdoctitle = "" Or gdatabankdatabasename <> "helpfile" Then
            gdatabankhalfview = True
            ' Procedures load through their menu handler; every other database goes through
            ' OpenRecords.
            If gdatabankdatabasename = "procedures" Then
                mnLoadProcedures_Click(mnLoadProcedures, New System.EventArgs())
            Else
                OpenRecords()
            End If

            If gdatabankdatabasename = "procedures" Then
                mnCrossRef.Visible = True
                mnCrossRef2.Visible = False
                Text = "Procedures and Laboratory Tests"
            End If

            If gdatabankdatabasename = "drugs" Then
                mnCrossRef.Visible = False
                mnCrossRef2.Visible = True
                Text = "Drugs and Drug Therapies"
            End If

            If gdatabankdatabasename = "dictionary" Then
                mnCrossRef.Visible = False
                mnCrossRef2.Visible = False
                Text = "Dictionary"
            End If

            If gdatabankdatabasename = "rules" Then
                mnCrossRef.Visible = False
                mnCrossRef2.Visible = False
                Text = "Rules"
            End If

            If gdatabankdatabasename = "selectionlist" Then
                mnCrossRef.Visible = False
                mnCrossRef2.Visible = False
                Text = "Symptoms/Signs Selection List"
            End If
            ' The caption is saved after the branches above. Any database not named there keeps
            ' the caption it already had.
            gsavedatankcaption = Text


            PopulateEntryTypesCombo()

            header1_Click(header1, New EventArgs())
        End If

        ' This condition is the exact opposite of the one above, so exactly one of the two blocks
        ' runs. The help documents are loaded and searched without regard to case, and the first
        ' matching title becomes the current record. With no match, gcurrentrecord keeps its
        ' previous value.
        If gwantdoctitle <> "" And gdatabankdatabasename = "helpfile" Then
            mnLoadDocs_Click(mnLoadDocs, New System.EventArgs())
            Dim com As Boolean = False
            Dim i As Integer = 1
            Do While Not com And gbigonetitle(i) <> ""
                If UCase(gbigonetitle(i)) = UCase(gwantdoctitle) Then
                    gcurrentrecord = i
                    com = True
                End If
                i = i + 1
            Loop
        End If

        Combo1.Visible = False
        Label2.Visible = False

        ' The type selector is shown only when no database name is set.
        If gdatabankdatabasename = "" Then
            Combo1.Visible = True
            Label2.Visible = True
        End If

        ' The requested document is shown, and the request is then cleared. After ShowRecords
        ' picks a layout from the pictures, the view is forced back to full width and the flag is
        ' set to match, so a resize keeps it.
        If gwantdoctitle <> "" And gdatabankdatabasename = "helpfile" Then
            PictureArrowRight.Visible = False
            PictureArrowLeft.Visible = False
            PictureBox1.Visible = False
            Picture2.Visible = False
            Combo1.Text = ""
            Text4.Visible = True
            ShowRecords()
            gwantdoctitle = ""
            gdatabankhalfview = False
            WindowSizeFull()
        End If

        Me.Show()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the one-time setup guard used by Databank_Activated.
    ''' </summary>
    Private Sub Databank_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        gdatabankactive = False
    End Sub
    ''' <summary>
    ''' Key codes are compared as raw numbers and each is sent to a menu handler. Each of the three
    ''' flags tests a single code.
    ''' </summary>
    Private Sub Databank_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim f1, f2, f5 As Boolean

        f1 = KeyCode = 113
        f2 = KeyCode = 114
        f5 = KeyCode = 116


        If f1 Then
            mnundo_Click(mnundo, New System.EventArgs())
        End If

        ' Code 114 hides Text4 if it is showing, and otherwise goes back through mnback.
        If f2 Then
            If Text4.Visible Then
                Text4.Visible = False
            Else
                Call mnback_Click(mnback, New System.EventArgs())
            End If
        End If

        If f5 Then
            mnfindnext_Click(mnfindnext, New System.EventArgs())
        End If

        If KeyCode = 122 Then
            mncopywork_Click(mncopywork, New System.EventArgs())
        End If

        If KeyCode = 123 Then
            mnPasteWork_Click(mnPasteWork, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Starts in the full layout and sets the gpatrecsupdated counter to zero.
    ''' </summary>
    Private Sub Databank_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        gdatabankhalfview = False
        gpatrecsupdated = 0
    End Sub
    ''' <summary>
    ''' The layout is reapplied from gdatabankhalfview, so that flag must be set before any resize
    ''' for the layout to persist.
    ''' </summary>
    Private Sub Databank_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If gdatabankhalfview = False Then
            WindowSizeFull()
        Else
            WindowSizeHalf()
        End If
    End Sub
    ''' <summary>
    ''' Opens section 1 for editing. Each header handler resets the shared edit state, records the
    ''' section name in gmaintmainfieldname, loads the section into Text1, and marks its own header
    ''' after SetLabelBackground resets the others.
    ''' </summary>
    Private Sub header1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header1.Click
        On Error Resume Next
        gstring = ""
        Text4.Visible = False

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        gparmmednameptr = 0

        ' Section "fieldN" is held in gpatsfieldN and saved under id N+2; here that is id "03".
        gmaintmainfieldname = "field1"

        Text1.Text = gpatsfield1

        SetLabelBackground()

        header1.BackColor = ColorTranslator.FromOle(WHITE)

        ' An empty section gets focus at once. Otherwise the caret moves to the end, but only for
        ' text under 1000 characters.
        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If

        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If

    End Sub
    ''' <summary>
    ''' Opens section 2 (id "04"). Any error jumps to L0, which skips the remaining steps.
    ''' </summary>
    Private Sub header2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header2.Click
        gstring = ""

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        gparmmednameptr = 0

        On Error GoTo L0

        gmaintmainfieldname = "field2"

        Text1.Text = gpatsfield2

        SetLabelBackground()

        header2.BackColor = ColorTranslator.FromOle(WHITE)
        Text4.Visible = False

        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If

        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If
L0:
    End Sub
    Private Sub header3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header3.Click
        gstring = ""

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)
        gparmmednameptr = 0

        ' Section 3 is saved under id "05".
        gmaintmainfieldname = "field3"

        Text1.Text = gpatsfield3

        SetLabelBackground()

        header3.BackColor = ColorTranslator.FromOle(WHITE)
        Text4.Visible = False

        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If

        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If
    End Sub
    ''' <summary>
    ''' Opens section 4 (id "06"). Its label may have been set from field 11 by ShowRecords.
    ''' </summary>
    Private Sub header4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header4.Click
        Text4.Visible = False
        gstring = ""

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        gparmmednameptr = 0

        gmaintmainfieldname = "field4"

        Text1.Text = gpatsfield4

        SetLabelBackground()

        header4.BackColor = ColorTranslator.FromOle(WHITE)

        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If

        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If
    End Sub
    ''' <summary>
    ''' Opens section 5 (id "07"), with the same steps as header1_Click.
    ''' </summary>
    Private Sub header5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header5.Click
        gstring = ""

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        gparmmednameptr = 0

        gmaintmainfieldname = "field5"

        Text1.Text = gpatsfield5

        SetLabelBackground()

        header5.BackColor = ColorTranslator.FromOle(WHITE)
        Text4.Visible = False

        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If

        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If
    End Sub
    ''' <summary>
    ''' Opens section 6 (id "08"), with the same steps as header1_Click.
    ''' </summary>
    Private Sub header6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header6.Click
        gstring = ""

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        gparmmednameptr = 0

        gmaintmainfieldname = "field6"

        Text1.Text = gpatsfield6

        SetLabelBackground()

        header6.BackColor = ColorTranslator.FromOle(WHITE)
        Text4.Visible = False

        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If

        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If
    End Sub
    ''' <summary>
    ''' Opens section 7 (id "09"), with the same steps as header1_Click.
    ''' </summary>
    Private Sub header7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header7.Click
        gstring = ""

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        gparmmednameptr = 0

        gmaintmainfieldname = "field7"

        Text1.Text = gpatsfield7

        SetLabelBackground()

        header7.BackColor = ColorTranslator.FromOle(WHITE)
        Text4.Visible = False

        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If

        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If
    End Sub
    ''' <summary>
    ''' Opens section 8 (id "10"), the last label that ShowRecords fills from field 11.
    ''' </summary>
    Private Sub header8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header8.Click
        gstring = ""

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        gparmmednameptr = 0

        gmaintmainfieldname = "field8"

        Text1.Text = gpatsfield8

        SetLabelBackground()

        header8.BackColor = ColorTranslator.FromOle(WHITE)
        Text4.Visible = False

        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If

        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If
    End Sub
    ''' <summary>
    ''' Opens section 9 (id "11"), whose unformatted text is also the source of header labels 4 to
    ''' 8.
    ''' </summary>
    Private Sub header9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles header9.Click
        gstring = ""

        Array.Clear(usertext3, 0, usertext3.Length)
        Array.Clear(usertext4, 0, usertext4.Length)

        gparmmednameptr = 0

        gmaintmainfieldname = "field9"


        Text1.Text = gpatsfield9

        SetLabelBackground()

        header9.BackColor = ColorTranslator.FromOle(WHITE)
        Text4.Visible = False

        If Text1.Text = "" Then
            Text1.Focus()
            Exit Sub
        End If


        If VB.Len(Text1.Text) < 1000 Then
            Text1.SelectionStart = VB.Len(Text1.Text)
        End If
    End Sub
End Class
