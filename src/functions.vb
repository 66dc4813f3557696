Public Module Functions
    Dim appname = Form1.appname
    Public Function FillTree(ByVal file As String)
        Dim cnt As Integer
        Dim thl As Boolean = False
        Dim header As String = ""

        Dim a2 As String

        Form1.TreeView1.Nodes.Clear()
        Dim cat, rad2, rad As String
        Dim cntr As Integer
        Try
            FileOpen(1, file, OpenMode.Input)
            cntr = 0
            header = LineInput(1)
            header = header.Substring(1, header.Length - 2)
            header = StrConv(header, vbProperCase)
            Do Until EOF(1) = True
                cat = LineInput(1) 'category name
                rad = LineInput(1) 'number of stations
                Form1.TreeView1.Nodes.Add(cat) 'add category node
                For cnt = 1 To Val(rad)
                    rad2 = LineInput(1) 'station name
                    a2 = LineInput(1) 'stream location
                    Form1.TreeView1.Nodes(cntr).Nodes.Add(rad2).Tag = a2
                Next
                cntr = cntr + 1
            Loop
        Catch ex As Exception
            MsgBox("Error: " & ex.Message & vbCr)
        End Try
        FileClose(1)

        Form1.Text = appname + " - " + header
        thl = True
        Return thl
    End Function
End Module
