''' <summary>
''' Rebuilds Form1's tree from a channel list file and puts the file's header into the window title.
''' After a bracketed header line, the file repeats blocks made of a category name, a station count
''' and then a station name and a stream location for each station. Each station's stream location
''' is kept in its node's Tag. catindex tracks the category node just added, so each station is
''' attached to that node.
''' </summary>
Public Module Functions
    Dim appname = Form1.appname
    Public Function FillTree(ByVal file As String)
        Dim cnt As Integer
        Dim header As String = ""

        Dim stream As String

        Form1.TreeView1.Nodes.Clear()
        Dim cat, station, stationcount As String
        Dim catindex As Integer
        Try
            FileOpen(1, file, OpenMode.Input)
            catindex = 0
            header = LineInput(1)
            ' The first and last characters are dropped: "[tv channels]" becomes "tv channels",
            ' then "Tv Channels".
            header = header.Substring(1, header.Length - 2)
            header = StrConv(header, vbProperCase)
            Do Until EOF(1) = True
                cat = LineInput(1) 'category name
                stationcount = LineInput(1) 'number of stations
                Form1.TreeView1.Nodes.Add(cat) 'add category node
                ' Val gives 0 for non-numeric text, so that category gets no stations.
                For cnt = 1 To Val(stationcount)
                    station = LineInput(1) 'station name
                    stream = LineInput(1) 'stream location
                    Form1.TreeView1.Nodes(catindex).Nodes.Add(station).Tag = stream
                Next
                catindex = catindex + 1
            Loop
        Catch ex As Exception
            MsgBox("Error: " & ex.Message & vbCr)
        End Try
        FileClose(1)

        Form1.Text = appname + " - " + header
        Return True
    End Function
End Module
