Partial Class Form1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._Text6_9 = New System.Windows.Forms.TextBox
		Me._Text6_8 = New System.Windows.Forms.TextBox
		Me._Text6_7 = New System.Windows.Forms.TextBox
		Me._Text6_6 = New System.Windows.Forms.TextBox
		Me._Text6_5 = New System.Windows.Forms.TextBox
		Me._Text6_4 = New System.Windows.Forms.TextBox
		Me._Text6_3 = New System.Windows.Forms.TextBox
		Me._Text6_2 = New System.Windows.Forms.TextBox
		Me._Text6_1 = New System.Windows.Forms.TextBox
		Me._Text6_0 = New System.Windows.Forms.TextBox
		Me._Text7_9 = New System.Windows.Forms.TextBox
		Me._Text7_8 = New System.Windows.Forms.TextBox
		Me._Text7_7 = New System.Windows.Forms.TextBox
		Me._Text7_6 = New System.Windows.Forms.TextBox
		Me._Text7_5 = New System.Windows.Forms.TextBox
		Me._Text7_4 = New System.Windows.Forms.TextBox
		Me._Text7_3 = New System.Windows.Forms.TextBox
		Me._Text7_2 = New System.Windows.Forms.TextBox
		Me._Text7_1 = New System.Windows.Forms.TextBox
		Me._Text7_0 = New System.Windows.Forms.TextBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.Option_SW = New System.Windows.Forms.RadioButton
		Me.Option_nH = New System.Windows.Forms.RadioButton
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Text1 = New System.Windows.Forms.TextBox
		Me._HScroll1_2 = New System.Windows.Forms.HScrollBar
		Me.Check_ext = New System.Windows.Forms.CheckBox
		Me._Value_ctrl_1 = New System.Windows.Forms.Button
		Me._Value_ctrl_0 = New System.Windows.Forms.Button
		Me.SSW_Text = New System.Windows.Forms.TextBox
		Me.Command10 = New System.Windows.Forms.Button
		Me._HScroll1_1 = New System.Windows.Forms.HScrollBar
		Me._HScroll1_0 = New System.Windows.Forms.HScrollBar
		Me.Command4 = New System.Windows.Forms.Button
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me._Label6_14 = New System.Windows.Forms.Label
		Me._Label6_13 = New System.Windows.Forms.Label
		Me._Label6_12 = New System.Windows.Forms.Label
		Me._Label6_11 = New System.Windows.Forms.Label
		Me._Label6_10 = New System.Windows.Forms.Label
		Me._Label6_9 = New System.Windows.Forms.Label
		Me._Label6_8 = New System.Windows.Forms.Label
		Me._Label6_7 = New System.Windows.Forms.Label
		Me._Label6_6 = New System.Windows.Forms.Label
		Me._Label6_5 = New System.Windows.Forms.Label
		Me._Label6_0 = New System.Windows.Forms.Label
		Me._Label6_1 = New System.Windows.Forms.Label
		Me._Label6_2 = New System.Windows.Forms.Label
		Me._Label3_1 = New System.Windows.Forms.Label
		Me._Label3_0 = New System.Windows.Forms.Label
		Me._Label2_0 = New System.Windows.Forms.Label
		Me._Label2_1 = New System.Windows.Forms.Label
		Me._Label2_2 = New System.Windows.Forms.Label
		Me._Label2_3 = New System.Windows.Forms.Label
		Me._Label2_4 = New System.Windows.Forms.Label
		Me._Label5_0 = New System.Windows.Forms.Label
		Me.DebugData = New System.Windows.Forms.Label
		Me._Label8_7 = New System.Windows.Forms.Label
		Me._Label8_0 = New System.Windows.Forms.Label
		Me.label_LastLoaded = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Labe_O = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.FileFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolsTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DirectInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TestPaternToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CAMIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.FlagOperationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.FRFlagsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ConfiguraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CAMIDToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DecimalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.HexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SerialPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ShowSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.HelpHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.PictureBox2 = New System.Windows.Forms.PictureBox
		Me.PictureBox3 = New System.Windows.Forms.PictureBox
		Me.PictureBox4 = New System.Windows.Forms.PictureBox
		Me.Gain_val = New System.Windows.Forms.Label
		Me.Ofs_val = New System.Windows.Forms.Label
		Me.Label_Exp = New System.Windows.Forms.Label
		Me.PictureBox6 = New System.Windows.Forms.PictureBox
		Me.Button_load = New System.Windows.Forms.Button
		Me.Combo_load = New System.Windows.Forms.ComboBox
		Me.Combo_save = New System.Windows.Forms.ComboBox
		Me.Button_save = New System.Windows.Forms.Button
		Me.Combo_Async = New System.Windows.Forms.ComboBox
		Me.Combo_Low = New System.Windows.Forms.ComboBox
		Me.PictureBox7 = New System.Windows.Forms.PictureBox
		Me.Combo_Scan = New System.Windows.Forms.ComboBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label_Version = New System.Windows.Forms.Label
		Me.Label_Model = New System.Windows.Forms.Label
		Me.Button_Menu = New System.Windows.Forms.Button
		Me.Label_info = New System.Windows.Forms.Label
		Me.Label_G = New System.Windows.Forms.Label
		Me.PictureBox8 = New System.Windows.Forms.PictureBox
		Me.PictureBox9 = New System.Windows.Forms.PictureBox
		Me.Label_Mode = New System.Windows.Forms.Label
		Me.Label_ExpCtrl = New System.Windows.Forms.Label
		Me.Label_mode1 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label_Mode2 = New System.Windows.Forms.Label
		Me.Label_Mode3 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.PictureBox10 = New System.Windows.Forms.PictureBox
		Me.Label_MF = New System.Windows.Forms.Label
		Me.Button_MGC_UP = New System.Windows.Forms.Button
		Me.Text_MGC = New System.Windows.Forms.TextBox
		Me.Button_MGC_DN = New System.Windows.Forms.Button
		Me.Button_OFS_DN = New System.Windows.Forms.Button
		Me.Text_OFS = New System.Windows.Forms.TextBox
		Me.Button_OFS_UP = New System.Windows.Forms.Button
		Me.Button_AGC_DN = New System.Windows.Forms.Button
		Me.Text_AGC = New System.Windows.Forms.TextBox
		Me.Button_AGC_UP = New System.Windows.Forms.Button
		Me.Button_SUP_DN = New System.Windows.Forms.Button
		Me.Text_SUP = New System.Windows.Forms.TextBox
		Me.Button_SUP_UP = New System.Windows.Forms.Button
		Me.Button_VRT_UP = New System.Windows.Forms.Button
		Me.Text_VRT = New System.Windows.Forms.TextBox
		Me.Button_VRT_DN = New System.Windows.Forms.Button
		Me.Button_VRB_UP = New System.Windows.Forms.Button
		Me.Text_VRB = New System.Windows.Forms.TextBox
		Me.Button_VRB_DN = New System.Windows.Forms.Button
		Me.Combo_AGC = New System.Windows.Forms.ComboBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Button_Test = New System.Windows.Forms.Button
		Me.PictureBox5 = New System.Windows.Forms.PictureBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Combo3 = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.Command2 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.Command5 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.Command6 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.Command7 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.Command8 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.HScroll1 = New Microsoft.VisualBasic.Compatibility.VB6.HScrollBarArray(Me.components)
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label5 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label6 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label8 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label_offset = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.ModeSel_Combo = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.Text4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Text6 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Text7 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Value_ctrl = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.mnuFile = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
		Me.Picture_Icon = New System.Windows.Forms.PictureBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.MainMenu1.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Combo3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Command2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Command5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Command6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Command7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Command8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.HScroll1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label_offset, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ModeSel_Combo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Value_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.mnuFile, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture_Icon, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'_Text6_9
		'
		Me._Text6_9.AcceptsReturn = True
		Me._Text6_9.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_9.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_9, "_Text6_9")
		Me._Text6_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_9, CType(9, Short))
		Me._Text6_9.Name = "_Text6_9"
		'
		'_Text6_8
		'
		Me._Text6_8.AcceptsReturn = True
		Me._Text6_8.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_8.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_8, "_Text6_8")
		Me._Text6_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_8, CType(8, Short))
		Me._Text6_8.Name = "_Text6_8"
		'
		'_Text6_7
		'
		Me._Text6_7.AcceptsReturn = True
		Me._Text6_7.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_7.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_7, "_Text6_7")
		Me._Text6_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_7, CType(7, Short))
		Me._Text6_7.Name = "_Text6_7"
		'
		'_Text6_6
		'
		Me._Text6_6.AcceptsReturn = True
		Me._Text6_6.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_6.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_6, "_Text6_6")
		Me._Text6_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_6, CType(6, Short))
		Me._Text6_6.Name = "_Text6_6"
		'
		'_Text6_5
		'
		Me._Text6_5.AcceptsReturn = True
		Me._Text6_5.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_5.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_5, "_Text6_5")
		Me._Text6_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_5, CType(5, Short))
		Me._Text6_5.Name = "_Text6_5"
		'
		'_Text6_4
		'
		Me._Text6_4.AcceptsReturn = True
		Me._Text6_4.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_4.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_4, "_Text6_4")
		Me._Text6_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_4, CType(4, Short))
		Me._Text6_4.Name = "_Text6_4"
		'
		'_Text6_3
		'
		Me._Text6_3.AcceptsReturn = True
		Me._Text6_3.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_3.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_3, "_Text6_3")
		Me._Text6_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_3, CType(3, Short))
		Me._Text6_3.Name = "_Text6_3"
		'
		'_Text6_2
		'
		Me._Text6_2.AcceptsReturn = True
		Me._Text6_2.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_2.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_2, "_Text6_2")
		Me._Text6_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_2, CType(2, Short))
		Me._Text6_2.Name = "_Text6_2"
		'
		'_Text6_1
		'
		Me._Text6_1.AcceptsReturn = True
		Me._Text6_1.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_1.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_1, "_Text6_1")
		Me._Text6_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_1, CType(1, Short))
		Me._Text6_1.Name = "_Text6_1"
		'
		'_Text6_0
		'
		Me._Text6_0.AcceptsReturn = True
		Me._Text6_0.BackColor = System.Drawing.SystemColors.Menu
		Me._Text6_0.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text6_0, "_Text6_0")
		Me._Text6_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.SetIndex(Me._Text6_0, CType(0, Short))
		Me._Text6_0.Name = "_Text6_0"
		'
		'_Text7_9
		'
		Me._Text7_9.AcceptsReturn = True
		Me._Text7_9.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_9.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_9, "_Text7_9")
		Me._Text7_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_9, CType(9, Short))
		Me._Text7_9.Name = "_Text7_9"
		'
		'_Text7_8
		'
		Me._Text7_8.AcceptsReturn = True
		Me._Text7_8.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_8.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_8, "_Text7_8")
		Me._Text7_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_8, CType(8, Short))
		Me._Text7_8.Name = "_Text7_8"
		'
		'_Text7_7
		'
		Me._Text7_7.AcceptsReturn = True
		Me._Text7_7.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_7.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_7, "_Text7_7")
		Me._Text7_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_7, CType(7, Short))
		Me._Text7_7.Name = "_Text7_7"
		'
		'_Text7_6
		'
		Me._Text7_6.AcceptsReturn = True
		Me._Text7_6.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_6.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_6, "_Text7_6")
		Me._Text7_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_6, CType(6, Short))
		Me._Text7_6.Name = "_Text7_6"
		'
		'_Text7_5
		'
		Me._Text7_5.AcceptsReturn = True
		Me._Text7_5.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_5.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_5, "_Text7_5")
		Me._Text7_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_5, CType(5, Short))
		Me._Text7_5.Name = "_Text7_5"
		'
		'_Text7_4
		'
		Me._Text7_4.AcceptsReturn = True
		Me._Text7_4.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_4.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_4, "_Text7_4")
		Me._Text7_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_4, CType(4, Short))
		Me._Text7_4.Name = "_Text7_4"
		'
		'_Text7_3
		'
		Me._Text7_3.AcceptsReturn = True
		Me._Text7_3.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_3.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_3, "_Text7_3")
		Me._Text7_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_3, CType(3, Short))
		Me._Text7_3.Name = "_Text7_3"
		'
		'_Text7_2
		'
		Me._Text7_2.AcceptsReturn = True
		Me._Text7_2.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_2.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_2, "_Text7_2")
		Me._Text7_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_2, CType(2, Short))
		Me._Text7_2.Name = "_Text7_2"
		'
		'_Text7_1
		'
		Me._Text7_1.AcceptsReturn = True
		Me._Text7_1.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_1.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_1, "_Text7_1")
		Me._Text7_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_1, CType(1, Short))
		Me._Text7_1.Name = "_Text7_1"
		'
		'_Text7_0
		'
		Me._Text7_0.AcceptsReturn = True
		Me._Text7_0.BackColor = System.Drawing.SystemColors.Menu
		Me._Text7_0.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me._Text7_0, "_Text7_0")
		Me._Text7_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.SetIndex(Me._Text7_0, CType(0, Short))
		Me._Text7_0.Name = "_Text7_0"
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Command1, "Command1")
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Name = "Command1"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'Option_SW
		'
		Me.Option_SW.BackColor = System.Drawing.SystemColors.Control
		Me.Option_SW.Checked = True
		Me.Option_SW.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option_SW.ForeColor = System.Drawing.SystemColors.ControlText
		resources.ApplyResources(Me.Option_SW, "Option_SW")
		Me.Option_SW.Name = "Option_SW"
		Me.Option_SW.TabStop = True
		Me.Option_SW.UseVisualStyleBackColor = False
		'
		'Option_nH
		'
		Me.Option_nH.BackColor = System.Drawing.SystemColors.Control
		Me.Option_nH.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option_nH.ForeColor = System.Drawing.SystemColors.ControlText
		resources.ApplyResources(Me.Option_nH, "Option_nH")
		Me.Option_nH.Name = "Option_nH"
		Me.Option_nH.TabStop = True
		Me.Option_nH.UseVisualStyleBackColor = False
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(175, Byte), Integer))
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.Text2, "Text2")
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Name = "Text2"
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(175, Byte), Integer))
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.Text1, "Text1")
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Name = "Text1"
		'
		'_HScroll1_2
		'
		Me._HScroll1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.HScroll1.SetIndex(Me._HScroll1_2, CType(2, Short))
		resources.ApplyResources(Me._HScroll1_2, "_HScroll1_2")
		Me._HScroll1_2.Maximum = 1032
		Me._HScroll1_2.Minimum = 1
		Me._HScroll1_2.Name = "_HScroll1_2"
		Me._HScroll1_2.TabStop = True
		Me._HScroll1_2.Value = nH_INI
		'
		'Check_ext
		'
		Me.Check_ext.BackColor = System.Drawing.SystemColors.Control
		Me.Check_ext.Cursor = System.Windows.Forms.Cursors.Default
		Me.Check_ext.ForeColor = System.Drawing.SystemColors.ControlText
		resources.ApplyResources(Me.Check_ext, "Check_ext")
		Me.Check_ext.Name = "Check_ext"
		Me.Check_ext.UseVisualStyleBackColor = False
		'
		'_Value_ctrl_1
		'
		Me._Value_ctrl_1.BackColor = System.Drawing.SystemColors.Control
		Me._Value_ctrl_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Value_ctrl_1, "_Value_ctrl_1")
		Me._Value_ctrl_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Value_ctrl.SetIndex(Me._Value_ctrl_1, CType(1, Short))
		Me._Value_ctrl_1.Name = "_Value_ctrl_1"
		Me._Value_ctrl_1.UseVisualStyleBackColor = False
		'
		'_Value_ctrl_0
		'
		Me._Value_ctrl_0.BackColor = System.Drawing.SystemColors.Control
		Me._Value_ctrl_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Value_ctrl_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Value_ctrl.SetIndex(Me._Value_ctrl_0, CType(0, Short))
		resources.ApplyResources(Me._Value_ctrl_0, "_Value_ctrl_0")
		Me._Value_ctrl_0.Name = "_Value_ctrl_0"
		Me._Value_ctrl_0.UseVisualStyleBackColor = False
		'
		'SSW_Text
		'
		Me.SSW_Text.AcceptsReturn = True
		Me.SSW_Text.BackColor = System.Drawing.SystemColors.Window
		Me.SSW_Text.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.SSW_Text, "SSW_Text")
		Me.SSW_Text.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SSW_Text.Name = "SSW_Text"
		'
		'Command10
		'
		Me.Command10.BackColor = System.Drawing.SystemColors.Control
		Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Command10, "Command10")
		Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command10.Name = "Command10"
		Me.Command10.UseVisualStyleBackColor = False
		'
		'_HScroll1_1
		'
		Me._HScroll1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.HScroll1.SetIndex(Me._HScroll1_1, CType(1, Short))
		resources.ApplyResources(Me._HScroll1_1, "_HScroll1_1")
		Me._HScroll1_1.Maximum = 264
		Me._HScroll1_1.Name = "_HScroll1_1"
		Me._HScroll1_1.TabStop = True
		Me._HScroll1_1.Value = 128
		'
		'_HScroll1_0
		'
		Me._HScroll1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.HScroll1.SetIndex(Me._HScroll1_0, CType(0, Short))
		resources.ApplyResources(Me._HScroll1_0, "_HScroll1_0")
		Me._HScroll1_0.Maximum = 264
		Me._HScroll1_0.Name = "_HScroll1_0"
		Me._HScroll1_0.TabStop = True
		Me._HScroll1_0.Value = 128
		'
		'Command4
		'
		Me.Command4.BackColor = System.Drawing.Color.DarkSeaGreen
		Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Command4, "Command4")
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Name = "Command4"
		Me.Command4.UseVisualStyleBackColor = False
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		resources.ApplyResources(Me.Label10, "Label10")
		Me.Label10.Name = "Label10"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		resources.ApplyResources(Me.Label7, "Label7")
		Me.Label7.Name = "Label7"
		'
		'_Label6_14
		'
		Me._Label6_14.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_14.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_14, "_Label6_14")
		Me._Label6_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_14, CType(14, Short))
		Me._Label6_14.Name = "_Label6_14"
		'
		'_Label6_13
		'
		Me._Label6_13.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_13.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_13, "_Label6_13")
		Me._Label6_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_13, CType(13, Short))
		Me._Label6_13.Name = "_Label6_13"
		'
		'_Label6_12
		'
		Me._Label6_12.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_12.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_12, "_Label6_12")
		Me._Label6_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_12, CType(12, Short))
		Me._Label6_12.Name = "_Label6_12"
		'
		'_Label6_11
		'
		Me._Label6_11.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_11.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_11, "_Label6_11")
		Me._Label6_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_11, CType(11, Short))
		Me._Label6_11.Name = "_Label6_11"
		'
		'_Label6_10
		'
		Me._Label6_10.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_10.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_10, "_Label6_10")
		Me._Label6_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_10, CType(10, Short))
		Me._Label6_10.Name = "_Label6_10"
		'
		'_Label6_9
		'
		Me._Label6_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_9.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_9, "_Label6_9")
		Me._Label6_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_9, CType(9, Short))
		Me._Label6_9.Name = "_Label6_9"
		'
		'_Label6_8
		'
		Me._Label6_8.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_8.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_8, "_Label6_8")
		Me._Label6_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_8, CType(8, Short))
		Me._Label6_8.Name = "_Label6_8"
		'
		'_Label6_7
		'
		Me._Label6_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_7.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_7, "_Label6_7")
		Me._Label6_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_7, CType(7, Short))
		Me._Label6_7.Name = "_Label6_7"
		'
		'_Label6_6
		'
		Me._Label6_6.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_6.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_6, "_Label6_6")
		Me._Label6_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_6, CType(6, Short))
		Me._Label6_6.Name = "_Label6_6"
		'
		'_Label6_5
		'
		Me._Label6_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_5.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_5, "_Label6_5")
		Me._Label6_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_5, CType(5, Short))
		Me._Label6_5.Name = "_Label6_5"
		'
		'_Label6_0
		'
		Me._Label6_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label6_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_0, CType(0, Short))
		resources.ApplyResources(Me._Label6_0, "_Label6_0")
		Me._Label6_0.Name = "_Label6_0"
		'
		'_Label6_1
		'
		Me._Label6_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_1, "_Label6_1")
		Me._Label6_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_1, CType(1, Short))
		Me._Label6_1.Name = "_Label6_1"
		'
		'_Label6_2
		'
		Me._Label6_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label6_2.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label6_2, "_Label6_2")
		Me._Label6_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.SetIndex(Me._Label6_2, CType(2, Short))
		Me._Label6_2.Name = "_Label6_2"
		'
		'_Label3_1
		'
		Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label3_1, "_Label3_1")
		Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.SetIndex(Me._Label3_1, CType(1, Short))
		Me._Label3_1.Name = "_Label3_1"
		'
		'_Label3_0
		'
		Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label3_0, "_Label3_0")
		Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.SetIndex(Me._Label3_0, CType(0, Short))
		Me._Label3_0.Name = "_Label3_0"
		'
		'_Label2_0
		'
		Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label2_0, "_Label2_0")
		Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
		Me._Label2_0.Name = "_Label2_0"
		'
		'_Label2_1
		'
		Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label2_1, "_Label2_1")
		Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
		Me._Label2_1.Name = "_Label2_1"
		'
		'_Label2_2
		'
		Me._Label2_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label2_2, "_Label2_2")
		Me._Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.SetIndex(Me._Label2_2, CType(2, Short))
		Me._Label2_2.Name = "_Label2_2"
		'
		'_Label2_3
		'
		Me._Label2_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label2_3, "_Label2_3")
		Me._Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.SetIndex(Me._Label2_3, CType(3, Short))
		Me._Label2_3.Name = "_Label2_3"
		'
		'_Label2_4
		'
		Me._Label2_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label2_4.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label2_4, "_Label2_4")
		Me._Label2_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.SetIndex(Me._Label2_4, CType(4, Short))
		Me._Label2_4.Name = "_Label2_4"
		'
		'_Label5_0
		'
		Me._Label5_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label5_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label5_0, "_Label5_0")
		Me._Label5_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.SetIndex(Me._Label5_0, CType(0, Short))
		Me._Label5_0.Name = "_Label5_0"
		'
		'DebugData
		'
		Me.DebugData.BackColor = System.Drawing.SystemColors.Control
		Me.DebugData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DebugData.Cursor = System.Windows.Forms.Cursors.Default
		Me.DebugData.ForeColor = System.Drawing.Color.Red
		resources.ApplyResources(Me.DebugData, "DebugData")
		Me.DebugData.Name = "DebugData"
		'
		'_Label8_7
		'
		Me._Label8_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_7.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label8_7, "_Label8_7")
		Me._Label8_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.SetIndex(Me._Label8_7, CType(7, Short))
		Me._Label8_7.Name = "_Label8_7"
		'
		'_Label8_0
		'
		Me._Label8_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_0.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me._Label8_0, "_Label8_0")
		Me._Label8_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.SetIndex(Me._Label8_0, CType(0, Short))
		Me._Label8_0.Name = "_Label8_0"
		'
		'label_LastLoaded
		'
		Me.label_LastLoaded.BackColor = System.Drawing.SystemColors.Control
		Me.label_LastLoaded.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.label_LastLoaded.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_LastLoaded.ForeColor = System.Drawing.SystemColors.ControlText
		resources.ApplyResources(Me.label_LastLoaded, "label_LastLoaded")
		Me.label_LastLoaded.Name = "label_LastLoaded"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label11, "Label11")
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Name = "Label11"
		'
		'Labe_O
		'
		Me.Labe_O.BackColor = System.Drawing.SystemColors.Control
		Me.Labe_O.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Labe_O, "Labe_O")
		Me.Labe_O.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label_offset.SetIndex(Me.Labe_O, CType(2, Short))
		Me.Labe_O.Name = "Labe_O"
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.White
		resources.ApplyResources(Me.Line1, "Line1")
		Me.Line1.Name = "Line1"
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileFToolStripMenuItem, Me.ToolsTToolStripMenuItem, Me.OptionToolStripMenuItem, Me.HelpHToolStripMenuItem})
		resources.ApplyResources(Me.MainMenu1, "MainMenu1")
		Me.MainMenu1.Name = "MainMenu1"
		'
		'FileFToolStripMenuItem
		'
		Me.FileFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
		Me.FileFToolStripMenuItem.Name = "FileFToolStripMenuItem"
		resources.ApplyResources(Me.FileFToolStripMenuItem, "FileFToolStripMenuItem")
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		resources.ApplyResources(Me.mnuExit, "mnuExit")
		'
		'ToolsTToolStripMenuItem
		'
		Me.ToolsTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DirectInputToolStripMenuItem, Me.TestPaternToolStripMenuItem, Me.CAMIDToolStripMenuItem, Me.FlagOperationToolStripMenuItem, Me.ConfiguraToolStripMenuItem})
		Me.ToolsTToolStripMenuItem.Name = "ToolsTToolStripMenuItem"
		resources.ApplyResources(Me.ToolsTToolStripMenuItem, "ToolsTToolStripMenuItem")
		'
		'DirectInputToolStripMenuItem
		'
		Me.DirectInputToolStripMenuItem.Name = "DirectInputToolStripMenuItem"
		resources.ApplyResources(Me.DirectInputToolStripMenuItem, "DirectInputToolStripMenuItem")
		'
		'TestPaternToolStripMenuItem
		'
		Me.TestPaternToolStripMenuItem.Name = "TestPaternToolStripMenuItem"
		resources.ApplyResources(Me.TestPaternToolStripMenuItem, "TestPaternToolStripMenuItem")
		'
		'CAMIDToolStripMenuItem
		'
		Me.CAMIDToolStripMenuItem.Name = "CAMIDToolStripMenuItem"
		resources.ApplyResources(Me.CAMIDToolStripMenuItem, "CAMIDToolStripMenuItem")
		'
		'FlagOperationToolStripMenuItem
		'
		Me.FlagOperationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CRToolStripMenuItem, Me.FRFlagsToolStripMenuItem})
		Me.FlagOperationToolStripMenuItem.Name = "FlagOperationToolStripMenuItem"
		resources.ApplyResources(Me.FlagOperationToolStripMenuItem, "FlagOperationToolStripMenuItem")
		'
		'CRToolStripMenuItem
		'
		Me.CRToolStripMenuItem.Name = "CRToolStripMenuItem"
		resources.ApplyResources(Me.CRToolStripMenuItem, "CRToolStripMenuItem")
		'
		'FRFlagsToolStripMenuItem
		'
		Me.FRFlagsToolStripMenuItem.Name = "FRFlagsToolStripMenuItem"
		resources.ApplyResources(Me.FRFlagsToolStripMenuItem, "FRFlagsToolStripMenuItem")
		'
		'ConfiguraToolStripMenuItem
		'
		Me.ConfiguraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationToolStripMenuItem, Me.CAMIDToolStripMenuItem1})
		Me.ConfiguraToolStripMenuItem.Name = "ConfiguraToolStripMenuItem"
		resources.ApplyResources(Me.ConfiguraToolStripMenuItem, "ConfiguraToolStripMenuItem")
		'
		'ConfigurationToolStripMenuItem
		'
		Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
		resources.ApplyResources(Me.ConfigurationToolStripMenuItem, "ConfigurationToolStripMenuItem")
		'
		'CAMIDToolStripMenuItem1
		'
		Me.CAMIDToolStripMenuItem1.Name = "CAMIDToolStripMenuItem1"
		resources.ApplyResources(Me.CAMIDToolStripMenuItem1, "CAMIDToolStripMenuItem1")
		'
		'OptionToolStripMenuItem
		'
		Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ValueToolStripMenuItem, Me.SerialPortToolStripMenuItem})
		Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
		resources.ApplyResources(Me.OptionToolStripMenuItem, "OptionToolStripMenuItem")
		'
		'ValueToolStripMenuItem
		'
		Me.ValueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DecimalToolStripMenuItem, Me.HexToolStripMenuItem})
		Me.ValueToolStripMenuItem.Name = "ValueToolStripMenuItem"
		resources.ApplyResources(Me.ValueToolStripMenuItem, "ValueToolStripMenuItem")
		'
		'DecimalToolStripMenuItem
		'
		Me.DecimalToolStripMenuItem.Name = "DecimalToolStripMenuItem"
		resources.ApplyResources(Me.DecimalToolStripMenuItem, "DecimalToolStripMenuItem")
		'
		'HexToolStripMenuItem
		'
		Me.HexToolStripMenuItem.Name = "HexToolStripMenuItem"
		resources.ApplyResources(Me.HexToolStripMenuItem, "HexToolStripMenuItem")
		'
		'SerialPortToolStripMenuItem
		'
		Me.SerialPortToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowSettingsToolStripMenuItem})
		Me.SerialPortToolStripMenuItem.Name = "SerialPortToolStripMenuItem"
		resources.ApplyResources(Me.SerialPortToolStripMenuItem, "SerialPortToolStripMenuItem")
		'
		'ShowSettingsToolStripMenuItem
		'
		Me.ShowSettingsToolStripMenuItem.Name = "ShowSettingsToolStripMenuItem"
		resources.ApplyResources(Me.ShowSettingsToolStripMenuItem, "ShowSettingsToolStripMenuItem")
		'
		'HelpHToolStripMenuItem
		'
		Me.HelpHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp})
		Me.HelpHToolStripMenuItem.Name = "HelpHToolStripMenuItem"
		resources.ApplyResources(Me.HelpHToolStripMenuItem, "HelpHToolStripMenuItem")
		'
		'mnuHelp
		'
		Me.mnuHelp.Name = "mnuHelp"
		resources.ApplyResources(Me.mnuHelp, "mnuHelp")
		'
		'PictureBox1
		'
		Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.PictureBox1, "PictureBox1")
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.TabStop = False
		'
		'PictureBox2
		'
		Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.PictureBox2, "PictureBox2")
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.TabStop = False
		'
		'PictureBox3
		'
		Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.PictureBox3, "PictureBox3")
		Me.PictureBox3.Name = "PictureBox3"
		Me.PictureBox3.TabStop = False
		'
		'PictureBox4
		'
		resources.ApplyResources(Me.PictureBox4, "PictureBox4")
		Me.PictureBox4.Name = "PictureBox4"
		Me.PictureBox4.TabStop = False
		'
		'Gain_val
		'
		Me.Gain_val.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.Gain_val, "Gain_val")
		Me.Gain_val.Name = "Gain_val"
		'
		'Ofs_val
		'
		Me.Ofs_val.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.Ofs_val, "Ofs_val")
		Me.Ofs_val.Name = "Ofs_val"
		'
		'Label_Exp
		'
		Me.Label_Exp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.Label_Exp, "Label_Exp")
		Me.Label_Exp.Name = "Label_Exp"
		'
		'PictureBox6
		'
		resources.ApplyResources(Me.PictureBox6, "PictureBox6")
		Me.PictureBox6.Name = "PictureBox6"
		Me.PictureBox6.TabStop = False
		'
		'Button_load
		'
		Me.Button_load.BackColor = System.Drawing.SystemColors.ButtonFace
		resources.ApplyResources(Me.Button_load, "Button_load")
		Me.Button_load.Name = "Button_load"
		Me.Button_load.UseVisualStyleBackColor = False
		'
		'Combo_load
		'
		Me.Combo_load.FormattingEnabled = True
		Me.Combo_load.Items.AddRange(New Object() {resources.GetString("Combo_load.Items"), resources.GetString("Combo_load.Items1"), resources.GetString("Combo_load.Items2"), resources.GetString("Combo_load.Items3"), resources.GetString("Combo_load.Items4"), resources.GetString("Combo_load.Items5"), resources.GetString("Combo_load.Items6")})
		resources.ApplyResources(Me.Combo_load, "Combo_load")
		Me.Combo_load.Name = "Combo_load"
		'
		'Combo_save
		'
		Me.Combo_save.FormattingEnabled = True
		Me.Combo_save.Items.AddRange(New Object() {resources.GetString("Combo_save.Items"), resources.GetString("Combo_save.Items1"), resources.GetString("Combo_save.Items2"), resources.GetString("Combo_save.Items3"), resources.GetString("Combo_save.Items4"), resources.GetString("Combo_save.Items5"), resources.GetString("Combo_save.Items6")})
		resources.ApplyResources(Me.Combo_save, "Combo_save")
		Me.Combo_save.Name = "Combo_save"
		'
		'Button_save
		'
		Me.Button_save.BackColor = System.Drawing.SystemColors.ButtonFace
		resources.ApplyResources(Me.Button_save, "Button_save")
		Me.Button_save.Name = "Button_save"
		Me.Button_save.UseVisualStyleBackColor = False
		'
		'Combo_Async
		'
		resources.ApplyResources(Me.Combo_Async, "Combo_Async")
		Me.Combo_Async.FormattingEnabled = True
		Me.Combo_Async.Items.AddRange(New Object() {resources.GetString("Combo_Async.Items"), resources.GetString("Combo_Async.Items1")})
		Me.Combo_Async.Name = "Combo_Async"
		'
		'Combo_Low
		'
		resources.ApplyResources(Me.Combo_Low, "Combo_Low")
		Me.Combo_Low.FormattingEnabled = True
		Me.Combo_Low.Items.AddRange(New Object() {resources.GetString("Combo_Low.Items"), resources.GetString("Combo_Low.Items1")})
		Me.Combo_Low.Name = "Combo_Low"
		'
		'PictureBox7
		'
		Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.PictureBox7, "PictureBox7")
		Me.PictureBox7.Name = "PictureBox7"
		Me.PictureBox7.TabStop = False
		'
		'Combo_Scan
		'
		resources.ApplyResources(Me.Combo_Scan, "Combo_Scan")
		Me.Combo_Scan.FormattingEnabled = True
		Me.Combo_Scan.Items.AddRange(New Object() {resources.GetString("Combo_Scan.Items"), resources.GetString("Combo_Scan.Items1")})
		Me.Combo_Scan.Name = "Combo_Scan"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label13, "Label13")
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Name = "Label13"
		'
		'Label_Version
		'
		Me.Label_Version.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		resources.ApplyResources(Me.Label_Version, "Label_Version")
		Me.Label_Version.Name = "Label_Version"
		'
		'Label_Model
		'
		Me.Label_Model.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		resources.ApplyResources(Me.Label_Model, "Label_Model")
		Me.Label_Model.Name = "Label_Model"
		'
		'Button_Menu
		'
		resources.ApplyResources(Me.Button_Menu, "Button_Menu")
		Me.Button_Menu.Name = "Button_Menu"
		Me.Button_Menu.UseVisualStyleBackColor = True
		'
		'Label_info
		'
		Me.Label_info.BackColor = System.Drawing.SystemColors.Control
		Me.Label_info.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label_info.ForeColor = System.Drawing.Color.Blue
		resources.ApplyResources(Me.Label_info, "Label_info")
		Me.Label_info.Name = "Label_info"
		'
		'Label_G
		'
		resources.ApplyResources(Me.Label_G, "Label_G")
		Me.Label_G.Name = "Label_G"
		'
		'PictureBox8
		'
		Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.PictureBox8, "PictureBox8")
		Me.PictureBox8.Name = "PictureBox8"
		Me.PictureBox8.TabStop = False
		'
		'PictureBox9
		'
		Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.PictureBox9, "PictureBox9")
		Me.PictureBox9.Name = "PictureBox9"
		Me.PictureBox9.TabStop = False
		'
		'Label_Mode
		'
		resources.ApplyResources(Me.Label_Mode, "Label_Mode")
		Me.Label_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.Label_Mode.Name = "Label_Mode"
		'
		'Label_ExpCtrl
		'
		resources.ApplyResources(Me.Label_ExpCtrl, "Label_ExpCtrl")
		Me.Label_ExpCtrl.Name = "Label_ExpCtrl"
		'
		'Label_mode1
		'
		Me.Label_mode1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.Label_mode1, "Label_mode1")
		Me.Label_mode1.Name = "Label_mode1"
		'
		'Label14
		'
		resources.ApplyResources(Me.Label14, "Label14")
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Name = "Label14"
		'
		'Label_Mode2
		'
		Me.Label_Mode2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.Label_Mode2, "Label_Mode2")
		Me.Label_Mode2.Name = "Label_Mode2"
		'
		'Label_Mode3
		'
		Me.Label_Mode3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.Label_Mode3, "Label_Mode3")
		Me.Label_Mode3.Name = "Label_Mode3"
		'
		'Label16
		'
		resources.ApplyResources(Me.Label16, "Label16")
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Name = "Label16"
		'
		'PictureBox10
		'
		resources.ApplyResources(Me.PictureBox10, "PictureBox10")
		Me.PictureBox10.Name = "PictureBox10"
		Me.PictureBox10.TabStop = False
		'
		'Label_MF
		'
		Me.Label_MF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		resources.ApplyResources(Me.Label_MF, "Label_MF")
		Me.Label_MF.Name = "Label_MF"
		'
		'Button_MGC_UP
		'
		resources.ApplyResources(Me.Button_MGC_UP, "Button_MGC_UP")
		Me.Button_MGC_UP.Name = "Button_MGC_UP"
		Me.Button_MGC_UP.UseVisualStyleBackColor = True
		'
		'Text_MGC
		'
		Me.Text_MGC.AcceptsReturn = True
		Me.Text_MGC.BackColor = System.Drawing.SystemColors.Window
		Me.Text_MGC.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.Text_MGC, "Text_MGC")
		Me.Text_MGC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text_MGC.Name = "Text_MGC"
		'
		'Button_MGC_DN
		'
		resources.ApplyResources(Me.Button_MGC_DN, "Button_MGC_DN")
		Me.Button_MGC_DN.Name = "Button_MGC_DN"
		Me.Button_MGC_DN.UseVisualStyleBackColor = True
		'
		'Button_OFS_DN
		'
		resources.ApplyResources(Me.Button_OFS_DN, "Button_OFS_DN")
		Me.Button_OFS_DN.Name = "Button_OFS_DN"
		Me.Button_OFS_DN.UseVisualStyleBackColor = True
		'
		'Text_OFS
		'
		Me.Text_OFS.AcceptsReturn = True
		Me.Text_OFS.BackColor = System.Drawing.SystemColors.Window
		Me.Text_OFS.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.Text_OFS, "Text_OFS")
		Me.Text_OFS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text_OFS.Name = "Text_OFS"
		'
		'Button_OFS_UP
		'
		resources.ApplyResources(Me.Button_OFS_UP, "Button_OFS_UP")
		Me.Button_OFS_UP.Name = "Button_OFS_UP"
		Me.Button_OFS_UP.UseVisualStyleBackColor = True
		'
		'Button_AGC_DN
		'
		resources.ApplyResources(Me.Button_AGC_DN, "Button_AGC_DN")
		Me.Button_AGC_DN.Name = "Button_AGC_DN"
		Me.Button_AGC_DN.UseVisualStyleBackColor = True
		'
		'Text_AGC
		'
		Me.Text_AGC.AcceptsReturn = True
		Me.Text_AGC.BackColor = System.Drawing.SystemColors.Window
		Me.Text_AGC.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.Text_AGC, "Text_AGC")
		Me.Text_AGC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text_AGC.Name = "Text_AGC"
		'
		'Button_AGC_UP
		'
		resources.ApplyResources(Me.Button_AGC_UP, "Button_AGC_UP")
		Me.Button_AGC_UP.Name = "Button_AGC_UP"
		Me.Button_AGC_UP.UseVisualStyleBackColor = True
		'
		'Button_SUP_DN
		'
		resources.ApplyResources(Me.Button_SUP_DN, "Button_SUP_DN")
		Me.Button_SUP_DN.Name = "Button_SUP_DN"
		Me.Button_SUP_DN.UseVisualStyleBackColor = True
		'
		'Text_SUP
		'
		Me.Text_SUP.AcceptsReturn = True
		Me.Text_SUP.BackColor = System.Drawing.SystemColors.Window
		Me.Text_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.Text_SUP, "Text_SUP")
		Me.Text_SUP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text_SUP.Name = "Text_SUP"
		'
		'Button_SUP_UP
		'
		resources.ApplyResources(Me.Button_SUP_UP, "Button_SUP_UP")
		Me.Button_SUP_UP.Name = "Button_SUP_UP"
		Me.Button_SUP_UP.UseVisualStyleBackColor = True
		'
		'Button_VRT_UP
		'
		resources.ApplyResources(Me.Button_VRT_UP, "Button_VRT_UP")
		Me.Button_VRT_UP.Name = "Button_VRT_UP"
		Me.Button_VRT_UP.UseVisualStyleBackColor = True
		'
		'Text_VRT
		'
		Me.Text_VRT.AcceptsReturn = True
		Me.Text_VRT.BackColor = System.Drawing.SystemColors.Menu
		Me.Text_VRT.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.Text_VRT, "Text_VRT")
		Me.Text_VRT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text_VRT.HideSelection = False
		Me.Text_VRT.Name = "Text_VRT"
		'
		'Button_VRT_DN
		'
		resources.ApplyResources(Me.Button_VRT_DN, "Button_VRT_DN")
		Me.Button_VRT_DN.Name = "Button_VRT_DN"
		Me.Button_VRT_DN.UseVisualStyleBackColor = True
		'
		'Button_VRB_UP
		'
		resources.ApplyResources(Me.Button_VRB_UP, "Button_VRB_UP")
		Me.Button_VRB_UP.Name = "Button_VRB_UP"
		Me.Button_VRB_UP.UseVisualStyleBackColor = True
		'
		'Text_VRB
		'
		Me.Text_VRB.AcceptsReturn = True
		Me.Text_VRB.BackColor = System.Drawing.SystemColors.Menu
		Me.Text_VRB.Cursor = System.Windows.Forms.Cursors.IBeam
		resources.ApplyResources(Me.Text_VRB, "Text_VRB")
		Me.Text_VRB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text_VRB.HideSelection = False
		Me.Text_VRB.Name = "Text_VRB"
		'
		'Button_VRB_DN
		'
		resources.ApplyResources(Me.Button_VRB_DN, "Button_VRB_DN")
		Me.Button_VRB_DN.Name = "Button_VRB_DN"
		Me.Button_VRB_DN.UseVisualStyleBackColor = True
		'
		'Combo_AGC
		'
		resources.ApplyResources(Me.Combo_AGC, "Combo_AGC")
		Me.Combo_AGC.FormattingEnabled = True
		Me.Combo_AGC.Items.AddRange(New Object() {resources.GetString("Combo_AGC.Items"), resources.GetString("Combo_AGC.Items1")})
		Me.Combo_AGC.Name = "Combo_AGC"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label12, "Label12")
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Name = "Label12"
		'
		'Button_Test
		'
		resources.ApplyResources(Me.Button_Test, "Button_Test")
		Me.Button_Test.Name = "Button_Test"
		Me.Button_Test.UseVisualStyleBackColor = True
		'
		'PictureBox5
		'
		Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		resources.ApplyResources(Me.PictureBox5, "PictureBox5")
		Me.PictureBox5.Name = "PictureBox5"
		Me.PictureBox5.TabStop = False
		'
		'Label15
		'
		resources.ApplyResources(Me.Label15, "Label15")
		Me.Label15.Name = "Label15"
		'
		'Timer1
		'
		Me.Timer1.Interval = 1
		'
		'ImageList1
		'
		Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		resources.ApplyResources(Me.ImageList1, "ImageList1")
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		'
		'Picture_Icon
		'
		resources.ApplyResources(Me.Picture_Icon, "Picture_Icon")
		Me.Picture_Icon.Name = "Picture_Icon"
		Me.Picture_Icon.TabStop = False
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		resources.ApplyResources(Me.Label9, "Label9")
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Name = "Label9"
		'
		'Form1
		'
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Button_Test)
		Me.Controls.Add(Me.Button_VRB_DN)
		Me.Controls.Add(Me.Button_VRT_DN)
		Me.Controls.Add(Me.Button_SUP_DN)
		Me.Controls.Add(Me.Text_VRB)
		Me.Controls.Add(Me.Text_VRT)
		Me.Controls.Add(Me.Text_SUP)
		Me.Controls.Add(Me.Button_VRB_UP)
		Me.Controls.Add(Me.Button_VRT_UP)
		Me.Controls.Add(Me.Button_SUP_UP)
		Me.Controls.Add(Me.Button_AGC_DN)
		Me.Controls.Add(Me.Text_AGC)
		Me.Controls.Add(Me.Button_AGC_UP)
		Me.Controls.Add(Me.Button_OFS_DN)
		Me.Controls.Add(Me.Text_OFS)
		Me.Controls.Add(Me.Button_OFS_UP)
		Me.Controls.Add(Me.Button_MGC_DN)
		Me.Controls.Add(Me.Text_MGC)
		Me.Controls.Add(Me.Button_MGC_UP)
		Me.Controls.Add(Me.Label_MF)
		Me.Controls.Add(Me.PictureBox10)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label_Mode3)
		Me.Controls.Add(Me.Label_Mode2)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label_mode1)
		Me.Controls.Add(Me.Label_ExpCtrl)
		Me.Controls.Add(Me.Label_Mode)
		Me.Controls.Add(Me.PictureBox9)
		Me.Controls.Add(Me.PictureBox8)
		Me.Controls.Add(Me.Label_G)
		Me.Controls.Add(Me.Button_Menu)
		Me.Controls.Add(Me.Label_Model)
		Me.Controls.Add(Me.Label_Version)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.Combo_AGC)
		Me.Controls.Add(Me.Combo_Scan)
		Me.Controls.Add(Me.Combo_Low)
		Me.Controls.Add(Me.Combo_Async)
		Me.Controls.Add(Me.Button_save)
		Me.Controls.Add(Me.Combo_save)
		Me.Controls.Add(Me.Combo_load)
		Me.Controls.Add(Me.Button_load)
		Me.Controls.Add(Me.PictureBox6)
		Me.Controls.Add(Me.Label_Exp)
		Me.Controls.Add(Me.Ofs_val)
		Me.Controls.Add(Me.Gain_val)
		Me.Controls.Add(Me.PictureBox4)
		Me.Controls.Add(Me._Text6_9)
		Me.Controls.Add(Me._Text6_8)
		Me.Controls.Add(Me._Text6_7)
		Me.Controls.Add(Me._Text6_6)
		Me.Controls.Add(Me._Text6_5)
		Me.Controls.Add(Me._Text6_4)
		Me.Controls.Add(Me._Text6_3)
		Me.Controls.Add(Me._Text6_2)
		Me.Controls.Add(Me._Text6_1)
		Me.Controls.Add(Me._Text6_0)
		Me.Controls.Add(Me._Text7_9)
		Me.Controls.Add(Me._Text7_8)
		Me.Controls.Add(Me._Text7_7)
		Me.Controls.Add(Me._Text7_6)
		Me.Controls.Add(Me._Text7_5)
		Me.Controls.Add(Me._Text7_4)
		Me.Controls.Add(Me._Text7_3)
		Me.Controls.Add(Me._Text7_2)
		Me.Controls.Add(Me._Text7_1)
		Me.Controls.Add(Me._Text7_0)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Option_SW)
		Me.Controls.Add(Me.Option_nH)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.Text1)
		Me.Controls.Add(Me._HScroll1_2)
		Me.Controls.Add(Me.Check_ext)
		Me.Controls.Add(Me._Value_ctrl_1)
		Me.Controls.Add(Me._Value_ctrl_0)
		Me.Controls.Add(Me.SSW_Text)
		Me.Controls.Add(Me.Command10)
		Me.Controls.Add(Me._HScroll1_1)
		Me.Controls.Add(Me._HScroll1_0)
		Me.Controls.Add(Me.Command4)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me._Label6_14)
		Me.Controls.Add(Me._Label6_13)
		Me.Controls.Add(Me._Label6_12)
		Me.Controls.Add(Me._Label6_11)
		Me.Controls.Add(Me._Label6_10)
		Me.Controls.Add(Me._Label6_9)
		Me.Controls.Add(Me._Label6_8)
		Me.Controls.Add(Me._Label6_7)
		Me.Controls.Add(Me._Label6_6)
		Me.Controls.Add(Me._Label6_5)
		Me.Controls.Add(Me._Label6_0)
		Me.Controls.Add(Me._Label6_1)
		Me.Controls.Add(Me._Label6_2)
		Me.Controls.Add(Me._Label3_1)
		Me.Controls.Add(Me._Label3_0)
		Me.Controls.Add(Me._Label2_0)
		Me.Controls.Add(Me._Label2_1)
		Me.Controls.Add(Me._Label2_2)
		Me.Controls.Add(Me._Label2_3)
		Me.Controls.Add(Me._Label2_4)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me._Label5_0)
		Me.Controls.Add(Me.DebugData)
		Me.Controls.Add(Me._Label8_7)
		Me.Controls.Add(Me._Label8_0)
		Me.Controls.Add(Me.label_LastLoaded)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Labe_O)
		Me.Controls.Add(Me.Line1)
		Me.Controls.Add(Me.MainMenu1)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.PictureBox3)
		Me.Controls.Add(Me.Label_info)
		Me.Controls.Add(Me.PictureBox7)
		Me.Controls.Add(Me.PictureBox2)
		Me.Controls.Add(Me.PictureBox5)
		Me.Controls.Add(Me.Picture_Icon)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.Name = "Form1"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Combo3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Command2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Command5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Command6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Command7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Command8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.HScroll1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label_offset, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ModeSel_Combo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Value_ctrl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.mnuFile, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture_Icon, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
