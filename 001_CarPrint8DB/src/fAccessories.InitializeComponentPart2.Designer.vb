Partial Class fAccessories
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()


        '注: この手順は Windows フォーム デザイナで必要です。
        'Windows フォーム デザイナを使用して変更できます。  
        'コード エディタを使って変更しないでください。
        Me.txtFusokuGenkaUnitT4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnitT4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnitT4.Location = New System.Drawing.Point(530, 280)
        Me.txtFusokuGenkaUnitT4.MaxLength = 0
        Me.txtFusokuGenkaUnitT4.Name = "txtFusokuGenkaUnitT4"
        Me.txtFusokuGenkaUnitT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnitT4.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnitT4.TabIndex = 345
        Me.txtFusokuGenkaUnitT4.Text = "Text3"
        Me.txtFusokuGenkaUnitT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnitT3
        Me.txtFusokuGenkaUnitT3.AcceptsReturn = True
        Me.txtFusokuGenkaUnitT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnitT3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnitT3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnitT3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnitT3.Location = New System.Drawing.Point(530, 260)
        Me.txtFusokuGenkaUnitT3.MaxLength = 0
        Me.txtFusokuGenkaUnitT3.Name = "txtFusokuGenkaUnitT3"
        Me.txtFusokuGenkaUnitT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnitT3.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnitT3.TabIndex = 344
        Me.txtFusokuGenkaUnitT3.Text = "Text3"
        Me.txtFusokuGenkaUnitT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnitT2
        Me.txtFusokuGenkaUnitT2.AcceptsReturn = True
        Me.txtFusokuGenkaUnitT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnitT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnitT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnitT2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnitT2.Location = New System.Drawing.Point(530, 240)
        Me.txtFusokuGenkaUnitT2.MaxLength = 0
        Me.txtFusokuGenkaUnitT2.Name = "txtFusokuGenkaUnitT2"
        Me.txtFusokuGenkaUnitT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnitT2.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnitT2.TabIndex = 343
        Me.txtFusokuGenkaUnitT2.Text = "Text3"
        Me.txtFusokuGenkaUnitT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnitT1
        Me.txtFusokuGenkaUnitT1.AcceptsReturn = True
        Me.txtFusokuGenkaUnitT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnitT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnitT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnitT1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnitT1.Location = New System.Drawing.Point(530, 220)
        Me.txtFusokuGenkaUnitT1.MaxLength = 0
        Me.txtFusokuGenkaUnitT1.Name = "txtFusokuGenkaUnitT1"
        Me.txtFusokuGenkaUnitT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnitT1.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnitT1.TabIndex = 342
        Me.txtFusokuGenkaUnitT1.Text = "Text3"
        Me.txtFusokuGenkaUnitT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit9
        Me.txtFusokuGenkaUnit9.AcceptsReturn = True
        Me.txtFusokuGenkaUnit9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit9.Location = New System.Drawing.Point(530, 180)
        Me.txtFusokuGenkaUnit9.MaxLength = 0
        Me.txtFusokuGenkaUnit9.Name = "txtFusokuGenkaUnit9"
        Me.txtFusokuGenkaUnit9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit9.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit9.TabIndex = 341
        Me.txtFusokuGenkaUnit9.Text = "Text3"
        Me.txtFusokuGenkaUnit9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit8
        Me.txtFusokuGenkaUnit8.AcceptsReturn = True
        Me.txtFusokuGenkaUnit8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit8.Location = New System.Drawing.Point(530, 160)
        Me.txtFusokuGenkaUnit8.MaxLength = 0
        Me.txtFusokuGenkaUnit8.Name = "txtFusokuGenkaUnit8"
        Me.txtFusokuGenkaUnit8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit8.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit8.TabIndex = 340
        Me.txtFusokuGenkaUnit8.Text = "Text3"
        Me.txtFusokuGenkaUnit8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit7
        Me.txtFusokuGenkaUnit7.AcceptsReturn = True
        Me.txtFusokuGenkaUnit7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit7.Location = New System.Drawing.Point(530, 140)
        Me.txtFusokuGenkaUnit7.MaxLength = 0
        Me.txtFusokuGenkaUnit7.Name = "txtFusokuGenkaUnit7"
        Me.txtFusokuGenkaUnit7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit7.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit7.TabIndex = 339
        Me.txtFusokuGenkaUnit7.Text = "Text3"
        Me.txtFusokuGenkaUnit7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit6
        Me.txtFusokuGenkaUnit6.AcceptsReturn = True
        Me.txtFusokuGenkaUnit6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit6.Location = New System.Drawing.Point(530, 120)
        Me.txtFusokuGenkaUnit6.MaxLength = 0
        Me.txtFusokuGenkaUnit6.Name = "txtFusokuGenkaUnit6"
        Me.txtFusokuGenkaUnit6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit6.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit6.TabIndex = 338
        Me.txtFusokuGenkaUnit6.Text = "Text3"
        Me.txtFusokuGenkaUnit6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit5
        Me.txtFusokuGenkaUnit5.AcceptsReturn = True
        Me.txtFusokuGenkaUnit5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit5.Location = New System.Drawing.Point(530, 100)
        Me.txtFusokuGenkaUnit5.MaxLength = 0
        Me.txtFusokuGenkaUnit5.Name = "txtFusokuGenkaUnit5"
        Me.txtFusokuGenkaUnit5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit5.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit5.TabIndex = 337
        Me.txtFusokuGenkaUnit5.Text = "Text3"
        Me.txtFusokuGenkaUnit5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit4
        Me.txtFusokuGenkaUnit4.AcceptsReturn = True
        Me.txtFusokuGenkaUnit4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit4.Location = New System.Drawing.Point(530, 80)
        Me.txtFusokuGenkaUnit4.MaxLength = 0
        Me.txtFusokuGenkaUnit4.Name = "txtFusokuGenkaUnit4"
        Me.txtFusokuGenkaUnit4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit4.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit4.TabIndex = 336
        Me.txtFusokuGenkaUnit4.Text = "Text3"
        Me.txtFusokuGenkaUnit4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit3
        Me.txtFusokuGenkaUnit3.AcceptsReturn = True
        Me.txtFusokuGenkaUnit3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit3.Location = New System.Drawing.Point(530, 60)
        Me.txtFusokuGenkaUnit3.MaxLength = 0
        Me.txtFusokuGenkaUnit3.Name = "txtFusokuGenkaUnit3"
        Me.txtFusokuGenkaUnit3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit3.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit3.TabIndex = 335
        Me.txtFusokuGenkaUnit3.Text = "Text3"
        Me.txtFusokuGenkaUnit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit2
        Me.txtFusokuGenkaUnit2.AcceptsReturn = True
        Me.txtFusokuGenkaUnit2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit2.Location = New System.Drawing.Point(530, 40)
        Me.txtFusokuGenkaUnit2.MaxLength = 0
        Me.txtFusokuGenkaUnit2.Name = "txtFusokuGenkaUnit2"
        Me.txtFusokuGenkaUnit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit2.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit2.TabIndex = 334
        Me.txtFusokuGenkaUnit2.Text = "Text3"
        Me.txtFusokuGenkaUnit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFusokuGenkaUnit1
        Me.txtFusokuGenkaUnit1.AcceptsReturn = True
        Me.txtFusokuGenkaUnit1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtFusokuGenkaUnit1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFusokuGenkaUnit1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFusokuGenkaUnit1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFusokuGenkaUnit1.Location = New System.Drawing.Point(530, 20)
        Me.txtFusokuGenkaUnit1.MaxLength = 0
        Me.txtFusokuGenkaUnit1.Name = "txtFusokuGenkaUnit1"
        Me.txtFusokuGenkaUnit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFusokuGenkaUnit1.Size = New System.Drawing.Size(90, 19)
        Me.txtFusokuGenkaUnit1.TabIndex = 333
        Me.txtFusokuGenkaUnit1.Text = "Text3"
        Me.txtFusokuGenkaUnit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label18
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(740, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(25, 20)
        Me.Label18.TabIndex = 332
        Me.Label18.Text = "％"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label1
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(740, 240)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(25, 20)
        Me.Label1.TabIndex = 331
        Me.Label1.Text = "％"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(620, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(45, 20)
        Me.Label17.TabIndex = 330
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(440, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(90, 20)
        Me.Label15.TabIndex = 329
        Me.Label15.Text = "金額"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(400, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(40, 20)
        Me.Label13.TabIndex = 328
        Me.Label13.Text = "数量"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(310, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.TabIndex = 327
        Me.Label11.Text = "単価"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(310, 20)
        Me.Label2.TabIndex = 326
        Me.Label2.Text = "付属品明細"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label16
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(620, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(45, 20)
        Me.Label16.TabIndex = 325
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(440, 200)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(90, 20)
        Me.Label14.TabIndex = 324
        Me.Label14.Text = "金額"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(400, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(40, 20)
        Me.Label12.TabIndex = 323
        Me.Label12.Text = "数量"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(310, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(90, 20)
        Me.Label8.TabIndex = 322
        Me.Label8.Text = "単価"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'CmdBtnDel18
        Me.CmdBtnDel18.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel18.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel18.Location = New System.Drawing.Point(620, 380)
        Me.CmdBtnDel18.Name = "CmdBtnDel18"
        Me.CmdBtnDel18.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel18.TabIndex = 321
        Me.CmdBtnDel18.TabStop = False
        Me.CmdBtnDel18.Text = "削除"
        Me.CmdBtnDel18.UseVisualStyleBackColor = True
        'CmdBtnDel17
        Me.CmdBtnDel17.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel17.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel17.Location = New System.Drawing.Point(620, 360)
        Me.CmdBtnDel17.Name = "CmdBtnDel17"
        Me.CmdBtnDel17.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel17.TabIndex = 320
        Me.CmdBtnDel17.TabStop = False
        Me.CmdBtnDel17.Text = "削除"
        Me.CmdBtnDel17.UseVisualStyleBackColor = True
        'CmdBtnDel16
        Me.CmdBtnDel16.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel16.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel16.Location = New System.Drawing.Point(620, 340)
        Me.CmdBtnDel16.Name = "CmdBtnDel16"
        Me.CmdBtnDel16.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel16.TabIndex = 319
        Me.CmdBtnDel16.TabStop = False
        Me.CmdBtnDel16.Text = "削除"
        Me.CmdBtnDel16.UseVisualStyleBackColor = True
        'CmdBtnDel15
        Me.CmdBtnDel15.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel15.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel15.Location = New System.Drawing.Point(620, 320)
        Me.CmdBtnDel15.Name = "CmdBtnDel15"
        Me.CmdBtnDel15.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel15.TabIndex = 318
        Me.CmdBtnDel15.TabStop = False
        Me.CmdBtnDel15.Text = "削除"
        Me.CmdBtnDel15.UseVisualStyleBackColor = True
        'CmdBtnDel14
        Me.CmdBtnDel14.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel14.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel14.Location = New System.Drawing.Point(620, 300)
        Me.CmdBtnDel14.Name = "CmdBtnDel14"
        Me.CmdBtnDel14.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel14.TabIndex = 317
        Me.CmdBtnDel14.TabStop = False
        Me.CmdBtnDel14.Text = "削除"
        Me.CmdBtnDel14.UseVisualStyleBackColor = True
        'CmdBtnDel13
        Me.CmdBtnDel13.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel13.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel13.Location = New System.Drawing.Point(620, 280)
        Me.CmdBtnDel13.Name = "CmdBtnDel13"
        Me.CmdBtnDel13.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel13.TabIndex = 316
        Me.CmdBtnDel13.TabStop = False
        Me.CmdBtnDel13.Text = "削除"
        Me.CmdBtnDel13.UseVisualStyleBackColor = True
        'CmdBtnDel12
        Me.CmdBtnDel12.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel12.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel12.Location = New System.Drawing.Point(620, 260)
        Me.CmdBtnDel12.Name = "CmdBtnDel12"
        Me.CmdBtnDel12.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel12.TabIndex = 315
        Me.CmdBtnDel12.TabStop = False
        Me.CmdBtnDel12.Text = "削除"
        Me.CmdBtnDel12.UseVisualStyleBackColor = True
        'CmdBtnDel11
        Me.CmdBtnDel11.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel11.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel11.Location = New System.Drawing.Point(620, 240)
        Me.CmdBtnDel11.Name = "CmdBtnDel11"
        Me.CmdBtnDel11.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel11.TabIndex = 314
        Me.CmdBtnDel11.TabStop = False
        Me.CmdBtnDel11.Text = "削除"
        Me.CmdBtnDel11.UseVisualStyleBackColor = True
        'CmdBtnDel10
        Me.CmdBtnDel10.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel10.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel10.Location = New System.Drawing.Point(620, 220)
        Me.CmdBtnDel10.Name = "CmdBtnDel10"
        Me.CmdBtnDel10.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel10.TabIndex = 313
        Me.CmdBtnDel10.TabStop = False
        Me.CmdBtnDel10.Text = "削除"
        Me.CmdBtnDel10.UseVisualStyleBackColor = True
        'CmdBtnDel9
        Me.CmdBtnDel9.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel9.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel9.Location = New System.Drawing.Point(620, 180)
        Me.CmdBtnDel9.Name = "CmdBtnDel9"
        Me.CmdBtnDel9.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel9.TabIndex = 312
        Me.CmdBtnDel9.TabStop = False
        Me.CmdBtnDel9.Text = "削除"
        Me.CmdBtnDel9.UseVisualStyleBackColor = True
        'CmdBtnDel8
        Me.CmdBtnDel8.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel8.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel8.Location = New System.Drawing.Point(620, 160)
        Me.CmdBtnDel8.Name = "CmdBtnDel8"
        Me.CmdBtnDel8.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel8.TabIndex = 311
        Me.CmdBtnDel8.TabStop = False
        Me.CmdBtnDel8.Text = "削除"
        Me.CmdBtnDel8.UseVisualStyleBackColor = True
        'CmdBtnDel7
        Me.CmdBtnDel7.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel7.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel7.Location = New System.Drawing.Point(620, 140)
        Me.CmdBtnDel7.Name = "CmdBtnDel7"
        Me.CmdBtnDel7.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel7.TabIndex = 310
        Me.CmdBtnDel7.TabStop = False
        Me.CmdBtnDel7.Text = "削除"
        Me.CmdBtnDel7.UseVisualStyleBackColor = True
        'CmdBtnDel6
        Me.CmdBtnDel6.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel6.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel6.Location = New System.Drawing.Point(620, 120)
        Me.CmdBtnDel6.Name = "CmdBtnDel6"
        Me.CmdBtnDel6.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel6.TabIndex = 309
        Me.CmdBtnDel6.TabStop = False
        Me.CmdBtnDel6.Text = "削除"
        Me.CmdBtnDel6.UseVisualStyleBackColor = True
        'CmdBtnDel5
        Me.CmdBtnDel5.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel5.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel5.Location = New System.Drawing.Point(620, 100)
        Me.CmdBtnDel5.Name = "CmdBtnDel5"
        Me.CmdBtnDel5.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel5.TabIndex = 308
        Me.CmdBtnDel5.TabStop = False
        Me.CmdBtnDel5.Text = "削除"
        Me.CmdBtnDel5.UseVisualStyleBackColor = True
        'CmdBtnDel4
        Me.CmdBtnDel4.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel4.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel4.Location = New System.Drawing.Point(620, 80)
        Me.CmdBtnDel4.Name = "CmdBtnDel4"
        Me.CmdBtnDel4.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel4.TabIndex = 307
        Me.CmdBtnDel4.TabStop = False
        Me.CmdBtnDel4.Text = "削除"
        Me.CmdBtnDel4.UseVisualStyleBackColor = True
        'CmdBtnDel3
        Me.CmdBtnDel3.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel3.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel3.Location = New System.Drawing.Point(620, 60)
        Me.CmdBtnDel3.Name = "CmdBtnDel3"
        Me.CmdBtnDel3.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel3.TabIndex = 306
        Me.CmdBtnDel3.TabStop = False
        Me.CmdBtnDel3.Text = "削除"
        Me.CmdBtnDel3.UseVisualStyleBackColor = True
        'CmdBtnDel2
        Me.CmdBtnDel2.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel2.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel2.Location = New System.Drawing.Point(620, 40)
        Me.CmdBtnDel2.Name = "CmdBtnDel2"
        Me.CmdBtnDel2.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel2.TabIndex = 305
        Me.CmdBtnDel2.TabStop = False
        Me.CmdBtnDel2.Text = "削除"
        Me.CmdBtnDel2.UseVisualStyleBackColor = True
        'CmdBtnDel1
        Me.CmdBtnDel1.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnDel1.ForeColor = System.Drawing.Color.Red
        Me.CmdBtnDel1.Location = New System.Drawing.Point(620, 20)
        Me.CmdBtnDel1.Name = "CmdBtnDel1"
        Me.CmdBtnDel1.Size = New System.Drawing.Size(45, 20)
        Me.CmdBtnDel1.TabIndex = 304
        Me.CmdBtnDel1.TabStop = False
        Me.CmdBtnDel1.Text = "削除"
        Me.CmdBtnDel1.UseVisualStyleBackColor = True
        'CmdBtnSel17
        Me.CmdBtnSel17.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel17.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel17.Location = New System.Drawing.Point(30, 380)
        Me.CmdBtnSel17.Name = "CmdBtnSel17"
        Me.CmdBtnSel17.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel17.TabIndex = 303
        Me.CmdBtnSel17.TabStop = False
        Me.CmdBtnSel17.Text = "F5:選択"
        Me.CmdBtnSel17.UseVisualStyleBackColor = True
        'CmdBtnSel16
        Me.CmdBtnSel16.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel16.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel16.Location = New System.Drawing.Point(30, 360)
        Me.CmdBtnSel16.Name = "CmdBtnSel16"
        Me.CmdBtnSel16.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel16.TabIndex = 302
        Me.CmdBtnSel16.TabStop = False
        Me.CmdBtnSel16.Text = "F5:選択"
        Me.CmdBtnSel16.UseVisualStyleBackColor = True
        'CmdBtnSel15
        Me.CmdBtnSel15.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel15.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel15.Location = New System.Drawing.Point(30, 340)
        Me.CmdBtnSel15.Name = "CmdBtnSel15"
        Me.CmdBtnSel15.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel15.TabIndex = 301
        Me.CmdBtnSel15.TabStop = False
        Me.CmdBtnSel15.Text = "F5:選択"
        Me.CmdBtnSel15.UseVisualStyleBackColor = True
        'CmdBtnSel14
        Me.CmdBtnSel14.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel14.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel14.Location = New System.Drawing.Point(30, 320)
        Me.CmdBtnSel14.Name = "CmdBtnSel14"
        Me.CmdBtnSel14.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel14.TabIndex = 300
        Me.CmdBtnSel14.TabStop = False
        Me.CmdBtnSel14.Text = "F5:選択"
        Me.CmdBtnSel14.UseVisualStyleBackColor = True
        'CmdBtnSel13
        Me.CmdBtnSel13.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel13.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel13.Location = New System.Drawing.Point(30, 300)
        Me.CmdBtnSel13.Name = "CmdBtnSel13"
        Me.CmdBtnSel13.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel13.TabIndex = 299
        Me.CmdBtnSel13.TabStop = False
        Me.CmdBtnSel13.Text = "F5:選択"
        Me.CmdBtnSel13.UseVisualStyleBackColor = True
        'CmdBtnSel12
        Me.CmdBtnSel12.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel12.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel12.Location = New System.Drawing.Point(30, 280)
        Me.CmdBtnSel12.Name = "CmdBtnSel12"
        Me.CmdBtnSel12.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel12.TabIndex = 298
        Me.CmdBtnSel12.TabStop = False
        Me.CmdBtnSel12.Text = "F5:選択"
        Me.CmdBtnSel12.UseVisualStyleBackColor = True
        'CmdBtnSel11
        Me.CmdBtnSel11.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel11.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel11.Location = New System.Drawing.Point(30, 260)
        Me.CmdBtnSel11.Name = "CmdBtnSel11"
        Me.CmdBtnSel11.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel11.TabIndex = 297
        Me.CmdBtnSel11.TabStop = False
        Me.CmdBtnSel11.Text = "F5:選択"
        Me.CmdBtnSel11.UseVisualStyleBackColor = True
        'CmdBtnSel10
        Me.CmdBtnSel10.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel10.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel10.Location = New System.Drawing.Point(30, 240)
        Me.CmdBtnSel10.Name = "CmdBtnSel10"
        Me.CmdBtnSel10.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel10.TabIndex = 296
        Me.CmdBtnSel10.TabStop = False
        Me.CmdBtnSel10.Text = "F5:選択"
        Me.CmdBtnSel10.UseVisualStyleBackColor = True
        'CmdBtnSel09
        Me.CmdBtnSel09.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel09.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel09.Location = New System.Drawing.Point(30, 220)
        Me.CmdBtnSel09.Name = "CmdBtnSel09"
        Me.CmdBtnSel09.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel09.TabIndex = 295
        Me.CmdBtnSel09.TabStop = False
        Me.CmdBtnSel09.Text = "F5:選択"
        Me.CmdBtnSel09.UseVisualStyleBackColor = True
        'CmdBtnSel08
        Me.CmdBtnSel08.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel08.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel08.Location = New System.Drawing.Point(30, 180)
        Me.CmdBtnSel08.Name = "CmdBtnSel08"
        Me.CmdBtnSel08.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel08.TabIndex = 294
        Me.CmdBtnSel08.TabStop = False
        Me.CmdBtnSel08.Text = "F5:選択"
        Me.CmdBtnSel08.UseVisualStyleBackColor = True
        'CmdBtnSel07
        Me.CmdBtnSel07.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel07.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel07.Location = New System.Drawing.Point(30, 160)
        Me.CmdBtnSel07.Name = "CmdBtnSel07"
        Me.CmdBtnSel07.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel07.TabIndex = 293
        Me.CmdBtnSel07.TabStop = False
        Me.CmdBtnSel07.Text = "F5:選択"
        Me.CmdBtnSel07.UseVisualStyleBackColor = True
        'CmdBtnSel06
        Me.CmdBtnSel06.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel06.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel06.Location = New System.Drawing.Point(30, 140)
        Me.CmdBtnSel06.Name = "CmdBtnSel06"
        Me.CmdBtnSel06.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel06.TabIndex = 292
        Me.CmdBtnSel06.TabStop = False
        Me.CmdBtnSel06.Text = "F5:選択"
        Me.CmdBtnSel06.UseVisualStyleBackColor = True
        'CmdBtnSel05
        Me.CmdBtnSel05.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel05.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel05.Location = New System.Drawing.Point(30, 120)
        Me.CmdBtnSel05.Name = "CmdBtnSel05"
        Me.CmdBtnSel05.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel05.TabIndex = 291
        Me.CmdBtnSel05.TabStop = False
        Me.CmdBtnSel05.Text = "F5:選択"
        Me.CmdBtnSel05.UseVisualStyleBackColor = True
        'CmdBtnSel04
        Me.CmdBtnSel04.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel04.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel04.Location = New System.Drawing.Point(30, 100)
        Me.CmdBtnSel04.Name = "CmdBtnSel04"
        Me.CmdBtnSel04.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel04.TabIndex = 290
        Me.CmdBtnSel04.TabStop = False
        Me.CmdBtnSel04.Text = "F5:選択"
        Me.CmdBtnSel04.UseVisualStyleBackColor = True
        'CmdBtnSel03
        Me.CmdBtnSel03.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel03.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel03.Location = New System.Drawing.Point(30, 80)
        Me.CmdBtnSel03.Name = "CmdBtnSel03"
        Me.CmdBtnSel03.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel03.TabIndex = 289
        Me.CmdBtnSel03.TabStop = False
        Me.CmdBtnSel03.Text = "F5:選択"
        Me.CmdBtnSel03.UseVisualStyleBackColor = True
        'CmdBtnSel02
        Me.CmdBtnSel02.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel02.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel02.Location = New System.Drawing.Point(30, 60)
        Me.CmdBtnSel02.Name = "CmdBtnSel02"
        Me.CmdBtnSel02.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel02.TabIndex = 288
        Me.CmdBtnSel02.TabStop = False
        Me.CmdBtnSel02.Text = "F5:選択"
        Me.CmdBtnSel02.UseVisualStyleBackColor = True
        'CmdBtnSel01
        Me.CmdBtnSel01.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel01.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel01.Location = New System.Drawing.Point(30, 40)
        Me.CmdBtnSel01.Name = "CmdBtnSel01"
        Me.CmdBtnSel01.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel01.TabIndex = 287
        Me.CmdBtnSel01.TabStop = False
        Me.CmdBtnSel01.Text = "F5:選択"
        Me.CmdBtnSel01.UseVisualStyleBackColor = True
        'CmdBtnSel00
        Me.CmdBtnSel00.Font = New System.Drawing.Font("MS UI Gothic", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBtnSel00.ForeColor = System.Drawing.Color.Blue
        Me.CmdBtnSel00.Location = New System.Drawing.Point(30, 20)
        Me.CmdBtnSel00.Name = "CmdBtnSel00"
        Me.CmdBtnSel00.Size = New System.Drawing.Size(80, 20)
        Me.CmdBtnSel00.TabIndex = 286
        Me.CmdBtnSel00.TabStop = False
        Me.CmdBtnSel00.Text = "F5:選択"
        Me.CmdBtnSel00.UseVisualStyleBackColor = True
        'txt特別仕様率
        Me.txt特別仕様率.AcceptsReturn = True
        Me.txt特別仕様率.BackColor = System.Drawing.Color.LemonChiffon
        Me.txt特別仕様率.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt特別仕様率.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特別仕様率.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt特別仕様率.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt特別仕様率.Location = New System.Drawing.Point(710, 240)
        Me.txt特別仕様率.MaxLength = 0
        Me.txt特別仕様率.Name = "txt特別仕様率"
        Me.txt特別仕様率.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt特別仕様率.Size = New System.Drawing.Size(30, 19)
        Me.txt特別仕様率.TabIndex = 266
        Me.txt特別仕様率.TabStop = False
        Me.txt特別仕様率.Text = "Text1"
        Me.txt特別仕様率.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txt付属品特別仕様率
        Me.txt付属品特別仕様率.AcceptsReturn = True
        Me.txt付属品特別仕様率.BackColor = System.Drawing.Color.LemonChiffon
        Me.txt付属品特別仕様率.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt付属品特別仕様率.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt付属品特別仕様率.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txt付属品特別仕様率.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt付属品特別仕様率.Location = New System.Drawing.Point(710, 40)
        Me.txt付属品特別仕様率.MaxLength = 0
        Me.txt付属品特別仕様率.Name = "txt付属品特別仕様率"
        Me.txt付属品特別仕様率.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt付属品特別仕様率.Size = New System.Drawing.Size(30, 19)
        Me.txt付属品特別仕様率.TabIndex = 212
        Me.txt付属品特別仕様率.TabStop = False
        Me.txt付属品特別仕様率.Text = "Text1"
        Me.txt付属品特別仕様率.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtFuzokuhinSU_17
        Me.txtFuzokuhinSU_17.AcceptsReturn = True
        Me.txtFuzokuhinSU_17.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinSU_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinSU_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinSU_17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinSU_17.Location = New System.Drawing.Point(400, 380)
        Me.txtFuzokuhinSU_17.MaxLength = 0
        Me.txtFuzokuhinSU_17.Name = "txtFuzokuhinSU_17"
        Me.txtFuzokuhinSU_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinSU_17.Size = New System.Drawing.Size(40, 19)
        Me.txtFuzokuhinSU_17.TabIndex = 257
        Me.txtFuzokuhinSU_17.Text = "Text4"
        Me.txtFuzokuhinSU_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFuzokuhinUnitPrice_17
        Me.txtFuzokuhinUnitPrice_17.AcceptsReturn = True
        Me.txtFuzokuhinUnitPrice_17.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinUnitPrice_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinUnitPrice_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinUnitPrice_17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinUnitPrice_17.Location = New System.Drawing.Point(310, 380)
        Me.txtFuzokuhinUnitPrice_17.MaxLength = 0
        Me.txtFuzokuhinUnitPrice_17.Name = "txtFuzokuhinUnitPrice_17"
        Me.txtFuzokuhinUnitPrice_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinUnitPrice_17.Size = New System.Drawing.Size(90, 19)
        Me.txtFuzokuhinUnitPrice_17.TabIndex = 256
        Me.txtFuzokuhinUnitPrice_17.Text = "Text3"
        Me.txtFuzokuhinUnitPrice_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFuzokuhinNm_17
        Me.txtFuzokuhinNm_17.AcceptsReturn = True
        Me.txtFuzokuhinNm_17.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinNm_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinNm_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinNm_17.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFuzokuhinNm_17.Location = New System.Drawing.Point(145, 380)
        Me.txtFuzokuhinNm_17.MaxLength = 0
        Me.txtFuzokuhinNm_17.Name = "txtFuzokuhinNm_17"
        Me.txtFuzokuhinNm_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinNm_17.Size = New System.Drawing.Size(165, 19)
        Me.txtFuzokuhinNm_17.TabIndex = 255
        Me.txtFuzokuhinNm_17.TabStop = False
        Me.txtFuzokuhinNm_17.Text = "Text2"
        'txtFuzokuhinCD_17
        Me.txtFuzokuhinCD_17.AcceptsReturn = True
        Me.txtFuzokuhinCD_17.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinCD_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinCD_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinCD_17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinCD_17.Location = New System.Drawing.Point(115, 380)
        Me.txtFuzokuhinCD_17.MaxLength = 0
        Me.txtFuzokuhinCD_17.Name = "txtFuzokuhinCD_17"
        Me.txtFuzokuhinCD_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinCD_17.Size = New System.Drawing.Size(30, 19)
        Me.txtFuzokuhinCD_17.TabIndex = 254
        Me.txtFuzokuhinCD_17.TabStop = False
        Me.txtFuzokuhinCD_17.Text = "000"
        Me.txtFuzokuhinCD_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'txtFuzokuhinSU_16
        Me.txtFuzokuhinSU_16.AcceptsReturn = True
        Me.txtFuzokuhinSU_16.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinSU_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinSU_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinSU_16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinSU_16.Location = New System.Drawing.Point(400, 360)
        Me.txtFuzokuhinSU_16.MaxLength = 0
        Me.txtFuzokuhinSU_16.Name = "txtFuzokuhinSU_16"
        Me.txtFuzokuhinSU_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinSU_16.Size = New System.Drawing.Size(40, 19)
        Me.txtFuzokuhinSU_16.TabIndex = 252
        Me.txtFuzokuhinSU_16.Text = "Text4"
        Me.txtFuzokuhinSU_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtFuzokuhinUnitPrice_16
        Me.txtFuzokuhinUnitPrice_16.AcceptsReturn = True
        Me.txtFuzokuhinUnitPrice_16.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinUnitPrice_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinUnitPrice_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinUnitPrice_16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinUnitPrice_16.Location = New System.Drawing.Point(310, 360)
        Me.txtFuzokuhinUnitPrice_16.MaxLength = 0
    End Sub
#End Region
End Class
