Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The start sequence: the data folder, the setup file (Installation when there is none or
        ''' no licence is active), then the code tables before the data files that translate
        ''' through them.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            nl = vbCrLf
            gdrivetouse = "c:"
            gusenetdirectory = "\EVVINIADirPro1"
            gmaindbaname = "MeddbaHosp"
            gsymptomsfilename = "Symptoms"
            LoadSetupFile()
            If gsetupfileexists = False Or gactiveversionflag = 0 Then
                ' Installation writes the SetupFile and ends the program itself.
                Installation.ShowDialog()
                e.Cancel = True
                Exit Sub
            End If
            loadcodes_1()
            loadcodes_2()
            loadcodes_3()
            loadcodes_4()
            LoadDescriptCodes()
            LoadDescriptCodes2()
            loadcriticalsymptoms()
            LoadRuleFile()
            LoadMainDBA()
            ReadSymptomsFile()
            OpenHelpFile()
            ReadCompilation()
            LoadDatabaBankWordRecords()
            gdisclaimneractive = True
        End Sub
    End Class
End Namespace
