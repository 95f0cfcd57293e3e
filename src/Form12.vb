' Shows up to six check boxes as answer choices and reports what the user picked, in one of two
' modes. If gpassto12option1 is set, the boxes take their labels from the gpassto12option values
' and Done stores the chosen option in greturnfrom12. Otherwise the labels come from the comma
' list inside square brackets in gsavesearchtext, read through word(). In that mode each box's
' CheckedChanged handler records word(i) in gbigone2(i), and Done joins the picks into
' globalsavetemp23 and logs them. When gonechoiceonly is 1, ticking any box submits at once.
Partial Public Class Form12

    ''' <summary>
    ''' Runs on every activation, so the boxes are rebuilt each time the form regains focus. Setting
    ''' a ticked box to Unchecked raises its CheckedChanged handler, which writes "0" into that
    ''' box's gbigone2 slot. In bracket mode, gbigone2 is cleared and all boxes are hidden first.
    ''' The loop then shows one box per non-empty word(), in order, so "Pick: [red,green,blue]"
    ''' shows boxes 1 to 3. Words after the sixth are passed over without showing anything.
    ''' </summary>
    Private Sub Form12_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        Dim i, j As Integer
        ' Holds the text between the first "[" and the next "]" of gsavesearchtext, for example
        ' "red,green" from "Colour? [red,green]". If there is no "]", it holds everything after
        ' the "[".
        Dim searchtext2 As String
        Dim b, c As String

50:     Command1.Text = "Done"
51:     Me.Text = gnameconversation
52:     Check1.CheckState = CheckState.Unchecked
53:     Check2.CheckState = CheckState.Unchecked
54:     Check3.CheckState = CheckState.Unchecked
55:     Check4.CheckState = CheckState.Unchecked
56:     Check5.CheckState = CheckState.Unchecked
57:     Check6.CheckState = CheckState.Unchecked
217:    If gpassto12option1 <> "" Then
218:        Check1.Text = gpassto12option1
219:        Check1.Visible = True
220:        Check2.Visible = False
221:        Check3.Visible = False
222:        Check4.Visible = False
223:        Check5.Visible = False
224:        Check6.Visible = False
225:        Label2.Text = "Answer one of the above or click Done if answer unknown."
226:        If gpassto12option2 <> "" Then
227:            Check2.Text = gpassto12option2
228:            Check2.Visible = True
229:        End If
230:        If gpassto12option3 <> "" Then
231:            Check3.Text = gpassto12option3
232:            Check3.Visible = True
233:        End If
234:        If gpassto12option4 <> "" Then
235:            Check4.Text = gpassto12option4
236:            Check4.Visible = True
237:        End If
238:        If gpassto12option5 <> "" Then
239:            Check5.Text = gpassto12option5
240:            Check5.Visible = True
241:        End If
242:        If gpassto12option6 <> "" Then
243:            Check6.Text = gpassto12option6
244:            Check6.Visible = True
245:        End If
246:        Command1.Text = "Done"
247:        Command1.Focus()
248:        Exit Sub
249:    End If
308:    System.Array.Clear(gbigone2, 0, gbigone2.Length)
309:
310:    If globalsavetemp1 <> "" Then Label1.Text = globalsavetemp1
312:    Check1.Visible = False
313:    Check2.Visible = False
314:    Check3.Visible = False
315:    Check4.Visible = False
316:    Check5.Visible = False
317:    Check6.Visible = False
318:    gbackfromform18 = 1
319:    If (gonechoiceonly = 1) Then Label2.Text = "Click in the check box with best match."
320:    If (gonechoiceonly = 0) Then Label2.Text = "Click in check box/es which apply and when finished click DONE."
321:    j = InStr(gsavesearchtext, "[")
322:    If j > 0 Then
323:        searchtext2 = Mid(gsavesearchtext, j + 1, 10000)
324:        j = InStr(searchtext2, "]")
325:        If j > 0 Then searchtext2 = Mid(searchtext2, 1, j - 1)
327:        b = ParseUsingComma(searchtext2)
329:        i = 1
330:        While word(i) <> ""
331:            If i = 1 Then
332:                Check1.Text = word(i)
333:                Check1.Visible = True
334:                Check1.CheckState = CheckState.Unchecked
335:            End If
336:            If i = 2 Then
337:                Check2.Text = word(i)
338:                Check2.Visible = True
339:                Check2.CheckState = CheckState.Unchecked
340:            End If
341:            If i = 3 Then
342:                Check3.Text = word(i)
343:                Check3.Visible = True
344:                Check3.CheckState = CheckState.Unchecked
345:            End If
346:            If i = 4 Then
347:                Check4.Text = word(i)
348:                Check4.Visible = True
349:                Check4.CheckState = CheckState.Unchecked
350:            End If
351:            If i = 5 Then
352:                Check5.Text = word(i)
353:                Check5.Visible = True
354:                Check5.CheckState = CheckState.Unchecked
355:            End If
356:            If i = 6 Then
357:                Check6.Text = word(i)
358:                Check6.Visible = True
359:                Check6.CheckState = CheckState.Unchecked
360:            End If
361:            i = i + 1
362:        End While
363:    End If
364:    Command1.Focus()
365:    Exit Sub
End Sub

Private Sub Form12_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
72:     gterminateconversationflag = 1
End Sub

Private Sub Form12_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
End Sub

Private Sub Form12_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
End Sub

Private Sub Check1_CheckedChanged(sender As Object, e As EventArgs) Handles Check1.CheckedChanged
    ' Reset to "0" first so that unticking marks slot 1 as not chosen, and Command1_Click skips it
    ' when joining.
    gbigone2(1) = "0"
    If Check1.Checked = True Then
        ' Stores word(1) rather than Check1.Text. In passed-option mode the two can differ, but
        ' there Command1_Click never reads gbigone2.
        gbigone2(1) = word(1)
        ' In single-choice mode, ticking submits straight away. Unticking, including the reset
        ' done on activation, never submits because this call sits inside the Checked branch.
        If gonechoiceonly = 1 Then Command1_Click(Command1, New System.EventArgs())
    End If
End Sub

''' <summary>
''' Done button, also called directly by the box handlers in single-choice mode.
''' </summary>
Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click

    Dim text1, text2 As String, textreply, choices() As String
    Dim i, j, n As Integer
    Dim searchtext2 As String
    Dim b, c As String
    Dim template3 As String
    Dim idxa As Integer

    ' Passed-option mode: boxes are tested in order, so the last visible ticked box wins. With
    ' boxes 2 and 4 ticked, greturnfrom12 becomes gpassto12option4. With none ticked,
    ' greturnfrom12 keeps whatever value it already had.
    If gpassto12option1 <> "" Then
        If Check1.Visible = True AndAlso Check1.CheckState = CheckState.Checked Then greturnfrom12 = gpassto12option1
        If Check2.Visible = True AndAlso Check2.CheckState = CheckState.Checked Then greturnfrom12 = gpassto12option2
        If Check3.Visible = True AndAlso Check3.CheckState = CheckState.Checked Then greturnfrom12 = gpassto12option3
        If Check4.Visible = True AndAlso Check4.CheckState = CheckState.Checked Then greturnfrom12 = gpassto12option4
        If Check5.Visible = True AndAlso Check5.CheckState = CheckState.Checked Then greturnfrom12 = gpassto12option5
        If Check6.Visible = True AndAlso Check6.CheckState = CheckState.Checked Then greturnfrom12 = gpassto12option6
        Me.Close()
        Exit Sub
    End If

    globalsavetemp23 = ""
    searchtext2 = ""

    ' Joins slots 1 to 6 in box order. For gbigone2(1)="red", (2)="0", (3)="blue", the result is
    ' "red,blue", which is upper-cased to "RED,BLUE".
    For i = 1 To 6
        ' Array.Clear leaves slots as Nothing, which VB treats as equal to "", so boxes never
        ' touched are skipped like unticked ones.
        If gbigone2(i) <> "0" And gbigone2(i) <> "" Then
            If globalsavetemp23 = "" Then
                globalsavetemp23 = gbigone2(i)
            Else
                globalsavetemp23 = globalsavetemp23 & "," & gbigone2(i)
            End If
        End If
    Next i
    globalsavetemp23 = UCase(globalsavetemp23)

    ' Recomputes the same bracket text the Activated handler used, so it can be logged. Without a
    ' "[", searchtext2 stays "".
    j = InStr(gsavesearchtext, "[")
    If j > 0 Then
        searchtext2 = Mid(gsavesearchtext, j + 1, 10000)
        j = InStr(searchtext2, "]")
        If j > 0 Then searchtext2 = Mid(searchtext2, 1, j - 1)
    End If

    ' Writes three log lines in a fixed order: question, offered choices, then the joined
    ' response.
    c = "Question: " & globalsavetemp1
    b = AddToLog2(0, c)

    c = "Reply choices: " & searchtext2
    b = AddToLog2(0, c)

    c = "Response: " & globalsavetemp23
    b = AddToLog2(0, c)
    Me.Close()


