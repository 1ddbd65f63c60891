<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmJuryoZei
    Inherits System.Windows.Forms.Form

    'Form 変数をクリーンアップする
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
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmbGenmenType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lblTopInfo = New System.Windows.Forms.Label
        Me.CmbCarType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmdF5Key = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdF7Key = New System.Windows.Forms.Button
        Me.CmdF2Key = New System.Windows.Forms.Button
        Me.CmdF10Key = New System.Windows.Forms.Button
        Me.CmdF11Key = New System.Windows.Forms.Button
        Me.CmbSelect = New System.Windows.Forms.ComboBox
        Me.lblSelect = New System.Windows.Forms.Label
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(10, 60)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(500, 460)
        Me.FpSpread1.TabIndex = 28
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.Color.Red
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(590, 530)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(70, 25)
        Me.CmdExit.TabIndex = 27
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmbGenmenType
        '
        Me.CmbGenmenType.FormattingEnabled = True
        Me.CmbGenmenType.Location = New System.Drawing.Point(70, 30)
        Me.CmbGenmenType.Name = "CmbGenmenType"
        Me.CmbGenmenType.Size = New System.Drawing.Size(150, 20)
        Me.CmbGenmenType.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "減免種類"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(10, 530)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(171, 12)
        Me.lblInfo.TabIndex = 31
        Me.lblInfo.Text = "設定するデータをクリックして下さい。"
        '
        'lblTopInfo
        '
        Me.lblTopInfo.AutoSize = True
        Me.lblTopInfo.Location = New System.Drawing.Point(10, 10)
        Me.lblTopInfo.Name = "lblTopInfo"
        Me.lblTopInfo.Size = New System.Drawing.Size(38, 12)
        Me.lblTopInfo.TabIndex = 32
        Me.lblTopInfo.Text = "Label1"
        '
        'CmbCarType
        '
        Me.CmbCarType.FormattingEnabled = True
        Me.CmbCarType.Location = New System.Drawing.Point(280, 30)
        Me.CmbCarType.Name = "CmbCarType"
        Me.CmbCarType.Size = New System.Drawing.Size(200, 20)
        Me.CmbCarType.TabIndex = 34
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(220, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "車種等"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdF5Key
        '
        Me.CmdF5Key.BackColor = System.Drawing.SystemColors.Control
        Me.CmdF5Key.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdF5Key.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdF5Key.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdF5Key.Location = New System.Drawing.Point(250, 530)
        Me.CmdF5Key.Name = "CmdF5Key"
        Me.CmdF5Key.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdF5Key.Size = New System.Drawing.Size(90, 25)
        Me.CmdF5Key.TabIndex = 35
        Me.CmdF5Key.TabStop = False
        Me.CmdF5Key.Text = "F5:顧客車両"
        Me.CmdF5Key.UseVisualStyleBackColor = False
        '
        'CmdF7Key
        '
        Me.CmdF7Key.BackColor = System.Drawing.SystemColors.Control
        Me.CmdF7Key.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdF7Key.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdF7Key.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdF7Key.Location = New System.Drawing.Point(350, 530)
        Me.CmdF7Key.Name = "CmdF7Key"
        Me.CmdF7Key.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdF7Key.Size = New System.Drawing.Size(90, 25)
        Me.CmdF7Key.TabIndex = 36
        Me.CmdF7Key.TabStop = False
        Me.CmdF7Key.Text = "F7:減税対象車"
        Me.CmdF7Key.UseVisualStyleBackColor = False
        '
        'CmdF2Key
        '
        Me.CmdF2Key.BackColor = System.Drawing.SystemColors.Control
        Me.CmdF2Key.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdF2Key.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdF2Key.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdF2Key.Location = New System.Drawing.Point(280, 530)
        Me.CmdF2Key.Name = "CmdF2Key"
        Me.CmdF2Key.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdF2Key.Size = New System.Drawing.Size(60, 25)
        Me.CmdF2Key.TabIndex = 37
        Me.CmdF2Key.TabStop = False
        Me.CmdF2Key.Text = "F2:変更"
        Me.CmdF2Key.UseVisualStyleBackColor = False
        '
        'CmdF10Key
        '
        Me.CmdF10Key.BackColor = System.Drawing.SystemColors.Control
        Me.CmdF10Key.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdF10Key.ForeColor = System.Drawing.Color.Blue
        Me.CmdF10Key.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdF10Key.Location = New System.Drawing.Point(450, 530)
        Me.CmdF10Key.Name = "CmdF10Key"
        Me.CmdF10Key.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdF10Key.Size = New System.Drawing.Size(60, 25)
        Me.CmdF10Key.TabIndex = 38
        Me.CmdF10Key.TabStop = False
        Me.CmdF10Key.Text = "F10:更新"
        Me.CmdF10Key.UseVisualStyleBackColor = False
        '
        'CmdF11Key
        '
        Me.CmdF11Key.BackColor = System.Drawing.SystemColors.Control
        Me.CmdF11Key.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdF11Key.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdF11Key.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdF11Key.Location = New System.Drawing.Point(520, 530)
        Me.CmdF11Key.Name = "CmdF11Key"
        Me.CmdF11Key.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdF11Key.Size = New System.Drawing.Size(60, 25)
        Me.CmdF11Key.TabIndex = 39
        Me.CmdF11Key.TabStop = False
        Me.CmdF11Key.Text = "F11:中止"
        Me.CmdF11Key.UseVisualStyleBackColor = False
        '
        'CmbSelect
        '
        Me.CmbSelect.FormattingEnabled = True
        Me.CmbSelect.Location = New System.Drawing.Point(550, 30)
        Me.CmbSelect.Name = "CmbSelect"
        Me.CmbSelect.Size = New System.Drawing.Size(230, 20)
        Me.CmbSelect.TabIndex = 42
        '
        'lblSelect
        '
        Me.lblSelect.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelect.Location = New System.Drawing.Point(490, 30)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(60, 20)
        Me.lblSelect.TabIndex = 41
        Me.lblSelect.Text = "新旧選択"
        Me.lblSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComFrmJuryoZei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.CmbSelect)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.CmdF11Key)
        Me.Controls.Add(Me.CmdF10Key)
        Me.Controls.Add(Me.CmdF2Key)
        Me.Controls.Add(Me.CmdF7Key)
        Me.Controls.Add(Me.CmdF5Key)
        Me.Controls.Add(Me.CmbCarType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTopInfo)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.CmbGenmenType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.CmdExit)
        Me.Name = "ComFrmJuryoZei"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmJuryoZei"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmbGenmenType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblTopInfo As System.Windows.Forms.Label
    Friend WithEvents CmbCarType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents CmdF5Key As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CmdF7Key As System.Windows.Forms.Button
    Public WithEvents CmdF2Key As System.Windows.Forms.Button
    Public WithEvents CmdF10Key As System.Windows.Forms.Button
    Public WithEvents CmdF11Key As System.Windows.Forms.Button
    Friend WithEvents CmbSelect As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelect As System.Windows.Forms.Label
End Class
