Partial Class frm_Entry
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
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
        Me.CmbRikuunKyokuBoushtNotes6 = New System.Windows.Forms.ComboBox
        Me.CmbGengoBoushtNotes3 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.BtnF8Haraide = New System.Windows.Forms.Button
        Me.lblSokoKyori = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.lblNoshaDay = New System.Windows.Forms.Label
        Me.Panel01UkeCar = New System.Windows.Forms.Panel
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtFlg2 = New System.Windows.Forms.TextBox
        Me.txtNote2 = New System.Windows.Forms.TextBox
        Me.txtNote1 = New System.Windows.Forms.TextBox
        Me.txtBoughtCustomerBD = New System.Windows.Forms.TextBox
        Me.txtNotesBoushtNotes12 = New System.Windows.Forms.TextBox
        Me.txtKizuBoushtNotes11 = New System.Windows.Forms.TextBox
        Me.txtNenshiki_KatashikiEEBoushtNotes4 = New System.Windows.Forms.TextBox
        Me.txtSobihinBoushtNotes10 = New System.Windows.Forms.TextBox
        Me.txtNumber2BoushtNotes9 = New System.Windows.Forms.TextBox
        Me.txtNumberKigoBoushtNotes7 = New System.Windows.Forms.TextBox
        Me.txtNumber1BoushtNotes8 = New System.Windows.Forms.TextBox
        Me.txtSokoKyoriBoushtNotes5 = New System.Windows.Forms.TextBox
        Me.txtColorBoushtNotes2 = New System.Windows.Forms.TextBox
        Me.txtGradeTypeBoughtName3 = New System.Windows.Forms.TextBox
        Me.txtShadaiBangoBoushtNotes1 = New System.Windows.Forms.TextBox
        Me.txtKatashikiBoughtName4 = New System.Windows.Forms.TextBox
        Me.txtBoughtPrice = New System.Windows.Forms.TextBox
        Me.txtCarShameiBoughtName1 = New System.Windows.Forms.TextBox
        Me.txtBoughtDate = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSuryo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.CmbBoughtKbn = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.txtShireSharyoKey = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtCarShashuBoughtName2 = New System.Windows.Forms.TextBox
        Me.BtnF7 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.BtnF6 = New System.Windows.Forms.Button
        Me.BtnF5 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.mSetEtcKbtUkeKbn = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtcKbtKakunin = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtcKbtDasKbn = New System.Windows.Forms.ToolStripMenuItem
        Me.BtnF9PostNoHaraide = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel02UkeAite = New System.Windows.Forms.Panel
        Me.txtBoughtCustomerCd = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtBoughtKindOfWork = New System.Windows.Forms.TextBox
        Me.CmbBoughtKbnCustomer = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtKakuninMethod2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbKakuninMethod1 = New System.Windows.Forms.ComboBox
        Me.BtnF8uke = New System.Windows.Forms.Button
        Me.BtnF9PostNoUke = New System.Windows.Forms.Button
        Me.txtBoughtCityName = New System.Windows.Forms.TextBox
        Me.txtBoughtTel_InSideNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBoughtTel_CellNo = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtBoughtAge = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtBoughtCustomerStaffName = New System.Windows.Forms.TextBox
        Me.txtBoughtCityCd = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtBoughtCustomerGroupName = New System.Windows.Forms.TextBox
        Me.txtBoughtTel_FaxNo = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtBoughtTelNo = New System.Windows.Forms.TextBox
        Me.txtBoughtRoomNo = New System.Windows.Forms.TextBox
        Me.txtBoughtBuillName = New System.Windows.Forms.TextBox
        Me.txtBoughtBanchi = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtBoughtChoikiName = New System.Windows.Forms.TextBox
        Me.txtBoughtPrefName = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtBoughtPostNo = New System.Windows.Forms.TextBox
        Me.txtBoughtCustomerKana = New System.Windows.Forms.TextBox
        Me.Label1x = New System.Windows.Forms.Label
        Me.txtBoughtCutomerName = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel03HaraidashiAite = New System.Windows.Forms.Panel
        Me.txtSaledPrice = New System.Windows.Forms.TextBox
        Me.txtSaledDate = New System.Windows.Forms.TextBox
        Me.txtSaledCustomerCd = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.CmbSaledKbn = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.CmbSaledKbnCustomer = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtSaledCityName = New System.Windows.Forms.TextBox
        Me.txtSaledTel_InSideNo = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtSaledTel_CellNo = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.txtSaledCustomerStaffName = New System.Windows.Forms.TextBox
        Me.txtSaledCityCd = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.txtSaledCustomerGroupName = New System.Windows.Forms.TextBox
        Me.txtSaledTel_FaxNo = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.txtSaledTelNo = New System.Windows.Forms.TextBox
        Me.txtSaledRoomNo = New System.Windows.Forms.TextBox
        Me.txtSaledBuillName = New System.Windows.Forms.TextBox
        Me.txtSaledBanchi = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.txtSaledChoikiName = New System.Windows.Forms.TextBox
        Me.txtSaledPrefName = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.txtSaledPostNo = New System.Windows.Forms.TextBox
        Me.txtSaledCustomerKana = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.txtSaledCutomerName = New System.Windows.Forms.TextBox
        Me.ChkFlg1 = New System.Windows.Forms.CheckBox
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.オンラインヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1.SuspendLayout()
        Me.Panel01UkeCar.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel02UkeAite.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel03HaraidashiAite.SuspendLayout()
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
        Me.Panel1.Location = New System.Drawing.Point(5, ObjIntOrgHeight)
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
        Me.lblTitle.Size = New System.Drawing.Size(175, 18)
        Me.lblTitle.TabIndex = 47
        Me.lblTitle.Text = "古物台帳データ編集"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(640, 26)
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
        Me.lblInfo.Location = New System.Drawing.Point(5, 53)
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
        Me.txtIdKey.Location = New System.Drawing.Point(690, 27)
        Me.txtIdKey.Name = "txtIdKey"
        Me.txtIdKey.ReadOnly = True
        Me.txtIdKey.Size = New System.Drawing.Size(90, 20)
        Me.txtIdKey.TabIndex = 0
        Me.txtIdKey.TabStop = False
        Me.txtIdKey.Text = "12345"
        Me.txtIdKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnF3
        '
        Me.BtnF3.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF3.ForeColor = System.Drawing.Color.Maroon
        Me.BtnF3.Location = New System.Drawing.Point(240, 70)
        Me.BtnF3.Name = "BtnF3"
        Me.BtnF3.Size = New System.Drawing.Size(170, 19)
        Me.BtnF3.TabIndex = 322
        Me.BtnF3.TabStop = False
        Me.BtnF3.Text = "F3:型式から車台番号頭取得"
        Me.BtnF3.UseVisualStyleBackColor = False
        '
        'CmbRikuunKyokuBoushtNotes6
        '
        Me.CmbRikuunKyokuBoushtNotes6.BackColor = System.Drawing.SystemColors.Window
        Me.CmbRikuunKyokuBoushtNotes6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbRikuunKyokuBoushtNotes6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbRikuunKyokuBoushtNotes6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbRikuunKyokuBoushtNotes6.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbRikuunKyokuBoushtNotes6.Location = New System.Drawing.Point(400, 110)
        Me.CmbRikuunKyokuBoushtNotes6.Name = "CmbRikuunKyokuBoushtNotes6"
        Me.CmbRikuunKyokuBoushtNotes6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbRikuunKyokuBoushtNotes6.Size = New System.Drawing.Size(80, 20)
        Me.CmbRikuunKyokuBoushtNotes6.TabIndex = 4
        Me.CmbRikuunKyokuBoushtNotes6.Text = "Combo1"
        '
        'CmbGengoBoushtNotes3
        '
        Me.CmbGengoBoushtNotes3.BackColor = System.Drawing.SystemColors.Window
        Me.CmbGengoBoushtNotes3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbGengoBoushtNotes3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbGengoBoushtNotes3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbGengoBoushtNotes3.Items.AddRange(New Object() {"H", "S"})
        Me.CmbGengoBoushtNotes3.Location = New System.Drawing.Point(80, 110)
        Me.CmbGengoBoushtNotes3.Name = "CmbGengoBoushtNotes3"
        Me.CmbGengoBoushtNotes3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbGengoBoushtNotes3.Size = New System.Drawing.Size(80, 20)
        Me.CmbGengoBoushtNotes3.TabIndex = 9
        Me.CmbGengoBoushtNotes3.Text = "H"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(410, 70)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(70, 20)
        Me.Label17.TabIndex = 320
        Me.Label17.Text = " 車台番号"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightGray
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(640, 110)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 319
        Me.Label24.Text = "No2"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightGray
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(560, 110)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(40, 20)
        Me.Label32.TabIndex = 318
        Me.Label32.Text = "記号"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightGray
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(480, 110)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(40, 20)
        Me.Label35.TabIndex = 317
        Me.Label35.Text = "No1"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.LightGray
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(280, 110)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(120, 20)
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
        Me.Label38.Location = New System.Drawing.Point(10, 110)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(70, 20)
        Me.Label38.TabIndex = 314
        Me.Label38.Text = "初登録"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.LightGray
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(190, 110)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(20, 20)
        Me.Label41.TabIndex = 328
        Me.Label41.Text = "年"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.LightGray
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(10, 70)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(70, 20)
        Me.Label46.TabIndex = 333
        Me.Label46.Text = " 型式"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnF8Haraide
        '
        Me.BtnF8Haraide.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF8Haraide.ForeColor = System.Drawing.Color.Blue
        Me.BtnF8Haraide.Location = New System.Drawing.Point(5, 5)
        Me.BtnF8Haraide.Name = "BtnF8Haraide"
        Me.BtnF8Haraide.Size = New System.Drawing.Size(100, 19)
        Me.BtnF8Haraide.TabIndex = 364
        Me.BtnF8Haraide.TabStop = False
        Me.BtnF8Haraide.Text = "F8:顧客MF参照"
        Me.BtnF8Haraide.UseVisualStyleBackColor = False
        '
        'lblSokoKyori
        '
        Me.lblSokoKyori.BackColor = System.Drawing.Color.LightGray
        Me.lblSokoKyori.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSokoKyori.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.lblSokoKyori.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSokoKyori.Location = New System.Drawing.Point(480, 90)
        Me.lblSokoKyori.Name = "lblSokoKyori"
        Me.lblSokoKyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSokoKyori.Size = New System.Drawing.Size(70, 20)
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
        Me.Label45.Location = New System.Drawing.Point(620, 90)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(30, 19)
        Me.Label45.TabIndex = 389
        Me.Label45.Text = "Km"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNoshaDay
        '
        Me.lblNoshaDay.BackColor = System.Drawing.Color.Transparent
        Me.lblNoshaDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNoshaDay.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNoshaDay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoshaDay.Location = New System.Drawing.Point(10, 30)
        Me.lblNoshaDay.Name = "lblNoshaDay"
        Me.lblNoshaDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNoshaDay.Size = New System.Drawing.Size(70, 20)
        Me.lblNoshaDay.TabIndex = 377
        Me.lblNoshaDay.Text = "受入日付"
        Me.lblNoshaDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel01UkeCar
        '
        Me.Panel01UkeCar.BackColor = System.Drawing.Color.LightGray
        Me.Panel01UkeCar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel01UkeCar.Controls.Add(Me.Label55)
        Me.Panel01UkeCar.Controls.Add(Me.txtFlg2)
        Me.Panel01UkeCar.Controls.Add(Me.txtNote2)
        Me.Panel01UkeCar.Controls.Add(Me.txtNote1)
        Me.Panel01UkeCar.Controls.Add(Me.txtBoughtCustomerBD)
        Me.Panel01UkeCar.Controls.Add(Me.txtNotesBoushtNotes12)
        Me.Panel01UkeCar.Controls.Add(Me.txtKizuBoushtNotes11)
        Me.Panel01UkeCar.Controls.Add(Me.txtNenshiki_KatashikiEEBoushtNotes4)
        Me.Panel01UkeCar.Controls.Add(Me.txtSobihinBoushtNotes10)
        Me.Panel01UkeCar.Controls.Add(Me.txtNumber2BoushtNotes9)
        Me.Panel01UkeCar.Controls.Add(Me.txtNumberKigoBoushtNotes7)
        Me.Panel01UkeCar.Controls.Add(Me.txtNumber1BoushtNotes8)
        Me.Panel01UkeCar.Controls.Add(Me.txtSokoKyoriBoushtNotes5)
        Me.Panel01UkeCar.Controls.Add(Me.txtColorBoushtNotes2)
        Me.Panel01UkeCar.Controls.Add(Me.txtGradeTypeBoughtName3)
        Me.Panel01UkeCar.Controls.Add(Me.txtShadaiBangoBoushtNotes1)
        Me.Panel01UkeCar.Controls.Add(Me.txtKatashikiBoughtName4)
        Me.Panel01UkeCar.Controls.Add(Me.txtBoughtPrice)
        Me.Panel01UkeCar.Controls.Add(Me.txtCarShameiBoughtName1)
        Me.Panel01UkeCar.Controls.Add(Me.txtBoughtDate)
        Me.Panel01UkeCar.Controls.Add(Me.Label16)
        Me.Panel01UkeCar.Controls.Add(Me.Label13)
        Me.Panel01UkeCar.Controls.Add(Me.Label9)
        Me.Panel01UkeCar.Controls.Add(Me.txtSuryo)
        Me.Panel01UkeCar.Controls.Add(Me.Label8)
        Me.Panel01UkeCar.Controls.Add(Me.Label7)
        Me.Panel01UkeCar.Controls.Add(Me.Label30)
        Me.Panel01UkeCar.Controls.Add(Me.Label6)
        Me.Panel01UkeCar.Controls.Add(Me.Label5)
        Me.Panel01UkeCar.Controls.Add(Me.Label61)
        Me.Panel01UkeCar.Controls.Add(Me.CmbBoughtKbn)
        Me.Panel01UkeCar.Controls.Add(Me.Label60)
        Me.Panel01UkeCar.Controls.Add(Me.txtShireSharyoKey)
        Me.Panel01UkeCar.Controls.Add(Me.Label57)
        Me.Panel01UkeCar.Controls.Add(Me.Label31)
        Me.Panel01UkeCar.Controls.Add(Me.Label58)
        Me.Panel01UkeCar.Controls.Add(Me.Label56)
        Me.Panel01UkeCar.Controls.Add(Me.Label51)
        Me.Panel01UkeCar.Controls.Add(Me.Label39)
        Me.Panel01UkeCar.Controls.Add(Me.Label40)
        Me.Panel01UkeCar.Controls.Add(Me.Label43)
        Me.Panel01UkeCar.Controls.Add(Me.txtCarShashuBoughtName2)
        Me.Panel01UkeCar.Controls.Add(Me.BtnF7)
        Me.Panel01UkeCar.Controls.Add(Me.Label10)
        Me.Panel01UkeCar.Controls.Add(Me.Label1)
        Me.Panel01UkeCar.Controls.Add(Me.Label11)
        Me.Panel01UkeCar.Controls.Add(Me.BtnF6)
        Me.Panel01UkeCar.Controls.Add(Me.BtnF5)
        Me.Panel01UkeCar.Controls.Add(Me.Label46)
        Me.Panel01UkeCar.Controls.Add(Me.Label17)
        Me.Panel01UkeCar.Controls.Add(Me.BtnF3)
        Me.Panel01UkeCar.Controls.Add(Me.lblSokoKyori)
        Me.Panel01UkeCar.Controls.Add(Me.Label45)
        Me.Panel01UkeCar.Controls.Add(Me.Label36)
        Me.Panel01UkeCar.Controls.Add(Me.Label38)
        Me.Panel01UkeCar.Controls.Add(Me.Label35)
        Me.Panel01UkeCar.Controls.Add(Me.lblNoshaDay)
        Me.Panel01UkeCar.Controls.Add(Me.Label32)
        Me.Panel01UkeCar.Controls.Add(Me.Label24)
        Me.Panel01UkeCar.Controls.Add(Me.CmbGengoBoushtNotes3)
        Me.Panel01UkeCar.Controls.Add(Me.CmbRikuunKyokuBoushtNotes6)
        Me.Panel01UkeCar.Controls.Add(Me.Label41)
        Me.Panel01UkeCar.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Panel01UkeCar.Location = New System.Drawing.Point(5, 70)
        Me.Panel01UkeCar.Name = "Panel01UkeCar"
        Me.Panel01UkeCar.Size = New System.Drawing.Size(775, 260)
        Me.Panel01UkeCar.TabIndex = 2
        Me.Panel01UkeCar.TabStop = True
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Red
        Me.Label55.Location = New System.Drawing.Point(300, 90)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(20, 20)
        Me.Label55.TabIndex = 443
        Me.Label55.Text = "※"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFlg2
        '
        Me.txtFlg2.AcceptsReturn = True
        Me.txtFlg2.BackColor = System.Drawing.SystemColors.Control
        Me.txtFlg2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFlg2.Enabled = False
        Me.txtFlg2.ForeColor = System.Drawing.Color.Red
        Me.txtFlg2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFlg2.Location = New System.Drawing.Point(644, 25)
        Me.txtFlg2.MaxLength = 0
        Me.txtFlg2.Name = "txtFlg2"
        Me.txtFlg2.ReadOnly = True
        Me.txtFlg2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFlg2.Size = New System.Drawing.Size(40, 19)
        Me.txtFlg2.TabIndex = 442
        Me.txtFlg2.Text = "未使用"
        Me.txtFlg2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFlg2.Visible = False
        '
        'txtNote2
        '
        Me.txtNote2.AcceptsReturn = True
        Me.txtNote2.BackColor = System.Drawing.SystemColors.Control
        Me.txtNote2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNote2.Enabled = False
        Me.txtNote2.ForeColor = System.Drawing.Color.Red
        Me.txtNote2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNote2.Location = New System.Drawing.Point(644, 5)
        Me.txtNote2.MaxLength = 0
        Me.txtNote2.Name = "txtNote2"
        Me.txtNote2.ReadOnly = True
        Me.txtNote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNote2.Size = New System.Drawing.Size(40, 19)
        Me.txtNote2.TabIndex = 441
        Me.txtNote2.Text = "未使用"
        Me.txtNote2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNote2.Visible = False
        '
        'txtNote1
        '
        Me.txtNote1.AcceptsReturn = True
        Me.txtNote1.BackColor = System.Drawing.SystemColors.Control
        Me.txtNote1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNote1.Enabled = False
        Me.txtNote1.ForeColor = System.Drawing.Color.Red
        Me.txtNote1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNote1.Location = New System.Drawing.Point(713, 6)
        Me.txtNote1.MaxLength = 0
        Me.txtNote1.Name = "txtNote1"
        Me.txtNote1.ReadOnly = True
        Me.txtNote1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNote1.Size = New System.Drawing.Size(40, 19)
        Me.txtNote1.TabIndex = 440
        Me.txtNote1.Text = "未使用"
        Me.txtNote1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNote1.Visible = False
        '
        'txtBoughtCustomerBD
        '
        Me.txtBoughtCustomerBD.AcceptsReturn = True
        Me.txtBoughtCustomerBD.BackColor = System.Drawing.SystemColors.Control
        Me.txtBoughtCustomerBD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBoughtCustomerBD.Enabled = False
        Me.txtBoughtCustomerBD.ForeColor = System.Drawing.Color.Red
        Me.txtBoughtCustomerBD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBoughtCustomerBD.Location = New System.Drawing.Point(680, 16)
        Me.txtBoughtCustomerBD.MaxLength = 0
        Me.txtBoughtCustomerBD.Name = "txtBoughtCustomerBD"
        Me.txtBoughtCustomerBD.ReadOnly = True
        Me.txtBoughtCustomerBD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBoughtCustomerBD.Size = New System.Drawing.Size(40, 19)
        Me.txtBoughtCustomerBD.TabIndex = 439
        Me.txtBoughtCustomerBD.Text = "未使用"
        Me.txtBoughtCustomerBD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBoughtCustomerBD.Visible = False
        '
        'txtNotesBoushtNotes12
        '
        Me.txtNotesBoushtNotes12.Location = New System.Drawing.Point(80, 190)
        Me.txtNotesBoushtNotes12.Multiline = True
        Me.txtNotesBoushtNotes12.Name = "txtNotesBoushtNotes12"
        Me.txtNotesBoushtNotes12.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotesBoushtNotes12.Size = New System.Drawing.Size(680, 30)
        Me.txtNotesBoushtNotes12.TabIndex = 438
        Me.txtNotesBoushtNotes12.Text = "GEE/MM/DD"
        '
        'txtKizuBoushtNotes11
        '
        Me.txtKizuBoushtNotes11.Location = New System.Drawing.Point(80, 160)
        Me.txtKizuBoushtNotes11.Multiline = True
        Me.txtKizuBoushtNotes11.Name = "txtKizuBoushtNotes11"
        Me.txtKizuBoushtNotes11.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKizuBoushtNotes11.Size = New System.Drawing.Size(680, 30)
        Me.txtKizuBoushtNotes11.TabIndex = 437
        Me.txtKizuBoushtNotes11.Text = "GEE/MM/DD"
        '
        'txtNenshiki_KatashikiEEBoushtNotes4
        '
        Me.txtNenshiki_KatashikiEEBoushtNotes4.Location = New System.Drawing.Point(160, 110)
        Me.txtNenshiki_KatashikiEEBoushtNotes4.Name = "txtNenshiki_KatashikiEEBoushtNotes4"
        Me.txtNenshiki_KatashikiEEBoushtNotes4.Size = New System.Drawing.Size(30, 19)
        Me.txtNenshiki_KatashikiEEBoushtNotes4.TabIndex = 436
        Me.txtNenshiki_KatashikiEEBoushtNotes4.Text = "GEE/MM/DD"
        Me.txtNenshiki_KatashikiEEBoushtNotes4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSobihinBoushtNotes10
        '
        Me.txtSobihinBoushtNotes10.Location = New System.Drawing.Point(80, 130)
        Me.txtSobihinBoushtNotes10.Multiline = True
        Me.txtSobihinBoushtNotes10.Name = "txtSobihinBoushtNotes10"
        Me.txtSobihinBoushtNotes10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSobihinBoushtNotes10.Size = New System.Drawing.Size(680, 30)
        Me.txtSobihinBoushtNotes10.TabIndex = 435
        Me.txtSobihinBoushtNotes10.Text = "GEE/MM/DD"
        '
        'txtNumber2BoushtNotes9
        '
        Me.txtNumber2BoushtNotes9.Location = New System.Drawing.Point(680, 110)
        Me.txtNumber2BoushtNotes9.Name = "txtNumber2BoushtNotes9"
        Me.txtNumber2BoushtNotes9.Size = New System.Drawing.Size(50, 19)
        Me.txtNumber2BoushtNotes9.TabIndex = 434
        Me.txtNumber2BoushtNotes9.Text = "GEE/MM/DD"
        Me.txtNumber2BoushtNotes9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumberKigoBoushtNotes7
        '
        Me.txtNumberKigoBoushtNotes7.Location = New System.Drawing.Point(ObjIntOrgHeight, 110)
        Me.txtNumberKigoBoushtNotes7.Name = "txtNumberKigoBoushtNotes7"
        Me.txtNumberKigoBoushtNotes7.Size = New System.Drawing.Size(40, 19)
        Me.txtNumberKigoBoushtNotes7.TabIndex = 433
        Me.txtNumberKigoBoushtNotes7.Text = "GEE/MM/DD"
        Me.txtNumberKigoBoushtNotes7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumber1BoushtNotes8
        '
        Me.txtNumber1BoushtNotes8.Location = New System.Drawing.Point(520, 110)
        Me.txtNumber1BoushtNotes8.Name = "txtNumber1BoushtNotes8"
        Me.txtNumber1BoushtNotes8.Size = New System.Drawing.Size(40, 19)
        Me.txtNumber1BoushtNotes8.TabIndex = 432
        Me.txtNumber1BoushtNotes8.Text = "GEE/MM/DD"
        Me.txtNumber1BoushtNotes8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSokoKyoriBoushtNotes5
        '
        Me.txtSokoKyoriBoushtNotes5.Location = New System.Drawing.Point(550, 90)
        Me.txtSokoKyoriBoushtNotes5.Name = "txtSokoKyoriBoushtNotes5"
        Me.txtSokoKyoriBoushtNotes5.Size = New System.Drawing.Size(70, 19)
        Me.txtSokoKyoriBoushtNotes5.TabIndex = 431
        Me.txtSokoKyoriBoushtNotes5.Text = "GEE/MM/DD"
        Me.txtSokoKyoriBoushtNotes5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtColorBoushtNotes2
        '
        Me.txtColorBoushtNotes2.Location = New System.Drawing.Point(350, 90)
        Me.txtColorBoushtNotes2.Name = "txtColorBoushtNotes2"
        Me.txtColorBoushtNotes2.Size = New System.Drawing.Size(130, 19)
        Me.txtColorBoushtNotes2.TabIndex = 430
        Me.txtColorBoushtNotes2.Text = "GEE/MM/DD"
        '
        'txtGradeTypeBoughtName3
        '
        Me.txtGradeTypeBoughtName3.Location = New System.Drawing.Point(80, 90)
        Me.txtGradeTypeBoughtName3.Name = "txtGradeTypeBoughtName3"
        Me.txtGradeTypeBoughtName3.Size = New System.Drawing.Size(200, 19)
        Me.txtGradeTypeBoughtName3.TabIndex = 429
        Me.txtGradeTypeBoughtName3.Text = "GEE/MM/DD"
        '
        'txtShadaiBangoBoushtNotes1
        '
        Me.txtShadaiBangoBoushtNotes1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.txtShadaiBangoBoushtNotes1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShadaiBangoBoushtNotes1.Location = New System.Drawing.Point(480, 70)
        Me.txtShadaiBangoBoushtNotes1.MaxLength = 0
        Me.txtShadaiBangoBoushtNotes1.Name = "txtShadaiBangoBoushtNotes1"
        Me.txtShadaiBangoBoushtNotes1.Size = New System.Drawing.Size(280, 19)
        Me.txtShadaiBangoBoushtNotes1.TabIndex = 428
        Me.txtShadaiBangoBoushtNotes1.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtKatashikiBoughtName4
        '
        Me.txtKatashikiBoughtName4.Location = New System.Drawing.Point(80, 70)
        Me.txtKatashikiBoughtName4.Name = "txtKatashikiBoughtName4"
        Me.txtKatashikiBoughtName4.Size = New System.Drawing.Size(155, 19)
        Me.txtKatashikiBoughtName4.TabIndex = 427
        Me.txtKatashikiBoughtName4.Text = "GEE/MM/DD"
        '
        'txtBoughtPrice
        '
        Me.txtBoughtPrice.Location = New System.Drawing.Point(390, 30)
        Me.txtBoughtPrice.Name = "txtBoughtPrice"
        Me.txtBoughtPrice.Size = New System.Drawing.Size(70, 19)
        Me.txtBoughtPrice.TabIndex = 346
        Me.txtBoughtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarShameiBoughtName1
        '
        Me.txtCarShameiBoughtName1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCarShameiBoughtName1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShameiBoughtName1.Location = New System.Drawing.Point(80, 50)
        Me.txtCarShameiBoughtName1.Name = "txtCarShameiBoughtName1"
        Me.txtCarShameiBoughtName1.Size = New System.Drawing.Size(330, 19)
        Me.txtCarShameiBoughtName1.TabIndex = 426
        Me.txtCarShameiBoughtName1.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtBoughtDate
        '
        Me.txtBoughtDate.Location = New System.Drawing.Point(80, 30)
        Me.txtBoughtDate.Name = "txtBoughtDate"
        Me.txtBoughtDate.Size = New System.Drawing.Size(80, 19)
        Me.txtBoughtDate.TabIndex = 345
        Me.txtBoughtDate.Text = "GEE/MM/DD"
        Me.txtBoughtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(5, 190)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 20)
        Me.Label16.TabIndex = 425
        Me.Label16.Text = "※"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(5, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 20)
        Me.Label13.TabIndex = 424
        Me.Label13.Text = "※"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(5, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 20)
        Me.Label9.TabIndex = 423
        Me.Label9.Text = "※"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuryo
        '
        Me.txtSuryo.AcceptsReturn = True
        Me.txtSuryo.BackColor = System.Drawing.SystemColors.Control
        Me.txtSuryo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSuryo.Enabled = False
        Me.txtSuryo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSuryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSuryo.Location = New System.Drawing.Point(560, 30)
        Me.txtSuryo.MaxLength = 0
        Me.txtSuryo.Name = "txtSuryo"
        Me.txtSuryo.ReadOnly = True
        Me.txtSuryo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSuryo.Size = New System.Drawing.Size(40, 19)
        Me.txtSuryo.TabIndex = 421
        Me.txtSuryo.Text = "1,234,567"
        Me.txtSuryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(490, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(70, 20)
        Me.Label8.TabIndex = 422
        Me.Label8.Text = "受入数量"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(10, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(332, 12)
        Me.Label7.TabIndex = 420
        Me.Label7.Text = "※装備品、傷等、その他の項目での改行は[CTRL]+[Enter]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(10, 223)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(561, 12)
        Me.Label30.TabIndex = 418
        Me.Label30.Text = "※印は 入力位置にカーソルを置いて　　[CTRL]＋[F5](またはホイールクリック)で参照入力できます。"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(430, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 20)
        Me.Label6.TabIndex = 417
        Me.Label6.Text = "※"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(30, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 20)
        Me.Label5.TabIndex = 416
        Me.Label5.Text = "※"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.LightGray
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(170, 30)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(70, 19)
        Me.Label61.TabIndex = 415
        Me.Label61.Text = "受入区分"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbBoughtKbn
        '
        Me.CmbBoughtKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbBoughtKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbBoughtKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbBoughtKbn.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbBoughtKbn.Items.AddRange(New Object() {"H", "S"})
        Me.CmbBoughtKbn.Location = New System.Drawing.Point(240, 30)
        Me.CmbBoughtKbn.Name = "CmbBoughtKbn"
        Me.CmbBoughtKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbBoughtKbn.Size = New System.Drawing.Size(80, 20)
        Me.CmbBoughtKbn.TabIndex = 414
        Me.CmbBoughtKbn.Text = "買取"
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label60.Location = New System.Drawing.Point(400, 5)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(80, 20)
        Me.Label60.TabIndex = 413
        Me.Label60.Text = "仕入車両CD"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShireSharyoKey
        '
        Me.txtShireSharyoKey.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShireSharyoKey.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShireSharyoKey.Location = New System.Drawing.Point(480, 5)
        Me.txtShireSharyoKey.Name = "txtShireSharyoKey"
        Me.txtShireSharyoKey.ReadOnly = True
        Me.txtShireSharyoKey.Size = New System.Drawing.Size(87, 19)
        Me.txtShireSharyoKey.TabIndex = 412
        Me.txtShireSharyoKey.TabStop = False
        Me.txtShireSharyoKey.Text = "12345"
        Me.txtShireSharyoKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(10, 160)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(70, 20)
        Me.Label57.TabIndex = 411
        Me.Label57.Text = "傷等"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(10, 190)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 20)
        Me.Label31.TabIndex = 408
        Me.Label31.Text = "その他"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Red
        Me.Label58.Location = New System.Drawing.Point(20, 130)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(20, 20)
        Me.Label58.TabIndex = 409
        Me.Label58.Text = "※"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(30, 130)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(50, 20)
        Me.Label56.TabIndex = 407
        Me.Label56.Text = " 装備品"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(10, 50)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(70, 20)
        Me.Label51.TabIndex = 404
        Me.Label51.Text = " 車名"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(410, 50)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(70, 20)
        Me.Label39.TabIndex = 400
        Me.Label39.Text = "車種"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(10, 90)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(70, 20)
        Me.Label40.TabIndex = 402
        Me.Label40.Text = "グレード"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(280, 90)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(70, 20)
        Me.Label43.TabIndex = 401
        Me.Label43.Text = "塗色"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCarShashuBoughtName2
        '
        Me.txtCarShashuBoughtName2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.txtCarShashuBoughtName2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShashuBoughtName2.Location = New System.Drawing.Point(480, 50)
        Me.txtCarShashuBoughtName2.MaxLength = 0
        Me.txtCarShashuBoughtName2.Name = "txtCarShashuBoughtName2"
        Me.txtCarShashuBoughtName2.Size = New System.Drawing.Size(280, 19)
        Me.txtCarShashuBoughtName2.TabIndex = 397
        Me.txtCarShashuBoughtName2.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'BtnF7
        '
        Me.BtnF7.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnF7.Location = New System.Drawing.Point(290, 2)
        Me.BtnF7.Name = "BtnF7"
        Me.BtnF7.Size = New System.Drawing.Size(100, 19)
        Me.BtnF7.TabIndex = 396
        Me.BtnF7.TabStop = False
        Me.BtnF7.Text = "F7:車販下取参照"
        Me.BtnF7.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(320, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(70, 20)
        Me.Label10.TabIndex = 405
        Me.Label10.Text = "受入代価"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Label1.Text = "受入車両"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(460, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(30, 20)
        Me.Label11.TabIndex = 404
        Me.Label11.Text = "円"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnF6
        '
        Me.BtnF6.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF6.ForeColor = System.Drawing.Color.Green
        Me.BtnF6.Location = New System.Drawing.Point(180, 2)
        Me.BtnF6.Name = "BtnF6"
        Me.BtnF6.Size = New System.Drawing.Size(100, 19)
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
        Me.BtnF5.Size = New System.Drawing.Size(100, 19)
        Me.BtnF5.TabIndex = 391
        Me.BtnF5.TabStop = False
        Me.BtnF5.Text = "F5:顧客車参照"
        Me.BtnF5.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_20, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 339
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TSM_20
        '
        Me.TSM_20.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_21RinkuunMnt, Me.TSM_22HensokukiMnt, Me.TSM_23SobihinMnt, Me.TSM_24HaikiryoUnitMnt, Me.TSM_25CarNameMnt, Me.TSM_26CustomerMnt, Me.mSetEtcCustomerCarMente, Me.mSetEtcShireCarMente, Me.mSetEtcKbtUkeKbn, Me.mSetEtcKbtKakunin, Me.mSetEtcKbtDasKbn})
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
        'mSetEtcKbtUkeKbn
        '
        Me.mSetEtcKbtUkeKbn.Name = "mSetEtcKbtUkeKbn"
        Me.mSetEtcKbtUkeKbn.Size = New System.Drawing.Size(169, 22)
        Me.mSetEtcKbtUkeKbn.Text = "受入区分(&T)"
        '
        'mSetEtcKbtKakunin
        '
        Me.mSetEtcKbtKakunin.Name = "mSetEtcKbtKakunin"
        Me.mSetEtcKbtKakunin.Size = New System.Drawing.Size(169, 22)
        Me.mSetEtcKbtKakunin.Text = "確認方法(&U)"
        '
        'mSetEtcKbtDasKbn
        '
        Me.mSetEtcKbtDasKbn.Name = "mSetEtcKbtDasKbn"
        Me.mSetEtcKbtDasKbn.Size = New System.Drawing.Size(169, 22)
        Me.mSetEtcKbtDasKbn.Text = "払出区分(&V)"
        '
        'BtnF9PostNoHaraide
        '
        Me.BtnF9PostNoHaraide.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF9PostNoHaraide.ForeColor = System.Drawing.Color.Maroon
        Me.BtnF9PostNoHaraide.Location = New System.Drawing.Point(70, 90)
        Me.BtnF9PostNoHaraide.Name = "BtnF9PostNoHaraide"
        Me.BtnF9PostNoHaraide.Size = New System.Drawing.Size(100, 19)
        Me.BtnF9PostNoHaraide.TabIndex = 365
        Me.BtnF9PostNoHaraide.TabStop = False
        Me.BtnF9PostNoHaraide.Text = "F9:〒辞書参照"
        Me.BtnF9PostNoHaraide.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(5, 335)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(780, 265)
        Me.TabControl1.TabIndex = 343
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel02UkeAite)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(772, 240)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "受入相手"
        '
        'Panel02UkeAite
        '
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtCustomerCd)
        Me.Panel02UkeAite.Controls.Add(Me.Label53)
        Me.Panel02UkeAite.Controls.Add(Me.Label37)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtKindOfWork)
        Me.Panel02UkeAite.Controls.Add(Me.CmbBoughtKbnCustomer)
        Me.Panel02UkeAite.Controls.Add(Me.Label34)
        Me.Panel02UkeAite.Controls.Add(Me.txtKakuninMethod2)
        Me.Panel02UkeAite.Controls.Add(Me.Label14)
        Me.Panel02UkeAite.Controls.Add(Me.Label3)
        Me.Panel02UkeAite.Controls.Add(Me.CmbKakuninMethod1)
        Me.Panel02UkeAite.Controls.Add(Me.BtnF8uke)
        Me.Panel02UkeAite.Controls.Add(Me.BtnF9PostNoUke)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtCityName)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtTel_InSideNo)
        Me.Panel02UkeAite.Controls.Add(Me.Label2)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtTel_CellNo)
        Me.Panel02UkeAite.Controls.Add(Me.Label25)
        Me.Panel02UkeAite.Controls.Add(Me.Label22)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtAge)
        Me.Panel02UkeAite.Controls.Add(Me.Label21)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtCustomerStaffName)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtCityCd)
        Me.Panel02UkeAite.Controls.Add(Me.Label12)
        Me.Panel02UkeAite.Controls.Add(Me.Label15)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtCustomerGroupName)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtTel_FaxNo)
        Me.Panel02UkeAite.Controls.Add(Me.Label18)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtTelNo)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtRoomNo)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtBuillName)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtBanchi)
        Me.Panel02UkeAite.Controls.Add(Me.Label19)
        Me.Panel02UkeAite.Controls.Add(Me.Label20)
        Me.Panel02UkeAite.Controls.Add(Me.Label23)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtChoikiName)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtPrefName)
        Me.Panel02UkeAite.Controls.Add(Me.Label26)
        Me.Panel02UkeAite.Controls.Add(Me.Label27)
        Me.Panel02UkeAite.Controls.Add(Me.Label28)
        Me.Panel02UkeAite.Controls.Add(Me.Label29)
        Me.Panel02UkeAite.Controls.Add(Me.Label33)
        Me.Panel02UkeAite.Controls.Add(Me.Label42)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtPostNo)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtCustomerKana)
        Me.Panel02UkeAite.Controls.Add(Me.Label1x)
        Me.Panel02UkeAite.Controls.Add(Me.txtBoughtCutomerName)
        Me.Panel02UkeAite.Location = New System.Drawing.Point(0, 0)
        Me.Panel02UkeAite.Name = "Panel02UkeAite"
        Me.Panel02UkeAite.Size = New System.Drawing.Size(770, 250)
        Me.Panel02UkeAite.TabIndex = 0
        Me.Panel02UkeAite.TabStop = True
        '
        'txtBoughtCustomerCd
        '
        Me.txtBoughtCustomerCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtCustomerCd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBoughtCustomerCd.Location = New System.Drawing.Point(170, 5)
        Me.txtBoughtCustomerCd.Name = "txtBoughtCustomerCd"
        Me.txtBoughtCustomerCd.ReadOnly = True
        Me.txtBoughtCustomerCd.Size = New System.Drawing.Size(90, 20)
        Me.txtBoughtCustomerCd.TabIndex = 424
        Me.txtBoughtCustomerCd.TabStop = False
        Me.txtBoughtCustomerCd.Text = "12345"
        Me.txtBoughtCustomerCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.Location = New System.Drawing.Point(110, 5)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(60, 20)
        Me.Label53.TabIndex = 425
        Me.Label53.Text = "顧客CD"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(5, 85)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(195, 20)
        Me.Label37.TabIndex = 423
        Me.Label37.Text = "職業"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtKindOfWork
        '
        Me.txtBoughtKindOfWork.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtKindOfWork.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtKindOfWork.Location = New System.Drawing.Point(200, 85)
        Me.txtBoughtKindOfWork.Name = "txtBoughtKindOfWork"
        Me.txtBoughtKindOfWork.Size = New System.Drawing.Size(300, 20)
        Me.txtBoughtKindOfWork.TabIndex = 422
        Me.txtBoughtKindOfWork.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'CmbBoughtKbnCustomer
        '
        Me.CmbBoughtKbnCustomer.FormattingEnabled = True
        Me.CmbBoughtKbnCustomer.Location = New System.Drawing.Point(370, 5)
        Me.CmbBoughtKbnCustomer.Name = "CmbBoughtKbnCustomer"
        Me.CmbBoughtKbnCustomer.Size = New System.Drawing.Size(130, 20)
        Me.CmbBoughtKbnCustomer.TabIndex = 0
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(300, 5)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 20)
        Me.Label34.TabIndex = 420
        Me.Label34.Text = "顧客区分"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKakuninMethod2
        '
        Me.txtKakuninMethod2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKakuninMethod2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKakuninMethod2.Location = New System.Drawing.Point(370, 215)
        Me.txtKakuninMethod2.Name = "txtKakuninMethod2"
        Me.txtKakuninMethod2.Size = New System.Drawing.Size(250, 20)
        Me.txtKakuninMethod2.TabIndex = 418
        Me.txtKakuninMethod2.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(290, 215)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 20)
        Me.Label14.TabIndex = 419
        Me.Label14.Text = "確認方法予備"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(60, 19)
        Me.Label3.TabIndex = 417
        Me.Label3.Text = "確認方法"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbKakuninMethod1
        '
        Me.CmbKakuninMethod1.BackColor = System.Drawing.SystemColors.Window
        Me.CmbKakuninMethod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbKakuninMethod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbKakuninMethod1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbKakuninMethod1.Items.AddRange(New Object() {"H", "S"})
        Me.CmbKakuninMethod1.Location = New System.Drawing.Point(65, 215)
        Me.CmbKakuninMethod1.Name = "CmbKakuninMethod1"
        Me.CmbKakuninMethod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbKakuninMethod1.Size = New System.Drawing.Size(220, 20)
        Me.CmbKakuninMethod1.TabIndex = 416
        Me.CmbKakuninMethod1.Text = "買取"
        '
        'BtnF8uke
        '
        Me.BtnF8uke.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF8uke.ForeColor = System.Drawing.Color.Blue
        Me.BtnF8uke.Location = New System.Drawing.Point(5, 5)
        Me.BtnF8uke.Name = "BtnF8uke"
        Me.BtnF8uke.Size = New System.Drawing.Size(100, 19)
        Me.BtnF8uke.TabIndex = 366
        Me.BtnF8uke.TabStop = False
        Me.BtnF8uke.Text = "F8:顧客MF参照"
        Me.BtnF8uke.UseVisualStyleBackColor = False
        '
        'BtnF9PostNoUke
        '
        Me.BtnF9PostNoUke.BackColor = System.Drawing.SystemColors.Control
        Me.BtnF9PostNoUke.ForeColor = System.Drawing.Color.Maroon
        Me.BtnF9PostNoUke.Location = New System.Drawing.Point(70, 110)
        Me.BtnF9PostNoUke.Name = "BtnF9PostNoUke"
        Me.BtnF9PostNoUke.Size = New System.Drawing.Size(100, 19)
        Me.BtnF9PostNoUke.TabIndex = 367
        Me.BtnF9PostNoUke.TabStop = False
        Me.BtnF9PostNoUke.Text = "F9:〒辞書参照"
        Me.BtnF9PostNoUke.UseVisualStyleBackColor = False
        '
        'txtBoughtCityName
        '
        Me.txtBoughtCityName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtCityName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtCityName.Location = New System.Drawing.Point(370, 130)
        Me.txtBoughtCityName.Name = "txtBoughtCityName"
        Me.txtBoughtCityName.ReadOnly = True
        Me.txtBoughtCityName.Size = New System.Drawing.Size(390, 20)
        Me.txtBoughtCityName.TabIndex = 293
        Me.txtBoughtCityName.TabStop = False
        Me.txtBoughtCityName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtBoughtTel_InSideNo
        '
        Me.txtBoughtTel_InSideNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtTel_InSideNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBoughtTel_InSideNo.Location = New System.Drawing.Point(220, 190)
        Me.txtBoughtTel_InSideNo.Name = "txtBoughtTel_InSideNo"
        Me.txtBoughtTel_InSideNo.Size = New System.Drawing.Size(110, 20)
        Me.txtBoughtTel_InSideNo.TabIndex = 290
        Me.txtBoughtTel_InSideNo.Text = "123456789012"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(330, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.TabIndex = 292
        Me.Label2.Text = "FAX"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtTel_CellNo
        '
        Me.txtBoughtTel_CellNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtTel_CellNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBoughtTel_CellNo.Location = New System.Drawing.Point(560, 190)
        Me.txtBoughtTel_CellNo.Name = "txtBoughtTel_CellNo"
        Me.txtBoughtTel_CellNo.Size = New System.Drawing.Size(110, 20)
        Me.txtBoughtTel_CellNo.TabIndex = 289
        Me.txtBoughtTel_CellNo.Text = "123456789012345"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(480, 190)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.TabIndex = 291
        Me.Label25.Text = "携帯電話番号"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(500, 65)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 20)
        Me.Label22.TabIndex = 288
        Me.Label22.Text = "相手名が個人の場合の年齢"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtAge
        '
        Me.txtBoughtAge.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtAge.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtAge.Location = New System.Drawing.Point(660, 65)
        Me.txtBoughtAge.Name = "txtBoughtAge"
        Me.txtBoughtAge.Size = New System.Drawing.Size(50, 20)
        Me.txtBoughtAge.TabIndex = 287
        Me.txtBoughtAge.Text = "99"
        Me.txtBoughtAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(195, 20)
        Me.Label21.TabIndex = 286
        Me.Label21.Text = "相手名が団体等の場合の担当者名"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtCustomerStaffName
        '
        Me.txtBoughtCustomerStaffName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtCustomerStaffName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtCustomerStaffName.Location = New System.Drawing.Point(200, 65)
        Me.txtBoughtCustomerStaffName.Name = "txtBoughtCustomerStaffName"
        Me.txtBoughtCustomerStaffName.Size = New System.Drawing.Size(300, 20)
        Me.txtBoughtCustomerStaffName.TabIndex = 285
        Me.txtBoughtCustomerStaffName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtBoughtCityCd
        '
        Me.txtBoughtCityCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtCityCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBoughtCityCd.Location = New System.Drawing.Point(90, 150)
        Me.txtBoughtCityCd.Name = "txtBoughtCityCd"
        Me.txtBoughtCityCd.ReadOnly = True
        Me.txtBoughtCityCd.Size = New System.Drawing.Size(80, 20)
        Me.txtBoughtCityCd.TabIndex = 283
        Me.txtBoughtCityCd.TabStop = False
        Me.txtBoughtCityCd.Text = "12345"
        Me.txtBoughtCityCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 20)
        Me.Label12.TabIndex = 284
        Me.Label12.Text = "CITY CD"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(195, 20)
        Me.Label15.TabIndex = 282
        Me.Label15.Text = "相手名が団体等の場合の所属名"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtCustomerGroupName
        '
        Me.txtBoughtCustomerGroupName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtCustomerGroupName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtCustomerGroupName.Location = New System.Drawing.Point(200, 45)
        Me.txtBoughtCustomerGroupName.Name = "txtBoughtCustomerGroupName"
        Me.txtBoughtCustomerGroupName.Size = New System.Drawing.Size(450, 20)
        Me.txtBoughtCustomerGroupName.TabIndex = 281
        Me.txtBoughtCustomerGroupName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtBoughtTel_FaxNo
        '
        Me.txtBoughtTel_FaxNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtTel_FaxNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBoughtTel_FaxNo.Location = New System.Drawing.Point(370, 190)
        Me.txtBoughtTel_FaxNo.Name = "txtBoughtTel_FaxNo"
        Me.txtBoughtTel_FaxNo.Size = New System.Drawing.Size(110, 20)
        Me.txtBoughtTel_FaxNo.TabIndex = 269
        Me.txtBoughtTel_FaxNo.Text = "123456789012"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(175, 190)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 20)
        Me.Label18.TabIndex = 280
        Me.Label18.Text = "(内線)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtTelNo
        '
        Me.txtBoughtTelNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtTelNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBoughtTelNo.Location = New System.Drawing.Point(65, 190)
        Me.txtBoughtTelNo.Name = "txtBoughtTelNo"
        Me.txtBoughtTelNo.Size = New System.Drawing.Size(110, 20)
        Me.txtBoughtTelNo.TabIndex = 268
        Me.txtBoughtTelNo.Text = "123456789012345"
        '
        'txtBoughtRoomNo
        '
        Me.txtBoughtRoomNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtRoomNo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtRoomNo.Location = New System.Drawing.Point(520, 170)
        Me.txtBoughtRoomNo.Name = "txtBoughtRoomNo"
        Me.txtBoughtRoomNo.Size = New System.Drawing.Size(240, 20)
        Me.txtBoughtRoomNo.TabIndex = 267
        Me.txtBoughtRoomNo.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtBoughtBuillName
        '
        Me.txtBoughtBuillName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtBuillName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtBuillName.Location = New System.Drawing.Point(220, 170)
        Me.txtBoughtBuillName.Name = "txtBoughtBuillName"
        Me.txtBoughtBuillName.Size = New System.Drawing.Size(250, 20)
        Me.txtBoughtBuillName.TabIndex = 266
        Me.txtBoughtBuillName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtBoughtBanchi
        '
        Me.txtBoughtBanchi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtBanchi.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtBanchi.Location = New System.Drawing.Point(520, 150)
        Me.txtBoughtBanchi.Name = "txtBoughtBanchi"
        Me.txtBoughtBanchi.Size = New System.Drawing.Size(240, 20)
        Me.txtBoughtBanchi.TabIndex = 265
        Me.txtBoughtBanchi.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(470, 170)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 20)
        Me.Label19.TabIndex = 279
        Me.Label19.Text = "部屋No"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(470, 150)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 20)
        Me.Label20.TabIndex = 278
        Me.Label20.Text = "番地等"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(170, 150)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 20)
        Me.Label23.TabIndex = 277
        Me.Label23.Text = "町域名"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtChoikiName
        '
        Me.txtBoughtChoikiName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtChoikiName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtChoikiName.Location = New System.Drawing.Point(220, 150)
        Me.txtBoughtChoikiName.Name = "txtBoughtChoikiName"
        Me.txtBoughtChoikiName.Size = New System.Drawing.Size(250, 20)
        Me.txtBoughtChoikiName.TabIndex = 264
        Me.txtBoughtChoikiName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtBoughtPrefName
        '
        Me.txtBoughtPrefName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtPrefName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtPrefName.Location = New System.Drawing.Point(290, 130)
        Me.txtBoughtPrefName.Name = "txtBoughtPrefName"
        Me.txtBoughtPrefName.ReadOnly = True
        Me.txtBoughtPrefName.Size = New System.Drawing.Size(80, 20)
        Me.txtBoughtPrefName.TabIndex = 263
        Me.txtBoughtPrefName.TabStop = False
        Me.txtBoughtPrefName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(170, 170)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 20)
        Me.Label26.TabIndex = 276
        Me.Label26.Text = "ビル名"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(170, 130)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 275
        Me.Label27.Text = "都道府県郡市区町村"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(70, 130)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 20)
        Me.Label28.TabIndex = 274
        Me.Label28.Text = "〒"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 190)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 20)
        Me.Label29.TabIndex = 273
        Me.Label29.Text = "電話番号"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 110)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(60, 20)
        Me.Label33.TabIndex = 272
        Me.Label33.Text = "所在地"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.Location = New System.Drawing.Point(510, 25)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(50, 20)
        Me.Label42.TabIndex = 271
        Me.Label42.Text = "フリガナ"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtPostNo
        '
        Me.txtBoughtPostNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtPostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBoughtPostNo.Location = New System.Drawing.Point(90, 130)
        Me.txtBoughtPostNo.Name = "txtBoughtPostNo"
        Me.txtBoughtPostNo.Size = New System.Drawing.Size(80, 20)
        Me.txtBoughtPostNo.TabIndex = 262
        Me.txtBoughtPostNo.Text = "1234567"
        Me.txtBoughtPostNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBoughtCustomerKana
        '
        Me.txtBoughtCustomerKana.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtCustomerKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtBoughtCustomerKana.Location = New System.Drawing.Point(560, 25)
        Me.txtBoughtCustomerKana.Name = "txtBoughtCustomerKana"
        Me.txtBoughtCustomerKana.Size = New System.Drawing.Size(200, 20)
        Me.txtBoughtCustomerKana.TabIndex = 261
        Me.txtBoughtCustomerKana.Text = "ｱｲｳｴｵｶｷｸｹｺｱｲｳｴｵｶｷｸｹｺ"
        '
        'Label1x
        '
        Me.Label1x.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1x.Location = New System.Drawing.Point(5, 25)
        Me.Label1x.Name = "Label1x"
        Me.Label1x.Size = New System.Drawing.Size(55, 20)
        Me.Label1x.TabIndex = 270
        Me.Label1x.Text = "相手名"
        Me.Label1x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBoughtCutomerName
        '
        Me.txtBoughtCutomerName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBoughtCutomerName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBoughtCutomerName.Location = New System.Drawing.Point(60, 25)
        Me.txtBoughtCutomerName.Name = "txtBoughtCutomerName"
        Me.txtBoughtCutomerName.Size = New System.Drawing.Size(450, 20)
        Me.txtBoughtCutomerName.TabIndex = 260
        Me.txtBoughtCutomerName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Panel03HaraidashiAite)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(772, 240)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "払出相手"
        '
        'Panel03HaraidashiAite
        '
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledPrice)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledDate)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledCustomerCd)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label54)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label52)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label50)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtOrderNo)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label47)
        Me.Panel03HaraidashiAite.Controls.Add(Me.CmbSaledKbn)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label48)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label49)
        Me.Panel03HaraidashiAite.Controls.Add(Me.BtnF9PostNoHaraide)
        Me.Panel03HaraidashiAite.Controls.Add(Me.CmbSaledKbnCustomer)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label44)
        Me.Panel03HaraidashiAite.Controls.Add(Me.BtnF8Haraide)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledCityName)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledTel_InSideNo)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label62)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledTel_CellNo)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label63)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label65)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledCustomerStaffName)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledCityCd)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label66)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label67)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledCustomerGroupName)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledTel_FaxNo)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label68)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledTelNo)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledRoomNo)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledBuillName)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledBanchi)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label69)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label70)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label71)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledChoikiName)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledPrefName)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label72)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label73)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label74)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label75)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label76)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label77)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledPostNo)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledCustomerKana)
        Me.Panel03HaraidashiAite.Controls.Add(Me.Label78)
        Me.Panel03HaraidashiAite.Controls.Add(Me.txtSaledCutomerName)
        Me.Panel03HaraidashiAite.Location = New System.Drawing.Point(0, 0)
        Me.Panel03HaraidashiAite.Name = "Panel03HaraidashiAite"
        Me.Panel03HaraidashiAite.Size = New System.Drawing.Size(770, 225)
        Me.Panel03HaraidashiAite.TabIndex = 0
        Me.Panel03HaraidashiAite.TabStop = True
        '
        'txtSaledPrice
        '
        Me.txtSaledPrice.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledPrice.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSaledPrice.Location = New System.Drawing.Point(370, 200)
        Me.txtSaledPrice.Name = "txtSaledPrice"
        Me.txtSaledPrice.Size = New System.Drawing.Size(70, 20)
        Me.txtSaledPrice.TabIndex = 436
        Me.txtSaledPrice.Text = "123456789012"
        Me.txtSaledPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSaledDate
        '
        Me.txtSaledDate.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSaledDate.Location = New System.Drawing.Point(65, 200)
        Me.txtSaledDate.Name = "txtSaledDate"
        Me.txtSaledDate.Size = New System.Drawing.Size(80, 20)
        Me.txtSaledDate.TabIndex = 435
        Me.txtSaledDate.Text = "GEE/MM/DD"
        Me.txtSaledDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSaledCustomerCd
        '
        Me.txtSaledCustomerCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledCustomerCd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSaledCustomerCd.Location = New System.Drawing.Point(170, 5)
        Me.txtSaledCustomerCd.Name = "txtSaledCustomerCd"
        Me.txtSaledCustomerCd.ReadOnly = True
        Me.txtSaledCustomerCd.Size = New System.Drawing.Size(90, 20)
        Me.txtSaledCustomerCd.TabIndex = 433
        Me.txtSaledCustomerCd.TabStop = False
        Me.txtSaledCustomerCd.Text = "12345"
        Me.txtSaledCustomerCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(110, 5)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(60, 20)
        Me.Label54.TabIndex = 434
        Me.Label54.Text = "顧客CD"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(5, 200)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(60, 20)
        Me.Label52.TabIndex = 432
        Me.Label52.Text = "払出日付"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label50.Location = New System.Drawing.Point(480, 200)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 20)
        Me.Label50.TabIndex = 430
        Me.Label50.Text = "車販CD"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtOrderNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOrderNo.Location = New System.Drawing.Point(560, 200)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.Size = New System.Drawing.Size(80, 20)
        Me.txtOrderNo.TabIndex = 429
        Me.txtOrderNo.TabStop = False
        Me.txtOrderNo.Text = "12345"
        Me.txtOrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(160, 200)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(60, 19)
        Me.Label47.TabIndex = 428
        Me.Label47.Text = "払出区分"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSaledKbn
        '
        Me.CmbSaledKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbSaledKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbSaledKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbSaledKbn.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbSaledKbn.Items.AddRange(New Object() {"H", "S"})
        Me.CmbSaledKbn.Location = New System.Drawing.Point(220, 200)
        Me.CmbSaledKbn.Name = "CmbSaledKbn"
        Me.CmbSaledKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbSaledKbn.Size = New System.Drawing.Size(80, 20)
        Me.CmbSaledKbn.TabIndex = 427
        Me.CmbSaledKbn.Text = "買取"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(300, 200)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(70, 20)
        Me.Label48.TabIndex = 426
        Me.Label48.Text = "払出代価"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(440, 200)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(30, 20)
        Me.Label49.TabIndex = 425
        Me.Label49.Text = "円"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbSaledKbnCustomer
        '
        Me.CmbSaledKbnCustomer.FormattingEnabled = True
        Me.CmbSaledKbnCustomer.Location = New System.Drawing.Point(370, 5)
        Me.CmbSaledKbnCustomer.Name = "CmbSaledKbnCustomer"
        Me.CmbSaledKbnCustomer.Size = New System.Drawing.Size(130, 20)
        Me.CmbSaledKbnCustomer.TabIndex = 423
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(300, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 20)
        Me.Label44.TabIndex = 422
        Me.Label44.Text = "顧客区分"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaledCityName
        '
        Me.txtSaledCityName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledCityName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledCityName.Location = New System.Drawing.Point(370, 110)
        Me.txtSaledCityName.Name = "txtSaledCityName"
        Me.txtSaledCityName.ReadOnly = True
        Me.txtSaledCityName.Size = New System.Drawing.Size(390, 20)
        Me.txtSaledCityName.TabIndex = 293
        Me.txtSaledCityName.TabStop = False
        Me.txtSaledCityName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtSaledTel_InSideNo
        '
        Me.txtSaledTel_InSideNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledTel_InSideNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSaledTel_InSideNo.Location = New System.Drawing.Point(220, 170)
        Me.txtSaledTel_InSideNo.Name = "txtSaledTel_InSideNo"
        Me.txtSaledTel_InSideNo.Size = New System.Drawing.Size(110, 20)
        Me.txtSaledTel_InSideNo.TabIndex = 290
        Me.txtSaledTel_InSideNo.Text = "123456789012"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.Location = New System.Drawing.Point(330, 170)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(40, 20)
        Me.Label62.TabIndex = 292
        Me.Label62.Text = "FAX"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaledTel_CellNo
        '
        Me.txtSaledTel_CellNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledTel_CellNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSaledTel_CellNo.Location = New System.Drawing.Point(560, 170)
        Me.txtSaledTel_CellNo.Name = "txtSaledTel_CellNo"
        Me.txtSaledTel_CellNo.Size = New System.Drawing.Size(110, 20)
        Me.txtSaledTel_CellNo.TabIndex = 289
        Me.txtSaledTel_CellNo.Text = "123456789012345"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.Location = New System.Drawing.Point(480, 170)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(80, 20)
        Me.Label63.TabIndex = 291
        Me.Label63.Text = "携帯電話番号"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label65.Location = New System.Drawing.Point(5, 65)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(195, 20)
        Me.Label65.TabIndex = 286
        Me.Label65.Text = "顧客名が団体等の場合の担当者名"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaledCustomerStaffName
        '
        Me.txtSaledCustomerStaffName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledCustomerStaffName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledCustomerStaffName.Location = New System.Drawing.Point(200, 65)
        Me.txtSaledCustomerStaffName.Name = "txtSaledCustomerStaffName"
        Me.txtSaledCustomerStaffName.Size = New System.Drawing.Size(300, 20)
        Me.txtSaledCustomerStaffName.TabIndex = 285
        Me.txtSaledCustomerStaffName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtSaledCityCd
        '
        Me.txtSaledCityCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledCityCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSaledCityCd.Location = New System.Drawing.Point(90, 130)
        Me.txtSaledCityCd.Name = "txtSaledCityCd"
        Me.txtSaledCityCd.ReadOnly = True
        Me.txtSaledCityCd.Size = New System.Drawing.Size(80, 20)
        Me.txtSaledCityCd.TabIndex = 283
        Me.txtSaledCityCd.TabStop = False
        Me.txtSaledCityCd.Text = "12345"
        Me.txtSaledCityCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label66.Location = New System.Drawing.Point(5, 130)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(60, 20)
        Me.Label66.TabIndex = 284
        Me.Label66.Text = "CITY CD"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label67.Location = New System.Drawing.Point(5, 45)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(195, 20)
        Me.Label67.TabIndex = 282
        Me.Label67.Text = "顧客名が団体等の場合の所属名"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaledCustomerGroupName
        '
        Me.txtSaledCustomerGroupName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledCustomerGroupName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledCustomerGroupName.Location = New System.Drawing.Point(200, 45)
        Me.txtSaledCustomerGroupName.Name = "txtSaledCustomerGroupName"
        Me.txtSaledCustomerGroupName.Size = New System.Drawing.Size(450, 20)
        Me.txtSaledCustomerGroupName.TabIndex = 281
        Me.txtSaledCustomerGroupName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtSaledTel_FaxNo
        '
        Me.txtSaledTel_FaxNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledTel_FaxNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSaledTel_FaxNo.Location = New System.Drawing.Point(370, 170)
        Me.txtSaledTel_FaxNo.Name = "txtSaledTel_FaxNo"
        Me.txtSaledTel_FaxNo.Size = New System.Drawing.Size(110, 20)
        Me.txtSaledTel_FaxNo.TabIndex = 269
        Me.txtSaledTel_FaxNo.Text = "123456789012"
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label68.Location = New System.Drawing.Point(175, 170)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(45, 20)
        Me.Label68.TabIndex = 280
        Me.Label68.Text = "(内線)"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaledTelNo
        '
        Me.txtSaledTelNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledTelNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSaledTelNo.Location = New System.Drawing.Point(65, 170)
        Me.txtSaledTelNo.Name = "txtSaledTelNo"
        Me.txtSaledTelNo.Size = New System.Drawing.Size(110, 20)
        Me.txtSaledTelNo.TabIndex = 268
        Me.txtSaledTelNo.Text = "123456789012345"
        '
        'txtSaledRoomNo
        '
        Me.txtSaledRoomNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledRoomNo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledRoomNo.Location = New System.Drawing.Point(520, 150)
        Me.txtSaledRoomNo.Name = "txtSaledRoomNo"
        Me.txtSaledRoomNo.Size = New System.Drawing.Size(240, 20)
        Me.txtSaledRoomNo.TabIndex = 267
        Me.txtSaledRoomNo.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtSaledBuillName
        '
        Me.txtSaledBuillName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledBuillName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledBuillName.Location = New System.Drawing.Point(221, 150)
        Me.txtSaledBuillName.Name = "txtSaledBuillName"
        Me.txtSaledBuillName.Size = New System.Drawing.Size(250, 20)
        Me.txtSaledBuillName.TabIndex = 266
        Me.txtSaledBuillName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtSaledBanchi
        '
        Me.txtSaledBanchi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledBanchi.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledBanchi.Location = New System.Drawing.Point(520, 130)
        Me.txtSaledBanchi.Name = "txtSaledBanchi"
        Me.txtSaledBanchi.Size = New System.Drawing.Size(240, 20)
        Me.txtSaledBanchi.TabIndex = 265
        Me.txtSaledBanchi.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label69.Location = New System.Drawing.Point(470, 150)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(50, 20)
        Me.Label69.TabIndex = 279
        Me.Label69.Text = "部屋No"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.Location = New System.Drawing.Point(470, 130)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(50, 20)
        Me.Label70.TabIndex = 278
        Me.Label70.Text = "番地等"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label71.Location = New System.Drawing.Point(171, 130)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(50, 20)
        Me.Label71.TabIndex = 277
        Me.Label71.Text = "町域名"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaledChoikiName
        '
        Me.txtSaledChoikiName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledChoikiName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledChoikiName.Location = New System.Drawing.Point(221, 130)
        Me.txtSaledChoikiName.Name = "txtSaledChoikiName"
        Me.txtSaledChoikiName.Size = New System.Drawing.Size(250, 20)
        Me.txtSaledChoikiName.TabIndex = 264
        Me.txtSaledChoikiName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtSaledPrefName
        '
        Me.txtSaledPrefName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledPrefName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledPrefName.Location = New System.Drawing.Point(290, 110)
        Me.txtSaledPrefName.Name = "txtSaledPrefName"
        Me.txtSaledPrefName.ReadOnly = True
        Me.txtSaledPrefName.Size = New System.Drawing.Size(80, 20)
        Me.txtSaledPrefName.TabIndex = 263
        Me.txtSaledPrefName.TabStop = False
        Me.txtSaledPrefName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label72.Location = New System.Drawing.Point(171, 150)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(50, 20)
        Me.Label72.TabIndex = 276
        Me.Label72.Text = "ビル名"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label73.Location = New System.Drawing.Point(170, 110)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 20)
        Me.Label73.TabIndex = 275
        Me.Label73.Text = "都道府県郡市区町村"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label74.Location = New System.Drawing.Point(70, 110)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(20, 20)
        Me.Label74.TabIndex = 274
        Me.Label74.Text = "〒"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label75.Location = New System.Drawing.Point(5, 170)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(60, 20)
        Me.Label75.TabIndex = 273
        Me.Label75.Text = "電話番号"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label76.Location = New System.Drawing.Point(5, 90)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(60, 20)
        Me.Label76.TabIndex = 272
        Me.Label76.Text = "所在地"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label77.Location = New System.Drawing.Point(510, 25)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(50, 20)
        Me.Label77.TabIndex = 271
        Me.Label77.Text = "フリガナ"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaledPostNo
        '
        Me.txtSaledPostNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledPostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSaledPostNo.Location = New System.Drawing.Point(90, 110)
        Me.txtSaledPostNo.Name = "txtSaledPostNo"
        Me.txtSaledPostNo.Size = New System.Drawing.Size(80, 20)
        Me.txtSaledPostNo.TabIndex = 262
        Me.txtSaledPostNo.Text = "1234567"
        Me.txtSaledPostNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSaledCustomerKana
        '
        Me.txtSaledCustomerKana.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledCustomerKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSaledCustomerKana.Location = New System.Drawing.Point(560, 25)
        Me.txtSaledCustomerKana.Name = "txtSaledCustomerKana"
        Me.txtSaledCustomerKana.Size = New System.Drawing.Size(190, 20)
        Me.txtSaledCustomerKana.TabIndex = 261
        Me.txtSaledCustomerKana.Text = "ｱｲｳｴｵｶｷｸｹｺｱｲｳｴｵｶｷｸｹｺ"
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.Location = New System.Drawing.Point(5, 25)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(55, 20)
        Me.Label78.TabIndex = 270
        Me.Label78.Text = "相手名"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaledCutomerName
        '
        Me.txtSaledCutomerName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSaledCutomerName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSaledCutomerName.Location = New System.Drawing.Point(60, 25)
        Me.txtSaledCutomerName.Name = "txtSaledCutomerName"
        Me.txtSaledCutomerName.Size = New System.Drawing.Size(450, 20)
        Me.txtSaledCutomerName.TabIndex = 260
        Me.txtSaledCutomerName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'ChkFlg1
        '
        Me.ChkFlg1.AutoSize = True
        Me.ChkFlg1.Checked = True
        Me.ChkFlg1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFlg1.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ChkFlg1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkFlg1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkFlg1.ForeColor = System.Drawing.Color.Navy
        Me.ChkFlg1.Location = New System.Drawing.Point(220, 30)
        Me.ChkFlg1.Name = "ChkFlg1"
        Me.ChkFlg1.Size = New System.Drawing.Size(113, 18)
        Me.ChkFlg1.TabIndex = 344
        Me.ChkFlg1.Text = "台帳出力対象"
        Me.ChkFlg1.UseVisualStyleBackColor = True
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オンラインヘルプHToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'オンラインヘルプHToolStripMenuItem
        '
        Me.オンラインヘルプHToolStripMenuItem.Name = "オンラインヘルプHToolStripMenuItem"
        Me.オンラインヘルプHToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.オンラインヘルプHToolStripMenuItem.Text = "オンラインヘルプ(&H)"
        '
        'frm_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 641)
        Me.Controls.Add(Me.ChkFlg1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtIdKey)
        Me.Controls.Add(Me.Panel01UkeCar)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm_Entry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel01UkeCar.ResumeLayout(False)
        Me.Panel01UkeCar.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel02UkeAite.ResumeLayout(False)
        Me.Panel02UkeAite.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel03HaraidashiAite.ResumeLayout(False)
        Me.Panel03HaraidashiAite.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
