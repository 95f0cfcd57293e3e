' Shows one picture at a time from a comma-separated list held in shared module state, with two
' small picture boxes acting as back and forward buttons. On load the list in gpicturestring is
' split into slots 1 to 10 of gpicturearray, gshowpicture is displayed, and the form closes with a
' message if that picture cannot be loaded. The back and forward handlers move gpicturepointer,
' copy the chosen slot into gshowpicture and reload Picture1, then set each button's visibility
' from whether a neighbouring slot is filled. Resizing re-lays out the controls, and F3 closes the
' form.
Option Strict Off
Option Explicit On

Partial Friend Class PictureShow
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Picture1 fills the form less fixed margins, and the two buttons sit side by side on its
	''' bottom edge, right-aligned. For an 800x600 form with 40-wide buttons, Picture1 is 700x450,
	''' the buttons' Top is 410, and their Left values are 590 and 630. Any assignment that throws
	''' is skipped by Resume Next.
	''' </summary>
	Private Sub ChangeWindowSize()

		On Error Resume Next

		Picture1.Height = Me.Height - 150
		Picture1.Width = Me.Width - 100

		Picture1.Top = 10
		Picture1.Left = 10

		Picture2.Top = Picture1.Top + Picture1.Height - 50
		Picture3.Top = Picture2.Top
		Picture2.Left = Picture1.Width - Picture2.Width - Picture3.Width - 30
		Picture3.Left = Picture2.Left + Picture2.Width

        Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub


	Private Sub PictureShow_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Me.Cursor = System.Windows.Forms.Cursors.Default

	End Sub

	Private Sub PictureShow_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000


		' F3 is the only key handled, matching the hint in the title bar.
		If KeyCode = System.Windows.Forms.Keys.F3 Then
			Me.Close()

		End If
	End Sub

	Private Sub PictureShow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim errorflag As Short
		Dim msg As String
		Dim auxpicture As String
		Dim pointer As Short
		Dim commapointer As Short
		Dim auxstring As String
		Dim loopflag As Short

		Dim titlestring As String
		titlestring = TranslateDescription(CStr(illness(patternpointer)))
		Me.Text = titlestring & " (use F3 to close)"

		Picture2.Visible = False
		Picture3.Visible = False

		' clear picture array
		Array.Clear(gpicturearray, 0, gpicturearray.Length)

		' Navigation always restarts at slot 1, even though the picture first shown is
		' gshowpicture.
		gpicturepointer = 1 ' point to the first pic
		pointer = 1
		auxstring = gpicturestring
		commapointer = InStr(gpicturestring, ",")


		' Each comma-terminated piece goes into the next slot. The pointer is capped at 10, so the
		' 11th and later pieces overwrite slot 10. For "a,b,c" the loop fills slots 1 and 2.
		Do While commapointer > 0
			gpicturearray(pointer) = Mid(auxstring, 1, commapointer - 1)
			pointer = pointer + 1
			If pointer = 11 Then
				pointer = 10
			End If
			' Mid with length 32000 takes the rest of the string after the comma.
			auxstring = Mid(auxstring, commapointer + 1, 32000)
			commapointer = InStr(auxstring, ",")
		Loop
		' The text after the last comma ("c" in the example) fills the next slot. It is empty when
		' the list is empty or ends in a comma.
		If auxstring = "" Then
		Else
			gpicturearray(pointer) = auxstring
		End If

		errorflag = 0

		' The handler sets errorflag and resumes at the following line, so the not-found check
		' below still runs.
		On Error GoTo PictureErrorHandler

		auxpicture = LoadAPicture(gshowpicture)

		If auxpicture <> "" Then
            Me.Picture1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
            ' The old image is disposed only after the new one is assigned, so Picture1 never
            ' shows a disposed image.
            Dim oldImage As System.Drawing.Image = Me.Picture1.BackgroundImage
            Me.Picture1.BackgroundImage = System.Drawing.Image.FromFile(auxpicture)
            If oldImage IsNot Nothing Then oldImage.Dispose()
		End If



		If errorflag = 1 Or auxpicture = "" Then
			msg = "Picture path " & gshowpicture & " not found"
			MsgBox(msg)
			' close the window
			Me.Close()
			Exit Sub
		End If

		' The forward button appears only when slot 2 holds a picture. The back button stays
		' hidden because navigation starts at slot 1.
		If loopflag = 0 Then
			auxstring = gpicturestring
			If gpicturearray(2) <> "" Then
				Picture3.Visible = True
			End If
			' move the picture slide window to the top left of the screen
			Me.Top = 0
			Me.Left = 0
		End If
		Exit Sub

