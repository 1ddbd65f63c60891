<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmMfCarEtcLine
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
        Me.components = New System.ComponentModel.Container()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdBtn1 = New System.Windows.Forms.Button()
        Me.txtSelString = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.FpSpread1.Location = New System.Drawing.Point(10, 60)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(380, 390)
        Me.FpSpread1.TabIndex = 23
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(10, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(225, 12)
        Me.lblInfo.TabIndex = 22
        Me.lblInfo.Text = "削除：全車種を削除してから名称を空白にする"
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(310, 10)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(70, 25)
        Me.CmdExit.TabIndex = 21
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdBtn1
        '
        Me.CmdBtn1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdBtn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdBtn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdBtn1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdBtn1.Location = New System.Drawing.Point(210, 10)
        Me.CmdBtn1.Name = "CmdBtn1"
        Me.CmdBtn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdBtn1.Size = New System.Drawing.Size(70, 25)
        Me.CmdBtn1.TabIndex = 24
        Me.CmdBtn1.TabStop = False
        Me.CmdBtn1.Text = "F1:再表示"
        Me.CmdBtn1.UseVisualStyleBackColor = False
        '
        'txtSelString
        '
        Me.txtSelString.Location = New System.Drawing.Point(70, 10)
        Me.txtSelString.Name = "txtSelString"
        Me.txtSelString.Size = New System.Drawing.Size(90, 19)
        Me.txtSelString.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtSelString, "抽出した文字を入力して「F1:再表示」を押下して下さい。")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 19)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "抽出文字"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComFrmMfCarEtcLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 466)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSelString)
        Me.Controls.Add(Me.CmdBtn1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.CmdExit)
        Me.Name = "ComFrmMfCarEtcLine"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmTblMfCarEtcLine"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmdBtn1 As System.Windows.Forms.Button
    Friend WithEvents txtSelString As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
