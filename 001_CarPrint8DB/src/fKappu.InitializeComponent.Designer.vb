Partial Class fKappu
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
        'Windows フォーム デザイナを使用して変更できます。
        'コード エディタを使って変更しないでください。
        components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.GrpTargetHyo = New System.Windows.Forms.GroupBox
        Me.Rbtn_Type1A = New System.Windows.Forms.RadioButton
        Me.Rbtn_Type2B = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbPayRound = New System.Windows.Forms.ComboBox
        Me.txtPayRoundBonus = New System.Windows.Forms.TextBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.txtPayStaDate = New System.Windows.Forms.TextBox
        Me.txtPayDay = New System.Windows.Forms.TextBox
        Me.txtKappuTesuryoKin = New System.Windows.Forms.TextBox
        Me.txtPayBonus2 = New System.Windows.Forms.TextBox
        Me.txtPayBonus1 = New System.Windows.Forms.TextBox
        Me.txtPayKinBonus = New System.Windows.Forms.TextBox
        Me.txtPayKin2 = New System.Windows.Forms.TextBox
        Me.txtPayKappuKin = New System.Windows.Forms.TextBox
        Me.txtPayKin1 = New System.Windows.Forms.TextBox
        Me.lbl割賦計算区分0 = New System.Windows.Forms.Label
        Me.lblPayEndDate = New System.Windows.Forms.Label
        Me.lblBonusNormalRound = New System.Windows.Forms.Label
        Me.lblPayRound1 = New System.Windows.Forms.Label
        Me.lblPayRound2 = New System.Windows.Forms.Label
        Me.lblPayKinBonus = New System.Windows.Forms.Label
        Me.lblPayKin2 = New System.Windows.Forms.Label
        Me.lblPayKin1 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblPayOverOrMinus = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblPayTotalKin = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblSogokeiZeikomiKin = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmdCancel = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.txtPayRoundManual = New System.Windows.Forms.TextBox
        Me.GrpAutoCalcMode = New System.Windows.Forms.GroupBox
        Me.RbtnKappuCalckKbn1 = New System.Windows.Forms.RadioButton
        Me.RbtnKappuCalckKbn2 = New System.Windows.Forms.RadioButton
        Me.lblInfoErrMsg = New System.Windows.Forms.Label
        Me.GrpTargetHyo.SuspendLayout()
        Me.GrpAutoCalcMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpTargetHyo
        '
        Me.GrpTargetHyo.BackColor = System.Drawing.SystemColors.Control
        Me.GrpTargetHyo.Controls.Add(Me.Rbtn_Type1A)
        Me.GrpTargetHyo.Controls.Add(Me.Rbtn_Type2B)
        Me.GrpTargetHyo.Controls.Add(Me.Label1)
        Me.GrpTargetHyo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpTargetHyo.Location = New System.Drawing.Point(310, 142)
        Me.GrpTargetHyo.Name = "GrpTargetHyo"
        Me.GrpTargetHyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrpTargetHyo.Size = New System.Drawing.Size(265, 30)
        Me.GrpTargetHyo.TabIndex = 51
        Me.GrpTargetHyo.TabStop = False
        '
        'Rbtn_Type1A
        '
        Me.Rbtn_Type1A.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn_Type1A.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn_Type1A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Rbtn_Type1A.Location = New System.Drawing.Point(64, 10)
        Me.Rbtn_Type1A.Name = "Rbtn_Type1A"
        Me.Rbtn_Type1A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn_Type1A.Size = New System.Drawing.Size(50, 17)
        Me.Rbtn_Type1A.TabIndex = 53
        Me.Rbtn_Type1A.Text = "Ａ"
        Me.Rbtn_Type1A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rbtn_Type1A.UseVisualStyleBackColor = False
        '
        'Rbtn_Type2B
        '
        Me.Rbtn_Type2B.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn_Type2B.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn_Type2B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Rbtn_Type2B.Location = New System.Drawing.Point(168, 10)
        Me.Rbtn_Type2B.Name = "Rbtn_Type2B"
        Me.Rbtn_Type2B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn_Type2B.Size = New System.Drawing.Size(50, 17)
        Me.Rbtn_Type2B.TabIndex = 52
        Me.Rbtn_Type2B.Text = "B"
        Me.Rbtn_Type2B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Rbtn_Type2B.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "率種類"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbPayRound
        '
        Me.CmbPayRound.BackColor = System.Drawing.SystemColors.Window
        Me.CmbPayRound.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbPayRound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPayRound.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbPayRound.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbPayRound.Location = New System.Drawing.Point(474, 180)
        Me.CmbPayRound.Name = "CmbPayRound"
        Me.CmbPayRound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbPayRound.Size = New System.Drawing.Size(107, 20)
        Me.CmbPayRound.TabIndex = 4
        '
        'txtPayRoundBonus
        '
        Me.txtPayRoundBonus.AcceptsReturn = True
        Me.txtPayRoundBonus.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayRoundBonus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayRoundBonus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPayRoundBonus.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayRoundBonus.Location = New System.Drawing.Point(300, 260)
        Me.txtPayRoundBonus.MaxLength = 0
        Me.txtPayRoundBonus.Name = "txtPayRoundBonus"
        Me.txtPayRoundBonus.ReadOnly = True
        Me.txtPayRoundBonus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayRoundBonus.Size = New System.Drawing.Size(65, 19)
        Me.txtPayRoundBonus.TabIndex = 9
        Me.txtPayRoundBonus.Text = "Text1"
        Me.txtPayRoundBonus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBankName
        '
        Me.txtBankName.AcceptsReturn = True
        Me.txtBankName.BackColor = System.Drawing.SystemColors.Window
        Me.txtBankName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBankName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBankName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBankName.Location = New System.Drawing.Point(187, 410)
        Me.txtBankName.MaxLength = 0
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBankName.Size = New System.Drawing.Size(214, 19)
        Me.txtBankName.TabIndex = 15
        Me.txtBankName.Text = "Text1"
        '
        'txtPayStaDate
        '
        Me.txtPayStaDate.AcceptsReturn = True
        Me.txtPayStaDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayStaDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayStaDate.ForeColor = System.Drawing.Color.Blue
        Me.txtPayStaDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayStaDate.Location = New System.Drawing.Point(187, 380)
        Me.txtPayStaDate.MaxLength = 0
        Me.txtPayStaDate.Name = "txtPayStaDate"
        Me.txtPayStaDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayStaDate.Size = New System.Drawing.Size(107, 19)
        Me.txtPayStaDate.TabIndex = 14
        Me.txtPayStaDate.Text = "Text1"
        Me.txtPayStaDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPayDay
        '
        Me.txtPayDay.AcceptsReturn = True
        Me.txtPayDay.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayDay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPayDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayDay.Location = New System.Drawing.Point(187, 350)
        Me.txtPayDay.MaxLength = 0
        Me.txtPayDay.Name = "txtPayDay"
        Me.txtPayDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayDay.Size = New System.Drawing.Size(107, 19)
        Me.txtPayDay.TabIndex = 13
        Me.txtPayDay.Text = "Text1"
        Me.txtPayDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKappuTesuryoKin
        '
        Me.txtKappuTesuryoKin.AcceptsReturn = True
        Me.txtKappuTesuryoKin.BackColor = System.Drawing.SystemColors.Window
        Me.txtKappuTesuryoKin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKappuTesuryoKin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtKappuTesuryoKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKappuTesuryoKin.Location = New System.Drawing.Point(187, 320)
        Me.txtKappuTesuryoKin.MaxLength = 0
        Me.txtKappuTesuryoKin.Name = "txtKappuTesuryoKin"
        Me.txtKappuTesuryoKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKappuTesuryoKin.Size = New System.Drawing.Size(107, 19)
        Me.txtKappuTesuryoKin.TabIndex = 12
        Me.txtKappuTesuryoKin.Text = "Text1"
        Me.txtKappuTesuryoKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPayBonus2
        '
        Me.txtPayBonus2.AcceptsReturn = True
        Me.txtPayBonus2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayBonus2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayBonus2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPayBonus2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayBonus2.Location = New System.Drawing.Point(400, 290)
        Me.txtPayBonus2.MaxLength = 0
        Me.txtPayBonus2.Name = "txtPayBonus2"
        Me.txtPayBonus2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayBonus2.Size = New System.Drawing.Size(67, 19)
        Me.txtPayBonus2.TabIndex = 11
        Me.txtPayBonus2.Text = "Text1"
        Me.txtPayBonus2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPayBonus1
        '
        Me.txtPayBonus1.AcceptsReturn = True
        Me.txtPayBonus1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayBonus1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayBonus1.ForeColor = System.Drawing.Color.Blue
        Me.txtPayBonus1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayBonus1.Location = New System.Drawing.Point(260, 290)
        Me.txtPayBonus1.MaxLength = 0
        Me.txtPayBonus1.Name = "txtPayBonus1"
        Me.txtPayBonus1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayBonus1.Size = New System.Drawing.Size(67, 19)
        Me.txtPayBonus1.TabIndex = 10
        Me.txtPayBonus1.Text = "Text1"
        Me.txtPayBonus1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPayKinBonus
        '
        Me.txtPayKinBonus.AcceptsReturn = True
        Me.txtPayKinBonus.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayKinBonus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayKinBonus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPayKinBonus.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayKinBonus.Location = New System.Drawing.Point(187, 260)
        Me.txtPayKinBonus.MaxLength = 0
        Me.txtPayKinBonus.Name = "txtPayKinBonus"
        Me.txtPayKinBonus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayKinBonus.Size = New System.Drawing.Size(113, 19)
        Me.txtPayKinBonus.TabIndex = 8
        Me.txtPayKinBonus.Text = "Text1"
        Me.txtPayKinBonus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPayKin2
        '
        Me.txtPayKin2.AcceptsReturn = True
        Me.txtPayKin2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayKin2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayKin2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPayKin2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayKin2.Location = New System.Drawing.Point(187, 240)
        Me.txtPayKin2.MaxLength = 0
        Me.txtPayKin2.Name = "txtPayKin2"
        Me.txtPayKin2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayKin2.Size = New System.Drawing.Size(113, 19)
        Me.txtPayKin2.TabIndex = 7
        Me.txtPayKin2.Text = "Text1"
        Me.txtPayKin2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPayKappuKin
        '
        Me.txtPayKappuKin.AcceptsReturn = True
        Me.txtPayKappuKin.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayKappuKin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayKappuKin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPayKappuKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayKappuKin.Location = New System.Drawing.Point(187, 180)
        Me.txtPayKappuKin.MaxLength = 0
        Me.txtPayKappuKin.Name = "txtPayKappuKin"
        Me.txtPayKappuKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayKappuKin.Size = New System.Drawing.Size(107, 19)
        Me.txtPayKappuKin.TabIndex = 3
        Me.txtPayKappuKin.Text = "Text1"
        Me.txtPayKappuKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPayKin1
        '
        Me.txtPayKin1.AcceptsReturn = True
        Me.txtPayKin1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayKin1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayKin1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPayKin1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayKin1.Location = New System.Drawing.Point(187, 220)
        Me.txtPayKin1.MaxLength = 0
        Me.txtPayKin1.Name = "txtPayKin1"
        Me.txtPayKin1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayKin1.Size = New System.Drawing.Size(113, 19)
        Me.txtPayKin1.TabIndex = 6
        Me.txtPayKin1.Text = "Text1"
        Me.txtPayKin1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl割賦計算区分0
        '
        Me.lbl割賦計算区分0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl割賦計算区分0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl割賦計算区分0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl割賦計算区分0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl割賦計算区分0.ForeColor = System.Drawing.Color.Black
        Me.lbl割賦計算区分0.Location = New System.Drawing.Point(7, 60)
        Me.lbl割賦計算区分0.Name = "lbl割賦計算区分0"
        Me.lbl割賦計算区分0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl割賦計算区分0.Size = New System.Drawing.Size(287, 20)
        Me.lbl割賦計算区分0.TabIndex = 48
        Me.lbl割賦計算区分0.Text = "割賦手数料率表から割賦手数料を自動計算"
        Me.lbl割賦計算区分0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPayEndDate
        '
        Me.lblPayEndDate.BackColor = System.Drawing.Color.White
        Me.lblPayEndDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayEndDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayEndDate.ForeColor = System.Drawing.Color.Blue
        Me.lblPayEndDate.Location = New System.Drawing.Point(474, 380)
        Me.lblPayEndDate.Name = "lblPayEndDate"
        Me.lblPayEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayEndDate.Size = New System.Drawing.Size(107, 20)
        Me.lblPayEndDate.TabIndex = 47
        Me.lblPayEndDate.Text = "Label26"
        Me.lblPayEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBonusNormalRound
        '
        Me.lblBonusNormalRound.BackColor = System.Drawing.SystemColors.Control
        Me.lblBonusNormalRound.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBonusNormalRound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBonusNormalRound.Location = New System.Drawing.Point(476, 222)
        Me.lblBonusNormalRound.Name = "lblBonusNormalRound"
        Me.lblBonusNormalRound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBonusNormalRound.Size = New System.Drawing.Size(160, 25)
        Me.lblBonusNormalRound.TabIndex = 46
        Me.lblBonusNormalRound.Text = "lblBonusNormalRound"
        Me.lblBonusNormalRound.Visible = False
        '
        'lblPayRound1
        '
        Me.lblPayRound1.BackColor = System.Drawing.Color.White
        Me.lblPayRound1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayRound1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayRound1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblPayRound1.Location = New System.Drawing.Point(300, 220)
        Me.lblPayRound1.Name = "lblPayRound1"
        Me.lblPayRound1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayRound1.Size = New System.Drawing.Size(65, 20)
        Me.lblPayRound1.TabIndex = 45
        Me.lblPayRound1.Text = "Label26"
        Me.lblPayRound1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPayRound2
        '
        Me.lblPayRound2.BackColor = System.Drawing.Color.White
        Me.lblPayRound2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayRound2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayRound2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblPayRound2.Location = New System.Drawing.Point(300, 240)
        Me.lblPayRound2.Name = "lblPayRound2"
        Me.lblPayRound2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayRound2.Size = New System.Drawing.Size(65, 20)
        Me.lblPayRound2.TabIndex = 44
        Me.lblPayRound2.Text = "Label26"
        Me.lblPayRound2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPayKinBonus
        '
        Me.lblPayKinBonus.BackColor = System.Drawing.Color.White
        Me.lblPayKinBonus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayKinBonus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayKinBonus.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPayKinBonus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblPayKinBonus.Location = New System.Drawing.Point(365, 260)
        Me.lblPayKinBonus.Name = "lblPayKinBonus"
        Me.lblPayKinBonus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayKinBonus.Size = New System.Drawing.Size(105, 20)
        Me.lblPayKinBonus.TabIndex = 42
        Me.lblPayKinBonus.Text = "Label26"
        Me.lblPayKinBonus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPayKin2
        '
        Me.lblPayKin2.BackColor = System.Drawing.Color.White
        Me.lblPayKin2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayKin2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayKin2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPayKin2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblPayKin2.Location = New System.Drawing.Point(365, 240)
        Me.lblPayKin2.Name = "lblPayKin2"
        Me.lblPayKin2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayKin2.Size = New System.Drawing.Size(105, 20)
        Me.lblPayKin2.TabIndex = 41
        Me.lblPayKin2.Text = "Label26"
        Me.lblPayKin2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPayKin1
        '
        Me.lblPayKin1.BackColor = System.Drawing.Color.White
        Me.lblPayKin1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayKin1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayKin1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPayKin1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblPayKin1.Location = New System.Drawing.Point(365, 220)
        Me.lblPayKin1.Name = "lblPayKin1"
        Me.lblPayKin1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayKin1.Size = New System.Drawing.Size(105, 20)
        Me.lblPayKin1.TabIndex = 40
        Me.lblPayKin1.Text = "Label26"
        Me.lblPayKin1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(365, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(105, 20)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "支払金額"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(300, 200)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(65, 20)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "支払回数"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(187, 200)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(113, 20)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "支払金額"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(7, 200)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(180, 20)
        Me.Label14.TabIndex = 36
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(7, 410)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "金融機関名"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(7, 380)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(180, 20)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "支払開始年月(例:H22/12)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(294, 380)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(180, 20)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "支払終了年月"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(7, 350)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(180, 20)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "支払日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(7, 320)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(180, 20)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "割賦手数料"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(7, 290)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(180, 20)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "ボーナス返済月"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(327, 290)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(74, 20)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "冬季"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(187, 290)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(74, 20)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "夏季"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(7, 260)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(180, 20)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "ボーナス月加算金額"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(7, 240)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "２回目以降支払金額"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(7, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(180, 20)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "現在不足額"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPayOverOrMinus
        '
        Me.lblPayOverOrMinus.BackColor = System.Drawing.Color.White
        Me.lblPayOverOrMinus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayOverOrMinus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayOverOrMinus.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPayOverOrMinus.ForeColor = System.Drawing.Color.Black
        Me.lblPayOverOrMinus.Location = New System.Drawing.Point(187, 150)
        Me.lblPayOverOrMinus.Name = "lblPayOverOrMinus"
        Me.lblPayOverOrMinus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayOverOrMinus.Size = New System.Drawing.Size(107, 20)
        Me.lblPayOverOrMinus.TabIndex = 24
        Me.lblPayOverOrMinus.Text = "Label26"
        Me.lblPayOverOrMinus.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(7, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "支払合計金額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPayTotalKin
        '
        Me.lblPayTotalKin.BackColor = System.Drawing.Color.White
        Me.lblPayTotalKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayTotalKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayTotalKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPayTotalKin.ForeColor = System.Drawing.Color.Black
        Me.lblPayTotalKin.Location = New System.Drawing.Point(187, 120)
        Me.lblPayTotalKin.Name = "lblPayTotalKin"
        Me.lblPayTotalKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayTotalKin.Size = New System.Drawing.Size(107, 20)
        Me.lblPayTotalKin.TabIndex = 22
        Me.lblPayTotalKin.Text = "Label26"
        Me.lblPayTotalKin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(7, 90)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(180, 20)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "税込合計金額"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSogokeiZeikomiKin
        '
        Me.lblSogokeiZeikomiKin.BackColor = System.Drawing.Color.White
        Me.lblSogokeiZeikomiKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSogokeiZeikomiKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSogokeiZeikomiKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSogokeiZeikomiKin.ForeColor = System.Drawing.Color.Black
        Me.lblSogokeiZeikomiKin.Location = New System.Drawing.Point(187, 90)
        Me.lblSogokeiZeikomiKin.Name = "lblSogokeiZeikomiKin"
        Me.lblSogokeiZeikomiKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSogokeiZeikomiKin.Size = New System.Drawing.Size(107, 20)
        Me.lblSogokeiZeikomiKin.TabIndex = 20
        Me.lblSogokeiZeikomiKin.Text = "Label26"
        Me.lblSogokeiZeikomiKin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(7, 180)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(180, 20)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "割賦元金"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(294, 180)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(180, 20)
        Me.Label16.TabIndex = ObjCnIntDtlCdEnd
        Me.Label16.Text = "支払回数"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(7, 220)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(180, 20)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "初回支払金額"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(7, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(587, 20)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "カーローン設定"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdCancel
        '
        Me.CmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdCancel.Location = New System.Drawing.Point(490, 479)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdCancel.Size = New System.Drawing.Size(70, 25)
        Me.CmdCancel.TabIndex = 260
        Me.CmdCancel.TabStop = False
        Me.CmdCancel.Text = "F9:中止"
        Me.CmdCancel.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Location = New System.Drawing.Point(582, 479)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(70, 25)
        Me.CmdExit.TabIndex = 259
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'txtPayRoundManual
        '
        Me.txtPayRoundManual.AcceptsReturn = True
        Me.txtPayRoundManual.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayRoundManual.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayRoundManual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPayRoundManual.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayRoundManual.Location = New System.Drawing.Point(474, 200)
        Me.txtPayRoundManual.MaxLength = 0
        Me.txtPayRoundManual.Name = "txtPayRoundManual"
        Me.txtPayRoundManual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayRoundManual.Size = New System.Drawing.Size(107, 19)
        Me.txtPayRoundManual.TabIndex = 261
        Me.txtPayRoundManual.Text = "Text1"
        Me.txtPayRoundManual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GrpAutoCalcMode
        '
        Me.GrpAutoCalcMode.BackColor = System.Drawing.SystemColors.Control
        Me.GrpAutoCalcMode.Controls.Add(Me.RbtnKappuCalckKbn1)
        Me.GrpAutoCalcMode.Controls.Add(Me.RbtnKappuCalckKbn2)
        Me.GrpAutoCalcMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpAutoCalcMode.Location = New System.Drawing.Point(310, 52)
        Me.GrpAutoCalcMode.Name = "GrpAutoCalcMode"
        Me.GrpAutoCalcMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrpAutoCalcMode.Size = New System.Drawing.Size(265, 28)
        Me.GrpAutoCalcMode.TabIndex = 262
        Me.GrpAutoCalcMode.TabStop = False
        '
        'RbtnKappuCalckKbn1
        '
        Me.RbtnKappuCalckKbn1.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKappuCalckKbn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKappuCalckKbn1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKappuCalckKbn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKappuCalckKbn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKappuCalckKbn1.Location = New System.Drawing.Point(15, 8)
        Me.RbtnKappuCalckKbn1.Name = "RbtnKappuCalckKbn1"
        Me.RbtnKappuCalckKbn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKappuCalckKbn1.Size = New System.Drawing.Size(70, 17)
        Me.RbtnKappuCalckKbn1.TabIndex = 3
        Me.RbtnKappuCalckKbn1.Text = "する"
        Me.RbtnKappuCalckKbn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKappuCalckKbn1.UseVisualStyleBackColor = False
        '
        'RbtnKappuCalckKbn2
        '
        Me.RbtnKappuCalckKbn2.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnKappuCalckKbn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnKappuCalckKbn2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbtnKappuCalckKbn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbtnKappuCalckKbn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RbtnKappuCalckKbn2.Location = New System.Drawing.Point(115, 8)
        Me.RbtnKappuCalckKbn2.Name = "RbtnKappuCalckKbn2"
        Me.RbtnKappuCalckKbn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnKappuCalckKbn2.Size = New System.Drawing.Size(70, 17)
        Me.RbtnKappuCalckKbn2.TabIndex = 4
        Me.RbtnKappuCalckKbn2.Text = "しない"
        Me.RbtnKappuCalckKbn2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtnKappuCalckKbn2.UseVisualStyleBackColor = False
        '
        'lblInfoErrMsg
        '
        Me.lblInfoErrMsg.AutoSize = True
        Me.lblInfoErrMsg.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfoErrMsg.ForeColor = System.Drawing.Color.Red
        Me.lblInfoErrMsg.Location = New System.Drawing.Point(10, 450)
        Me.lblInfoErrMsg.Name = "lblInfoErrMsg"
        Me.lblInfoErrMsg.Size = New System.Drawing.Size(48, 15)
        Me.lblInfoErrMsg.TabIndex = 263
        Me.lblInfoErrMsg.Text = "Label4"
        '
        'fKappu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(664, 516)
        Me.Controls.Add(Me.lblInfoErrMsg)
        Me.Controls.Add(Me.GrpAutoCalcMode)
        Me.Controls.Add(Me.txtPayRoundManual)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.GrpTargetHyo)
        Me.Controls.Add(Me.CmbPayRound)
        Me.Controls.Add(Me.txtPayRoundBonus)
        Me.Controls.Add(Me.txtBankName)
        Me.Controls.Add(Me.txtPayStaDate)
        Me.Controls.Add(Me.txtPayDay)
        Me.Controls.Add(Me.txtKappuTesuryoKin)
        Me.Controls.Add(Me.txtPayBonus2)
        Me.Controls.Add(Me.txtPayBonus1)
        Me.Controls.Add(Me.txtPayKinBonus)
        Me.Controls.Add(Me.txtPayKin2)
        Me.Controls.Add(Me.txtPayKappuKin)
        Me.Controls.Add(Me.txtPayKin1)
        Me.Controls.Add(Me.lbl割賦計算区分0)
        Me.Controls.Add(Me.lblPayEndDate)
        Me.Controls.Add(Me.lblBonusNormalRound)
        Me.Controls.Add(Me.lblPayRound1)
        Me.Controls.Add(Me.lblPayRound2)
        Me.Controls.Add(Me.lblPayKinBonus)
        Me.Controls.Add(Me.lblPayKin2)
        Me.Controls.Add(Me.lblPayKin1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPayOverOrMinus)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPayTotalKin)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblSogokeiZeikomiKin)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "fKappu"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form2"
        Me.GrpTargetHyo.ResumeLayout(False)
        Me.GrpAutoCalcMode.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
