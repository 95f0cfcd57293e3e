Option Strict Off
Option Explicit On
Friend Class MessageBoxOur
    Inherits System.Windows.Forms.Form
    Private showingFollowUp As Boolean
    Private Sub NoteResponse()


        Dim i As Short

        'Accept a Lisa question into memory if it is unique

        'must make sure that if answered "NO" this question should never be asked again
        'in this session!  This will prevent looking stupid when the same question
        'is asked twice - especially the same one.

        i = 1
        ' Finds the first empty slot from 1 on. If slots 1 to 99 are all filled, slot 100 is
        ' written whatever it holds.
        Do While lisaquestions(i) <> "" And i < 100
            i = i + 1
        Loop
        lisaquestions(i) = glisamsgquestion
        lisaresponses(i) = glisamsgreplyis
        glisamsgquestion = ""
        glisamsgaskyesorno = False
        glisamsgquestion = ""


    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        '"NO"? --

        glisamsgreplyis = "NO"
        If glisamsgaskyesorno Then NoteResponse()
        glisamsgaskyesorno = False
        Me.Close()

    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim i As Short
        'Accepts as a do not show me ANY MORE questions like this!


        i = 1
        ' Same search over slots 1 to 500. When all are filled, slot 500 is overwritten.
        Do While lisadonotshowmessage(i) <> "" And i < 500
            i = i + 1
        Loop
        lisadonotshowmessage(i) = globalsavetemp1
        ' Hides instead of closing, so the form instance stays loaded.
        Me.Hide()

    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        'user says "YES"!!


        Command1.Text = "OK"
        Command3.Visible = False
        'check if answer recorded or ?'  May record it later so
        glisamsgreplyis = "YES"
        ' NoteResponse clears the question and the ask flag, so a later click on this form does
        ' not record it again.
        If glisamsgaskyesorno Then NoteResponse()
        'check if more to say.... if so, go ahead and say it!

        If glisamsginformifyes <> "" Then
            ' The form stays open to show the follow-up text and closes only when there is none.
            Me.Text1msgbox.Text = glisamsginformifyes
            showingFollowUp = True
        End If

        If glisamsginformifyes = "" Then

            glisamsgaskyesorno = False
            Me.Close()
        End If

    End Sub
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click

        ' don't ask me any questions!
        gallowquestions = False
        ' Questions stop for the session. This one counts as "NO" but is not recorded through
        ' NoteResponse.
        glisamsgreplyis = "NO"
        glisamsgaskyesorno = False
        Me.Close()

    End Sub
    ''' <summary>
    ''' Runs every time the form is activated, so the buttons, colours and reply are reset before
    ''' each display, except while a follow-up text is being shown.
    ''' </summary>
    Private Sub MessageBox_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If showingFollowUp Then Exit Sub

        Text1msgbox.BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)

        Command4.Visible = False
        Command2.Visible = True
        Text2.Visible = False
        glisamsgreplyis = ""
        Command1.Text = "OK"
        Command3.Visible = False
        BackColor = System.Drawing.ColorTranslator.FromOle(WHITE)
        Text1msgbox.Text = globalsavetemp1

        If Strings.Left(UCase(Text1msgbox.Text), 7) = "CAUTION" Then
            Command2.Visible = False
            BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF)
            Text1msgbox.BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF)
            Command2.Visible = True
            Command4.Visible = False
        End If

        ' The prefix checks run in order, so the last match sets the colour. OLE colours are BGR:
        ' &H8080FF is light red, &HFF red, &HFF8080 light blue.
        If Strings.Left(UCase(Text1msgbox.Text), 7) = "DANGER:" Or Strings.Left(UCase(Text1msgbox.Text), 7) = "WARNING" Then
            Text1msgbox.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            Command2.Visible = True
            Command4.Visible = False
        End If

        If Strings.Left(UCase(Text1msgbox.Text), Len("PRESUMPTIVE DIAGNOSIS")) = "PRESUMPTIVE DIAGNOSIS" Then
            Text1msgbox.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            BackColor = System.Drawing.ColorTranslator.FromOle(&HFF8080)
            Command2.Visible = True
            Command4.Visible = False
        End If

        'ask?
        If glisamsgaskyesorno AndAlso glisamsgquestion <> "" Then
            ' A pending question replaces the message text after the colouring, so the colour
            ' still follows the original message's prefix.
            Command4.Visible = True
            Command1.Text = "No"
            Command3.Visible = True
            Command2.Visible = False
            Text1msgbox.Text = glisamsgquestion
        End If
        ' Over 300 characters the text is copied into the larger Text2 box.
        If Len(Text1msgbox.Text) > 300 Then
            Text2.Text = Text1msgbox.Text
            Text2.Visible = True
        End If
        Command1.Focus()

    End Sub
    Private Sub MessageBox_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then showingFollowUp = False
    End Sub
    Private Sub MessageBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Text2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2.TextChanged

    End Sub
End Class
