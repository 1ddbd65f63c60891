Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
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
        Me.lblAtenaOutKbn2 = New System.Windows.Forms.Label
        Me.CmbJishaFutanKbn = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtJishaFutanKin = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNyukinGaku = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtNyukinDay = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblTotalKin = New System.Windows.Forms.Label
        Me.lblBlcNo = New System.Windows.Forms.Label
        Me.lblNyukinDay = New System.Windows.Forms.Label
        Me.txtYobiTxt1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblNyukinTotalTemp = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblZanTotalTemp = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtTel_CellNo = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtBillKubun = New System.Windows.Forms.TextBox
        Me.lblSeikyuKbn = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblDatePrintSeikyusho = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblOkaiageKin = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblKurikoshiKin = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblNukinKin = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblMaeSeikyuKin = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblSeikyuKin = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.CmbYobiTxt2 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblKasanFlg = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.Location = New System.Drawing.Point(10, 250)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 265)
        Me.FpSpread1.TabIndex = 23
        Me.FpSpread1.TabStop = False
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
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
        Me.txtTel_InSideNo.Size = New System.Drawing.Size(110, ObjSpdColMax)
        Me.txtTel_InSideNo.TabIndex = 369
        Me.txtTel_InSideNo.TabStop = False
        Me.txtTel_InSideNo.Text = "123456789012"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(330, 100)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, ObjSpdColMax)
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
        Me.txtTel_FaxNo.Size = New System.Drawing.Size(110, ObjSpdColMax)
        Me.txtTel_FaxNo.TabIndex = 350
        Me.txtTel_FaxNo.TabStop = False
        Me.txtTel_FaxNo.Text = "123456789012"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(180, 100)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, ObjSpdColMax)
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
        Me.txtTelNo.Size = New System.Drawing.Size(110, ObjSpdColMax)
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
        Me.txtKbnCustomer.Size = New System.Drawing.Size(100, ObjSpdColMax)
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
        Me.txtKbnTraide.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.txtKbnTraide.TabIndex = 345
        Me.txtKbnTraide.TabStop = False
        Me.txtKbnTraide.Text = "一弐参四"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(70, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(ObjSpdColMax, ObjSpdColMax)
        Me.Label6.TabIndex = 355
        Me.Label6.Text = "〒"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, ObjSpdColMax)
        Me.Label5.TabIndex = 354
        Me.Label5.Text = "電話番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, ObjSpdColMax)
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
        Me.txtPostNo.Size = New System.Drawing.Size(80, ObjSpdColMax)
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
        Me.Label1x.Size = New System.Drawing.Size(60, ObjSpdColMax)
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
        Me.txtNotesSecret.Size = New System.Drawing.Size(710, ObjSpdColMax)
        Me.txtNotesSecret.TabIndex = 374
        Me.txtNotesSecret.TabStop = False
        Me.txtNotesSecret.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈" & _
            "八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, ObjSpdColMax)
        Me.Label13.TabIndex = 377
        Me.Label13.Text = "備考"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, ObjSpdColMax)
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
        Me.txtNotes.Size = New System.Drawing.Size(710, ObjSpdColMax)
        Me.txtNotes.TabIndex = 375
        Me.txtNotes.TabStop = False
        Me.txtNotes.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(310, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, ObjSpdColMax)
        Me.Label23.TabIndex = 383
        Me.Label23.Text = "顧客区分"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(160, 40)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, ObjSpdColMax)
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
        Me.txtCustomerCd.Size = New System.Drawing.Size(90, ObjSpdColMax)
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
        Me.Label4.Size = New System.Drawing.Size(60, ObjSpdColMax)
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
        Me.CmdFkey12.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey11.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey10.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey9.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey8.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey7.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey6.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey5.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey4.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey3.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey2.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        Me.CmdFkey1.Size = New System.Drawing.Size(91, ObjSpdColMax)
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
        'lblAtenaOutKbn2
        '
        Me.lblAtenaOutKbn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAtenaOutKbn2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAtenaOutKbn2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn2.ForeColor = System.Drawing.Color.White
        Me.lblAtenaOutKbn2.Location = New System.Drawing.Point(155, 202)
        Me.lblAtenaOutKbn2.Name = "lblAtenaOutKbn2"
        Me.lblAtenaOutKbn2.Size = New System.Drawing.Size(50, ObjSpdColMax)
        Me.lblAtenaOutKbn2.TabIndex = 391
        Me.lblAtenaOutKbn2.Text = "調整額"
        Me.lblAtenaOutKbn2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbJishaFutanKbn
        '
        Me.CmbJishaFutanKbn.FormattingEnabled = True
        Me.CmbJishaFutanKbn.Location = New System.Drawing.Point(350, 202)
        Me.CmbJishaFutanKbn.Name = "CmbJishaFutanKbn"
        Me.CmbJishaFutanKbn.Size = New System.Drawing.Size(100, ObjSpdColMax)
        Me.CmbJishaFutanKbn.TabIndex = 390
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(290, 202)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, ObjSpdColMax)
        Me.Label28.TabIndex = 389
        Me.Label28.Text = "調整事由"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtJishaFutanKin
        '
        Me.txtJishaFutanKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJishaFutanKin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtJishaFutanKin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJishaFutanKin.Location = New System.Drawing.Point(205, 202)
        Me.txtJishaFutanKin.Name = "txtJishaFutanKin"
        Me.txtJishaFutanKin.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.txtJishaFutanKin.TabIndex = 387
        Me.txtJishaFutanKin.Text = "1,234,567"
        Me.txtJishaFutanKin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(155, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, ObjSpdColMax)
        Me.Label2.TabIndex = 388
        Me.Label2.Text = "入金額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNyukinGaku
        '
        Me.txtNyukinGaku.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNyukinGaku.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNyukinGaku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNyukinGaku.Location = New System.Drawing.Point(205, 181)
        Me.txtNyukinGaku.Name = "txtNyukinGaku"
        Me.txtNyukinGaku.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.txtNyukinGaku.TabIndex = 386
        Me.txtNyukinGaku.Text = "1,234,567"
        Me.txtNyukinGaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(10, 181)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, ObjSpdColMax)
        Me.Label22.TabIndex = 393
        Me.Label22.Text = "入金日"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNyukinDay
        '
        Me.txtNyukinDay.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNyukinDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNyukinDay.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNyukinDay.Location = New System.Drawing.Point(70, 181)
        Me.txtNyukinDay.Name = "txtNyukinDay"
        Me.txtNyukinDay.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.txtNyukinDay.TabIndex = 392
        Me.txtNyukinDay.Text = "yyyy/mm/dd"
        Me.txtNyukinDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(455, 181)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, ObjSpdColMax)
        Me.Label7.TabIndex = 394
        Me.Label7.Text = "合計入金額"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalKin
        '
        Me.lblTotalKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalKin.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalKin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalKin.Location = New System.Drawing.Point(455, 202)
        Me.lblTotalKin.Name = "lblTotalKin"
        Me.lblTotalKin.Size = New System.Drawing.Size(100, ObjSpdColMax)
        Me.lblTotalKin.TabIndex = 395
        Me.lblTotalKin.Text = "91,234,567"
        Me.lblTotalKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBlcNo
        '
        Me.lblBlcNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBlcNo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBlcNo.ForeColor = System.Drawing.Color.Black
        Me.lblBlcNo.Location = New System.Drawing.Point(70, 202)
        Me.lblBlcNo.Name = "lblBlcNo"
        Me.lblBlcNo.Size = New System.Drawing.Size(30, ObjSpdColMax)
        Me.lblBlcNo.TabIndex = 396
        Me.lblBlcNo.Text = "Blc"
        Me.lblBlcNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNyukinDay
        '
        Me.lblNyukinDay.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNyukinDay.ForeColor = System.Drawing.Color.Red
        Me.lblNyukinDay.Location = New System.Drawing.Point(0, 137)
        Me.lblNyukinDay.Name = "lblNyukinDay"
        Me.lblNyukinDay.Size = New System.Drawing.Size(ObjSpdColMax, ObjSpdColMax)
        Me.lblNyukinDay.TabIndex = 397
        Me.lblNyukinDay.Text = "lblNyukinDay"
        Me.lblNyukinDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNyukinDay.Visible = False
        '
        'txtYobiTxt1
        '
        Me.txtYobiTxt1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYobiTxt1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYobiTxt1.Location = New System.Drawing.Point(100, 223)
        Me.txtYobiTxt1.Name = "txtYobiTxt1"
        Me.txtYobiTxt1.Size = New System.Drawing.Size(300, ObjSpdColMax)
        Me.txtYobiTxt1.TabIndex = 398
        Me.txtYobiTxt1.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(10, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, ObjSpdColMax)
        Me.Label8.TabIndex = 399
        Me.Label8.Text = "備考(20文字)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNyukinTotalTemp
        '
        Me.lblNyukinTotalTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNyukinTotalTemp.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNyukinTotalTemp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNyukinTotalTemp.Location = New System.Drawing.Point(680, 202)
        Me.lblNyukinTotalTemp.Name = "lblNyukinTotalTemp"
        Me.lblNyukinTotalTemp.Size = New System.Drawing.Size(100, ObjSpdColMax)
        Me.lblNyukinTotalTemp.TabIndex = 412
        Me.lblNyukinTotalTemp.Text = "91,234,567"
        Me.lblNyukinTotalTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(590, 202)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, ObjSpdColMax)
        Me.Label27.TabIndex = 411
        Me.Label27.Text = "現在入金計"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZanTotalTemp
        '
        Me.lblZanTotalTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZanTotalTemp.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZanTotalTemp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblZanTotalTemp.Location = New System.Drawing.Point(680, 223)
        Me.lblZanTotalTemp.Name = "lblZanTotalTemp"
        Me.lblZanTotalTemp.Size = New System.Drawing.Size(100, ObjSpdColMax)
        Me.lblZanTotalTemp.TabIndex = 414
        Me.lblZanTotalTemp.Text = "91,234,567"
        Me.lblZanTotalTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(590, 223)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, ObjSpdColMax)
        Me.Label30.TabIndex = 413
        Me.Label30.Text = "現在残高"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTel_CellNo
        '
        Me.txtTel_CellNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_CellNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_CellNo.Location = New System.Drawing.Point(560, 100)
        Me.txtTel_CellNo.Name = "txtTel_CellNo"
        Me.txtTel_CellNo.ReadOnly = True
        Me.txtTel_CellNo.Size = New System.Drawing.Size(110, ObjSpdColMax)
        Me.txtTel_CellNo.TabIndex = 368
        Me.txtTel_CellNo.TabStop = False
        Me.txtTel_CellNo.Text = "123456789012345"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(480, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, ObjSpdColMax)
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
        Me.txtBillKubun.Size = New System.Drawing.Size(110, ObjSpdColMax)
        Me.txtBillKubun.TabIndex = 348
        Me.txtBillKubun.TabStop = False
        Me.txtBillKubun.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'lblSeikyuKbn
        '
        Me.lblSeikyuKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuKbn.Location = New System.Drawing.Point(480, 40)
        Me.lblSeikyuKbn.Name = "lblSeikyuKbn"
        Me.lblSeikyuKbn.Size = New System.Drawing.Size(70, ObjSpdColMax)
        Me.lblSeikyuKbn.TabIndex = 379
        Me.lblSeikyuKbn.Text = "請求区分"
        Me.lblSeikyuKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.lblDatePrintSeikyusho)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.lblOkaiageKin)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.lblKurikoshiKin)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.lblNukinKin)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.lblMaeSeikyuKin)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(5, 160)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(780, ObjSpdColMax)
        Me.Panel2.TabIndex = 417
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(5, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(60, ObjSpdColMax)
        Me.Label33.TabIndex = 429
        Me.Label33.Text = "請求情報"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDatePrintSeikyusho
        '
        Me.lblDatePrintSeikyusho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDatePrintSeikyusho.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblDatePrintSeikyusho.ForeColor = System.Drawing.Color.Blue
        Me.lblDatePrintSeikyusho.Location = New System.Drawing.Point(170, 0)
        Me.lblDatePrintSeikyusho.Name = "lblDatePrintSeikyusho"
        Me.lblDatePrintSeikyusho.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.lblDatePrintSeikyusho.TabIndex = 428
        Me.lblDatePrintSeikyusho.Text = "yyyy/mm/dd"
        Me.lblDatePrintSeikyusho.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(70, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, ObjSpdColMax)
        Me.Label32.TabIndex = 427
        Me.Label32.Text = "請求書出力日付"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOkaiageKin
        '
        Me.lblOkaiageKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOkaiageKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblOkaiageKin.ForeColor = System.Drawing.Color.Blue
        Me.lblOkaiageKin.Location = New System.Drawing.Point(690, 0)
        Me.lblOkaiageKin.Name = "lblOkaiageKin"
        Me.lblOkaiageKin.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.lblOkaiageKin.TabIndex = 424
        Me.lblOkaiageKin.Text = "91,234,567"
        Me.lblOkaiageKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(640, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, ObjSpdColMax)
        Me.Label19.TabIndex = 423
        Me.Label19.Text = "買上額"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKurikoshiKin
        '
        Me.lblKurikoshiKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKurikoshiKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblKurikoshiKin.ForeColor = System.Drawing.Color.Blue
        Me.lblKurikoshiKin.Location = New System.Drawing.Point(560, 0)
        Me.lblKurikoshiKin.Name = "lblKurikoshiKin"
        Me.lblKurikoshiKin.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.lblKurikoshiKin.TabIndex = 422
        Me.lblKurikoshiKin.Text = "91,234,567"
        Me.lblKurikoshiKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(510, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, ObjSpdColMax)
        Me.Label16.TabIndex = 421
        Me.Label16.Text = "繰越額"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNukinKin
        '
        Me.lblNukinKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNukinKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblNukinKin.ForeColor = System.Drawing.Color.Blue
        Me.lblNukinKin.Location = New System.Drawing.Point(430, 0)
        Me.lblNukinKin.Name = "lblNukinKin"
        Me.lblNukinKin.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.lblNukinKin.TabIndex = 420
        Me.lblNukinKin.Text = "91,234,567"
        Me.lblNukinKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(380, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, ObjSpdColMax)
        Me.Label14.TabIndex = 419
        Me.Label14.Text = "入金額"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMaeSeikyuKin
        '
        Me.lblMaeSeikyuKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMaeSeikyuKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!)
        Me.lblMaeSeikyuKin.ForeColor = System.Drawing.Color.Blue
        Me.lblMaeSeikyuKin.Location = New System.Drawing.Point(300, 0)
        Me.lblMaeSeikyuKin.Name = "lblMaeSeikyuKin"
        Me.lblMaeSeikyuKin.Size = New System.Drawing.Size(80, ObjSpdColMax)
        Me.lblMaeSeikyuKin.TabIndex = 418
        Me.lblMaeSeikyuKin.Text = "91,234,567"
        Me.lblMaeSeikyuKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(250, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, ObjSpdColMax)
        Me.Label10.TabIndex = 417
        Me.Label10.Text = "前請求"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSeikyuKin
        '
        Me.lblSeikyuKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSeikyuKin.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuKin.ForeColor = System.Drawing.Color.Blue
        Me.lblSeikyuKin.Location = New System.Drawing.Point(680, 181)
        Me.lblSeikyuKin.Name = "lblSeikyuKin"
        Me.lblSeikyuKin.Size = New System.Drawing.Size(100, ObjSpdColMax)
        Me.lblSeikyuKin.TabIndex = 428
        Me.lblSeikyuKin.Text = "91,234,567"
        Me.lblSeikyuKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(590, 181)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, ObjSpdColMax)
        Me.Label21.TabIndex = 427
        Me.Label21.Text = "今回請求"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbYobiTxt2
        '
        Me.CmbYobiTxt2.FormattingEnabled = True
        Me.CmbYobiTxt2.Location = New System.Drawing.Point(350, 181)
        Me.CmbYobiTxt2.Name = "CmbYobiTxt2"
        Me.CmbYobiTxt2.Size = New System.Drawing.Size(100, ObjSpdColMax)
        Me.CmbYobiTxt2.TabIndex = 430
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(290, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, ObjSpdColMax)
        Me.Label1.TabIndex = 429
        Me.Label1.Text = "入金区分"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKasanFlg
        '
        Me.lblKasanFlg.AutoSize = True
        Me.lblKasanFlg.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKasanFlg.ForeColor = System.Drawing.Color.Red
        Me.lblKasanFlg.Location = New System.Drawing.Point(460, 230)
        Me.lblKasanFlg.Name = "lblKasanFlg"
        Me.lblKasanFlg.Size = New System.Drawing.Size(112, 14)
        Me.lblKasanFlg.TabIndex = 431
        Me.lblKasanFlg.Text = "加算済：変更不可"
        Me.lblKasanFlg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(10, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, ObjSpdColMax)
        Me.Label9.TabIndex = 432
        Me.Label9.Text = "枝No"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblKasanFlg)
        Me.Controls.Add(Me.CmbYobiTxt2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSeikyuKin)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblZanTotalTemp)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblNyukinTotalTemp)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtNotesSecret)
        Me.Controls.Add(Me.txtYobiTxt1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblNyukinDay)
        Me.Controls.Add(Me.lblBlcNo)
        Me.Controls.Add(Me.lblTotalKin)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtNyukinDay)
        Me.Controls.Add(Me.lblAtenaOutKbn2)
        Me.Controls.Add(Me.CmbJishaFutanKbn)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtJishaFutanKin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNyukinGaku)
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
        Me.Controls.Add(Me.FpSpread1)
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SubNyukin"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
