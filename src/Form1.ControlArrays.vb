Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The fields are Public, but the class is Friend, so they can be reached only from inside this
	''' assembly. Because they are WithEvents, assigning a new control to one of these fields moves
	''' every Handles-bound handler onto that control and detaches the old one.
	''' </summary>
	Public WithEvents _Text7_5 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_4 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_3 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_2 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_1 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_0 As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Option_SW As System.Windows.Forms.RadioButton
	Public WithEvents Option_nH As System.Windows.Forms.RadioButton
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents _HScroll1_2 As System.Windows.Forms.HScrollBar
	Public WithEvents Check_ext As System.Windows.Forms.CheckBox
	Public WithEvents _Value_ctrl_1 As System.Windows.Forms.Button
	Public WithEvents _Value_ctrl_0 As System.Windows.Forms.Button
	Public WithEvents SSW_Text As System.Windows.Forms.TextBox
	Public WithEvents Command10 As System.Windows.Forms.Button
	Public WithEvents _HScroll1_1 As System.Windows.Forms.HScrollBar
	Public WithEvents _HScroll1_0 As System.Windows.Forms.HScrollBar
	''' <summary>
	''' A Windows Forms timer raises Tick on the UI thread, so its handler can work with these
	''' controls directly. A slow handler freezes the window while it runs.
	''' </summary>
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents _Label6_14 As System.Windows.Forms.Label
	Public WithEvents _Label6_13 As System.Windows.Forms.Label
	Public WithEvents _Label6_12 As System.Windows.Forms.Label
	Public WithEvents _Label6_11 As System.Windows.Forms.Label
	Public WithEvents _Label6_10 As System.Windows.Forms.Label
	Public WithEvents _Label6_9 As System.Windows.Forms.Label
	Public WithEvents _Label6_8 As System.Windows.Forms.Label
	Public WithEvents _Label6_7 As System.Windows.Forms.Label
	Public WithEvents _Label6_6 As System.Windows.Forms.Label
	Public WithEvents _Label6_5 As System.Windows.Forms.Label
	Public WithEvents _Label6_0 As System.Windows.Forms.Label
	Public WithEvents _Label6_1 As System.Windows.Forms.Label
	Public WithEvents _Label6_2 As System.Windows.Forms.Label
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents _Label2_0 As System.Windows.Forms.Label
	Public WithEvents _Label2_1 As System.Windows.Forms.Label
	Public WithEvents _Label2_2 As System.Windows.Forms.Label
	Public WithEvents _Label2_3 As System.Windows.Forms.Label
	Public WithEvents _Label2_4 As System.Windows.Forms.Label
	Public WithEvents _Label5_0 As System.Windows.Forms.Label
	Public WithEvents DebugData As System.Windows.Forms.Label
	Public WithEvents _Label8_7 As System.Windows.Forms.Label
	Public WithEvents _Label8_0 As System.Windows.Forms.Label
	Public WithEvents label_LastLoaded As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Labe_O As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	''' <summary>
	''' A compatibility control array raises one event for all of its members. The handler tells
	''' them apart by calling GetIndex on the sender, so renumbering a member changes the index its
	''' handler receives.
	''' </summary>
	Public WithEvents Combo3 As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents Command2 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Command5 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Command6 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Command7 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Command8 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents HScroll1 As Microsoft.VisualBasic.Compatibility.VB6.HScrollBarArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label5 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label6 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label8 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label_offset As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents ModeSel_Combo As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents Text4 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Text6 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Text7 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Value_ctrl As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents mnuFile As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
