' One short test for each thing the user does, through Form1 as the program starts it, against the
' camera stand-in.
Imports System.IO

''' <summary>
''' The "forms" collection makes xUnit run these tests one after another rather than in parallel
''' within that collection. Each test drives the same forms and the ini file in the working
''' directory.
''' </summary>
<Collection("forms")>
Public Class Form1Tests

    <Fact>
    Public Sub First_start_asks_the_port_then_reads_and_shows_everything()
        Using rig As New Rig()
            ' With an empty ini the program starts from scratch. Both dialogs are answered with
            ' OK, and every value is then checked against the Camera defaults.
            rig.Run(Sub(f)
                        ' The model and version come from the RV reply "SYS. STANDIN V01.00".
                        Assert.Equal("MODEL : STANDIN", f.Label_Model.Text)
                        Assert.Equal("VER: V01.00", f.Label_Version.Text)
                        ' MGC is held as hex 20 and shown in decimal as 32, while SUP on the next
                        ' line stays in hex.
                        Assert.Equal("32", f.Gain_val.Text)
                        Assert.Equal("3F", f.Text_SUP.Text)
                        Assert.Equal("ID: CAM-01", f.Label_info.Text)
                        ' MC then MF, the defaults 0001 and 0000, joined by a dot.
                        Assert.Equal("0001.0000", f.Label_MF.Text)
                        ' MC 0001 has bit 0 set, so the menu reads ON.
                        Assert.Equal("MENU ON", f.Button_Menu.Text)
                        Assert.Equal("FULL", f.Command10.Text)
                        ' Height 214 is the compact window. Command10 names the size it switches
                        ' to, which is 418 for FULL.
                        Assert.Equal(214, f.Height)
                    End Sub, iniText:="", answers:={Rig.Click("OK"), Rig.Click("OK")})
            ' Each Answered entry starts with the dialog's title followed by |, in the order the
            ' dialogs were answered.
            Assert.StartsWith("FCTool|", rig.Answered(0))
            Assert.StartsWith("FCTool (COM settings)|", rig.Answered(1))
            ' Comset's OK saves the chosen port, COM1, to the ini.
            Assert.Contains("ComPort=COM1", rig.IniText())
        End Using
    End Sub

    <Fact>
    Public Sub A_port_that_does_not_open_shows_the_error_and_goes_back_to_Comset()
        Using rig As New Rig()
            ' The ini names COM2, which fails to open, so the answer at index 1 is the error
            ' dialog whose button reads OK.
            rig.Run(Sub(f) Assert.Equal("MODEL : STANDIN", f.Label_Model.Text), Rig.Ini(com:=2),
                    {Rig.Click("OK"), Rig.Click("OK"),
                     Sub(c)
                         ' Refused makes the Camera reply NAK to RV. Once COM1 opens, the version
                         ' read fails and err_dialog1 shows CON_CAM_ERR with a RETRY button.
                         rig.Camera.Refused.Add("RV")
                         ' Index 0 is COM1.
                         CType(c, Comset).Combo_Port.SelectedIndex = 0
                         Rig.ButtonOf(c, "OK").PerformClick()
                     End Sub,
                     Rig.Click("RETRY"),
                     Sub(c)
                         ' Clearing the refusal before the second OK lets the version read
                         ' succeed, so the run reaches Form1.
                         rig.Camera.Refused.Clear()
                         Rig.ButtonOf(c, "OK").PerformClick()
                     End Sub})
            ' err_dialog1 builds the name from SelectedIndex 1: Str(2) is " 2", Mid drops the
            ' space, and the result is COM2.
            Assert.Contains("COM2: Port open Error !", rig.Answered(1))
            ' a camera that answers RV with NAK is no camera: RETRY goes back to Comset
            Assert.Contains("No camera found !", rig.Answered(3))
            Assert.StartsWith("FCTool (COM settings)|", rig.Answered(4))
            ' The port chosen in the last Comset, COM1, is saved rather than the COM2 read from
            ' the ini.
            Assert.Contains("ComPort=COM1", rig.IniText())
        End Using
    End Sub

    <Fact>
    Public Sub Show_settings_locks_port_speed_and_quit_while_open()
        Using rig As New Rig()
            Dim locked As Boolean
            rig.Run(Sub(f)
                        ' ShowDialog blocks, so the answer for Comset is set up before the click
                        ' and checks the locks while the dialog is still open.
                        rig.Answer(Sub(c)
                                       Dim s As Comset = CType(c, Comset)
                                       locked = Not (s.Combo_Port.Enabled Or s.Combo_BPS.Enabled Or s.Command_quit.Enabled)
                                       Rig.ButtonOf(c, "OK").PerformClick()
                                   End Sub)
                        f.ShowSettingsToolStripMenuItem.PerformClick()
                        Assert.True(locked)
                        ' The same Comset instance is read after it closes, by which point the
                        ' menu handler has enabled the three controls again.
                        Dim shown As Comset = Rig.Forms().Comset
                        Assert.True(shown.Combo_Port.Enabled And shown.Combo_BPS.Enabled And shown.Command_quit.Enabled)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Manual_gain_from_buttons_box_and_bar()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' The default MGC is hex 20, so one step up writes 21.
                        f.Button_MGC_UP.PerformClick()
                        Assert.Equal("21", rig.Camera.Current.Gain(0))
                        Rig.Type(f.Text_MGC, "1F")
                        Assert.Equal("1F", rig.Camera.Current.Gain(0))
                        ' Hex 1F is 31, shown in decimal.
                        Assert.Equal("31", f.Gain_val.Text)
                        ' Dragging the bar to 64 writes hex 40.
                        Rig.Drag(f.HScroll1(0), 64)
                        Assert.Equal("40", rig.Camera.Current.Gain(0))
                        Assert.Equal("64", f.Gain_val.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Agc_level_vrt_and_vrb_go_to_their_fields()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' AGC goes from 40 up to 41, VRT from 80 down to 7F and VRB from 7F up to
                        ' 80, each landing only in its own G field. For VRT the frame G..7F..
                        ' splits as skip, skip, 7F, skip, skip, which leaves the EGP field unset.
                        f.Button_AGC_UP.PerformClick()
                        f.Button_VRT_DN.PerformClick()
                        f.Button_VRB_UP.PerformClick()
                        Assert.Equal({"20", "41", "7F", "80", "10"}, rig.Camera.Current.Gain)
                        ' Typing into the box writes the fourth G field directly, and the value is
                        ' read back.
                        Rig.Type(f.Text_VRB, "55")
                        Assert.Equal("55", rig.Camera.Current.Gain(3))
                        Assert.Equal("55", f.Text_VRB.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Offset_from_buttons_box_and_bar()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' Offset 10 hex plus one is 11, shown in decimal as 17.
                        f.Button_OFS_UP.PerformClick()
                        Assert.Equal("11", rig.Camera.Current.Gain(4))
                        Assert.Equal("17", f.Ofs_val.Text)
                        Rig.Type(f.Text_OFS, "0A")
                        Assert.Equal("0A", rig.Camera.Current.Gain(4))
                        ' 100 on the bar is written as hex 64.
                        Rig.Drag(f.HScroll1(1), 100)
                        Assert.Equal("64", rig.Camera.Current.Gain(4))
                        Assert.Equal("100", f.Ofs_val.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Suppression_is_written_and_read_back()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' SUP 3F stepped up is 40, sent as A40.., which fills only the first A
                        ' field.
                        f.Button_SUP_UP.PerformClick()
                        Assert.Equal("40", rig.Camera.Current.Analog(0))
                        Rig.Type(f.Text_SUP, "2A")
                        Assert.Equal("2A", rig.Camera.Current.Analog(0))
                        Assert.Equal("2A", f.Text_SUP.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Agc_choice_sets_egp_and_bit_15()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' Index 1 selects AGC, so EGP becomes A and MF bit 15 is set, giving 8000
                        ' hex. The gain label then shows the AGC field, 40 hex, as 64.
                        f.Combo_AGC.SelectedIndex = 1
                        Assert.Equal("A", rig.Camera.Current.Egp)
                        Assert.Equal("8000", rig.Camera.MF)
                        Assert.Equal("AGC:", f.Label_G.Text)
                        Assert.Equal("64", f.Gain_val.Text)
                        ' Index 0 returns to MGC and clears bit 15 again.
                        f.Combo_AGC.SelectedIndex = 0
                        Assert.Equal("M", rig.Camera.Current.Egp)
                        Assert.Equal("0000", rig.Camera.MF)
                        Assert.Equal("MGC:", f.Label_G.Text)
                        ' a failed MF read writes nothing, so the other bits stay
                        rig.Camera.MF = "0123"
                        ' Bit 15 is clear in 0123, so a write built from a good read would have
                        ' given 8123.
                        rig.Camera.Refused.Add("RMF")
                        f.Combo_AGC.SelectedIndex = 1
                        Assert.Equal("0123", rig.Camera.MF)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Exposure_control_switch_and_nh_modes()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' The first click ticks EXT and selects switch mode with the default digit
                        ' 3, framed as S300.
                        Rig.Raise(f.Check_ext, "OnClick", EventArgs.Empty)
                        Assert.Equal("S300", rig.Camera.Current.Sval())
                        ' Value_ctrl(1) raises the digit to 4, and the exposure label shows 2 to
                        ' that power, 16.
                        f.Value_ctrl(1).PerformClick()
                        Assert.Equal("S400", rig.Camera.Current.Sval())
                        Assert.Equal("4", f.SSW_Text.Text)
                        Assert.Equal("16", f.Label_Exp.Text)
                        ' EXT ticked by the program (LOAD of a preset saved in switch mode) sets the controls up as a click does
                        f.Combo_save.SelectedIndex = 1
                        ' The preset is saved in switch mode at digit 4, and EXT is unticked
                        ' before the preset is loaded back.
                        f.Button_save.PerformClick()
                        Rig.Raise(f.Check_ext, "OnClick", EventArgs.Empty)
                        f.Combo_load.SelectedIndex = 1
                        f.Button_load.PerformClick()
                        ' The loaded S400 steps to S500, and 2 to the 5th is 32.
                        f.Value_ctrl(1).PerformClick()
                        Assert.Equal("S500", rig.Camera.Current.Sval())
                        Assert.Equal("32", f.Label_Exp.Text)
                        ' nH mode sends 0064, which is hex for 100.
                        f.Option_nH.Checked = True
                        Assert.Equal("0064", rig.Camera.Current.Sval())
                        ' 300 on the bar is 012C hex.
                        Rig.Drag(f.HScroll1(2), 300)
                        Assert.Equal("012C", rig.Camera.Current.Sval())
                        Assert.Equal("300", f.Label_Exp.Text)
                        ' Clicking EXT again returns the camera to internal exposure.
                        Rig.Raise(f.Check_ext, "OnClick", EventArgs.Empty)
                        Assert.Equal("I", rig.Camera.Current.Exposure)
                        ' and unticked by the program (REFRESH finds the camera internal) locks SW and nH
                        Rig.Raise(f.Check_ext, "OnClick", EventArgs.Empty)
                        ' The Camera's exposure is changed directly, so only the reread done by
                        ' Command1 can untick EXT.
                        rig.Camera.Current.Exposure = "I"
                        f.Command1.PerformClick()
                        Assert.False(f.Check_ext.Checked Or f.Option_SW.Enabled Or f.Option_nH.Enabled)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Mode_combos_write_and_labels_follow()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' Index 1 of each combo picks the second letter of its pair (M/A, H/L,
                        ' N/F), which are the only letters the Camera's S frame accepts.
                        f.Combo_Async.SelectedIndex = 1
                        f.Combo_Low.SelectedIndex = 1
                        f.Combo_Scan.SelectedIndex = 1
                        Assert.Equal({"A", "L", "F"}, rig.Camera.Current.Mode)
                        Assert.Equal("ASYC LOW PART", f.Label_mode1.Text & " " & f.Label_Mode2.Text & " " & f.Label_Mode3.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Presets_save_and_load()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' MGC goes to 21 and is saved as preset B at index 2. A second step to 22
                        ' is then undone by loading B.
                        f.Button_MGC_UP.PerformClick()
                        f.Combo_save.SelectedIndex = 2
                        f.Button_save.PerformClick()
                        Assert.Equal("21", rig.Camera.Presets("B"c).Gain(0))
                        f.Button_MGC_UP.PerformClick()
                        f.Combo_load.SelectedIndex = 2
                        f.Button_load.PerformClick()
                        Assert.Equal("21", rig.Camera.Current.Gain(0))
                        Assert.Equal("21", f.Text_MGC.Text)
                        Assert.Equal("B", f.label_LastLoaded.Text)
                        ' LOAD is disabled right after a load, and the label names the preset that
                        ' was loaded.
                        Assert.False(f.Button_load.Enabled)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Menu_button_flips_bit_0()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' MC 0001 has bit 0 set, so flipping it gives 0000.
                        f.Button_Menu.PerformClick()
                        Assert.Equal("0000", rig.Camera.MC)
                        Assert.Equal("MENU OFF", f.Button_Menu.Text)
                        f.Button_Menu.PerformClick()
                        Assert.Equal("0001", rig.Camera.MC)
                        Assert.Equal("MENU ON", f.Button_Menu.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Test_pattern_flips_bit_2()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' Bit 2 is worth 4, so 0001 becomes 0005 and then goes back.
                        f.TestPaternToolStripMenuItem.PerformClick()
                        Assert.Equal("0005", rig.Camera.MC)
                        Assert.True(f.TestPaternToolStripMenuItem.Checked)
                        f.TestPaternToolStripMenuItem.PerformClick()
                        Assert.Equal("0001", rig.Camera.MC)
                        Assert.False(f.TestPaternToolStripMenuItem.Checked)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Flag_editor_writes_cr_and_fr_and_opens_again()
        Using rig As New Rig()
            Dim titles As New List(Of String)
            ' Each answer records the form's title with the state of check box 0, toggles one bit,
            ' writes and closes. The next opening then shows whether the form reads the camera
            ' again.
            Dim edit = Function(bit As Integer) As Action(Of Form)
                           Return Sub(m)
                                      Dim flags As Form_MFset = CType(m, Form_MFset)
                                      titles.Add(flags.Label_Title.Text & flags.Check_boxes(0).Checked)
                                      Rig.Raise(flags.Check_boxes(bit), "OnClick", EventArgs.Empty)
                                      Rig.ButtonOf(m, "WRITE").PerformClick()
                                      Rig.ButtonOf(m, "CLOSE").PerformClick()
                                  End Sub
                       End Function
            rig.Run(Sub(f)
                        ' The three answers, in order, are CR bit 2, FR bit 15 and CR bit 2 again.
                        rig.Answer(edit(2), edit(15), edit(2))
                        f.CRToolStripMenuItem.PerformClick()
                        ' 0001 with bit 2 set is 0005, bit 15 alone is 8000, and toggling bit 2
                        ' again gives 0001.
                        Assert.Equal("0005", rig.Camera.MC)
                        f.FRFlagsToolStripMenuItem.PerformClick()
                        Assert.Equal("8000", rig.Camera.MF)
                        f.CRToolStripMenuItem.PerformClick()
                        Assert.Equal("0001", rig.Camera.MC)
                        ' MC and MF after the writes, joined by a dot.
                        Assert.Equal("0001.8000", f.Label_MF.Text)
                    End Sub)
            ' Bit 0 of MC shows True both times CR opens, while FR starts at 0000, so its bit 0 is
            ' False.
            Assert.Equal({"CR =True", "FR =False", "CR =True"}, titles)
        End Using
    End Sub

    <Fact>
    Public Sub Camera_id_is_written_and_shown()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        rig.Answer(Sub(c)
                                       ' Write sends the new ID, the Camera stores it, and the
                                       ' main label follows.
                                       CType(c, Form_CamID).Text_IDinfo.Text = "CAM-99"
                                       Rig.ButtonOf(c, "WRITE").PerformClick()
                                       Rig.ButtonOf(c, "CLOSE").PerformClick()
                                   End Sub)
                        f.CAMIDToolStripMenuItem.PerformClick()
                        Assert.Equal("CAM-99", rig.Camera.ID)
                        Assert.Equal("ID: CAM-99", f.Label_info.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Store_in_camera_after_confirming()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' The answers are OK for the configuration store, Cancel for the first ID
                        ' store and OK for the second. MessageBox returns 1 for OK.
                        rig.Answer(Rig.Click("OK"), Rig.Click("Cancel"), Rig.Click("OK"))
                        f.ConfigurationToolStripMenuItem.PerformClick()
                        ' SMC copies the current settings into Stored.
                        Assert.NotNull(rig.Camera.Stored)
                        f.CAMIDToolStripMenuItem1.PerformClick()
                        ' Cancel sends no SID, so StoredID stays Nothing.
                        Assert.Null(rig.Camera.StoredID)
                        f.CAMIDToolStripMenuItem1.PerformClick()
                        Assert.Equal("CAM-01", rig.Camera.StoredID)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Direct_input_sends_and_shows_the_reply()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        f.DirectInputToolStripMenuItem.PerformClick()
                        Dim d As Form_DirectInput = Rig.Forms().Form_DirectInput
                        Assert.True(d.Visible)
                        ' The frame fills only the MGC field, with 30. The empty reply data shows
                        ' as <ACK>, and the main window reads the value back.
                        d.Text_Direct_Command.Text = "G30...."
                        d.Button_Send.PerformClick()
                        Assert.Equal("<ACK>", d.Text_Response.Text)
                        Assert.Equal("30", f.Text_MGC.Text)
                        Rig.Type(d.Text_Direct_Command, "RA")
                        ' RA returns A followed by the three A fields: 3F, 00 and 0.
                        Assert.Equal("A3F000", d.Text_Response.Text)
                        Rig.Type(d.Text_Direct_Command, "XX")
                        ' XX matches no command, so the Camera answers NAK.
                        Assert.Equal("<NAK>", d.Text_Response.Text)
                        d.Button_Close.PerformClick()
                        ' Closing hides the form and unticks the menu item.
                        Assert.False(d.Visible Or f.DirectInputToolStripMenuItem.Checked)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Hex_and_decimal_redraw_and_are_kept()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        f.HexToolStripMenuItem.PerformClick()
                        ' In hex, MGC 20 shows as H' 20, and the exposure, 2 to the power 3, shows
                        ' as H' 0008.
                        Assert.Equal("H' 20", f.Gain_val.Text)
                        Assert.Equal("H' 0008", f.Label_Exp.Text)
                        ' the exposure is redrawn from what the camera has now
                        Rig.Raise(f.Check_ext, "OnClick", EventArgs.Empty)
                        f.Value_ctrl(1).PerformClick()
                        f.HexToolStripMenuItem.PerformClick()
                        ' After the digit steps to 4, choosing hex again redraws 16 as H' 0010.
                        Assert.Equal("H' 0010", f.Label_Exp.Text)
                        ' The choice is kept in the ini as ValForm.
                        Assert.Contains("ValForm=HEX", rig.IniText())
                        f.DecimalToolStripMenuItem.PerformClick()
                        Assert.Equal("32", f.Gain_val.Text)
                        Assert.Contains("ValForm=DECIMAL", rig.IniText())
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Window_size_switches_and_is_kept()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' From compact at 214 the button switches to full at 418, and its text
                        ' then names compact.
                        f.Command10.PerformClick()
                        Assert.Equal(418, f.Height)
                        Assert.Equal("COMPACT", f.Command10.Text)
                        Assert.Contains("WinSize=FULL", rig.IniText())
                        f.Command10.PerformClick()
                        Assert.Equal(214, f.Height)
                        Assert.Contains("WinSize=COMPACT", rig.IniText())
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Refresh_reads_everything_again()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' The Camera's state is changed directly, so only a reread by Command1 can
                        ' show it.
                        rig.Camera.Current.Gain(0) = "44"
                        rig.Camera.ID = "CAM-02"
                        f.Command1.PerformClick()
                        Assert.Equal("44", f.Text_MGC.Text)
                        Assert.Equal("ID: CAM-02", f.Label_info.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Full_view_shows_the_threshold_tables()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' With WinSize FULL in the ini, the window opens at 418 and the threshold
                        ' tables are filled.
                        Assert.Equal(418, f.Height)
                        ' TH is cut into ten four-digit values, 0001 up to 0200, one per box. TL's
                        ' last value, 0400, goes into Text7(9).
                        Assert.Equal("0001", f.Text6(0).Text)
                        Assert.Equal("0200", f.Text6(9).Text)
                        Assert.Equal("0400", f.Text7(9).Text)
                    End Sub, Rig.Ini(size:="FULL"))
        End Using
    End Sub

    <Fact>
    Public Sub About_shows_the_version()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        rig.Answer(Rig.Click("OK"))
                        f.mnuHelp.PerformClick()
                    End Sub)
            ' Version major 1, minor 0 padded to 00, and revision 0.
            Assert.Equal("FCTool (About)|1.00  (Rev. 0)|FCTool  Ver.", rig.Answered(0))
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ends_the_program()
        Using rig As New Rig()
            ' The ini is written first so the separate process starts from saved settings.
            File.WriteAllText("FCtool.ini", Rig.Ini())
            ' The program runs as its own process, so whether it ends can be checked with
            ' WaitForExit.
            Dim program As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(Form1).Assembly.Location & """") With {.UseShellExecute = False})
            Dim window As String = ""
            ' This polls up to 100 times at 200 ms, about 20 seconds, for a visible window titled
            ' exactly FCTool whose geometry is 484 wide.
            For i As Integer = 1 To 100
                window = Rig.Xdotool("search --onlyvisible --name ^FCTool$ getwindowgeometry %@")
                If window.Contains("484x") Then Exit For
                Threading.Thread.Sleep(200)
            Next
            ' The click at 438,170 inside the window has to hit the exit control, and the program
            ' must then exit within 20 seconds.
            Rig.Xdotool("search --onlyvisible --name ^FCTool$ mousemove --window %1 438 170 click 1")
            Assert.True(program.WaitForExit(20000))
        End Using
    End Sub
End Class
