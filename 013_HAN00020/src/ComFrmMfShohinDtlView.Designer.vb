<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmMfShohinDtlView
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelPic = New System.Windows.Forms.Panel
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
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAtenaOutKbn2 = New System.Windows.Forms.Label
        Me.lblAtenaOutKbn = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtSP_PRICE2 = New System.Windows.Forms.TextBox
        Me.txtTaxRitsu = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtDeleteFlg = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.lblSHITEI_RPT1 = New System.Windows.Forms.Label
        Me.txtSortId = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtMIN_UNIT = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtHINMEI_HIDE = New System.Windows.Forms.TextBox
        Me.txtGENKA = New System.Windows.Forms.TextBox
        Me.txtSP_PRICE1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSecretNotes = New System.Windows.Forms.TextBox
        Me.txtCreateInfo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPRICE = New System.Windows.Forms.TextBox
        Me.txtHINMEI_KANA = New System.Windows.Forms.TextBox
        Me.Label1x = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.txtHINMEI = New System.Windows.Forms.TextBox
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
        Me.txtGrp1 = New System.Windows.Forms.TextBox
        Me.txtGrp2 = New System.Windows.Forms.TextBox
        Me.txtKazeiKbn = New System.Windows.Forms.TextBox
        Me.txtTaxHoho = New System.Windows.Forms.TextBox
        Me.txtMAX_SHOSU = New System.Windows.Forms.TextBox
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.txtZikoKanriKbn = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtBarCode = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.PanelPic.SuspendLayout()
        CType(Me.PicImage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelPic
        '
        Me.PanelPic.Controls.Add(Me.lblPic1)
        Me.PanelPic.Controls.Add(Me.lblPic2)
        Me.PanelPic.Controls.Add(Me.lblPic3)
        Me.PanelPic.Controls.Add(Me.lblPic4)
        Me.PanelPic.Controls.Add(Me.lblPic5)
        Me.PanelPic.Controls.Add(Me.BtnPic5)
        Me.PanelPic.Controls.Add(Me.PicImage5)
        Me.PanelPic.Controls.Add(Me.BtnPic4)
        Me.PanelPic.Controls.Add(Me.PicImage4)
        Me.PanelPic.Controls.Add(Me.BtnPic3)
        Me.PanelPic.Controls.Add(Me.PicImage3)
        Me.PanelPic.Controls.Add(Me.BtnPic2)
        Me.PanelPic.Controls.Add(Me.PicImage2)
        Me.PanelPic.Controls.Add(Me.BtnPic1)
        Me.PanelPic.Controls.Add(Me.PicImage1)
        Me.PanelPic.Location = New System.Drawing.Point(10, 340)
        Me.PanelPic.Name = "PanelPic"
        Me.PanelPic.Size = New System.Drawing.Size(770, 125)
        Me.PanelPic.TabIndex = 297
        '
        'lblPic1
        '
        Me.lblPic1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPic1.Location = New System.Drawing.Point(10, 10)
        Me.lblPic1.Name = "lblPic1"
        Me.lblPic1.Size = New System.Drawing.Size(110, 80)
        Me.lblPic1.TabIndex = 14
        Me.lblPic1.Text = "設定した画像ファイルがありません"
        Me.lblPic1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPic2
        '
        Me.lblPic2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPic2.Location = New System.Drawing.Point(170, 10)
        Me.lblPic2.Name = "lblPic2"
        Me.lblPic2.Size = New System.Drawing.Size(110, 80)
        Me.lblPic2.TabIndex = 13
        Me.lblPic2.Text = "設定した画像ファイルがありません"
        Me.lblPic2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPic3
        '
        Me.lblPic3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPic3.Location = New System.Drawing.Point(330, 10)
        Me.lblPic3.Name = "lblPic3"
        Me.lblPic3.Size = New System.Drawing.Size(110, 80)
        Me.lblPic3.TabIndex = 12
        Me.lblPic3.Text = "設定した画像ファイルがありません"
        Me.lblPic3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPic4
        '
        Me.lblPic4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPic4.Location = New System.Drawing.Point(490, 10)
        Me.lblPic4.Name = "lblPic4"
        Me.lblPic4.Size = New System.Drawing.Size(110, 80)
        Me.lblPic4.TabIndex = 11
        Me.lblPic4.Text = "設定した画像ファイルがありません"
        Me.lblPic4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPic5
        '
        Me.lblPic5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPic5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPic5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPic5.Location = New System.Drawing.Point(650, 10)
        Me.lblPic5.Name = "lblPic5"
        Me.lblPic5.Size = New System.Drawing.Size(110, 80)
        Me.lblPic5.TabIndex = 10
        Me.lblPic5.Text = "画像設定していません"
        Me.lblPic5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnPic5
        '
        Me.BtnPic5.Location = New System.Drawing.Point(640, 100)
        Me.BtnPic5.Name = "BtnPic5"
        Me.BtnPic5.Size = New System.Drawing.Size(130, 20)
        Me.BtnPic5.TabIndex = 9
        Me.BtnPic5.TabStop = False
        Me.BtnPic5.Text = "SHIFT+F5:表示"
        Me.BtnPic5.UseVisualStyleBackColor = True
        '
        'PicImage5
        '
        Me.PicImage5.Location = New System.Drawing.Point(640, 0)
        Me.PicImage5.Name = "PicImage5"
        Me.PicImage5.Size = New System.Drawing.Size(130, 100)
        Me.PicImage5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage5.TabIndex = 8
        Me.PicImage5.TabStop = False
        '
        'BtnPic4
        '
        Me.BtnPic4.Location = New System.Drawing.Point(480, 100)
        Me.BtnPic4.Name = "BtnPic4"
        Me.BtnPic4.Size = New System.Drawing.Size(130, 20)
        Me.BtnPic4.TabIndex = 7
        Me.BtnPic4.TabStop = False
        Me.BtnPic4.Text = "SHIFT+F4:表示"
        Me.BtnPic4.UseVisualStyleBackColor = True
        '
        'PicImage4
        '
        Me.PicImage4.Location = New System.Drawing.Point(480, 0)
        Me.PicImage4.Name = "PicImage4"
        Me.PicImage4.Size = New System.Drawing.Size(130, 100)
        Me.PicImage4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage4.TabIndex = 6
        Me.PicImage4.TabStop = False
        '
        'BtnPic3
        '
        Me.BtnPic3.Location = New System.Drawing.Point(320, 100)
        Me.BtnPic3.Name = "BtnPic3"
        Me.BtnPic3.Size = New System.Drawing.Size(130, 20)
        Me.BtnPic3.TabIndex = 5
        Me.BtnPic3.TabStop = False
        Me.BtnPic3.Text = "SHIFT+F3:表示"
        Me.BtnPic3.UseVisualStyleBackColor = True
        '
        'PicImage3
        '
        Me.PicImage3.Location = New System.Drawing.Point(320, 0)
        Me.PicImage3.Name = "PicImage3"
        Me.PicImage3.Size = New System.Drawing.Size(130, 100)
        Me.PicImage3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage3.TabIndex = 4
        Me.PicImage3.TabStop = False
        '
        'BtnPic2
        '
        Me.BtnPic2.Location = New System.Drawing.Point(160, 103)
        Me.BtnPic2.Name = "BtnPic2"
        Me.BtnPic2.Size = New System.Drawing.Size(130, 20)
        Me.BtnPic2.TabIndex = 3
        Me.BtnPic2.TabStop = False
        Me.BtnPic2.Text = "SHIFT+F2:表示"
        Me.BtnPic2.UseVisualStyleBackColor = True
        '
        'PicImage2
        '
        Me.PicImage2.Location = New System.Drawing.Point(160, 0)
        Me.PicImage2.Name = "PicImage2"
        Me.PicImage2.Size = New System.Drawing.Size(130, 100)
        Me.PicImage2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage2.TabIndex = 2
        Me.PicImage2.TabStop = False
        '
        'BtnPic1
        '
        Me.BtnPic1.Location = New System.Drawing.Point(0, 100)
        Me.BtnPic1.Name = "BtnPic1"
        Me.BtnPic1.Size = New System.Drawing.Size(130, 20)
        Me.BtnPic1.TabIndex = 1
        Me.BtnPic1.TabStop = False
        Me.BtnPic1.Text = "SHIFT+F1:表示"
        Me.BtnPic1.UseVisualStyleBackColor = True
        '
        'PicImage1
        '
        Me.PicImage1.Location = New System.Drawing.Point(0, 0)
        Me.PicImage1.Name = "PicImage1"
        Me.PicImage1.Size = New System.Drawing.Size(130, 100)
        Me.PicImage1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicImage1.TabIndex = 0
        Me.PicImage1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(350, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 294
        Me.Label7.Text = "上記の金額類は"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(450, 215)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "単位"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(310, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 291
        Me.Label1.Text = "％"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'lblAtenaOutKbn2
        '
        Me.lblAtenaOutKbn2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn2.Location = New System.Drawing.Point(180, 165)
        Me.lblAtenaOutKbn2.Name = "lblAtenaOutKbn2"
        Me.lblAtenaOutKbn2.Size = New System.Drawing.Size(80, 20)
        Me.lblAtenaOutKbn2.TabIndex = 289
        Me.lblAtenaOutKbn2.Text = "原価"
        Me.lblAtenaOutKbn2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAtenaOutKbn
        '
        Me.lblAtenaOutKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn.Location = New System.Drawing.Point(190, 215)
        Me.lblAtenaOutKbn.Name = "lblAtenaOutKbn"
        Me.lblAtenaOutKbn.Size = New System.Drawing.Size(170, 20)
        Me.lblAtenaOutKbn.TabIndex = 288
        Me.lblAtenaOutKbn.Text = "最小販売数量(0～9,999,999)"
        Me.lblAtenaOutKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(10, 190)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 20)
        Me.Label28.TabIndex = 286
        Me.Label28.Text = "課税区分"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(10, 215)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 20)
        Me.Label27.TabIndex = 285
        Me.Label27.Text = "数量の小数桁(0～3)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSP_PRICE2
        '
        Me.txtSP_PRICE2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSP_PRICE2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSP_PRICE2.Location = New System.Drawing.Point(600, 165)
        Me.txtSP_PRICE2.Name = "txtSP_PRICE2"
        Me.txtSP_PRICE2.ReadOnly = True
        Me.txtSP_PRICE2.Size = New System.Drawing.Size(80, 20)
        Me.txtSP_PRICE2.TabIndex = 283
        Me.txtSP_PRICE2.TabStop = False
        Me.txtSP_PRICE2.Text = "1,234,567"
        Me.txtSP_PRICE2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSP_PRICE2.Visible = False
        '
        'txtTaxRitsu
        '
        Me.txtTaxRitsu.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTaxRitsu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaxRitsu.Location = New System.Drawing.Point(260, 190)
        Me.txtTaxRitsu.Name = "txtTaxRitsu"
        Me.txtTaxRitsu.ReadOnly = True
        Me.txtTaxRitsu.Size = New System.Drawing.Size(50, 20)
        Me.txtTaxRitsu.TabIndex = 282
        Me.txtTaxRitsu.TabStop = False
        Me.txtTaxRitsu.Text = "123456789012345"
        Me.txtTaxRitsu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTaxRitsu.Visible = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(180, 190)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.TabIndex = 284
        Me.Label25.Text = "消費税率"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Visible = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(350, 65)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 20)
        Me.Label23.TabIndex = 280
        Me.Label23.Text = "分類２"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDeleteFlg
        '
        Me.txtDeleteFlg.Location = New System.Drawing.Point(732, 165)
        Me.txtDeleteFlg.Name = "txtDeleteFlg"
        Me.txtDeleteFlg.ReadOnly = True
        Me.txtDeleteFlg.Size = New System.Drawing.Size(47, 19)
        Me.txtDeleteFlg.TabIndex = 279
        Me.txtDeleteFlg.TabStop = False
        Me.txtDeleteFlg.Visible = False
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(10, 65)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(80, 20)
        Me.Label56.TabIndex = 277
        Me.Label56.Text = "分類１"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSHITEI_RPT1
        '
        Me.lblSHITEI_RPT1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSHITEI_RPT1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHITEI_RPT1.ForeColor = System.Drawing.Color.Black
        Me.lblSHITEI_RPT1.Location = New System.Drawing.Point(10, 240)
        Me.lblSHITEI_RPT1.Name = "lblSHITEI_RPT1"
        Me.lblSHITEI_RPT1.Size = New System.Drawing.Size(120, 20)
        Me.lblSHITEI_RPT1.TabIndex = 276
        Me.lblSHITEI_RPT1.Text = "一覧表示の時の並び"
        Me.lblSHITEI_RPT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSortId
        '
        Me.txtSortId.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSortId.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSortId.Location = New System.Drawing.Point(130, 240)
        Me.txtSortId.Name = "txtSortId"
        Me.txtSortId.ReadOnly = True
        Me.txtSortId.Size = New System.Drawing.Size(80, 20)
        Me.txtSortId.TabIndex = 275
        Me.txtSortId.TabStop = False
        Me.txtSortId.Text = "123"
        Me.txtSortId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(48, 270)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(132, 12)
        Me.Label15.TabIndex = 274
        Me.Label15.Text = "※改行は[CTRL]+[Enter]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMIN_UNIT
        '
        Me.txtMIN_UNIT.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMIN_UNIT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMIN_UNIT.Location = New System.Drawing.Point(360, 215)
        Me.txtMIN_UNIT.Name = "txtMIN_UNIT"
        Me.txtMIN_UNIT.ReadOnly = True
        Me.txtMIN_UNIT.Size = New System.Drawing.Size(80, 20)
        Me.txtMIN_UNIT.TabIndex = 272
        Me.txtMIN_UNIT.TabStop = False
        Me.txtMIN_UNIT.Text = "1,234,567"
        Me.txtMIN_UNIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(520, 165)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 20)
        Me.Label18.TabIndex = 273
        Me.Label18.Text = "予備価格2"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Visible = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 140)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 20)
        Me.Label16.TabIndex = 271
        Me.Label16.Text = "社内向名称"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHINMEI_HIDE
        '
        Me.txtHINMEI_HIDE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINMEI_HIDE.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtHINMEI_HIDE.Location = New System.Drawing.Point(90, 140)
        Me.txtHINMEI_HIDE.Name = "txtHINMEI_HIDE"
        Me.txtHINMEI_HIDE.ReadOnly = True
        Me.txtHINMEI_HIDE.Size = New System.Drawing.Size(650, 20)
        Me.txtHINMEI_HIDE.TabIndex = 270
        Me.txtHINMEI_HIDE.TabStop = False
        Me.txtHINMEI_HIDE.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtGENKA
        '
        Me.txtGENKA.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGENKA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGENKA.Location = New System.Drawing.Point(260, 165)
        Me.txtGENKA.Name = "txtGENKA"
        Me.txtGENKA.ReadOnly = True
        Me.txtGENKA.Size = New System.Drawing.Size(80, 20)
        Me.txtGENKA.TabIndex = 258
        Me.txtGENKA.TabStop = False
        Me.txtGENKA.Text = "1,234,567"
        Me.txtGENKA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSP_PRICE1
        '
        Me.txtSP_PRICE1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSP_PRICE1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSP_PRICE1.Location = New System.Drawing.Point(430, 165)
        Me.txtSP_PRICE1.Name = "txtSP_PRICE1"
        Me.txtSP_PRICE1.ReadOnly = True
        Me.txtSP_PRICE1.Size = New System.Drawing.Size(80, 20)
        Me.txtSP_PRICE1.TabIndex = 257
        Me.txtSP_PRICE1.TabStop = False
        Me.txtSP_PRICE1.Text = "1,234,567"
        Me.txtSP_PRICE1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSP_PRICE1.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 265)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 20)
        Me.Label13.TabIndex = 269
        Me.Label13.Text = "備考"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCode.Location = New System.Drawing.Point(90, 40)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(90, 20)
        Me.txtCode.TabIndex = 253
        Me.txtCode.TabStop = False
        Me.txtCode.Text = "12345"
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(350, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 268
        Me.Label5.Text = "予備価格1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Visible = False
        '
        'txtSecretNotes
        '
        Me.txtSecretNotes.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSecretNotes.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSecretNotes.Location = New System.Drawing.Point(10, 285)
        Me.txtSecretNotes.Multiline = True
        Me.txtSecretNotes.Name = "txtSecretNotes"
        Me.txtSecretNotes.ReadOnly = True
        Me.txtSecretNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSecretNotes.Size = New System.Drawing.Size(770, 45)
        Me.txtSecretNotes.TabIndex = 259
        Me.txtSecretNotes.TabStop = False
        Me.txtSecretNotes.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'txtCreateInfo
        '
        Me.txtCreateInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCreateInfo.Location = New System.Drawing.Point(10, 470)
        Me.txtCreateInfo.Name = "txtCreateInfo"
        Me.txtCreateInfo.ReadOnly = True
        Me.txtCreateInfo.Size = New System.Drawing.Size(780, 19)
        Me.txtCreateInfo.TabIndex = 266
        Me.txtCreateInfo.TabStop = False
        Me.txtCreateInfo.WordWrap = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 265
        Me.Label4.Text = "CODE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 264
        Me.Label3.Text = "単価"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 263
        Me.Label2.Text = "フリガナ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPRICE
        '
        Me.txtPRICE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPRICE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPRICE.Location = New System.Drawing.Point(90, 165)
        Me.txtPRICE.Name = "txtPRICE"
        Me.txtPRICE.ReadOnly = True
        Me.txtPRICE.Size = New System.Drawing.Size(80, 20)
        Me.txtPRICE.TabIndex = 256
        Me.txtPRICE.TabStop = False
        Me.txtPRICE.Text = "1,234,567"
        Me.txtPRICE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHINMEI_KANA
        '
        Me.txtHINMEI_KANA.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINMEI_KANA.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtHINMEI_KANA.Location = New System.Drawing.Point(90, 115)
        Me.txtHINMEI_KANA.Name = "txtHINMEI_KANA"
        Me.txtHINMEI_KANA.ReadOnly = True
        Me.txtHINMEI_KANA.Size = New System.Drawing.Size(350, 20)
        Me.txtHINMEI_KANA.TabIndex = 255
        Me.txtHINMEI_KANA.TabStop = False
        Me.txtHINMEI_KANA.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'Label1x
        '
        Me.Label1x.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1x.Location = New System.Drawing.Point(10, 90)
        Me.Label1x.Name = "Label1x"
        Me.Label1x.Size = New System.Drawing.Size(80, 20)
        Me.Label1x.TabIndex = 262
        Me.Label1x.Text = "品名"
        Me.Label1x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(127, 16)
        Me.lblTitle.TabIndex = 261
        Me.lblTitle.Text = "販売品詳細照会"
        '
        'txtHINMEI
        '
        Me.txtHINMEI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINMEI.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtHINMEI.Location = New System.Drawing.Point(90, 90)
        Me.txtHINMEI.Name = "txtHINMEI"
        Me.txtHINMEI.ReadOnly = True
        Me.txtHINMEI.Size = New System.Drawing.Size(650, 20)
        Me.txtHINMEI.TabIndex = 254
        Me.txtHINMEI.TabStop = False
        Me.txtHINMEI.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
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
        Me.Panel1.Location = New System.Drawing.Point(10, 490)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 33)
        Me.Panel1.TabIndex = 260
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
        'txtGrp1
        '
        Me.txtGrp1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGrp1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGrp1.Location = New System.Drawing.Point(90, 65)
        Me.txtGrp1.Name = "txtGrp1"
        Me.txtGrp1.ReadOnly = True
        Me.txtGrp1.Size = New System.Drawing.Size(300, 20)
        Me.txtGrp1.TabIndex = 298
        Me.txtGrp1.TabStop = False
        Me.txtGrp1.Text = "12345"
        '
        'txtGrp2
        '
        Me.txtGrp2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGrp2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGrp2.Location = New System.Drawing.Point(430, 65)
        Me.txtGrp2.Name = "txtGrp2"
        Me.txtGrp2.ReadOnly = True
        Me.txtGrp2.Size = New System.Drawing.Size(300, 20)
        Me.txtGrp2.TabIndex = 299
        Me.txtGrp2.TabStop = False
        Me.txtGrp2.Text = "12345"
        '
        'txtKazeiKbn
        '
        Me.txtKazeiKbn.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKazeiKbn.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKazeiKbn.Location = New System.Drawing.Point(90, 190)
        Me.txtKazeiKbn.Name = "txtKazeiKbn"
        Me.txtKazeiKbn.ReadOnly = True
        Me.txtKazeiKbn.Size = New System.Drawing.Size(110, 20)
        Me.txtKazeiKbn.TabIndex = 300
        Me.txtKazeiKbn.TabStop = False
        Me.txtKazeiKbn.Text = "1,234,567"
        '
        'txtTaxHoho
        '
        Me.txtTaxHoho.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTaxHoho.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTaxHoho.Location = New System.Drawing.Point(450, 190)
        Me.txtTaxHoho.Name = "txtTaxHoho"
        Me.txtTaxHoho.ReadOnly = True
        Me.txtTaxHoho.Size = New System.Drawing.Size(110, 20)
        Me.txtTaxHoho.TabIndex = 301
        Me.txtTaxHoho.TabStop = False
        Me.txtTaxHoho.Text = "1,234,567"
        '
        'txtMAX_SHOSU
        '
        Me.txtMAX_SHOSU.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAX_SHOSU.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAX_SHOSU.Location = New System.Drawing.Point(130, 215)
        Me.txtMAX_SHOSU.Name = "txtMAX_SHOSU"
        Me.txtMAX_SHOSU.ReadOnly = True
        Me.txtMAX_SHOSU.Size = New System.Drawing.Size(50, 20)
        Me.txtMAX_SHOSU.TabIndex = 302
        Me.txtMAX_SHOSU.TabStop = False
        Me.txtMAX_SHOSU.Text = "1,234,567"
        Me.txtMAX_SHOSU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUnit
        '
        Me.txtUnit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUnit.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUnit.Location = New System.Drawing.Point(530, 215)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.ReadOnly = True
        Me.txtUnit.Size = New System.Drawing.Size(50, 20)
        Me.txtUnit.TabIndex = 303
        Me.txtUnit.TabStop = False
        Me.txtUnit.Text = "1,234,567"
        Me.txtUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZikoKanriKbn
        '
        Me.txtZikoKanriKbn.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZikoKanriKbn.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZikoKanriKbn.Location = New System.Drawing.Point(670, 215)
        Me.txtZikoKanriKbn.Name = "txtZikoKanriKbn"
        Me.txtZikoKanriKbn.ReadOnly = True
        Me.txtZikoKanriKbn.Size = New System.Drawing.Size(90, 20)
        Me.txtZikoKanriKbn.TabIndex = 304
        Me.txtZikoKanriKbn.TabStop = False
        Me.txtZikoKanriKbn.Text = "1,234,567"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(590, 215)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 305
        Me.Label8.Text = "在庫管理"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBarCode
        '
        Me.txtBarCode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBarCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBarCode.Location = New System.Drawing.Point(430, 40)
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.ReadOnly = True
        Me.txtBarCode.Size = New System.Drawing.Size(300, 20)
        Me.txtBarCode.TabIndex = 306
        Me.txtBarCode.TabStop = False
        Me.txtBarCode.Text = "12345"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(350, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 307
        Me.Label9.Text = "バーコード"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComFrmMfShohinDtlView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 536)
        Me.Controls.Add(Me.txtBarCode)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtZikoKanriKbn)
        Me.Controls.Add(Me.txtUnit)
        Me.Controls.Add(Me.txtMAX_SHOSU)
        Me.Controls.Add(Me.txtTaxHoho)
        Me.Controls.Add(Me.txtKazeiKbn)
        Me.Controls.Add(Me.txtGrp2)
        Me.Controls.Add(Me.txtGrp1)
        Me.Controls.Add(Me.PanelPic)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAtenaOutKbn2)
        Me.Controls.Add(Me.lblAtenaOutKbn)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtSP_PRICE2)
        Me.Controls.Add(Me.txtTaxRitsu)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtDeleteFlg)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.lblSHITEI_RPT1)
        Me.Controls.Add(Me.txtSortId)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtMIN_UNIT)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtHINMEI_HIDE)
        Me.Controls.Add(Me.txtGENKA)
        Me.Controls.Add(Me.txtSP_PRICE1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSecretNotes)
        Me.Controls.Add(Me.txtCreateInfo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPRICE)
        Me.Controls.Add(Me.txtHINMEI_KANA)
        Me.Controls.Add(Me.Label1x)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtHINMEI)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ComFrmMfShohinDtlView"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmMfShohinDtlView"
        Me.PanelPic.ResumeLayout(False)
        CType(Me.PicImage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelPic As System.Windows.Forms.Panel
    Friend WithEvents lblPic1 As System.Windows.Forms.Label
    Friend WithEvents lblPic2 As System.Windows.Forms.Label
    Friend WithEvents lblPic3 As System.Windows.Forms.Label
    Friend WithEvents lblPic4 As System.Windows.Forms.Label
    Friend WithEvents lblPic5 As System.Windows.Forms.Label
    Friend WithEvents BtnPic5 As System.Windows.Forms.Button
    Friend WithEvents PicImage5 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnPic4 As System.Windows.Forms.Button
    Friend WithEvents PicImage4 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnPic3 As System.Windows.Forms.Button
    Friend WithEvents PicImage3 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnPic2 As System.Windows.Forms.Button
    Friend WithEvents PicImage2 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnPic1 As System.Windows.Forms.Button
    Friend WithEvents PicImage1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAtenaOutKbn2 As System.Windows.Forms.Label
    Friend WithEvents lblAtenaOutKbn As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtSP_PRICE2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxRitsu As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDeleteFlg As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents lblSHITEI_RPT1 As System.Windows.Forms.Label
    Friend WithEvents txtSortId As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtMIN_UNIT As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtHINMEI_HIDE As System.Windows.Forms.TextBox
    Friend WithEvents txtGENKA As System.Windows.Forms.TextBox
    Friend WithEvents txtSP_PRICE1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSecretNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtCreateInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPRICE As System.Windows.Forms.TextBox
    Friend WithEvents txtHINMEI_KANA As System.Windows.Forms.TextBox
    Friend WithEvents Label1x As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtHINMEI As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents txtGrp1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrp2 As System.Windows.Forms.TextBox
    Friend WithEvents txtKazeiKbn As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxHoho As System.Windows.Forms.TextBox
    Friend WithEvents txtMAX_SHOSU As System.Windows.Forms.TextBox
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtZikoKanriKbn As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
