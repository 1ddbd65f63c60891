<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmDtOrderLineV
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtSelIndex = New System.Windows.Forms.TextBox()
        Me.lblDataNo = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.txtSelStringName = New System.Windows.Forms.TextBox()
        Me.txtSelString2 = New System.Windows.Forms.TextBox()
        Me.txtSelString1 = New System.Windows.Forms.TextBox()
        Me.lblKokyakuName = New System.Windows.Forms.Label()
        Me.lblShameiShashu = New System.Windows.Forms.Label()
        Me.lblTilda1 = New System.Windows.Forms.Label()
        Me.txtDateEnd1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblShadaiNo = New System.Windows.Forms.Label()
        Me.txtDateSta1 = New System.Windows.Forms.TextBox()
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
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbSelDateType = New System.Windows.Forms.ComboBox()
        Me.txtSelString4 = New System.Windows.Forms.TextBox()
        Me.lblKokylakuAddress = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ChkPrintedOmit = New System.Windows.Forms.CheckBox()
        Me.lblTorokuNo2 = New System.Windows.Forms.Label()
        Me.txtNumPlate4N = New System.Windows.Forms.TextBox()
        Me.lblTorokuNo3 = New System.Windows.Forms.Label()
        Me.txtNumPlateR = New System.Windows.Forms.TextBox()
        Me.lblTorokuNo1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSelIndex
        '
        Me.txtSelIndex.Location = New System.Drawing.Point(140, 30)
        Me.txtSelIndex.Name = "txtSelIndex"
        Me.txtSelIndex.Size = New System.Drawing.Size(80, 19)
        Me.txtSelIndex.TabIndex = 206
        Me.txtSelIndex.Text = "99999"
        Me.txtSelIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDataNo
        '
        Me.lblDataNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataNo.Location = New System.Drawing.Point(40, 30)
        Me.lblDataNo.Name = "lblDataNo"
        Me.lblDataNo.Size = New System.Drawing.Size(100, 19)
        Me.lblDataNo.TabIndex = 205
        Me.lblDataNo.Text = "データNo"
        Me.lblDataNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(11, 77)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(38, 12)
        Me.lblInfo.TabIndex = 204
        Me.lblInfo.Text = "Label9"
        '
        'txtSelStringName
        '
        Me.txtSelStringName.Location = New System.Drawing.Point(140, 50)
        Me.txtSelStringName.Name = "txtSelStringName"
        Me.txtSelStringName.Size = New System.Drawing.Size(200, 19)
        Me.txtSelStringName.TabIndex = 202
        Me.txtSelStringName.Text = "YYYY/MM/DD"
        '
        'txtSelString2
        '
        Me.txtSelString2.Location = New System.Drawing.Point(430, 30)
        Me.txtSelString2.Name = "txtSelString2"
        Me.txtSelString2.Size = New System.Drawing.Size(180, 19)
        Me.txtSelString2.TabIndex = 201
        Me.txtSelString2.Text = "YYYY/MM/DD"
        '
        'txtSelString1
        '
        Me.txtSelString1.Location = New System.Drawing.Point(430, 10)
        Me.txtSelString1.Name = "txtSelString1"
        Me.txtSelString1.Size = New System.Drawing.Size(180, 19)
        Me.txtSelString1.TabIndex = 200
        Me.txtSelString1.Text = "YYYY/MM/DD"
        '
        'lblKokyakuName
        '
        Me.lblKokyakuName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKokyakuName.Location = New System.Drawing.Point(40, 50)
        Me.lblKokyakuName.Name = "lblKokyakuName"
        Me.lblKokyakuName.Size = New System.Drawing.Size(100, 19)
        Me.lblKokyakuName.TabIndex = 199
        Me.lblKokyakuName.Text = "顧客名"
        Me.lblKokyakuName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShameiShashu
        '
        Me.lblShameiShashu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShameiShashu.Location = New System.Drawing.Point(350, 30)
        Me.lblShameiShashu.Name = "lblShameiShashu"
        Me.lblShameiShashu.Size = New System.Drawing.Size(80, 19)
        Me.lblShameiShashu.TabIndex = 198
        Me.lblShameiShashu.Text = "車名・車種名"
        Me.lblShameiShashu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTilda1
        '
        Me.lblTilda1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTilda1.Font = New System.Drawing.Font("ＭＳ 明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTilda1.Location = New System.Drawing.Point(230, 10)
        Me.lblTilda1.Name = "lblTilda1"
        Me.lblTilda1.Size = New System.Drawing.Size(20, 19)
        Me.lblTilda1.TabIndex = 191
        Me.lblTilda1.Text = "→"
        Me.lblTilda1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateEnd1
        '
        Me.txtDateEnd1.Location = New System.Drawing.Point(250, 10)
        Me.txtDateEnd1.Name = "txtDateEnd1"
        Me.txtDateEnd1.Size = New System.Drawing.Size(90, 19)
        Me.txtDateEnd1.TabIndex = 190
        Me.txtDateEnd1.Text = "YYYY/MM/DD"
        Me.txtDateEnd1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 50)
        Me.Label1.TabIndex = 186
        Me.Label1.Text = "抽出条件"
        '
        'lblShadaiNo
        '
        Me.lblShadaiNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShadaiNo.Location = New System.Drawing.Point(350, 10)
        Me.lblShadaiNo.Name = "lblShadaiNo"
        Me.lblShadaiNo.Size = New System.Drawing.Size(80, 19)
        Me.lblShadaiNo.TabIndex = 185
        Me.lblShadaiNo.Text = "車台番号"
        Me.lblShadaiNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateSta1
        '
        Me.txtDateSta1.Location = New System.Drawing.Point(140, 10)
        Me.txtDateSta1.Name = "txtDateSta1"
        Me.txtDateSta1.Size = New System.Drawing.Size(90, 19)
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
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(10, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 60)
        Me.Label5.TabIndex = 203
        '
        'CmbSelDateType
        '
        Me.CmbSelDateType.FormattingEnabled = True
        Me.CmbSelDateType.Location = New System.Drawing.Point(40, 10)
        Me.CmbSelDateType.Name = "CmbSelDateType"
        Me.CmbSelDateType.Size = New System.Drawing.Size(100, 20)
        Me.CmbSelDateType.TabIndex = 207
        '
        'txtSelString4
        '
        Me.txtSelString4.Location = New System.Drawing.Point(430, 50)
        Me.txtSelString4.Name = "txtSelString4"
        Me.txtSelString4.Size = New System.Drawing.Size(180, 19)
        Me.txtSelString4.TabIndex = 209
        Me.txtSelString4.Text = "YYYY/MM/DD"
        '
        'lblKokylakuAddress
        '
        Me.lblKokylakuAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKokylakuAddress.Location = New System.Drawing.Point(350, 50)
        Me.lblKokylakuAddress.Name = "lblKokylakuAddress"
        Me.lblKokylakuAddress.Size = New System.Drawing.Size(80, 19)
        Me.lblKokylakuAddress.TabIndex = 208
        Me.lblKokylakuAddress.Text = "顧客住所"
        Me.lblKokylakuAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkPrintedOmit
        '
        Me.ChkPrintedOmit.AutoSize = True
        Me.ChkPrintedOmit.Location = New System.Drawing.Point(663, 75)
        Me.ChkPrintedOmit.Name = "ChkPrintedOmit"
        Me.ChkPrintedOmit.Size = New System.Drawing.Size(87, 16)
        Me.ChkPrintedOmit.TabIndex = 210
        Me.ChkPrintedOmit.Text = "印刷済を除く"
        Me.ChkPrintedOmit.UseVisualStyleBackColor = True
        '
        'lblTorokuNo2
        '
        Me.lblTorokuNo2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTorokuNo2.Location = New System.Drawing.Point(620, 30)
        Me.lblTorokuNo2.Name = "lblTorokuNo2"
        Me.lblTorokuNo2.Size = New System.Drawing.Size(40, 19)
        Me.lblTorokuNo2.TabIndex = 215
        Me.lblTorokuNo2.Text = "陸事"
        Me.lblTorokuNo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumPlate4N
        '
        Me.txtNumPlate4N.Location = New System.Drawing.Point(740, 30)
        Me.txtNumPlate4N.Name = "txtNumPlate4N"
        Me.txtNumPlate4N.Size = New System.Drawing.Size(40, 19)
        Me.txtNumPlate4N.TabIndex = 214
        Me.txtNumPlate4N.Text = "0000"
        Me.txtNumPlate4N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTorokuNo3
        '
        Me.lblTorokuNo3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTorokuNo3.Location = New System.Drawing.Point(700, 30)
        Me.lblTorokuNo3.Name = "lblTorokuNo3"
        Me.lblTorokuNo3.Size = New System.Drawing.Size(40, 19)
        Me.lblTorokuNo3.TabIndex = 213
        Me.lblTorokuNo3.Text = "4桁No"
        Me.lblTorokuNo3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumPlateR
        '
        Me.txtNumPlateR.Location = New System.Drawing.Point(660, 30)
        Me.txtNumPlateR.Name = "txtNumPlateR"
        Me.txtNumPlateR.Size = New System.Drawing.Size(40, 19)
        Me.txtNumPlateR.TabIndex = 212
        Me.txtNumPlateR.Text = "YYYY/MM/DD"
        '
        'lblTorokuNo1
        '
        Me.lblTorokuNo1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTorokuNo1.Location = New System.Drawing.Point(620, 10)
        Me.lblTorokuNo1.Name = "lblTorokuNo1"
        Me.lblTorokuNo1.Size = New System.Drawing.Size(160, 19)
        Me.lblTorokuNo1.TabIndex = 211
        Me.lblTorokuNo1.Text = "登録番号"
        Me.lblTorokuNo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComFrmDtOrderLineV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.lblTorokuNo2)
        Me.Controls.Add(Me.txtNumPlate4N)
        Me.Controls.Add(Me.lblTorokuNo3)
        Me.Controls.Add(Me.txtNumPlateR)
        Me.Controls.Add(Me.lblTorokuNo1)
        Me.Controls.Add(Me.ChkPrintedOmit)
        Me.Controls.Add(Me.txtSelString4)
        Me.Controls.Add(Me.lblKokylakuAddress)
        Me.Controls.Add(Me.CmbSelDateType)
        Me.Controls.Add(Me.txtSelIndex)
        Me.Controls.Add(Me.lblDataNo)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtSelStringName)
        Me.Controls.Add(Me.txtSelString2)
        Me.Controls.Add(Me.txtSelString1)
        Me.Controls.Add(Me.lblKokyakuName)
        Me.Controls.Add(Me.lblShameiShashu)
        Me.Controls.Add(Me.lblTilda1)
        Me.Controls.Add(Me.txtDateEnd1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblShadaiNo)
        Me.Controls.Add(Me.txtDateSta1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Label5)
        Me.KeyPreview = True
        Me.Name = "ComFrmDtOrderLineV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmDtOrderLineV"
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSelIndex As System.Windows.Forms.TextBox
    Friend WithEvents lblDataNo As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtSelStringName As System.Windows.Forms.TextBox
    Friend WithEvents txtSelString2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelString1 As System.Windows.Forms.TextBox
    Friend WithEvents lblKokyakuName As System.Windows.Forms.Label
    Friend WithEvents lblShameiShashu As System.Windows.Forms.Label
    Friend WithEvents lblTilda1 As System.Windows.Forms.Label
    Friend WithEvents txtDateEnd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblShadaiNo As System.Windows.Forms.Label
    Friend WithEvents txtDateSta1 As System.Windows.Forms.TextBox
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
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbSelDateType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString4 As System.Windows.Forms.TextBox
    Friend WithEvents lblKokylakuAddress As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ChkPrintedOmit As System.Windows.Forms.CheckBox
    Friend WithEvents lblTorokuNo2 As System.Windows.Forms.Label
    Friend WithEvents txtNumPlate4N As System.Windows.Forms.TextBox
    Friend WithEvents lblTorokuNo3 As System.Windows.Forms.Label
    Friend WithEvents txtNumPlateR As System.Windows.Forms.TextBox
    Friend WithEvents lblTorokuNo1 As System.Windows.Forms.Label
End Class
