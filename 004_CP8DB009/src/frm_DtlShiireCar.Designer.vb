Partial Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel007 = New System.Windows.Forms.Panel
        Me.lblPic1 = New System.Windows.Forms.Label
        Me.lblPic2 = New System.Windows.Forms.Label
        Me.lblPic3 = New System.Windows.Forms.Label
        Me.lblPic4 = New System.Windows.Forms.Label
        Me.lblPic5 = New System.Windows.Forms.Label
        Me.BtnPic5 = New System.Windows.Forms.Button
        Me.PicImage5 = New System.Windows.Forms.PictureBox
        Me.BtnPic4 = New System.Windows.Forms.Button
        Me.PicImage4 = New System.Windows.Forms.PictureBox
        Me.BtnPic3 = New System.Windows.Forms.Button
        Me.PicImage3 = New System.Windows.Forms.PictureBox
        Me.BtnPic2 = New System.Windows.Forms.Button
        Me.PicImage2 = New System.Windows.Forms.PictureBox
        Me.BtnPic1 = New System.Windows.Forms.Button
        Me.PicImage1 = New System.Windows.Forms.PictureBox
        Me.Panel008 = New System.Windows.Forms.Panel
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
        Me.Panel005 = New System.Windows.Forms.Panel
        Me.CmbConfirmDoc = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbStaffName = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel001 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtSokoKyoriShiire = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblShiresakiName = New System.Windows.Forms.Label
        Me.lblShiresakiCd = New System.Windows.Forms.Label
        Me.CmdCust00 = New System.Windows.Forms.Button
        Me.Label59 = New System.Windows.Forms.Label
        Me.Panel006 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtHoshoKyori = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtHoshoMonths = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.CmbHoshoKbn = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Panel004 = New System.Windows.Forms.Panel
        Me.CmbTaShireNaiyo9 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo8 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo7 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo6 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo5 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo4 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo3 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo2 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo1 = New System.Windows.Forms.ComboBox
        Me.CmbTaShireNaiyo0 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.CmdDel10 = New System.Windows.Forms.Button
        Me.CmdDel09 = New System.Windows.Forms.Button
        Me.CmdDel08 = New System.Windows.Forms.Button
        Me.CmdDel07 = New System.Windows.Forms.Button
        Me.CmdDel06 = New System.Windows.Forms.Button
        Me.CmdDel05 = New System.Windows.Forms.Button
        Me.CmdDel04 = New System.Windows.Forms.Button
        Me.CmdDel03 = New System.Windows.Forms.Button
        Me.CmdDel02 = New System.Windows.Forms.Button
        Me.CmdDel01 = New System.Windows.Forms.Button
        Me.lblTaShiresakiCd9 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd8 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd7 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd6 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd5 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd4 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd3 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd2 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd1 = New System.Windows.Forms.Label
        Me.lblTaShiresakiCd0 = New System.Windows.Forms.Label
        Me.txtTaShireMoney9 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn9 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName9 = New System.Windows.Forms.Label
        Me.txtTaShireMoney8 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn8 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName8 = New System.Windows.Forms.Label
        Me.txtTaShireMoney7 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn7 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName7 = New System.Windows.Forms.Label
        Me.txtTaShireMoney6 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn6 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName6 = New System.Windows.Forms.Label
        Me.txtTaShireMoney5 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn5 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName5 = New System.Windows.Forms.Label
        Me.txtTaShireMoney4 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn4 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName4 = New System.Windows.Forms.Label
        Me.txtTaShireMoney3 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn3 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName3 = New System.Windows.Forms.Label
        Me.txtTaShireMoney2 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn2 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName2 = New System.Windows.Forms.Label
        Me.txtTaShireMoney1 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn1 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName1 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtTaShireMoney0 = New System.Windows.Forms.TextBox
        Me.CmbTaShireTaxKbn0 = New System.Windows.Forms.ComboBox
        Me.lblTaShiresakiName0 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtTaShireDate4 = New System.Windows.Forms.TextBox
        Me.txtTaShireDate3 = New System.Windows.Forms.TextBox
        Me.txtTaShireDate2 = New System.Windows.Forms.TextBox
        Me.txtTaShireDate1 = New System.Windows.Forms.TextBox
        Me.txtTaShireDate0 = New System.Windows.Forms.TextBox
        Me.txtTaShireDate9 = New System.Windows.Forms.TextBox
        Me.CmdCustT9 = New System.Windows.Forms.Button
        Me.CmdCustT8 = New System.Windows.Forms.Button
        Me.CmdCustT7 = New System.Windows.Forms.Button
        Me.CmdCustT6 = New System.Windows.Forms.Button
        Me.CmdCustT5 = New System.Windows.Forms.Button
        Me.CmdCustT4 = New System.Windows.Forms.Button
        Me.CmdCustT3 = New System.Windows.Forms.Button
        Me.CmdCustT2 = New System.Windows.Forms.Button
        Me.CmdCustT1 = New System.Windows.Forms.Button
        Me.CmdCustT0 = New System.Windows.Forms.Button
        Me.txtTaShireDate8 = New System.Windows.Forms.TextBox
        Me.txtTaShireDate7 = New System.Windows.Forms.TextBox
        Me.txtTaShireDate6 = New System.Windows.Forms.TextBox
        Me.txtTaShireDate5 = New System.Windows.Forms.TextBox
        Me.Panel002 = New System.Windows.Forms.Panel
        Me.txtSecretNotes = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.CmbShuriRekiUmu = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.CmbHoshoDocUmu = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbManualUmu = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.CmbTenkenboUmu = New System.Windows.Forms.ComboBox
        Me.Panel003 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDateSaled = New System.Windows.Forms.TextBox
        Me.txtDateOrder = New System.Windows.Forms.TextBox
        Me.txtDateEstimate = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbCarPrice = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtJidoshaShutokuZei = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.CmbShiyoKbn = New System.Windows.Forms.ComboBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.txtSalePrice2 = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.txtSeibiHiyo = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.CmbShireKbn = New System.Windows.Forms.ComboBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.lblShireTax = New System.Windows.Forms.Label
        Me.lblTaxInfo = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.txtShireTaxRitsu = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.CmbRakusatsuRyoTaxKbn = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.CmbUnpanHiyoTaxKbn = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.CmbHontaiPriceTaxKbn = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblShirePrice = New System.Windows.Forms.Label
        Me.lblTotalPrice = New System.Windows.Forms.Label
        Me.txtRakusatsuRyo = New System.Windows.Forms.TextBox
        Me.txtHokenRyo = New System.Windows.Forms.TextBox
        Me.txtRecycleDepoMoney = New System.Windows.Forms.TextBox
        Me.txtMichokaJidoshaZei = New System.Windows.Forms.TextBox
        Me.txtUnpanHiyo = New System.Windows.Forms.TextBox
        Me.txtSalePrice = New System.Windows.Forms.TextBox
        Me.txtHontaiShirePrice = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel007.SuspendLayout()
        CType(Me.PicImage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel008.SuspendLayout()
        Me.Panel005.SuspendLayout()
        Me.Panel001.SuspendLayout()
        Me.Panel006.SuspendLayout()
        Me.Panel004.SuspendLayout()
        Me.Panel002.SuspendLayout()
        Me.Panel003.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel007
        '
        Me.Panel007.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel007.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel007.Controls.Add(Me.lblPic1)
        Me.Panel007.Controls.Add(Me.lblPic2)
        Me.Panel007.Controls.Add(Me.lblPic3)
        Me.Panel007.Controls.Add(Me.lblPic4)
        Me.Panel007.Controls.Add(Me.lblPic5)
        Me.Panel007.Controls.Add(Me.BtnPic5)
        Me.Panel007.Controls.Add(Me.PicImage5)
        Me.Panel007.Controls.Add(Me.BtnPic4)
        Me.Panel007.Controls.Add(Me.PicImage4)
        Me.Panel007.Controls.Add(Me.BtnPic3)
        Me.Panel007.Controls.Add(Me.PicImage3)
        Me.Panel007.Controls.Add(Me.BtnPic2)
        Me.Panel007.Controls.Add(Me.PicImage2)
        Me.Panel007.Controls.Add(Me.BtnPic1)
        Me.Panel007.Controls.Add(Me.PicImage1)
        Me.Panel007.Location = New System.Drawing.Point(280, 425)
        Me.Panel007.Name = "Panel007"
        Me.Panel007.Size = New System.Drawing.Size(505, 95)
        Me.Panel007.TabIndex = 342
        '
        'lblPic1
        '
        Me.lblPic1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.lblPic1.Location = New System.Drawing.Point(5, 5)
        Me.lblPic1.Name = "lblPic1"
        Me.lblPic1.Size = New System.Drawing.Size(90, 60)
        Me.lblPic1.TabIndex = 14
        Me.lblPic1.Text = "設定した画像ファイルがありません"
        Me.lblPic1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPic2
        '
        Me.lblPic2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.lblPic2.Location = New System.Drawing.Point(105, 5)
        Me.lblPic2.Name = "lblPic2"
        Me.lblPic2.Size = New System.Drawing.Size(90, 60)
        Me.lblPic2.TabIndex = 13
        Me.lblPic2.Text = "設定した画像ファイルがありません"
        Me.lblPic2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPic3
        '
        Me.lblPic3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.lblPic3.Location = New System.Drawing.Point(205, 5)
        Me.lblPic3.Name = "lblPic3"
        Me.lblPic3.Size = New System.Drawing.Size(90, 60)
        Me.lblPic3.TabIndex = 12
        Me.lblPic3.Text = "設定した画像ファイルがありません"
        Me.lblPic3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPic4
        '
        Me.lblPic4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.lblPic4.Location = New System.Drawing.Point(305, 5)
        Me.lblPic4.Name = "lblPic4"
        Me.lblPic4.Size = New System.Drawing.Size(90, 60)
        Me.lblPic4.TabIndex = 11
        Me.lblPic4.Text = "設定した画像ファイルがありません"
        Me.lblPic4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPic5
        '
        Me.lblPic5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.lblPic5.Location = New System.Drawing.Point(405, 5)
        Me.lblPic5.Name = "lblPic5"
        Me.lblPic5.Size = New System.Drawing.Size(90, 60)
        Me.lblPic5.TabIndex = 10
        Me.lblPic5.Text = "画像設定していません"
        Me.lblPic5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnPic5
        '
        Me.BtnPic5.Location = New System.Drawing.Point(405, 70)
        Me.BtnPic5.Name = "BtnPic5"
        Me.BtnPic5.Size = New System.Drawing.Size(90, 20)
        Me.BtnPic5.TabIndex = 9
        Me.BtnPic5.TabStop = False
        Me.BtnPic5.Text = "SHIFT+F5:表示"
        Me.BtnPic5.UseVisualStyleBackColor = True
        '
        'PicImage5
        '
        Me.PicImage5.Location = New System.Drawing.Point(400, 0)
        Me.PicImage5.Name = "PicImage5"
        Me.PicImage5.Size = New System.Drawing.Size(100, 70)
        Me.PicImage5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage5.TabIndex = 8
        Me.PicImage5.TabStop = False
        '
        'BtnPic4
        '
        Me.BtnPic4.Location = New System.Drawing.Point(305, 70)
        Me.BtnPic4.Name = "BtnPic4"
        Me.BtnPic4.Size = New System.Drawing.Size(90, 20)
        Me.BtnPic4.TabIndex = 7
        Me.BtnPic4.TabStop = False
        Me.BtnPic4.Text = "SHIFT+F4:表示"
        Me.BtnPic4.UseVisualStyleBackColor = True
        '
        'PicImage4
        '
        Me.PicImage4.Location = New System.Drawing.Point(300, 0)
        Me.PicImage4.Name = "PicImage4"
        Me.PicImage4.Size = New System.Drawing.Size(100, 70)
        Me.PicImage4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage4.TabIndex = 6
        Me.PicImage4.TabStop = False
        '
        'BtnPic3
        '
        Me.BtnPic3.Location = New System.Drawing.Point(205, 70)
        Me.BtnPic3.Name = "BtnPic3"
        Me.BtnPic3.Size = New System.Drawing.Size(90, 20)
        Me.BtnPic3.TabIndex = 5
        Me.BtnPic3.TabStop = False
        Me.BtnPic3.Text = "SHIFT+F3:表示"
        Me.BtnPic3.UseVisualStyleBackColor = True
        '
        'PicImage3
        '
        Me.PicImage3.Location = New System.Drawing.Point(200, 0)
        Me.PicImage3.Name = "PicImage3"
        Me.PicImage3.Size = New System.Drawing.Size(100, 70)
        Me.PicImage3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage3.TabIndex = 4
        Me.PicImage3.TabStop = False
        '
        'BtnPic2
        '
        Me.BtnPic2.Location = New System.Drawing.Point(105, 70)
        Me.BtnPic2.Name = "BtnPic2"
        Me.BtnPic2.Size = New System.Drawing.Size(90, 20)
        Me.BtnPic2.TabIndex = 3
        Me.BtnPic2.TabStop = False
        Me.BtnPic2.Text = "SHIFT+F2:表示"
        Me.BtnPic2.UseVisualStyleBackColor = True
        '
        'PicImage2
        '
        Me.PicImage2.Location = New System.Drawing.Point(100, 0)
        Me.PicImage2.Name = "PicImage2"
        Me.PicImage2.Size = New System.Drawing.Size(100, 70)
        Me.PicImage2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage2.TabIndex = 2
        Me.PicImage2.TabStop = False
        '
        'BtnPic1
        '
        Me.BtnPic1.Location = New System.Drawing.Point(5, 70)
        Me.BtnPic1.Name = "BtnPic1"
        Me.BtnPic1.Size = New System.Drawing.Size(90, 20)
        Me.BtnPic1.TabIndex = 1
        Me.BtnPic1.TabStop = False
        Me.BtnPic1.Text = "SHIFT+F1:表示"
        Me.BtnPic1.UseVisualStyleBackColor = True
        '
        'PicImage1
        '
        Me.PicImage1.Location = New System.Drawing.Point(0, 0)
        Me.PicImage1.Name = "PicImage1"
        Me.PicImage1.Size = New System.Drawing.Size(100, 70)
        Me.PicImage1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage1.TabIndex = 0
        Me.PicImage1.TabStop = False
        '
        'Panel008
        '
        Me.Panel008.BackColor = System.Drawing.Color.Transparent
        Me.Panel008.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel008.Controls.Add(Me.CmdFkey12)
        Me.Panel008.Controls.Add(Me.CmdFkey11)
        Me.Panel008.Controls.Add(Me.CmdFkey10)
        Me.Panel008.Controls.Add(Me.CmdFkey9)
        Me.Panel008.Controls.Add(Me.CmdFkey8)
        Me.Panel008.Controls.Add(Me.CmdFkey7)
        Me.Panel008.Controls.Add(Me.CmdFkey6)
        Me.Panel008.Controls.Add(Me.CmdFkey5)
        Me.Panel008.Controls.Add(Me.CmdFkey4)
        Me.Panel008.Controls.Add(Me.CmdFkey3)
        Me.Panel008.Controls.Add(Me.CmdFkey2)
        Me.Panel008.Controls.Add(Me.CmdFkey1)
        Me.Panel008.Location = New System.Drawing.Point(5, 525)
        Me.Panel008.Name = "Panel008"
        Me.Panel008.Size = New System.Drawing.Size(790, 33)
        Me.Panel008.TabIndex = 313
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
        'Panel005
        '
        Me.Panel005.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel005.Controls.Add(Me.CmbConfirmDoc)
        Me.Panel005.Controls.Add(Me.Label3)
        Me.Panel005.Controls.Add(Me.CmbStaffName)
        Me.Panel005.Controls.Add(Me.Label5)
        Me.Panel005.Location = New System.Drawing.Point(5, 425)
        Me.Panel005.Name = "Panel005"
        Me.Panel005.Size = New System.Drawing.Size(275, 47)
        Me.Panel005.TabIndex = 373
        '
        'CmbConfirmDoc
        '
        Me.CmbConfirmDoc.BackColor = System.Drawing.SystemColors.Window
        Me.CmbConfirmDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbConfirmDoc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbConfirmDoc.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbConfirmDoc.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbConfirmDoc.Location = New System.Drawing.Point(75, 23)
        Me.CmbConfirmDoc.Name = "CmbConfirmDoc"
        Me.CmbConfirmDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbConfirmDoc.Size = New System.Drawing.Size(190, 20)
        Me.CmbConfirmDoc.TabIndex = 515
        Me.CmbConfirmDoc.Text = "１２３４５６"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 513
        Me.Label3.Text = "確認書類等"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbStaffName
        '
        Me.CmbStaffName.BackColor = System.Drawing.SystemColors.Window
        Me.CmbStaffName.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbStaffName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbStaffName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbStaffName.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbStaffName.Location = New System.Drawing.Point(75, 3)
        Me.CmbStaffName.Name = "CmbStaffName"
        Me.CmbStaffName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbStaffName.Size = New System.Drawing.Size(120, 20)
        Me.CmbStaffName.TabIndex = 511
        Me.CmbStaffName.Text = "１２３４５６"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.TabIndex = 512
        Me.Label5.Text = "仕入担当者"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel001
        '
        Me.Panel001.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel001.Controls.Add(Me.Label29)
        Me.Panel001.Controls.Add(Me.txtSokoKyoriShiire)
        Me.Panel001.Controls.Add(Me.Label30)
        Me.Panel001.Controls.Add(Me.lblShiresakiName)
        Me.Panel001.Controls.Add(Me.lblShiresakiCd)
        Me.Panel001.Controls.Add(Me.CmdCust00)
        Me.Panel001.Controls.Add(Me.Label59)
        Me.Panel001.Location = New System.Drawing.Point(5, 20)
        Me.Panel001.Name = "Panel001"
        Me.Panel001.Size = New System.Drawing.Size(780, 30)
        Me.Panel001.TabIndex = 417
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(745, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(25, 20)
        Me.Label29.TabIndex = 401
        Me.Label29.Text = "Km"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSokoKyoriShiire
        '
        Me.txtSokoKyoriShiire.AcceptsReturn = True
        Me.txtSokoKyoriShiire.BackColor = System.Drawing.SystemColors.Window
        Me.txtSokoKyoriShiire.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSokoKyoriShiire.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSokoKyoriShiire.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSokoKyoriShiire.Location = New System.Drawing.Point(670, 5)
        Me.txtSokoKyoriShiire.MaxLength = 0
        Me.txtSokoKyoriShiire.Name = "txtSokoKyoriShiire"
        Me.txtSokoKyoriShiire.ReadOnly = True
        Me.txtSokoKyoriShiire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSokoKyoriShiire.Size = New System.Drawing.Size(75, 19)
        Me.txtSokoKyoriShiire.TabIndex = 400
        Me.txtSokoKyoriShiire.Text = "1,234,567"
        Me.txtSokoKyoriShiire.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(575, 5)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(95, 20)
        Me.Label30.TabIndex = 399
        Me.Label30.Text = "仕入時走行距離"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShiresakiName
        '
        Me.lblShiresakiName.BackColor = System.Drawing.Color.Transparent
        Me.lblShiresakiName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShiresakiName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShiresakiName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblShiresakiName.Location = New System.Drawing.Point(200, 5)
        Me.lblShiresakiName.Name = "lblShiresakiName"
        Me.lblShiresakiName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShiresakiName.Size = New System.Drawing.Size(370, 20)
        Me.lblShiresakiName.TabIndex = 366
        Me.lblShiresakiName.Text = "1234567890"
        Me.lblShiresakiName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShiresakiCd
        '
        Me.lblShiresakiCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShiresakiCd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShiresakiCd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShiresakiCd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblShiresakiCd.Location = New System.Drawing.Point(130, 5)
        Me.lblShiresakiCd.Name = "lblShiresakiCd"
        Me.lblShiresakiCd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShiresakiCd.Size = New System.Drawing.Size(70, 20)
        Me.lblShiresakiCd.TabIndex = 365
        Me.lblShiresakiCd.Text = "1234567890"
        Me.lblShiresakiCd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdCust00
        '
        Me.CmdCust00.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCust00.ForeColor = System.Drawing.Color.Blue
        Me.CmdCust00.Location = New System.Drawing.Point(75, 5)
        Me.CmdCust00.Name = "CmdCust00"
        Me.CmdCust00.Size = New System.Drawing.Size(55, 20)
        Me.CmdCust00.TabIndex = 364
        Me.CmdCust00.TabStop = False
        Me.CmdCust00.Text = "F5:選択"
        Me.CmdCust00.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(5, 5)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(70, 20)
        Me.Label59.TabIndex = 363
        Me.Label59.Text = "車両仕入先"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel006
        '
        Me.Panel006.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel006.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel006.Controls.Add(Me.Label27)
        Me.Panel006.Controls.Add(Me.txtHoshoKyori)
        Me.Panel006.Controls.Add(Me.Label26)
        Me.Panel006.Controls.Add(Me.txtHoshoMonths)
        Me.Panel006.Controls.Add(Me.Label24)
        Me.Panel006.Controls.Add(Me.CmbHoshoKbn)
        Me.Panel006.Controls.Add(Me.Label25)
        Me.Panel006.Location = New System.Drawing.Point(5, 472)
        Me.Panel006.Name = "Panel006"
        Me.Panel006.Size = New System.Drawing.Size(275, 48)
        Me.Panel006.TabIndex = 418
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(229, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(40, 20)
        Me.Label27.TabIndex = 403
        Me.Label27.Text = "Kmまで"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHoshoKyori
        '
        Me.txtHoshoKyori.AcceptsReturn = True
        Me.txtHoshoKyori.BackColor = System.Drawing.SystemColors.Window
        Me.txtHoshoKyori.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHoshoKyori.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHoshoKyori.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHoshoKyori.Location = New System.Drawing.Point(179, 23)
        Me.txtHoshoKyori.MaxLength = 0
        Me.txtHoshoKyori.Name = "txtHoshoKyori"
        Me.txtHoshoKyori.ReadOnly = True
        Me.txtHoshoKyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHoshoKyori.Size = New System.Drawing.Size(50, 19)
        Me.txtHoshoKyori.TabIndex = 402
        Me.txtHoshoKyori.Text = "1,234,567"
        Me.txtHoshoKyori.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(75, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(104, 20)
        Me.Label26.TabIndex = 401
        Me.Label26.Text = "ケ月または走行距離"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHoshoMonths
        '
        Me.txtHoshoMonths.AcceptsReturn = True
        Me.txtHoshoMonths.BackColor = System.Drawing.SystemColors.Window
        Me.txtHoshoMonths.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHoshoMonths.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHoshoMonths.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHoshoMonths.Location = New System.Drawing.Point(52, 23)
        Me.txtHoshoMonths.MaxLength = 0
        Me.txtHoshoMonths.Name = "txtHoshoMonths"
        Me.txtHoshoMonths.ReadOnly = True
        Me.txtHoshoMonths.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHoshoMonths.Size = New System.Drawing.Size(23, 19)
        Me.txtHoshoMonths.TabIndex = 399
        Me.txtHoshoMonths.Text = "99"
        Me.txtHoshoMonths.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(3, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(49, 20)
        Me.Label24.TabIndex = 400
        Me.Label24.Text = "納車から"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbHoshoKbn
        '
        Me.CmbHoshoKbn.FormattingEnabled = True
        Me.CmbHoshoKbn.Location = New System.Drawing.Point(103, 3)
        Me.CmbHoshoKbn.Name = "CmbHoshoKbn"
        Me.CmbHoshoKbn.Size = New System.Drawing.Size(60, 20)
        Me.CmbHoshoKbn.TabIndex = 396
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 20)
        Me.Label25.TabIndex = 397
        Me.Label25.Text = "販売時保証有無"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel004
        '
        Me.Panel004.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo9)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo8)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo7)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo6)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo5)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo4)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo3)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo2)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo1)
        Me.Panel004.Controls.Add(Me.CmbTaShireNaiyo0)
        Me.Panel004.Controls.Add(Me.Label12)
        Me.Panel004.Controls.Add(Me.CmdDel10)
        Me.Panel004.Controls.Add(Me.CmdDel09)
        Me.Panel004.Controls.Add(Me.CmdDel08)
        Me.Panel004.Controls.Add(Me.CmdDel07)
        Me.Panel004.Controls.Add(Me.CmdDel06)
        Me.Panel004.Controls.Add(Me.CmdDel05)
        Me.Panel004.Controls.Add(Me.CmdDel04)
        Me.Panel004.Controls.Add(Me.CmdDel03)
        Me.Panel004.Controls.Add(Me.CmdDel02)
        Me.Panel004.Controls.Add(Me.CmdDel01)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd9)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd8)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd7)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd6)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd5)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd4)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd3)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd2)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd1)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiCd0)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney9)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn9)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName9)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney8)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn8)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName8)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney7)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn7)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName7)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney6)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn6)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName6)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney5)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn5)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName5)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney4)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn4)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName4)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney3)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn3)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName3)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney2)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn2)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName2)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney1)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn1)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName1)
        Me.Panel004.Controls.Add(Me.Label57)
        Me.Panel004.Controls.Add(Me.Label56)
        Me.Panel004.Controls.Add(Me.Label55)
        Me.Panel004.Controls.Add(Me.txtTaShireMoney0)
        Me.Panel004.Controls.Add(Me.CmbTaShireTaxKbn0)
        Me.Panel004.Controls.Add(Me.lblTaShiresakiName0)
        Me.Panel004.Controls.Add(Me.Label51)
        Me.Panel004.Controls.Add(Me.Label52)
        Me.Panel004.Controls.Add(Me.txtTaShireDate4)
        Me.Panel004.Controls.Add(Me.txtTaShireDate3)
        Me.Panel004.Controls.Add(Me.txtTaShireDate2)
        Me.Panel004.Controls.Add(Me.txtTaShireDate1)
        Me.Panel004.Controls.Add(Me.txtTaShireDate0)
        Me.Panel004.Controls.Add(Me.txtTaShireDate9)
        Me.Panel004.Controls.Add(Me.CmdCustT9)
        Me.Panel004.Controls.Add(Me.CmdCustT8)
        Me.Panel004.Controls.Add(Me.CmdCustT7)
        Me.Panel004.Controls.Add(Me.CmdCustT6)
        Me.Panel004.Controls.Add(Me.CmdCustT5)
        Me.Panel004.Controls.Add(Me.CmdCustT4)
        Me.Panel004.Controls.Add(Me.CmdCustT3)
        Me.Panel004.Controls.Add(Me.CmdCustT2)
        Me.Panel004.Controls.Add(Me.CmdCustT1)
        Me.Panel004.Controls.Add(Me.CmdCustT0)
        Me.Panel004.Controls.Add(Me.txtTaShireDate8)
        Me.Panel004.Controls.Add(Me.txtTaShireDate7)
        Me.Panel004.Controls.Add(Me.txtTaShireDate6)
        Me.Panel004.Controls.Add(Me.txtTaShireDate5)
        Me.Panel004.Location = New System.Drawing.Point(5, 200)
        Me.Panel004.Name = "Panel004"
        Me.Panel004.Size = New System.Drawing.Size(780, 225)
        Me.Panel004.TabIndex = 429
        '
        'CmbTaShireNaiyo9
        '
        Me.CmbTaShireNaiyo9.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo9.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo9.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo9.Location = New System.Drawing.Point(360, 200)
        Me.CmbTaShireNaiyo9.Name = "CmbTaShireNaiyo9"
        Me.CmbTaShireNaiyo9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo9.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo9.TabIndex = 544
        Me.CmbTaShireNaiyo9.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo8
        '
        Me.CmbTaShireNaiyo8.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo8.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo8.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo8.Location = New System.Drawing.Point(360, 180)
        Me.CmbTaShireNaiyo8.Name = "CmbTaShireNaiyo8"
        Me.CmbTaShireNaiyo8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo8.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo8.TabIndex = 543
        Me.CmbTaShireNaiyo8.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo7
        '
        Me.CmbTaShireNaiyo7.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo7.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo7.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo7.Location = New System.Drawing.Point(360, 160)
        Me.CmbTaShireNaiyo7.Name = "CmbTaShireNaiyo7"
        Me.CmbTaShireNaiyo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo7.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo7.TabIndex = 542
        Me.CmbTaShireNaiyo7.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo6
        '
        Me.CmbTaShireNaiyo6.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo6.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo6.Location = New System.Drawing.Point(360, 140)
        Me.CmbTaShireNaiyo6.Name = "CmbTaShireNaiyo6"
        Me.CmbTaShireNaiyo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo6.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo6.TabIndex = 541
        Me.CmbTaShireNaiyo6.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo5
        '
        Me.CmbTaShireNaiyo5.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo5.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo5.Location = New System.Drawing.Point(360, 120)
        Me.CmbTaShireNaiyo5.Name = "CmbTaShireNaiyo5"
        Me.CmbTaShireNaiyo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo5.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo5.TabIndex = 540
        Me.CmbTaShireNaiyo5.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo4
        '
        Me.CmbTaShireNaiyo4.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo4.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo4.Location = New System.Drawing.Point(360, 100)
        Me.CmbTaShireNaiyo4.Name = "CmbTaShireNaiyo4"
        Me.CmbTaShireNaiyo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo4.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo4.TabIndex = 539
        Me.CmbTaShireNaiyo4.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo3
        '
        Me.CmbTaShireNaiyo3.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo3.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo3.Location = New System.Drawing.Point(360, 80)
        Me.CmbTaShireNaiyo3.Name = "CmbTaShireNaiyo3"
        Me.CmbTaShireNaiyo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo3.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo3.TabIndex = 538
        Me.CmbTaShireNaiyo3.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo2
        '
        Me.CmbTaShireNaiyo2.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo2.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo2.Location = New System.Drawing.Point(360, 60)
        Me.CmbTaShireNaiyo2.Name = "CmbTaShireNaiyo2"
        Me.CmbTaShireNaiyo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo2.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo2.TabIndex = 537
        Me.CmbTaShireNaiyo2.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo1
        '
        Me.CmbTaShireNaiyo1.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo1.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo1.Location = New System.Drawing.Point(360, 40)
        Me.CmbTaShireNaiyo1.Name = "CmbTaShireNaiyo1"
        Me.CmbTaShireNaiyo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo1.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo1.TabIndex = 536
        Me.CmbTaShireNaiyo1.Text = "１２３４５６"
        '
        'CmbTaShireNaiyo0
        '
        Me.CmbTaShireNaiyo0.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireNaiyo0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireNaiyo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireNaiyo0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireNaiyo0.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireNaiyo0.Location = New System.Drawing.Point(360, 20)
        Me.CmbTaShireNaiyo0.Name = "CmbTaShireNaiyo0"
        Me.CmbTaShireNaiyo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTaShireNaiyo0.Size = New System.Drawing.Size(250, 20)
        Me.CmbTaShireNaiyo0.TabIndex = 535
        Me.CmbTaShireNaiyo0.Text = "１２３４５６"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(730, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(45, 18)
        Me.Label12.TabIndex = 534
        Me.Label12.Text = "削除"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdDel10
        '
        Me.CmdDel10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel10.ForeColor = System.Drawing.Color.Red
        Me.CmdDel10.Location = New System.Drawing.Point(730, 200)
        Me.CmdDel10.Name = "CmdDel10"
        Me.CmdDel10.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel10.TabIndex = 533
        Me.CmdDel10.TabStop = False
        Me.CmdDel10.Text = "削除"
        Me.CmdDel10.UseVisualStyleBackColor = False
        '
        'CmdDel09
        '
        Me.CmdDel09.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel09.ForeColor = System.Drawing.Color.Red
        Me.CmdDel09.Location = New System.Drawing.Point(730, 180)
        Me.CmdDel09.Name = "CmdDel09"
        Me.CmdDel09.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel09.TabIndex = 532
        Me.CmdDel09.TabStop = False
        Me.CmdDel09.Text = "削除"
        Me.CmdDel09.UseVisualStyleBackColor = False
        '
        'CmdDel08
        '
        Me.CmdDel08.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel08.ForeColor = System.Drawing.Color.Red
        Me.CmdDel08.Location = New System.Drawing.Point(730, 160)
        Me.CmdDel08.Name = "CmdDel08"
        Me.CmdDel08.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel08.TabIndex = 531
        Me.CmdDel08.TabStop = False
        Me.CmdDel08.Text = "削除"
        Me.CmdDel08.UseVisualStyleBackColor = False
        '
        'CmdDel07
        '
        Me.CmdDel07.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel07.ForeColor = System.Drawing.Color.Red
        Me.CmdDel07.Location = New System.Drawing.Point(730, 140)
        Me.CmdDel07.Name = "CmdDel07"
        Me.CmdDel07.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel07.TabIndex = 530
        Me.CmdDel07.TabStop = False
        Me.CmdDel07.Text = "削除"
        Me.CmdDel07.UseVisualStyleBackColor = False
        '
        'CmdDel06
        '
        Me.CmdDel06.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel06.ForeColor = System.Drawing.Color.Red
        Me.CmdDel06.Location = New System.Drawing.Point(730, 120)
        Me.CmdDel06.Name = "CmdDel06"
        Me.CmdDel06.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel06.TabIndex = 529
        Me.CmdDel06.TabStop = False
        Me.CmdDel06.Text = "削除"
        Me.CmdDel06.UseVisualStyleBackColor = False
        '
        'CmdDel05
        '
        Me.CmdDel05.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel05.ForeColor = System.Drawing.Color.Red
        Me.CmdDel05.Location = New System.Drawing.Point(730, 100)
        Me.CmdDel05.Name = "CmdDel05"
        Me.CmdDel05.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel05.TabIndex = 528
        Me.CmdDel05.TabStop = False
        Me.CmdDel05.Text = "削除"
        Me.CmdDel05.UseVisualStyleBackColor = False
        '
        'CmdDel04
        '
        Me.CmdDel04.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel04.ForeColor = System.Drawing.Color.Red
        Me.CmdDel04.Location = New System.Drawing.Point(730, 80)
        Me.CmdDel04.Name = "CmdDel04"
        Me.CmdDel04.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel04.TabIndex = 527
        Me.CmdDel04.TabStop = False
        Me.CmdDel04.Text = "削除"
        Me.CmdDel04.UseVisualStyleBackColor = False
        '
        'CmdDel03
        '
        Me.CmdDel03.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel03.ForeColor = System.Drawing.Color.Red
        Me.CmdDel03.Location = New System.Drawing.Point(730, 60)
        Me.CmdDel03.Name = "CmdDel03"
        Me.CmdDel03.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel03.TabIndex = 526
        Me.CmdDel03.TabStop = False
        Me.CmdDel03.Text = "削除"
        Me.CmdDel03.UseVisualStyleBackColor = False
        '
        'CmdDel02
        '
        Me.CmdDel02.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel02.ForeColor = System.Drawing.Color.Red
        Me.CmdDel02.Location = New System.Drawing.Point(730, 40)
        Me.CmdDel02.Name = "CmdDel02"
        Me.CmdDel02.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel02.TabIndex = 525
        Me.CmdDel02.TabStop = False
        Me.CmdDel02.Text = "削除"
        Me.CmdDel02.UseVisualStyleBackColor = False
        '
        'CmdDel01
        '
        Me.CmdDel01.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel01.ForeColor = System.Drawing.Color.Red
        Me.CmdDel01.Location = New System.Drawing.Point(730, 20)
        Me.CmdDel01.Name = "CmdDel01"
        Me.CmdDel01.Size = New System.Drawing.Size(45, 20)
        Me.CmdDel01.TabIndex = 524
        Me.CmdDel01.TabStop = False
        Me.CmdDel01.Text = "削除"
        Me.CmdDel01.UseVisualStyleBackColor = False
        '
        'lblTaShiresakiCd9
        '
        Me.lblTaShiresakiCd9.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd9.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd9.Location = New System.Drawing.Point(115, 200)
        Me.lblTaShiresakiCd9.Name = "lblTaShiresakiCd9"
        Me.lblTaShiresakiCd9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd9.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd9.TabIndex = 523
        Me.lblTaShiresakiCd9.Text = "1234567"
        Me.lblTaShiresakiCd9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd8
        '
        Me.lblTaShiresakiCd8.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd8.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd8.Location = New System.Drawing.Point(115, 180)
        Me.lblTaShiresakiCd8.Name = "lblTaShiresakiCd8"
        Me.lblTaShiresakiCd8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd8.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd8.TabIndex = 522
        Me.lblTaShiresakiCd8.Text = "1234567"
        Me.lblTaShiresakiCd8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd7
        '
        Me.lblTaShiresakiCd7.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd7.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd7.Location = New System.Drawing.Point(115, 160)
        Me.lblTaShiresakiCd7.Name = "lblTaShiresakiCd7"
        Me.lblTaShiresakiCd7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd7.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd7.TabIndex = 521
        Me.lblTaShiresakiCd7.Text = "1234567"
        Me.lblTaShiresakiCd7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd6
        '
        Me.lblTaShiresakiCd6.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd6.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd6.Location = New System.Drawing.Point(115, 140)
        Me.lblTaShiresakiCd6.Name = "lblTaShiresakiCd6"
        Me.lblTaShiresakiCd6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd6.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd6.TabIndex = 520
        Me.lblTaShiresakiCd6.Text = "1234567"
        Me.lblTaShiresakiCd6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd5
        '
        Me.lblTaShiresakiCd5.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd5.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd5.Location = New System.Drawing.Point(115, 120)
        Me.lblTaShiresakiCd5.Name = "lblTaShiresakiCd5"
        Me.lblTaShiresakiCd5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd5.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd5.TabIndex = 519
        Me.lblTaShiresakiCd5.Text = "1234567"
        Me.lblTaShiresakiCd5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd4
        '
        Me.lblTaShiresakiCd4.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd4.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd4.Location = New System.Drawing.Point(115, 100)
        Me.lblTaShiresakiCd4.Name = "lblTaShiresakiCd4"
        Me.lblTaShiresakiCd4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd4.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd4.TabIndex = 518
        Me.lblTaShiresakiCd4.Text = "1234567"
        Me.lblTaShiresakiCd4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd3
        '
        Me.lblTaShiresakiCd3.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd3.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd3.Location = New System.Drawing.Point(115, 80)
        Me.lblTaShiresakiCd3.Name = "lblTaShiresakiCd3"
        Me.lblTaShiresakiCd3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd3.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd3.TabIndex = 517
        Me.lblTaShiresakiCd3.Text = "1234567"
        Me.lblTaShiresakiCd3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd2
        '
        Me.lblTaShiresakiCd2.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd2.Location = New System.Drawing.Point(115, 60)
        Me.lblTaShiresakiCd2.Name = "lblTaShiresakiCd2"
        Me.lblTaShiresakiCd2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd2.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd2.TabIndex = 516
        Me.lblTaShiresakiCd2.Text = "1234567"
        Me.lblTaShiresakiCd2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd1
        '
        Me.lblTaShiresakiCd1.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd1.Location = New System.Drawing.Point(115, 40)
        Me.lblTaShiresakiCd1.Name = "lblTaShiresakiCd1"
        Me.lblTaShiresakiCd1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd1.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd1.TabIndex = 515
        Me.lblTaShiresakiCd1.Text = "1234567"
        Me.lblTaShiresakiCd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaShiresakiCd0
        '
        Me.lblTaShiresakiCd0.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiCd0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiCd0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiCd0.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiCd0.Location = New System.Drawing.Point(115, 20)
        Me.lblTaShiresakiCd0.Name = "lblTaShiresakiCd0"
        Me.lblTaShiresakiCd0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiCd0.Size = New System.Drawing.Size(55, 20)
        Me.lblTaShiresakiCd0.TabIndex = 514
        Me.lblTaShiresakiCd0.Text = "1234567"
        Me.lblTaShiresakiCd0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaShireMoney9
        '
        Me.txtTaShireMoney9.AcceptsReturn = True
        Me.txtTaShireMoney9.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney9.Location = New System.Drawing.Point(610, 200)
        Me.txtTaShireMoney9.MaxLength = 0
        Me.txtTaShireMoney9.Name = "txtTaShireMoney9"
        Me.txtTaShireMoney9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney9.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney9.TabIndex = 512
        Me.txtTaShireMoney9.Text = "1,234,567"
        Me.txtTaShireMoney9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn9
        '
        Me.CmbTaShireTaxKbn9.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn9.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn9.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn9.Location = New System.Drawing.Point(670, 200)
        Me.CmbTaShireTaxKbn9.Name = "CmbTaShireTaxKbn9"
        Me.CmbTaShireTaxKbn9.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn9.TabIndex = 511
        Me.CmbTaShireTaxKbn9.Text = "非課税"
        '
        'lblTaShiresakiName9
        '
        Me.lblTaShiresakiName9.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName9.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName9.Location = New System.Drawing.Point(170, 200)
        Me.lblTaShiresakiName9.Name = "lblTaShiresakiName9"
        Me.lblTaShiresakiName9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName9.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName9.TabIndex = 510
        Me.lblTaShiresakiName9.Text = "1234567890"
        Me.lblTaShiresakiName9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaShireMoney8
        '
        Me.txtTaShireMoney8.AcceptsReturn = True
        Me.txtTaShireMoney8.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney8.Location = New System.Drawing.Point(610, 180)
        Me.txtTaShireMoney8.MaxLength = 0
        Me.txtTaShireMoney8.Name = "txtTaShireMoney8"
        Me.txtTaShireMoney8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney8.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney8.TabIndex = 508
        Me.txtTaShireMoney8.Text = "1,234,567"
        Me.txtTaShireMoney8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn8
        '
        Me.CmbTaShireTaxKbn8.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn8.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn8.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn8.Location = New System.Drawing.Point(670, 180)
        Me.CmbTaShireTaxKbn8.Name = "CmbTaShireTaxKbn8"
        Me.CmbTaShireTaxKbn8.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn8.TabIndex = 507
        Me.CmbTaShireTaxKbn8.Text = "非課税"
        '
        'lblTaShiresakiName8
        '
        Me.lblTaShiresakiName8.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName8.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName8.Location = New System.Drawing.Point(170, 180)
        Me.lblTaShiresakiName8.Name = "lblTaShiresakiName8"
        Me.lblTaShiresakiName8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName8.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName8.TabIndex = 506
        Me.lblTaShiresakiName8.Text = "1234567890"
        Me.lblTaShiresakiName8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaShireMoney7
        '
        Me.txtTaShireMoney7.AcceptsReturn = True
        Me.txtTaShireMoney7.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney7.Location = New System.Drawing.Point(610, 160)
        Me.txtTaShireMoney7.MaxLength = 0
        Me.txtTaShireMoney7.Name = "txtTaShireMoney7"
        Me.txtTaShireMoney7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney7.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney7.TabIndex = 504
        Me.txtTaShireMoney7.Text = "1,234,567"
        Me.txtTaShireMoney7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn7
        '
        Me.CmbTaShireTaxKbn7.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn7.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn7.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn7.Location = New System.Drawing.Point(670, 160)
        Me.CmbTaShireTaxKbn7.Name = "CmbTaShireTaxKbn7"
        Me.CmbTaShireTaxKbn7.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn7.TabIndex = 503
        Me.CmbTaShireTaxKbn7.Text = "非課税"
        '
        'lblTaShiresakiName7
        '
        Me.lblTaShiresakiName7.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName7.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName7.Location = New System.Drawing.Point(170, 160)
        Me.lblTaShiresakiName7.Name = "lblTaShiresakiName7"
        Me.lblTaShiresakiName7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName7.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName7.TabIndex = 502
        Me.lblTaShiresakiName7.Text = "1234567890"
        Me.lblTaShiresakiName7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaShireMoney6
        '
        Me.txtTaShireMoney6.AcceptsReturn = True
        Me.txtTaShireMoney6.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney6.Location = New System.Drawing.Point(610, 140)
        Me.txtTaShireMoney6.MaxLength = 0
        Me.txtTaShireMoney6.Name = "txtTaShireMoney6"
        Me.txtTaShireMoney6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney6.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney6.TabIndex = 500
        Me.txtTaShireMoney6.Text = "1,234,567"
        Me.txtTaShireMoney6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn6
        '
        Me.CmbTaShireTaxKbn6.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn6.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn6.Location = New System.Drawing.Point(670, 140)
        Me.CmbTaShireTaxKbn6.Name = "CmbTaShireTaxKbn6"
        Me.CmbTaShireTaxKbn6.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn6.TabIndex = 499
        Me.CmbTaShireTaxKbn6.Text = "非課税"
        '
        'lblTaShiresakiName6
        '
        Me.lblTaShiresakiName6.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName6.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName6.Location = New System.Drawing.Point(170, 140)
        Me.lblTaShiresakiName6.Name = "lblTaShiresakiName6"
        Me.lblTaShiresakiName6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName6.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName6.TabIndex = 498
        Me.lblTaShiresakiName6.Text = "1234567890"
        Me.lblTaShiresakiName6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaShireMoney5
        '
        Me.txtTaShireMoney5.AcceptsReturn = True
        Me.txtTaShireMoney5.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney5.Location = New System.Drawing.Point(610, 120)
        Me.txtTaShireMoney5.MaxLength = 0
        Me.txtTaShireMoney5.Name = "txtTaShireMoney5"
        Me.txtTaShireMoney5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney5.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney5.TabIndex = 496
        Me.txtTaShireMoney5.Text = "1,234,567"
        Me.txtTaShireMoney5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn5
        '
        Me.CmbTaShireTaxKbn5.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn5.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn5.Location = New System.Drawing.Point(670, 120)
        Me.CmbTaShireTaxKbn5.Name = "CmbTaShireTaxKbn5"
        Me.CmbTaShireTaxKbn5.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn5.TabIndex = 495
        Me.CmbTaShireTaxKbn5.Text = "非課税"
        '
        'lblTaShiresakiName5
        '
        Me.lblTaShiresakiName5.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName5.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName5.Location = New System.Drawing.Point(170, 120)
        Me.lblTaShiresakiName5.Name = "lblTaShiresakiName5"
        Me.lblTaShiresakiName5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName5.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName5.TabIndex = 494
        Me.lblTaShiresakiName5.Text = "1234567890"
        Me.lblTaShiresakiName5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaShireMoney4
        '
        Me.txtTaShireMoney4.AcceptsReturn = True
        Me.txtTaShireMoney4.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney4.Location = New System.Drawing.Point(610, 100)
        Me.txtTaShireMoney4.MaxLength = 0
        Me.txtTaShireMoney4.Name = "txtTaShireMoney4"
        Me.txtTaShireMoney4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney4.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney4.TabIndex = 492
        Me.txtTaShireMoney4.Text = "1,234,567"
        Me.txtTaShireMoney4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn4
        '
        Me.CmbTaShireTaxKbn4.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn4.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn4.Location = New System.Drawing.Point(670, 100)
        Me.CmbTaShireTaxKbn4.Name = "CmbTaShireTaxKbn4"
        Me.CmbTaShireTaxKbn4.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn4.TabIndex = 491
        Me.CmbTaShireTaxKbn4.Text = "非課税"
        '
        'lblTaShiresakiName4
        '
        Me.lblTaShiresakiName4.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName4.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName4.Location = New System.Drawing.Point(170, 100)
        Me.lblTaShiresakiName4.Name = "lblTaShiresakiName4"
        Me.lblTaShiresakiName4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName4.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName4.TabIndex = 490
        Me.lblTaShiresakiName4.Text = "1234567890"
        Me.lblTaShiresakiName4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaShireMoney3
        '
        Me.txtTaShireMoney3.AcceptsReturn = True
        Me.txtTaShireMoney3.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney3.Location = New System.Drawing.Point(610, 80)
        Me.txtTaShireMoney3.MaxLength = 0
        Me.txtTaShireMoney3.Name = "txtTaShireMoney3"
        Me.txtTaShireMoney3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney3.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney3.TabIndex = 488
        Me.txtTaShireMoney3.Text = "1,234,567"
        Me.txtTaShireMoney3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn3
        '
        Me.CmbTaShireTaxKbn3.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn3.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn3.Location = New System.Drawing.Point(670, 80)
        Me.CmbTaShireTaxKbn3.Name = "CmbTaShireTaxKbn3"
        Me.CmbTaShireTaxKbn3.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn3.TabIndex = 487
        Me.CmbTaShireTaxKbn3.Text = "非課税"
        '
        'lblTaShiresakiName3
        '
        Me.lblTaShiresakiName3.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName3.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName3.Location = New System.Drawing.Point(170, 80)
        Me.lblTaShiresakiName3.Name = "lblTaShiresakiName3"
        Me.lblTaShiresakiName3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName3.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName3.TabIndex = 486
        Me.lblTaShiresakiName3.Text = "1234567890"
        Me.lblTaShiresakiName3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaShireMoney2
        '
        Me.txtTaShireMoney2.AcceptsReturn = True
        Me.txtTaShireMoney2.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney2.Location = New System.Drawing.Point(610, 60)
        Me.txtTaShireMoney2.MaxLength = 0
        Me.txtTaShireMoney2.Name = "txtTaShireMoney2"
        Me.txtTaShireMoney2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney2.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney2.TabIndex = 484
        Me.txtTaShireMoney2.Text = "1,234,567"
        Me.txtTaShireMoney2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn2
        '
        Me.CmbTaShireTaxKbn2.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn2.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn2.Location = New System.Drawing.Point(670, 60)
        Me.CmbTaShireTaxKbn2.Name = "CmbTaShireTaxKbn2"
        Me.CmbTaShireTaxKbn2.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn2.TabIndex = 483
        Me.CmbTaShireTaxKbn2.Text = "非課税"
        '
        'lblTaShiresakiName2
        '
        Me.lblTaShiresakiName2.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName2.Location = New System.Drawing.Point(170, 60)
        Me.lblTaShiresakiName2.Name = "lblTaShiresakiName2"
        Me.lblTaShiresakiName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName2.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName2.TabIndex = 482
        Me.lblTaShiresakiName2.Text = "1234567890"
        Me.lblTaShiresakiName2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaShireMoney1
        '
        Me.txtTaShireMoney1.AcceptsReturn = True
        Me.txtTaShireMoney1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney1.Location = New System.Drawing.Point(610, 40)
        Me.txtTaShireMoney1.MaxLength = 0
        Me.txtTaShireMoney1.Name = "txtTaShireMoney1"
        Me.txtTaShireMoney1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney1.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney1.TabIndex = 480
        Me.txtTaShireMoney1.Text = "1,234,567"
        Me.txtTaShireMoney1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn1
        '
        Me.CmbTaShireTaxKbn1.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn1.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn1.Location = New System.Drawing.Point(670, 40)
        Me.CmbTaShireTaxKbn1.Name = "CmbTaShireTaxKbn1"
        Me.CmbTaShireTaxKbn1.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn1.TabIndex = 479
        Me.CmbTaShireTaxKbn1.Text = "非課税"
        '
        'lblTaShiresakiName1
        '
        Me.lblTaShiresakiName1.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName1.Location = New System.Drawing.Point(170, 40)
        Me.lblTaShiresakiName1.Name = "lblTaShiresakiName1"
        Me.lblTaShiresakiName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName1.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName1.TabIndex = 478
        Me.lblTaShiresakiName1.Text = "1234567890"
        Me.lblTaShiresakiName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(670, 2)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(60, 18)
        Me.Label57.TabIndex = 475
        Me.Label57.Text = "税区分"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(610, 2)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(60, 18)
        Me.Label56.TabIndex = 474
        Me.Label56.Text = "金額"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(360, 2)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(250, 18)
        Me.Label55.TabIndex = 473
        Me.Label55.Text = "他仕入内容"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaShireMoney0
        '
        Me.txtTaShireMoney0.AcceptsReturn = True
        Me.txtTaShireMoney0.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireMoney0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireMoney0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireMoney0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireMoney0.Location = New System.Drawing.Point(610, 20)
        Me.txtTaShireMoney0.MaxLength = 0
        Me.txtTaShireMoney0.Name = "txtTaShireMoney0"
        Me.txtTaShireMoney0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireMoney0.Size = New System.Drawing.Size(60, 19)
        Me.txtTaShireMoney0.TabIndex = 472
        Me.txtTaShireMoney0.Text = "1,234,567"
        Me.txtTaShireMoney0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbTaShireTaxKbn0
        '
        Me.CmbTaShireTaxKbn0.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTaShireTaxKbn0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTaShireTaxKbn0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTaShireTaxKbn0.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTaShireTaxKbn0.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTaShireTaxKbn0.Location = New System.Drawing.Point(670, 20)
        Me.CmbTaShireTaxKbn0.Name = "CmbTaShireTaxKbn0"
        Me.CmbTaShireTaxKbn0.Size = New System.Drawing.Size(60, 20)
        Me.CmbTaShireTaxKbn0.TabIndex = 471
        Me.CmbTaShireTaxKbn0.Text = "非課税"
        '
        'lblTaShiresakiName0
        '
        Me.lblTaShiresakiName0.BackColor = System.Drawing.Color.Transparent
        Me.lblTaShiresakiName0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaShiresakiName0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaShiresakiName0.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblTaShiresakiName0.Location = New System.Drawing.Point(170, 20)
        Me.lblTaShiresakiName0.Name = "lblTaShiresakiName0"
        Me.lblTaShiresakiName0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaShiresakiName0.Size = New System.Drawing.Size(190, 20)
        Me.lblTaShiresakiName0.TabIndex = 469
        Me.lblTaShiresakiName0.Text = "1234567890"
        Me.lblTaShiresakiName0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label51.Location = New System.Drawing.Point(80, 2)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(280, 18)
        Me.Label51.TabIndex = 465
        Me.Label51.Text = "　↓ 仕入先選択 ([CTRL]+[F6] 同時押下)　　"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(5, 2)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(75, 18)
        Me.Label52.TabIndex = 464
        Me.Label52.Text = "他仕入日付"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaShireDate4
        '
        Me.txtTaShireDate4.AcceptsReturn = True
        Me.txtTaShireDate4.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate4.Location = New System.Drawing.Point(5, 100)
        Me.txtTaShireDate4.MaxLength = 0
        Me.txtTaShireDate4.Name = "txtTaShireDate4"
        Me.txtTaShireDate4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate4.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate4.TabIndex = 455
        Me.txtTaShireDate4.Text = "GEE/MM/DD"
        Me.txtTaShireDate4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTaShireDate3
        '
        Me.txtTaShireDate3.AcceptsReturn = True
        Me.txtTaShireDate3.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate3.Location = New System.Drawing.Point(5, 80)
        Me.txtTaShireDate3.MaxLength = 0
        Me.txtTaShireDate3.Name = "txtTaShireDate3"
        Me.txtTaShireDate3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate3.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate3.TabIndex = 454
        Me.txtTaShireDate3.Text = "GEE/MM/DD"
        Me.txtTaShireDate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTaShireDate2
        '
        Me.txtTaShireDate2.AcceptsReturn = True
        Me.txtTaShireDate2.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate2.Location = New System.Drawing.Point(5, 60)
        Me.txtTaShireDate2.MaxLength = 0
        Me.txtTaShireDate2.Name = "txtTaShireDate2"
        Me.txtTaShireDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate2.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate2.TabIndex = 453
        Me.txtTaShireDate2.Text = "GEE/MM/DD"
        Me.txtTaShireDate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTaShireDate1
        '
        Me.txtTaShireDate1.AcceptsReturn = True
        Me.txtTaShireDate1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate1.Location = New System.Drawing.Point(5, 40)
        Me.txtTaShireDate1.MaxLength = 0
        Me.txtTaShireDate1.Name = "txtTaShireDate1"
        Me.txtTaShireDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate1.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate1.TabIndex = 452
        Me.txtTaShireDate1.Text = "GEE/MM/DD"
        Me.txtTaShireDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTaShireDate0
        '
        Me.txtTaShireDate0.AcceptsReturn = True
        Me.txtTaShireDate0.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate0.Location = New System.Drawing.Point(5, 20)
        Me.txtTaShireDate0.MaxLength = 0
        Me.txtTaShireDate0.Name = "txtTaShireDate0"
        Me.txtTaShireDate0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate0.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate0.TabIndex = 451
        Me.txtTaShireDate0.Text = "GEE/MM/DD"
        Me.txtTaShireDate0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTaShireDate9
        '
        Me.txtTaShireDate9.AcceptsReturn = True
        Me.txtTaShireDate9.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate9.Location = New System.Drawing.Point(5, 200)
        Me.txtTaShireDate9.MaxLength = 0
        Me.txtTaShireDate9.Name = "txtTaShireDate9"
        Me.txtTaShireDate9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate9.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate9.TabIndex = 450
        Me.txtTaShireDate9.Text = "GEE/MM/DD"
        Me.txtTaShireDate9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmdCustT9
        '
        Me.CmdCustT9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT9.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT9.Location = New System.Drawing.Point(80, 200)
        Me.CmdCustT9.Name = "CmdCustT9"
        Me.CmdCustT9.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT9.TabIndex = 449
        Me.CmdCustT9.TabStop = False
        Me.CmdCustT9.Text = "F6"
        Me.CmdCustT9.UseVisualStyleBackColor = False
        '
        'CmdCustT8
        '
        Me.CmdCustT8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT8.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT8.Location = New System.Drawing.Point(80, 180)
        Me.CmdCustT8.Name = "CmdCustT8"
        Me.CmdCustT8.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT8.TabIndex = 448
        Me.CmdCustT8.TabStop = False
        Me.CmdCustT8.Text = "F6"
        Me.CmdCustT8.UseVisualStyleBackColor = False
        '
        'CmdCustT7
        '
        Me.CmdCustT7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT7.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT7.Location = New System.Drawing.Point(80, 160)
        Me.CmdCustT7.Name = "CmdCustT7"
        Me.CmdCustT7.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT7.TabIndex = 447
        Me.CmdCustT7.TabStop = False
        Me.CmdCustT7.Text = "F6"
        Me.CmdCustT7.UseVisualStyleBackColor = False
        '
        'CmdCustT6
        '
        Me.CmdCustT6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT6.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT6.Location = New System.Drawing.Point(80, 140)
        Me.CmdCustT6.Name = "CmdCustT6"
        Me.CmdCustT6.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT6.TabIndex = 446
        Me.CmdCustT6.TabStop = False
        Me.CmdCustT6.Text = "F6"
        Me.CmdCustT6.UseVisualStyleBackColor = False
        '
        'CmdCustT5
        '
        Me.CmdCustT5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT5.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT5.Location = New System.Drawing.Point(80, 120)
        Me.CmdCustT5.Name = "CmdCustT5"
        Me.CmdCustT5.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT5.TabIndex = 445
        Me.CmdCustT5.TabStop = False
        Me.CmdCustT5.Text = "F6"
        Me.CmdCustT5.UseVisualStyleBackColor = False
        '
        'CmdCustT4
        '
        Me.CmdCustT4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT4.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT4.Location = New System.Drawing.Point(80, 100)
        Me.CmdCustT4.Name = "CmdCustT4"
        Me.CmdCustT4.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT4.TabIndex = 444
        Me.CmdCustT4.TabStop = False
        Me.CmdCustT4.Text = "F6"
        Me.CmdCustT4.UseVisualStyleBackColor = False
        '
        'CmdCustT3
        '
        Me.CmdCustT3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT3.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT3.Location = New System.Drawing.Point(80, 80)
        Me.CmdCustT3.Name = "CmdCustT3"
        Me.CmdCustT3.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT3.TabIndex = 443
        Me.CmdCustT3.TabStop = False
        Me.CmdCustT3.Text = "F6"
        Me.CmdCustT3.UseVisualStyleBackColor = False
        '
        'CmdCustT2
        '
        Me.CmdCustT2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT2.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT2.Location = New System.Drawing.Point(80, 60)
        Me.CmdCustT2.Name = "CmdCustT2"
        Me.CmdCustT2.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT2.TabIndex = 442
        Me.CmdCustT2.TabStop = False
        Me.CmdCustT2.Text = "F6"
        Me.CmdCustT2.UseVisualStyleBackColor = False
        '
        'CmdCustT1
        '
        Me.CmdCustT1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT1.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT1.Location = New System.Drawing.Point(80, 40)
        Me.CmdCustT1.Name = "CmdCustT1"
        Me.CmdCustT1.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT1.TabIndex = 441
        Me.CmdCustT1.TabStop = False
        Me.CmdCustT1.Text = "F6"
        Me.CmdCustT1.UseVisualStyleBackColor = False
        '
        'CmdCustT0
        '
        Me.CmdCustT0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCustT0.ForeColor = System.Drawing.Color.Blue
        Me.CmdCustT0.Location = New System.Drawing.Point(80, 20)
        Me.CmdCustT0.Name = "CmdCustT0"
        Me.CmdCustT0.Size = New System.Drawing.Size(35, 20)
        Me.CmdCustT0.TabIndex = 440
        Me.CmdCustT0.TabStop = False
        Me.CmdCustT0.Text = "F6"
        Me.CmdCustT0.UseVisualStyleBackColor = False
        '
        'txtTaShireDate8
        '
        Me.txtTaShireDate8.AcceptsReturn = True
        Me.txtTaShireDate8.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate8.Location = New System.Drawing.Point(5, 180)
        Me.txtTaShireDate8.MaxLength = 0
        Me.txtTaShireDate8.Name = "txtTaShireDate8"
        Me.txtTaShireDate8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate8.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate8.TabIndex = 439
        Me.txtTaShireDate8.Text = "GEE/MM/DD"
        Me.txtTaShireDate8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTaShireDate7
        '
        Me.txtTaShireDate7.AcceptsReturn = True
        Me.txtTaShireDate7.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate7.Location = New System.Drawing.Point(5, 160)
        Me.txtTaShireDate7.MaxLength = 0
        Me.txtTaShireDate7.Name = "txtTaShireDate7"
        Me.txtTaShireDate7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate7.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate7.TabIndex = 438
        Me.txtTaShireDate7.Text = "GEE/MM/DD"
        Me.txtTaShireDate7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTaShireDate6
        '
        Me.txtTaShireDate6.AcceptsReturn = True
        Me.txtTaShireDate6.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate6.Location = New System.Drawing.Point(5, 140)
        Me.txtTaShireDate6.MaxLength = 0
        Me.txtTaShireDate6.Name = "txtTaShireDate6"
        Me.txtTaShireDate6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate6.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate6.TabIndex = 437
        Me.txtTaShireDate6.Text = "GEE/MM/DD"
        Me.txtTaShireDate6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTaShireDate5
        '
        Me.txtTaShireDate5.AcceptsReturn = True
        Me.txtTaShireDate5.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaShireDate5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaShireDate5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaShireDate5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaShireDate5.Location = New System.Drawing.Point(5, 120)
        Me.txtTaShireDate5.MaxLength = 0
        Me.txtTaShireDate5.Name = "txtTaShireDate5"
        Me.txtTaShireDate5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaShireDate5.Size = New System.Drawing.Size(75, 19)
        Me.txtTaShireDate5.TabIndex = 436
        Me.txtTaShireDate5.Text = "GEE/MM/DD"
        Me.txtTaShireDate5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel002
        '
        Me.Panel002.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel002.Controls.Add(Me.txtSecretNotes)
        Me.Panel002.Controls.Add(Me.Label68)
        Me.Panel002.Controls.Add(Me.CmbShuriRekiUmu)
        Me.Panel002.Controls.Add(Me.Label28)
        Me.Panel002.Controls.Add(Me.CmbHoshoDocUmu)
        Me.Panel002.Controls.Add(Me.Label4)
        Me.Panel002.Controls.Add(Me.CmbManualUmu)
        Me.Panel002.Controls.Add(Me.Label13)
        Me.Panel002.Controls.Add(Me.CmbTenkenboUmu)
        Me.Panel002.Location = New System.Drawing.Point(5, 50)
        Me.Panel002.Name = "Panel002"
        Me.Panel002.Size = New System.Drawing.Size(780, 30)
        Me.Panel002.TabIndex = 430
        '
        'txtSecretNotes
        '
        Me.txtSecretNotes.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSecretNotes.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSecretNotes.Location = New System.Drawing.Point(506, 4)
        Me.txtSecretNotes.Name = "txtSecretNotes"
        Me.txtSecretNotes.Size = New System.Drawing.Size(264, 20)
        Me.txtSecretNotes.TabIndex = 367
        Me.txtSecretNotes.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        Me.txtSecretNotes.WordWrap = False
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(380, 5)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(80, 20)
        Me.Label68.TabIndex = 366
        Me.Label68.Text = "修理歴有無"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbShuriRekiUmu
        '
        Me.CmbShuriRekiUmu.BackColor = System.Drawing.SystemColors.Window
        Me.CmbShuriRekiUmu.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbShuriRekiUmu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbShuriRekiUmu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbShuriRekiUmu.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbShuriRekiUmu.Location = New System.Drawing.Point(460, 5)
        Me.CmbShuriRekiUmu.Name = "CmbShuriRekiUmu"
        Me.CmbShuriRekiUmu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbShuriRekiUmu.Size = New System.Drawing.Size(40, 20)
        Me.CmbShuriRekiUmu.TabIndex = 365
        Me.CmbShuriRekiUmu.Text = "Combo1"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(255, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(80, 20)
        Me.Label28.TabIndex = 364
        Me.Label28.Text = "保証書有無"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbHoshoDocUmu
        '
        Me.CmbHoshoDocUmu.BackColor = System.Drawing.SystemColors.Window
        Me.CmbHoshoDocUmu.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbHoshoDocUmu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbHoshoDocUmu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbHoshoDocUmu.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbHoshoDocUmu.Location = New System.Drawing.Point(335, 5)
        Me.CmbHoshoDocUmu.Name = "CmbHoshoDocUmu"
        Me.CmbHoshoDocUmu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbHoshoDocUmu.Size = New System.Drawing.Size(40, 20)
        Me.CmbHoshoDocUmu.TabIndex = 363
        Me.CmbHoshoDocUmu.Text = "Combo1"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(130, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 362
        Me.Label4.Text = "取説有無"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbManualUmu
        '
        Me.CmbManualUmu.BackColor = System.Drawing.SystemColors.Window
        Me.CmbManualUmu.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbManualUmu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbManualUmu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbManualUmu.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbManualUmu.Location = New System.Drawing.Point(210, 5)
        Me.CmbManualUmu.Name = "CmbManualUmu"
        Me.CmbManualUmu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbManualUmu.Size = New System.Drawing.Size(40, 20)
        Me.CmbManualUmu.TabIndex = 361
        Me.CmbManualUmu.Text = "Combo1"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(5, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(80, 20)
        Me.Label13.TabIndex = 360
        Me.Label13.Text = "点検簿有無"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbTenkenboUmu
        '
        Me.CmbTenkenboUmu.BackColor = System.Drawing.SystemColors.Window
        Me.CmbTenkenboUmu.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbTenkenboUmu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbTenkenboUmu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbTenkenboUmu.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbTenkenboUmu.Location = New System.Drawing.Point(85, 5)
        Me.CmbTenkenboUmu.Name = "CmbTenkenboUmu"
        Me.CmbTenkenboUmu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbTenkenboUmu.Size = New System.Drawing.Size(40, 20)
        Me.CmbTenkenboUmu.TabIndex = 358
        Me.CmbTenkenboUmu.Text = "Combo1"
        '
        'Panel003
        '
        Me.Panel003.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel003.Controls.Add(Me.Label11)
        Me.Panel003.Controls.Add(Me.Label18)
        Me.Panel003.Controls.Add(Me.Label10)
        Me.Panel003.Controls.Add(Me.txtOrderNo)
        Me.Panel003.Controls.Add(Me.Label9)
        Me.Panel003.Controls.Add(Me.Label7)
        Me.Panel003.Controls.Add(Me.Label6)
        Me.Panel003.Controls.Add(Me.txtDateSaled)
        Me.Panel003.Controls.Add(Me.txtDateOrder)
        Me.Panel003.Controls.Add(Me.txtDateEstimate)
        Me.Panel003.Controls.Add(Me.Label2)
        Me.Panel003.Controls.Add(Me.CmbCarPrice)
        Me.Panel003.Controls.Add(Me.Label1)
        Me.Panel003.Controls.Add(Me.txtJidoshaShutokuZei)
        Me.Panel003.Controls.Add(Me.Label80)
        Me.Panel003.Controls.Add(Me.CmbShiyoKbn)
        Me.Panel003.Controls.Add(Me.Label81)
        Me.Panel003.Controls.Add(Me.txtSalePrice2)
        Me.Panel003.Controls.Add(Me.Label79)
        Me.Panel003.Controls.Add(Me.txtSeibiHiyo)
        Me.Panel003.Controls.Add(Me.Label78)
        Me.Panel003.Controls.Add(Me.CmbShireKbn)
        Me.Panel003.Controls.Add(Me.Label77)
        Me.Panel003.Controls.Add(Me.lblShireTax)
        Me.Panel003.Controls.Add(Me.lblTaxInfo)
        Me.Panel003.Controls.Add(Me.Label74)
        Me.Panel003.Controls.Add(Me.Label73)
        Me.Panel003.Controls.Add(Me.txtShireTaxRitsu)
        Me.Panel003.Controls.Add(Me.Label70)
        Me.Panel003.Controls.Add(Me.Label71)
        Me.Panel003.Controls.Add(Me.Label72)
        Me.Panel003.Controls.Add(Me.Label42)
        Me.Panel003.Controls.Add(Me.CmbRakusatsuRyoTaxKbn)
        Me.Panel003.Controls.Add(Me.Label69)
        Me.Panel003.Controls.Add(Me.Label36)
        Me.Panel003.Controls.Add(Me.CmbUnpanHiyoTaxKbn)
        Me.Panel003.Controls.Add(Me.Label37)
        Me.Panel003.Controls.Add(Me.Label23)
        Me.Panel003.Controls.Add(Me.CmbHontaiPriceTaxKbn)
        Me.Panel003.Controls.Add(Me.Label22)
        Me.Panel003.Controls.Add(Me.lblShirePrice)
        Me.Panel003.Controls.Add(Me.lblTotalPrice)
        Me.Panel003.Controls.Add(Me.txtRakusatsuRyo)
        Me.Panel003.Controls.Add(Me.txtHokenRyo)
        Me.Panel003.Controls.Add(Me.txtRecycleDepoMoney)
        Me.Panel003.Controls.Add(Me.txtMichokaJidoshaZei)
        Me.Panel003.Controls.Add(Me.txtUnpanHiyo)
        Me.Panel003.Controls.Add(Me.txtSalePrice)
        Me.Panel003.Controls.Add(Me.txtHontaiShirePrice)
        Me.Panel003.Location = New System.Drawing.Point(5, 80)
        Me.Panel003.Name = "Panel003"
        Me.Panel003.Size = New System.Drawing.Size(780, 120)
        Me.Panel003.TabIndex = 431
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(450, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(162, 11)
        Me.Label11.TabIndex = 516
        Me.Label11.Text = "車販売上入力ができるまでHide→"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(500, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(127, 11)
        Me.Label18.TabIndex = 507
        Me.Label18.Text = "↓ShireKbn Char(1)を利用"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label18.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(610, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(80, 20)
        Me.Label10.TabIndex = 515
        Me.Label10.Text = "関連車販No"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOrderNo
        '
        Me.txtOrderNo.AcceptsReturn = True
        Me.txtOrderNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrderNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrderNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrderNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOrderNo.Location = New System.Drawing.Point(690, 65)
        Me.txtOrderNo.MaxLength = 0
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrderNo.Size = New System.Drawing.Size(80, 19)
        Me.txtOrderNo.TabIndex = 514
        Me.txtOrderNo.TabStop = False
        Me.txtOrderNo.Text = "GEE/MM/DD"
        Me.txtOrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(610, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 513
        Me.Label9.Text = "車販売上日"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(610, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(80, 20)
        Me.Label7.TabIndex = 512
        Me.Label7.Text = "車販注文日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(610, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.TabIndex = 511
        Me.Label6.Text = "車販見積日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateSaled
        '
        Me.txtDateSaled.AcceptsReturn = True
        Me.txtDateSaled.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateSaled.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateSaled.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateSaled.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateSaled.Location = New System.Drawing.Point(690, 45)
        Me.txtDateSaled.MaxLength = 0
        Me.txtDateSaled.Name = "txtDateSaled"
        Me.txtDateSaled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateSaled.Size = New System.Drawing.Size(80, 19)
        Me.txtDateSaled.TabIndex = 510
        Me.txtDateSaled.TabStop = False
        Me.txtDateSaled.Text = "GEE/MM/DD"
        Me.txtDateSaled.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDateSaled.Visible = False
        '
        'txtDateOrder
        '
        Me.txtDateOrder.AcceptsReturn = True
        Me.txtDateOrder.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateOrder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateOrder.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateOrder.Location = New System.Drawing.Point(690, 25)
        Me.txtDateOrder.MaxLength = 0
        Me.txtDateOrder.Name = "txtDateOrder"
        Me.txtDateOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateOrder.Size = New System.Drawing.Size(80, 19)
        Me.txtDateOrder.TabIndex = 509
        Me.txtDateOrder.TabStop = False
        Me.txtDateOrder.Text = "GEE/MM/DD"
        Me.txtDateOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateEstimate
        '
        Me.txtDateEstimate.AcceptsReturn = True
        Me.txtDateEstimate.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateEstimate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateEstimate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateEstimate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateEstimate.Location = New System.Drawing.Point(690, 5)
        Me.txtDateEstimate.MaxLength = 0
        Me.txtDateEstimate.Name = "txtDateEstimate"
        Me.txtDateEstimate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateEstimate.Size = New System.Drawing.Size(80, 19)
        Me.txtDateEstimate.TabIndex = 508
        Me.txtDateEstimate.TabStop = False
        Me.txtDateEstimate.Text = "GEE/MM/DD"
        Me.txtDateEstimate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(425, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.TabIndex = 506
        Me.Label2.Text = "整備費用は販売価格に"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCarPrice
        '
        Me.CmbCarPrice.BackColor = System.Drawing.SystemColors.Window
        Me.CmbCarPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbCarPrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbCarPrice.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbCarPrice.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbCarPrice.Location = New System.Drawing.Point(555, 90)
        Me.CmbCarPrice.Name = "CmbCarPrice"
        Me.CmbCarPrice.Size = New System.Drawing.Size(65, 20)
        Me.CmbCarPrice.TabIndex = 505
        Me.CmbCarPrice.Text = "含まない"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(620, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 504
        Me.Label1.Text = "販売仕様"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtJidoshaShutokuZei
        '
        Me.txtJidoshaShutokuZei.AcceptsReturn = True
        Me.txtJidoshaShutokuZei.BackColor = System.Drawing.SystemColors.Window
        Me.txtJidoshaShutokuZei.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJidoshaShutokuZei.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJidoshaShutokuZei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtJidoshaShutokuZei.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJidoshaShutokuZei.Location = New System.Drawing.Point(530, 65)
        Me.txtJidoshaShutokuZei.MaxLength = 0
        Me.txtJidoshaShutokuZei.Name = "txtJidoshaShutokuZei"
        Me.txtJidoshaShutokuZei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJidoshaShutokuZei.Size = New System.Drawing.Size(65, 19)
        Me.txtJidoshaShutokuZei.TabIndex = 503
        Me.txtJidoshaShutokuZei.Text = "11,234,567"
        Me.txtJidoshaShutokuZei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label80.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label80.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(300, 90)
        Me.Label80.Name = "Label80"
        Me.Label80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label80.Size = New System.Drawing.Size(60, 20)
        Me.Label80.TabIndex = 502
        Me.Label80.Text = "整備費用"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbShiyoKbn
        '
        Me.CmbShiyoKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbShiyoKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbShiyoKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbShiyoKbn.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbShiyoKbn.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbShiyoKbn.Location = New System.Drawing.Point(680, 90)
        Me.CmbShiyoKbn.Name = "CmbShiyoKbn"
        Me.CmbShiyoKbn.Size = New System.Drawing.Size(75, 20)
        Me.CmbShiyoKbn.TabIndex = 501
        Me.CmbShiyoKbn.Text = "整備後"
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label81.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label81.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(170, 90)
        Me.Label81.Name = "Label81"
        Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label81.Size = New System.Drawing.Size(65, 20)
        Me.Label81.TabIndex = 500
        Me.Label81.Text = "販売価格2"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSalePrice2
        '
        Me.txtSalePrice2.AcceptsReturn = True
        Me.txtSalePrice2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalePrice2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSalePrice2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSalePrice2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSalePrice2.Location = New System.Drawing.Point(235, 90)
        Me.txtSalePrice2.MaxLength = 0
        Me.txtSalePrice2.Name = "txtSalePrice2"
        Me.txtSalePrice2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSalePrice2.Size = New System.Drawing.Size(65, 19)
        Me.txtSalePrice2.TabIndex = 499
        Me.txtSalePrice2.Text = "11,234,567"
        Me.txtSalePrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label79.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(440, 65)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label79.Size = New System.Drawing.Size(90, 20)
        Me.Label79.TabIndex = 498
        Me.Label79.Text = "自動車取得税"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSeibiHiyo
        '
        Me.txtSeibiHiyo.AcceptsReturn = True
        Me.txtSeibiHiyo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSeibiHiyo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSeibiHiyo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSeibiHiyo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSeibiHiyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSeibiHiyo.Location = New System.Drawing.Point(360, 90)
        Me.txtSeibiHiyo.MaxLength = 0
        Me.txtSeibiHiyo.Name = "txtSeibiHiyo"
        Me.txtSeibiHiyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSeibiHiyo.Size = New System.Drawing.Size(65, 19)
        Me.txtSeibiHiyo.TabIndex = 497
        Me.txtSeibiHiyo.Text = "11,234,567"
        Me.txtSeibiHiyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label78.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(5, 90)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label78.Size = New System.Drawing.Size(90, 20)
        Me.Label78.TabIndex = 496
        Me.Label78.Text = "販売価格"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbShireKbn
        '
        Me.CmbShireKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbShireKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbShireKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbShireKbn.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbShireKbn.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbShireKbn.Location = New System.Drawing.Point(490, 5)
        Me.CmbShireKbn.Name = "CmbShireKbn"
        Me.CmbShireKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbShireKbn.Size = New System.Drawing.Size(50, 20)
        Me.CmbShireKbn.TabIndex = 494
        Me.CmbShireKbn.Text = "１２３４５６"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label77.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!)
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label77.Location = New System.Drawing.Point(430, 5)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label77.Size = New System.Drawing.Size(60, 20)
        Me.Label77.TabIndex = 495
        Me.Label77.Text = "税処理"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShireTax
        '
        Me.lblShireTax.BackColor = System.Drawing.Color.Transparent
        Me.lblShireTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShireTax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShireTax.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShireTax.ForeColor = System.Drawing.Color.Black
        Me.lblShireTax.Location = New System.Drawing.Point(360, 5)
        Me.lblShireTax.Name = "lblShireTax"
        Me.lblShireTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShireTax.Size = New System.Drawing.Size(70, 20)
        Me.lblShireTax.TabIndex = 491
        Me.lblShireTax.Text = "1,234,567"
        Me.lblShireTax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTaxInfo
        '
        Me.lblTaxInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTaxInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaxInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTaxInfo.ForeColor = System.Drawing.Color.Black
        Me.lblTaxInfo.Location = New System.Drawing.Point(290, 5)
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaxInfo.Size = New System.Drawing.Size(70, 20)
        Me.lblTaxInfo.TabIndex = 490
        Me.lblTaxInfo.Text = "内消費税等"
        Me.lblTaxInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(270, 5)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(20, 20)
        Me.Label74.TabIndex = 489
        Me.Label74.Text = "%"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(170, 5)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(60, 20)
        Me.Label73.TabIndex = 488
        Me.Label73.Text = "消費税率"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtShireTaxRitsu
        '
        Me.txtShireTaxRitsu.AcceptsReturn = True
        Me.txtShireTaxRitsu.BackColor = System.Drawing.SystemColors.Window
        Me.txtShireTaxRitsu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShireTaxRitsu.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShireTaxRitsu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShireTaxRitsu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShireTaxRitsu.Location = New System.Drawing.Point(230, 5)
        Me.txtShireTaxRitsu.MaxLength = 0
        Me.txtShireTaxRitsu.Name = "txtShireTaxRitsu"
        Me.txtShireTaxRitsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShireTaxRitsu.Size = New System.Drawing.Size(40, 20)
        Me.txtShireTaxRitsu.TabIndex = 487
        Me.txtShireTaxRitsu.Text = "99.9"
        Me.txtShireTaxRitsu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(270, 65)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(100, 20)
        Me.Label70.TabIndex = 486
        Me.Label70.Text = "リサイクル預託金"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(270, 45)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(100, 20)
        Me.Label71.TabIndex = 485
        Me.Label71.Text = "保険料等"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(270, 25)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(100, 20)
        Me.Label72.TabIndex = 484
        Me.Label72.Text = "未超過自動車税"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(170, 65)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(40, 20)
        Me.Label42.TabIndex = 483
        Me.Label42.Text = "課税"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbRakusatsuRyoTaxKbn
        '
        Me.CmbRakusatsuRyoTaxKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbRakusatsuRyoTaxKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbRakusatsuRyoTaxKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbRakusatsuRyoTaxKbn.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbRakusatsuRyoTaxKbn.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbRakusatsuRyoTaxKbn.Location = New System.Drawing.Point(210, 65)
        Me.CmbRakusatsuRyoTaxKbn.Name = "CmbRakusatsuRyoTaxKbn"
        Me.CmbRakusatsuRyoTaxKbn.Size = New System.Drawing.Size(60, 20)
        Me.CmbRakusatsuRyoTaxKbn.TabIndex = 482
        Me.CmbRakusatsuRyoTaxKbn.Text = "非課税"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(5, 65)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(90, 20)
        Me.Label69.TabIndex = 481
        Me.Label69.Text = "落札費用"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(170, 45)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(40, 20)
        Me.Label36.TabIndex = 480
        Me.Label36.Text = "課税"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbUnpanHiyoTaxKbn
        '
        Me.CmbUnpanHiyoTaxKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbUnpanHiyoTaxKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbUnpanHiyoTaxKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbUnpanHiyoTaxKbn.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbUnpanHiyoTaxKbn.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbUnpanHiyoTaxKbn.Location = New System.Drawing.Point(210, 45)
        Me.CmbUnpanHiyoTaxKbn.Name = "CmbUnpanHiyoTaxKbn"
        Me.CmbUnpanHiyoTaxKbn.Size = New System.Drawing.Size(60, 20)
        Me.CmbUnpanHiyoTaxKbn.TabIndex = 479
        Me.CmbUnpanHiyoTaxKbn.Text = "非課税"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(5, 45)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(90, 20)
        Me.Label37.TabIndex = 478
        Me.Label37.Text = "運搬費用"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(170, 25)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(40, 20)
        Me.Label23.TabIndex = 477
        Me.Label23.Text = "課税"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbHontaiPriceTaxKbn
        '
        Me.CmbHontaiPriceTaxKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbHontaiPriceTaxKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbHontaiPriceTaxKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbHontaiPriceTaxKbn.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.CmbHontaiPriceTaxKbn.Items.AddRange(New Object() {"金額", "無制限"})
        Me.CmbHontaiPriceTaxKbn.Location = New System.Drawing.Point(210, 25)
        Me.CmbHontaiPriceTaxKbn.Name = "CmbHontaiPriceTaxKbn"
        Me.CmbHontaiPriceTaxKbn.Size = New System.Drawing.Size(60, 20)
        Me.CmbHontaiPriceTaxKbn.TabIndex = 476
        Me.CmbHontaiPriceTaxKbn.Text = "非課税"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(5, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(90, 20)
        Me.Label22.TabIndex = 369
        Me.Label22.Text = "本体仕入額"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShirePrice
        '
        Me.lblShirePrice.BackColor = System.Drawing.Color.Transparent
        Me.lblShirePrice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShirePrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShirePrice.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShirePrice.ForeColor = System.Drawing.Color.Black
        Me.lblShirePrice.Location = New System.Drawing.Point(95, 5)
        Me.lblShirePrice.Name = "lblShirePrice"
        Me.lblShirePrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShirePrice.Size = New System.Drawing.Size(75, 20)
        Me.lblShirePrice.TabIndex = 368
        Me.lblShirePrice.Text = "1,234,567"
        Me.lblShirePrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalPrice
        '
        Me.lblTotalPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalPrice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalPrice.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalPrice.ForeColor = System.Drawing.Color.Black
        Me.lblTotalPrice.Location = New System.Drawing.Point(5, 5)
        Me.lblTotalPrice.Name = "lblTotalPrice"
        Me.lblTotalPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalPrice.Size = New System.Drawing.Size(90, 20)
        Me.lblTotalPrice.TabIndex = 367
        Me.lblTotalPrice.Text = "税込仕入合計"
        Me.lblTotalPrice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRakusatsuRyo
        '
        Me.txtRakusatsuRyo.AcceptsReturn = True
        Me.txtRakusatsuRyo.BackColor = System.Drawing.SystemColors.Window
        Me.txtRakusatsuRyo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRakusatsuRyo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRakusatsuRyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRakusatsuRyo.Location = New System.Drawing.Point(95, 65)
        Me.txtRakusatsuRyo.MaxLength = 0
        Me.txtRakusatsuRyo.Name = "txtRakusatsuRyo"
        Me.txtRakusatsuRyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRakusatsuRyo.Size = New System.Drawing.Size(75, 19)
        Me.txtRakusatsuRyo.TabIndex = 357
        Me.txtRakusatsuRyo.Text = "1,234,567"
        Me.txtRakusatsuRyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHokenRyo
        '
        Me.txtHokenRyo.AcceptsReturn = True
        Me.txtHokenRyo.BackColor = System.Drawing.SystemColors.Window
        Me.txtHokenRyo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHokenRyo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHokenRyo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHokenRyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHokenRyo.Location = New System.Drawing.Point(370, 45)
        Me.txtHokenRyo.MaxLength = 0
        Me.txtHokenRyo.Name = "txtHokenRyo"
        Me.txtHokenRyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHokenRyo.Size = New System.Drawing.Size(60, 19)
        Me.txtHokenRyo.TabIndex = 358
        Me.txtHokenRyo.Text = "1,234,567"
        Me.txtHokenRyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRecycleDepoMoney
        '
        Me.txtRecycleDepoMoney.AcceptsReturn = True
        Me.txtRecycleDepoMoney.BackColor = System.Drawing.SystemColors.Window
        Me.txtRecycleDepoMoney.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRecycleDepoMoney.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRecycleDepoMoney.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRecycleDepoMoney.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRecycleDepoMoney.Location = New System.Drawing.Point(370, 65)
        Me.txtRecycleDepoMoney.MaxLength = 0
        Me.txtRecycleDepoMoney.Name = "txtRecycleDepoMoney"
        Me.txtRecycleDepoMoney.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRecycleDepoMoney.Size = New System.Drawing.Size(60, 19)
        Me.txtRecycleDepoMoney.TabIndex = 359
        Me.txtRecycleDepoMoney.Text = "1,234,567"
        Me.txtRecycleDepoMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMichokaJidoshaZei
        '
        Me.txtMichokaJidoshaZei.AcceptsReturn = True
        Me.txtMichokaJidoshaZei.BackColor = System.Drawing.SystemColors.Window
        Me.txtMichokaJidoshaZei.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMichokaJidoshaZei.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMichokaJidoshaZei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMichokaJidoshaZei.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMichokaJidoshaZei.Location = New System.Drawing.Point(370, 25)
        Me.txtMichokaJidoshaZei.MaxLength = 0
        Me.txtMichokaJidoshaZei.Name = "txtMichokaJidoshaZei"
        Me.txtMichokaJidoshaZei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMichokaJidoshaZei.Size = New System.Drawing.Size(60, 19)
        Me.txtMichokaJidoshaZei.TabIndex = 360
        Me.txtMichokaJidoshaZei.Text = "1,234,567"
        Me.txtMichokaJidoshaZei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnpanHiyo
        '
        Me.txtUnpanHiyo.AcceptsReturn = True
        Me.txtUnpanHiyo.BackColor = System.Drawing.SystemColors.Window
        Me.txtUnpanHiyo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUnpanHiyo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUnpanHiyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUnpanHiyo.Location = New System.Drawing.Point(95, 45)
        Me.txtUnpanHiyo.MaxLength = 0
        Me.txtUnpanHiyo.Name = "txtUnpanHiyo"
        Me.txtUnpanHiyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUnpanHiyo.Size = New System.Drawing.Size(75, 19)
        Me.txtUnpanHiyo.TabIndex = 355
        Me.txtUnpanHiyo.Text = "1,234,567"
        Me.txtUnpanHiyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSalePrice
        '
        Me.txtSalePrice.AcceptsReturn = True
        Me.txtSalePrice.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalePrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSalePrice.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSalePrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSalePrice.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSalePrice.Location = New System.Drawing.Point(95, 90)
        Me.txtSalePrice.MaxLength = 0
        Me.txtSalePrice.Name = "txtSalePrice"
        Me.txtSalePrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSalePrice.Size = New System.Drawing.Size(75, 19)
        Me.txtSalePrice.TabIndex = 356
        Me.txtSalePrice.Text = "1,234,567"
        Me.txtSalePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHontaiShirePrice
        '
        Me.txtHontaiShirePrice.AcceptsReturn = True
        Me.txtHontaiShirePrice.BackColor = System.Drawing.SystemColors.Window
        Me.txtHontaiShirePrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHontaiShirePrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHontaiShirePrice.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHontaiShirePrice.Location = New System.Drawing.Point(95, 25)
        Me.txtHontaiShirePrice.MaxLength = 0
        Me.txtHontaiShirePrice.Name = "txtHontaiShirePrice"
        Me.txtHontaiShirePrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHontaiShirePrice.Size = New System.Drawing.Size(75, 19)
        Me.txtHontaiShirePrice.TabIndex = 354
        Me.txtHontaiShirePrice.Text = "1,234,567"
        Me.txtHontaiShirePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_DtlShiireCar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.Panel003)
        Me.Controls.Add(Me.Panel002)
        Me.Controls.Add(Me.Panel004)
        Me.Controls.Add(Me.Panel006)
        Me.Controls.Add(Me.Panel001)
        Me.Controls.Add(Me.Panel005)
        Me.Controls.Add(Me.Panel007)
        Me.Controls.Add(Me.Panel008)
        Me.Name = "frm_DtlShiireCar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frm_DtlShiireCar"
        Me.Panel007.ResumeLayout(False)
        CType(Me.PicImage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel008.ResumeLayout(False)
        Me.Panel005.ResumeLayout(False)
        Me.Panel001.ResumeLayout(False)
        Me.Panel001.PerformLayout()
        Me.Panel006.ResumeLayout(False)
        Me.Panel006.PerformLayout()
        Me.Panel004.ResumeLayout(False)
        Me.Panel004.PerformLayout()
        Me.Panel002.ResumeLayout(False)
        Me.Panel002.PerformLayout()
        Me.Panel003.ResumeLayout(False)
        Me.Panel003.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
