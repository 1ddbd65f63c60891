<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmFileSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComFrmFileSelect))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblInfo1 = New System.Windows.Forms.Label
        Me.lblInfo3 = New System.Windows.Forms.Label
        Me.lblInfo4 = New System.Windows.Forms.Label
        Me.lblInfo2 = New System.Windows.Forms.Label
        Me.CmdKey12 = New System.Windows.Forms.Button
        Me.CmdKey6 = New System.Windows.Forms.Button
        Me.CmdKey7 = New System.Windows.Forms.Button
        Me.CmdKey8 = New System.Windows.Forms.Button
        Me.CmdKey9 = New System.Windows.Forms.Button
        Me.CmdKey10 = New System.Windows.Forms.Button
        Me.CmdKey11 = New System.Windows.Forms.Button
        Me.CmdKey5 = New System.Windows.Forms.Button
        Me.CmdKey1 = New System.Windows.Forms.Button
        Me.CmdKey4 = New System.Windows.Forms.Button
        Me.CmdKey3 = New System.Windows.Forms.Button
        Me.CmdKey2 = New System.Windows.Forms.Button
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtEntDate = New System.Windows.Forms.TextBox
        Me.lblDayInfo = New System.Windows.Forms.Label
        Me.txtInfo1 = New System.Windows.Forms.TextBox
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(58, 16)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Label1"
        '
        'lblInfo1
        '
        Me.lblInfo1.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo1.Location = New System.Drawing.Point(10, 40)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(770, 100)
        Me.lblInfo1.TabIndex = 1
        Me.lblInfo1.Text = "Label1"
        '
        'lblInfo3
        '
        Me.lblInfo3.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo3.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo3.ForeColor = System.Drawing.Color.Green
        Me.lblInfo3.Location = New System.Drawing.Point(10, 240)
        Me.lblInfo3.Name = "lblInfo3"
        Me.lblInfo3.Size = New System.Drawing.Size(770, 100)
        Me.lblInfo3.TabIndex = 2
        Me.lblInfo3.Text = resources.GetString("lblInfo3.Text")
        '
        'lblInfo4
        '
        Me.lblInfo4.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInfo4.Location = New System.Drawing.Point(10, 340)
        Me.lblInfo4.Name = "lblInfo4"
        Me.lblInfo4.Size = New System.Drawing.Size(770, 140)
        Me.lblInfo4.TabIndex = 3
        Me.lblInfo4.Text = resources.GetString("lblInfo4.Text")
        '
        'lblInfo2
        '
        Me.lblInfo2.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo2.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo2.Location = New System.Drawing.Point(10, 140)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(770, 100)
        Me.lblInfo2.TabIndex = 4
        Me.lblInfo2.Text = "Label1"
        '
        'CmdKey12
        '
        Me.CmdKey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey12.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey12.Location = New System.Drawing.Point(700, 480)
        Me.CmdKey12.Name = "CmdKey12"
        Me.CmdKey12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey12.Size = New System.Drawing.Size(80, 25)
        Me.CmdKey12.TabIndex = 112
        Me.CmdKey12.TabStop = False
        Me.CmdKey12.Text = "F12:Exit"
        Me.CmdKey12.UseVisualStyleBackColor = False
        '
        'CmdKey6
        '
        Me.CmdKey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey6.Location = New System.Drawing.Point(160, 480)
        Me.CmdKey6.Name = "CmdKey6"
        Me.CmdKey6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey6.Size = New System.Drawing.Size(80, 25)
        Me.CmdKey6.TabIndex = 113
        Me.CmdKey6.TabStop = False
        Me.CmdKey6.Text = "6"
        Me.CmdKey6.UseVisualStyleBackColor = False
        '
        'CmdKey7
        '
        Me.CmdKey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey7.Location = New System.Drawing.Point(250, 480)
        Me.CmdKey7.Name = "CmdKey7"
        Me.CmdKey7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey7.Size = New System.Drawing.Size(80, 25)
        Me.CmdKey7.TabIndex = 114
        Me.CmdKey7.TabStop = False
        Me.CmdKey7.Text = "7"
        Me.CmdKey7.UseVisualStyleBackColor = False
        '
        'CmdKey8
        '
        Me.CmdKey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey8.Location = New System.Drawing.Point(340, 480)
        Me.CmdKey8.Name = "CmdKey8"
        Me.CmdKey8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey8.Size = New System.Drawing.Size(80, 25)
        Me.CmdKey8.TabIndex = 115
        Me.CmdKey8.TabStop = False
        Me.CmdKey8.Text = "8"
        Me.CmdKey8.UseVisualStyleBackColor = False
        '
        'CmdKey9
        '
        Me.CmdKey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey9.Location = New System.Drawing.Point(430, 480)
        Me.CmdKey9.Name = "CmdKey9"
        Me.CmdKey9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey9.Size = New System.Drawing.Size(80, 25)
        Me.CmdKey9.TabIndex = 116
        Me.CmdKey9.TabStop = False
        Me.CmdKey9.Text = "9"
        Me.CmdKey9.UseVisualStyleBackColor = False
        '
        'CmdKey10
        '
        Me.CmdKey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey10.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey10.Location = New System.Drawing.Point(520, 480)
        Me.CmdKey10.Name = "CmdKey10"
        Me.CmdKey10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey10.Size = New System.Drawing.Size(80, 25)
        Me.CmdKey10.TabIndex = 117
        Me.CmdKey10.TabStop = False
        Me.CmdKey10.Text = "10"
        Me.CmdKey10.UseVisualStyleBackColor = False
        '
        'CmdKey11
        '
        Me.CmdKey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey11.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey11.Location = New System.Drawing.Point(610, 480)
        Me.CmdKey11.Name = "CmdKey11"
        Me.CmdKey11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey11.Size = New System.Drawing.Size(80, 25)
        Me.CmdKey11.TabIndex = 118
        Me.CmdKey11.TabStop = False
        Me.CmdKey11.Text = "11"
        Me.CmdKey11.UseVisualStyleBackColor = False
        '
        'CmdKey5
        '
        Me.CmdKey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey5.Location = New System.Drawing.Point(70, 480)
        Me.CmdKey5.Name = "CmdKey5"
        Me.CmdKey5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey5.Size = New System.Drawing.Size(80, 25)
        Me.CmdKey5.TabIndex = 119
        Me.CmdKey5.TabStop = False
        Me.CmdKey5.Text = "5"
        Me.CmdKey5.UseVisualStyleBackColor = False
        '
        'CmdKey1
        '
        Me.CmdKey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey1.Location = New System.Drawing.Point(0, 480)
        Me.CmdKey1.Name = "CmdKey1"
        Me.CmdKey1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey1.Size = New System.Drawing.Size(20, 25)
        Me.CmdKey1.TabIndex = 123
        Me.CmdKey1.TabStop = False
        Me.CmdKey1.Text = "1"
        Me.CmdKey1.UseVisualStyleBackColor = False
        '
        'CmdKey4
        '
        Me.CmdKey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey4.Location = New System.Drawing.Point(45, 480)
        Me.CmdKey4.Name = "CmdKey4"
        Me.CmdKey4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey4.Size = New System.Drawing.Size(20, 25)
        Me.CmdKey4.TabIndex = 122
        Me.CmdKey4.TabStop = False
        Me.CmdKey4.Text = "4"
        Me.CmdKey4.UseVisualStyleBackColor = False
        '
        'CmdKey3
        '
        Me.CmdKey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey3.Location = New System.Drawing.Point(30, 480)
        Me.CmdKey3.Name = "CmdKey3"
        Me.CmdKey3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey3.Size = New System.Drawing.Size(20, 25)
        Me.CmdKey3.TabIndex = 121
        Me.CmdKey3.TabStop = False
        Me.CmdKey3.Text = "3"
        Me.CmdKey3.UseVisualStyleBackColor = False
        '
        'CmdKey2
        '
        Me.CmdKey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdKey2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdKey2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdKey2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdKey2.Location = New System.Drawing.Point(15, 480)
        Me.CmdKey2.Name = "CmdKey2"
        Me.CmdKey2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdKey2.Size = New System.Drawing.Size(20, 25)
        Me.CmdKey2.TabIndex = 120
        Me.CmdKey2.TabStop = False
        Me.CmdKey2.Text = "2"
        Me.CmdKey2.UseVisualStyleBackColor = False
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.Location = New System.Drawing.Point(10, 240)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(670, 230)
        Me.FpSpread1.TabIndex = 124
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'txtEntDate
        '
        Me.txtEntDate.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEntDate.Location = New System.Drawing.Point(550, 20)
        Me.txtEntDate.Name = "txtEntDate"
        Me.txtEntDate.Size = New System.Drawing.Size(100, 21)
        Me.txtEntDate.TabIndex = 125
        Me.txtEntDate.Text = "yyyy/mm/dd"
        Me.txtEntDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDayInfo
        '
        Me.lblDayInfo.AutoSize = True
        Me.lblDayInfo.Location = New System.Drawing.Point(500, 5)
        Me.lblDayInfo.Name = "lblDayInfo"
        Me.lblDayInfo.Size = New System.Drawing.Size(285, 12)
        Me.lblDayInfo.TabIndex = 126
        Me.lblDayInfo.Text = "削除対象日付(３ケ月以上過去の日付まで入力できます。)"
        '
        'txtInfo1
        '
        Me.txtInfo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInfo1.ForeColor = System.Drawing.Color.Black
        Me.txtInfo1.Location = New System.Drawing.Point(15, 60)
        Me.txtInfo1.Multiline = True
        Me.txtInfo1.Name = "txtInfo1"
        Me.txtInfo1.ReadOnly = True
        Me.txtInfo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo1.Size = New System.Drawing.Size(100, 20)
        Me.txtInfo1.TabIndex = 127
        Me.txtInfo1.TabStop = False
        Me.txtInfo1.Text = "xx"
        '
        'ComFrmFileSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 516)
        Me.Controls.Add(Me.txtInfo1)
        Me.Controls.Add(Me.lblDayInfo)
        Me.Controls.Add(Me.txtEntDate)
        Me.Controls.Add(Me.CmdKey1)
        Me.Controls.Add(Me.CmdKey4)
        Me.Controls.Add(Me.CmdKey3)
        Me.Controls.Add(Me.CmdKey2)
        Me.Controls.Add(Me.CmdKey5)
        Me.Controls.Add(Me.CmdKey11)
        Me.Controls.Add(Me.CmdKey10)
        Me.Controls.Add(Me.CmdKey9)
        Me.Controls.Add(Me.CmdKey8)
        Me.Controls.Add(Me.CmdKey7)
        Me.Controls.Add(Me.CmdKey6)
        Me.Controls.Add(Me.CmdKey12)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.lblInfo4)
        Me.Controls.Add(Me.lblInfo3)
        Me.Name = "ComFrmFileSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmFileSelect"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo3 As System.Windows.Forms.Label
    Friend WithEvents lblInfo4 As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Public WithEvents CmdKey12 As System.Windows.Forms.Button
    Public WithEvents CmdKey6 As System.Windows.Forms.Button
    Public WithEvents CmdKey7 As System.Windows.Forms.Button
    Public WithEvents CmdKey8 As System.Windows.Forms.Button
    Public WithEvents CmdKey9 As System.Windows.Forms.Button
    Public WithEvents CmdKey10 As System.Windows.Forms.Button
    Public WithEvents CmdKey11 As System.Windows.Forms.Button
    Public WithEvents CmdKey5 As System.Windows.Forms.Button
    Public WithEvents CmdKey1 As System.Windows.Forms.Button
    Public WithEvents CmdKey4 As System.Windows.Forms.Button
    Public WithEvents CmdKey3 As System.Windows.Forms.Button
    Public WithEvents CmdKey2 As System.Windows.Forms.Button
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtEntDate As System.Windows.Forms.TextBox
    Friend WithEvents lblDayInfo As System.Windows.Forms.Label
    Friend WithEvents txtInfo1 As System.Windows.Forms.TextBox
End Class
