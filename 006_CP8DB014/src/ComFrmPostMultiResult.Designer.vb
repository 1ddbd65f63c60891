<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComFrmPostMultiResult
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridPostNo = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.CmdFkey5 = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblSel_PostNo1 = New System.Windows.Forms.Label
        Me.txtSel_PostNo = New System.Windows.Forms.TextBox
        Me.lblInfo = New System.Windows.Forms.Label
        CType(Me.DataGridPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridPostNo
        '
        Me.DataGridPostNo.AllowUserToAddRows = False
        Me.DataGridPostNo.AllowUserToDeleteRows = False
        Me.DataGridPostNo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridPostNo.Location = New System.Drawing.Point(10, 90)
        Me.DataGridPostNo.Name = "DataGridPostNo"
        Me.DataGridPostNo.RowTemplate.Height = 21
        Me.DataGridPostNo.Size = New System.Drawing.Size(590, 430)
        Me.DataGridPostNo.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CmdFkey12)
        Me.Panel1.Controls.Add(Me.CmdFkey5)
        Me.Panel1.Location = New System.Drawing.Point(3, 525)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(590, 33)
        Me.Panel1.TabIndex = 73
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Location = New System.Drawing.Point(500, 5)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey12.TabIndex = 11
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "Button23"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Location = New System.Drawing.Point(200, 5)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(78, 20)
        Me.CmdFkey5.TabIndex = 4
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "Button16"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(210, 24)
        Me.lblTitle.TabIndex = 77
        Me.lblTitle.Text = "郵便番号辞書一覧"
        '
        'lblSel_PostNo1
        '
        Me.lblSel_PostNo1.Location = New System.Drawing.Point(10, 40)
        Me.lblSel_PostNo1.Name = "lblSel_PostNo1"
        Me.lblSel_PostNo1.Size = New System.Drawing.Size(60, 19)
        Me.lblSel_PostNo1.TabIndex = 4
        Me.lblSel_PostNo1.Text = "郵便番号"
        Me.lblSel_PostNo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSel_PostNo
        '
        Me.txtSel_PostNo.Enabled = False
        Me.txtSel_PostNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSel_PostNo.Location = New System.Drawing.Point(70, 40)
        Me.txtSel_PostNo.Name = "txtSel_PostNo"
        Me.txtSel_PostNo.ReadOnly = True
        Me.txtSel_PostNo.Size = New System.Drawing.Size(80, 19)
        Me.txtSel_PostNo.TabIndex = 0
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(12, 62)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(236, 12)
        Me.lblInfo.TabIndex = 78
        Me.lblInfo.Text = "対象の郵便番号を持つデータは複数権あります。"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComFrmPostMultiResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(612, 566)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblSel_PostNo1)
        Me.Controls.Add(Me.txtSel_PostNo)
        Me.Controls.Add(Me.DataGridPostNo)
        Me.Name = "ComFrmPostMultiResult"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ComFrmPostMultiResult"
        CType(Me.DataGridPostNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridPostNo As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblSel_PostNo1 As System.Windows.Forms.Label
    Friend WithEvents txtSel_PostNo As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
