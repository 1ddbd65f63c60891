Partial Class ComFrmDtShahanLine
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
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
        Me.txtDateSta1 = New System.Windows.Forms.TextBox
        Me.lblShadaiNo = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblDate3 = New System.Windows.Forms.Label
        Me.txtDateEnd1 = New System.Windows.Forms.TextBox
        Me.lblTilda1 = New System.Windows.Forms.Label
        Me.lblTilda2 = New System.Windows.Forms.Label
        Me.txtDateEnd2 = New System.Windows.Forms.TextBox
        Me.txtDateSta2 = New System.Windows.Forms.TextBox
        Me.lblTilda3 = New System.Windows.Forms.Label
        Me.txtDateEnd3 = New System.Windows.Forms.TextBox
        Me.txtDateSta3 = New System.Windows.Forms.TextBox
        Me.lblCarName = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSelString1 = New System.Windows.Forms.TextBox
        Me.txtSelString2 = New System.Windows.Forms.TextBox
        Me.txtSelString3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.txtSelIndex = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNumPlate4N = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNumPlateR = New System.Windows.Forms.TextBox
        Me.lblTorokuNo = New System.Windows.Forms.Label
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
        Me.FpSpread1.Size = New System.Drawing.Size(770, 415)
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
        'txtDateSta1
        '
        Me.txtDateSta1.Location = New System.Drawing.Point(100, 10)
        Me.txtDateSta1.Name = "txtDateSta1"
        Me.txtDateSta1.Size = New System.Drawing.Size(85, 19)
        Me.txtDateSta1.TabIndex = 155
        Me.txtDateSta1.Text = "YYYY/MM/DD"
        Me.txtDateSta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblShadaiNo
        '
        Me.lblShadaiNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShadaiNo.Location = New System.Drawing.Point(295, 10)
        Me.lblShadaiNo.Name = "lblShadaiNo"
        Me.lblShadaiNo.Size = New System.Drawing.Size(105, 19)
        Me.lblShadaiNo.TabIndex = 156
        Me.lblShadaiNo.Text = "販売車両車台番号"
        Me.lblShadaiNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 50)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "抽出条件"
        '
        'lblDate1
        '
        Me.lblDate1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate1.Location = New System.Drawing.Point(40, 10)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(60, 19)
        Me.lblDate1.TabIndex = 158
        Me.lblDate1.Text = "作成日付"
        Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDate2
        '
        Me.lblDate2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate2.Location = New System.Drawing.Point(40, 30)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(60, 19)
        Me.lblDate2.TabIndex = 159
        Me.lblDate2.Text = "見積日付"
        Me.lblDate2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDate3
        '
        Me.lblDate3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate3.Location = New System.Drawing.Point(40, 50)
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.Size = New System.Drawing.Size(60, 19)
        Me.lblDate3.TabIndex = 160
        Me.lblDate3.Text = "注文日付"
        Me.lblDate3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateEnd1
        '
        Me.txtDateEnd1.Location = New System.Drawing.Point(205, 10)
        Me.txtDateEnd1.Name = "txtDateEnd1"
        Me.txtDateEnd1.Size = New System.Drawing.Size(85, 19)
        Me.txtDateEnd1.TabIndex = 162
        Me.txtDateEnd1.Text = "YYYY/MM/DD"
        Me.txtDateEnd1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTilda1
        '
        Me.lblTilda1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTilda1.Font = New System.Drawing.Font("ＭＳ 明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTilda1.Location = New System.Drawing.Point(185, 10)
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
        Me.lblTilda2.Location = New System.Drawing.Point(185, 30)
        Me.lblTilda2.Name = "lblTilda2"
        Me.lblTilda2.Size = New System.Drawing.Size(20, 19)
        Me.lblTilda2.TabIndex = 166
        Me.lblTilda2.Text = "→"
        Me.lblTilda2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateEnd2
        '
        Me.txtDateEnd2.Location = New System.Drawing.Point(205, 30)
        Me.txtDateEnd2.Name = "txtDateEnd2"
        Me.txtDateEnd2.Size = New System.Drawing.Size(85, 19)
        Me.txtDateEnd2.TabIndex = 165
        Me.txtDateEnd2.Text = "YYYY/MM/DD"
        Me.txtDateEnd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateSta2
        '
        Me.txtDateSta2.Location = New System.Drawing.Point(100, 30)
        Me.txtDateSta2.Name = "txtDateSta2"
        Me.txtDateSta2.Size = New System.Drawing.Size(85, 19)
        Me.txtDateSta2.TabIndex = 164
        Me.txtDateSta2.Text = "YYYY/MM/DD"
        Me.txtDateSta2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTilda3
        '
        Me.lblTilda3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTilda3.Font = New System.Drawing.Font("ＭＳ 明朝", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTilda3.Location = New System.Drawing.Point(185, 50)
        Me.lblTilda3.Name = "lblTilda3"
        Me.lblTilda3.Size = New System.Drawing.Size(20, 19)
        Me.lblTilda3.TabIndex = 169
        Me.lblTilda3.Text = "→"
        Me.lblTilda3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateEnd3
        '
        Me.txtDateEnd3.Location = New System.Drawing.Point(205, 50)
        Me.txtDateEnd3.Name = "txtDateEnd3"
        Me.txtDateEnd3.Size = New System.Drawing.Size(85, 19)
        Me.txtDateEnd3.TabIndex = 168
        Me.txtDateEnd3.Text = "YYYY/MM/DD"
        Me.txtDateEnd3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateSta3
        '
        Me.txtDateSta3.Location = New System.Drawing.Point(100, 50)
        Me.txtDateSta3.Name = "txtDateSta3"
        Me.txtDateSta3.Size = New System.Drawing.Size(85, 19)
        Me.txtDateSta3.TabIndex = 167
        Me.txtDateSta3.Text = "YYYY/MM/DD"
        Me.txtDateSta3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCarName
        '
        Me.lblCarName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCarName.Location = New System.Drawing.Point(295, 30)
        Me.lblCarName.Name = "lblCarName"
        Me.lblCarName.Size = New System.Drawing.Size(105, 19)
        Me.lblCarName.TabIndex = 173
        Me.lblCarName.Text = "販売車両車種名"
        Me.lblCarName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(295, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 19)
        Me.Label11.TabIndex = 174
        Me.Label11.Text = "顧客名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSelString1
        '
        Me.txtSelString1.Location = New System.Drawing.Point(400, 10)
        Me.txtSelString1.Name = "txtSelString1"
        Me.txtSelString1.Size = New System.Drawing.Size(200, 19)
        Me.txtSelString1.TabIndex = 175
        Me.txtSelString1.Text = "YYYY/MM/DD"
        '
        'txtSelString2
        '
        Me.txtSelString2.Location = New System.Drawing.Point(400, 30)
        Me.txtSelString2.Name = "txtSelString2"
        Me.txtSelString2.Size = New System.Drawing.Size(200, 19)
        Me.txtSelString2.TabIndex = 176
        Me.txtSelString2.Text = "YYYY/MM/DD"
        '
        'txtSelString3
        '
        Me.txtSelString3.Location = New System.Drawing.Point(400, 50)
        Me.txtSelString3.Name = "txtSelString3"
        Me.txtSelString3.Size = New System.Drawing.Size(200, 19)
        Me.txtSelString3.TabIndex = 177
        Me.txtSelString3.Text = "YYYY/MM/DD"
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
        'txtSelIndex
        '
        Me.txtSelIndex.Location = New System.Drawing.Point(660, 10)
        Me.txtSelIndex.Name = "txtSelIndex"
        Me.txtSelIndex.Size = New System.Drawing.Size(80, 19)
        Me.txtSelIndex.TabIndex = 181
        Me.txtSelIndex.Text = "99999"
        Me.txtSelIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(605, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 19)
        Me.Label9.TabIndex = 180
        Me.Label9.Text = "データNo"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(605, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 19)
        Me.Label3.TabIndex = 190
        Me.Label3.Text = "陸事"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumPlate4N
        '
        Me.txtNumPlate4N.Location = New System.Drawing.Point(725, 50)
        Me.txtNumPlate4N.Name = "txtNumPlate4N"
        Me.txtNumPlate4N.Size = New System.Drawing.Size(40, 19)
        Me.txtNumPlate4N.TabIndex = 189
        Me.txtNumPlate4N.Text = "0000"
        Me.txtNumPlate4N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(685, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 19)
        Me.Label2.TabIndex = 188
        Me.Label2.Text = "4桁No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumPlateR
        '
        Me.txtNumPlateR.Location = New System.Drawing.Point(645, 50)
        Me.txtNumPlateR.Name = "txtNumPlateR"
        Me.txtNumPlateR.Size = New System.Drawing.Size(40, 19)
        Me.txtNumPlateR.TabIndex = 187
        Me.txtNumPlateR.Text = "YYYY/MM/DD"
        '
        'lblTorokuNo
        '
        Me.lblTorokuNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTorokuNo.Location = New System.Drawing.Point(605, 30)
        Me.lblTorokuNo.Name = "lblTorokuNo"
        Me.lblTorokuNo.Size = New System.Drawing.Size(160, 19)
        Me.lblTorokuNo.TabIndex = 186
        Me.lblTorokuNo.Text = "登録番号"
        Me.lblTorokuNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComFrmDtShahanLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNumPlate4N)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumPlateR)
        Me.Controls.Add(Me.lblTorokuNo)
        Me.Controls.Add(Me.txtSelIndex)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtSelString3)
        Me.Controls.Add(Me.txtSelString2)
        Me.Controls.Add(Me.txtSelString1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblCarName)
        Me.Controls.Add(Me.lblTilda3)
        Me.Controls.Add(Me.txtDateEnd3)
        Me.Controls.Add(Me.txtDateSta3)
        Me.Controls.Add(Me.lblTilda2)
        Me.Controls.Add(Me.txtDateEnd2)
        Me.Controls.Add(Me.txtDateSta2)
        Me.Controls.Add(Me.lblTilda1)
        Me.Controls.Add(Me.txtDateEnd1)
        Me.Controls.Add(Me.lblDate3)
        Me.Controls.Add(Me.lblDate2)
        Me.Controls.Add(Me.lblDate1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblShadaiNo)
        Me.Controls.Add(Me.txtDateSta1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Label5)
        Me.Name = "ComFrmDtShahanLine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmDtShahanLine"

        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()

        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
End Class
