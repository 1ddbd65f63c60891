Partial Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtSelIndex = New System.Windows.Forms.TextBox
        Me.lblDataNo = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.txtSelStringName = New System.Windows.Forms.TextBox
        Me.txtSelString2 = New System.Windows.Forms.TextBox
        Me.txtSelString1 = New System.Windows.Forms.TextBox
        Me.lblKokyakuName = New System.Windows.Forms.Label
        Me.lblShameiShashu = New System.Windows.Forms.Label
        Me.lblTilda1 = New System.Windows.Forms.Label
        Me.txtDateEnd1 = New System.Windows.Forms.TextBox
        Me.lblSelView = New System.Windows.Forms.Label
        Me.lblShadaiNo = New System.Windows.Forms.Label
        Me.txtDateSta1 = New System.Windows.Forms.TextBox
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
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.CmbSelDateType = New System.Windows.Forms.ComboBox
        Me.txtSelString4 = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ChkPrintedOmit = New System.Windows.Forms.CheckBox
        Me.lblTorokuNo2 = New System.Windows.Forms.Label
        Me.txtNumPlate4N = New System.Windows.Forms.TextBox
        Me.lblTorokuNo3 = New System.Windows.Forms.Label
        Me.txtNumPlateR = New System.Windows.Forms.TextBox
        Me.lblTorokuNo1 = New System.Windows.Forms.Label
        Me.txtSelCustCd = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ChkFurikomiComent = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmbUriageKbnNum3 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.CmbSelTxtFld = New System.Windows.Forms.ComboBox
        Me.CmbSelBillKbn = New System.Windows.Forms.ComboBox
        Me.lblSelBillKbn = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.CnkNyukinSumiOmitt = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSelIndex
        '
        Me.txtSelIndex.Location = New System.Drawing.Point(70, 20)
        Me.txtSelIndex.Name = "txtSelIndex"
        Me.txtSelIndex.Size = New System.Drawing.Size(70, 19)
        Me.txtSelIndex.TabIndex = 206
        Me.txtSelIndex.Text = "99999"
        Me.txtSelIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDataNo
        '
        Me.lblDataNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataNo.Location = New System.Drawing.Point(20, 20)
        Me.lblDataNo.Name = "lblDataNo"
        Me.lblDataNo.Size = New System.Drawing.Size(50, 19)
        Me.lblDataNo.TabIndex = 205
        Me.lblDataNo.Text = "データNo"
        Me.lblDataNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(10, 80)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(1205, 12)
        Me.lblInfo.TabIndex = 204
        Me.lblInfo.Text = "12345678901234567890123456789012345678901234567890" & _
            "12345678901234567890123456789012345678901234567890" & _
            "12345678901234567890123456789012345678901234567890" & _
            "12345678901234567890123456789012345678901234567890"
        '
        'txtSelStringName
        '
        Me.txtSelStringName.Location = New System.Drawing.Point(70, 40)
        Me.txtSelStringName.Name = "txtSelStringName"
        Me.txtSelStringName.Size = New System.Drawing.Size(235, 19)
        Me.txtSelStringName.TabIndex = 202
        Me.txtSelStringName.Text = "YYYY/MM/DD"
        '
        'txtSelString2
        '
        Me.txtSelString2.Location = New System.Drawing.Point(380, 20)
        Me.txtSelString2.Name = "txtSelString2"
        Me.txtSelString2.Size = New System.Drawing.Size(140, 19)
        Me.txtSelString2.TabIndex = 201
        Me.txtSelString2.Text = "YYYY/MM/DD"
        '
        'txtSelString1
        '
        Me.txtSelString1.Location = New System.Drawing.Point(380, 0)
        Me.txtSelString1.Name = "txtSelString1"
        Me.txtSelString1.Size = New System.Drawing.Size(140, 19)
        Me.txtSelString1.TabIndex = 200
        Me.txtSelString1.Text = "YYYY/MM/DD"
        '
        'lblKokyakuName
        '
        Me.lblKokyakuName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKokyakuName.Location = New System.Drawing.Point(20, 40)
        Me.lblKokyakuName.Name = "lblKokyakuName"
        Me.lblKokyakuName.Size = New System.Drawing.Size(50, 19)
        Me.lblKokyakuName.TabIndex = 199
        Me.lblKokyakuName.Text = "顧客名"
        Me.lblKokyakuName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShameiShashu
        '
        Me.lblShameiShashu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShameiShashu.Location = New System.Drawing.Point(305, 20)
        Me.lblShameiShashu.Name = "lblShameiShashu"
        Me.lblShameiShashu.Size = New System.Drawing.Size(75, 19)
        Me.lblShameiShashu.TabIndex = 198
        Me.lblShameiShashu.Text = "車名・車種名"
        Me.lblShameiShashu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTilda1
        '
        Me.lblTilda1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTilda1.Font = New System.Drawing.Font("ＭＳ 明朝", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTilda1.Location = New System.Drawing.Point(205, 0)
        Me.lblTilda1.Name = "lblTilda1"
        Me.lblTilda1.Size = New System.Drawing.Size(15, 19)
        Me.lblTilda1.TabIndex = 191
        Me.lblTilda1.Text = "→"
        Me.lblTilda1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateEnd1
        '
        Me.txtDateEnd1.Location = New System.Drawing.Point(220, 0)
        Me.txtDateEnd1.Name = "txtDateEnd1"
        Me.txtDateEnd1.Size = New System.Drawing.Size(85, 19)
        Me.txtDateEnd1.TabIndex = 190
        Me.txtDateEnd1.Text = "YYYY/MM/DD"
        Me.txtDateEnd1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSelView
        '
        Me.lblSelView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSelView.ForeColor = System.Drawing.Color.Navy
        Me.lblSelView.Location = New System.Drawing.Point(0, 0)
        Me.lblSelView.Name = "lblSelView"
        Me.lblSelView.Size = New System.Drawing.Size(20, 75)
        Me.lblSelView.TabIndex = 186
        Me.lblSelView.Text = "抽" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "出" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "条" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "件"
        Me.lblSelView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShadaiNo
        '
        Me.lblShadaiNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShadaiNo.Location = New System.Drawing.Point(305, 0)
        Me.lblShadaiNo.Name = "lblShadaiNo"
        Me.lblShadaiNo.Size = New System.Drawing.Size(75, 19)
        Me.lblShadaiNo.TabIndex = 185
        Me.lblShadaiNo.Text = "車台番号"
        Me.lblShadaiNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateSta1
        '
        Me.txtDateSta1.Location = New System.Drawing.Point(120, 0)
        Me.txtDateSta1.Name = "txtDateSta1"
        Me.txtDateSta1.Size = New System.Drawing.Size(85, 19)
        Me.txtDateSta1.TabIndex = 184
        Me.txtDateSta1.Text = "YYYY/MM/DD"
        Me.txtDateSta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Panel1.Location = New System.Drawing.Point(6, 522)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 33)
        Me.Panel1.TabIndex = 183
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Location = New System.Drawing.Point(918, 5)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey12.TabIndex = 11
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "Button23"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey11
        '
        Me.CmdFkey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey11.Location = New System.Drawing.Point(835, 5)
        Me.CmdFkey11.Name = "CmdFkey11"
        Me.CmdFkey11.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey11.TabIndex = 10
        Me.CmdFkey11.TabStop = False
        Me.CmdFkey11.Text = "Button22"
        Me.CmdFkey11.UseVisualStyleBackColor = False
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Location = New System.Drawing.Point(752, 5)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey10.TabIndex = 9
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "Button21"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        '
        'CmdFkey9
        '
        Me.CmdFkey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey9.Location = New System.Drawing.Point(669, 5)
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey9.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey9.TabIndex = 8
        Me.CmdFkey9.TabStop = False
        Me.CmdFkey9.Text = "Button20"
        Me.CmdFkey9.UseVisualStyleBackColor = False
        '
        'CmdFkey8
        '
        Me.CmdFkey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey8.Location = New System.Drawing.Point(586, 5)
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey8.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey8.TabIndex = 7
        Me.CmdFkey8.TabStop = False
        Me.CmdFkey8.Text = "Button19"
        Me.CmdFkey8.UseVisualStyleBackColor = False
        '
        'CmdFkey7
        '
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Location = New System.Drawing.Point(503, 5)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey7.TabIndex = 6
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey7.Text = "Button18"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        '
        'CmdFkey6
        '
        Me.CmdFkey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey6.Location = New System.Drawing.Point(419, 6)
        Me.CmdFkey6.Name = "CmdFkey6"
        Me.CmdFkey6.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey6.TabIndex = 5
        Me.CmdFkey6.TabStop = False
        Me.CmdFkey6.Text = "Button17"
        Me.CmdFkey6.UseVisualStyleBackColor = False
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Location = New System.Drawing.Point(337, 5)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey5.TabIndex = 4
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "Button16"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'CmdFkey4
        '
        Me.CmdFkey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey4.Location = New System.Drawing.Point(254, 5)
        Me.CmdFkey4.Name = "CmdFkey4"
        Me.CmdFkey4.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey4.TabIndex = 3
        Me.CmdFkey4.TabStop = False
        Me.CmdFkey4.Text = "Button15"
        Me.CmdFkey4.UseVisualStyleBackColor = False
        '
        'CmdFkey3
        '
        Me.CmdFkey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey3.Location = New System.Drawing.Point(171, 5)
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey3.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey3.TabIndex = 2
        Me.CmdFkey3.TabStop = False
        Me.CmdFkey3.Text = "Button14"
        Me.CmdFkey3.UseVisualStyleBackColor = False
        '
        'CmdFkey2
        '
        Me.CmdFkey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey2.Location = New System.Drawing.Point(88, 5)
        Me.CmdFkey2.Name = "CmdFkey2"
        Me.CmdFkey2.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey2.TabIndex = 1
        Me.CmdFkey2.TabStop = False
        Me.CmdFkey2.Text = "Button13"
        Me.CmdFkey2.UseVisualStyleBackColor = False
        '
        'CmdFkey1
        '
        Me.CmdFkey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey1.Location = New System.Drawing.Point(5, 5)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey1.TabIndex = 0
        Me.CmdFkey1.TabStop = False
        Me.CmdFkey1.Text = "Button12"
        Me.CmdFkey1.UseVisualStyleBackColor = False
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.Location = New System.Drawing.Point(11, 97)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 415)
        Me.FpSpread1.TabIndex = 182
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'CmbSelDateType
        '
        Me.CmbSelDateType.FormattingEnabled = True
        Me.CmbSelDateType.Location = New System.Drawing.Point(20, 0)
        Me.CmbSelDateType.Name = "CmbSelDateType"
        Me.CmbSelDateType.Size = New System.Drawing.Size(100, 20)
        Me.CmbSelDateType.TabIndex = 207
        '
        'txtSelString4
        '
        Me.txtSelString4.Location = New System.Drawing.Point(380, 40)
        Me.txtSelString4.Name = "txtSelString4"
        Me.txtSelString4.Size = New System.Drawing.Size(140, 19)
        Me.txtSelString4.TabIndex = 209
        Me.txtSelString4.Text = "YYYY/MM/DD"
        '
        'ChkPrintedOmit
        '
        Me.ChkPrintedOmit.AutoSize = True
        Me.ChkPrintedOmit.Location = New System.Drawing.Point(305, 60)
        Me.ChkPrintedOmit.Name = "ChkPrintedOmit"
        Me.ChkPrintedOmit.Size = New System.Drawing.Size(87, 16)
        Me.ChkPrintedOmit.TabIndex = 210
        Me.ChkPrintedOmit.Text = "印刷済を除く"
        Me.ChkPrintedOmit.UseVisualStyleBackColor = True
        '
        'lblTorokuNo2
        '
        Me.lblTorokuNo2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTorokuNo2.Location = New System.Drawing.Point(555, 0)
        Me.lblTorokuNo2.Name = "lblTorokuNo2"
        Me.lblTorokuNo2.Size = New System.Drawing.Size(35, 19)
        Me.lblTorokuNo2.TabIndex = 215
        Me.lblTorokuNo2.Text = "陸事"
        Me.lblTorokuNo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumPlate4N
        '
        Me.txtNumPlate4N.Location = New System.Drawing.Point(670, 0)
        Me.txtNumPlate4N.Name = "txtNumPlate4N"
        Me.txtNumPlate4N.Size = New System.Drawing.Size(40, 19)
        Me.txtNumPlate4N.TabIndex = 214
        Me.txtNumPlate4N.Text = "0000"
        Me.txtNumPlate4N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTorokuNo3
        '
        Me.lblTorokuNo3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTorokuNo3.Location = New System.Drawing.Point(630, 0)
        Me.lblTorokuNo3.Name = "lblTorokuNo3"
        Me.lblTorokuNo3.Size = New System.Drawing.Size(40, 19)
        Me.lblTorokuNo3.TabIndex = 213
        Me.lblTorokuNo3.Text = "4桁No"
        Me.lblTorokuNo3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumPlateR
        '
        Me.txtNumPlateR.Location = New System.Drawing.Point(590, 0)
        Me.txtNumPlateR.Name = "txtNumPlateR"
        Me.txtNumPlateR.Size = New System.Drawing.Size(40, 19)
        Me.txtNumPlateR.TabIndex = 212
        Me.txtNumPlateR.Text = "YYYY/MM/DD"
        '
        'lblTorokuNo1
        '
        Me.lblTorokuNo1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTorokuNo1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTorokuNo1.Location = New System.Drawing.Point(520, 0)
        Me.lblTorokuNo1.Name = "lblTorokuNo1"
        Me.lblTorokuNo1.Size = New System.Drawing.Size(35, 19)
        Me.lblTorokuNo1.TabIndex = 211
        Me.lblTorokuNo1.Text = "登録"
        Me.lblTorokuNo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSelCustCd
        '
        Me.txtSelCustCd.Location = New System.Drawing.Point(200, 20)
        Me.txtSelCustCd.Name = "txtSelCustCd"
        Me.txtSelCustCd.Size = New System.Drawing.Size(105, 19)
        Me.txtSelCustCd.TabIndex = 217
        Me.txtSelCustCd.Text = "123456789"
        Me.txtSelCustCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(140, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 19)
        Me.Label2.TabIndex = 216
        Me.Label2.Text = "顧客CD"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkFurikomiComent
        '
        Me.ChkFurikomiComent.AutoSize = True
        Me.ChkFurikomiComent.Location = New System.Drawing.Point(20, 60)
        Me.ChkFurikomiComent.Name = "ChkFurikomiComent"
        Me.ChkFurikomiComent.Size = New System.Drawing.Size(124, 16)
        Me.ChkFurikomiComent.TabIndex = 218
        Me.ChkFurikomiComent.Text = "振込コメント出力する"
        Me.ChkFurikomiComent.UseVisualStyleBackColor = True
        '
        'CmbUriageKbnNum3
        '
        Me.CmbUriageKbnNum3.BackColor = System.Drawing.SystemColors.Window
        Me.CmbUriageKbnNum3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbUriageKbnNum3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbUriageKbnNum3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbUriageKbnNum3.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbUriageKbnNum3.Location = New System.Drawing.Point(590, 20)
        Me.CmbUriageKbnNum3.Name = "CmbUriageKbnNum3"
        Me.CmbUriageKbnNum3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbUriageKbnNum3.Size = New System.Drawing.Size(120, 20)
        Me.CmbUriageKbnNum3.TabIndex = 374
        Me.CmbUriageKbnNum3.Text = "Combo1"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(520, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(70, 19)
        Me.Label19.TabIndex = 373
        Me.Label19.Text = "売上区分"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbSelTxtFld
        '
        Me.CmbSelTxtFld.FormattingEnabled = True
        Me.CmbSelTxtFld.Location = New System.Drawing.Point(305, 40)
        Me.CmbSelTxtFld.Name = "CmbSelTxtFld"
        Me.CmbSelTxtFld.Size = New System.Drawing.Size(75, 20)
        Me.CmbSelTxtFld.TabIndex = 375
        '
        'CmbSelBillKbn
        '
        Me.CmbSelBillKbn.BackColor = System.Drawing.SystemColors.Window
        Me.CmbSelBillKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbSelBillKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbSelBillKbn.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbSelBillKbn.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbSelBillKbn.Location = New System.Drawing.Point(590, 40)
        Me.CmbSelBillKbn.Name = "CmbSelBillKbn"
        Me.CmbSelBillKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbSelBillKbn.Size = New System.Drawing.Size(120, 20)
        Me.CmbSelBillKbn.TabIndex = 377
        Me.CmbSelBillKbn.Text = "Combo1"
        '
        'lblSelBillKbn
        '
        Me.lblSelBillKbn.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelBillKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSelBillKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelBillKbn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelBillKbn.Location = New System.Drawing.Point(520, 40)
        Me.lblSelBillKbn.Name = "lblSelBillKbn"
        Me.lblSelBillKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelBillKbn.Size = New System.Drawing.Size(70, 19)
        Me.lblSelBillKbn.TabIndex = 376
        Me.lblSelBillKbn.Text = "請求区分"
        Me.lblSelBillKbn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.CnkNyukinSumiOmitt)
        Me.Panel2.Controls.Add(Me.txtDateSta1)
        Me.Panel2.Controls.Add(Me.CmbSelBillKbn)
        Me.Panel2.Controls.Add(Me.lblSelBillKbn)
        Me.Panel2.Controls.Add(Me.lblShadaiNo)
        Me.Panel2.Controls.Add(Me.txtSelString4)
        Me.Panel2.Controls.Add(Me.lblSelView)
        Me.Panel2.Controls.Add(Me.CmbSelTxtFld)
        Me.Panel2.Controls.Add(Me.txtDateEnd1)
        Me.Panel2.Controls.Add(Me.CmbUriageKbnNum3)
        Me.Panel2.Controls.Add(Me.lblTilda1)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.lblShameiShashu)
        Me.Panel2.Controls.Add(Me.ChkFurikomiComent)
        Me.Panel2.Controls.Add(Me.lblKokyakuName)
        Me.Panel2.Controls.Add(Me.txtSelCustCd)
        Me.Panel2.Controls.Add(Me.txtSelString1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtSelString2)
        Me.Panel2.Controls.Add(Me.lblTorokuNo2)
        Me.Panel2.Controls.Add(Me.txtSelStringName)
        Me.Panel2.Controls.Add(Me.txtNumPlate4N)
        Me.Panel2.Controls.Add(Me.lblDataNo)
        Me.Panel2.Controls.Add(Me.lblTorokuNo3)
        Me.Panel2.Controls.Add(Me.txtSelIndex)
        Me.Panel2.Controls.Add(Me.txtNumPlateR)
        Me.Panel2.Controls.Add(Me.CmbSelDateType)
        Me.Panel2.Controls.Add(Me.lblTorokuNo1)
        Me.Panel2.Controls.Add(Me.ChkPrintedOmit)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(790, 78)
        Me.Panel2.TabIndex = 378
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnHelp.ForeColor = System.Drawing.Color.Green
        Me.BtnHelp.Location = New System.Drawing.Point(740, 0)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(50, 45)
        Me.BtnHelp.TabIndex = 379
        Me.BtnHelp.TabStop = False
        Me.BtnHelp.Text = "オンラ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "イン" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ヘルプ"
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'CnkNyukinSumiOmitt
        '
        Me.CnkNyukinSumiOmitt.AutoSize = True
        Me.CnkNyukinSumiOmitt.Location = New System.Drawing.Point(590, 60)
        Me.CnkNyukinSumiOmitt.Name = "CnkNyukinSumiOmitt"
        Me.CnkNyukinSumiOmitt.Size = New System.Drawing.Size(143, 16)
        Me.CnkNyukinSumiOmitt.TabIndex = 378
        Me.CnkNyukinSumiOmitt.Text = "入金済を除く(随時請求)"
        Me.CnkNyukinSumiOmitt.UseVisualStyleBackColor = True
        '
        'ComFrmDtOrderLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "ComFrmDtOrderLine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ComFrmDtOrderLine"
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
