<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmDtUrikakeLine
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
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
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblSelString4 = New System.Windows.Forms.Label
        Me.CmbSelField4 = New System.Windows.Forms.ComboBox
        Me.txtSelString4 = New System.Windows.Forms.TextBox
        Me.lblSelString3 = New System.Windows.Forms.Label
        Me.CmbSelField3 = New System.Windows.Forms.ComboBox
        Me.txtSelString3 = New System.Windows.Forms.TextBox
        Me.lblSelString2 = New System.Windows.Forms.Label
        Me.CmbSelField2 = New System.Windows.Forms.ComboBox
        Me.txtSelString2 = New System.Windows.Forms.TextBox
        Me.lblSelString1 = New System.Windows.Forms.Label
        Me.CmbSelField1 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RbrnGenZanZeroIgaiAll = New System.Windows.Forms.RadioButton
        Me.RbrnAll = New System.Windows.Forms.RadioButton
        Me.RbrnGenZanZeroOmitt = New System.Windows.Forms.RadioButton
        Me.RbtnZeroIgai = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSelString1 = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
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
        Me.Panel1.Location = New System.Drawing.Point(6, 523)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 33)
        Me.Panel1.TabIndex = 211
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
        Me.FpSpread1.Location = New System.Drawing.Point(10, 110)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 400)
        Me.FpSpread1.TabIndex = 210
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(410, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 19)
        Me.Label8.TabIndex = 241
        Me.Label8.Text = "項目選択"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSelString4
        '
        Me.lblSelString4.Location = New System.Drawing.Point(585, 50)
        Me.lblSelString4.Name = "lblSelString4"
        Me.lblSelString4.Size = New System.Drawing.Size(55, 19)
        Me.lblSelString4.TabIndex = 240
        Me.lblSelString4.Text = "抽出文字"
        Me.lblSelString4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSelField4
        '
        Me.CmbSelField4.FormattingEnabled = True
        Me.CmbSelField4.Location = New System.Drawing.Point(465, 50)
        Me.CmbSelField4.MaxDropDownItems = 15
        Me.CmbSelField4.Name = "CmbSelField4"
        Me.CmbSelField4.Size = New System.Drawing.Size(120, 20)
        Me.CmbSelField4.TabIndex = 239
        '
        'txtSelString4
        '
        Me.txtSelString4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSelString4.Location = New System.Drawing.Point(640, 50)
        Me.txtSelString4.Name = "txtSelString4"
        Me.txtSelString4.Size = New System.Drawing.Size(115, 19)
        Me.txtSelString4.TabIndex = 238
        '
        'lblSelString3
        '
        Me.lblSelString3.Location = New System.Drawing.Point(240, 50)
        Me.lblSelString3.Name = "lblSelString3"
        Me.lblSelString3.Size = New System.Drawing.Size(55, 19)
        Me.lblSelString3.TabIndex = 237
        Me.lblSelString3.Text = "抽出文字"
        Me.lblSelString3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSelField3
        '
        Me.CmbSelField3.FormattingEnabled = True
        Me.CmbSelField3.Location = New System.Drawing.Point(120, 50)
        Me.CmbSelField3.MaxDropDownItems = 15
        Me.CmbSelField3.Name = "CmbSelField3"
        Me.CmbSelField3.Size = New System.Drawing.Size(120, 20)
        Me.CmbSelField3.TabIndex = 236
        '
        'txtSelString3
        '
        Me.txtSelString3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSelString3.Location = New System.Drawing.Point(295, 50)
        Me.txtSelString3.Name = "txtSelString3"
        Me.txtSelString3.Size = New System.Drawing.Size(115, 19)
        Me.txtSelString3.TabIndex = 235
        '
        'lblSelString2
        '
        Me.lblSelString2.Location = New System.Drawing.Point(585, 30)
        Me.lblSelString2.Name = "lblSelString2"
        Me.lblSelString2.Size = New System.Drawing.Size(55, 19)
        Me.lblSelString2.TabIndex = 234
        Me.lblSelString2.Text = "抽出文字"
        Me.lblSelString2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSelField2
        '
        Me.CmbSelField2.FormattingEnabled = True
        Me.CmbSelField2.Location = New System.Drawing.Point(465, 30)
        Me.CmbSelField2.MaxDropDownItems = 15
        Me.CmbSelField2.Name = "CmbSelField2"
        Me.CmbSelField2.Size = New System.Drawing.Size(120, 20)
        Me.CmbSelField2.TabIndex = 233
        '
        'txtSelString2
        '
        Me.txtSelString2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSelString2.Location = New System.Drawing.Point(640, 30)
        Me.txtSelString2.Name = "txtSelString2"
        Me.txtSelString2.Size = New System.Drawing.Size(115, 19)
        Me.txtSelString2.TabIndex = 232
        '
        'lblSelString1
        '
        Me.lblSelString1.Location = New System.Drawing.Point(240, 30)
        Me.lblSelString1.Name = "lblSelString1"
        Me.lblSelString1.Size = New System.Drawing.Size(55, 19)
        Me.lblSelString1.TabIndex = 231
        Me.lblSelString1.Text = "抽出文字"
        Me.lblSelString1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSelField1
        '
        Me.CmbSelField1.FormattingEnabled = True
        Me.CmbSelField1.Location = New System.Drawing.Point(120, 30)
        Me.CmbSelField1.MaxDropDownItems = 15
        Me.CmbSelField1.Name = "CmbSelField1"
        Me.CmbSelField1.Size = New System.Drawing.Size(120, 20)
        Me.CmbSelField1.TabIndex = 230
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(410, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 19)
        Me.Label7.TabIndex = 229
        Me.Label7.Text = "項目選択"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbrnGenZanZeroIgaiAll)
        Me.GroupBox1.Controls.Add(Me.RbrnAll)
        Me.GroupBox1.Controls.Add(Me.RbrnGenZanZeroOmitt)
        Me.GroupBox1.Controls.Add(Me.RbtnZeroIgai)
        Me.GroupBox1.Location = New System.Drawing.Point(67, 70)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(660, 30)
        Me.GroupBox1.TabIndex = 228
        Me.GroupBox1.TabStop = False
        '
        'RbrnGenZanZeroIgaiAll
        '
        Me.RbrnGenZanZeroIgaiAll.AutoSize = True
        Me.RbrnGenZanZeroIgaiAll.Location = New System.Drawing.Point(420, 10)
        Me.RbrnGenZanZeroIgaiAll.Name = "RbrnGenZanZeroIgaiAll"
        Me.RbrnGenZanZeroIgaiAll.Size = New System.Drawing.Size(134, 16)
        Me.RbrnGenZanZeroIgaiAll.TabIndex = 3
        Me.RbrnGenZanZeroIgaiAll.TabStop = True
        Me.RbrnGenZanZeroIgaiAll.Text = "現在残額０円以外だけ"
        Me.RbrnGenZanZeroIgaiAll.UseVisualStyleBackColor = True
        '
        'RbrnAll
        '
        Me.RbrnAll.AutoSize = True
        Me.RbrnAll.Location = New System.Drawing.Point(590, 10)
        Me.RbrnAll.Name = "RbrnAll"
        Me.RbrnAll.Size = New System.Drawing.Size(44, 16)
        Me.RbrnAll.TabIndex = 2
        Me.RbrnAll.TabStop = True
        Me.RbrnAll.Text = "全て"
        Me.RbrnAll.UseVisualStyleBackColor = True
        '
        'RbrnGenZanZeroOmitt
        '
        Me.RbrnGenZanZeroOmitt.AutoSize = True
        Me.RbrnGenZanZeroOmitt.Location = New System.Drawing.Point(150, 10)
        Me.RbrnGenZanZeroOmitt.Name = "RbrnGenZanZeroOmitt"
        Me.RbrnGenZanZeroOmitt.Size = New System.Drawing.Size(255, 16)
        Me.RbrnGenZanZeroOmitt.TabIndex = 1
        Me.RbrnGenZanZeroOmitt.TabStop = True
        Me.RbrnGenZanZeroOmitt.Text = "請求額が０円以外で且つ現在残額０円以外だけ"
        Me.RbrnGenZanZeroOmitt.UseVisualStyleBackColor = True
        '
        'RbtnZeroIgai
        '
        Me.RbtnZeroIgai.AutoSize = True
        Me.RbtnZeroIgai.Location = New System.Drawing.Point(10, 10)
        Me.RbtnZeroIgai.Name = "RbtnZeroIgai"
        Me.RbtnZeroIgai.Size = New System.Drawing.Size(122, 16)
        Me.RbtnZeroIgai.TabIndex = 0
        Me.RbtnZeroIgai.TabStop = True
        Me.RbtnZeroIgai.Text = "請求額０円以外だけ"
        Me.RbtnZeroIgai.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(65, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 19)
        Me.Label3.TabIndex = 227
        Me.Label3.Text = "項目選択"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(65, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 19)
        Me.Label2.TabIndex = 226
        Me.Label2.Text = "項目選択"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 19)
        Me.Label1.TabIndex = 225
        Me.Label1.Text = "抽出条件"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSelString1
        '
        Me.txtSelString1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSelString1.Location = New System.Drawing.Point(295, 30)
        Me.txtSelString1.Name = "txtSelString1"
        Me.txtSelString1.Size = New System.Drawing.Size(115, 19)
        Me.txtSelString1.TabIndex = 224
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(3, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(192, 16)
        Me.lblTitle.TabIndex = 242
        Me.lblTitle.Text = "一括請求売掛データ一覧"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 19)
        Me.Label4.TabIndex = 243
        Me.Label4.Text = "金額抽出"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(300, 10)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(59, 13)
        Me.lblInfo.TabIndex = 244
        Me.lblInfo.Text = "項目選択"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComFrmDtUrikakeLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblSelString4)
        Me.Controls.Add(Me.CmbSelField4)
        Me.Controls.Add(Me.txtSelString4)
        Me.Controls.Add(Me.lblSelString3)
        Me.Controls.Add(Me.CmbSelField3)
        Me.Controls.Add(Me.txtSelString3)
        Me.Controls.Add(Me.lblSelString2)
        Me.Controls.Add(Me.CmbSelField2)
        Me.Controls.Add(Me.txtSelString2)
        Me.Controls.Add(Me.lblSelString1)
        Me.Controls.Add(Me.CmbSelField1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSelString1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Name = "ComFrmDtUrikakeLine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmDtUrikakeLine"
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSelString4 As System.Windows.Forms.Label
    Friend WithEvents CmbSelField4 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString4 As System.Windows.Forms.TextBox
    Friend WithEvents lblSelString3 As System.Windows.Forms.Label
    Friend WithEvents CmbSelField3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString3 As System.Windows.Forms.TextBox
    Friend WithEvents lblSelString2 As System.Windows.Forms.Label
    Friend WithEvents CmbSelField2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSelString1 As System.Windows.Forms.Label
    Friend WithEvents CmbSelField1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbrnGenZanZeroOmitt As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnZeroIgai As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSelString1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RbrnAll As System.Windows.Forms.RadioButton
    Friend WithEvents RbrnGenZanZeroIgaiAll As System.Windows.Forms.RadioButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label

End Class
