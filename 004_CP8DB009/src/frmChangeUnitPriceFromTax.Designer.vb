<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeUnitPriceFromTax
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
        Me.components = New System.ComponentModel.Container
        Me.CmbTaxHoho1 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbTaxHoho2 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnGo = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Rbtn1_8 = New System.Windows.Forms.RadioButton
        Me.Rbtn1_5 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Rbtn2_8 = New System.Windows.Forms.RadioButton
        Me.Rbtn2_5 = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RbtnTaxHasuAge2_2 = New System.Windows.Forms.RadioButton
        Me.RbtnTaxHasuRound2_1 = New System.Windows.Forms.RadioButton
        Me.RbtnTaxHasuSute2_0 = New System.Windows.Forms.RadioButton
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbTaxHoho1
        '
        Me.CmbTaxHoho1.FormattingEnabled = True
        Me.CmbTaxHoho1.Location = New System.Drawing.Point(50, 120)
        Me.CmbTaxHoho1.Name = "CmbTaxHoho1"
        Me.CmbTaxHoho1.Size = New System.Drawing.Size(80, 20)
        Me.CmbTaxHoho1.TabIndex = 252
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(50, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 12)
        Me.Label7.TabIndex = 251
        Me.Label7.Text = "税処理が"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(350, 230)
        Me.Label1.TabIndex = 253
        Me.Label1.Text = vbCrLf & "現在の税処理"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 40)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(339, 19)
        Me.lblTitle.TabIndex = 254
        Me.lblTitle.Text = "税処理変更による設定単価の一括変換"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(370, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(350, 230)
        Me.Label3.TabIndex = 255
        Me.Label3.Text = vbCrLf & "変更後の税処理"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmbTaxHoho2
        '
        Me.CmbTaxHoho2.FormattingEnabled = True
        Me.CmbTaxHoho2.Location = New System.Drawing.Point(410, 120)
        Me.CmbTaxHoho2.Name = "CmbTaxHoho2"
        Me.CmbTaxHoho2.Size = New System.Drawing.Size(80, 20)
        Me.CmbTaxHoho2.TabIndex = 257
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(410, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 12)
        Me.Label4.TabIndex = 256
        Me.Label4.Text = "税処理を"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(50, 150)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 259
        Me.Label25.Text = "消費税率"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(479, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 12)
        Me.Label6.TabIndex = 263
        Me.Label6.Text = "税処理が内税の場合に指定して下さい。"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(410, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 12)
        Me.Label8.TabIndex = 262
        Me.Label8.Text = "消費税率を"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(551, 185)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 12)
        Me.Label9.TabIndex = 264
        Me.Label9.Text = "の金額に変更します。"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(177, 189)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 12)
        Me.Label10.TabIndex = 265
        Me.Label10.Text = "の金額を"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.Control
        Me.BtnExit.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.Red
        Me.BtnExit.Location = New System.Drawing.Point(480, 310)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 50)
        Me.BtnExit.TabIndex = 268
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "中止"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnGo
        '
        Me.BtnGo.BackColor = System.Drawing.SystemColors.Control
        Me.BtnGo.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnGo.ForeColor = System.Drawing.Color.Blue
        Me.BtnGo.Location = New System.Drawing.Point(150, 310)
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.Size = New System.Drawing.Size(100, 50)
        Me.BtnGo.TabIndex = 267
        Me.BtnGo.TabStop = False
        Me.BtnGo.Text = "開始"
        Me.BtnGo.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(109, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(224, 12)
        Me.Label12.TabIndex = 269
        Me.Label12.Text = "税処理が内税の場合に指定して下さい。"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Rbtn1_8)
        Me.GroupBox1.Controls.Add(Me.Rbtn1_5)
        Me.GroupBox1.Location = New System.Drawing.Point(52, 170)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(110, 40)
        Me.GroupBox1.TabIndex = 270
        Me.GroupBox1.TabStop = False
        '
        'Rbtn1_8
        '
        Me.Rbtn1_8.AutoSize = True
        Me.Rbtn1_8.Location = New System.Drawing.Point(60, 15)
        Me.Rbtn1_8.Name = "Rbtn1_8"
        Me.Rbtn1_8.Size = New System.Drawing.Size(35, 16)
        Me.Rbtn1_8.TabIndex = 1
        Me.Rbtn1_8.TabStop = True
        Me.Rbtn1_8.Text = "8%"
        Me.Rbtn1_8.UseVisualStyleBackColor = True
        '
        'Rbtn1_5
        '
        Me.Rbtn1_5.AutoSize = True
        Me.Rbtn1_5.Location = New System.Drawing.Point(10, 15)
        Me.Rbtn1_5.Name = "Rbtn1_5"
        Me.Rbtn1_5.Size = New System.Drawing.Size(35, 16)
        Me.Rbtn1_5.TabIndex = 0
        Me.Rbtn1_5.TabStop = True
        Me.Rbtn1_5.Text = "5%"
        Me.Rbtn1_5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Rbtn2_8)
        Me.GroupBox2.Controls.Add(Me.Rbtn2_5)
        Me.GroupBox2.Location = New System.Drawing.Point(420, 170)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(110, 40)
        Me.GroupBox2.TabIndex = 271
        Me.GroupBox2.TabStop = False
        '
        'Rbtn2_8
        '
        Me.Rbtn2_8.AutoSize = True
        Me.Rbtn2_8.Location = New System.Drawing.Point(60, 15)
        Me.Rbtn2_8.Name = "Rbtn2_8"
        Me.Rbtn2_8.Size = New System.Drawing.Size(35, 16)
        Me.Rbtn2_8.TabIndex = 1
        Me.Rbtn2_8.TabStop = True
        Me.Rbtn2_8.Text = "8%"
        Me.Rbtn2_8.UseVisualStyleBackColor = True
        '
        'Rbtn2_5
        '
        Me.Rbtn2_5.AutoSize = True
        Me.Rbtn2_5.Location = New System.Drawing.Point(10, 15)
        Me.Rbtn2_5.Name = "Rbtn2_5"
        Me.Rbtn2_5.Size = New System.Drawing.Size(35, 16)
        Me.Rbtn2_5.TabIndex = 0
        Me.Rbtn2_5.TabStop = True
        Me.Rbtn2_5.Text = "5%"
        Me.Rbtn2_5.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(410, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 275
        Me.Label11.Text = "端数処理"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.RbtnTaxHasuAge2_2)
        Me.GroupBox4.Controls.Add(Me.RbtnTaxHasuRound2_1)
        Me.GroupBox4.Controls.Add(Me.RbtnTaxHasuSute2_0)
        Me.GroupBox4.Location = New System.Drawing.Point(410, 240)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(230, 40)
        Me.GroupBox4.TabIndex = 274
        Me.GroupBox4.TabStop = False
        '
        'RbtnTaxHasuAge2_2
        '
        Me.RbtnTaxHasuAge2_2.AutoSize = True
        Me.RbtnTaxHasuAge2_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RbtnTaxHasuAge2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnTaxHasuAge2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnTaxHasuAge2_2.Location = New System.Drawing.Point(163, 15)
        Me.RbtnTaxHasuAge2_2.Name = "RbtnTaxHasuAge2_2"
        Me.RbtnTaxHasuAge2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnTaxHasuAge2_2.Size = New System.Drawing.Size(57, 16)
        Me.RbtnTaxHasuAge2_2.TabIndex = 9
        Me.RbtnTaxHasuAge2_2.TabStop = True
        Me.RbtnTaxHasuAge2_2.Text = "切上げ"
        Me.RbtnTaxHasuAge2_2.UseVisualStyleBackColor = False
        '
        'RbtnTaxHasuRound2_1
        '
        Me.RbtnTaxHasuRound2_1.AutoSize = True
        Me.RbtnTaxHasuRound2_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RbtnTaxHasuRound2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnTaxHasuRound2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnTaxHasuRound2_1.Location = New System.Drawing.Point(82, 15)
        Me.RbtnTaxHasuRound2_1.Name = "RbtnTaxHasuRound2_1"
        Me.RbtnTaxHasuRound2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnTaxHasuRound2_1.Size = New System.Drawing.Size(71, 16)
        Me.RbtnTaxHasuRound2_1.TabIndex = 8
        Me.RbtnTaxHasuRound2_1.TabStop = True
        Me.RbtnTaxHasuRound2_1.Text = "四捨五入"
        Me.RbtnTaxHasuRound2_1.UseVisualStyleBackColor = False
        '
        'RbtnTaxHasuSute2_0
        '
        Me.RbtnTaxHasuSute2_0.AutoSize = True
        Me.RbtnTaxHasuSute2_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RbtnTaxHasuSute2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnTaxHasuSute2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnTaxHasuSute2_0.Location = New System.Drawing.Point(10, 15)
        Me.RbtnTaxHasuSute2_0.Name = "RbtnTaxHasuSute2_0"
        Me.RbtnTaxHasuSute2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnTaxHasuSute2_0.Size = New System.Drawing.Size(56, 16)
        Me.RbtnTaxHasuSute2_0.TabIndex = 7
        Me.RbtnTaxHasuSute2_0.TabStop = True
        Me.RbtnTaxHasuSute2_0.Text = "切捨て"
        Me.RbtnTaxHasuSute2_0.UseVisualStyleBackColor = False
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnHelp.Font = New System.Drawing.Font("ＭＳ 明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnHelp.Location = New System.Drawing.Point(520, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(200, 30)
        Me.BtnHelp.TabIndex = 276
        Me.BtnHelp.TabStop = False
        Me.BtnHelp.Text = "オンラインヘルプ"
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'frmChangeUnitPriceFromTax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 376)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnGo)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.CmbTaxHoho2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.CmbTaxHoho1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Name = "frmChangeUnitPriceFromTax"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmChangeUnitPriceFromTax"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbTaxHoho1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbTaxHoho2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnGo As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rbtn1_8 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn1_5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Rbtn2_8 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn2_5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents RbtnTaxHasuAge2_2 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnTaxHasuRound2_1 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnTaxHasuSute2_0 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
