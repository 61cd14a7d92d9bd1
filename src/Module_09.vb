''' <summary>
''' Holds program-wide state and helpers for a serial link to a camera: protocol control codes, user
''' messages, form sizes, the parameter structures and their shared instances. The _par variables
''' hold working values, and each _ini twin holds a second copy of the same structure. all_par is
''' where Form_MFset keeps the last FR and CR words it wrote. The hex helpers work on four-digit
''' hexadecimal strings: each parses with Val("&amp;h" + s), changes the number with And or Or, and
''' formats the result back to four digits through CStr_ch4.
''' </summary>
Module Module_09

    Public Const CON_OPEN_ERR As Integer = 1
    Public Const CON_CAM_ERR As Integer = 2

    Public Const message00 As String = "Please configure port settings."
    Public Const message11 As String = " Port open Error ! "
    Public Const message12 As String = "CHECK: COM settings"
    Public Const message21 As String = "No camera found !"
    Public Const message22 As String = "CHECK: Cables and power"
    Public Const message31 As String = "ID data error !"
    Public Const message41 As String = "OK to save configuration ?"
    Public Const message42 As String = "OK to save ID data ?"
    Public Const message51 As String = "Flag data error !"

    ''' <summary>
    ''' These are the ASCII control character values STX, ETX, ACK and NAK.
    ''' </summary>
    Public Const CON_STX As Short = 2
    Public Const CON_ETX As Short = 3
    Public Const CON_ACK As Short = 6
    Public Const CON_NAK As Short = 21

    Public Const FORM1_WIDTH_FULL As Short = 490
    Public Const FORM1_HIGHT_FULL As Short = 418
    Public Const FORM1_HIGHT_DEBUG As Short = 500
    Public Const FORM1_HIGHT_COMP As Short = 214
    Public Const FORM1_WIDTH_START As Short = 203
    Public Const FORM1_HIGHT_START As Short = 127

    Public Const FORM_ID_WIDTH As Integer = 261
    Public Const FORM_ID_HIGHT As Integer = 92

    Public form_par As FORM_PROPERTY
    Public cam_par As CAM_PROPERTY
    Public com_data As COM_RET
    Public com_data_ini As COM_RET
    Public rg_par As RG_PARAMETER
    Public rg_par_ini As RG_PARAMETER
    Public ra_par As RA_PARAMETER
    Public ra_par_ini As RA_PARAMETER
    Public rs_par As RS_PARAMETER
    Public rs_par_ini As RS_PARAMETER
    Public rth_par As RTH_PARAMETER
    Public rth_par_ini As RTH_PARAMETER
    Public rtl_par As RTL_PARAMETER
    Public rtl_par_ini As RTL_PARAMETER
    Public rthl_par As RTHL_PARAMETER
    Public rthl_par_ini As RTHL_PARAMETER
    Public all_par As ALL_PARAMETER
    Public all_par_ini As ALL_PARAMETER

    Public DebugState As Short
    Public DEB_VAL As Object
    Public nH_value As Short
    Public nH_enbl As Short

    ''' <summary>
    ''' z is overwritten on every call: CStr_ch4 sets it to 65535 and CStr_ch2 sets it to 255.
    ''' </summary>
    Public x As Integer
    Public y As Integer
    Public z As Integer
    Public w_str As String
    Public x_str As String
    Public y_str As String
    Public z_str As String
    Public x_bl As Boolean
    Public y_bl As Boolean
    Public z_bl As Boolean

    Public retry_req As Boolean = False

    ''' <summary>
    ''' Turns a COM_RET into display text. A success with Error_code 0 and exactly three characters
    ''' of data counts as an acknowledge, and Error_code 1 with Result set counts as a negative
    ''' acknowledge. Longer successful data is returned trimmed, and everything else, including
    ''' success with fewer than three characters, gives "&lt;ERROR&gt;".
    ''' </summary>
    Public Function get_responce(ByVal com_result As COM_RET) As String
        Dim res_str As String
        If com_result.com_err.Result And com_result.com_err.Error_code = 0 And Len(com_result.com_data) = 3 Then
            res_str = "<ACK>"
        ElseIf com_result.com_err.Result And com_result.com_err.Error_code = 1 Then
            res_str = "<NAK>"
        ElseIf com_result.com_err.Result And Len(com_result.com_data) > 3 Then
            ' Drops the first two characters and the last one, so 10 characters of data return
            ' characters 3 to 9.
            res_str = Mid(com_result.com_data, 3, Len(com_result.com_data) - 3)
        ElseIf com_result.com_err.Error_code = 2 Then
            res_str = "<ERROR>"
        Else
            res_str = "<ERROR>"
        End If
        Return res_str
    End Function

    ''' <summary>
    ''' Formats an Integer as exactly four hex digits, with 300 giving "12C" and then "012C". Inputs
    ''' of 65535 and above give "FFFF".
    ''' </summary>
    Public Function CStr_ch4(ByVal val_input As Integer) As String
        Dim str_tmp As String = "FFFF"
        z = 65535
        If val_input < 65535 Then
            str_tmp = Hex(val_input)
            If Len(str_tmp) = 1 Then
                str_tmp = "000" + str_tmp
            ElseIf Len(str_tmp) = 2 Then
                str_tmp = "00" + str_tmp
            ElseIf Len(str_tmp) = 3 Then
                str_tmp = "0" + str_tmp
            ElseIf Len(str_tmp) > 4 Then
                str_tmp = Mid(str_tmp, Len(str_tmp) - 3, 4)
            End If
        Else
            str_tmp = "FFFF"
        End If
        CStr_ch4 = str_tmp
    End Function

    ''' <summary>
    ''' Formats 0 to 254 as two hex digits, with 10 giving "A" and then "0A". Inputs of 255 and
    ''' above give "FF".
    ''' </summary>
    Public Function CStr_ch2(ByVal val_input As Integer) As String
        Dim str_tmp As String = "FF"
        z = 255
        If val_input < 255 Then
            str_tmp = Hex(val_input)
            If Len(str_tmp) = 1 Then
                str_tmp = "0" + str_tmp
            End If
        Else
            str_tmp = "FF"
        End If
        CStr_ch2 = str_tmp
    End Function

    ''' <summary>
    ''' Keeps only the bits present in set_val: "00FF" with 15 gives 255 And 15 = 15, formatted as
    ''' "000F". Results shorter than four digits are left-padded with zeros.
    ''' </summary>
    Public Function set_bit16(ByVal str_data As String, ByVal set_val As Integer) As String
        Dim str_tmp As String
        Dim int_val As Integer = CInt(Val("&h" + str_data))
        int_val = int_val And Val(set_val)
        str_tmp = Hex(int_val)
        If Len(str_tmp) = 1 Then
            str_tmp = "000" + str_tmp
        ElseIf Len(str_tmp) = 2 Then
            str_tmp = "00" + str_tmp
        ElseIf Len(str_tmp) = 3 Then
            str_tmp = "0" + str_tmp
        End If
        set_bit16 = str_tmp
    End Function

    ''' <summary>
    ''' Returns True only when every bit of str_index is set in str_input. str_index is converted to
    ''' its decimal text and that text is read as hex.
    ''' </summary>
    Public Function check_bit16(ByVal str_input As String, ByVal str_index As Integer) As Boolean
        Dim bit_on As Boolean
        Dim input_val As Integer = CInt(Val("&h" + str_input))
        Dim index_val As Integer = CInt(Val("&h" + CStr(str_index)))
        ' If the bits are all present, input And index equals index, so Not index And index is 0.
        ' If one is missing, that bit survives and the result is nonzero.
        Dim res_val As Integer = Not (input_val And index_val) And index_val
        If res_val = 0 Then
            bit_on = True
        Else
            bit_on = False
        End If
        check_bit16 = bit_on
    End Function

    ''' <summary>
    ''' Builds 2^bit_num by doubling, then ORs it in. With "0003" and bit 4, 3 Or 16 = 19, formatted
    ''' as "0013". Callers here pass 0 to 15.
    ''' </summary>
    Public Function bit_set16(ByVal str_input As String, ByVal bit_num As Integer) As String
        Dim int_val, i_cntr As Integer
        Dim bit_val As Integer = 1
        i_cntr = 0
        int_val = CInt(Val("&h" + str_input))
        Do While i_cntr <> bit_num
            bit_val = bit_val * 2
            i_cntr = i_cntr + 1
        Loop
        int_val = int_val Or bit_val
        bit_set16 = CStr_ch4(int_val)
    End Function

    ''' <summary>
    ''' Clears one bit. With "00FF" and bit 3, 255 And Not 8 = 247, formatted as "00F7".
    ''' </summary>
    Public Function bit_res16(ByVal str_input As String, ByVal bit_num As Integer) As String
        Dim int_val, i_cntr As Integer
        Dim bit_val As Integer = 1
        i_cntr = 0
        int_val = CInt(Val("&h" + str_input))
        Do While i_cntr <> bit_num
            bit_val = bit_val * 2
            i_cntr = i_cntr + 1
        Loop
        int_val = int_val And Not bit_val
        ' The mask keeps the value within 0 to 65535, so CStr_ch4 gets a non-negative number.
        int_val = int_val And &HFFFF&
        bit_res16 = CStr_ch4(int_val)
    End Function

    ''' <summary>
    ''' Returns 2^in_data as four hex digits, so 10 gives 1024, which is "400" and then "0400".
    ''' Form_MFset uses this for bit masks 0 to 15.
    ''' </summary>
    Public Function powered_2n16(ByVal in_data As Integer) As String
        Dim i_cntr As Integer
        Dim pow_val As Integer = 1
        i_cntr = 0
        Do While i_cntr <> in_data
            pow_val = pow_val * 2
            i_cntr = i_cntr + 1
        Loop
        powered_2n16 = CStr_ch4(pow_val)
    End Function

    ''' <summary>
    ''' PAR_FR and PAR_CR hold the four-digit hex flag words that Form_MFset compares against and
    ''' updates after a confirmed write.
    ''' </summary>
    Public Structure ALL_PARAMETER
        Public PAR_GAIN_SET As RG_PARAMETER
        Public PAR_SHT_SET As RS_PARAMETER
        Public PAR_ANLG_SET As RA_PARAMETER
        Public PAR_RTHL_SET As RTHL_PARAMETER
        Public PAR_CR As String
        Public PAR_FR As String
        Public PAR_ID As String
    End Structure

    Public Structure CAM_INFO
        Public model As String
        Public version As String
        Public com_err As COM_ERROR
    End Structure

    Public Structure CAM_PROPERTY
        Public MF_ENBL As Boolean
        Public ID_ENBL As String
        Public TP_ENBL As Boolean
        Public EGP_ENBL As Boolean
    End Structure

    ''' <summary>
    ''' get_responce treats Error_code 0 with Result set as an acknowledge and 1 as a negative
    ''' acknowledge.
    ''' </summary>
    Public Structure COM_ERROR
        Public Result As Boolean
        Public Error_code As Short
    End Structure

    Public Structure COM_PARAMETER
        Public Com_num As Integer
        Public Com_baud As String
    End Structure

    ''' <summary>
    ''' com_data carries the raw reply text that get_responce trims and Form_MFset slices for the
    ''' flag word.
    ''' </summary>
    Public Structure COM_RET
        Public com_data As String
        Public com_err As COM_ERROR
    End Structure

    ''' <summary>
    ''' Form_MFset reads FLAG_CTRL: 0 selects the FR word, and any other value selects CR for
    ''' loading and writing.
    ''' </summary>
    Public Structure FORM_PROPERTY
        Public MENU_CTRL As Short
        Public FLAG_CTRL As Short
        Public DIRECT_CTRL As Short
        Public PATERN_CTRL As Short
        Public WIN_SIZE_CTRL As Short
    End Structure

    Public Structure INI_PARAMETER
        Public Com_par As COM_PARAMETER
        Public Window_size As String
        Public Value_form As String
        Public Result As Boolean
    End Structure

    Public Structure MF_PARAMETER
        Public PAR_CR As String
        Public PAR_FR As String
    End Structure

    Public Structure RA_PARAMETER
        Public PAR_SUP As String
        Public PAR_WC As String
        Public PAR_GM As String
    End Structure

    Public Structure RG_PARAMETER
        Public PAR_MGC As String
        Public PAR_AGC As String
        Public PAR_VRT As String
        Public PAR_VRB As String
        Public PAR_OFS As String
        Public PAR_EGP1 As String
        Public PAR_EGP2 As String
    End Structure

    Public Structure RS_PARAMETER
        Public PAR_ASYC As String
        Public PAR_LOW As String
        Public PAR_PART As String
        Public PAR_SVAL As String
    End Structure

    ''' <summary>
    ''' Groups the TH0 to TH9 and TL0 to TL9 sets, ten strings each.
    ''' </summary>
    Public Structure RTHL_PARAMETER
        Public PAR_RTH_SET As RTH_PARAMETER
        Public PAR_RTL_SET As RTL_PARAMETER
    End Structure

    Public Structure RTH_PARAMETER
        Public PAR_TH0 As String
        Public PAR_TH1 As String
        Public PAR_TH2 As String
        Public PAR_TH3 As String
        Public PAR_TH4 As String
        Public PAR_TH5 As String
        Public PAR_TH6 As String
        Public PAR_TH7 As String
        Public PAR_TH8 As String
        Public PAR_TH9 As String
    End Structure

    Public Structure RTL_PARAMETER
        Public PAR_TL0 As String
        Public PAR_TL1 As String
        Public PAR_TL2 As String
        Public PAR_TL3 As String
        Public PAR_TL4 As String
        Public PAR_TL5 As String
        Public PAR_TL6 As String
        Public PAR_TL7 As String
        Public PAR_TL8 As String
        Public PAR_TL9 As String
    End Structure

End Module
