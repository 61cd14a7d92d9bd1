<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_CamID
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
        Me.Text_IDinfo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_Write = New System.Windows.Forms.Button()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.Label_change = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Text_IDinfo
        '
        Me.Text_IDinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text_IDinfo.Location = New System.Drawing.Point(56, 21)
        Me.Text_IDinfo.Name = "Text_IDinfo"
        Me.Text_IDinfo.Size = New System.Drawing.Size(108, 19)
        Me.Text_IDinfo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ID="
        '
        'Button_Write
        '
        Me.Button_Write.Location = New System.Drawing.Point(180, 5)
        Me.Button_Write.Name = "Button_Write"
        Me.Button_Write.Size = New System.Drawing.Size(63, 22)
        Me.Button_Write.TabIndex = 2
        Me.Button_Write.Text = "WRITE"
        Me.Button_Write.UseVisualStyleBackColor = True
        '
        'Button_Close
        '
        Me.Button_Close.Location = New System.Drawing.Point(180, 37)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(63, 22)
        Me.Button_Close.TabIndex = 4
        Me.Button_Close.Text = "CLOSE"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'Label_change
        '
        Me.Label_change.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_change.Location = New System.Drawing.Point(10, 21)
        Me.Label_change.Name = "Label_change"
        Me.Label_change.Size = New System.Drawing.Size(18, 13)
        Me.Label_change.TabIndex = 5
        Me.Label_change.Text = "*"
        '
        'Form_CamID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(255, 67)
        Me.Controls.Add(Me.Label_change)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Button_Write)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text_IDinfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(424, 137)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_CamID"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FCTool (CAM ID)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text_IDinfo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button_Write As System.Windows.Forms.Button
    Friend WithEvents Button_Close As System.Windows.Forms.Button
    Friend WithEvents Label_change As System.Windows.Forms.Label
End Class
