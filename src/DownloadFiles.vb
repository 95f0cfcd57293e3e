''' <summary>
''' Lets the user pick data sets from a checked list and downloads each one from a site typed into a
''' text box into a local folder, logging one outcome line per item. The click handler first checks
''' network availability. For each checked item it builds a remote URL from the site text plus a
''' fixed name, and a local path from the shared drive and directory globals, then calls the
''' download helper. The helper reports through the shared greturnfromdownload string, which the
''' handler reads straight after each call. A separate function asks a server for a file's size with
''' a HEAD request.
''' </summary>
Public Class DownloadFiles

    Private Sub DownloadFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim client As New System.Net.WebClient()

        ' Records availability in the shared gconnectedtointernet flag so other code sees the
        ' latest state; when the network is unavailable the handler stops before any download
        ' starts.
        If My.Computer.Network.IsAvailable = True Then
            gconnectedtointernet = True
        Else
            gconnectedtointernet = False
        End If

        If gconnectedtointernet = False Then
            MsgBox("No internet connection")
            Exit Sub
        End If


        Dim filename As String
        Dim filenameonpc As String
        Dim strSiteName As String

        strSiteName = TextBox1.Text

        'given name of file to be downloaded attempt to download it from the site and check for errors upon download to know whether successful or failed
        greturnfromdownload = ""

        ' Items are matched by their displayed text, so a checked entry must equal one of these
        ' strings exactly; an entry matching none of them is skipped silently, and each match adds
        ' exactly one line to ListBox1.
        For Each item As Object In CheckedListBox1.CheckedItems
            If item = "Diseases and Conditions" Then
                filename = strSiteName + "/MeddbaHosp"
                filenameonpc = gdrivetouse + gusenetdirectory + "\MeddbaHosp"
                TryToDownload(filename, filenameonpc)
                ' greturnfromdownload must be read right after TryToDownload, because the next
                ' call overwrites it.
                ListBox1.Items.Add("Diseases and Conditions download: " + greturnfromdownload)
            End If
            If item = "Documentation and Help" Then
                filename = strSiteName + "/HelpFile"
                filenameonpc = gdrivetouse + gusenetdirectory + "/HelpFile"
                TryToDownload(filename, filenameonpc)
                ListBox1.Items.Add("Documentation and Help download: " + greturnfromdownload)
            End If
            If item = "Symptoms/Signs" Then
                filename = strSiteName + "/Symptoms"
                filenameonpc = gdrivetouse + gusenetdirectory + "\Symptoms"
                TryToDownload(filename, filenameonpc)
                ListBox1.Items.Add("Symptoms download: " + greturnfromdownload)
            End If
            If item = "Drugs" Then
                filename = strSiteName + "/Drugs"
                filenameonpc = gdrivetouse + gusenetdirectory + "\Drugs"
                TryToDownload(filename, filenameonpc)
                ListBox1.Items.Add("Drugs download: " + greturnfromdownload)
            End If
            If item = "Procedures" Then
                filename = strSiteName + "/Procedures"
                filenameonpc = gdrivetouse + gusenetdirectory + "\Procedures"
                TryToDownload(filename, filenameonpc)
                ListBox1.Items.Add("Procedures download: " + greturnfromdownload)
            End If
            If item = "Brain and Mind" Then
                filename = strSiteName + "/BrainMindData"
                filenameonpc = gdrivetouse + gusenetdirectory + "\BrainMindData"
                TryToDownload(filename, filenameonpc)
                ListBox1.Items.Add("Brain and Mind download: " + greturnfromdownload)
            End If
            If item = "Rules" Then
                filename = strSiteName + "/Rules"
                filenameonpc = gdrivetouse + gusenetdirectory + "/Rules"
                TryToDownload(filename, filenameonpc)
                ListBox1.Items.Add("Rules download: " + greturnfromdownload)
            End If
            If item = "Databank" Then
                filename = strSiteName + "/Databank"
                filenameonpc = gdrivetouse + gusenetdirectory + "/Databank"
                TryToDownload(filename, filenameonpc)
                ListBox1.Items.Add("Databank download: " + greturnfromdownload)
            End If
            If item = "Conversations" Then
                filename = strSiteName + "/Conversations"
                filenameonpc = gdrivetouse + gusenetdirectory + "/Conversations"
                TryToDownload(filename, filenameonpc)
                ListBox1.Items.Add("Conversations download: " + greturnfromdownload)
            End If
        Next item

        Button1.Focus()
        ' With the button disabled, the same selections cannot be downloaded a second time while
        ' this form stays open.
        Button1.Enabled = False

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged


    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Public Function GetDownloadSize(ByVal URL As String) As Long
        Dim size As Long

        ' HEAD asks for headers only, so the length arrives without the body; an unreachable host
        ' or an error status throws from GetResponse to the caller.
        Dim Request As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
        Request.Method = "HEAD"

        Using resp As System.Net.WebResponse = Request.GetResponse()
            ' ContentLength is -1 when the server sends no length header, so callers must not
            ' treat the result as a real size in that case.
            size = resp.ContentLength
        End Using

        Return size
    End Function

    Private Function TryToDownload(ByVal filename As String, ByVal filenameonpc As String) As Boolean
        ' Starts from "success" so that only a thrown exception changes the status to "Failed".
        greturnfromdownload = "success"

        Try
            ' Passes an empty user name and password, no progress dialog, a 500 millisecond
            ' timeout and overwrite enabled, so an existing local file is replaced.
            My.Computer.Network.DownloadFile(filename, filenameonpc, "", "", False, 500, True)
        Catch ex As Exception
            ' Any exception, such as a timeout, a bad URL or a missing local folder, is reported
            ' only through this status string.
            greturnfromdownload = "Failed"
            TryToDownload = True
        Finally
            TryToDownload = False

            goriginalinquiry = "success"
        End Try

    End Function


End Class
