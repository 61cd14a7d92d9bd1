' Camera stand-in: the camera is a device and is not rebuilt here. This plain stand-in opens the
' serial port path it is given and answers the camera's serial frames from its own state:
' writes (G, A, S, WMF, WMC, WID, LA..LF, WA..WF) change what the reads return, SID and SMC are
' stored, anything else (or a command in Refused) gets NAK. It is a camera with menu/flags, an
' ID and EGP.
Imports System.Collections.Generic
Imports System.IO.Ports

Public Class Camera

    ''' <summary>The settings that a preset (LA..LF / WA..WF) holds.</summary>
    Public Class Settings
        Public Gain As String() = {"20", "40", "80", "7F", "10"}   ' MGC AGC VRT VRB OFS
        Public Egp As String = "M"
        Public Analog As String() = {"3F", "00", "0"}              ' SUP WC GM
        Public Mode As String() = {"M", "H", "N"}                  ' ASYC LOW PART
        Public Exposure As String = "I"                            ' I internal, S switch, N nH
        Public Digit As String = "3"
        Public NH As String = "0100"

        Public Function Copy() As Settings
            Dim c As Settings = CType(MemberwiseClone(), Settings)
            c.Gain = CType(Gain.Clone(), String())
            c.Analog = CType(Analog.Clone(), String())
            c.Mode = CType(Mode.Clone(), String())
            Return c
        End Function

        Public Function Sval() As String
            If Exposure = "N" Then Return NH
            Return Exposure & Digit & "00"
        End Function
    End Class

    Public Current As New Settings
    Public Presets As New Dictionary(Of Char, Settings)
    Public MF As String = "0000"
    Public MC As String = "0001"
    Public ID As String = "CAM-01"
    Public TH As String = "0001000200040008001000200040008001000200"
    Public TL As String = "0002000400080010002000400080010002000400"
    ''' <summary>What SMC and SID last stored in the camera.</summary>
    Public Stored As Settings
    Public StoredID As String
    ''' <summary>Commands the camera answers with NAK, as it does a command it does not take.</summary>
    Public Refused As New List(Of String)

    Public Sub New()
        For Each c As Char In "ABCDEF"
            Presets(c) = Current.Copy()
        Next
    End Sub

    ''' <summary>Answers one command (the text between STX and ETX) with a whole reply frame.</summary>
    Public Function Answer(ByVal cmd As String) As String
        Dim data As String = If(Refused.Contains(cmd), Nothing, Reply(cmd))
        If data Is Nothing Then Return Chr(2) & Chr(21) & Chr(3)
        Return Chr(2) & Chr(6) & data & Chr(3)
    End Function

    Private Function Reply(ByVal cmd As String) As String
        Select Case cmd
            Case "RV" : Return "SYS. STANDIN V01.00"
            Case "RG" : Return "G" & String.Concat(Current.Gain) & Current.Egp & "0"
            Case "RA" : Return "A" & String.Concat(Current.Analog)
            Case "RS" : Return "S" & String.Concat(Current.Mode) & Current.Sval()
            Case "RMF" : Return "RMF" & MF
            Case "RMC" : Return "RMC" & MC
            Case "RID" : Return "RID" & ID
            Case "RTH" : Return "TH" & TH
            Case "RTL" : Return "TL" & TL
            Case "SMC"
                Stored = Current.Copy()
                Return ""
            Case "SID"
                StoredID = ID
                Return ""
        End Select
        If cmd.Length = 7 AndAlso (cmd.StartsWith("WMF") Or cmd.StartsWith("WMC")) AndAlso IsHex(cmd.Substring(3)) Then
            If cmd(2) = "F"c Then MF = cmd.Substring(3).ToUpper() Else MC = cmd.Substring(3).ToUpper()
            Return ""
        End If
        If cmd.StartsWith("WID") Then
            ID = cmd.Substring(3)
            Return ""
        End If
        If cmd.Length = 2 AndAlso "LW".Contains(cmd(0)) AndAlso Presets.ContainsKey(cmd(1)) Then
            If cmd(0) = "L"c Then Current = Presets(cmd(1)).Copy() Else Presets(cmd(1)) = Current.Copy()
            Return ""
        End If
        If cmd.Length > 1 AndAlso "GAS".Contains(cmd(0)) Then
            Dim widths As Integer() = If(cmd(0) = "G"c, {2, 2, 2, 2, 2, 1}, If(cmd(0) = "A"c, {2, 2, 1}, {1, 1, 1, 4}))
            Dim fields As String() = Split(cmd.Substring(1), widths)
            If fields Is Nothing Then Return Nothing
            Dim s As Settings = Current.Copy()
            For i As Integer = 0 To fields.Length - 1
                If fields(i) IsNot Nothing AndAlso Not SetField(s, cmd(0), i, fields(i)) Then Return Nothing
            Next
            Current = s
            Return ""
        End If
        Return Nothing
    End Function

    ''' <summary>Cuts the fields of a write frame: "." leaves a field (Nothing), else its whole width.</summary>
    Private Shared Function Split(ByVal text As String, ByVal widths As Integer()) As String()
        Dim fields(widths.Length - 1) As String
        Dim pos As Integer = 0
        For i As Integer = 0 To widths.Length - 1
            If pos >= text.Length Then Exit For
            If text(pos) = "."c Then
                pos += 1
            ElseIf pos + widths(i) <= text.Length Then
                fields(i) = text.Substring(pos, widths(i))
                pos += widths(i)
            Else
                Return Nothing
            End If
        Next
        If pos <> text.Length Then Return Nothing
        Return fields
    End Function

    Private Shared Function SetField(ByVal s As Settings, ByVal frame As Char, ByVal i As Integer, ByVal v As String) As Boolean
        Select Case frame
            Case "G"c
                If i = 5 Then
                    If v <> "A" And v <> "M" Then Return False
                    s.Egp = v
                ElseIf IsHex(v) Then
                    s.Gain(i) = v.ToUpper()
                Else
                    Return False
                End If
            Case "A"c
                If Not IsHex(v) Then Return False
                s.Analog(i) = v.ToUpper()
            Case Else
                If i < 3 Then
                    If Not {"MA", "HL", "NF"}(i).Contains(v) Then Return False
                    s.Mode(i) = v
                ElseIf v = "0000" Then
                    s.Exposure = "I"
                ElseIf v(0) = "S"c And Char.IsDigit(v(1)) Then
                    s.Exposure = "S"
                    s.Digit = v(1)
                ElseIf IsHex(v) Then
                    s.Exposure = "N"
                    s.NH = v.ToUpper()
                Else
                    Return False
                End If
        End Select
        Return True
    End Function

    Private Shared Function IsHex(ByVal v As String) As Boolean
        For Each c As Char In v
            If Not Uri.IsHexDigit(c) Then Return False
        Next
        Return v.Length > 0
    End Function

    ''' <summary>Answers every frame that arrives on the port until the port is closed.</summary>
    Public Sub Serve(ByVal port As SerialPort)
        Do While port.IsOpen
            Dim frame As String
            Try
                frame = port.ReadTo(Chr(3))
            Catch ex As TimeoutException
                Continue Do
            Catch ex As Exception
                Exit Do
            End Try
            port.Write(Answer(frame.Substring(frame.LastIndexOf(Chr(2)) + 1)))
        Loop
    End Sub

    Public Shared Sub Main(ByVal args As String())
        Dim port As New SerialPort(args(0), If(args.Length > 1, CInt(args(1)), 9600), Parity.None, 8, StopBits.One)
        port.Open()
        Console.WriteLine("camera stand-in on " & args(0))
        Call New Camera().Serve(port)
    End Sub
End Class
