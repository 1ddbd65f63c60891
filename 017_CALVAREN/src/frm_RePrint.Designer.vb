<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RePrint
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
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblYear0 = New System.Windows.Forms.Label()
        Me.txtYYYY = New System.Windows.Forms.TextBox()
        Me.lblYear1 = New System.Windows.Forms.Label()
        Me.CmdFkey12 = New System.Windows.Forms.Button()
        Me.CmdFkey5 = New System.Windows.Forms.Button()
        Me.CmdFkey1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.Location = New System.Drawing.Point(10, 60)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(670, 420)
        Me.FpSpread1.TabIndex = 183
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(141, 18)
        Me.lblTitle.TabIndex = 187
        Me.lblTitle.Text = "再印刷対象一覧"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(10, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(399, 14)
        Me.lblInfo.TabIndex = 188
        Me.lblInfo.Text = "再印刷対象一覧(過去締処理時に出力した同内容の請求書を出力)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(160, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(301, 14)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "(過去締処理時に出力した同内容の請求書を出力)"
        '
        'lblYear0
        '
        Me.lblYear0.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYear0.Location = New System.Drawing.Point(485, 13)
        Me.lblYear0.Name = "lblYear0"
        Me.lblYear0.Size = New System.Drawing.Size(90, 20)
        Me.lblYear0.TabIndex = 325
        Me.lblYear0.Text = "表示対象 西暦"
        Me.lblYear0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYYYY
        '
        Me.txtYYYY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYYYY.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtYYYY.Location = New System.Drawing.Point(580, 13)
        Me.txtYYYY.Name = "txtYYYY"
        Me.txtYYYY.Size = New System.Drawing.Size(40, 20)
        Me.txtYYYY.TabIndex = 324
        Me.txtYYYY.Text = "yyyy"
        Me.txtYYYY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblYear1
        '
        Me.lblYear1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYear1.Location = New System.Drawing.Point(625, 13)
        Me.lblYear1.Name = "lblYear1"
        Me.lblYear1.Size = New System.Drawing.Size(50, 20)
        Me.lblYear1.TabIndex = 326
        Me.lblYear1.Text = "年以降"
        Me.lblYear1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdFkey12
        '
        Me.CmdFkey12.ForeColor = System.Drawing.Color.Red
        Me.CmdFkey12.Location = New System.Drawing.Point(570, 490)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(100, 30)
        Me.CmdFkey12.TabIndex = 328
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "F12:戻る"
        Me.CmdFkey12.UseVisualStyleBackColor = True
        '
        'CmdFkey5
        '
        Me.CmdFkey5.ForeColor = System.Drawing.Color.Blue
        Me.CmdFkey5.Location = New System.Drawing.Point(290, 490)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(100, 30)
        Me.CmdFkey5.TabIndex = 327
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "F5:印刷"
        Me.CmdFkey5.UseVisualStyleBackColor = True
        '
        'CmdFkey1
        '
        Me.CmdFkey1.Location = New System.Drawing.Point(10, 490)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(100, 30)
        Me.CmdFkey1.TabIndex = 329
        Me.CmdFkey1.TabStop = False
        Me.CmdFkey1.Text = "F1:再表示"
        Me.CmdFkey1.UseVisualStyleBackColor = True
        '
        'frm_RePrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 532)
        Me.Controls.Add(Me.CmdFkey1)
        Me.Controls.Add(Me.CmdFkey12)
        Me.Controls.Add(Me.CmdFkey5)
        Me.Controls.Add(Me.lblYear1)
        Me.Controls.Add(Me.lblYear0)
        Me.Controls.Add(Me.txtYYYY)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.FpSpread1)
        Me.Name = "frm_RePrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frm_RePrint"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblYear0 As System.Windows.Forms.Label
    Friend WithEvents txtYYYY As System.Windows.Forms.TextBox
    Friend WithEvents lblYear1 As System.Windows.Forms.Label
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
