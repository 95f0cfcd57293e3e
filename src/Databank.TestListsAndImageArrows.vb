' Handles picture browsing, record lookup and the test-category menus on this form. The two arrow
' handlers move a pointer through gimagetable, a list of picture names that ends at its first
' empty entry. Each shows the picture in Picture2 and shows an arrow only when a neighbouring
' entry exists. Picking a name in List1 looks it up in gbigonetitle, and for the procedures
' database also in usertext6/userflags, to set gcurrentrecord and show that record. The category
' menus refill List1 with test names that then go through this lookup, the update handler writes
' edits back only to the record whose name matches, and the back handler saves and closes.
Option Strict Off
Option Explicit On
Partial Friend Class Databank
	Inherits System.Windows.Forms.Form

	Private Sub Imageleftarrow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Pointer 0 means no picture is loaded and slot 1 is the first usable one, so neither can
		' move back. An empty previous entry also stops the move before the pointer changes.
		If gcurrentpictureptr < 2 Then Exit Sub
		If gimagetable(gcurrentpictureptr - 1) = "" Then Exit Sub
		gcurrentpictureptr = gcurrentpictureptr - 1
        Dim originalpicturefield As String = gimagetable(gcurrentpictureptr)
        ' A name containing a forward slash or backslash is taken as a path already. Only a bare
        ' name gets the prefix, so "x.jpg" becomes gdrivetouse & gusenetdirectory & "/x.jpg".
        Dim indexnumber As Short = InStr(originalpicturefield, "/")
        If indexnumber = 0 Then indexnumber = InStr(originalpicturefield, "\")
        If indexnumber = 0 Then
            originalpicturefield = gdrivetouse & gusenetdirectory & "/" & originalpicturefield
        End If

        ' Any error from here on, such as Image.FromFile failing on a missing file, jumps to the
        ' fallback. The fallback passes the raw table entry to LoadAPicture.
        On Error GoTo L36

        ShowImage(Picture2, System.Drawing.Image.FromFile(originalpicturefield))
        PictureArrowLeft.Visible = False
        ' Arrow visibility follows the neighbours of the new position. At pointer 1 the left arrow
        ' depends on slot 0, and the right arrow hides when the next slot is the empty terminator.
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
L36:
        Dim fname As String
        ' LoadAPicture returns an empty string when it cannot find the picture. The pointer has
        ' already moved by then, so it stays on the failed entry and both arrows keep their
        ' earlier visibility.
        fname = LoadAPicture(gimagetable(gcurrentpictureptr))
        If fname = "" Then MsgBox("Picture " & gimagetable(gcurrentpictureptr) & " not found (or missing quote).")
        If fname <> "" Then
            ShowImage(Picture2, System.Drawing.Image.FromFile(fname))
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
    End Sub

	
	''' <summary>
	''' Steps one picture forward. Pointer 0 means no picture list is active, and an empty next
	''' entry marks the end of the table, so both cases leave the pointer unchanged.
	''' </summary>
	Private Sub Imagerightarrow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If gcurrentpictureptr = 0 Then Exit Sub
		If gimagetable(gcurrentpictureptr + 1) = "" Then Exit Sub
		gcurrentpictureptr = gcurrentpictureptr + 1
		Dim originalpicturefield As String = gimagetable(gcurrentpictureptr)
        Dim indexnumber As Short = InStr(originalpicturefield, "/")
        If indexnumber = 0 Then indexnumber = InStr(originalpicturefield, "\")
        If indexnumber = 0 Then
            ' Bare names are joined to the directory with a backslash in this handler.
            originalpicturefield = gdrivetouse & gusenetdirectory & "\" & originalpicturefield
        End If
        ' The fallback works the same as in the left-arrow handler: LoadAPicture is tried with the
        ' raw entry, and a message is shown if it returns nothing.
        On Error GoTo L20
        ShowImage(Picture2, System.Drawing.Image.FromFile(originalpicturefield))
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
L20:
        Dim fname As String
        fname = LoadAPicture(gimagetable(gcurrentpictureptr))
        If fname = "" Then MsgBox("Picture " & gimagetable(gcurrentpictureptr) & " not found (or missing quote).")
        If fname <> "" Then
            ShowImage(Picture2, System.Drawing.Image.FromFile(fname))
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
    End Sub

    ''' <summary>
    ''' The wait cursor stays on through lookup and display, and it is reset on both ways out of the
    ''' method.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        If List1.SelectedItem = "" Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        Text4.Visible = False
        Dim feedback As String = CStr(List1.SelectedItem)

        Dim found As Boolean = False
        Dim k As Short = 1
        ' Titles start at index 1 and end at the first empty entry. The comparison ignores case
        ' and the first hit wins, so when two titles match, the lower record number is shown.
        Do Until found Or gbigonetitle(k) = ""
            If UCase(gbigonetitle(k)) = UCase(List1.SelectedItem) Then
                gcurrentrecord = k
                found = True
            End If
            k = k + 1
        Loop
        ' Only for the procedures database, a name missing from the titles is looked up in
        ' usertext6. This comparison is exact and case-sensitive, and userflags at the same index
        ' holds the record number to show.
        If found = False And gdatabankdatabasename = "procedures" Then
            Dim markptr As Integer = 1
            Do Until usertext6(markptr) = "" Or found
                If usertext6(markptr) = feedback Then
                    gcurrentrecord = userflags(markptr)
                    found = True
                End If
                markptr = markptr + 1
            Loop
        End If

        PictureArrowLeft.Visible = False
        PictureArrowRight.Visible = False
        PictureBox1.Visible = False
        Picture2.Visible = False
        Combo1.Text = ""
        Frame2.Visible = True

        ' Category lists from the menus can hold names with no matching record, which end up here.
        ' The fields are cleared so the previous record is not left on screen under the new
        ' selection.
        If found = False Then
            ClearFields()
            MsgBox("No record found. The record name on the list could be an 'alias' or the list is 'information only' list.")
        End If
        ' The undo buffer is emptied on every selection, found or not, so undo cannot carry edits
        ' from one record into another.
        Array.Clear(gundo, 0, gundo.Length)
        If found Then ShowRecords()
        ' The full-page layout in RichTextBox1 is rebuilt only while that box is visible.
        If RichTextBox1.Visible = True Then FormatFullPageDisplayUsingRichtextbox()


        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Each category handler empties List1, puts the heading in Text3 and adds fixed test names.
    ''' Because mnAddUpdate reads Text3 as the entry name, running Add/Update right after picking a
    ''' category would look up the heading text.
    ''' </summary>
    Public Sub mnAcidWater_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnAcidWater.Click
        List1.Items.Clear()
        Text3.Text = "Acid-Base and Water Balance"
        List1.Items.Add(("Anion gap (plasma or serum)"))
        List1.Items.Add(("Bicarbonate"))
        List1.Items.Add(("Blood gas"))
        List1.Items.Add(("Calcium (Blood)"))
        List1.Items.Add(("Carbon dioxide"))
        List1.Items.Add(("Chloride"))
        List1.Items.Add(("Electrolytes"))
        List1.Items.Add(("Osmolality"))
        List1.Items.Add(("Phosphates"))
        List1.Items.Add(("Potassium"))
        List1.Items.Add(("Sodium (Blood)"))

    End Sub

    ''' <summary>
    ''' Writes the edited fields back into the current record. A name that belongs to a different
    ''' record, or to none, is refused, and the user is sent to 'Save entry with a new name'.
    ''' </summary>
    Public Sub mnAddUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnAddUpdate.Click
        If Text3.Text = "" Then MsgBox("Missing entry name") : Exit Sub
        If gdatabankdatabasename = "selectionlist" And gpatsfield1 = "" Then MsgBox("Symptom/Sign/etc must be associated with a proper name") : Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The search ignores case and stops at the first matching title. namefound stays 0 when no
        ' title up to the empty terminator matches.
        Dim namefound As Integer = 0
        Dim wanted As String = UCase(Text3.Text)
        Dim j As Short = 1
        Do Until gbigonetitle(j) = "" Or namefound <> 0
            If UCase(gbigonetitle(j)) = wanted Then namefound = j
            j = j + 1
        Loop
        If namefound = 0 Then
            MsgBox("Not found. Try 'Save entry with a new name' or 'New entry' or go into Documentation first then update or rename an entry.")
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' Because the match ignores case, this path accepts only a change of letter case as a
        ' rename. With record 5 titled "Glucose", entering "glucose" finds 5 and saves the new
        ' casing, while "Insulin", held by record 7, is refused. "Updated" is shown before the
        ' data is stored.
        If namefound > 0 And namefound = gcurrentrecord Then MsgBox("Updated")
        If namefound > 0 And namefound <> gcurrentrecord Then
            MsgBox("Need to choose 'Save entry with a new name'")
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' The title and the combined fields are written into gcurrentrecord, which the checks
        ' above have proved equal to namefound.
        gbigonetitle(gcurrentrecord) = Text3.Text
        gbigonedata(gcurrentrecord) = CombineFields()
        StoreInOpenDatabase()
        If gdatabankdatabasename = "procedures" Then ReloadProcedures()
        ' gpatrecsupdated is set only on this path, after the store; every refusal above leaves it
        ' untouched.
        gpatrecsupdated = 1
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Saves to file before clearing gdatabankactive and closing. The wait cursor is never reset
    ''' because the form closes.
    ''' </summary>
    Public Sub mnback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnback.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        SaveToFile()
        gdatabankactive = False
        Close()
    End Sub

    Public Sub mnBloodDis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnBloodDis.Click

        List1.Items.Clear()
        Text3.Text = "Blood Disorders"
        List1.Items.Add(("Antineutrophil antibody"))
        ' A gusaversion of 0 picks the British spellings (haem-, leukaem-), and any other value
        ' picks the American ones. The other names are the same either way.
        If gusaversion = 0 Then
            List1.Items.Add(("Autohaemolysis test"))
        Else
	        List1.Items.Add(("Autohemolysis test"))
        End If

        List1.Items.Add(("Blood typing"))
        List1.Items.Add(("Blood viscosity"))
        List1.Items.Add(("Blood volume"))
        List1.Items.Add(("Bone marrow"))
        List1.Items.Add(("Complete blood count"))
        List1.Items.Add(("Erythropoietin"))
        List1.Items.Add(("Ferritin"))
        List1.Items.Add(("Folic acid"))
        List1.Items.Add(("Glucose-6-phosphate dehydrogenase"))
        List1.Items.Add(("Ham test"))
        List1.Items.Add(("Haptoglobin"))
        List1.Items.Add(("Heinz bodies"))
        If gusaversion = 0 Then
            List1.Items.Add(("Haematocrit"))
        Else
            List1.Items.Add(("Hematocrit"))
        End If
        If gusaversion = 0 Then
            List1.Items.Add(("Haemoglobin"))
        Else
            List1.Items.Add(("Hemoglobin"))
        End If
        If gusaversion = 0 Then
            List1.Items.Add(("Haemoglobin electrophoresis"))
        Else
            List1.Items.Add(("Hemoglobin electrophoresis"))
        End If
        If gusaversion = 0 Then
            List1.Items.Add(("Human T-cell leukaemia virus antibody"))
        Else
            List1.Items.Add(("Human T-cell leukemia virus antibody"))
        End If
        List1.Items.Add(("Intrinsic factor antibody"))
        List1.Items.Add(("Iron and iron binding capacity"))
        If gusaversion = 0 Then
            List1.Items.Add(("Leukaemia and lymphoma panel"))
        Else
            List1.Items.Add(("Leukemia and lymphoma panel"))
        End If
        If gusaversion = 0 Then
            List1.Items.Add(("Methaemoglobin"))
        Else
            List1.Items.Add(("Methemoglobin"))
        End If
        List1.Items.Add(("Osmotic fragility"))
        List1.Items.Add(("Parietal cell antibody"))
        If gusaversion = 0 Then
            List1.Items.Add(("Paroxysmal cold haemoglobinuria test"))
        Else
            List1.Items.Add(("Paroxysmal cold hemoglobinuria test"))
        End If
        List1.Items.Add(("Pyruvate kinase"))
        List1.Items.Add(("Red blood cell count"))
        List1.Items.Add(("Red blood cell indices"))
        List1.Items.Add(("Red blood cell mass"))
        List1.Items.Add(("Red blood cell survival time"))
        List1.Items.Add(("Reticulocyte count"))
        List1.Items.Add(("Schilling test"))
        List1.Items.Add(("Sedimentation rate"))
        List1.Items.Add(("Sickle cell"))
        List1.Items.Add(("Sugar water test"))
        List1.Items.Add(("Transferrin"))
        If gusaversion = 0 Then
            List1.Items.Add(("Unstable haemoglobin"))
        Else
            List1.Items.Add(("Unstable hemoglobin"))
        End If
        List1.Items.Add(("White blood cell count"))
        List1.Items.Add(("White blood cell differential"))

    End Sub

    Public Sub mnBoneClot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnBoneClot.Click

        List1.Items.Clear()
        ' When picked, these names are compared with record titles ignoring case. Any with no
        ' title fall through to the not-found message.
        Text3.Text = "Blood Clotting"
        List1.Items.Add(("Activated clotting time"))
        List1.Items.Add(("Bleeding time"))
        List1.Items.Add(("Capillary fragility test"))
        List1.Items.Add(("Clot lysis time"))
        List1.Items.Add(("Coagulation factor screen"))
        List1.Items.Add(("Fibrin split products"))
        List1.Items.Add(("Fibrinogen"))
        List1.Items.Add(("Partial thromboplastin time"))
        List1.Items.Add(("Plasminogen"))
        List1.Items.Add(("Platelet adhesion"))
        List1.Items.Add(("Platelet aggregation"))
        List1.Items.Add(("Platelet count"))
        List1.Items.Add(("Platelet sizing"))
        List1.Items.Add(("Protein C"))
        List1.Items.Add(("Prothrombin time"))
        List1.Items.Add(("Thrombin time"))
    End Sub

    Public Sub mnBones_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnBones.Click

        List1.Items.Clear()
        Text3.Text = "Bones and Joints"
        List1.Items.Add(("Antinuclear antibody"))
        List1.Items.Add(("Arthrogram"))
        List1.Items.Add(("Arthroscopy"))
        List1.Items.Add(("Bone biopsy"))
        List1.Items.Add(("Bone scan"))
        List1.Items.Add(("Synovial fluid analysis"))
        List1.Items.Add(("Joint tap"))
        List1.Items.Add(("Magnetic Resonance Imaging"))
        List1.Items.Add(("Uric acid"))
        List1.Items.Add(("X-rays"))
    End Sub

    Public Sub mnCancer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCancer.Click
        ' The heading is set before List1 is cleared here. The order does not matter, since
        ' neither step reads the other's result.
        Text3.Text = "Cancer"
        List1.Items.Clear()
        List1.Items.Add(("Acid phosphatase"))
        List1.Items.Add(("Alpha fetoprotein"))
        List1.Items.Add(("Carcinoembryonic antigen"))
        List1.Items.Add(("CA 125"))
        List1.Items.Add(("CA 15-3"))
        List1.Items.Add(("CA 19-9"))
        List1.Items.Add(("Prostate specific antigen"))
    End Sub

    ''' <summary>
    ''' The heading and items follow the same pattern as the other category menus. Picking an item
    ''' runs the same title lookup.
    ''' </summary>
    Public Sub mnCarbo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnCarbo.Click

        List1.Items.Clear()
        Text3.Text = "Carbohydrate Metabolism"
        List1.Items.Add(("Fructosamine"))
        List1.Items.Add(("Glucagon"))
        List1.Items.Add(("Glucose"))
        List1.Items.Add(("Glucose tolerance test"))
        List1.Items.Add(("Glycohemoglobin"))
        List1.Items.Add(("Insulin"))
        List1.Items.Add(("Insulin antibody"))
        List1.Items.Add(("Lactic acid"))
        List1.Items.Add(("Lactose tolerance test"))
        List1.Items.Add(("Postprandial glucose"))

    End Sub

End Class
