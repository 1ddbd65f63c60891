Partial Class ComFrmMfCustomerCarLine
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.txtDateSta = New System.Windows.Forms.TextBox()
        Me.lblShadaiNo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDate2 = New System.Windows.Forms.Label()
        Me.lblDate3 = New System.Windows.Forms.Label()
        Me.txtDateEnd = New System.Windows.Forms.TextBox()
        Me.lblTilda1 = New System.Windows.Forms.Label()
        Me.lblTilda2 = New System.Windows.Forms.Label()
        Me.txtDateNoshaEnd = New System.Windows.Forms.TextBox()
        Me.txtDateNoshaSta = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtShadaiBango = New System.Windows.Forms.TextBox()
        Me.txtNameOfCar = New System.Windows.Forms.TextBox()
        Me.txtNumPlateR = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.txtCustomerCd = New System.Windows.Forms.TextBox()
        Me.lblCustomerCd = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.txtCustomerName = New System.Windows.Forms.TextBox()
        Me.txtNumPlate4N = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCustCarIdKey = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCustomerAdress = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNiniHokenEndEnd = New System.Windows.Forms.TextBox()
        Me.txtNiniHokenEndSta = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmbDateType = New System.Windows.Forms.ComboBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.Location = New System.Drawing.Point(10, 95)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 405)
        Me.FpSpread1.TabIndex = 21
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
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
        Me.Panel1.Location = New System.Drawing.Point(5, 520)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 33)
        Me.Panel1.TabIndex = 154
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
        'txtDateSta
        '
        Me.txtDateSta.Location = New System.Drawing.Point(150, 10)
        Me.txtDateSta.Name = "txtDateSta"
        Me.txtDateSta.Size = New System.Drawing.Size(85, 19)
        Me.txtDateSta.TabIndex = 155
        Me.txtDateSta.Text = "YYYY/MM/DD"
        Me.txtDateSta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblShadaiNo
        '
        Me.lblShadaiNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShadaiNo.Location = New System.Drawing.Point(340, 30)
        Me.lblShadaiNo.Name = "lblShadaiNo"
        Me.lblShadaiNo.Size = New System.Drawing.Size(70, 19)
        Me.lblShadaiNo.TabIndex = 156
        Me.lblShadaiNo.Text = "車名・車種"
        Me.lblShadaiNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 50)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "抽出条件"
        '
        'lblDate2
        '
        Me.lblDate2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate2.ForeColor = System.Drawing.Color.Black
        Me.lblDate2.Location = New System.Drawing.Point(40, 30)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(110, 19)
        Me.lblDate2.TabIndex = 159
        Me.lblDate2.Text = "納車日付"
        Me.lblDate2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate3
        '
        Me.lblDate3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate3.Location = New System.Drawing.Point(340, 10)
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.Size = New System.Drawing.Size(70, 19)
        Me.lblDate3.TabIndex = 160
        Me.lblDate3.Text = "車台番号"
        Me.lblDate3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateEnd
        '
        Me.txtDateEnd.Location = New System.Drawing.Point(255, 10)
        Me.txtDateEnd.Name = "txtDateEnd"
        Me.txtDateEnd.Size = New System.Drawing.Size(85, 19)
        Me.txtDateEnd.TabIndex = 162
        Me.txtDateEnd.Text = "YYYY/MM/DD"
        Me.txtDateEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTilda1
        '
        Me.lblTilda1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTilda1.Font = New System.Drawing.Font("ＭＳ 明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTilda1.Location = New System.Drawing.Point(235, 10)
        Me.lblTilda1.Name = "lblTilda1"
        Me.lblTilda1.Size = New System.Drawing.Size(20, 19)
        Me.lblTilda1.TabIndex = 163
        Me.lblTilda1.Text = "→"
        Me.lblTilda1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTilda2
        '
        Me.lblTilda2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTilda2.Font = New System.Drawing.Font("ＭＳ 明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTilda2.ForeColor = System.Drawing.Color.Black
        Me.lblTilda2.Location = New System.Drawing.Point(235, 30)
        Me.lblTilda2.Name = "lblTilda2"
        Me.lblTilda2.Size = New System.Drawing.Size(20, 19)
        Me.lblTilda2.TabIndex = 166
        Me.lblTilda2.Text = "→"
        Me.lblTilda2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateNoshaEnd
        '
        Me.txtDateNoshaEnd.ForeColor = System.Drawing.Color.Black
        Me.txtDateNoshaEnd.Location = New System.Drawing.Point(255, 30)
        Me.txtDateNoshaEnd.Name = "txtDateNoshaEnd"
        Me.txtDateNoshaEnd.Size = New System.Drawing.Size(85, 19)
        Me.txtDateNoshaEnd.TabIndex = 165
        Me.txtDateNoshaEnd.Text = "YYYY/MM/DD"
        Me.txtDateNoshaEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateNoshaSta
        '
        Me.txtDateNoshaSta.ForeColor = System.Drawing.Color.Black
        Me.txtDateNoshaSta.Location = New System.Drawing.Point(150, 30)
        Me.txtDateNoshaSta.Name = "txtDateNoshaSta"
        Me.txtDateNoshaSta.Size = New System.Drawing.Size(85, 19)
        Me.txtDateNoshaSta.TabIndex = 164
        Me.txtDateNoshaSta.Text = "YYYY/MM/DD"
        Me.txtDateNoshaSta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(340, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 19)
        Me.Label10.TabIndex = 173
        Me.Label10.Text = "登録番号"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(570, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 19)
        Me.Label11.TabIndex = 174
        Me.Label11.Text = "顧客名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.Location = New System.Drawing.Point(410, 10)
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.Size = New System.Drawing.Size(160, 19)
        Me.txtShadaiBango.TabIndex = 175
        Me.txtShadaiBango.Text = "YYYY/MM/DD"
        '
        'txtNameOfCar
        '
        Me.txtNameOfCar.Location = New System.Drawing.Point(410, 30)
        Me.txtNameOfCar.Name = "txtNameOfCar"
        Me.txtNameOfCar.Size = New System.Drawing.Size(160, 19)
        Me.txtNameOfCar.TabIndex = 176
        Me.txtNameOfCar.Text = "YYYY/MM/DD"
        '
        'txtNumPlateR
        '
        Me.txtNumPlateR.Location = New System.Drawing.Point(450, 50)
        Me.txtNumPlateR.Name = "txtNumPlateR"
        Me.txtNumPlateR.Size = New System.Drawing.Size(40, 19)
        Me.txtNumPlateR.TabIndex = 177
        Me.txtNumPlateR.Text = "YYYY/MM/DD"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(10, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 60)
        Me.Label5.TabIndex = 178
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(10, 75)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(38, 12)
        Me.lblInfo.TabIndex = 179
        Me.lblInfo.Text = "Label9"
        '
        'txtCustomerCd
        '
        Me.txtCustomerCd.Location = New System.Drawing.Point(720, 50)
        Me.txtCustomerCd.Name = "txtCustomerCd"
        Me.txtCustomerCd.Size = New System.Drawing.Size(70, 19)
        Me.txtCustomerCd.TabIndex = 181
        Me.txtCustomerCd.Text = "99999"
        Me.txtCustomerCd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCustomerCd
        '
        Me.lblCustomerCd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustomerCd.Location = New System.Drawing.Point(680, 50)
        Me.lblCustomerCd.Name = "lblCustomerCd"
        Me.lblCustomerCd.Size = New System.Drawing.Size(40, 19)
        Me.lblCustomerCd.TabIndex = 180
        Me.lblCustomerCd.Text = "客CD"
        Me.lblCustomerCd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Location = New System.Drawing.Point(640, 10)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(150, 19)
        Me.txtCustomerName.TabIndex = 182
        Me.txtCustomerName.Text = "YYYY/MM/DD"
        '
        'txtNumPlate4N
        '
        Me.txtNumPlate4N.Location = New System.Drawing.Point(530, 50)
        Me.txtNumPlate4N.Name = "txtNumPlate4N"
        Me.txtNumPlate4N.Size = New System.Drawing.Size(40, 19)
        Me.txtNumPlate4N.TabIndex = 184
        Me.txtNumPlate4N.Text = "0000"
        Me.txtNumPlate4N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(490, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 19)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "4桁No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(410, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 19)
        Me.Label3.TabIndex = 185
        Me.Label3.Text = "陸事"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCustCarIdKey
        '
        Me.txtCustCarIdKey.Location = New System.Drawing.Point(610, 50)
        Me.txtCustCarIdKey.Name = "txtCustCarIdKey"
        Me.txtCustCarIdKey.Size = New System.Drawing.Size(70, 19)
        Me.txtCustCarIdKey.TabIndex = 187
        Me.txtCustCarIdKey.Text = "YYYY/MM/DD"
        Me.txtCustCarIdKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(570, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 19)
        Me.Label4.TabIndex = 186
        Me.Label4.Text = "車CD"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCustomerAdress
        '
        Me.txtCustomerAdress.Location = New System.Drawing.Point(640, 30)
        Me.txtCustomerAdress.Name = "txtCustomerAdress"
        Me.txtCustomerAdress.Size = New System.Drawing.Size(150, 19)
        Me.txtCustomerAdress.TabIndex = 189
        Me.txtCustomerAdress.Text = "YYYY/MM/DD"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(570, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 19)
        Me.Label6.TabIndex = 188
        Me.Label6.Text = "顧客住所"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("ＭＳ 明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(235, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 19)
        Me.Label7.TabIndex = 193
        Me.Label7.Text = "→"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNiniHokenEndEnd
        '
        Me.txtNiniHokenEndEnd.ForeColor = System.Drawing.Color.Black
        Me.txtNiniHokenEndEnd.Location = New System.Drawing.Point(255, 50)
        Me.txtNiniHokenEndEnd.Name = "txtNiniHokenEndEnd"
        Me.txtNiniHokenEndEnd.Size = New System.Drawing.Size(85, 19)
        Me.txtNiniHokenEndEnd.TabIndex = 192
        Me.txtNiniHokenEndEnd.Text = "YYYY/MM/DD"
        Me.txtNiniHokenEndEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNiniHokenEndSta
        '
        Me.txtNiniHokenEndSta.ForeColor = System.Drawing.Color.Black
        Me.txtNiniHokenEndSta.Location = New System.Drawing.Point(150, 50)
        Me.txtNiniHokenEndSta.Name = "txtNiniHokenEndSta"
        Me.txtNiniHokenEndSta.Size = New System.Drawing.Size(85, 19)
        Me.txtNiniHokenEndSta.TabIndex = 191
        Me.txtNiniHokenEndSta.Text = "YYYY/MM/DD"
        Me.txtNiniHokenEndSta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(40, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 19)
        Me.Label8.TabIndex = 190
        Me.Label8.Text = "任意保険至日"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbDateType
        '
        Me.CmbDateType.FormattingEnabled = True
        Me.CmbDateType.Location = New System.Drawing.Point(40, 10)
        Me.CmbDateType.Name = "CmbDateType"
        Me.CmbDateType.Size = New System.Drawing.Size(110, 20)
        Me.CmbDateType.TabIndex = 194
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 505)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(775, 13)
        Me.ProgressBar1.TabIndex = 251
        '
        'ComFrmMfCustomerCarLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.CmbDateType)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNiniHokenEndEnd)
        Me.Controls.Add(Me.txtNiniHokenEndSta)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCustomerAdress)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCustCarIdKey)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNumPlate4N)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCustomerName)
        Me.Controls.Add(Me.txtCustomerCd)
        Me.Controls.Add(Me.lblCustomerCd)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtNumPlateR)
        Me.Controls.Add(Me.txtNameOfCar)
        Me.Controls.Add(Me.txtShadaiBango)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblTilda2)
        Me.Controls.Add(Me.txtDateNoshaEnd)
        Me.Controls.Add(Me.txtDateNoshaSta)
        Me.Controls.Add(Me.lblTilda1)
        Me.Controls.Add(Me.txtDateEnd)
        Me.Controls.Add(Me.lblDate3)
        Me.Controls.Add(Me.lblDate2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblShadaiNo)
        Me.Controls.Add(Me.txtDateSta)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Label5)
        Me.Name = "ComFrmMfCustomerCarLine"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmMfCustomerCarLine"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
