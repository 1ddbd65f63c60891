Partial Class fAccessories
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		'
		'txtFuzokuhinUnitPrice_16
		'
		Me.txtFuzokuhinUnitPrice_16.Name = "txtFuzokuhinUnitPrice_16"
		Me.txtFuzokuhinUnitPrice_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_16.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_16.TabIndex = 251
		Me.txtFuzokuhinUnitPrice_16.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_16
		'
		Me.txtFuzokuhinNm_16.AcceptsReturn = True
		Me.txtFuzokuhinNm_16.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_16.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_16.Location = New System.Drawing.Point(145, 360)
		Me.txtFuzokuhinNm_16.MaxLength = 0
		Me.txtFuzokuhinNm_16.Name = "txtFuzokuhinNm_16"
		Me.txtFuzokuhinNm_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_16.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_16.TabIndex = 250
		Me.txtFuzokuhinNm_16.TabStop = False
		Me.txtFuzokuhinNm_16.Text = "Text2"
		'
		'txtFuzokuhinCD_16
		'
		Me.txtFuzokuhinCD_16.AcceptsReturn = True
		Me.txtFuzokuhinCD_16.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_16.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_16.Location = New System.Drawing.Point(115, 360)
		Me.txtFuzokuhinCD_16.MaxLength = 0
		Me.txtFuzokuhinCD_16.Name = "txtFuzokuhinCD_16"
		Me.txtFuzokuhinCD_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_16.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_16.TabIndex = 249
		Me.txtFuzokuhinCD_16.TabStop = False
		Me.txtFuzokuhinCD_16.Text = "Text1"
		Me.txtFuzokuhinCD_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_15
		'
		Me.txtFuzokuhinSU_15.AcceptsReturn = True
		Me.txtFuzokuhinSU_15.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_15.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_15.Location = New System.Drawing.Point(400, 340)
		Me.txtFuzokuhinSU_15.MaxLength = 0
		Me.txtFuzokuhinSU_15.Name = "txtFuzokuhinSU_15"
		Me.txtFuzokuhinSU_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_15.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_15.TabIndex = 247
		Me.txtFuzokuhinSU_15.Text = "Text4"
		Me.txtFuzokuhinSU_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_15
		'
		Me.txtFuzokuhinUnitPrice_15.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_15.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_15.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_15.Location = New System.Drawing.Point(310, 340)
		Me.txtFuzokuhinUnitPrice_15.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_15.Name = "txtFuzokuhinUnitPrice_15"
		Me.txtFuzokuhinUnitPrice_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_15.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_15.TabIndex = 246
		Me.txtFuzokuhinUnitPrice_15.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_15
		'
		Me.txtFuzokuhinNm_15.AcceptsReturn = True
		Me.txtFuzokuhinNm_15.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_15.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_15.Location = New System.Drawing.Point(145, 340)
		Me.txtFuzokuhinNm_15.MaxLength = 0
		Me.txtFuzokuhinNm_15.Name = "txtFuzokuhinNm_15"
		Me.txtFuzokuhinNm_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_15.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_15.TabIndex = 245
		Me.txtFuzokuhinNm_15.TabStop = False
		Me.txtFuzokuhinNm_15.Text = "Text2"
		'
		'txtFuzokuhinCD_15
		'
		Me.txtFuzokuhinCD_15.AcceptsReturn = True
		Me.txtFuzokuhinCD_15.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_15.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_15.Location = New System.Drawing.Point(115, 340)
		Me.txtFuzokuhinCD_15.MaxLength = 0
		Me.txtFuzokuhinCD_15.Name = "txtFuzokuhinCD_15"
		Me.txtFuzokuhinCD_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_15.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_15.TabIndex = 244
		Me.txtFuzokuhinCD_15.TabStop = False
		Me.txtFuzokuhinCD_15.Text = "Text1"
		Me.txtFuzokuhinCD_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_14
		'
		Me.txtFuzokuhinSU_14.AcceptsReturn = True
		Me.txtFuzokuhinSU_14.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_14.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_14.Location = New System.Drawing.Point(400, 320)
		Me.txtFuzokuhinSU_14.MaxLength = 0
		Me.txtFuzokuhinSU_14.Name = "txtFuzokuhinSU_14"
		Me.txtFuzokuhinSU_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_14.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_14.TabIndex = 242
		Me.txtFuzokuhinSU_14.Text = "Text4"
		Me.txtFuzokuhinSU_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_14
		'
		Me.txtFuzokuhinUnitPrice_14.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_14.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_14.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_14.Location = New System.Drawing.Point(310, 320)
		Me.txtFuzokuhinUnitPrice_14.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_14.Name = "txtFuzokuhinUnitPrice_14"
		Me.txtFuzokuhinUnitPrice_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_14.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_14.TabIndex = 241
		Me.txtFuzokuhinUnitPrice_14.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_14
		'
		Me.txtFuzokuhinNm_14.AcceptsReturn = True
		Me.txtFuzokuhinNm_14.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_14.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_14.Location = New System.Drawing.Point(145, 320)
		Me.txtFuzokuhinNm_14.MaxLength = 0
		Me.txtFuzokuhinNm_14.Name = "txtFuzokuhinNm_14"
		Me.txtFuzokuhinNm_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_14.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_14.TabIndex = 240
		Me.txtFuzokuhinNm_14.TabStop = False
		Me.txtFuzokuhinNm_14.Text = "Text2"
		'
		'txtFuzokuhinCD_14
		'
		Me.txtFuzokuhinCD_14.AcceptsReturn = True
		Me.txtFuzokuhinCD_14.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_14.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_14.Location = New System.Drawing.Point(115, 320)
		Me.txtFuzokuhinCD_14.MaxLength = 0
		Me.txtFuzokuhinCD_14.Name = "txtFuzokuhinCD_14"
		Me.txtFuzokuhinCD_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_14.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_14.TabIndex = 239
		Me.txtFuzokuhinCD_14.TabStop = False
		Me.txtFuzokuhinCD_14.Text = "Text1"
		Me.txtFuzokuhinCD_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_13
		'
		Me.txtFuzokuhinSU_13.AcceptsReturn = True
		Me.txtFuzokuhinSU_13.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_13.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_13.Location = New System.Drawing.Point(400, 300)
		Me.txtFuzokuhinSU_13.MaxLength = 0
		Me.txtFuzokuhinSU_13.Name = "txtFuzokuhinSU_13"
		Me.txtFuzokuhinSU_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_13.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_13.TabIndex = 237
		Me.txtFuzokuhinSU_13.Text = "Text4"
		Me.txtFuzokuhinSU_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_13
		'
		Me.txtFuzokuhinUnitPrice_13.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_13.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_13.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_13.Location = New System.Drawing.Point(310, 300)
		Me.txtFuzokuhinUnitPrice_13.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_13.Name = "txtFuzokuhinUnitPrice_13"
		Me.txtFuzokuhinUnitPrice_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_13.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_13.TabIndex = 236
		Me.txtFuzokuhinUnitPrice_13.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_13
		'
		Me.txtFuzokuhinNm_13.AcceptsReturn = True
		Me.txtFuzokuhinNm_13.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_13.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_13.Location = New System.Drawing.Point(145, 300)
		Me.txtFuzokuhinNm_13.MaxLength = 0
		Me.txtFuzokuhinNm_13.Name = "txtFuzokuhinNm_13"
		Me.txtFuzokuhinNm_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_13.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_13.TabIndex = 235
		Me.txtFuzokuhinNm_13.TabStop = False
		Me.txtFuzokuhinNm_13.Text = "Text2"
		'
		'txtFuzokuhinCD_13
		'
		Me.txtFuzokuhinCD_13.AcceptsReturn = True
		Me.txtFuzokuhinCD_13.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_13.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_13.Location = New System.Drawing.Point(115, 300)
		Me.txtFuzokuhinCD_13.MaxLength = 0
		Me.txtFuzokuhinCD_13.Name = "txtFuzokuhinCD_13"
		Me.txtFuzokuhinCD_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_13.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_13.TabIndex = 234
		Me.txtFuzokuhinCD_13.TabStop = False
		Me.txtFuzokuhinCD_13.Text = "Text1"
		Me.txtFuzokuhinCD_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_12
		'
		Me.txtFuzokuhinSU_12.AcceptsReturn = True
		Me.txtFuzokuhinSU_12.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_12.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_12.Location = New System.Drawing.Point(400, 280)
		Me.txtFuzokuhinSU_12.MaxLength = 0
		Me.txtFuzokuhinSU_12.Name = "txtFuzokuhinSU_12"
		Me.txtFuzokuhinSU_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_12.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_12.TabIndex = 232
		Me.txtFuzokuhinSU_12.Text = "Text4"
		Me.txtFuzokuhinSU_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_12
		'
		Me.txtFuzokuhinUnitPrice_12.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_12.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_12.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_12.Location = New System.Drawing.Point(310, 280)
		Me.txtFuzokuhinUnitPrice_12.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_12.Name = "txtFuzokuhinUnitPrice_12"
		Me.txtFuzokuhinUnitPrice_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_12.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_12.TabIndex = 231
		Me.txtFuzokuhinUnitPrice_12.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_12
		'
		Me.txtFuzokuhinNm_12.AcceptsReturn = True
		Me.txtFuzokuhinNm_12.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_12.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_12.Location = New System.Drawing.Point(145, 280)
		Me.txtFuzokuhinNm_12.MaxLength = 0
		Me.txtFuzokuhinNm_12.Name = "txtFuzokuhinNm_12"
		Me.txtFuzokuhinNm_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_12.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_12.TabIndex = 230
		Me.txtFuzokuhinNm_12.TabStop = False
		Me.txtFuzokuhinNm_12.Text = "Text2"
		'
		'txtFuzokuhinCD_12
		'
		Me.txtFuzokuhinCD_12.AcceptsReturn = True
		Me.txtFuzokuhinCD_12.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_12.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_12.Location = New System.Drawing.Point(115, 280)
		Me.txtFuzokuhinCD_12.MaxLength = 0
		Me.txtFuzokuhinCD_12.Name = "txtFuzokuhinCD_12"
		Me.txtFuzokuhinCD_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_12.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_12.TabIndex = 229
		Me.txtFuzokuhinCD_12.TabStop = False
		Me.txtFuzokuhinCD_12.Text = "Text1"
		Me.txtFuzokuhinCD_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_11
		'
		Me.txtFuzokuhinSU_11.AcceptsReturn = True
		Me.txtFuzokuhinSU_11.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_11.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_11.Location = New System.Drawing.Point(400, 260)
		Me.txtFuzokuhinSU_11.MaxLength = 0
		Me.txtFuzokuhinSU_11.Name = "txtFuzokuhinSU_11"
		Me.txtFuzokuhinSU_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_11.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_11.TabIndex = 227
		Me.txtFuzokuhinSU_11.Text = "Text4"
		Me.txtFuzokuhinSU_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_11
		'
		Me.txtFuzokuhinUnitPrice_11.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_11.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_11.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_11.Location = New System.Drawing.Point(310, 260)
		Me.txtFuzokuhinUnitPrice_11.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_11.Name = "txtFuzokuhinUnitPrice_11"
		Me.txtFuzokuhinUnitPrice_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_11.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_11.TabIndex = 226
		Me.txtFuzokuhinUnitPrice_11.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_11
		'
		Me.txtFuzokuhinNm_11.AcceptsReturn = True
		Me.txtFuzokuhinNm_11.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_11.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_11.Location = New System.Drawing.Point(145, 260)
		Me.txtFuzokuhinNm_11.MaxLength = 0
		Me.txtFuzokuhinNm_11.Name = "txtFuzokuhinNm_11"
		Me.txtFuzokuhinNm_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_11.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_11.TabIndex = 225
		Me.txtFuzokuhinNm_11.TabStop = False
		Me.txtFuzokuhinNm_11.Text = "Text2"
		'
		'txtFuzokuhinCD_11
		'
		Me.txtFuzokuhinCD_11.AcceptsReturn = True
		Me.txtFuzokuhinCD_11.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_11.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_11.Location = New System.Drawing.Point(115, 260)
		Me.txtFuzokuhinCD_11.MaxLength = 0
		Me.txtFuzokuhinCD_11.Name = "txtFuzokuhinCD_11"
		Me.txtFuzokuhinCD_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_11.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_11.TabIndex = 224
		Me.txtFuzokuhinCD_11.TabStop = False
		Me.txtFuzokuhinCD_11.Text = "Text1"
		Me.txtFuzokuhinCD_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_10
		'
		Me.txtFuzokuhinSU_10.AcceptsReturn = True
		Me.txtFuzokuhinSU_10.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_10.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_10.Location = New System.Drawing.Point(400, 240)
		Me.txtFuzokuhinSU_10.MaxLength = 0
		Me.txtFuzokuhinSU_10.Name = "txtFuzokuhinSU_10"
		Me.txtFuzokuhinSU_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_10.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_10.TabIndex = 222
		Me.txtFuzokuhinSU_10.Text = "Text4"
		Me.txtFuzokuhinSU_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_10
		'
		Me.txtFuzokuhinUnitPrice_10.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_10.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_10.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_10.Location = New System.Drawing.Point(310, 240)
		Me.txtFuzokuhinUnitPrice_10.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_10.Name = "txtFuzokuhinUnitPrice_10"
		Me.txtFuzokuhinUnitPrice_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_10.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_10.TabIndex = 221
		Me.txtFuzokuhinUnitPrice_10.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_10
		'
		Me.txtFuzokuhinNm_10.AcceptsReturn = True
		Me.txtFuzokuhinNm_10.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_10.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_10.Location = New System.Drawing.Point(145, 240)
		Me.txtFuzokuhinNm_10.MaxLength = 0
		Me.txtFuzokuhinNm_10.Name = "txtFuzokuhinNm_10"
		Me.txtFuzokuhinNm_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_10.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_10.TabIndex = 220
		Me.txtFuzokuhinNm_10.TabStop = False
		Me.txtFuzokuhinNm_10.Text = "Text2"
		'
		'txtFuzokuhinCD_10
		'
		Me.txtFuzokuhinCD_10.AcceptsReturn = True
		Me.txtFuzokuhinCD_10.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_10.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_10.Location = New System.Drawing.Point(115, 240)
		Me.txtFuzokuhinCD_10.MaxLength = 0
		Me.txtFuzokuhinCD_10.Name = "txtFuzokuhinCD_10"
		Me.txtFuzokuhinCD_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_10.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_10.TabIndex = 219
		Me.txtFuzokuhinCD_10.TabStop = False
		Me.txtFuzokuhinCD_10.Text = "Text1"
		Me.txtFuzokuhinCD_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_09
		'
		Me.txtFuzokuhinSU_09.AcceptsReturn = True
		Me.txtFuzokuhinSU_09.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_09.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_09.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_09.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_09.Location = New System.Drawing.Point(400, 220)
		Me.txtFuzokuhinSU_09.MaxLength = 0
		Me.txtFuzokuhinSU_09.Name = "txtFuzokuhinSU_09"
		Me.txtFuzokuhinSU_09.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_09.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_09.TabIndex = 217
		Me.txtFuzokuhinSU_09.Text = "Text4"
		Me.txtFuzokuhinSU_09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_09
		'
		Me.txtFuzokuhinUnitPrice_09.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_09.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_09.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_09.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_09.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_09.Location = New System.Drawing.Point(310, 220)
		Me.txtFuzokuhinUnitPrice_09.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_09.Name = "txtFuzokuhinUnitPrice_09"
		Me.txtFuzokuhinUnitPrice_09.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_09.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_09.TabIndex = 216
		Me.txtFuzokuhinUnitPrice_09.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_09
		'
		Me.txtFuzokuhinNm_09.AcceptsReturn = True
		Me.txtFuzokuhinNm_09.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_09.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_09.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_09.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_09.Location = New System.Drawing.Point(145, 220)
		Me.txtFuzokuhinNm_09.MaxLength = 0
		Me.txtFuzokuhinNm_09.Name = "txtFuzokuhinNm_09"
		Me.txtFuzokuhinNm_09.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_09.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_09.TabIndex = 215
		Me.txtFuzokuhinNm_09.TabStop = False
		Me.txtFuzokuhinNm_09.Text = "Text2"
		'
		'txtFuzokuhinCD_09
		'
		Me.txtFuzokuhinCD_09.AcceptsReturn = True
		Me.txtFuzokuhinCD_09.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_09.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_09.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_09.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_09.Location = New System.Drawing.Point(115, 220)
		Me.txtFuzokuhinCD_09.MaxLength = 0
		Me.txtFuzokuhinCD_09.Name = "txtFuzokuhinCD_09"
		Me.txtFuzokuhinCD_09.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_09.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_09.TabIndex = 214
		Me.txtFuzokuhinCD_09.TabStop = False
		Me.txtFuzokuhinCD_09.Text = "Text1"
		Me.txtFuzokuhinCD_09.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_08
		'
		Me.txtFuzokuhinSU_08.AcceptsReturn = True
		Me.txtFuzokuhinSU_08.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_08.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_08.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_08.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_08.Location = New System.Drawing.Point(400, 180)
		Me.txtFuzokuhinSU_08.MaxLength = 0
		Me.txtFuzokuhinSU_08.Name = "txtFuzokuhinSU_08"
		Me.txtFuzokuhinSU_08.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_08.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_08.TabIndex = 211
		Me.txtFuzokuhinSU_08.Text = "Text4"
		Me.txtFuzokuhinSU_08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_08
		'
		Me.txtFuzokuhinUnitPrice_08.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_08.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_08.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_08.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_08.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_08.Location = New System.Drawing.Point(310, 180)
		Me.txtFuzokuhinUnitPrice_08.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_08.Name = "txtFuzokuhinUnitPrice_08"
		Me.txtFuzokuhinUnitPrice_08.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_08.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_08.TabIndex = 210
		Me.txtFuzokuhinUnitPrice_08.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_08
		'
		Me.txtFuzokuhinNm_08.AcceptsReturn = True
		Me.txtFuzokuhinNm_08.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_08.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_08.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_08.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_08.Location = New System.Drawing.Point(145, 180)
		Me.txtFuzokuhinNm_08.MaxLength = 0
		Me.txtFuzokuhinNm_08.Name = "txtFuzokuhinNm_08"
		Me.txtFuzokuhinNm_08.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_08.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_08.TabIndex = 209
		Me.txtFuzokuhinNm_08.TabStop = False
		Me.txtFuzokuhinNm_08.Text = "Text2"
		'
		'txtFuzokuhinCD_08
		'
		Me.txtFuzokuhinCD_08.AcceptsReturn = True
		Me.txtFuzokuhinCD_08.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_08.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_08.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_08.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_08.Location = New System.Drawing.Point(115, 180)
		Me.txtFuzokuhinCD_08.MaxLength = 0
		Me.txtFuzokuhinCD_08.Name = "txtFuzokuhinCD_08"
		Me.txtFuzokuhinCD_08.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_08.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_08.TabIndex = 208
		Me.txtFuzokuhinCD_08.TabStop = False
		Me.txtFuzokuhinCD_08.Text = "Text1"
		Me.txtFuzokuhinCD_08.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_07
		'
		Me.txtFuzokuhinSU_07.AcceptsReturn = True
		Me.txtFuzokuhinSU_07.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_07.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_07.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_07.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_07.Location = New System.Drawing.Point(400, 160)
		Me.txtFuzokuhinSU_07.MaxLength = 0
		Me.txtFuzokuhinSU_07.Name = "txtFuzokuhinSU_07"
		Me.txtFuzokuhinSU_07.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_07.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_07.TabIndex = 206
		Me.txtFuzokuhinSU_07.Text = "Text4"
		Me.txtFuzokuhinSU_07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_07
		'
		Me.txtFuzokuhinUnitPrice_07.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_07.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_07.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_07.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_07.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_07.Location = New System.Drawing.Point(310, 160)
		Me.txtFuzokuhinUnitPrice_07.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_07.Name = "txtFuzokuhinUnitPrice_07"
		Me.txtFuzokuhinUnitPrice_07.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_07.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_07.TabIndex = 205
		Me.txtFuzokuhinUnitPrice_07.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_07
		'
		Me.txtFuzokuhinNm_07.AcceptsReturn = True
		Me.txtFuzokuhinNm_07.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_07.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_07.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_07.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_07.Location = New System.Drawing.Point(145, 160)
		Me.txtFuzokuhinNm_07.MaxLength = 0
		Me.txtFuzokuhinNm_07.Name = "txtFuzokuhinNm_07"
		Me.txtFuzokuhinNm_07.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_07.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_07.TabIndex = 204
		Me.txtFuzokuhinNm_07.TabStop = False
		Me.txtFuzokuhinNm_07.Text = "Text2"
		'
		'txtFuzokuhinCD_07
		'
		Me.txtFuzokuhinCD_07.AcceptsReturn = True
		Me.txtFuzokuhinCD_07.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_07.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_07.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_07.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_07.Location = New System.Drawing.Point(115, 160)
		Me.txtFuzokuhinCD_07.MaxLength = 0
		Me.txtFuzokuhinCD_07.Name = "txtFuzokuhinCD_07"
		Me.txtFuzokuhinCD_07.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_07.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_07.TabIndex = 203
		Me.txtFuzokuhinCD_07.TabStop = False
		Me.txtFuzokuhinCD_07.Text = "Text1"
		Me.txtFuzokuhinCD_07.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_06
		'
		Me.txtFuzokuhinSU_06.AcceptsReturn = True
		Me.txtFuzokuhinSU_06.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_06.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_06.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_06.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_06.Location = New System.Drawing.Point(400, 140)
		Me.txtFuzokuhinSU_06.MaxLength = 0
		Me.txtFuzokuhinSU_06.Name = "txtFuzokuhinSU_06"
		Me.txtFuzokuhinSU_06.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_06.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_06.TabIndex = 201
		Me.txtFuzokuhinSU_06.Text = "Text4"
		Me.txtFuzokuhinSU_06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_06
		'
		Me.txtFuzokuhinUnitPrice_06.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_06.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_06.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_06.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_06.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_06.Location = New System.Drawing.Point(310, 140)
		Me.txtFuzokuhinUnitPrice_06.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_06.Name = "txtFuzokuhinUnitPrice_06"
		Me.txtFuzokuhinUnitPrice_06.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_06.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_06.TabIndex = 200
		Me.txtFuzokuhinUnitPrice_06.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_06
		'
		Me.txtFuzokuhinNm_06.AcceptsReturn = True
		Me.txtFuzokuhinNm_06.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_06.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_06.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_06.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_06.Location = New System.Drawing.Point(145, 140)
		Me.txtFuzokuhinNm_06.MaxLength = 0
		Me.txtFuzokuhinNm_06.Name = "txtFuzokuhinNm_06"
		Me.txtFuzokuhinNm_06.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_06.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_06.TabIndex = 199
		Me.txtFuzokuhinNm_06.TabStop = False
		Me.txtFuzokuhinNm_06.Text = "Text2"
		'
		'txtFuzokuhinCD_06
		'
		Me.txtFuzokuhinCD_06.AcceptsReturn = True
		Me.txtFuzokuhinCD_06.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_06.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_06.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_06.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_06.Location = New System.Drawing.Point(115, 140)
		Me.txtFuzokuhinCD_06.MaxLength = 0
		Me.txtFuzokuhinCD_06.Name = "txtFuzokuhinCD_06"
		Me.txtFuzokuhinCD_06.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_06.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_06.TabIndex = 198
		Me.txtFuzokuhinCD_06.TabStop = False
		Me.txtFuzokuhinCD_06.Text = "Text1"
		Me.txtFuzokuhinCD_06.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_05
		'
		Me.txtFuzokuhinSU_05.AcceptsReturn = True
		Me.txtFuzokuhinSU_05.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_05.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_05.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_05.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_05.Location = New System.Drawing.Point(400, 120)
		Me.txtFuzokuhinSU_05.MaxLength = 0
		Me.txtFuzokuhinSU_05.Name = "txtFuzokuhinSU_05"
		Me.txtFuzokuhinSU_05.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_05.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_05.TabIndex = 196
		Me.txtFuzokuhinSU_05.Text = "Text4"
		Me.txtFuzokuhinSU_05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_05
		'
		Me.txtFuzokuhinUnitPrice_05.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_05.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_05.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_05.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_05.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_05.Location = New System.Drawing.Point(310, 120)
		Me.txtFuzokuhinUnitPrice_05.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_05.Name = "txtFuzokuhinUnitPrice_05"
		Me.txtFuzokuhinUnitPrice_05.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_05.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_05.TabIndex = 195
		Me.txtFuzokuhinUnitPrice_05.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_05
		'
		Me.txtFuzokuhinNm_05.AcceptsReturn = True
		Me.txtFuzokuhinNm_05.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_05.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_05.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_05.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_05.Location = New System.Drawing.Point(145, 120)
		Me.txtFuzokuhinNm_05.MaxLength = 0
		Me.txtFuzokuhinNm_05.Name = "txtFuzokuhinNm_05"
		Me.txtFuzokuhinNm_05.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_05.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_05.TabIndex = 194
		Me.txtFuzokuhinNm_05.TabStop = False
		Me.txtFuzokuhinNm_05.Text = "Text2"
		'
		'txtFuzokuhinCD_05
		'
		Me.txtFuzokuhinCD_05.AcceptsReturn = True
		Me.txtFuzokuhinCD_05.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_05.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_05.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_05.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_05.Location = New System.Drawing.Point(115, 120)
		Me.txtFuzokuhinCD_05.MaxLength = 0
		Me.txtFuzokuhinCD_05.Name = "txtFuzokuhinCD_05"
		Me.txtFuzokuhinCD_05.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_05.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_05.TabIndex = 193
		Me.txtFuzokuhinCD_05.TabStop = False
		Me.txtFuzokuhinCD_05.Text = "Text1"
		Me.txtFuzokuhinCD_05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_04
		'
		Me.txtFuzokuhinSU_04.AcceptsReturn = True
		Me.txtFuzokuhinSU_04.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_04.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_04.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_04.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_04.Location = New System.Drawing.Point(400, 100)
		Me.txtFuzokuhinSU_04.MaxLength = 0
		Me.txtFuzokuhinSU_04.Name = "txtFuzokuhinSU_04"
		Me.txtFuzokuhinSU_04.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_04.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_04.TabIndex = 191
		Me.txtFuzokuhinSU_04.Text = "Text4"
		Me.txtFuzokuhinSU_04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_04
		'
		Me.txtFuzokuhinUnitPrice_04.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_04.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_04.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_04.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_04.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_04.Location = New System.Drawing.Point(310, 100)
		Me.txtFuzokuhinUnitPrice_04.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_04.Name = "txtFuzokuhinUnitPrice_04"
		Me.txtFuzokuhinUnitPrice_04.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_04.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_04.TabIndex = 190
		Me.txtFuzokuhinUnitPrice_04.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_04
		'
		Me.txtFuzokuhinNm_04.AcceptsReturn = True
		Me.txtFuzokuhinNm_04.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_04.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_04.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_04.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_04.Location = New System.Drawing.Point(145, 100)
		Me.txtFuzokuhinNm_04.MaxLength = 0
		Me.txtFuzokuhinNm_04.Name = "txtFuzokuhinNm_04"
		Me.txtFuzokuhinNm_04.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_04.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_04.TabIndex = 189
		Me.txtFuzokuhinNm_04.TabStop = False
		Me.txtFuzokuhinNm_04.Text = "Text2"
		'
		'txtFuzokuhinCD_04
		'
		Me.txtFuzokuhinCD_04.AcceptsReturn = True
		Me.txtFuzokuhinCD_04.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_04.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_04.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_04.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_04.Location = New System.Drawing.Point(115, 100)
		Me.txtFuzokuhinCD_04.MaxLength = 0
		Me.txtFuzokuhinCD_04.Name = "txtFuzokuhinCD_04"
		Me.txtFuzokuhinCD_04.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_04.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_04.TabIndex = 188
		Me.txtFuzokuhinCD_04.TabStop = False
		Me.txtFuzokuhinCD_04.Text = "Text1"
		Me.txtFuzokuhinCD_04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_03
		'
		Me.txtFuzokuhinSU_03.AcceptsReturn = True
		Me.txtFuzokuhinSU_03.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_03.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_03.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_03.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_03.Location = New System.Drawing.Point(400, 80)
		Me.txtFuzokuhinSU_03.MaxLength = 0
		Me.txtFuzokuhinSU_03.Name = "txtFuzokuhinSU_03"
		Me.txtFuzokuhinSU_03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinSU_03.Size = New System.Drawing.Size(40, 19)
		Me.txtFuzokuhinSU_03.TabIndex = 186
		Me.txtFuzokuhinSU_03.Text = "Text4"
		Me.txtFuzokuhinSU_03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinUnitPrice_03
		'
		Me.txtFuzokuhinUnitPrice_03.AcceptsReturn = True
		Me.txtFuzokuhinUnitPrice_03.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinUnitPrice_03.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinUnitPrice_03.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinUnitPrice_03.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinUnitPrice_03.Location = New System.Drawing.Point(310, 80)
		Me.txtFuzokuhinUnitPrice_03.MaxLength = 0
		Me.txtFuzokuhinUnitPrice_03.Name = "txtFuzokuhinUnitPrice_03"
		Me.txtFuzokuhinUnitPrice_03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinUnitPrice_03.Size = New System.Drawing.Size(90, 19)
		Me.txtFuzokuhinUnitPrice_03.TabIndex = 185
		Me.txtFuzokuhinUnitPrice_03.Text = "Text3"
		Me.txtFuzokuhinUnitPrice_03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFuzokuhinNm_03
		'
		Me.txtFuzokuhinNm_03.AcceptsReturn = True
		Me.txtFuzokuhinNm_03.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinNm_03.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinNm_03.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinNm_03.ImeMode = System.Windows.Forms.ImeMode.Hiragana
		Me.txtFuzokuhinNm_03.Location = New System.Drawing.Point(145, 80)
		Me.txtFuzokuhinNm_03.MaxLength = 0
		Me.txtFuzokuhinNm_03.Name = "txtFuzokuhinNm_03"
		Me.txtFuzokuhinNm_03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinNm_03.Size = New System.Drawing.Size(165, 19)
		Me.txtFuzokuhinNm_03.TabIndex = 184
		Me.txtFuzokuhinNm_03.TabStop = False
		Me.txtFuzokuhinNm_03.Text = "Text2"
		'
		'txtFuzokuhinCD_03
		'
		Me.txtFuzokuhinCD_03.AcceptsReturn = True
		Me.txtFuzokuhinCD_03.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinCD_03.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinCD_03.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinCD_03.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinCD_03.Location = New System.Drawing.Point(115, 80)
		Me.txtFuzokuhinCD_03.MaxLength = 0
		Me.txtFuzokuhinCD_03.Name = "txtFuzokuhinCD_03"
		Me.txtFuzokuhinCD_03.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFuzokuhinCD_03.Size = New System.Drawing.Size(30, 19)
		Me.txtFuzokuhinCD_03.TabIndex = 183
		Me.txtFuzokuhinCD_03.TabStop = False
		Me.txtFuzokuhinCD_03.Text = "Text1"
		Me.txtFuzokuhinCD_03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFuzokuhinSU_02
		'
		Me.txtFuzokuhinSU_02.AcceptsReturn = True
		Me.txtFuzokuhinSU_02.BackColor = System.Drawing.SystemColors.Window
		Me.txtFuzokuhinSU_02.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFuzokuhinSU_02.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFuzokuhinSU_02.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFuzokuhinSU_02.Location = New System.Drawing.Point(400, 60)
		Me.txtFuzokuhinSU_02.MaxLength = 0
		Me.txtFuzokuhinSU_02.Name = "txtFuzokuhinSU_02"
		Me.txtFuzokuhinSU_02.RightToLeft = System.Windows.Forms.RightToLeft.No
	End Sub
#End Region 
End Class
