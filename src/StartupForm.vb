''' <summary>
''' Main application window. It hosts an embedded WebBrowser, whose start page comes from the
''' DecisionLaws rule text, and a menu that opens the program's other forms. Most menu handlers only
''' reset shared globals (gundo, gdatabankdatabasename, gwantdoctitle and the various "active"
''' flags) and then call Show on another form, so those globals must be set before the Show call.
''' Navigation events feed ProgressBar1 and keep TextBox1 in step with the browser's current URL.
''' gnewurl carries a clicked link from LinkClicked to the NewWindow handler, so pop-ups load in the
''' same control. Closing the form or choosing Exit saves the setup file and ends the process with
''' End.
''' </summary>
Public Class StartupForm
    ''' <summary>
    ''' Runs on every activation, not only the first. The early exits decide whether this is a
    ''' return visit, a redirect to Analysis1, a jump from the disease screens to a given URL, or
    ''' the full first-time set-up below.
    ''' </summary>
    Private Sub StartupForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim xis As Object
        Dim phrasewanted As String
        Dim ege As Integer
        ' Once the full set-up has run, gform1active is True, so later activations only restore
        ' the cursor. The exception is when gentrytobrowserfromdisease asks for a page.
        If gform1active And gentrytobrowserfromdisease = False Then Me.Cursor = Cursors.Default : Exit Sub
        If xis = True Then Me.Cursor = Cursors.Default : Exit Sub
        ' Hands focus straight to Analysis1 when that form asked for control back. The cursor and
        ' everything below are left untouched.
        If greturncontroltoanalysis1 = True Then Analysis1.Show() : Exit Sub
        Me.Cursor = Cursors.Default
        ' Entry from the disease screens: the caller has already put the target in gwantedurl. The
        ' rule scan and the machine check are skipped, and BackF3 is enabled so the user can hide
        ' the form again.
        If gentrytobrowserfromdisease = True Then
            BackF3ToolStripMenuItem.Enabled = True
            TextBox1.Text = gwantedurl
            WebBrowser1.Navigate(New Uri(TextBox1.Text))
            BackF3ToolStripMenuItem.Enabled = True
            Exit Sub
        End If
        gform1active = True
        ggeneraltitle = "EVVINIA Doctor"
        gwantedurl = ""
        ' Scans DecisionLaws from index 1 until the first empty entry. Because the loop also stops
        ' once gwantedurl is non-empty, only the first rule mentioning WebBrowserStartUpPage
        ' (matched case-insensitively) is used.
        For ex As Integer = 1 To 99999999
            If DecisionLaws(ex) = "" Then Exit For
            If gwantedurl <> "" Then Exit For
            ege = InStr(UCase(DecisionLaws(ex)), UCase("WebBrowserStartUpPage"))
            If ege > 0 Then
                ' The "03" search runs on the upper-cased copy, but Mid indexes the original
                ' string, which has the same length. For "WebBrowserStartUpPage 03 [abc] 15 x",
                ' the text after "03" is " [abc] 15 x". Cutting before "15" and trimming gives
                ' "[abc]", and the bracket steps then reduce it to "abc".
                ege = InStr(UCase(DecisionLaws(ex)), "03")
                phrasewanted = Mid$(DecisionLaws(ex), ege + 2, 3200)
                ege = InStr(phrasewanted, "15")
                If ege > 0 Then phrasewanted = Mid$(phrasewanted, 1, ege - 1)
                phrasewanted = Trim(phrasewanted)
                ege = InStr(phrasewanted, "[")
                If ege > 0 Then phrasewanted = Mid$(phrasewanted, ege + 1, 3200)
                ege = InStr(phrasewanted, "]")
                If ege > 0 Then phrasewanted = Mid$(phrasewanted, 1, ege - 1)
                gwantedurl = phrasewanted
                gstartpageurl = gwantedurl
            End If
        Next ex
        ' Falls back to a built-in home page when no rule supplied one. gstartpageurl is then set
        ' from the final value either way.
        If gwantedurl = "" Then gwantedurl = "http://www.medsite.example/index.html"
        gstartpageurl = gwantedurl
        TextBox1.Text = gwantedurl
        TextBox1.SelectionLength = 0
        If ghelpenabled = True Then mnHelpMsgs.Checked = True
        gmaxmaindatabaseentries = 12000
        Me.Cursor = Cursors.WaitCursor
        ' Network availability is checked once here. It decides whether the browser or the "not
        ' connected" label is shown for this session.
        If My.Computer.Network.IsAvailable Then gconnectedtointernet = True Else gconnectedtointernet = False
        If gconnectedtointernet Then
            TextBox1.Text = gstartpageurl
            TextBox1.SelectionLength = 0
            WebBrowser1.Visible = True
            labelnotconnected.Visible = False

            ' From here on, a failure such as New Uri rejecting malformed rule text jumps to L0.
            ' That skips the message below and the clearing of categoryarray, but the machine
            ' check at L0 still runs.
            On Error GoTo L0
            WebBrowser1.Navigate(New Uri(TextBox1.Text))
            ' Reached only when Navigate did not raise a trappable error, so this block reports a
            ' non-zero Err left over without a jump.
            If Err.Number <> 0 Then
                gmessageboxshown = True
                MsgBox("Error :" & Err.Description)
                gmessageboxshown = False
            End If
        End If
        ' Offline mode: the browser is hidden, and the progress bar and Button1 (which calls
        ' Refresh) are disabled.
        If gconnectedtointernet = False Then
            WebBrowser1.Visible = False
            labelnotconnected.Visible = True
            ProgressBar1.Enabled = False
            Button1.Enabled = False
        End If


        Array.Clear(categoryarray, 0, categoryarray.Length)
' Compares the current machine name with ginstalledoncomputername. On a mismatch the message is
' shown and End stops the whole program at once.
L0:     compname.Text = Environment.MachineName
        If (ginstalledoncomputername <> compname.Text) Then
            MsgBox("This software has been installed on another computer")
            End
        End If

        ' With help enabled, the form is shown first so it is visible behind the modal Form13. The
        ' title and text are placed in globalsavetemp1 and globalsavetemp2 just before Form13
        ' opens.
        If ghelpenabled = True And xis = False Then
            Me.Show()
            xis = True
            globalsavetemp1 = "Start help"
            globalsavetemp2 = "You can turn off these help messages from the Project menu. If you are connected to Internet, the web page will be loaded as defined in Rules."
            Form13.ShowDialog()
        End If
        Button3.Focus()

        ' gcompileread = 0 means no compilation matrix was read. The user is pointed to Analysis 1
        ' but start-up continues.
        If gcompileread = 0 Then MsgBox("No Compilation Matrix. Go to Analysis 1 and click OK to build one.")

        TextBox1.SelectionLength = 0
        ' Clears the re-entry guard used by mnHelpMsgs_Click, since setting Checked above could
        ' otherwise leave it in a stale state.
        checkbox = 0
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub StartupForm_AutoSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.AutoSizeChanged

    End Sub

    Private Sub StartupForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
    End Sub

    ''' <summary>
    ''' Both this handler and mnExit save the setup file before End. End terminates every form, so
    ''' nothing after this point in other forms runs.
    ''' </summary>
    Private Sub StartupForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        Call SaveSetupFile()
        End
    End Sub

    Private Sub StartupForm_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DockChanged

    End Sub

    Private Sub StartupForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

    End Sub

    Private Sub StartupForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub mnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnExit.Click
        Call SaveSetupFile()
        End
    End Sub
    ''' <summary>
    ''' Toggles the help-messages option and saves it at once. checkbox is set to 1 during the
    ''' change, so a nested Click raised while Checked is being changed returns immediately instead
    ''' of toggling back.
    ''' </summary>
    Private Sub mnHelpMsgs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnHelpMsgs.Click
        If checkbox = 1 Then Exit Sub
        If mnHelpMsgs.Checked = True Then
            checkbox = 1
            ghelpenabled = False
            mnHelpMsgs.Checked = False
            gconfigchangeflag = 1
            Call SaveSetupFile()
            checkbox = 0
        ElseIf mnHelpMsgs.Checked = False Then
            checkbox = 1
            ghelpenabled = True
            mnHelpMsgs.Checked = True
            gconfigchangeflag = 1
            Call SaveSetupFile()
            checkbox = 0
        End If
    End Sub

    Private Sub DownloadDatabasesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DownloadFiles.Show()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens Databank with an empty database name, gdatabankactive reset and the undo buffer
    ''' cleared, so no earlier database selection carries over.
    ''' </summary>
    Private Sub mndatabank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mndatabank.Click
        Me.Cursor = Cursors.WaitCursor
        gdatabankactive = False
        Array.Clear(gundo, 0, gundo.Length)
        gdatabankdatabasename = ""
        Databank.Show()
    End Sub

    Private Sub mnAnalysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnAnalysis.Click

    End Sub

    ''' <summary>
    ''' Returns the browser to gstartpageurl, the page chosen from the rules or the built-in default
    ''' at first activation.
    ''' </summary>
    Private Sub EMedicineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim newurl3 As String

        If My.Computer.Network.IsAvailable = False Then
            MsgBox("No Internet connection")
            Exit Sub
        End If
        ProgressBar1.Value = 0
        newurl3 = gstartpageurl
        TextBox1.Text = newurl3
        WebBrowser1.Navigate(New Uri(newurl3))
    End Sub


    Private Sub MerckToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim newurl3 As String

        If My.Computer.Network.IsAvailable = False Then
            MsgBox("No Internet connection")
            Exit Sub
        End If
        ProgressBar1.Value = 0
        newurl3 = "http://merckmanuals.com/professional/index.html"
        TextBox1.Text = newurl3
        WebBrowser1.Navigate(New Uri(newurl3))
    End Sub

    ''' <summary>
    ''' Unlike the sibling handlers, this one resets the progress bar before the network check, so
    ''' the bar is cleared even when the message is shown.
    ''' </summary>
    Private Sub NationalInstituteOfHealthUSAToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim newurl3 As String
        ProgressBar1.Value = 0
        If My.Computer.Network.IsAvailable = False Then
            MsgBox("No Internet connection")
            Exit Sub
        End If
        newurl3 = "http://ninds.nih.gov/disorders/disorder_index.htm"
        TextBox1.Text = newurl3
        WebBrowser1.Navigate(New Uri(newurl3))
    End Sub

    ''' <summary>
    ''' Uses late binding on the DOM under On Error Resume Next. Any member that does not exist on a
    ''' given element is skipped rather than stopping the handler.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        If My.Computer.Network.IsAvailable = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        On Error Resume Next
        Dim nobject
        Dim elementCollection As String
        elementCollection = WebBrowser1.Document.DomDocument.documentElement.All

        ' Every element whose tagName is TITLE overwrites gtitleweb1, so the last match wins. If
        ' none is found, the earlier title stays.
        For Each nobject In elementCollection
            If nobject.tagName = "TITLE" Then
                gtitleweb1 = nobject.Text
            End If
        Next

        TextBox1.Text = WebBrowser1.Url.ToString
        ' Hooks the element that has focus when the page finishes loading. Its onclick runs
        ' LinkClicked, which stores the link target in gnewurl for the NewWindow handler.
        Dim body As HtmlElement = WebBrowser1.Document.ActiveElement
        Dim wheresep As String = body.GetAttribute("href")
        body.AttachEventHandler("onclick", New EventHandler(AddressOf LinkClicked))
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Analysis1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Analysis1ToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Analysis1.Show()
    End Sub

    Private Sub StartupForm_MenuComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MenuComplete
    End Sub

    ''' <summary>
    ''' Hovering over the form itself shows MainMenuForm1.
    ''' </summary>
    Private Sub StartupForm_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover

        MainMenuForm1.Show()
    End Sub

    ''' <summary>
    ''' Lays out the controls relative to the form size. For a 1000 x 700 form, the browser is 900 x
    ''' 550 at (30,100) and compname sits at 700. Each button is then placed 20 pixels left of the
    ''' previous one, and TextBox1 fills the rest. On Error Resume Next lets the remaining
    ''' assignments run if one fails.
    ''' </summary>
    Private Sub StartupForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        WebBrowser1.Left = 30
        WebBrowser1.Top = 100
        WebBrowser1.Width = Me.Width - 100
        WebBrowser1.Height = Me.Height - 150
        ListBox2.Height = WebBrowser1.Height
        ListBox2.Width = WebBrowser1.Width + 20
        compname.Left = Me.Width - 300
        Button14.Left = compname.Left - 20 - Button14.Width
        Button13.Left = Button14.Left - 20 - Button13.Width
        Button2.Left = Button13.Left - 20 - Button2.Width
        Button3.Left = Button2.Left - 20 - Button3.Width
        TextBox1.Width = Button3.Left - 20 - TextBox1.Left


    End Sub

    Private Sub WebBrowser1_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Animates ProgressBar1 from 0 to 50 in 11 steps of 35 ms. That blocks the UI thread for about
    ''' 385 ms before every navigation proceeds.
    ''' </summary>
    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        Dim percentagechecks As Integer
        If My.Computer.Network.IsAvailable = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ProgressBar1.Visible = True
        With ProgressBar1
            .Minimum = 0
            .Maximum = 50
            .Step = 5
        End With
        For percentagechecks = 0 To 50 Step 5
            ProgressBar1.Value = percentagechecks
            Threading.Thread.Sleep(35)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Pop-up windows are cancelled, and the link recorded by LinkClicked in gnewurl is loaded in
    ''' this control instead.
    ''' </summary>
    Private Sub WebBrowser1_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
        e.Cancel = True
        WebBrowser1.Navigate(gnewurl)
    End Sub

    Private Sub WebBrowser1_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser1.ProgressChanged
        ' While the stop flag from Button14 is set, each progress event on an incomplete page
        ' calls Stop again.
        If WebBrowser1.ReadyState < WebBrowserReadyState.Complete And gbrowserstopbutton = True Then WebBrowser1.Stop()
        ' Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException. The empty
        ' Catch discards it, so odd progress figures never reach the user.
        Try
            ProgressBar1.Maximum = e.MaximumProgress
            ProgressBar1.Value = e.CurrentProgress
            If ProgressBar1.Value = ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Maximum
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' TextBox1 is not set here; DocumentCompleted_1 fills it with the final URL once the page
    ''' loads.
    ''' </summary>
    Private Sub DrugsWebMDToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim newurl3 As String

        If My.Computer.Network.IsAvailable = False Then
            MsgBox("No Internet connection")
            Exit Sub
        End If
        ProgressBar1.Value = 0
        newurl3 = "http://webmd.com/drugs/index-drugs.aspx"
        WebBrowser1.Navigate(New Uri(newurl3))
    End Sub

    ''' <summary>
    ''' Navigates to whatever is typed in TextBox1. New Uri throws on relative or malformed text,
    ''' which lands at L0 with the bar reset and a message.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ProgressBar1.Value = 0

        If My.Computer.Network.IsAvailable = False Then
            MsgBox("No Internet connection")
            Exit Sub
        End If
        On Error GoTo L0
        Timer2.Enabled = True
        ProgressBar1.Value = 20

        Me.Cursor = Cursors.WaitCursor
        Dim gURL1 As String = TextBox1.Text
        WebBrowser1.Navigate(New Uri(gURL1))
        Me.Cursor = Cursors.Default


        TextBox1.Text = gURL1
        Timer2.Enabled = False
        ProgressBar1.Value = 140
        Exit Sub
L0:     Timer2.Enabled = False
        ProgressBar1.Value = 0
        MsgBox("Format of URL not determined or other error")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The three database menu handlers differ only in the name placed in gdatabankdatabasename.
    ''' Each also clears gwantdoctitle and the undo buffer and resets gdatabankactive.
    ''' </summary>
    Public Sub mnDBdrugs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnDBdrugs.Click
        Me.Cursor = Cursors.WaitCursor
        Array.Clear(gundo, 0, gundo.Length)
        gdatabankdatabasename = "drugs"
        gdatabankactive = False
        gwantdoctitle = ""
        Databank.Show()
    End Sub

    Public Sub mnDBlabs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnDBlabs.Click
        Me.Cursor = Cursors.WaitCursor
        Array.Clear(gundo, 0, gundo.Length)
        gdatabankdatabasename = "procedures"
        gdatabankactive = False
        gwantdoctitle = ""
        Databank.Show()
    End Sub

    Public Sub mndbsellist_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mndbsellist.Click
        Me.Cursor = Cursors.WaitCursor
        gwantdoctitle = ""
        Array.Clear(gundo, 0, gundo.Length)
        gdatabankdatabasename = "selectionlist"
        gdatabankactive = False
        gwantdoctitle = ""
        Databank.Show()
    End Sub

    ''' <summary>
    ''' Loads the diagnosis file on demand, using an empty first slot as the sign it has not been
    ''' read yet.
    ''' </summary>
    Private Sub LaboratoryAnalysisToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LaboratoryAnalysisToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        If DiagnosisFile(1) = "" Then LoadDiagnosisFile()
        LabAnalysis.Show()
    End Sub

    ''' <summary>
    ''' Clears BrainAnalysisLoaded before Show, the same as mnBrainAnalysis_Click.
    ''' </summary>
    Private Sub mnAnalBrain_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        BrainAnalysisLoaded = False
        BrainAnalysis.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Builds a grouped, sorted list of links from DecisionLaws rules containing WebBrowserURL and
    ''' shows it in ListBox2 over the browser. Each rule's bracketed text is "group;link". Rules are
    ''' grouped by the text before ";", compared case-insensitively, and each group keeps its full
    ''' entries joined with commas.
    ''' </summary>
    Private Sub URLListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Both arrays hold 2001 slots and are used from index 1. An empty name marks the end of
        ' the filled part.
        Dim entlettername(2000) As String
        Dim entellinkname(2000) As String
        ListBox2.Items.Clear()
        Dim entel As Object = 1
        Dim asked As Integer
        Dim ex As Integer
        Dim xiu As Object
        Dim sourceurl As String
        Dim nli As String
        Dim jgst As String = ""


        sourceurl = gstartpageurl
        For asked = 1 To 999999999
            If DecisionLaws(asked) = "" Then Exit For
            xiu = InStr(UCase(DecisionLaws(asked)), UCase("WebBrowserURL"))
            If xiu > 0 Then
                ' Same extraction as the start-page rule: text after "03", cut before "15", then
                ' the part inside the brackets, trimmed.
                xiu = InStr(UCase(DecisionLaws(asked)), "03")
                jgst = Mid$(DecisionLaws(asked), xiu + 2, 32000)
                xiu = InStr(jgst, "15")
                If xiu > 0 Then jgst = Mid$(jgst, 1, xiu - 1)
                xiu = InStr(jgst, "[")
                If xiu > 0 Then jgst = Mid$(jgst, xiu + 1, 32000)
                xiu = InStr(jgst, "]")
                If xiu > 0 Then jgst = Mid$(jgst, 1, xiu - 1)
                jgst = Trim(jgst)
                xiu = InStr(jgst, ";")
                ' Rules without ";" have no group name and are ignored.
                If xiu > 0 Then
                    Dim found As Boolean = False
                    nli = Mid$(jgst, 1, xiu - 1)
                    nli = Trim(nli)
                    ' Looks for an existing group with the same name. For "Cardio;u1" followed by
                    ' "cardio;u2", the second is appended to the first group's entry, giving
                    ' "Cardio;u1,cardio;u2".
                    For ex = 1 To 999999999
                        If entlettername(ex) = "" Then Exit For
                        If found = False Then
                            If UCase(entlettername(ex)) = UCase(nli) Then entellinkname(ex) = entellinkname(ex) & "," & jgst : found = True
                        End If
                    Next ex
                    ' A new group takes the next free slot, counted by entel from 1.
                    If found = False Then entlettername(entel) = nli : entellinkname(entel) = jgst : entel = entel + 1
                End If
            End If
        Next asked

        ' Exchange sort on group names: every later name that sorts before slot asked is swapped
        ' in, with its links. So after each inner pass, slot asked holds the smallest remaining
        ' name.
        For asked = 1 To 999999999
            If entlettername(asked) = "" Then Exit For
            For ex = asked + 1 To 999999999
                If entlettername(ex) = "" Then Exit For
                If entlettername(ex) < entlettername(asked) Then
                    Dim savename = entlettername(asked)
                    Dim savelink = entellinkname(asked)
                    entlettername(asked) = entlettername(ex)
                    entellinkname(asked) = entellinkname(ex)
                    entlettername(ex) = savename
                    entellinkname(ex) = savelink
                End If
            Next ex
        Next asked

        ' The first line is an instruction, then "Home" with gstartpageurl indented by 14 spaces,
        ' then each group. Each group is its translated name followed by its indented links and a
        ' blank line.
        ListBox2.Items.Add("(click on URL to go to it)")

        If sourceurl <> "" Then
            gfixedlengthstring = "              "
            ListBox2.Items.Add("Home")
            ListBox2.Items.Add(gfixedlengthstring & sourceurl)
            ListBox2.Items.Add(" ")
        End If
        For asked = 1 To 999999999
            If entlettername(asked) = "" Then Exit For
            gfixedlengthstring = "              "
            jgst = entlettername(asked)
            jgst = TranslateDescription(jgst)
            ListBox2.Items.Add(jgst)
            ' ParseUsingComma splits the group's entries on commas into word(), read from index 1
            ' up to the first empty slot.
            Call ParseUsingComma(entellinkname(asked))
            For ex = 1 To 999999999
                If word(ex) = "" Then Exit For
                jgst = word(ex)
                jgst = TranslateDescription(jgst)
                ' Keeps only the part after ";", so "Cardio;u1" is listed as "u1" under the Cardio
                ' heading.
                xiu = InStr(jgst, ";")
                If xiu > 0 Then
                    jgst = Mid$(jgst, xiu + 1, 32000)
                End If
                ListBox2.Items.Add(gfixedlengthstring & jgst)
            Next ex
            ListBox2.Items.Add(" ")
        Next asked

        ListBox2.Visible = True
        ListBox2.BringToFront()

    End Sub

    Private Sub URLname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub urlcategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim gURL As String

        ProgressBar1.Value = 0
        If My.Computer.Network.IsAvailable = False Then
            MsgBox("No Internet connection")
            Exit Sub
        End If

        WebBrowser1.Visible = True
        TextBox1.Text = gURL
        gbrowserstopbutton = False
        On Error GoTo L0
        gURL = TextBox1.Text
        WebBrowser1.Navigate(New Uri(gURL))
        Exit Sub
L0:     MsgBox("Format of URL not determined or other error")
    End Sub
    ''' <summary>
    ''' Asks for confirmation, deletes the Compile file in the working directory and ends the
    ''' program. Any error, such as the file not existing, jumps to L0 and the program keeps
    ''' running.
    ''' </summary>
    Private Sub mnDelMatrix_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnDelMatrix.Click
        Dim userresponse As String
        On Error GoTo L0
        userresponse = MsgBox("Confirm delete request?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "User Repsonse Required")
        If userresponse = vbYes Then
            Kill(gdrivetouse & gusenetdirectory & "\Compile")
            gmessageboxshown = True
            MsgBox("Compilation Matrix deleted. EVVINIA-Doctor will terminate")
            gmessageboxshown = False
            End
        End If
L0:     'Nothing needed
    End Sub

    ''' <summary>
    ''' Opens Databank on the help file at the named document title.
    ''' </summary>
    Private Sub mnDocs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnDocs.Click
        Me.Cursor = Cursors.WaitCursor
        gwantdoctitle = "Basic Concepts that Should be Understood"
        gdatabankdatabasename = "helpfile"
        Databank.Show()
    End Sub

    Private Sub urlcategory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnHist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnHist.Click
        Me.Cursor = Cursors.WaitCursor
        HistoryAnalysis.Show()
    End Sub

    Private Sub mnStats_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnStats.Click
        Me.Cursor = Cursors.WaitCursor
        AnalysisSympFreq.Show()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        WebBrowser1.GoBack()

    End Sub

    Private Sub urlcategoryname_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Hands the search address to the shell, so it opens in the system's default browser rather
    ''' than in WebBrowser1. t is appended as given.
    ''' </summary>
    Private Sub SearchGoogle(ByVal t As String)
        System.Diagnostics.Process.Start("http://google.com/search?q=" & t)

    End Sub
    ''' <summary>
    ''' Wipes the four conversation memory arrays and globalsavetemp1.
    ''' </summary>
    Private Sub mnClearLisa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnClearLisa.Click
        Array.Clear(lisadonotshowmessage, 0, lisadonotshowmessage.Length)
        Array.Clear(lisaquestions, 0, lisaquestions.Length)
        Array.Clear(lisaresponses, 0, lisaresponses.Length)
        Array.Clear(gconversationcheck, 0, gconversationcheck.Length)
        globalsavetemp1 = ""
        ' gmessageboxshown is True only while the message box is up, the same bracket used around
        ' other message boxes in this form.
        gmessageboxshown = True
        MsgBox("EVVINIA memory cleared")
        gmessageboxshown = False

    End Sub
    Private Sub mnSim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnSim.Click
        Me.Cursor = Cursors.WaitCursor
        SimilarDisorders.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FavoritesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SymptomFinderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SymptomFinderToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        gsymptomfinderactive = False
        SymptomFinder.Show()
    End Sub

    Private Sub mnDisAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnDisAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Array.Clear(gundo, 0, gundo.Length)
        gmaintenancemode = True
        DiseaseEntry.Show()
    End Sub

    Private Sub mnDisBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnDisBrowse.Click
        Me.Cursor = Cursors.WaitCursor
        gmaintenancemode = False
        gdiseaselistactive = False
        ListofDiseases.Show()
    End Sub

    Private Sub RashesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RashesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Rashes.Show()
    End Sub

    ''' <summary>
    ''' Finds a field in a tab-separated record by searching for a tab followed by fieldid. The +3
    ''' skips the tab and two characters, so it lines up with two-character ids. Example:
    ''' "a[tab]NMfoo[tab]b" with "NM" matches at 2, Mid from 5 gives "foo[tab]b", and cutting at the
    ''' tab returns "foo". No match returns "".
    ''' </summary>
    Private Function GetFieldFromURLList(ByVal recordis As String, ByVal fieldid As String) As String
        Dim answer As String = ""
        Dim phrase As String = recordis
        Dim phraselocation As Integer
        fieldid = vbTab & fieldid
        phraselocation = InStr(1, phrase, fieldid)
        If phraselocation > 0 Then
            answer = Mid$(phrase, phraselocation + 3, 60000)
            phraselocation = InStr(answer, vbTab)
            If phraselocation > 0 Then answer = Mid$(answer, 1, phraselocation - 1)
            answer = Trim(answer)
        End If
        GetFieldFromURLList = answer
    End Function

    Private Sub urlsitename_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Records the href of the focused element when a link is clicked. NewWindow navigates to this
    ''' value.
    ''' </summary>
    Private Sub LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        gnewurl = WebBrowser1.Document.ActiveElement.GetAttribute("href")
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub mnRules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnRules.Click
        Me.Cursor = Cursors.WaitCursor
        Array.Clear(gundo, 0, gundo.Length)
        gdatabankdatabasename = "rules"
        gdatabankactive = False
        Databank.Show()

    End Sub

    ''' <summary>
    ''' Sets the stop flag read by ProgressChanged, so loading keeps being stopped on later progress
    ''' events as well as now.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        gbrowserstopbutton = True
        WebBrowser1.Stop()
    End Sub

    Private Sub mhhowto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mhhowto.Click
        MsgBox("Refer http://medsite.example or find Fabrikam Labs, Australia. Email admin@medsite.example or support@medsite.example")
    End Sub

    ''' <summary>
    ''' Resets the brain presentation flag and gsavecurptr to 0 before opening Brain, so it starts
    ''' from its first record.
    ''' </summary>
    Private Sub mnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Array.Clear(gundo, 0, gundo.Length)
        gbrainpresactive = False

        gsavecurptr = 0
        Brain.Show()
    End Sub

    Private Sub SearchToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        SearchForm.Show()
    End Sub

    Private Sub mndictionary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mndictionary.Click
        Me.Cursor = Cursors.WaitCursor
        gwantdoctitle = ""
        Array.Clear(gundo, 0, gundo.Length)
        gdatabankactive = False
        gdatabankdatabasename = "dictionary"
        Databank.Show()
    End Sub

    ''' <summary>
    ''' Resets BrainAnalysisLoaded before showing the form, so its set-up runs again.
    ''' </summary>
    Private Sub mnBrainAnalysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnBrainAnalysis.Click
        Me.Cursor = Cursors.WaitCursor
        BrainAnalysisLoaded = False
        BrainAnalysis.Show()
    End Sub

    Private Sub mnSBpatients_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnSBpatients.Click
        Me.Cursor = Cursors.WaitCursor
        PatientData.Show()
    End Sub

    Private Sub mnDatabases_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnDatabases.Click
    End Sub

    Private Sub ProgressBar1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub MainMenu1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainMenuForm1.Click

    End Sub

    Private Sub MainMenu1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainMenuForm1.ItemClicked

    End Sub

    Private Sub MainMenu1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainMenuForm1.MouseHover
    End Sub

    ''' <summary>
    ''' Sets gconvparameter and clears the active, loaded and maintenance flags before Conversations
    ''' opens.
    ''' </summary>
    Private Sub ConversationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConversationsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        gconvparameter = 4
        gconversationsactive = False
        gconversationsloaded = False
        gmaintenancemode = False
        Conversations.Show()
    End Sub

    Private Sub mnDisease_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnDisease.Click

    End Sub

    ''' <summary>
    ''' Fills globalsavetemp1 to 3 with the title and text, then shows Form13 modelessly, unlike the
    ''' modal help shown at start-up.
    ''' </summary>
    Private Sub AboutTheBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutTheBrowserToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        globalsavetemp3 = ""
        globalsavetemp1 = "EVVINIA-Doctor Net Browser"
        nl = vbNewLine
        globalsavetemp2 = "Not a replacement for browsers which use threading to speed up loading of pages. The idea is for a clinic/hospital to define a web page with links, or define link using Rules, and link to specific web pages."
        globalsavetemp2 = globalsavetemp2 & nl & nl & "EVVINIA-Doctor source code is Visual Basic Net (Microsoft product) which uses an instance of IE7. There is no way to alter that without changing the system registry and that is against the coding policy of Fabrikam Labs. Most pages will work with IE 7 well enough."
        Form13.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub AboutMedicalDiagnosisToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutMedicalDiagnosisToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        gwantdoctitle = "About Medical Diagnosis"
        gdatabankdatabasename = "helpfile"
        Databank.Show()

    End Sub

    Private Sub mnDBBrain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnDBBrain.Click

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        DiscernFromDescription()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub UsingSymptomGourpsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsingSymptomGourpsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        gsymptomfinderactive = False
        SymptomGroups.Show()
    End Sub

    Private Sub HideURLListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Only meaningful after an entry from the disease screens. Hiding the form and clearing the
    ''' flag makes the next activation take the normal path.
    ''' </summary>
    Private Sub BackF3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackF3ToolStripMenuItem.Click
        If gentrytobrowserfromdisease = True Then
            Me.Hide()
            gentrytobrowserfromdisease = False
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If checkbox <> 1 Then TextBox1.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Navigates when a list line contains "http:". Headers, group names and blank lines are
    ''' ignored.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim phrase As String
        Dim locate As Object
        phrase = ListBox2.SelectedItem
        phrase = Trim(phrase)
        ' InStr returns 0 when there is no ";", and Mid from position 1 then keeps the whole line.
        ' So "              u1" becomes "u1" after the trim and is kept unchanged.
        locate = InStr(phrase, ";")
        If locate >= 0 Then phrase = Mid$(phrase, locate + 1, 3200)
        locate = InStr(phrase, "]")
        If locate > 0 Then phrase = Mid$(phrase, 1, locate - 1)
        locate = InStr(phrase, "http:")
        If locate <> 0 Then
            TextBox1.Text = phrase
            ListBox2.Visible = False
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0

            If My.Computer.Network.IsAvailable = False Then
                MsgBox("No Internet connection")
                Exit Sub
            End If
            On Error GoTo L0
            Me.Cursor = Cursors.WaitCursor
            Dim gURL1 As String = TextBox1.Text
            WebBrowser1.Navigate(New Uri(gURL1))
            ' The wait cursor stays on; DocumentCompleted_1 sets it back to Default when the page
            ' finishes.
            Me.Cursor = Cursors.WaitCursor
            TextBox1.SelectionLength = 0
            Exit Sub
L0:         MsgBox("Format of URL not determined or other error")
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Keeps TextBox1 in step with the URL actually loaded, which can differ from the one requested
    ''' when the site redirects.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Timer2.Enabled = True
        ProgressBar1.Value = 10
        Dim gurl2 As String = WebBrowser1.Url.AbsoluteUri.ToString
        Me.Cursor = Cursors.Default
        TextBox1.Text = gurl2
        Timer2.Enabled = False
        ProgressBar1.Value = 150

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        My.Printer.Print("dfssdf")
    End Sub

    Private Sub IRCAnalysisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CopyrightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyrightToolStripMenuItem.Click
        MsgBox("Fabrikam Labs, Australia; Version May, 2023")

    End Sub

    ''' <summary>
    ''' Opens DownloadFiles only when the text typed into the input box equals a fixed string;
    ''' otherwise it shows a message and stops.
    ''' </summary>
    Private Sub DownloadDatabasesFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadDatabasesFilesToolStripMenuItem.Click
        Dim reas As String
        Me.Cursor = Cursors.WaitCursor
        reas = InputBox("Enter authorization key")
        If reas <> "Validreason" Then MsgBox("Invalid authorization") : Exit Sub
        DownloadFiles.Show()
    End Sub

    Private Sub BrainAnalysisUsingOnlyIRCsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrainAnalysisUsingOnlyIRCsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        BrainAnalysisIRC.Show()
    End Sub

    Private Sub LastActivationCodeDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastActivationCodeDateToolStripMenuItem.Click
        Dim p As String
        Dim V1 As Integer
        V1 = Val(gyearlastactivationcodeinput)
        ' Val turns non-numeric text into 0, and Str puts a leading space before non-negative
        ' numbers. A month of "7" and a year of "10" display as " 7/ 23".
        p = Str(CInt(Val(gmonthlastactivationcodeinput))) & "/" & Str(V1 + 13)
        MsgBox("Last activation code entered on month/year: " + p)
    End Sub

    Private Sub ClearBrowsetrCacheToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearBrowsetrCacheToolStripMenuItem.Click
        WebBrowser1.Refresh(WebBrowserRefreshOption.Completely)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WebBrowser1.Refresh()
    End Sub

    ''' <summary>
    ''' Home button: loads gstartpageurl and copies it into TextBox1. Errors from New Uri go to L0.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim newurl4 As String

        ProgressBar1.Value = 0
        Timer2.Enabled = False
        If My.Computer.Network.IsAvailable = False Then
            MsgBox("No Internet connection")
            Exit Sub
        End If
        On Error GoTo L0
        newurl4 = gstartpageurl
        Me.Cursor = Cursors.WaitCursor
        WebBrowser1.Navigate(New Uri(newurl4))
        Me.Cursor = Cursors.Default
        TextBox1.Text = newurl4
        ProgressBar1.Value = 0
        Exit Sub
L0:     MsgBox("Format of URL not determined or other error")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CreateBackupOfDatabasesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBackupOfDatabasesToolStripMenuItem.Click
        Dim wq As String
        On Error GoTo L0
        Dim classwq, newdrives, t2 As String
        ' Builds a folder-name suffix from the long date text. For a format like "Day, Month D,
        ' YYYY", the text after the first comma is "Month D, YYYY", and removing ", " gives "Month
        ' DYYYY". Without a comma the suffix stays empty.
        Dim xx As String = FormatDateTime(Now, DateFormat.LongDate)
        classwq = InStr(xx, ",")
        If classwq > 0 Then
            wq = Mid$(xx, classwq + 1, 300)
            wq = Trim(wq)
        End If
        classwq = InStr(wq, ",")
        If classwq > 0 Then
            wq = Trim(Mid$(wq, 1, classwq - 1)) & Trim(Mid$(wq, classwq + 2, 300))
        End If
        newdrives = "d:/EVVINIADirPro1" & wq
        ' The suggested path can be edited or replaced by the user before anything is written.
        newdrives = InputBox("This will be the path, confirm or change. The path should be an external drive such as a flash disk or an external hard drive", ggeneraltitle, newdrives)
        Me.Cursor = Cursors.WaitCursor
        ' MkDir fails when the folder already exists. The jump to L0 then stops the backup before
        ' any file is copied.
        MkDir(newdrives)
        t2 = newdrives & "\Symptoms"
        ' Copies 11 database files one by one. A failure part-way jumps to L0 and leaves the files
        ' already copied in the new folder.
        FileCopy("c:\EVVINIADirPro1\Symptoms", t2)
        t2 = newdrives & "\MeddbaHosp"
        FileCopy("c:\EVVINIADirPro1\Meddbahosp", t2)
        t2 = newdrives & "\Drugs"
        FileCopy("c:\EVVINIADirPro1\Drugs", t2)
        t2 = newdrives & "\Procedures"
        FileCopy("c:\EVVINIADirPro1\Procedures", t2)
        t2 = newdrives & "\HelpFile"
        FileCopy("c:\EVVINIADirPro1\HelpFile", t2)
        t2 = newdrives & "\Rules"
        FileCopy("c:\EVVINIADirPro1\Rules", t2)
        t2 = newdrives & "\Databank"
        FileCopy("c:\EVVINIADirPro1\Databank", t2)
        t2 = newdrives & "\PatientData"
        FileCopy("c:\EVVINIADirPro1\PatientData", t2)
        t2 = newdrives & "\Dictionary"
        FileCopy("c:\EVVINIADirPro1\Dictionary", t2)
        t2 = newdrives & "\BrainMindData"
        FileCopy("c:\EVVINIADirPro1\BrainMindData", t2)
        t2 = newdrives & "\Conversations"
        FileCopy("c:\EVVINIADirPro1\Conversations", t2)
        MsgBox("Success")
        Me.Cursor = Cursors.Default
        Exit Sub
L0:     MsgBox("Failed. File error, the folder already exists or path name error.")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Replaces one piece of text with another in every illness description and rewrites the main
    ''' database file when anything changed.
    ''' </summary>
    Private Sub ChnageSpellingInAllEntriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChnageSpellingInAllEntriesToolStripMenuItem.Click
        Dim wanted As Object
        Dim entry As String
        Dim answer As String = gsavesearchtext
        answer = InputBox("Enter text to be change", ggeneraltitle, answer)
        Dim newtext As String
        Dim rest As String
        Dim position As Integer
        Dim g As Integer
        Dim ok As Boolean
        ' An empty search text skips everything. An empty replacement simply deletes every
        ' occurrence.
        If answer <> "" Then
            newtext = InputBox("Enter text to replace that text", ggeneraltitle, newtext)
            If answer <> "" Then
                If MsgBox("Make sure you read documentation about this function then confirm change of all spelling is required", MsgBoxStyle.OkCancel, ggeneraltitle) = vbCancel Then
                    MsgBox("Request cancelled")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Me.Cursor = Cursors.WaitCursor
                ' Walks illness from index 1 to the first empty entry. Each description is
                ' translated first, then replaced into elements at the same index.
                For g = 1 To 999999999
                    If illness(g) = "" Then Exit For
                    wanted = 0
                    entry = illdesc(g)
                    entry = TranslateDescription(entry)
                    position = InStr(entry, answer)
                    ' Rescans from the start after each replacement and caps the count at 2000 per
                    ' entry. Replacing "ab" with "xab" would otherwise never end, since each new
                    ' text contains the search text again.
                    Do While position > 0 And wanted < 2000
                        wanted = wanted + 1
                        Dim leftpart As String = Mid$(entry, 1, position - 1)
                        rest = Mid$(entry, position + Len(answer), 32000)
                        entry = leftpart & newtext & rest
                        position = InStr(entry, answer)
                        ok = True
                    Loop
                    elements(g) = entry
                Next
                ' ok is set by the first replacement in any entry, so the file is rewritten only
                ' when something changed. OpenMode.Output truncates the file before writing.
                If ok = True Then
                    Dim Ydata As String = gdrivetouse & gusenetdirectory & "\" & gmaindbaname
                    FileOpen(12, Ydata, OpenMode.Output)
                    For g = 1 To 999999999
                        If elements(g) = "" Then Exit For
                        ' Stops at the first empty element or after 29999 lines, whichever comes
                        ' first.
                        If g >= 30000 Then Exit For
                        PrintLine(12, elements(g))
                    Next
                End If
                MsgBox("Changed. Delete Compilation Matrix then restart EVVINIA-Doctor. Check changes. If wrong recover file MeddbaHosp from backup")
                FileClose(12)
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds 5 to the bar on each tick. Once that would pass Maximum, the error jumps to L0 and the
    ''' bar keeps its last value.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error GoTo L0
        ProgressBar1.Value = ProgressBar1.Value + 5

L0:     'Nothing
    End Sub
    ''' <summary>
    ''' Prints one string through a PrintDocument. prt stores the text in TextToBePrinted, and
    ''' PrintPageHandler draws it during Print.
    ''' </summary>
    Public Class myPrinter
        Friend TextToBePrinted As String
        Public Sub prt(ByVal text As String)
            TextToBePrinted = text
            Using pd As New System.Drawing.Printing.PrintDocument
                pd.PrinterSettings.PrinterName = "PrinterName"
                ' The page handler is attached only for this one Print call and removed
                ' afterwards, so repeated calls never draw the text twice.
                AddHandler pd.PrintPage, AddressOf PrintPageHandler

                pd.Print()
                RemoveHandler pd.PrintPage, AddressOf PrintPageHandler
            End Using
        End Sub

        Private Sub PrintPageHandler(ByVal sender As Object, ByVal args As System.Drawing.Printing.PrintPageEventArgs)
            Dim f As New Font("Microsoft San Serif", 10)
            ' Draws the whole text at (50,50) in a 10-point font. HasMorePages is never set, so
            ' output is a single page.
            args.Graphics.DrawString(TextToBePrinted, New Font(f, FontStyle.Regular), Brushes.Black, 50, 50)
        End Sub

    End Class

End Class
