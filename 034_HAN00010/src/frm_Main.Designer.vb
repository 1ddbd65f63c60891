Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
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
        Me.txtCutomerName = New System.Windows.Forms.TextBox
        Me.Label1x = New System.Windows.Forms.Label
        Me.txtCustomerKana = New System.Windows.Forms.TextBox
        Me.txtPostNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCreateInfo = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPrefName = New System.Windows.Forms.TextBox
        Me.txtChoikiName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtBanchi = New System.Windows.Forms.TextBox
        Me.txtBuillName = New System.Windows.Forms.TextBox
        Me.txtRoomNo = New System.Windows.Forms.TextBox
        Me.txtCustomerCd = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTelNo = New System.Windows.Forms.TextBox
        Me.txtNotesSecret = New System.Windows.Forms.TextBox
        Me.txtCustomerTel_FaxNo = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtCustomerGroupName = New System.Windows.Forms.TextBox
        Me.txtDeleteFlg = New System.Windows.Forms.TextBox
        Me.txtCityCd = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCustomerStaffName = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtDateEstimate = New System.Windows.Forms.TextBox
        Me.txtTel_InSideNo = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTel_CellNo = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblSeikyuKbn = New System.Windows.Forms.Label
        Me.lblBillingNameALL = New System.Windows.Forms.Label
        Me.lblBillingCd = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.CmbStaff = New System.Windows.Forms.ComboBox
        Me.lblBlanch = New System.Windows.Forms.Label
        Me.CmbBlanch = New System.Windows.Forms.ComboBox
        Me.txtCityName = New System.Windows.Forms.TextBox
        Me.lblSeikyuSakiMfCd = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintEstimate2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintBill2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintBill2B = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintNohinsho = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintEstimate1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintBill1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintBill1B = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintNohinsho1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintEstimate3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintBill3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintBill3B = New System.Windows.Forms.ToolStripMenuItem
        Me.mPrintNohinsho3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetPrintYohaku = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetPrintShameiTeisaiEstimateHakushi = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetPrintShameiTeisaiEstimateSenyoyoushi = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetPrintShameiTeisaiBillHakushi = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetPrintShameiTeisaiBillSenyoyoushi = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetPrintShameiTeisaiNohinHakushi = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetPrintShameiTeisaiNohinSenyou = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtc = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtcCustomerMente = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetUnit = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetHanKanGrp1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetHanKanGrp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetCustomerCar = New System.Windows.Forms.ToolStripMenuItem
        Me.mHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.hRecycle = New System.Windows.Forms.ToolStripMenuItem
        Me.hVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.hSyriVanSight = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_SyriVanTop = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_Supply = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_CaPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_HanKan = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_Question = New System.Windows.Forms.ToolStripMenuItem
        Me.hHelpOffLineHAN = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_OnlineHelpCP8DBHAN = New System.Windows.Forms.ToolStripMenuItem
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblInfoCar = New System.Windows.Forms.Label
        Me.CmdSetCarF6 = New System.Windows.Forms.Button
        Me.CmdGetCustomerMf = New System.Windows.Forms.Button
        Me.lblTotalGijutsuLabel = New System.Windows.Forms.Label
        Me.CmdSetMeisaiF7 = New System.Windows.Forms.Button
        Me.lblTotalBuhinLabel = New System.Windows.Forms.Label
        Me.lblTotalSonotaLabel = New System.Windows.Forms.Label
        Me.lblTotalZeiHokenLabel = New System.Windows.Forms.Label
        Me.lblTotalZeiHokenGenkaLabel = New System.Windows.Forms.Label
        Me.lblTotalSonotaGenkaLabel = New System.Windows.Forms.Label
        Me.lblTotalBuhinGenkaLabel = New System.Windows.Forms.Label
        Me.lblTotalGijutsuGenkaLabel = New System.Windows.Forms.Label
        Me.lblTotalZeiHokenGenka = New System.Windows.Forms.Label
        Me.lblTotalZeiHoken = New System.Windows.Forms.Label
        Me.lblTotalGijutsu = New System.Windows.Forms.Label
        Me.lblTotalGijutsuGenka = New System.Windows.Forms.Label
        Me.lblTotalBuhin = New System.Windows.Forms.Label
        Me.lblTotalBuhinGenka = New System.Windows.Forms.Label
        Me.lblTotalSonota = New System.Windows.Forms.Label
        Me.lblTotalSonotaGenka = New System.Windows.Forms.Label
        Me.lblTotalHikazeiTaishoGaku = New System.Windows.Forms.Label
        Me.lblTotalTaxGaku = New System.Windows.Forms.Label
        Me.lblTotalKazeiTaishoGaku = New System.Windows.Forms.Label
        Me.lblTotalGokeiGaku = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lblTotalHikazeiTaishoGakuLabel = New System.Windows.Forms.Label
        Me.lblTotalTaxGakuLabel = New System.Windows.Forms.Label
        Me.lblTotalKazeiTaishoGakuLabel = New System.Windows.Forms.Label
        Me.lblTotalNebiki = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lblTotalHikazeiTaishoGakuGenka = New System.Windows.Forms.Label
        Me.lblTotalKazeiTaishoGakuGenka = New System.Windows.Forms.Label
        Me.lblTotalHikazeiTaishoGakuGenkaLabel = New System.Windows.Forms.Label
        Me.lblTotalKazeiTaishoGakuGenkaLabel = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDatePrintEstimate = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtDateSaled = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtDateOrder = New System.Windows.Forms.TextBox
        Me.lblDateNyukinKanryo = New System.Windows.Forms.Label
        Me.txtDateNyukinKanryo = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtDateNyukinYotei = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtDatePrintSeikyusho = New System.Windows.Forms.TextBox
        Me.lblTotalNyukinGaku = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.CmdSetNyukinF8 = New System.Windows.Forms.Button
        Me.CmdSetNebikiF8 = New System.Windows.Forms.Button
        Me.CmbNyukinKbn = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.lblTaxInfo = New System.Windows.Forms.Label
        Me.CmbReportType = New System.Windows.Forms.ComboBox
        Me.lblReportType = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.CmbMeisaiTankaShosu = New System.Windows.Forms.ComboBox
        Me.CmbHanbaiKbn = New System.Windows.Forms.ComboBox
        Me.lblHanbaiKbn = New System.Windows.Forms.Label
        Me.txtKbnCustomer = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtDateNyukinKanryoOLD = New System.Windows.Forms.TextBox
        Me.txtDateSaledOLD = New System.Windows.Forms.TextBox
        Me.txtDateOrderOLD = New System.Windows.Forms.TextBox
        Me.CmdBtnCtrlF5PostNo = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMeisaiHeaderString = New System.Windows.Forms.Label
        Me.txtMeisaiHeaderString = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtDatePrintNohinsho = New System.Windows.Forms.TextBox
        Me.lblDemoInfo = New System.Windows.Forms.Label
        Me.txtBillKubunV = New System.Windows.Forms.TextBox
        Me.txtBillKubun = New System.Windows.Forms.TextBox
        Me.txtBillKubun2YobiNum1 = New System.Windows.Forms.TextBox
        Me.txtDatePrintSeikyushoOLD = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtDateNoki = New System.Windows.Forms.TextBox
        Me.lblBillKubunV2 = New System.Windows.Forms.Label
        Me.txtBillingrKana = New System.Windows.Forms.TextBox
        Me.txtBillingName = New System.Windows.Forms.TextBox
        Me.txtBillingPostNo = New System.Windows.Forms.TextBox
        Me.txtBillingCityCd = New System.Windows.Forms.TextBox
        Me.txtBillingStaffName = New System.Windows.Forms.TextBox
        Me.txtBillingGroupName = New System.Windows.Forms.TextBox
        Me.txtBillingRoomNo = New System.Windows.Forms.TextBox
        Me.txtBillingBanchi = New System.Windows.Forms.TextBox
        Me.txtBillingBuillName = New System.Windows.Forms.TextBox
        Me.txtBillingChoikiName = New System.Windows.Forms.TextBox
        Me.txtBillingCityName = New System.Windows.Forms.TextBox
        Me.txtBillingPrefName = New System.Windows.Forms.TextBox
        Me.txtTel_FaxNo = New System.Windows.Forms.TextBox
        Me.txtBillingTel_InSideNo = New System.Windows.Forms.TextBox
        Me.txtBillingTel_CellNo = New System.Windows.Forms.TextBox
        Me.txtBillingTelNo = New System.Windows.Forms.TextBox
        Me.txtBillingKbnCustomerYobiNum2 = New System.Windows.Forms.TextBox
        Me.txtNyukinCnt = New System.Windows.Forms.TextBox
        Me.CmbUriageKbnNum3 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtBillShimeDay = New System.Windows.Forms.TextBox
        Me.lblBillShimeDay = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.CmbKbnCustomer = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Location = New System.Drawing.Point(2, 543)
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
        'txtCutomerName
        '
        Me.txtCutomerName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCutomerName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCutomerName.Location = New System.Drawing.Point(70, 130)
        Me.txtCutomerName.Name = "txtCutomerName"
        Me.txtCutomerName.Size = New System.Drawing.Size(450, 20)
        Me.txtCutomerName.TabIndex = 1
        Me.txtCutomerName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label1x
        '
        Me.Label1x.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1x.Location = New System.Drawing.Point(10, 130)
        Me.Label1x.Name = "Label1x"
        Me.Label1x.Size = New System.Drawing.Size(60, 20)
        Me.Label1x.TabIndex = 48
        Me.Label1x.Text = "顧客名"
        Me.Label1x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerKana
        '
        Me.txtCustomerKana.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtCustomerKana.Location = New System.Drawing.Point(580, 130)
        Me.txtCustomerKana.Name = "txtCustomerKana"
        Me.txtCustomerKana.Size = New System.Drawing.Size(200, 20)
        Me.txtCustomerKana.TabIndex = 2
        Me.txtCustomerKana.Text = "ｱｲｳｴｵｶｷｸｹｺｱｲｳｴｵｶｷｸｹｺ"
        '
        'txtPostNo
        '
        Me.txtPostNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPostNo.Location = New System.Drawing.Point(100, 190)
        Me.txtPostNo.Name = "txtPostNo"
        Me.txtPostNo.Size = New System.Drawing.Size(80, 20)
        Me.txtPostNo.TabIndex = 3
        Me.txtPostNo.Text = "1234567"
        Me.txtPostNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(520, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 12)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "フリガナ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "所在地"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(110, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 12)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "顧客CD"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCreateInfo
        '
        Me.txtCreateInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCreateInfo.Location = New System.Drawing.Point(10, 500)
        Me.txtCreateInfo.Name = "txtCreateInfo"
        Me.txtCreateInfo.ReadOnly = True
        Me.txtCreateInfo.Size = New System.Drawing.Size(780, 19)
        Me.txtCreateInfo.TabIndex = 56
        Me.txtCreateInfo.TabStop = False
        Me.txtCreateInfo.WordWrap = False
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNotes.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNotes.Location = New System.Drawing.Point(70, 410)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(715, 35)
        Me.txtNotes.TabIndex = 16
        Me.txtNotes.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "電話番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(80, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 20)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "〒"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(180, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "都道府県郡市区町村"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(180, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 20)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "ビル名"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrefName
        '
        Me.txtPrefName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPrefName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPrefName.Location = New System.Drawing.Point(300, 190)
        Me.txtPrefName.Name = "txtPrefName"
        Me.txtPrefName.ReadOnly = True
        Me.txtPrefName.Size = New System.Drawing.Size(80, 20)
        Me.txtPrefName.TabIndex = 4
        Me.txtPrefName.TabStop = False
        Me.txtPrefName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtChoikiName
        '
        Me.txtChoikiName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtChoikiName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtChoikiName.Location = New System.Drawing.Point(230, 210)
        Me.txtChoikiName.Name = "txtChoikiName"
        Me.txtChoikiName.Size = New System.Drawing.Size(250, 20)
        Me.txtChoikiName.TabIndex = 5
        Me.txtChoikiName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(180, 210)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 20)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "町域名"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(480, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 20)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "番地等"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(480, 230)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 20)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "部屋No"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBanchi
        '
        Me.txtBanchi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBanchi.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBanchi.Location = New System.Drawing.Point(530, 210)
        Me.txtBanchi.Name = "txtBanchi"
        Me.txtBanchi.Size = New System.Drawing.Size(250, 20)
        Me.txtBanchi.TabIndex = 6
        Me.txtBanchi.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtBuillName
        '
        Me.txtBuillName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBuillName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBuillName.Location = New System.Drawing.Point(230, 230)
        Me.txtBuillName.Name = "txtBuillName"
        Me.txtBuillName.Size = New System.Drawing.Size(250, 20)
        Me.txtBuillName.TabIndex = 7
        Me.txtBuillName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtRoomNo
        '
        Me.txtRoomNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRoomNo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtRoomNo.Location = New System.Drawing.Point(530, 230)
        Me.txtRoomNo.Name = "txtRoomNo"
        Me.txtRoomNo.Size = New System.Drawing.Size(250, 20)
        Me.txtRoomNo.TabIndex = 8
        Me.txtRoomNo.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtCustomerCd
        '
        Me.txtCustomerCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCustomerCd.Location = New System.Drawing.Point(155, 110)
        Me.txtCustomerCd.Name = "txtCustomerCd"
        Me.txtCustomerCd.ReadOnly = True
        Me.txtCustomerCd.Size = New System.Drawing.Size(90, 20)
        Me.txtCustomerCd.TabIndex = 0
        Me.txtCustomerCd.TabStop = False
        Me.txtCustomerCd.Text = "12345"
        Me.txtCustomerCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 445)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 35)
        Me.Label12.TabIndex = 74
        Me.Label12.Text = "社外秘備考"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 410)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 35)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "備考"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTelNo
        '
        Me.txtTelNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTelNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTelNo.Location = New System.Drawing.Point(70, 250)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTelNo.TabIndex = 9
        Me.txtTelNo.Text = "123456789012345"
        '
        'txtNotesSecret
        '
        Me.txtNotesSecret.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNotesSecret.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNotesSecret.Location = New System.Drawing.Point(70, 445)
        Me.txtNotesSecret.Multiline = True
        Me.txtNotesSecret.Name = "txtNotesSecret"
        Me.txtNotesSecret.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotesSecret.Size = New System.Drawing.Size(715, 35)
        Me.txtNotesSecret.TabIndex = 12
        Me.txtNotesSecret.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八" & _
            "句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtCustomerTel_FaxNo
        '
        Me.txtCustomerTel_FaxNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerTel_FaxNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCustomerTel_FaxNo.Location = New System.Drawing.Point(370, 250)
        Me.txtCustomerTel_FaxNo.Name = "txtCustomerTel_FaxNo"
        Me.txtCustomerTel_FaxNo.Size = New System.Drawing.Size(110, 20)
        Me.txtCustomerTel_FaxNo.TabIndex = 11
        Me.txtCustomerTel_FaxNo.Text = "123456789012"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(180, 250)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.TabIndex = 85
        Me.Label17.Text = "(内線)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 150)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(200, 20)
        Me.Label16.TabIndex = 87
        Me.Label16.Text = "顧客名が団体等の場合の所属名"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerGroupName
        '
        Me.txtCustomerGroupName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerGroupName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCustomerGroupName.Location = New System.Drawing.Point(210, 150)
        Me.txtCustomerGroupName.Name = "txtCustomerGroupName"
        Me.txtCustomerGroupName.Size = New System.Drawing.Size(450, 20)
        Me.txtCustomerGroupName.TabIndex = 86
        Me.txtCustomerGroupName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtDeleteFlg
        '
        Me.txtDeleteFlg.Location = New System.Drawing.Point(743, 480)
        Me.txtDeleteFlg.Name = "txtDeleteFlg"
        Me.txtDeleteFlg.Size = New System.Drawing.Size(47, 19)
        Me.txtDeleteFlg.TabIndex = 214
        Me.txtDeleteFlg.Visible = False
        '
        'txtCityCd
        '
        Me.txtCityCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCityCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCityCd.Location = New System.Drawing.Point(100, 230)
        Me.txtCityCd.Name = "txtCityCd"
        Me.txtCityCd.ReadOnly = True
        Me.txtCityCd.Size = New System.Drawing.Size(80, 20)
        Me.txtCityCd.TabIndex = 215
        Me.txtCityCd.TabStop = False
        Me.txtCityCd.Text = "12345"
        Me.txtCityCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 230)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 216
        Me.Label1.Text = "CITY CD"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 170)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 20)
        Me.Label21.TabIndex = 218
        Me.Label21.Text = "顧客名が団体等の場合の担当者名"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerStaffName
        '
        Me.txtCustomerStaffName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerStaffName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCustomerStaffName.Location = New System.Drawing.Point(210, 170)
        Me.txtCustomerStaffName.Name = "txtCustomerStaffName"
        Me.txtCustomerStaffName.Size = New System.Drawing.Size(300, 20)
        Me.txtCustomerStaffName.TabIndex = 217
        Me.txtCustomerStaffName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 20)
        Me.Label22.TabIndex = 220
        Me.Label22.Text = "見積日"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateEstimate
        '
        Me.txtDateEstimate.AcceptsReturn = True
        Me.txtDateEstimate.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEstimate.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEstimate.Location = New System.Drawing.Point(10, 70)
        Me.txtDateEstimate.Name = "txtDateEstimate"
        Me.txtDateEstimate.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEstimate.TabIndex = 219
        Me.txtDateEstimate.Text = "yyyy/mm/dd"
        Me.txtDateEstimate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTel_InSideNo
        '
        Me.txtTel_InSideNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_InSideNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_InSideNo.Location = New System.Drawing.Point(220, 250)
        Me.txtTel_InSideNo.Name = "txtTel_InSideNo"
        Me.txtTel_InSideNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTel_InSideNo.TabIndex = 224
        Me.txtTel_InSideNo.Text = "123456789012"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(330, 250)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 226
        Me.Label24.Text = "FAX"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTel_CellNo
        '
        Me.txtTel_CellNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_CellNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_CellNo.Location = New System.Drawing.Point(560, 250)
        Me.txtTel_CellNo.Name = "txtTel_CellNo"
        Me.txtTel_CellNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTel_CellNo.TabIndex = 223
        Me.txtTel_CellNo.Text = "123456789012345"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(480, 250)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.TabIndex = 225
        Me.Label25.Text = "携帯電話番号"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSeikyuKbn
        '
        Me.lblSeikyuKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuKbn.Location = New System.Drawing.Point(10, 390)
        Me.lblSeikyuKbn.Name = "lblSeikyuKbn"
        Me.lblSeikyuKbn.Size = New System.Drawing.Size(60, 20)
        Me.lblSeikyuKbn.TabIndex = 250
        Me.lblSeikyuKbn.Text = "請求区分"
        Me.lblSeikyuKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBillingNameALL
        '
        Me.lblBillingNameALL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBillingNameALL.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillingNameALL.Location = New System.Drawing.Point(375, 390)
        Me.lblBillingNameALL.Name = "lblBillingNameALL"
        Me.lblBillingNameALL.Size = New System.Drawing.Size(330, 20)
        Me.lblBillingNameALL.TabIndex = 252
        Me.lblBillingNameALL.Text = "一般区分"
        Me.lblBillingNameALL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBillingCd
        '
        Me.lblBillingCd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBillingCd.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillingCd.Location = New System.Drawing.Point(305, 390)
        Me.lblBillingCd.Name = "lblBillingCd"
        Me.lblBillingCd.Size = New System.Drawing.Size(70, 20)
        Me.lblBillingCd.TabIndex = 251
        Me.lblBillingCd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(5, 485)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(132, 12)
        Me.Label14.TabIndex = 253
        Me.Label14.Text = "※改行は[CTRL]+[Enter]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(370, 480)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 20)
        Me.Label20.TabIndex = 258
        Me.Label20.Text = "担当者"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbStaff
        '
        Me.CmbStaff.FormattingEnabled = True
        Me.CmbStaff.Location = New System.Drawing.Point(420, 480)
        Me.CmbStaff.Name = "CmbStaff"
        Me.CmbStaff.Size = New System.Drawing.Size(120, 20)
        Me.CmbStaff.TabIndex = 257
        '
        'lblBlanch
        '
        Me.lblBlanch.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBlanch.Location = New System.Drawing.Point(150, 480)
        Me.lblBlanch.Name = "lblBlanch"
        Me.lblBlanch.Size = New System.Drawing.Size(70, 20)
        Me.lblBlanch.TabIndex = 256
        Me.lblBlanch.Text = "担当支社店"
        Me.lblBlanch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbBlanch
        '
        Me.CmbBlanch.FormattingEnabled = True
        Me.CmbBlanch.Location = New System.Drawing.Point(220, 480)
        Me.CmbBlanch.Name = "CmbBlanch"
        Me.CmbBlanch.Size = New System.Drawing.Size(150, 20)
        Me.CmbBlanch.TabIndex = 255
        '
        'txtCityName
        '
        Me.txtCityName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCityName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCityName.Location = New System.Drawing.Point(380, 190)
        Me.txtCityName.Name = "txtCityName"
        Me.txtCityName.ReadOnly = True
        Me.txtCityName.Size = New System.Drawing.Size(400, 20)
        Me.txtCityName.TabIndex = 259
        Me.txtCityName.TabStop = False
        Me.txtCityName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'lblSeikyuSakiMfCd
        '
        Me.lblSeikyuSakiMfCd.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuSakiMfCd.Location = New System.Drawing.Point(245, 390)
        Me.lblSeikyuSakiMfCd.Name = "lblSeikyuSakiMfCd"
        Me.lblSeikyuSakiMfCd.Size = New System.Drawing.Size(60, 20)
        Me.lblSeikyuSakiMfCd.TabIndex = 261
        Me.lblSeikyuSakiMfCd.Text = "請求先CD"
        Me.lblSeikyuSakiMfCd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mPrint, Me.mSetPrint, Me.mSetEtc, Me.mHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 262
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mPrint
        '
        Me.mPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mPrintEstimate2, Me.mPrintBill2, Me.mPrintBill2B, Me.mPrintNohinsho, Me.mPrintEstimate1, Me.mPrintBill1, Me.mPrintBill1B, Me.mPrintNohinsho1, Me.mPrintEstimate3, Me.mPrintBill3, Me.mPrintBill3B, Me.mPrintNohinsho3})
        Me.mPrint.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mPrint.Name = "mPrint"
        Me.mPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mPrint.Size = New System.Drawing.Size(56, 20)
        Me.mPrint.Text = "印刷(&P)"
        '
        'mPrintEstimate2
        '
        Me.mPrintEstimate2.Name = "mPrintEstimate2"
        Me.mPrintEstimate2.Size = New System.Drawing.Size(205, 22)
        Me.mPrintEstimate2.Text = "見積書_整備(&A)"
        '
        'mPrintBill2
        '
        Me.mPrintBill2.Name = "mPrintBill2"
        Me.mPrintBill2.Size = New System.Drawing.Size(205, 22)
        Me.mPrintBill2.Text = "請求書_整備1枚(&B)"
        '
        'mPrintBill2B
        '
        Me.mPrintBill2B.Name = "mPrintBill2B"
        Me.mPrintBill2B.Size = New System.Drawing.Size(205, 22)
        Me.mPrintBill2B.Text = "請求書_整備2枚(&C)"
        Me.mPrintBill2B.ToolTipText = "連続して２枚出力します。"
        '
        'mPrintNohinsho
        '
        Me.mPrintNohinsho.Name = "mPrintNohinsho"
        Me.mPrintNohinsho.Size = New System.Drawing.Size(205, 22)
        Me.mPrintNohinsho.Text = "納品書_整備(&D)"
        '
        'mPrintEstimate1
        '
        Me.mPrintEstimate1.Name = "mPrintEstimate1"
        Me.mPrintEstimate1.Size = New System.Drawing.Size(205, 22)
        Me.mPrintEstimate1.Text = "見積書_一般(&E)"
        '
        'mPrintBill1
        '
        Me.mPrintBill1.Name = "mPrintBill1"
        Me.mPrintBill1.Size = New System.Drawing.Size(205, 22)
        Me.mPrintBill1.Text = "請求書_一般1部(&F)"
        '
        'mPrintBill1B
        '
        Me.mPrintBill1B.Name = "mPrintBill1B"
        Me.mPrintBill1B.Size = New System.Drawing.Size(205, 22)
        Me.mPrintBill1B.Text = "請求書_一般2部(&G)"
        '
        'mPrintNohinsho1
        '
        Me.mPrintNohinsho1.Name = "mPrintNohinsho1"
        Me.mPrintNohinsho1.Size = New System.Drawing.Size(205, 22)
        Me.mPrintNohinsho1.Text = "納品書_一般(&H)"
        '
        'mPrintEstimate3
        '
        Me.mPrintEstimate3.Name = "mPrintEstimate3"
        Me.mPrintEstimate3.Size = New System.Drawing.Size(205, 22)
        Me.mPrintEstimate3.Text = "見積書_一般:車両付(&I)"
        '
        'mPrintBill3
        '
        Me.mPrintBill3.Name = "mPrintBill3"
        Me.mPrintBill3.Size = New System.Drawing.Size(205, 22)
        Me.mPrintBill3.Text = "請求書_一般1部:車両付(&J)"
        '
        'mPrintBill3B
        '
        Me.mPrintBill3B.Name = "mPrintBill3B"
        Me.mPrintBill3B.Size = New System.Drawing.Size(205, 22)
        Me.mPrintBill3B.Text = "請求書_一般2部:車両付(&K)"
        '
        'mPrintNohinsho3
        '
        Me.mPrintNohinsho3.Name = "mPrintNohinsho3"
        Me.mPrintNohinsho3.Size = New System.Drawing.Size(205, 22)
        Me.mPrintNohinsho3.Text = "納品書_一般:車両付(&L)"
        '
        'mSetPrint
        '
        Me.mSetPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mSetPrintYohaku, Me.mSetPrintShameiTeisaiEstimateHakushi, Me.mSetPrintShameiTeisaiEstimateSenyoyoushi, Me.mSetPrintShameiTeisaiBillHakushi, Me.mSetPrintShameiTeisaiBillSenyoyoushi, Me.mSetPrintShameiTeisaiNohinHakushi, Me.mSetPrintShameiTeisaiNohinSenyou})
        Me.mSetPrint.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mSetPrint.Name = "mSetPrint"
        Me.mSetPrint.ShortcutKeyDisplayString = ""
        Me.mSetPrint.Size = New System.Drawing.Size(81, 20)
        Me.mSetPrint.Text = "印刷設定(&D)"
        '
        'mSetPrintYohaku
        '
        Me.mSetPrintYohaku.Name = "mSetPrintYohaku"
        Me.mSetPrintYohaku.ShortcutKeyDisplayString = ""
        Me.mSetPrintYohaku.Size = New System.Drawing.Size(262, 22)
        Me.mSetPrintYohaku.Text = "余白等詳細設定(&A)"
        '
        'mSetPrintShameiTeisaiEstimateHakushi
        '
        Me.mSetPrintShameiTeisaiEstimateHakushi.Name = "mSetPrintShameiTeisaiEstimateHakushi"
        Me.mSetPrintShameiTeisaiEstimateHakushi.Size = New System.Drawing.Size(262, 22)
        Me.mSetPrintShameiTeisaiEstimateHakushi.Text = "社名出力体裁設定(整備用見積書)(&B)"
        '
        'mSetPrintShameiTeisaiEstimateSenyoyoushi
        '
        Me.mSetPrintShameiTeisaiEstimateSenyoyoushi.Name = "mSetPrintShameiTeisaiEstimateSenyoyoushi"
        Me.mSetPrintShameiTeisaiEstimateSenyoyoushi.Size = New System.Drawing.Size(262, 22)
        Me.mSetPrintShameiTeisaiEstimateSenyoyoushi.Text = "社名出力体裁設定(一般用見積書)(&C)"
        '
        'mSetPrintShameiTeisaiBillHakushi
        '
        Me.mSetPrintShameiTeisaiBillHakushi.Name = "mSetPrintShameiTeisaiBillHakushi"
        Me.mSetPrintShameiTeisaiBillHakushi.Size = New System.Drawing.Size(262, 22)
        Me.mSetPrintShameiTeisaiBillHakushi.Text = "社名出力体裁設定(整備用請求書)(&D)"
        '
        'mSetPrintShameiTeisaiBillSenyoyoushi
        '
        Me.mSetPrintShameiTeisaiBillSenyoyoushi.Name = "mSetPrintShameiTeisaiBillSenyoyoushi"
        Me.mSetPrintShameiTeisaiBillSenyoyoushi.Size = New System.Drawing.Size(262, 22)
        Me.mSetPrintShameiTeisaiBillSenyoyoushi.Text = "社名出力体裁設定(一般用請求書)(&E)"
        '
        'mSetPrintShameiTeisaiNohinHakushi
        '
        Me.mSetPrintShameiTeisaiNohinHakushi.Name = "mSetPrintShameiTeisaiNohinHakushi"
        Me.mSetPrintShameiTeisaiNohinHakushi.Size = New System.Drawing.Size(262, 22)
        Me.mSetPrintShameiTeisaiNohinHakushi.Text = "社名出力体裁設定(整備用納品書)(&F)"
        '
        'mSetPrintShameiTeisaiNohinSenyou
        '
        Me.mSetPrintShameiTeisaiNohinSenyou.Name = "mSetPrintShameiTeisaiNohinSenyou"
        Me.mSetPrintShameiTeisaiNohinSenyou.Size = New System.Drawing.Size(262, 22)
        Me.mSetPrintShameiTeisaiNohinSenyou.Text = "社名出力体裁設定(一般用納品書)(&G)"
        '
        'mSetEtc
        '
        Me.mSetEtc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mSetEtcCustomerMente, Me.mSetItem, Me.mSetUnit, Me.mSetHanKanGrp1, Me.mSetHanKanGrp2, Me.mSetCustomerCar})
        Me.mSetEtc.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mSetEtc.Name = "mSetEtc"
        Me.mSetEtc.ShortcutKeyDisplayString = "Ctrl+O"
        Me.mSetEtc.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mSetEtc.Size = New System.Drawing.Size(82, 20)
        Me.mSetEtc.Text = "各種設定(&M)"
        '
        'mSetEtcCustomerMente
        '
        Me.mSetEtcCustomerMente.Name = "mSetEtcCustomerMente"
        Me.mSetEtcCustomerMente.Size = New System.Drawing.Size(188, 22)
        Me.mSetEtcCustomerMente.Text = "顧客マスタ設定(&A)"
        '
        'mSetItem
        '
        Me.mSetItem.Name = "mSetItem"
        Me.mSetItem.Size = New System.Drawing.Size(188, 22)
        Me.mSetItem.Text = "販売品マスタ設定(&B)"
        '
        'mSetUnit
        '
        Me.mSetUnit.Name = "mSetUnit"
        Me.mSetUnit.Size = New System.Drawing.Size(188, 22)
        Me.mSetUnit.Text = "単位マスタ設定(&C)"
        '
        'mSetHanKanGrp1
        '
        Me.mSetHanKanGrp1.Name = "mSetHanKanGrp1"
        Me.mSetHanKanGrp1.Size = New System.Drawing.Size(188, 22)
        Me.mSetHanKanGrp1.Text = "販売管理分類1設定(&D)"
        '
        'mSetHanKanGrp2
        '
        Me.mSetHanKanGrp2.Name = "mSetHanKanGrp2"
        Me.mSetHanKanGrp2.Size = New System.Drawing.Size(188, 22)
        Me.mSetHanKanGrp2.Text = "販売管理分類2設定(&E)"
        '
        'mSetCustomerCar
        '
        Me.mSetCustomerCar.Name = "mSetCustomerCar"
        Me.mSetCustomerCar.Size = New System.Drawing.Size(188, 22)
        Me.mSetCustomerCar.Text = "顧客車両マスタ設定(&F)"
        '
        'mHelp
        '
        Me.mHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.hRecycle, Me.hVersion, Me.hSyriVanSight, Me.hHelpOffLineHAN, Me.mLinkWS_OnlineHelpCP8DBHAN})
        Me.mHelp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mHelp.Name = "mHelp"
        Me.mHelp.ShortcutKeyDisplayString = "Ctrl+H"
        Me.mHelp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mHelp.Size = New System.Drawing.Size(62, 20)
        Me.mHelp.Text = "ヘルプ(&H)"
        '
        'hRecycle
        '
        Me.hRecycle.Name = "hRecycle"
        Me.hRecycle.Size = New System.Drawing.Size(195, 22)
        Me.hRecycle.Text = "リサイクルシステムサイト(&A)"
        '
        'hVersion
        '
        Me.hVersion.Name = "hVersion"
        Me.hVersion.Size = New System.Drawing.Size(195, 22)
        Me.hVersion.Text = "バージョン情報(&B)"
        '
        'hSyriVanSight
        '
        Me.hSyriVanSight.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mLinkWS_SyriVanTop, Me.mLinkWS_Supply, Me.mLinkWS_CaPrint, Me.mLinkWS_HanKan, Me.mLinkWS_Question})
        Me.hSyriVanSight.Name = "hSyriVanSight"
        Me.hSyriVanSight.Size = New System.Drawing.Size(195, 22)
        Me.hSyriVanSight.Text = "ワイズソフトサイト(&C)"
        '
        'mLinkWS_SyriVanTop
        '
        Me.mLinkWS_SyriVanTop.Name = "mLinkWS_SyriVanTop"
        Me.mLinkWS_SyriVanTop.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_SyriVanTop.Text = "トップページ(&A)"
        '
        'mLinkWS_Supply
        '
        Me.mLinkWS_Supply.Name = "mLinkWS_Supply"
        Me.mLinkWS_Supply.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_Supply.Text = "専用用紙ページ(&B)"
        '
        'mLinkWS_CaPrint
        '
        Me.mLinkWS_CaPrint.Name = "mLinkWS_CaPrint"
        Me.mLinkWS_CaPrint.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_CaPrint.Text = "カープリントページ(&C)"
        '
        'mLinkWS_HanKan
        '
        Me.mLinkWS_HanKan.Name = "mLinkWS_HanKan"
        Me.mLinkWS_HanKan.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_HanKan.Text = "販売管理ページ(&D)"
        '
        'mLinkWS_Question
        '
        Me.mLinkWS_Question.Name = "mLinkWS_Question"
        Me.mLinkWS_Question.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_Question.Text = "お問合せ(&E)"
        '
        'hHelpOffLineHAN
        '
        Me.hHelpOffLineHAN.Name = "hHelpOffLineHAN"
        Me.hHelpOffLineHAN.Size = New System.Drawing.Size(195, 22)
        Me.hHelpOffLineHAN.Text = "オフラインヘルプ(&D)"
        '
        'mLinkWS_OnlineHelpCP8DBHAN
        '
        Me.mLinkWS_OnlineHelpCP8DBHAN.Name = "mLinkWS_OnlineHelpCP8DBHAN"
        Me.mLinkWS_OnlineHelpCP8DBHAN.Size = New System.Drawing.Size(195, 22)
        Me.mLinkWS_OnlineHelpCP8DBHAN.Text = "オンラインヘルプ(&E)"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtOrderNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOrderNo.Location = New System.Drawing.Point(100, 25)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.ReadOnly = True
        Me.txtOrderNo.Size = New System.Drawing.Size(90, 20)
        Me.txtOrderNo.TabIndex = 263
        Me.txtOrderNo.TabStop = False
        Me.txtOrderNo.Text = "12345"
        Me.txtOrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(10, 25)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(90, 20)
        Me.Label32.TabIndex = 264
        Me.Label32.Text = "販売データNo"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfoCar
        '
        Me.lblInfoCar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInfoCar.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfoCar.Location = New System.Drawing.Point(110, 275)
        Me.lblInfoCar.Name = "lblInfoCar"
        Me.lblInfoCar.Size = New System.Drawing.Size(670, 20)
        Me.lblInfoCar.TabIndex = 268
        Me.lblInfoCar.Text = "取引区分"
        Me.lblInfoCar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdSetCarF6
        '
        Me.CmdSetCarF6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSetCarF6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSetCarF6.Location = New System.Drawing.Point(10, 275)
        Me.CmdSetCarF6.Name = "CmdSetCarF6"
        Me.CmdSetCarF6.Size = New System.Drawing.Size(100, 20)
        Me.CmdSetCarF6.TabIndex = 269
        Me.CmdSetCarF6.TabStop = False
        Me.CmdSetCarF6.Text = "F6:対象車両設定"
        Me.CmdSetCarF6.UseVisualStyleBackColor = False
        '
        'CmdGetCustomerMf
        '
        Me.CmdGetCustomerMf.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGetCustomerMf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdGetCustomerMf.Location = New System.Drawing.Point(10, 110)
        Me.CmdGetCustomerMf.Name = "CmdGetCustomerMf"
        Me.CmdGetCustomerMf.Size = New System.Drawing.Size(100, 20)
        Me.CmdGetCustomerMf.TabIndex = 270
        Me.CmdGetCustomerMf.TabStop = False
        Me.CmdGetCustomerMf.Text = "F5:顧客選択"
        Me.CmdGetCustomerMf.UseVisualStyleBackColor = False
        '
        'lblTotalGijutsuLabel
        '
        Me.lblTotalGijutsuLabel.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalGijutsuLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalGijutsuLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGijutsuLabel.Location = New System.Drawing.Point(110, 300)
        Me.lblTotalGijutsuLabel.Name = "lblTotalGijutsuLabel"
        Me.lblTotalGijutsuLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalGijutsuLabel.TabIndex = 272
        Me.lblTotalGijutsuLabel.Text = "技術計"
        Me.lblTotalGijutsuLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdSetMeisaiF7
        '
        Me.CmdSetMeisaiF7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSetMeisaiF7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSetMeisaiF7.Location = New System.Drawing.Point(10, 300)
        Me.CmdSetMeisaiF7.Name = "CmdSetMeisaiF7"
        Me.CmdSetMeisaiF7.Size = New System.Drawing.Size(100, 20)
        Me.CmdSetMeisaiF7.TabIndex = 273
        Me.CmdSetMeisaiF7.TabStop = False
        Me.CmdSetMeisaiF7.Text = "F7:明細設定"
        Me.CmdSetMeisaiF7.UseVisualStyleBackColor = False
        '
        'lblTotalBuhinLabel
        '
        Me.lblTotalBuhinLabel.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalBuhinLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalBuhinLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalBuhinLabel.Location = New System.Drawing.Point(245, 300)
        Me.lblTotalBuhinLabel.Name = "lblTotalBuhinLabel"
        Me.lblTotalBuhinLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalBuhinLabel.TabIndex = 275
        Me.lblTotalBuhinLabel.Text = "部品計"
        Me.lblTotalBuhinLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalSonotaLabel
        '
        Me.lblTotalSonotaLabel.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalSonotaLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalSonotaLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalSonotaLabel.Location = New System.Drawing.Point(380, 300)
        Me.lblTotalSonotaLabel.Name = "lblTotalSonotaLabel"
        Me.lblTotalSonotaLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalSonotaLabel.TabIndex = 277
        Me.lblTotalSonotaLabel.Text = "その他計"
        Me.lblTotalSonotaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalZeiHokenLabel
        '
        Me.lblTotalZeiHokenLabel.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotalZeiHokenLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalZeiHokenLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalZeiHokenLabel.Location = New System.Drawing.Point(650, 300)
        Me.lblTotalZeiHokenLabel.Name = "lblTotalZeiHokenLabel"
        Me.lblTotalZeiHokenLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalZeiHokenLabel.TabIndex = 279
        Me.lblTotalZeiHokenLabel.Text = "税・保険計"
        Me.lblTotalZeiHokenLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalZeiHokenGenkaLabel
        '
        Me.lblTotalZeiHokenGenkaLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalZeiHokenGenkaLabel.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalZeiHokenGenkaLabel.Location = New System.Drawing.Point(650, 320)
        Me.lblTotalZeiHokenGenkaLabel.Name = "lblTotalZeiHokenGenkaLabel"
        Me.lblTotalZeiHokenGenkaLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalZeiHokenGenkaLabel.TabIndex = 287
        Me.lblTotalZeiHokenGenkaLabel.Text = "↑原価"
        Me.lblTotalZeiHokenGenkaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalSonotaGenkaLabel
        '
        Me.lblTotalSonotaGenkaLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalSonotaGenkaLabel.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalSonotaGenkaLabel.Location = New System.Drawing.Point(380, 320)
        Me.lblTotalSonotaGenkaLabel.Name = "lblTotalSonotaGenkaLabel"
        Me.lblTotalSonotaGenkaLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalSonotaGenkaLabel.TabIndex = 285
        Me.lblTotalSonotaGenkaLabel.Text = "↑原価"
        Me.lblTotalSonotaGenkaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalBuhinGenkaLabel
        '
        Me.lblTotalBuhinGenkaLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalBuhinGenkaLabel.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalBuhinGenkaLabel.Location = New System.Drawing.Point(245, 320)
        Me.lblTotalBuhinGenkaLabel.Name = "lblTotalBuhinGenkaLabel"
        Me.lblTotalBuhinGenkaLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalBuhinGenkaLabel.TabIndex = 283
        Me.lblTotalBuhinGenkaLabel.Text = "↑原価"
        Me.lblTotalBuhinGenkaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGijutsuGenkaLabel
        '
        Me.lblTotalGijutsuGenkaLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGijutsuGenkaLabel.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalGijutsuGenkaLabel.Location = New System.Drawing.Point(110, 320)
        Me.lblTotalGijutsuGenkaLabel.Name = "lblTotalGijutsuGenkaLabel"
        Me.lblTotalGijutsuGenkaLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalGijutsuGenkaLabel.TabIndex = 281
        Me.lblTotalGijutsuGenkaLabel.Text = "↑原価"
        Me.lblTotalGijutsuGenkaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalZeiHokenGenka
        '
        Me.lblTotalZeiHokenGenka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalZeiHokenGenka.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalZeiHokenGenka.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalZeiHokenGenka.Location = New System.Drawing.Point(715, 320)
        Me.lblTotalZeiHokenGenka.Name = "lblTotalZeiHokenGenka"
        Me.lblTotalZeiHokenGenka.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalZeiHokenGenka.TabIndex = 288
        Me.lblTotalZeiHokenGenka.Text = "1,212,345"
        Me.lblTotalZeiHokenGenka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalZeiHoken
        '
        Me.lblTotalZeiHoken.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotalZeiHoken.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalZeiHoken.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalZeiHoken.ForeColor = System.Drawing.Color.Black
        Me.lblTotalZeiHoken.Location = New System.Drawing.Point(715, 300)
        Me.lblTotalZeiHoken.Name = "lblTotalZeiHoken"
        Me.lblTotalZeiHoken.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalZeiHoken.TabIndex = 289
        Me.lblTotalZeiHoken.Text = "1,212,345"
        Me.lblTotalZeiHoken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGijutsu
        '
        Me.lblTotalGijutsu.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalGijutsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGijutsu.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGijutsu.ForeColor = System.Drawing.Color.Black
        Me.lblTotalGijutsu.Location = New System.Drawing.Point(175, 300)
        Me.lblTotalGijutsu.Name = "lblTotalGijutsu"
        Me.lblTotalGijutsu.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalGijutsu.TabIndex = 291
        Me.lblTotalGijutsu.Text = "11,212,345"
        Me.lblTotalGijutsu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGijutsuGenka
        '
        Me.lblTotalGijutsuGenka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGijutsuGenka.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGijutsuGenka.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalGijutsuGenka.Location = New System.Drawing.Point(175, 320)
        Me.lblTotalGijutsuGenka.Name = "lblTotalGijutsuGenka"
        Me.lblTotalGijutsuGenka.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalGijutsuGenka.TabIndex = 290
        Me.lblTotalGijutsuGenka.Text = "11,212,345"
        Me.lblTotalGijutsuGenka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalBuhin
        '
        Me.lblTotalBuhin.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalBuhin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalBuhin.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalBuhin.ForeColor = System.Drawing.Color.Black
        Me.lblTotalBuhin.Location = New System.Drawing.Point(310, 300)
        Me.lblTotalBuhin.Name = "lblTotalBuhin"
        Me.lblTotalBuhin.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalBuhin.TabIndex = 293
        Me.lblTotalBuhin.Text = "11,212,345"
        Me.lblTotalBuhin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalBuhinGenka
        '
        Me.lblTotalBuhinGenka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalBuhinGenka.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalBuhinGenka.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalBuhinGenka.Location = New System.Drawing.Point(310, 320)
        Me.lblTotalBuhinGenka.Name = "lblTotalBuhinGenka"
        Me.lblTotalBuhinGenka.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalBuhinGenka.TabIndex = 292
        Me.lblTotalBuhinGenka.Text = "11,212,345"
        Me.lblTotalBuhinGenka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalSonota
        '
        Me.lblTotalSonota.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalSonota.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalSonota.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalSonota.ForeColor = System.Drawing.Color.Black
        Me.lblTotalSonota.Location = New System.Drawing.Point(445, 300)
        Me.lblTotalSonota.Name = "lblTotalSonota"
        Me.lblTotalSonota.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalSonota.TabIndex = 295
        Me.lblTotalSonota.Text = "11,212,345"
        Me.lblTotalSonota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalSonotaGenka
        '
        Me.lblTotalSonotaGenka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalSonotaGenka.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalSonotaGenka.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalSonotaGenka.Location = New System.Drawing.Point(445, 320)
        Me.lblTotalSonotaGenka.Name = "lblTotalSonotaGenka"
        Me.lblTotalSonotaGenka.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalSonotaGenka.TabIndex = 294
        Me.lblTotalSonotaGenka.Text = "11,212,345"
        Me.lblTotalSonotaGenka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalHikazeiTaishoGaku
        '
        Me.lblTotalHikazeiTaishoGaku.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotalHikazeiTaishoGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalHikazeiTaishoGaku.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalHikazeiTaishoGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalHikazeiTaishoGaku.Location = New System.Drawing.Point(445, 340)
        Me.lblTotalHikazeiTaishoGaku.Name = "lblTotalHikazeiTaishoGaku"
        Me.lblTotalHikazeiTaishoGaku.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalHikazeiTaishoGaku.TabIndex = 303
        Me.lblTotalHikazeiTaishoGaku.Text = "1,212,345"
        Me.lblTotalHikazeiTaishoGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalTaxGaku
        '
        Me.lblTotalTaxGaku.BackColor = System.Drawing.Color.GhostWhite
        Me.lblTotalTaxGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalTaxGaku.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalTaxGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalTaxGaku.Location = New System.Drawing.Point(310, 340)
        Me.lblTotalTaxGaku.Name = "lblTotalTaxGaku"
        Me.lblTotalTaxGaku.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalTaxGaku.TabIndex = 302
        Me.lblTotalTaxGaku.Text = "1,212,345"
        Me.lblTotalTaxGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalKazeiTaishoGaku
        '
        Me.lblTotalKazeiTaishoGaku.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalKazeiTaishoGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalKazeiTaishoGaku.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalKazeiTaishoGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalKazeiTaishoGaku.Location = New System.Drawing.Point(175, 340)
        Me.lblTotalKazeiTaishoGaku.Name = "lblTotalKazeiTaishoGaku"
        Me.lblTotalKazeiTaishoGaku.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalKazeiTaishoGaku.TabIndex = 301
        Me.lblTotalKazeiTaishoGaku.Text = "11,212,345"
        Me.lblTotalKazeiTaishoGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGokeiGaku
        '
        Me.lblTotalGokeiGaku.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTotalGokeiGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGokeiGaku.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGokeiGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalGokeiGaku.Location = New System.Drawing.Point(660, 340)
        Me.lblTotalGokeiGaku.Name = "lblTotalGokeiGaku"
        Me.lblTotalGokeiGaku.Size = New System.Drawing.Size(125, 20)
        Me.lblTotalGokeiGaku.TabIndex = 300
        Me.lblTotalGokeiGaku.Text = "1,212,345"
        Me.lblTotalGokeiGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(540, 340)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 299
        Me.Label44.Text = "合計金額"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalHikazeiTaishoGakuLabel
        '
        Me.lblTotalHikazeiTaishoGakuLabel.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotalHikazeiTaishoGakuLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalHikazeiTaishoGakuLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalHikazeiTaishoGakuLabel.Location = New System.Drawing.Point(380, 340)
        Me.lblTotalHikazeiTaishoGakuLabel.Name = "lblTotalHikazeiTaishoGakuLabel"
        Me.lblTotalHikazeiTaishoGakuLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalHikazeiTaishoGakuLabel.TabIndex = 298
        Me.lblTotalHikazeiTaishoGakuLabel.Text = "非課税計"
        Me.lblTotalHikazeiTaishoGakuLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalTaxGakuLabel
        '
        Me.lblTotalTaxGakuLabel.BackColor = System.Drawing.Color.GhostWhite
        Me.lblTotalTaxGakuLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalTaxGakuLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalTaxGakuLabel.Location = New System.Drawing.Point(245, 340)
        Me.lblTotalTaxGakuLabel.Name = "lblTotalTaxGakuLabel"
        Me.lblTotalTaxGakuLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalTaxGakuLabel.TabIndex = 297
        Me.lblTotalTaxGakuLabel.Text = "消費税額"
        Me.lblTotalTaxGakuLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalKazeiTaishoGakuLabel
        '
        Me.lblTotalKazeiTaishoGakuLabel.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalKazeiTaishoGakuLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalKazeiTaishoGakuLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalKazeiTaishoGakuLabel.Location = New System.Drawing.Point(110, 340)
        Me.lblTotalKazeiTaishoGakuLabel.Name = "lblTotalKazeiTaishoGakuLabel"
        Me.lblTotalKazeiTaishoGakuLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalKazeiTaishoGakuLabel.TabIndex = 296
        Me.lblTotalKazeiTaishoGakuLabel.Text = "課税計"
        Me.lblTotalKazeiTaishoGakuLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalNebiki
        '
        Me.lblTotalNebiki.BackColor = System.Drawing.Color.LightGreen
        Me.lblTotalNebiki.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalNebiki.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalNebiki.ForeColor = System.Drawing.Color.Black
        Me.lblTotalNebiki.Location = New System.Drawing.Point(580, 300)
        Me.lblTotalNebiki.Name = "lblTotalNebiki"
        Me.lblTotalNebiki.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalNebiki.TabIndex = 305
        Me.lblTotalNebiki.Text = "11,212,345"
        Me.lblTotalNebiki.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.LightGreen
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(515, 300)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(65, 20)
        Me.Label49.TabIndex = 304
        Me.Label49.Text = "値引計"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalHikazeiTaishoGakuGenka
        '
        Me.lblTotalHikazeiTaishoGakuGenka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalHikazeiTaishoGakuGenka.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalHikazeiTaishoGakuGenka.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalHikazeiTaishoGakuGenka.Location = New System.Drawing.Point(445, 360)
        Me.lblTotalHikazeiTaishoGakuGenka.Name = "lblTotalHikazeiTaishoGakuGenka"
        Me.lblTotalHikazeiTaishoGakuGenka.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalHikazeiTaishoGakuGenka.TabIndex = 309
        Me.lblTotalHikazeiTaishoGakuGenka.Text = "1,212,345"
        Me.lblTotalHikazeiTaishoGakuGenka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalKazeiTaishoGakuGenka
        '
        Me.lblTotalKazeiTaishoGakuGenka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalKazeiTaishoGakuGenka.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalKazeiTaishoGakuGenka.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalKazeiTaishoGakuGenka.Location = New System.Drawing.Point(175, 360)
        Me.lblTotalKazeiTaishoGakuGenka.Name = "lblTotalKazeiTaishoGakuGenka"
        Me.lblTotalKazeiTaishoGakuGenka.Size = New System.Drawing.Size(70, 20)
        Me.lblTotalKazeiTaishoGakuGenka.TabIndex = 308
        Me.lblTotalKazeiTaishoGakuGenka.Text = "11,212,345"
        Me.lblTotalKazeiTaishoGakuGenka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalHikazeiTaishoGakuGenkaLabel
        '
        Me.lblTotalHikazeiTaishoGakuGenkaLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalHikazeiTaishoGakuGenkaLabel.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalHikazeiTaishoGakuGenkaLabel.Location = New System.Drawing.Point(380, 360)
        Me.lblTotalHikazeiTaishoGakuGenkaLabel.Name = "lblTotalHikazeiTaishoGakuGenkaLabel"
        Me.lblTotalHikazeiTaishoGakuGenkaLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalHikazeiTaishoGakuGenkaLabel.TabIndex = 307
        Me.lblTotalHikazeiTaishoGakuGenkaLabel.Text = "↑原価"
        Me.lblTotalHikazeiTaishoGakuGenkaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalKazeiTaishoGakuGenkaLabel
        '
        Me.lblTotalKazeiTaishoGakuGenkaLabel.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalKazeiTaishoGakuGenkaLabel.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalKazeiTaishoGakuGenkaLabel.Location = New System.Drawing.Point(110, 360)
        Me.lblTotalKazeiTaishoGakuGenkaLabel.Name = "lblTotalKazeiTaishoGakuGenkaLabel"
        Me.lblTotalKazeiTaishoGakuGenkaLabel.Size = New System.Drawing.Size(65, 20)
        Me.lblTotalKazeiTaishoGakuGenkaLabel.TabIndex = 306
        Me.lblTotalKazeiTaishoGakuGenkaLabel.Text = "↑原価"
        Me.lblTotalKazeiTaishoGakuGenkaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(170, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 20)
        Me.Label15.TabIndex = 311
        Me.Label15.Text = "見積書出力日"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDatePrintEstimate
        '
        Me.txtDatePrintEstimate.Enabled = False
        Me.txtDatePrintEstimate.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDatePrintEstimate.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDatePrintEstimate.Location = New System.Drawing.Point(170, 70)
        Me.txtDatePrintEstimate.Name = "txtDatePrintEstimate"
        Me.txtDatePrintEstimate.ReadOnly = True
        Me.txtDatePrintEstimate.Size = New System.Drawing.Size(80, 20)
        Me.txtDatePrintEstimate.TabIndex = 310
        Me.txtDatePrintEstimate.TabStop = False
        Me.txtDatePrintEstimate.Text = "yyyy/mm/dd"
        Me.txtDatePrintEstimate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(330, 50)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(80, 20)
        Me.Label46.TabIndex = 315
        Me.Label46.Text = "売上計上日"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateSaled
        '
        Me.txtDateSaled.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSaled.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSaled.Location = New System.Drawing.Point(330, 70)
        Me.txtDateSaled.Name = "txtDateSaled"
        Me.txtDateSaled.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSaled.TabIndex = 314
        Me.txtDateSaled.Text = "yyyy/mm/dd"
        Me.txtDateSaled.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(250, 50)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 20)
        Me.Label54.TabIndex = 313
        Me.Label54.Text = "受注日"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateOrder
        '
        Me.txtDateOrder.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateOrder.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateOrder.Location = New System.Drawing.Point(250, 70)
        Me.txtDateOrder.Name = "txtDateOrder"
        Me.txtDateOrder.Size = New System.Drawing.Size(80, 20)
        Me.txtDateOrder.TabIndex = 312
        Me.txtDateOrder.Text = "yyyy/mm/dd"
        Me.txtDateOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDateNyukinKanryo
        '
        Me.lblDateNyukinKanryo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateNyukinKanryo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateNyukinKanryo.Location = New System.Drawing.Point(490, 90)
        Me.lblDateNyukinKanryo.Name = "lblDateNyukinKanryo"
        Me.lblDateNyukinKanryo.Size = New System.Drawing.Size(80, 20)
        Me.lblDateNyukinKanryo.TabIndex = 321
        Me.lblDateNyukinKanryo.Text = "入金完了日"
        Me.lblDateNyukinKanryo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateNyukinKanryo
        '
        Me.txtDateNyukinKanryo.Enabled = False
        Me.txtDateNyukinKanryo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateNyukinKanryo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateNyukinKanryo.Location = New System.Drawing.Point(490, 110)
        Me.txtDateNyukinKanryo.Name = "txtDateNyukinKanryo"
        Me.txtDateNyukinKanryo.ReadOnly = True
        Me.txtDateNyukinKanryo.Size = New System.Drawing.Size(80, 20)
        Me.txtDateNyukinKanryo.TabIndex = 320
        Me.txtDateNyukinKanryo.TabStop = False
        Me.txtDateNyukinKanryo.Text = "yyyy/mm/dd"
        Me.txtDateNyukinKanryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.Location = New System.Drawing.Point(490, 50)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(80, 20)
        Me.Label57.TabIndex = 319
        Me.Label57.Text = "入金予定日"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateNyukinYotei
        '
        Me.txtDateNyukinYotei.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateNyukinYotei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateNyukinYotei.Location = New System.Drawing.Point(490, 70)
        Me.txtDateNyukinYotei.Name = "txtDateNyukinYotei"
        Me.txtDateNyukinYotei.Size = New System.Drawing.Size(80, 20)
        Me.txtDateNyukinYotei.TabIndex = 318
        Me.txtDateNyukinYotei.Text = "yyyy/mm/dd"
        Me.txtDateNyukinYotei.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.Location = New System.Drawing.Point(410, 50)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 20)
        Me.Label58.TabIndex = 317
        Me.Label58.Text = "請求書出力日"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDatePrintSeikyusho
        '
        Me.txtDatePrintSeikyusho.Enabled = False
        Me.txtDatePrintSeikyusho.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDatePrintSeikyusho.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDatePrintSeikyusho.Location = New System.Drawing.Point(410, 70)
        Me.txtDatePrintSeikyusho.Name = "txtDatePrintSeikyusho"
        Me.txtDatePrintSeikyusho.ReadOnly = True
        Me.txtDatePrintSeikyusho.Size = New System.Drawing.Size(80, 20)
        Me.txtDatePrintSeikyusho.TabIndex = 316
        Me.txtDatePrintSeikyusho.TabStop = False
        Me.txtDatePrintSeikyusho.Text = "yyyy/mm/dd"
        Me.txtDatePrintSeikyusho.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTotalNyukinGaku
        '
        Me.lblTotalNyukinGaku.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalNyukinGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalNyukinGaku.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalNyukinGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Location = New System.Drawing.Point(660, 360)
        Me.lblTotalNyukinGaku.Name = "lblTotalNyukinGaku"
        Me.lblTotalNyukinGaku.Size = New System.Drawing.Size(125, 20)
        Me.lblTotalNyukinGaku.TabIndex = 323
        Me.lblTotalNyukinGaku.Text = "1,212,345"
        Me.lblTotalNyukinGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label59.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.Location = New System.Drawing.Point(540, 360)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 20)
        Me.Label59.TabIndex = 322
        Me.Label59.Text = "入金累計額"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdSetNyukinF8
        '
        Me.CmdSetNyukinF8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSetNyukinF8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSetNyukinF8.Location = New System.Drawing.Point(10, 350)
        Me.CmdSetNyukinF8.Name = "CmdSetNyukinF8"
        Me.CmdSetNyukinF8.Size = New System.Drawing.Size(100, 20)
        Me.CmdSetNyukinF8.TabIndex = 324
        Me.CmdSetNyukinF8.TabStop = False
        Me.CmdSetNyukinF8.Text = "F8:入金入力"
        Me.CmdSetNyukinF8.UseVisualStyleBackColor = False
        '
        'CmdSetNebikiF8
        '
        Me.CmdSetNebikiF8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSetNebikiF8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdSetNebikiF8.Location = New System.Drawing.Point(10, 325)
        Me.CmdSetNebikiF8.Name = "CmdSetNebikiF8"
        Me.CmdSetNebikiF8.Size = New System.Drawing.Size(100, 20)
        Me.CmdSetNebikiF8.TabIndex = 325
        Me.CmdSetNebikiF8.TabStop = False
        Me.CmdSetNebikiF8.Text = "F3:値引設定"
        Me.CmdSetNebikiF8.UseVisualStyleBackColor = False
        '
        'CmbNyukinKbn
        '
        Me.CmbNyukinKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbNyukinKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbNyukinKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbNyukinKbn.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbNyukinKbn.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbNyukinKbn.Location = New System.Drawing.Point(570, 70)
        Me.CmbNyukinKbn.Name = "CmbNyukinKbn"
        Me.CmbNyukinKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbNyukinKbn.Size = New System.Drawing.Size(100, 20)
        Me.CmbNyukinKbn.TabIndex = 327
        Me.CmbNyukinKbn.Text = "Combo1"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(570, 50)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(100, 20)
        Me.Label60.TabIndex = 326
        Me.Label60.Text = "支払方法"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTaxInfo
        '
        Me.lblTaxInfo.AutoSize = True
        Me.lblTaxInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTaxInfo.ForeColor = System.Drawing.Color.Red
        Me.lblTaxInfo.Location = New System.Drawing.Point(200, 28)
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.Size = New System.Drawing.Size(54, 12)
        Me.lblTaxInfo.TabIndex = 328
        Me.lblTaxInfo.Text = "lblTaxInfo"
        Me.lblTaxInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbReportType
        '
        Me.CmbReportType.BackColor = System.Drawing.SystemColors.Window
        Me.CmbReportType.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbReportType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbReportType.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbReportType.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbReportType.Location = New System.Drawing.Point(670, 70)
        Me.CmbReportType.Name = "CmbReportType"
        Me.CmbReportType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbReportType.Size = New System.Drawing.Size(100, 20)
        Me.CmbReportType.TabIndex = 330
        Me.CmbReportType.Text = "Combo1"
        '
        'lblReportType
        '
        Me.lblReportType.BackColor = System.Drawing.SystemColors.Control
        Me.lblReportType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReportType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReportType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReportType.Location = New System.Drawing.Point(670, 50)
        Me.lblReportType.Name = "lblReportType"
        Me.lblReportType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReportType.Size = New System.Drawing.Size(100, 20)
        Me.lblReportType.TabIndex = 329
        Me.lblReportType.Text = "様式種類"
        Me.lblReportType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(540, 480)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 20)
        Me.Label33.TabIndex = 332
        Me.Label33.Text = "明細単価の小数桁"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbMeisaiTankaShosu
        '
        Me.CmbMeisaiTankaShosu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMeisaiTankaShosu.FormattingEnabled = True
        Me.CmbMeisaiTankaShosu.Items.AddRange(New Object() {"0", "1", "2"})
        Me.CmbMeisaiTankaShosu.Location = New System.Drawing.Point(650, 480)
        Me.CmbMeisaiTankaShosu.Name = "CmbMeisaiTankaShosu"
        Me.CmbMeisaiTankaShosu.Size = New System.Drawing.Size(50, 20)
        Me.CmbMeisaiTankaShosu.TabIndex = 331
        '
        'CmbHanbaiKbn
        '
        Me.CmbHanbaiKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbHanbaiKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbHanbaiKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbHanbaiKbn.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbHanbaiKbn.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbHanbaiKbn.Location = New System.Drawing.Point(570, 110)
        Me.CmbHanbaiKbn.Name = "CmbHanbaiKbn"
        Me.CmbHanbaiKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbHanbaiKbn.Size = New System.Drawing.Size(100, 20)
        Me.CmbHanbaiKbn.TabIndex = 334
        Me.CmbHanbaiKbn.Text = "Combo1"
        '
        'lblHanbaiKbn
        '
        Me.lblHanbaiKbn.BackColor = System.Drawing.SystemColors.Control
        Me.lblHanbaiKbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHanbaiKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHanbaiKbn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHanbaiKbn.Location = New System.Drawing.Point(570, 90)
        Me.lblHanbaiKbn.Name = "lblHanbaiKbn"
        Me.lblHanbaiKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHanbaiKbn.Size = New System.Drawing.Size(100, 20)
        Me.lblHanbaiKbn.TabIndex = 333
        Me.lblHanbaiKbn.Text = "販売区分"
        Me.lblHanbaiKbn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKbnCustomer
        '
        Me.txtKbnCustomer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKbnCustomer.ForeColor = System.Drawing.Color.Red
        Me.txtKbnCustomer.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKbnCustomer.Location = New System.Drawing.Point(390, 90)
        Me.txtKbnCustomer.Name = "txtKbnCustomer"
        Me.txtKbnCustomer.Size = New System.Drawing.Size(20, 20)
        Me.txtKbnCustomer.TabIndex = 335
        Me.txtKbnCustomer.TabStop = False
        Me.txtKbnCustomer.Text = "12345"
        Me.txtKbnCustomer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKbnCustomer.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(774, 56)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 14)
        Me.PictureBox1.TabIndex = 336
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'txtDateNyukinKanryoOLD
        '
        Me.txtDateNyukinKanryoOLD.Enabled = False
        Me.txtDateNyukinKanryoOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateNyukinKanryoOLD.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateNyukinKanryoOLD.Location = New System.Drawing.Point(340, 28)
        Me.txtDateNyukinKanryoOLD.Name = "txtDateNyukinKanryoOLD"
        Me.txtDateNyukinKanryoOLD.ReadOnly = True
        Me.txtDateNyukinKanryoOLD.Size = New System.Drawing.Size(80, 20)
        Me.txtDateNyukinKanryoOLD.TabIndex = 339
        Me.txtDateNyukinKanryoOLD.TabStop = False
        Me.txtDateNyukinKanryoOLD.Text = "yyyy/mm/dd"
        Me.txtDateNyukinKanryoOLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateNyukinKanryoOLD.Visible = False
        '
        'txtDateSaledOLD
        '
        Me.txtDateSaledOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSaledOLD.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSaledOLD.Location = New System.Drawing.Point(460, 23)
        Me.txtDateSaledOLD.Name = "txtDateSaledOLD"
        Me.txtDateSaledOLD.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSaledOLD.TabIndex = 338
        Me.txtDateSaledOLD.Text = "yyyy/mm/dd"
        Me.txtDateSaledOLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateSaledOLD.Visible = False
        '
        'txtDateOrderOLD
        '
        Me.txtDateOrderOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateOrderOLD.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateOrderOLD.Location = New System.Drawing.Point(515, 27)
        Me.txtDateOrderOLD.Name = "txtDateOrderOLD"
        Me.txtDateOrderOLD.Size = New System.Drawing.Size(80, 20)
        Me.txtDateOrderOLD.TabIndex = 337
        Me.txtDateOrderOLD.Text = "yyyy/mm/dd"
        Me.txtDateOrderOLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateOrderOLD.Visible = False
        '
        'CmdBtnCtrlF5PostNo
        '
        Me.CmdBtnCtrlF5PostNo.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtnCtrlF5PostNo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnCtrlF5PostNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdBtnCtrlF5PostNo.Location = New System.Drawing.Point(10, 211)
        Me.CmdBtnCtrlF5PostNo.Name = "CmdBtnCtrlF5PostNo"
        Me.CmdBtnCtrlF5PostNo.Size = New System.Drawing.Size(100, 19)
        Me.CmdBtnCtrlF5PostNo.TabIndex = 340
        Me.CmdBtnCtrlF5PostNo.TabStop = False
        Me.CmdBtnCtrlF5PostNo.Text = "CTRL+F5:〒辞書"
        Me.ToolTip1.SetToolTip(Me.CmdBtnCtrlF5PostNo, "CTRL+F5:郵便番号辞書")
        Me.CmdBtnCtrlF5PostNo.UseVisualStyleBackColor = False
        '
        'lblMeisaiHeaderString
        '
        Me.lblMeisaiHeaderString.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMeisaiHeaderString.Location = New System.Drawing.Point(0, 275)
        Me.lblMeisaiHeaderString.Name = "lblMeisaiHeaderString"
        Me.lblMeisaiHeaderString.Size = New System.Drawing.Size(120, 20)
        Me.lblMeisaiHeaderString.TabIndex = 347
        Me.lblMeisaiHeaderString.Text = "明細1行目出力文字"
        Me.lblMeisaiHeaderString.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblMeisaiHeaderString, "出力帳票の明細一行目に出力する文字をせっていします。（未入力可、５０文字まで）")
        '
        'txtMeisaiHeaderString
        '
        Me.txtMeisaiHeaderString.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMeisaiHeaderString.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMeisaiHeaderString.Location = New System.Drawing.Point(120, 275)
        Me.txtMeisaiHeaderString.Name = "txtMeisaiHeaderString"
        Me.txtMeisaiHeaderString.Size = New System.Drawing.Size(665, 20)
        Me.txtMeisaiHeaderString.TabIndex = 346
        Me.txtMeisaiHeaderString.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        Me.ToolTip1.SetToolTip(Me.txtMeisaiHeaderString, "出力帳票の明細一行目に出力する文字をせっていします。（未入力可、５０文字まで）")
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(410, 90)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 20)
        Me.Label35.TabIndex = 342
        Me.Label35.Text = "納品書出力日"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDatePrintNohinsho
        '
        Me.txtDatePrintNohinsho.Enabled = False
        Me.txtDatePrintNohinsho.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDatePrintNohinsho.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDatePrintNohinsho.Location = New System.Drawing.Point(410, 110)
        Me.txtDatePrintNohinsho.Name = "txtDatePrintNohinsho"
        Me.txtDatePrintNohinsho.ReadOnly = True
        Me.txtDatePrintNohinsho.Size = New System.Drawing.Size(80, 20)
        Me.txtDatePrintNohinsho.TabIndex = 341
        Me.txtDatePrintNohinsho.TabStop = False
        Me.txtDatePrintNohinsho.Text = "yyyy/mm/dd"
        Me.txtDatePrintNohinsho.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDemoInfo
        '
        Me.lblDemoInfo.AutoSize = True
        Me.lblDemoInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDemoInfo.ForeColor = System.Drawing.Color.Red
        Me.lblDemoInfo.Location = New System.Drawing.Point(600, 28)
        Me.lblDemoInfo.Name = "lblDemoInfo"
        Me.lblDemoInfo.Size = New System.Drawing.Size(86, 15)
        Me.lblDemoInfo.TabIndex = 343
        Me.lblDemoInfo.Text = "評価版です"
        Me.lblDemoInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBillKubunV
        '
        Me.txtBillKubunV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBillKubunV.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillKubunV.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillKubunV.Location = New System.Drawing.Point(70, 390)
        Me.txtBillKubunV.Name = "txtBillKubunV"
        Me.txtBillKubunV.ReadOnly = True
        Me.txtBillKubunV.Size = New System.Drawing.Size(85, 20)
        Me.txtBillKubunV.TabIndex = 344
        Me.txtBillKubunV.TabStop = False
        Me.txtBillKubunV.Text = "発生都度請求"
        Me.txtBillKubunV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBillKubun
        '
        Me.txtBillKubun.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillKubun.ForeColor = System.Drawing.Color.Red
        Me.txtBillKubun.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillKubun.Location = New System.Drawing.Point(7, 367)
        Me.txtBillKubun.Name = "txtBillKubun"
        Me.txtBillKubun.Size = New System.Drawing.Size(20, 20)
        Me.txtBillKubun.TabIndex = 345
        Me.txtBillKubun.Text = "1234567"
        Me.txtBillKubun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillKubun.Visible = False
        '
        'txtBillKubun2YobiNum1
        '
        Me.txtBillKubun2YobiNum1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillKubun2YobiNum1.ForeColor = System.Drawing.Color.Red
        Me.txtBillKubun2YobiNum1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillKubun2YobiNum1.Location = New System.Drawing.Point(33, 367)
        Me.txtBillKubun2YobiNum1.Name = "txtBillKubun2YobiNum1"
        Me.txtBillKubun2YobiNum1.Size = New System.Drawing.Size(20, 20)
        Me.txtBillKubun2YobiNum1.TabIndex = 348
        Me.txtBillKubun2YobiNum1.Text = "1234567"
        Me.txtBillKubun2YobiNum1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillKubun2YobiNum1.Visible = False
        '
        'txtDatePrintSeikyushoOLD
        '
        Me.txtDatePrintSeikyushoOLD.Enabled = False
        Me.txtDatePrintSeikyushoOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDatePrintSeikyushoOLD.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDatePrintSeikyushoOLD.Location = New System.Drawing.Point(420, 27)
        Me.txtDatePrintSeikyushoOLD.Name = "txtDatePrintSeikyushoOLD"
        Me.txtDatePrintSeikyushoOLD.ReadOnly = True
        Me.txtDatePrintSeikyushoOLD.Size = New System.Drawing.Size(80, 20)
        Me.txtDatePrintSeikyushoOLD.TabIndex = 349
        Me.txtDatePrintSeikyushoOLD.TabStop = False
        Me.txtDatePrintSeikyushoOLD.Text = "yyyy/mm/dd"
        Me.txtDatePrintSeikyushoOLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDatePrintSeikyushoOLD.Visible = False
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(90, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 20)
        Me.Label18.TabIndex = 351
        Me.Label18.Text = "納品予定"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateNoki
        '
        Me.txtDateNoki.AcceptsReturn = True
        Me.txtDateNoki.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateNoki.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateNoki.Location = New System.Drawing.Point(90, 70)
        Me.txtDateNoki.Name = "txtDateNoki"
        Me.txtDateNoki.Size = New System.Drawing.Size(80, 20)
        Me.txtDateNoki.TabIndex = 350
        Me.txtDateNoki.Text = "yyyy/mm/dd"
        Me.txtDateNoki.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBillKubunV2
        '
        Me.lblBillKubunV2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBillKubunV2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillKubunV2.Location = New System.Drawing.Point(705, 390)
        Me.lblBillKubunV2.Name = "lblBillKubunV2"
        Me.lblBillKubunV2.Size = New System.Drawing.Size(80, 20)
        Me.lblBillKubunV2.TabIndex = 352
        Me.lblBillKubunV2.Text = "一般区分"
        Me.lblBillKubunV2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBillingrKana
        '
        Me.txtBillingrKana.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingrKana.ForeColor = System.Drawing.Color.Red
        Me.txtBillingrKana.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingrKana.Location = New System.Drawing.Point(80, 370)
        Me.txtBillingrKana.Name = "txtBillingrKana"
        Me.txtBillingrKana.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingrKana.TabIndex = 354
        Me.txtBillingrKana.Text = "1234567"
        Me.txtBillingrKana.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingrKana.Visible = False
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingName.ForeColor = System.Drawing.Color.Red
        Me.txtBillingName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingName.Location = New System.Drawing.Point(59, 370)
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingName.TabIndex = 353
        Me.txtBillingName.Text = "1234567"
        Me.txtBillingName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingName.Visible = False
        '
        'txtBillingPostNo
        '
        Me.txtBillingPostNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingPostNo.ForeColor = System.Drawing.Color.Red
        Me.txtBillingPostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingPostNo.Location = New System.Drawing.Point(261, 367)
        Me.txtBillingPostNo.Name = "txtBillingPostNo"
        Me.txtBillingPostNo.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingPostNo.TabIndex = 358
        Me.txtBillingPostNo.Text = "1234567"
        Me.txtBillingPostNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingPostNo.Visible = False
        '
        'txtBillingCityCd
        '
        Me.txtBillingCityCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingCityCd.ForeColor = System.Drawing.Color.Red
        Me.txtBillingCityCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingCityCd.Location = New System.Drawing.Point(245, 367)
        Me.txtBillingCityCd.Name = "txtBillingCityCd"
        Me.txtBillingCityCd.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingCityCd.TabIndex = 357
        Me.txtBillingCityCd.Text = "1234567"
        Me.txtBillingCityCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingCityCd.Visible = False
        '
        'txtBillingStaffName
        '
        Me.txtBillingStaffName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingStaffName.ForeColor = System.Drawing.Color.Red
        Me.txtBillingStaffName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingStaffName.Location = New System.Drawing.Point(120, 370)
        Me.txtBillingStaffName.Name = "txtBillingStaffName"
        Me.txtBillingStaffName.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingStaffName.TabIndex = 356
        Me.txtBillingStaffName.Text = "1234567"
        Me.txtBillingStaffName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingStaffName.Visible = False
        '
        'txtBillingGroupName
        '
        Me.txtBillingGroupName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingGroupName.ForeColor = System.Drawing.Color.Red
        Me.txtBillingGroupName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingGroupName.Location = New System.Drawing.Point(100, 367)
        Me.txtBillingGroupName.Name = "txtBillingGroupName"
        Me.txtBillingGroupName.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingGroupName.TabIndex = 355
        Me.txtBillingGroupName.Text = "1234567"
        Me.txtBillingGroupName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingGroupName.Visible = False
        '
        'txtBillingRoomNo
        '
        Me.txtBillingRoomNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingRoomNo.ForeColor = System.Drawing.Color.Red
        Me.txtBillingRoomNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingRoomNo.Location = New System.Drawing.Point(376, 367)
        Me.txtBillingRoomNo.Name = "txtBillingRoomNo"
        Me.txtBillingRoomNo.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingRoomNo.TabIndex = 364
        Me.txtBillingRoomNo.Text = "1234567"
        Me.txtBillingRoomNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingRoomNo.Visible = False
        '
        'txtBillingBanchi
        '
        Me.txtBillingBanchi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingBanchi.ForeColor = System.Drawing.Color.Red
        Me.txtBillingBanchi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingBanchi.Location = New System.Drawing.Point(340, 367)
        Me.txtBillingBanchi.Name = "txtBillingBanchi"
        Me.txtBillingBanchi.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingBanchi.TabIndex = 363
        Me.txtBillingBanchi.Text = "1234567"
        Me.txtBillingBanchi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingBanchi.Visible = False
        '
        'txtBillingBuillName
        '
        Me.txtBillingBuillName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingBuillName.ForeColor = System.Drawing.Color.Red
        Me.txtBillingBuillName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingBuillName.Location = New System.Drawing.Point(358, 367)
        Me.txtBillingBuillName.Name = "txtBillingBuillName"
        Me.txtBillingBuillName.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingBuillName.TabIndex = 362
        Me.txtBillingBuillName.Text = "1234567"
        Me.txtBillingBuillName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingBuillName.Visible = False
        '
        'txtBillingChoikiName
        '
        Me.txtBillingChoikiName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingChoikiName.ForeColor = System.Drawing.Color.Red
        Me.txtBillingChoikiName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingChoikiName.Location = New System.Drawing.Point(320, 367)
        Me.txtBillingChoikiName.Name = "txtBillingChoikiName"
        Me.txtBillingChoikiName.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingChoikiName.TabIndex = 361
        Me.txtBillingChoikiName.Text = "1234567"
        Me.txtBillingChoikiName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingChoikiName.Visible = False
        '
        'txtBillingCityName
        '
        Me.txtBillingCityName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingCityName.ForeColor = System.Drawing.Color.Red
        Me.txtBillingCityName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingCityName.Location = New System.Drawing.Point(300, 367)
        Me.txtBillingCityName.Name = "txtBillingCityName"
        Me.txtBillingCityName.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingCityName.TabIndex = 360
        Me.txtBillingCityName.Text = "1234567"
        Me.txtBillingCityName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingCityName.Visible = False
        '
        'txtBillingPrefName
        '
        Me.txtBillingPrefName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingPrefName.ForeColor = System.Drawing.Color.Red
        Me.txtBillingPrefName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingPrefName.Location = New System.Drawing.Point(280, 367)
        Me.txtBillingPrefName.Name = "txtBillingPrefName"
        Me.txtBillingPrefName.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingPrefName.TabIndex = 359
        Me.txtBillingPrefName.Text = "1234567"
        Me.txtBillingPrefName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingPrefName.Visible = False
        '
        'txtTel_FaxNo
        '
        Me.txtTel_FaxNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_FaxNo.ForeColor = System.Drawing.Color.Red
        Me.txtTel_FaxNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_FaxNo.Location = New System.Drawing.Point(456, 370)
        Me.txtTel_FaxNo.Name = "txtTel_FaxNo"
        Me.txtTel_FaxNo.Size = New System.Drawing.Size(20, 20)
        Me.txtTel_FaxNo.TabIndex = 368
        Me.txtTel_FaxNo.Text = "1234567"
        Me.txtTel_FaxNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTel_FaxNo.Visible = False
        '
        'txtBillingTel_InSideNo
        '
        Me.txtBillingTel_InSideNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingTel_InSideNo.ForeColor = System.Drawing.Color.Red
        Me.txtBillingTel_InSideNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingTel_InSideNo.Location = New System.Drawing.Point(418, 370)
        Me.txtBillingTel_InSideNo.Name = "txtBillingTel_InSideNo"
        Me.txtBillingTel_InSideNo.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingTel_InSideNo.TabIndex = 367
        Me.txtBillingTel_InSideNo.Text = "1234567"
        Me.txtBillingTel_InSideNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingTel_InSideNo.Visible = False
        '
        'txtBillingTel_CellNo
        '
        Me.txtBillingTel_CellNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingTel_CellNo.ForeColor = System.Drawing.Color.Red
        Me.txtBillingTel_CellNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingTel_CellNo.Location = New System.Drawing.Point(436, 370)
        Me.txtBillingTel_CellNo.Name = "txtBillingTel_CellNo"
        Me.txtBillingTel_CellNo.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingTel_CellNo.TabIndex = 366
        Me.txtBillingTel_CellNo.Text = "1234567"
        Me.txtBillingTel_CellNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingTel_CellNo.Visible = False
        '
        'txtBillingTelNo
        '
        Me.txtBillingTelNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingTelNo.ForeColor = System.Drawing.Color.Red
        Me.txtBillingTelNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingTelNo.Location = New System.Drawing.Point(396, 370)
        Me.txtBillingTelNo.Name = "txtBillingTelNo"
        Me.txtBillingTelNo.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingTelNo.TabIndex = 365
        Me.txtBillingTelNo.Text = "1234567"
        Me.txtBillingTelNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingTelNo.Visible = False
        '
        'txtBillingKbnCustomerYobiNum2
        '
        Me.txtBillingKbnCustomerYobiNum2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillingKbnCustomerYobiNum2.ForeColor = System.Drawing.Color.Red
        Me.txtBillingKbnCustomerYobiNum2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillingKbnCustomerYobiNum2.Location = New System.Drawing.Point(480, 370)
        Me.txtBillingKbnCustomerYobiNum2.Name = "txtBillingKbnCustomerYobiNum2"
        Me.txtBillingKbnCustomerYobiNum2.Size = New System.Drawing.Size(20, 20)
        Me.txtBillingKbnCustomerYobiNum2.TabIndex = 369
        Me.txtBillingKbnCustomerYobiNum2.Text = "1234567"
        Me.txtBillingKbnCustomerYobiNum2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBillingKbnCustomerYobiNum2.Visible = False
        '
        'txtNyukinCnt
        '
        Me.txtNyukinCnt.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNyukinCnt.ForeColor = System.Drawing.Color.Red
        Me.txtNyukinCnt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNyukinCnt.Location = New System.Drawing.Point(0, 400)
        Me.txtNyukinCnt.Name = "txtNyukinCnt"
        Me.txtNyukinCnt.Size = New System.Drawing.Size(20, 20)
        Me.txtNyukinCnt.TabIndex = 370
        Me.txtNyukinCnt.Text = "2013/112/03 add"
        Me.txtNyukinCnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNyukinCnt.Visible = False
        '
        'CmbUriageKbnNum3
        '
        Me.CmbUriageKbnNum3.BackColor = System.Drawing.SystemColors.Window
        Me.CmbUriageKbnNum3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbUriageKbnNum3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbUriageKbnNum3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbUriageKbnNum3.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbUriageKbnNum3.Location = New System.Drawing.Point(670, 110)
        Me.CmbUriageKbnNum3.Name = "CmbUriageKbnNum3"
        Me.CmbUriageKbnNum3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbUriageKbnNum3.Size = New System.Drawing.Size(100, 20)
        Me.CmbUriageKbnNum3.TabIndex = 372
        Me.CmbUriageKbnNum3.Text = "Combo1"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(670, 90)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(100, 20)
        Me.Label19.TabIndex = 371
        Me.Label19.Text = "売上区分"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBillShimeDay
        '
        Me.txtBillShimeDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBillShimeDay.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillShimeDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBillShimeDay.Location = New System.Drawing.Point(200, 390)
        Me.txtBillShimeDay.Name = "txtBillShimeDay"
        Me.txtBillShimeDay.ReadOnly = True
        Me.txtBillShimeDay.Size = New System.Drawing.Size(35, 20)
        Me.txtBillShimeDay.TabIndex = 373
        Me.txtBillShimeDay.TabStop = False
        Me.txtBillShimeDay.Text = "発生都度請求"
        Me.txtBillShimeDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBillShimeDay
        '
        Me.lblBillShimeDay.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillShimeDay.Location = New System.Drawing.Point(160, 390)
        Me.lblBillShimeDay.Name = "lblBillShimeDay"
        Me.lblBillShimeDay.Size = New System.Drawing.Size(40, 20)
        Me.lblBillShimeDay.TabIndex = 374
        Me.lblBillShimeDay.Text = "締日"
        Me.lblBillShimeDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(5, 525)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(132, 12)
        Me.lblInfo.TabIndex = 375
        Me.lblInfo.Text = "※改行は[CTRL]+[Enter]"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnHelp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnHelp.ForeColor = System.Drawing.Color.Green
        Me.BtnHelp.Location = New System.Drawing.Point(695, 28)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(90, 20)
        Me.BtnHelp.TabIndex = 376
        Me.BtnHelp.TabStop = False
        Me.BtnHelp.Text = "オンラインヘルプ"
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'CmbKbnCustomer
        '
        Me.CmbKbnCustomer.FormattingEnabled = True
        Me.CmbKbnCustomer.Location = New System.Drawing.Point(303, 110)
        Me.CmbKbnCustomer.Name = "CmbKbnCustomer"
        Me.CmbKbnCustomer.Size = New System.Drawing.Size(100, 20)
        Me.CmbKbnCustomer.TabIndex = 378
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(250, 113)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 377
        Me.Label23.Text = "顧客区分"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 586)
        Me.Controls.Add(Me.CmbKbnCustomer)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblBillShimeDay)
        Me.Controls.Add(Me.txtBillShimeDay)
        Me.Controls.Add(Me.txtCustomerKana)
        Me.Controls.Add(Me.txtCustomerGroupName)
        Me.Controls.Add(Me.CmbUriageKbnNum3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtNyukinCnt)
        Me.Controls.Add(Me.txtBillingKbnCustomerYobiNum2)
        Me.Controls.Add(Me.txtTel_FaxNo)
        Me.Controls.Add(Me.txtBillingTel_InSideNo)
        Me.Controls.Add(Me.txtBillingTel_CellNo)
        Me.Controls.Add(Me.txtBillingTelNo)
        Me.Controls.Add(Me.txtBillingRoomNo)
        Me.Controls.Add(Me.txtBillingBanchi)
        Me.Controls.Add(Me.txtBillingBuillName)
        Me.Controls.Add(Me.txtBillingChoikiName)
        Me.Controls.Add(Me.txtBillingCityName)
        Me.Controls.Add(Me.txtBillingPrefName)
        Me.Controls.Add(Me.txtBillingPostNo)
        Me.Controls.Add(Me.txtBillingCityCd)
        Me.Controls.Add(Me.txtBillingStaffName)
        Me.Controls.Add(Me.txtBillingGroupName)
        Me.Controls.Add(Me.txtBillingrKana)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.lblBillKubunV2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtDateNoki)
        Me.Controls.Add(Me.txtDatePrintSeikyushoOLD)
        Me.Controls.Add(Me.txtBillKubun2YobiNum1)
        Me.Controls.Add(Me.txtMeisaiHeaderString)
        Me.Controls.Add(Me.txtBillKubun)
        Me.Controls.Add(Me.txtBillKubunV)
        Me.Controls.Add(Me.lblDemoInfo)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtDatePrintNohinsho)
        Me.Controls.Add(Me.CmdBtnCtrlF5PostNo)
        Me.Controls.Add(Me.txtDateNyukinKanryoOLD)
        Me.Controls.Add(Me.txtDateSaledOLD)
        Me.Controls.Add(Me.txtDateOrderOLD)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtKbnCustomer)
        Me.Controls.Add(Me.CmbHanbaiKbn)
        Me.Controls.Add(Me.lblHanbaiKbn)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.CmbMeisaiTankaShosu)
        Me.Controls.Add(Me.CmbReportType)
        Me.Controls.Add(Me.lblReportType)
        Me.Controls.Add(Me.lblTaxInfo)
        Me.Controls.Add(Me.CmbNyukinKbn)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.CmdSetNebikiF8)
        Me.Controls.Add(Me.CmdSetNyukinF8)
        Me.Controls.Add(Me.lblTotalNyukinGaku)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.lblDateNyukinKanryo)
        Me.Controls.Add(Me.txtDateNyukinKanryo)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.txtDateNyukinYotei)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.txtDatePrintSeikyusho)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtDateSaled)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.txtDateOrder)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtDatePrintEstimate)
        Me.Controls.Add(Me.lblTotalHikazeiTaishoGakuGenka)
        Me.Controls.Add(Me.lblTotalKazeiTaishoGakuGenka)
        Me.Controls.Add(Me.lblTotalHikazeiTaishoGakuGenkaLabel)
        Me.Controls.Add(Me.lblTotalKazeiTaishoGakuGenkaLabel)
        Me.Controls.Add(Me.lblTotalNebiki)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.lblTotalHikazeiTaishoGaku)
        Me.Controls.Add(Me.lblTotalTaxGaku)
        Me.Controls.Add(Me.lblTotalKazeiTaishoGaku)
        Me.Controls.Add(Me.lblTotalGokeiGaku)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblTotalHikazeiTaishoGakuLabel)
        Me.Controls.Add(Me.lblTotalTaxGakuLabel)
        Me.Controls.Add(Me.lblTotalKazeiTaishoGakuLabel)
        Me.Controls.Add(Me.lblTotalSonota)
        Me.Controls.Add(Me.lblTotalSonotaGenka)
        Me.Controls.Add(Me.lblTotalBuhin)
        Me.Controls.Add(Me.lblTotalBuhinGenka)
        Me.Controls.Add(Me.lblTotalGijutsu)
        Me.Controls.Add(Me.lblTotalGijutsuGenka)
        Me.Controls.Add(Me.lblTotalZeiHoken)
        Me.Controls.Add(Me.lblTotalZeiHokenGenka)
        Me.Controls.Add(Me.lblTotalZeiHokenGenkaLabel)
        Me.Controls.Add(Me.lblTotalSonotaGenkaLabel)
        Me.Controls.Add(Me.lblTotalBuhinGenkaLabel)
        Me.Controls.Add(Me.lblTotalGijutsuGenkaLabel)
        Me.Controls.Add(Me.lblTotalZeiHokenLabel)
        Me.Controls.Add(Me.lblTotalSonotaLabel)
        Me.Controls.Add(Me.lblTotalBuhinLabel)
        Me.Controls.Add(Me.CmdSetMeisaiF7)
        Me.Controls.Add(Me.lblTotalGijutsuLabel)
        Me.Controls.Add(Me.CmdGetCustomerMf)
        Me.Controls.Add(Me.CmdSetCarF6)
        Me.Controls.Add(Me.lblInfoCar)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.lblSeikyuSakiMfCd)
        Me.Controls.Add(Me.txtCityName)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CmbStaff)
        Me.Controls.Add(Me.lblBlanch)
        Me.Controls.Add(Me.CmbBlanch)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblBillingNameALL)
        Me.Controls.Add(Me.lblBillingCd)
        Me.Controls.Add(Me.lblSeikyuKbn)
        Me.Controls.Add(Me.txtTel_InSideNo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtTel_CellNo)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtDateEstimate)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtCustomerStaffName)
        Me.Controls.Add(Me.txtCityCd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDeleteFlg)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtCustomerTel_FaxNo)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtNotesSecret)
        Me.Controls.Add(Me.txtTelNo)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtCustomerCd)
        Me.Controls.Add(Me.txtRoomNo)
        Me.Controls.Add(Me.txtBuillName)
        Me.Controls.Add(Me.txtBanchi)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtChoikiName)
        Me.Controls.Add(Me.txtPrefName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtCreateInfo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPostNo)
        Me.Controls.Add(Me.Label1x)
        Me.Controls.Add(Me.txtCutomerName)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lblMeisaiHeaderString)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Location = New System.Drawing.Point(560, 0)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