PictureErrorHandler: 
        errorflag = 1
		On Error GoTo 0
		Resume Next
	End Sub


	Private Sub PictureShow_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		ChangeWindowSize()
		
	End Sub

	Private Sub Picture2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture2.Click
		Dim loopflag As Integer

		' At slot 1 there is nothing earlier, so the click does nothing.
		If gpicturepointer = 1 Then
			Exit Sub
		End If
		gpicturepointer = gpicturepointer - 1
		If gpicturearray(gpicturepointer) = "" Then
			Exit Sub
		End If
		loopflag = 0

		gshowpicture = gpicturearray(gpicturepointer)
		Dim auxpicture As String
		On Error GoTo PictureErrorHandler
		auxpicture = LoadAPicture(gshowpicture)

		If auxpicture <> "" Then
            Me.Picture1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
            Dim oldImage As System.Drawing.Image = Me.Picture1.BackgroundImage
            Me.Picture1.BackgroundImage = System.Drawing.Image.FromFile(auxpicture)
            If oldImage IsNot Nothing Then oldImage.Dispose()
		End If

		' On a failed load both buttons keep their state. Otherwise forward shows only if the next
		' slot is filled, and back only if not at slot 1.
		If loopflag = 1 Or auxpicture = "" Then

		Else
			If gpicturearray(gpicturepointer + 1) = "" Then
				Picture3.Visible = False
			End If
			If gpicturearray(gpicturepointer + 1) <> "" Then
				Picture3.Visible = True
			End If

			If gpicturepointer > 1 Then
				Picture2.Visible = True
			Else
				Picture2.Visible = False
			End If
		End If
		On Error GoTo 0
		Exit Sub

PictureErrorHandler:
		' A load failure only sets loopflag, which makes the button update above be skipped.
		loopflag = 1
		Resume Next
	End Sub

	Private Sub Picture3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture3.Click
		Dim errorflag As Short
		Dim msg As String

		msg = ""
		' The pointer advances only when the next slot holds a picture.
		If gpicturearray(gpicturepointer + 1) = "" Then
			Exit Sub
		End If
		gpicturepointer = gpicturepointer + 1

		gshowpicture = gpicturearray(gpicturepointer)

		errorflag = 0
		On Error GoTo PictureErrorHandler
		Dim auxpicture As String
		auxpicture = LoadAPicture(gshowpicture)

		If auxpicture <> "" Then
            Me.Picture1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
            Dim oldImage As System.Drawing.Image = Me.Picture1.BackgroundImage
            Me.Picture1.BackgroundImage = System.Drawing.Image.FromFile(auxpicture)
            If oldImage IsNot Nothing Then oldImage.Dispose()
		End If

		If errorflag = 1 Or auxpicture = "" Then
			Exit Sub
		End If

		If gpicturearray(gpicturepointer + 1) = "" Then
			Picture3.Visible = False
		End If
		If gpicturearray(gpicturepointer + 1) <> "" Then
			Picture3.Visible = True
		End If
		' After a successful forward step an earlier picture always exists, so back is shown.
		Picture2.Visible = True
		Exit Sub


PictureErrorHandler: 

		errorflag = 1
		msg = "Missing picture"
		' When LoadAPicture returned a path, it is added to the message.
		If auxpicture <> "" Then
			msg = "Missing picture, path used was " & auxpicture
		End If
		MsgBox(msg)
		On Error GoTo 0
		Resume Next
	End Sub


    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint

    End Sub

End Class
