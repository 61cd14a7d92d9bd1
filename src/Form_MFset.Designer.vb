<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_MFset
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_MFset))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label_Title = New System.Windows.Forms.Label
        Me.Button_Close = New System.Windows.Forms.Button
        Me.Button_Write = New System.Windows.Forms.Button
        Me.Label_Change = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(51, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(327, 19)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label_Title
        '
        Me.Label_Title.AutoSize = True
        Me.Label_Title.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Title.Location = New System.Drawing.Point(16, 27)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(33, 13)
        Me.Label_Title.TabIndex = 1
        Me.Label_Title.Text = "FR ="
        '
        'Button_Close
        '
        Me.Button_Close.Location = New System.Drawing.Point(375, 31)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(63, 22)
        Me.Button_Close.TabIndex = 3
        Me.Button_Close.Text = "CLOSE"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'Button_Write
        '
        Me.Button_Write.Location = New System.Drawing.Point(375, 5)
        Me.Button_Write.Name = "Button_Write"
        Me.Button_Write.Size = New System.Drawing.Size(63, 22)
        Me.Button_Write.TabIndex = 4
        Me.Button_Write.Text = "WRITE"
        Me.Button_Write.UseVisualStyleBackColor = True
        '
        'Label_Change
        '
        Me.Label_Change.AutoSize = True
        Me.Label_Change.Location = New System.Drawing.Point(5, 28)
        Me.Label_Change.Name = "Label_Change"
        Me.Label_Change.Size = New System.Drawing.Size(11, 12)
        Me.Label_Change.TabIndex = 5
        Me.Label_Change.Text = "*"
        '
        'Form_MFset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(447, 69)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_Change)
        Me.Controls.Add(Me.Button_Write)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Label_Title)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(235, 137)
        Me.Name = "Form_MFset"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " FCTool (Edit Flags)"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents Button_Close As System.Windows.Forms.Button
    Friend WithEvents Button_Write As System.Windows.Forms.Button
    Friend WithEvents Label_Change As System.Windows.Forms.Label
End Class
