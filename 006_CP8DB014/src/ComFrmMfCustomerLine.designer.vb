Partial Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblInfo = New System.Windows.Forms.Label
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
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSelString1 = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmbKbnCustomer = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.CmbKbnTraide = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CmbBillKubun = New System.Windows.Forms.ComboBox
        Me.lblBillKubun = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.GrpAndOr = New System.Windows.Forms.GroupBox
        Me.RbtnAndOr2Or = New System.Windows.Forms.RadioButton
        Me.RbtnAndOr1And = New System.Windows.Forms.RadioButton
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
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.CmbSelFldDateSEType2 = New System.Windows.Forms.ComboBox
        Me.CmbSelFldDateSEType1 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.CmbSelFldDateSE2 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDateSEend2 = New System.Windows.Forms.TextBox
        Me.txtDateSEsta2 = New System.Windows.Forms.TextBox
        Me.CmbSelFldDate2 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDateEnd2 = New System.Windows.Forms.TextBox
        Me.txtDateSta2 = New System.Windows.Forms.TextBox
        Me.CmbSelFldDate1 = New System.Windows.Forms.ComboBox
        Me.CmbSelFldDateSE1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDateSEend1 = New System.Windows.Forms.TextBox
        Me.txtDateSEsta1 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtDateEnd1 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtDateSta1 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblDeleteData = New System.Windows.Forms.Label
        Me.ChkJyokenRec = New System.Windows.Forms.CheckBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GrpAndOr.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(10, 23)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(38, 12)
        Me.lblInfo.TabIndex = 223
        Me.lblInfo.Text = "Label9"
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
        Me.FpSpread1.Location = New System.Drawing.Point(10, 125)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 380)
        Me.FpSpread1.TabIndex = 210
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(386, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 19)
        Me.Label8.TabIndex = 241
        Me.Label8.Text = "項目選択"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSelString4
        '
        Me.lblSelString4.Location = New System.Drawing.Point(565, 21)
        Me.lblSelString4.Name = "lblSelString4"
        Me.lblSelString4.Size = New System.Drawing.Size(55, 19)
        Me.lblSelString4.TabIndex = 240
        Me.lblSelString4.Text = "抽出文字"
        Me.lblSelString4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSelField4
        '
        Me.CmbSelField4.FormattingEnabled = True
        Me.CmbSelField4.Location = New System.Drawing.Point(441, 21)
        Me.CmbSelField4.MaxDropDownItems = 15
        Me.CmbSelField4.Name = "CmbSelField4"
        Me.CmbSelField4.Size = New System.Drawing.Size(124, 20)
        Me.CmbSelField4.TabIndex = 239
        '
        'txtSelString4
        '
        Me.txtSelString4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSelString4.Location = New System.Drawing.Point(620, 21)
        Me.txtSelString4.Name = "txtSelString4"
        Me.txtSelString4.Size = New System.Drawing.Size(150, 19)
        Me.txtSelString4.TabIndex = 238
        '
        'lblSelString3
        '
        Me.lblSelString3.Location = New System.Drawing.Point(180, 21)
        Me.lblSelString3.Name = "lblSelString3"
        Me.lblSelString3.Size = New System.Drawing.Size(55, 19)
        Me.lblSelString3.TabIndex = 237
        Me.lblSelString3.Text = "抽出文字"
        Me.lblSelString3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSelField3
        '
        Me.CmbSelField3.FormattingEnabled = True
        Me.CmbSelField3.Location = New System.Drawing.Point(56, 21)
        Me.CmbSelField3.MaxDropDownItems = 15
        Me.CmbSelField3.Name = "CmbSelField3"
        Me.CmbSelField3.Size = New System.Drawing.Size(124, 20)
        Me.CmbSelField3.TabIndex = 236
        '
        'txtSelString3
        '
        Me.txtSelString3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSelString3.Location = New System.Drawing.Point(235, 21)
        Me.txtSelString3.Name = "txtSelString3"
        Me.txtSelString3.Size = New System.Drawing.Size(150, 19)
        Me.txtSelString3.TabIndex = 235
        '
        'lblSelString2
        '
        Me.lblSelString2.Location = New System.Drawing.Point(565, 1)
        Me.lblSelString2.Name = "lblSelString2"
        Me.lblSelString2.Size = New System.Drawing.Size(55, 19)
        Me.lblSelString2.TabIndex = 234
        Me.lblSelString2.Text = "抽出文字"
        Me.lblSelString2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSelField2
        '
        Me.CmbSelField2.FormattingEnabled = True
        Me.CmbSelField2.Location = New System.Drawing.Point(441, 1)
        Me.CmbSelField2.MaxDropDownItems = 15
        Me.CmbSelField2.Name = "CmbSelField2"
        Me.CmbSelField2.Size = New System.Drawing.Size(124, 20)
        Me.CmbSelField2.TabIndex = 233
        '
        'txtSelString2
        '
        Me.txtSelString2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSelString2.Location = New System.Drawing.Point(620, 1)
        Me.txtSelString2.Name = "txtSelString2"
        Me.txtSelString2.Size = New System.Drawing.Size(150, 19)
        Me.txtSelString2.TabIndex = 232
        '
        'lblSelString1
        '
        Me.lblSelString1.Location = New System.Drawing.Point(180, 1)
        Me.lblSelString1.Name = "lblSelString1"
        Me.lblSelString1.Size = New System.Drawing.Size(55, 19)
        Me.lblSelString1.TabIndex = 231
        Me.lblSelString1.Text = "抽出文字"
        Me.lblSelString1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbSelField1
        '
        Me.CmbSelField1.FormattingEnabled = True
        Me.CmbSelField1.Location = New System.Drawing.Point(56, 1)
        Me.CmbSelField1.MaxDropDownItems = 15
        Me.CmbSelField1.Name = "CmbSelField1"
        Me.CmbSelField1.Size = New System.Drawing.Size(124, 20)
        Me.CmbSelField1.TabIndex = 230
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(386, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 19)
        Me.Label7.TabIndex = 229
        Me.Label7.Text = "項目選択"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(640, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(140, 30)
        Me.GroupBox1.TabIndex = 228
        Me.GroupBox1.TabStop = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(79, 10)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "全表示"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 10)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "非表示"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 19)
        Me.Label3.TabIndex = 227
        Me.Label3.Text = "項目選択"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(1, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 19)
        Me.Label2.TabIndex = 226
        Me.Label2.Text = "項目選択"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSelString1
        '
        Me.txtSelString1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSelString1.Location = New System.Drawing.Point(235, 1)
        Me.txtSelString1.Name = "txtSelString1"
        Me.txtSelString1.Size = New System.Drawing.Size(150, 19)
        Me.txtSelString1.TabIndex = 224
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(381, 15)
        Me.lblTitle.TabIndex = 242
        Me.lblTitle.Text = "取引先顧客一括請求売掛残額調整対象 顧客選択一覧"
        '
        'CmbKbnCustomer
        '
        Me.CmbKbnCustomer.FormattingEnabled = True
        Me.CmbKbnCustomer.Location = New System.Drawing.Point(235, 41)
        Me.CmbKbnCustomer.Name = "CmbKbnCustomer"
        Me.CmbKbnCustomer.Size = New System.Drawing.Size(115, 20)
        Me.CmbKbnCustomer.TabIndex = 246
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(180, 41)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 19)
        Me.Label23.TabIndex = 245
        Me.Label23.Text = "顧客区分"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbKbnTraide
        '
        Me.CmbKbnTraide.FormattingEnabled = True
        Me.CmbKbnTraide.Location = New System.Drawing.Point(56, 41)
        Me.CmbKbnTraide.Name = "CmbKbnTraide"
        Me.CmbKbnTraide.Size = New System.Drawing.Size(124, 20)
        Me.CmbKbnTraide.TabIndex = 244
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(1, 41)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(55, 19)
        Me.Label56.TabIndex = 243
        Me.Label56.Text = "取引区分"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(5, 35)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(785, 88)
        Me.TabControl1.TabIndex = 247
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.CmbBillKubun)
        Me.TabPage1.Controls.Add(Me.lblBillKubun)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.CmbSelField4)
        Me.TabPage1.Controls.Add(Me.CmbKbnCustomer)
        Me.TabPage1.Controls.Add(Me.lblSelString2)
        Me.TabPage1.Controls.Add(Me.lblSelString4)
        Me.TabPage1.Controls.Add(Me.txtSelString1)
        Me.TabPage1.Controls.Add(Me.txtSelString4)
        Me.TabPage1.Controls.Add(Me.txtSelString2)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.txtSelString3)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.lblSelString3)
        Me.TabPage1.Controls.Add(Me.lblSelString1)
        Me.TabPage1.Controls.Add(Me.CmbKbnTraide)
        Me.TabPage1.Controls.Add(Me.CmbSelField3)
        Me.TabPage1.Controls.Add(Me.CmbSelField1)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.CmbSelField2)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(777, 63)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "抽出条件1"
        '
        'CmbBillKubun
        '
        Me.CmbBillKubun.FormattingEnabled = True
        Me.CmbBillKubun.Location = New System.Drawing.Point(441, 41)
        Me.CmbBillKubun.Name = "CmbBillKubun"
        Me.CmbBillKubun.Size = New System.Drawing.Size(124, 20)
        Me.CmbBillKubun.TabIndex = 248
        '
        'lblBillKubun
        '
        Me.lblBillKubun.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBillKubun.Location = New System.Drawing.Point(386, 41)
        Me.lblBillKubun.Name = "lblBillKubun"
        Me.lblBillKubun.Size = New System.Drawing.Size(55, 19)
        Me.lblBillKubun.TabIndex = 247
        Me.lblBillKubun.Text = "請求区分"
        Me.lblBillKubun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.GrpAndOr)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg10)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg09)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg08)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg07)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg06)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg05)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg04)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg03)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg02)
        Me.TabPage2.Controls.Add(Me.ChkEtcFlg01)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(777, 63)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "抽出条件2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(200, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 12)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "複数チェックした場合の条件は"
        '
        'GrpAndOr
        '
        Me.GrpAndOr.Controls.Add(Me.RbtnAndOr2Or)
        Me.GrpAndOr.Controls.Add(Me.RbtnAndOr1And)
        Me.GrpAndOr.Location = New System.Drawing.Point(350, -5)
        Me.GrpAndOr.Name = "GrpAndOr"
        Me.GrpAndOr.Size = New System.Drawing.Size(150, 25)
        Me.GrpAndOr.TabIndex = 22
        Me.GrpAndOr.TabStop = False
        '
        'RbtnAndOr2Or
        '
        Me.RbtnAndOr2Or.AutoSize = True
        Me.RbtnAndOr2Or.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnAndOr2Or.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnAndOr2Or.Location = New System.Drawing.Point(100, 8)
        Me.RbtnAndOr2Or.Name = "RbtnAndOr2Or"
        Me.RbtnAndOr2Or.Size = New System.Drawing.Size(38, 15)
        Me.RbtnAndOr2Or.TabIndex = 1
        Me.RbtnAndOr2Or.TabStop = True
        Me.RbtnAndOr2Or.Text = "OR"
        Me.RbtnAndOr2Or.UseVisualStyleBackColor = True
        '
        'RbtnAndOr1And
        '
        Me.RbtnAndOr1And.AutoSize = True
        Me.RbtnAndOr1And.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnAndOr1And.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnAndOr1And.Location = New System.Drawing.Point(10, 8)
        Me.RbtnAndOr1And.Name = "RbtnAndOr1And"
        Me.RbtnAndOr1And.Size = New System.Drawing.Size(44, 15)
        Me.RbtnAndOr1And.TabIndex = 0
        Me.RbtnAndOr1And.TabStop = True
        Me.RbtnAndOr1And.Text = "AND"
        Me.RbtnAndOr1And.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg10
        '
        Me.ChkEtcFlg10.AutoSize = True
        Me.ChkEtcFlg10.Location = New System.Drawing.Point(625, 43)
        Me.ChkEtcFlg10.Name = "ChkEtcFlg10"
        Me.ChkEtcFlg10.Size = New System.Drawing.Size(88, 16)
        Me.ChkEtcFlg10.TabIndex = 21
        Me.ChkEtcFlg10.Text = "CheckBox10"
        Me.ChkEtcFlg10.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg09
        '
        Me.ChkEtcFlg09.AutoSize = True
        Me.ChkEtcFlg09.Location = New System.Drawing.Point(470, 43)
        Me.ChkEtcFlg09.Name = "ChkEtcFlg09"
        Me.ChkEtcFlg09.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg09.TabIndex = 20
        Me.ChkEtcFlg09.Text = "CheckBox9"
        Me.ChkEtcFlg09.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg08
        '
        Me.ChkEtcFlg08.AutoSize = True
        Me.ChkEtcFlg08.Location = New System.Drawing.Point(315, 43)
        Me.ChkEtcFlg08.Name = "ChkEtcFlg08"
        Me.ChkEtcFlg08.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg08.TabIndex = 19
        Me.ChkEtcFlg08.Text = "CheckBox8"
        Me.ChkEtcFlg08.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg07
        '
        Me.ChkEtcFlg07.AutoSize = True
        Me.ChkEtcFlg07.Location = New System.Drawing.Point(160, 43)
        Me.ChkEtcFlg07.Name = "ChkEtcFlg07"
        Me.ChkEtcFlg07.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg07.TabIndex = 18
        Me.ChkEtcFlg07.Text = "CheckBox7"
        Me.ChkEtcFlg07.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg06
        '
        Me.ChkEtcFlg06.AutoSize = True
        Me.ChkEtcFlg06.Location = New System.Drawing.Point(5, 43)
        Me.ChkEtcFlg06.Name = "ChkEtcFlg06"
        Me.ChkEtcFlg06.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg06.TabIndex = 17
        Me.ChkEtcFlg06.Text = "CheckBox6"
        Me.ChkEtcFlg06.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg05
        '
        Me.ChkEtcFlg05.AutoSize = True
        Me.ChkEtcFlg05.Location = New System.Drawing.Point(625, 24)
        Me.ChkEtcFlg05.Name = "ChkEtcFlg05"
        Me.ChkEtcFlg05.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg05.TabIndex = 16
        Me.ChkEtcFlg05.Text = "CheckBox5"
        Me.ChkEtcFlg05.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg04
        '
        Me.ChkEtcFlg04.AutoSize = True
        Me.ChkEtcFlg04.Location = New System.Drawing.Point(470, 24)
        Me.ChkEtcFlg04.Name = "ChkEtcFlg04"
        Me.ChkEtcFlg04.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg04.TabIndex = 15
        Me.ChkEtcFlg04.Text = "CheckBox4"
        Me.ChkEtcFlg04.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg03
        '
        Me.ChkEtcFlg03.AutoSize = True
        Me.ChkEtcFlg03.Location = New System.Drawing.Point(315, 24)
        Me.ChkEtcFlg03.Name = "ChkEtcFlg03"
        Me.ChkEtcFlg03.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg03.TabIndex = 14
        Me.ChkEtcFlg03.Text = "CheckBox3"
        Me.ChkEtcFlg03.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg02
        '
        Me.ChkEtcFlg02.AutoSize = True
        Me.ChkEtcFlg02.Location = New System.Drawing.Point(160, 24)
        Me.ChkEtcFlg02.Name = "ChkEtcFlg02"
        Me.ChkEtcFlg02.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg02.TabIndex = 13
        Me.ChkEtcFlg02.Text = "CheckBox2"
        Me.ChkEtcFlg02.UseVisualStyleBackColor = True
        '
        'ChkEtcFlg01
        '
        Me.ChkEtcFlg01.AutoSize = True
        Me.ChkEtcFlg01.Location = New System.Drawing.Point(5, 24)
        Me.ChkEtcFlg01.Name = "ChkEtcFlg01"
        Me.ChkEtcFlg01.Size = New System.Drawing.Size(82, 16)
        Me.ChkEtcFlg01.TabIndex = 12
        Me.ChkEtcFlg01.Text = "CheckBox1"
        Me.ChkEtcFlg01.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(1, 1)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(118, 12)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "自由設定チェックボックス"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.CmbSelFldDateSEType2)
        Me.TabPage3.Controls.Add(Me.CmbSelFldDateSEType1)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.CmbSelFldDateSE2)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.txtDateSEend2)
        Me.TabPage3.Controls.Add(Me.txtDateSEsta2)
        Me.TabPage3.Controls.Add(Me.CmbSelFldDate2)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.txtDateEnd2)
        Me.TabPage3.Controls.Add(Me.txtDateSta2)
        Me.TabPage3.Controls.Add(Me.CmbSelFldDate1)
        Me.TabPage3.Controls.Add(Me.CmbSelFldDateSE1)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.txtDateSEend1)
        Me.TabPage3.Controls.Add(Me.txtDateSEsta1)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.txtDateEnd1)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.txtDateSta1)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(777, 63)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "抽出条件3"
        '
        'CmbSelFldDateSEType2
        '
        Me.CmbSelFldDateSEType2.FormattingEnabled = True
        Me.CmbSelFldDateSEType2.Items.AddRange(New Object() {"自", "至"})
        Me.CmbSelFldDateSEType2.Location = New System.Drawing.Point(550, 43)
        Me.CmbSelFldDateSEType2.MaxDropDownItems = 15
        Me.CmbSelFldDateSEType2.Name = "CmbSelFldDateSEType2"
        Me.CmbSelFldDateSEType2.Size = New System.Drawing.Size(45, 20)
        Me.CmbSelFldDateSEType2.TabIndex = 267
        Me.CmbSelFldDateSEType2.Text = "自"
        '
        'CmbSelFldDateSEType1
        '
        Me.CmbSelFldDateSEType1.FormattingEnabled = True
        Me.CmbSelFldDateSEType1.Items.AddRange(New Object() {"自", "至"})
        Me.CmbSelFldDateSEType1.Location = New System.Drawing.Point(550, 21)
        Me.CmbSelFldDateSEType1.MaxDropDownItems = 15
        Me.CmbSelFldDateSEType1.Name = "CmbSelFldDateSEType1"
        Me.CmbSelFldDateSEType1.Size = New System.Drawing.Size(45, 20)
        Me.CmbSelFldDateSEType1.TabIndex = 266
        Me.CmbSelFldDateSEType1.Text = "自"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(695, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 265
        Me.Label11.Text = "至"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(285, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 264
        Me.Label12.Text = "至"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(595, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        Me.Label10.TabIndex = 263
        Me.Label10.Text = "自"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(185, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 262
        Me.Label9.Text = "自"
        '
        'CmbSelFldDateSE2
        '
        Me.CmbSelFldDateSE2.FormattingEnabled = True
        Me.CmbSelFldDateSE2.Location = New System.Drawing.Point(370, 43)
        Me.CmbSelFldDateSE2.MaxDropDownItems = 15
        Me.CmbSelFldDateSE2.Name = "CmbSelFldDateSE2"
        Me.CmbSelFldDateSE2.Size = New System.Drawing.Size(180, 20)
        Me.CmbSelFldDateSE2.TabIndex = 261
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(675, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 20)
        Me.Label6.TabIndex = 260
        Me.Label6.Text = "～"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateSEend2
        '
        Me.txtDateSEend2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSEend2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSEend2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSEend2.Location = New System.Drawing.Point(695, 42)
        Me.txtDateSEend2.Name = "txtDateSEend2"
        Me.txtDateSEend2.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSEend2.TabIndex = 259
        Me.txtDateSEend2.Text = "yyyy/mm/dd"
        Me.txtDateSEend2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateSEsta2
        '
        Me.txtDateSEsta2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSEsta2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSEsta2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSEsta2.Location = New System.Drawing.Point(595, 42)
        Me.txtDateSEsta2.Name = "txtDateSEsta2"
        Me.txtDateSEsta2.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSEsta2.TabIndex = 258
        Me.txtDateSEsta2.Text = "yyyy/mm/dd"
        Me.txtDateSEsta2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbSelFldDate2
        '
        Me.CmbSelFldDate2.FormattingEnabled = True
        Me.CmbSelFldDate2.Location = New System.Drawing.Point(5, 42)
        Me.CmbSelFldDate2.MaxDropDownItems = 15
        Me.CmbSelFldDate2.Name = "CmbSelFldDate2"
        Me.CmbSelFldDate2.Size = New System.Drawing.Size(180, 20)
        Me.CmbSelFldDate2.TabIndex = 257
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(265, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 20)
        Me.Label5.TabIndex = 256
        Me.Label5.Text = "～"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateEnd2
        '
        Me.txtDateEnd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd2.Location = New System.Drawing.Point(285, 42)
        Me.txtDateEnd2.Name = "txtDateEnd2"
        Me.txtDateEnd2.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd2.TabIndex = 255
        Me.txtDateEnd2.Text = "yyyy/mm/dd"
        Me.txtDateEnd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateSta2
        '
        Me.txtDateSta2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta2.Location = New System.Drawing.Point(185, 42)
        Me.txtDateSta2.Name = "txtDateSta2"
        Me.txtDateSta2.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta2.TabIndex = 254
        Me.txtDateSta2.Text = "yyyy/mm/dd"
        Me.txtDateSta2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbSelFldDate1
        '
        Me.CmbSelFldDate1.FormattingEnabled = True
        Me.CmbSelFldDate1.Location = New System.Drawing.Point(5, 20)
        Me.CmbSelFldDate1.MaxDropDownItems = 15
        Me.CmbSelFldDate1.Name = "CmbSelFldDate1"
        Me.CmbSelFldDate1.Size = New System.Drawing.Size(180, 20)
        Me.CmbSelFldDate1.TabIndex = 252
        '
        'CmbSelFldDateSE1
        '
        Me.CmbSelFldDateSE1.FormattingEnabled = True
        Me.CmbSelFldDateSE1.Location = New System.Drawing.Point(370, 21)
        Me.CmbSelFldDateSE1.MaxDropDownItems = 15
        Me.CmbSelFldDateSE1.Name = "CmbSelFldDateSE1"
        Me.CmbSelFldDateSE1.Size = New System.Drawing.Size(180, 20)
        Me.CmbSelFldDateSE1.TabIndex = 253
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(675, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 20)
        Me.Label4.TabIndex = 251
        Me.Label4.Text = "～"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateSEend1
        '
        Me.txtDateSEend1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSEend1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSEend1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSEend1.Location = New System.Drawing.Point(695, 20)
        Me.txtDateSEend1.Name = "txtDateSEend1"
        Me.txtDateSEend1.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSEend1.TabIndex = 250
        Me.txtDateSEend1.Text = "yyyy/mm/dd"
        Me.txtDateSEend1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDateSEsta1
        '
        Me.txtDateSEsta1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSEsta1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSEsta1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSEsta1.Location = New System.Drawing.Point(595, 20)
        Me.txtDateSEsta1.Name = "txtDateSEsta1"
        Me.txtDateSEsta1.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSEsta1.TabIndex = 249
        Me.txtDateSEsta1.Text = "yyyy/mm/dd"
        Me.txtDateSEsta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(265, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 20)
        Me.Label40.TabIndex = 248
        Me.Label40.Text = "～"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateEnd1
        '
        Me.txtDateEnd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateEnd1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateEnd1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateEnd1.Location = New System.Drawing.Point(285, 20)
        Me.txtDateEnd1.Name = "txtDateEnd1"
        Me.txtDateEnd1.Size = New System.Drawing.Size(80, 20)
        Me.txtDateEnd1.TabIndex = 247
        Me.txtDateEnd1.Text = "yyyy/mm/dd"
        Me.txtDateEnd1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(370, 5)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(109, 12)
        Me.Label39.TabIndex = 246
        Me.Label39.Text = "自由設定日付範囲　"
        '
        'txtDateSta1
        '
        Me.txtDateSta1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateSta1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDateSta1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDateSta1.Location = New System.Drawing.Point(185, 20)
        Me.txtDateSta1.Name = "txtDateSta1"
        Me.txtDateSta1.Size = New System.Drawing.Size(80, 20)
        Me.txtDateSta1.TabIndex = 245
        Me.txtDateSta1.Text = "yyyy/mm/dd"
        Me.txtDateSta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(5, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 12)
        Me.Label33.TabIndex = 222
        Me.Label33.Text = "自由設定日付"
        '
        'lblDeleteData
        '
        Me.lblDeleteData.ForeColor = System.Drawing.Color.Blue
        Me.lblDeleteData.Location = New System.Drawing.Point(585, 10)
        Me.lblDeleteData.Name = "lblDeleteData"
        Me.lblDeleteData.Size = New System.Drawing.Size(55, 19)
        Me.lblDeleteData.TabIndex = 248
        Me.lblDeleteData.Text = "削除ﾃﾞｰﾀ"
        Me.lblDeleteData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkJyokenRec
        '
        Me.ChkJyokenRec.AutoSize = True
        Me.ChkJyokenRec.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChkJyokenRec.Location = New System.Drawing.Point(440, 10)
        Me.ChkJyokenRec.Name = "ChkJyokenRec"
        Me.ChkJyokenRec.Size = New System.Drawing.Size(140, 16)
        Me.ChkJyokenRec.TabIndex = 249
        Me.ChkJyokenRec.TabStop = False
        Me.ChkJyokenRec.Text = "ジョブ終了まで条件記憶"
        Me.ChkJyokenRec.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 507)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(775, 13)
        Me.ProgressBar1.TabIndex = 250
        '
        'ComFrmMfCustomerLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ChkJyokenRec)
        Me.Controls.Add(Me.lblDeleteData)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FpSpread1)
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Name = "ComFrmMfCustomerLine"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmMfCustomerLine"
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GrpAndOr.ResumeLayout(False)
        Me.GrpAndOr.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
