Public Class Dialog_ComErr

    ''' <summary>
    ''' Each showing starts with retry_req False, so only RETRY/OK makes err_dialog1 go back to
    ''' Comset; any other way of closing ends the program there.
    ''' </summary>
    Private Sub Dialog_ComErr_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Visible Then retry_req = False
    End Sub

    Private Sub Button_Retry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Retry.Click
        retry_req = True
        Close()
    End Sub
End Class
