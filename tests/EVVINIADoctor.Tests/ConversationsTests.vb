''' <summary>Functions > Conversations: the lists, a run through each dialog, maintenance, the trial limit.</summary>
Public Class ConversationsTests
    ''' <summary>
    ''' xUnit builds a new instance for each fact, so this call runs before every test in the class
    ''' and each test works against the host it starts.
    ''' </summary>
    Public Sub New()
        TestHost.Start()
    End Sub

    ''' <summary>Opens Conversations from the main window's Functions menu, as a user does.</summary>
    Private Function OpenConversations() As Conversations
        ' The form is taken from TestHost.Forms before the menu click, so the reference returned
        ' is the instance the click shows. OnActivated is raised by hand so the form's activation
        ' work is done before the caller reads its lists.
        Dim conv As Conversations = TestHost.Forms.Conversations
        TestHost.Forms.StartupForm.ConversationsToolStripMenuItem.PerformClick()
        Ui.Raise(conv, "OnActivated")
        Return conv
    End Function

    ''' <summary>Answers each conversation dialog with the next reply; records "form|what it showed".</summary>
    Private Function Answer(replies As Queue(Of String), seen As List(Of String)) As Action(Of Form)
        ' The handler dispatches on each dialog's Name and consumes replies in the order the
        ' dialogs appear. Replies are taken only by a Form18 whose Command2 is visible, and by
        ' Form12, Form7 and SymptomFinder. The information forms are recorded and closed without
        ' taking one. An empty queue makes Dequeue or Peek throw at the next dialog that needs a
        ' reply.
        Return Sub(f As Form)
                   Select Case f.Name
                       Case "Form18"
                           Dim q As Form18 = CType(f, Form18)
                           seen.Add("Form18|" & q.Text1.Text)
                           ' A Form18 with Command2 captioned X behaves like this: a next reply of
                           ' X is consumed and clicks Command2, and any other reply is still
                           ' consumed but clicks Command1. A Form18 with Command2 hidden is only
                           ' an information box, and Command1 is clicked without touching the
                           ' queue.
                           If q.Command2.Visible AndAlso replies.Peek() = q.Command2.Text Then replies.Dequeue() : q.Command2.PerformClick() Else If q.Command2.Visible Then replies.Dequeue() : q.Command1.PerformClick() Else q.Command1.PerformClick()
                       Case "Form12"
                           Dim m As Form12 = CType(f, Form12)
                           ' Activation is raised before Label1 is read, so the recorded question
                           ' is the text the form holds once activated.
                           Ui.Raise(m, "OnActivated")
                           seen.Add("Form12|" & m.Label1.Text)
                           Dim r As String = replies.Dequeue()
                           ' Only the first visible checkbox whose caption equals the reply is
                           ' ticked. A reply that matches none is still consumed and leaves every
                           ' box unticked.
                           For Each c As CheckBox In {m.Check1, m.Check2, m.Check3, m.Check4, m.Check5, m.Check6}
                               If c.Visible AndAlso c.Text = r Then c.Checked = True : Exit For
                           Next
                           ' If ticking the box has already hidden the form, no click follows;
                           ' otherwise Command1 confirms the choice.
                           If m.Visible Then m.Command1.PerformClick()
                       Case "Form7"
                           Dim d As Form7 = CType(f, Form7)
                           seen.Add("Form7|" & d.Label1.Text)
                           ' Setting SelectedItem does not by itself run the form's click
                           ' handling, so OnClick is raised explicitly afterwards.
                           d.List1.SelectedItem = replies.Dequeue()
                           Ui.Raise(d.List1, "OnClick")
                       Case "SymptomFinder"
                           Dim s As SymptomFinder = CType(f, SymptomFinder)
                           seen.Add("SymptomFinder|" & s.Label1.Text)
                           ' The typed text is the reply the conversation receives, so a numeric
                           ' prompt is answered by putting the number here and submitting with
                           ' Command1.
                           s.Text1.Text = replies.Dequeue()
                           s.Command1.PerformClick()
                       Case "DiseaseEntry"
                           Ui.Raise(f, "OnActivated")
                           seen.Add("DiseaseEntry|" & CType(f, DiseaseEntry).entryname.Text)
                           f.Close()
                       Case "Form5"
                           ' The record reads "Form5|label|True" or "Form5|label|False". The last
                           ' part comes from concatenating the Boolean that tells whether Picture1
                           ' got an image.
                           seen.Add("Form5|" & CType(f, Form5).Label1.Text & "|" & (CType(f, Form5).Picture1.Image IsNot Nothing))
                           f.Close()
                       Case "Form14"
                           ' List entries are joined with commas, so an entry that itself contains
                           ' a comma cannot be told apart from two entries in the record.
                           seen.Add("Form14|" & String.Join(",", CType(f, Form14).List1.Items.Cast(Of String)()))
                           f.Close()
                       Case "Form13"
                           seen.Add("Form13|" & f.Text)
                           f.Close()
                       Case Else
                           ' Unexpected forms are recorded by name and text and then closed, so
                           ' they appear in seen instead of leaving the run waiting.
                           seen.Add(f.Name & "|" & Ui.TextOf(f))
                           f.Close()
                   End Select
               End Sub
    End Function

    ''' <summary>Clicks the button with this caption on a MsgBox or InputBox, or closes it.</summary>
    Private Shared Sub Click(f As Form, caption As String)
        ' Ampersands are removed from captions because they only mark access keys, so "&OK"
        ' matches "OK". When no button matches, the form is closed instead.
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = caption Then CType(c, Button).PerformClick() : Exit Sub
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub ListsByGroupAndARunFromTheListShowsEachDialogAndFollowsTheReplies()
        Dim conv As Conversations = OpenConversations()
        Try
            ' Each list holds one group's conversations, and the arrays pin down both membership
            ' and order.
            Assert.Equal({"Chest Pain - Evaluation Algorithm"}, conv.List2.Items.Cast(Of String)())
            Assert.Equal({"Baby Cries Often", "Fever in a Child"}, conv.List3.Items.Cast(Of String)())
            Assert.Equal({"Headache - System Review"}, conv.List4.Items.Cast(Of String)())
            Assert.Equal({"Sore Throat"}, conv.List5.Items.Cast(Of String)())

            ' Yes, pain 10 (the number entered is the reply), on exertion: both &IFVARIABLE branches.
            Dim seen As New List(Of String)
            ' Trace of the three replies: "Yes" answers the crushing-pain question and "10" is
            ' typed into SymptomFinder, after which Form14 lists the worst-pain danger signs. "On
            ' exertion" is then picked in Form7. The information dialogs in between take no reply.
            Ui.Run(Sub() conv.List2.SelectedIndex = 0, Answer(New Queue(Of String)({"Yes", "10", "On exertion"}), seen))
            Assert.Equal({"Form18|This algorithm helps decide how urgent chest pain is. If the person is unconscious or not breathing call emergency services now.",
                          "Form5|Chest pain flow chart|True",
                          "Form18|Is the pain crushing or heavy, or spreading to the arm, neck or jaw?",
                          "SymptomFinder|Enter a value between 0 and 10",
                          "Form14|Worst pain ever,Call emergency services now",
                          "Form7|When does the pain come on?",
                          "Form14|Crushing chest pain,Sweating,Breathlessness,Pain spreading to the arm or jaw",
                          "DiseaseEntry|Myocardial Infarction",
                          "DiseaseEntry|Angina Pectoris",
                          "Form13|note(chest pain first aid)",
                          "Form18|See a doctor today for an ECG and blood tests. Call emergency services if the pain becomes severe or lasts more than 15 minutes."}, seen)

            ' Two &GOTO jumps and a multiple choice lead to the evening colic advice.
            seen.Clear()
            Ui.Run(Sub() conv.List3.SelectedIndex = 0, Answer(New Queue(Of String)({"12 months or less", "No", "No", "No", "No", "Under 3 months", "Late afternoon or evening"}), seen))
            ' Each of the first seven dialogs consumes one reply in order, and the eighth, the
            ' closing advice, takes none. For example, seen(5), "How old is the baby?", takes the
            ' sixth reply, "Under 3 months", and seen(6), the Form12 choice, takes the last one.
            Assert.Equal(8, seen.Count)
            Assert.Equal("Form18|Does feeding the baby stop the crying?", seen(2))
            Assert.Equal("Form18|How old is the baby?", seen(5))
            Assert.Equal("Form12|When does the crying happen?", seen(6))
            Assert.StartsWith("Form18|The likely cause is evening colic.", seen(7))
        Finally
            ' Closing in Finally keeps the shared form from staying open into the next test when
            ' an assertion fails.
            conv.Close()
        End Try
    End Sub

    ''' <summary>Mono's font is wider than the designer's: the Danger Signs heading needs two lines.</summary>
    <Fact>
    Public Sub TheDangerSignsHeadingHasRoomForItsWholeText()
        ' The heading is measured with word wrapping inside the label's own size. Its wrapped
        ' height must fit the label, and List1 must start at or below the label's bottom so the
        ' two do not overlap.
        Dim l As Label = TestHost.Forms.Form14.Label1
        Assert.True(TextRenderer.MeasureText(l.Text, l.Font, l.Size, TextFormatFlags.WordBreak).Height <= l.Height)
        Assert.True(TestHost.Forms.Form14.List1.Top >= l.Bottom)
    End Sub

    <Fact>
    Public Sub TheTrialEditionRefusesTheOtherConversations()
        ' The refusal below depends on the host having started in the trial edition, which is a
        ' flag value of 1.
        Assert.Equal(1, CInt(gactiveversionflag))
        Dim conv As Conversations = OpenConversations()
        Try
            ' Exactly one message is expected: the refusal itself, with no conversation dialogs
            ' before it.
            Ui.Run(Sub() conv.List3.SelectedItem = "Fever in a Child")
            Assert.Equal(1, Ui.Said.Count)
            Assert.Contains("Trial edition can only run the conversations Baby Cries Often or Chest Pain - Evaluation Algorithm.", Ui.Said(0))
        Finally
            conv.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MaintenanceUpdatesAddsAndRemovesAndBackSavesForTheNextStart()
        Dim conv As Conversations = OpenConversations()
        Try
            ' In maintenance mode, selecting an entry loads its name into Text2 and its script
            ' into Text1 rather than running it.
            conv.MaintenanceModeToolStripMenuItem.PerformClick()
            conv.List5.SelectedItem = "Sore Throat"
            Assert.Equal("Sore Throat", conv.Text2.Text)
            Assert.Contains("&ASK[Is there fever without a cough?];;", conv.Text1.Text)
            ' All four edits share one Ui.Run, so every box they raise is answered OK. Ui.Said
            ' then holds update, add, one unchecked message at index 2, and the removal at index
            ' 3.
            Ui.Run(Sub()
                       conv.Text1.Text = conv.Text1.Text.Replace("within a week", "within seven days")
                       conv.UpdateConversationToolStripMenuItem.PerformClick()
                       conv.Text2.Text = "Sore Throat Copy"
                       conv.SaveAsNewConversationToolStripMenuItem.PerformClick()
                       conv.List4.SelectedItem = "Headache - System Review"
                       conv.RemoveConversationToolStripMenuItem.PerformClick()
                   End Sub, Sub(f) Click(f, "OK"))
            Assert.Equal(4, Ui.Said.Count)
            Assert.Contains("Conversation updated", Ui.Said(0))
            Assert.Contains("New conversation added", Ui.Said(1))
            Assert.Contains("Conversation removed", Ui.Said(3))

            ' Help items open the Documentation databank on their record.
            conv.IFREPLYToolStripMenuItem.PerformClick()
            Ui.Raise(TestHost.Forms.Databank, "OnActivated")
            Assert.Contains("&IFREPLY[answer] &THEN statement", TestHost.Forms.Databank.Text1.Text)
            TestHost.Forms.Databank.Close()
            conv.ConversationsAndStatementsToolStripMenuItem.PerformClick()
            Ui.Raise(TestHost.Forms.Databank, "OnActivated")
            Assert.Contains("Statements are separated by two semicolons", TestHost.Forms.Databank.Text1.Text)
            TestHost.Forms.Databank.Close()

            ' F3 leaves the form hidden. Reopening it through the menu shows the lists as read
            ' back after the save: the copy sits beside Sore Throat, List4 is empty, and the
            ' edited text is kept.
            Ui.PressKey(conv, Keys.F3)
            Assert.False(conv.Visible)
            conv = OpenConversations()
            Assert.Equal({"Sore Throat", "Sore Throat Copy"}, conv.List5.Items.Cast(Of String)())
            Assert.Empty(conv.List4.Items)
            conv.MaintenanceModeToolStripMenuItem.PerformClick()
            conv.List5.SelectedItem = "Sore Throat"
            Assert.Contains("within seven days", conv.Text1.Text)
        Finally
            conv.Close()
            ' The file is restored and the conversations reloaded so later tests see the shipped
            ' set both on disk and in memory.
            TestHost.RestoreDataFile("Conversations")
            LoadConversations()
        End Try
    End Sub

    <Fact>
    Public Sub AConversationCannotBeUpdatedUnderAnotherConversationsName()
        Dim conv As Conversations = OpenConversations()
        Try
            conv.MaintenanceModeToolStripMenuItem.PerformClick()
            conv.List5.SelectedItem = "Sore Throat"
            Ui.Run(Sub()
                       ' The new name differs from "Fever in a Child" only in case, so the
                       ' same-name check ignores case. The update is refused and List5 keeps only
                       ' Sore Throat.
                       conv.Text2.Text = "fever in a child"
                       conv.UpdateConversationToolStripMenuItem.PerformClick()
                   End Sub, Sub(f) Click(f, "OK"))
            Assert.Contains("Conversation by the same name already exists", Ui.Said.Single())
            Assert.Equal({"Sore Throat"}, conv.List5.Items.Cast(Of String)())
        Finally
            conv.Close()
            TestHost.RestoreDataFile("Conversations")
            LoadConversations()
        End Try
    End Sub

    <Fact>
    Public Sub AnAnalysisRuleWithThenConversationStartsThatConversation()
        Dim a As Analysis1 = TestHost.Forms.Analysis1
        Dim seen As New List(Of String)
        ' Compared with the run from the list, "No" and a score of 3 bring no Form14 list. With
        ' the message box added at the front, the Form7 question still lands at index 5.
        Dim answers As Action(Of Form) = Answer(New Queue(Of String)({"No", "3", "At rest"}), seen)
        Try
            Ui.Run(Sub()
                       TestHost.Forms.StartupForm.Analysis1ToolStripMenuItem.PerformClick()
                       Ui.Raise(a, "OnActivated")
                   End Sub)
            Ui.Run(Sub()
                       a.Text1.Text = "chest pain or discomfort"
                       Ui.Raise(a.analyze, "OnClick")
                   End Sub, Sub(f)
                                ' Message boxes carry an empty Name, which is how the invitation
                                ' to start the conversation is told apart and answered Yes.
                                If f.Name = "" Then seen.Add("MsgBox|" & Ui.TextOf(f)) : Click(f, "Yes") Else answers(f)
                            End Sub)
        Finally
            ' The analysis window is hidden in Finally so a failing run does not leave it shown.
            a.Hide()
        End Try
        Assert.Contains("There is a conversation titled 'Chest Pain - Evaluation Algorithm'. Do you wish to invoke conversation?", seen(0))
        Assert.Equal("Form18|This algorithm helps decide how urgent chest pain is. If the person is unconscious or not breathing call emergency services now.", seen(1))
        Assert.Equal("Form7|When does the pain come on?", seen(5))
        Assert.StartsWith("Form18|See a doctor today", seen(6))
        ' The analysis then goes on to offer the chest pain flow chart.
        Assert.StartsWith("InformForm1|", seen.Last())
        ' The eight records are the invitation, six conversation dialogs and the InformForm1 that
        ' follows.
        Assert.Equal(8, seen.Count)
    End Sub

    <Fact>
    Public Sub AScriptThatLoadsItselfOverAndOverIsStoppedAsAnIndefiniteLoop()
        Dim conv As Conversations = OpenConversations()
        Try
            conv.MaintenanceModeToolStripMenuItem.PerformClick()
            conv.List2.SelectedItem = "Chest Pain - Evaluation Algorithm"
            ' The script &LOADs the very conversation being edited. Once it is updated and run
            ' with Command1, it keeps loading itself until the run stops it with the
            ' indefinite-loop message.
            conv.Text1.Text = "&SETMULTICHOICESINGLE;;&LOAD[Chest Pain - Evaluation Algorithm];;"
            Ui.Run(Sub()
                       conv.UpdateConversationToolStripMenuItem.PerformClick()
                       conv.Command1.PerformClick()
                   End Sub, Sub(f) Click(f, "OK"))
            Assert.Contains("Indefinite loop encountered, terminating conversation", Ui.Said.Last())
        Finally
            conv.Close()
            TestHost.RestoreDataFile("Conversations")
            LoadConversations()
        End Try
    End Sub

    ''' <summary>
    ''' An edited script run from maintenance mode under a name the trial allows: the number reply
    ''' steers &amp;IFREPLYMORETHAN / LESSTHAN / CONTAINS and an &amp;IFVARIABLE &amp;GOTO, a plain
    ''' &amp;GOTO takes a short label, and &amp;CLEARVARIABLES leaves no old value to log.
    ''' </summary>
    <Fact>
    Public Sub EditedScriptBranchesOnANumberReplyAndClearsBothVariableTables()
        Dim conv As Conversations = OpenConversations()
        ' This is the base path typed into the print prompt; the written file gets the date and
        ' ".txt" appended to it.
        Dim outfile As String = Path.Combine(TestHost.WorkFolder, "convlog")
        Try
            conv.MaintenanceModeToolStripMenuItem.PerformClick()
            conv.List2.SelectedItem = "Chest Pain - Evaluation Algorithm"
            ' Trace with reply 8. &pain is cleared before it is logged, so the second log entry is
            ' empty. 8 is more than 7, so only "more than 7" shows. 8 contains "8", so &eight is
            ' set and &GOTO E1 skips "skipped". &GOTO Z then skips "skipped too", which leaves
            ' three dialogs.
            conv.Text1.Text = "&DEFINE[&pain] &AS[yes];;&CLEARVARIABLES;;&WRITETOLOG[Value after clearing:];;&WRITETOLOG[&pain];;" &
                "&VALIDREPLYRANGE[0,10];;&ASK[Pain score?];;&IFREPLYMORETHAN[7] &THEN &INFORM[more than 7];;&IFREPLYLESSTHAN[7] &THEN &INFORM[less than 7];;" &
                "&IFREPLYCONTAINS[8] &THEN &DEFINE[&eight] &AS[yes];;&IFVARIABLE[&eight] &IS[yes] &THEN &GOTO E1;;&INFORM[skipped];;E1;;" &
                "&GOTO Z;;&INFORM[skipped too];;Z;;&INFORMANDEND[end];;"
            Dim seen As New List(Of String)
            Ui.Run(Sub() conv.Command1.PerformClick(), Answer(New Queue(Of String)({"8"}), seen))
            Assert.Equal({"SymptomFinder|Enter a value between 0 and 10", "Form18|more than 7", "Form18|end"}, seen)

            ' Log > Show lists the log up to its first empty entry: the cleared variable's.
            conv.ShowToolStripMenuItem.PerformClick()
            ' Show stops at the empty entry left by logging the cleared &pain, so the text ends
            ' with the first log line.
            Assert.EndsWith(vbCrLf & "Value after clearing:", conv.Text1.Text)
            Ui.Run(Sub() conv.PrintdisplayAsisMightWantToMakeTheDisplaySmallerForPrintingToolStripMenuItem.PerformClick(),
                   Sub(f)
                       ' An input box is recognised by its TextBox, which gets outfile. Every box
                       ' is then answered OK.
                       If f.Controls.OfType(Of TextBox).Any() Then f.Controls.OfType(Of TextBox).First().Text = outfile
                       Click(f, "OK")
                   End Sub)
            ' The name is the typed path followed directly by today's date in dd-MMM-yyyy form and
            ' ".txt".
            Dim written As String = File.ReadAllText(outfile & Date.Today.ToString("dd-MMM-yyyy") & ".txt")
            Assert.Contains("Conversation Chest Pain - Evaluation Algorithm", written)
            Assert.Contains("Value after clearing:", written)

            ' A word for the lower bound takes the number unchecked; the &THEN parts of &IFREPLYNOT and
            ' of &IFREPLYCONTAINS with &SETREPLYANDGOTO run their own statement.
            conv.Text1.Text = "&VALIDREPLYRANGE[none,10];;&ASK[Pain score?];;&IFREPLYNOT[9] &THEN &INFORM[not 9];;" &
                "&IFREPLYCONTAINS[8] &THEN &SETREPLYANDGOTO[yes] E2;;&INFORM[skipped];;E2;;&IFREPLY[YES] &THEN &INFORM[reply set];;&INFORMANDEND[end];;"
            seen.Clear()
            Ui.Run(Sub() conv.Command1.PerformClick(), Answer(New Queue(Of String)({"8"}), seen))
            Assert.Equal({"SymptomFinder|Enter a value between none and 10", "Form18|not 9", "Form18|reply set", "Form18|end"}, seen)
        Finally
            conv.Close()
        End Try
    End Sub
End Class
