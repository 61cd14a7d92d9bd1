<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DirectInput
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_DirectInput))
        Me.Text_Direct_Command = New System.Windows.Forms.TextBox()
        Me.Button_Send = New System.Windows.Forms.Button()
        Me.Text_Response = New System.Windows.Forms.TextBox()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.Check_Refresh = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Text_Direct_Command
        '
        Me.Text_Direct_Command.Location = New System.Drawing.Point(12, 15)
        Me.Text_Direct_Command.Name = "Text_Direct_Command"
        Me.Text_Direct_Command.Size = New System.Drawing.Size(271, 19)
        Me.Text_Direct_Command.TabIndex = 0
        '
        'Button_Send
        '
        Me.Button_Send.Location = New System.Drawing.Point(299, 25)
        Me.Button_Send.Name = "Button_Send"
        Me.Button_Send.Size = New System.Drawing.Size(67, 20)
        Me.Button_Send.TabIndex = 1
        Me.Button_Send.Text = "SEND"
        Me.Button_Send.UseVisualStyleBackColor = True
        '
        'Text_Response
        '
        Me.Text_Response.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text_Response.Enabled = False
        Me.Text_Response.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Text_Response.Location = New System.Drawing.Point(12, 53)
        Me.Text_Response.Name = "Text_Response"
        Me.Text_Response.Size = New System.Drawing.Size(271, 19)
        Me.Text_Response.TabIndex = 2
        '
        'Button_Close
        '
        Me.Button_Close.Location = New System.Drawing.Point(299, 53)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(67, 20)
        Me.Button_Close.TabIndex = 3
        Me.Button_Close.Text = "CLOSE"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'Check_Refresh
        '
        Me.Check_Refresh.AutoSize = True
        Me.Check_Refresh.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Check_Refresh.Location = New System.Drawing.Point(299, 4)
        Me.Check_Refresh.Name = "Check_Refresh"
        Me.Check_Refresh.Size = New System.Drawing.Size(70, 15)
        Me.Check_Refresh.TabIndex = 4
        Me.Check_Refresh.Text = "REFRESH"
        Me.Check_Refresh.UseVisualStyleBackColor = True
        '
        'Form_DirectInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 84)
        Me.Controls.Add(Me.Check_Refresh)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Text_Response)
        Me.Controls.Add(Me.Button_Send)
        Me.Controls.Add(Me.Text_Direct_Command)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(300, 20)
        Me.Name = "Form_DirectInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " FCTool (Direct command) "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text_Direct_Command As System.Windows.Forms.TextBox
    Friend WithEvents Button_Send As System.Windows.Forms.Button
    Friend WithEvents Text_Response As System.Windows.Forms.TextBox
    Friend WithEvents Button_Close As System.Windows.Forms.Button
    Friend WithEvents Check_Refresh As System.Windows.Forms.CheckBox
End Class
