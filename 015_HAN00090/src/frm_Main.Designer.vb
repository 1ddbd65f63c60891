Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtTel_InSideNo = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTel_FaxNo = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTelNo = New System.Windows.Forms.TextBox
        Me.txtKbnCustomer = New System.Windows.Forms.TextBox
        Me.txtKbnTraide = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPostNo = New System.Windows.Forms.TextBox
        Me.Label1x = New System.Windows.Forms.Label
        Me.txtCutomerName = New System.Windows.Forms.TextBox
        Me.txtNotesSecret = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtCustomerCd = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNyukinDay = New System.Windows.Forms.Label
        Me.txtTel_CellNo = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtBillKubun = New System.Windows.Forms.TextBox
        Me.lblSeikyuKbn = New System.Windows.Forms.Label
        Me.lblDatePrintSeikyusho = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblOkaiageKin = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblKurikoshiKin = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblNukinKin = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEntryGaku = New System.Windows.Forms.TextBox
        Me.lblKonkaiTargetYYYY = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblKonkaiTargetMM = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblMaeSeikyuKin = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblSeikyuKin = New System.Windows.Forms.Label
        Me.lblSeikyuInfo = New System.Windows.Forms.Label
        Me.lblNyukinTotalTemp = New System.Windows.Forms.Label
        Me.lblNyukinTotalTempLbl = New System.Windows.Forms.Label
        Me.lblZanTotalTemp = New System.Windows.Forms.Label
        Me.lblZanTotalTempLbl = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblChoseiGaku = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblChoseigoTemp = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtYobiTxt1 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblBlcNo = New System.Windows.Forms.Label
        Me.lblUrikakeDatUmu = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtKonkaiMaeSeikyuKin = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtKonkaiNukinKin = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtKonkaiOkaiageKin = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblKonkaiSeikyuTaxKin = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtKonkaiSeikyuTaxKin = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.lblTaxInfo = New System.Windows.Forms.Label
        Me.lblKonkaiTaxKbn = New System.Windows.Forms.Label
        Me.lblMaeSeikyuKinOLD = New System.Windows.Forms.Label
        Me.lblNukinKinOLD = New System.Windows.Forms.Label
        Me.lblOkaiageKinOLD = New System.Windows.Forms.Label
        Me.lblKonkaiSeikyuTaxKinOLD = New System.Windows.Forms.Label
        Me.lblKurikoshiKinOLD = New System.Windows.Forms.Label
        Me.lblSeikyuKinOLD = New System.Windows.Forms.Label
        Me.lblKonkaiTaxHasuShori = New System.Windows.Forms.Label
        Me.lblKonkaiTaxRitsu = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAddress.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAddress.Location = New System.Drawing.Point(170, 80)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddress.Size = New System.Drawing.Size(610, 19)
        Me.txtAddress.TabIndex = 372
        Me.txtAddress.TabStop = False
        Me.txtAddress.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtTel_InSideNo
        '
        Me.txtTel_InSideNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_InSideNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_InSideNo.Location = New System.Drawing.Point(220, 100)
        Me.txtTel_InSideNo.Name = "txtTel_InSideNo"
        Me.txtTel_InSideNo.ReadOnly = True
        Me.txtTel_InSideNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTel_InSideNo.TabIndex = 369
        Me.txtTel_InSideNo.TabStop = False
        Me.txtTel_InSideNo.Text = "123456789012"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(330, 100)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 371
        Me.Label24.Text = "FAX"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTel_FaxNo
        '
        Me.txtTel_FaxNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_FaxNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_FaxNo.Location = New System.Drawing.Point(370, 100)
        Me.txtTel_FaxNo.Name = "txtTel_FaxNo"
        Me.txtTel_FaxNo.ReadOnly = True
        Me.txtTel_FaxNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTel_FaxNo.TabIndex = 350
        Me.txtTel_FaxNo.TabStop = False
        Me.txtTel_FaxNo.Text = "123456789012"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(180, 100)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.TabIndex = 361
        Me.Label17.Text = "(内線)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTelNo
        '
        Me.txtTelNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTelNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTelNo.Location = New System.Drawing.Point(70, 100)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.ReadOnly = True
        Me.txtTelNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTelNo.TabIndex = 349
        Me.txtTelNo.TabStop = False
        Me.txtTelNo.Text = "123456789012345"
        '
        'txtKbnCustomer
        '
        Me.txtKbnCustomer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKbnCustomer.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKbnCustomer.Location = New System.Drawing.Point(380, 40)
        Me.txtKbnCustomer.Name = "txtKbnCustomer"
        Me.txtKbnCustomer.ReadOnly = True
        Me.txtKbnCustomer.Size = New System.Drawing.Size(100, 20)
        Me.txtKbnCustomer.TabIndex = 346
        Me.txtKbnCustomer.TabStop = False
        Me.txtKbnCustomer.Text = "一弐参四碁六"
        '
        'txtKbnTraide
        '
        Me.txtKbnTraide.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKbnTraide.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKbnTraide.Location = New System.Drawing.Point(230, 40)
        Me.txtKbnTraide.Name = "txtKbnTraide"
        Me.txtKbnTraide.ReadOnly = True
        Me.txtKbnTraide.Size = New System.Drawing.Size(80, 20)
        Me.txtKbnTraide.TabIndex = 345
        Me.txtKbnTraide.TabStop = False
        Me.txtKbnTraide.Text = "一弐参四"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(70, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 20)
        Me.Label6.TabIndex = 355
        Me.Label6.Text = "〒"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.TabIndex = 354
        Me.Label5.Text = "電話番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 353
        Me.Label3.Text = "所在地"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostNo
        '
        Me.txtPostNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPostNo.Location = New System.Drawing.Point(90, 80)
        Me.txtPostNo.Name = "txtPostNo"
        Me.txtPostNo.ReadOnly = True
        Me.txtPostNo.Size = New System.Drawing.Size(80, 20)
        Me.txtPostNo.TabIndex = 343
        Me.txtPostNo.TabStop = False
        Me.txtPostNo.Text = "1234567"
        Me.txtPostNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1x
        '
        Me.Label1x.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1x.Location = New System.Drawing.Point(10, 60)
        Me.Label1x.Name = "Label1x"
        Me.Label1x.Size = New System.Drawing.Size(60, 20)
        Me.Label1x.TabIndex = 351
        Me.Label1x.Text = "顧客名"
        Me.Label1x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCutomerName
        '
        Me.txtCutomerName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCutomerName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCutomerName.Location = New System.Drawing.Point(70, 60)
        Me.txtCutomerName.Multiline = True
        Me.txtCutomerName.Name = "txtCutomerName"
        Me.txtCutomerName.ReadOnly = True
        Me.txtCutomerName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCutomerName.Size = New System.Drawing.Size(710, 19)
        Me.txtCutomerName.TabIndex = 341
        Me.txtCutomerName.TabStop = False
        Me.txtCutomerName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtNotesSecret
        '
        Me.txtNotesSecret.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNotesSecret.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNotesSecret.Location = New System.Drawing.Point(70, 140)
        Me.txtNotesSecret.Multiline = True
        Me.txtNotesSecret.Name = "txtNotesSecret"
        Me.txtNotesSecret.ReadOnly = True
        Me.txtNotesSecret.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotesSecret.Size = New System.Drawing.Size(710, 20)
        Me.txtNotesSecret.TabIndex = 374
        Me.txtNotesSecret.TabStop = False
        Me.txtNotesSecret.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六" & _
            "奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四" & _
            "碁六奈八句重"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 20)
        Me.Label13.TabIndex = 377
        Me.Label13.Text = "備考"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 20)
        Me.Label12.TabIndex = 376
        Me.Label12.Text = "社外秘"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNotes.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNotes.Location = New System.Drawing.Point(70, 120)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(710, 20)
        Me.txtNotes.TabIndex = 375
        Me.txtNotes.TabStop = False
        Me.txtNotes.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(310, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 20)
        Me.Label23.TabIndex = 383
        Me.Label23.Text = "顧客区分"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(160, 40)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, 20)
        Me.Label56.TabIndex = 382
        Me.Label56.Text = "取引区分"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerCd
        '
        Me.txtCustomerCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCustomerCd.Location = New System.Drawing.Point(70, 40)
        Me.txtCustomerCd.Name = "txtCustomerCd"
        Me.txtCustomerCd.ReadOnly = True
        Me.txtCustomerCd.Size = New System.Drawing.Size(90, 20)
        Me.txtCustomerCd.TabIndex = 380
        Me.txtCustomerCd.TabStop = False
        Me.txtCustomerCd.Text = "12345"
        Me.txtCustomerCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.TabIndex = 381
        Me.Label4.Text = "顧客CD"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Panel1.TabIndex = 384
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
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(258, 22)
        Me.lblTitle.TabIndex = 385
        Me.lblTitle.Text = "lblTitle(共用マスタメンテ)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(650, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 30)
        Me.Label2.TabIndex = 388
        Me.Label2.Text = "①今回御請求額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNyukinDay
        '
        Me.lblNyukinDay.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNyukinDay.ForeColor = System.Drawing.Color.Red
        Me.lblNyukinDay.Location = New System.Drawing.Point(50, 161)
        Me.lblNyukinDay.Name = "lblNyukinDay"
        Me.lblNyukinDay.Size = New System.Drawing.Size(20, 20)
        Me.lblNyukinDay.TabIndex = 397
        Me.lblNyukinDay.Text = "lblNyukinDay"
        Me.lblNyukinDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNyukinDay.Visible = False
        '
        'txtTel_CellNo
        '
        Me.txtTel_CellNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_CellNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_CellNo.Location = New System.Drawing.Point(560, 100)
        Me.txtTel_CellNo.Name = "txtTel_CellNo"
        Me.txtTel_CellNo.ReadOnly = True
        Me.txtTel_CellNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTel_CellNo.TabIndex = 368
        Me.txtTel_CellNo.TabStop = False
        Me.txtTel_CellNo.Text = "123456789012345"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(480, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.TabIndex = 370
        Me.Label25.Text = "携帯電話番号"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBillKubun
        '
        Me.txtBillKubun.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBillKubun.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBillKubun.Location = New System.Drawing.Point(550, 40)
        Me.txtBillKubun.Name = "txtBillKubun"
        Me.txtBillKubun.ReadOnly = True
        Me.txtBillKubun.Size = New System.Drawing.Size(110, 20)
        Me.txtBillKubun.TabIndex = 348
        Me.txtBillKubun.TabStop = False
        Me.txtBillKubun.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'lblSeikyuKbn
        '
        Me.lblSeikyuKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuKbn.Location = New System.Drawing.Point(480, 40)
        Me.lblSeikyuKbn.Name = "lblSeikyuKbn"
        Me.lblSeikyuKbn.Size = New System.Drawing.Size(70, 20)
        Me.lblSeikyuKbn.TabIndex = 379
        Me.lblSeikyuKbn.Text = "請求区分"
        Me.lblSeikyuKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDatePrintSeikyusho
        '
        Me.lblDatePrintSeikyusho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDatePrintSeikyusho.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblDatePrintSeikyusho.ForeColor = System.Drawing.Color.Blue
        Me.lblDatePrintSeikyusho.Location = New System.Drawing.Point(470, 305)
        Me.lblDatePrintSeikyusho.Name = "lblDatePrintSeikyusho"
        Me.lblDatePrintSeikyusho.Size = New System.Drawing.Size(80, 20)
        Me.lblDatePrintSeikyusho.TabIndex = 428
        Me.lblDatePrintSeikyusho.Text = "yyyy/mm/dd"
        Me.lblDatePrintSeikyusho.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDatePrintSeikyusho.Visible = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(370, 305)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 20)
        Me.Label32.TabIndex = 427
        Me.Label32.Text = "請求書出力日付"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label32.Visible = False
        '
        'lblOkaiageKin
        '
        Me.lblOkaiageKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOkaiageKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOkaiageKin.ForeColor = System.Drawing.Color.Blue
        Me.lblOkaiageKin.Location = New System.Drawing.Point(400, 235)
        Me.lblOkaiageKin.Name = "lblOkaiageKin"
        Me.lblOkaiageKin.Size = New System.Drawing.Size(130, 30)
        Me.lblOkaiageKin.TabIndex = 424
        Me.lblOkaiageKin.Text = "91,234,567"
        Me.lblOkaiageKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Purple
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(400, 205)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 30)
        Me.Label19.TabIndex = 423
        Me.Label19.Text = "⑥今回買上額"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKurikoshiKin
        '
        Me.lblKurikoshiKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKurikoshiKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKurikoshiKin.ForeColor = System.Drawing.Color.Blue
        Me.lblKurikoshiKin.Location = New System.Drawing.Point(270, 235)
        Me.lblKurikoshiKin.Name = "lblKurikoshiKin"
        Me.lblKurikoshiKin.Size = New System.Drawing.Size(130, 30)
        Me.lblKurikoshiKin.TabIndex = 422
        Me.lblKurikoshiKin.Text = "91,234,567"
        Me.lblKurikoshiKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(270, 205)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(130, 30)
        Me.Label16.TabIndex = 421
        Me.Label16.Text = "繰越金額"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNukinKin
        '
        Me.lblNukinKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNukinKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNukinKin.ForeColor = System.Drawing.Color.Blue
        Me.lblNukinKin.Location = New System.Drawing.Point(140, 235)
        Me.lblNukinKin.Name = "lblNukinKin"
        Me.lblNukinKin.Size = New System.Drawing.Size(130, 30)
        Me.lblNukinKin.TabIndex = 420
        Me.lblNukinKin.Text = "91,234,567"
        Me.lblNukinKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(140, 205)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 30)
        Me.Label14.TabIndex = 419
        Me.Label14.Text = "⑤御入金額"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(10, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 30)
        Me.Label10.TabIndex = 417
        Me.Label10.Text = "④前回御請求額"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEntryGaku
        '
        Me.txtEntryGaku.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEntryGaku.ForeColor = System.Drawing.Color.Navy
        Me.txtEntryGaku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtEntryGaku.Location = New System.Drawing.Point(135, 340)
        Me.txtEntryGaku.Name = "txtEntryGaku"
        Me.txtEntryGaku.Size = New System.Drawing.Size(110, 22)
        Me.txtEntryGaku.TabIndex = 434
        Me.txtEntryGaku.Text = "1,234,567"
        Me.txtEntryGaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKonkaiTargetYYYY
        '
        Me.lblKonkaiTargetYYYY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKonkaiTargetYYYY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblKonkaiTargetYYYY.ForeColor = System.Drawing.Color.Blue
        Me.lblKonkaiTargetYYYY.Location = New System.Drawing.Point(470, 265)
        Me.lblKonkaiTargetYYYY.Name = "lblKonkaiTargetYYYY"
        Me.lblKonkaiTargetYYYY.Size = New System.Drawing.Size(80, 20)
        Me.lblKonkaiTargetYYYY.TabIndex = 436
        Me.lblKonkaiTargetYYYY.Text = "91,234,567"
        Me.lblKonkaiTargetYYYY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKonkaiTargetYYYY.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(420, 265)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 20)
        Me.Label7.TabIndex = 435
        Me.Label7.Text = "対象年"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Visible = False
        '
        'lblKonkaiTargetMM
        '
        Me.lblKonkaiTargetMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKonkaiTargetMM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblKonkaiTargetMM.ForeColor = System.Drawing.Color.Blue
        Me.lblKonkaiTargetMM.Location = New System.Drawing.Point(470, 285)
        Me.lblKonkaiTargetMM.Name = "lblKonkaiTargetMM"
        Me.lblKonkaiTargetMM.Size = New System.Drawing.Size(80, 20)
        Me.lblKonkaiTargetMM.TabIndex = 438
        Me.lblKonkaiTargetMM.Text = "91,234,567"
        Me.lblKonkaiTargetMM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKonkaiTargetMM.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(420, 285)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 20)
        Me.Label9.TabIndex = 437
        Me.Label9.Text = "対象月"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Visible = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Green
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(556, 270)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 210)
        Me.Label21.TabIndex = 441
        Me.Label21.Text = "参考"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMaeSeikyuKin
        '
        Me.lblMaeSeikyuKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMaeSeikyuKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaeSeikyuKin.ForeColor = System.Drawing.Color.Blue
        Me.lblMaeSeikyuKin.Location = New System.Drawing.Point(10, 235)
        Me.lblMaeSeikyuKin.Name = "lblMaeSeikyuKin"
        Me.lblMaeSeikyuKin.Size = New System.Drawing.Size(130, 30)
        Me.lblMaeSeikyuKin.TabIndex = 440
        Me.lblMaeSeikyuKin.Text = "91,234,567"
        Me.lblMaeSeikyuKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 439
        Me.Label1.Text = "前回の請求情報"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSeikyuKin
        '
        Me.lblSeikyuKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSeikyuKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuKin.ForeColor = System.Drawing.Color.Blue
        Me.lblSeikyuKin.Location = New System.Drawing.Point(650, 235)
        Me.lblSeikyuKin.Name = "lblSeikyuKin"
        Me.lblSeikyuKin.Size = New System.Drawing.Size(130, 30)
        Me.lblSeikyuKin.TabIndex = 442
        Me.lblSeikyuKin.Text = "91,234,567"
        Me.lblSeikyuKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSeikyuInfo
        '
        Me.lblSeikyuInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeikyuInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblSeikyuInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblSeikyuInfo.Location = New System.Drawing.Point(110, 180)
        Me.lblSeikyuInfo.Name = "lblSeikyuInfo"
        Me.lblSeikyuInfo.Size = New System.Drawing.Size(670, 20)
        Me.lblSeikyuInfo.TabIndex = 443
        Me.lblSeikyuInfo.Text = "91,234,567"
        Me.lblSeikyuInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNyukinTotalTemp
        '
        Me.lblNyukinTotalTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNyukinTotalTemp.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNyukinTotalTemp.ForeColor = System.Drawing.Color.Green
        Me.lblNyukinTotalTemp.Location = New System.Drawing.Point(626, 310)
        Me.lblNyukinTotalTemp.Name = "lblNyukinTotalTemp"
        Me.lblNyukinTotalTemp.Size = New System.Drawing.Size(154, 30)
        Me.lblNyukinTotalTemp.TabIndex = 445
        Me.lblNyukinTotalTemp.Text = "91,234,567"
        Me.lblNyukinTotalTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNyukinTotalTempLbl
        '
        Me.lblNyukinTotalTempLbl.BackColor = System.Drawing.Color.Green
        Me.lblNyukinTotalTempLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNyukinTotalTempLbl.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNyukinTotalTempLbl.ForeColor = System.Drawing.Color.White
        Me.lblNyukinTotalTempLbl.Location = New System.Drawing.Point(626, 270)
        Me.lblNyukinTotalTempLbl.Name = "lblNyukinTotalTempLbl"
        Me.lblNyukinTotalTempLbl.Size = New System.Drawing.Size(154, 40)
        Me.lblNyukinTotalTempLbl.TabIndex = 444
        Me.lblNyukinTotalTempLbl.Text = "②現在の未加算入金額"
        Me.lblNyukinTotalTempLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZanTotalTemp
        '
        Me.lblZanTotalTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZanTotalTemp.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZanTotalTemp.ForeColor = System.Drawing.Color.Green
        Me.lblZanTotalTemp.Location = New System.Drawing.Point(626, 380)
        Me.lblZanTotalTemp.Name = "lblZanTotalTemp"
        Me.lblZanTotalTemp.Size = New System.Drawing.Size(154, 30)
        Me.lblZanTotalTemp.TabIndex = 447
        Me.lblZanTotalTemp.Text = "91,234,567"
        Me.lblZanTotalTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZanTotalTempLbl
        '
        Me.lblZanTotalTempLbl.BackColor = System.Drawing.Color.Green
        Me.lblZanTotalTempLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZanTotalTempLbl.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZanTotalTempLbl.ForeColor = System.Drawing.Color.White
        Me.lblZanTotalTempLbl.Location = New System.Drawing.Point(626, 340)
        Me.lblZanTotalTempLbl.Name = "lblZanTotalTempLbl"
        Me.lblZanTotalTempLbl.Size = New System.Drawing.Size(154, 40)
        Me.lblZanTotalTempLbl.TabIndex = 446
        Me.lblZanTotalTempLbl.Text = "③現在の計算残高(①－②)"
        Me.lblZanTotalTempLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(15, 340)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 22)
        Me.Label11.TabIndex = 448
        Me.Label11.Text = "①に設定する金額"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChoseiGaku
        '
        Me.lblChoseiGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChoseiGaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChoseiGaku.ForeColor = System.Drawing.Color.Navy
        Me.lblChoseiGaku.Location = New System.Drawing.Point(170, 450)
        Me.lblChoseiGaku.Name = "lblChoseiGaku"
        Me.lblChoseiGaku.Size = New System.Drawing.Size(154, 30)
        Me.lblChoseiGaku.TabIndex = 449
        Me.lblChoseiGaku.Text = "91,234,567"
        Me.lblChoseiGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Navy
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(10, 450)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(160, 26)
        Me.Label18.TabIndex = 450
        Me.Label18.Text = "※　調　整　額"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(38, 510)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 12)
        Me.Label15.TabIndex = 451
        Me.Label15.Text = "TblDtUrikakeNyukinHanに設定"
        Me.Label15.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(568, 486)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(211, 12)
        Me.Label20.TabIndex = 452
        Me.Label20.Text = "調整額の場合 YobiDbl1　に調整額をセット"
        Me.Label20.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(235, 510)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(330, 12)
        Me.Label22.TabIndex = 453
        Me.Label22.Text = "調整額の場合 YobiTxt5に22222222222222222222(20文字)を設定"
        Me.Label22.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(571, 498)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(184, 12)
        Me.Label26.TabIndex = 454
        Me.Label26.Text = "調整額の場合 DeleteFlg に 2を設定"
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(571, 510)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(188, 12)
        Me.Label27.TabIndex = 455
        Me.Label27.Text = "売掛データの①に設定する金額を設定"
        Me.Label27.Visible = False
        '
        'lblChoseigoTemp
        '
        Me.lblChoseigoTemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblChoseigoTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChoseigoTemp.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChoseigoTemp.ForeColor = System.Drawing.Color.Yellow
        Me.lblChoseigoTemp.Location = New System.Drawing.Point(626, 450)
        Me.lblChoseigoTemp.Name = "lblChoseigoTemp"
        Me.lblChoseigoTemp.Size = New System.Drawing.Size(154, 30)
        Me.lblChoseigoTemp.TabIndex = 457
        Me.lblChoseigoTemp.Text = "91,234,567"
        Me.lblChoseigoTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Yellow
        Me.Label29.Location = New System.Drawing.Point(626, 410)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(154, 40)
        Me.Label29.TabIndex = 456
        Me.Label29.Text = "調整後の現在の計算残高(③＋調整額)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtYobiTxt1
        '
        Me.txtYobiTxt1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYobiTxt1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYobiTxt1.Location = New System.Drawing.Point(170, 480)
        Me.txtYobiTxt1.Name = "txtYobiTxt1"
        Me.txtYobiTxt1.Size = New System.Drawing.Size(300, 20)
        Me.txtYobiTxt1.TabIndex = 458
        Me.txtYobiTxt1.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        Me.txtYobiTxt1.Visible = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(10, 480)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(160, 20)
        Me.Label28.TabIndex = 459
        Me.Label28.Text = "備考(20文字)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label28.Visible = False
        '
        'lblBlcNo
        '
        Me.lblBlcNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBlcNo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBlcNo.ForeColor = System.Drawing.Color.Black
        Me.lblBlcNo.Location = New System.Drawing.Point(14, 160)
        Me.lblBlcNo.Name = "lblBlcNo"
        Me.lblBlcNo.Size = New System.Drawing.Size(30, 20)
        Me.lblBlcNo.TabIndex = 460
        Me.lblBlcNo.Text = "Blc"
        Me.lblBlcNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBlcNo.Visible = False
        '
        'lblUrikakeDatUmu
        '
        Me.lblUrikakeDatUmu.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUrikakeDatUmu.ForeColor = System.Drawing.Color.Red
        Me.lblUrikakeDatUmu.Location = New System.Drawing.Point(140, 160)
        Me.lblUrikakeDatUmu.Name = "lblUrikakeDatUmu"
        Me.lblUrikakeDatUmu.Size = New System.Drawing.Size(128, 20)
        Me.lblUrikakeDatUmu.TabIndex = 461
        Me.lblUrikakeDatUmu.Text = "Label8"
        Me.lblUrikakeDatUmu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUrikakeDatUmu.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(265, 340)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 22)
        Me.Label8.TabIndex = 463
        Me.Label8.Text = "④に設定する金額"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKonkaiMaeSeikyuKin
        '
        Me.txtKonkaiMaeSeikyuKin.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKonkaiMaeSeikyuKin.ForeColor = System.Drawing.Color.Navy
        Me.txtKonkaiMaeSeikyuKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKonkaiMaeSeikyuKin.Location = New System.Drawing.Point(385, 340)
        Me.txtKonkaiMaeSeikyuKin.Name = "txtKonkaiMaeSeikyuKin"
        Me.txtKonkaiMaeSeikyuKin.Size = New System.Drawing.Size(110, 22)
        Me.txtKonkaiMaeSeikyuKin.TabIndex = 462
        Me.txtKonkaiMaeSeikyuKin.Text = "991,234,567"
        Me.txtKonkaiMaeSeikyuKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(265, 365)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 22)
        Me.Label30.TabIndex = 465
        Me.Label30.Text = "⑤に設定する金額"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKonkaiNukinKin
        '
        Me.txtKonkaiNukinKin.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKonkaiNukinKin.ForeColor = System.Drawing.Color.Navy
        Me.txtKonkaiNukinKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKonkaiNukinKin.Location = New System.Drawing.Point(385, 365)
        Me.txtKonkaiNukinKin.Name = "txtKonkaiNukinKin"
        Me.txtKonkaiNukinKin.Size = New System.Drawing.Size(110, 22)
        Me.txtKonkaiNukinKin.TabIndex = 464
        Me.txtKonkaiNukinKin.Text = "1,234,567"
        Me.txtKonkaiNukinKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Purple
        Me.Label31.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(265, 390)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 22)
        Me.Label31.TabIndex = 467
        Me.Label31.Text = "⑥に設定する金額"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKonkaiOkaiageKin
        '
        Me.txtKonkaiOkaiageKin.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKonkaiOkaiageKin.ForeColor = System.Drawing.Color.Navy
        Me.txtKonkaiOkaiageKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKonkaiOkaiageKin.Location = New System.Drawing.Point(385, 390)
        Me.txtKonkaiOkaiageKin.Name = "txtKonkaiOkaiageKin"
        Me.txtKonkaiOkaiageKin.Size = New System.Drawing.Size(110, 22)
        Me.txtKonkaiOkaiageKin.TabIndex = 466
        Me.txtKonkaiOkaiageKin.Text = "1,234,567"
        Me.txtKonkaiOkaiageKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(10, 320)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(245, 125)
        Me.Label33.TabIndex = 468
        Me.Label33.Text = "調整方法１"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblKonkaiSeikyuTaxKin
        '
        Me.lblKonkaiSeikyuTaxKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKonkaiSeikyuTaxKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKonkaiSeikyuTaxKin.ForeColor = System.Drawing.Color.Blue
        Me.lblKonkaiSeikyuTaxKin.Location = New System.Drawing.Point(530, 235)
        Me.lblKonkaiSeikyuTaxKin.Name = "lblKonkaiSeikyuTaxKin"
        Me.lblKonkaiSeikyuTaxKin.Size = New System.Drawing.Size(120, 30)
        Me.lblKonkaiSeikyuTaxKin.TabIndex = 470
        Me.lblKonkaiSeikyuTaxKin.Text = "91,234,567"
        Me.lblKonkaiSeikyuTaxKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label35.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(530, 205)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 30)
        Me.Label35.TabIndex = 469
        Me.Label35.Text = "⑦ ⑥の消費税額"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(260, 320)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(245, 125)
        Me.Label34.TabIndex = 471
        Me.Label34.Text = "調整方法2"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label36.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(265, 415)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 22)
        Me.Label36.TabIndex = 473
        Me.Label36.Text = "⑦に設定する金額"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKonkaiSeikyuTaxKin
        '
        Me.txtKonkaiSeikyuTaxKin.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKonkaiSeikyuTaxKin.ForeColor = System.Drawing.Color.Navy
        Me.txtKonkaiSeikyuTaxKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKonkaiSeikyuTaxKin.Location = New System.Drawing.Point(385, 415)
        Me.txtKonkaiSeikyuTaxKin.Name = "txtKonkaiSeikyuTaxKin"
        Me.txtKonkaiSeikyuTaxKin.Size = New System.Drawing.Size(110, 22)
        Me.txtKonkaiSeikyuTaxKin.TabIndex = 472
        Me.txtKonkaiSeikyuTaxKin.Text = "1,234,567"
        Me.txtKonkaiSeikyuTaxKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 270)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(190, 40)
        Me.GroupBox1.TabIndex = 474
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "調整方法選択"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(100, 18)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(77, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "調整方法2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(77, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "調整方法1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'lblTaxInfo
        '
        Me.lblTaxInfo.AutoSize = True
        Me.lblTaxInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTaxInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTaxInfo.Location = New System.Drawing.Point(210, 280)
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.Size = New System.Drawing.Size(87, 15)
        Me.lblTaxInfo.TabIndex = 475
        Me.lblTaxInfo.Text = "91,234,567"
        Me.lblTaxInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKonkaiTaxKbn
        '
        Me.lblKonkaiTaxKbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKonkaiTaxKbn.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblKonkaiTaxKbn.ForeColor = System.Drawing.Color.Blue
        Me.lblKonkaiTaxKbn.Location = New System.Drawing.Point(377, 265)
        Me.lblKonkaiTaxKbn.Name = "lblKonkaiTaxKbn"
        Me.lblKonkaiTaxKbn.Size = New System.Drawing.Size(23, 20)
        Me.lblKonkaiTaxKbn.TabIndex = 476
        Me.lblKonkaiTaxKbn.Text = "91,234,567"
        Me.lblKonkaiTaxKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKonkaiTaxKbn.Visible = False
        '
        'lblMaeSeikyuKinOLD
        '
        Me.lblMaeSeikyuKinOLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMaeSeikyuKinOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblMaeSeikyuKinOLD.ForeColor = System.Drawing.Color.Blue
        Me.lblMaeSeikyuKinOLD.Location = New System.Drawing.Point(507, 340)
        Me.lblMaeSeikyuKinOLD.Name = "lblMaeSeikyuKinOLD"
        Me.lblMaeSeikyuKinOLD.Size = New System.Drawing.Size(23, 20)
        Me.lblMaeSeikyuKinOLD.TabIndex = 477
        Me.lblMaeSeikyuKinOLD.Text = "91,234,567"
        Me.lblMaeSeikyuKinOLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaeSeikyuKinOLD.Visible = False
        '
        'lblNukinKinOLD
        '
        Me.lblNukinKinOLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNukinKinOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblNukinKinOLD.ForeColor = System.Drawing.Color.Blue
        Me.lblNukinKinOLD.Location = New System.Drawing.Point(507, 360)
        Me.lblNukinKinOLD.Name = "lblNukinKinOLD"
        Me.lblNukinKinOLD.Size = New System.Drawing.Size(23, 20)
        Me.lblNukinKinOLD.TabIndex = 478
        Me.lblNukinKinOLD.Text = "91,234,567"
        Me.lblNukinKinOLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNukinKinOLD.Visible = False
        '
        'lblOkaiageKinOLD
        '
        Me.lblOkaiageKinOLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOkaiageKinOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblOkaiageKinOLD.ForeColor = System.Drawing.Color.Blue
        Me.lblOkaiageKinOLD.Location = New System.Drawing.Point(507, 380)
        Me.lblOkaiageKinOLD.Name = "lblOkaiageKinOLD"
        Me.lblOkaiageKinOLD.Size = New System.Drawing.Size(23, 20)
        Me.lblOkaiageKinOLD.TabIndex = 479
        Me.lblOkaiageKinOLD.Text = "91,234,567"
        Me.lblOkaiageKinOLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOkaiageKinOLD.Visible = False
        '
        'lblKonkaiSeikyuTaxKinOLD
        '
        Me.lblKonkaiSeikyuTaxKinOLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKonkaiSeikyuTaxKinOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblKonkaiSeikyuTaxKinOLD.ForeColor = System.Drawing.Color.Blue
        Me.lblKonkaiSeikyuTaxKinOLD.Location = New System.Drawing.Point(511, 400)
        Me.lblKonkaiSeikyuTaxKinOLD.Name = "lblKonkaiSeikyuTaxKinOLD"
        Me.lblKonkaiSeikyuTaxKinOLD.Size = New System.Drawing.Size(23, 20)
        Me.lblKonkaiSeikyuTaxKinOLD.TabIndex = 480
        Me.lblKonkaiSeikyuTaxKinOLD.Text = "91,234,567"
        Me.lblKonkaiSeikyuTaxKinOLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKonkaiSeikyuTaxKinOLD.Visible = False
        '
        'lblKurikoshiKinOLD
        '
        Me.lblKurikoshiKinOLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKurikoshiKinOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblKurikoshiKinOLD.ForeColor = System.Drawing.Color.Blue
        Me.lblKurikoshiKinOLD.Location = New System.Drawing.Point(511, 421)
        Me.lblKurikoshiKinOLD.Name = "lblKurikoshiKinOLD"
        Me.lblKurikoshiKinOLD.Size = New System.Drawing.Size(23, 20)
        Me.lblKurikoshiKinOLD.TabIndex = 481
        Me.lblKurikoshiKinOLD.Text = "91,234,567"
        Me.lblKurikoshiKinOLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKurikoshiKinOLD.Visible = False
        '
        'lblSeikyuKinOLD
        '
        Me.lblSeikyuKinOLD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeikyuKinOLD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblSeikyuKinOLD.ForeColor = System.Drawing.Color.Blue
        Me.lblSeikyuKinOLD.Location = New System.Drawing.Point(507, 441)
        Me.lblSeikyuKinOLD.Name = "lblSeikyuKinOLD"
        Me.lblSeikyuKinOLD.Size = New System.Drawing.Size(23, 20)
        Me.lblSeikyuKinOLD.TabIndex = 482
        Me.lblSeikyuKinOLD.Text = "91,234,567"
        Me.lblSeikyuKinOLD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSeikyuKinOLD.Visible = False
        '
        'lblKonkaiTaxHasuShori
        '
        Me.lblKonkaiTaxHasuShori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKonkaiTaxHasuShori.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblKonkaiTaxHasuShori.ForeColor = System.Drawing.Color.Blue
        Me.lblKonkaiTaxHasuShori.Location = New System.Drawing.Point(348, 270)
        Me.lblKonkaiTaxHasuShori.Name = "lblKonkaiTaxHasuShori"
        Me.lblKonkaiTaxHasuShori.Size = New System.Drawing.Size(23, 20)
        Me.lblKonkaiTaxHasuShori.TabIndex = 483
        Me.lblKonkaiTaxHasuShori.Text = "91,234,567"
        Me.lblKonkaiTaxHasuShori.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKonkaiTaxHasuShori.Visible = False
        '
        'lblKonkaiTaxRitsu
        '
        Me.lblKonkaiTaxRitsu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKonkaiTaxRitsu.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblKonkaiTaxRitsu.ForeColor = System.Drawing.Color.Blue
        Me.lblKonkaiTaxRitsu.Location = New System.Drawing.Point(380, 284)
        Me.lblKonkaiTaxRitsu.Name = "lblKonkaiTaxRitsu"
        Me.lblKonkaiTaxRitsu.Size = New System.Drawing.Size(23, 20)
        Me.lblKonkaiTaxRitsu.TabIndex = 484
        Me.lblKonkaiTaxRitsu.Text = "91,234,567"
        Me.lblKonkaiTaxRitsu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKonkaiTaxRitsu.Visible = False
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.lblKonkaiTaxRitsu)
        Me.Controls.Add(Me.lblKonkaiTaxHasuShori)
        Me.Controls.Add(Me.lblSeikyuKinOLD)
        Me.Controls.Add(Me.lblKurikoshiKinOLD)
        Me.Controls.Add(Me.lblKonkaiSeikyuTaxKinOLD)
        Me.Controls.Add(Me.lblOkaiageKinOLD)
        Me.Controls.Add(Me.lblNukinKinOLD)
        Me.Controls.Add(Me.lblMaeSeikyuKinOLD)
        Me.Controls.Add(Me.lblKonkaiTaxKbn)
        Me.Controls.Add(Me.lblTaxInfo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtKonkaiSeikyuTaxKin)
        Me.Controls.Add(Me.lblKonkaiSeikyuTaxKin)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtKonkaiOkaiageKin)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtKonkaiNukinKin)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtKonkaiMaeSeikyuKin)
        Me.Controls.Add(Me.txtYobiTxt1)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblChoseiGaku)
        Me.Controls.Add(Me.lblUrikakeDatUmu)
        Me.Controls.Add(Me.lblBlcNo)
        Me.Controls.Add(Me.lblChoseigoTemp)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblZanTotalTemp)
        Me.Controls.Add(Me.lblZanTotalTempLbl)
        Me.Controls.Add(Me.lblNyukinTotalTemp)
        Me.Controls.Add(Me.lblNyukinTotalTempLbl)
        Me.Controls.Add(Me.lblSeikyuInfo)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblMaeSeikyuKin)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSeikyuKin)
        Me.Controls.Add(Me.txtEntryGaku)
        Me.Controls.Add(Me.lblOkaiageKin)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblNukinKin)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblKurikoshiKin)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtNotesSecret)
        Me.Controls.Add(Me.lblNyukinDay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.txtCustomerCd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblSeikyuKbn)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtTel_InSideNo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtTel_CellNo)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtTel_FaxNo)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtTelNo)
        Me.Controls.Add(Me.txtBillKubun)
        Me.Controls.Add(Me.txtKbnCustomer)
        Me.Controls.Add(Me.txtKbnTraide)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPostNo)
        Me.Controls.Add(Me.Label1x)
        Me.Controls.Add(Me.txtCutomerName)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lblKonkaiTargetMM)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblKonkaiTargetYYYY)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblDatePrintSeikyusho)
        Me.Controls.Add(Me.Label32)
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SubNyukin"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
