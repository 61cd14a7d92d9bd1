<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Comset
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Combo_Port = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Combo_BPS = New System.Windows.Forms.ComboBox()
        Me.Command_ok = New System.Windows.Forms.Button()
        Me.Command_quit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PORT"
        '
        'Combo_Port
        '
        Me.Combo_Port.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Port.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8", "COM9"})
        Me.Combo_Port.Location = New System.Drawing.Point(60, 12)
        Me.Combo_Port.Name = "Combo_Port"
        Me.Combo_Port.Size = New System.Drawing.Size(80, 20)
        Me.Combo_Port.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "BPS"
        '
        'Combo_BPS
        '
        Me.Combo_BPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_BPS.Items.AddRange(New Object() {"9600", "19200"})
        Me.Combo_BPS.Location = New System.Drawing.Point(60, 42)
        Me.Combo_BPS.Name = "Combo_BPS"
        Me.Combo_BPS.Size = New System.Drawing.Size(80, 20)
        Me.Combo_BPS.TabIndex = 3
        '
        'Command_ok
        '
        Me.Command_ok.Location = New System.Drawing.Point(160, 10)
        Me.Command_ok.Name = "Command_ok"
        Me.Command_ok.Size = New System.Drawing.Size(63, 22)
        Me.Command_ok.TabIndex = 4
        Me.Command_ok.Text = "OK"
        Me.Command_ok.UseVisualStyleBackColor = True
        '
        'Command_quit
        '
        Me.Command_quit.Location = New System.Drawing.Point(160, 40)
        Me.Command_quit.Name = "Command_quit"
        Me.Command_quit.Size = New System.Drawing.Size(63, 22)
        Me.Command_quit.TabIndex = 5
        Me.Command_quit.Text = "QUIT"
        Me.Command_quit.UseVisualStyleBackColor = True
        '
        'Comset
        '
        Me.AcceptButton = Me.Command_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 76)
        Me.Controls.Add(Me.Command_quit)
        Me.Controls.Add(Me.Command_ok)
        Me.Controls.Add(Me.Combo_BPS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Combo_Port)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Comset"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FCTool (COM settings)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Combo_Port As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Combo_BPS As System.Windows.Forms.ComboBox
    Friend WithEvents Command_ok As System.Windows.Forms.Button
    Friend WithEvents Command_quit As System.Windows.Forms.Button
End Class
