<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeZaikoKbn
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
        Me.GrpZikoKanriKbn = New System.Windows.Forms.GroupBox
        Me.RbtnZikoKanriKbn1 = New System.Windows.Forms.RadioButton
        Me.RbtnZikoKanriKbn0 = New System.Windows.Forms.RadioButton
        Me.CmbGrp2 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.CmbGrp1 = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label1x = New System.Windows.Forms.Label
        Me.txtHINMEI = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RbtnSelect2 = New System.Windows.Forms.RadioButton
        Me.RbtnSelect1 = New System.Windows.Forms.RadioButton
        Me.RbtnSelect0 = New System.Windows.Forms.RadioButton
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnGo = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GrpZikoKanriKbn.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpZikoKanriKbn
        '
        Me.GrpZikoKanriKbn.Controls.Add(Me.RbtnZikoKanriKbn1)
        Me.GrpZikoKanriKbn.Controls.Add(Me.RbtnZikoKanriKbn0)
        Me.GrpZikoKanriKbn.ForeColor = System.Drawing.Color.Black
        Me.GrpZikoKanriKbn.Location = New System.Drawing.Point(180, 0)
        Me.GrpZikoKanriKbn.Name = "GrpZikoKanriKbn"
        Me.GrpZikoKanriKbn.Size = New System.Drawing.Size(310, 40)
        Me.GrpZikoKanriKbn.TabIndex = 252
        Me.GrpZikoKanriKbn.TabStop = False
        '
        'RbtnZikoKanriKbn1
        '
        Me.RbtnZikoKanriKbn1.AutoSize = True
        Me.RbtnZikoKanriKbn1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnZikoKanriKbn1.Location = New System.Drawing.Point(150, 15)
        Me.RbtnZikoKanriKbn1.Name = "RbtnZikoKanriKbn1"
        Me.RbtnZikoKanriKbn1.Size = New System.Drawing.Size(109, 19)
        Me.RbtnZikoKanriKbn1.TabIndex = 1
        Me.RbtnZikoKanriKbn1.TabStop = True
        Me.RbtnZikoKanriKbn1.Text = "在庫管理する"
        Me.RbtnZikoKanriKbn1.UseVisualStyleBackColor = True
        '
        'RbtnZikoKanriKbn0
        '
        Me.RbtnZikoKanriKbn0.AutoSize = True
        Me.RbtnZikoKanriKbn0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnZikoKanriKbn0.Location = New System.Drawing.Point(10, 15)
        Me.RbtnZikoKanriKbn0.Name = "RbtnZikoKanriKbn0"
        Me.RbtnZikoKanriKbn0.Size = New System.Drawing.Size(121, 19)
        Me.RbtnZikoKanriKbn0.TabIndex = 0
        Me.RbtnZikoKanriKbn0.TabStop = True
        Me.RbtnZikoKanriKbn0.Text = "在庫管理しない"
        Me.RbtnZikoKanriKbn0.UseVisualStyleBackColor = True
        '
        'CmbGrp2
        '
        Me.CmbGrp2.FormattingEnabled = True
        Me.CmbGrp2.Location = New System.Drawing.Point(300, 30)
        Me.CmbGrp2.Name = "CmbGrp2"
        Me.CmbGrp2.Size = New System.Drawing.Size(200, 20)
        Me.CmbGrp2.TabIndex = 258
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(260, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 20)
        Me.Label23.TabIndex = 257
        Me.Label23.Text = "分類２"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbGrp1
        '
        Me.CmbGrp1.FormattingEnabled = True
        Me.CmbGrp1.Location = New System.Drawing.Point(50, 30)
        Me.CmbGrp1.Name = "CmbGrp1"
        Me.CmbGrp1.Size = New System.Drawing.Size(200, 20)
        Me.CmbGrp1.TabIndex = 256
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(10, 30)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 20)
        Me.Label56.TabIndex = 255
        Me.Label56.Text = "分類１"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1x
        '
        Me.Label1x.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1x.Location = New System.Drawing.Point(10, 60)
        Me.Label1x.Name = "Label1x"
        Me.Label1x.Size = New System.Drawing.Size(40, 20)
        Me.Label1x.TabIndex = 254
        Me.Label1x.Text = "品名"
        Me.Label1x.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHINMEI
        '
        Me.txtHINMEI.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINMEI.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtHINMEI.Location = New System.Drawing.Point(50, 60)
        Me.txtHINMEI.Name = "txtHINMEI"
        Me.txtHINMEI.Size = New System.Drawing.Size(450, 20)
        Me.txtHINMEI.TabIndex = 253
        Me.txtHINMEI.Text = "一弐参四碁六奈八句重一弐参四碁六奈八句重一弐参四碁六奈八句重"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbtnSelect2)
        Me.GroupBox1.Controls.Add(Me.RbtnSelect1)
        Me.GroupBox1.Controls.Add(Me.RbtnSelect0)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(10, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(490, 40)
        Me.GroupBox1.TabIndex = 253
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "品名の一致条件"
        '
        'RbtnSelect2
        '
        Me.RbtnSelect2.AutoSize = True
        Me.RbtnSelect2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnSelect2.Location = New System.Drawing.Point(350, 17)
        Me.RbtnSelect2.Name = "RbtnSelect2"
        Me.RbtnSelect2.Size = New System.Drawing.Size(77, 17)
        Me.RbtnSelect2.TabIndex = 2
        Me.RbtnSelect2.TabStop = True
        Me.RbtnSelect2.Text = "部分一致"
        Me.RbtnSelect2.UseVisualStyleBackColor = True
        '
        'RbtnSelect1
        '
        Me.RbtnSelect1.AutoSize = True
        Me.RbtnSelect1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnSelect1.Location = New System.Drawing.Point(180, 17)
        Me.RbtnSelect1.Name = "RbtnSelect1"
        Me.RbtnSelect1.Size = New System.Drawing.Size(103, 17)
        Me.RbtnSelect1.TabIndex = 1
        Me.RbtnSelect1.TabStop = True
        Me.RbtnSelect1.Text = "先頭文字一致"
        Me.RbtnSelect1.UseVisualStyleBackColor = True
        '
        'RbtnSelect0
        '
        Me.RbtnSelect0.AutoSize = True
        Me.RbtnSelect0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RbtnSelect0.Location = New System.Drawing.Point(10, 17)
        Me.RbtnSelect0.Name = "RbtnSelect0"
        Me.RbtnSelect0.Size = New System.Drawing.Size(77, 17)
        Me.RbtnSelect0.TabIndex = 0
        Me.RbtnSelect0.TabStop = True
        Me.RbtnSelect0.Text = "完全一致"
        Me.RbtnSelect0.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(10, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(246, 16)
        Me.lblTitle.TabIndex = 259
        Me.lblTitle.Text = "在庫管理区分を一括変換します"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInfo.Location = New System.Drawing.Point(10, 40)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(45, 14)
        Me.lblInfo.TabIndex = 260
        Me.lblInfo.Text = "分類１"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.Control
        Me.BtnExit.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.Red
        Me.BtnExit.Location = New System.Drawing.Point(300, 375)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 40)
        Me.BtnExit.TabIndex = 270
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "戻る"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnGo
        '
        Me.BtnGo.BackColor = System.Drawing.SystemColors.Control
        Me.BtnGo.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnGo.ForeColor = System.Drawing.Color.Blue
        Me.BtnGo.Location = New System.Drawing.Point(110, 375)
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.Size = New System.Drawing.Size(100, 40)
        Me.BtnGo.TabIndex = 269
        Me.BtnGo.TabStop = False
        Me.BtnGo.Text = "開始"
        Me.BtnGo.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 15)
        Me.Label1.TabIndex = 271
        Me.Label1.Text = "対象データ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.CmbGrp1)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.CmbGrp2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label1x)
        Me.Panel1.Controls.Add(Me.txtHINMEI)
        Me.Panel1.Location = New System.Drawing.Point(10, 180)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 140)
        Me.Panel1.TabIndex = 272
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.GrpZikoKanriKbn)
        Me.Panel2.Location = New System.Drawing.Point(10, 320)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(520, 48)
        Me.Panel2.TabIndex = 273
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(5, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 15)
        Me.Label2.TabIndex = 272
        Me.Label2.Text = "変換後の在庫管理区分"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnHelp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnHelp.ForeColor = System.Drawing.Color.Green
        Me.BtnHelp.Location = New System.Drawing.Point(440, 6)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(90, 20)
        Me.BtnHelp.TabIndex = 281
        Me.BtnHelp.TabStop = False
        Me.BtnHelp.Text = "オンラインヘルプ"
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'frmChangeZaikoKbn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(542, 426)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnGo)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "frmChangeZaikoKbn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmChangeZaikoKbn"
        Me.GrpZikoKanriKbn.ResumeLayout(False)
        Me.GrpZikoKanriKbn.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrpZikoKanriKbn As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnZikoKanriKbn1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnZikoKanriKbn0 As System.Windows.Forms.RadioButton
    Friend WithEvents CmbGrp2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CmbGrp1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label1x As System.Windows.Forms.Label
    Friend WithEvents txtHINMEI As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnSelect1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnSelect0 As System.Windows.Forms.RadioButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnGo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RbtnSelect2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
