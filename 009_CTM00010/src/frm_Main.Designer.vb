Imports System.ComponentModel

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
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label1x = New System.Windows.Forms.Label
        Me.txtCustomerKana = New System.Windows.Forms.TextBox
        Me.txtPostNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCreateInfo = New System.Windows.Forms.TextBox
        Me.lblInfo = New System.Windows.Forms.Label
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
        Me.txtTel_FaxNo = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtCustomerGroupName = New System.Windows.Forms.TextBox
        Me.txtE_Mail1 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtE_Mail2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtWorkCompany = New System.Windows.Forms.TextBox
        Me.lblSHITEI_RPT1 = New System.Windows.Forms.Label
        Me.CmbKbnTraide = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtKeiriCd = New System.Windows.Forms.TextBox
        Me.lblKeiriCd = New System.Windows.Forms.Label
        Me.txtDeleteFlg = New System.Windows.Forms.TextBox
        Me.txtCityCd = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCustomerStaffName = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCustomerBD = New System.Windows.Forms.TextBox
        Me.CmbKbnCustomer = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtTel_InSideNo = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTel_CellNo = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtE_MailCell1 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.CmbE_MailKbn = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.CmbE_MailCellKbn = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtWorkTel = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtWorkPlace = New System.Windows.Forms.TextBox
        Me.CmbAtenaKbn1 = New System.Windows.Forms.ComboBox
        Me.lblAtenaOutKbn = New System.Windows.Forms.Label
        Me.lblAtenaOutKbn1 = New System.Windows.Forms.Label
        Me.lblAtenaOutKbn2 = New System.Windows.Forms.Label
        Me.CmbAtenaNenga = New System.Windows.Forms.ComboBox
        Me.lblAtenaOutKbn3 = New System.Windows.Forms.Label
        Me.CmbAtenaShochu = New System.Windows.Forms.ComboBox
        Me.lblAtenaOutKbn4 = New System.Windows.Forms.Label
        Me.CmbAtenaEvent = New System.Windows.Forms.ComboBox
        Me.lblSeikyuKbn = New System.Windows.Forms.Label
        Me.CmbBillKubun = New System.Windows.Forms.ComboBox
        Me.lblBillingNameALL = New System.Windows.Forms.Label
        Me.lblBillingCd = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.CmbStaff = New System.Windows.Forms.ComboBox
        Me.lblBlanch = New System.Windows.Forms.Label
        Me.CmbBlanch = New System.Windows.Forms.ComboBox
        Me.txtCityName = New System.Windows.Forms.TextBox
        Me.txtE_MailCell2 = New System.Windows.Forms.TextBox
        Me.lblSeikyuSakiMfCd = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblDemo = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.TSM_10 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_11Hanbairireki = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_12CustomerCar = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_13CustomerMap = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_20 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_21CustomerCarMnt = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_22CityCdChange = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_23Inport = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_23InportTextCustomeer = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_23InportTextCustomeerHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_24CheckBillKubun = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_25SetInitailValue = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_30 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_31SyriVanSight = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_311LinkWS_SyriVanTop = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_312LinkWS_Question = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_32Help = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM_33LinkWS_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.PnlSubForm = New System.Windows.Forms.Panel
        Me.txtDateEnd08 = New System.Windows.Forms.TextBox
        Me.txtDateSta08 = New System.Windows.Forms.TextBox
        Me.txtDateEnd07 = New System.Windows.Forms.TextBox
        Me.lblDateStaEnd08 = New System.Windows.Forms.Label
        Me.lblDateStaEnd07 = New System.Windows.Forms.Label
        Me.lblDateStaEnd06 = New System.Windows.Forms.Label
        Me.txtDateSta07 = New System.Windows.Forms.TextBox
        Me.txtDateEnd06 = New System.Windows.Forms.TextBox
        Me.txtDateSta06 = New System.Windows.Forms.TextBox
        Me.txtDateEnd05 = New System.Windows.Forms.TextBox
        Me.txtDateSta05 = New System.Windows.Forms.TextBox
        Me.txtDateEnd04 = New System.Windows.Forms.TextBox
        Me.txtDateSta04 = New System.Windows.Forms.TextBox
        Me.txtDateEnd03 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.lblDateStaEnd05 = New System.Windows.Forms.Label
        Me.lblDateStaEnd04 = New System.Windows.Forms.Label
        Me.lblDateStaEnd03 = New System.Windows.Forms.Label
        Me.lblDateStaEnd02 = New System.Windows.Forms.Label
        Me.BtnTitle3 = New System.Windows.Forms.Button
        Me.lblDateStaEnd01 = New System.Windows.Forms.Label
        Me.txtDateSta03 = New System.Windows.Forms.TextBox
        Me.txtDateEnd02 = New System.Windows.Forms.TextBox
        Me.txtDateSta02 = New System.Windows.Forms.TextBox
        Me.txtDateEnd01 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtDateSta01 = New System.Windows.Forms.TextBox
        Me.lbltxtDate5 = New System.Windows.Forms.Label
        Me.lbltxtDate4 = New System.Windows.Forms.Label
        Me.lbltxtDate3 = New System.Windows.Forms.Label
        Me.lbltxtDate2 = New System.Windows.Forms.Label
        Me.BtnTitle2 = New System.Windows.Forms.Button
        Me.lbltxtDate1 = New System.Windows.Forms.Label
        Me.txtDate5 = New System.Windows.Forms.TextBox
        Me.txtDate4 = New System.Windows.Forms.TextBox
        Me.txtDate3 = New System.Windows.Forms.TextBox
        Me.txtDate2 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtDate1 = New System.Windows.Forms.TextBox
        Me.BtnTitle1 = New System.Windows.Forms.Button
        Me.ChkEtcFlg10 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg09 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg08 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg07 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg06 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg05 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg04 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg03 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg02 = New System.Windows.Forms.CheckBox
        Me.ChkEtcFlg01 = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblBillKubun2Nm = New System.Windows.Forms.Label
        Me.lblBillShimeDay = New System.Windows.Forms.Label
        Me.CmbBillShimeDay = New System.Windows.Forms.ComboBox
        Me.CmbNyukinKbn = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.PnlSubForm.SuspendLayout()
        Me.SuspendLayout()
        'Panel1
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
        Me.Panel1.Location = New System.Drawing.Point(2, 523)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 33)
        Me.Panel1.TabIndex = 43
        'CmdFkey12
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Location = New System.Drawing.Point(1071, 5)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey12.TabIndex = 11
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "Button23"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        'CmdFkey11
        Me.CmdFkey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey11.Location = New System.Drawing.Point(974, 5)
        Me.CmdFkey11.Name = "CmdFkey11"
        Me.CmdFkey11.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey11.TabIndex = 10
        Me.CmdFkey11.TabStop = False
        Me.CmdFkey11.Text = "Button22"
        Me.CmdFkey11.UseVisualStyleBackColor = False
        'CmdFkey10
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Location = New System.Drawing.Point(877, 5)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey10.TabIndex = 9
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "Button21"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        'CmdFkey9
        Me.CmdFkey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey9.Location = New System.Drawing.Point(780, 5)
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey9.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey9.TabIndex = 8
        Me.CmdFkey9.TabStop = False
        Me.CmdFkey9.Text = "Button20"
        Me.CmdFkey9.UseVisualStyleBackColor = False
        'CmdFkey8
        Me.CmdFkey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey8.Location = New System.Drawing.Point(684, 5)
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey8.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey8.TabIndex = 7
        Me.CmdFkey8.TabStop = False
        Me.CmdFkey8.Text = "Button19"
        Me.CmdFkey8.UseVisualStyleBackColor = False
        'CmdFkey7
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Location = New System.Drawing.Point(587, 5)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey7.TabIndex = 6
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey7.Text = "Button18"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        'CmdFkey6
        Me.CmdFkey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey6.Location = New System.Drawing.Point(490, 5)
        Me.CmdFkey6.Name = "CmdFkey6"
        Me.CmdFkey6.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey6.TabIndex = 5
        Me.CmdFkey6.TabStop = False
        Me.CmdFkey6.Text = "Button17"
        Me.CmdFkey6.UseVisualStyleBackColor = False
        'CmdFkey5
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Location = New System.Drawing.Point(393, 5)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey5.TabIndex = 4
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "Button16"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        'CmdFkey4
        Me.CmdFkey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey4.Location = New System.Drawing.Point(296, 5)
        Me.CmdFkey4.Name = "CmdFkey4"
        Me.CmdFkey4.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey4.TabIndex = 3
        Me.CmdFkey4.TabStop = False
        Me.CmdFkey4.Text = "Button15"
        Me.CmdFkey4.UseVisualStyleBackColor = False
        'CmdFkey3
        Me.CmdFkey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey3.Location = New System.Drawing.Point(199, 5)
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey3.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey3.TabIndex = 2
        Me.CmdFkey3.TabStop = False
        Me.CmdFkey3.Text = "Button14"
        Me.CmdFkey3.UseVisualStyleBackColor = False
        'CmdFkey2
        Me.CmdFkey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey2.Location = New System.Drawing.Point(103, 5)
        Me.CmdFkey2.Name = "CmdFkey2"
        Me.CmdFkey2.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey2.TabIndex = 1
        Me.CmdFkey2.TabStop = False
        Me.CmdFkey2.Text = "Button13"
        Me.CmdFkey2.UseVisualStyleBackColor = False
        'CmdFkey1
        Me.CmdFkey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey1.Location = New System.Drawing.Point(6, 5)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey1.TabIndex = 0
        Me.CmdFkey1.TabStop = False
        Me.CmdFkey1.Text = "Button12"
        Me.CmdFkey1.UseVisualStyleBackColor = False
        'txtCutomerName
        Me.txtCutomerName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCutomerName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCutomerName.Location = New System.Drawing.Point(70, 90)
        Me.txtCutomerName.Name = "txtCutomerName"
        Me.txtCutomerName.Size = New System.Drawing.Size(450, 20)
        Me.txtCutomerName.TabIndex = 1
        Me.txtCutomerName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'lblTitle
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 17.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 25)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(272, 23)
        Me.lblTitle.TabIndex = 47
        Me.lblTitle.Text = "lblTitle(共用マスタメンテ)"
        'Label1x
        Me.Label1x.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1x.Location = New System.Drawing.Point(10, 90)
        Me.Label1x.Name = "Label1x"
        Me.Label1x.Size = New System.Drawing.Size(60, 20)
        Me.Label1x.TabIndex = 48
        Me.Label1x.Text = "顧客名"
        Me.Label1x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomerKana
        Me.txtCustomerKana.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtCustomerKana.Location = New System.Drawing.Point(580, 90)
        Me.txtCustomerKana.Name = "txtCustomerKana"
        Me.txtCustomerKana.Size = New System.Drawing.Size(200, 20)
        Me.txtCustomerKana.TabIndex = 2
        Me.txtCustomerKana.Text = "ｱｲｳｴｵｶｷｸｹｺｱｲｳｴｵｶｷｸｹｺ"
        'txtPostNo
        Me.txtPostNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPostNo.Location = New System.Drawing.Point(100, 150)
        Me.txtPostNo.Name = "txtPostNo"
        Me.txtPostNo.Size = New System.Drawing.Size(80, 20)
        Me.txtPostNo.TabIndex = 3
        Me.txtPostNo.Text = "1234567"
        Me.txtPostNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label2
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(520, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "フリガナ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label3
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "所在地"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label4
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "顧客CD"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCreateInfo
        Me.txtCreateInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCreateInfo.Location = New System.Drawing.Point(10, 500)
        Me.txtCreateInfo.Name = "txtCreateInfo"
        Me.txtCreateInfo.ReadOnly = True
        Me.txtCreateInfo.Size = New System.Drawing.Size(780, 19)
        Me.txtCreateInfo.TabIndex = 56
        Me.txtCreateInfo.TabStop = False
        Me.txtCreateInfo.WordWrap = False
        'lblInfo
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(10, 50)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(38, 12)
        Me.lblInfo.TabIndex = 57
        Me.lblInfo.Text = "Label1"
        'txtNotes
        Me.txtNotes.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNotes.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNotes.Location = New System.Drawing.Point(10, 370)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(770, 45)
        Me.txtNotes.TabIndex = 16
        Me.txtNotes.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'Label5
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "電話番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label6
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(80, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 20)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "〒"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(180, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "都道府県郡市区町村"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label8
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(180, 190)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 20)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "ビル名"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtPrefName
        Me.txtPrefName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPrefName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPrefName.Location = New System.Drawing.Point(300, 150)
        Me.txtPrefName.Name = "txtPrefName"
        Me.txtPrefName.ReadOnly = True
        Me.txtPrefName.Size = New System.Drawing.Size(80, 20)
        Me.txtPrefName.TabIndex = 4
        Me.txtPrefName.TabStop = False
        Me.txtPrefName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'txtChoikiName
        Me.txtChoikiName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtChoikiName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtChoikiName.Location = New System.Drawing.Point(230, 170)
        Me.txtChoikiName.Name = "txtChoikiName"
        Me.txtChoikiName.Size = New System.Drawing.Size(250, 20)
        Me.txtChoikiName.TabIndex = 5
        Me.txtChoikiName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'Label9
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(180, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 20)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "町域名"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label10
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(480, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 20)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "番地等"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label11
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(480, 190)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 20)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "部屋No"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtBanchi
        Me.txtBanchi.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBanchi.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBanchi.Location = New System.Drawing.Point(530, 170)
        Me.txtBanchi.Name = "txtBanchi"
        Me.txtBanchi.Size = New System.Drawing.Size(250, 20)
        Me.txtBanchi.TabIndex = 6
        Me.txtBanchi.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'txtBuillName
        Me.txtBuillName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBuillName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBuillName.Location = New System.Drawing.Point(230, 190)
        Me.txtBuillName.Name = "txtBuillName"
        Me.txtBuillName.Size = New System.Drawing.Size(250, 20)
        Me.txtBuillName.TabIndex = 7
        Me.txtBuillName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'txtRoomNo
        Me.txtRoomNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRoomNo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtRoomNo.Location = New System.Drawing.Point(530, 190)
        Me.txtRoomNo.Name = "txtRoomNo"
        Me.txtRoomNo.Size = New System.Drawing.Size(250, 20)
        Me.txtRoomNo.TabIndex = 8
        Me.txtRoomNo.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'txtCustomerCd
        Me.txtCustomerCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerCd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCustomerCd.Location = New System.Drawing.Point(70, 70)
        Me.txtCustomerCd.Name = "txtCustomerCd"
        Me.txtCustomerCd.ReadOnly = True
        Me.txtCustomerCd.Size = New System.Drawing.Size(90, 20)
        Me.txtCustomerCd.TabIndex = 0
        Me.txtCustomerCd.TabStop = False
        Me.txtCustomerCd.Text = "12345"
        Me.txtCustomerCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label12
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 415)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 20)
        Me.Label12.TabIndex = 74
        Me.Label12.Text = "社外秘備考"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label13
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 350)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 20)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "備考"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtTelNo
        Me.txtTelNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTelNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTelNo.Location = New System.Drawing.Point(70, 210)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTelNo.TabIndex = 9
        Me.txtTelNo.Text = "123456789012345"
        'txtNotesSecret
        Me.txtNotesSecret.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNotesSecret.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNotesSecret.Location = New System.Drawing.Point(10, 435)
        Me.txtNotesSecret.Multiline = True
        Me.txtNotesSecret.Name = "txtNotesSecret"
        Me.txtNotesSecret.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotesSecret.Size = New System.Drawing.Size(770, 45)
        Me.txtNotesSecret.TabIndex = 12
        Me.txtNotesSecret.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六" & _
            "奈八句重"
        'txtTel_FaxNo
        Me.txtTel_FaxNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_FaxNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_FaxNo.Location = New System.Drawing.Point(370, 210)
        Me.txtTel_FaxNo.Name = "txtTel_FaxNo"
        Me.txtTel_FaxNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTel_FaxNo.TabIndex = 11
        Me.txtTel_FaxNo.Text = "123456789012"
        'Label17
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(180, 210)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.TabIndex = 85
        Me.Label17.Text = "(内線)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label16
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(200, 20)
        Me.Label16.TabIndex = 87
        Me.Label16.Text = "顧客名が団体等の場合の所属名"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomerGroupName
        Me.txtCustomerGroupName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerGroupName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCustomerGroupName.Location = New System.Drawing.Point(210, 110)
        Me.txtCustomerGroupName.Name = "txtCustomerGroupName"
        Me.txtCustomerGroupName.Size = New System.Drawing.Size(450, 20)
        Me.txtCustomerGroupName.TabIndex = 86
        Me.txtCustomerGroupName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'txtE_Mail1
        Me.txtE_Mail1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtE_Mail1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtE_Mail1.Location = New System.Drawing.Point(70, 230)
        Me.txtE_Mail1.Name = "txtE_Mail1"
        Me.txtE_Mail1.Size = New System.Drawing.Size(160, 20)
        Me.txtE_Mail1.TabIndex = 88
        Me.txtE_Mail1.Text = "123456789012"
        'Label18
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(0, 230)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 20)
        Me.Label18.TabIndex = 89
        Me.Label18.Text = "PC e-mail"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtE_Mail2
        Me.txtE_Mail2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtE_Mail2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtE_Mail2.Location = New System.Drawing.Point(250, 230)
        Me.txtE_Mail2.Name = "txtE_Mail2"
        Me.txtE_Mail2.Size = New System.Drawing.Size(310, 20)
        Me.txtE_Mail2.TabIndex = 90
        Me.txtE_Mail2.Text = "123456789012"
        'Label19
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(230, 230)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 20)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "@"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(80, 355)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(132, 12)
        Me.Label15.TabIndex = 93
        Me.Label15.Text = "※改行は[CTRL]+[Enter]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtWorkCompany
        Me.txtWorkCompany.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWorkCompany.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWorkCompany.Location = New System.Drawing.Point(80, 270)
        Me.txtWorkCompany.Name = "txtWorkCompany"
        Me.txtWorkCompany.Size = New System.Drawing.Size(420, 20)
        Me.txtWorkCompany.TabIndex = 94
        Me.txtWorkCompany.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'lblSHITEI_RPT1
        Me.lblSHITEI_RPT1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSHITEI_RPT1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSHITEI_RPT1.ForeColor = System.Drawing.Color.Black
        Me.lblSHITEI_RPT1.Location = New System.Drawing.Point(20, 270)
        Me.lblSHITEI_RPT1.Name = "lblSHITEI_RPT1"
        Me.lblSHITEI_RPT1.Size = New System.Drawing.Size(60, 20)
        Me.lblSHITEI_RPT1.TabIndex = 96
        Me.lblSHITEI_RPT1.Text = "勤務先名"
        Me.lblSHITEI_RPT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbKbnTraide
        Me.CmbKbnTraide.FormattingEnabled = True
        Me.CmbKbnTraide.Location = New System.Drawing.Point(230, 70)
        Me.CmbKbnTraide.Name = "CmbKbnTraide"
        Me.CmbKbnTraide.Size = New System.Drawing.Size(130, 20)
        Me.CmbKbnTraide.TabIndex = 211
        'Label56
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(160, 70)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, 20)
        Me.Label56.TabIndex = 210
        Me.Label56.Text = "取引区分"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtKeiriCd
        Me.txtKeiriCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKeiriCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKeiriCd.Location = New System.Drawing.Point(80, 480)
        Me.txtKeiriCd.Name = "txtKeiriCd"
        Me.txtKeiriCd.Size = New System.Drawing.Size(150, 20)
        Me.txtKeiriCd.TabIndex = 212
        Me.txtKeiriCd.Text = "123456789012345"
        'lblKeiriCd
        Me.lblKeiriCd.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKeiriCd.Location = New System.Drawing.Point(0, 480)
        Me.lblKeiriCd.Name = "lblKeiriCd"
        Me.lblKeiriCd.Size = New System.Drawing.Size(80, 20)
        Me.lblKeiriCd.TabIndex = 213
        Me.lblKeiriCd.Text = "経理連携CD"
        Me.lblKeiriCd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtDeleteFlg
        Me.txtDeleteFlg.Location = New System.Drawing.Point(700, 480)
        Me.txtDeleteFlg.Name = "txtDeleteFlg"
        Me.txtDeleteFlg.Size = New System.Drawing.Size(47, 19)
        Me.txtDeleteFlg.TabIndex = 214
        Me.txtDeleteFlg.Visible = False
        'txtCityCd
        Me.txtCityCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCityCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCityCd.Location = New System.Drawing.Point(100, 170)
        Me.txtCityCd.Name = "txtCityCd"
        Me.txtCityCd.ReadOnly = True
        Me.txtCityCd.Size = New System.Drawing.Size(80, 20)
        Me.txtCityCd.TabIndex = 215
        Me.txtCityCd.TabStop = False
        Me.txtCityCd.Text = "12345"
        Me.txtCityCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label1
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 216
        Me.Label1.Text = "CITY CD"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label21
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 130)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 20)
        Me.Label21.TabIndex = 218
        Me.Label21.Text = "顧客名が団体等の場合の担当者名"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomerStaffName
        Me.txtCustomerStaffName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerStaffName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCustomerStaffName.Location = New System.Drawing.Point(210, 130)
        Me.txtCustomerStaffName.Name = "txtCustomerStaffName"
        Me.txtCustomerStaffName.Size = New System.Drawing.Size(300, 20)
        Me.txtCustomerStaffName.TabIndex = 217
        Me.txtCustomerStaffName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'Label22
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(510, 130)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(160, 20)
        Me.Label22.TabIndex = 220
        Me.Label22.Text = "顧客名が個人の場合の誕生日"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtCustomerBD
        Me.txtCustomerBD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCustomerBD.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCustomerBD.Location = New System.Drawing.Point(670, 130)
        Me.txtCustomerBD.Name = "txtCustomerBD"
        Me.txtCustomerBD.Size = New System.Drawing.Size(100, 20)
        Me.txtCustomerBD.TabIndex = 219
        Me.txtCustomerBD.Text = "yyyy/mm/dd"
        Me.txtCustomerBD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'CmbKbnCustomer
        Me.CmbKbnCustomer.FormattingEnabled = True
        Me.CmbKbnCustomer.Location = New System.Drawing.Point(430, 70)
        Me.CmbKbnCustomer.Name = "CmbKbnCustomer"
        Me.CmbKbnCustomer.Size = New System.Drawing.Size(130, 20)
        Me.CmbKbnCustomer.TabIndex = 222
        'Label23
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(360, 70)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 20)
        Me.Label23.TabIndex = 221
        Me.Label23.Text = "顧客区分"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtTel_InSideNo
        Me.txtTel_InSideNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_InSideNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_InSideNo.Location = New System.Drawing.Point(220, 210)
        Me.txtTel_InSideNo.Name = "txtTel_InSideNo"
        Me.txtTel_InSideNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTel_InSideNo.TabIndex = 224
        Me.txtTel_InSideNo.Text = "123456789012"
        'Label24
        Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(330, 210)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 226
        Me.Label24.Text = "FAX"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtTel_CellNo
        Me.txtTel_CellNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel_CellNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_CellNo.Location = New System.Drawing.Point(560, 210)
        Me.txtTel_CellNo.Name = "txtTel_CellNo"
        Me.txtTel_CellNo.Size = New System.Drawing.Size(110, 20)
        Me.txtTel_CellNo.TabIndex = 223
        Me.txtTel_CellNo.Text = "123456789012345"
        'Label25
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(480, 210)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.TabIndex = 225
        Me.Label25.Text = "携帯電話番号"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label26
        Me.Label26.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(230, 250)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 20)
        Me.Label26.TabIndex = 230
        Me.Label26.Text = "@"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtE_MailCell1
        Me.txtE_MailCell1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtE_MailCell1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtE_MailCell1.Location = New System.Drawing.Point(70, 250)
        Me.txtE_MailCell1.Name = "txtE_MailCell1"
        Me.txtE_MailCell1.Size = New System.Drawing.Size(160, 20)
        Me.txtE_MailCell1.TabIndex = 227
        Me.txtE_MailCell1.Text = "123456789012"
        'Label27
        Me.Label27.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(0, 250)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 20)
        Me.Label27.TabIndex = 228
        Me.Label27.Text = "携帯 e-mail"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbE_MailKbn
        Me.CmbE_MailKbn.FormattingEnabled = True
        Me.CmbE_MailKbn.Location = New System.Drawing.Point(650, 230)
        Me.CmbE_MailKbn.Name = "CmbE_MailKbn"
        Me.CmbE_MailKbn.Size = New System.Drawing.Size(130, 20)
        Me.CmbE_MailKbn.TabIndex = 233
        'Label28
        Me.Label28.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(560, 230)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 20)
        Me.Label28.TabIndex = 232
        Me.Label28.Text = "PCメール配信"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbE_MailCellKbn
        Me.CmbE_MailCellKbn.FormattingEnabled = True
        Me.CmbE_MailCellKbn.Location = New System.Drawing.Point(650, 250)
        Me.CmbE_MailCellKbn.Name = "CmbE_MailCellKbn"
        Me.CmbE_MailCellKbn.Size = New System.Drawing.Size(130, 20)
        Me.CmbE_MailCellKbn.TabIndex = 235
        'Label29
        Me.Label29.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(560, 250)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 20)
        Me.Label29.TabIndex = 234
        Me.Label29.Text = "携帯メール配信"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtWorkTel
        Me.txtWorkTel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWorkTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWorkTel.Location = New System.Drawing.Point(600, 270)
        Me.txtWorkTel.Name = "txtWorkTel"
        Me.txtWorkTel.Size = New System.Drawing.Size(150, 20)
        Me.txtWorkTel.TabIndex = 236
        Me.txtWorkTel.Text = "12345678901234567890"
        'Label30
        Me.Label30.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(500, 270)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 20)
        Me.Label30.TabIndex = 237
        Me.Label30.Text = "勤務先電話番号"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label31
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(0, 290)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 20)
        Me.Label31.TabIndex = 239
        Me.Label31.Text = "勤務先所在地"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtWorkPlace
        Me.txtWorkPlace.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWorkPlace.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWorkPlace.Location = New System.Drawing.Point(80, 290)
        Me.txtWorkPlace.Name = "txtWorkPlace"
        Me.txtWorkPlace.Size = New System.Drawing.Size(700, 20)
        Me.txtWorkPlace.TabIndex = 238
        Me.txtWorkPlace.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参" & _
            "四碁六奈八句重"
        'CmbAtenaKbn1
        Me.CmbAtenaKbn1.FormattingEnabled = True
        Me.CmbAtenaKbn1.Location = New System.Drawing.Point(140, 310)
        Me.CmbAtenaKbn1.Name = "CmbAtenaKbn1"
        Me.CmbAtenaKbn1.Size = New System.Drawing.Size(100, 20)
        Me.CmbAtenaKbn1.TabIndex = 241
        'lblAtenaOutKbn
        Me.lblAtenaOutKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn.Location = New System.Drawing.Point(0, 310)
        Me.lblAtenaOutKbn.Name = "lblAtenaOutKbn"
        Me.lblAtenaOutKbn.Size = New System.Drawing.Size(80, 20)
        Me.lblAtenaOutKbn.TabIndex = 240
        Me.lblAtenaOutKbn.Text = "宛名出力区分"
        Me.lblAtenaOutKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblAtenaOutKbn1
        Me.lblAtenaOutKbn1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn1.Location = New System.Drawing.Point(80, 310)
        Me.lblAtenaOutKbn1.Name = "lblAtenaOutKbn1"
        Me.lblAtenaOutKbn1.Size = New System.Drawing.Size(60, 20)
        Me.lblAtenaOutKbn1.TabIndex = 242
        Me.lblAtenaOutKbn1.Text = "一般区分"
        Me.lblAtenaOutKbn1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lblAtenaOutKbn2
        Me.lblAtenaOutKbn2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn2.Location = New System.Drawing.Point(240, 310)
        Me.lblAtenaOutKbn2.Name = "lblAtenaOutKbn2"
        Me.lblAtenaOutKbn2.Size = New System.Drawing.Size(70, 20)
        Me.lblAtenaOutKbn2.TabIndex = 244
        Me.lblAtenaOutKbn2.Text = "年賀状区分"
        Me.lblAtenaOutKbn2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbAtenaNenga
        Me.CmbAtenaNenga.FormattingEnabled = True
        Me.CmbAtenaNenga.Location = New System.Drawing.Point(310, 310)
        Me.CmbAtenaNenga.Name = "CmbAtenaNenga"
        Me.CmbAtenaNenga.Size = New System.Drawing.Size(100, 20)
        Me.CmbAtenaNenga.TabIndex = 243
        'lblAtenaOutKbn3
        Me.lblAtenaOutKbn3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn3.Location = New System.Drawing.Point(410, 310)
        Me.lblAtenaOutKbn3.Name = "lblAtenaOutKbn3"
        Me.lblAtenaOutKbn3.Size = New System.Drawing.Size(80, 20)
        Me.lblAtenaOutKbn3.TabIndex = 246
        Me.lblAtenaOutKbn3.Text = "暑中見舞区分"
        Me.lblAtenaOutKbn3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbAtenaShochu
        Me.CmbAtenaShochu.FormattingEnabled = True
        Me.CmbAtenaShochu.Location = New System.Drawing.Point(490, 310)
        Me.CmbAtenaShochu.Name = "CmbAtenaShochu"
        Me.CmbAtenaShochu.Size = New System.Drawing.Size(100, 20)
        Me.CmbAtenaShochu.TabIndex = 245
        'lblAtenaOutKbn4
        Me.lblAtenaOutKbn4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAtenaOutKbn4.Location = New System.Drawing.Point(590, 310)
        Me.lblAtenaOutKbn4.Name = "lblAtenaOutKbn4"
        Me.lblAtenaOutKbn4.Size = New System.Drawing.Size(80, 20)
        Me.lblAtenaOutKbn4.TabIndex = 248
        Me.lblAtenaOutKbn4.Text = "催事案内区分"
        Me.lblAtenaOutKbn4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbAtenaEvent
        Me.CmbAtenaEvent.FormattingEnabled = True
        Me.CmbAtenaEvent.Location = New System.Drawing.Point(670, 310)
        Me.CmbAtenaEvent.Name = "CmbAtenaEvent"
        Me.CmbAtenaEvent.Size = New System.Drawing.Size(100, 20)
        Me.CmbAtenaEvent.TabIndex = 247
        'lblSeikyuKbn
        Me.lblSeikyuKbn.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuKbn.Location = New System.Drawing.Point(10, 330)
        Me.lblSeikyuKbn.Name = "lblSeikyuKbn"
        Me.lblSeikyuKbn.Size = New System.Drawing.Size(70, 20)
        Me.lblSeikyuKbn.TabIndex = 250
        Me.lblSeikyuKbn.Text = "請求区分"
        Me.lblSeikyuKbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbBillKubun
        Me.CmbBillKubun.FormattingEnabled = True
        Me.CmbBillKubun.Location = New System.Drawing.Point(80, 330)
        Me.CmbBillKubun.Name = "CmbBillKubun"
        Me.CmbBillKubun.Size = New System.Drawing.Size(100, 20)
        Me.CmbBillKubun.TabIndex = 249
        'lblBillingNameALL
        Me.lblBillingNameALL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBillingNameALL.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillingNameALL.Location = New System.Drawing.Point(380, 330)
        Me.lblBillingNameALL.Name = "lblBillingNameALL"
        Me.lblBillingNameALL.Size = New System.Drawing.Size(325, 20)
        Me.lblBillingNameALL.TabIndex = 252
        Me.lblBillingNameALL.Text = "一般区分"
        Me.lblBillingNameALL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblBillingCd
        Me.lblBillingCd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBillingCd.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillingCd.Location = New System.Drawing.Point(310, 330)
        Me.lblBillingCd.Name = "lblBillingCd"
        Me.lblBillingCd.Size = New System.Drawing.Size(70, 20)
        Me.lblBillingCd.TabIndex = 251
        Me.lblBillingCd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(80, 420)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(132, 12)
        Me.Label14.TabIndex = 253
        Me.Label14.Text = "※改行は[CTRL]+[Enter]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label20
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(450, 480)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 20)
        Me.Label20.TabIndex = 258
        Me.Label20.Text = "担当者"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbStaff
        Me.CmbStaff.FormattingEnabled = True
        Me.CmbStaff.Location = New System.Drawing.Point(500, 480)
        Me.CmbStaff.Name = "CmbStaff"
        Me.CmbStaff.Size = New System.Drawing.Size(120, 20)
        Me.CmbStaff.TabIndex = 257
        'lblBlanch
        Me.lblBlanch.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBlanch.Location = New System.Drawing.Point(230, 480)
        Me.lblBlanch.Name = "lblBlanch"
        Me.lblBlanch.Size = New System.Drawing.Size(70, 20)
        Me.lblBlanch.TabIndex = 256
        Me.lblBlanch.Text = "担当支社店"
        Me.lblBlanch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbBlanch
        Me.CmbBlanch.FormattingEnabled = True
        Me.CmbBlanch.Location = New System.Drawing.Point(300, 480)
        Me.CmbBlanch.Name = "CmbBlanch"
        Me.CmbBlanch.Size = New System.Drawing.Size(150, 20)
        Me.CmbBlanch.TabIndex = 255
        'txtCityName
        Me.txtCityName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCityName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCityName.Location = New System.Drawing.Point(380, 150)
        Me.txtCityName.Name = "txtCityName"
        Me.txtCityName.ReadOnly = True
        Me.txtCityName.Size = New System.Drawing.Size(400, 20)
        Me.txtCityName.TabIndex = 259
        Me.txtCityName.TabStop = False
        Me.txtCityName.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        'txtE_MailCell2
        Me.txtE_MailCell2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtE_MailCell2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtE_MailCell2.Location = New System.Drawing.Point(250, 250)
        Me.txtE_MailCell2.Name = "txtE_MailCell2"
        Me.txtE_MailCell2.Size = New System.Drawing.Size(310, 20)
        Me.txtE_MailCell2.TabIndex = 260
        Me.txtE_MailCell2.Text = "123456789012"
        'lblSeikyuSakiMfCd
        Me.lblSeikyuSakiMfCd.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeikyuSakiMfCd.Location = New System.Drawing.Point(250, 330)
        Me.lblSeikyuSakiMfCd.Name = "lblSeikyuSakiMfCd"
        Me.lblSeikyuSakiMfCd.Size = New System.Drawing.Size(60, 20)
        Me.lblSeikyuSakiMfCd.TabIndex = 261
        Me.lblSeikyuSakiMfCd.Text = "請求先CD"
        Me.lblSeikyuSakiMfCd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PictureBox1
        Me.PictureBox1.Location = New System.Drawing.Point(746, 53)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 17)
        Me.PictureBox1.TabIndex = 262
        Me.PictureBox1.TabStop = False
        'lblDemo
        Me.lblDemo.AutoSize = True
        Me.lblDemo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDemo.ForeColor = System.Drawing.Color.Red
        Me.lblDemo.Location = New System.Drawing.Point(695, 25)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Size = New System.Drawing.Size(93, 15)
        Me.lblDemo.TabIndex = 263
        Me.lblDemo.Text = "評価版です。"
        Me.lblDemo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_10, Me.TSM_20, Me.TSM_30})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 264
        Me.MenuStrip1.Text = "MenuStrip1"
        'TSM_10
        Me.TSM_10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_11Hanbairireki, Me.TSM_12CustomerCar, Me.TSM_13CustomerMap})
        Me.TSM_10.Name = "TSM_10"
        Me.TSM_10.Size = New System.Drawing.Size(76, 20)
        Me.TSM_10.Text = "顧客情報(&I)"
        'TSM_11Hanbairireki
        Me.TSM_11Hanbairireki.Name = "TSM_11Hanbairireki"
        Me.TSM_11Hanbairireki.Size = New System.Drawing.Size(158, 22)
        Me.TSM_11Hanbairireki.Text = "販売履歴(&H)"
        'TSM_12CustomerCar
        Me.TSM_12CustomerCar.Name = "TSM_12CustomerCar"
        Me.TSM_12CustomerCar.Size = New System.Drawing.Size(158, 22)
        Me.TSM_12CustomerCar.Text = "顧客車両照会(&C)"
        'TSM_13CustomerMap
        Me.TSM_13CustomerMap.Name = "TSM_13CustomerMap"
        Me.TSM_13CustomerMap.Size = New System.Drawing.Size(158, 22)
        Me.TSM_13CustomerMap.Text = "GoogleMap(&M)"
        'TSM_20
        Me.TSM_20.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_21CustomerCarMnt, Me.TSM_22CityCdChange, Me.TSM_23Inport, Me.TSM_24CheckBillKubun, Me.TSM_25SetInitailValue})
        Me.TSM_20.Name = "TSM_20"
        Me.TSM_20.Size = New System.Drawing.Size(82, 20)
        Me.TSM_20.Text = "各種設定(&M)"
        'TSM_21CustomerCarMnt
        Me.TSM_21CustomerCarMnt.Name = "TSM_21CustomerCarMnt"
        Me.TSM_21CustomerCarMnt.Size = New System.Drawing.Size(196, 22)
        Me.TSM_21CustomerCarMnt.Text = "顧客車両設定(&T)"
        'TSM_22CityCdChange
        Me.TSM_22CityCdChange.Name = "TSM_22CityCdChange"
        Me.TSM_22CityCdChange.Size = New System.Drawing.Size(196, 22)
        Me.TSM_22CityCdChange.Text = "公共団体名一括変換(&U)"
        'TSM_23Inport
        Me.TSM_23Inport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_23InportTextCustomeer, Me.TSM_23InportTextCustomeerHelp})
        Me.TSM_23Inport.Name = "TSM_23Inport"
        Me.TSM_23Inport.Size = New System.Drawing.Size(196, 22)
        Me.TSM_23Inport.Text = "他データ取込(&V)"
        'TSM_23InportTextCustomeer
        Me.TSM_23InportTextCustomeer.Name = "TSM_23InportTextCustomeer"
        Me.TSM_23InportTextCustomeer.Size = New System.Drawing.Size(247, 22)
        Me.TSM_23InportTextCustomeer.Text = "テキスト顧客データ(&T)"
        'TSM_23InportTextCustomeerHelp
        Me.TSM_23InportTextCustomeerHelp.Name = "TSM_23InportTextCustomeerHelp"
        Me.TSM_23InportTextCustomeerHelp.Size = New System.Drawing.Size(247, 22)
        Me.TSM_23InportTextCustomeerHelp.Text = "テキスト顧客データオンラインヘルプ(&H)"
        'TSM_24CheckBillKubun
        Me.TSM_24CheckBillKubun.Name = "TSM_24CheckBillKubun"
        Me.TSM_24CheckBillKubun.Size = New System.Drawing.Size(196, 22)
        Me.TSM_24CheckBillKubun.Text = "請求区分チェック(&C)"
        'TSM_25SetInitailValue
        Me.TSM_25SetInitailValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TSM_25SetInitailValue.Name = "TSM_25SetInitailValue"
        Me.TSM_25SetInitailValue.Size = New System.Drawing.Size(196, 22)
        Me.TSM_25SetInitailValue.Text = "新規作成初期値設定(&I)"
        'TSM_30
        Me.TSM_30.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_31SyriVanSight, Me.TSM_32Help, Me.TSM_33LinkWS_OnlineHelp})
        Me.TSM_30.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.TSM_30.Name = "TSM_30"
        Me.TSM_30.ShortcutKeyDisplayString = "Ctrl+H"
        Me.TSM_30.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.TSM_30.Size = New System.Drawing.Size(62, 20)
        Me.TSM_30.Text = "ヘルプ(&H)"
        'TSM_31SyriVanSight
        Me.TSM_31SyriVanSight.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_311LinkWS_SyriVanTop, Me.TSM_312LinkWS_Question})
        Me.TSM_31SyriVanSight.Name = "TSM_31SyriVanSight"
        Me.TSM_31SyriVanSight.Size = New System.Drawing.Size(166, 22)
        Me.TSM_31SyriVanSight.Text = "アクメサイト(&C)"
        'TSM_311LinkWS_SyriVanTop
        Me.TSM_311LinkWS_SyriVanTop.Name = "TSM_311LinkWS_SyriVanTop"
        Me.TSM_311LinkWS_SyriVanTop.Size = New System.Drawing.Size(140, 22)
        Me.TSM_311LinkWS_SyriVanTop.Text = "トップページ(&A)"
        'TSM_312LinkWS_Question
        Me.TSM_312LinkWS_Question.Name = "TSM_312LinkWS_Question"
        Me.TSM_312LinkWS_Question.Size = New System.Drawing.Size(140, 22)
        Me.TSM_312LinkWS_Question.Text = "お問合せ(&D)"
        'TSM_32Help
        Me.TSM_32Help.Name = "TSM_32Help"
        Me.TSM_32Help.Size = New System.Drawing.Size(166, 22)
        Me.TSM_32Help.Text = "オフラインヘルプ(&D)"
        'TSM_33LinkWS_OnlineHelp
        Me.TSM_33LinkWS_OnlineHelp.Name = "TSM_33LinkWS_OnlineHelp"
        Me.TSM_33LinkWS_OnlineHelp.Size = New System.Drawing.Size(166, 22)
        Me.TSM_33LinkWS_OnlineHelp.Text = "オンラインヘルプ(&E)"
        'PnlSubForm
        Me.PnlSubForm.Controls.Add(Me.txtDateEnd08)
        Me.PnlSubForm.Controls.Add(Me.txtDateSta08)
        Me.PnlSubForm.Controls.Add(Me.txtDateEnd07)
        Me.PnlSubForm.Controls.Add(Me.lblDateStaEnd08)
        Me.PnlSubForm.Controls.Add(Me.lblDateStaEnd07)
        Me.PnlSubForm.Controls.Add(Me.lblDateStaEnd06)
        Me.PnlSubForm.Controls.Add(Me.txtDateSta07)
        Me.PnlSubForm.Controls.Add(Me.txtDateEnd06)
        Me.PnlSubForm.Controls.Add(Me.txtDateSta06)
        Me.PnlSubForm.Controls.Add(Me.txtDateEnd05)
        Me.PnlSubForm.Controls.Add(Me.txtDateSta05)
        Me.PnlSubForm.Controls.Add(Me.txtDateEnd04)
        Me.PnlSubForm.Controls.Add(Me.txtDateSta04)
        Me.PnlSubForm.Controls.Add(Me.txtDateEnd03)
        Me.PnlSubForm.Controls.Add(Me.Label49)
        Me.PnlSubForm.Controls.Add(Me.Label44)
        Me.PnlSubForm.Controls.Add(Me.Label46)
        Me.PnlSubForm.Controls.Add(Me.Label47)
        Me.PnlSubForm.Controls.Add(Me.Label42)
        Me.PnlSubForm.Controls.Add(Me.Label43)
        Me.PnlSubForm.Controls.Add(Me.Label41)
        Me.PnlSubForm.Controls.Add(Me.Label40)
        Me.PnlSubForm.Controls.Add(Me.lblDateStaEnd05)
        Me.PnlSubForm.Controls.Add(Me.lblDateStaEnd04)
        Me.PnlSubForm.Controls.Add(Me.lblDateStaEnd03)
        Me.PnlSubForm.Controls.Add(Me.lblDateStaEnd02)
        Me.PnlSubForm.Controls.Add(Me.BtnTitle3)
        Me.PnlSubForm.Controls.Add(Me.lblDateStaEnd01)
        Me.PnlSubForm.Controls.Add(Me.txtDateSta03)
        Me.PnlSubForm.Controls.Add(Me.txtDateEnd02)
        Me.PnlSubForm.Controls.Add(Me.txtDateSta02)
        Me.PnlSubForm.Controls.Add(Me.txtDateEnd01)
        Me.PnlSubForm.Controls.Add(Me.Label39)
        Me.PnlSubForm.Controls.Add(Me.txtDateSta01)
        Me.PnlSubForm.Controls.Add(Me.lbltxtDate5)
        Me.PnlSubForm.Controls.Add(Me.lbltxtDate4)
        Me.PnlSubForm.Controls.Add(Me.lbltxtDate3)
        Me.PnlSubForm.Controls.Add(Me.lbltxtDate2)
        Me.PnlSubForm.Controls.Add(Me.BtnTitle2)
        Me.PnlSubForm.Controls.Add(Me.lbltxtDate1)
        Me.PnlSubForm.Controls.Add(Me.txtDate5)
        Me.PnlSubForm.Controls.Add(Me.txtDate4)
        Me.PnlSubForm.Controls.Add(Me.txtDate3)
        Me.PnlSubForm.Controls.Add(Me.txtDate2)
        Me.PnlSubForm.Controls.Add(Me.Label33)
        Me.PnlSubForm.Controls.Add(Me.txtDate1)
        Me.PnlSubForm.Controls.Add(Me.BtnTitle1)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg10)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg09)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg08)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg07)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg06)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg05)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg04)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg03)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg02)
        Me.PnlSubForm.Controls.Add(Me.ChkEtcFlg01)
        Me.PnlSubForm.Controls.Add(Me.Label32)
        Me.PnlSubForm.Location = New System.Drawing.Point(0, 150)
        Me.PnlSubForm.Name = "PnlSubForm"
        Me.PnlSubForm.Size = New System.Drawing.Size(20, 350)
        Me.PnlSubForm.TabIndex = 265
        'txtDateEnd08
        Me.txtDateEnd08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd08.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd08.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd08.Location = New System.Drawing.Point(680, 235)
        Me.txtDateEnd08.Name = "txtDateEnd08"
        Me.txtDateEnd08.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd08.TabIndex = 268
        Me.txtDateEnd08.Text = "yyyy/mm/dd"
        Me.txtDateEnd08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateSta08
        Me.txtDateSta08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta08.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta08.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta08.Location = New System.Drawing.Point(580, 235)
        Me.txtDateSta08.Name = "txtDateSta08"
        Me.txtDateSta08.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta08.TabIndex = 267
        Me.txtDateSta08.Text = "yyyy/mm/dd"
        Me.txtDateSta08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateEnd07
        Me.txtDateEnd07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd07.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd07.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd07.Location = New System.Drawing.Point(490, 235)
        Me.txtDateEnd07.Name = "txtDateEnd07"
        Me.txtDateEnd07.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd07.TabIndex = 266
        Me.txtDateEnd07.Text = "yyyy/mm/dd"
        Me.txtDateEnd07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lblDateStaEnd08
        Me.lblDateStaEnd08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateStaEnd08.Location = New System.Drawing.Point(580, 219)
        Me.lblDateStaEnd08.Name = "lblDateStaEnd08"
        Me.lblDateStaEnd08.Size = New System.Drawing.Size(180, 16)
        Me.lblDateStaEnd08.TabIndex = 264
        Me.lblDateStaEnd08.Text = "日付範囲8"
        Me.lblDateStaEnd08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblDateStaEnd07
        Me.lblDateStaEnd07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateStaEnd07.Location = New System.Drawing.Point(390, 219)
        Me.lblDateStaEnd07.Name = "lblDateStaEnd07"
        Me.lblDateStaEnd07.Size = New System.Drawing.Size(180, 16)
        Me.lblDateStaEnd07.TabIndex = 263
        Me.lblDateStaEnd07.Text = "日付範囲7"
        Me.lblDateStaEnd07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblDateStaEnd06
        Me.lblDateStaEnd06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateStaEnd06.Location = New System.Drawing.Point(200, 219)
        Me.lblDateStaEnd06.Name = "lblDateStaEnd06"
        Me.lblDateStaEnd06.Size = New System.Drawing.Size(180, 16)
        Me.lblDateStaEnd06.TabIndex = 262
        Me.lblDateStaEnd06.Text = "日付範囲6"
        Me.lblDateStaEnd06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtDateSta07
        Me.txtDateSta07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta07.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta07.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta07.Location = New System.Drawing.Point(390, 235)
        Me.txtDateSta07.Name = "txtDateSta07"
        Me.txtDateSta07.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta07.TabIndex = 261
        Me.txtDateSta07.Text = "yyyy/mm/dd"
        Me.txtDateSta07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateEnd06
        Me.txtDateEnd06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd06.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd06.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd06.Location = New System.Drawing.Point(300, 235)
        Me.txtDateEnd06.Name = "txtDateEnd06"
        Me.txtDateEnd06.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd06.TabIndex = 260
        Me.txtDateEnd06.Text = "yyyy/mm/dd"
        Me.txtDateEnd06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateSta06
        Me.txtDateSta06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta06.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta06.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta06.Location = New System.Drawing.Point(200, 235)
        Me.txtDateSta06.Name = "txtDateSta06"
        Me.txtDateSta06.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta06.TabIndex = 259
        Me.txtDateSta06.Text = "yyyy/mm/dd"
        Me.txtDateSta06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateEnd05
        Me.txtDateEnd05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd05.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd05.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd05.Location = New System.Drawing.Point(110, 235)
        Me.txtDateEnd05.Name = "txtDateEnd05"
        Me.txtDateEnd05.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd05.TabIndex = 258
        Me.txtDateEnd05.Text = "yyyy/mm/dd"
        Me.txtDateEnd05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateSta05
        Me.txtDateSta05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta05.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta05.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta05.Location = New System.Drawing.Point(10, 235)
        Me.txtDateSta05.Name = "txtDateSta05"
        Me.txtDateSta05.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta05.TabIndex = 257
        Me.txtDateSta05.Text = "yyyy/mm/dd"
        Me.txtDateSta05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateEnd04
        Me.txtDateEnd04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd04.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd04.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd04.Location = New System.Drawing.Point(680, 195)
        Me.txtDateEnd04.Name = "txtDateEnd04"
        Me.txtDateEnd04.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd04.TabIndex = 256
        Me.txtDateEnd04.Text = "yyyy/mm/dd"
        Me.txtDateEnd04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateSta04
        Me.txtDateSta04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta04.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta04.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta04.Location = New System.Drawing.Point(580, 195)
        Me.txtDateSta04.Name = "txtDateSta04"
        Me.txtDateSta04.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta04.TabIndex = 255
        Me.txtDateSta04.Text = "yyyy/mm/dd"
        Me.txtDateSta04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateEnd03
        Me.txtDateEnd03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd03.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd03.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd03.Location = New System.Drawing.Point(490, 195)
        Me.txtDateEnd03.Name = "txtDateEnd03"
        Me.txtDateEnd03.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd03.TabIndex = 254
        Me.txtDateEnd03.Text = "yyyy/mm/dd"
        Me.txtDateEnd03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label49
        Me.Label49.Location = New System.Drawing.Point(470, 235)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(20, 20)
        Me.Label49.TabIndex = 252
        Me.Label49.Text = "～"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label44
        Me.Label44.Location = New System.Drawing.Point(660, 235)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(20, 20)
        Me.Label44.TabIndex = 251
        Me.Label44.Text = "～"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label46
        Me.Label46.Location = New System.Drawing.Point(280, 235)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(20, 20)
        Me.Label46.TabIndex = 249
        Me.Label46.Text = "～"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label47
        Me.Label47.Location = New System.Drawing.Point(90, 235)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(20, 20)
        Me.Label47.TabIndex = 248
        Me.Label47.Text = "～"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label42
        Me.Label42.Location = New System.Drawing.Point(660, 195)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 20)
        Me.Label42.TabIndex = 247
        Me.Label42.Text = "～"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label43
        Me.Label43.Location = New System.Drawing.Point(470, 195)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(20, 20)
        Me.Label43.TabIndex = 246
        Me.Label43.Text = "～"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label41
        Me.Label41.Location = New System.Drawing.Point(280, 195)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 20)
        Me.Label41.TabIndex = 245
        Me.Label41.Text = "～"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label40
        Me.Label40.Location = New System.Drawing.Point(90, 195)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 20)
        Me.Label40.TabIndex = 244
        Me.Label40.Text = "～"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblDateStaEnd05
        Me.lblDateStaEnd05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateStaEnd05.Location = New System.Drawing.Point(10, 219)
        Me.lblDateStaEnd05.Name = "lblDateStaEnd05"
        Me.lblDateStaEnd05.Size = New System.Drawing.Size(180, 16)
        Me.lblDateStaEnd05.TabIndex = 243
        Me.lblDateStaEnd05.Text = "日付範囲5"
        Me.lblDateStaEnd05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblDateStaEnd04
        Me.lblDateStaEnd04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateStaEnd04.Location = New System.Drawing.Point(580, 179)
        Me.lblDateStaEnd04.Name = "lblDateStaEnd04"
        Me.lblDateStaEnd04.Size = New System.Drawing.Size(180, 16)
        Me.lblDateStaEnd04.TabIndex = 242
        Me.lblDateStaEnd04.Text = "日付範囲4"
        Me.lblDateStaEnd04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblDateStaEnd03
        Me.lblDateStaEnd03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateStaEnd03.Location = New System.Drawing.Point(390, 179)
        Me.lblDateStaEnd03.Name = "lblDateStaEnd03"
        Me.lblDateStaEnd03.Size = New System.Drawing.Size(180, 16)
        Me.lblDateStaEnd03.TabIndex = 241
        Me.lblDateStaEnd03.Text = "日付範囲3"
        Me.lblDateStaEnd03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblDateStaEnd02
        Me.lblDateStaEnd02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateStaEnd02.Location = New System.Drawing.Point(200, 179)
        Me.lblDateStaEnd02.Name = "lblDateStaEnd02"
        Me.lblDateStaEnd02.Size = New System.Drawing.Size(180, 16)
        Me.lblDateStaEnd02.TabIndex = 240
        Me.lblDateStaEnd02.Text = "日付範囲2"
        Me.lblDateStaEnd02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'BtnTitle3
        Me.BtnTitle3.BackColor = System.Drawing.SystemColors.Control
        Me.BtnTitle3.ForeColor = System.Drawing.Color.Blue
        Me.BtnTitle3.Location = New System.Drawing.Point(200, 157)
        Me.BtnTitle3.Name = "BtnTitle3"
        Me.BtnTitle3.Size = New System.Drawing.Size(91, 20)
        Me.BtnTitle3.TabIndex = 239
        Me.BtnTitle3.TabStop = False
        Me.BtnTitle3.Text = "タイトル変更"
        Me.BtnTitle3.UseVisualStyleBackColor = False
        'lblDateStaEnd01
        Me.lblDateStaEnd01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDateStaEnd01.Location = New System.Drawing.Point(10, 179)
        Me.lblDateStaEnd01.Name = "lblDateStaEnd01"
        Me.lblDateStaEnd01.Size = New System.Drawing.Size(180, 16)
        Me.lblDateStaEnd01.TabIndex = 238
        Me.lblDateStaEnd01.Text = "日付範囲1"
        Me.lblDateStaEnd01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'txtDateSta03
        Me.txtDateSta03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta03.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta03.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta03.Location = New System.Drawing.Point(390, 195)
        Me.txtDateSta03.Name = "txtDateSta03"
        Me.txtDateSta03.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta03.TabIndex = 237
        Me.txtDateSta03.Text = "yyyy/mm/dd"
        Me.txtDateSta03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateEnd02
        Me.txtDateEnd02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd02.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd02.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd02.Location = New System.Drawing.Point(300, 195)
        Me.txtDateEnd02.Name = "txtDateEnd02"
        Me.txtDateEnd02.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd02.TabIndex = 236
        Me.txtDateEnd02.Text = "yyyy/mm/dd"
        Me.txtDateEnd02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateSta02
        Me.txtDateSta02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta02.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta02.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta02.Location = New System.Drawing.Point(200, 195)
        Me.txtDateSta02.Name = "txtDateSta02"
        Me.txtDateSta02.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta02.TabIndex = 235
        Me.txtDateSta02.Text = "yyyy/mm/dd"
        Me.txtDateSta02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDateEnd01
        Me.txtDateEnd01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd01.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd01.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd01.Location = New System.Drawing.Point(110, 195)
        Me.txtDateEnd01.Name = "txtDateEnd01"
        Me.txtDateEnd01.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd01.TabIndex = 234
        Me.txtDateEnd01.Text = "yyyy/mm/dd"
        Me.txtDateEnd01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(10, 160)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(153, 12)
        Me.Label39.TabIndex = 233
        Me.Label39.Text = "自由設定日付範囲　(自～至)"
        'txtDateSta01
        Me.txtDateSta01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta01.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta01.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta01.Location = New System.Drawing.Point(10, 195)
        Me.txtDateSta01.Name = "txtDateSta01"
        Me.txtDateSta01.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta01.TabIndex = 232
        Me.txtDateSta01.Text = "yyyy/mm/dd"
        Me.txtDateSta01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lbltxtDate5
        Me.lbltxtDate5.AutoSize = True
        Me.lbltxtDate5.Location = New System.Drawing.Point(630, 110)
        Me.lbltxtDate5.Name = "lbltxtDate5"
        Me.lbltxtDate5.Size = New System.Drawing.Size(35, 12)
        Me.lbltxtDate5.TabIndex = 231
        Me.lbltxtDate5.Text = "日付5"
        'lbltxtDate4
        Me.lbltxtDate4.AutoSize = True
        Me.lbltxtDate4.Location = New System.Drawing.Point(475, 110)
        Me.lbltxtDate4.Name = "lbltxtDate4"
        Me.lbltxtDate4.Size = New System.Drawing.Size(35, 12)
        Me.lbltxtDate4.TabIndex = 230
        Me.lbltxtDate4.Text = "日付4"
        'lbltxtDate3
        Me.lbltxtDate3.AutoSize = True
        Me.lbltxtDate3.Location = New System.Drawing.Point(320, 110)
        Me.lbltxtDate3.Name = "lbltxtDate3"
        Me.lbltxtDate3.Size = New System.Drawing.Size(35, 12)
        Me.lbltxtDate3.TabIndex = 229
        Me.lbltxtDate3.Text = "日付3"
        'lbltxtDate2
        Me.lbltxtDate2.AutoSize = True
        Me.lbltxtDate2.Location = New System.Drawing.Point(165, 110)
        Me.lbltxtDate2.Name = "lbltxtDate2"
        Me.lbltxtDate2.Size = New System.Drawing.Size(35, 12)
        Me.lbltxtDate2.TabIndex = 228
        Me.lbltxtDate2.Text = "日付2"
        'BtnTitle2
        Me.BtnTitle2.BackColor = System.Drawing.SystemColors.Control
        Me.BtnTitle2.ForeColor = System.Drawing.Color.Blue
        Me.BtnTitle2.Location = New System.Drawing.Point(200, 85)
        Me.BtnTitle2.Name = "BtnTitle2"
        Me.BtnTitle2.Size = New System.Drawing.Size(91, 20)
        Me.BtnTitle2.TabIndex = 227
        Me.BtnTitle2.TabStop = False
        Me.BtnTitle2.Text = "タイトル変更"
        Me.BtnTitle2.UseVisualStyleBackColor = False
        'lbltxtDate1
        Me.lbltxtDate1.AutoSize = True
        Me.lbltxtDate1.Location = New System.Drawing.Point(10, 110)
        Me.lbltxtDate1.Name = "lbltxtDate1"
        Me.lbltxtDate1.Size = New System.Drawing.Size(35, 12)
        Me.lbltxtDate1.TabIndex = 226
        Me.lbltxtDate1.Text = "日付1"
        'txtDate5
        Me.txtDate5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDate5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDate5.Location = New System.Drawing.Point(630, 125)
        Me.txtDate5.Name = "txtDate5"
        Me.txtDate5.Size = New System.Drawing.Size(80, 20)
        Me.txtDate5.TabIndex = 225
        Me.txtDate5.Text = "yyyy/mm/dd"
        Me.txtDate5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDate4
        Me.txtDate4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDate4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDate4.Location = New System.Drawing.Point(475, 125)
        Me.txtDate4.Name = "txtDate4"
        Me.txtDate4.Size = New System.Drawing.Size(80, 20)
        Me.txtDate4.TabIndex = 224
        Me.txtDate4.Text = "yyyy/mm/dd"
        Me.txtDate4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDate3
        Me.txtDate3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDate3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDate3.Location = New System.Drawing.Point(320, 125)
        Me.txtDate3.Name = "txtDate3"
        Me.txtDate3.Size = New System.Drawing.Size(80, 20)
        Me.txtDate3.TabIndex = 223
        Me.txtDate3.Text = "yyyy/mm/dd"
        Me.txtDate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtDate2
        Me.txtDate2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDate2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDate2.Location = New System.Drawing.Point(165, 125)
        Me.txtDate2.Name = "txtDate2"
        Me.txtDate2.Size = New System.Drawing.Size(80, 20)
        Me.txtDate2.TabIndex = 222
        Me.txtDate2.Text = "yyyy/mm/dd"
        Me.txtDate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 90)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 12)
        Me.Label33.TabIndex = 221
        Me.Label33.Text = "自由設定日付"
        'txtDate1
        Me.txtDate1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDate1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDate1.Location = New System.Drawing.Point(10, 125)
        Me.txtDate1.Name = "txtDate1"
        Me.txtDate1.Size = New System.Drawing.Size(80, 20)
        Me.txtDate1.TabIndex = 220
        Me.txtDate1.Text = "yyyy/mm/dd"
        Me.txtDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'BtnTitle1
        Me.BtnTitle1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnTitle1.ForeColor = System.Drawing.Color.Blue
        Me.BtnTitle1.Location = New System.Drawing.Point(200, 5)
        Me.BtnTitle1.Name = "BtnTitle1"
        Me.BtnTitle1.Size = New System.Drawing.Size(91, 20)
        Me.BtnTitle1.TabIndex = 11
        Me.BtnTitle1.TabStop = False
        Me.BtnTitle1.Text = "タイトル変更"
        Me.BtnTitle1.UseVisualStyleBackColor = False
        'ChkEtcFlg10
        Me.ChkEtcFlg10.AutoSize = True
        Me.ChkEtcFlg10.Location = New System.Drawing.Point(630, 60)
        Me.ChkEtcFlg10.Name = "ChkEtcFlg10"
        Me.ChkEtcFlg10.Size = New System.Drawing.Size(87, 16)
        Me.ChkEtcFlg10.TabIndex = 10
        Me.ChkEtcFlg10.Text = "CheckBox10"
        Me.ChkEtcFlg10.UseVisualStyleBackColor = True
        'ChkEtcFlg09
        Me.ChkEtcFlg09.AutoSize = True
        Me.ChkEtcFlg09.Location = New System.Drawing.Point(475, 60)
        Me.ChkEtcFlg09.Name = "ChkEtcFlg09"
        Me.ChkEtcFlg09.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg09.TabIndex = 9
        Me.ChkEtcFlg09.Text = "CheckBox9"
        Me.ChkEtcFlg09.UseVisualStyleBackColor = True
        'ChkEtcFlg08
        Me.ChkEtcFlg08.AutoSize = True
        Me.ChkEtcFlg08.Location = New System.Drawing.Point(320, 60)
        Me.ChkEtcFlg08.Name = "ChkEtcFlg08"
        Me.ChkEtcFlg08.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg08.TabIndex = 8
        Me.ChkEtcFlg08.Text = "CheckBox8"
        Me.ChkEtcFlg08.UseVisualStyleBackColor = True
        'ChkEtcFlg07
        Me.ChkEtcFlg07.AutoSize = True
        Me.ChkEtcFlg07.Location = New System.Drawing.Point(165, 60)
        Me.ChkEtcFlg07.Name = "ChkEtcFlg07"
        Me.ChkEtcFlg07.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg07.TabIndex = 7
        Me.ChkEtcFlg07.Text = "CheckBox7"
        Me.ChkEtcFlg07.UseVisualStyleBackColor = True
        'ChkEtcFlg06
        Me.ChkEtcFlg06.AutoSize = True
        Me.ChkEtcFlg06.Location = New System.Drawing.Point(10, 60)
        Me.ChkEtcFlg06.Name = "ChkEtcFlg06"
        Me.ChkEtcFlg06.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg06.TabIndex = 6
        Me.ChkEtcFlg06.Text = "CheckBox6"
        Me.ChkEtcFlg06.UseVisualStyleBackColor = True
        'ChkEtcFlg05
        Me.ChkEtcFlg05.AutoSize = True
        Me.ChkEtcFlg05.Location = New System.Drawing.Point(630, 30)
        Me.ChkEtcFlg05.Name = "ChkEtcFlg05"
        Me.ChkEtcFlg05.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg05.TabIndex = 5
        Me.ChkEtcFlg05.Text = "CheckBox5"
        Me.ChkEtcFlg05.UseVisualStyleBackColor = True
        'ChkEtcFlg04
        Me.ChkEtcFlg04.AutoSize = True
        Me.ChkEtcFlg04.Location = New System.Drawing.Point(475, 30)
        Me.ChkEtcFlg04.Name = "ChkEtcFlg04"
        Me.ChkEtcFlg04.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg04.TabIndex = 4
        Me.ChkEtcFlg04.Text = "CheckBox4"
        Me.ChkEtcFlg04.UseVisualStyleBackColor = True
        'ChkEtcFlg03
        Me.ChkEtcFlg03.AutoSize = True
        Me.ChkEtcFlg03.Location = New System.Drawing.Point(320, 30)
        Me.ChkEtcFlg03.Name = "ChkEtcFlg03"
        Me.ChkEtcFlg03.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg03.TabIndex = 3
        Me.ChkEtcFlg03.Text = "CheckBox3"
        Me.ChkEtcFlg03.UseVisualStyleBackColor = True
        'ChkEtcFlg02
        Me.ChkEtcFlg02.AutoSize = True
        Me.ChkEtcFlg02.Location = New System.Drawing.Point(165, 30)
        Me.ChkEtcFlg02.Name = "ChkEtcFlg02"
        Me.ChkEtcFlg02.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg02.TabIndex = 2
        Me.ChkEtcFlg02.Text = "CheckBox2"
        Me.ChkEtcFlg02.UseVisualStyleBackColor = True
        'ChkEtcFlg01
        Me.ChkEtcFlg01.AutoSize = True
        Me.ChkEtcFlg01.Location = New System.Drawing.Point(10, 30)
        Me.ChkEtcFlg01.Name = "ChkEtcFlg01"
        Me.ChkEtcFlg01.Size = New System.Drawing.Size(81, 16)
        Me.ChkEtcFlg01.TabIndex = 1
        Me.ChkEtcFlg01.Text = "CheckBox1"
        Me.ChkEtcFlg01.UseVisualStyleBackColor = True
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(132, 12)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "自由設定チェックボックス"
        'lblBillKubun2Nm
        Me.lblBillKubun2Nm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBillKubun2Nm.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillKubun2Nm.Location = New System.Drawing.Point(705, 330)
        Me.lblBillKubun2Nm.Name = "lblBillKubun2Nm"
        Me.lblBillKubun2Nm.Size = New System.Drawing.Size(80, 20)
        Me.lblBillKubun2Nm.TabIndex = 266
        Me.lblBillKubun2Nm.Text = "月次一括請求"
        Me.lblBillKubun2Nm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lblBillShimeDay
        Me.lblBillShimeDay.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillShimeDay.Location = New System.Drawing.Point(180, 330)
        Me.lblBillShimeDay.Name = "lblBillShimeDay"
        Me.lblBillShimeDay.Size = New System.Drawing.Size(30, 20)
        Me.lblBillShimeDay.TabIndex = 267
        Me.lblBillShimeDay.Text = "締日"
        Me.lblBillShimeDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CmbBillShimeDay
        Me.CmbBillShimeDay.FormattingEnabled = True
        Me.CmbBillShimeDay.Location = New System.Drawing.Point(210, 330)
        Me.CmbBillShimeDay.Name = "CmbBillShimeDay"
        Me.CmbBillShimeDay.Size = New System.Drawing.Size(40, 20)
        Me.CmbBillShimeDay.TabIndex = 268
        Me.CmbBillShimeDay.Text = "31"
        'CmbNyukinKbn
        Me.CmbNyukinKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbNyukinKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbNyukinKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbNyukinKbn.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbNyukinKbn.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbNyukinKbn.Location = New System.Drawing.Point(330, 350)
        Me.CmbNyukinKbn.Name = "CmbNyukinKbn"
        Me.CmbNyukinKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbNyukinKbn.Size = New System.Drawing.Size(100, 20)
        Me.CmbNyukinKbn.TabIndex = 329
        Me.CmbNyukinKbn.Text = "Combo1"
        'Label60
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(250, 350)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(80, 20)
        Me.Label60.TabIndex = 328
        Me.Label60.Text = "既定支払方法"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'frm_Main
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.PnlSubForm)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.CmbNyukinKbn)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.lblBillKubun2Nm)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblSeikyuSakiMfCd)
        Me.Controls.Add(Me.txtE_MailCell2)
        Me.Controls.Add(Me.txtCityName)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CmbStaff)
        Me.Controls.Add(Me.lblBlanch)
        Me.Controls.Add(Me.CmbBlanch)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblBillingNameALL)
        Me.Controls.Add(Me.lblBillingCd)
        Me.Controls.Add(Me.lblSeikyuKbn)
        Me.Controls.Add(Me.CmbBillKubun)
        Me.Controls.Add(Me.lblAtenaOutKbn4)
        Me.Controls.Add(Me.CmbAtenaEvent)
        Me.Controls.Add(Me.lblAtenaOutKbn3)
        Me.Controls.Add(Me.CmbAtenaShochu)
        Me.Controls.Add(Me.lblAtenaOutKbn2)
        Me.Controls.Add(Me.CmbAtenaNenga)
        Me.Controls.Add(Me.lblAtenaOutKbn1)
        Me.Controls.Add(Me.CmbAtenaKbn1)
        Me.Controls.Add(Me.lblAtenaOutKbn)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtWorkPlace)
        Me.Controls.Add(Me.txtWorkTel)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.CmbE_MailCellKbn)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.CmbE_MailKbn)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtE_MailCell1)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtTel_InSideNo)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtTel_CellNo)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.CmbKbnCustomer)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtCustomerBD)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtCustomerStaffName)
        Me.Controls.Add(Me.txtCityCd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDeleteFlg)
        Me.Controls.Add(Me.txtKeiriCd)
        Me.Controls.Add(Me.lblKeiriCd)
        Me.Controls.Add(Me.CmbKbnTraide)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.lblSHITEI_RPT1)
        Me.Controls.Add(Me.txtWorkCompany)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtE_Mail2)
        Me.Controls.Add(Me.txtE_Mail1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtCustomerGroupName)
        Me.Controls.Add(Me.txtTel_FaxNo)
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
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtCreateInfo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPostNo)
        Me.Controls.Add(Me.txtCustomerKana)
        Me.Controls.Add(Me.Label1x)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtCutomerName)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.CmbBillShimeDay)
        Me.Controls.Add(Me.lblBillShimeDay)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PnlSubForm.ResumeLayout(False)
        Me.PnlSubForm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
