<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmEtcSelect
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
        Me.RbtnB = New System.Windows.Forms.RadioButton
        Me.RbtnA = New System.Windows.Forms.RadioButton
        Me.Rbtn9 = New System.Windows.Forms.RadioButton
        Me.Rbtn8 = New System.Windows.Forms.RadioButton
        Me.Rbtn7 = New System.Windows.Forms.RadioButton
        Me.Rbtn6 = New System.Windows.Forms.RadioButton
        Me.Rbtn5 = New System.Windows.Forms.RadioButton
        Me.Rbtn4 = New System.Windows.Forms.RadioButton
        Me.Rbtn3 = New System.Windows.Forms.RadioButton
        Me.Rbtn2 = New System.Windows.Forms.RadioButton
        Me.Rbtn1 = New System.Windows.Forms.RadioButton
        Me.Rbtn0 = New System.Windows.Forms.RadioButton
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.CmdFkey10 = New System.Windows.Forms.Button
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RbtnGrp2_4 = New System.Windows.Forms.RadioButton
        Me.RbtnGrp2_3 = New System.Windows.Forms.RadioButton
        Me.RbtnGrp2_2 = New System.Windows.Forms.RadioButton
        Me.RbtnGrp2_1 = New System.Windows.Forms.RadioButton
        Me.RbtnGrp2_0 = New System.Windows.Forms.RadioButton
        Me.lblGrpBox2 = New System.Windows.Forms.Label
        Me.RbtnGrp2_5 = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbtnB)
        Me.GroupBox1.Controls.Add(Me.RbtnA)
        Me.GroupBox1.Controls.Add(Me.Rbtn9)
        Me.GroupBox1.Controls.Add(Me.Rbtn8)
        Me.GroupBox1.Controls.Add(Me.Rbtn7)
        Me.GroupBox1.Controls.Add(Me.Rbtn6)
        Me.GroupBox1.Controls.Add(Me.Rbtn5)
        Me.GroupBox1.Controls.Add(Me.Rbtn4)
        Me.GroupBox1.Controls.Add(Me.Rbtn3)
        Me.GroupBox1.Controls.Add(Me.Rbtn2)
        Me.GroupBox1.Controls.Add(Me.Rbtn1)
        Me.GroupBox1.Controls.Add(Me.Rbtn0)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 317)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'RbtnB
        '
        Me.RbtnB.AutoSize = True
        Me.RbtnB.Location = New System.Drawing.Point(10, 290)
        Me.RbtnB.Name = "RbtnB"
        Me.RbtnB.Size = New System.Drawing.Size(59, 16)
        Me.RbtnB.TabIndex = 12
        Me.RbtnB.TabStop = True
        Me.RbtnB.Text = "未売上"
        Me.RbtnB.UseVisualStyleBackColor = True
        Me.RbtnB.Visible = False
        '
        'RbtnA
        '
        Me.RbtnA.AutoSize = True
        Me.RbtnA.Location = New System.Drawing.Point(10, 265)
        Me.RbtnA.Name = "RbtnA"
        Me.RbtnA.Size = New System.Drawing.Size(59, 16)
        Me.RbtnA.TabIndex = 11
        Me.RbtnA.TabStop = True
        Me.RbtnA.Text = "未売上"
        Me.RbtnA.UseVisualStyleBackColor = True
        Me.RbtnA.Visible = False
        '
        'Rbtn9
        '
        Me.Rbtn9.AutoSize = True
        Me.Rbtn9.Location = New System.Drawing.Point(10, 240)
        Me.Rbtn9.Name = "Rbtn9"
        Me.Rbtn9.Size = New System.Drawing.Size(59, 16)
        Me.Rbtn9.TabIndex = 10
        Me.Rbtn9.TabStop = True
        Me.Rbtn9.Text = "未売上"
        Me.Rbtn9.UseVisualStyleBackColor = True
        Me.Rbtn9.Visible = False
        '
        'Rbtn8
        '
        Me.Rbtn8.AutoSize = True
        Me.Rbtn8.Location = New System.Drawing.Point(10, 215)
        Me.Rbtn8.Name = "Rbtn8"
        Me.Rbtn8.Size = New System.Drawing.Size(59, 16)
        Me.Rbtn8.TabIndex = 9
        Me.Rbtn8.TabStop = True
        Me.Rbtn8.Text = "未売上"
        Me.Rbtn8.UseVisualStyleBackColor = True
        Me.Rbtn8.Visible = False
        '
        'Rbtn7
        '
        Me.Rbtn7.AutoSize = True
        Me.Rbtn7.Location = New System.Drawing.Point(10, 190)
        Me.Rbtn7.Name = "Rbtn7"
        Me.Rbtn7.Size = New System.Drawing.Size(59, 16)
        Me.Rbtn7.TabIndex = 8
        Me.Rbtn7.TabStop = True
        Me.Rbtn7.Text = "未売上"
        Me.Rbtn7.UseVisualStyleBackColor = True
        Me.Rbtn7.Visible = False
        '
        'Rbtn6
        '
        Me.Rbtn6.AutoSize = True
        Me.Rbtn6.Location = New System.Drawing.Point(10, 165)
        Me.Rbtn6.Name = "Rbtn6"
        Me.Rbtn6.Size = New System.Drawing.Size(59, 16)
        Me.Rbtn6.TabIndex = 7
        Me.Rbtn6.TabStop = True
        Me.Rbtn6.Text = "未注文"
        Me.Rbtn6.UseVisualStyleBackColor = True
        '
        'Rbtn5
        '
        Me.Rbtn5.AutoSize = True
        Me.Rbtn5.Location = New System.Drawing.Point(10, 140)
        Me.Rbtn5.Name = "Rbtn5"
        Me.Rbtn5.Size = New System.Drawing.Size(59, 16)
        Me.Rbtn5.TabIndex = 6
        Me.Rbtn5.TabStop = True
        Me.Rbtn5.Text = "未見積"
        Me.Rbtn5.UseVisualStyleBackColor = True
        '
        'Rbtn4
        '
        Me.Rbtn4.AutoSize = True
        Me.Rbtn4.Location = New System.Drawing.Point(10, 115)
        Me.Rbtn4.Name = "Rbtn4"
        Me.Rbtn4.Size = New System.Drawing.Size(43, 16)
        Me.Rbtn4.TabIndex = 5
        Me.Rbtn4.TabStop = True
        Me.Rbtn4.Text = "ALL"
        Me.Rbtn4.UseVisualStyleBackColor = True
        '
        'Rbtn3
        '
        Me.Rbtn3.AutoSize = True
        Me.Rbtn3.Location = New System.Drawing.Point(10, 90)
        Me.Rbtn3.Name = "Rbtn3"
        Me.Rbtn3.Size = New System.Drawing.Size(59, 16)
        Me.Rbtn3.TabIndex = 4
        Me.Rbtn3.TabStop = True
        Me.Rbtn3.Text = "未売上"
        Me.Rbtn3.UseVisualStyleBackColor = True
        Me.Rbtn3.Visible = False
        '
        'Rbtn2
        '
        Me.Rbtn2.AutoSize = True
        Me.Rbtn2.Location = New System.Drawing.Point(10, 65)
        Me.Rbtn2.Name = "Rbtn2"
        Me.Rbtn2.Size = New System.Drawing.Size(59, 16)
        Me.Rbtn2.TabIndex = 3
        Me.Rbtn2.TabStop = True
        Me.Rbtn2.Text = "未注文"
        Me.Rbtn2.UseVisualStyleBackColor = True
        '
        'Rbtn1
        '
        Me.Rbtn1.AutoSize = True
        Me.Rbtn1.Location = New System.Drawing.Point(10, 40)
        Me.Rbtn1.Name = "Rbtn1"
        Me.Rbtn1.Size = New System.Drawing.Size(59, 16)
        Me.Rbtn1.TabIndex = 2
        Me.Rbtn1.TabStop = True
        Me.Rbtn1.Text = "未見積"
        Me.Rbtn1.UseVisualStyleBackColor = True
        '
        'Rbtn0
        '
        Me.Rbtn0.AutoSize = True
        Me.Rbtn0.Location = New System.Drawing.Point(10, 15)
        Me.Rbtn0.Name = "Rbtn0"
        Me.Rbtn0.Size = New System.Drawing.Size(43, 16)
        Me.Rbtn0.TabIndex = 1
        Me.Rbtn0.TabStop = True
        Me.Rbtn0.Text = "ALL"
        Me.Rbtn0.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(50, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(67, 19)
        Me.lblTitle.TabIndex = 197
        Me.lblTitle.Text = "Label1"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(50, 50)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(38, 12)
        Me.lblInfo.TabIndex = 198
        Me.lblInfo.Text = "Label1"
        '
        'CmdFkey10
        '
        Me.CmdFkey10.Location = New System.Drawing.Point(50, 520)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(100, 30)
        Me.CmdFkey10.TabIndex = 199
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "F10:OK"
        Me.CmdFkey10.UseVisualStyleBackColor = True
        '
        'CmdFkey12
        '
        Me.CmdFkey12.Location = New System.Drawing.Point(250, 520)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(100, 30)
        Me.CmdFkey12.TabIndex = 200
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "F12:キャンセル"
        Me.CmdFkey12.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RbtnGrp2_5)
        Me.GroupBox2.Controls.Add(Me.lblGrpBox2)
        Me.GroupBox2.Controls.Add(Me.RbtnGrp2_4)
        Me.GroupBox2.Controls.Add(Me.RbtnGrp2_3)
        Me.GroupBox2.Controls.Add(Me.RbtnGrp2_2)
        Me.GroupBox2.Controls.Add(Me.RbtnGrp2_1)
        Me.GroupBox2.Controls.Add(Me.RbtnGrp2_0)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 390)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(420, 110)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        '
        'RbtnGrp2_4
        '
        Me.RbtnGrp2_4.AutoSize = True
        Me.RbtnGrp2_4.Location = New System.Drawing.Point(10, 85)
        Me.RbtnGrp2_4.Name = "RbtnGrp2_4"
        Me.RbtnGrp2_4.Size = New System.Drawing.Size(43, 16)
        Me.RbtnGrp2_4.TabIndex = 5
        Me.RbtnGrp2_4.TabStop = True
        Me.RbtnGrp2_4.Text = "ALL"
        Me.RbtnGrp2_4.UseVisualStyleBackColor = True
        '
        'RbtnGrp2_3
        '
        Me.RbtnGrp2_3.AutoSize = True
        Me.RbtnGrp2_3.Location = New System.Drawing.Point(200, 60)
        Me.RbtnGrp2_3.Name = "RbtnGrp2_3"
        Me.RbtnGrp2_3.Size = New System.Drawing.Size(59, 16)
        Me.RbtnGrp2_3.TabIndex = 4
        Me.RbtnGrp2_3.TabStop = True
        Me.RbtnGrp2_3.Text = "未売上"
        Me.RbtnGrp2_3.UseVisualStyleBackColor = True
        Me.RbtnGrp2_3.Visible = False
        '
        'RbtnGrp2_2
        '
        Me.RbtnGrp2_2.AutoSize = True
        Me.RbtnGrp2_2.Location = New System.Drawing.Point(10, 60)
        Me.RbtnGrp2_2.Name = "RbtnGrp2_2"
        Me.RbtnGrp2_2.Size = New System.Drawing.Size(59, 16)
        Me.RbtnGrp2_2.TabIndex = 3
        Me.RbtnGrp2_2.TabStop = True
        Me.RbtnGrp2_2.Text = "未注文"
        Me.RbtnGrp2_2.UseVisualStyleBackColor = True
        '
        'RbtnGrp2_1
        '
        Me.RbtnGrp2_1.AutoSize = True
        Me.RbtnGrp2_1.Location = New System.Drawing.Point(200, 35)
        Me.RbtnGrp2_1.Name = "RbtnGrp2_1"
        Me.RbtnGrp2_1.Size = New System.Drawing.Size(59, 16)
        Me.RbtnGrp2_1.TabIndex = 2
        Me.RbtnGrp2_1.TabStop = True
        Me.RbtnGrp2_1.Text = "未見積"
        Me.RbtnGrp2_1.UseVisualStyleBackColor = True
        '
        'RbtnGrp2_0
        '
        Me.RbtnGrp2_0.AutoSize = True
        Me.RbtnGrp2_0.Location = New System.Drawing.Point(10, 35)
        Me.RbtnGrp2_0.Name = "RbtnGrp2_0"
        Me.RbtnGrp2_0.Size = New System.Drawing.Size(187, 16)
        Me.RbtnGrp2_0.TabIndex = 1
        Me.RbtnGrp2_0.TabStop = True
        Me.RbtnGrp2_0.Text = "備考,走行距離,車検満了日 出力"
        Me.RbtnGrp2_0.UseVisualStyleBackColor = True
        '
        'lblGrpBox2
        '
        Me.lblGrpBox2.AutoSize = True
        Me.lblGrpBox2.ForeColor = System.Drawing.Color.Blue
        Me.lblGrpBox2.Location = New System.Drawing.Point(5, 10)
        Me.lblGrpBox2.Name = "lblGrpBox2"
        Me.lblGrpBox2.Size = New System.Drawing.Size(38, 12)
        Me.lblGrpBox2.TabIndex = 199
        Me.lblGrpBox2.Text = "Label1"
        '
        'RbtnGrp2_5
        '
        Me.RbtnGrp2_5.AutoSize = True
        Me.RbtnGrp2_5.Location = New System.Drawing.Point(200, 85)
        Me.RbtnGrp2_5.Name = "RbtnGrp2_5"
        Me.RbtnGrp2_5.Size = New System.Drawing.Size(43, 16)
        Me.RbtnGrp2_5.TabIndex = 200
        Me.RbtnGrp2_5.TabStop = True
        Me.RbtnGrp2_5.Text = "ALL"
        Me.RbtnGrp2_5.UseVisualStyleBackColor = True
        '
        'ComFrmEtcSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 566)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CmdFkey12)
        Me.Controls.Add(Me.CmdFkey10)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ComFrmEtcSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmEtcSelect"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rbtn3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn0 As System.Windows.Forms.RadioButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Rbtn7 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn6 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn5 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn4 As System.Windows.Forms.RadioButton
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents RbtnB As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnA As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn9 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn8 As System.Windows.Forms.RadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnGrp2_5 As System.Windows.Forms.RadioButton
    Friend WithEvents lblGrpBox2 As System.Windows.Forms.Label
    Friend WithEvents RbtnGrp2_4 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnGrp2_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnGrp2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnGrp2_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnGrp2_0 As System.Windows.Forms.RadioButton
End Class
