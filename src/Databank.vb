Option Strict Off
Option Explicit On

Partial Friend Class Databank
    Inherits System.Windows.Forms.Form

    Public WithEvents searchtext As System.Windows.Forms.TextBox
    Public WithEvents Picture2 As System.Windows.Forms.PictureBox
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'PATIENT RECORDS SECTION

    Private Sub SaveToFile()
        'save all records in gBigONEtitle and gBigONEdata to a text file


        If gPatRecsUpdated = 0 Then
            Exit Sub
        End If


        ' Nothing loaded means nothing to save. Stopping here also keeps the Output open below
        ' from truncating the file to zero records.
        If gBigONEtitle(1) = "" Then
            GoTo saveerror
        End If


        ' If title 11 is empty, the user is asked what to do. Yes ends the whole application at
        ' once and writes nothing. No carries on with the save.
        If gBigONEtitle(11) = "" Then
            Dim question As String
            question = Msgbox("Entry 11 is empty. If this is not planned then a system error occurred. If error, it is best to exit EVVINIA-Doctor. Do you want to end EVVINIA-Doctor?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "User Response Required")
            If question = vbYes Then
                End
            End If
        End If


        ' The handler is set only after the checks above. Any failure in opening or writing jumps
        ' to saveerror, which returns before gPatRecsUpdated is cleared, so a later call tries the
        ' save again.
        On Error GoTo saveerror

        Dim x As Short
        Dim text As String

        Dim filepath As String
        ' Databank is the default. It is used for "workrecords", "" and any name not matched
        ' below; the names are distinct, so at most one override applies.
        filepath = gDriveToUse & gUseNetDirectory & "\Databank"

        If gDataBankDatabaseName = "selectionlist" Then
            filepath = gDriveToUse & gUseNetDirectory & "\" & gSymptomsfilename
        End If

        If gDataBankDatabaseName = "dictionary" Then
            filepath = gDriveToUse & gUseNetDirectory & "\Dictionary"
        End If

        If gDataBankDatabaseName = "procedures" Then
            filepath = gDriveToUse & gUseNetDirectory & "\Procedures"
        End If

        If gDataBankDatabaseName = "drugs" Then
            filepath = gDriveToUse & gUseNetDirectory & "\Drugs"
        End If

        If gDataBankDatabaseName = "helpfile" Then
            filepath = gDriveToUse & gUseNetDirectory & "\HelpFile"
        End If

        If gDataBankDatabaseName = "rules" Then
            filepath = gDriveToUse & gUseNetDirectory & "\Rules"
        End If

        'open the file for output
        FileOpen(69, filepath, OpenMode.Output)

        ' Writing stops at the first empty title, and "0" placeholders and removed records are
        ' left out. A record without field 15 keeps its "0" title and is still written. Every
        ' loaded record is written, not only those shown in List1, so patient and other entries in
        ' Databank both survive a save.
        x = 1
        Do While (gBigONEtitle(x) <> "")
            If gBigONEtitle(x) <> "0" Or (gBigONEdata(x) <> "0" And GetFieldValue(x, "15") = "") Then

                text = EncodeText(gBigONEdata(x))

                'write 1 text element (1 field of an individual record) to the file
                PrintLine(69, text)

            End If

            x = x + 1
        Loop

        'close the file
        FileClose(69)

        ' Cleared only after the file closed without error.
        gPatRecsUpdated = 0

        Exit Sub

saveerror:

        FileClose(69)

        Dim question2 As String

        question2 = Msgbox("Save failed", MsgBoxStyle.OkOnly, Nothing)

        Exit Sub


    End Sub

    Private Sub SetLabelBackground()
        header1.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        header2.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        header3.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        header4.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        header5.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        header6.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        header7.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        header8.BackColor = ColorTranslator.FromOle(&HFFFFC0)
        header9.BackColor = ColorTranslator.FromOle(&HFFFFC0)
    End Sub

    ''' <summary>
    ''' These defaults stay for "" and for any collection without its own block. Each block sets all
    ''' nine headers, so the order of the blocks does not matter.
    ''' </summary>
    Private Sub SetHeaders()
        header1.Text = "Details"
        header2.Text = "Anatomy"
        header3.Text = "Disease Association"
        header4.Text = ""
        header5.Text = ""
        header6.Text = ""
        header7.Text = ""
        header8.Text = ""
        header9.Text = "Field Names"

        If gDataBankDatabaseName = "dictionary" Then
            header1.Text = "Definition"
            header2.Text = ""
            header3.Text = ""
            header4.Text = ""
            header5.Text = ""
            header6.Text = ""
            header7.Text = ""
            header8.Text = ""
            header9.Text = ""
        End If

        If gDataBankDatabaseName = "procedures" Then
            header1.Text = "Description/Technique"
            header2.Text = "Requirements"
            header3.Text = "Additional Information"
            header4.Text = "Signifance of Results"
            header5.Text = "Side Effects"
            header6.Text = "Other Names"
            header7.Text = ""
            header8.Text = ""
            header9.Text = "Field Names"
        End If

        If gDataBankDatabaseName = "workrecords" Then
            header1.Text = "Details"
            header2.Text = "Presenting Symptoms/Signs"
            header3.Text = "Medication"
            header4.Text = "History"
            header5.Text = "Lab Results"
            header6.Text = ""
            header7.Text = ""
            header8.Text = ""
            header9.Text = "Field Names"
        End If


        If gDataBankDatabaseName = "helpfile" Then
            header1.Text = "Help Information"
            header2.Text = ""
            header3.Text = ""
            header4.Text = ""
            header5.Text = ""
            header6.Text = ""
            header7.Text = ""
            header8.Text = ""
            header9.Text = "Field Names"
        End If

        If gDataBankDatabaseName = "drugs" Then
            header1.Text = "Usage"
            header2.Text = "Brand/Trade/Generic/Common Names"
            header3.Text = "Contraindications and Precautions"
            header4.Text = "Side Effects"
            header5.Text = "Additional Information"
            header6.Text = "Administration/Overdose"
            header7.Text = "Interactions"
            header8.Text = ""
            header9.Text = "Field Names"
        End If

        If gDataBankDatabaseName = "selectionlist" Then
            header1.Text = "Proper Name"
            header2.Text = "Explanation"
            header3.Text = "Aliases"
            header4.Text = "Symptom/Sign Group Symptom/Sign Belongs To"
            header5.Text = "Disease Categories Symptom Or Item Most Associated With"
            header6.Text = "EVVINIA Statement"
            header7.Text = ""
            header8.Text = ""
            header9.Text = "Field Names"
        End If

        If gDataBankDatabaseName = "rules" Then
            header1.Text = "Rule"
            header2.Text = "Reason for Rule"
            header3.Text = ""
            header4.Text = ""
            header5.Text = ""
            header6.Text = ""
            header7.Text = ""
            header8.Text = ""
            header9.Text = "Field Names"
        End If

    End Sub

    ''' <summary>
    ''' Only the entry view and the current-record globals are reset. gBigONEtitle, gBigONEdata and
    ''' gPatRecsUpdated keep their values, so unsaved changes can still be saved.
    ''' </summary>
    Private Sub ClearFields()
        gCurrentRecord = 0
        gMainTMAINFieldName = ""

        gPatsField1 = ""
        gPatsField2 = ""
        gPatsField3 = ""
        gPatsField4 = ""
        gPatsField5 = ""
        gPatsField6 = ""
        gPatsField7 = ""
        gPatsField8 = ""
        gPatsField9 = ""

        Text2.Text = ""
        Text1.Text = ""
        Text3.Text = ""
        Text4.Text = ""

        PictureArrowRight.Visible = False
        PictureArrowLeft.Visible = False
        PictureBox1.Visible = False
        Picture2.Visible = False

        Combo1.Text = ""
        header1.ForeColor = ColorTranslator.FromOle(&H80000008)
        header2.ForeColor = ColorTranslator.FromOle(&H80000008)
        header3.ForeColor = ColorTranslator.FromOle(&H80000008)
        header4.ForeColor = ColorTranslator.FromOle(&H80000008)
        header5.ForeColor = ColorTranslator.FromOle(&H80000008)
        header6.ForeColor = ColorTranslator.FromOle(&H80000008)
        header7.ForeColor = ColorTranslator.FromOle(&H80000008)
        header8.ForeColor = ColorTranslator.FromOle(&H80000008)
        header9.ForeColor = ColorTranslator.FromOle(&H80000008)

    End Sub

    ''' <summary>
    ''' A field is stored as Chr(1), a two-character id, then the value up to the next Chr(1).
    ''' Example: Chr(1)&amp;"15Aspirin "&amp;Chr(1)&amp;"14x" with id "15" is found at 1. Mid from 4
    ''' gives "Aspirin "&amp;Chr(1)&amp;"14x", the next Chr(1) is at 9, so 8 characters are kept and
    ''' trimmed to "Aspirin". A missing id or an empty record returns "".
    ''' </summary>
    Private Function GetFieldValue(ByVal recordptr As Short, ByVal fieldid As String) As String
        'returns the "fieldvalue" of the specified "fieldid" in record "x" of gBIGONEdata

        'EXAMPLE: 
        'GetFieldValue(gpatselectptr, 5)

        fieldvalue = ""

        ' recordptr is Short, so a record index above 32767 overflows when passed in.
        Dim startptr As Short

        'get the record
        Dim record As String
        record = gBigONEdata(recordptr)

        ' The Chr(1) prefix keeps the id from matching text inside a value.
        fieldid = Chr(1) & fieldid

        startptr = InStr(record, fieldid)

        If startptr > 0 Then
            'the fieldid was found

            'get the fieldvalue
            fieldvalue = Mid(record, startptr + 3, 32000)

            'find the next field
            startptr = InStr(fieldvalue, Chr(1))
            If startptr > 0 Then
                'the next field was found and startptr points at the first position of the next field
                'in order of getfieldvalue, trim after to get the correct field value

                'return substring that begins at position 1 and ends at startptr
                fieldvalue = Mid(fieldvalue, 1, startptr - 1)

            End If

            'trim extra spaces
            fieldvalue = Trim(fieldvalue)

        End If

        'the fieldid was not found, so "" will be returned
        GetFieldValue = fieldvalue

    End Function

    ''' <summary>
    ''' Field 14 decides which list a record appears in. Workrecords shows only records marked
    ''' "PATIENT RECORD" or "PATIENT/WORK RECORD" (compared case-insensitively), and every other
    ''' collection hides them. Both loops stop at the first empty title and skip "0" placeholders.
    ''' </summary>
    Private Sub BuildList1()

        'builds list1(0) for databank so the user can select a field name to look at

        List1.Items.Clear()

        Dim x As Short

        If gDataBankDatabaseName <> "workrecords" Then
            x = 1
            Do While (gBigONEtitle(x) <> "")
                If gBigONEtitle(x) <> "0" Then
                    Dim fieldvalue14 As String
                    fieldvalue14 = GetFieldValue(x, "14")

                    If UCase(fieldvalue14) <> "PATIENT RECORD" And UCase(fieldvalue14) <> "PATIENT/WORK RECORD" Then

                        List1.Items.Add(gBigONEtitle(x))

                    End If
                End If
                x = x + 1
            Loop

        End If

        If gDataBankDatabaseName = "workrecords" Then
            x = 1
            Do While (gBigONEtitle(x) <> "")
                If gBigONEtitle(x) <> "0" Then
                    Dim fieldvalue14 As String
                    fieldvalue14 = GetFieldValue(x, "14")
                    If UCase(fieldvalue14) = "PATIENT RECORD" Or UCase(fieldvalue14) = "PATIENT/WORK RECORD" Then
                        List1.Items.Add(gBigONEtitle(x))
                    End If
                End If
                x = x + 1
            Loop

        End If

        List1.Visible = True

    End Sub

    ''' <summary>
    ''' Both arrays are cleared first because every loop here and in SaveToFile stops at the first
    ''' empty title. Leftover entries from a longer collection would otherwise run on past the new
    ''' data.
    ''' </summary>
    Private Sub OpenRecords()
        'load up gBIGONEtitle (array of field names) 
        'load gBIGONEdata (array of fulld record information)
        'build list1(0) for the buttonbar

        gCurrentRecord = 0

        'clear the list
        Array.Clear(gBigONEtitle, 0, gBigONEtitle.Length)
        'clear the information list
        Array.Clear(gBigONEdata, 0, gBigONEdata.Length)


        ' On any failure, such as a missing file, the rest is skipped. The arrays are cleared
        ' and List1 is not rebuilt.
        On Error GoTo skip

        Dim filepath As String

        'the procedure to open the database depends on whether we are to open a user databank file or one of the many
        'arrays already loaded in the user's chose databank database


        If gDataBankDatabaseName = "" Or gDataBankDatabaseName = "workrecords" Then
            'the user has information to open

            Dim x As Integer

            Dim mystring As String
            ' Both "" and "workrecords" load the Databank file.
            filepath = gDriveToUse & gUseNetDirectory & "\Databank"

            'open a sequential file
            FileOpen(58, filepath, OpenMode.Input)
            'load information

            x = 1
            Do While Not EOF(58)
                'read one full record from disk into gbigonedata array (all fields)
                gBigONEdata(x) = LineInput(58)


                ' The title is taken from field 15. A record without field 15 gets a "0" title,
                ' so the list skips it and the save still writes it.
                gBigONEdata(x) = TranslateDescription(gBigONEdata(x))
                mystring = GetFieldValue(x, "15")
                If mystring = "" Then mystring = "0"
                gBigONEtitle(x) = mystring

                x = x + 1
            Loop

            'close the file
            FileClose(58)
            BuildList1()

        ElseIf gDataBankDatabaseName = "dictionary" Then
            'loading the dictionary databank

            Dim x As Integer
            Dim mystring As String

            ' The dictionary is loaded only once, while gPool2Loaded is 0.
            If gPool2Loaded = 0 Then LoadDictionary()

            x = 1
            Do While meddefs1(x) <> ""

                ' "0" entries are copied and kept as "0" titles. This keeps each index in
                ' gBigONEdata matched to the same index in the source array, while the list and
                ' save loops skip them.
                gBigONEdata(x) = meddefs1(x)
                mystring = GetFieldValue(x, "15")

                If meddefs1(x) <> "0" Then
                    gBigONEtitle(x) = mystring
                Else
                    gBigONEtitle(x) = "0"
                End If
                x = x + 1
            Loop


            BuildList1()

        ElseIf gDataBankDatabaseName = "procedures" Then
            'loading the procedures databank

            Dim x As Short
            Dim mystring As String

            ' This is reloaded on every open. The selection list, help and rules branches read
            ' arrays that must already be filled before this runs.
            LoadDiagnosisFile()


            x = 1
            Do While DiagnosisFile(x) <> ""
                gBigONEdata(x) = DiagnosisFile(x)
                'With the code below, 0 entries are just skipped over and the x can increment to the next valid order record
                mystring = GetFieldValue(x, "15")

                If DiagnosisFile(x) <> "0" Then
                    gBigONEtitle(x) = mystring
                Else
                    gBigONEtitle(x) = "0"
                End If
                x = x + 1

            Loop

            BuildList1()


        ElseIf gDataBankDatabaseName = "drugs" Then
            'loading the drugs databank

            Dim x As Short
            Dim mystring As String


            LoadMedicationFile()
            x = 1
            Do While MedicationFile(x) <> ""
                gBigONEdata(x) = MedicationFile(x)
                'With the code below, 0 entries are just skipped over and the x can increment to the next valid order record
                mystring = GetFieldValue(x, "15")

                If MedicationFile(x) <> "0" Then
                    gBigONEtitle(x) = mystring
                Else
                    gBigONEtitle(x) = "0"
                End If
                x = x + 1

            Loop

            BuildList1()

        ElseIf gDataBankDatabaseName = "selectionlist" Then
            'loading the selection list databank

            Dim x As Short
            Dim mystring As String

            If symptomsfileopened = 0 Then ReadSymptomsFile()
            x = 1
            Do While symptomsarray(x) <> ""
                gBigONEdata(x) = symptomsarray(x)
                'With the code below, 0 entries are just skipped over and the x can increment to the next valid order record
                mystring = GetFieldValue(x, "15")

                If symptomsarray(x) <> "0" Then
                    gBigONEtitle(x) = mystring
                Else
                    gBigONEtitle(x) = "0"
                End If
                x = x + 1

            Loop

            BuildList1()

        ElseIf gDataBankDatabaseName = "helpfile" Then
            'loading the help file

            Dim x As Short
            Dim mystring As String

            If ghelprecords(1) = "" Then OpenHelpFile()
            x = 1
            Do While ghelprecords(x) <> ""
                gBigONEdata(x) = ghelprecords(x)


                'With the code below, 0 entries are just skipped over and the x can increment to the next valid order record
                mystring = GetFieldValue(x, "15")

                If ghelprecords(x) <> "0" Then
                    gBigONEtitle(x) = mystring
                Else
                    gBigONEtitle(x) = "0"
                End If
                x = x + 1

            Loop


            BuildList1()

        ElseIf gDataBankDatabaseName = "rules" Then

            'loading the rules databank

            Dim x As Short
            Dim mystring As String


            x = 1
            Do While DecisionLaws(x) <> ""
                gBigONEdata(x) = DecisionLaws(x)
                'With the code below, 0 entries are just skipped over and the x can increment to the next valid order record
                mystring = GetFieldValue(x, "15")

                If DecisionLaws(x) <> "0" Then
                    gBigONEtitle(x) = mystring
                Else
                    gBigONEtitle(x) = "0"
                End If
                x = x + 1

            Loop

            BuildList1()

        End If

        Exit Sub

skip:
        FileClose(58)
        Array.Clear(gBigONEtitle, 0, gBigONEtitle.Length)
        Array.Clear(gBigONEdata, 0, gBigONEdata.Length)

    End Sub

    Private Sub WindowSizeHalf()

        ' A failing assignment is skipped and the layout carries on with the remaining controls.
        On Error Resume Next

        'Window is 50 percent size

        Picture2.Visible = True
        Frame2.Visible = True
        List1.Visible = True
        Button1.Visible = True
        searchtext.Visible = True

        'RE-SIZE, RE-POSITION header and text controls with respect to the new size of the window

        'set list1 etc to right edge and match 50/50 split
        List1.Width = CInt(Me.ClientRectangle.Width / 5)
        List1.Left = CInt(Me.ClientRectangle.Width - List1.Width - 40)
        List1.Height = CInt(Me.ClientRectangle.Height - 200)
        Button1.Top = 88
        searchtext.Top = 88
        List1.Top = 114

        Picture2.Top = 114
        'temporary sizes
        Picture2.Height = Int(Me.ClientRectangle.Height / 3)

        Frame2.Top = Picture2.Top + Picture2.Height + 10
        Frame2.Height = Me.ClientRectangle.Height - Picture2.Height - 190
        Frame2.Width = Me.ClientRectangle.Width - List1.Width - 80
        Picture2.Width = Frame2.Width


        ' The headers form three rows of three. header1, header4 and header7 keep their designer
        ' Left, and each neighbour is placed after its width is set. With Frame2 720 wide, each
        ' header is 230 and Text1 is 707.
        header1.Width = CInt(Frame2.Width / 3 - 10)
        header2.Width = header1.Width
        header3.Width = header2.Width
        header2.Left = header1.Left + header1.Width
        header3.Left = header2.Left + header2.Width

        header4.Width = header1.Width
        header5.Width = header1.Width
        header6.Width = header2.Width

        header5.Left = header4.Left + header4.Width
        header6.Left = header5.Left + header5.Width

        header7.Width = header1.Width
        header8.Width = header1.Width
        header9.Width = header2.Width
        header8.Left = header7.Left + header7.Width
        header9.Left = header8.Left + header8.Width

        Text1.Width = (3 * header1.Width) + 17
        Text1.Height = Frame2.Height - 150

        ' Text3 must be placed before Label2, and Label2 before Combo1, because each Left uses the
        ' previous control.
        Combo1.Width = CInt(Frame2.Width / 4 - Label2.Width - 27)
        Text3.Width = CInt(3 * (Frame2.Width / 4) - Label4.Width - 10)
        Text3.Left = Label4.Left + Label4.Width
        Label2.Left = Label4.Left + Label4.Width + Text3.Width + 10
        Combo1.Left = Label2.Left + Label2.Width

        Text2.Width = Text1.Width - Label3.Width - 10
        ' This depends on Text1.Height set above; labelimages, imagepaths and Command1 then stack
        ' below Label3.
        Label3.Top = Text1.Top + Text1.Height + 5
        Text2.Top = Label3.Top

        searchtext.Width = List1.Width - Button1.Width - 10

        labelimages.Top = Label3.Top + Label3.Height + 10
        imagepaths.Top = labelimages.Top
        Command1.Top = imagepaths.Top

        imagepaths.Width = Text2.Width - Command1.Width
        Command1.Left = imagepaths.Left + imagepaths.Width


        ' RichTextBox1 and Text4 take exactly the rectangle of Text1.
        RichTextBox1.Top = Text1.Top
        RichTextBox1.Left = Text1.Left
        RichTextBox1.Width = Text1.Width
        RichTextBox1.Height = Text1.Height

        Text4.Top = Text1.Top
        Text4.Left = Text1.Left
        Text4.Width = Text1.Width
        Text4.Height = Text1.Height


    End Sub

    Private Sub WindowSizeFull()


        On Error Resume Next


        ' Short holds client sizes up to 32767.
        Dim fheight As Short
        Dim fwidth As Short

        'the window is 100 percent in screen size
        fheight = Me.ClientRectangle.Height
        fwidth = Me.ClientRectangle.Width


        Frame2.Visible = True
        List1.Visible = True
        Button1.Visible = True
        searchtext.Visible = True

        'RE-SIZE, RE-POSITION header and text controls with respect to the new size of the window

        List1.Width = CInt(Me.ClientRectangle.Width / 5)
        List1.Left = CInt(Me.ClientRectangle.Width - List1.Width - 40)
        List1.Height = CInt(Me.ClientRectangle.Height - 200)

        ' Only full size places Button1 and searchtext over List1's left edge.
        Button1.Left = List1.Left
        searchtext.Left = Button1.Left + Button1.Width + 10
        Button1.Top = 88
        searchtext.Top = 88

        List1.Top = 114
        ' In full size the picture area is hidden and Frame2 starts at the same top as the search
        ' row. For a 700 high client area it is 530 high.
        Picture2.Visible = False
        Frame2.Top = 88
        Frame2.Height = fheight - 110 - 60
        Frame2.Width = fwidth - List1.Width - 80

        header1.Width = CInt(Frame2.Width / 3 - 10)
        header2.Width = header1.Width
        header3.Width = header2.Width
        header2.Left = header1.Left + header1.Width
        header3.Left = header2.Left + header2.Width

        header4.Width = header1.Width
        header5.Width = header1.Width
        header6.Width = header2.Width

        header5.Left = header4.Left + header4.Width
        header6.Left = header5.Left + header5.Width

        header7.Width = header1.Width
        header8.Width = header1.Width
        header9.Width = header2.Width
        header8.Left = header7.Left + header7.Width
        header9.Left = header8.Left + header8.Width

        Text1.Width = (3 * header1.Width) + 17
        Text1.Height = Frame2.Height - 150

        Combo1.Width = CInt(Frame2.Width / 4 - Label2.Width - 27)
        Text3.Width = CInt(3 * (Frame2.Width / 4) - Label4.Width - 10)
        Text3.Left = Label4.Left + Label4.Width
        Label2.Left = Label4.Left + Label4.Width + Text3.Width + 10
        Combo1.Left = Label2.Left + Label2.Width

        Text2.Width = Text1.Width - Label3.Width - 10
        Label3.Top = Text1.Top + Text1.Height + 5
        Text2.Top = Label3.Top

        labelimages.Top = Label3.Top + Label3.Height + 10
        imagepaths.Top = labelimages.Top
        Command1.Top = imagepaths.Top

        searchtext.Width = List1.Width - Button1.Width - 10


        imagepaths.Width = Text2.Width - Command1.Width
        Command1.Left = imagepaths.Left + imagepaths.Width

        RichTextBox1.Top = Text1.Top
        RichTextBox1.Left = Text1.Left
        RichTextBox1.Width = Text1.Width
        RichTextBox1.Height = Text1.Height

        Text4.Top = Text1.Top
        Text4.Left = Text1.Left
        Text4.Width = Text1.Width
        Text4.Height = Text1.Height


    End Sub

End Class
