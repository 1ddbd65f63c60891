Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.CmdFkey11 = New System.Windows.Forms.Button
        Me.CmdFkey10 = New System.Windows.Forms.Button
        Me.CmdFkey9 = New System.Windows.Forms.Button
        Me.CmdFkey8 = New System.Windows.Forms.Button
        Me.CmdFkey7 = New System.Windows.Forms.Button
        Me.CmdFkey6 = New System.Windows.Forms.Button
        Me.CmdFkey5 = New System.Windows.Forms.Button
        Me.CmdFkey4 = New System.Windows.Forms.Button
        Me.CmdFkey3 = New System.Windows.Forms.Button
        Me.CmdFkey2 = New System.Windows.Forms.Button
        Me.CmdFkey1 = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.txtIdKey = New System.Windows.Forms.TextBox
        Me.BtnF3 = New System.Windows.Forms.Button
        Me.CmbRikuunKyoku = New System.Windows.Forms.ComboBox
        Me.txtShadaiBango = New System.Windows.Forms.TextBox
        Me.txtNumber2 = New System.Windows.Forms.TextBox
        Me.txtNumberKigo = New System.Windows.Forms.TextBox
        Me.txtNumber1 = New System.Windows.Forms.TextBox
        Me.txtNenshiki_KatashikiEE = New System.Windows.Forms.TextBox
        Me.CmbGengo = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtDateToroku = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.CmbNenshiki_KatashikiMM = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.lblCustomerCdUrinushi = New System.Windows.Forms.Label
        Me.BtnCustUrinushni = New System.Windows.Forms.Button
        Me.Label59 = New System.Windows.Forms.Label
        Me.Panel05 = New System.Windows.Forms.Panel
        Me.lblCustomerCdOwner = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtOwnerAddress = New System.Windows.Forms.TextBox
        Me.txtOwnerName = New System.Windows.Forms.TextBox
        Me.BtnCustOwner = New System.Windows.Forms.Button
        Me.BtnPostOwner = New System.Windows.Forms.Button
        Me.BtnSameUriOwner = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.Panel06 = New System.Windows.Forms.Panel
        Me.lblCustomerCdOperater = New System.Windows.Forms.Label
        Me.BtnSameOwnerOperator = New System.Windows.Forms.Button
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.BtnCustOperator = New System.Windows.Forms.Button
        Me.BtnPostOperator = New System.Windows.Forms.Button
        Me.BtnSameUriOperator = New System.Windows.Forms.Button
        Me.txtOperaterAddress = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtOperaterName = New System.Windows.Forms.TextBox
        Me.txtSokoKyori = New System.Windows.Forms.TextBox
        Me.lblSokoKyori = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtShakenYukoKigen = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtDateContract = New System.Windows.Forms.TextBox
        Me.lblNoshaDay = New System.Windows.Forms.Label
        Me.Panel01 = New System.Windows.Forms.Panel
        Me.BtnF7 = New System.Windows.Forms.Button
        Me.txtKatashiki = New System.Windows.Forms.TextBox
        Me.txtCarShamei = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnF6 = New System.Windows.Forms.Button
        Me.BtnF5 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel07 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTokuyakuJiko = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.TSM_20 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_21RinkuunMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_22HensokukiMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_23SobihinMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_24HaikiryoUnitMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_25CarNameMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_26CustomerMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtcCustomerCarMente = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtcShireCarMente = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel03 = New System.Windows.Forms.Panel
        Me.BtnPostUrinushi = New System.Windows.Forms.Button
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtUrinushiAddress = New System.Windows.Forms.TextBox
        Me.txtUrinushiName = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDateHikiwatashi = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDateMeigiHenko = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel02 = New System.Windows.Forms.Panel
        Me.txtDateContractPaper = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtDaysKashiTanpo = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtKaijoSonkinPercent = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.CmbShoiyoFutan = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtCurTotalPrice = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtCurReCycle = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCurJidoshaZei = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCurJibaseki = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtCurCarPrice = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDaysKensashoWatashi = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel04 = New System.Windows.Forms.Panel
        Me.Label48 = New System.Windows.Forms.Label
        Me.lblKainushiAddress1 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblKainushiName1 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtKainushiAddress23 = New System.Windows.Forms.TextBox
        Me.txtKainushiName23 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel05.SuspendLayout()
        Me.Panel06.SuspendLayout()
        Me.Panel01.SuspendLayout()
        Me.Panel07.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel03.SuspendLayout()
        Me.Panel02.SuspendLayout()
        Me.Panel04.SuspendLayout()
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
        Me.Panel1.Location = New System.Drawing.Point(10, 520)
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
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 28)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(251, 18)
        Me.lblTitle.TabIndex = 47
        Me.lblTitle.Text = "自動車売買契約書データ作成"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(546, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 20)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "管理CD"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(306, 34)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(212, 12)
        Me.lblInfo.TabIndex = 57
        Me.lblInfo.Text = "Label1xxxxxxxxxxxxxxxxxxxxxxxxxxxxx"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtIdKey
        '
        Me.txtIdKey.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIdKey.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIdKey.Location = New System.Drawing.Point(596, 26)
        Me.txtIdKey.Name = "txtIdKey"
        Me.txtIdKey.ReadOnly = True
        Me.txtIdKey.Size = New System.Drawing.Size(87, 20)
        Me.txtIdKey.TabIndex = 0
        Me.txtIdKey.TabStop = False
        Me.txtIdKey.Text = "12345"
        Me.txtIdKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnF3
        '
        Me.BtnF3.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF3.ForeColor = System.Drawing.Color.Maroon
        Me.BtnF3.Location = New System.Drawing.Point(358, 40)
        Me.BtnF3.Name = "BtnF3"
        Me.BtnF3.Size = New System.Drawing.Size(170, 19)
        Me.BtnF3.TabIndex = 322
        Me.BtnF3.TabStop = False
        Me.BtnF3.Text = "F3:型式から車台番号頭取得"
        Me.BtnF3.UseVisualStyleBackColor = False
        '
        'CmbRikuunKyoku
        '
        Me.CmbRikuunKyoku.BackColor = System.Drawing.SystemColors.Window
        Me.CmbRikuunKyoku.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbRikuunKyoku.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbRikuunKyoku.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbRikuunKyoku.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbRikuunKyoku.Location = New System.Drawing.Point(500, 2)
        Me.CmbRikuunKyoku.Name = "CmbRikuunKyoku"
        Me.CmbRikuunKyoku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbRikuunKyoku.Size = New System.Drawing.Size(80, 20)
        Me.CmbRikuunKyoku.TabIndex = 4
        Me.CmbRikuunKyoku.Text = "Combo1"
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.AcceptsReturn = True
        Me.txtShadaiBango.BackColor = System.Drawing.SystemColors.Window
        Me.txtShadaiBango.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShadaiBango.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShadaiBango.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShadaiBango.Location = New System.Drawing.Point(70, 40)
        Me.txtShadaiBango.MaxLength = 0
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShadaiBango.Size = New System.Drawing.Size(280, 19)
        Me.txtShadaiBango.TabIndex = 26
        '
        'txtNumber2
        '
        Me.txtNumber2.AcceptsReturn = True
        Me.txtNumber2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumber2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumber2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNumber2.Location = New System.Drawing.Point(730, 2)
        Me.txtNumber2.MaxLength = 0
        Me.txtNumber2.Name = "txtNumber2"
        Me.txtNumber2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumber2.Size = New System.Drawing.Size(40, 19)
        Me.txtNumber2.TabIndex = 7
        Me.txtNumber2.Text = "1234"
        Me.txtNumber2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumberKigo
        '
        Me.txtNumberKigo.AcceptsReturn = True
        Me.txtNumberKigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumberKigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumberKigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumberKigo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNumberKigo.Location = New System.Drawing.Point(670, 2)
        Me.txtNumberKigo.MaxLength = 0
        Me.txtNumberKigo.Name = "txtNumberKigo"
        Me.txtNumberKigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumberKigo.Size = New System.Drawing.Size(30, 19)
        Me.txtNumberKigo.TabIndex = 6
        Me.txtNumberKigo.Text = "6"
        Me.txtNumberKigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumber1
        '
        Me.txtNumber1.AcceptsReturn = True
        Me.txtNumber1.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumber1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumber1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNumber1.Location = New System.Drawing.Point(610, 2)
        Me.txtNumber1.MaxLength = 0
        Me.txtNumber1.Name = "txtNumber1"
        Me.txtNumber1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumber1.Size = New System.Drawing.Size(30, 19)
        Me.txtNumber1.TabIndex = 5
        Me.txtNumber1.Text = "5"
        Me.txtNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNenshiki_KatashikiEE
        '
        Me.txtNenshiki_KatashikiEE.AcceptsReturn = True
        Me.txtNenshiki_KatashikiEE.BackColor = System.Drawing.SystemColors.Window
        Me.txtNenshiki_KatashikiEE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNenshiki_KatashikiEE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNenshiki_KatashikiEE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNenshiki_KatashikiEE.Location = New System.Drawing.Point(150, 59)
        Me.txtNenshiki_KatashikiEE.MaxLength = 0
        Me.txtNenshiki_KatashikiEE.Name = "txtNenshiki_KatashikiEE"
        Me.txtNenshiki_KatashikiEE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNenshiki_KatashikiEE.Size = New System.Drawing.Size(30, 19)
        Me.txtNenshiki_KatashikiEE.TabIndex = 10
        Me.txtNenshiki_KatashikiEE.Text = "99"
        Me.txtNenshiki_KatashikiEE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbGengo
        '
        Me.CmbGengo.BackColor = System.Drawing.SystemColors.Window
        Me.CmbGengo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbGengo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbGengo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbGengo.Items.AddRange(New Object() {"H", "S"})
        Me.CmbGengo.Location = New System.Drawing.Point(70, 59)
        Me.CmbGengo.Name = "CmbGengo"
        Me.CmbGengo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbGengo.Size = New System.Drawing.Size(80, 20)
        Me.CmbGengo.TabIndex = 9
        Me.CmbGengo.Text = "H"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(10, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(60, 19)
        Me.Label17.TabIndex = 320
        Me.Label17.Text = " 車台番号"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightGray
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(700, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(30, 20)
        Me.Label24.TabIndex = 319
        Me.Label24.Text = "No2"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightGray
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(640, 2)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(30, 20)
        Me.Label32.TabIndex = 318
        Me.Label32.Text = "記号"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightGray
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(580, 2)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(30, 20)
        Me.Label35.TabIndex = 317
        Me.Label35.Text = "No1"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.LightGray
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(390, 2)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(110, 20)
        Me.Label36.TabIndex = 316
        Me.Label36.Text = "登録番号 陸運局等"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.LightGray
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(20, 59)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(50, 19)
        Me.Label38.TabIndex = 314
        Me.Label38.Text = "初登録"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateToroku
        '
        Me.txtDateToroku.AcceptsReturn = True
        Me.txtDateToroku.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateToroku.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateToroku.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateToroku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateToroku.Location = New System.Drawing.Point(350, 59)
        Me.txtDateToroku.MaxLength = 0
        Me.txtDateToroku.Name = "txtDateToroku"
        Me.txtDateToroku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateToroku.Size = New System.Drawing.Size(80, 19)
        Me.txtDateToroku.TabIndex = 8
        Me.txtDateToroku.Text = "GEE/MM/DD"
        Me.txtDateToroku.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.LightGray
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(280, 59)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(70, 19)
        Me.Label40.TabIndex = 326
        Me.Label40.Text = "登録年月日"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbNenshiki_KatashikiMM
        '
        Me.CmbNenshiki_KatashikiMM.BackColor = System.Drawing.SystemColors.Window
        Me.CmbNenshiki_KatashikiMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbNenshiki_KatashikiMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbNenshiki_KatashikiMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbNenshiki_KatashikiMM.Items.AddRange(New Object() {"H", "S"})
        Me.CmbNenshiki_KatashikiMM.Location = New System.Drawing.Point(200, 59)
        Me.CmbNenshiki_KatashikiMM.Name = "CmbNenshiki_KatashikiMM"
        Me.CmbNenshiki_KatashikiMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbNenshiki_KatashikiMM.Size = New System.Drawing.Size(40, 20)
        Me.CmbNenshiki_KatashikiMM.TabIndex = 11
        Me.CmbNenshiki_KatashikiMM.Text = "12"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.LightGray
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(180, 59)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(20, 19)
        Me.Label41.TabIndex = 328
        Me.Label41.Text = "年"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.LightGray
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(240, 59)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(15, 19)
        Me.Label42.TabIndex = 329
        Me.Label42.Text = "月"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.LightGray
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(10, 21)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(60, 19)
        Me.Label43.TabIndex = 331
        Me.Label43.Text = " 車　　名"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.LightGray
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(410, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(35, 19)
        Me.Label46.TabIndex = 333
        Me.Label46.Text = " 型式"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustomerCdUrinushi
        '
        Me.lblCustomerCdUrinushi.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCustomerCdUrinushi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustomerCdUrinushi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerCdUrinushi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCustomerCdUrinushi.Location = New System.Drawing.Point(1, 18)
        Me.lblCustomerCdUrinushi.Name = "lblCustomerCdUrinushi"
        Me.lblCustomerCdUrinushi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerCdUrinushi.Size = New System.Drawing.Size(30, 19)
        Me.lblCustomerCdUrinushi.TabIndex = 365
        Me.lblCustomerCdUrinushi.Text = "1234567890"
        Me.lblCustomerCdUrinushi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCustomerCdUrinushi.Visible = False
        '
        'BtnCustUrinushni
        '
        Me.BtnCustUrinushni.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCustUrinushni.ForeColor = System.Drawing.Color.Blue
        Me.BtnCustUrinushni.Location = New System.Drawing.Point(60, 2)
        Me.BtnCustUrinushni.Name = "BtnCustUrinushni"
        Me.BtnCustUrinushni.Size = New System.Drawing.Size(90, 19)
        Me.BtnCustUrinushni.TabIndex = 364
        Me.BtnCustUrinushni.TabStop = False
        Me.BtnCustUrinushni.Text = "顧客MF参照"
        Me.BtnCustUrinushni.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(0, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(60, 20)
        Me.Label59.TabIndex = 363
        Me.Label59.Text = "売　主"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel05
        '
        Me.Panel05.BackColor = System.Drawing.Color.Silver
        Me.Panel05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel05.Controls.Add(Me.lblCustomerCdOwner)
        Me.Panel05.Controls.Add(Me.Label62)
        Me.Panel05.Controls.Add(Me.Label61)
        Me.Panel05.Controls.Add(Me.txtOwnerAddress)
        Me.Panel05.Controls.Add(Me.txtOwnerName)
        Me.Panel05.Controls.Add(Me.BtnCustOwner)
        Me.Panel05.Controls.Add(Me.BtnPostOwner)
        Me.Panel05.Controls.Add(Me.BtnSameUriOwner)
        Me.Panel05.Controls.Add(Me.Label60)
        Me.Panel05.Location = New System.Drawing.Point(10, 381)
        Me.Panel05.Name = "Panel05"
        Me.Panel05.Size = New System.Drawing.Size(775, 43)
        Me.Panel05.TabIndex = 8
        '
        'lblCustomerCdOwner
        '
        Me.lblCustomerCdOwner.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCustomerCdOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustomerCdOwner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerCdOwner.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCustomerCdOwner.Location = New System.Drawing.Point(12, 20)
        Me.lblCustomerCdOwner.Name = "lblCustomerCdOwner"
        Me.lblCustomerCdOwner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerCdOwner.Size = New System.Drawing.Size(30, 19)
        Me.lblCustomerCdOwner.TabIndex = 371
        Me.lblCustomerCdOwner.Text = "1234567890"
        Me.lblCustomerCdOwner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCustomerCdOwner.Visible = False
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(270, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(40, 19)
        Me.Label62.TabIndex = 370
        Me.Label62.Text = "住所"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(270, 1)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(40, 19)
        Me.Label61.TabIndex = 369
        Me.Label61.Text = "名"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOwnerAddress
        '
        Me.txtOwnerAddress.AcceptsReturn = True
        Me.txtOwnerAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtOwnerAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOwnerAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtOwnerAddress.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtOwnerAddress.Location = New System.Drawing.Point(310, 20)
        Me.txtOwnerAddress.MaxLength = 0
        Me.txtOwnerAddress.Name = "txtOwnerAddress"
        Me.txtOwnerAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOwnerAddress.Size = New System.Drawing.Size(450, 19)
        Me.txtOwnerAddress.TabIndex = 41
        Me.txtOwnerAddress.Text = "Text3"
        '
        'txtOwnerName
        '
        Me.txtOwnerName.AcceptsReturn = True
        Me.txtOwnerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtOwnerName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOwnerName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtOwnerName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtOwnerName.Location = New System.Drawing.Point(310, 1)
        Me.txtOwnerName.MaxLength = 0
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOwnerName.Size = New System.Drawing.Size(450, 19)
        Me.txtOwnerName.TabIndex = 40
        Me.txtOwnerName.Text = "Text3"
        '
        'BtnCustOwner
        '
        Me.BtnCustOwner.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCustOwner.ForeColor = System.Drawing.Color.Green
        Me.BtnCustOwner.Location = New System.Drawing.Point(70, 20)
        Me.BtnCustOwner.Name = "BtnCustOwner"
        Me.BtnCustOwner.Size = New System.Drawing.Size(90, 19)
        Me.BtnCustOwner.TabIndex = 366
        Me.BtnCustOwner.TabStop = False
        Me.BtnCustOwner.Text = "顧客MF参照"
        Me.BtnCustOwner.UseVisualStyleBackColor = False
        '
        'BtnPostOwner
        '
        Me.BtnPostOwner.BackColor = System.Drawing.SystemColors.Control
        Me.BtnPostOwner.ForeColor = System.Drawing.Color.Maroon
        Me.BtnPostOwner.Location = New System.Drawing.Point(170, 1)
        Me.BtnPostOwner.Name = "BtnPostOwner"
        Me.BtnPostOwner.Size = New System.Drawing.Size(90, 19)
        Me.BtnPostOwner.TabIndex = 365
        Me.BtnPostOwner.TabStop = False
        Me.BtnPostOwner.Text = "〒辞書参照"
        Me.BtnPostOwner.UseVisualStyleBackColor = False
        '
        'BtnSameUriOwner
        '
        Me.BtnSameUriOwner.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSameUriOwner.ForeColor = System.Drawing.Color.Blue
        Me.BtnSameUriOwner.Location = New System.Drawing.Point(70, 1)
        Me.BtnSameUriOwner.Name = "BtnSameUriOwner"
        Me.BtnSameUriOwner.Size = New System.Drawing.Size(90, 19)
        Me.BtnSameUriOwner.TabIndex = 364
        Me.BtnSameUriOwner.TabStop = False
        Me.BtnSameUriOwner.Text = "売主に同じ"
        Me.BtnSameUriOwner.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(0, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(60, 20)
        Me.Label60.TabIndex = 357
        Me.Label60.Text = "所有者"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel06
        '
        Me.Panel06.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel06.Controls.Add(Me.lblCustomerCdOperater)
        Me.Panel06.Controls.Add(Me.BtnSameOwnerOperator)
        Me.Panel06.Controls.Add(Me.Label63)
        Me.Panel06.Controls.Add(Me.Label64)
        Me.Panel06.Controls.Add(Me.BtnCustOperator)
        Me.Panel06.Controls.Add(Me.BtnPostOperator)
        Me.Panel06.Controls.Add(Me.BtnSameUriOperator)
        Me.Panel06.Controls.Add(Me.txtOperaterAddress)
        Me.Panel06.Controls.Add(Me.Label31)
        Me.Panel06.Controls.Add(Me.txtOperaterName)
        Me.Panel06.Location = New System.Drawing.Point(10, 424)
        Me.Panel06.Name = "Panel06"
        Me.Panel06.Size = New System.Drawing.Size(775, 43)
        Me.Panel06.TabIndex = 9
        '
        'lblCustomerCdOperater
        '
        Me.lblCustomerCdOperater.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCustomerCdOperater.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustomerCdOperater.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerCdOperater.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCustomerCdOperater.Location = New System.Drawing.Point(7, 20)
        Me.lblCustomerCdOperater.Name = "lblCustomerCdOperater"
        Me.lblCustomerCdOperater.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerCdOperater.Size = New System.Drawing.Size(30, 19)
        Me.lblCustomerCdOperater.TabIndex = 377
        Me.lblCustomerCdOperater.Text = "1234567890"
        Me.lblCustomerCdOperater.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCustomerCdOperater.Visible = False
        '
        'BtnSameOwnerOperator
        '
        Me.BtnSameOwnerOperator.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSameOwnerOperator.ForeColor = System.Drawing.Color.Purple
        Me.BtnSameOwnerOperator.Location = New System.Drawing.Point(170, 20)
        Me.BtnSameOwnerOperator.Name = "BtnSameOwnerOperator"
        Me.BtnSameOwnerOperator.Size = New System.Drawing.Size(90, 19)
        Me.BtnSameOwnerOperator.TabIndex = 376
        Me.BtnSameOwnerOperator.TabStop = False
        Me.BtnSameOwnerOperator.Text = "所有者に同じ"
        Me.BtnSameOwnerOperator.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(270, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(40, 19)
        Me.Label63.TabIndex = 375
        Me.Label63.Text = "住所"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(270, 1)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(40, 19)
        Me.Label64.TabIndex = 374
        Me.Label64.Text = "名"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnCustOperator
        '
        Me.BtnCustOperator.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCustOperator.ForeColor = System.Drawing.Color.Green
        Me.BtnCustOperator.Location = New System.Drawing.Point(70, 20)
        Me.BtnCustOperator.Name = "BtnCustOperator"
        Me.BtnCustOperator.Size = New System.Drawing.Size(90, 19)
        Me.BtnCustOperator.TabIndex = 373
        Me.BtnCustOperator.TabStop = False
        Me.BtnCustOperator.Text = "顧客MF参照"
        Me.BtnCustOperator.UseVisualStyleBackColor = False
        '
        'BtnPostOperator
        '
        Me.BtnPostOperator.BackColor = System.Drawing.SystemColors.Control
        Me.BtnPostOperator.ForeColor = System.Drawing.Color.Maroon
        Me.BtnPostOperator.Location = New System.Drawing.Point(170, 1)
        Me.BtnPostOperator.Name = "BtnPostOperator"
        Me.BtnPostOperator.Size = New System.Drawing.Size(90, 19)
        Me.BtnPostOperator.TabIndex = 372
        Me.BtnPostOperator.TabStop = False
        Me.BtnPostOperator.Text = "〒辞書参照"
        Me.BtnPostOperator.UseVisualStyleBackColor = False
        '
        'BtnSameUriOperator
        '
        Me.BtnSameUriOperator.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSameUriOperator.ForeColor = System.Drawing.Color.Blue
        Me.BtnSameUriOperator.Location = New System.Drawing.Point(70, 1)
        Me.BtnSameUriOperator.Name = "BtnSameUriOperator"
        Me.BtnSameUriOperator.Size = New System.Drawing.Size(90, 19)
        Me.BtnSameUriOperator.TabIndex = 371
        Me.BtnSameUriOperator.TabStop = False
        Me.BtnSameUriOperator.Text = "売主に同じ"
        Me.BtnSameUriOperator.UseVisualStyleBackColor = False
        '
        'txtOperaterAddress
        '
        Me.txtOperaterAddress.AcceptsReturn = True
        Me.txtOperaterAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtOperaterAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOperaterAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtOperaterAddress.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtOperaterAddress.Location = New System.Drawing.Point(310, 20)
        Me.txtOperaterAddress.MaxLength = 0
        Me.txtOperaterAddress.Name = "txtOperaterAddress"
        Me.txtOperaterAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOperaterAddress.Size = New System.Drawing.Size(450, 19)
        Me.txtOperaterAddress.TabIndex = 43
        Me.txtOperaterAddress.Text = "Text3"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(60, 20)
        Me.Label31.TabIndex = 364
        Me.Label31.Text = "使用者"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOperaterName
        '
        Me.txtOperaterName.AcceptsReturn = True
        Me.txtOperaterName.BackColor = System.Drawing.SystemColors.Window
        Me.txtOperaterName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOperaterName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtOperaterName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtOperaterName.Location = New System.Drawing.Point(310, 1)
        Me.txtOperaterName.MaxLength = 0
        Me.txtOperaterName.Name = "txtOperaterName"
        Me.txtOperaterName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOperaterName.Size = New System.Drawing.Size(450, 19)
        Me.txtOperaterName.TabIndex = 42
        Me.txtOperaterName.Text = "Text3"
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.AcceptsReturn = True
        Me.txtSokoKyori.BackColor = System.Drawing.SystemColors.Window
        Me.txtSokoKyori.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSokoKyori.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSokoKyori.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSokoKyori.Location = New System.Drawing.Point(680, 59)
        Me.txtSokoKyori.MaxLength = 0
        Me.txtSokoKyori.Name = "txtSokoKyori"
        Me.txtSokoKyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSokoKyori.Size = New System.Drawing.Size(60, 19)
        Me.txtSokoKyori.TabIndex = 51
        Me.txtSokoKyori.Text = "1,234,567"
        Me.txtSokoKyori.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSokoKyori
        '
        Me.lblSokoKyori.BackColor = System.Drawing.Color.LightGray
        Me.lblSokoKyori.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSokoKyori.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSokoKyori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSokoKyori.Location = New System.Drawing.Point(620, 59)
        Me.lblSokoKyori.Name = "lblSokoKyori"
        Me.lblSokoKyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSokoKyori.Size = New System.Drawing.Size(60, 19)
        Me.lblSokoKyori.TabIndex = 390
        Me.lblSokoKyori.Text = "走行距離"
        Me.lblSokoKyori.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.LightGray
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(740, 59)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(25, 19)
        Me.Label45.TabIndex = 389
        Me.Label45.Text = "Km"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShakenYukoKigen
        '
        Me.txtShakenYukoKigen.AcceptsReturn = True
        Me.txtShakenYukoKigen.BackColor = System.Drawing.SystemColors.Window
        Me.txtShakenYukoKigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShakenYukoKigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShakenYukoKigen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShakenYukoKigen.Location = New System.Drawing.Point(520, 59)
        Me.txtShakenYukoKigen.MaxLength = 0
        Me.txtShakenYukoKigen.Name = "txtShakenYukoKigen"
        Me.txtShakenYukoKigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShakenYukoKigen.Size = New System.Drawing.Size(80, 19)
        Me.txtShakenYukoKigen.TabIndex = 46
        Me.txtShakenYukoKigen.Text = "GEE/MM/DD"
        Me.txtShakenYukoKigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.LightGray
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(450, 59)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(70, 19)
        Me.Label39.TabIndex = 326
        Me.Label39.Text = "車検満了日"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateContract
        '
        Me.txtDateContract.AcceptsReturn = True
        Me.txtDateContract.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateContract.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateContract.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateContract.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateContract.Location = New System.Drawing.Point(120, 1)
        Me.txtDateContract.MaxLength = 0
        Me.txtDateContract.Name = "txtDateContract"
        Me.txtDateContract.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateContract.Size = New System.Drawing.Size(80, 19)
        Me.txtDateContract.TabIndex = 2
        Me.txtDateContract.Text = "GEE/MM/DD"
        Me.txtDateContract.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNoshaDay
        '
        Me.lblNoshaDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNoshaDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNoshaDay.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNoshaDay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoshaDay.Location = New System.Drawing.Point(70, 1)
        Me.lblNoshaDay.Name = "lblNoshaDay"
        Me.lblNoshaDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNoshaDay.Size = New System.Drawing.Size(50, 19)
        Me.lblNoshaDay.TabIndex = 377
        Me.lblNoshaDay.Text = "契約日"
        Me.lblNoshaDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel01
        '
        Me.Panel01.BackColor = System.Drawing.Color.LightGray
        Me.Panel01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel01.Controls.Add(Me.BtnF7)
        Me.Panel01.Controls.Add(Me.txtKatashiki)
        Me.Panel01.Controls.Add(Me.txtCarShamei)
        Me.Panel01.Controls.Add(Me.Label1)
        Me.Panel01.Controls.Add(Me.BtnF6)
        Me.Panel01.Controls.Add(Me.BtnF5)
        Me.Panel01.Controls.Add(Me.Label46)
        Me.Panel01.Controls.Add(Me.Label17)
        Me.Panel01.Controls.Add(Me.BtnF3)
        Me.Panel01.Controls.Add(Me.txtSokoKyori)
        Me.Panel01.Controls.Add(Me.lblSokoKyori)
        Me.Panel01.Controls.Add(Me.Label45)
        Me.Panel01.Controls.Add(Me.txtShadaiBango)
        Me.Panel01.Controls.Add(Me.Label36)
        Me.Panel01.Controls.Add(Me.Label43)
        Me.Panel01.Controls.Add(Me.Label38)
        Me.Panel01.Controls.Add(Me.Label35)
        Me.Panel01.Controls.Add(Me.Label32)
        Me.Panel01.Controls.Add(Me.txtShakenYukoKigen)
        Me.Panel01.Controls.Add(Me.Label39)
        Me.Panel01.Controls.Add(Me.Label24)
        Me.Panel01.Controls.Add(Me.CmbGengo)
        Me.Panel01.Controls.Add(Me.txtNenshiki_KatashikiEE)
        Me.Panel01.Controls.Add(Me.txtNumber1)
        Me.Panel01.Controls.Add(Me.txtNumberKigo)
        Me.Panel01.Controls.Add(Me.txtNumber2)
        Me.Panel01.Controls.Add(Me.CmbRikuunKyoku)
        Me.Panel01.Controls.Add(Me.txtDateToroku)
        Me.Panel01.Controls.Add(Me.Label41)
        Me.Panel01.Controls.Add(Me.CmbNenshiki_KatashikiMM)
        Me.Panel01.Controls.Add(Me.Label42)
        Me.Panel01.Controls.Add(Me.Label40)
        Me.Panel01.Location = New System.Drawing.Point(10, 48)
        Me.Panel01.Name = "Panel01"
        Me.Panel01.Size = New System.Drawing.Size(775, 82)
        Me.Panel01.TabIndex = 2
        '
        'BtnF7
        '
        Me.BtnF7.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnF7.Location = New System.Drawing.Point(270, 2)
        Me.BtnF7.Name = "BtnF7"
        Me.BtnF7.Size = New System.Drawing.Size(90, 19)
        Me.BtnF7.TabIndex = 396
        Me.BtnF7.TabStop = False
        Me.BtnF7.Text = "F7:車販デ参照"
        Me.BtnF7.UseVisualStyleBackColor = False
        '
        'txtKatashiki
        '
        Me.txtKatashiki.AcceptsReturn = True
        Me.txtKatashiki.BackColor = System.Drawing.SystemColors.Window
        Me.txtKatashiki.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKatashiki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKatashiki.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKatashiki.Location = New System.Drawing.Point(445, 21)
        Me.txtKatashiki.MaxLength = 0
        Me.txtKatashiki.Name = "txtKatashiki"
        Me.txtKatashiki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKatashiki.Size = New System.Drawing.Size(160, 19)
        Me.txtKatashiki.TabIndex = 395
        '
        'txtCarShamei
        '
        Me.txtCarShamei.AcceptsReturn = True
        Me.txtCarShamei.BackColor = System.Drawing.SystemColors.Window
        Me.txtCarShamei.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCarShamei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCarShamei.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCarShamei.Location = New System.Drawing.Point(70, 21)
        Me.txtCarShamei.MaxLength = 0
        Me.txtCarShamei.Name = "txtCarShamei"
        Me.txtCarShamei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCarShamei.Size = New System.Drawing.Size(335, 19)
        Me.txtCarShamei.TabIndex = 394
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 393
        Me.Label1.Text = "買取車両"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnF6
        '
        Me.BtnF6.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF6.ForeColor = System.Drawing.Color.Green
        Me.BtnF6.Location = New System.Drawing.Point(170, 2)
        Me.BtnF6.Name = "BtnF6"
        Me.BtnF6.Size = New System.Drawing.Size(90, 19)
        Me.BtnF6.TabIndex = 392
        Me.BtnF6.TabStop = False
        Me.BtnF6.Text = "F6:仕入車参照"
        Me.BtnF6.UseVisualStyleBackColor = False
        '
        'BtnF5
        '
        Me.BtnF5.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF5.ForeColor = System.Drawing.Color.Blue
        Me.BtnF5.Location = New System.Drawing.Point(70, 2)
        Me.BtnF5.Name = "BtnF5"
        Me.BtnF5.Size = New System.Drawing.Size(90, 19)
        Me.BtnF5.TabIndex = 391
        Me.BtnF5.TabStop = False
        Me.BtnF5.Text = "F5:顧客車参照"
        Me.BtnF5.UseVisualStyleBackColor = False
        '
        'Panel07
        '
        Me.Panel07.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel07.Controls.Add(Me.Label2)
        Me.Panel07.Controls.Add(Me.txtTokuyakuJiko)
        Me.Panel07.Controls.Add(Me.Label12)
        Me.Panel07.Controls.Add(Me.Label15)
        Me.Panel07.Location = New System.Drawing.Point(10, 467)
        Me.Panel07.Name = "Panel07"
        Me.Panel07.Size = New System.Drawing.Size(775, 49)
        Me.Panel07.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(1, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 12)
        Me.Label2.TabIndex = 370
        Me.Label2.Text = "[CTRL]+[Enter]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTokuyakuJiko
        '
        Me.txtTokuyakuJiko.BackColor = System.Drawing.SystemColors.Window
        Me.txtTokuyakuJiko.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.txtTokuyakuJiko.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTokuyakuJiko.Location = New System.Drawing.Point(90, 1)
        Me.txtTokuyakuJiko.Multiline = True
        Me.txtTokuyakuJiko.Name = "txtTokuyakuJiko"
        Me.txtTokuyakuJiko.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTokuyakuJiko.Size = New System.Drawing.Size(675, 45)
        Me.txtTokuyakuJiko.TabIndex = 45
        Me.txtTokuyakuJiko.Text = resources.GetString("txtTokuyakuJiko.Text")
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 20)
        Me.Label12.TabIndex = 371
        Me.Label12.Text = "特約事項"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(1, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 12)
        Me.Label15.TabIndex = 93
        Me.Label15.Text = "改行(Max4)は"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 338
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_20})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 339
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TSM_20
        '
        Me.TSM_20.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_21RinkuunMnt, Me.TSM_22HensokukiMnt, Me.TSM_23SobihinMnt, Me.TSM_24HaikiryoUnitMnt, Me.TSM_25CarNameMnt, Me.TSM_26CustomerMnt, Me.mSetEtcCustomerCarMente, Me.mSetEtcShireCarMente})
        Me.TSM_20.Name = "TSM_20"
        Me.TSM_20.Size = New System.Drawing.Size(82, 20)
        Me.TSM_20.Text = "各種設定(&M)"
        '
        'TSM_21RinkuunMnt
        '
        Me.TSM_21RinkuunMnt.Name = "TSM_21RinkuunMnt"
        Me.TSM_21RinkuunMnt.Size = New System.Drawing.Size(169, 22)
        Me.TSM_21RinkuunMnt.Text = "陸運局設定(&G)"
        '
        'TSM_22HensokukiMnt
        '
        Me.TSM_22HensokukiMnt.Name = "TSM_22HensokukiMnt"
        Me.TSM_22HensokukiMnt.Size = New System.Drawing.Size(169, 22)
        Me.TSM_22HensokukiMnt.Text = "変速器設定(&H)"
        '
        'TSM_23SobihinMnt
        '
        Me.TSM_23SobihinMnt.Name = "TSM_23SobihinMnt"
        Me.TSM_23SobihinMnt.Size = New System.Drawing.Size(169, 22)
        Me.TSM_23SobihinMnt.Text = "装備品種類設定(&K)"
        '
        'TSM_24HaikiryoUnitMnt
        '
        Me.TSM_24HaikiryoUnitMnt.Name = "TSM_24HaikiryoUnitMnt"
        Me.TSM_24HaikiryoUnitMnt.Size = New System.Drawing.Size(169, 22)
        Me.TSM_24HaikiryoUnitMnt.Text = "排気量単位設定(&L)"
        '
        'TSM_25CarNameMnt
        '
        Me.TSM_25CarNameMnt.Name = "TSM_25CarNameMnt"
        Me.TSM_25CarNameMnt.Size = New System.Drawing.Size(169, 22)
        Me.TSM_25CarNameMnt.Text = "車名・車種設定(&M)"
        '
        'TSM_26CustomerMnt
        '
        Me.TSM_26CustomerMnt.Name = "TSM_26CustomerMnt"
        Me.TSM_26CustomerMnt.Size = New System.Drawing.Size(169, 22)
        Me.TSM_26CustomerMnt.Text = "顧客マスタ設定(&Q)"
        '
        'mSetEtcCustomerCarMente
        '
        Me.mSetEtcCustomerCarMente.Name = "mSetEtcCustomerCarMente"
        Me.mSetEtcCustomerCarMente.Size = New System.Drawing.Size(169, 22)
        Me.mSetEtcCustomerCarMente.Text = "顧客車両設定(&R)"
        '
        'mSetEtcShireCarMente
        '
        Me.mSetEtcShireCarMente.Name = "mSetEtcShireCarMente"
        Me.mSetEtcShireCarMente.Size = New System.Drawing.Size(169, 22)
        Me.mSetEtcShireCarMente.Text = "仕入車両設定(&S)"
        '
        'Panel03
        '
        Me.Panel03.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel03.Controls.Add(Me.BtnCustUrinushni)
        Me.Panel03.Controls.Add(Me.BtnPostUrinushi)
        Me.Panel03.Controls.Add(Me.Label55)
        Me.Panel03.Controls.Add(Me.Label47)
        Me.Panel03.Controls.Add(Me.Label34)
        Me.Panel03.Controls.Add(Me.Label44)
        Me.Panel03.Controls.Add(Me.txtUrinushiAddress)
        Me.Panel03.Controls.Add(Me.txtUrinushiName)
        Me.Panel03.Controls.Add(Me.Label14)
        Me.Panel03.Controls.Add(Me.Label3)
        Me.Panel03.Controls.Add(Me.lblCustomerCdUrinushi)
        Me.Panel03.Controls.Add(Me.Label59)
        Me.Panel03.Location = New System.Drawing.Point(10, 211)
        Me.Panel03.Name = "Panel03"
        Me.Panel03.Size = New System.Drawing.Size(775, 64)
        Me.Panel03.TabIndex = 340
        '
        'BtnPostUrinushi
        '
        Me.BtnPostUrinushi.BackColor = System.Drawing.SystemColors.Control
        Me.BtnPostUrinushi.ForeColor = System.Drawing.Color.Maroon
        Me.BtnPostUrinushi.Location = New System.Drawing.Point(60, 21)
        Me.BtnPostUrinushi.Name = "BtnPostUrinushi"
        Me.BtnPostUrinushi.Size = New System.Drawing.Size(90, 19)
        Me.BtnPostUrinushi.TabIndex = 365
        Me.BtnPostUrinushi.TabStop = False
        Me.BtnPostUrinushi.Text = "〒辞書参照"
        Me.BtnPostUrinushi.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label55.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!)
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(5, 41)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(127, 22)
        Me.Label55.TabIndex = 382
        Me.Label55.Text = "名は署名捺印箇所は３行" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "他は１行目が出力されます"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label47.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(645, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(126, 12)
        Me.Label47.TabIndex = 376
        Me.Label47.Text = "名、住所共に最大3行可"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label34.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(645, 25)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 12)
        Me.Label34.TabIndex = 375
        Me.Label34.Text = "[CTRL]+[Enter]"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label44.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(645, 10)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(76, 12)
        Me.Label44.TabIndex = 374
        Me.Label44.Text = "改行(Max3)は"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUrinushiAddress
        '
        Me.txtUrinushiAddress.AcceptsReturn = True
        Me.txtUrinushiAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtUrinushiAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUrinushiAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtUrinushiAddress.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUrinushiAddress.Location = New System.Drawing.Point(190, 31)
        Me.txtUrinushiAddress.MaxLength = 0
        Me.txtUrinushiAddress.Multiline = True
        Me.txtUrinushiAddress.Name = "txtUrinushiAddress"
        Me.txtUrinushiAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrinushiAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUrinushiAddress.Size = New System.Drawing.Size(450, 30)
        Me.txtUrinushiAddress.TabIndex = 373
        Me.txtUrinushiAddress.Text = "壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十"
        '
        'txtUrinushiName
        '
        Me.txtUrinushiName.AcceptsReturn = True
        Me.txtUrinushiName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUrinushiName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUrinushiName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtUrinushiName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtUrinushiName.Location = New System.Drawing.Point(190, 1)
        Me.txtUrinushiName.MaxLength = 0
        Me.txtUrinushiName.Multiline = True
        Me.txtUrinushiName.Name = "txtUrinushiName"
        Me.txtUrinushiName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrinushiName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUrinushiName.Size = New System.Drawing.Size(450, 30)
        Me.txtUrinushiName.TabIndex = 372
        Me.txtUrinushiName.Text = "壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十壱弐参四語六七八九十"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(150, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(40, 19)
        Me.Label14.TabIndex = 371
        Me.Label14.Text = "住所"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(150, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(40, 19)
        Me.Label3.TabIndex = 369
        Me.Label3.Text = "名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateHikiwatashi
        '
        Me.txtDateHikiwatashi.AcceptsReturn = True
        Me.txtDateHikiwatashi.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateHikiwatashi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateHikiwatashi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateHikiwatashi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateHikiwatashi.Location = New System.Drawing.Point(280, 1)
        Me.txtDateHikiwatashi.MaxLength = 0
        Me.txtDateHikiwatashi.Name = "txtDateHikiwatashi"
        Me.txtDateHikiwatashi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateHikiwatashi.Size = New System.Drawing.Size(80, 19)
        Me.txtDateHikiwatashi.TabIndex = 394
        Me.txtDateHikiwatashi.Text = "GEE/MM/DD"
        Me.txtDateHikiwatashi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(210, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(70, 19)
        Me.Label5.TabIndex = 395
        Me.Label5.Text = "車両引渡日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateMeigiHenko
        '
        Me.txtDateMeigiHenko.AcceptsReturn = True
        Me.txtDateMeigiHenko.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateMeigiHenko.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateMeigiHenko.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateMeigiHenko.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateMeigiHenko.Location = New System.Drawing.Point(480, 1)
        Me.txtDateMeigiHenko.MaxLength = 0
        Me.txtDateMeigiHenko.Name = "txtDateMeigiHenko"
        Me.txtDateMeigiHenko.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateMeigiHenko.Size = New System.Drawing.Size(80, 19)
        Me.txtDateMeigiHenko.TabIndex = 396
        Me.txtDateMeigiHenko.Text = "GEE/MM/DD"
        Me.txtDateMeigiHenko.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(370, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(110, 19)
        Me.Label6.TabIndex = 397
        Me.Label6.Text = "登録名義変更期日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel02
        '
        Me.Panel02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel02.Controls.Add(Me.txtDateContractPaper)
        Me.Panel02.Controls.Add(Me.Label33)
        Me.Panel02.Controls.Add(Me.txtDaysKashiTanpo)
        Me.Panel02.Controls.Add(Me.Label29)
        Me.Panel02.Controls.Add(Me.Label30)
        Me.Panel02.Controls.Add(Me.txtKaijoSonkinPercent)
        Me.Panel02.Controls.Add(Me.Label27)
        Me.Panel02.Controls.Add(Me.Label28)
        Me.Panel02.Controls.Add(Me.Label25)
        Me.Panel02.Controls.Add(Me.CmbShoiyoFutan)
        Me.Panel02.Controls.Add(Me.Label26)
        Me.Panel02.Controls.Add(Me.txtCurTotalPrice)
        Me.Panel02.Controls.Add(Me.Label22)
        Me.Panel02.Controls.Add(Me.Label23)
        Me.Panel02.Controls.Add(Me.txtCurReCycle)
        Me.Panel02.Controls.Add(Me.Label20)
        Me.Panel02.Controls.Add(Me.Label21)
        Me.Panel02.Controls.Add(Me.txtCurJidoshaZei)
        Me.Panel02.Controls.Add(Me.Label18)
        Me.Panel02.Controls.Add(Me.Label19)
        Me.Panel02.Controls.Add(Me.txtCurJibaseki)
        Me.Panel02.Controls.Add(Me.Label13)
        Me.Panel02.Controls.Add(Me.Label16)
        Me.Panel02.Controls.Add(Me.txtCurCarPrice)
        Me.Panel02.Controls.Add(Me.Label10)
        Me.Panel02.Controls.Add(Me.Label11)
        Me.Panel02.Controls.Add(Me.Label9)
        Me.Panel02.Controls.Add(Me.Label8)
        Me.Panel02.Controls.Add(Me.txtDaysKensashoWatashi)
        Me.Panel02.Controls.Add(Me.Label7)
        Me.Panel02.Controls.Add(Me.txtDateMeigiHenko)
        Me.Panel02.Controls.Add(Me.txtDateContract)
        Me.Panel02.Controls.Add(Me.Label6)
        Me.Panel02.Controls.Add(Me.lblNoshaDay)
        Me.Panel02.Controls.Add(Me.txtDateHikiwatashi)
        Me.Panel02.Controls.Add(Me.Label5)
        Me.Panel02.Location = New System.Drawing.Point(10, 130)
        Me.Panel02.Name = "Panel02"
        Me.Panel02.Size = New System.Drawing.Size(775, 81)
        Me.Panel02.TabIndex = 341
        '
        'txtDateContractPaper
        '
        Me.txtDateContractPaper.AcceptsReturn = True
        Me.txtDateContractPaper.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateContractPaper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateContractPaper.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateContractPaper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateContractPaper.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateContractPaper.Location = New System.Drawing.Point(660, 1)
        Me.txtDateContractPaper.MaxLength = 0
        Me.txtDateContractPaper.Name = "txtDateContractPaper"
        Me.txtDateContractPaper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateContractPaper.Size = New System.Drawing.Size(100, 19)
        Me.txtDateContractPaper.TabIndex = 427
        Me.txtDateContractPaper.Text = "GEE/MM/DD"
        Me.txtDateContractPaper.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(580, 1)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(80, 19)
        Me.Label33.TabIndex = 428
        Me.Label33.Text = "契約書日付"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDaysKashiTanpo
        '
        Me.txtDaysKashiTanpo.AcceptsReturn = True
        Me.txtDaysKashiTanpo.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysKashiTanpo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysKashiTanpo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysKashiTanpo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDaysKashiTanpo.Location = New System.Drawing.Point(680, 37)
        Me.txtDaysKashiTanpo.MaxLength = 0
        Me.txtDaysKashiTanpo.Name = "txtDaysKashiTanpo"
        Me.txtDaysKashiTanpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysKashiTanpo.Size = New System.Drawing.Size(30, 19)
        Me.txtDaysKashiTanpo.TabIndex = 424
        Me.txtDaysKashiTanpo.Text = "99"
        Me.txtDaysKashiTanpo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(510, 37)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(170, 19)
        Me.Label29.TabIndex = 426
        Me.Label29.Text = "瑕疵担保期間は車両引渡日より"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(710, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(30, 19)
        Me.Label30.TabIndex = 425
        Me.Label30.Text = "日間"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKaijoSonkinPercent
        '
        Me.txtKaijoSonkinPercent.AcceptsReturn = True
        Me.txtKaijoSonkinPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtKaijoSonkinPercent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKaijoSonkinPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKaijoSonkinPercent.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKaijoSonkinPercent.Location = New System.Drawing.Point(460, 39)
        Me.txtKaijoSonkinPercent.MaxLength = 0
        Me.txtKaijoSonkinPercent.Name = "txtKaijoSonkinPercent"
        Me.txtKaijoSonkinPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKaijoSonkinPercent.Size = New System.Drawing.Size(25, 19)
        Me.txtKaijoSonkinPercent.TabIndex = 421
        Me.txtKaijoSonkinPercent.Text = "99"
        Me.txtKaijoSonkinPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(300, 39)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(160, 19)
        Me.Label27.TabIndex = 423
        Me.Label27.Text = "契約解除損害金：車両価格の"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(485, 39)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(20, 19)
        Me.Label28.TabIndex = 422
        Me.Label28.Text = "%"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(10, 39)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(205, 19)
        Me.Label25.TabIndex = 419
        Me.Label25.Text = "登録名義変更申請手続に伴う諸費用は"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbShoiyoFutan
        '
        Me.CmbShoiyoFutan.BackColor = System.Drawing.SystemColors.Window
        Me.CmbShoiyoFutan.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbShoiyoFutan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbShoiyoFutan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbShoiyoFutan.Items.AddRange(New Object() {"乙", "甲", "　"})
        Me.CmbShoiyoFutan.Location = New System.Drawing.Point(215, 39)
        Me.CmbShoiyoFutan.Name = "CmbShoiyoFutan"
        Me.CmbShoiyoFutan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbShoiyoFutan.Size = New System.Drawing.Size(35, 20)
        Me.CmbShoiyoFutan.TabIndex = 418
        Me.CmbShoiyoFutan.Text = "乙"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(250, 39)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(45, 19)
        Me.Label26.TabIndex = 420
        Me.Label26.Text = "の負担"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCurTotalPrice
        '
        Me.txtCurTotalPrice.AcceptsReturn = True
        Me.txtCurTotalPrice.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurTotalPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurTotalPrice.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCurTotalPrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurTotalPrice.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCurTotalPrice.Location = New System.Drawing.Point(660, 56)
        Me.txtCurTotalPrice.MaxLength = 0
        Me.txtCurTotalPrice.Name = "txtCurTotalPrice"
        Me.txtCurTotalPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurTotalPrice.Size = New System.Drawing.Size(90, 21)
        Me.txtCurTotalPrice.TabIndex = 415
        Me.txtCurTotalPrice.Text = "1,234,567"
        Me.txtCurTotalPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(590, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(70, 21)
        Me.Label22.TabIndex = 417
        Me.Label22.Text = "合計金額"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(750, 56)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(20, 21)
        Me.Label23.TabIndex = 416
        Me.Label23.Text = "円"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCurReCycle
        '
        Me.txtCurReCycle.AcceptsReturn = True
        Me.txtCurReCycle.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurReCycle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurReCycle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurReCycle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCurReCycle.Location = New System.Drawing.Point(510, 58)
        Me.txtCurReCycle.MaxLength = 0
        Me.txtCurReCycle.Name = "txtCurReCycle"
        Me.txtCurReCycle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurReCycle.Size = New System.Drawing.Size(60, 19)
        Me.txtCurReCycle.TabIndex = 412
        Me.txtCurReCycle.Text = "1,234,567"
        Me.txtCurReCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(410, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(100, 19)
        Me.Label20.TabIndex = 414
        Me.Label20.Text = "リサイクル預託金"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(570, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(20, 19)
        Me.Label21.TabIndex = 413
        Me.Label21.Text = "円"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCurJidoshaZei
        '
        Me.txtCurJidoshaZei.AcceptsReturn = True
        Me.txtCurJidoshaZei.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurJidoshaZei.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurJidoshaZei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurJidoshaZei.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCurJidoshaZei.Location = New System.Drawing.Point(340, 58)
        Me.txtCurJidoshaZei.MaxLength = 0
        Me.txtCurJidoshaZei.Name = "txtCurJidoshaZei"
        Me.txtCurJidoshaZei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurJidoshaZei.Size = New System.Drawing.Size(50, 19)
        Me.txtCurJidoshaZei.TabIndex = 409
        Me.txtCurJidoshaZei.Text = "234,567"
        Me.txtCurJidoshaZei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(285, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(55, 19)
        Me.Label18.TabIndex = 411
        Me.Label18.Text = "自動車税"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(390, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(20, 19)
        Me.Label19.TabIndex = 410
        Me.Label19.Text = "円"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCurJibaseki
        '
        Me.txtCurJibaseki.AcceptsReturn = True
        Me.txtCurJibaseki.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurJibaseki.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurJibaseki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurJibaseki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCurJibaseki.Location = New System.Drawing.Point(215, 58)
        Me.txtCurJibaseki.MaxLength = 0
        Me.txtCurJibaseki.Name = "txtCurJibaseki"
        Me.txtCurJibaseki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurJibaseki.Size = New System.Drawing.Size(50, 19)
        Me.txtCurJibaseki.TabIndex = 406
        Me.txtCurJibaseki.Text = "34,567"
        Me.txtCurJibaseki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(150, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(65, 19)
        Me.Label13.TabIndex = 408
        Me.Label13.Text = "自賠責保険"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(265, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(20, 19)
        Me.Label16.TabIndex = 407
        Me.Label16.Text = "円"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCurCarPrice
        '
        Me.txtCurCarPrice.AcceptsReturn = True
        Me.txtCurCarPrice.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurCarPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurCarPrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurCarPrice.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCurCarPrice.Location = New System.Drawing.Point(65, 58)
        Me.txtCurCarPrice.MaxLength = 0
        Me.txtCurCarPrice.Name = "txtCurCarPrice"
        Me.txtCurCarPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurCarPrice.Size = New System.Drawing.Size(65, 19)
        Me.txtCurCarPrice.TabIndex = 403
        Me.txtCurCarPrice.Text = "1,234,567"
        Me.txtCurCarPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(10, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(55, 19)
        Me.Label10.TabIndex = 405
        Me.Label10.Text = "車両価格"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(130, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(20, 19)
        Me.Label11.TabIndex = 404
        Me.Label11.Text = "円"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.TabIndex = 402
        Me.Label9.Text = "契約内容"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(380, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(110, 19)
        Me.Label8.TabIndex = 401
        Me.Label8.Text = "日以内(※当日は0)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDaysKensashoWatashi
        '
        Me.txtDaysKensashoWatashi.AcceptsReturn = True
        Me.txtDaysKensashoWatashi.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysKensashoWatashi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysKensashoWatashi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysKensashoWatashi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDaysKensashoWatashi.Location = New System.Drawing.Point(350, 20)
        Me.txtDaysKensashoWatashi.MaxLength = 0
        Me.txtDaysKensashoWatashi.Name = "txtDaysKensashoWatashi"
        Me.txtDaysKensashoWatashi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysKensashoWatashi.Size = New System.Drawing.Size(30, 19)
        Me.txtDaysKensashoWatashi.TabIndex = 400
        Me.txtDaysKensashoWatashi.Text = "67"
        Me.txtDaysKensashoWatashi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(10, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(340, 19)
        Me.Label7.TabIndex = 399
        Me.Label7.Text = "登録名義変更済み新検査証の複写引渡し日：登録名義変更日より"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel04
        '
        Me.Panel04.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel04.Controls.Add(Me.Label48)
        Me.Panel04.Controls.Add(Me.lblKainushiAddress1)
        Me.Panel04.Controls.Add(Me.Label37)
        Me.Panel04.Controls.Add(Me.lblKainushiName1)
        Me.Panel04.Controls.Add(Me.Label53)
        Me.Panel04.Controls.Add(Me.Label54)
        Me.Panel04.Controls.Add(Me.txtKainushiAddress23)
        Me.Panel04.Controls.Add(Me.txtKainushiName23)
        Me.Panel04.Controls.Add(Me.Label49)
        Me.Panel04.Controls.Add(Me.Label50)
        Me.Panel04.Controls.Add(Me.Label52)
        Me.Panel04.Location = New System.Drawing.Point(10, 275)
        Me.Panel04.Name = "Panel04"
        Me.Panel04.Size = New System.Drawing.Size(775, 106)
        Me.Panel04.TabIndex = 342
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label48.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(5, 50)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(138, 24)
        Me.Label48.TabIndex = 381
        Me.Label48.Text = "名は署名捺印箇所は３行" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "他は１行目が出力されます"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKainushiAddress1
        '
        Me.lblKainushiAddress1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKainushiAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKainushiAddress1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKainushiAddress1.ForeColor = System.Drawing.Color.Black
        Me.lblKainushiAddress1.Location = New System.Drawing.Point(190, 51)
        Me.lblKainushiAddress1.Name = "lblKainushiAddress1"
        Me.lblKainushiAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKainushiAddress1.Size = New System.Drawing.Size(450, 19)
        Me.lblKainushiAddress1.TabIndex = 380
        Me.lblKainushiAddress1.Text = "名"
        Me.lblKainushiAddress1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label37.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(645, 50)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(126, 12)
        Me.Label37.TabIndex = 379
        Me.Label37.Text = "名、住所共に最大2行可"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKainushiName1
        '
        Me.lblKainushiName1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblKainushiName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKainushiName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKainushiName1.ForeColor = System.Drawing.Color.Black
        Me.lblKainushiName1.Location = New System.Drawing.Point(190, 1)
        Me.lblKainushiName1.Name = "lblKainushiName1"
        Me.lblKainushiName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKainushiName1.Size = New System.Drawing.Size(450, 19)
        Me.lblKainushiName1.TabIndex = 378
        Me.lblKainushiName1.Text = "名"
        Me.lblKainushiName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label53.ForeColor = System.Drawing.Color.Navy
        Me.Label53.Location = New System.Drawing.Point(645, 30)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(84, 12)
        Me.Label53.TabIndex = 377
        Me.Label53.Text = "[CTRL]+[Enter]"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label54.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label54.ForeColor = System.Drawing.Color.Navy
        Me.Label54.Location = New System.Drawing.Point(645, 10)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(76, 12)
        Me.Label54.TabIndex = 376
        Me.Label54.Text = "改行(Max2)は"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKainushiAddress23
        '
        Me.txtKainushiAddress23.AcceptsReturn = True
        Me.txtKainushiAddress23.BackColor = System.Drawing.SystemColors.Window
        Me.txtKainushiAddress23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKainushiAddress23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtKainushiAddress23.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKainushiAddress23.Location = New System.Drawing.Point(190, 70)
        Me.txtKainushiAddress23.MaxLength = 0
        Me.txtKainushiAddress23.Multiline = True
        Me.txtKainushiAddress23.Name = "txtKainushiAddress23"
        Me.txtKainushiAddress23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKainushiAddress23.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKainushiAddress23.Size = New System.Drawing.Size(450, 30)
        Me.txtKainushiAddress23.TabIndex = 373
        Me.txtKainushiAddress23.Text = "Text3"
        '
        'txtKainushiName23
        '
        Me.txtKainushiName23.AcceptsReturn = True
        Me.txtKainushiName23.BackColor = System.Drawing.SystemColors.Window
        Me.txtKainushiName23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKainushiName23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtKainushiName23.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKainushiName23.Location = New System.Drawing.Point(190, 20)
        Me.txtKainushiName23.MaxLength = 0
        Me.txtKainushiName23.Multiline = True
        Me.txtKainushiName23.Name = "txtKainushiName23"
        Me.txtKainushiName23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKainushiName23.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKainushiName23.Size = New System.Drawing.Size(450, 30)
        Me.txtKainushiName23.TabIndex = 372
        Me.txtKainushiName23.Text = "Text3"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(150, 51)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(40, 19)
        Me.Label49.TabIndex = 371
        Me.Label49.Text = "住所"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(150, 2)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(40, 19)
        Me.Label50.TabIndex = 369
        Me.Label50.Text = "名"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(0, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(60, 20)
        Me.Label52.TabIndex = 363
        Me.Label52.Text = "買　主"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.Panel04)
        Me.Controls.Add(Me.Panel02)
        Me.Controls.Add(Me.Panel03)
        Me.Controls.Add(Me.Panel07)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtIdKey)
        Me.Controls.Add(Me.Panel01)
        Me.Controls.Add(Me.Panel06)
        Me.Controls.Add(Me.Panel05)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel05.ResumeLayout(False)
        Me.Panel05.PerformLayout()
        Me.Panel06.ResumeLayout(False)
        Me.Panel06.PerformLayout()
        Me.Panel01.ResumeLayout(False)
        Me.Panel01.PerformLayout()
        Me.Panel07.ResumeLayout(False)
        Me.Panel07.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel03.ResumeLayout(False)
        Me.Panel03.PerformLayout()
        Me.Panel02.ResumeLayout(False)
        Me.Panel02.PerformLayout()
        Me.Panel04.ResumeLayout(False)
        Me.Panel04.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
