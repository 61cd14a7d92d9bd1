' Shows a 16-bit flag word from the device as a row of sixteen check boxes and lets the user edit
' it and write it back. form_par.FLAG_CTRL picks the word: 0 means FR (read with
' Form1.command_rfr, written with the MF command), and any other value means CR (command_rcr, MC).
' Load builds the boxes and ticks them from the word it reads. Each click flips one bit in
' current_flag_data and shows "*" while that differs from the cached all_par value. The write
' button sends current_flag_data, reads it back, and stores it in all_par on a match.
Partial Public Class Form_MFset
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Left edge of the box for bit 0; boxes for higher bits are placed leftward from here.
    ''' </summary>
    Private Const X_OFFSET As Integer = 342
    Private Const Y_OFFSET As Integer = 25
    Public Check_boxes_fr() As CheckBox
    Public Check_boxes_cr() As CheckBox
    Public Check_boxes() As CheckBox
    Private previous_flag_data As String
    ''' <summary>
    ''' Four-digit hex word as edited on screen; it starts as the value read from the device and is
    ''' what Button_Write_Click sends.
    ''' </summary>
    Private current_flag_data As String

    Private Sub Form_MFset_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim get_flag_data As String

        Me.Height = 98
        Me.Width = 455

        Label_Change.Text = " "

        ' Must run before disp_flags, which writes into the Check_boxes entries created here.
        make_controls(X_OFFSET, Y_OFFSET)

        If form_par.FLAG_CTRL = 0 Then
            get_flag_data = Form1.command_rfr()
            Label_Title.Text = "FR ="
        Else
            get_flag_data = Form1.command_rcr()
            Label_Title.Text = "CR ="
        End If

        If form_par.FLAG_CTRL = 0 Then
            previous_flag_data = all_par.PAR_FR
        Else
            previous_flag_data = all_par.PAR_CR
        End If

        disp_flags(get_flag_data)
        ' The edit baseline is the device's answer, while the "*" marker compares against the
        ' cached all_par word, so the two can disagree from the start.
        current_flag_data = get_flag_data
    End Sub

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click
        ' Unticks the menu entry in Form1 that opened this form.
        Form1.FlagOperationToolStripMenuItem.Checked = False
        remove_controls()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Boxes run right to left, 20 pixels apart, with x_tmp adding 2 pixels per box inside each
    ''' group of four so a wider gap splits the groups: bit 0 sits at 342, bit 3 at 288 and bit 4 at
    ''' 262. ReDim (16) gives 17 slots, and only 0 to 15 are filled.
    ''' </summary>
    Private Sub make_controls(ByVal x_pos As Integer, ByVal y_pos As Integer)
        Dim x_tmp As Integer
        ReDim Check_boxes(16)
        For i_cntr As Integer = 0 To 16 - 1
            If (i_cntr Mod 4 = 0) Then
                x_tmp = 0
            Else
                x_tmp = x_tmp + 2
            End If

            Check_boxes(i_cntr) = New System.Windows.Forms.CheckBox
            Check_boxes(i_cntr).Width = 24
            Check_boxes(i_cntr).Visible = True
            Check_boxes(i_cntr).Left = x_pos + x_tmp - (i_cntr * 20)
            Check_boxes(i_cntr).Top = y_pos
            Check_boxes(i_cntr).Height = 19
            Check_boxes(i_cntr).CheckAlign = System.Drawing.ContentAlignment.TopCenter
            ' "Chk_box" plus the index gives 8 characters for bits 0 to 9 and 9 for bits 10 to 15,
            ' and Check_boxes_Click relies on that.
            Check_boxes(i_cntr).Name = "Chk_box" + i_cntr.ToString
            Me.Controls.Add(Check_boxes(i_cntr))

            AddHandler Check_boxes(i_cntr).Click, AddressOf Check_boxes_Click
        Next
    End Sub

    ''' <summary>
    ''' powered_2n16(5) returns "0020". Passing it to check_bit16's Integer parameter turns it into
    ''' 20, and check_bit16 then reads that back as hex 20. This works because every power of two up
    ''' to 8000 hex is written with digits only.
    ''' </summary>
    Private Sub disp_flags(ByVal str_flag As String)
        Dim pow_val As String
        For i_cntr As Integer = 0 To 16 - 1
            pow_val = powered_2n16(i_cntr)
            If check_bit16(str_flag, pow_val) = True Then
                Check_boxes(i_cntr).Checked = True
            Else
                Check_boxes(i_cntr).Checked = False
            End If
        Next
    End Sub

    Private Sub remove_controls()
        For i_cntr As Integer = 0 To 16 - 1
            Me.Controls.Remove(Check_boxes(i_cntr))
        Next
    End Sub

    Public Sub Check_boxes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i_cntr As Integer
        Dim chk_box As CheckBox = CType(sender, CheckBox)
        Dim result_flag As String

        Dim current_flag_tmp As String = current_flag_data

        ' Takes the bit number from the name after "Chk_box", so "Chk_box12" yields Mid(..., 8, 2)
        ' = "12", which is bit 12.
        If Len(chk_box.Name) = 8 Then
            i_cntr = Val(Mid(chk_box.Name, 8, 1))
        ElseIf Len(chk_box.Name) = 9 Then
            i_cntr = Val(Mid(chk_box.Name, 8, 2))
        End If

        ' When Click is raised, Checked already holds the box's new state, so a ticked box means
        ' the bit must be set.
        If chk_box.Checked Then
            result_flag = bit_set16(current_flag_tmp, i_cntr)
        Else
            chk_box.Checked = False
            result_flag = bit_res16(current_flag_tmp, i_cntr)
        End If

        current_flag_data = result_flag

        ' This is a plain string comparison, so the marker clears only when the edited word
        ' matches the cached text exactly.
        If form_par.FLAG_CTRL = 0 Then
            If current_flag_data <> all_par.PAR_FR Then
                Label_Change.Text = "*"
            Else
                Label_Change.Text = " "
            End If
        ElseIf form_par.FLAG_CTRL = 1 Then
            If current_flag_data <> all_par.PAR_CR Then
                Label_Change.Text = "*"
            Else
                Label_Change.Text = " "
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited word, then reads it back to confirm it before the cache in all_par is
    ''' updated.
    ''' </summary>
    Private Sub Button_Write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Write.Click
        Dim coms_buf As COM_RET
        Dim data_ch4 As String = ""
        Dim current_flag_tmp As String

        Dim command_str_w As String

        If form_par.FLAG_CTRL = 0 Then
            current_flag_tmp = all_par.PAR_FR
            command_str_w = "MF"
        Else
            current_flag_tmp = all_par.PAR_CR
            command_str_w = "MC"
        End If

        data_ch4 = current_flag_data
        Form1.send_data("W" + command_str_w + data_ch4)

        coms_buf = Form1.send_data("R" + command_str_w)
        ' Characters 6 to 9 of the read reply are taken as the device's echoed flag word.
        Dim flag_data_buf As String = Mid(coms_buf.com_data, 6, 4)
        Form1.DebugData.Text = flag_data_buf
        If flag_data_buf = data_ch4 Then

        Else
            ' On a mismatch the boxes and current_flag_data fall back to the last word stored in
            ' all_par, and nothing else is updated.
            MessageBox.Show("Flag data error !        ", "FCTool", MessageBoxButtons.OK, _
            MessageBoxIcon.Error)
            disp_flags(current_flag_tmp)
            current_flag_data = current_flag_tmp
            Exit Sub
        End If
        disp_flags(flag_data_buf)

        Label_Change.Text = " "

        ' Updating the cache here makes later clicks compare against the word the device just
        ' confirmed.
        If form_par.FLAG_CTRL = 0 Then
            all_par.PAR_FR = data_ch4
        Else
            all_par.PAR_CR = data_ch4
        End If

        Form1.st_refresh()

    End Sub

End Class
