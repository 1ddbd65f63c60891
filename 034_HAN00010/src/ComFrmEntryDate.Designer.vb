<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmEntryDate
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
Me.CmdFkey12 = New System.Windows.Forms.Button
Me.CmdFkey10 = New System.Windows.Forms.Button
Me.lblDate2 = New System.Windows.Forms.Label
Me.txtDate2 = New System.Windows.Forms.TextBox
Me.lblDate1 = New System.Windows.Forms.Label
Me.txtDate1 = New System.Windows.Forms.TextBox
Me.lblTitle = New System.Windows.Forms.Label
Me.txtDummy = New System.Windows.Forms.TextBox
Me.lblYear = New System.Windows.Forms.Label
Me.txtYYYY = New System.Windows.Forms.TextBox
Me.lblMonth = New System.Windows.Forms.Label
Me.CmbMM = New System.Windows.Forms.ComboBox
Me.lblInfo = New System.Windows.Forms.Label
Me.SuspendLayout()
'
'CmdFkey12
'
Me.CmdFkey12.Location = New System.Drawing.Point(250, 250)
Me.CmdFkey12.Name = "CmdFkey12"
Me.CmdFkey12.Size = New System.Drawing.Size(100, 30)
Me.CmdFkey12.TabIndex = 202
Me.CmdFkey12.TabStop = False
Me.CmdFkey12.Text = "F12:キャンセル"
Me.CmdFkey12.UseVisualStyleBackColor = True
'
'CmdFkey10
'
Me.CmdFkey10.Location = New System.Drawing.Point(80, 250)
Me.CmdFkey10.Name = "CmdFkey10"
Me.CmdFkey10.Size = New System.Drawing.Size(100, 30)
Me.CmdFkey10.TabIndex = 201
Me.CmdFkey10.TabStop = False
Me.CmdFkey10.Text = "F10:OK"
Me.CmdFkey10.UseVisualStyleBackColor = True
'
'lblDate2
'
Me.lblDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblDate2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblDate2.Location = New System.Drawing.Point(250, 110)
Me.lblDate2.Name = "lblDate2"
Me.lblDate2.Size = New System.Drawing.Size(100, 20)
Me.lblDate2.TabIndex = 319
Me.lblDate2.Text = "売上計上日"
Me.lblDate2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'txtDate2
'
Me.txtDate2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtDate2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
Me.txtDate2.Location = New System.Drawing.Point(250, 130)
Me.txtDate2.Name = "txtDate2"
Me.txtDate2.Size = New System.Drawing.Size(100, 20)
Me.txtDate2.TabIndex = 318
Me.txtDate2.Text = "yyyy/mm/dd"
Me.txtDate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'lblDate1
'
Me.lblDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblDate1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblDate1.Location = New System.Drawing.Point(80, 110)
Me.lblDate1.Name = "lblDate1"
Me.lblDate1.Size = New System.Drawing.Size(100, 20)
Me.lblDate1.TabIndex = 317
Me.lblDate1.Text = "受注日"
Me.lblDate1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'txtDate1
'
Me.txtDate1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtDate1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
Me.txtDate1.Location = New System.Drawing.Point(80, 130)
Me.txtDate1.Name = "txtDate1"
Me.txtDate1.Size = New System.Drawing.Size(100, 20)
Me.txtDate1.TabIndex = 316
Me.txtDate1.Text = "yyyy/mm/dd"
Me.txtDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'lblTitle
'
Me.lblTitle.AutoSize = True
Me.lblTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblTitle.Location = New System.Drawing.Point(10, 10)
Me.lblTitle.Name = "lblTitle"
Me.lblTitle.Size = New System.Drawing.Size(58, 16)
Me.lblTitle.TabIndex = 320
Me.lblTitle.Text = "Label1"
'
'txtDummy
'
Me.txtDummy.BackColor = System.Drawing.SystemColors.Control
Me.txtDummy.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtDummy.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 1.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtDummy.ImeMode = System.Windows.Forms.ImeMode.Hiragana
Me.txtDummy.Location = New System.Drawing.Point(80, 169)
Me.txtDummy.Name = "txtDummy"
Me.txtDummy.Size = New System.Drawing.Size(5, 2)
Me.txtDummy.TabIndex = 321
Me.txtDummy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'lblYear
'
Me.lblYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblYear.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblYear.Location = New System.Drawing.Point(170, 150)
Me.lblYear.Name = "lblYear"
Me.lblYear.Size = New System.Drawing.Size(50, 20)
Me.lblYear.TabIndex = 323
Me.lblYear.Text = "年"
Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'txtYYYY
'
Me.txtYYYY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.txtYYYY.ImeMode = System.Windows.Forms.ImeMode.Hiragana
Me.txtYYYY.Location = New System.Drawing.Point(170, 170)
Me.txtYYYY.Name = "txtYYYY"
Me.txtYYYY.Size = New System.Drawing.Size(50, 20)
Me.txtYYYY.TabIndex = 322
Me.txtYYYY.Text = "yyyy"
Me.txtYYYY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'lblMonth
'
Me.lblMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblMonth.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblMonth.Location = New System.Drawing.Point(220, 150)
Me.lblMonth.Name = "lblMonth"
Me.lblMonth.Size = New System.Drawing.Size(50, 20)
Me.lblMonth.TabIndex = 324
Me.lblMonth.Text = "月"
Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'CmbMM
'
Me.CmbMM.FormattingEnabled = True
Me.CmbMM.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
Me.CmbMM.Location = New System.Drawing.Point(220, 170)
Me.CmbMM.Name = "CmbMM"
Me.CmbMM.Size = New System.Drawing.Size(50, 20)
Me.CmbMM.TabIndex = 325
'
'lblInfo
'
Me.lblInfo.AutoSize = True
Me.lblInfo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
Me.lblInfo.Location = New System.Drawing.Point(10, 40)
Me.lblInfo.Name = "lblInfo"
Me.lblInfo.Size = New System.Drawing.Size(58, 16)
Me.lblInfo.TabIndex = 326
Me.lblInfo.Text = "Label1"
'
'ComFrmEntryDate
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
Me.ClientSize = New System.Drawing.Size(422, 296)
Me.Controls.Add(Me.lblInfo)
Me.Controls.Add(Me.CmbMM)
Me.Controls.Add(Me.lblMonth)
Me.Controls.Add(Me.lblYear)
Me.Controls.Add(Me.txtYYYY)
Me.Controls.Add(Me.txtDummy)
Me.Controls.Add(Me.lblTitle)
Me.Controls.Add(Me.lblDate2)
Me.Controls.Add(Me.txtDate2)
Me.Controls.Add(Me.lblDate1)
Me.Controls.Add(Me.txtDate1)
Me.Controls.Add(Me.CmdFkey12)
Me.Controls.Add(Me.CmdFkey10)
Me.Name = "ComFrmEntryDate"
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "ComFrmEntryDate"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents txtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents txtDate1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtDummy As System.Windows.Forms.TextBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents txtYYYY As System.Windows.Forms.TextBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents CmbMM As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
