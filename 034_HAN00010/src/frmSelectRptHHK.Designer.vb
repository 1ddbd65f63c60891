<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSelectRptHHK
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Btn01 = New System.Windows.Forms.Button
        Me.Btn02 = New System.Windows.Forms.Button
        Me.Btn03 = New System.Windows.Forms.Button
        Me.Btn06 = New System.Windows.Forms.Button
        Me.Btn05 = New System.Windows.Forms.Button
        Me.Btn04 = New System.Windows.Forms.Button
        Me.Btn09 = New System.Windows.Forms.Button
        Me.Btn08 = New System.Windows.Forms.Button
        Me.Btn07 = New System.Windows.Forms.Button
        Me.Btn12 = New System.Windows.Forms.Button
        Me.Btn11 = New System.Windows.Forms.Button
        Me.Btn10 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(575, 70)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "用紙種類等"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadioButton4.Location = New System.Drawing.Point(300, 45)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(92, 16)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "RadioButton3"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadioButton3.Location = New System.Drawing.Point(10, 45)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(92, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "RadioButton4"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadioButton2.Location = New System.Drawing.Point(300, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(92, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadioButton1.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(92, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(69, 19)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Label1"
        '
        'Btn01
        '
        Me.Btn01.Cursor = System.Windows.Forms.Cursors.Default
        Me.Btn01.Location = New System.Drawing.Point(20, 120)
        Me.Btn01.Name = "Btn01"
        Me.Btn01.Size = New System.Drawing.Size(170, 40)
        Me.Btn01.TabIndex = 3
        Me.Btn01.Text = "Button1"
        Me.Btn01.UseVisualStyleBackColor = True
        '
        'Btn02
        '
        Me.Btn02.Location = New System.Drawing.Point(210, 120)
        Me.Btn02.Name = "Btn02"
        Me.Btn02.Size = New System.Drawing.Size(170, 40)
        Me.Btn02.TabIndex = 4
        Me.Btn02.Text = "Button2"
        Me.Btn02.UseVisualStyleBackColor = True
        '
        'Btn03
        '
        Me.Btn03.Location = New System.Drawing.Point(400, 120)
        Me.Btn03.Name = "Btn03"
        Me.Btn03.Size = New System.Drawing.Size(170, 40)
        Me.Btn03.TabIndex = 5
        Me.Btn03.Text = "Button3"
        Me.Btn03.UseVisualStyleBackColor = True
        '
        'Btn06
        '
        Me.Btn06.Location = New System.Drawing.Point(400, 180)
        Me.Btn06.Name = "Btn06"
        Me.Btn06.Size = New System.Drawing.Size(170, 40)
        Me.Btn06.TabIndex = 8
        Me.Btn06.Text = "Button4"
        Me.Btn06.UseVisualStyleBackColor = True
        '
        'Btn05
        '
        Me.Btn05.Location = New System.Drawing.Point(210, 180)
        Me.Btn05.Name = "Btn05"
        Me.Btn05.Size = New System.Drawing.Size(170, 40)
        Me.Btn05.TabIndex = 7
        Me.Btn05.Text = "Button5"
        Me.Btn05.UseVisualStyleBackColor = True
        '
        'Btn04
        '
        Me.Btn04.Location = New System.Drawing.Point(20, 180)
        Me.Btn04.Name = "Btn04"
        Me.Btn04.Size = New System.Drawing.Size(170, 40)
        Me.Btn04.TabIndex = 6
        Me.Btn04.Text = "Button6"
        Me.Btn04.UseVisualStyleBackColor = True
        '
        'Btn09
        '
        Me.Btn09.Location = New System.Drawing.Point(400, 240)
        Me.Btn09.Name = "Btn09"
        Me.Btn09.Size = New System.Drawing.Size(170, 40)
        Me.Btn09.TabIndex = 11
        Me.Btn09.Text = "Button7"
        Me.Btn09.UseVisualStyleBackColor = True
        '
        'Btn08
        '
        Me.Btn08.Location = New System.Drawing.Point(210, 240)
        Me.Btn08.Name = "Btn08"
        Me.Btn08.Size = New System.Drawing.Size(170, 40)
        Me.Btn08.TabIndex = 10
        Me.Btn08.Text = "Button8"
        Me.Btn08.UseVisualStyleBackColor = True
        '
        'Btn07
        '
        Me.Btn07.Location = New System.Drawing.Point(20, 240)
        Me.Btn07.Name = "Btn07"
        Me.Btn07.Size = New System.Drawing.Size(170, 40)
        Me.Btn07.TabIndex = 9
        Me.Btn07.Text = "Button9"
        Me.Btn07.UseVisualStyleBackColor = True
        '
        'Btn12
        '
        Me.Btn12.ForeColor = System.Drawing.Color.Red
        Me.Btn12.Location = New System.Drawing.Point(400, 300)
        Me.Btn12.Name = "Btn12"
        Me.Btn12.Size = New System.Drawing.Size(170, 40)
        Me.Btn12.TabIndex = 14
        Me.Btn12.Text = "Button10"
        Me.Btn12.UseVisualStyleBackColor = True
        '
        'Btn11
        '
        Me.Btn11.Location = New System.Drawing.Point(210, 300)
        Me.Btn11.Name = "Btn11"
        Me.Btn11.Size = New System.Drawing.Size(170, 40)
        Me.Btn11.TabIndex = 13
        Me.Btn11.Text = "Button11"
        Me.Btn11.UseVisualStyleBackColor = True
        '
        'Btn10
        '
        Me.Btn10.Location = New System.Drawing.Point(20, 300)
        Me.Btn10.Name = "Btn10"
        Me.Btn10.Size = New System.Drawing.Size(170, 40)
        Me.Btn10.TabIndex = 12
        Me.Btn10.Text = "Button12"
        Me.Btn10.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(20, 355)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 15
        Me.CheckBox1.Text = "備考出力"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(110, 355)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(175, 16)
        Me.CheckBox2.TabIndex = 16
        Me.CheckBox2.Text = "明細行に販売品コード出力する"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'frmSelectRptHHK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(592, 386)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Btn12)
        Me.Controls.Add(Me.Btn11)
        Me.Controls.Add(Me.Btn10)
        Me.Controls.Add(Me.Btn09)
        Me.Controls.Add(Me.Btn08)
        Me.Controls.Add(Me.Btn07)
        Me.Controls.Add(Me.Btn06)
        Me.Controls.Add(Me.Btn05)
        Me.Controls.Add(Me.Btn04)
        Me.Controls.Add(Me.Btn03)
        Me.Controls.Add(Me.Btn02)
        Me.Controls.Add(Me.Btn01)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.GroupBox1)
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.Name = "frmSelectRptHHK"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSelectRptHHK"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Btn01 As System.Windows.Forms.Button
    Friend WithEvents Btn02 As System.Windows.Forms.Button
    Friend WithEvents Btn03 As System.Windows.Forms.Button
    Friend WithEvents Btn06 As System.Windows.Forms.Button
    Friend WithEvents Btn05 As System.Windows.Forms.Button
    Friend WithEvents Btn04 As System.Windows.Forms.Button
    Friend WithEvents Btn09 As System.Windows.Forms.Button
    Friend WithEvents Btn08 As System.Windows.Forms.Button
    Friend WithEvents Btn07 As System.Windows.Forms.Button
    Friend WithEvents Btn12 As System.Windows.Forms.Button
    Friend WithEvents Btn11 As System.Windows.Forms.Button
    Friend WithEvents Btn10 As System.Windows.Forms.Button
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
End Class
