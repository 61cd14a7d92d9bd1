' Startup and display logic for the camera tool's main form. On load it builds empty parameter
' records, reads or creates FCtool.ini for the COM settings, and opens the port. It then asks for
' a port again until command_rv succeeds, and probes the RMF, RID and RG replies to decide which
' menus and controls to enable. Finally it loads every parameter group with st_load and shows them
' with st_disp. The shutter checkbox and scrollbar handlers write a command string, read the
' setting back, and redisplay it. disp_cr and disp_fr share Label_MF, and each rewrites only its
' own half.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports Microsoft.VisualBasic.Compatibility
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	Public WithEvents Text_VRB As System.Windows.Forms.TextBox
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label

	''' <summary>
	''' Switches external shutter mode. Unchecked writes a zero shutter value and locks the shutter
	''' controls. Checked either re-sends the current switch digit (nH mode off) or sends the stored
	''' nH value (nH mode on). In both cases it reads the shutter back and redisplays it.
	''' </summary>
	Private Sub Check_ext_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check_ext.CheckedChanged
		x = 0
		Dim temp_str As String
		temp_str = ""

		If Check_ext.Checked = False Then
			ext_enbl = False
			Value_ctrl(0).Enabled = False
			Value_ctrl(1).Enabled = False
			HScroll1(2).Enabled = False
			Option_nH.Enabled = False
			Option_SW.Enabled = False
			SSW_Text.BackColor = System.Drawing.Color.White
			SSW_Text.Enabled = False
			' Uses the same "S..." plus four-character form as scrollbar index 2, here with zeros.
			temp_str = "S...0000"
			command_ws(temp_str)
			rs_par = command_rs()
			' Only the second character of the shutter reply is shown in the switch box.
			SSW_Text.Text = Mid(rs_par.PAR_SVAL, 2, 1)
			disp_exposure(rs_par.PAR_SVAL)
			disp_fr(command_rfr())

		Else
			ext_enbl = True
			rs_par = command_rs()
			Option_nH.Enabled = True
			Option_SW.Enabled = True
			If nH_enbl = False Then
				HScroll1(2).Enabled = False
				Value_ctrl(0).Enabled = True
				Value_ctrl(1).Enabled = True
				SSW_Text.BackColor = System.Drawing.Color.White
				SSW_Text.Enabled = True
				Dim DD As Double
				' Turns the reply's hex digit into a character code offset from 48. For example,
				' digit "5" gives 48+5=53, and Chr(53) is "5".
				DD = 48 + Val("&h" & Mid(rs_par.PAR_SVAL, 2, 1))
				temp_str = "S...S" + Chr(DD) + ".."
				Call command_ws(temp_str)
				rs_par = command_rs()
				SSW_Text.Text = Mid(rs_par.PAR_SVAL, 2, 1)
			Else
				HScroll1(2).Enabled = True
				Value_ctrl(0).Enabled = False
				Value_ctrl(1).Enabled = False
				SSW_Text.BackColor = System.Drawing.Color.LightGray
				SSW_Text.Enabled = False
				' A stored value of "0000" is replaced before sending, so nH mode never writes
				' zero. With "0100", nH_value becomes 256.
				If all_par.PAR_SHT_SET.PAR_SVAL = "0000" Then
					all_par.PAR_SHT_SET.PAR_SVAL = "0100"
				End If
				' Kept in nH_value so the scrollbar and later writes start from the value actually
				' sent.
				nH_value = Val("&h" & all_par.PAR_SHT_SET.PAR_SVAL)
				temp_str = all_par.PAR_SHT_SET.PAR_SVAL
				temp_str = "S..." + temp_str
				Call command_ws(temp_str)
				rs_par = command_rs()
			End If
			disp_exposure(rs_par.PAR_SVAL)
		End If
		disp_fr(command_rfr())
	End Sub

	Private Sub Check1_Click()
	End Sub

	Private Sub Combo1_Change(ByRef Index As Short)
	End Sub
	Private Sub Exposure_time_Change()
	End Sub

	''' <summary>
	''' The order matters: the port must be working (command_rv True) before any feature probes or
	''' parameter reads are sent.
	''' </summary>
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim temp_ret As COM_RET

		DebugData.Visible = False
		com_data_ini.com_data = ""
		com_data_ini.com_err.Result = False
		com_data_ini.com_err.Error_code = 0

		rg_par_ini.PAR_MGC = ""
		rg_par_ini.PAR_AGC = ""
		rg_par_ini.PAR_VRT = ""
		rg_par_ini.PAR_VRB = ""
		rg_par_ini.PAR_OFS = ""
		rg_par_ini.PAR_EGP1 = ""
		rg_par_ini.PAR_EGP2 = ""

		rs_par_ini.PAR_ASYC = ""
		rs_par_ini.PAR_LOW = ""
		rs_par_ini.PAR_PART = ""
		rs_par_ini.PAR_SVAL = ""

		ra_par_ini.PAR_SUP = ""
		ra_par_ini.PAR_WC = ""
		ra_par_ini.PAR_GM = ""

		rth_par_ini.PAR_TH0 = ""
		rth_par_ini.PAR_TH1 = ""
		rth_par_ini.PAR_TH2 = ""
		rth_par_ini.PAR_TH3 = ""
		rth_par_ini.PAR_TH4 = ""
		rth_par_ini.PAR_TH5 = ""
		rth_par_ini.PAR_TH6 = ""
		rth_par_ini.PAR_TH7 = ""
		rth_par_ini.PAR_TH8 = ""
		rth_par_ini.PAR_TH9 = ""

		rtl_par_ini.PAR_TL0 = ""
		rtl_par_ini.PAR_TL1 = ""
		rtl_par_ini.PAR_TL2 = ""
		rtl_par_ini.PAR_TL3 = ""
		rtl_par_ini.PAR_TL4 = ""
		rtl_par_ini.PAR_TL5 = ""
		rtl_par_ini.PAR_TL6 = ""
		rtl_par_ini.PAR_TL7 = ""
		rtl_par_ini.PAR_TL8 = ""
		rtl_par_ini.PAR_TL9 = ""

		' Copies the empty sub-records into the aggregate records, so all fields start as empty
		' strings rather than Nothing.
		rthl_par_ini.PAR_RTH_SET = rth_par_ini
		rthl_par_ini.PAR_RTL_SET = rtl_par_ini

		all_par_ini.PAR_GAIN_SET = rg_par_ini
		all_par_ini.PAR_SHT_SET = rs_par_ini
		all_par_ini.PAR_ANLG_SET = ra_par_ini
		all_par_ini.PAR_RTHL_SET.PAR_RTH_SET = rth_par_ini
		all_par_ini.PAR_CR = ""
		all_par_ini.PAR_FR = ""
		form_par.MENU_CTRL = 0
		form_par.DIRECT_CTRL = 0
		form_par.FLAG_CTRL = 0
		form_par.PATERN_CTRL = 0

		cam_par.MF_ENBL = False
		cam_par.TP_ENBL = True
		cam_par.EGP_ENBL = False
		Label_MF.Text = "----.----"
		' Status stays 0 while loading and is set to 1 only after startup has finished.
		Status = 0
		DEB_VAL = 0
		nH_value = nH_INI

		Picture_Icon.Visible = True
		Label_info.Visible = True
		Label_Version.Visible = False
		Label_Model.Visible = False
		Label_G.Visible = False
		Labe_O.Visible = False

		Form_CamID.Width = FORM_ID_WIDTH
		Form_CamID.Height = FORM_ID_HIGHT
		Combo_AGC.SelectedIndex = 0
		Label_info.Text = "FCTool COM settings"
		ini_par.Com_par.Com_baud = "9600"
		ini_par.Com_par.Com_num = 1
		x = 0
		Gain_val.Visible = False
		Label_offset(2).Visible = False
		label_LastLoaded.Visible = False

		Label_Mode.Visible = False
		' --- COM SETTING

		x = 0
		ini_par.Com_par.Com_baud = "9600"
		ini_par.Com_par.Com_num = 1
		' If the ini cannot be read, a default file is written, the user chooses a port, and the
		' result is saved and read again. ini_par then always comes from a successful read.
		ini_par = Read_IniFile("FCtool.ini")
		If ini_par.Result = False Then
			Call Make_IniFile("FCtool.ini")
			ini_par = Read_IniFile("FCtool.ini")
			Call MessageBox.Show("Please configure port settings.        ", "FCTool", MessageBoxButtons.OK, MessageBoxIcon.Information)
			ini_par.Com_par = RS232C_port_set()
			Call com_close()
			Call Write_IniFile("FCtool.ini", ini_par)
			ini_par = Read_IniFile("FCtool.ini")
		End If

		Me.Width = FORM1_WIDTH_START
		If P_LANGUAGE = 0 Then
			Me.Height = FORM1_HIGHT_START
		Else
			Me.Height = 135
		End If

		Me.Cursor = Cursors.WaitCursor

		' Any baud other than "19200" is forced to "9600", so only these two rates are used.
		If ini_par.Com_par.Com_baud = "19200" Then
			Comset.Combo_BPS.SelectedIndex = 1
		Else
			ini_par.Com_par.Com_baud = "9600"
		End If
		x = ini_par.Com_par.Com_num
		' Com_num is 1-based and the combo index is 0-based; for example, port 3 selects index 2.
		Comset.Combo_Port.SelectedIndex = ini_par.Com_par.Com_num - 1

		' The form is shown and painted before the blocking port work, so the wait cursor and
		' status text are visible.
		Me.Show()
		Me.Refresh()

		' A failed open sends the user to the port dialog, and the new choice is saved straight
		' away.
		If com_open(ini_par.Com_par.Com_baud, ini_par.Com_par.Com_num).Result = False Then
			ini_par.Com_par = RS232C_port_set()
			Call Write_IniFile("FCtool.ini", ini_par)
		End If


		' No exit except success: each failed command_rv shows the error, closes the port and asks
		' for a port again. The final settings are written only after the camera answers.
		If command_rv() = False Then
			Do
				err_dialog1(CON_CAM_ERR)
				com_close()
				ini_par.Com_par = RS232C_port_set()
				x = 0
			Loop While command_rv() = False
			Call Write_IniFile("FCtool.ini", ini_par)
		End If

		Label_info.Text = "Reading parameters.."
		' A reply of exactly 10 characters to RMF marks the menu/flag feature as present; any
		' other length disables those menus.
		If Len(send_data("RMF").com_data) <> 10 Then
			cam_par.MF_ENBL = False
			Button_Menu.Text = "NO MENU"
			ConfigurationToolStripMenuItem.Enabled = False
			TestPaternToolStripMenuItem.Enabled = False
			FlagOperationToolStripMenuItem.Enabled = False
			ConfiguraToolStripMenuItem.Enabled = False
		Else
			cam_par.MF_ENBL = True
			ConfigurationToolStripMenuItem.Enabled = True
			TestPaternToolStripMenuItem.Enabled = True
			FlagOperationToolStripMenuItem.Enabled = True
			ConfiguraToolStripMenuItem.Enabled = True
		End If

		temp_ret = send_data("RID")
		' ID support needs both a successful transfer and "RID" echoed at characters 3 to 5 of the
		' reply.
		If temp_ret.com_err.Result = True And Mid(temp_ret.com_data, 3, 3) = "RID" Then
			' Stored as the text form of a Boolean and read back with CBool at the end of the
			' load.
			cam_par.ID_ENBL = CStr(True)
			Label_info.Visible = True
			Form_CamID.Text_IDinfo.Text = command_rid()
			CAMIDToolStripMenuItem.Enabled = True
			CAMIDToolStripMenuItem1.Enabled = True
			CAMIDToolStripMenuItem.Enabled = True
		Else
			cam_par.ID_ENBL = CStr(False)
			Form_CamID.Text_IDinfo.Text = ""
			CAMIDToolStripMenuItem.Enabled = True
			CAMIDToolStripMenuItem1.Enabled = False
			CAMIDToolStripMenuItem.Enabled = False
		End If


		' A 16-character RG reply enables the EGP gain controls.
		If Len(send_data("RG").com_data) = 16 Then
			cam_par.EGP_ENBL = True
		Else
			cam_par.EGP_ENBL = False
		End If

		Button_Menu.Enabled = cam_par.MF_ENBL

		' The AGC selector needs either the menu feature or EGP, matching the test in
		' HScroll1_Change index 0.
		Combo_AGC.Enabled = cam_par.MF_ENBL Or cam_par.EGP_ENBL

		x = CShort(cam_par.MF_ENBL)
		ext_enbl = False
		nH_enbl = False
		Option_nH.Enabled = False
		Option_SW.Enabled = False
		' all_par stays in the form-level field, and the shutter checkbox handler later reads
		' PAR_SHT_SET from it.
		all_par = st_load()
		Call st_disp(all_par)
		x = form_par.MENU_CTRL
		Form_DirectInput.Check_Refresh.Checked = True
		Me.Cursor = Cursors.Default
		Command10.Text = ini_par.Window_size
		' Command10 always shows the size the form would switch to, not the current one.
		If ini_par.Window_size = "FULL" Then
			If P_LANGUAGE = 0 Then
				Me.Height = FORM1_HIGHT_FULL
			Else
				Me.Height = 451
			End If
			Command10.Text = "COMPACT"
		Else
			If P_LANGUAGE = 0 Then
				Me.Height = FORM1_HIGHT_COMP
			Else
				Me.Height = 230
			End If
			Command10.Text = "FULL"
		End If
		Me.Width = FORM1_WIDTH_FULL
		Label_Version.Visible = False
		Timer1.Enabled = True
		If ini_par.Value_form = "HEX" Then
			DecimalToolStripMenuItem.Checked = False
			HexToolStripMenuItem.Checked = True
		Else
			DecimalToolStripMenuItem.Checked = True
			HexToolStripMenuItem.Checked = False
		End If
		Combo_load.SelectedIndex = 0
		Combo_save.SelectedIndex = 0
		Button_load.Enabled = False
		Button_save.Enabled = False
		Status = 1
		Picture_Icon.Visible = False
		Label_Mode.Visible = True

		Gain_val.Visible = True
		Label_offset(2).Visible = True
		label_LastLoaded.Visible = True

		Label_Version.Visible = True
		Label_Model.Visible = True
		Label_G.Visible = True
		Labe_O.Visible = True
		If CBool(cam_par.ID_ENBL) = False Then Label_info.Visible = False Else Label_info.Visible = True
		x = 0


	End Sub

	Private Sub A_Click()
	End Sub

	''' <summary>
	''' Toggles between the full and compact heights and saves the new size to the ini at once, so
	''' the next start uses it.
	''' </summary>
	Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
		x = 0
		Dim temp_str As String
		If ini_par.Window_size = "FULL" Then
			If P_LANGUAGE = 0 Then
				Me.Height = FORM1_HIGHT_COMP
			Else
				Me.Height = 230
			End If
			temp_str = "COMPACT"
			Command10.Text = "FULL"
		Else
			If P_LANGUAGE = 0 Then
				Me.Height = FORM1_HIGHT_FULL
			Else
				Me.Height = 451
			End If
			Command10.Text = "COMPACT"
			temp_str = "FULL"
		End If
		ini_par.Window_size = temp_str
		Call Write_IniFile("FCtool.ini", ini_par)
	End Sub
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		command_rv()
		st_disp(st_load)
	End Sub
	''' <summary>
	''' Re-checks the link and then reloads and redisplays every parameter group.
	''' </summary>
	Public Sub st_refresh()
		command_rv()
		st_disp(st_load)
		x = 0
	End Sub
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		' End follows Close, so the whole program stops, not just this form.
		Close()
		End
	End Sub
	''' <summary>
	''' Builds a gain or shutter write from the scrollbar value. The dots keep the other fields in
	''' their positions. After send_delay it reads back only the group that was written.
	''' </summary>
	Private Sub HScroll1_Change(ByRef Index As Short, ByVal newScrollValue As Integer)
		Dim temp_str1, temp_str2 As String

		Select Case Index
			Case 0
				temp_str2 = CStr_ch2(HScroll1(0).Value)

				If cam_par.MF_ENBL = True Or cam_par.EGP_ENBL = True Then
					' With AGC selected, the value goes one position to the right ("G." prefix);
					' otherwise it directly follows "G".
					If Combo_AGC.SelectedIndex = 1 Then
						temp_str1 = "G." & temp_str2 & "..."
					Else
						temp_str1 = "G" & temp_str2 & "...."
					End If

				Else
					temp_str1 = "G" & temp_str2 & "...."
				End If
				Call command_wg(temp_str1)
			Case 1
				temp_str2 = CStr_ch2(HScroll1(1).Value)
				' Index 1 writes into the field after the four dots.
				temp_str1 = "G...." & temp_str2
				Call command_wg(temp_str1)
			Case 2
				temp_str2 = CStr_ch4(HScroll1(2).Value)
				temp_str1 = "S..." & temp_str2
				Call command_ws(temp_str1)
		End Select
		send_delay()
		x = nH_INI
		If Index <> 2 Then
			disp_rg(command_rg())
		End If

		If Index = 2 Then
			disp_rs(command_rs())
			x = 0
		End If

	End Sub

	Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
		Dim Index As Short = Label4.GetIndex(eventSender)

	End Sub

	Private Sub Label7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.Click
	End Sub
	Public Sub mnuIni_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click

		Close()
		End

	End Sub

	''' <summary>
	''' Each group is read with its own command in a fixed order, and the results are assigned field
	''' by field into the function's return value.
	''' </summary>
	Private Function st_load() As ALL_PARAMETER
		st_load.PAR_GAIN_SET = command_rg()
		st_load.PAR_ANLG_SET = command_ra()
		st_load.PAR_SHT_SET = command_rs()
		st_load.PAR_RTHL_SET = command_rt()
		st_load.PAR_ID = command_rid()
		st_load.PAR_CR = command_rcr()
		st_load.PAR_FR = command_rfr()
	End Function
	''' <summary>
	''' disp_mf runs last but one; its disp_fr call also sets Combo_AGC from the frame register.
	''' </summary>
	Public Sub st_disp(ByVal all_par As ALL_PARAMETER)
		disp_rg(all_par.PAR_GAIN_SET)
		disp_rt(all_par.PAR_RTHL_SET)
		disp_rs(all_par.PAR_SHT_SET)
		disp_ra(all_par.PAR_ANLG_SET)
		disp_mf(all_par.PAR_CR, all_par.PAR_FR)
		disp_id(all_par.PAR_ID)
	End Sub
	''' <summary>
	''' Does nothing when the menu feature is absent. Otherwise it keeps characters 6 to 9 of
	''' Label_MF (the fr half) and puts the new cr before the dot.
	''' </summary>
	Public Sub disp_cr(ByVal str_cr As String)

		Dim temp_str As String

		temp_str = "----"

		If cam_par.MF_ENBL = False Then
			Exit Sub
		End If
		temp_str = Mid(Label_MF.Text, 6, 4)
		Label_MF.Text = str_cr & "." & temp_str

		' The cr text is read as hex. For example, "05" gives 5; 5 And 1 is 1, so the menu shows
		' as on and MENU_CTRL becomes 0.
		If Val("&h" & str_cr) And 1 Then
			Button_Menu.Text = "MENU ON"
			form_par.MENU_CTRL = 0
		Else
			Button_Menu.Text = "MENU OFF"
			form_par.MENU_CTRL = 1
		End If

		' Bit 4 drives the test pattern; with "05", 5 And 4 is 4, so the item is checked.
		If Val("&h" & str_cr) And 4 Then
			TestPaternToolStripMenuItem.Checked = True
			form_par.PATERN_CTRL = 1
		Else
			TestPaternToolStripMenuItem.Checked = False
			form_par.PATERN_CTRL = 0
		End If
	End Sub
	''' <summary>
	''' Keeps the first four characters (the cr half) and replaces the part after the dot with fr.
	''' </summary>
	Public Sub disp_fr(ByVal str_fr As String)

		Dim temp As Boolean
		Dim temp_str As String
		temp_str = "----"

		If cam_par.MF_ENBL = False Then
			Exit Sub
		End If

		temp_str = Mid(Label_MF.Text, 1, 4)
		Label_MF.Text = temp_str & "." & str_fr
		' Bit 0x8000 of fr selects AGC or MGC and sets Combo_AGC. HScroll1_Change reads that combo
		' to choose the gain field.
		temp = check_bit16(str_fr, "8000")
		If temp Then
			Label_G.Text = "AGC:"
			Combo_AGC.SelectedIndex = 1
		Else
			Label_G.Text = "MGC:"
			Combo_AGC.SelectedIndex = 0

		End If

	End Sub
	''' <summary>
	''' The cr half is written first and the fr half second. Each call keeps the other half, so the
	''' label ends as "cr.fr".
	''' </summary>
	Private Sub disp_mf(ByVal str_cr As String, ByVal str_fr As String)
		disp_cr(str_cr)
		disp_fr(str_fr)
	End Sub
End Class
