Public Class InformForm1

    Private chosentitle, chosenref As String

    ''' <summary>
    ''' Offers the flow charts Analysis1 found: ginformformmsg above, the titles
    ''' ginformformlist(1) onward up to the first empty one. Filled each time the form is shown.
    ''' </summary>
    Private Sub InformForm1_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        Dim i As Integer

        If Me.Visible = False Then Exit Sub

        Label1.Text = ginformformmsg
        List1.Items.Clear()
        i = 1
        Do While i <= 200 AndAlso ginformformlist(i) <> ""
            List1.Items.Add(ginformformlist(i))
            i = i + 1
        Loop
        Me.ActiveControl = Command1
    End Sub

    ''' <summary>
    ''' Opens the Databank on the general entries, as the Databank menu item does. The chosen title
    ''' and its reference are kept here because the lists are emptied when this form closes.
    ''' </summary>
    Private Sub List1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles List1.Click
        Dim n As Integer

        If List1.SelectedIndex < 0 Then Exit Sub
        n = List1.SelectedIndex + 1
        chosentitle = ginformformlist(n)
        chosenref = ginformformlistref(n)

        gdatabankactive = False
        Array.Clear(gundo, 0, gundo.Length)
        gwantdoctitle = ""
        gdatabankdatabasename = ""
        ' Joined before Show, so it runs after Databank's own Activated handler (joined when the
        ' form was made) has loaded the entries, whether activation comes during Show or later.
        AddHandler Databank.Activated, AddressOf Databank_Activated
        Databank.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs once: selects in Databank's list the flow chart whose title holds the chosen name and
    ''' whose field 16 is the chosen reference; the selection shows that record.
    ''' </summary>
    Private Sub Databank_Activated(ByVal sender As Object, ByVal e As EventArgs)
        Dim k As Integer

        RemoveHandler Databank.Activated, AddressOf Databank_Activated
        k = 1
        Do While gbigonetitle(k) <> ""
            If InStr(LCase(gbigonetitle(k)), LCase(chosentitle)) > 0 And GetFieldFromDatabank(gbigonedata(k), "16") = chosenref Then
                Databank.List1.SelectedItem = gbigonetitle(k)
                Exit Do
            End If
            k = k + 1
        Loop
    End Sub

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Analysis1 refills the lists from slot 1 without clearing them, so they are emptied here once
    ''' the offer has been seen, and a shorter list next time holds no titles from this one.
    ''' </summary>
    Private Sub InformForm1_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ginformformmsg = ""
        Array.Clear(ginformformlist, 0, ginformformlist.Length)
        Array.Clear(ginformformlistref, 0, ginformformlistref.Length)
    End Sub
End Class
