' A disease-record entry form. On its first activation it resets shared global state, fills the
' fixed pick lists, and builds a cache of translated illness descriptions in gbigone that
' BuildList1 can reuse. It then either shows the record chosen by patternpointer or, in
' maintenance mode, starts a new entry. ChangeWindowSize lays out the frames and lists relative to
' one another, and ClearFields empties every entry control. GetFieldValue pulls one value out of a
' record string whose fields begin with Chr(2). The gdiseaseentryactivated flag limits setup to
' once per form instance, and the Disposed handler resets it.
Partial Public Class DiseaseEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' n, p and q are scratch values for GetFieldValue: the search key, the record text and the
    ''' match position. They keep the last call's values after it returns.
    ''' </summary>
    Private n As String
    Private p As String
    Private q As Integer

    Public WithEvents likelymale As System.Windows.Forms.CheckBox
    Public WithEvents mutuallyexclusive As System.Windows.Forms.TextBox
    Public WithEvents incidence As System.Windows.Forms.ComboBox
    Public WithEvents ageto2 As System.Windows.Forms.TextBox
    Public WithEvents agefrom2 As System.Windows.Forms.TextBox
    Public WithEvents ageto1 As System.Windows.Forms.TextBox
    Public WithEvents agefrom1 As System.Windows.Forms.TextBox
    Public WithEvents Command7 As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents images As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents conclusivesymps As System.Windows.Forms.TextBox
    Public WithEvents subacuteonset As System.Windows.Forms.CheckBox
    Public WithEvents gradualonset As System.Windows.Forms.CheckBox
    Public WithEvents insiduousonset As System.Windows.Forms.CheckBox
    Public WithEvents acuteonset As System.Windows.Forms.CheckBox
    Public WithEvents suddenonset As System.Windows.Forms.CheckBox
    Public WithEvents advanced As System.Windows.Forms.TextBox
    Public WithEvents acute As System.Windows.Forms.TextBox
    Public WithEvents conclusivesymps2 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents countryarea As System.Windows.Forms.TextBox
    Public WithEvents searchtext As System.Windows.Forms.TextBox
    Public WithEvents Command8 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents List4 As System.Windows.Forms.ListBox
    Public WithEvents List3 As System.Windows.Forms.ListBox
    Public WithEvents List2 As System.Windows.Forms.ListBox
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents entryname As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Activated fires each time the form regains focus. The gdiseaseentryactivated flag lets the
    ''' full setup below run only on the first activation; later activations just restore the
    ''' cursor.
    ''' </summary>
    Private Sub DiseaseEntry_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim x As Short

        If gdiseaseentryactivated Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        gdiseaseentryactivated = True
        gdatabaseupdated = False

        gmaintmaincurptr = 0
        gdisorderdeleted = 0

        gclickedinfield = ""
        gkeysymptom1 = ""
        Frame5.Visible = False
        gsearchedonlist = ""

        gdiseaseentrysellistbuilt = False
        gdiseaseentrylistbuilt = False
        Call EraseGlobalTemps()
        ' Emptying gbigone matters because BuildList1 reuses gbigone whenever slot 1 is non-empty.
        ' Clearing it makes the list rebuild from illness rather than from a stale cache.
        Array.Clear(gbigone, 0, gbigone.Length)

        If gmaintenancemode Then
            BuildList1()
            gdiseaseentrylistbuilt = True

            ' CombinedSymptoms is read from index 1 up to the first empty string, so slot 0 is
            ' never shown.
            x = 1
            While CombinedSymptoms(x) <> ""
                List2.Items.Add((CombinedSymptoms(x)))
                x = x + 1
            End While
            gdiseaseentrysellistbuilt = True

            If gdiseaseentrysellistbuilt = False Then
                x = 1
                While CombinedSymptoms(x) <> ""
                    List2.Items.Add((CombinedSymptoms(x)))
                    x = x + 1
                End While
                gdiseaseentrysellistbuilt = True
            End If
        End If

        ' These fixed choices are appended, not replaced. They are added only once per instance
        ' because this code runs behind the activation flag.
        incidence.Items.Add("1 or less in 20")
        incidence.Items.Add("1 or less in 150")
        incidence.Items.Add("1 or less in 1,000")
        incidence.Items.Add("1 or less in 15,000")
        incidence.Items.Add("1 or less in 150,000")
        incidence.Items.Add("> 150,000")

        conclusivelabs.Items.Add("ateriogram")
        conclusivelabs.Items.Add("x-ray")
        conclusivelabs.Items.Add("CT")
        conclusivelabs.Items.Add("MRI")
        conclusivelabs.Items.Add("ECG/EKG")
        conclusivelabs.Items.Add("CBC (FBC)")
        conclusivelabs.Items.Add("liver function tests")
        conclusivelabs.Items.Add("enzyme analysis")
        conclusivelabs.Items.Add("EGG")
        conclusivelabs.Items.Add("Ultrasound")
        conclusivelabs.Items.Add("biopsy")


        organlist.Items.Add("heart")
        organlist.Items.Add("bowels")
        organlist.Items.Add("eye")
        organlist.Items.Add("ear")
        organlist.Items.Add("genitalia")
        organlist.Items.Add("kidney")
        organlist.Items.Add("liver")
        organlist.Items.Add("infection")
        organlist.Items.Add("brain")
        organlist.Items.Add("nerves")
        organlist.Items.Add("bones")
        organlist.Items.Add("cancer")
        organlist.Items.Add("spleen")
        organlist.Items.Add("lung")
        organlist.Items.Add("bladder")
        organlist.Items.Add("gallbladder")
        organlist.Items.Add("adrenals")
        organlist.Items.Add("skin")
        organlist.Items.Add("blood")
        organlist.Items.Add("trauma")
        organlist.Items.Add("chemical")
        organlist.Items.Add("prostate")
        organlist.Items.Add("ovary")
        organlist.Items.Add("womb")
        organlist.Items.Add("hereditary")
        organlist.Items.Add("congenital")
        organlist.Items.Add("reproductive")
        organlist.Items.Add("blood clotting mechanism")
        organlist.Items.Add("immune system")
        organlist.Items.Add("tonsils")

        ListBox2.Items.Add("athletes")
        ListBox2.Items.Add("neonate")
        ListBox2.Items.Add("baby")
        ListBox2.Items.Add("child")
        ListBox2.Items.Add("adolescent")
        ListBox2.Items.Add("young adult")
        ListBox2.Items.Add("pregnant")
        ListBox2.Items.Add("postmenopause")
        ListBox2.Items.Add("reduced immunity")
        ListBox2.Items.Add("elderly")
        ListBox2.Items.Add("post surgery")
        ListBox2.Items.Add("diabetes")
        ListBox2.Items.Add("dialysis")
        ListBox2.Items.Add("chemotherapy")
        ListBox2.Items.Add("radiation therapy")
        ListBox2.Items.Add("postpartum")
        ListBox2.Items.Add("alcohol related")
        ListBox2.Items.Add("paraplegic")
        ListBox2.Items.Add("nursing mother")
        ListBox2.Items.Add("history of miscarriage")
        ListBox2.Items.Add("obese patient")
        ListBox2.Items.Add("hospital patient")
        ListBox2.Items.Add("drug user")
        ListBox2.Items.Add("menopausal")
        ListBox2.Items.Add("cancer")
        ListBox2.Items.Add("epilepsy")

        mnEdit.Visible = True
        mnSpecial.Visible = True

        Me.Cursor = Cursors.Default

        If gmaintenancemode And gmaintmaincurptr <> 0 Then
            Me.Cursor = Cursors.Default
            entryname.Select()
            entryname.SelectionStart = 0

            Command7.Focus()
            Exit Sub
        End If

        ' Caches the translated description for each illness index, from 1 up to the first empty
        ' entry. Entries equal to "0" are not translated, and their slot stays cleared.
        Array.Clear(gbigone, 0, gbigone.Length)
        x = 1
        While illness(x) <> ""
            If illness(x) <> "0" Then
                gbigone(x) = TranslateDescription(illness(x))
            End If
            x = x + 1
        End While

        ' Outside maintenance mode, a nonzero patternpointer selects the record to display. It
        ' becomes gmaintmaincurptr before FormatFields runs, the list frame and the search menus
        ' are disabled, and the text frame Frame5 is shown instead.
        If Not gmaintenancemode And patternpointer <> 0 Then
            gmaintmaincurptr = patternpointer
            FormatFields()
            Frame4.Visible = False
            FormatRichTextBox2()
            mnFindList.Enabled = False
            findsearchall.Enabled = False
            Frame5.Visible = True
            entryname.Select()
            entryname.SelectionStart = 0
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If gmaintenancemode Then
            mnshowmaint.Enabled = False
        End If

        ' In maintenance mode with no record selected, the form opens straight into a blank new
        ' entry by calling the menu handler directly.
        If gmaintenancemode And patternpointer = 0 And gmaintmaincurptr = 0 Then
            mnnewentry_Click(mnnewentry, New System.EventArgs())
        Else
            Command7.Focus()
        End If

        entryname.Select()
        entryname.SelectionStart = 0
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resetting these flags lets the next DiseaseEntry instance run its full first-activation
    ''' setup again.
    ''' </summary>
    Private Sub DiseaseEntry_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        gdiseaseentryactivated = False
        gentrytobrowserfromdisease = False

    End Sub

    ''' <summary>
    ''' F3 works as a toggle: if the full-window Text3 is showing, it is hidden and Frame5 returns;
    ''' otherwise it acts as the Back menu. F2, F5 and F6 call the Undo, Find Next and Apply menu
    ''' handlers.
    ''' </summary>
    Private Sub DiseaseEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            If Text3.Visible = True Then
                Text3.Visible = False
                Frame5.Visible = True
                Exit Sub
            Else
                mnback_Click(mnback, New System.EventArgs())
            End If
        End If

        If e.KeyCode = Keys.F2 Then
            mnUndo_Click(mnUndo, New System.EventArgs())
        End If

        If e.KeyCode = Keys.F5 Then
            mnfindnext_Click(mnfindnext, New System.EventArgs())
        End If

        If e.KeyCode = Keys.F6 Then
            mnapply1_Click(mnapply1, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Load runs before the first Activated. It fixes the display mode and empties the undo buffer
    ''' so that no undo steps carry over from an earlier form.
    ''' </summary>
    Private Sub DiseaseEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gaddtodisplayname = "display"
        Array.Clear(gundo, 0, gundo.Length)
    End Sub

    ''' <summary>
    ''' Fills List1 by one of two paths. If gbigone already holds descriptions, they are copied,
    ''' skipping "0" and stopping at the first empty slot. Otherwise each illness is translated and
    ''' stored into gbigone, so a later call can take the fast path.
    ''' </summary>
    Private Sub BuildList1()

        Dim x As Integer

        Dim s As String
        s = ""
        List1.Items.Clear()

        If gbigone(1) <> "" Then
            x = 1
            While gbigone(x) <> ""
                If gbigone(x) <> "0" Then
                    List1.Items.Add(gbigone(x))
                End If
                x = x + 1
            End While
            Exit Sub
        End If

        x = 1
        While illness(x) <> ""
            ' s starts empty, so the first entry is always translated. If a translation ever
            ' returns "0", s is not updated again, and each later slot receives that same value
            ' with nothing more added to List1.
            If s <> "0" Then
                s = TranslateDescription(illness(x))
                If illness(x) <> "0" Then
                    List1.Items.Add(s)
                End If
            End If
            ' The slot is written even when the illness entry is "0" and was left out of the list.
            ' This keeps gbigone indexed in step with illness.
            gbigone(x) = s

            x = x + 1
        End While
        gdiseaseentrylistbuilt = True
    End Sub

    ''' <summary>
    ''' On Error Resume Next skips any size or position assignment that raises an error, and the
    ''' rest of the layout still runs. The order matters: Frame3's width is taken from Frame4's
    ''' width before Frame4 is placed to its right. For example, Me.Width 1000 and Frame4.Width 300
    ''' give Frame3.Width 655 and Frame4.Left = Frame3.Left + 665.
    ''' </summary>
    Private Sub ChangeWindowSize()
        On Error Resume Next
        Frame3.Width = Me.Width - Frame4.Width - 45
        Frame4.Left = Frame3.Left + Frame3.Width + 10
        Text1.Width = Frame3.Width - 30
        images.Width = Text1.Width - Label28.Width - Label28.Left - Command5.Width - 5

        ' List2 to List4 are given List1's exact bounds so the four lists stack in the same spot,
        ' and the visible one can change without moving.
        List2.Width = List1.Width
        List3.Width = List1.Width
        List4.Width = List1.Width
        List2.Top = List1.Top
        List3.Top = List1.Top
        List4.Top = List1.Top
        List2.Left = List1.Left
        List3.Left = List1.Left
        List4.Left = List1.Left
        Frame3.Height = Me.Height - Frame3.Top - 100
        Text1.Height = Frame3.Height - 120
        Label28.Top = Text1.Top + Text1.Height + 10
        Command5.Top = Label28.Top
        images.Top = Label28.Top
        ' Set only after images.Width is known, so the button sits 5 pixels to the right of the
        ' images box.
        Command5.Left = images.Left + images.Width + 5
        Frame4.Height = Frame3.Height
        List1.Height = Frame3.Height - 140
        List2.Height = List1.Height
        List3.Height = List1.Height
        List4.Height = List1.Height
        searchtext.Width = List1.Width - Command5.Width - Button5.Width - 5

        ' Frame5 copies Frame4's bounds so it can replace the list frame in place, as the
        ' Activated and KeyDown handlers do.
        Frame5.Top = Frame4.Top
        Frame5.Width = Frame4.Width
        Frame5.Height = Frame4.Height
        Frame5.Left = Frame4.Left
        Text2.Width = Frame5.Width - 40
        Text2.Height = Frame5.Height - 50

        Text3.Top = 5
        Text3.Left = 5
        Text3.Width = Me.Width - 25
        Text3.Height = Me.Height - 45

        Button8.Top = Button6.Top
        Button8.Left = Button6.Left
        Button9.Top = Button7.Top
        Button9.Left = Button7.Left

        Frame2.Width = Me.Width - Frame1.Width - 80

        ' The lower limit of 200 keeps the text boxes usable on narrow windows. For example,
        ' Frame2.Width 500 gives 70, which is raised to 200. All the matching boxes then copy this
        ' width.
        requiredor.Width = Frame2.Width - 430
        If requiredor.Width < 200 Then requiredor.Width = 200
        requiredand.Width = requiredor.Width
        strong.Width = requiredor.Width
        acute.Width = requiredor.Width
        advanced.Width = requiredor.Width
        complicationsa.Width = requiredor.Width
        category.Width = requiredor.Width
        countryarea.Width = requiredor.Width

        ListBox1.Left = requiredor.Left + requiredor.Width + 5
        ListBox1.Width = Frame4.Width - 50
        Frame9.Width = Frame2.Width - Frame8.Width - 50
        Text4.Width = Frame9.Width - 30
        Text4.Height = Frame9.Height - 40

    End Sub

    ''' <summary>
    ''' Empties every entry control and gsaverelevant, and disables Command8, so a fresh record
    ''' starts blank.
    ''' </summary>
    Private Sub ClearFields()
        entryname.Text = ""
        Text1.Text = ""
        especiallyrelevant.Text = ""
        category.Text = ""
        countryarea.Text = ""
        incidence.Text = ""
        mutuallyexclusive.Text = ""
        requiredor.Text = ""
        requiredand.Text = ""
        strong.Text = ""
        organlist.Text = ""
        gsaverelevant = ""
        conclusivesymps.Text = ""
        conclusivesymps2.Text = ""
        complicationsa.Text = ""
        Text4.Text = ""
        baby.CheckState = CheckState.Unchecked
        child.CheckState = CheckState.Unchecked
        elderly.CheckState = CheckState.Unchecked
        adolescent.CheckState = CheckState.Unchecked
        acute.Text = ""
        advanced.Text = ""
        conclusivelabs.Text = ""
        agefrom1.Text = ""
        agefrom2.Text = ""
        ageto1.Text = ""
        ageto2.Text = ""
        images.Text = ""
        ' checkbox is held at 1 while the check boxes are reset and set back to 0 afterwards. Code
        ' that reads it during these CheckState changes can tell they come from clearing and not
        ' from the user.
        checkbox = 1
        male.CheckState = CheckState.Unchecked
        female.CheckState = CheckState.Unchecked
        hiv.CheckState = CheckState.Unchecked
        emergency.CheckState = CheckState.Unchecked
        suddenonset.CheckState = CheckState.Unchecked
        hospital.CheckState = CheckState.Unchecked
        likelymale.CheckState = CheckState.Unchecked
        likelyfemale.CheckState = CheckState.Unchecked
        pregnancy.CheckState = CheckState.Unchecked
        children.CheckState = CheckState.Unchecked
        trauma.CheckState = CheckState.Unchecked
        bite.CheckState = CheckState.Unchecked
        drugreaction.CheckState = CheckState.Unchecked
        environment.CheckState = CheckState.Unchecked
        gradualonset.CheckState = CheckState.Unchecked
        insiduousonset.CheckState = CheckState.Unchecked
        acuteonset.CheckState = CheckState.Unchecked
        subacuteonset.CheckState = CheckState.Unchecked
        chronic.CheckState = CheckState.Unchecked
        Command8.Enabled = False
        checkbox = 0

    End Sub

    ''' <summary>
    ''' Blanks the global copies of the record's text sections and saved field values, so nothing
    ''' from a previous record carries into this session.
    ''' </summary>
    Private Sub EraseGlobalTemps()
        gmaintilldesc = ""
        gmaintillpat = ""
        gmaintilldiag = ""
        gmaintilltreat = ""
        gmaintillarticles = ""
        gmaintilldrugs = ""
        gmaintillcauses = ""
        gmaintsynonyms = ""
        gmainttypical = ""
        gmaintdifferential = ""
        gmaintincdetails = ""
        gsavecategory = ""
        gkeysymptom1 = ""
        gmaintlegals = ""
        gsaverelevant = ""
        gsaveconlabs = ""
        gsaverequiredor = ""
        gsaverequiredand = ""
        gconclusivesymps = ""
        gconclusivesymps2 = ""

    End Sub

    ''' <summary>
    ''' Searches the record for Chr(2) followed by the field name, matching case exactly, and
    ''' returns the trimmed text up to the next Chr(2). It returns "" when the field is absent. The
    ''' result is also left in the global fieldvalue.
    ''' </summary>
    Private Function GetFieldValue(ByVal recordis As String, ByVal field As String) As String 'returns contents of field
        fieldvalue = ""
        p = recordis
        n = Chr(2) & field
        q = InStr(1, p, n, vbBinaryCompare)

        If q > 0 Then 'found it
            ' The offset of 3 skips the Chr(2) marker and two more characters, so it fits
            ' two-character field names. For example, Chr(2) & "ab hello" & Chr(2) with field "ab"
            ' gives q = 1, and Mid from 4 yields " hello", which becomes "hello". At most 60000
            ' characters are taken.
            fieldvalue = Mid(p, q + 3, 60000)
            ' With no later Chr(2), the field runs to the end of the record, within the
            ' 60000-character limit.
            q = InStr(fieldvalue, Chr(2), vbBinaryCompare)
            If q > 0 Then
                fieldvalue = Mid(fieldvalue, 1, q - 1)
            End If
            fieldvalue = Trim(fieldvalue)
        End If
        GetFieldValue = fieldvalue
        Exit Function
    End Function

End Class
