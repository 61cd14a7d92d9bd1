' Event handlers and display routines for a form that sets a camera over a command link and
' redraws itself from the settings read back. Most handlers build a positional command string,
' send it with command_ws, command_wg or send_data, often wait with send_delay, then redraw from
' command_rs, command_rg, command_rfr or command_rcr through the disp_ routines. The fields
' nH_enbl, ext_enbl and nH_value are shared state: disp_rs sets them from the status record, and
' disp_exposure reads them to choose how Label_Exp is drawn. Setting Checked or SelectedIndex from
' code can raise the matching handlers below, which send commands and call disp_rs again, so
' disp_rs stores values before it changes those controls. The register handlers read four hex
' digits, set or clear one bit, pad the result back to four digits and write it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Mirrors the status record onto the form. Each single-letter field sets its combo and label,
	''' and a letter not listed leaves that control unchanged. Setting a combo's SelectedIndex to a
	''' new value raises its SelectedIndexChanged handler, which sends a command and calls disp_rs
	''' again. PAR_SVAL's first character chooses the exposure mode: "I" or "S" for step control,
	''' any other text except "...." for an nH value.
	''' </summary>
	Private Sub disp_rs(ByVal rs_data As RS_PARAMETER)
		Dim ssw_hex As Integer
		ssw_hex = 1
		
		'COMM.ASYC STATUS DISPLAY
		If rs_data.PAR_ASYC = "M" Then
			Combo_Async.SelectedIndex = 0
			Label_mode1.Text = "NRML"
		ElseIf rs_data.PAR_ASYC = "A" Then 
			Combo_Async.SelectedIndex = 1
			Label_mode1.Text = "ASYC"
		End If
		
		'HIGH LOW SETTING DISPLAY
		If rs_data.PAR_LOW = "H" Then
			Combo_Low.SelectedIndex = 0
			Label_Mode2.Text = "HIGH"
			Option_nH.Text = "nH"
		ElseIf rs_data.PAR_LOW = "L" Then 
			Combo_Low.SelectedIndex = 1
			Label_Mode2.Text = "LOW"
			Option_nH.Text = "nV"
		End If
		
		'SCANING MODE DISPLAY
		If rs_data.PAR_PART = "N" Then
			Combo_Scan.SelectedIndex = 0
			Label_Mode3.Text = "NRML"
		ElseIf rs_data.PAR_PART = "F" Then 
			Combo_Scan.SelectedIndex = 1
			Label_Mode3.Text = "PART"
		End If
		
		'EXPOSURE CONTROL STATE DISPLAY
		If Mid(rs_data.PAR_SVAL, 1, 1) = "I" Then
			ext_enbl = False
			Check_ext.Checked = False
			Value_ctrl(0).Enabled = False
			Value_ctrl(1).Enabled = False
			HScroll1(2).Enabled = False
			SSW_Text.BackColor = System.Drawing.Color.White
			SSW_Text.Text = CStr(Val("&h" & Mid(rs_data.PAR_SVAL, 2, 1)))
		ElseIf Mid(rs_data.PAR_SVAL, 1, 1) = "S" Then 
			Check_ext.Checked = True
			nH_enbl = False
			HScroll1(2).Enabled = False
			ext_enbl = True
			SSW_Text.BackColor = System.Drawing.Color.White
			SSW_Text.Text = CStr(Val("&h" & Mid(rs_data.PAR_SVAL, 2, 1)))
			Option_SW.Checked = True
			Option_nH.Checked = False
		ElseIf Mid(rs_data.PAR_SVAL, 1, 4) <> "...." Then 
			nH_enbl = True
			ext_enbl = True
			' Checking the box can run Check_ext_CheckedChanged, which sends the stored shutter
			' value, so the stored value becomes the camera's own first.
			all_par.PAR_SHT_SET = rs_data
			Check_ext.Checked = True
			HScroll1(2).Enabled = True
			Option_SW.Checked = False
			ssw_hex = CInt(Val("&h" & Mid(rs_data.PAR_SVAL, 1, 4)))
			SSW_Text.BackColor = System.Drawing.Color.LightGray
			If ssw_hex = 0 Then
				ssw_hex = nH_INI
			End If
			nH_value = CShort(ssw_hex)
			' This can run Option_nH_CheckedChanged, which sends nH_value and calls disp_rs
			' again, so nH_value is set to the camera's value first.
			Option_nH.Checked = True
		End If
		
		' disp_exposure must run after the flags above are set, because it reads ext_enbl and
		' nH_enbl to choose its branch.
		disp_exposure(rs_data.PAR_SVAL)
		x = 0
	End Sub
	''' <summary>
	''' An empty supply value is shown as "-" so the box is not left blank.
	''' </summary>
	Private Sub disp_ra(ByVal ra_parameter As RA_PARAMETER)
		
		If ra_parameter.PAR_SUP = "" Then
			Text_SUP.Text = "-"
		Else
			Text_SUP.Text = ra_parameter.PAR_SUP
		End If
		
	End Sub
	''' <summary>
	''' Copies ten high-range and ten low-range table entries into the Text6 and Text7 boxes.
	''' disp_exposure later reads these same boxes by step index 0–9, so they serve as its lookup
	''' table.
	''' </summary>
	Private Sub disp_rt(ByVal shutter_tabl As RTHL_PARAMETER)
		
		Text6(0).Text = shutter_tabl.PAR_RTH_SET.PAR_TH0
		Text6(1).Text = shutter_tabl.PAR_RTH_SET.PAR_TH1
		Text6(2).Text = shutter_tabl.PAR_RTH_SET.PAR_TH2
		Text6(3).Text = shutter_tabl.PAR_RTH_SET.PAR_TH3
		Text6(4).Text = shutter_tabl.PAR_RTH_SET.PAR_TH4
		Text6(5).Text = shutter_tabl.PAR_RTH_SET.PAR_TH5
		Text6(6).Text = shutter_tabl.PAR_RTH_SET.PAR_TH6
		Text6(7).Text = shutter_tabl.PAR_RTH_SET.PAR_TH7
		Text6(8).Text = shutter_tabl.PAR_RTH_SET.PAR_TH8
		Text6(9).Text = shutter_tabl.PAR_RTH_SET.PAR_TH9
		
		Text7(0).Text = shutter_tabl.PAR_RTL_SET.PAR_TL0
		Text7(1).Text = shutter_tabl.PAR_RTL_SET.PAR_TL1
		Text7(2).Text = shutter_tabl.PAR_RTL_SET.PAR_TL2
		Text7(3).Text = shutter_tabl.PAR_RTL_SET.PAR_TL3
		Text7(4).Text = shutter_tabl.PAR_RTL_SET.PAR_TL4
		Text7(5).Text = shutter_tabl.PAR_RTL_SET.PAR_TL5
		Text7(6).Text = shutter_tabl.PAR_RTL_SET.PAR_TL6
		Text7(7).Text = shutter_tabl.PAR_RTL_SET.PAR_TL7
		Text7(8).Text = shutter_tabl.PAR_RTL_SET.PAR_TL8
		Text7(9).Text = shutter_tabl.PAR_RTL_SET.PAR_TL9
		
	End Sub
	Private Sub disp_ini()
	End Sub
	
	'Add Menu Toolbar CLIK 2009/10/
	Private Sub SW_disable_Click()
		
		Dim Retq_data As COM_RET
		Dim Ssw_val As Integer
		
	End Sub
	
	Private Sub SSW_plus_Click()
		Dim Retq_data As COM_RET
		Dim Ssw_val As Integer
		Dim Send_data1 As String
		
		
	End Sub
	Private Sub SSW_value_Change()
	End Sub
	''' <summary>
	''' The handler runs on both check and uncheck but acts only when nH becomes checked and
	''' Check_ext is on. eventSender.Checked is late-bound, which Option Strict Off permits. In nH
	''' mode the step buttons are locked, the slider is enabled, and "S..." plus the four-character
	''' nH value is sent.
	''' </summary>
	Private Sub Option_nH_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option_nH.CheckedChanged
		
		If eventSender.Checked Then	'when nH active
			Dim send1 As String
			send1 = ""
		
			nH_enbl = True
			If Check_ext.Checked Then
				ext_enbl = True
				Option_nH.Enabled = True
				Option_SW.Enabled = True
				SSW_Text.Enabled = False
				SSW_Text.BackColor = System.Drawing.Color.LightGray
				HScroll1(2).Enabled = True
				Value_ctrl(1).Enabled = False
				Value_ctrl(0).Enabled = False
				' A zero nH_value is replaced with nH_INI before sending, so a zero value is never
				' written.
				If nH_value = 0 Then
					nH_value = nH_INI
				End If
				send1 = "S..." & CStr_ch4(nH_value)
				command_ws(send1)
				' disp_rs reloads nH_value from command_rs, so the form ends up showing the value
				' read back after the write.
				disp_fr(command_rfr)
				disp_rs(command_rs)
			End If
		End If
		
	End Sub
	
	
	''' <summary>
	''' Mirror of the nH path for step control. It unlocks the step box and buttons, disables the
	''' slider and sends the box text in the step field. For example, SSW_Text "3" sends "S...S3..".
	''' </summary>
	Private Sub Option_SW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option_SW.CheckedChanged
		
		If eventSender.Checked Then 
			Dim send1 As String
			nH_enbl = False
			If Check_ext.Checked Then
				ext_enbl = True
				Option_nH.Enabled = True
				Option_SW.Enabled = True
				SSW_Text.Enabled = True
				SSW_Text.BackColor = System.Drawing.Color.White
				HScroll1(2).Enabled = False
				Value_ctrl(1).Enabled = True
				Value_ctrl(0).Enabled = True
				send1 = "S...S" & SSW_Text.Text & ".."
				command_ws(send1)
				disp_fr(command_rfr)
				disp_rs(command_rs)
			End If
		End If
		
		
	End Sub
	
	
	''' <summary>
	''' Steps the switch digit read from command_rs and wraps within 0–9: "+" on 9 gives 0, and "-"
	''' on 0 gives 9. Chr(48 + n) turns the digit into its character, so a 4 with "+" sends
	''' "S...S5..". The status is then read again so the box shows the digit the camera holds.
	''' </summary>
	Private Sub Value_ctrl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Value_ctrl.Click
		
		Dim Index As Short = Value_ctrl.GetIndex(eventSender)
		Dim ssw_hex As Integer
		
		Dim send_data1 As String
		Dim rs_data As RS_PARAMETER
		
		rs_data = command_rs
		
		Select Case Index
			Case 1	'+
				ssw_hex = CInt(Val("&h" & Mid(rs_data.PAR_SVAL, 2, 1))) + 1
				If ssw_hex = 10 Then
					ssw_hex = 0
				End If
			Case 0 ' -
				ssw_hex = CInt(Val("&h" & Mid(rs_data.PAR_SVAL, 2, 1))) - 1
				If ssw_hex < 0 Then
					ssw_hex = 9
				End If
		End Select
		
		send_data1 = "S...S" & Chr(48 + ssw_hex) & ".."
		command_ws(send_data1)
		' The status is re-read instead of trusting ssw_hex, so the display follows what
		' command_rs returns after the write.
		rs_data = command_rs
		
		SSW_Text.Text = Mid(rs_data.PAR_SVAL, 2, 1)
		disp_exposure(rs_data.PAR_SVAL)
		
	End Sub
	
	''' <summary>
	''' Draws Label_Exp from one of three sources. With ext_enbl False and Check_ext unchecked, it
	''' uses the table box picked by SSW_Text. With step control, it uses the table box picked by
	''' the second character of sht_val. With nH control, it uses nH_value itself. Combo_Low index 0
	''' selects the Text6 high table and index 1 the Text7 low table. In HEX form the raw text gets
	''' the prefix "H' "; otherwise the text is read as hex and shown in decimal, so "1F" shows
	''' "31".
	''' </summary>
	Private Sub disp_exposure(ByVal sht_val As String)
		
		Dim vals As Short
		
		
		' vals is filled only for step control. In the other branches it stays 0 and is not read.
		If nH_enbl = False And ext_enbl = True Then	'no usable
			vals = CShort(Val("&h" & Mid(sht_val, 2, 1)))
		End If
		
		If ext_enbl = False Then 
			If Check_ext.Checked = False Then	'shut table
				If ini_par.Value_form = "HEX" Then
					'Add
					If ini_par.Value_form = "HEX" Then
						If Combo_Low.SelectedIndex = 0 Then
							' CShort(SSW_Text.Text) must give 0–9 to index the ten boxes filled by
							' disp_rt.
							Label_Exp.Text = "H' " & Text6(CShort(SSW_Text.Text)).Text
						Else
							Label_Exp.Text = "H' " & Text7(CShort(SSW_Text.Text)).Text
						End If
					End If
					
					
				Else
					If Combo_Low.SelectedIndex = 0 Then
						Label_Exp.Text = CStr(Val("&h" & Text6(CShort(SSW_Text.Text)).Text))
					Else
						Label_Exp.Text = CStr(Val("&h" & Text7(CShort(SSW_Text.Text)).Text))
					End If
				End If
				' Under Option Strict Off the string "0" is converted to a number, so this tests
				' whether the step is zero. Step 0 is always shown as "OFF".
				If Val(SSW_Text.Text) = "0" Then
					Label_Exp.Text = "OFF"
				End If
			End If
			
		ElseIf ext_enbl = True Then 	'usable nH or shutter
			x = 0
			If nH_enbl = False Then	 'shutter control
				If ini_par.Value_form = "HEX" Then
					If Combo_Low.SelectedIndex = 0 Then
						Label_Exp.Text = "H' " & Text6(vals).Text
					ElseIf Combo_Low.SelectedIndex = 1 Then 
						Label_Exp.Text = "H' " & Text7(vals).Text
					End If
				Else
					If Combo_Low.SelectedIndex = 0 Then
						Label_Exp.Text = CStr(Val("&h" & Text6(vals).Text))
					ElseIf Combo_Low.SelectedIndex = 1 Then 
						Label_Exp.Text = CStr(Val("&h" & Text7(vals).Text))
					End If
				End If
				If vals = 0 Then
					Label_Exp.Text = "OFF"
				End If
			ElseIf nH_enbl = True Then 	'nH control
				' When nH_value is zero it is reset to nH_INI, but this call leaves the label and
				' the slider unchanged.
				If nH_value = 0 Then
					nH_value = nH_INI
				Else
					If ini_par.Value_form = "HEX" Then
						Label_Exp.Text = "H' " & CStr_ch4(nH_value)
					Else
						Label_Exp.Text = CStr(nH_value)
					End If
					' The slider position is capped at 1023 while the label keeps the full value.
					' For example, nH 1500 shows 1500 with the slider at 1023. Setting Value from
					' code does not raise the Scroll event, so HScroll1_Change is not called from
					' here.
					If nH_value > 1023 Then
						HScroll1(2).Value = 1023
					Else
						HScroll1(2).Value = CInt(nH_value)
					End If
				
				End If
			End If
			
		End If
		
		
	End Sub
	
	''' <summary>
	''' Only EndScroll is passed on, so HScroll1_Change gets one final position when the thumb is
	''' released instead of one call per step of the drag.
	''' </summary>
	Private Sub HScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll
		
		Dim index As Short = HScroll1.GetIndex(eventSender)
		
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				HScroll1_Change(index, eventArgs.NewValue)
		End Select
	End Sub
	
	Private Sub Line3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	Private Sub _Label8_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label8_7.Click
		
	End Sub
	
	Private Sub _Value_ctrl_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Value_ctrl_1.Click
		x = 0
	End Sub
	
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	Private Sub DebugData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebugData.Click
		
	End Sub
	
	Private Sub _HScroll1_2_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles _HScroll1_2.Scroll
		
	End Sub

	Private Sub _Label4_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	Private Sub Gain_val_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gain_val.Click
		
	End Sub
	
	Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	Private Sub _Command2_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	''' <summary>
	''' SelectedIndex is used as a Boolean here: any nonzero index enables loading, and index 0, the
	''' "  -" entry, disables it.
	''' </summary>
	Private Sub Combo_load_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_load.SelectedIndexChanged
		If Combo_load.SelectedIndex Then
			Button_load.Enabled = True
		Else
			Button_load.Enabled = False
		End If
		x = 0
	End Sub
	
	Private Sub Combo_save_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_save.SelectedIndexChanged
		If Combo_save.SelectedIndex Then
			Button_save.Enabled = True
		Else
			Button_save.Enabled = False
		End If
		x = 0
	End Sub
	
	''' <summary>
	''' The combo index maps to a memory letter through Chr(64 + n): 1 gives "A" and 2 gives "B", so
	''' index 2 sends "LB". After the delay, st_disp refreshes the form. The combo then returns to "
	''' -" and the button stays disabled until a new choice.
	''' </summary>
	Private Sub Button_load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_load.Click
		Dim mem_num As String
		
		If Combo_load.SelectedIndex <> 0 Then
			mem_num = "L" & Chr(64 + Combo_load.SelectedIndex)
			send_data(mem_num)
			send_delay()
			st_disp(st_load)
			label_LastLoaded.Text = Chr(64 + Combo_load.SelectedIndex)
			Combo_load.Text = "  -"
			Button_load.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' Uses the same index-to-letter mapping with "W"; for example, index 3 sends "WC". Unlike
	''' loading, it neither waits nor redraws.
	''' </summary>
	Private Sub Button_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_save.Click
		Dim mem_num As String
		If Combo_save.SelectedIndex <> 0 Then
			mem_num = "W" & Chr(64 + Combo_save.SelectedIndex)
			send_data(mem_num)
			x = 0
			Combo_save.Text = "  -"
			Button_save.Enabled = False
		End If
		
	End Sub
	
	Private Sub _Command2_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	Private Sub label_LastLoaded_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label_LastLoaded.Click
		
	End Sub
	
	Private Sub _Text6_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Text6_2.TextChanged
		
	End Sub
	
	Private Sub _ModeSel_Combo_0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	''' <summary>
	''' The S command is positional: position 2 carries the mode letter and dots fill the other
	''' fields. disp_rs sets Combo_Async again, but an unchanged index raises no further event.
	''' </summary>
	Private Sub Combo_Async_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Async.SelectedIndexChanged
		Dim Send1 As String
		If Combo_Async.SelectedIndex = 0 Then
			rs_par.PAR_ASYC = "M"
			Send1 = "SM..."
		Else
			rs_par.PAR_ASYC = "A"
			Send1 = "SA..."
		End If
		command_ws(Send1)
		send_delay()
		disp_rs(command_rs)
		disp_fr(command_rfr)
	End Sub
	
	''' <summary>
	''' The high/low choice also decides which table, Text6 or Text7, disp_exposure reads, and
	''' whether disp_rs labels Option_nH "nH" or "nV". An index other than 0 or 1 sends an empty
	''' string.
	''' </summary>
	Private Sub Combo_Low_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Low.SelectedIndexChanged
		Dim send1 As String
		send1 = ""
		If Combo_Low.SelectedIndex = 0 Then
			rs_par.PAR_LOW = "H"
			send1 = "S.H.."
		ElseIf Combo_Low.SelectedIndex = 1 Then 
			rs_par.PAR_LOW = "L"
			send1 = "S.L.."
		End If
		
		command_ws(send1)
		send_delay()
		disp_rs(command_rs)
		disp_fr(command_rfr)
	End Sub
	
	Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
		
	End Sub
	
	Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub

	Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click, Label12.Click
		
	End Sub
	
	''' <summary>
	''' Same positional scheme as above, with the scan letter in position 4.
	''' </summary>
	Private Sub Combo_Scan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Scan.SelectedIndexChanged
		Dim send1 As String
		send1 = ""
		If Combo_Scan.SelectedIndex = 0 Then
			rs_par.PAR_PART = "N"
			send1 = "S..N."
		ElseIf Combo_Scan.SelectedIndex = 1 Then 
			rs_par.PAR_PART = "F"
			send1 = "S..F."
		End If
		command_ws(send1)
		send_delay()
		disp_rs(command_rs)
		disp_fr(command_rfr)
	End Sub
	
	''' <summary>
	''' Two independent paths, each run only when its capability flag is set. The G path puts "A" or
	''' "M" in position 7. The MF path reads the RMF register from reply characters 6–9 and sets bit
	''' 15 for index 1 or clears it otherwise. For example, "0123" with index 1 becomes 8123 and
	''' "WMF8123" is sent, while "8123" with index 0 becomes "0123".
	''' </summary>
	Private Sub Combo_AGC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_AGC.SelectedIndexChanged
		Dim send1, msf As String
		Dim gtat As COM_RET
		Dim wdata As Integer
		send1 = ""
		If cam_par.EGP_ENBL = True Then
			If Combo_AGC.SelectedIndex = 1 Then
				send1 = "G.....A"
			Else
				send1 = "G.....M"
			End If
			send_data(send1)
			disp_rg(command_rg)
		End If
		
		
		
		If cam_par.MF_ENBL = True Then
			gtat = send_data("RMF")
			' A failed or refused read writes nothing, so the other bits of the register are kept.
			If gtat.com_err.Result And Len(gtat.com_data) > 0 Then
				msf = Mid(gtat.com_data, 6, 4)
			
				wdata = CInt(Val("&h" & msf))
			
				If Combo_AGC.SelectedIndex = 1 Then
				
					wdata = wdata Or &H8000&
				Else
					wdata = wdata And &H7FFF&
				End If
			
				' Hex drops leading zeros, so 0x0123 gives "123". The padding below restores the
				' four digits the WMF command carries.
				send1 = Hex(wdata)
			
				If Len(send1) = 1 Then
					send1 = "000" & send1
				ElseIf Len(send1) = 2 Then 
					send1 = "00" & send1
				ElseIf Len(send1) = 3 Then 
					send1 = "0" & send1
				End If
			
				send_data("WMF" & send1)
			End If
			
			disp_fr(command_rfr)
			disp_rg(command_rg)
		End If
	End Sub
	
	Private Sub _Label1_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
	End Sub
	
	Private Sub Label_Model_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_Model.Click
		
	End Sub
	
	''' <summary>
	''' form_par.MENU_CTRL holds the toggle state. At 0, bit 0 of the RMC register is cleared and
	''' the button reads "MENU OFF". At 1, bit 0 is set and the button reads "MENU ON". For example,
	''' "0005" at state 0 writes "WMC0004". A failed read leaves both the register and the state
	''' unchanged, but disp_cr still redraws.
	''' </summary>
	Private Sub Button_Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Menu.Click
		Dim msf As String
		Dim gtat As COM_RET
		Dim wdata As Integer
		Dim send1 As String
		
		send1 = ""
		If cam_par.MF_ENBL = True Then
			gtat = send_data("RMC")
			If gtat.com_err.Result Then
				If form_par.MENU_CTRL = 0 Then
					msf = Mid(gtat.com_data, 6, 4)
					wdata = CInt(Val("&h" & msf))
					wdata = wdata And &HFFFE&
					send1 = Hex(wdata)
					Button_Menu.Text = "MENU OFF"
					form_par.MENU_CTRL = 1
				ElseIf form_par.MENU_CTRL = 1 Then 
					msf = Mid(gtat.com_data, 6, 4)
					wdata = CInt(Val("&h" & msf))
					
					wdata = wdata Or &H1&
					send1 = Hex(wdata)
					Button_Menu.Text = "MENU ON"
					form_par.MENU_CTRL = 0
				End If
				If Len(send1) = 1 Then
					send1 = "000" & send1
				ElseIf Len(send1) = 2 Then 
					send1 = "00" & send1
				ElseIf Len(send1) = 3 Then 
					send1 = "0" & send1
				End If
				send_data("WMC" & send1)
			Else
				x = 0
			End If
			disp_cr(command_rcr)
		End If
	End Sub
	
	Private Sub _Label8_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label8_0.Click
		
	End Sub
	
	''' <summary>
	''' The extra parentheses pass the text by value, so send_data cannot change Text1.Text even
	''' through a ByRef parameter.
	''' </summary>
	Private Sub Button_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		send_data((Text1.Text))
	End Sub
	
	''' <summary>
	''' Toggles the direct-input window, tracking its state in form_par.DIRECT_CTRL and clearing
	''' both boxes each time it is shown. With ControlBox off the window has no title-bar buttons,
	''' so this menu item is the control shown here for hiding it.
	''' </summary>
	Private Sub DirectInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirectInputToolStripMenuItem.Click
		Form_DirectInput.ControlBox = False
		If form_par.DIRECT_CTRL = 0 Then
			DirectInputToolStripMenuItem.Checked = True
			Form_DirectInput.Text_Direct_Command.Text = ""
			Form_DirectInput.Text_Response.Text = ""
			Form_DirectInput.Show()
			Form_DirectInput.Visible = True
			form_par.DIRECT_CTRL = 1
		ElseIf form_par.DIRECT_CTRL = 1 Then 
			DirectInputToolStripMenuItem.Checked = False
			Form_DirectInput.Visible = False
			form_par.DIRECT_CTRL = 0
		End If
		
		
	End Sub
	
	Private Sub Label_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_info.Click
		
	End Sub
	
	Private Sub Labe_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Labe_O.Click
		
	End Sub
	
	''' <summary>
	''' Same read-modify-write of the RMC register as the menu button, but on bit 2. State 0 sets
	''' the bit and checks the item, so "0001" becomes "0005"; state 1 clears it with &amp;HFFFB.
	''' </summary>
	Private Sub TestPaternToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestPaternToolStripMenuItem.Click
		Dim gtat As COM_RET
		Dim msf, send1 As String
		Dim wdata As Integer
		
		send1 = ""
		If cam_par.MF_ENBL = True Then
			gtat = send_data("RMC")
			If gtat.com_err.Result Then
				If form_par.PATERN_CTRL = 0 Then
					msf = Mid(gtat.com_data, 6, 4)
					wdata = CInt(Val("&h" & msf))
					
					wdata = wdata Or &H4&
					
					send1 = Hex(wdata)
					TestPaternToolStripMenuItem.Checked = True
					form_par.PATERN_CTRL = 1
				ElseIf form_par.PATERN_CTRL = 1 Then 
					msf = Mid(gtat.com_data, 6, 4)
					wdata = CInt(Val("&h" & msf))
					
					wdata = wdata And &HFFFB&
					send1 = Hex(wdata)
					TestPaternToolStripMenuItem.Checked = False
					form_par.PATERN_CTRL = 0
				End If
				If Len(send1) = 1 Then
					send1 = "000" & send1
				ElseIf Len(send1) = 2 Then 
					send1 = "00" & send1
				ElseIf Len(send1) = 3 Then 
					send1 = "0" & send1
				End If
				send_data("WMC" & send1)
			Else
				x = 0
			End If
			disp_cr(command_rcr)
		End If
	End Sub
	
	Private Sub ValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueToolStripMenuItem.Click
		
	End Sub
	
	''' <summary>
	''' The choice is written to FCtool.ini. Gain and exposure are both redrawn, since their text
	''' depends on Value_form.
	''' </summary>
	Private Sub HexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HexToolStripMenuItem.Click
		DecimalToolStripMenuItem.Checked = False
		HexToolStripMenuItem.Checked = True
		ini_par.Value_form = "HEX"
		Write_IniFile("FCtool.ini", ini_par)
		disp_rg(command_rg)
		disp_exposure(command_rs.PAR_SVAL)
	End Sub
	
	''' <summary>
	''' Mirror of the hex choice. Since disp_exposure tests only for "HEX", any other Value_form
	''' shows decimal.
	''' </summary>
	Private Sub DecimalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecimalToolStripMenuItem.Click
		DecimalToolStripMenuItem.Checked = True
		HexToolStripMenuItem.Checked = False
		ini_par.Value_form = "DECIMAL"
		Write_IniFile("FCtool.ini", ini_par)
		disp_rg(command_rg)
		disp_exposure(command_rs.PAR_SVAL)
	End Sub
	
	''' <summary>
	''' Text_MGC holds two hex digits. The value steps up by one and stops at "FF", so "09" becomes
	''' "0A" and "0F" becomes "10"; a one-digit result is padded. The value goes in the field right
	''' after "G", for example "G10....".
	''' </summary>
	Private Sub Button_MGC_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MGC_UP.Click
		Dim s_data As Short
		Dim send1, send_data1 As String
		send_data1 = ""
		
		If Text_MGC.Text <> "FF" Then
			s_data = CShort(Val("&h" & Text_MGC.Text) + 1)
			send_data1 = Hex(s_data)
			If Len(send_data1) = 1 Then
				send_data1 = "0" & send_data1
			End If
			
			Text_MGC.Text = send_data1
		Else
			send_data1 = "FF"
		End If
		send1 = "G" & send_data1 & "...."
		command_wg(send1)
		send_delay()
		disp_rg(command_rg)
	End Sub
	
	''' <summary>
	''' Steps down by one and stops at "00". For example, "10" becomes "0F", which is sent as
	''' "G0F....".
	''' </summary>
	Private Sub Button_MGC_DN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_MGC_DN.Click
		Dim s_data As Short
		Dim send1, send_data1 As String
		send_data1 = ""
		If Val("&h" & Text_MGC.Text) <> 0 Then
			s_data = CShort(Val("&h" & Text_MGC.Text) - 1)
			send_data1 = Hex(s_data)
			If Len(send_data1) = 1 Then
				send_data1 = "0" & send_data1
			End If
			
			Text_MGC.Text = send_data1
		Else
			send_data1 = "00"
		End If
		send1 = "G" & send_data1 & "...."
		command_wg(send1)
		send_delay()
		disp_rg(command_rg)
	End Sub
	''' <summary>
	''' Pressing Enter sends the box text unchanged in the MGC field. Each gain box has its own
	''' position: MGC after "G", AGC after "G.", VRT after "G..", VRB after "G...", OFS after
	''' "G....". Other keys send nothing.
	''' </summary>
	Private Sub Text_MGC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_MGC.KeyPress
		Dim KeyAscii As String
		Dim send1 As String
		KeyAscii = e.KeyChar
		If KeyAscii = vbCr Then
			send1 = "G" & Text_MGC.Text & "...."
			command_wg(send1)
			send_delay()
			disp_rg(command_rg)
		End If
	End Sub
	
	''' <summary>
	''' The AGC value goes in the second field of the G command.
	''' </summary>
	Private Sub Text_AGC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_AGC.KeyPress
		Dim KeyAscii As String
		Dim send1 As String
		KeyAscii = e.KeyChar
		If KeyAscii = vbCr Then
			send1 = "G." & Text_AGC.Text & "..."
			command_wg(send1)
			send_delay()
			disp_rg(command_rg)
		End If
	End Sub
	
	''' <summary>
	''' The offset value goes in the last field, with no trailing dots.
	''' </summary>
	Private Sub Text_OFS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_OFS.KeyPress
		Dim KeyAscii As String
		Dim send1 As String
		KeyAscii = e.KeyChar
		If KeyAscii = vbCr Then
			send1 = "G...." & Text_OFS.Text
			command_wg(send1)
			send_delay()
			disp_rg(command_rg)
		End If
	End Sub
	
	''' <summary>
	''' VRT uses the third field of the G command.
	''' </summary>
	Private Sub Text_VRT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_VRT.KeyPress
		Dim KeyAscii As String
		Dim send1 As String
		KeyAscii = e.KeyChar
		If KeyAscii = vbCr Then
			send1 = "G.." & Text_VRT.Text & ".."
			command_wg(send1)
			send_delay()
			disp_rg(command_rg)
		End If
	End Sub
	
	''' <summary>
	''' VRB uses the fourth field of the G command.
	''' </summary>
	Private Sub Text_VRB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_VRB.KeyPress
		Dim KeyAscii As String
		Dim send1 As String
		KeyAscii = e.KeyChar
		If KeyAscii = vbCr Then
			send1 = "G..." & Text_VRB.Text & "."
			command_wg(send1)
			send_delay()
			disp_rg(command_rg)
		End If
		
	End Sub
	
	''' <summary>
	''' SUP uses the A command and is redrawn from command_ra through disp_ra rather than from the
	''' gain registers.
	''' </summary>
	Private Sub Text_SUP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_SUP.KeyPress
		Dim KeyAscii As String
		Dim send1 As String
		KeyAscii = e.KeyChar
		If KeyAscii = vbCr Then
			send1 = "A" & Text_SUP.Text & ".."
			command_wg(send1)
			send_delay()
			ra_par = command_ra()
			disp_ra(ra_par)
		End If
	End Sub
	
	''' <summary>
	''' Skipped while the box shows "-", meaning no value is held. Otherwise it uses the same
	''' step-and-stop-at-"FF" rule as the MGC button, placing the value in the offset field, for
	''' example "G....10".
	''' </summary>
	Private Sub Button_OFS_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OFS_UP.Click
		Dim send1, send_data1 As String
		Dim s_data As Short
		send_data1 = ""
		If Text_OFS.Text <> "-" Then
			If Text_OFS.Text <> "FF" Then
				s_data = CShort(Val("&h" & Text_OFS.Text) + 1)
				send_data1 = Hex(s_data)
				If Len(send_data1) = 1 Then
					send_data1 = "0" & send_data1
				End If
				
				Text_OFS.Text = send_data1
			Else
				send_data1 = "FF"
			End If
			
			
			send1 = "G...." & send_data1
			command_wg(send1)
			send_delay()
			disp_rg(command_rg)
		End If
	End Sub
	
End Class
