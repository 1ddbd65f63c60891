Partial Class fAccessories
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.txtFuzokuhinSU_02.Size = New System.Drawing.Size(40, 19)
        Me.txtFuzokuhinSU_02.TabIndex = 181
        Me.txtFuzokuhinSU_02.Text = "Text4"
        Me.txtFuzokuhinSU_02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuzokuhinUnitPrice_02
        '
        Me.txtFuzokuhinUnitPrice_02.AcceptsReturn = True
        Me.txtFuzokuhinUnitPrice_02.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinUnitPrice_02.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinUnitPrice_02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinUnitPrice_02.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinUnitPrice_02.Location = New System.Drawing.Point(310, 60)
        Me.txtFuzokuhinUnitPrice_02.MaxLength = 0
        Me.txtFuzokuhinUnitPrice_02.Name = "txtFuzokuhinUnitPrice_02"
        Me.txtFuzokuhinUnitPrice_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinUnitPrice_02.Size = New System.Drawing.Size(90, 19)
        Me.txtFuzokuhinUnitPrice_02.TabIndex = 180
        Me.txtFuzokuhinUnitPrice_02.Text = "Text3"
        Me.txtFuzokuhinUnitPrice_02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuzokuhinNm_02
        '
        Me.txtFuzokuhinNm_02.AcceptsReturn = True
        Me.txtFuzokuhinNm_02.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinNm_02.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinNm_02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinNm_02.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFuzokuhinNm_02.Location = New System.Drawing.Point(145, 60)
        Me.txtFuzokuhinNm_02.MaxLength = 0
        Me.txtFuzokuhinNm_02.Name = "txtFuzokuhinNm_02"
        Me.txtFuzokuhinNm_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinNm_02.Size = New System.Drawing.Size(165, 19)
        Me.txtFuzokuhinNm_02.TabIndex = 179
        Me.txtFuzokuhinNm_02.TabStop = False
        Me.txtFuzokuhinNm_02.Text = "Text2"
        '
        'txtFuzokuhinCD_02
        '
        Me.txtFuzokuhinCD_02.AcceptsReturn = True
        Me.txtFuzokuhinCD_02.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinCD_02.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinCD_02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinCD_02.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinCD_02.Location = New System.Drawing.Point(115, 60)
        Me.txtFuzokuhinCD_02.MaxLength = 0
        Me.txtFuzokuhinCD_02.Name = "txtFuzokuhinCD_02"
        Me.txtFuzokuhinCD_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinCD_02.Size = New System.Drawing.Size(30, 19)
        Me.txtFuzokuhinCD_02.TabIndex = 178
        Me.txtFuzokuhinCD_02.TabStop = False
        Me.txtFuzokuhinCD_02.Text = "Text1"
        Me.txtFuzokuhinCD_02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFuzokuhinSU_01
        '
        Me.txtFuzokuhinSU_01.AcceptsReturn = True
        Me.txtFuzokuhinSU_01.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinSU_01.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinSU_01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinSU_01.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinSU_01.Location = New System.Drawing.Point(400, 40)
        Me.txtFuzokuhinSU_01.MaxLength = 0
        Me.txtFuzokuhinSU_01.Name = "txtFuzokuhinSU_01"
        Me.txtFuzokuhinSU_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinSU_01.Size = New System.Drawing.Size(40, 19)
        Me.txtFuzokuhinSU_01.TabIndex = 176
        Me.txtFuzokuhinSU_01.Text = "Text4"
        Me.txtFuzokuhinSU_01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuzokuhinUnitPrice_01
        '
        Me.txtFuzokuhinUnitPrice_01.AcceptsReturn = True
        Me.txtFuzokuhinUnitPrice_01.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinUnitPrice_01.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinUnitPrice_01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinUnitPrice_01.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinUnitPrice_01.Location = New System.Drawing.Point(310, 40)
        Me.txtFuzokuhinUnitPrice_01.MaxLength = 0
        Me.txtFuzokuhinUnitPrice_01.Name = "txtFuzokuhinUnitPrice_01"
        Me.txtFuzokuhinUnitPrice_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinUnitPrice_01.Size = New System.Drawing.Size(90, 19)
        Me.txtFuzokuhinUnitPrice_01.TabIndex = 175
        Me.txtFuzokuhinUnitPrice_01.Text = "Text3"
        Me.txtFuzokuhinUnitPrice_01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuzokuhinNm_01
        '
        Me.txtFuzokuhinNm_01.AcceptsReturn = True
        Me.txtFuzokuhinNm_01.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinNm_01.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinNm_01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinNm_01.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFuzokuhinNm_01.Location = New System.Drawing.Point(145, 40)
        Me.txtFuzokuhinNm_01.MaxLength = 0
        Me.txtFuzokuhinNm_01.Name = "txtFuzokuhinNm_01"
        Me.txtFuzokuhinNm_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinNm_01.Size = New System.Drawing.Size(165, 19)
        Me.txtFuzokuhinNm_01.TabIndex = 174
        Me.txtFuzokuhinNm_01.TabStop = False
        Me.txtFuzokuhinNm_01.Text = "Text2"
        '
        'txtFuzokuhinCD_01
        '
        Me.txtFuzokuhinCD_01.AcceptsReturn = True
        Me.txtFuzokuhinCD_01.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinCD_01.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinCD_01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinCD_01.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinCD_01.Location = New System.Drawing.Point(115, 40)
        Me.txtFuzokuhinCD_01.MaxLength = 0
        Me.txtFuzokuhinCD_01.Name = "txtFuzokuhinCD_01"
        Me.txtFuzokuhinCD_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinCD_01.Size = New System.Drawing.Size(30, 19)
        Me.txtFuzokuhinCD_01.TabIndex = 173
        Me.txtFuzokuhinCD_01.TabStop = False
        Me.txtFuzokuhinCD_01.Text = "Text1"
        Me.txtFuzokuhinCD_01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFuzokuhinSU_00
        '
        Me.txtFuzokuhinSU_00.AcceptsReturn = True
        Me.txtFuzokuhinSU_00.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinSU_00.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinSU_00.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinSU_00.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinSU_00.Location = New System.Drawing.Point(400, 20)
        Me.txtFuzokuhinSU_00.MaxLength = 0
        Me.txtFuzokuhinSU_00.Name = "txtFuzokuhinSU_00"
        Me.txtFuzokuhinSU_00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinSU_00.Size = New System.Drawing.Size(40, 19)
        Me.txtFuzokuhinSU_00.TabIndex = 171
        Me.txtFuzokuhinSU_00.Text = "Text4"
        Me.txtFuzokuhinSU_00.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuzokuhinUnitPrice_00
        '
        Me.txtFuzokuhinUnitPrice_00.AcceptsReturn = True
        Me.txtFuzokuhinUnitPrice_00.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinUnitPrice_00.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinUnitPrice_00.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinUnitPrice_00.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinUnitPrice_00.Location = New System.Drawing.Point(310, 20)
        Me.txtFuzokuhinUnitPrice_00.MaxLength = 0
        Me.txtFuzokuhinUnitPrice_00.Name = "txtFuzokuhinUnitPrice_00"
        Me.txtFuzokuhinUnitPrice_00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinUnitPrice_00.Size = New System.Drawing.Size(90, 19)
        Me.txtFuzokuhinUnitPrice_00.TabIndex = 170
        Me.txtFuzokuhinUnitPrice_00.Text = "Text3"
        Me.txtFuzokuhinUnitPrice_00.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFuzokuhinNm_00
        '
        Me.txtFuzokuhinNm_00.AcceptsReturn = True
        Me.txtFuzokuhinNm_00.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinNm_00.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinNm_00.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinNm_00.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtFuzokuhinNm_00.Location = New System.Drawing.Point(145, 20)
        Me.txtFuzokuhinNm_00.MaxLength = 0
        Me.txtFuzokuhinNm_00.Name = "txtFuzokuhinNm_00"
        Me.txtFuzokuhinNm_00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinNm_00.Size = New System.Drawing.Size(165, 19)
        Me.txtFuzokuhinNm_00.TabIndex = 169
        Me.txtFuzokuhinNm_00.TabStop = False
        Me.txtFuzokuhinNm_00.Text = "Text2"
        '
        'txtFuzokuhinCD_00
        '
        Me.txtFuzokuhinCD_00.AcceptsReturn = True
        Me.txtFuzokuhinCD_00.BackColor = System.Drawing.SystemColors.Window
        Me.txtFuzokuhinCD_00.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFuzokuhinCD_00.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFuzokuhinCD_00.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFuzokuhinCD_00.Location = New System.Drawing.Point(115, 20)
        Me.txtFuzokuhinCD_00.MaxLength = 0
        Me.txtFuzokuhinCD_00.Name = "txtFuzokuhinCD_00"
        Me.txtFuzokuhinCD_00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFuzokuhinCD_00.Size = New System.Drawing.Size(30, 19)
        Me.txtFuzokuhinCD_00.TabIndex = 168
        Me.txtFuzokuhinCD_00.TabStop = False
        Me.txtFuzokuhinCD_00.Text = "Text1"
        Me.txtFuzokuhinCD_00.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFuzokuhinMeiKin_17
        '
        Me.lblFuzokuhinMeiKin_17.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_17.Location = New System.Drawing.Point(440, 380)
        Me.lblFuzokuhinMeiKin_17.Name = "lblFuzokuhinMeiKin_17"
        Me.lblFuzokuhinMeiKin_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_17.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_17.TabIndex = 285
        Me.lblFuzokuhinMeiKin_17.Text = "Label8"
        Me.lblFuzokuhinMeiKin_17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_16
        '
        Me.lblFuzokuhinMeiKin_16.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_16.Location = New System.Drawing.Point(440, 360)
        Me.lblFuzokuhinMeiKin_16.Name = "lblFuzokuhinMeiKin_16"
        Me.lblFuzokuhinMeiKin_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_16.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_16.TabIndex = 284
        Me.lblFuzokuhinMeiKin_16.Text = "Label8"
        Me.lblFuzokuhinMeiKin_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_15
        '
        Me.lblFuzokuhinMeiKin_15.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_15.Location = New System.Drawing.Point(440, 340)
        Me.lblFuzokuhinMeiKin_15.Name = "lblFuzokuhinMeiKin_15"
        Me.lblFuzokuhinMeiKin_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_15.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_15.TabIndex = 283
        Me.lblFuzokuhinMeiKin_15.Text = "Label8"
        Me.lblFuzokuhinMeiKin_15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_14
        '
        Me.lblFuzokuhinMeiKin_14.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_14.Location = New System.Drawing.Point(440, 320)
        Me.lblFuzokuhinMeiKin_14.Name = "lblFuzokuhinMeiKin_14"
        Me.lblFuzokuhinMeiKin_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_14.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_14.TabIndex = 282
        Me.lblFuzokuhinMeiKin_14.Text = "Label8"
        Me.lblFuzokuhinMeiKin_14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_13
        '
        Me.lblFuzokuhinMeiKin_13.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_13.Location = New System.Drawing.Point(440, 300)
        Me.lblFuzokuhinMeiKin_13.Name = "lblFuzokuhinMeiKin_13"
        Me.lblFuzokuhinMeiKin_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_13.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_13.TabIndex = 281
        Me.lblFuzokuhinMeiKin_13.Text = "Label8"
        Me.lblFuzokuhinMeiKin_13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_12
        '
        Me.lblFuzokuhinMeiKin_12.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_12.Location = New System.Drawing.Point(440, 280)
        Me.lblFuzokuhinMeiKin_12.Name = "lblFuzokuhinMeiKin_12"
        Me.lblFuzokuhinMeiKin_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_12.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_12.TabIndex = 280
        Me.lblFuzokuhinMeiKin_12.Text = "Label8"
        Me.lblFuzokuhinMeiKin_12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_11
        '
        Me.lblFuzokuhinMeiKin_11.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_11.Location = New System.Drawing.Point(440, 260)
        Me.lblFuzokuhinMeiKin_11.Name = "lblFuzokuhinMeiKin_11"
        Me.lblFuzokuhinMeiKin_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_11.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_11.TabIndex = 279
        Me.lblFuzokuhinMeiKin_11.Text = "Label8"
        Me.lblFuzokuhinMeiKin_11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_10
        '
        Me.lblFuzokuhinMeiKin_10.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_10.Location = New System.Drawing.Point(440, 240)
        Me.lblFuzokuhinMeiKin_10.Name = "lblFuzokuhinMeiKin_10"
        Me.lblFuzokuhinMeiKin_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_10.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_10.TabIndex = 278
        Me.lblFuzokuhinMeiKin_10.Text = "Label8"
        Me.lblFuzokuhinMeiKin_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_09
        '
        Me.lblFuzokuhinMeiKin_09.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_09.Location = New System.Drawing.Point(440, 220)
        Me.lblFuzokuhinMeiKin_09.Name = "lblFuzokuhinMeiKin_09"
        Me.lblFuzokuhinMeiKin_09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_09.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_09.TabIndex = 277
        Me.lblFuzokuhinMeiKin_09.Text = "Label8"
        Me.lblFuzokuhinMeiKin_09.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_08
        '
        Me.lblFuzokuhinMeiKin_08.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_08.Location = New System.Drawing.Point(440, 180)
        Me.lblFuzokuhinMeiKin_08.Name = "lblFuzokuhinMeiKin_08"
        Me.lblFuzokuhinMeiKin_08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_08.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_08.TabIndex = 276
        Me.lblFuzokuhinMeiKin_08.Text = "Label8"
        Me.lblFuzokuhinMeiKin_08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_07
        '
        Me.lblFuzokuhinMeiKin_07.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_07.Location = New System.Drawing.Point(440, 160)
        Me.lblFuzokuhinMeiKin_07.Name = "lblFuzokuhinMeiKin_07"
        Me.lblFuzokuhinMeiKin_07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_07.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_07.TabIndex = 275
        Me.lblFuzokuhinMeiKin_07.Text = "Label8"
        Me.lblFuzokuhinMeiKin_07.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_06
        '
        Me.lblFuzokuhinMeiKin_06.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_06.Location = New System.Drawing.Point(440, 140)
        Me.lblFuzokuhinMeiKin_06.Name = "lblFuzokuhinMeiKin_06"
        Me.lblFuzokuhinMeiKin_06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_06.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_06.TabIndex = 274
        Me.lblFuzokuhinMeiKin_06.Text = "Label8"
        Me.lblFuzokuhinMeiKin_06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_05
        '
        Me.lblFuzokuhinMeiKin_05.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_05.Location = New System.Drawing.Point(440, 120)
        Me.lblFuzokuhinMeiKin_05.Name = "lblFuzokuhinMeiKin_05"
        Me.lblFuzokuhinMeiKin_05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_05.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_05.TabIndex = 273
        Me.lblFuzokuhinMeiKin_05.Text = "Label8"
        Me.lblFuzokuhinMeiKin_05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_04
        '
        Me.lblFuzokuhinMeiKin_04.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_04.Location = New System.Drawing.Point(440, 100)
        Me.lblFuzokuhinMeiKin_04.Name = "lblFuzokuhinMeiKin_04"
        Me.lblFuzokuhinMeiKin_04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_04.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_04.TabIndex = 272
        Me.lblFuzokuhinMeiKin_04.Text = "Label8"
        Me.lblFuzokuhinMeiKin_04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_03
        '
        Me.lblFuzokuhinMeiKin_03.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_03.Location = New System.Drawing.Point(440, 80)
        Me.lblFuzokuhinMeiKin_03.Name = "lblFuzokuhinMeiKin_03"
        Me.lblFuzokuhinMeiKin_03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_03.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_03.TabIndex = 271
        Me.lblFuzokuhinMeiKin_03.Text = "Label8"
        Me.lblFuzokuhinMeiKin_03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_02
        '
        Me.lblFuzokuhinMeiKin_02.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_02.Location = New System.Drawing.Point(440, 60)
        Me.lblFuzokuhinMeiKin_02.Name = "lblFuzokuhinMeiKin_02"
        Me.lblFuzokuhinMeiKin_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_02.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_02.TabIndex = 270
        Me.lblFuzokuhinMeiKin_02.Text = "Label8"
        Me.lblFuzokuhinMeiKin_02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_01
        '
        Me.lblFuzokuhinMeiKin_01.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_01.Location = New System.Drawing.Point(440, 40)
        Me.lblFuzokuhinMeiKin_01.Name = "lblFuzokuhinMeiKin_01"
        Me.lblFuzokuhinMeiKin_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_01.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_01.TabIndex = 269
        Me.lblFuzokuhinMeiKin_01.Text = "Label8"
        Me.lblFuzokuhinMeiKin_01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFuzokuhinMeiKin_00
        '
        Me.lblFuzokuhinMeiKin_00.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuhinMeiKin_00.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuhinMeiKin_00.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuhinMeiKin_00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFuzokuhinMeiKin_00.Location = New System.Drawing.Point(440, 20)
        Me.lblFuzokuhinMeiKin_00.Name = "lblFuzokuhinMeiKin_00"
        Me.lblFuzokuhinMeiKin_00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuhinMeiKin_00.Size = New System.Drawing.Size(90, 20)
        Me.lblFuzokuhinMeiKin_00.TabIndex = 268
        Me.lblFuzokuhinMeiKin_00.Text = "Label8"
        Me.lblFuzokuhinMeiKin_00.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl特別仕様消費税
        '
        Me.lbl特別仕様消費税.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl特別仕様消費税.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl特別仕様消費税.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl特別仕様消費税.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl特別仕様消費税.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl特別仕様消費税.Location = New System.Drawing.Point(670, 260)
        Me.lbl特別仕様消費税.Name = "lbl特別仕様消費税"
        Me.lbl特別仕様消費税.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl特別仕様消費税.Size = New System.Drawing.Size(95, 20)
        Me.lbl特別仕様消費税.TabIndex = 267
        Me.lbl特別仕様消費税.Text = "Label8"
        Me.lbl特別仕様消費税.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(670, 240)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(40, 20)
        Me.Label9.TabIndex = 265
        Me.Label9.Text = "税率"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFuzokuTokubetsuKin
        '
        Me.lblFuzokuTokubetsuKin.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuTokubetsuKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuTokubetsuKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuTokubetsuKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFuzokuTokubetsuKin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFuzokuTokubetsuKin.Location = New System.Drawing.Point(670, 220)
        Me.lblFuzokuTokubetsuKin.Name = "lblFuzokuTokubetsuKin"
        Me.lblFuzokuTokubetsuKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuTokubetsuKin.Size = New System.Drawing.Size(95, 20)
        Me.lblFuzokuTokubetsuKin.TabIndex = 264
        Me.lblFuzokuTokubetsuKin.Text = "Label5"
        Me.lblFuzokuTokubetsuKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(670, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(95, 20)
        Me.Label5.TabIndex = 263
        Me.Label5.Text = "特別仕様合計"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl付属品消費税
        '
        Me.lbl付属品消費税.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl付属品消費税.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl付属品消費税.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl付属品消費税.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl付属品消費税.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl付属品消費税.Location = New System.Drawing.Point(670, 60)
        Me.lbl付属品消費税.Name = "lbl付属品消費税"
        Me.lbl付属品消費税.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl付属品消費税.Size = New System.Drawing.Size(95, 20)
        Me.lbl付属品消費税.TabIndex = 262
        Me.lbl付属品消費税.Text = "Label8"
        Me.lbl付属品消費税.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(670, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.TabIndex = 261
        Me.Label6.Text = "税率"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFuzokuKin
        '
        Me.lblFuzokuKin.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFuzokuKin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuzokuKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFuzokuKin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFuzokuKin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFuzokuKin.Location = New System.Drawing.Point(670, 20)
        Me.lblFuzokuKin.Name = "lblFuzokuKin"
        Me.lblFuzokuKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFuzokuKin.Size = New System.Drawing.Size(95, 20)
        Me.lblFuzokuKin.TabIndex = 260
        Me.lblFuzokuKin.Text = "Label5"
        Me.lblFuzokuKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(670, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 259
        Me.Label4.Text = "付属品合計"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(0, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(310, 20)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "特別仕様明細"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_17
        '
        Me.lbl_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_17.Location = New System.Drawing.Point(0, 380)
        Me.lbl_17.Name = "lbl_17"
        Me.lbl_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_17.Size = New System.Drawing.Size(25, 20)
        Me.lbl_17.TabIndex = 253
        Me.lbl_17.Text = "Label1"
        Me.lbl_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_16
        '
        Me.lbl_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_16.Location = New System.Drawing.Point(0, 360)
        Me.lbl_16.Name = "lbl_16"
        Me.lbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_16.Size = New System.Drawing.Size(25, 20)
        Me.lbl_16.TabIndex = 248
        Me.lbl_16.Text = "Label1"
        Me.lbl_16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_15
        '
        Me.lbl_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_15.Location = New System.Drawing.Point(0, 340)
        Me.lbl_15.Name = "lbl_15"
        Me.lbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_15.Size = New System.Drawing.Size(25, 20)
        Me.lbl_15.TabIndex = 243
        Me.lbl_15.Text = "Label1"
        Me.lbl_15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_14
        '
        Me.lbl_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_14.Location = New System.Drawing.Point(0, 320)
        Me.lbl_14.Name = "lbl_14"
        Me.lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_14.Size = New System.Drawing.Size(25, 20)
        Me.lbl_14.TabIndex = 238
        Me.lbl_14.Text = "Label1"
        Me.lbl_14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_13
        '
        Me.lbl_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_13.Location = New System.Drawing.Point(0, 300)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_13.Size = New System.Drawing.Size(25, 20)
        Me.lbl_13.TabIndex = 233
        Me.lbl_13.Text = "Label1"
        Me.lbl_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_12
        '
        Me.lbl_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_12.Location = New System.Drawing.Point(0, 280)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_12.Size = New System.Drawing.Size(25, 20)
        Me.lbl_12.TabIndex = 228
        Me.lbl_12.Text = "Label1"
        Me.lbl_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_11
        '
        Me.lbl_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_11.Location = New System.Drawing.Point(0, 260)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_11.Size = New System.Drawing.Size(25, 20)
        Me.lbl_11.TabIndex = 223
        Me.lbl_11.Text = "Label1"
        Me.lbl_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_10
        '
        Me.lbl_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_10.Location = New System.Drawing.Point(0, 240)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_10.Size = New System.Drawing.Size(25, 20)
        Me.lbl_10.TabIndex = 218
        Me.lbl_10.Text = "Label1"
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_09
        '
        Me.lbl_09.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_09.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_09.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_09.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_09.Location = New System.Drawing.Point(0, 220)
        Me.lbl_09.Name = "lbl_09"
        Me.lbl_09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_09.Size = New System.Drawing.Size(25, 20)
        Me.lbl_09.TabIndex = 213
        Me.lbl_09.Text = "Label1"
        Me.lbl_09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_08
        '
        Me.lbl_08.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_08.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_08.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_08.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_08.Location = New System.Drawing.Point(0, 180)
        Me.lbl_08.Name = "lbl_08"
        Me.lbl_08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_08.Size = New System.Drawing.Size(25, 20)
        Me.lbl_08.TabIndex = 207
        Me.lbl_08.Text = "Label1"
        Me.lbl_08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_07
        '
        Me.lbl_07.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_07.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_07.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_07.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_07.Location = New System.Drawing.Point(0, 160)
        Me.lbl_07.Name = "lbl_07"
        Me.lbl_07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_07.Size = New System.Drawing.Size(25, 20)
        Me.lbl_07.TabIndex = 202
        Me.lbl_07.Text = "Label1"
        Me.lbl_07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_06
        '
        Me.lbl_06.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_06.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_06.Location = New System.Drawing.Point(0, 140)
        Me.lbl_06.Name = "lbl_06"
        Me.lbl_06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_06.Size = New System.Drawing.Size(25, 20)
        Me.lbl_06.TabIndex = 197
        Me.lbl_06.Text = "Label1"
        Me.lbl_06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_05
        '
        Me.lbl_05.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_05.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_05.Location = New System.Drawing.Point(0, 120)
        Me.lbl_05.Name = "lbl_05"
        Me.lbl_05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_05.Size = New System.Drawing.Size(25, 20)
        Me.lbl_05.TabIndex = 192
        Me.lbl_05.Text = "Label1"
        Me.lbl_05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_04
        '
        Me.lbl_04.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_04.Location = New System.Drawing.Point(0, 100)
        Me.lbl_04.Name = "lbl_04"
        Me.lbl_04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_04.Size = New System.Drawing.Size(25, 20)
        Me.lbl_04.TabIndex = 187
        Me.lbl_04.Text = "Label1"
        Me.lbl_04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_03
        '
        Me.lbl_03.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_03.Location = New System.Drawing.Point(0, 80)
        Me.lbl_03.Name = "lbl_03"
        Me.lbl_03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_03.Size = New System.Drawing.Size(25, 20)
        Me.lbl_03.TabIndex = 182
        Me.lbl_03.Text = "Label1"
        Me.lbl_03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_02
        '
        Me.lbl_02.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_02.Location = New System.Drawing.Point(0, 60)
        Me.lbl_02.Name = "lbl_02"
        Me.lbl_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_02.Size = New System.Drawing.Size(25, 20)
        Me.lbl_02.TabIndex = 177
        Me.lbl_02.Text = "Label1"
        Me.lbl_02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_01
        '
        Me.lbl_01.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_01.Location = New System.Drawing.Point(0, 40)
        Me.lbl_01.Name = "lbl_01"
        Me.lbl_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_01.Size = New System.Drawing.Size(25, 20)
        Me.lbl_01.TabIndex = 172
        Me.lbl_01.Text = "Label1"
        Me.lbl_01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_00
        '
        Me.lbl_00.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_00.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_00.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_00.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_00.Location = New System.Drawing.Point(0, 20)
        Me.lbl_00.Name = "lbl_00"
        Me.lbl_00.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_00.Size = New System.Drawing.Size(25, 20)
        Me.lbl_00.TabIndex = 167
        Me.lbl_00.Text = "Label1"
        Me.lbl_00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTaxInfo
        '
        Me.lblTaxInfo.AutoSize = True
        Me.lblTaxInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTaxInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTaxInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaxInfo.ForeColor = System.Drawing.Color.Red
        Me.lblTaxInfo.Location = New System.Drawing.Point(10, 460)
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaxInfo.Size = New System.Drawing.Size(40, 14)
        Me.lblTaxInfo.TabIndex = 272
        Me.lblTaxInfo.Text = "Label1"
        Me.lblTaxInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Rbtn2TabFalse)
        Me.GroupBox1.Controls.Add(Me.Rbtn1TabTrue)
        Me.GroupBox1.Location = New System.Drawing.Point(630, 460)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(140, 45)
        Me.GroupBox1.TabIndex = 273
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "原単価項目にTAB移動"
        '
        'Rbtn2TabFalse
        '
        Me.Rbtn2TabFalse.AutoSize = True
        Me.Rbtn2TabFalse.Location = New System.Drawing.Point(70, 20)
        Me.Rbtn2TabFalse.Name = "Rbtn2TabFalse"
        Me.Rbtn2TabFalse.Size = New System.Drawing.Size(52, 16)
        Me.Rbtn2TabFalse.TabIndex = 1
        Me.Rbtn2TabFalse.TabStop = True
        Me.Rbtn2TabFalse.Text = "しない"
        Me.Rbtn2TabFalse.UseVisualStyleBackColor = True
        '
        'Rbtn1TabTrue
        '
        Me.Rbtn1TabTrue.AutoSize = True
        Me.Rbtn1TabTrue.Location = New System.Drawing.Point(10, 20)
        Me.Rbtn1TabTrue.Name = "Rbtn1TabTrue"
        Me.Rbtn1TabTrue.Size = New System.Drawing.Size(42, 16)
        Me.Rbtn1TabTrue.TabIndex = 0
        Me.Rbtn1TabTrue.TabStop = True
        Me.Rbtn1TabTrue.Text = "する"
        Me.Rbtn1TabTrue.UseVisualStyleBackColor = True
        '
        'fAccessories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 546)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblTaxInfo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdExit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "fAccessories"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form2"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
