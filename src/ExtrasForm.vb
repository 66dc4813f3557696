''' <summary>
''' Shows the extras page under Form1's site address in its web browser.
''' </summary>
Public Class ExtrasForm
    Dim rebrandsite = Form1.rebrandsite

    Private Sub ExtrasForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate(rebrandsite + "/extras.php")
    End Sub
End Class
