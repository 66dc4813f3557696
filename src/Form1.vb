''' <summary>
''' A media player window that fills TreeView1 from ini files and plays the selected node's Tag URL
''' in the embedded player. On load it compares a registry value with a fixed serial. A match,
''' stored or typed at the prompt, clears the shared trial flag. Otherwise a 15-minute timer is
''' started and three toolbar buttons are disabled. The trial flag also decides the update window's
''' title, and the Tag of the last selected node travels through Me.Tag to UpdateForm.
''' </summary>
Public Class Form1
    Public trial As Boolean = True
    Private curver As String = ""
    Public appname = "WELREZA TV Player"
    Public username = "wolfftv"
    Public rebranddomain = "tvservice.example"
    ''' <summary>
    ''' Field initializers run in declaration order, so username and rebranddomain must stay
    ''' declared above this line.
    ''' </summary>
    Public rebrandsite = "http://" + username + "." + rebranddomain
    Private n As Integer

#Region "Form_Load"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sn As String = "YOUR-SERIAL-NUMBER"
        Dim snin As String = ""
        Dim msgar As String = ""
        Try
            ' A missing key returns the "" default, so a first run never matches sn and stays in
            ' trial mode.
            snin = GetSetting("TVONPC", "Settings", "sn1", "") 'gets the serial number

            If snin = sn Then
                trial = False  'snin has been used or if it is right trial mode false
            End If

            TreeView1.Nodes.Clear() 'empty tree of items
            ' This runs ToolStripButton1_Click, so TV.ini is loaded only if it exists; otherwise
            ' the tree stays empty.
            ToolStripButton1.PerformClick() 'fill tree with tv channels to start with

            If trial Then 'its in trial mode
                ' Cancel returns "", which falls into the invalid-serial branch below.
                msgar = InputBox("This is a trial version of " + appname + Chr(13) + "It will work for 15 mins" + Chr(13) + Chr(13) + "You can activate the full version by entering a valid serial number in the " + "box below.", appname, "")

                If msgar = sn Then 'asked sn was serial number enabled full version
                    SaveSetting("TVONPC", "Settings", "sn1", msgar) 'saves registry setting
                    trial = False 'turns off trial mode
                Else
                    MsgBox("Sorry you have entered an invalid serial number." + Chr(13) + Chr(13) + "It is possible however that when you copied the serial" + Chr(13) + "number you copied a space or something before or after the" + Chr(13) + "password this would definatley make it fail to register.", MsgBoxStyle.OkOnly, appname)

                    ' 900000 ms is 900 s, which is the 15 minutes named in the messages. The timer
                    ' only starts here, after a failed entry.
                    Timer2.Interval = 900000
                    Timer2.Enabled = True
                    Timer2.Start()

                    'disable movies, sports and extras
                    ToolStripButton3.Enabled = False 'movies
                    ToolStripButton6.Enabled = False 'live sports
                    ToolStripButton7.Enabled = False 'extras

                End If
            End If

            WebBrowser1.Navigate(rebrandsite + "/tvpc_url.php")
            WebBrowser2.Navigate(rebrandsite + "/banners.php")

        Catch ex As Exception
            MsgBox("Error: " & ex.Message & Chr(13))
        End Try
        ' This sits outside the Try, so the label and the centering still run after an error
        ' above.
        LinkLabel1.Text = appname + "'s Website"
        LinkLabel1.Links.Add(0, LinkLabel1.Text.Length, rebrandsite)
        ' Centers the panel horizontally, for example client width 800 and panel width 300 give
        ' Left 250.
        FlowLayoutPanel1.Left = (Me.ClientSize.Width / 2) - (Me.FlowLayoutPanel1.Width / 2)
    End Sub
#End Region

#Region "Form_Resize"
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The tree and player end 68 px above the bottom panel. The player takes the width left
        ' beside the tree, for example 1000 - 250 - 36 = 714.
        TreeView1.Height = FlowLayoutPanel2.Top - 68
        AxWindowsMediaPlayer1.Width = Me.Width - TreeView1.Width - 36
        AxWindowsMediaPlayer1.Height = FlowLayoutPanel2.Top - 68
    End Sub
#End Region

#Region "ToolStripButton1_Click"
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The relative name resolves against the current working directory, not necessarily the
        ' executable's folder.
        If My.Computer.FileSystem.FileExists("TV.ini") Then
            Call FillTree("TV.ini")
        End If
    End Sub
#End Region

#Region "ToolStripButton2_Click"
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If My.Computer.FileSystem.FileExists("Rad.ini") Then
            Call FillTree("Rad.ini")
        End If

    End Sub
#End Region

#Region "ToolStripButton3_Click"
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If My.Computer.FileSystem.FileExists("Vid.ini") Then
            Call FillTree("Vid.ini")
        End If

    End Sub
#End Region

#Region "ToolStripButton5_Click"
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Me.Tag holds the URL of the last selected node, set in TreeView1_AfterSelect, and is
        ' Nothing before any selection.
        UpdateForm.Tag = Tag
        If trial Then
            UpdateForm.Text = appname + " - Update - Trial"
        Else
            UpdateForm.Text = appname + " - Update"
        End If

        UpdateForm.Show()


    End Sub
#End Region

#Region "ToolStripButton6_Click"
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Process.Start(rebrandsite + "/live_sports.php")
    End Sub
#End Region

#Region "Timer2_Tick"
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        ' The form is disabled and playback is cleared by emptying the URL before the blocking
        ' message appears.
        Me.Enabled = False
        AxWindowsMediaPlayer1.URL = ""
        MsgBox("Your 15 mins trial has ended, You can re-run the program for another 15 mins or" + Chr(13) + "Activate the program by re-running the program and entering a validserial number when prompted.")
        ' Mono's WinForms ignores Close on a disabled form.
        Me.Enabled = True
        Me.Close()
    End Sub
#End Region

#Region "ToolStripButton7_Click"
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' A visible instance is closed first, so Show opens a fresh one rather than leaving the
        ' old window as it was.
        If ExtrasForm.Visible = True Then
            ExtrasForm.Close()
        End If

        ExtrasForm.Text = "Extras"
        ExtrasForm.Show()
    End Sub
#End Region

#Region "TreeView1_AfterSelect"
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' A node without a Tag gives Nothing, which VB compares as equal to "". Such nodes skip
        ' playback, but Me.Tag is still overwritten.
        Dim url As String = TreeView1.SelectedNode.Tag
        Me.Tag = url
        If url <> "" Then
            AxWindowsMediaPlayer1.Visible = True
            AxWindowsMediaPlayer1.URL = url 'playback is done thought player
        End If

    End Sub
#End Region

#Region "LinkLabel1_LinkClicked"
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' LinkData is rebrandsite, which was attached to the whole label text during load.
        Process.Start(e.Link.LinkData)

    End Sub
#End Region

#Region "Form1_Shown"
    Private Sub Form1_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' When the bottom panel is hidden, it moves up to the top panel's position and the form
        ' shrinks by 80 px. That height also becomes the minimum size, and the resulting Resize
        ' recomputes the heights from the panel's new Top.
        If FlowLayoutPanel2.Visible = False Then
            FlowLayoutPanel2.Top = FlowLayoutPanel1.Top
            Dim myMinSize As New System.Drawing.Size
            myMinSize.Width = Me.Width
            myMinSize.Height = Me.Height - 80

            Me.MinimumSize = myMinSize
            Me.Height = myMinSize.Height
        End If


    End Sub
#End Region

End Class
