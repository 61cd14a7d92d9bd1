Public Class Comset

    ''' <summary>
    ''' The dialog opens on COM1 at 9600 until Form1 picks the port and speed from FCtool.ini.
    ''' </summary>
    Private Sub Comset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Combo_Port.SelectedIndex < 0 Then Combo_Port.SelectedIndex = 0
        If Combo_BPS.SelectedIndex < 0 Then Combo_BPS.SelectedIndex = 0
    End Sub

    Private Sub Command_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command_ok.Click
        Close()
    End Sub

    Private Sub Command_quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command_quit.Click
        Form1.Dispose()
        End
    End Sub
End Class
