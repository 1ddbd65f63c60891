<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmMfHanTeikeiMemLine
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
        Me.lblTotalNebiki = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lblTotalTaxGaku = New System.Windows.Forms.Label
        Me.lblTotalGokeiGaku = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lblTax = New System.Windows.Forms.Label
        Me.lblTotalSonota = New System.Windows.Forms.Label
        Me.lblTotalBuhin = New System.Windows.Forms.Label
        Me.lblTotalGijutsu = New System.Windows.Forms.Label
        Me.lblTotalZeiHoken = New System.Windows.Forms.Label
        Me.lblTotalZeiHoken2 = New System.Windows.Forms.Label
        Me.lblTotalSonota2 = New System.Windows.Forms.Label
        Me.lblTotalBuhin2 = New System.Windows.Forms.Label
        Me.lblTotalGijutsu2 = New System.Windows.Forms.Label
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
        Me.CmbTeikeiMeisaiNm = New System.Windows.Forms.ComboBox
        Me.lblTeikeiMeisaiNm = New System.Windows.Forms.Label
        Me.txtTeikeiMeisaiNm = New System.Windows.Forms.TextBox
        Me.GrpMfReadKbn = New System.Windows.Forms.GroupBox
        Me.Rbtn1No = New System.Windows.Forms.RadioButton
        Me.Rbtn0Yes = New System.Windows.Forms.RadioButton
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GrpMfReadKbn.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTotalNebiki
        '
        Me.lblTotalNebiki.BackColor = System.Drawing.Color.LightGreen
        Me.lblTotalNebiki.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalNebiki.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalNebiki.ForeColor = System.Drawing.Color.Black
        Me.lblTotalNebiki.Location = New System.Drawing.Point(250, 54)
        Me.lblTotalNebiki.Name = "lblTotalNebiki"
        Me.lblTotalNebiki.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalNebiki.TabIndex = 360
        Me.lblTotalNebiki.Text = "11,212,345"
        Me.lblTotalNebiki.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.LightGreen
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label49.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(250, 34)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(80, 20)
        Me.Label49.TabIndex = 359
        Me.Label49.Text = "値引計"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalTaxGaku
        '
        Me.lblTotalTaxGaku.BackColor = System.Drawing.Color.GhostWhite
        Me.lblTotalTaxGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalTaxGaku.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalTaxGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalTaxGaku.Location = New System.Drawing.Point(410, 54)
        Me.lblTotalTaxGaku.Name = "lblTotalTaxGaku"
        Me.lblTotalTaxGaku.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalTaxGaku.TabIndex = 358
        Me.lblTotalTaxGaku.Text = "1,212,345"
        Me.lblTotalTaxGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGokeiGaku
        '
        Me.lblTotalGokeiGaku.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTotalGokeiGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGokeiGaku.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGokeiGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalGokeiGaku.Location = New System.Drawing.Point(490, 54)
        Me.lblTotalGokeiGaku.Name = "lblTotalGokeiGaku"
        Me.lblTotalGokeiGaku.Size = New System.Drawing.Size(120, 20)
        Me.lblTotalGokeiGaku.TabIndex = 357
        Me.lblTotalGokeiGaku.Text = "1,212,345"
        Me.lblTotalGokeiGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Gainsboro
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(490, 34)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 356
        Me.Label44.Text = "合計金額"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTax
        '
        Me.lblTax.BackColor = System.Drawing.Color.GhostWhite
        Me.lblTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTax.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTax.Location = New System.Drawing.Point(410, 34)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(80, 20)
        Me.lblTax.TabIndex = 355
        Me.lblTax.Text = "消費税額"
        Me.lblTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalSonota
        '
        Me.lblTotalSonota.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalSonota.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalSonota.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalSonota.ForeColor = System.Drawing.Color.Black
        Me.lblTotalSonota.Location = New System.Drawing.Point(170, 54)
        Me.lblTotalSonota.Name = "lblTotalSonota"
        Me.lblTotalSonota.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalSonota.TabIndex = 354
        Me.lblTotalSonota.Text = "11,212,345"
        Me.lblTotalSonota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalBuhin
        '
        Me.lblTotalBuhin.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalBuhin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalBuhin.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalBuhin.ForeColor = System.Drawing.Color.Black
        Me.lblTotalBuhin.Location = New System.Drawing.Point(90, 54)
        Me.lblTotalBuhin.Name = "lblTotalBuhin"
        Me.lblTotalBuhin.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalBuhin.TabIndex = 353
        Me.lblTotalBuhin.Text = "11,212,345"
        Me.lblTotalBuhin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGijutsu
        '
        Me.lblTotalGijutsu.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalGijutsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGijutsu.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGijutsu.ForeColor = System.Drawing.Color.Black
        Me.lblTotalGijutsu.Location = New System.Drawing.Point(10, 54)
        Me.lblTotalGijutsu.Name = "lblTotalGijutsu"
        Me.lblTotalGijutsu.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalGijutsu.TabIndex = 352
        Me.lblTotalGijutsu.Text = "11,212,345"
        Me.lblTotalGijutsu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalZeiHoken
        '
        Me.lblTotalZeiHoken.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotalZeiHoken.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalZeiHoken.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalZeiHoken.ForeColor = System.Drawing.Color.Black
        Me.lblTotalZeiHoken.Location = New System.Drawing.Point(330, 54)
        Me.lblTotalZeiHoken.Name = "lblTotalZeiHoken"
        Me.lblTotalZeiHoken.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalZeiHoken.TabIndex = 351
        Me.lblTotalZeiHoken.Text = "1,212,345"
        Me.lblTotalZeiHoken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalZeiHoken2
        '
        Me.lblTotalZeiHoken2.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotalZeiHoken2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalZeiHoken2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalZeiHoken2.Location = New System.Drawing.Point(330, 34)
        Me.lblTotalZeiHoken2.Name = "lblTotalZeiHoken2"
        Me.lblTotalZeiHoken2.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalZeiHoken2.TabIndex = 350
        Me.lblTotalZeiHoken2.Text = "税・保険計"
        Me.lblTotalZeiHoken2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalSonota2
        '
        Me.lblTotalSonota2.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalSonota2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalSonota2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalSonota2.Location = New System.Drawing.Point(170, 34)
        Me.lblTotalSonota2.Name = "lblTotalSonota2"
        Me.lblTotalSonota2.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalSonota2.TabIndex = 349
        Me.lblTotalSonota2.Text = "その他計"
        Me.lblTotalSonota2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalBuhin2
        '
        Me.lblTotalBuhin2.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalBuhin2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalBuhin2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalBuhin2.Location = New System.Drawing.Point(90, 34)
        Me.lblTotalBuhin2.Name = "lblTotalBuhin2"
        Me.lblTotalBuhin2.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalBuhin2.TabIndex = 348
        Me.lblTotalBuhin2.Text = "部品計"
        Me.lblTotalBuhin2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalGijutsu2
        '
        Me.lblTotalGijutsu2.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalGijutsu2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGijutsu2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGijutsu2.Location = New System.Drawing.Point(10, 34)
        Me.lblTotalGijutsu2.Name = "lblTotalGijutsu2"
        Me.lblTotalGijutsu2.Size = New System.Drawing.Size(80, 20)
        Me.lblTotalGijutsu2.TabIndex = 347
        Me.lblTotalGijutsu2.Text = "技術計"
        Me.lblTotalGijutsu2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.Location = New System.Drawing.Point(11, 79)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(772, 435)
        Me.FpSpread1.TabIndex = 345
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
        Me.Panel1.Location = New System.Drawing.Point(1, 520)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 33)
        Me.Panel1.TabIndex = 344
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
        'CmbTeikeiMeisaiNm
        '
        Me.CmbTeikeiMeisaiNm.FormattingEnabled = True
        Me.CmbTeikeiMeisaiNm.Location = New System.Drawing.Point(90, 10)
        Me.CmbTeikeiMeisaiNm.Name = "CmbTeikeiMeisaiNm"
        Me.CmbTeikeiMeisaiNm.Size = New System.Drawing.Size(520, 20)
        Me.CmbTeikeiMeisaiNm.TabIndex = 361
        '
        'lblTeikeiMeisaiNm
        '
        Me.lblTeikeiMeisaiNm.Location = New System.Drawing.Point(10, 10)
        Me.lblTeikeiMeisaiNm.Name = "lblTeikeiMeisaiNm"
        Me.lblTeikeiMeisaiNm.Size = New System.Drawing.Size(80, 20)
        Me.lblTeikeiMeisaiNm.TabIndex = 362
        Me.lblTeikeiMeisaiNm.Text = "定型明細名"
        Me.lblTeikeiMeisaiNm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTeikeiMeisaiNm
        '
        Me.txtTeikeiMeisaiNm.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTeikeiMeisaiNm.Location = New System.Drawing.Point(90, 10)
        Me.txtTeikeiMeisaiNm.Name = "txtTeikeiMeisaiNm"
        Me.txtTeikeiMeisaiNm.Size = New System.Drawing.Size(500, 19)
        Me.txtTeikeiMeisaiNm.TabIndex = 363
        '
        'GrpMfReadKbn
        '
        Me.GrpMfReadKbn.Controls.Add(Me.Rbtn1No)
        Me.GrpMfReadKbn.Controls.Add(Me.Rbtn0Yes)
        Me.GrpMfReadKbn.Location = New System.Drawing.Point(640, 10)
        Me.GrpMfReadKbn.Name = "GrpMfReadKbn"
        Me.GrpMfReadKbn.Size = New System.Drawing.Size(145, 40)
        Me.GrpMfReadKbn.TabIndex = 364
        Me.GrpMfReadKbn.TabStop = False
        Me.GrpMfReadKbn.Text = "設定内容をマスタから取得"
        '
        'Rbtn1No
        '
        Me.Rbtn1No.AutoSize = True
        Me.Rbtn1No.Location = New System.Drawing.Point(70, 17)
        Me.Rbtn1No.Name = "Rbtn1No"
        Me.Rbtn1No.Size = New System.Drawing.Size(52, 16)
        Me.Rbtn1No.TabIndex = 1
        Me.Rbtn1No.TabStop = True
        Me.Rbtn1No.Text = "しない"
        Me.Rbtn1No.UseVisualStyleBackColor = True
        '
        'Rbtn0Yes
        '
        Me.Rbtn0Yes.AutoSize = True
        Me.Rbtn0Yes.Location = New System.Drawing.Point(20, 17)
        Me.Rbtn0Yes.Name = "Rbtn0Yes"
        Me.Rbtn0Yes.Size = New System.Drawing.Size(42, 16)
        Me.Rbtn0Yes.TabIndex = 0
        Me.Rbtn0Yes.TabStop = True
        Me.Rbtn0Yes.Text = "する"
        Me.Rbtn0Yes.UseVisualStyleBackColor = True
        '
        'ComFrmMfHanTeikeiMemLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.GrpMfReadKbn)
        Me.Controls.Add(Me.txtTeikeiMeisaiNm)
        Me.Controls.Add(Me.lblTeikeiMeisaiNm)
        Me.Controls.Add(Me.CmbTeikeiMeisaiNm)
        Me.Controls.Add(Me.lblTotalNebiki)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.lblTotalTaxGaku)
        Me.Controls.Add(Me.lblTotalGokeiGaku)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.lblTotalSonota)
        Me.Controls.Add(Me.lblTotalBuhin)
        Me.Controls.Add(Me.lblTotalGijutsu)
        Me.Controls.Add(Me.lblTotalZeiHoken)
        Me.Controls.Add(Me.lblTotalZeiHoken2)
        Me.Controls.Add(Me.lblTotalSonota2)
        Me.Controls.Add(Me.lblTotalBuhin2)
        Me.Controls.Add(Me.lblTotalGijutsu2)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ComFrmMfHanTeikeiMemLine"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmMfHanTeikeiMemLine"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GrpMfReadKbn.ResumeLayout(False)
        Me.GrpMfReadKbn.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTotalNebiki As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblTotalTaxGaku As System.Windows.Forms.Label
    Friend WithEvents lblTotalGokeiGaku As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents lblTotalSonota As System.Windows.Forms.Label
    Friend WithEvents lblTotalBuhin As System.Windows.Forms.Label
    Friend WithEvents lblTotalGijutsu As System.Windows.Forms.Label
    Friend WithEvents lblTotalZeiHoken As System.Windows.Forms.Label
    Friend WithEvents lblTotalZeiHoken2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalSonota2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalBuhin2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalGijutsu2 As System.Windows.Forms.Label
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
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
    Friend WithEvents CmbTeikeiMeisaiNm As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeikeiMeisaiNm As System.Windows.Forms.Label
    Friend WithEvents txtTeikeiMeisaiNm As System.Windows.Forms.TextBox
    Friend WithEvents GrpMfReadKbn As System.Windows.Forms.GroupBox
    Friend WithEvents Rbtn1No As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn0Yes As System.Windows.Forms.RadioButton
End Class
