''' <summary>
''' Shows the licence terms and collects registration details on first activation, then creates the
''' data folder, copies the program's data files, sets shared defaults and saves the setup. The
''' Activated handler fills the form only once, guarded by the shared ginstallationactive flag, and
''' only while gactiveversionflag is 0. Button1 checks the spelling choice, email, client name,
''' country and download URL in turn, stopping at the first failure with a message. It then creates
''' the folder and copies eleven files from one of two install locations chosen by CheckBox1.
''' Finally it calls GetUniqueCode, then SaveSetupFile, shows ggoriginalcode and ends the program,
''' while any runtime error after the error trap is set jumps to the trap's message.
''' </summary>
Public Class Installation

    Private Sub Installation_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Setting ginstallationactive straight away stops later activations of the form from
        ' adding the two spelling entries to Combo2 again.
        If gactiveversionflag = 0 And ginstallationactive = False Then
            ginstallationactive = True
            nl = vbCrLf 'new line
            TextBox1.Text = "This is an annual license. Either the setup file does not exist (eg. new installation) or it has been corrupted or a renewal of license is required."
            TextBox1.Text = TextBox1.Text + nl + "License owner will not sell or otherwise distribute a copy of this software."
            TextBox1.Text = TextBox1.Text + nl + "License owner will not make this software available for download through Internet or by any other means."
            TextBox1.Text = TextBox1.Text + nl + "The software will regularly require an activation code to renew license."
            Combo2.Items.Add("Australian/British")
            Combo2.Items.Add("United States/International")
            TextBox2.Focus()
        End If
    End Sub

    Private Sub Installation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub email_TextChanged(sender As Object, e As EventArgs) Handles email.TextChanged

    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub Combo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo2.SelectedIndexChanged
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim infolder As String
        Dim year, month As String
        Dim nownow As Date
        ' The value -1 marks that no choice was made; only an exact match with one of the two
        ' Combo2 entries replaces it, so typed or blank text fails the next check.
        gusaversion = -1
        If Combo2.Text = "United States/International" Then
            gusaversion = 1
        End If
        If Combo2.Text = "Australian/British" Then
            gusaversion = 0
        End If
        If gusaversion = -1 Then
            MsgBox("Invalid spelling choice")
            Exit Sub
        End If
        If email.Text = "" Then
            MsgBox("Email must be specified")
            Exit Sub
        End If
        gemailaddress = email.Text
        If TextBox2.Text = "" Then 'gclientname 
            MsgBox("Client name must be specified")
            Exit Sub
        End If
        If TextBox3.Text = "" Then 'gcountry 
            MsgBox("Specificy at least one country - for example your own country")
            Exit Sub
        End If
        ' InStr returns 0 when the text is absent, and lowercasing the field makes the match
        ' case-insensitive; the site text may appear anywhere in the field.
        If InStr(LCase(downloadURL.Text), "http://www.productsite.example") = 0 Then
            MsgBox("Unknown download site/URL")
            Exit Sub
        End If

        ' Trim runs on the joined path, so it removes spaces only from its two ends.
        infolder = gdrivetouse + gusenetdirectory
        infolder = Trim(infolder)
        ' From here on any runtime error, such as MkDir failing because the folder already exists,
        ' jumps to createerrtrap.
        On Error GoTo createerrtrap
        ' Both branches create the same folder and copy the same eleven file names into
        ' c:\EVVINIADirPro1; only the source folder under Program Files differs.
        If CheckBox1.Checked Then
            MkDir(infolder)
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/MeddbaHosp", "c:\EVVINIADirPro1\MeddbaHosp")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/Symptoms", "c:\EVVINIADirPro1\Symptoms")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/Drugs", "c:\EVVINIADirPro1\Drugs")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/Procedures", "c:\EVVINIADirPro1\Procedures")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/HelpFile", "c:\EVVINIADirPro1\HelpFile")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/Rules", "c:\EVVINIADirPro1\Rules")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/Databank", "c:\EVVINIADirPro1\Databank")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/PatientData", "c:\EVVINIADirPro1\PatientData")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/Dictionary", "c:\EVVINIADirPro1\Dictionary")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/BrainMindData", "c:\EVVINIADirPro1\BrainMindData")
            FileCopy("c:\Program Files (x86)\EVVINIADirNet/Conversations", "c:\EVVINIADirPro1\Conversations")
        End If
        If CheckBox1.Checked = False Then

            MkDir(infolder)
            FileCopy("c:\Program Files\EVVINIADirNet/MeddbaHosp", "c:\EVVINIADirPro1\MeddbaHosp")
            FileCopy("c:\Program Files\EVVINIADirNet/Symptoms", "c:\EVVINIADirPro1\Symptoms")
            FileCopy("c:\Program Files\EVVINIADirNet/Drugs", "c:\EVVINIADirPro1\Drugs")
            FileCopy("c:\Program Files\EVVINIADirNet/Procedures", "c:\EVVINIADirPro1\Procedures")
            FileCopy("c:\Program Files\EVVINIADirNet/HelpFile", "c:\EVVINIADirPro1\HelpFile")
            FileCopy("c:\Program Files\EVVINIADirNet/Rules", "c:\EVVINIADirPro1\Rules")
            FileCopy("c:\Program Files\EVVINIADirNet/Databank", "c:\EVVINIADirPro1\Databank")
            FileCopy("c:\Program Files\EVVINIADirNet/PatientData", "c:\EVVINIADirPro1\PatientData")
            FileCopy("c:\Program Files\EVVINIADirNet/Dictionary", "c:\EVVINIADirPro1\Dictionary")
            FileCopy("c:\Program Files\EVVINIADirNet/BrainMindData", "c:\EVVINIADirPro1\BrainMindData")
            FileCopy("c:\Program Files\EVVINIADirNet/Conversations", "c:\EVVINIADirPro1\Conversations")
        End If
        gclientname = TextBox2.Text
        gcountry = TextBox3.Text
        ghelpenabled = True
        guseuserrules = True
        gallowquestions = True
        gallowmessages = True
        nownow = Now
        ' The fixed yyyy-MM-dd format puts the year at characters 1 to 4 and the month at
        ' characters 6 to 7, which the two Mid calls rely on.
        Dim longdatex As String = nownow.ToString("yyyy-MM-dd")
        month = Mid(longdatex, 6, 2)
        year = Mid(longdatex, 1, 4)
        gactiveversionflag = 1
        gmonthlastactivationcodeinput = month
        ' year is a string, so the subtraction converts it to a number and the stored value is the
        ' current year minus 13.
        gyearlastactivationcodeinput = year - 13
        gconfigchangeflag = 1
        versionnumber = ChrW(2) ' un-licensed   (avoid the smiley faces)
        ' GetUniqueCode runs before SaveSetupFile, and ggoriginalcode is shown only after both
        ' calls.
        GetUniqueCode()
        SaveSetupFile()
        Me.Close()
        MsgBox("Email unique code to admin@productsite.example or licensing@mailhost.example to receive an activation code. Unique code is: " + ggoriginalcode)
        End
createerrtrap:
        MsgBox("Failed to create/update folder " + gusenetdirectory + ". It may already exist from previous attempt. Delete it first.")
    End Sub

    Private Sub downloadURL_TextChanged(sender As Object, e As EventArgs) Handles downloadURL.TextChanged

    End Sub
End Class
