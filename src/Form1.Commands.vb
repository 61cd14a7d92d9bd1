' Drives a camera over a serial port with a framed text protocol, and keeps the tool's settings in
' an INI file. Every command goes through send_data, which wraps the text in STX/ETX, reads the
' reply up to ETX and classifies it as ACK, NAK or failure. The command_* functions slice
' fixed-position fields out of that reply into parameter structures, and disp_rg and disp_id put
' them on the form. The shared SerialPort1 must be opened (RS232C_port_set, com_open) before any
' command is sent. The flags in cam_par decide whether the ID and quick focus/lens queries are
' sent at all, and Read_IniFile, Make_IniFile and Write_IniFile read, create and rewrite the
' settings file line by line.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

#Region "id表示"
	''' <summary>
	''' Shows the camera ID in Label_info, or clears it for an empty ID. When cam_par.ID_ENBL is off
	''' it does nothing, so the label keeps its old text.
	''' </summary>
	Public Sub disp_id(ByVal str_id As String)

		Dim str_disp As String
		Dim id_cnt As Integer

		str_disp = ""

		'id使用の場合の処理
		If cam_par.ID_ENBL = False Then
			Exit Sub
		End If

		'idのチェック/表示
		id_cnt = Len(str_id)
		' A nonzero length converts to True, so any non-empty ID is shown.
		If id_cnt Then
			Label_info.Text = "ID: " & str_id
		Else
			Label_info.Text = ""
		End If

	End Sub
#End Region

