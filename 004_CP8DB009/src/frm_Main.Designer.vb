Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは、Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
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
        Me.txtCarShamei = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label1x = New System.Windows.Forms.Label
        Me.txtJikuJuAtoMae = New System.Windows.Forms.TextBox
        Me.txtKatashikiNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSizeNagasa = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSizeTakasa = New System.Windows.Forms.TextBox
        Me.txtSizeHaba = New System.Windows.Forms.TextBox
        Me.txtJikuJuMaeMae = New System.Windows.Forms.TextBox
        Me.txtCarIdKey = New System.Windows.Forms.TextBox
        Me.txtJoshaTeiin1 = New System.Windows.Forms.TextBox
        Me.txtSadaiSekisai1 = New System.Windows.Forms.TextBox
        Me.txtCarShashu = New System.Windows.Forms.TextBox
        Me.txtsharyoSojuryo1 = New System.Windows.Forms.TextBox
        Me.txtsharyoSojuryo2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtGendokiKatashiki = New System.Windows.Forms.TextBox
        Me.txtKatashiki = New System.Windows.Forms.TextBox
        Me.CmbJidoshaShubetsu = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtJoshaTeiin2 = New System.Windows.Forms.TextBox
        Me.txtSadaiSekisai2 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtSharyoJuryo = New System.Windows.Forms.TextBox
        Me.txtJikuJuAtoAto = New System.Windows.Forms.TextBox
        Me.CmbYouto = New System.Windows.Forms.ComboBox
        Me.lblAtenaOutKbn1 = New System.Windows.Forms.Label
        Me.lblAtenaOutKbn2 = New System.Windows.Forms.Label
        Me.CmbJikaJigyoKbn = New System.Windows.Forms.ComboBox
        Me.lblAtenaOutKbn3 = New System.Windows.Forms.Label
        Me.CmbShataiKeijo = New System.Windows.Forms.ComboBox
        Me.CmbNenryoShurui = New System.Windows.Forms.ComboBox
        Me.txtJikuJuMaeAto = New System.Windows.Forms.TextBox
        Me.lblSeikyuSakiMfCd = New System.Windows.Forms.Label
        Me.txtRuibetsuNo = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.CmdGetShadaiHead = New System.Windows.Forms.Button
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
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtDateToroku = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.CmbNenshiki_KatashikiMM = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.CmbHaikiryoUnit2 = New System.Windows.Forms.ComboBox
        Me.txtHaikiryo2 = New System.Windows.Forms.TextBox
        Me.lblHaikiryo2 = New System.Windows.Forms.Label
        Me.CmbHaikiryoUnit1 = New System.Windows.Forms.ComboBox
        Me.txtHaikiryo1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.PnlCustomer = New System.Windows.Forms.Panel
        Me.lblCustomerAdress = New System.Windows.Forms.Label
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.lblCustomerCd = New System.Windows.Forms.Label
        Me.BtnFormF5 = New System.Windows.Forms.Button
        Me.Label59 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtOwnerAddress = New System.Windows.Forms.TextBox
        Me.txtOwnerName = New System.Windows.Forms.TextBox
        Me.BtnOwner2 = New System.Windows.Forms.Button
        Me.BtnOwner3 = New System.Windows.Forms.Button
        Me.BtnOwner1 = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.BtnUser4 = New System.Windows.Forms.Button
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.BtnUser2 = New System.Windows.Forms.Button
        Me.BtnUser3 = New System.Windows.Forms.Button
        Me.BtnUser1 = New System.Windows.Forms.Button
        Me.txtOperaterAddress = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtOperaterName = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.BtnState4 = New System.Windows.Forms.Button
        Me.BtnState5 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.BtnState2 = New System.Windows.Forms.Button
        Me.BtnState3 = New System.Windows.Forms.Button
        Me.BtnState1 = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtSiyoHonkyoti = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.txtGradeType = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtSokoKyori = New System.Windows.Forms.TextBox
        Me.lblSokoKyori = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.CmbHensokuki = New System.Windows.Forms.ComboBox
        Me.txtSobihin = New System.Windows.Forms.TextBox
        Me.txtDoor = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtShakenYukoKigen = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.CmbShinChuKbn = New System.Windows.Forms.ComboBox
        Me.lblShinChuKbn = New System.Windows.Forms.Label
        Me.txtDateNoki = New System.Windows.Forms.TextBox
        Me.lblNoshaDay = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.TSM_10 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_11Hanbairireki = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_20 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_21RinkuunMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_22HensokukiMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_23SobihinMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_24HaikiryoUnitMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_25CarNameMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_26CustomerMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_27InportTextData = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_27_1InportCustCarText = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_27_2InportCustCarTextOnLineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_28SalePriceConvert = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1.SuspendLayout()
        Me.PnlCustomer.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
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
        'txtCarShamei
        '
        Me.txtCarShamei.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCarShamei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShamei.Location = New System.Drawing.Point(50, 1)
        Me.txtCarShamei.Name = "txtCarShamei"
        Me.txtCarShamei.Size = New System.Drawing.Size(330, 19)
        Me.txtCarShamei.TabIndex = 16
        Me.txtCarShamei.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 34)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(152, 21)
        Me.lblTitle.TabIndex = 47
        Me.lblTitle.Text = "仕入車両メンテ"
        '
        'Label1x
        '
        Me.Label1x.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1x.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1x.Location = New System.Drawing.Point(520, 1)
        Me.Label1x.Name = "Label1x"
        Me.Label1x.Size = New System.Drawing.Size(70, 20)
        Me.Label1x.TabIndex = 48
        Me.Label1x.Text = "原動機型式"
        Me.Label1x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJikuJuAtoMae
        '
        Me.txtJikuJuAtoMae.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikuJuAtoMae.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtJikuJuAtoMae.Location = New System.Drawing.Point(440, 21)
        Me.txtJikuJuAtoMae.Name = "txtJikuJuAtoMae"
        Me.txtJikuJuAtoMae.Size = New System.Drawing.Size(45, 20)
        Me.txtJikuJuAtoMae.TabIndex = 38
        Me.txtJikuJuAtoMae.Text = "12,345"
        Me.txtJikuJuAtoMae.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKatashikiNo
        '
        Me.txtKatashikiNo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKatashikiNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKatashikiNo.Location = New System.Drawing.Point(220, 1)
        Me.txtKatashikiNo.Name = "txtKatashikiNo"
        Me.txtKatashikiNo.Size = New System.Drawing.Size(60, 19)
        Me.txtKatashikiNo.TabIndex = 0
        Me.txtKatashikiNo.Text = "12345"
        Me.txtKatashikiNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 1)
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
        Me.lblInfo.Location = New System.Drawing.Point(200, 34)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(212, 12)
        Me.lblInfo.TabIndex = 57
        Me.lblInfo.Text = "Label1xxxxxxxxxxxxxxxxxxxxxxxxxxxxx"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(175, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 20)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "定員"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(135, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 20)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "幅"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSizeNagasa
        '
        Me.txtSizeNagasa.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSizeNagasa.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSizeNagasa.Location = New System.Drawing.Point(90, 1)
        Me.txtSizeNagasa.Name = "txtSizeNagasa"
        Me.txtSizeNagasa.Size = New System.Drawing.Size(45, 20)
        Me.txtSizeNagasa.TabIndex = 28
        Me.txtSizeNagasa.Text = "12,345"
        Me.txtSizeNagasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 20)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = " 寸法"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(210, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 20)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "高さ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(250, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 20)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "前前"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSizeTakasa
        '
        Me.txtSizeTakasa.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSizeTakasa.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSizeTakasa.Location = New System.Drawing.Point(240, 1)
        Me.txtSizeTakasa.Name = "txtSizeTakasa"
        Me.txtSizeTakasa.Size = New System.Drawing.Size(45, 20)
        Me.txtSizeTakasa.TabIndex = 30
        Me.txtSizeTakasa.Text = "12,345"
        Me.txtSizeTakasa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSizeHaba
        '
        Me.txtSizeHaba.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSizeHaba.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSizeHaba.Location = New System.Drawing.Point(165, 1)
        Me.txtSizeHaba.Name = "txtSizeHaba"
        Me.txtSizeHaba.Size = New System.Drawing.Size(45, 20)
        Me.txtSizeHaba.TabIndex = 29
        Me.txtSizeHaba.Text = "12,345"
        Me.txtSizeHaba.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJikuJuMaeMae
        '
        Me.txtJikuJuMaeMae.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikuJuMaeMae.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtJikuJuMaeMae.Location = New System.Drawing.Point(280, 21)
        Me.txtJikuJuMaeMae.Name = "txtJikuJuMaeMae"
        Me.txtJikuJuMaeMae.Size = New System.Drawing.Size(45, 20)
        Me.txtJikuJuMaeMae.TabIndex = 36
        Me.txtJikuJuMaeMae.Text = "12,345"
        Me.txtJikuJuMaeMae.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarIdKey
        '
        Me.txtCarIdKey.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCarIdKey.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarIdKey.Location = New System.Drawing.Point(53, 1)
        Me.txtCarIdKey.Name = "txtCarIdKey"
        Me.txtCarIdKey.ReadOnly = True
        Me.txtCarIdKey.Size = New System.Drawing.Size(87, 20)
        Me.txtCarIdKey.TabIndex = 0
        Me.txtCarIdKey.TabStop = False
        Me.txtCarIdKey.Text = "12345"
        Me.txtCarIdKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJoshaTeiin1
        '
        Me.txtJoshaTeiin1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJoshaTeiin1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJoshaTeiin1.Location = New System.Drawing.Point(230, 1)
        Me.txtJoshaTeiin1.Name = "txtJoshaTeiin1"
        Me.txtJoshaTeiin1.Size = New System.Drawing.Size(25, 19)
        Me.txtJoshaTeiin1.TabIndex = 19
        Me.txtJoshaTeiin1.Text = "99"
        Me.txtJoshaTeiin1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSadaiSekisai1
        '
        Me.txtSadaiSekisai1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSadaiSekisai1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSadaiSekisai1.Location = New System.Drawing.Point(365, 1)
        Me.txtSadaiSekisai1.Name = "txtSadaiSekisai1"
        Me.txtSadaiSekisai1.Size = New System.Drawing.Size(45, 19)
        Me.txtSadaiSekisai1.TabIndex = 21
        Me.txtSadaiSekisai1.Text = "12,345"
        Me.txtSadaiSekisai1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarShashu
        '
        Me.txtCarShashu.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCarShashu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShashu.Location = New System.Drawing.Point(435, 1)
        Me.txtCarShashu.Name = "txtCarShashu"
        Me.txtCarShashu.Size = New System.Drawing.Size(330, 19)
        Me.txtCarShashu.TabIndex = 17
        Me.txtCarShashu.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtsharyoSojuryo1
        '
        Me.txtsharyoSojuryo1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtsharyoSojuryo1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtsharyoSojuryo1.Location = New System.Drawing.Point(660, 1)
        Me.txtsharyoSojuryo1.Name = "txtsharyoSojuryo1"
        Me.txtsharyoSojuryo1.Size = New System.Drawing.Size(45, 19)
        Me.txtsharyoSojuryo1.TabIndex = 24
        Me.txtsharyoSojuryo1.Text = "1,234"
        Me.txtsharyoSojuryo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtsharyoSojuryo2
        '
        Me.txtsharyoSojuryo2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtsharyoSojuryo2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtsharyoSojuryo2.Location = New System.Drawing.Point(720, 1)
        Me.txtsharyoSojuryo2.Name = "txtsharyoSojuryo2"
        Me.txtsharyoSojuryo2.Size = New System.Drawing.Size(45, 19)
        Me.txtsharyoSojuryo2.TabIndex = 25
        Me.txtsharyoSojuryo2.Text = "91,234"
        Me.txtsharyoSojuryo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(35, 1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 20)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "Cm"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGendokiKatashiki
        '
        Me.txtGendokiKatashiki.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGendokiKatashiki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGendokiKatashiki.Location = New System.Drawing.Point(590, 1)
        Me.txtGendokiKatashiki.Name = "txtGendokiKatashiki"
        Me.txtGendokiKatashiki.Size = New System.Drawing.Size(180, 19)
        Me.txtGendokiKatashiki.TabIndex = 27
        Me.txtGendokiKatashiki.Text = "ABCDEFGHIJKLMN"
        '
        'txtKatashiki
        '
        Me.txtKatashiki.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKatashiki.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKatashiki.Location = New System.Drawing.Point(35, 1)
        Me.txtKatashiki.Name = "txtKatashiki"
        Me.txtKatashiki.Size = New System.Drawing.Size(140, 19)
        Me.txtKatashiki.TabIndex = 18
        Me.txtKatashiki.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'CmbJidoshaShubetsu
        '
        Me.CmbJidoshaShubetsu.FormattingEnabled = True
        Me.CmbJidoshaShubetsu.Location = New System.Drawing.Point(70, 1)
        Me.CmbJidoshaShubetsu.Name = "CmbJidoshaShubetsu"
        Me.CmbJidoshaShubetsu.Size = New System.Drawing.Size(100, 20)
        Me.CmbJidoshaShubetsu.TabIndex = 12
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(0, 1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 20)
        Me.Label23.TabIndex = 221
        Me.Label23.Text = " 自動車種別"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJoshaTeiin2
        '
        Me.txtJoshaTeiin2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJoshaTeiin2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJoshaTeiin2.Location = New System.Drawing.Point(270, 1)
        Me.txtJoshaTeiin2.Name = "txtJoshaTeiin2"
        Me.txtJoshaTeiin2.Size = New System.Drawing.Size(25, 19)
        Me.txtJoshaTeiin2.TabIndex = 20
        Me.txtJoshaTeiin2.Text = "99"
        Me.txtJoshaTeiin2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSadaiSekisai2
        '
        Me.txtSadaiSekisai2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSadaiSekisai2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSadaiSekisai2.Location = New System.Drawing.Point(425, 1)
        Me.txtSadaiSekisai2.Name = "txtSadaiSekisai2"
        Me.txtSadaiSekisai2.Size = New System.Drawing.Size(45, 19)
        Me.txtSadaiSekisai2.TabIndex = 22
        Me.txtSadaiSekisai2.Text = "12,345"
        Me.txtSadaiSekisai2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(470, 1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 20)
        Me.Label25.TabIndex = 225
        Me.Label25.Text = "車両重量"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(60, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(30, 20)
        Me.Label26.TabIndex = 230
        Me.Label26.Text = "長さ"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSharyoJuryo
        '
        Me.txtSharyoJuryo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSharyoJuryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSharyoJuryo.Location = New System.Drawing.Point(540, 1)
        Me.txtSharyoJuryo.Name = "txtSharyoJuryo"
        Me.txtSharyoJuryo.Size = New System.Drawing.Size(45, 19)
        Me.txtSharyoJuryo.TabIndex = 23
        Me.txtSharyoJuryo.Text = "12,345"
        Me.txtSharyoJuryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJikuJuAtoAto
        '
        Me.txtJikuJuAtoAto.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikuJuAtoAto.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJikuJuAtoAto.Location = New System.Drawing.Point(520, 21)
        Me.txtJikuJuAtoAto.Name = "txtJikuJuAtoAto"
        Me.txtJikuJuAtoAto.Size = New System.Drawing.Size(45, 20)
        Me.txtJikuJuAtoAto.TabIndex = 39
        Me.txtJikuJuAtoAto.Text = "12,345"
        Me.txtJikuJuAtoAto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbYouto
        '
        Me.CmbYouto.FormattingEnabled = True
        Me.CmbYouto.Location = New System.Drawing.Point(205, 1)
        Me.CmbYouto.Name = "CmbYouto"
        Me.CmbYouto.Size = New System.Drawing.Size(120, 20)
        Me.CmbYouto.TabIndex = 13
        '
        'lblAtenaOutKbn1
        '
        Me.lblAtenaOutKbn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAtenaOutKbn1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn1.Location = New System.Drawing.Point(170, 1)
        Me.lblAtenaOutKbn1.Name = "lblAtenaOutKbn1"
        Me.lblAtenaOutKbn1.Size = New System.Drawing.Size(35, 20)
        Me.lblAtenaOutKbn1.TabIndex = 242
        Me.lblAtenaOutKbn1.Text = "用途"
        Me.lblAtenaOutKbn1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAtenaOutKbn2
        '
        Me.lblAtenaOutKbn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAtenaOutKbn2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn2.Location = New System.Drawing.Point(325, 1)
        Me.lblAtenaOutKbn2.Name = "lblAtenaOutKbn2"
        Me.lblAtenaOutKbn2.Size = New System.Drawing.Size(60, 20)
        Me.lblAtenaOutKbn2.TabIndex = 244
        Me.lblAtenaOutKbn2.Text = "自・事の別"
        Me.lblAtenaOutKbn2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbJikaJigyoKbn
        '
        Me.CmbJikaJigyoKbn.FormattingEnabled = True
        Me.CmbJikaJigyoKbn.Location = New System.Drawing.Point(385, 1)
        Me.CmbJikaJigyoKbn.Name = "CmbJikaJigyoKbn"
        Me.CmbJikaJigyoKbn.Size = New System.Drawing.Size(75, 20)
        Me.CmbJikaJigyoKbn.TabIndex = 14
        '
        'lblAtenaOutKbn3
        '
        Me.lblAtenaOutKbn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAtenaOutKbn3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn3.Location = New System.Drawing.Point(460, 1)
        Me.lblAtenaOutKbn3.Name = "lblAtenaOutKbn3"
        Me.lblAtenaOutKbn3.Size = New System.Drawing.Size(70, 20)
        Me.lblAtenaOutKbn3.TabIndex = 246
        Me.lblAtenaOutKbn3.Text = "車体の形状"
        Me.lblAtenaOutKbn3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbShataiKeijo
        '
        Me.CmbShataiKeijo.FormattingEnabled = True
        Me.CmbShataiKeijo.Location = New System.Drawing.Point(530, 1)
        Me.CmbShataiKeijo.Name = "CmbShataiKeijo"
        Me.CmbShataiKeijo.Size = New System.Drawing.Size(240, 20)
        Me.CmbShataiKeijo.TabIndex = 15
        '
        'CmbNenryoShurui
        '
        Me.CmbNenryoShurui.FormattingEnabled = True
        Me.CmbNenryoShurui.Location = New System.Drawing.Point(60, 21)
        Me.CmbNenryoShurui.Name = "CmbNenryoShurui"
        Me.CmbNenryoShurui.Size = New System.Drawing.Size(120, 20)
        Me.CmbNenryoShurui.TabIndex = 35
        '
        'txtJikuJuMaeAto
        '
        Me.txtJikuJuMaeAto.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJikuJuMaeAto.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJikuJuMaeAto.Location = New System.Drawing.Point(360, 21)
        Me.txtJikuJuMaeAto.Name = "txtJikuJuMaeAto"
        Me.txtJikuJuMaeAto.Size = New System.Drawing.Size(45, 20)
        Me.txtJikuJuMaeAto.TabIndex = 37
        Me.txtJikuJuMaeAto.Text = "12,345"
        Me.txtJikuJuMaeAto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSeikyuSakiMfCd
        '
        Me.lblSeikyuSakiMfCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSeikyuSakiMfCd.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuSakiMfCd.Location = New System.Drawing.Point(0, 21)
        Me.lblSeikyuSakiMfCd.Name = "lblSeikyuSakiMfCd"
        Me.lblSeikyuSakiMfCd.Size = New System.Drawing.Size(60, 20)
        Me.lblSeikyuSakiMfCd.TabIndex = 261
        Me.lblSeikyuSakiMfCd.Text = " 燃料種類"
        Me.lblSeikyuSakiMfCd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRuibetsuNo
        '
        Me.txtRuibetsuNo.AcceptsReturn = True
        Me.txtRuibetsuNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtRuibetsuNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRuibetsuNo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRuibetsuNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRuibetsuNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRuibetsuNo.Location = New System.Drawing.Point(360, 1)
        Me.txtRuibetsuNo.MaxLength = 0
        Me.txtRuibetsuNo.Name = "txtRuibetsuNo"
        Me.txtRuibetsuNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRuibetsuNo.Size = New System.Drawing.Size(50, 19)
        Me.txtRuibetsuNo.TabIndex = 1
        Me.txtRuibetsuNo.Text = "000"
        Me.txtRuibetsuNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(280, 1)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(80, 20)
        Me.Label33.TabIndex = 307
        Me.Label33.Text = "類別区分番号"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(140, 1)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(80, 20)
        Me.Label34.TabIndex = 306
        Me.Label34.Text = "型式指定番号"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdGetShadaiHead
        '
        Me.CmdGetShadaiHead.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGetShadaiHead.ForeColor = System.Drawing.Color.Maroon
        Me.CmdGetShadaiHead.Location = New System.Drawing.Point(345, 1)
        Me.CmdGetShadaiHead.Name = "CmdGetShadaiHead"
        Me.CmdGetShadaiHead.Size = New System.Drawing.Size(170, 19)
        Me.CmdGetShadaiHead.TabIndex = 322
        Me.CmdGetShadaiHead.TabStop = False
        Me.CmdGetShadaiHead.Text = "F3:型式から車台番号頭取得"
        Me.CmdGetShadaiHead.UseVisualStyleBackColor = False
        '
        'CmbRikuunKyoku
        '
        Me.CmbRikuunKyoku.BackColor = System.Drawing.SystemColors.Window
        Me.CmbRikuunKyoku.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbRikuunKyoku.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbRikuunKyoku.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbRikuunKyoku.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbRikuunKyoku.Location = New System.Drawing.Point(120, 1)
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
        Me.txtShadaiBango.Location = New System.Drawing.Point(60, 1)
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
        Me.txtNumber2.Location = New System.Drawing.Point(350, 1)
        Me.txtNumber2.MaxLength = 0
        Me.txtNumber2.Name = "txtNumber2"
        Me.txtNumber2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumber2.Size = New System.Drawing.Size(40, 19)
        Me.txtNumber2.TabIndex = 7
        Me.txtNumber2.Text = "7"
        Me.txtNumber2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumberKigo
        '
        Me.txtNumberKigo.AcceptsReturn = True
        Me.txtNumberKigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumberKigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumberKigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumberKigo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNumberKigo.Location = New System.Drawing.Point(290, 0)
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
        Me.txtNumber1.Location = New System.Drawing.Point(230, 1)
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
        Me.txtNenshiki_KatashikiEE.Location = New System.Drawing.Point(665, 1)
        Me.txtNenshiki_KatashikiEE.MaxLength = 0
        Me.txtNenshiki_KatashikiEE.Name = "txtNenshiki_KatashikiEE"
        Me.txtNenshiki_KatashikiEE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNenshiki_KatashikiEE.Size = New System.Drawing.Size(25, 19)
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
        Me.CmbGengo.Location = New System.Drawing.Point(585, 1)
        Me.CmbGengo.Name = "CmbGengo"
        Me.CmbGengo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbGengo.Size = New System.Drawing.Size(80, 20)
        Me.CmbGengo.TabIndex = 9
        Me.CmbGengo.Text = "H"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(0, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(60, 20)
        Me.Label17.TabIndex = 320
        Me.Label17.Text = " 車台番号"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(320, 1)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(30, 20)
        Me.Label24.TabIndex = 319
        Me.Label24.Text = "No2"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(260, 1)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(30, 20)
        Me.Label32.TabIndex = 318
        Me.Label32.Text = "記号"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(200, 1)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(30, 20)
        Me.Label35.TabIndex = 317
        Me.Label35.Text = "No1"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(60, 1)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(60, 20)
        Me.Label36.TabIndex = 316
        Me.Label36.Text = "陸運局等"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(0, 1)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(60, 20)
        Me.Label37.TabIndex = 315
        Me.Label37.Text = "登録番号"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(540, 1)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(45, 20)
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
        Me.txtDateToroku.Location = New System.Drawing.Point(460, 1)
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
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(390, 1)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(70, 20)
        Me.Label40.TabIndex = 326
        Me.Label40.Text = "登録交付日"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbNenshiki_KatashikiMM
        '
        Me.CmbNenshiki_KatashikiMM.BackColor = System.Drawing.SystemColors.Window
        Me.CmbNenshiki_KatashikiMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbNenshiki_KatashikiMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbNenshiki_KatashikiMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbNenshiki_KatashikiMM.Items.AddRange(New Object() {"H", "S"})
        Me.CmbNenshiki_KatashikiMM.Location = New System.Drawing.Point(710, 1)
        Me.CmbNenshiki_KatashikiMM.Name = "CmbNenshiki_KatashikiMM"
        Me.CmbNenshiki_KatashikiMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbNenshiki_KatashikiMM.Size = New System.Drawing.Size(40, 20)
        Me.CmbNenshiki_KatashikiMM.TabIndex = 11
        Me.CmbNenshiki_KatashikiMM.Text = "12"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(690, 1)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(20, 20)
        Me.Label41.TabIndex = 328
        Me.Label41.Text = "年"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(750, 1)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(15, 20)
        Me.Label42.TabIndex = 329
        Me.Label42.Text = "月"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(0, 1)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(35, 20)
        Me.Label43.TabIndex = 331
        Me.Label43.Text = " 車名"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(380, 1)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(35, 20)
        Me.Label44.TabIndex = 330
        Me.Label44.Text = "車種"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(0, 1)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(35, 20)
        Me.Label46.TabIndex = 333
        Me.Label46.Text = " 型式"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label48.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.Location = New System.Drawing.Point(255, 1)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(15, 20)
        Me.Label48.TabIndex = 335
        Me.Label48.Text = " 2"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label49.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(410, 1)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(15, 20)
        Me.Label49.TabIndex = 337
        Me.Label49.Text = " 2"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label50.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.Location = New System.Drawing.Point(295, 1)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(45, 20)
        Me.Label50.TabIndex = 336
        Me.Label50.Text = "積載量"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label51.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.Location = New System.Drawing.Point(585, 1)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(45, 20)
        Me.Label51.TabIndex = 338
        Me.Label51.Text = "総重量"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label52.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.Location = New System.Drawing.Point(705, 1)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(15, 20)
        Me.Label52.TabIndex = 339
        Me.Label52.Text = " 2"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.Location = New System.Drawing.Point(630, 1)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(30, 20)
        Me.Label53.TabIndex = 340
        Me.Label53.Text = "Kg 1"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label54.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(525, 1)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(15, 20)
        Me.Label54.TabIndex = 341
        Me.Label54.Text = "kg"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label55.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.Location = New System.Drawing.Point(205, 1)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(25, 20)
        Me.Label55.TabIndex = 342
        Me.Label55.Text = "人 1"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label57.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.Location = New System.Drawing.Point(340, 1)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(25, 20)
        Me.Label57.TabIndex = 343
        Me.Label57.Text = "kg 1"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbHaikiryoUnit2
        '
        Me.CmbHaikiryoUnit2.BackColor = System.Drawing.SystemColors.Window
        Me.CmbHaikiryoUnit2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbHaikiryoUnit2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbHaikiryoUnit2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbHaikiryoUnit2.Items.AddRange(New Object() {"新車", "中古車"})
        Me.CmbHaikiryoUnit2.Location = New System.Drawing.Point(690, 1)
        Me.CmbHaikiryoUnit2.Name = "CmbHaikiryoUnit2"
        Me.CmbHaikiryoUnit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbHaikiryoUnit2.Size = New System.Drawing.Size(70, 20)
        Me.CmbHaikiryoUnit2.TabIndex = 34
        Me.CmbHaikiryoUnit2.Text = "Combo1"
        '
        'txtHaikiryo2
        '
        Me.txtHaikiryo2.AcceptsReturn = True
        Me.txtHaikiryo2.BackColor = System.Drawing.SystemColors.Window
        Me.txtHaikiryo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHaikiryo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHaikiryo2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHaikiryo2.Location = New System.Drawing.Point(590, 1)
        Me.txtHaikiryo2.MaxLength = 0
        Me.txtHaikiryo2.Name = "txtHaikiryo2"
        Me.txtHaikiryo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHaikiryo2.Size = New System.Drawing.Size(100, 19)
        Me.txtHaikiryo2.TabIndex = 33
        Me.txtHaikiryo2.Text = "Text3"
        Me.txtHaikiryo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHaikiryo2
        '
        Me.lblHaikiryo2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHaikiryo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHaikiryo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHaikiryo2.Location = New System.Drawing.Point(540, 1)
        Me.lblHaikiryo2.Name = "lblHaikiryo2"
        Me.lblHaikiryo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHaikiryo2.Size = New System.Drawing.Size(50, 20)
        Me.lblHaikiryo2.TabIndex = 348
        Me.lblHaikiryo2.Text = "排気量2"
        Me.lblHaikiryo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbHaikiryoUnit1
        '
        Me.CmbHaikiryoUnit1.BackColor = System.Drawing.SystemColors.Window
        Me.CmbHaikiryoUnit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbHaikiryoUnit1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbHaikiryoUnit1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbHaikiryoUnit1.Items.AddRange(New Object() {"新車", "中古車"})
        Me.CmbHaikiryoUnit1.Location = New System.Drawing.Point(460, 1)
        Me.CmbHaikiryoUnit1.Name = "CmbHaikiryoUnit1"
        Me.CmbHaikiryoUnit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbHaikiryoUnit1.Size = New System.Drawing.Size(70, 20)
        Me.CmbHaikiryoUnit1.TabIndex = 32
        Me.CmbHaikiryoUnit1.Text = "Combo1"
        '
        'txtHaikiryo1
        '
        Me.txtHaikiryo1.AcceptsReturn = True
        Me.txtHaikiryo1.BackColor = System.Drawing.SystemColors.Window
        Me.txtHaikiryo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHaikiryo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHaikiryo1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHaikiryo1.Location = New System.Drawing.Point(360, 1)
        Me.txtHaikiryo1.MaxLength = 0
        Me.txtHaikiryo1.Name = "txtHaikiryo1"
        Me.txtHaikiryo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHaikiryo1.Size = New System.Drawing.Size(100, 19)
        Me.txtHaikiryo1.TabIndex = 31
        Me.txtHaikiryo1.Text = "Text3"
        Me.txtHaikiryo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(315, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(45, 20)
        Me.Label6.TabIndex = 345
        Me.Label6.Text = "排気量"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(330, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 20)
        Me.Label3.TabIndex = 350
        Me.Label3.Text = "前後"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(410, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 20)
        Me.Label7.TabIndex = 351
        Me.Label7.Text = "後前"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(490, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 20)
        Me.Label16.TabIndex = 352
        Me.Label16.Text = "後後"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(180, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 20)
        Me.Label18.TabIndex = 353
        Me.Label18.Text = "軸重  Kg"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlCustomer
        '
        Me.PnlCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PnlCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCustomer.Controls.Add(Me.lblCustomerAdress)
        Me.PnlCustomer.Controls.Add(Me.lblCustomerName)
        Me.PnlCustomer.Controls.Add(Me.lblCustomerCd)
        Me.PnlCustomer.Controls.Add(Me.BtnFormF5)
        Me.PnlCustomer.Controls.Add(Me.Label59)
        Me.PnlCustomer.Location = New System.Drawing.Point(10, 63)
        Me.PnlCustomer.Name = "PnlCustomer"
        Me.PnlCustomer.Size = New System.Drawing.Size(775, 23)
        Me.PnlCustomer.TabIndex = 0
        '
        'lblCustomerAdress
        '
        Me.lblCustomerAdress.BackColor = System.Drawing.Color.Honeydew
        Me.lblCustomerAdress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustomerAdress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerAdress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCustomerAdress.Location = New System.Drawing.Point(290, 1)
        Me.lblCustomerAdress.Name = "lblCustomerAdress"
        Me.lblCustomerAdress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerAdress.Size = New System.Drawing.Size(470, 19)
        Me.lblCustomerAdress.TabIndex = 367
        Me.lblCustomerAdress.Text = "1234567890"
        Me.lblCustomerAdress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCustomerName
        '
        Me.lblCustomerName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustomerName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCustomerName.Location = New System.Drawing.Point(290, 1)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerName.Size = New System.Drawing.Size(470, 20)
        Me.lblCustomerName.TabIndex = 366
        Me.lblCustomerName.Text = "1234567890"
        Me.lblCustomerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCustomerCd
        '
        Me.lblCustomerCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCustomerCd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustomerCd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerCd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCustomerCd.Location = New System.Drawing.Point(220, 1)
        Me.lblCustomerCd.Name = "lblCustomerCd"
        Me.lblCustomerCd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerCd.Size = New System.Drawing.Size(70, 19)
        Me.lblCustomerCd.TabIndex = 365
        Me.lblCustomerCd.Text = "1234567890"
        Me.lblCustomerCd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnFormF5
        '
        Me.BtnFormF5.BackColor = System.Drawing.SystemColors.Control
        Me.BtnFormF5.ForeColor = System.Drawing.Color.Blue
        Me.BtnFormF5.Location = New System.Drawing.Point(110, 0)
        Me.BtnFormF5.Name = "BtnFormF5"
        Me.BtnFormF5.Size = New System.Drawing.Size(110, 19)
        Me.BtnFormF5.TabIndex = 364
        Me.BtnFormF5.TabStop = False
        Me.BtnFormF5.Text = "F5:関連顧客設定"
        Me.BtnFormF5.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(3, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(100, 19)
        Me.Label59.TabIndex = 363
        Me.Label59.Text = "本車両関連顧客"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label62)
        Me.Panel2.Controls.Add(Me.Label61)
        Me.Panel2.Controls.Add(Me.txtOwnerAddress)
        Me.Panel2.Controls.Add(Me.txtOwnerName)
        Me.Panel2.Controls.Add(Me.BtnOwner2)
        Me.Panel2.Controls.Add(Me.BtnOwner3)
        Me.Panel2.Controls.Add(Me.BtnOwner1)
        Me.Panel2.Controls.Add(Me.Label60)
        Me.Panel2.Location = New System.Drawing.Point(10, 271)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(775, 60)
        Me.Panel2.TabIndex = 8
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(20, 38)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(40, 20)
        Me.Label62.TabIndex = 370
        Me.Label62.Text = "住所"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(20, 19)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(40, 20)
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
        Me.txtOwnerAddress.Location = New System.Drawing.Point(60, 38)
        Me.txtOwnerAddress.MaxLength = 0
        Me.txtOwnerAddress.Name = "txtOwnerAddress"
        Me.txtOwnerAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOwnerAddress.Size = New System.Drawing.Size(700, 19)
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
        Me.txtOwnerName.Location = New System.Drawing.Point(60, 19)
        Me.txtOwnerName.MaxLength = 0
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOwnerName.Size = New System.Drawing.Size(700, 19)
        Me.txtOwnerName.TabIndex = 40
        Me.txtOwnerName.Text = "Text3"
        '
        'BtnOwner2
        '
        Me.BtnOwner2.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOwner2.ForeColor = System.Drawing.Color.Green
        Me.BtnOwner2.Location = New System.Drawing.Point(200, 0)
        Me.BtnOwner2.Name = "BtnOwner2"
        Me.BtnOwner2.Size = New System.Drawing.Size(120, 19)
        Me.BtnOwner2.TabIndex = 366
        Me.BtnOwner2.TabStop = False
        Me.BtnOwner2.Text = "顧客MF参照"
        Me.BtnOwner2.UseVisualStyleBackColor = False
        '
        'BtnOwner3
        '
        Me.BtnOwner3.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOwner3.ForeColor = System.Drawing.Color.Maroon
        Me.BtnOwner3.Location = New System.Drawing.Point(340, 0)
        Me.BtnOwner3.Name = "BtnOwner3"
        Me.BtnOwner3.Size = New System.Drawing.Size(120, 19)
        Me.BtnOwner3.TabIndex = 365
        Me.BtnOwner3.TabStop = False
        Me.BtnOwner3.Text = "〒辞書参照"
        Me.BtnOwner3.UseVisualStyleBackColor = False
        '
        'BtnOwner1
        '
        Me.BtnOwner1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOwner1.ForeColor = System.Drawing.Color.Blue
        Me.BtnOwner1.Location = New System.Drawing.Point(60, 0)
        Me.BtnOwner1.Name = "BtnOwner1"
        Me.BtnOwner1.Size = New System.Drawing.Size(120, 19)
        Me.BtnOwner1.TabIndex = 364
        Me.BtnOwner1.TabStop = False
        Me.BtnOwner1.Text = "関連顧客に同じ"
        Me.BtnOwner1.UseVisualStyleBackColor = False
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(0, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(50, 20)
        Me.Label60.TabIndex = 357
        Me.Label60.Text = "所有者"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.BtnUser4)
        Me.Panel3.Controls.Add(Me.Label63)
        Me.Panel3.Controls.Add(Me.Label64)
        Me.Panel3.Controls.Add(Me.BtnUser2)
        Me.Panel3.Controls.Add(Me.BtnUser3)
        Me.Panel3.Controls.Add(Me.BtnUser1)
        Me.Panel3.Controls.Add(Me.txtOperaterAddress)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.txtOperaterName)
        Me.Panel3.Location = New System.Drawing.Point(10, 331)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(775, 60)
        Me.Panel3.TabIndex = 9
        '
        'BtnUser4
        '
        Me.BtnUser4.BackColor = System.Drawing.SystemColors.Control
        Me.BtnUser4.ForeColor = System.Drawing.Color.Purple
        Me.BtnUser4.Location = New System.Drawing.Point(480, 0)
        Me.BtnUser4.Name = "BtnUser4"
        Me.BtnUser4.Size = New System.Drawing.Size(120, 19)
        Me.BtnUser4.TabIndex = 376
        Me.BtnUser4.TabStop = False
        Me.BtnUser4.Text = "所有者に同じ"
        Me.BtnUser4.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(20, 38)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(40, 20)
        Me.Label63.TabIndex = 375
        Me.Label63.Text = "住所"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(20, 19)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(40, 20)
        Me.Label64.TabIndex = 374
        Me.Label64.Text = "名"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnUser2
        '
        Me.BtnUser2.BackColor = System.Drawing.SystemColors.Control
        Me.BtnUser2.ForeColor = System.Drawing.Color.Green
        Me.BtnUser2.Location = New System.Drawing.Point(200, 0)
        Me.BtnUser2.Name = "BtnUser2"
        Me.BtnUser2.Size = New System.Drawing.Size(120, 19)
        Me.BtnUser2.TabIndex = 373
        Me.BtnUser2.TabStop = False
        Me.BtnUser2.Text = "顧客MF参照"
        Me.BtnUser2.UseVisualStyleBackColor = False
        '
        'BtnUser3
        '
        Me.BtnUser3.BackColor = System.Drawing.SystemColors.Control
        Me.BtnUser3.ForeColor = System.Drawing.Color.Maroon
        Me.BtnUser3.Location = New System.Drawing.Point(340, 0)
        Me.BtnUser3.Name = "BtnUser3"
        Me.BtnUser3.Size = New System.Drawing.Size(120, 19)
        Me.BtnUser3.TabIndex = 372
        Me.BtnUser3.TabStop = False
        Me.BtnUser3.Text = "〒辞書参照"
        Me.BtnUser3.UseVisualStyleBackColor = False
        '
        'BtnUser1
        '
        Me.BtnUser1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnUser1.ForeColor = System.Drawing.Color.Blue
        Me.BtnUser1.Location = New System.Drawing.Point(60, 0)
        Me.BtnUser1.Name = "BtnUser1"
        Me.BtnUser1.Size = New System.Drawing.Size(120, 19)
        Me.BtnUser1.TabIndex = 371
        Me.BtnUser1.TabStop = False
        Me.BtnUser1.Text = "関連顧客に同じ"
        Me.BtnUser1.UseVisualStyleBackColor = False
        '
        'txtOperaterAddress
        '
        Me.txtOperaterAddress.AcceptsReturn = True
        Me.txtOperaterAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtOperaterAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOperaterAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtOperaterAddress.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtOperaterAddress.Location = New System.Drawing.Point(60, 38)
        Me.txtOperaterAddress.MaxLength = 0
        Me.txtOperaterAddress.Name = "txtOperaterAddress"
        Me.txtOperaterAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOperaterAddress.Size = New System.Drawing.Size(700, 19)
        Me.txtOperaterAddress.TabIndex = 43
        Me.txtOperaterAddress.Text = "Text3"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(50, 20)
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
        Me.txtOperaterName.Location = New System.Drawing.Point(60, 19)
        Me.txtOperaterName.MaxLength = 0
        Me.txtOperaterName.Name = "txtOperaterName"
        Me.txtOperaterName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOperaterName.Size = New System.Drawing.Size(700, 19)
        Me.txtOperaterName.TabIndex = 42
        Me.txtOperaterName.Text = "Text3"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.BtnState4)
        Me.Panel4.Controls.Add(Me.BtnState5)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.BtnState2)
        Me.Panel4.Controls.Add(Me.BtnState3)
        Me.Panel4.Controls.Add(Me.BtnState1)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.txtSiyoHonkyoti)
        Me.Panel4.Location = New System.Drawing.Point(10, 391)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(775, 41)
        Me.Panel4.TabIndex = 10
        '
        'BtnState4
        '
        Me.BtnState4.BackColor = System.Drawing.SystemColors.Control
        Me.BtnState4.ForeColor = System.Drawing.Color.Purple
        Me.BtnState4.Location = New System.Drawing.Point(480, 0)
        Me.BtnState4.Name = "BtnState4"
        Me.BtnState4.Size = New System.Drawing.Size(120, 19)
        Me.BtnState4.TabIndex = 378
        Me.BtnState4.TabStop = False
        Me.BtnState4.Text = "所有者に同じ"
        Me.BtnState4.UseVisualStyleBackColor = False
        '
        'BtnState5
        '
        Me.BtnState5.BackColor = System.Drawing.SystemColors.Control
        Me.BtnState5.ForeColor = System.Drawing.Color.Navy
        Me.BtnState5.Location = New System.Drawing.Point(630, 0)
        Me.BtnState5.Name = "BtnState5"
        Me.BtnState5.Size = New System.Drawing.Size(120, 19)
        Me.BtnState5.TabIndex = 377
        Me.BtnState5.TabStop = False
        Me.BtnState5.Text = "使用者に同じ"
        Me.BtnState5.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(5, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(40, 20)
        Me.Label27.TabIndex = 374
        Me.Label27.Text = "の位置"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnState2
        '
        Me.BtnState2.BackColor = System.Drawing.SystemColors.Control
        Me.BtnState2.ForeColor = System.Drawing.Color.Green
        Me.BtnState2.Location = New System.Drawing.Point(200, 0)
        Me.BtnState2.Name = "BtnState2"
        Me.BtnState2.Size = New System.Drawing.Size(120, 19)
        Me.BtnState2.TabIndex = 373
        Me.BtnState2.TabStop = False
        Me.BtnState2.Text = "顧客MF参照"
        Me.BtnState2.UseVisualStyleBackColor = False
        '
        'BtnState3
        '
        Me.BtnState3.BackColor = System.Drawing.SystemColors.Control
        Me.BtnState3.ForeColor = System.Drawing.Color.Maroon
        Me.BtnState3.Location = New System.Drawing.Point(340, 0)
        Me.BtnState3.Name = "BtnState3"
        Me.BtnState3.Size = New System.Drawing.Size(120, 19)
        Me.BtnState3.TabIndex = 372
        Me.BtnState3.TabStop = False
        Me.BtnState3.Text = "〒辞書参照"
        Me.BtnState3.UseVisualStyleBackColor = False
        '
        'BtnState1
        '
        Me.BtnState1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnState1.ForeColor = System.Drawing.Color.Blue
        Me.BtnState1.Location = New System.Drawing.Point(60, 0)
        Me.BtnState1.Name = "BtnState1"
        Me.BtnState1.Size = New System.Drawing.Size(120, 19)
        Me.BtnState1.TabIndex = 371
        Me.BtnState1.TabStop = False
        Me.BtnState1.Text = "関連顧客に同じ"
        Me.BtnState1.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(0, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(60, 20)
        Me.Label47.TabIndex = 364
        Me.Label47.Text = "使用本拠"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSiyoHonkyoti
        '
        Me.txtSiyoHonkyoti.AcceptsReturn = True
        Me.txtSiyoHonkyoti.BackColor = System.Drawing.SystemColors.Window
        Me.txtSiyoHonkyoti.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSiyoHonkyoti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSiyoHonkyoti.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSiyoHonkyoti.Location = New System.Drawing.Point(60, 19)
        Me.txtSiyoHonkyoti.MaxLength = 0
        Me.txtSiyoHonkyoti.Name = "txtSiyoHonkyoti"
        Me.txtSiyoHonkyoti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSiyoHonkyoti.Size = New System.Drawing.Size(700, 19)
        Me.txtSiyoHonkyoti.TabIndex = 44
        Me.txtSiyoHonkyoti.Text = resources.GetString("txtSiyoHonkyoti.Text")
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtColor)
        Me.Panel5.Controls.Add(Me.txtGradeType)
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.txtSokoKyori)
        Me.Panel5.Controls.Add(Me.lblSokoKyori)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.CmbHensokuki)
        Me.Panel5.Controls.Add(Me.txtSobihin)
        Me.Panel5.Controls.Add(Me.txtDoor)
        Me.Panel5.Controls.Add(Me.Label58)
        Me.Panel5.Controls.Add(Me.Label65)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Label29)
        Me.Panel5.Controls.Add(Me.txtShakenYukoKigen)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Location = New System.Drawing.Point(10, 465)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(775, 53)
        Me.Panel5.TabIndex = 12
        '
        'txtColor
        '
        Me.txtColor.AcceptsReturn = True
        Me.txtColor.BackColor = System.Drawing.SystemColors.Window
        Me.txtColor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColor.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtColor.Location = New System.Drawing.Point(350, 1)
        Me.txtColor.MaxLength = 0
        Me.txtColor.Name = "txtColor"
        Me.txtColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtColor.Size = New System.Drawing.Size(125, 19)
        Me.txtColor.TabIndex = 48
        Me.txtColor.Text = "Text1"
        '
        'txtGradeType
        '
        Me.txtGradeType.AcceptsReturn = True
        Me.txtGradeType.BackColor = System.Drawing.SystemColors.Window
        Me.txtGradeType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGradeType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGradeType.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtGradeType.Location = New System.Drawing.Point(200, 1)
        Me.txtGradeType.MaxLength = 0
        Me.txtGradeType.Name = "txtGradeType"
        Me.txtGradeType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGradeType.Size = New System.Drawing.Size(100, 19)
        Me.txtGradeType.TabIndex = 47
        Me.txtGradeType.Text = "Text1"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(150, 1)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(50, 20)
        Me.Label28.TabIndex = 392
        Me.Label28.Text = "グレード"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.AcceptsReturn = True
        Me.txtSokoKyori.BackColor = System.Drawing.SystemColors.Window
        Me.txtSokoKyori.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSokoKyori.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSokoKyori.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSokoKyori.Location = New System.Drawing.Point(690, 1)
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
        Me.lblSokoKyori.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSokoKyori.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSokoKyori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSokoKyori.Location = New System.Drawing.Point(630, 1)
        Me.lblSokoKyori.Name = "lblSokoKyori"
        Me.lblSokoKyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSokoKyori.Size = New System.Drawing.Size(60, 20)
        Me.lblSokoKyori.TabIndex = 390
        Me.lblSokoKyori.Text = "走行距離"
        Me.lblSokoKyori.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(750, 1)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(25, 20)
        Me.Label45.TabIndex = 389
        Me.Label45.Text = "Km"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbHensokuki
        '
        Me.CmbHensokuki.BackColor = System.Drawing.SystemColors.Window
        Me.CmbHensokuki.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbHensokuki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbHensokuki.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbHensokuki.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbHensokuki.Location = New System.Drawing.Point(570, 1)
        Me.CmbHensokuki.Name = "CmbHensokuki"
        Me.CmbHensokuki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbHensokuki.Size = New System.Drawing.Size(60, 20)
        Me.CmbHensokuki.TabIndex = 50
        Me.CmbHensokuki.Text = "Combo1"
        '
        'txtSobihin
        '
        Me.txtSobihin.AcceptsReturn = True
        Me.txtSobihin.BackColor = System.Drawing.SystemColors.Window
        Me.txtSobihin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSobihin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSobihin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSobihin.Location = New System.Drawing.Point(70, 20)
        Me.txtSobihin.MaxLength = 0
        Me.txtSobihin.Multiline = True
        Me.txtSobihin.Name = "txtSobihin"
        Me.txtSobihin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSobihin.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSobihin.Size = New System.Drawing.Size(695, 30)
        Me.txtSobihin.TabIndex = 52
        Me.txtSobihin.Text = "Text3１２３４５６６７７７７８８８９１２３４５６６７７７７８８８９１２３４５６６７７７７８８８９１２３" & _
            "４５６６７７７７８８８９１２３４５６６７７７７８８８９１２３４５６６７７７７８８８９１２３４５６６７７７７" & _
            "８８８９１２３４５６６７７７７８８８９１２３４５６６７７７７８８８９" & vbCrLf
        '
        'txtDoor
        '
        Me.txtDoor.AcceptsReturn = True
        Me.txtDoor.BackColor = System.Drawing.SystemColors.Window
        Me.txtDoor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDoor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDoor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDoor.Location = New System.Drawing.Point(500, 1)
        Me.txtDoor.MaxLength = 0
        Me.txtDoor.Name = "txtDoor"
        Me.txtDoor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDoor.Size = New System.Drawing.Size(25, 19)
        Me.txtDoor.TabIndex = 49
        Me.txtDoor.Text = "99"
        Me.txtDoor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Red
        Me.Label58.Location = New System.Drawing.Point(50, 25)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(18, 12)
        Me.Label58.TabIndex = 387
        Me.Label58.Text = "※"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(333, 5)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(18, 12)
        Me.Label65.TabIndex = 386
        Me.Label65.Text = "※"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(525, 1)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(45, 20)
        Me.Label20.TabIndex = 335
        Me.Label20.Text = "変速器"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(0, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(45, 20)
        Me.Label21.TabIndex = 334
        Me.Label21.Text = " 装備品"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(475, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(25, 20)
        Me.Label22.TabIndex = 333
        Me.Label22.Text = "ドア"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(300, 1)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(35, 20)
        Me.Label29.TabIndex = 331
        Me.Label29.Text = "塗色"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShakenYukoKigen
        '
        Me.txtShakenYukoKigen.AcceptsReturn = True
        Me.txtShakenYukoKigen.BackColor = System.Drawing.SystemColors.Window
        Me.txtShakenYukoKigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShakenYukoKigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShakenYukoKigen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShakenYukoKigen.Location = New System.Drawing.Point(70, 1)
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
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(0, 1)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(70, 20)
        Me.Label39.TabIndex = 326
        Me.Label39.Text = "車検満了日"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbShinChuKbn
        '
        Me.CmbShinChuKbn.FormattingEnabled = True
        Me.CmbShinChuKbn.Location = New System.Drawing.Point(695, 1)
        Me.CmbShinChuKbn.Name = "CmbShinChuKbn"
        Me.CmbShinChuKbn.Size = New System.Drawing.Size(75, 20)
        Me.CmbShinChuKbn.TabIndex = 3
        '
        'lblShinChuKbn
        '
        Me.lblShinChuKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShinChuKbn.Location = New System.Drawing.Point(595, 1)
        Me.lblShinChuKbn.Name = "lblShinChuKbn"
        Me.lblShinChuKbn.Size = New System.Drawing.Size(100, 20)
        Me.lblShinChuKbn.TabIndex = 374
        Me.lblShinChuKbn.Text = "納車新中"
        Me.lblShinChuKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateNoki
        '
        Me.txtDateNoki.AcceptsReturn = True
        Me.txtDateNoki.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateNoki.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateNoki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateNoki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateNoki.Location = New System.Drawing.Point(515, 1)
        Me.txtDateNoki.MaxLength = 0
        Me.txtDateNoki.Name = "txtDateNoki"
        Me.txtDateNoki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateNoki.Size = New System.Drawing.Size(80, 19)
        Me.txtDateNoki.TabIndex = 2
        Me.txtDateNoki.Text = "GEE/MM/DD"
        Me.txtDateNoki.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNoshaDay
        '
        Me.lblNoshaDay.BackColor = System.Drawing.SystemColors.Control
        Me.lblNoshaDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNoshaDay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoshaDay.Location = New System.Drawing.Point(410, 1)
        Me.lblNoshaDay.Name = "lblNoshaDay"
        Me.lblNoshaDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNoshaDay.Size = New System.Drawing.Size(105, 20)
        Me.lblNoshaDay.TabIndex = 377
        Me.lblNoshaDay.Text = "納車・仕入日付"
        Me.lblNoshaDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(200, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(561, 12)
        Me.Label30.TabIndex = 337
        Me.Label30.Text = "※印は 入力位置にカーソルを置いて　　[CTRL]＋[F5](またはホイールクリック)で参照入力できます。"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.CmbShinChuKbn)
        Me.Panel6.Controls.Add(Me.txtDateNoki)
        Me.Panel6.Controls.Add(Me.txtKatashikiNo)
        Me.Panel6.Controls.Add(Me.lblNoshaDay)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.txtCarIdKey)
        Me.Panel6.Controls.Add(Me.lblShinChuKbn)
        Me.Panel6.Controls.Add(Me.Label34)
        Me.Panel6.Controls.Add(Me.Label33)
        Me.Panel6.Controls.Add(Me.txtRuibetsuNo)
        Me.Panel6.Location = New System.Drawing.Point(10, 86)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(775, 24)
        Me.Panel6.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Silver
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label36)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.Label35)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.Controls.Add(Me.CmbGengo)
        Me.Panel7.Controls.Add(Me.txtNenshiki_KatashikiEE)
        Me.Panel7.Controls.Add(Me.txtNumber1)
        Me.Panel7.Controls.Add(Me.txtNumberKigo)
        Me.Panel7.Controls.Add(Me.txtNumber2)
        Me.Panel7.Controls.Add(Me.CmbRikuunKyoku)
        Me.Panel7.Controls.Add(Me.txtDateToroku)
        Me.Panel7.Controls.Add(Me.Label41)
        Me.Panel7.Controls.Add(Me.CmbNenshiki_KatashikiMM)
        Me.Panel7.Controls.Add(Me.Label42)
        Me.Panel7.Controls.Add(Me.Label40)
        Me.Panel7.Controls.Add(Me.Label37)
        Me.Panel7.Location = New System.Drawing.Point(10, 110)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(775, 24)
        Me.Panel7.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.CmbShataiKeijo)
        Me.Panel8.Controls.Add(Me.Label23)
        Me.Panel8.Controls.Add(Me.CmbJidoshaShubetsu)
        Me.Panel8.Controls.Add(Me.CmbYouto)
        Me.Panel8.Controls.Add(Me.lblAtenaOutKbn1)
        Me.Panel8.Controls.Add(Me.CmbJikaJigyoKbn)
        Me.Panel8.Controls.Add(Me.lblAtenaOutKbn2)
        Me.Panel8.Controls.Add(Me.lblAtenaOutKbn3)
        Me.Panel8.Location = New System.Drawing.Point(10, 134)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(775, 24)
        Me.Panel8.TabIndex = 3
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.txtCarShashu)
        Me.Panel9.Controls.Add(Me.Label43)
        Me.Panel9.Controls.Add(Me.Label56)
        Me.Panel9.Controls.Add(Me.txtCarShamei)
        Me.Panel9.Controls.Add(Me.Label14)
        Me.Panel9.Controls.Add(Me.Label44)
        Me.Panel9.Location = New System.Drawing.Point(10, 158)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(775, 23)
        Me.Panel9.TabIndex = 4
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Red
        Me.Label56.Location = New System.Drawing.Point(415, 5)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(18, 12)
        Me.Label56.TabIndex = 385
        Me.Label56.Text = "※"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(32, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 12)
        Me.Label14.TabIndex = 384
        Me.Label14.Text = "※"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.txtsharyoSojuryo1)
        Me.Panel10.Controls.Add(Me.Label46)
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Controls.Add(Me.txtJoshaTeiin1)
        Me.Panel10.Controls.Add(Me.txtSadaiSekisai1)
        Me.Panel10.Controls.Add(Me.txtsharyoSojuryo2)
        Me.Panel10.Controls.Add(Me.txtKatashiki)
        Me.Panel10.Controls.Add(Me.Label25)
        Me.Panel10.Controls.Add(Me.txtSadaiSekisai2)
        Me.Panel10.Controls.Add(Me.txtJoshaTeiin2)
        Me.Panel10.Controls.Add(Me.txtSharyoJuryo)
        Me.Panel10.Controls.Add(Me.Label48)
        Me.Panel10.Controls.Add(Me.Label50)
        Me.Panel10.Controls.Add(Me.Label49)
        Me.Panel10.Controls.Add(Me.Label51)
        Me.Panel10.Controls.Add(Me.Label52)
        Me.Panel10.Controls.Add(Me.Label53)
        Me.Panel10.Controls.Add(Me.Label54)
        Me.Panel10.Controls.Add(Me.Label55)
        Me.Panel10.Controls.Add(Me.Label57)
        Me.Panel10.Location = New System.Drawing.Point(10, 181)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(775, 23)
        Me.Panel10.TabIndex = 5
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.txtGendokiKatashiki)
        Me.Panel11.Controls.Add(Me.Label17)
        Me.Panel11.Controls.Add(Me.Label1x)
        Me.Panel11.Controls.Add(Me.txtShadaiBango)
        Me.Panel11.Controls.Add(Me.CmdGetShadaiHead)
        Me.Panel11.Location = New System.Drawing.Point(10, 204)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(775, 23)
        Me.Panel11.TabIndex = 6
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label9)
        Me.Panel12.Controls.Add(Me.Label8)
        Me.Panel12.Controls.Add(Me.txtSizeNagasa)
        Me.Panel12.Controls.Add(Me.Label10)
        Me.Panel12.Controls.Add(Me.txtSizeTakasa)
        Me.Panel12.Controls.Add(Me.txtSizeHaba)
        Me.Panel12.Controls.Add(Me.Label19)
        Me.Panel12.Controls.Add(Me.Label26)
        Me.Panel12.Controls.Add(Me.Label6)
        Me.Panel12.Controls.Add(Me.txtHaikiryo1)
        Me.Panel12.Controls.Add(Me.CmbHaikiryoUnit1)
        Me.Panel12.Controls.Add(Me.lblHaikiryo2)
        Me.Panel12.Controls.Add(Me.txtHaikiryo2)
        Me.Panel12.Controls.Add(Me.CmbHaikiryoUnit2)
        Me.Panel12.Controls.Add(Me.lblSeikyuSakiMfCd)
        Me.Panel12.Controls.Add(Me.txtJikuJuAtoMae)
        Me.Panel12.Controls.Add(Me.Label18)
        Me.Panel12.Controls.Add(Me.Label11)
        Me.Panel12.Controls.Add(Me.Label16)
        Me.Panel12.Controls.Add(Me.txtJikuJuMaeMae)
        Me.Panel12.Controls.Add(Me.Label7)
        Me.Panel12.Controls.Add(Me.txtJikuJuAtoAto)
        Me.Panel12.Controls.Add(Me.Label3)
        Me.Panel12.Controls.Add(Me.CmbNenryoShurui)
        Me.Panel12.Controls.Add(Me.txtJikuJuMaeAto)
        Me.Panel12.Location = New System.Drawing.Point(10, 227)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(775, 44)
        Me.Panel12.TabIndex = 7
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label2)
        Me.Panel13.Controls.Add(Me.txtNotes)
        Me.Panel13.Controls.Add(Me.Label12)
        Me.Panel13.Controls.Add(Me.Label15)
        Me.Panel13.Location = New System.Drawing.Point(10, 432)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(775, 33)
        Me.Panel13.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(3, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 12)
        Me.Label2.TabIndex = 370
        Me.Label2.Text = "[CTRL]+[Enter]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotes.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.txtNotes.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNotes.Location = New System.Drawing.Point(90, 0)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(675, 30)
        Me.txtNotes.TabIndex = 45
        Me.txtNotes.Text = resources.GetString("txtNotes.Text")
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 20)
        Me.Label12.TabIndex = 371
        Me.Label12.Text = " 備考"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(40, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 93
        Me.Label15.Text = "改行は"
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
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_10, Me.TSM_20})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 339
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TSM_10
        '
        Me.TSM_10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_11Hanbairireki})
        Me.TSM_10.Name = "TSM_10"
        Me.TSM_10.Size = New System.Drawing.Size(76, 20)
        Me.TSM_10.Text = "関連情報(&I)"
        '
        'TSM_11Hanbairireki
        '
        Me.TSM_11Hanbairireki.Name = "TSM_11Hanbairireki"
        Me.TSM_11Hanbairireki.Size = New System.Drawing.Size(166, 22)
        Me.TSM_11Hanbairireki.Text = "整備(販売)履歴(&H)"
        '
        'TSM_20
        '
        Me.TSM_20.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_21RinkuunMnt, Me.TSM_22HensokukiMnt, Me.TSM_23SobihinMnt, Me.TSM_24HaikiryoUnitMnt, Me.TSM_25CarNameMnt, Me.TSM_26CustomerMnt, Me.TSM_27InportTextData, Me.TSM_28SalePriceConvert})
        Me.TSM_20.Name = "TSM_20"
        Me.TSM_20.Size = New System.Drawing.Size(82, 20)
        Me.TSM_20.Text = "各種設定(&M)"
        '
        'TSM_21RinkuunMnt
        '
        Me.TSM_21RinkuunMnt.Name = "TSM_21RinkuunMnt"
        Me.TSM_21RinkuunMnt.Size = New System.Drawing.Size(183, 22)
        Me.TSM_21RinkuunMnt.Text = "陸運局設定(&G)"
        '
        'TSM_22HensokukiMnt
        '
        Me.TSM_22HensokukiMnt.Name = "TSM_22HensokukiMnt"
        Me.TSM_22HensokukiMnt.Size = New System.Drawing.Size(183, 22)
        Me.TSM_22HensokukiMnt.Text = "変速器設定(&H)"
        '
        'TSM_23SobihinMnt
        '
        Me.TSM_23SobihinMnt.Name = "TSM_23SobihinMnt"
        Me.TSM_23SobihinMnt.Size = New System.Drawing.Size(183, 22)
        Me.TSM_23SobihinMnt.Text = "装備品種類設定(&K)"
        '
        'TSM_24HaikiryoUnitMnt
        '
        Me.TSM_24HaikiryoUnitMnt.Name = "TSM_24HaikiryoUnitMnt"
        Me.TSM_24HaikiryoUnitMnt.Size = New System.Drawing.Size(183, 22)
        Me.TSM_24HaikiryoUnitMnt.Text = "排気量単位設定(&L)"
        '
        'TSM_25CarNameMnt
        '
        Me.TSM_25CarNameMnt.Name = "TSM_25CarNameMnt"
        Me.TSM_25CarNameMnt.Size = New System.Drawing.Size(183, 22)
        Me.TSM_25CarNameMnt.Text = "車名・車種設定(&M)"
        '
        'TSM_26CustomerMnt
        '
        Me.TSM_26CustomerMnt.Name = "TSM_26CustomerMnt"
        Me.TSM_26CustomerMnt.Size = New System.Drawing.Size(183, 22)
        Me.TSM_26CustomerMnt.Text = "顧客マスタ設定(&Q)"
        '
        'TSM_27InportTextData
        '
        Me.TSM_27InportTextData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_27_1InportCustCarText, Me.TSM_27_2InportCustCarTextOnLineHelp})
        Me.TSM_27InportTextData.Name = "TSM_27InportTextData"
        Me.TSM_27InportTextData.Size = New System.Drawing.Size(183, 22)
        Me.TSM_27InportTextData.Text = "他データ取込(&V)"
        '
        'TSM_27_1InportCustCarText
        '
        Me.TSM_27_1InportCustCarText.Name = "TSM_27_1InportCustCarText"
        Me.TSM_27_1InportCustCarText.Size = New System.Drawing.Size(271, 22)
        Me.TSM_27_1InportCustCarText.Text = "テキスト顧客車両データ(&T)"
        '
        'TSM_27_2InportCustCarTextOnLineHelp
        '
        Me.TSM_27_2InportCustCarTextOnLineHelp.Name = "TSM_27_2InportCustCarTextOnLineHelp"
        Me.TSM_27_2InportCustCarTextOnLineHelp.Size = New System.Drawing.Size(271, 22)
        Me.TSM_27_2InportCustCarTextOnLineHelp.Text = "テキスト顧客車両データオンラインヘルプ(&H)"
        '
        'TSM_28SalePriceConvert
        '
        Me.TSM_28SalePriceConvert.Name = "TSM_28SalePriceConvert"
        Me.TSM_28SalePriceConvert.Size = New System.Drawing.Size(183, 22)
        Me.TSM_28SalePriceConvert.Text = "販売価格一括変更(&W)"
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PnlCustomer)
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
        Me.PnlCustomer.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
