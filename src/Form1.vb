<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' InitializeComponent must run before any control field is used, because until then every
	''' WithEvents field here is Nothing.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call. On the finalizer path the managed
		' components may already have been finalized, so they are left alone.
		If Disposing Then
			' components may be Nothing, so it is checked before it is disposed.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs on both paths, so the form's window handle and the controls it owns
		' are always released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' The class is Friend, so these Public fields are still reachable only inside this assembly,
	''' the same as the Friend fields below.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets Handles clauses attach to this field. Assigning a new control to it detaches
	''' those handlers from the old control and attaches them to the new one.
	''' </summary>
	Public WithEvents _Text6_9 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_8 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_7 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_6 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_5 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_4 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_3 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_2 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_1 As System.Windows.Forms.TextBox
	Public WithEvents _Text6_0 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_9 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_8 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_7 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_6 As System.Windows.Forms.TextBox
    Friend WithEvents Button_VRB_UP As System.Windows.Forms.Button
    Friend WithEvents Button_VRB_DN As System.Windows.Forms.Button
    Friend WithEvents Combo_AGC As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Test As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents SerialPortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' SerialPort raises DataReceived, ErrorReceived and PinChanged on a thread-pool thread, so
    ''' handlers wired to this field must go through Invoke or BeginInvoke before touching any
    ''' control on the form.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Picture_Icon As System.Windows.Forms.PictureBox
    Friend WithEvents CAMIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlagOperationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CAMIDToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FRFlagsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
	''' <summary>
	''' In VB.NET every name in this Dim takes the trailing As clause, so filename, ext_sht_bak and
	''' xxx are all String. They start as Nothing, so calling a String instance method on one before
	''' it is assigned throws NullReferenceException. Dim at class level makes them Private.
	''' </summary>
	Dim filename, ext_sht_bak, xxx As String
	Dim ext_enbl, nH_enbl As Boolean
    Dim ini_par As INI_PARAMETER
	Dim end_request As Boolean
	''' <summary>
	''' Short is 16-bit and holds -32768 to 32767. Assigning a larger value through CShort or an
	''' implicit conversion throws OverflowException.
	''' </summary>
	Dim Status As Short
	Const nH_INI As Integer = 100
    ''' <summary>
    ''' Const members are implicitly Shared and fixed at compile time, so code that branches on DEB
    ''' is decided when the program is built; changing it needs a rebuild.
    ''' </summary>
    Public Const DEB As Integer = 0
    ''' <summary>
    ''' Unlike the constants around it, P_LANGUAGE is a writable instance field. Its value can
    ''' change at run time and is kept separately for each Form1 instance, starting at 0.
    ''' </summary>
    Public P_LANGUAGE As Integer = 0
    Private Const P_LANGUAGE_P0 As Integer = 8
    Private Const P_LANGUAGE_P1 As Integer = 33
    Private Const P_LANGUAGE_P2 As Integer = 16
End Class
