''' <summary>
''' Drives Form1's controls directly to check the trial start, the channel lists, playback, the
''' trial end, the layout and the Update window. Each test takes a fresh default Form1 from
''' Dialogs.NewForm1, which also clears the Update and Extras windows, so no state carries over
''' between tests. Showing the form opens modal dialogs, so Show is wrapped in a Dialogs instance
''' that answers them and records their messages in order; tests that never show the form need no
''' answerer.
''' </summary>
Public Class PlayerTests
    <Fact>
    Public Sub StartWithoutSerialRunsTheTrial()
        Dim main = Dialogs.NewForm1()
        Using dialogs As New Dialogs
            main.Show()
            Assert.StartsWith("This is a trial version of WELREZA TV Player", dialogs.Seen(0))
            ' Dialogs answers the serial prompt with an empty entry, so the second message is the
            ' rejection of that entry.
            Assert.StartsWith("Sorry you have entered an invalid serial number.", dialogs.Seen(1))
        End Using
        Assert.True(main.trial)
        Assert.False(main.ToolStripButton3.Enabled)
        Assert.False(main.ToolStripButton6.Enabled)
        Assert.False(main.ToolStripButton7.Enabled)
        Assert.True(main.Timer2.Enabled)
        ' 900000 ms is 900 s, the 15 minutes named in the trial-end message checked further down.
        Assert.Equal(900000, main.Timer2.Interval)
        Assert.Equal({"News", "Music"}, main.TreeView1.Nodes.Cast(Of System.Windows.Forms.TreeNode).Select(Function(n) n.Text))
        Assert.Equal("WELREZA TV Player - Tv Channels", main.Text)
        Assert.Equal("http://wolfftv.tvservice.example", main.LinkLabel1.Links(0).LinkData)
    End Sub

    <Fact>
    Public Sub EachListButtonFillsTheTreeFromItsFile()
        Dim main = Dialogs.NewForm1()
        ' The form is never shown here, so no dialogs open and each button press only refills the
        ' tree.
        main.ToolStripButton1.PerformClick()
        Assert.Equal("WELREZA TV Player - Tv Channels", main.Text)
        Assert.Equal("Business News", main.TreeView1.Nodes(0).Nodes(1).Text)
        ' A station node's Tag holds its stream address; Nodes(0).Nodes(1) is the second station
        ' of the first category.
        Assert.Equal("http://stream.tvservice.example/tv/businessnews", main.TreeView1.Nodes(0).Nodes(1).Tag)
        main.ToolStripButton2.PerformClick()
        Assert.Equal("WELREZA TV Player - Radio Channels", main.Text)
        Assert.Equal({"Talk", "Jazz"}, main.TreeView1.Nodes.Cast(Of System.Windows.Forms.TreeNode).Select(Function(n) n.Text))
        Assert.Equal("http://stream.tvservice.example/radio/smoothjazz", main.TreeView1.Nodes(1).Nodes(1).Tag)
        main.ToolStripButton3.PerformClick()
        Assert.Equal("WELREZA TV Player - Movies And Trailers", main.Text)
        Assert.Equal("Silent Classics", main.TreeView1.Nodes(1).Nodes(0).Text)
        Assert.Equal("http://stream.tvservice.example/video/silentclassics", main.TreeView1.Nodes(1).Nodes(0).Tag)
    End Sub

    <Fact>
    Public Sub ChoosingAStationPlaysItAndACategoryChangesNothing()
        Dim main = Dialogs.NewForm1()
        Using New Dialogs
            main.Show()
        End Using
        ' Selecting a station passes its Tag to both the player URL and the form's own Tag.
        main.TreeView1.SelectedNode = main.TreeView1.Nodes(1).Nodes(0)
        Assert.Equal("http://stream.tvservice.example/tv/musichits", main.AxWindowsMediaPlayer1.URL)
        Assert.Equal("http://stream.tvservice.example/tv/musichits", main.Tag)
        main.TreeView1.SelectedNode = main.TreeView1.Nodes(0)
        Assert.Equal("http://stream.tvservice.example/tv/musichits", main.AxWindowsMediaPlayer1.URL)
    End Sub

    <Fact>
    Public Sub AListThatCannotBeReadShowsAnErrorAndTheNextListStillFills()
        Dim main = Dialogs.NewForm1()
        Dim broken = IO.Path.GetTempFileName()
        ' The count line promises 2 stations but only one follows, so reading runs out part way.
        IO.File.WriteAllText(broken, "[TV CHANNELS]" & vbLf & "News" & vbLf & "2" & vbLf & "World News" & vbLf)
        Using dialogs As New Dialogs
            FillTree(broken)
            main.ToolStripButton2.PerformClick()
            ' Single proves the broken list raised exactly one dialog and the radio list after it
            ' raised none.
            Assert.StartsWith("Error: ", Assert.Single(dialogs.Seen))
        End Using
        IO.File.Delete(broken)
        Assert.Equal("WELREZA TV Player - Radio Channels", main.Text)
    End Sub

    <Fact>
    Public Sub ExtrasOpensTheExtrasWindow()
        Dim main = Dialogs.NewForm1()
        main.trial = False
        main.ToolStripButton7.PerformClick()
        Assert.True(Forms.ExtrasForm.Visible)
        Assert.Equal("Extras", Forms.ExtrasForm.Text)
    End Sub

    <Fact>
    Public Sub TrialEndStopsAndClosesTheProgram()
        Dim main = Dialogs.NewForm1()
        Using dialogs As New Dialogs
            main.Show()
            Dim enabled As New List(Of Boolean)
            AddHandler main.EnabledChanged, Sub() enabled.Add(main.Enabled)
            ' A URL is set first so the last assertion can show that the trial end clears it.
            main.AxWindowsMediaPlayer1.URL = "http://stream.tvservice.example/tv/worldnews"
            ' The timer is stopped before the interval changes and restarted after, so the 1 ms
            ' interval counts from now and the tick comes on an early pass of WaitFor's message
            ' loop.
            main.Timer2.Stop()
            main.Timer2.Interval = 1
            main.Timer2.Start()
            Dialogs.WaitFor(Function() main.IsDisposed)
            Assert.StartsWith("Your 15 mins trial has ended", dialogs.Seen.Last())
            Assert.Equal({False, True}, enabled) 'disabled under the message, enabled only to close
        End Using
        Assert.Equal("", main.AxWindowsMediaPlayer1.URL)
    End Sub

    <Fact>
    Public Sub ResizeKeepsTreeAndPlayerInPlace()
        Dim main = Dialogs.NewForm1()
        Using New Dialogs
            main.Show()
        End Using
        main.Size = New Drawing.Size(main.Width + 100, main.Height + 100)
        ' The tree ends 68 px above the bottom panel, the player matches its height, and the
        ' player is the form width minus the tree minus 36; a 900 px form with a 200 px tree gives
        ' a 664 px player.
        Assert.Equal(main.FlowLayoutPanel2.Top - 68, main.TreeView1.Height)
        Assert.Equal(main.TreeView1.Height, main.AxWindowsMediaPlayer1.Height)
        Assert.Equal(main.Width - main.TreeView1.Width - 36, main.AxWindowsMediaPlayer1.Width)
    End Sub

    <Fact>
    Public Sub UpdateInTrialOffersTheUpgrade()
        Dim main = Dialogs.NewForm1()
        main.ToolStripButton5.PerformClick()
        Dim update = Forms.UpdateForm
        ' The window checks on its own, so messages are pumped until the trial layout shows:
        ' upgrade button visible, version label hidden.
        Dialogs.WaitFor(Function() update.Button1.Visible AndAlso Not update.Label2.Visible)
        Assert.Equal("WELREZA TV Player - Update - Trial", update.Text)
        Assert.Equal("To Upgrade to the Full Version click the button below", update.Label1.Text)
        Assert.False(update.Label3.Visible)
    End Sub
End Class
