<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_InPutFile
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
        Me.components = New System.ComponentModel.Container
        Me.lblTitle = New System.Windows.Forms.Label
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
        Me.txtSelectedFileNm = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblInfo = New System.Windows.Forms.Label
        Me.BtnSelectFileF1 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(9, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(195, 16)
        Me.lblTitle.TabIndex = 438
        Me.lblTitle.Text = "テキスト入出庫データ取込"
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
        Me.Panel1.Location = New System.Drawing.Point(1, 525)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 33)
        Me.Panel1.TabIndex = 437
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
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.Location = New System.Drawing.Point(10, 70)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 425)
        Me.FpSpread1.TabIndex = 436
        Me.FpSpread1.TabStop = False
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'txtSelectedFileNm
        '
        Me.txtSelectedFileNm.Enabled = False
        Me.txtSelectedFileNm.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSelectedFileNm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSelectedFileNm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSelectedFileNm.Location = New System.Drawing.Point(85, 49)
        Me.txtSelectedFileNm.Name = "txtSelectedFileNm"
        Me.txtSelectedFileNm.ReadOnly = True
        Me.txtSelectedFileNm.Size = New System.Drawing.Size(700, 19)
        Me.txtSelectedFileNm.TabIndex = 0
        Me.txtSelectedFileNm.TabStop = False
        Me.txtSelectedFileNm.Text = "12345"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(340, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(370, 12)
        Me.Label1.TabIndex = 441
        Me.Label1.Text = "1:[F1:選択]でテキストファイル化した入出庫データファイルを選択します。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(340, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(228, 12)
        Me.Label2.TabIndex = 442
        Me.Label2.Text = "2:[10:開始]で在庫データの更新を始めます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnHelp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnHelp.ForeColor = System.Drawing.Color.Green
        Me.BtnHelp.Location = New System.Drawing.Point(720, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(65, 35)
        Me.BtnHelp.TabIndex = 1
        Me.BtnHelp.TabStop = False
        Me.BtnHelp.Text = "オンライン" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ヘルプ"
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 505)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(780, 15)
        Me.ProgressBar1.TabIndex = 444
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Navy
        Me.lblInfo.Location = New System.Drawing.Point(10, 30)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(69, 12)
        Me.lblInfo.TabIndex = 445
        Me.lblInfo.Text = "選択ファイル"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSelectFileF1
        '
        Me.BtnSelectFileF1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSelectFileF1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSelectFileF1.ForeColor = System.Drawing.Color.Blue
        Me.BtnSelectFileF1.Location = New System.Drawing.Point(10, 45)
        Me.BtnSelectFileF1.Name = "BtnSelectFileF1"
        Me.BtnSelectFileF1.Size = New System.Drawing.Size(69, 25)
        Me.BtnSelectFileF1.TabIndex = 0
        Me.BtnSelectFileF1.TabStop = False
        Me.BtnSelectFileF1.Text = "F1:選択"
        Me.BtnSelectFileF1.UseVisualStyleBackColor = False
        '
        'frm_InPutFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.BtnSelectFileF1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSelectedFileNm)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Name = "frm_InPutFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_InPutFile"
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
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
    Friend WithEvents txtSelectedFileNm As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents BtnSelectFileF1 As System.Windows.Forms.Button
End Class
