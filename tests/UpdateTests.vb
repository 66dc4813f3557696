' Update in the full version (trial set off by each test itself) against the site stand-in,
' which the program reaches through http_proxy.
Public Class UpdateTests
    Implements IDisposable
    ''' <summary>
    ''' folder holds the program's installed lists and version file; site is the update folder the
    ''' local server serves, holding the newer lists.
    ''' </summary>
    Private Shared ReadOnly folder As String = Application.Info.DirectoryPath
    Private Shared ReadOnly site As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site", "update")
    Private ReadOnly installed As New Dictionary(Of String, String)

    Shared Sub New()
        ' Port 0 lets the system pick a free port, read back from LocalEndpoint once the listener
        ' has started; the background thread lets the test process end while the server loops
        ' forever.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        Call New Threading.Thread(Sub() SiteStandIn.Server.Serve(listener)) With {.IsBackground = True}.Start()
    End Sub

    Public Sub New()
        ' xUnit builds a new instance for each test, so each test saves the installed files here
        ' and Dispose writes them back, undoing any list a test replaced.
        For Each file In {"TV.ini", "Rad.ini", "Vid.ini", "update/version.txt"}
            installed(file) = IO.File.ReadAllText(IO.Path.Combine(folder, file))
        Next
    End Sub

    ' Shows the Update window with the given version installed, and returns it once it has checked.
    Private Function Check(ByVal version As String) As UpdateForm
        IO.File.WriteAllText(IO.Path.Combine(folder, "update/version.txt"), version)
        Dim main = Dialogs.NewForm1()
        main.trial = False
        main.ToolStripButton5.PerformClick()
        Dim update = Forms.UpdateForm
        ' The update runs on its own, so the message loop is pumped until the status line ends
        ' with Complete.
        Dialogs.WaitFor(Function() update.Label1.Text.EndsWith("Complete."))
        Return update
    End Function

    <Fact>
    Public Sub ANewerVersionOnTheSiteReplacesTheLists()
        ' Installed 1.0 is older than the 1.1 the site offers, so all three lists are downloaded.
        Dim update = Check("1.0")
        For Each list In {"TV.ini", "Rad.ini", "Vid.ini"}
            Assert.Equal(IO.File.ReadAllText(IO.Path.Combine(site, list)), IO.File.ReadAllText(IO.Path.Combine(folder, list)))
        Next
        Assert.Equal("Current Version: v1.0", update.Label2.Text)
        Assert.Equal("Available Version: v1.1", update.Label3.Text)
        Assert.EndsWith("Done.", update.Label4.Text)
    End Sub

    <Fact>
    Public Sub TheSameVersionKeepsTheLists()
        Dim update = Check("1.1")
        For Each list In {"TV.ini", "Rad.ini", "Vid.ini"}
            Assert.Equal(installed(list), IO.File.ReadAllText(IO.Path.Combine(folder, list)))
        Next
        Assert.True(update.Label4.Visible)
        Assert.Equal("You Already Have The Latest Version.", update.Label4.Text)
    End Sub

    <Fact>
    Public Sub AFailedListDownloadKeepsTheOldListsAndVersion()
        Dim missing = IO.Path.Combine(site, "Rad.ini")
        ' Renaming the file makes the server answer 404 for Rad.ini; Finally puts it back even if
        ' Check times out.
        IO.File.Move(missing, missing & ".away")
        Try
            Check("1.0")
        Finally
            IO.File.Move(missing & ".away", missing)
        End Try
        For Each list In {"TV.ini", "Rad.ini", "Vid.ini"}
            Assert.Equal(installed(list), IO.File.ReadAllText(IO.Path.Combine(folder, list)))
        Next
        Assert.Equal("1.0", IO.File.ReadAllText(IO.Path.Combine(folder, "update/version.txt")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each file In installed
            IO.File.WriteAllText(IO.Path.Combine(folder, file.Key), file.Value)
        Next
    End Sub
End Class
