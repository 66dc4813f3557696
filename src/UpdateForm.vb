''' <summary>
''' Checks for and downloads new channel lists when the form is first shown, unless Form1 is in
''' trial mode; in that case it shows only an upgrade prompt and a button that opens the upgrade
''' page. The update check reads and deletes the local update/version.txt and then downloads the
''' server's copy to the same path. If the two texts differ, the three .ini lists are moved into the
''' update folder and fresh copies are downloaded. If a download fails, the old lists and the old
''' version text are put back.
''' </summary>
Public Class UpdateForm
    Dim appname = Form1.appname
    Dim rebrandsite = Form1.rebrandsite
    Dim rebranddomain = Form1.rebranddomain


    Private Sub UpdateForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim preClient As String
        Dim postClient As String
        If Form1.trial = True Then
            Label2.Visible = False
            Label3.Visible = False
            Label4.Visible = False
            Label1.Text = "To Upgrade to the Full Version click the button below"
            Label1.TextAlign = ContentAlignment.MiddleCenter
        Else
            Button1.Visible = False

            ' "0" is used when no local version file exists, so on a first run any server version
            ' other than "0" counts as an update.
            preClient = "0"
            postClient = "0"

            Dim apppath As String = My.Application.Info.DirectoryPath

            Label4.Visible = False
            Refresh()
            ' Deleting the file after reading it frees the path for the download, so from here the
            ' old number exists only in preClient.
            If My.Computer.FileSystem.FileExists(apppath + "/update/version.txt") Then
                preClient = My.Computer.FileSystem.ReadAllText(apppath + "/update/version.txt")
                My.Computer.FileSystem.DeleteFile(apppath + "/update/version.txt")
            End If

            Label2.Text = Label2.Text + preClient
            Refresh()

            Try
                My.Computer.Network.DownloadFile("http://www." + rebranddomain + "/update/version.txt", apppath + "/update/version.txt") 'get the latest version
            Catch ex As Exception
                ' Writing the old number back makes postClient equal preClient below, so a failed
                ' version download never replaces the lists.
                Text = ex.Message
                Label4.Text = ex.Message
                My.Computer.FileSystem.WriteAllText(apppath + "/update/version.txt", preClient, False)
            End Try
            If My.Computer.FileSystem.FileExists(apppath + "/update/version.txt") Then
                postClient = My.Computer.FileSystem.ReadAllText(apppath + "/update/version.txt") 'get the latest version number
            Else
                postClient = preClient
            End If

            Label3.Text = Label3.Text + postClient
            Label1.Text = "Checking For Channel List Updates...Complete."
            Refresh()

            ' This is a plain text comparison, so any difference triggers the download, including
            ' an older number or a change in whitespace; for example "3" against "4" downloads.
            If preClient <> postClient Then 'upgrade available

                Label4.Left = Label1.Left + 10
                Label4.Text = "Update Is Available...Downloading."
                Label4.Visible = True

                If My.Computer.FileSystem.FileExists(apppath + "/TV.ini") Then
                    ' Passing True overwrites any list left in the update folder by an earlier
                    ' run.
                    My.Computer.FileSystem.MoveFile(apppath + "/TV.ini", apppath + "/update/TV.ini", True) 'keep the old list until the new ones are in
                End If
                If My.Computer.FileSystem.FileExists(apppath + "/Rad.ini") Then
                    My.Computer.FileSystem.MoveFile(apppath + "/Rad.ini", apppath + "/update/Rad.ini", True)
                End If
                If My.Computer.FileSystem.FileExists(apppath + "/Vid.ini") Then
                    My.Computer.FileSystem.MoveFile(apppath + "/Vid.ini", apppath + "/update/Vid.ini", True)
                End If

                Refresh()

                Try
                    Label4.Text = Label4.Text + "."
                    Refresh()
                    My.Computer.Network.DownloadFile("http://www." + rebranddomain + "/update/TV.ini", apppath + "/TV.ini") 'Download TV List
                    Label4.Text = Label4.Text + "."
                    Refresh()
                    My.Computer.Network.DownloadFile("http://www." + rebranddomain + "/update/Rad.ini", apppath + "/Rad.ini") 'Download Radio List
                    Label4.Text = Label4.Text + "."
                    My.Computer.Network.DownloadFile("http://www." + rebranddomain + "/update/Vid.ini", apppath + "/Vid.ini") 'Download Video List
                    Label4.Text = Label4.Text + "Done."
                    Refresh()
                Catch ex As Exception
                    Text = ex.Message
                    For Each list In {"/TV.ini", "/Rad.ini", "/Vid.ini"} 'put the old lists and version back, so the next check tries again
                        If My.Computer.FileSystem.FileExists(apppath + "/update" + list) Then My.Computer.FileSystem.MoveFile(apppath + "/update" + list, apppath + list, True)
                    Next
                    ' With append False this replaces the server version text downloaded earlier
                    ' in this run.
                    My.Computer.FileSystem.WriteAllText(apppath + "/update/version.txt", preClient, False)
                End Try
            Else
                ' Label4 keeps either its designer text or the error message set at the first
                ' catch.
                Label4.Visible = True 'no upgrade available
            End If
            Refresh()

        End If
    End Sub

    Private Sub UpdateForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Process.Start(rebrandsite + "/tvpc_upd.php")
    End Sub
End Class
