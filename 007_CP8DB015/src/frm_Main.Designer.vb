Partial Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナによって生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCarShamei = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtTradeinCarNm = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtShadaiBango = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtCustomerAdress2 = New System.Windows.Forms.TextBox()
        Me.txtCustomerTel = New System.Windows.Forms.TextBox()
        Me.txtCustomerFax = New System.Windows.Forms.TextBox()
        Me.txtCustomerPostNo = New System.Windows.Forms.TextBox()
        Me.txtCustomerName = New System.Windows.Forms.TextBox()
        Me.txtCustomerAdress1 = New System.Windows.Forms.TextBox()
        Me.txtCarShashu = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtPayShitadoriCarKin = New System.Windows.Forms.TextBox()
        Me.txtPayGenkin = New System.Windows.Forms.TextBox()
        Me.txtDatePayMoshikomi = New System.Windows.Forms.TextBox()
        Me.txtPayMousikomiKin = New System.Windows.Forms.TextBox()
        Me.lblPayKappuKin = New System.Windows.Forms.Label()
        Me.lblPayTotalKin = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.lblPayAtamaKin = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblDateNyukinCompleteOLD = New System.Windows.Forms.Label()
        Me.txtDateKapuNyukinOLD = New System.Windows.Forms.TextBox()
        Me.txtDateShitadoriHikitoriOLD = New System.Windows.Forms.TextBox()
        Me.txtDateGenkinNyukinOLD = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDateNyukinComplete = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDateKapuNyukin = New System.Windows.Forms.TextBox()
        Me.txtDateShitadoriHikitori = New System.Windows.Forms.TextBox()
        Me.txtDateGenkinNyukin = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDateOrder = New System.Windows.Forms.TextBox()
        Me.txtPayKappuKinFLG = New System.Windows.Forms.TextBox()
        Me.txtPayShitadoriCarKinFLG = New System.Windows.Forms.TextBox()
        Me.txtPayGenkinFLG = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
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
        Me.Panel1.Location = New System.Drawing.Point(5, 290)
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
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(142, 21)
        Me.lblTitle.TabIndex = 47
        Me.lblTitle.Text = "車販入金管理"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(5, 30)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(212, 12)
        Me.lblInfo.TabIndex = 57
        Me.lblInfo.Text = "Label1xxxxxxxxxxxxxxxxxxxxxxxxxxxxx"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCarShamei
        '
        Me.txtCarShamei.AcceptsReturn = True
        Me.txtCarShamei.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCarShamei.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCarShamei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCarShamei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShamei.Location = New System.Drawing.Point(55, 40)
        Me.txtCarShamei.MaxLength = 0
        Me.txtCarShamei.Name = "txtCarShamei"
        Me.txtCarShamei.ReadOnly = True
        Me.txtCarShamei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCarShamei.Size = New System.Drawing.Size(270, 19)
        Me.txtCarShamei.TabIndex = 285
        Me.txtCarShamei.TabStop = False
        Me.txtCarShamei.Text = "Text1"
        Me.ToolTip1.SetToolTip(Me.txtCarShamei, "※車名にカーソルを置いて[CTRL]＋[F5](またはホイールをクリック)で選択入力画面が表示されます。")
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(186, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 338
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtTradeinCarNm)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.txtShadaiBango)
        Me.Panel2.Controls.Add(Me.Label58)
        Me.Panel2.Controls.Add(Me.Label53)
        Me.Panel2.Controls.Add(Me.txtCustomerAdress2)
        Me.Panel2.Controls.Add(Me.txtCustomerTel)
        Me.Panel2.Controls.Add(Me.txtCustomerFax)
        Me.Panel2.Controls.Add(Me.txtCustomerPostNo)
        Me.Panel2.Controls.Add(Me.txtCustomerName)
        Me.Panel2.Controls.Add(Me.txtCustomerAdress1)
        Me.Panel2.Controls.Add(Me.txtCarShashu)
        Me.Panel2.Controls.Add(Me.txtCarShamei)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label57)
        Me.Panel2.Controls.Add(Me.Label56)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(5, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(739, 80)
        Me.Panel2.TabIndex = 340
        '
        'txtTradeinCarNm
        '
        Me.txtTradeinCarNm.AcceptsReturn = True
        Me.txtTradeinCarNm.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtTradeinCarNm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTradeinCarNm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTradeinCarNm.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTradeinCarNm.Location = New System.Drawing.Point(380, 60)
        Me.txtTradeinCarNm.MaxLength = 0
        Me.txtTradeinCarNm.Name = "txtTradeinCarNm"
        Me.txtTradeinCarNm.ReadOnly = True
        Me.txtTradeinCarNm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTradeinCarNm.Size = New System.Drawing.Size(350, 19)
        Me.txtTradeinCarNm.TabIndex = 323
        Me.txtTradeinCarNm.TabStop = False
        Me.txtTradeinCarNm.Text = "Text2"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(325, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(55, 20)
        Me.Label12.TabIndex = 324
        Me.Label12.Text = "下取車"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.AcceptsReturn = True
        Me.txtShadaiBango.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtShadaiBango.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShadaiBango.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShadaiBango.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShadaiBango.Location = New System.Drawing.Point(55, 60)
        Me.txtShadaiBango.MaxLength = 0
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.ReadOnly = True
        Me.txtShadaiBango.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShadaiBango.Size = New System.Drawing.Size(270, 19)
        Me.txtShadaiBango.TabIndex = 321
        Me.txtShadaiBango.TabStop = False
        Me.txtShadaiBango.Text = "Text3"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(0, 60)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(55, 20)
        Me.Label58.TabIndex = 322
        Me.Label58.Text = "車台No"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(315, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(30, 20)
        Me.Label53.TabIndex = 313
        Me.Label53.Text = "〒"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCustomerAdress2
        '
        Me.txtCustomerAdress2.AcceptsReturn = True
        Me.txtCustomerAdress2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCustomerAdress2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCustomerAdress2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCustomerAdress2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCustomerAdress2.Location = New System.Drawing.Point(465, 20)
        Me.txtCustomerAdress2.MaxLength = 0
        Me.txtCustomerAdress2.Name = "txtCustomerAdress2"
        Me.txtCustomerAdress2.ReadOnly = True
        Me.txtCustomerAdress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCustomerAdress2.Size = New System.Drawing.Size(267, 19)
        Me.txtCustomerAdress2.TabIndex = 282
        Me.txtCustomerAdress2.TabStop = False
        Me.txtCustomerAdress2.Text = "Text2"
        '
        'txtCustomerTel
        '
        Me.txtCustomerTel.AcceptsReturn = True
        Me.txtCustomerTel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCustomerTel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCustomerTel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCustomerTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCustomerTel.Location = New System.Drawing.Point(55, 20)
        Me.txtCustomerTel.MaxLength = 0
        Me.txtCustomerTel.Name = "txtCustomerTel"
        Me.txtCustomerTel.ReadOnly = True
        Me.txtCustomerTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCustomerTel.Size = New System.Drawing.Size(110, 19)
        Me.txtCustomerTel.TabIndex = 283
        Me.txtCustomerTel.TabStop = False
        Me.txtCustomerTel.Text = "Text1"
        '
        'txtCustomerFax
        '
        Me.txtCustomerFax.AcceptsReturn = True
        Me.txtCustomerFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCustomerFax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCustomerFax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCustomerFax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCustomerFax.Location = New System.Drawing.Point(225, 20)
        Me.txtCustomerFax.MaxLength = 0
        Me.txtCustomerFax.Name = "txtCustomerFax"
        Me.txtCustomerFax.ReadOnly = True
        Me.txtCustomerFax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCustomerFax.Size = New System.Drawing.Size(110, 19)
        Me.txtCustomerFax.TabIndex = 284
        Me.txtCustomerFax.TabStop = False
        Me.txtCustomerFax.Text = "Text2"
        '
        'txtCustomerPostNo
        '
        Me.txtCustomerPostNo.AcceptsReturn = True
        Me.txtCustomerPostNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCustomerPostNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCustomerPostNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCustomerPostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCustomerPostNo.Location = New System.Drawing.Point(345, 0)
        Me.txtCustomerPostNo.MaxLength = 0
        Me.txtCustomerPostNo.Name = "txtCustomerPostNo"
        Me.txtCustomerPostNo.ReadOnly = True
        Me.txtCustomerPostNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCustomerPostNo.Size = New System.Drawing.Size(70, 19)
        Me.txtCustomerPostNo.TabIndex = 280
        Me.txtCustomerPostNo.TabStop = False
        Me.txtCustomerPostNo.Text = "Text2"
        '
        'txtCustomerName
        '
        Me.txtCustomerName.AcceptsReturn = True
        Me.txtCustomerName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCustomerName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCustomerName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCustomerName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCustomerName.Location = New System.Drawing.Point(55, 0)
        Me.txtCustomerName.MaxLength = 0
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.ReadOnly = True
        Me.txtCustomerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCustomerName.Size = New System.Drawing.Size(260, 19)
        Me.txtCustomerName.TabIndex = 279
        Me.txtCustomerName.TabStop = False
        Me.txtCustomerName.Text = "Text1"
        '
        'txtCustomerAdress1
        '
        Me.txtCustomerAdress1.AcceptsReturn = True
        Me.txtCustomerAdress1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCustomerAdress1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCustomerAdress1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCustomerAdress1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCustomerAdress1.Location = New System.Drawing.Point(465, 0)
        Me.txtCustomerAdress1.MaxLength = 0
        Me.txtCustomerAdress1.Name = "txtCustomerAdress1"
        Me.txtCustomerAdress1.ReadOnly = True
        Me.txtCustomerAdress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCustomerAdress1.Size = New System.Drawing.Size(267, 19)
        Me.txtCustomerAdress1.TabIndex = 281
        Me.txtCustomerAdress1.TabStop = False
        Me.txtCustomerAdress1.Text = "Text2"
        '
        'txtCarShashu
        '
        Me.txtCarShashu.AcceptsReturn = True
        Me.txtCarShashu.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCarShashu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCarShashu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCarShashu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShashu.Location = New System.Drawing.Point(380, 40)
        Me.txtCarShashu.MaxLength = 0
        Me.txtCarShashu.Name = "txtCarShashu"
        Me.txtCarShashu.ReadOnly = True
        Me.txtCarShashu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCarShashu.Size = New System.Drawing.Size(350, 19)
        Me.txtCarShashu.TabIndex = 286
        Me.txtCarShashu.TabStop = False
        Me.txtCarShashu.Text = "Text2"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(415, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(50, 19)
        Me.Label41.TabIndex = 309
        Me.Label41.Text = "住所2"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(-15, 114)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(16, 27)
        Me.Label39.TabIndex = 308
        Me.Label39.Text = "顧客"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(0, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(55, 20)
        Me.Label57.TabIndex = 305
        Me.Label57.Text = "TEL"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(165, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(60, 20)
        Me.Label56.TabIndex = 304
        Me.Label56.Text = "FAX"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(-17, 104)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(20, 40)
        Me.Label47.TabIndex = 303
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(0, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(55, 20)
        Me.Label46.TabIndex = 302
        Me.Label46.Text = "顧客名"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(415, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(50, 20)
        Me.Label45.TabIndex = 301
        Me.Label45.Text = "住所1"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(325, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.TabIndex = 295
        Me.Label4.Text = "車種"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(0, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 293
        Me.Label2.Text = "車名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(-17, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(20, 81)
        Me.Label1.TabIndex = 278
        Me.Label1.Text = "　販売車両"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtPayShitadoriCarKin)
        Me.Panel3.Controls.Add(Me.txtPayGenkin)
        Me.Panel3.Controls.Add(Me.txtDatePayMoshikomi)
        Me.Panel3.Controls.Add(Me.txtPayMousikomiKin)
        Me.Panel3.Controls.Add(Me.lblPayKappuKin)
        Me.Panel3.Controls.Add(Me.lblPayTotalKin)
        Me.Panel3.Controls.Add(Me.Label68)
        Me.Panel3.Controls.Add(Me.Label67)
        Me.Panel3.Controls.Add(Me.lblPayAtamaKin)
        Me.Panel3.Controls.Add(Me.Label65)
        Me.Panel3.Controls.Add(Me.Label64)
        Me.Panel3.Controls.Add(Me.Label63)
        Me.Panel3.Controls.Add(Me.Label62)
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.Label59)
        Me.Panel3.Location = New System.Drawing.Point(5, 135)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(292, 140)
        Me.Panel3.TabIndex = 341
        '
        'txtPayShitadoriCarKin
        '
        Me.txtPayShitadoriCarKin.AcceptsReturn = True
        Me.txtPayShitadoriCarKin.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPayShitadoriCarKin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayShitadoriCarKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPayShitadoriCarKin.ForeColor = System.Drawing.Color.Blue
        Me.txtPayShitadoriCarKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayShitadoriCarKin.Location = New System.Drawing.Point(140, 60)
        Me.txtPayShitadoriCarKin.MaxLength = 0
        Me.txtPayShitadoriCarKin.Name = "txtPayShitadoriCarKin"
        Me.txtPayShitadoriCarKin.ReadOnly = True
        Me.txtPayShitadoriCarKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayShitadoriCarKin.Size = New System.Drawing.Size(147, 20)
        Me.txtPayShitadoriCarKin.TabIndex = 134
        Me.txtPayShitadoriCarKin.TabStop = False
        Me.txtPayShitadoriCarKin.Text = "Text1"
        Me.txtPayShitadoriCarKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPayGenkin
        '
        Me.txtPayGenkin.AcceptsReturn = True
        Me.txtPayGenkin.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPayGenkin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayGenkin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPayGenkin.ForeColor = System.Drawing.Color.Blue
        Me.txtPayGenkin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayGenkin.Location = New System.Drawing.Point(140, 40)
        Me.txtPayGenkin.MaxLength = 0
        Me.txtPayGenkin.Name = "txtPayGenkin"
        Me.txtPayGenkin.ReadOnly = True
        Me.txtPayGenkin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayGenkin.Size = New System.Drawing.Size(147, 20)
        Me.txtPayGenkin.TabIndex = 132
        Me.txtPayGenkin.TabStop = False
        Me.txtPayGenkin.Text = "Text1"
        Me.txtPayGenkin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDatePayMoshikomi
        '
        Me.txtDatePayMoshikomi.AcceptsReturn = True
        Me.txtDatePayMoshikomi.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDatePayMoshikomi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDatePayMoshikomi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDatePayMoshikomi.ForeColor = System.Drawing.Color.Blue
        Me.txtDatePayMoshikomi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDatePayMoshikomi.Location = New System.Drawing.Point(140, 0)
        Me.txtDatePayMoshikomi.MaxLength = 0
        Me.txtDatePayMoshikomi.Name = "txtDatePayMoshikomi"
        Me.txtDatePayMoshikomi.ReadOnly = True
        Me.txtDatePayMoshikomi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDatePayMoshikomi.Size = New System.Drawing.Size(147, 19)
        Me.txtDatePayMoshikomi.TabIndex = 125
        Me.txtDatePayMoshikomi.TabStop = False
        Me.txtDatePayMoshikomi.Text = "Text1"
        Me.txtDatePayMoshikomi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPayMousikomiKin
        '
        Me.txtPayMousikomiKin.AcceptsReturn = True
        Me.txtPayMousikomiKin.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPayMousikomiKin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayMousikomiKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPayMousikomiKin.ForeColor = System.Drawing.Color.Blue
        Me.txtPayMousikomiKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayMousikomiKin.Location = New System.Drawing.Point(140, 20)
        Me.txtPayMousikomiKin.MaxLength = 0
        Me.txtPayMousikomiKin.Name = "txtPayMousikomiKin"
        Me.txtPayMousikomiKin.ReadOnly = True
        Me.txtPayMousikomiKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayMousikomiKin.Size = New System.Drawing.Size(147, 20)
        Me.txtPayMousikomiKin.TabIndex = 126
        Me.txtPayMousikomiKin.TabStop = False
        Me.txtPayMousikomiKin.Text = "Text1"
        Me.txtPayMousikomiKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPayKappuKin
        '
        Me.lblPayKappuKin.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPayKappuKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayKappuKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayKappuKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPayKappuKin.ForeColor = System.Drawing.Color.Blue
        Me.lblPayKappuKin.Location = New System.Drawing.Point(140, 100)
        Me.lblPayKappuKin.Name = "lblPayKappuKin"
        Me.lblPayKappuKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayKappuKin.Size = New System.Drawing.Size(147, 20)
        Me.lblPayKappuKin.TabIndex = 140
        Me.lblPayKappuKin.Text = "Label18"
        Me.lblPayKappuKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPayTotalKin
        '
        Me.lblPayTotalKin.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPayTotalKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayTotalKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayTotalKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPayTotalKin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblPayTotalKin.Location = New System.Drawing.Point(140, 120)
        Me.lblPayTotalKin.Name = "lblPayTotalKin"
        Me.lblPayTotalKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayTotalKin.Size = New System.Drawing.Size(147, 20)
        Me.lblPayTotalKin.TabIndex = 139
        Me.lblPayTotalKin.Text = "Label18"
        Me.lblPayTotalKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(0, 120)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(140, 20)
        Me.Label68.TabIndex = 138
        Me.Label68.Text = "支払金合計"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.SystemColors.Control
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Blue
        Me.Label67.Location = New System.Drawing.Point(20, 100)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(120, 20)
        Me.Label67.TabIndex = 137
        Me.Label67.Text = "割賦元金"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPayAtamaKin
        '
        Me.lblPayAtamaKin.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPayAtamaKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPayAtamaKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayAtamaKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPayAtamaKin.ForeColor = System.Drawing.Color.Blue
        Me.lblPayAtamaKin.Location = New System.Drawing.Point(140, 80)
        Me.lblPayAtamaKin.Name = "lblPayAtamaKin"
        Me.lblPayAtamaKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayAtamaKin.Size = New System.Drawing.Size(147, 20)
        Me.lblPayAtamaKin.TabIndex = 136
        Me.lblPayAtamaKin.Text = "Label18"
        Me.lblPayAtamaKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.SystemColors.Control
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Blue
        Me.Label65.Location = New System.Drawing.Point(20, 80)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(120, 20)
        Me.Label65.TabIndex = 135
        Me.Label65.Text = "頭金合計"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.SystemColors.Control
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Blue
        Me.Label64.Location = New System.Drawing.Point(40, 60)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(100, 20)
        Me.Label64.TabIndex = 133
        Me.Label64.Text = "下取車"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.SystemColors.Control
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Blue
        Me.Label63.Location = New System.Drawing.Point(20, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(20, 80)
        Me.Label63.TabIndex = 131
        Me.Label63.Text = "　　頭金"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(0, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(20, 140)
        Me.Label62.TabIndex = 130
        Me.Label62.Text = "　　　　支払条件"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.SystemColors.Control
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Blue
        Me.Label61.Location = New System.Drawing.Point(40, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(100, 20)
        Me.Label61.TabIndex = 129
        Me.Label61.Text = "申込金入金日"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(40, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(100, 20)
        Me.Label60.TabIndex = 128
        Me.Label60.Text = "申込金入金額"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(40, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(100, 20)
        Me.Label59.TabIndex = 127
        Me.Label59.Text = "現金"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblDateNyukinCompleteOLD)
        Me.Panel4.Controls.Add(Me.txtDateKapuNyukinOLD)
        Me.Panel4.Controls.Add(Me.txtDateShitadoriHikitoriOLD)
        Me.Panel4.Controls.Add(Me.txtDateGenkinNyukinOLD)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.lblDateNyukinComplete)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.txtDateKapuNyukin)
        Me.Panel4.Controls.Add(Me.txtDateShitadoriHikitori)
        Me.Panel4.Controls.Add(Me.txtDateGenkinNyukin)
        Me.Panel4.Location = New System.Drawing.Point(297, 135)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(393, 142)
        Me.Panel4.TabIndex = 342
        '
        'lblDateNyukinCompleteOLD
        '
        Me.lblDateNyukinCompleteOLD.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDateNyukinCompleteOLD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateNyukinCompleteOLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDateNyukinCompleteOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateNyukinCompleteOLD.ForeColor = System.Drawing.Color.Blue
        Me.lblDateNyukinCompleteOLD.Location = New System.Drawing.Point(368, 96)
        Me.lblDateNyukinCompleteOLD.Name = "lblDateNyukinCompleteOLD"
        Me.lblDateNyukinCompleteOLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDateNyukinCompleteOLD.Size = New System.Drawing.Size(20, 20)
        Me.lblDateNyukinCompleteOLD.TabIndex = 156
        Me.lblDateNyukinCompleteOLD.Text = "yyyy/mm/dd"
        Me.lblDateNyukinCompleteOLD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDateNyukinCompleteOLD.Visible = False
        '
        'txtDateKapuNyukinOLD
        '
        Me.txtDateKapuNyukinOLD.AcceptsReturn = True
        Me.txtDateKapuNyukinOLD.BackColor = System.Drawing.Color.White
        Me.txtDateKapuNyukinOLD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateKapuNyukinOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateKapuNyukinOLD.ForeColor = System.Drawing.Color.Black
        Me.txtDateKapuNyukinOLD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateKapuNyukinOLD.Location = New System.Drawing.Point(368, 76)
        Me.txtDateKapuNyukinOLD.MaxLength = 0
        Me.txtDateKapuNyukinOLD.Name = "txtDateKapuNyukinOLD"
        Me.txtDateKapuNyukinOLD.ReadOnly = True
        Me.txtDateKapuNyukinOLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateKapuNyukinOLD.Size = New System.Drawing.Size(20, 20)
        Me.txtDateKapuNyukinOLD.TabIndex = 155
        Me.txtDateKapuNyukinOLD.TabStop = False
        Me.txtDateKapuNyukinOLD.Text = "yyyy/mm/dd"
        Me.txtDateKapuNyukinOLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateKapuNyukinOLD.Visible = False
        '
        'txtDateShitadoriHikitoriOLD
        '
        Me.txtDateShitadoriHikitoriOLD.AcceptsReturn = True
        Me.txtDateShitadoriHikitoriOLD.BackColor = System.Drawing.Color.White
        Me.txtDateShitadoriHikitoriOLD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateShitadoriHikitoriOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateShitadoriHikitoriOLD.ForeColor = System.Drawing.Color.Black
        Me.txtDateShitadoriHikitoriOLD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateShitadoriHikitoriOLD.Location = New System.Drawing.Point(368, 36)
        Me.txtDateShitadoriHikitoriOLD.MaxLength = 0
        Me.txtDateShitadoriHikitoriOLD.Name = "txtDateShitadoriHikitoriOLD"
        Me.txtDateShitadoriHikitoriOLD.ReadOnly = True
        Me.txtDateShitadoriHikitoriOLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateShitadoriHikitoriOLD.Size = New System.Drawing.Size(20, 20)
        Me.txtDateShitadoriHikitoriOLD.TabIndex = 154
        Me.txtDateShitadoriHikitoriOLD.TabStop = False
        Me.txtDateShitadoriHikitoriOLD.Text = "yyyy/mm/dd"
        Me.txtDateShitadoriHikitoriOLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateShitadoriHikitoriOLD.Visible = False
        '
        'txtDateGenkinNyukinOLD
        '
        Me.txtDateGenkinNyukinOLD.AcceptsReturn = True
        Me.txtDateGenkinNyukinOLD.BackColor = System.Drawing.Color.White
        Me.txtDateGenkinNyukinOLD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateGenkinNyukinOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateGenkinNyukinOLD.ForeColor = System.Drawing.Color.Black
        Me.txtDateGenkinNyukinOLD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateGenkinNyukinOLD.Location = New System.Drawing.Point(368, 16)
        Me.txtDateGenkinNyukinOLD.MaxLength = 0
        Me.txtDateGenkinNyukinOLD.Name = "txtDateGenkinNyukinOLD"
        Me.txtDateGenkinNyukinOLD.ReadOnly = True
        Me.txtDateGenkinNyukinOLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateGenkinNyukinOLD.Size = New System.Drawing.Size(20, 20)
        Me.txtDateGenkinNyukinOLD.TabIndex = 153
        Me.txtDateGenkinNyukinOLD.TabStop = False
        Me.txtDateGenkinNyukinOLD.Text = "yyyy/mm/dd"
        Me.txtDateGenkinNyukinOLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateGenkinNyukinOLD.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(105, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(280, 20)
        Me.Label10.TabIndex = 152
        Me.Label10.Text = "※完了取消は日付を削除（クリア）して下さい"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(105, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(280, 20)
        Me.Label9.TabIndex = 151
        Me.Label9.Text = "全入金関係処理完了日付(自動設定されます)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(105, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(280, 20)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "割賦金入金処理等完了日付を設定して下さい"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(105, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(280, 20)
        Me.Label7.TabIndex = 149
        Me.Label7.Text = "下取車引取り日付を設定して下さい"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(105, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(280, 20)
        Me.Label6.TabIndex = 148
        Me.Label6.Text = "現金入金日付を設定して下さい"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(2, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(383, 20)
        Me.Label5.TabIndex = 147
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDateNyukinComplete
        '
        Me.lblDateNyukinComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDateNyukinComplete.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDateNyukinComplete.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDateNyukinComplete.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateNyukinComplete.ForeColor = System.Drawing.Color.Blue
        Me.lblDateNyukinComplete.Location = New System.Drawing.Point(2, 120)
        Me.lblDateNyukinComplete.Name = "lblDateNyukinComplete"
        Me.lblDateNyukinComplete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDateNyukinComplete.Size = New System.Drawing.Size(100, 20)
        Me.lblDateNyukinComplete.TabIndex = 146
        Me.lblDateNyukinComplete.Text = "yyyy/mm/dd"
        Me.lblDateNyukinComplete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(2, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 145
        Me.Label3.Text = "完了日付"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateKapuNyukin
        '
        Me.txtDateKapuNyukin.AcceptsReturn = True
        Me.txtDateKapuNyukin.BackColor = System.Drawing.Color.White
        Me.txtDateKapuNyukin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateKapuNyukin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateKapuNyukin.ForeColor = System.Drawing.Color.Black
        Me.txtDateKapuNyukin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateKapuNyukin.Location = New System.Drawing.Point(2, 100)
        Me.txtDateKapuNyukin.MaxLength = 0
        Me.txtDateKapuNyukin.Name = "txtDateKapuNyukin"
        Me.txtDateKapuNyukin.ReadOnly = True
        Me.txtDateKapuNyukin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateKapuNyukin.Size = New System.Drawing.Size(100, 20)
        Me.txtDateKapuNyukin.TabIndex = 144
        Me.txtDateKapuNyukin.TabStop = False
        Me.txtDateKapuNyukin.Text = "yyyy/mm/dd"
        Me.txtDateKapuNyukin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateShitadoriHikitori
        '
        Me.txtDateShitadoriHikitori.AcceptsReturn = True
        Me.txtDateShitadoriHikitori.BackColor = System.Drawing.Color.White
        Me.txtDateShitadoriHikitori.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateShitadoriHikitori.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateShitadoriHikitori.ForeColor = System.Drawing.Color.Black
        Me.txtDateShitadoriHikitori.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateShitadoriHikitori.Location = New System.Drawing.Point(2, 60)
        Me.txtDateShitadoriHikitori.MaxLength = 0
        Me.txtDateShitadoriHikitori.Name = "txtDateShitadoriHikitori"
        Me.txtDateShitadoriHikitori.ReadOnly = True
        Me.txtDateShitadoriHikitori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateShitadoriHikitori.Size = New System.Drawing.Size(100, 20)
        Me.txtDateShitadoriHikitori.TabIndex = 142
        Me.txtDateShitadoriHikitori.TabStop = False
        Me.txtDateShitadoriHikitori.Text = "yyyy/mm/dd"
        Me.txtDateShitadoriHikitori.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateGenkinNyukin
        '
        Me.txtDateGenkinNyukin.AcceptsReturn = True
        Me.txtDateGenkinNyukin.BackColor = System.Drawing.Color.White
        Me.txtDateGenkinNyukin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateGenkinNyukin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateGenkinNyukin.ForeColor = System.Drawing.Color.Black
        Me.txtDateGenkinNyukin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateGenkinNyukin.Location = New System.Drawing.Point(2, 40)
        Me.txtDateGenkinNyukin.MaxLength = 0
        Me.txtDateGenkinNyukin.Name = "txtDateGenkinNyukin"
        Me.txtDateGenkinNyukin.ReadOnly = True
        Me.txtDateGenkinNyukin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateGenkinNyukin.Size = New System.Drawing.Size(100, 20)
        Me.txtDateGenkinNyukin.TabIndex = 141
        Me.txtDateGenkinNyukin.TabStop = False
        Me.txtDateGenkinNyukin.Text = "yyyy/mm/dd"
        Me.txtDateGenkinNyukin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(210, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(70, 20)
        Me.Label11.TabIndex = 344
        Me.Label11.Text = "データNo."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOrderNo
        '
        Me.txtOrderNo.AcceptsReturn = True
        Me.txtOrderNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtOrderNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtOrderNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOrderNo.Location = New System.Drawing.Point(280, 5)
        Me.txtOrderNo.MaxLength = 0
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrderNo.Size = New System.Drawing.Size(100, 19)
        Me.txtOrderNo.TabIndex = 343
        Me.txtOrderNo.TabStop = False
        Me.txtOrderNo.Text = "Text2"
        Me.txtOrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(390, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(70, 20)
        Me.Label13.TabIndex = 346
        Me.Label13.Text = "ご注文日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateOrder
        '
        Me.txtDateOrder.AcceptsReturn = True
        Me.txtDateOrder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDateOrder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDateOrder.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateOrder.Location = New System.Drawing.Point(460, 5)
        Me.txtDateOrder.MaxLength = 0
        Me.txtDateOrder.Name = "txtDateOrder"
        Me.txtDateOrder.ReadOnly = True
        Me.txtDateOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateOrder.Size = New System.Drawing.Size(100, 19)
        Me.txtDateOrder.TabIndex = 345
        Me.txtDateOrder.TabStop = False
        Me.txtDateOrder.Text = "Text2"
        Me.txtDateOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPayKappuKinFLG
        '
        Me.txtPayKappuKinFLG.AcceptsReturn = True
        Me.txtPayKappuKinFLG.BackColor = System.Drawing.Color.White
        Me.txtPayKappuKinFLG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayKappuKinFLG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPayKappuKinFLG.ForeColor = System.Drawing.Color.Black
        Me.txtPayKappuKinFLG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayKappuKinFLG.Location = New System.Drawing.Point(696, 211)
        Me.txtPayKappuKinFLG.MaxLength = 0
        Me.txtPayKappuKinFLG.Name = "txtPayKappuKinFLG"
        Me.txtPayKappuKinFLG.ReadOnly = True
        Me.txtPayKappuKinFLG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayKappuKinFLG.Size = New System.Drawing.Size(20, 20)
        Me.txtPayKappuKinFLG.TabIndex = 349
        Me.txtPayKappuKinFLG.TabStop = False
        Me.txtPayKappuKinFLG.Text = "yyyy/mm/dd"
        Me.txtPayKappuKinFLG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPayKappuKinFLG.Visible = False
        '
        'txtPayShitadoriCarKinFLG
        '
        Me.txtPayShitadoriCarKinFLG.AcceptsReturn = True
        Me.txtPayShitadoriCarKinFLG.BackColor = System.Drawing.Color.White
        Me.txtPayShitadoriCarKinFLG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayShitadoriCarKinFLG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPayShitadoriCarKinFLG.ForeColor = System.Drawing.Color.Black
        Me.txtPayShitadoriCarKinFLG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayShitadoriCarKinFLG.Location = New System.Drawing.Point(696, 171)
        Me.txtPayShitadoriCarKinFLG.MaxLength = 0
        Me.txtPayShitadoriCarKinFLG.Name = "txtPayShitadoriCarKinFLG"
        Me.txtPayShitadoriCarKinFLG.ReadOnly = True
        Me.txtPayShitadoriCarKinFLG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayShitadoriCarKinFLG.Size = New System.Drawing.Size(20, 20)
        Me.txtPayShitadoriCarKinFLG.TabIndex = 348
        Me.txtPayShitadoriCarKinFLG.TabStop = False
        Me.txtPayShitadoriCarKinFLG.Text = "yyyy/mm/dd"
        Me.txtPayShitadoriCarKinFLG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPayShitadoriCarKinFLG.Visible = False
        '
        'txtPayGenkinFLG
        '
        Me.txtPayGenkinFLG.AcceptsReturn = True
        Me.txtPayGenkinFLG.BackColor = System.Drawing.Color.White
        Me.txtPayGenkinFLG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPayGenkinFLG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPayGenkinFLG.ForeColor = System.Drawing.Color.Black
        Me.txtPayGenkinFLG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPayGenkinFLG.Location = New System.Drawing.Point(696, 151)
        Me.txtPayGenkinFLG.MaxLength = 0
        Me.txtPayGenkinFLG.Name = "txtPayGenkinFLG"
        Me.txtPayGenkinFLG.ReadOnly = True
        Me.txtPayGenkinFLG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPayGenkinFLG.Size = New System.Drawing.Size(20, 20)
        Me.txtPayGenkinFLG.TabIndex = 347
        Me.txtPayGenkinFLG.TabStop = False
        Me.txtPayGenkinFLG.Text = "yyyy/mm/dd"
        Me.txtPayGenkinFLG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPayGenkinFLG.Visible = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 336)
        Me.Controls.Add(Me.txtPayKappuKinFLG)
        Me.Controls.Add(Me.txtPayShitadoriCarKinFLG)
        Me.Controls.Add(Me.txtPayGenkinFLG)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtDateOrder)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
