' The rules of Module_09 that Form1Tests rest on.
Public Class Module09Tests

    <Fact>
    Public Sub Hex_fields_are_padded_and_clamped()
        ' CStr_ch2 pads to two hex digits and clamps: 10 gives "0A", while 300, which is past 255,
        ' gives "FF" and not "12C".
        Assert.Equal("0A", CStr_ch2(10))
        Assert.Equal("FF", CStr_ch2(300))
        Assert.Equal("000A", CStr_ch4(10))
        Assert.Equal("0100", CStr_ch4(256))
        ' 70000 is past 65535, so the four-digit field clamps to "FFFF" just as the two-digit one
        ' does.
        Assert.Equal("FFFF", CStr_ch4(70000))
    End Sub

    <Fact>
    Public Sub Flag_bits_are_checked_set_and_cleared()
        Assert.True(check_bit16("0005", 4))
        Assert.False(check_bit16("0001", 4))
        Assert.True(check_bit16("8000", 8000))
        ' Bit 4 is 0x10, so setting it on "0001" gives 0x11, written back as four hex digits
        ' "0011".
        Assert.Equal("0011", bit_set16("0001", 4))
        Assert.Equal("8000", bit_set16("0000", 15))
        Assert.Equal("00FE", bit_res16("00FF", 0))
    End Sub

    <Fact>
    Public Sub Replies_are_shown_as_ack_nak_data_or_error()
        ' A framed ACK with nothing between STX ACK and ETX shows as "<ACK>". If text sits in that
        ' frame, the text comes back without the frame.
        Assert.Equal("<ACK>", get_responce(Reply(Chr(2) & Chr(6) & Chr(3), True, 0)))
        ' Error code 1 with Result still True is a NAK; a False Result is shown as "<ERROR>".
        Assert.Equal("<NAK>", get_responce(Reply("", True, 1)))
        Assert.Equal("RMF0005", get_responce(Reply(Chr(2) & Chr(6) & "RMF0005" & Chr(3), True, 0)))
        Assert.Equal("<ERROR>", get_responce(Reply("", False, 2)))
    End Sub

    Private Shared Function Reply(ByVal data As String, ByVal result As Boolean, ByVal code As Short) As COM_RET
        Reply.com_data = data
        Reply.com_err.Result = result
        Reply.com_err.Error_code = code
    End Function
End Class
