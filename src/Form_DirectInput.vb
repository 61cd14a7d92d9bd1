''' <summary>
''' Sends a typed raw command through Form1.send_data, from either Button_Send or Enter in the
''' command box, and shows the text get_responce makes of the reply. It calls Form1.st_refresh when
''' Check_Refresh is ticked. Button_Close only hides the form, clearing DIRECT_CTRL and the menu
''' check mark, so the instance and its text survive to the next showing.
''' </summary>
Public Class Form_DirectInput

    Private Sub Button_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Send.Click
        Dim new_str As String
        Dim data As COM_RET


        new_str = ""

        new_str = Text_Direct_Command.Text
        data = Form1.send_data(new_str)
        Text_Response.Text = get_responce(data)

        If Check_Refresh.Checked Then Form1.st_refresh()

    End Sub

    Private Sub Text_Direct_Command_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_Direct_Command.KeyPress
        Dim new_str As String
        Dim str As String
        Dim data As COM_RET


        str = e.KeyChar

        new_str = ""

        ' Enter repeats the Button_Send steps, so a change to one path belongs in the other too.
        If str = ChrW(13) Then
            new_str = Text_Direct_Command.Text
            data = Form1.send_data(new_str)
            Text_Response.Text = get_responce(data)
            If Check_Refresh.Checked Then Form1.st_refresh()
        End If

    End Sub

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click

        form_par.DIRECT_CTRL = 0
        Form1.DirectInputToolStripMenuItem.Checked = False
        Visible = False

    End Sub

    Private Sub Text_Direct_Command_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Direct_Command.TextChanged

    End Sub
End Class
