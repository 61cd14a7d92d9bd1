''' <summary>
''' Version dialog whose OK button closes it; Form1 fills its version label before showing it.
''' </summary>
Public Class Ver_info

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click
        Close()
    End Sub
End Class
