' Steps two-digit hex settings up or down by one, sends them to the device, and handles the main
' form's menu items and error dialog. Each step handler reads its text box as hex and clamps the
' result at 00 or FF. It writes the padded value back to the box, then builds a command string and
' passes it to command_wg. It waits with send_delay and hands the reply from command_rg or
' command_ra to disp_rg or disp_ra. The menu handlers set up shared forms such as Comset,
' Form_CamID and Form_MFset before showing them modally. err_dialog1 either ends the program or
' returns for a retry, depending on retry_req.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lowers the offset by one, reading the box as hex: "10" is 16, minus one is 15, Hex gives
    ''' "F", the padding makes "0F", and the command sent is "G....0F". At "00" the box is left as
    ''' it is and "00" is sent again.
    ''' </summary>
    Private Sub Button_OFS_DN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OFS_DN.Click
        Dim str2 As String
        Dim str_offset As String
        Dim offs As Short

        str_offset = ""

        ' A box holding "-" stops the click before any command is built or sent.
        If Text_OFS.Text = "-" Then Exit Sub

        If Val("&h" & Text_OFS.Text) = 0 Then
            offs = 0
            str_offset = "00"
        Else
            offs = Val("&h" & Text_OFS.Text) - 1
            str_offset = Hex(offs)

            ' Hex gives no leading zero, so values below 16 are padded to keep exactly two digits
            ' in the box and the command.
            If Len(str_offset) = 1 Then str_offset = "0" & str_offset
            Text_OFS.Text = str_offset

        End If

        str2 = "G...." & str_offset
        command_wg(str2)
        ' The box is updated before sending, but disp_rg receives what command_rg returns, and
        ' that read only happens after send_delay.
        send_delay()
        disp_rg(command_rg())

    End Sub

    ''' <summary>
    ''' Raises the value by one. Only the exact text "FF" counts as the ceiling; there the box is
    ''' left alone and "FF" is resent. Example: "3A" is 58, plus one is 59, Hex gives "3B", and the
    ''' command is "G.3B...".
    ''' </summary>
    Private Sub Button_AGC_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AGC_UP.Click
        Dim str2 As String
        Dim str_agc As String
        Dim agc As Short

        str_agc = ""

        If Text_AGC.Text = "-" Then Exit Sub

        If Text_AGC.Text = "FF" Then
            agc = 255
            str_agc = "FF"
        Else
            agc = Val("&h" & Text_AGC.Text) + 1
            str_agc = Hex(agc)
            If Len(str_agc) = 1 Then str_agc = "0" & str_agc
            Text_AGC.Text = str_agc
        End If

        str2 = "G." & str_agc & "..."
        command_wg(str2)
        send_delay()
        disp_rg(command_rg())
    End Sub

    ''' <summary>
    ''' Mirrors the up handler with a floor at zero: "01" goes to 0, Hex gives "0", padding gives
    ''' "00", and the command is "G.00...".
    ''' </summary>
    Private Sub Button_AGC_DN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AGC_DN.Click
        Dim str2 As String
        Dim str_agc As String
        Dim agc As Short

        str_agc = ""

        If Text_AGC.Text = "-" Then Exit Sub

        If Val("&h" & Text_AGC.Text) = 0 Then
            agc = 0
            str_agc = "00"
        Else
            agc = Val("&h" & Text_AGC.Text) - 1
            str_agc = Hex(agc)
            If Len(str_agc) = 1 Then str_agc = "0" & str_agc
            Text_AGC.Text = str_agc
        End If

        str2 = "G." & str_agc & "..."
        command_wg(str2)
        send_delay()
        disp_rg(command_rg())
    End Sub

    ''' <summary>
    ''' Uses the same step logic as the AGC buttons, but the command starts with "A" and the reply
    ''' comes from command_ra and goes to disp_ra. For example, "7F" becomes "80" and "A80.." is
    ''' sent.
    ''' </summary>
    Private Sub Button_SUP_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SUP_UP.Click
        Dim str2 As String
        Dim str_sup As String
        Dim sup As Short

        str_sup = ""

        If Text_SUP.Text = "-" Then Exit Sub

        If Text_SUP.Text = "FF" Then
            sup = 255
            str_sup = "FF"
        Else
            sup = Val("&h" & Text_SUP.Text) + 1
            str_sup = Hex(sup)
            If Len(str_sup) = 1 Then str_sup = "0" & str_sup
            Text_SUP.Text = str_sup
        End If

        str2 = "A" & str_sup & ".."
        command_wg(str2)
        send_delay()
        disp_ra(command_ra())
    End Sub

    ''' <summary>
    ''' This value follows "G.." in the command, so stepping "0A" up writes "0B" to the box and
    ''' sends "G..0B..".
    ''' </summary>
    Private Sub Button_VRT_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_VRT_UP.Click
        Dim str2 As String
        Dim str_vrt As String
        Dim vrt As Short

        str_vrt = ""

        If Text_VRT.Text = "-" Then Exit Sub

        If Text_VRT.Text = "FF" Then
            vrt = 255
            str_vrt = "FF"
        Else
            vrt = Val("&h" & Text_VRT.Text) + 1
            str_vrt = Hex(vrt)
            If Len(str_vrt) = 1 Then str_vrt = "0" & str_vrt
            Text_VRT.Text = str_vrt
        End If

        str2 = "G.." & str_vrt & ".."
        command_wg(str2)
        send_delay()
        disp_rg(command_rg())
    End Sub

    ''' <summary>
    ''' Down counterpart of Button_VRT_UP_Click: "0B" steps to "0A" and sends "G..0A..", while "00"
    ''' stays and resends "G..00..".
    ''' </summary>
    Private Sub Button_VRT_DN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_VRT_DN.Click
        Dim str2 As String
        Dim str_vrt As String
        Dim vrt As Short

        str_vrt = ""

        If Text_VRT.Text = "-" Then Exit Sub

        If Val("&h" & Text_VRT.Text) = 0 Then
            vrt = 0
            str_vrt = "00"
        Else
            vrt = Val("&h" & Text_VRT.Text) - 1
            str_vrt = Hex(vrt)
            If Len(str_vrt) = 1 Then str_vrt = "0" & str_vrt
            Text_VRT.Text = str_vrt
        End If

        str2 = "G.." & str_vrt & ".."
        command_wg(str2)
        send_delay()
        disp_rg(command_rg())
    End Sub

    ''' <summary>
    ''' The value sits after "G..." and before a final ".". Stepping "FE" gives "FF" and sends
    ''' "G...FF."; a further click finds "FF" and resends it unchanged.
    ''' </summary>
    Private Sub Button_VRB_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_VRB_UP.Click
        Dim str2 As String
        Dim str_vrb As String
        Dim vrb As Short

        str_vrb = ""

        If Text_VRB.Text = "-" Then Exit Sub

        If Text_VRB.Text = "FF" Then
            vrb = 255
            str_vrb = "FF"
        Else
            vrb = Val("&h" & Text_VRB.Text) + 1
            str_vrb = Hex(vrb)
            If Len(str_vrb) = 1 Then str_vrb = "0" & str_vrb
            Text_VRB.Text = str_vrb
        End If

        str2 = "G..." & str_vrb & "."
        command_wg(str2)
        send_delay()
        disp_rg(command_rg())
    End Sub

    ''' <summary>
    ''' Down counterpart of Button_VRB_UP_Click: "10" becomes "0F" and sends "G...0F.".
    ''' </summary>
    Private Sub Button_VRB_DN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_VRB_DN.Click
        Dim str2 As String
        Dim str_vrb As String
        Dim vrb As Short

        str_vrb = ""

        If Text_VRB.Text = "-" Then Exit Sub

        If Val("&h" & Text_VRB.Text) = 0 Then
            vrb = 0
            str_vrb = "00"
        Else
            vrb = Val("&h" & Text_VRB.Text) - 1
            str_vrb = Hex(vrb)
            If Len(str_vrb) = 1 Then str_vrb = "0" & str_vrb
            Text_VRB.Text = str_vrb
        End If

        str2 = "G..." & str_vrb & "."
        command_wg(str2)
        send_delay()
        disp_rg(command_rg())
    End Sub

    ''' <summary>
    ''' Down counterpart of Button_SUP_UP_Click, using the same "A" command and the command_ra
    ''' read-back; at "00" the box stays and "A00.." is sent.
    ''' </summary>
    Private Sub Button_SUP_DN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SUP_DN.Click
        Dim str2 As String
        Dim str_sup As String
        Dim sup As Short

        str_sup = ""

        If Text_SUP.Text = "-" Then Exit Sub

        If Val("&h" & Text_SUP.Text) = 0 Then
            sup = 0
            str_sup = "00"
        Else
            sup = Val("&h" & Text_SUP.Text) - 1
            str_sup = Hex(sup)
            If Len(str_sup) = 1 Then str_sup = "0" & str_sup
            Text_SUP.Text = str_sup
        End If

        str2 = "A" & str_sup & ".."
        command_wg(str2)
        send_delay()
        disp_ra(command_ra())
    End Sub

    Private Sub Text_SUP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_SUP.TextChanged

    End Sub

    Private Sub _HScroll1_0_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles _HScroll1_0.Scroll

    End Sub

    Private Sub Text_MGC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_MGC.TextChanged
    End Sub

    ''' <summary>
    ''' Leaves x at 0 afterwards, while x_str and y_str both hold the text CStr_ch4 produced from
    ''' 101.
    ''' </summary>
    Private Sub Button_Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Test.Click

        x = 101
        x_str = CStr_ch4(x)
        y_str = x_str
        x = 0

    End Sub


    ''' <summary>
    ''' Shows Dialog_ComErr for a port-open or no-camera error and acts on retry_req once the modal
    ''' dialog returns. Any other code leaves the labels and button text as they were last set.
    ''' </summary>
    Private Sub err_dialog1(ByVal error_number As Integer)

        Beep()

        If error_number = CON_OPEN_ERR Then
            ' Str puts a leading space before a positive number, so Mid drops it. Index 2 gives
            ' " 3" and then "COM3"; index 9 gives "COM10".
            Dialog_ComErr.Label1.Text = "COM" & VB.Mid(Str(Comset.Combo_Port.SelectedIndex + 1), 2) & ": Port open Error ! "
            Dialog_ComErr.Label2.Text = "CHECK: COM settings"
            Dialog_ComErr.Button_Retry.Text = "OK"

        ElseIf error_number = CON_CAM_ERR Then
            Dialog_ComErr.Label1.Text = "No camera found !"
            Dialog_ComErr.Label2.Text = "CHECK: Cables and power"
            Dialog_ComErr.Button_Retry.Text = "RETRY"

        End If

        Dialog_ComErr.ShowDialog()
        ' retry_req is read only after ShowDialog returns. False closes the port and the form, and
        ' End then stops the whole program, so the caller never regains control.
        If retry_req = False Then
            com_close()
            Close()
            End
        ElseIf retry_req Then
            ' On retry the dialog is hidden and the form repainted, then err_dialog1 returns to
            ' its caller.
            Dialog_ComErr.Visible = False
            Refresh()
        End If


    End Sub


    Private Sub ShowSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowSettingsToolStripMenuItem.Click

        ' The port, speed and quit controls are disabled only while the dialog is open. They are
        ' turned back on afterwards because Comset is a shared default instance that keeps its
        ' control states between showings.
        Comset.Combo_BPS.Enabled = False
        Comset.Combo_Port.Enabled = False
        Comset.Command_quit.Enabled = False
        Comset.ShowDialog()
        Comset.Combo_BPS.Enabled = True
        Comset.Combo_Port.Enabled = True
        Comset.Command_quit.Enabled = True

    End Sub

    ''' <summary>
    ''' Builds major.minor with the minor part padded to two digits, plus the revision: version 1.5
    ''' with revision 3 shows "1.05  (Rev. 3)". The build number is not used.
    ''' </summary>
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        Dim v1 As String
        Dim v2 As String
        Dim v3 As String

        v1 = My.Application.Info.Version.Major
        v2 = My.Application.Info.Version.Minor
        If Len(v2) = 1 Then v2 = "0" & v2
        v3 = My.Application.Info.Version.Revision
        Ver_info.label_ver.Text = v1 & "." & v2 & "  (Rev. " & v3 & ")"
        Ver_info.ShowDialog()

    End Sub

    Private Sub CAMIDToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAMIDToolStripMenuItem1.Click
        Dim ret As Integer

        ' MessageBox.Show returns a DialogResult, and 1 is DialogResult.OK, so "SID" is sent only
        ' when OK is chosen; Cancel or closing the box sends nothing.
        ret = MessageBox.Show("OK to save ID data ?        ", "FCTool", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If ret = 1 Then send_data("SID")

    End Sub

    Private Sub CAMIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAMIDToolStripMenuItem.Click

        ' Prepares the shared Form_CamID for editing: the write button is shown, the ID box is
        ' enabled and loaded with all_par.PAR_ID, and the change marker is blanked so the dialog
        ' opens with no pending edit.
        Form_CamID.Button_Write.Visible = True
        Form_CamID.Button_Close.Text = "CLOSE"
        Form_CamID.Text_IDinfo.Enabled = True
        Form_CamID.Text_IDinfo.Text = all_par.PAR_ID
        Form_CamID.Label_change.Text = " "
        Form_CamID.ShowDialog()

    End Sub

    Private Sub ConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurationToolStripMenuItem.Click
        Dim ret As Integer

        ' Same OK test as the ID save: only DialogResult.OK (1) sends "SMC".
        ret = MessageBox.Show("OK to save configuration ?        ", "FCTool", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If ret = 1 Then send_data("SMC")
    End Sub

    Private Sub FlagOperationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagOperationToolStripMenuItem.Click

    End Sub

    Private Sub CRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CRToolStripMenuItem.Click

        ' FLAG_CTRL must be set before ShowDialog, because it picks which flag set the form edits:
        ' 1 here, 0 for the FR item.
        form_par.FLAG_CTRL = 1
        Form_MFset.ShowDialog()

    End Sub

    Private Sub FRFlagsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FRFlagsToolStripMenuItem.Click

        form_par.FLAG_CTRL = 0
        Form_MFset.ShowDialog()

    End Sub


    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

End Class
