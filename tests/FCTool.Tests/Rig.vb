' Test rig: the camera stand-in on a socat pty pair and the real Form1 as the program starts it
' (My.Forms.Form1 in a folder with COM1 and FCtool.ini), all form work on one UI thread.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports CameraStandIn

Friend Class Rig
    Implements IDisposable

    Private Shared ReadOnly work As New BlockingCollection(Of Action)
    Private Shared ReadOnly ui As Thread = StartUi()

    Public ReadOnly Camera As New Camera()
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "fctool-" & Guid.NewGuid().ToString("N"))
    ''' <summary>Every dialog the rig answered, as its caption and label texts.</summary>
    Public ReadOnly Answered As New List(Of String)
    Private ReadOnly socat As Process
    Private port As SerialPort
    Private server As Thread
    Private steps As New Queue(Of Action(Of Form))
    Private last As Form

    Public Sub New()
        Directory.CreateDirectory(Folder)
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Folder & "/COM1 pty,raw,echo=0,link=" & Folder & "/camera")
        Do Until File.Exists(Folder & "/COM1") And File.Exists(Folder & "/camera")
            Thread.Sleep(50)
        Loop
        Wake()
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>The camera answers again (after Silence), as if just switched on.</summary>
    Public Sub Wake()
        port = New SerialPort(Folder & "/camera", 9600, Parity.None, 8, StopBits.One) With {.ReadTimeout = 200}
        port.Open()
        port.DiscardInBuffer()
        server = New Thread(Sub() Camera.Serve(port)) With {.IsBackground = True}
        server.Start()
    End Sub

    ''' <summary>The camera stops answering, as with a pulled cable; its reader is gone on return.</summary>
    Public Sub Silence()
        port.Close()
        server.Join()
    End Sub

    ''' <summary>The program's default form instances (My.Forms).</summary>
    Public Shared Function Forms() As Global.FCTool.My.MyProject.MyForms
        Return Global.FCTool.My.MyProject.Forms
    End Function

    Public Shared Function Ini(Optional ByVal com As Integer = 1, Optional ByVal size As String = "COMPACT", Optional ByVal value As String = "DECIMAL") As String
        Return "[FCTool (Ver.1.1)]" & vbCrLf & "ComPort=COM" & com & vbCrLf & "BaudRate=9600" & vbCrLf & "WinSize=" & size & vbCrLf & "ValForm=" & value & vbCrLf & "DlgHeight=LOW" & vbCrLf
    End Function

    Public Function IniText() As String
        Return File.ReadAllText(Path.Combine(Folder, "FCtool.ini"))
    End Function

    ''' <summary>Writes FCtool.ini (none for an empty iniText), starts Form1, answering the dialogs its start shows, and runs body on the UI thread.</summary>
    Public Sub Run(ByVal body As Action(Of Form1), Optional ByVal iniText As String = Nothing, Optional ByVal answers As Action(Of Form)() = Nothing)
        If iniText Is Nothing Then iniText = Ini()
        OnUi(Sub()
                 If iniText <> "" Then File.WriteAllText("FCtool.ini", iniText)
                 If answers IsNot Nothing Then Answer(answers)
                 Dim form As Form1 = Forms().Form1
                 Try
                     form.Show()
                     body(form)
                 Finally
                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                         If f IsNot form And Not f.Modal Then f.Hide()
                     Next
                     form.Close()
                 End Try
             End Sub)
    End Sub

    ''' <summary>Answers the next modal dialogs, one step each, in the order they appear.</summary>
    Public Sub Answer(ByVal ParamArray answers As Action(Of Form)())
        For Each a As Action(Of Form) In answers
            steps.Enqueue(a)
        Next
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   If steps.Count = 0 Then timer.Stop() : Exit Sub
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Visible And f.Modal And f IsNot last Then
                                           last = f
                                           Answered.Add(f.Text & "|" & String.Join("|", f.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                                           steps.Dequeue()(f)
                                           If Not f.Visible Then last = Nothing
                                           Exit Sub
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>A step for Answer: clicks the button with this text.</summary>
    Public Shared Function Click(ByVal text As String) As Action(Of Form)
        Return Sub(f) ButtonOf(f, text).PerformClick()
    End Function

    Public Shared Function ButtonOf(ByVal f As Control, ByVal text As String) As Button
        Return f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text)
    End Function

    ''' <summary>Enter in a text box after typing text.</summary>
    Public Shared Sub Type(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>Drags a scroll bar to value and lets it go.</summary>
    Public Shared Sub Drag(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.Value = value
        Raise(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, value))
    End Sub

    Public Shared Function Raise(ByVal target As Object, ByVal method As String, ByVal ParamArray args As Object()) As Object
        Dim m As MethodInfo = target.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).First(Function(x) x.Name = method And x.GetParameters().Length = args.Length)
        Return m.Invoke(target, args)
    End Function

    ''' <summary>Runs xdotool on the test display and returns what it printed.</summary>
    Public Shared Function Xdotool(ByVal args As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    Public Shared Sub OnUi(ByVal body As Action)
        Dim err As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             err = ExceptionDispatchInfo.Capture(If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex))
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(30000) Then Throw New TimeoutException("the form work did not end")
        End Using
        If err IsNot Nothing Then err.Throw()
    End Sub

    Private Shared Function StartUi() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Silence()
        socat.Kill()
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Folder, True)
    End Sub
End Class
