' The rules and error paths that Form1Tests rest on: the settings file, send_data's branches, the
' exposure label, the flag editor's mismatch and a camera that does not answer.
Imports System.IO

''' <summary>
''' Tests in one xUnit collection run one at a time, which these need because they share the
''' process's current directory, the single UI thread and the default Form1.
''' </summary>
<Collection("forms")>
Public Class RuleTests

    <Fact>
    Public Sub Settings_file_is_made_read_and_rewritten()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "fctool-ini-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' Read_IniFile and Make_IniFile are given a bare file name, so they work in the current
        ' directory.
        Environment.CurrentDirectory = folder
        Rig.OnUi(Sub()
                     Using f As New Form1()
                         ' With no file, Result is False and the defaults are COM1, 9600, COMPACT
                         ' and DECIMAL.
                         Dim missing As INI_PARAMETER = Rig.Raise(f, "Read_IniFile", "FCtool.ini")
                         Assert.False(missing.Result)
                         Assert.Equal("1 9600 COMPACT DECIMAL", Describe(missing))
                         File.WriteAllText("ENG_MODE.def", "")
                         Rig.Raise(f, "Make_IniFile", "FCtool.ini")
                         Dim made As INI_PARAMETER = Rig.Raise(f, "Read_IniFile", "FCtool.ini")
                         Assert.True(made.Result)
                         Assert.Equal("1 9600 COMPACT DECIMAL", Describe(made))
                         Assert.Equal(1, f.P_LANGUAGE)
                         ' The "// ComPort=COM5" line must not override COM3; it is also expected
                         ' to survive the rewrite below unchanged.
                         File.WriteAllText("FCtool.ini", "[FCTool]" & vbCrLf & "ComPort=COM3" & vbCrLf & "BaudRate=19200" & vbCrLf & "WinSize=FULL" & vbCrLf & "ValForm=HEX" & vbCrLf & "// ComPort=COM5" & vbCrLf & "DlgHeight=LOW" & vbCrLf)
                         Dim read As INI_PARAMETER = Rig.Raise(f, "Read_IniFile", "FCtool.ini")
                         Assert.Equal("3 19200 FULL HEX", Describe(read))
                         Assert.Equal(0, f.P_LANGUAGE)
                         read.Com_par.Com_num = 2
                         read.Com_par.Com_baud = "9600"
                         read.Window_size = "COMPACT"
                         Rig.Raise(f, "Write_IniFile", "FCtool.ini", read)
                         ' Write_IniFile only replaces the values of its keys. The header and the
                         ' commented line stay where they were, and blank lines are dropped before
                         ' comparing.
                         Assert.Equal({"[FCTool]", "ComPort=COM2", "BaudRate=9600", "WinSize=COMPACT", "ValForm=HEX", "// ComPort=COM5", "DlgHeight=LOW"}, File.ReadAllLines("FCtool.ini").Where(Function(l) l <> "").ToArray())
                         File.WriteAllText("FCtool.ini", "ComPort=COM4" & vbCrLf & "BaudRate=4800" & vbCrLf)
                         Dim headless As INI_PARAMETER = Rig.Raise(f, "Read_IniFile", "FCtool.ini")
                         Assert.False(headless.Result)
                         ' Without a section header the file is not valid (Result False).
                         ' ComPort=COM4 is still taken, but BaudRate stays at 9600.
                         Assert.Equal("4 9600 COMPACT DECIMAL", Describe(headless))
                     End Using
                 End Sub)
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(folder, True)
    End Sub

    Private Shared Function Describe(ByVal ini As INI_PARAMETER) As String
        Return ini.Com_par.Com_num & " " & ini.Com_par.Com_baud & " " & ini.Window_size & " " & ini.Value_form
    End Function

    <Fact>
    Public Sub Send_data_tells_ack_nak_and_no_answer_apart()
        Using rig As New Rig()
            rig.Run(Sub(f)
                        ' Three outcomes: code 0 is an ACK with its framed reply, code 1 is a NAK
                        ' with Result True and no data, and code 2 is no answer with Result False.
                        Dim ack As COM_RET = f.send_data("RV")
                        Assert.True(ack.com_err.Result And ack.com_err.Error_code = 0)
                        Assert.Equal(Chr(2) & Chr(6) & "SYS. STANDIN V01.00" & Chr(3), ack.com_data)
                        Dim nak As COM_RET = f.send_data("XX")
                        Assert.True(nak.com_err.Result And nak.com_err.Error_code = 1)
                        Assert.Equal(0, Len(nak.com_data))
                        rig.Silence()
                        Dim lost As COM_RET = f.send_data("RV")
                        Assert.False(lost.com_err.Result)
                        Assert.Equal(2, lost.com_err.Error_code)
                        Assert.Equal(0, Len(lost.com_data))
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Exposure_label_shows_off_the_table_value_or_nh()
        Using rig As New Rig()
            ' Set before Run so that the values read at start are in nH mode, which the last step
            ' depends on.
            rig.Camera.Current.Exposure = "N"
            rig.Run(Sub(f)
                        rig.Camera.Current.Exposure = "I"
                        rig.Camera.Current.Digit = "0"
                        f.Command1.PerformClick()
                        Assert.Equal("OFF", f.Label_Exp.Text)
                        rig.Camera.Current.Exposure = "S"
                        rig.Camera.Current.Digit = "5"
                        f.Command1.PerformClick()
                        ' Shutter digit 5 shows as 32, and the "L" mode below doubles it to 64.
                        Assert.Equal("32", f.Label_Exp.Text)
                        rig.Camera.Current.Mode(1) = "L"
                        f.Command1.PerformClick()
                        Assert.Equal("64", f.Label_Exp.Text)
                        rig.Camera.Current.Exposure = "N"
                        rig.Camera.Current.NH = "0200"
                        f.Command1.PerformClick()
                        ' nH is hex: 0x0200 is 512.
                        Assert.Equal("512", f.Label_Exp.Text)
                        Assert.Equal("0200", rig.Camera.Current.Sval())
                        ' EXT ticked by REFRESH keeps the camera's nH value, not the one read at start
                        Rig.Raise(f.Check_ext, "OnClick", EventArgs.Empty)
                        rig.Camera.Current.Exposure = "N"
                        rig.Camera.Current.NH = "0300"
                        f.Command1.PerformClick()
                        ' After REFRESH has ticked EXT, the camera keeps its newer "0300" and not
                        ' the "0200" from start.
                        Assert.Equal("0300", rig.Camera.Current.Sval())
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Flag_write_that_does_not_read_back_is_an_error_and_falls_back()
        Using rig As New Rig()
            ' Starts True, so the False asserted below can only come from the editor unticking the
            ' box again.
            Dim bit2 As Boolean = True
            rig.Run(Sub(f)
                        ' The Answer step is queued before the menu click because the flag editor
                        ' is modal; the step runs inside its modal loop.
                        rig.Answer(Sub(m)
                                       Dim flags As Form_MFset = CType(m, Form_MFset)
                                       Rig.Raise(flags.Check_boxes(2), "OnClick", EventArgs.Empty)
                                       rig.Silence()
                                       ' Queued before WRITE so that the error box it shows is
                                       ' answered. That box becomes Answered(1), after the editor
                                       ' itself.
                                       rig.Answer(Rig.Click("OK"))
                                       Rig.ButtonOf(m, "WRITE").PerformClick()
                                       bit2 = flags.Check_boxes(2).Checked
                                       Rig.ButtonOf(m, "CLOSE").PerformClick()
                                   End Sub)
                        f.CRToolStripMenuItem.PerformClick()
                    End Sub)
            Assert.False(bit2)
            Assert.Equal("0001", rig.Camera.MC)
            Assert.StartsWith("FCTool|", rig.Answered(1))
        End Using
    End Sub

    <Fact>
    Public Sub A_camera_that_does_not_answer_shows_the_error_and_retry_goes_back_to_Comset()
        Using rig As New Rig()
            ' Silenced before Run, so the first send at start gets no answer.
            rig.Silence()
            rig.Run(Sub(f) Assert.Equal("MODEL : STANDIN", f.Label_Model.Text),
                    answers:={Rig.Click("RETRY"),
                              Sub(c)
                                  ' The camera is woken before OK, so the retry from the COM
                                  ' settings dialog finds it and the model label fills in.
                                  rig.Wake()
                                  Rig.ButtonOf(c, "OK").PerformClick()
                              End Sub})
            Assert.Contains("No camera found !", rig.Answered(0))
            Assert.StartsWith("FCTool (COM settings)|", rig.Answered(1))
        End Using
    End Sub
End Class