#Region "低レベル関数"

	''' <summary>
	''' Shows the port dialog again and again until the chosen port opens and the camera answers an
	''' RV query with data, then returns that port number and baud text. Success is the only way out
	''' of the loop.
	''' </summary>
	Private Function RS232C_port_set() As COM_PARAMETER
		Dim bps As String
		Dim port_no As Integer
		Dim result_com_open As Boolean
		Dim result_RV As Boolean

		result_com_open = False
		result_RV = False

		Do
			Comset.ShowDialog()

			' The combo index is zero-based, so index 0 becomes port 1 (COM1).
			port_no = Comset.Combo_Port.SelectedIndex + 1
			If Comset.Combo_BPS.SelectedIndex = 0 Then
				bps = "9600"
			Else
				bps = "19200"
			End If

			Me.Refresh()

			result_com_open = (com_open(bps, port_no).Result)
			If result_com_open Then
				With send_data("RV")
					result_RV = .com_err.Result And Len(.com_data) > 0
					If result_RV Then
					Else
						' Closing before the next pass lets com_open reopen the same port.
						Call com_close()
						Call err_dialog1(CON_CAM_ERR)

						x = 0
					End If
				End With
			Else
				Call err_dialog1(CON_OPEN_ERR)
				Call com_close()

				x = 0
			End If
		Loop Until result_com_open And result_RV

		RS232C_port_set.Com_num = port_no
		RS232C_port_set.Com_baud = bps

	End Function

#End Region

#Region "命令関数"

	''' <summary>
	''' Queries RV and pulls the model name and version out of the reply into the labels. It returns
	''' False at once on a failed or empty reply.
	''' </summary>
	Public Function command_rv() As Boolean
		Dim sys_s As Integer
		Dim sys_e As Integer
		Dim model_name As String
		Dim model_ver As String
		Dim s As Integer
		Dim e As Integer

		model_name = ""
		model_ver = ""

		Do
			Me.Refresh()
			With send_data("RV")
				If .com_err.Result And Len(.com_data) > 0 Then

					' モデル名文字列
					sys_s = InStr(3, .com_data, "SYS. ", CompareMethod.Text)
					' The model name runs from just after "SYS. " to the next space, so a reply
					' containing "SYS. ABC V1.02A " gives "ABC".
					sys_e = InStr(sys_s + 5, .com_data, " ", CompareMethod.Text)
					model_name = Mid(.com_data, sys_s + 5, sys_e - sys_s - 5)

					' バージョン
					s = InStr(sys_e, .com_data, "V", CompareMethod.Text)
					e = InStr(s, .com_data, " ", CompareMethod.Text)
					' The version is the six characters starting at the first "V" after the name,
					' which is "V1.02A" in that example.
					model_ver = Mid(.com_data, s, 6)
				Else
					command_rv = False
					Exit Function
				End If
			End With
		Loop While model_name = ""

		Label_Model.Text = "MODEL : " & model_name
		Label_Version.Text = "VER: " & model_ver
		command_rv = True

	End Function

	''' <summary>
	''' Sends the caller's text as a complete command. send_data reads the reply, but it is
	''' discarded.
	''' </summary>
	Public Sub command_wg(ByVal gain_data As String)
		send_data(gain_data)
	End Sub

	''' <summary>
	''' Reads the gain settings with RG, starting from rg_par_ini so that unfilled fields keep their
	''' initial values. MGC, AGC, VRT, VRB and OFS are two characters each from position 4, and the
	''' two EGP flags are single characters at 14 and 15.
	''' </summary>
	Public Function command_rg() As RG_PARAMETER
		Dim result_com As Boolean

		command_rg = rg_par_ini
		Do
			With send_data("RG")
				' A NAK reply sets Result True with empty data, so the loop ends after the error
				' dialog and returns the initial values. Only transport failures repeat the query.
				result_com = .com_err.Result
				If result_com And Len(.com_data) > 0 Then
					command_rg.PAR_MGC = Mid(.com_data, 4, 2)
					command_rg.PAR_AGC = Mid(.com_data, 6, 2)
					command_rg.PAR_VRT = Mid(.com_data, 8, 2)
					command_rg.PAR_VRB = Mid(.com_data, 10, 2)
					command_rg.PAR_OFS = Mid(.com_data, 12, 2)
					command_rg.PAR_EGP1 = Mid(.com_data, 14, 1)
					command_rg.PAR_EGP2 = Mid(.com_data, 15, 1)
				Else
					Call err_dialog1(CON_CAM_ERR)
				End If
			End With
		Loop Until result_com

	End Function

	''' <summary>
	''' Reads SUP (positions 4-5), WC (6-7) and GM (8) from the RA reply, repeating with an error
	''' dialog until send_data reports Result True.
	''' </summary>
	Public Function command_ra() As RA_PARAMETER
		Dim result_com As Boolean

		command_ra = ra_par_ini
		result_com = False
		Do
			With send_data("RA")
				result_com = .com_err.Result
				' There is no length check here, so a NAK reply, which has empty data, sets all
				' three fields to empty strings.
				If result_com Then
					command_ra.PAR_SUP = Mid(.com_data, 4, 2)
					command_ra.PAR_WC = Mid(.com_data, 6, 2)
					command_ra.PAR_GM = Mid(.com_data, 8, 1)
				Else
					Call err_dialog1(CON_CAM_ERR)
				End If
			End With
		Loop Until result_com

	End Function
	''' <summary>
	''' Like command_wg, this sends the caller's text as the whole command and ignores the reply.
	''' </summary>
	Public Sub command_ws(ByVal shutter_data As String)
		send_data(shutter_data)

	End Sub

	''' <summary>
	''' Reads the one-character ASYC, LOW and PART flags at positions 4 to 6 and the four-character
	''' SVAL at 7-10. Retries and NAK are handled as in command_rg.
	''' </summary>
	Public Function command_rs() As RS_PARAMETER
		Dim result_com As Boolean

		command_rs = rs_par_ini
		result_com = False
		Do
			With send_data("RS")
				result_com = .com_err.Result
				If result_com And Len(.com_data) > 0 Then
					command_rs.PAR_ASYC = Mid(.com_data, 4, 1)
					command_rs.PAR_LOW = Mid(.com_data, 5, 1)
					command_rs.PAR_PART = Mid(.com_data, 6, 1)
					command_rs.PAR_SVAL = Mid(.com_data, 7, 4)
				Else
					Call err_dialog1(CON_CAM_ERR)
				End If
			End With
		Loop Until result_com
	End Function

	''' <summary>
	''' Returns the camera ID. It returns an empty string when IDs are disabled, when the query
	''' fails, or when the reply is too short.
	''' </summary>
	Public Function command_rid() As String
		Dim str_get As String
		Dim cnt_get As Integer

		str_get = ""
		command_rid = ""

		'IDコマンドが使用不能であれば空文字を返す
		If cam_par.ID_ENBL = False Then
			Exit Function
		End If

		With send_data("RID")
			cnt_get = Len(.com_data)
			If .com_err.Result And cnt_get > 6 Then
				' The ID starts at position 6 and stops before the last character, the ETX added
				' by send_data. A 10-character reply gives the 4 characters at positions 6-9.
				str_get = Mid(.com_data, 6, cnt_get - 6)
			Else
				str_get = ""
			End If
		End With

		command_rid = str_get

	End Function

	''' <summary>
	''' Returns four characters from position 6 of the RMF reply, or "----" when the query fails. It
	''' returns an empty string when MF_ENBL is off, so callers can tell "not supported" from "no
	''' answer".
	''' </summary>
	Public Function command_rfr() As String
		command_rfr = ""

		'クイックフォーカスコマンドが使用不能なら空文字を返す
		If cam_par.MF_ENBL = False Then
			Exit Function
		End If


		With send_data("RMF")
			If .com_err.Result Then
				command_rfr = Mid(.com_data, 6, 4)
			Else
				command_rfr = "----"
			End If
		End With


	End Function

	''' <summary>
	''' Works like command_rfr, but for the RMC query.
	''' </summary>
	Public Function command_rcr() As String
		command_rcr = ""
		'クイックレンズコマンドが使用不能なら空文字を返す
		If cam_par.MF_ENBL = False Then
			Exit Function
		End If

		With send_data("RMC")
			If .com_err.Result Then
				command_rcr = Mid(.com_data, 6, 4)
			Else
				command_rcr = "----"
			End If
		End With

	End Function

	''' <summary>
	''' Reads the ten high thresholds with RTH and then the ten low ones with RTL into one
	''' structure. Each query has its own retry loop.
	''' </summary>
	Public Function command_rt() As RTHL_PARAMETER
		Dim result_com As Boolean

		command_rt = rthl_par_ini
		result_com = False
		Do
			With send_data("RTH")
				result_com = .com_err.Result
				If result_com And Len(.com_data) > 0 Then

					' The ten thresholds are 4-character fields from position 5 in steps of 4, so
					' TH7 starts at 5 + 4*7 = 33. RTL uses the same layout.
					command_rt.PAR_RTH_SET.PAR_TH0 = Mid(.com_data, 5, 4)
					command_rt.PAR_RTH_SET.PAR_TH1 = Mid(.com_data, 9, 4)
					command_rt.PAR_RTH_SET.PAR_TH2 = Mid(.com_data, 13, 4)
					command_rt.PAR_RTH_SET.PAR_TH3 = Mid(.com_data, 17, 4)
					command_rt.PAR_RTH_SET.PAR_TH4 = Mid(.com_data, 21, 4)
					command_rt.PAR_RTH_SET.PAR_TH5 = Mid(.com_data, 25, 4)
					command_rt.PAR_RTH_SET.PAR_TH6 = Mid(.com_data, 29, 4)
					command_rt.PAR_RTH_SET.PAR_TH7 = Mid(.com_data, 33, 4)
					command_rt.PAR_RTH_SET.PAR_TH8 = Mid(.com_data, 37, 4)
					command_rt.PAR_RTH_SET.PAR_TH9 = Mid(.com_data, 41, 4)
				Else
					Call err_dialog1(CON_CAM_ERR)
				End If
			End With
		Loop Until result_com

		result_com = False
		Do
			' RTL is sent only after RTH has reported Result True.
			With send_data("RTL")
				result_com = .com_err.Result
				If result_com And Len(.com_data) > 0 Then

					command_rt.PAR_RTL_SET.PAR_TL0 = Mid(.com_data, 5, 4)
					command_rt.PAR_RTL_SET.PAR_TL1 = Mid(.com_data, 9, 4)
					command_rt.PAR_RTL_SET.PAR_TL2 = Mid(.com_data, 13, 4)
					command_rt.PAR_RTL_SET.PAR_TL3 = Mid(.com_data, 17, 4)
					command_rt.PAR_RTL_SET.PAR_TL4 = Mid(.com_data, 21, 4)
					command_rt.PAR_RTL_SET.PAR_TL5 = Mid(.com_data, 25, 4)
					command_rt.PAR_RTL_SET.PAR_TL6 = Mid(.com_data, 29, 4)
					command_rt.PAR_RTL_SET.PAR_TL7 = Mid(.com_data, 33, 4)
					command_rt.PAR_RTL_SET.PAR_TL8 = Mid(.com_data, 37, 4)
					command_rt.PAR_RTL_SET.PAR_TL9 = Mid(.com_data, 41, 4)
				Else
					Call err_dialog1(CON_CAM_ERR)
				End If
			End With
		Loop Until result_com

	End Function

#End Region

#Region "更に低レベルな関数(com_open/com_close/com_wr)"

	'通信ポート初期化
	Public Function com_open(ByRef BPS As Object, ByRef port_number As Object) As COM_ERROR
		' With Option Strict Off, the BPS object, passed as "9600" or "19200", is converted to an
		' integer here.
		SerialPort1.BaudRate = BPS
		SerialPort1.StopBits = IO.Ports.StopBits.One
		SerialPort1.DataBits = 8
		SerialPort1.Parity = IO.Ports.Parity.None
		' Str puts a leading space before a positive number, so Mid from position 2 takes its
		' first digit. Port 3 becomes "COM3", and only that one digit is kept.
		SerialPort1.PortName = "COM" & Mid(Str(port_number), 2, 1)
		' This 1000 ms limit bounds how long send_data's ReadLine waits before it throws.
		SerialPort1.ReadTimeout = 1000


		'ポートのオープン
		Try
			SerialPort1.Open()
		Catch
			com_open.Result = False
			com_open.Error_code = Err.Number
			Exit Function
		End Try

		com_open.Result = True
		com_open.Error_code = 0
	End Function

	'通信クローズ
	Public Sub com_close()

		' Errors from Close are swallowed, so callers can close the port even when it never
		' opened.
		Try
			'通信ポートを閉じます
			SerialPort1.Close()

		Catch ex As Exception

		End Try
	End Sub

	'通信出力関数
	Public Function send_data(ByRef sd As String) As COM_RET
		' Sends one framed command and returns the reply with its ETX restored. ACK gives Result
		' True and code 0 with data, and NAK gives Result True and code 1 with empty data. Any
		' other reply, or a timeout, gives Result False and code 2.
		Dim txt_field As String
		Dim send_text As String
		Dim result As String

		txt_field = ""
		send_text = ""
		result = ""

		send_text = Chr(CON_STX) & sd & Chr(CON_ETX)
		Try
			' A failed write sets code 1, but execution still goes on to the read below, whose
			' outcome replaces it.
			SerialPort1.Write(send_text)
		Catch ex As Exception
			x = SerialPort1.ReadBufferSize
			'リターンの設定
			send_data.com_data = ""
			send_data.com_err.Result = False
			send_data.com_err.Error_code = 1
		End Try
		Text1.Text = send_text	'デバッグ用の出力

		' With NewLine set to ETX, ReadLine returns everything before the ETX, so one reply frame
		' is read as one line.
		SerialPort1.NewLine = Chr(CON_ETX)
		'返信文字列の読み込み
		Try
			result = SerialPort1.ReadLine()
		Catch ex As Exception

			send_data.com_err.Result = False
			send_data.com_err.Error_code = 2
			txt_field = vbNullString
			DebugData.Text = ex.Message
			GoTo send_data_2
		End Try

		' Adding ETX back keeps field positions and lengths matching the full frame, and
		' command_rid relies on that last character.
		txt_field = result & Chr(CON_ETX)

		'返信コマンドの種類から、正常(Chr(6))/エラー(Chr(21))を判断
		If Mid(txt_field, 2, 1) = Chr(CON_NAK) Then

			' The status byte is at position 2. A NAK reply counts as delivered but carries no
			' data.
			send_data.com_err.Result = True
			send_data.com_err.Error_code = 1
			txt_field = vbNullString

		ElseIf Len(txt_field) >= 3 And Mid(txt_field, 2, 1) = Chr(CON_ACK) Then

			' An ACK reply is accepted only if it is at least three characters long.
			send_data.com_err.Result = True
			send_data.com_err.Error_code = 0

		Else
			send_data.com_err.Result = False
			send_data.com_err.Error_code = 2
			txt_field = vbNullString
		End If

' The read failure and every reply case end here, so the debug box and the returned data match.
send_data_2:
		Text2.Text = txt_field 'デバッグ用の出力
		send_data.com_data = txt_field

	End Function
#End Region

#Region "FC-Tool.iniファイル設定項目"

	'INIファイル読み出し( <- FCTool.ini)
	Private Function Read_IniFile(ByVal file_name As String) As INI_PARAMETER
		' Parses keys by fixed prefixes and character positions, starting from defaults (COM1,
		' 9600, COMPACT, DECIMAL, LOW) that missing keys fall back to. For "ComPort=COM3" the port
		' comes from the twelfth character, giving 3. Result is True only when a line starting
		' "[FCTool" is found.
		Dim ini_run As Boolean
		Dim ini_file As Integer
		Dim LineCount As Integer
		Dim str_line As String
		Dim str_key As String
		Dim str_sub As String
		Dim port_tmp As Integer
		Dim win_mode As String
		Dim val_mode As String

		'デフォルト設定
		str_key = "LOW"
		str_sub = "9600"
		port_tmp = 1
		win_mode = "COMPACT"
		val_mode = "DECIMAL"

		ini_run = False
		ini_file = FreeFile()

		'ファイルオープン
		Try
			FileOpen(ini_file, file_name, OpenMode.Input)
		Catch
			'オープンエラーのとき FC-Toolのデフォルト設定
			Read_IniFile.Result = False
			GoTo Read_IniFile_End
		End Try

		'読み込みループ
		LineCount = 0   ' 行数をカウントする
		Do While Not EOF(ini_file) ' Check for end of file.
			LineCount = LineCount + 1
			str_line = LineInput(ini_file) ' 行単位で読み込む

			' 読み込んだ行をチェックする
			If Mid(str_line, 1, 2) = "//" Then

				'コメント行のとき

			ElseIf Mid(str_line, 1, 8) = "ComPort=" Then

				'ComPort項目のとき
				port_tmp = Val(Mid(str_line, 12, 1))
				x = port_tmp

			ElseIf Mid(str_line, 1, 9) = "BaudRate=" Then

				'BaudRate項目のとき
				If Mid(str_line, 10, 5) = "19200" Then
					' Only the exact text "19200" selects that rate; any other value falls back to
					' 9600.
					str_sub = "19200"
				Else
					str_sub = "9600"
				End If

			ElseIf Mid(str_line, 1, 8) = "WinSize=" Then

				'WinSize項目のとき
				If Mid(str_line, 9, 5) = "FULL" Then
					win_mode = "FULL"
				Else
					win_mode = "COMPACT"
				End If

			ElseIf Mid(str_line, 1, 8) = "ValForm=" Then

				'ValForm項目のとき
				If Mid(str_line, 9, 3) = "HEX" Then
					val_mode = "HEX"
				Else
					val_mode = "DECIMAL"
				End If

			ElseIf Mid(str_line, 1, 10) = "DlgHeight=" Then

				'高さ調節項目のとき
				If Mid(str_line, 11, 4) = "HIGH" Then
					str_key = "HIGH"
				Else
					str_key = "LOW"
				End If

			ElseIf Mid(str_line, 1, 7) = "[FCTool" Then

				'タイトル行
				ini_run = True
			Else
			End If
		Loop

		''高さ設定の反映
		If str_key = "HIGH" Then
			' The dialog height is applied here to P_LANGUAGE (HIGH gives 1, anything else 0) and
			' is not part of the returned structure.
			Me.P_LANGUAGE = 1
		Else
			Me.P_LANGUAGE = 0
		End If

		''返り値代入
		If ini_run = False Then
		Else
			Read_IniFile.Result = True
		End If
Read_IniFile_End:
		' Both a normal read and an open failure reach this point, so the returned settings are
		' filled in either way.
		Read_IniFile.Com_par.Com_baud = str_sub
		Read_IniFile.Com_par.Com_num = port_tmp
		Read_IniFile.Window_size = win_mode
		Read_IniFile.Value_form = val_mode
		FileClose(ini_file)

	End Function

	'INIファイル作成関数
	Private Function Make_IniFile(ByVal file_name As String) As Boolean
		' Creates a fresh settings file in four sections with the defaults COM1, 9600, COMPACT and
		' DECIMAL. The dialog height is HIGH only when ENG_MODE.def can be opened from the current
		' directory. Returns False if the file cannot be created.
		Dim ini_file As Integer
		Dim open_err As Integer
		Dim str_key As String
		Dim str_write As String

		''デフォルト設定
		str_key = "LOW"

		''ENG_MODE.defファイルがあるときは「高さ=HIGH」にする
		ini_file = FreeFile()
		open_err = 0
		Try
			FileOpen(ini_file, "ENG_MODE.def", OpenMode.Input)
		Catch
			open_err = 1
		End Try

		If open_err = 0 Then
			str_key = "HIGH"
			FileClose(ini_file)
		Else
			str_key = "LOW"
		End If

		''ファイルオープン
		str_write = ""
		ini_file = FreeFile()
		Try
			FileOpen(ini_file, file_name, OpenMode.Output)
		Catch
			Make_IniFile = False
			GoTo Make_IniFile_End
		End Try

		''FCTool.ini書き込み
		str_write = "[FCTool (Ver.1.1)]" & vbNewLine

		' Print adds no line break, so each string carries its own vbNewLine.
		Print(ini_file, str_write)

		Print(ini_file, vbNewLine)

		''COM設定の出力
		str_write = "[COM Port]" & vbNewLine
		Print(ini_file, str_write)
		str_write = "ComPort=COM" & "1" & vbNewLine
		Print(ini_file, str_write)
		str_write = "BaudRate=9600" & vbNewLine
		Print(ini_file, str_write)

		Print(ini_file, vbNewLine)

		''その他の設定の出力
		str_write = "[Other Settings]" & vbNewLine
		Print(ini_file, str_write)

		''ウィンドウ機能の出力(新規作成なのでCOMPACT)
		str_write = "WinSize=COMPACT" & vbNewLine
		Print(ini_file, str_write)

		''値表示形式の出力(新規作成なのでDECIMAL)
		str_write = "ValForm=DECIMAL" & vbNewLine
		Print(ini_file, str_write)

		Print(ini_file, vbNewLine)

		''高さ調節項目の出力
		str_write = "[Dialog Height]" & vbNewLine
		Print(ini_file, str_write)
		str_write = "DlgHeight=" & str_key & vbNewLine
		Print(ini_file, str_write)

		Print(ini_file, vbNewLine)

		Make_IniFile = True
Make_IniFile_End:
		FileClose(ini_file)
	End Function

	'INIファイル置き換え書き込み関数
	Private Function Write_IniFile(ByVal file_name As String, ByVal ini_par As INI_PARAMETER) As Boolean
		' Rewrites the file in place. Every line is read, and the ComPort, BaudRate, WinSize and
		' ValForm values are replaced from ini_par. All other lines, including DlgHeight, stay as
		' they are, and the text is written back over the file. Keys missing from the file are not
		' added.
		Dim LineCount As Integer
		Dim str_line As String
		Dim str_write As String
		Dim ini_file As Integer

		''ファイル操作用変数のデフォルト設定
		str_write = ""
		ini_file = FreeFile()

		''開く
		Try
			FileOpen(ini_file, file_name, OpenMode.Input)
		Catch
			Write_IniFile = False
			GoTo Write_IniFile_End
		End Try

		''文字すげ替え用ループ
		LineCount = 0   ' 行数をカウントする
		Do While Not EOF(ini_file) ' Check for end of file.
			LineCount = LineCount + 1
			str_line = LineInput(ini_file) ' 行単位で読み込む
			If Mid(str_line, 1, 8) = "ComPort=" Then ' 該当番号を書き換え 
				' Uses the same single-digit conversion as com_open, so port 3 is written as
				' "ComPort=COM3" and Read_IniFile reads it back from the twelfth character.
				str_line = "ComPort=COM" & Mid(Str(ini_par.Com_par.Com_num), 2, 1)
			End If
			If Mid(str_line, 1, 9) = "BaudRate=" Then ' 該当番号を書き換え 
				str_line = "BaudRate=" & ini_par.Com_par.Com_baud
			End If
			If Mid(str_line, 1, 8) = "WinSize=" Then ' 該当番号を書き換え 
				str_line = "WinSize=" & ini_par.Window_size
			End If
			If Mid(str_line, 1, 8) = "ValForm=" Then ' 該当番号を書き換え 
				str_line = "ValForm=" & ini_par.Value_form
			End If
			str_write = str_write & str_line & vbNewLine
		Loop
		' The file must be closed before the same file number is reopened for output.
		FileClose(ini_file)

		''置き換え書き込み
		Try
			FileOpen(ini_file, file_name, OpenMode.Output)
			Print(ini_file, str_write)
		Catch
			Write_IniFile = False
			GoTo Write_IniFile_End
		End Try
		Write_IniFile = True
Write_IniFile_End:
		FileClose(ini_file)

	End Function

#End Region


#Region " ディレイ処理 "
	''' <summary>
	''' Waits about one second while pumping window messages, and ends early once Timer1 is
	''' disabled. DateAndTime.Timer counts seconds since midnight.
	''' </summary>
	Private Sub send_delay()

		Dim t_sec As Single

		'遅延処理
		t_sec = DateAndTime.Timer
		While Timer1.Enabled And t_sec + 1 > DateAndTime.Timer
			System.Windows.Forms.Application.DoEvents()
		End While

	End Sub

#End Region

#Region "レンジゲイン表示"

	''' <summary>
	''' Fills the text boxes from the RG fields, showing "-" for empty ones, then shows the gain and
	''' offset values and sets the two scroll bars.
	''' </summary>
	Private Sub disp_rg(ByVal rg_parameter As RG_PARAMETER)

		Dim g_value As String

		g_value = ""

		'現在のゲインセットアップ(マニュアル用)
		If rg_parameter.PAR_MGC = "" Then
			Text_MGC.Text = "-"
		Else
			Text_MGC.Text = rg_parameter.PAR_MGC
		End If
		'RG_AGC
		If rg_parameter.PAR_AGC = "" Then
			Text_AGC.Text = "-"
		Else
			Text_AGC.Text = rg_parameter.PAR_AGC
		End If
		'PAR_VRT
		If rg_parameter.PAR_VRT = "" Then
			Text_VRT.Text = "-"
		Else
			Text_VRT.Text = rg_parameter.PAR_VRT
		End If
		'PAR_VRB
		If rg_parameter.PAR_VRB = "" Then
			Text_VRB.Text = "-"
		Else
			Text_VRB.Text = rg_parameter.PAR_VRB
		End If
		'RG_OFS
		Text_OFS.Text = rg_parameter.PAR_OFS
		If rg_parameter.PAR_OFS = "" Then
			Text_OFS.Text = "-"
		Else
			Text_OFS.Text = rg_parameter.PAR_OFS
		End If

		'表示項目の塗分け
		If cam_par.EGP_ENBL Then
			' When EGP is supported, an EGP1 flag starting with "A" selects AGC (index 1);
			' anything else selects MGC.
			If Mid(rg_parameter.PAR_EGP1, 1, 1) = "A" Then
				Combo_AGC.SelectedIndex = 1
			Else
				Combo_AGC.SelectedIndex = 0
			End If
		End If

		'Gain_val表示
		'スライダー表示
		If cam_par.MF_ENBL Or cam_par.EGP_ENBL Then
			' With either feature enabled, the combo choice decides which gain is shown. Otherwise
			' the manual gain is always used.
			If Combo_AGC.SelectedIndex = 1 Then

				'AGC選択時の表示
				g_value = rg_parameter.PAR_AGC
				Label_G.Text = "AGC:"
				Combo_AGC.Text = "AGC"
			Else

				'MGC選択時の表示
				g_value = rg_parameter.PAR_MGC
				Label_G.Text = "MGC:"
				Combo_AGC.Text = "MGC"
			End If
		Else
			g_value = rg_parameter.PAR_MGC
		End If

		If ini_par.Value_form = "DECIMAL" Then
			' The fields are hexadecimal text, so "1F" shows as 31 in decimal mode or as "H' 1F"
			' in hex mode. An empty field gives Val("&h") = 0.
			Gain_val.Text = CType(Val("&h" & g_value), String)
			Ofs_val.Text = CType(Val("&h" & rg_parameter.PAR_OFS), String)
		Else
			Gain_val.Text = "H' " & g_value
			Ofs_val.Text = "H' " & rg_parameter.PAR_OFS
		End If
		' The scroll bars get the same hex-to-integer values, which must lie within each bar's
		' Minimum and Maximum.
		HScroll1(0).Value = CInt(Val("&h" & g_value))
		HScroll1(1).Value = CInt(Val("&h" & rg_parameter.PAR_OFS))
	End Sub

#End Region

End Class