End Sub

''' <summary>
''' Slot 2 copy of the Check1 handler: resets gbigone2(2) to "0", then stores word(2) when ticked.
''' </summary>
Private Sub Check2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Check2.CheckedChanged
    gbigone2(2) = "0"
    If Check2.Checked = True Then
        gbigone2(2) = word(2)
        ' In single-choice mode this closes the form from inside the check event, so no later box
        ' change is recorded.
        If gonechoiceonly = 1 Then Command1_Click(Command1, New System.EventArgs())
    End If
End Sub

''' <summary>
''' Slot 3 version of the same pattern, storing word(3) in gbigone2(3).
''' </summary>
Private Sub Check3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Check3.CheckedChanged
    gbigone2(3) = "0"
    If Check3.Checked = True Then
        gbigone2(3) = word(3)
        If gonechoiceonly = 1 Then Command1_Click(Command1, New System.EventArgs())
    End If
End Sub

''' <summary>
''' Slot 4 version, storing word(4) in gbigone2(4).
''' </summary>
Private Sub Check4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Check4.CheckedChanged
    gbigone2(4) = "0"
    If Check4.Checked = True Then
        gbigone2(4) = word(4)
        If gonechoiceonly = 1 Then Command1_Click(Command1, New System.EventArgs())
    End If
End Sub

''' <summary>
''' Slot 5 version, storing word(5) in gbigone2(5).
''' </summary>
Private Sub Check5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Check5.CheckedChanged
    gbigone2(5) = "0"
    If Check5.Checked = True Then
        gbigone2(5) = word(5)
        If gonechoiceonly = 1 Then Command1_Click(Command1, New System.EventArgs())
    End If

End Sub

''' <summary>
''' Slot 6 version, storing word(6) in gbigone2(6). Slot 6 is the highest index Command1_Click
''' reads.
''' </summary>
Private Sub Check6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Check6.CheckedChanged
    gbigone2(6) = "0"

    If Check6.Checked = True Then
        gbigone2(6) = word(6)
        If gonechoiceonly = 1 Then Command1_Click(Command1, New System.EventArgs())
    End If
End Sub

Private Sub Form12_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged


End Sub
End Class
