<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Answers each dialog (InputBox, MsgBox) that the program opens while it is in use, an InputBox
' with OK on an empty entry and a MsgBox by closing it, and keeps the dialogs' messages.
Friend Class Dialogs
    Implements IDisposable
    Public ReadOnly Seen As New List(Of String)
    Private WithEvents answerer As New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        Dim dialog = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).FirstOrDefault(Function(f) f.Modal)
        If dialog Is Nothing Then Return
        ' Mono's MsgBox keeps its message in this field; an InputBox shows its prompt as a label.
        Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If message Is Nothing Then
            Seen.Add(dialog.Controls.OfType(Of System.Windows.Forms.Label).First().Text)
            dialog.AcceptButton.PerformClick()
        Else
            Seen.Add(message.GetValue(dialog))
            dialog.Close()
        End If
    End Sub

    ' Runs the message loop until done holds, as the program's own loop would.
    Public Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do Until done() OrElse DateTime.Now > deadline
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(done(), "timed out")
    End Sub

    ' A new default instance of Form1 for this thread, with no Update or Extras window open.
    Public Shared Function NewForm1() As Form1
        Forms.UpdateForm = Nothing
        Forms.ExtrasForm = Nothing
        Forms.Form1 = Nothing
        Return Forms.Form1
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Dispose()
    End Sub
End Class
