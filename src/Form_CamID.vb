''' <summary>
''' Lets the user edit the camera ID and write it to the device. Typing marks the text as changed
''' with " *". Button_Write sends "WID" plus the text through Form1.send_data and stores it in
''' all_par.PAR_ID only on success; otherwise it restores the old text. Form1.disp_id is then called
''' with the stored ID either way.
''' </summary>
Public Class Form_CamID

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click

        Close()

    End Sub

    Private Sub Text_IDinfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_IDinfo.KeyPress
        Dim str As String

        str = e.KeyChar

        ' Enter (character 13) does not mark the text as changed.
        If str <> ChrW(13) Then Label_change.Text = " *"

    End Sub

    Private Sub Button_Write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Write.Click
        Dim old_str As String
        Dim new_str As String
        Dim data As COM_RET

        old_str = all_par.PAR_ID
        new_str = Text_IDinfo.Text
        data = Form1.send_data("WID" & new_str)

        ' Success needs both a true Result and an Error_code of 0. A true Result with code 1 is
        ' reported as an ID error, and anything else as no camera.
        If data.com_err.Result And data.com_err.Error_code = 0 Then
            Text_IDinfo.Text = new_str
            Label_change.Text = " "
            all_par.PAR_ID = new_str
        ElseIf data.com_err.Result And data.com_err.Error_code = 1 Then
            MessageBox.Show("ID data error !        ", "FCTool", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Text_IDinfo.Text = old_str
        Else
            MessageBox.Show("No camera found !        ", "FCTool", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Text_IDinfo.Text = old_str
        End If

        Form1.disp_id(all_par.PAR_ID)

    End Sub
End Class
