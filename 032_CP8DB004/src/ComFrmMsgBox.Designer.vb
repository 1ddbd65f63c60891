<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmMsgBox
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    '## メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    '## Windows フォーム デザイナーを使用して変更できます。  
    '## コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComFrmMsgBox))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.PictureSTOP = New System.Windows.Forms.PictureBox
        Me.PictureBIKKURI = New System.Windows.Forms.PictureBox
        Me.PictureQUESTION = New System.Windows.Forms.PictureBox
        Me.PictureINFO = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        CType(Me.PictureSTOP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBIKKURI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureQUESTION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureINFO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(60, 10)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(450, 310)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(30, 330)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 40)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Location = New System.Drawing.Point(200, 330)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 40)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.Maroon
        Me.Button3.Location = New System.Drawing.Point(370, 330)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 40)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PictureSTOP
        '
        Me.PictureSTOP.BackColor = System.Drawing.SystemColors.Control
        Me.PictureSTOP.Image = CType(resources.GetObject("PictureSTOP.Image"), System.Drawing.Image)
        Me.PictureSTOP.Location = New System.Drawing.Point(10, 10)
        Me.PictureSTOP.Name = "PictureSTOP"
        Me.PictureSTOP.Size = New System.Drawing.Size(35, 35)
        Me.PictureSTOP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureSTOP.TabIndex = 4
        Me.PictureSTOP.TabStop = False
        '
        'PictureBIKKURI
        '
        Me.PictureBIKKURI.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBIKKURI.Image = CType(resources.GetObject("PictureBIKKURI.Image"), System.Drawing.Image)
        Me.PictureBIKKURI.Location = New System.Drawing.Point(10, 10)
        Me.PictureBIKKURI.Name = "PictureBIKKURI"
        Me.PictureBIKKURI.Size = New System.Drawing.Size(35, 35)
        Me.PictureBIKKURI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBIKKURI.TabIndex = 5
        Me.PictureBIKKURI.TabStop = False
        '
        'PictureQUESTION
        '
        Me.PictureQUESTION.BackColor = System.Drawing.SystemColors.Control
        Me.PictureQUESTION.Image = CType(resources.GetObject("PictureQUESTION.Image"), System.Drawing.Image)
        Me.PictureQUESTION.Location = New System.Drawing.Point(10, 10)
        Me.PictureQUESTION.Name = "PictureQUESTION"
        Me.PictureQUESTION.Size = New System.Drawing.Size(35, 35)
        Me.PictureQUESTION.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureQUESTION.TabIndex = 6
        Me.PictureQUESTION.TabStop = False
        '
        'PictureINFO
        '
        Me.PictureINFO.BackColor = System.Drawing.SystemColors.Control
        Me.PictureINFO.Image = CType(resources.GetObject("PictureINFO.Image"), System.Drawing.Image)
        Me.PictureINFO.Location = New System.Drawing.Point(10, 10)
        Me.PictureINFO.Name = "PictureINFO"
        Me.PictureINFO.Size = New System.Drawing.Size(35, 35)
        Me.PictureINFO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureINFO.TabIndex = 7
        Me.PictureINFO.TabStop = False
        '
        'Timer1
        '
        '
        'Button6
        '
        Me.Button6.ForeColor = System.Drawing.Color.Purple
        Me.Button6.Location = New System.Drawing.Point(370, 380)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 40)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.ForeColor = System.Drawing.Color.Green
        Me.Button5.Location = New System.Drawing.Point(200, 380)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 40)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.ForeColor = System.Drawing.Color.Navy
        Me.Button4.Location = New System.Drawing.Point(30, 380)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 40)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button12.Location = New System.Drawing.Point(370, 480)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(120, 40)
        Me.Button12.TabIndex = 16
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button11.Location = New System.Drawing.Point(200, 480)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(120, 40)
        Me.Button11.TabIndex = 15
        Me.Button11.Text = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button10.Location = New System.Drawing.Point(30, 480)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(120, 40)
        Me.Button10.TabIndex = 14
        Me.Button10.Text = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.ForeColor = System.Drawing.Color.Olive
        Me.Button9.Location = New System.Drawing.Point(370, 430)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(120, 40)
        Me.Button9.TabIndex = 13
        Me.Button9.Text = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button8.Location = New System.Drawing.Point(200, 430)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(120, 40)
        Me.Button8.TabIndex = 12
        Me.Button8.Text = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button7.Location = New System.Drawing.Point(30, 430)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(120, 40)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.ForeColor = System.Drawing.Color.Red
        Me.Button13.Location = New System.Drawing.Point(370, 530)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(120, 40)
        Me.Button13.TabIndex = 17
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'ComFrmMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(522, 576)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.PictureINFO)
        Me.Controls.Add(Me.PictureQUESTION)
        Me.Controls.Add(Me.PictureBIKKURI)
        Me.Controls.Add(Me.PictureSTOP)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ComFrmMsgBox"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmMsgBox"
        CType(Me.PictureSTOP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBIKKURI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureQUESTION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureINFO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureSTOP As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBIKKURI As System.Windows.Forms.PictureBox
    Friend WithEvents PictureQUESTION As System.Windows.Forms.PictureBox
    Friend WithEvents PictureINFO As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
End Class
