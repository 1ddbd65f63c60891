<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_SetDefault
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub

	Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	Private components As System.ComponentModel.IContainer
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmbShinChuKbnNm = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.CmbPrinterEstA4 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbPrinterOdrSenyo = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbPrinterEstSenyo = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbPrinterOdrA4 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(463, 358)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(70, 25)
        Me.CmdExit.TabIndex = 17
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmbShinChuKbnNm
        '
        Me.CmbShinChuKbnNm.BackColor = System.Drawing.SystemColors.Window
        Me.CmbShinChuKbnNm.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbShinChuKbnNm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbShinChuKbnNm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbShinChuKbnNm.Items.AddRange(New Object() {"新車", "中古車"})
        Me.CmbShinChuKbnNm.Location = New System.Drawing.Point(160, 40)
        Me.CmbShinChuKbnNm.Name = "CmbShinChuKbnNm"
        Me.CmbShinChuKbnNm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbShinChuKbnNm.Size = New System.Drawing.Size(67, 20)
        Me.CmbShinChuKbnNm.TabIndex = 119
        Me.CmbShinChuKbnNm.Text = "Combo1"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(10, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(150, 20)
        Me.Label25.TabIndex = 120
        Me.Label25.Text = "新中(新車・中古車の別)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbPrinterEstA4
        '
        Me.CmbPrinterEstA4.BackColor = System.Drawing.SystemColors.Window
        Me.CmbPrinterEstA4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbPrinterEstA4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbPrinterEstA4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbPrinterEstA4.Items.AddRange(New Object() {"新車", "中古車"})
        Me.CmbPrinterEstA4.Location = New System.Drawing.Point(160, 160)
        Me.CmbPrinterEstA4.Name = "CmbPrinterEstA4"
        Me.CmbPrinterEstA4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbPrinterEstA4.Size = New System.Drawing.Size(300, 20)
        Me.CmbPrinterEstA4.TabIndex = 127
        Me.CmbPrinterEstA4.Text = "Combo1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.TabIndex = 128
        Me.Label2.Text = "Ａ４白紙見積書"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbPrinterOdrSenyo
        '
        Me.CmbPrinterOdrSenyo.BackColor = System.Drawing.SystemColors.Window
        Me.CmbPrinterOdrSenyo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbPrinterOdrSenyo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbPrinterOdrSenyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbPrinterOdrSenyo.Items.AddRange(New Object() {"新車", "中古車"})
        Me.CmbPrinterOdrSenyo.Location = New System.Drawing.Point(160, 130)
        Me.CmbPrinterOdrSenyo.Name = "CmbPrinterOdrSenyo"
        Me.CmbPrinterOdrSenyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbPrinterOdrSenyo.Size = New System.Drawing.Size(300, 20)
        Me.CmbPrinterOdrSenyo.TabIndex = 129
        Me.CmbPrinterOdrSenyo.Text = "Combo1"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 130
        Me.Label4.Text = "専用用紙注文書"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbPrinterEstSenyo
        '
        Me.CmbPrinterEstSenyo.BackColor = System.Drawing.SystemColors.Window
        Me.CmbPrinterEstSenyo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbPrinterEstSenyo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbPrinterEstSenyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbPrinterEstSenyo.Items.AddRange(New Object() {"新車", "中古車"})
        Me.CmbPrinterEstSenyo.Location = New System.Drawing.Point(160, 100)
        Me.CmbPrinterEstSenyo.Name = "CmbPrinterEstSenyo"
        Me.CmbPrinterEstSenyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbPrinterEstSenyo.Size = New System.Drawing.Size(300, 20)
        Me.CmbPrinterEstSenyo.TabIndex = 131
        Me.CmbPrinterEstSenyo.Text = "Combo1"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(10, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "専用用紙見積書"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbPrinterOdrA4
        '
        Me.CmbPrinterOdrA4.BackColor = System.Drawing.SystemColors.Window
        Me.CmbPrinterOdrA4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbPrinterOdrA4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbPrinterOdrA4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbPrinterOdrA4.Items.AddRange(New Object() {"新車", "中古車"})
        Me.CmbPrinterOdrA4.Location = New System.Drawing.Point(160, 190)
        Me.CmbPrinterOdrA4.Name = "CmbPrinterOdrA4"
        Me.CmbPrinterOdrA4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbPrinterOdrA4.Size = New System.Drawing.Size(300, 20)
        Me.CmbPrinterOdrA4.TabIndex = 133
        Me.CmbPrinterOdrA4.Text = "Combo1"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(10, 190)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Ａ４白紙注文書"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "初期プリンタ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'f_SetDefault
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 395)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbPrinterOdrA4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CmbPrinterEstSenyo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmbPrinterOdrSenyo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbPrinterEstA4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbShinChuKbnNm)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.CmdExit)
        Me.Name = "f_SetDefault"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f_SetDefault"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmbShinChuKbnNm As System.Windows.Forms.ComboBox
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents CmbPrinterEstA4 As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents CmbPrinterOdrSenyo As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents CmbPrinterEstSenyo As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents CmbPrinterOdrA4 As System.Windows.Forms.ComboBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
