<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmDtZaikoIdouLine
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmbKubun = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtNyuShukoDaySta = New System.Windows.Forms.TextBox
        Me.txtNyuShukoDayEnd = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbGrp2 = New System.Windows.Forms.ComboBox
        Me.CmbGrp1 = New System.Windows.Forms.ComboBox
        Me.txtSelIndex = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSelStringNm2 = New System.Windows.Forms.TextBox
        Me.txtSelStringKana = New System.Windows.Forms.TextBox
        Me.txtSelStringNm1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.lblShadaiNo = New System.Windows.Forms.Label
        Me.GrpSort = New System.Windows.Forms.GroupBox
        Me.RbtnSort4NameKubun = New System.Windows.Forms.RadioButton
        Me.RbtnSort3NameDay = New System.Windows.Forms.RadioButton
        Me.RbtnSort2Kubun = New System.Windows.Forms.RadioButton
        Me.RbtnSort1Day = New System.Windows.Forms.RadioButton
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSort.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(3, 95)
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
        Me.FpSpread1.Location = New System.Drawing.Point(10, 110)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 390)
        Me.FpSpread1.TabIndex = 210
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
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
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(3, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(158, 16)
        Me.lblTitle.TabIndex = 242
        Me.lblTitle.Text = "在庫移動データ一覧"
        '
        'CmbKubun
        '
        Me.CmbKubun.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmbKubun.FormattingEnabled = True
        Me.CmbKubun.Location = New System.Drawing.Point(400, 30)
        Me.CmbKubun.Name = "CmbKubun"
        Me.CmbKubun.Size = New System.Drawing.Size(380, 20)
        Me.CmbKubun.TabIndex = 436
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(320, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 19)
        Me.Label4.TabIndex = 435
        Me.Label4.Text = "入出庫区分"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(60, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 19)
        Me.Label22.TabIndex = 434
        Me.Label22.Text = "入出庫日"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNyuShukoDaySta
        '
        Me.txtNyuShukoDaySta.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNyuShukoDaySta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNyuShukoDaySta.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNyuShukoDaySta.Location = New System.Drawing.Point(140, 30)
        Me.txtNyuShukoDaySta.Name = "txtNyuShukoDaySta"
        Me.txtNyuShukoDaySta.Size = New System.Drawing.Size(80, 19)
        Me.txtNyuShukoDaySta.TabIndex = 433
        Me.txtNyuShukoDaySta.Text = "yyyy/mm/dd"
        Me.txtNyuShukoDaySta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNyuShukoDayEnd
        '
        Me.txtNyuShukoDayEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNyuShukoDayEnd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNyuShukoDayEnd.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNyuShukoDayEnd.Location = New System.Drawing.Point(240, 30)
        Me.txtNyuShukoDayEnd.Name = "txtNyuShukoDayEnd"
        Me.txtNyuShukoDayEnd.Size = New System.Drawing.Size(80, 19)
        Me.txtNyuShukoDayEnd.TabIndex = 437
        Me.txtNyuShukoDayEnd.Text = "yyyy/mm/dd"
        Me.txtNyuShukoDayEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(220, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 19)
        Me.Label2.TabIndex = 438
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbGrp2
        '
        Me.CmbGrp2.FormattingEnabled = True
        Me.CmbGrp2.Location = New System.Drawing.Point(320, 50)
        Me.CmbGrp2.Name = "CmbGrp2"
        Me.CmbGrp2.Size = New System.Drawing.Size(200, 20)
        Me.CmbGrp2.TabIndex = 450
        '
        'CmbGrp1
        '
        Me.CmbGrp1.FormattingEnabled = True
        Me.CmbGrp1.Location = New System.Drawing.Point(60, 50)
        Me.CmbGrp1.Name = "CmbGrp1"
        Me.CmbGrp1.Size = New System.Drawing.Size(200, 20)
        Me.CmbGrp1.TabIndex = 449
        '
        'txtSelIndex
        '
        Me.txtSelIndex.Location = New System.Drawing.Point(580, 50)
        Me.txtSelIndex.Name = "txtSelIndex"
        Me.txtSelIndex.Size = New System.Drawing.Size(80, 19)
        Me.txtSelIndex.TabIndex = 448
        Me.txtSelIndex.Text = "99999"
        Me.txtSelIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(525, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 19)
        Me.Label9.TabIndex = 447
        Me.Label9.Text = "CODE"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSelStringNm2
        '
        Me.txtSelStringNm2.Location = New System.Drawing.Point(320, 70)
        Me.txtSelStringNm2.Name = "txtSelStringNm2"
        Me.txtSelStringNm2.Size = New System.Drawing.Size(200, 19)
        Me.txtSelStringNm2.TabIndex = 446
        Me.txtSelStringNm2.Text = "YYYY/MM/DD"
        '
        'txtSelStringKana
        '
        Me.txtSelStringKana.Location = New System.Drawing.Point(580, 70)
        Me.txtSelStringKana.Name = "txtSelStringKana"
        Me.txtSelStringKana.Size = New System.Drawing.Size(200, 19)
        Me.txtSelStringKana.TabIndex = 445
        Me.txtSelStringKana.Text = "YYYY/MM/DD"
        '
        'txtSelStringNm1
        '
        Me.txtSelStringNm1.Location = New System.Drawing.Point(60, 70)
        Me.txtSelStringNm1.Name = "txtSelStringNm1"
        Me.txtSelStringNm1.Size = New System.Drawing.Size(200, 19)
        Me.txtSelStringNm1.TabIndex = 444
        Me.txtSelStringNm1.Text = "YYYY/MM/DD"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(265, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 19)
        Me.Label11.TabIndex = 443
        Me.Label11.Text = "社内名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(525, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 19)
        Me.Label10.TabIndex = 442
        Me.Label10.Text = "フリガナ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate2
        '
        Me.lblDate2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate2.ForeColor = System.Drawing.Color.White
        Me.lblDate2.Location = New System.Drawing.Point(265, 50)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(55, 19)
        Me.lblDate2.TabIndex = 441
        Me.lblDate2.Text = "分類2"
        Me.lblDate2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate1
        '
        Me.lblDate1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate1.ForeColor = System.Drawing.Color.White
        Me.lblDate1.Location = New System.Drawing.Point(5, 50)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(55, 19)
        Me.lblDate1.TabIndex = 440
        Me.lblDate1.Text = "分類1"
        Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShadaiNo
        '
        Me.lblShadaiNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblShadaiNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShadaiNo.ForeColor = System.Drawing.Color.White
        Me.lblShadaiNo.Location = New System.Drawing.Point(5, 70)
        Me.lblShadaiNo.Name = "lblShadaiNo"
        Me.lblShadaiNo.Size = New System.Drawing.Size(55, 19)
        Me.lblShadaiNo.TabIndex = 439
        Me.lblShadaiNo.Text = "品名"
        Me.lblShadaiNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpSort
        '
        Me.GrpSort.Controls.Add(Me.RbtnSort4NameKubun)
        Me.GrpSort.Controls.Add(Me.RbtnSort3NameDay)
        Me.GrpSort.Controls.Add(Me.RbtnSort2Kubun)
        Me.GrpSort.Controls.Add(Me.RbtnSort1Day)
        Me.GrpSort.Location = New System.Drawing.Point(170, 0)
        Me.GrpSort.Name = "GrpSort"
        Me.GrpSort.Size = New System.Drawing.Size(610, 28)
        Me.GrpSort.TabIndex = 451
        Me.GrpSort.TabStop = False
        Me.GrpSort.Text = "並び"
        '
        'RbtnSort4NameKubun
        '
        Me.RbtnSort4NameKubun.AutoSize = True
        Me.RbtnSort4NameKubun.Location = New System.Drawing.Point(460, 8)
        Me.RbtnSort4NameKubun.Name = "RbtnSort4NameKubun"
        Me.RbtnSort4NameKubun.Size = New System.Drawing.Size(139, 16)
        Me.RbtnSort4NameKubun.TabIndex = 3
        Me.RbtnSort4NameKubun.TabStop = True
        Me.RbtnSort4NameKubun.Text = "品名、入出庫区分優先"
        Me.RbtnSort4NameKubun.UseVisualStyleBackColor = True
        '
        'RbtnSort3NameDay
        '
        Me.RbtnSort3NameDay.AutoSize = True
        Me.RbtnSort3NameDay.Location = New System.Drawing.Point(325, 9)
        Me.RbtnSort3NameDay.Name = "RbtnSort3NameDay"
        Me.RbtnSort3NameDay.Size = New System.Drawing.Size(127, 16)
        Me.RbtnSort3NameDay.TabIndex = 2
        Me.RbtnSort3NameDay.TabStop = True
        Me.RbtnSort3NameDay.Text = "品名、入出庫日優先"
        Me.RbtnSort3NameDay.UseVisualStyleBackColor = True
        '
        'RbtnSort2Kubun
        '
        Me.RbtnSort2Kubun.AutoSize = True
        Me.RbtnSort2Kubun.Location = New System.Drawing.Point(145, 8)
        Me.RbtnSort2Kubun.Name = "RbtnSort2Kubun"
        Me.RbtnSort2Kubun.Size = New System.Drawing.Size(171, 16)
        Me.RbtnSort2Kubun.TabIndex = 1
        Me.RbtnSort2Kubun.TabStop = True
        Me.RbtnSort2Kubun.Text = "入出庫区分優先(ALL時有効)"
        Me.RbtnSort2Kubun.UseVisualStyleBackColor = True
        '
        'RbtnSort1Day
        '
        Me.RbtnSort1Day.AutoSize = True
        Me.RbtnSort1Day.Location = New System.Drawing.Point(30, 8)
        Me.RbtnSort1Day.Name = "RbtnSort1Day"
        Me.RbtnSort1Day.Size = New System.Drawing.Size(95, 16)
        Me.RbtnSort1Day.TabIndex = 0
        Me.RbtnSort1Day.TabStop = True
        Me.RbtnSort1Day.Text = "入出庫日優先"
        Me.RbtnSort1Day.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 505)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(770, 15)
        Me.ProgressBar1.TabIndex = 452
        '
        'ComFrmDtZaikoIdouLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GrpSort)
        Me.Controls.Add(Me.CmbGrp2)
        Me.Controls.Add(Me.CmbGrp1)
        Me.Controls.Add(Me.txtSelIndex)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtSelStringNm2)
        Me.Controls.Add(Me.txtSelStringKana)
        Me.Controls.Add(Me.txtSelStringNm1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblDate2)
        Me.Controls.Add(Me.lblDate1)
        Me.Controls.Add(Me.lblShadaiNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNyuShukoDayEnd)
        Me.Controls.Add(Me.CmbKubun)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtNyuShukoDaySta)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Name = "ComFrmDtZaikoIdouLine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmDtZaikoIdouLine"
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSort.ResumeLayout(False)
        Me.GrpSort.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CmbKubun As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtNyuShukoDaySta As System.Windows.Forms.TextBox
    Friend WithEvents txtNyuShukoDayEnd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbGrp2 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbGrp1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelIndex As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSelStringNm2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelStringKana As System.Windows.Forms.TextBox
    Friend WithEvents txtSelStringNm1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblShadaiNo As System.Windows.Forms.Label
    Friend WithEvents GrpSort As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnSort1Day As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnSort2Kubun As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnSort3NameDay As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnSort4NameKubun As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
