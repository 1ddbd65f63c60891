Partial Class frm_InportCar
    Inherits System.Windows.Forms.Form
#Region ""
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CmdFkey12 = New System.Windows.Forms.Button()
        Me.CmdFkey11 = New System.Windows.Forms.Button()
        Me.CmdFkey10 = New System.Windows.Forms.Button()
        Me.CmdFkey9 = New System.Windows.Forms.Button()
        Me.CmdFkey8 = New System.Windows.Forms.Button()
        Me.CmdFkey7 = New System.Windows.Forms.Button()
        Me.CmdFkey6 = New System.Windows.Forms.Button()
        Me.CmdFkey5 = New System.Windows.Forms.Button()
        Me.CmdFkey4 = New System.Windows.Forms.Button()
        Me.CmdFkey3 = New System.Windows.Forms.Button()
        Me.CmdFkey2 = New System.Windows.Forms.Button()
        Me.CmdFkey1 = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblFile = New System.Windows.Forms.Label()
        Me.lblInfoSpd = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Rbtn2NewCd = New System.Windows.Forms.RadioButton()
        Me.Rbtn1Skip = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCode1Ok = New System.Windows.Forms.Label()
        Me.PnlCustCarNoResult = New System.Windows.Forms.Panel()
        Me.lblCode4DblImpData = New System.Windows.Forms.Label()
        Me.lblCode3DblMf = New System.Windows.Forms.Label()
        Me.lblCode2Out = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RbtnDbl2_2NewCd = New System.Windows.Forms.RadioButton()
        Me.RbtnDbl2_1Skip = New System.Windows.Forms.RadioButton()
        Me.PnlCustCdResult = New System.Windows.Forms.Panel()
        Me.lblCustCode3 = New System.Windows.Forms.Label()
        Me.lblCustCode2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCustCode1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.PnlCustCarNoResult.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PnlCustCdResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CmdFkey12)
        Me.Panel1.Controls.Add(Me.CmdFkey11)
        Me.Panel1.Controls.Add(Me.CmdFkey10)
        Me.Panel1.Controls.Add(Me.CmdFkey9)
        Me.Panel1.Controls.Add(Me.CmdFkey8)
        Me.Panel1.Controls.Add(Me.CmdFkey7)
        Me.Panel1.Controls.Add(Me.CmdFkey6)
        Me.Panel1.Controls.Add(Me.CmdFkey5)
        Me.Panel1.Controls.Add(Me.CmdFkey4)
        Me.Panel1.Controls.Add(Me.CmdFkey3)
        Me.Panel1.Controls.Add(Me.CmdFkey2)
        Me.Panel1.Controls.Add(Me.CmdFkey1)
        Me.Panel1.Location = New System.Drawing.Point(2, 525)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 33)
        Me.Panel1.TabIndex = 43
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Location = New System.Drawing.Point(1071, 5)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey12.TabIndex = 11
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "Button23"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey11
        '
        Me.CmdFkey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey11.Location = New System.Drawing.Point(974, 5)
        Me.CmdFkey11.Name = "CmdFkey11"
        Me.CmdFkey11.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey11.TabIndex = 10
        Me.CmdFkey11.TabStop = False
        Me.CmdFkey11.Text = "Button22"
        Me.CmdFkey11.UseVisualStyleBackColor = False
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Location = New System.Drawing.Point(877, 5)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey10.TabIndex = 9
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "Button21"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        '
        'CmdFkey9
        '
        Me.CmdFkey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey9.Location = New System.Drawing.Point(780, 5)
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey9.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey9.TabIndex = 8
        Me.CmdFkey9.TabStop = False
        Me.CmdFkey9.Text = "Button20"
        Me.CmdFkey9.UseVisualStyleBackColor = False
        '
        'CmdFkey8
        '
        Me.CmdFkey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey8.Location = New System.Drawing.Point(684, 5)
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey8.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey8.TabIndex = 7
        Me.CmdFkey8.TabStop = False
        Me.CmdFkey8.Text = "Button19"
        Me.CmdFkey8.UseVisualStyleBackColor = False
        '
        'CmdFkey7
        '
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Location = New System.Drawing.Point(587, 5)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey7.TabIndex = 6
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey7.Text = "Button18"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        '
        'CmdFkey6
        '
        Me.CmdFkey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey6.Location = New System.Drawing.Point(490, 5)
        Me.CmdFkey6.Name = "CmdFkey6"
        Me.CmdFkey6.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey6.TabIndex = 5
        Me.CmdFkey6.TabStop = False
        Me.CmdFkey6.Text = "Button17"
        Me.CmdFkey6.UseVisualStyleBackColor = False
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Location = New System.Drawing.Point(393, 5)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey5.TabIndex = 4
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "Button16"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'CmdFkey4
        '
        Me.CmdFkey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey4.Location = New System.Drawing.Point(296, 5)
        Me.CmdFkey4.Name = "CmdFkey4"
        Me.CmdFkey4.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey4.TabIndex = 3
        Me.CmdFkey4.TabStop = False
        Me.CmdFkey4.Text = "Button15"
        Me.CmdFkey4.UseVisualStyleBackColor = False
        '
        'CmdFkey3
        '
        Me.CmdFkey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey3.Location = New System.Drawing.Point(199, 5)
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey3.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey3.TabIndex = 2
        Me.CmdFkey3.TabStop = False
        Me.CmdFkey3.Text = "Button14"
        Me.CmdFkey3.UseVisualStyleBackColor = False
        '
        'CmdFkey2
        '
        Me.CmdFkey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey2.Location = New System.Drawing.Point(103, 5)
        Me.CmdFkey2.Name = "CmdFkey2"
        Me.CmdFkey2.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey2.TabIndex = 1
        Me.CmdFkey2.TabStop = False
        Me.CmdFkey2.Text = "Button13"
        Me.CmdFkey2.UseVisualStyleBackColor = False
        '
        'CmdFkey1
        '
        Me.CmdFkey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey1.Location = New System.Drawing.Point(6, 5)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey1.TabIndex = 0
        Me.CmdFkey1.TabStop = False
        Me.CmdFkey1.Text = "Button12"
        Me.CmdFkey1.UseVisualStyleBackColor = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(304, 20)
        Me.lblTitle.TabIndex = 47
        Me.lblTitle.Text = "外部データ取込　顧客車両マスタ"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(10, 35)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(36, 12)
        Me.lblInfo.TabIndex = 57
        Me.lblInfo.Text = "lblInfo"
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.Location = New System.Drawing.Point(10, 100)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 400)
        Me.FpSpread1.TabIndex = 265
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFile.Location = New System.Drawing.Point(10, 55)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(36, 12)
        Me.lblFile.TabIndex = 266
        Me.lblFile.Text = "lblFile"
        '
        'lblInfoSpd
        '
        Me.lblInfoSpd.AutoSize = True
        Me.lblInfoSpd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfoSpd.ForeColor = System.Drawing.Color.Blue
        Me.lblInfoSpd.Location = New System.Drawing.Point(10, 74)
        Me.lblInfoSpd.Name = "lblInfoSpd"
        Me.lblInfoSpd.Size = New System.Drawing.Size(48, 15)
        Me.lblInfoSpd.TabIndex = 268
        Me.lblInfoSpd.Text = "Label1"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Rbtn2NewCd)
        Me.GroupBox1.Controls.Add(Me.Rbtn1Skip)
        Me.GroupBox1.Location = New System.Drawing.Point(420, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 50)
        Me.GroupBox1.TabIndex = 269
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "同一車台番号が既存データに存在する場合の処理(背景赤行)"
        '
        'Rbtn2NewCd
        '
        Me.Rbtn2NewCd.AutoSize = True
        Me.Rbtn2NewCd.Location = New System.Drawing.Point(100, 30)
        Me.Rbtn2NewCd.Name = "Rbtn2NewCd"
        Me.Rbtn2NewCd.Size = New System.Drawing.Size(69, 16)
        Me.Rbtn2NewCd.TabIndex = 1
        Me.Rbtn2NewCd.TabStop = True
        Me.Rbtn2NewCd.Text = "追加する"
        Me.Rbtn2NewCd.UseVisualStyleBackColor = True
        '
        'Rbtn1Skip
        '
        Me.Rbtn1Skip.AutoSize = True
        Me.Rbtn1Skip.Location = New System.Drawing.Point(10, 30)
        Me.Rbtn1Skip.Name = "Rbtn1Skip"
        Me.Rbtn1Skip.Size = New System.Drawing.Size(78, 16)
        Me.Rbtn1Skip.TabIndex = 0
        Me.Rbtn1Skip.TabStop = True
        Me.Rbtn1Skip.Text = "追加しない"
        Me.Rbtn1Skip.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(10, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 270
        Me.Label1.Text = "車台番号背景色"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCode1Ok
        '
        Me.lblCode1Ok.BackColor = System.Drawing.Color.White
        Me.lblCode1Ok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCode1Ok.Location = New System.Drawing.Point(110, 0)
        Me.lblCode1Ok.Name = "lblCode1Ok"
        Me.lblCode1Ok.Size = New System.Drawing.Size(55, 20)
        Me.lblCode1Ok.TabIndex = 271
        Me.lblCode1Ok.Text = "問題無"
        Me.lblCode1Ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlCustCarNoResult
        '
        Me.PnlCustCarNoResult.Controls.Add(Me.lblCode4DblImpData)
        Me.PnlCustCarNoResult.Controls.Add(Me.lblCode3DblMf)
        Me.PnlCustCarNoResult.Controls.Add(Me.lblCode2Out)
        Me.PnlCustCarNoResult.Controls.Add(Me.Label1)
        Me.PnlCustCarNoResult.Controls.Add(Me.lblCode1Ok)
        Me.PnlCustCarNoResult.Location = New System.Drawing.Point(440, 2)
        Me.PnlCustCarNoResult.Name = "PnlCustCarNoResult"
        Me.PnlCustCarNoResult.Size = New System.Drawing.Size(340, 20)
        Me.PnlCustCarNoResult.TabIndex = 274
        '
        'lblCode4DblImpData
        '
        Me.lblCode4DblImpData.BackColor = System.Drawing.Color.Yellow
        Me.lblCode4DblImpData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCode4DblImpData.Location = New System.Drawing.Point(275, 0)
        Me.lblCode4DblImpData.Name = "lblCode4DblImpData"
        Me.lblCode4DblImpData.Size = New System.Drawing.Size(55, 20)
        Me.lblCode4DblImpData.TabIndex = 274
        Me.lblCode4DblImpData.Text = "取込重複"
        Me.lblCode4DblImpData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCode3DblMf
        '
        Me.lblCode3DblMf.BackColor = System.Drawing.Color.Red
        Me.lblCode3DblMf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCode3DblMf.Location = New System.Drawing.Point(220, 0)
        Me.lblCode3DblMf.Name = "lblCode3DblMf"
        Me.lblCode3DblMf.Size = New System.Drawing.Size(55, 20)
        Me.lblCode3DblMf.TabIndex = 273
        Me.lblCode3DblMf.Text = "既存重複"
        Me.lblCode3DblMf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCode2Out
        '
        Me.lblCode2Out.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCode2Out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCode2Out.Location = New System.Drawing.Point(165, 0)
        Me.lblCode2Out.Name = "lblCode2Out"
        Me.lblCode2Out.Size = New System.Drawing.Size(55, 20)
        Me.lblCode2Out.TabIndex = 272
        Me.lblCode2Out.Text = "空値"
        Me.lblCode2Out.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.RbtnDbl2_2NewCd)
        Me.GroupBox2.Controls.Add(Me.RbtnDbl2_1Skip)
        Me.GroupBox2.Location = New System.Drawing.Point(605, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 50)
        Me.GroupBox2.TabIndex = 275
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "取込データに同一車台番号が存在する場合の処理(背景黄行)"
        '
        'RbtnDbl2_2NewCd
        '
        Me.RbtnDbl2_2NewCd.AutoSize = True
        Me.RbtnDbl2_2NewCd.Location = New System.Drawing.Point(100, 30)
        Me.RbtnDbl2_2NewCd.Name = "RbtnDbl2_2NewCd"
        Me.RbtnDbl2_2NewCd.Size = New System.Drawing.Size(69, 16)
        Me.RbtnDbl2_2NewCd.TabIndex = 1
        Me.RbtnDbl2_2NewCd.TabStop = True
        Me.RbtnDbl2_2NewCd.Text = "追加する"
        Me.RbtnDbl2_2NewCd.UseVisualStyleBackColor = True
        '
        'RbtnDbl2_1Skip
        '
        Me.RbtnDbl2_1Skip.AutoSize = True
        Me.RbtnDbl2_1Skip.Location = New System.Drawing.Point(10, 30)
        Me.RbtnDbl2_1Skip.Name = "RbtnDbl2_1Skip"
        Me.RbtnDbl2_1Skip.Size = New System.Drawing.Size(78, 16)
        Me.RbtnDbl2_1Skip.TabIndex = 0
        Me.RbtnDbl2_1Skip.TabStop = True
        Me.RbtnDbl2_1Skip.Text = "追加しない"
        Me.RbtnDbl2_1Skip.UseVisualStyleBackColor = True
        '
        'PnlCustCdResult
        '
        Me.PnlCustCdResult.Controls.Add(Me.lblCustCode3)
        Me.PnlCustCdResult.Controls.Add(Me.lblCustCode2)
        Me.PnlCustCdResult.Controls.Add(Me.Label5)
        Me.PnlCustCdResult.Controls.Add(Me.lblCustCode1)
        Me.PnlCustCdResult.Location = New System.Drawing.Point(420, 77)
        Me.PnlCustCdResult.Name = "PnlCustCdResult"
        Me.PnlCustCdResult.Size = New System.Drawing.Size(360, 20)
        Me.PnlCustCdResult.TabIndex = 276
        '
        'lblCustCode3
        '
        Me.lblCustCode3.BackColor = System.Drawing.Color.Yellow
        Me.lblCustCode3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustCode3.Location = New System.Drawing.Point(280, 0)
        Me.lblCustCode3.Name = "lblCustCode3"
        Me.lblCustCode3.Size = New System.Drawing.Size(80, 20)
        Me.lblCustCode3.TabIndex = 273
        Me.lblCustCode3.Text = "旧CD対象有"
        Me.lblCustCode3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCustCode2
        '
        Me.lblCustCode2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCustCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustCode2.Location = New System.Drawing.Point(200, 0)
        Me.lblCustCode2.Name = "lblCustCode2"
        Me.lblCustCode2.Size = New System.Drawing.Size(80, 20)
        Me.lblCustCode2.TabIndex = 272
        Me.lblCustCode2.Text = "対象無"
        Me.lblCustCode2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(10, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 270
        Me.Label5.Text = "関連顧客CD背景色"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCustCode1
        '
        Me.lblCustCode1.BackColor = System.Drawing.Color.White
        Me.lblCustCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustCode1.Location = New System.Drawing.Point(120, 0)
        Me.lblCustCode1.Name = "lblCustCode1"
        Me.lblCustCode1.Size = New System.Drawing.Size(80, 20)
        Me.lblCustCode1.TabIndex = 271
        Me.lblCustCode1.Text = "対象有"
        Me.lblCustCode1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 505)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(780, 15)
        Me.ProgressBar1.TabIndex = 277
        '
        'frm_InportCar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.PnlCustCdResult)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PnlCustCarNoResult)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblInfoSpd)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frm_InportCar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PnlCustCarNoResult.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.PnlCustCdResult.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
#End Region
End Class
