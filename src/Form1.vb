<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Only an explicit Dispose call, with Disposing True, releases the components container; a
		' finalizer call skips it because managed objects may already be finalized by then.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base Form cleanup runs on both paths, after the container, so the form's own
		' resources are still released when Disposing is False.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' Declaring these text boxes WithEvents lets handlers attach to them with Handles clauses; the
	''' 6 group runs from 9 down to 0, while the 7 group holds only 9 down to 6.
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
    ''' WithEvents lets a handler use Handles on this port; its DataReceived event is raised on a
    ''' worker thread, not the UI thread.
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
	''' Dim at class level makes these fields Private, shared by every method of this partial class
	''' for the form's lifetime.
	''' </summary>
	Dim filename, ext_sht_bak, xxx As String
	Dim ext_enbl, nH_enbl As Boolean
    Dim ini_par As INI_PARAMETER
	Dim end_request As Boolean
	Dim Status As Short
	Const nH_INI As Integer = 100
    ''' <summary>
    ''' DEB is a Public Const, so other code reads it as Form1.DEB without an instance, and its
    ''' value is fixed at compile time.
    ''' </summary>
    Public Const DEB As Integer = 0
    ''' <summary>
    ''' Unlike the constants around it, P_LANGUAGE is a writable instance field starting at 0, so
    ''' each Form1 instance keeps its own value.
    ''' </summary>
    Public P_LANGUAGE As Integer = 0
    Private Const P_LANGUAGE_P0 As Integer = 8
    Private Const P_LANGUAGE_P1 As Integer = 33
    Private Const P_LANGUAGE_P2 As Integer = 16
End Class
