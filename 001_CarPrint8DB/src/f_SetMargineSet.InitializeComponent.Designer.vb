Partial Class f_SetMargineSet
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtMargineSet_14 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_13 = New System.Windows.Forms.TextBox
        Me.txtGradeWidth16 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_12 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_11 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_10 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_09 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_08 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_07 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_06 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_05 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_04 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_03 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_02 = New System.Windows.Forms.TextBox
        Me.txtMargineSet_01 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.lbl14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lbl18 = New System.Windows.Forms.Label
        Me.lbl18_2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LabelX = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl18_3 = New System.Windows.Forms.Label
        Me.lbl13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txt15 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.CmdExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RbtnDateOutEst1No = New System.Windows.Forms.RadioButton
        Me.RbtnDateOutEst0Yes = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RbtnDateOutOdr1No = New System.Windows.Forms.RadioButton
        Me.RbtnDateOutOdr0Yes = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt23 = New System.Windows.Forms.TextBox
        Me.txt24 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Rbtn_A4OrderNo0 = New System.Windows.Forms.RadioButton
        Me.Rbtn_A4OrderYes1 = New System.Windows.Forms.RadioButton
        Me.txt25 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RbtnOrderBoldFalse = New System.Windows.Forms.RadioButton
        Me.RbtnOrderBoldTrue = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtEstSagakuMoji_1_19 = New System.Windows.Forms.TextBox
        Me.txtEstSagakuMoji_0_18 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.RbtnEstSagakuFalse = New System.Windows.Forms.RadioButton
        Me.RbtnEstSagakuTrue = New System.Windows.Forms.RadioButton
        Me.txt17 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtOdrSagakuMoji_2_22 = New System.Windows.Forms.TextBox
        Me.txtOdrSagakuMoji_1_21 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.RbtnOdrSagakuFalse = New System.Windows.Forms.RadioButton
        Me.RbtnOdrSagakuTrue = New System.Windows.Forms.RadioButton
        Me.txt20 = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RbtnEstCashBoldFalse = New System.Windows.Forms.RadioButton
        Me.RbtnEstCashBoldTrue = New System.Windows.Forms.RadioButton
        Me.txt26 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Rbtn_EstJunbiCashFalse0 = New System.Windows.Forms.RadioButton
        Me.Rbtn_EstJunbiCashTrue1 = New System.Windows.Forms.RadioButton
        Me.Label24 = New System.Windows.Forms.Label
        Me.txt27 = New System.Windows.Forms.TextBox
        Me.CmbShinChuKbnNm = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt28 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.GrpOrderRptType = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.BtnOrderRptType2 = New System.Windows.Forms.Button
        Me.BtnOrderRptType1 = New System.Windows.Forms.Button
        Me.RbtnOrderRptType2 = New System.Windows.Forms.RadioButton
        Me.txt29 = New System.Windows.Forms.TextBox
        Me.RbtnOrderRptType1 = New System.Windows.Forms.RadioButton
        Me.Label31 = New System.Windows.Forms.Label
        Me.GrpZeroYenOutForm = New System.Windows.Forms.GroupBox
        Me.txt30 = New System.Windows.Forms.TextBox
        Me.RbtnZeroYenOutForm2Zero = New System.Windows.Forms.RadioButton
        Me.RbtnZeroYenOutForm1Space = New System.Windows.Forms.RadioButton
        Me.Label36 = New System.Windows.Forms.Label
        Me.GrpInvoiceNoCarOrderRpt = New System.Windows.Forms.GroupBox
        Me.txt31 = New System.Windows.Forms.TextBox
        Me.Rbtn0ZeroYenOutForm = New System.Windows.Forms.RadioButton
        Me.Rbtn1ZeroYenOutForm = New System.Windows.Forms.RadioButton
        Me.Label37 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GrpOrderRptType.SuspendLayout()
        Me.GrpZeroYenOutForm.SuspendLayout()
        Me.GrpInvoiceNoCarOrderRpt.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMargineSet_14
        '
        Me.txtMargineSet_14.AcceptsReturn = True
        Me.txtMargineSet_14.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMargineSet_14.ForeColor = System.Drawing.Color.Blue
        Me.txtMargineSet_14.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMargineSet_14.Location = New System.Drawing.Point(233, 95)
        Me.txtMargineSet_14.MaxLength = 0
        Me.txtMargineSet_14.Name = "txtMargineSet_14"
        Me.txtMargineSet_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_14.Size = New System.Drawing.Size(424, 20)
        Me.txtMargineSet_14.TabIndex = 28
        Me.txtMargineSet_14.Text = "Text1"
        Me.ToolTip1.SetToolTip(Me.txtMargineSet_14, "例）お見積書")
        '
        'txtMargineSet_13
        '
        Me.txtMargineSet_13.AcceptsReturn = True
        Me.txtMargineSet_13.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMargineSet_13.ForeColor = System.Drawing.Color.Blue
        Me.txtMargineSet_13.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMargineSet_13.Location = New System.Drawing.Point(233, 75)
        Me.txtMargineSet_13.MaxLength = 0
        Me.txtMargineSet_13.Name = "txtMargineSet_13"
        Me.txtMargineSet_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_13.Size = New System.Drawing.Size(150, 20)
        Me.txtMargineSet_13.TabIndex = 27
        Me.txtMargineSet_13.Text = "１２３４５６７８９０"
        Me.ToolTip1.SetToolTip(Me.txtMargineSet_13, "例）お見積書")
        '
        'txtGradeWidth16
        '
        Me.txtGradeWidth16.AcceptsReturn = True
        Me.txtGradeWidth16.BackColor = System.Drawing.SystemColors.Window
        Me.txtGradeWidth16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGradeWidth16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGradeWidth16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGradeWidth16.Location = New System.Drawing.Point(608, 29)
        Me.txtGradeWidth16.MaxLength = 0
        Me.txtGradeWidth16.Name = "txtGradeWidth16"
        Me.txtGradeWidth16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGradeWidth16.Size = New System.Drawing.Size(54, 19)
        Me.txtGradeWidth16.TabIndex = 35
        Me.txtGradeWidth16.Text = "Text1"
        Me.txtGradeWidth16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGradeWidth16.Visible = False
        '
        'txtMargineSet_12
        '
        Me.txtMargineSet_12.AcceptsReturn = True
        Me.txtMargineSet_12.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMargineSet_12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_12.Location = New System.Drawing.Point(355, 53)
        Me.txtMargineSet_12.MaxLength = 0
        Me.txtMargineSet_12.Name = "txtMargineSet_12"
        Me.txtMargineSet_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_12.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_12.TabIndex = 22
        Me.txtMargineSet_12.Text = "Text1"
        Me.txtMargineSet_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_12.Visible = False
        '
        'txtMargineSet_11
        '
        Me.txtMargineSet_11.AcceptsReturn = True
        Me.txtMargineSet_11.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMargineSet_11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_11.Location = New System.Drawing.Point(355, 33)
        Me.txtMargineSet_11.MaxLength = 0
        Me.txtMargineSet_11.Name = "txtMargineSet_11"
        Me.txtMargineSet_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_11.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_11.TabIndex = 21
        Me.txtMargineSet_11.Text = "Text1"
        Me.txtMargineSet_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_11.Visible = False
        '
        'txtMargineSet_10
        '
        Me.txtMargineSet_10.AcceptsReturn = True
        Me.txtMargineSet_10.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMargineSet_10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_10.Location = New System.Drawing.Point(355, 13)
        Me.txtMargineSet_10.MaxLength = 0
        Me.txtMargineSet_10.Name = "txtMargineSet_10"
        Me.txtMargineSet_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_10.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_10.TabIndex = 20
        Me.txtMargineSet_10.Text = "Text1"
        Me.txtMargineSet_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_10.Visible = False
        '
        'txtMargineSet_09
        '
        Me.txtMargineSet_09.AcceptsReturn = True
        Me.txtMargineSet_09.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_09.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_09.ForeColor = System.Drawing.Color.Blue
        Me.txtMargineSet_09.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_09.Location = New System.Drawing.Point(268, 53)
        Me.txtMargineSet_09.MaxLength = 0
        Me.txtMargineSet_09.Name = "txtMargineSet_09"
        Me.txtMargineSet_09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_09.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_09.TabIndex = 19
        Me.txtMargineSet_09.Text = "Text1"
        Me.txtMargineSet_09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_09.Visible = False
        '
        'txtMargineSet_08
        '
        Me.txtMargineSet_08.AcceptsReturn = True
        Me.txtMargineSet_08.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_08.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_08.ForeColor = System.Drawing.Color.Blue
        Me.txtMargineSet_08.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_08.Location = New System.Drawing.Point(268, 33)
        Me.txtMargineSet_08.MaxLength = 0
        Me.txtMargineSet_08.Name = "txtMargineSet_08"
        Me.txtMargineSet_08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_08.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_08.TabIndex = 18
        Me.txtMargineSet_08.Text = "Text1"
        Me.txtMargineSet_08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_08.Visible = False
        '
        'txtMargineSet_07
        '
        Me.txtMargineSet_07.AcceptsReturn = True
        Me.txtMargineSet_07.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_07.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_07.ForeColor = System.Drawing.Color.Blue
        Me.txtMargineSet_07.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_07.Location = New System.Drawing.Point(268, 13)
        Me.txtMargineSet_07.MaxLength = 0
        Me.txtMargineSet_07.Name = "txtMargineSet_07"
        Me.txtMargineSet_07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_07.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_07.TabIndex = 17
        Me.txtMargineSet_07.Text = "Text1"
        Me.txtMargineSet_07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_07.Visible = False
        '
        'txtMargineSet_06
        '
        Me.txtMargineSet_06.AcceptsReturn = True
        Me.txtMargineSet_06.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_06.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMargineSet_06.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_06.Location = New System.Drawing.Point(182, 53)
        Me.txtMargineSet_06.MaxLength = 0
        Me.txtMargineSet_06.Name = "txtMargineSet_06"
        Me.txtMargineSet_06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_06.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_06.TabIndex = 5
        Me.txtMargineSet_06.Text = "Text1"
        Me.txtMargineSet_06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_06.Visible = False
        '
        'txtMargineSet_05
        '
        Me.txtMargineSet_05.AcceptsReturn = True
        Me.txtMargineSet_05.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_05.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMargineSet_05.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_05.Location = New System.Drawing.Point(182, 33)
        Me.txtMargineSet_05.MaxLength = 0
        Me.txtMargineSet_05.Name = "txtMargineSet_05"
        Me.txtMargineSet_05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_05.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_05.TabIndex = 4
        Me.txtMargineSet_05.Text = "Text1"
        Me.txtMargineSet_05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_05.Visible = False
        '
        'txtMargineSet_04
        '
        Me.txtMargineSet_04.AcceptsReturn = True
        Me.txtMargineSet_04.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_04.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtMargineSet_04.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_04.Location = New System.Drawing.Point(182, 13)
        Me.txtMargineSet_04.MaxLength = 0
        Me.txtMargineSet_04.Name = "txtMargineSet_04"
        Me.txtMargineSet_04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_04.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_04.TabIndex = 3
        Me.txtMargineSet_04.Text = "Text1"
        Me.txtMargineSet_04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_04.Visible = False
        '
        'txtMargineSet_03
        '
        Me.txtMargineSet_03.AcceptsReturn = True
        Me.txtMargineSet_03.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_03.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_03.ForeColor = System.Drawing.Color.Blue
        Me.txtMargineSet_03.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_03.Location = New System.Drawing.Point(95, 53)
        Me.txtMargineSet_03.MaxLength = 0
        Me.txtMargineSet_03.Name = "txtMargineSet_03"
        Me.txtMargineSet_03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_03.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_03.TabIndex = 2
        Me.txtMargineSet_03.Text = "Text1"
        Me.txtMargineSet_03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_03.Visible = False
        '
        'txtMargineSet_02
        '
        Me.txtMargineSet_02.AcceptsReturn = True
        Me.txtMargineSet_02.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_02.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_02.ForeColor = System.Drawing.Color.Blue
        Me.txtMargineSet_02.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_02.Location = New System.Drawing.Point(95, 33)
        Me.txtMargineSet_02.MaxLength = 0
        Me.txtMargineSet_02.Name = "txtMargineSet_02"
        Me.txtMargineSet_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_02.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_02.TabIndex = 1
        Me.txtMargineSet_02.Text = "Text1"
        Me.txtMargineSet_02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_02.Visible = False
        '
        'txtMargineSet_01
        '
        Me.txtMargineSet_01.AcceptsReturn = True
        Me.txtMargineSet_01.BackColor = System.Drawing.SystemColors.Window
        Me.txtMargineSet_01.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMargineSet_01.ForeColor = System.Drawing.Color.Blue
        Me.txtMargineSet_01.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMargineSet_01.Location = New System.Drawing.Point(95, 13)
        Me.txtMargineSet_01.MaxLength = 0
        Me.txtMargineSet_01.Name = "txtMargineSet_01"
        Me.txtMargineSet_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMargineSet_01.Size = New System.Drawing.Size(87, 19)
        Me.txtMargineSet_01.TabIndex = 0
        Me.txtMargineSet_01.Text = "Text1"
        Me.txtMargineSet_01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMargineSet_01.Visible = False
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(536, 118)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(234, 13)
        Me.Label51.TabIndex = 93
        Me.Label51.Text = "２５文字まで設定できます"
        '
        'lbl14
        '
        Me.lbl14.BackColor = System.Drawing.Color.Transparent
        Me.lbl14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl14.Location = New System.Drawing.Point(8, 95)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl14.Size = New System.Drawing.Size(220, 20)
        Me.lbl14.TabIndex = 91
        Me.lbl14.Text = "Ａ４白紙見積のタイトル左下の文字列"
        Me.lbl14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(398, 75)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(140, 20)
        Me.Label18.TabIndex = 90
        Me.Label18.Text = "10文字まで設定できます"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl18
        '
        Me.lbl18.BackColor = System.Drawing.Color.Transparent
        Me.lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl18.Location = New System.Drawing.Point(462, 21)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl18.Size = New System.Drawing.Size(133, 13)
        Me.lbl18.TabIndex = 72
        Me.lbl18.Text = "グレード欄出力幅"
        Me.lbl18.Visible = False
        '
        'lbl18_2
        '
        Me.lbl18_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl18_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl18_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl18_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl18_2.Location = New System.Drawing.Point(462, 37)
        Me.lbl18_2.Name = "lbl18_2"
        Me.lbl18_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl18_2.Size = New System.Drawing.Size(133, 13)
        Me.lbl18_2.TabIndex = 71
        Me.lbl18_2.Text = "※初期値は18です"
        Me.lbl18_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl18_2.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(269, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(173, 20)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Ａ４白紙"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label10.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(96, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(173, 20)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "専用用紙"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label9.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(9, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(87, 20)
        Me.Label8.TabIndex = 14
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(269, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(87, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "見積書"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label7.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(356, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(87, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "注文書"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(9, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(87, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label6.Visible = False
        '
        'LabelX
        '
        Me.LabelX.BackColor = System.Drawing.SystemColors.Control
        Me.LabelX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelX.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX.Location = New System.Drawing.Point(8, 52)
        Me.LabelX.Name = "LabelX"
        Me.LabelX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelX.Size = New System.Drawing.Size(87, 20)
        Me.LabelX.TabIndex = 10
        Me.LabelX.Text = "行間(Twip)"
        Me.LabelX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelX.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(87, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "左余白(mm)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(183, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(87, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "注文書"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(87, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "上余白(mm)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(96, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(87, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "見積書"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.Visible = False
        '
        'lbl18_3
        '
        Me.lbl18_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl18_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl18_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl18_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl18_3.Location = New System.Drawing.Point(449, 12)
        Me.lbl18_3.Name = "lbl18_3"
        Me.lbl18_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl18_3.Size = New System.Drawing.Size(214, 43)
        Me.lbl18_3.TabIndex = 73
        Me.lbl18_3.Visible = False
        '
        'lbl13
        '
        Me.lbl13.BackColor = System.Drawing.Color.Transparent
        Me.lbl13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl13.Location = New System.Drawing.Point(8, 75)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl13.Size = New System.Drawing.Size(220, 20)
        Me.lbl13.TabIndex = 88
        Me.lbl13.Text = "Ａ４白紙見積のタイトル文字列"
        Me.lbl13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(453, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(120, 12)
        Me.Label11.TabIndex = 94
        Me.Label11.Text = "←1行目から12行目まで"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label11.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(548, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 96
        Me.Label13.Text = "←13行目"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label13.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(658, 95)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "←14行目"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label14.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(97, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(53, 12)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "↓15行目"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label15.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(474, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 99
        Me.Label25.Text = "↓16行目"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label25.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(398, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(53, 12)
        Me.Label27.TabIndex = 100
        Me.Label27.Text = "←17行目"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(398, 55)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(53, 12)
        Me.Label28.TabIndex = 101
        Me.Label28.Text = "←19行目"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label28.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(398, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 102
        Me.Label29.Text = "←18行目"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label29.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(398, 35)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(53, 12)
        Me.Label32.TabIndex = 105
        Me.Label32.Text = "←21行目"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label32.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Location = New System.Drawing.Point(398, 55)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(53, 12)
        Me.Label34.TabIndex = 104
        Me.Label34.Text = "←22行目"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label34.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(398, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 103
        Me.Label35.Text = "←20行目"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label35.Visible = False
        '
        'txt15
        '
        Me.txt15.AcceptsReturn = True
        Me.txt15.BackColor = System.Drawing.SystemColors.Window
        Me.txt15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt15.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt15.Location = New System.Drawing.Point(157, 0)
        Me.txt15.MaxLength = 0
        Me.txt15.Name = "txt15"
        Me.txt15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt15.Size = New System.Drawing.Size(54, 19)
        Me.txt15.TabIndex = 106
        Me.txt15.Text = "Text1"
        Me.txt15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt15.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(343, 302)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(234, 13)
        Me.Label20.TabIndex = 110
        Me.Label20.Text = "↑１０文字(20バイト)まで設定できます"
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(702, 513)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(70, 25)
        Me.CmdExit.TabIndex = 111
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbtnDateOutEst1No)
        Me.GroupBox1.Controls.Add(Me.RbtnDateOutEst0Yes)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(8, 255)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(190, 40)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "見積書右肩にシステム日付を出力"
        '
        'RbtnDateOutEst1No
        '
        Me.RbtnDateOutEst1No.AutoSize = True
        Me.RbtnDateOutEst1No.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnDateOutEst1No.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnDateOutEst1No.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnDateOutEst1No.Location = New System.Drawing.Point(90, 16)
        Me.RbtnDateOutEst1No.Name = "RbtnDateOutEst1No"
        Me.RbtnDateOutEst1No.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnDateOutEst1No.Size = New System.Drawing.Size(52, 16)
        Me.RbtnDateOutEst1No.TabIndex = 38
        Me.RbtnDateOutEst1No.TabStop = True
        Me.RbtnDateOutEst1No.Text = "しない"
        Me.RbtnDateOutEst1No.UseVisualStyleBackColor = False
        '
        'RbtnDateOutEst0Yes
        '
        Me.RbtnDateOutEst0Yes.AutoSize = True
        Me.RbtnDateOutEst0Yes.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnDateOutEst0Yes.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnDateOutEst0Yes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnDateOutEst0Yes.Location = New System.Drawing.Point(20, 16)
        Me.RbtnDateOutEst0Yes.Name = "RbtnDateOutEst0Yes"
        Me.RbtnDateOutEst0Yes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnDateOutEst0Yes.Size = New System.Drawing.Size(42, 16)
        Me.RbtnDateOutEst0Yes.TabIndex = 39
        Me.RbtnDateOutEst0Yes.TabStop = True
        Me.RbtnDateOutEst0Yes.Text = "する"
        Me.RbtnDateOutEst0Yes.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(148, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 115
        Me.Label12.Text = "←23行目"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label12.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.RbtnDateOutOdr1No)
        Me.GroupBox2.Controls.Add(Me.RbtnDateOutOdr0Yes)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(8, 215)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(190, 40)
        Me.GroupBox2.TabIndex = 114
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "注文書右肩にシステム日付を出力"
        '
        'RbtnDateOutOdr1No
        '
        Me.RbtnDateOutOdr1No.AutoSize = True
        Me.RbtnDateOutOdr1No.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnDateOutOdr1No.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnDateOutOdr1No.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnDateOutOdr1No.Location = New System.Drawing.Point(90, 16)
        Me.RbtnDateOutOdr1No.Name = "RbtnDateOutOdr1No"
        Me.RbtnDateOutOdr1No.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnDateOutOdr1No.Size = New System.Drawing.Size(52, 16)
        Me.RbtnDateOutOdr1No.TabIndex = 38
        Me.RbtnDateOutOdr1No.TabStop = True
        Me.RbtnDateOutOdr1No.Text = "しない"
        Me.RbtnDateOutOdr1No.UseVisualStyleBackColor = False
        '
        'RbtnDateOutOdr0Yes
        '
        Me.RbtnDateOutOdr0Yes.AutoSize = True
        Me.RbtnDateOutOdr0Yes.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnDateOutOdr0Yes.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnDateOutOdr0Yes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnDateOutOdr0Yes.Location = New System.Drawing.Point(20, 16)
        Me.RbtnDateOutOdr0Yes.Name = "RbtnDateOutOdr0Yes"
        Me.RbtnDateOutOdr0Yes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnDateOutOdr0Yes.Size = New System.Drawing.Size(42, 16)
        Me.RbtnDateOutOdr0Yes.TabIndex = 39
        Me.RbtnDateOutOdr0Yes.TabStop = True
        Me.RbtnDateOutOdr0Yes.Text = "する"
        Me.RbtnDateOutOdr0Yes.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(131, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 116
        Me.Label16.Text = "←24行目"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label16.Visible = False
        '
        'txt23
        '
        Me.txt23.AcceptsReturn = True
        Me.txt23.BackColor = System.Drawing.SystemColors.Window
        Me.txt23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt23.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt23.Location = New System.Drawing.Point(-43, 55)
        Me.txt23.MaxLength = 0
        Me.txt23.Name = "txt23"
        Me.txt23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt23.Size = New System.Drawing.Size(54, 19)
        Me.txt23.TabIndex = 117
        Me.txt23.Text = "txt23"
        Me.txt23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt23.Visible = False
        '
        'txt24
        '
        Me.txt24.AcceptsReturn = True
        Me.txt24.BackColor = System.Drawing.SystemColors.Window
        Me.txt24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt24.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt24.Location = New System.Drawing.Point(165, 239)
        Me.txt24.MaxLength = 0
        Me.txt24.Name = "txt24"
        Me.txt24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt24.Size = New System.Drawing.Size(54, 19)
        Me.txt24.TabIndex = 118
        Me.txt24.Text = "txt24"
        Me.txt24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt24.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(478, 356)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 118
        Me.Label17.Text = "←25行目"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label17.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Rbtn_A4OrderNo0)
        Me.GroupBox3.Controls.Add(Me.Rbtn_A4OrderYes1)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(8, 340)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(460, 40)
        Me.GroupBox3.TabIndex = 117
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "白紙注文書の裏面(約款等)出力　　 ※両面印刷可能なプリンタが必要です。"
        '
        'Rbtn_A4OrderNo0
        '
        Me.Rbtn_A4OrderNo0.AutoSize = True
        Me.Rbtn_A4OrderNo0.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn_A4OrderNo0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn_A4OrderNo0.ForeColor = System.Drawing.Color.Navy
        Me.Rbtn_A4OrderNo0.Location = New System.Drawing.Point(250, 16)
        Me.Rbtn_A4OrderNo0.Name = "Rbtn_A4OrderNo0"
        Me.Rbtn_A4OrderNo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn_A4OrderNo0.Size = New System.Drawing.Size(194, 16)
        Me.Rbtn_A4OrderNo0.TabIndex = 38
        Me.Rbtn_A4OrderNo0.TabStop = True
        Me.Rbtn_A4OrderNo0.Text = "しない(仮注文書として出力します。)"
        Me.Rbtn_A4OrderNo0.UseVisualStyleBackColor = False
        '
        'Rbtn_A4OrderYes1
        '
        Me.Rbtn_A4OrderYes1.AutoSize = True
        Me.Rbtn_A4OrderYes1.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn_A4OrderYes1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn_A4OrderYes1.ForeColor = System.Drawing.Color.Navy
        Me.Rbtn_A4OrderYes1.Location = New System.Drawing.Point(20, 16)
        Me.Rbtn_A4OrderYes1.Name = "Rbtn_A4OrderYes1"
        Me.Rbtn_A4OrderYes1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn_A4OrderYes1.Size = New System.Drawing.Size(218, 16)
        Me.Rbtn_A4OrderYes1.TabIndex = 39
        Me.Rbtn_A4OrderYes1.TabStop = True
        Me.Rbtn_A4OrderYes1.Text = "する（正式な注文書として出力できます。)"
        Me.Rbtn_A4OrderYes1.UseVisualStyleBackColor = False
        '
        'txt25
        '
        Me.txt25.AcceptsReturn = True
        Me.txt25.BackColor = System.Drawing.SystemColors.Window
        Me.txt25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt25.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt25.Location = New System.Drawing.Point(518, 353)
        Me.txt25.MaxLength = 0
        Me.txt25.Name = "txt25"
        Me.txt25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt25.Size = New System.Drawing.Size(54, 19)
        Me.txt25.TabIndex = 119
        Me.txt25.Text = "txt25"
        Me.txt25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt25.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RbtnOrderBoldFalse)
        Me.GroupBox4.Controls.Add(Me.RbtnOrderBoldTrue)
        Me.GroupBox4.Controls.Add(Me.txt15)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(8, 135)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(190, 40)
        Me.GroupBox4.TabIndex = 115
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "注文書現金欄出力文字強調"
        '
        'RbtnOrderBoldFalse
        '
        Me.RbtnOrderBoldFalse.AutoSize = True
        Me.RbtnOrderBoldFalse.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnOrderBoldFalse.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnOrderBoldFalse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnOrderBoldFalse.Location = New System.Drawing.Point(90, 16)
        Me.RbtnOrderBoldFalse.Name = "RbtnOrderBoldFalse"
        Me.RbtnOrderBoldFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnOrderBoldFalse.Size = New System.Drawing.Size(52, 16)
        Me.RbtnOrderBoldFalse.TabIndex = 38
        Me.RbtnOrderBoldFalse.TabStop = True
        Me.RbtnOrderBoldFalse.Text = "しない"
        Me.RbtnOrderBoldFalse.UseVisualStyleBackColor = False
        '
        'RbtnOrderBoldTrue
        '
        Me.RbtnOrderBoldTrue.AutoSize = True
        Me.RbtnOrderBoldTrue.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnOrderBoldTrue.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnOrderBoldTrue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnOrderBoldTrue.Location = New System.Drawing.Point(20, 16)
        Me.RbtnOrderBoldTrue.Name = "RbtnOrderBoldTrue"
        Me.RbtnOrderBoldTrue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnOrderBoldTrue.Size = New System.Drawing.Size(42, 16)
        Me.RbtnOrderBoldTrue.TabIndex = 39
        Me.RbtnOrderBoldTrue.TabStop = True
        Me.RbtnOrderBoldTrue.Text = "する"
        Me.RbtnOrderBoldTrue.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtEstSagakuMoji_1_19)
        Me.GroupBox5.Controls.Add(Me.txtEstSagakuMoji_0_18)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.RbtnEstSagakuFalse)
        Me.GroupBox5.Controls.Add(Me.RbtnEstSagakuTrue)
        Me.GroupBox5.Controls.Add(Me.txt17)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(208, 135)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(451, 80)
        Me.GroupBox5.TabIndex = 116
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "見積書差額文字を表示"
        '
        'txtEstSagakuMoji_1_19
        '
        Me.txtEstSagakuMoji_1_19.AcceptsReturn = True
        Me.txtEstSagakuMoji_1_19.BackColor = System.Drawing.SystemColors.Window
        Me.txtEstSagakuMoji_1_19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEstSagakuMoji_1_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEstSagakuMoji_1_19.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtEstSagakuMoji_1_19.Location = New System.Drawing.Point(139, 61)
        Me.txtEstSagakuMoji_1_19.MaxLength = 0
        Me.txtEstSagakuMoji_1_19.Name = "txtEstSagakuMoji_1_19"
        Me.txtEstSagakuMoji_1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEstSagakuMoji_1_19.Size = New System.Drawing.Size(160, 19)
        Me.txtEstSagakuMoji_1_19.TabIndex = 108
        Me.txtEstSagakuMoji_1_19.Text = "Text1"
        '
        'txtEstSagakuMoji_0_18
        '
        Me.txtEstSagakuMoji_0_18.AcceptsReturn = True
        Me.txtEstSagakuMoji_0_18.BackColor = System.Drawing.SystemColors.Window
        Me.txtEstSagakuMoji_0_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEstSagakuMoji_0_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEstSagakuMoji_0_18.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtEstSagakuMoji_0_18.Location = New System.Drawing.Point(139, 38)
        Me.txtEstSagakuMoji_0_18.MaxLength = 0
        Me.txtEstSagakuMoji_0_18.Name = "txtEstSagakuMoji_0_18"
        Me.txtEstSagakuMoji_0_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEstSagakuMoji_0_18.Size = New System.Drawing.Size(160, 19)
        Me.txtEstSagakuMoji_0_18.TabIndex = 107
        Me.txtEstSagakuMoji_0_18.Text = "Text1"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(313, 55)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(100, 13)
        Me.Label43.TabIndex = 111
        Me.Label43.Text = "\***,*** です。"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(6, 62)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(123, 13)
        Me.Label42.TabIndex = 110
        Me.Label42.Text = "超過時の出力文字"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(6, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(123, 13)
        Me.Label39.TabIndex = 109
        Me.Label39.Text = "不足時の出力文字"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RbtnEstSagakuFalse
        '
        Me.RbtnEstSagakuFalse.AutoSize = True
        Me.RbtnEstSagakuFalse.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnEstSagakuFalse.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnEstSagakuFalse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnEstSagakuFalse.Location = New System.Drawing.Point(90, 16)
        Me.RbtnEstSagakuFalse.Name = "RbtnEstSagakuFalse"
        Me.RbtnEstSagakuFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnEstSagakuFalse.Size = New System.Drawing.Size(52, 16)
        Me.RbtnEstSagakuFalse.TabIndex = 38
        Me.RbtnEstSagakuFalse.TabStop = True
        Me.RbtnEstSagakuFalse.Text = "しない"
        Me.RbtnEstSagakuFalse.UseVisualStyleBackColor = False
        '
        'RbtnEstSagakuTrue
        '
        Me.RbtnEstSagakuTrue.AutoSize = True
        Me.RbtnEstSagakuTrue.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnEstSagakuTrue.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnEstSagakuTrue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnEstSagakuTrue.Location = New System.Drawing.Point(20, 16)
        Me.RbtnEstSagakuTrue.Name = "RbtnEstSagakuTrue"
        Me.RbtnEstSagakuTrue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnEstSagakuTrue.Size = New System.Drawing.Size(42, 16)
        Me.RbtnEstSagakuTrue.TabIndex = 39
        Me.RbtnEstSagakuTrue.TabStop = True
        Me.RbtnEstSagakuTrue.Text = "する"
        Me.RbtnEstSagakuTrue.UseVisualStyleBackColor = False
        '
        'txt17
        '
        Me.txt17.AcceptsReturn = True
        Me.txt17.BackColor = System.Drawing.SystemColors.Window
        Me.txt17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt17.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt17.Location = New System.Drawing.Point(157, 0)
        Me.txt17.MaxLength = 0
        Me.txt17.Name = "txt17"
        Me.txt17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt17.Size = New System.Drawing.Size(54, 19)
        Me.txt17.TabIndex = 106
        Me.txt17.Text = "Text1"
        Me.txt17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt17.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtOdrSagakuMoji_2_22)
        Me.GroupBox6.Controls.Add(Me.txtOdrSagakuMoji_1_21)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.RbtnOdrSagakuFalse)
        Me.GroupBox6.Controls.Add(Me.RbtnOdrSagakuTrue)
        Me.GroupBox6.Controls.Add(Me.txt20)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.txt23)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(208, 219)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(451, 80)
        Me.GroupBox6.TabIndex = 117
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "注文書差額文字を表示"
        '
        'txtOdrSagakuMoji_2_22
        '
        Me.txtOdrSagakuMoji_2_22.AcceptsReturn = True
        Me.txtOdrSagakuMoji_2_22.BackColor = System.Drawing.SystemColors.Window
        Me.txtOdrSagakuMoji_2_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOdrSagakuMoji_2_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOdrSagakuMoji_2_22.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtOdrSagakuMoji_2_22.Location = New System.Drawing.Point(137, 58)
        Me.txtOdrSagakuMoji_2_22.MaxLength = 0
        Me.txtOdrSagakuMoji_2_22.Name = "txtOdrSagakuMoji_2_22"
        Me.txtOdrSagakuMoji_2_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOdrSagakuMoji_2_22.Size = New System.Drawing.Size(160, 19)
        Me.txtOdrSagakuMoji_2_22.TabIndex = 113
        Me.txtOdrSagakuMoji_2_22.Text = "Text1"
        '
        'txtOdrSagakuMoji_1_21
        '
        Me.txtOdrSagakuMoji_1_21.AcceptsReturn = True
        Me.txtOdrSagakuMoji_1_21.BackColor = System.Drawing.SystemColors.Window
        Me.txtOdrSagakuMoji_1_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOdrSagakuMoji_1_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOdrSagakuMoji_1_21.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtOdrSagakuMoji_1_21.Location = New System.Drawing.Point(137, 34)
        Me.txtOdrSagakuMoji_1_21.MaxLength = 0
        Me.txtOdrSagakuMoji_1_21.Name = "txtOdrSagakuMoji_1_21"
        Me.txtOdrSagakuMoji_1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOdrSagakuMoji_1_21.Size = New System.Drawing.Size(160, 19)
        Me.txtOdrSagakuMoji_1_21.TabIndex = 112
        Me.txtOdrSagakuMoji_1_21.Text = "Text1"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(313, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(100, 13)
        Me.Label19.TabIndex = 111
        Me.Label19.Text = "\***,*** です。"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(6, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(123, 13)
        Me.Label21.TabIndex = 110
        Me.Label21.Text = "超過時の出力文字"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(6, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(123, 13)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "不足時の出力文字"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RbtnOdrSagakuFalse
        '
        Me.RbtnOdrSagakuFalse.AutoSize = True
        Me.RbtnOdrSagakuFalse.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnOdrSagakuFalse.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnOdrSagakuFalse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnOdrSagakuFalse.Location = New System.Drawing.Point(90, 16)
        Me.RbtnOdrSagakuFalse.Name = "RbtnOdrSagakuFalse"
        Me.RbtnOdrSagakuFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnOdrSagakuFalse.Size = New System.Drawing.Size(52, 16)
        Me.RbtnOdrSagakuFalse.TabIndex = 38
        Me.RbtnOdrSagakuFalse.TabStop = True
        Me.RbtnOdrSagakuFalse.Text = "しない"
        Me.RbtnOdrSagakuFalse.UseVisualStyleBackColor = False
        '
        'RbtnOdrSagakuTrue
        '
        Me.RbtnOdrSagakuTrue.AutoSize = True
        Me.RbtnOdrSagakuTrue.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnOdrSagakuTrue.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnOdrSagakuTrue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnOdrSagakuTrue.Location = New System.Drawing.Point(20, 16)
        Me.RbtnOdrSagakuTrue.Name = "RbtnOdrSagakuTrue"
        Me.RbtnOdrSagakuTrue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnOdrSagakuTrue.Size = New System.Drawing.Size(42, 16)
        Me.RbtnOdrSagakuTrue.TabIndex = 39
        Me.RbtnOdrSagakuTrue.TabStop = True
        Me.RbtnOdrSagakuTrue.Text = "する"
        Me.RbtnOdrSagakuTrue.UseVisualStyleBackColor = False
        '
        'txt20
        '
        Me.txt20.AcceptsReturn = True
        Me.txt20.BackColor = System.Drawing.SystemColors.Window
        Me.txt20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt20.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt20.Location = New System.Drawing.Point(157, 0)
        Me.txt20.MaxLength = 0
        Me.txt20.Name = "txt20"
        Me.txt20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt20.Size = New System.Drawing.Size(54, 19)
        Me.txt20.TabIndex = 106
        Me.txt20.Text = "Text1"
        Me.txt20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt20.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RbtnEstCashBoldFalse)
        Me.GroupBox7.Controls.Add(Me.RbtnEstCashBoldTrue)
        Me.GroupBox7.Controls.Add(Me.txt26)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(8, 175)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(190, 40)
        Me.GroupBox7.TabIndex = 117
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "見積書現金欄出力文字強調"
        '
        'RbtnEstCashBoldFalse
        '
        Me.RbtnEstCashBoldFalse.AutoSize = True
        Me.RbtnEstCashBoldFalse.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnEstCashBoldFalse.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnEstCashBoldFalse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnEstCashBoldFalse.Location = New System.Drawing.Point(90, 16)
        Me.RbtnEstCashBoldFalse.Name = "RbtnEstCashBoldFalse"
        Me.RbtnEstCashBoldFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnEstCashBoldFalse.Size = New System.Drawing.Size(52, 16)
        Me.RbtnEstCashBoldFalse.TabIndex = 38
        Me.RbtnEstCashBoldFalse.TabStop = True
        Me.RbtnEstCashBoldFalse.Text = "しない"
        Me.RbtnEstCashBoldFalse.UseVisualStyleBackColor = False
        '
        'RbtnEstCashBoldTrue
        '
        Me.RbtnEstCashBoldTrue.AutoSize = True
        Me.RbtnEstCashBoldTrue.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnEstCashBoldTrue.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnEstCashBoldTrue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RbtnEstCashBoldTrue.Location = New System.Drawing.Point(20, 16)
        Me.RbtnEstCashBoldTrue.Name = "RbtnEstCashBoldTrue"
        Me.RbtnEstCashBoldTrue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnEstCashBoldTrue.Size = New System.Drawing.Size(42, 16)
        Me.RbtnEstCashBoldTrue.TabIndex = 39
        Me.RbtnEstCashBoldTrue.TabStop = True
        Me.RbtnEstCashBoldTrue.Text = "する"
        Me.RbtnEstCashBoldTrue.UseVisualStyleBackColor = False
        '
        'txt26
        '
        Me.txt26.AcceptsReturn = True
        Me.txt26.BackColor = System.Drawing.SystemColors.Window
        Me.txt26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt26.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt26.Location = New System.Drawing.Point(157, 0)
        Me.txt26.MaxLength = 0
        Me.txt26.Name = "txt26"
        Me.txt26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt26.Size = New System.Drawing.Size(54, 19)
        Me.txt26.TabIndex = 106
        Me.txt26.Text = "Text1"
        Me.txt26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt26.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(97, 166)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 116
        Me.Label23.Text = "↓26行目"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label23.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Rbtn_EstJunbiCashFalse0)
        Me.GroupBox8.Controls.Add(Me.Rbtn_EstJunbiCashTrue1)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(8, 300)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(260, 40)
        Me.GroupBox8.TabIndex = 116
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "見積書備考欄に、ご準備頂く現金の金額を出力"
        '
        'Rbtn_EstJunbiCashFalse0
        '
        Me.Rbtn_EstJunbiCashFalse0.AutoSize = True
        Me.Rbtn_EstJunbiCashFalse0.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn_EstJunbiCashFalse0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn_EstJunbiCashFalse0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Rbtn_EstJunbiCashFalse0.Location = New System.Drawing.Point(90, 16)
        Me.Rbtn_EstJunbiCashFalse0.Name = "Rbtn_EstJunbiCashFalse0"
        Me.Rbtn_EstJunbiCashFalse0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn_EstJunbiCashFalse0.Size = New System.Drawing.Size(52, 16)
        Me.Rbtn_EstJunbiCashFalse0.TabIndex = 38
        Me.Rbtn_EstJunbiCashFalse0.TabStop = True
        Me.Rbtn_EstJunbiCashFalse0.Text = "しない"
        Me.Rbtn_EstJunbiCashFalse0.UseVisualStyleBackColor = False
        '
        'Rbtn_EstJunbiCashTrue1
        '
        Me.Rbtn_EstJunbiCashTrue1.AutoSize = True
        Me.Rbtn_EstJunbiCashTrue1.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn_EstJunbiCashTrue1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn_EstJunbiCashTrue1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Rbtn_EstJunbiCashTrue1.Location = New System.Drawing.Point(20, 16)
        Me.Rbtn_EstJunbiCashTrue1.Name = "Rbtn_EstJunbiCashTrue1"
        Me.Rbtn_EstJunbiCashTrue1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn_EstJunbiCashTrue1.Size = New System.Drawing.Size(42, 16)
        Me.Rbtn_EstJunbiCashTrue1.TabIndex = 39
        Me.Rbtn_EstJunbiCashTrue1.TabStop = True
        Me.Rbtn_EstJunbiCashTrue1.Text = "する"
        Me.Rbtn_EstJunbiCashTrue1.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(148, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(53, 12)
        Me.Label24.TabIndex = 115
        Me.Label24.Text = "←27行目"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label24.Visible = False
        '
        'txt27
        '
        Me.txt27.AcceptsReturn = True
        Me.txt27.BackColor = System.Drawing.SystemColors.Window
        Me.txt27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt27.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt27.Location = New System.Drawing.Point(228, 315)
        Me.txt27.MaxLength = 0
        Me.txt27.Name = "txt27"
        Me.txt27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt27.Size = New System.Drawing.Size(54, 19)
        Me.txt27.TabIndex = 118
        Me.txt27.Text = "TextBox1"
        Me.txt27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt27.Visible = False
        '
        'CmbShinChuKbnNm
        '
        Me.CmbShinChuKbnNm.BackColor = System.Drawing.SystemColors.Window
        Me.CmbShinChuKbnNm.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbShinChuKbnNm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbShinChuKbnNm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbShinChuKbnNm.Items.AddRange(New Object() {"新車", "中古車"})
        Me.CmbShinChuKbnNm.Location = New System.Drawing.Point(318, 395)
        Me.CmbShinChuKbnNm.Name = "CmbShinChuKbnNm"
        Me.CmbShinChuKbnNm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbShinChuKbnNm.Size = New System.Drawing.Size(67, 20)
        Me.CmbShinChuKbnNm.TabIndex = 121
        Me.CmbShinChuKbnNm.Text = "Combo1"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 395)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(310, 20)
        Me.Label26.TabIndex = 122
        Me.Label26.Text = "車販データ新規作成時の新中(新車・中古車の別)初期値"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt28
        '
        Me.txt28.AcceptsReturn = True
        Me.txt28.BackColor = System.Drawing.SystemColors.Window
        Me.txt28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt28.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt28.Location = New System.Drawing.Point(398, 395)
        Me.txt28.MaxLength = 0
        Me.txt28.Name = "txt28"
        Me.txt28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt28.Size = New System.Drawing.Size(54, 19)
        Me.txt28.TabIndex = 123
        Me.txt28.Text = "TextBox1"
        Me.txt28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt28.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(460, 395)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 124
        Me.Label30.Text = "←28行目"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label30.Visible = False
        '
        'GrpOrderRptType
        '
        Me.GrpOrderRptType.Controls.Add(Me.Label33)
        Me.GrpOrderRptType.Controls.Add(Me.BtnOrderRptType2)
        Me.GrpOrderRptType.Controls.Add(Me.BtnOrderRptType1)
        Me.GrpOrderRptType.Controls.Add(Me.RbtnOrderRptType2)
        Me.GrpOrderRptType.Controls.Add(Me.txt29)
        Me.GrpOrderRptType.Controls.Add(Me.RbtnOrderRptType1)
        Me.GrpOrderRptType.ForeColor = System.Drawing.Color.Black
        Me.GrpOrderRptType.Location = New System.Drawing.Point(8, 430)
        Me.GrpOrderRptType.Name = "GrpOrderRptType"
        Me.GrpOrderRptType.Size = New System.Drawing.Size(297, 89)
        Me.GrpOrderRptType.TabIndex = 125
        Me.GrpOrderRptType.TabStop = False
        Me.GrpOrderRptType.Text = "出力するA4白紙車販注文書の種類"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Location = New System.Drawing.Point(20, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(183, 12)
        Me.Label33.TabIndex = 129
        Me.Label33.Text = "※出力例(インターネットに接続します)"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BtnOrderRptType2
        '
        Me.BtnOrderRptType2.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOrderRptType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnOrderRptType2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnOrderRptType2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOrderRptType2.Location = New System.Drawing.Point(140, 55)
        Me.BtnOrderRptType2.Name = "BtnOrderRptType2"
        Me.BtnOrderRptType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnOrderRptType2.Size = New System.Drawing.Size(80, 25)
        Me.BtnOrderRptType2.TabIndex = 128
        Me.BtnOrderRptType2.TabStop = False
        Me.BtnOrderRptType2.Text = "Ⅱ型出力例"
        Me.BtnOrderRptType2.UseVisualStyleBackColor = False
        '
        'BtnOrderRptType1
        '
        Me.BtnOrderRptType1.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOrderRptType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnOrderRptType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnOrderRptType1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOrderRptType1.Location = New System.Drawing.Point(20, 55)
        Me.BtnOrderRptType1.Name = "BtnOrderRptType1"
        Me.BtnOrderRptType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnOrderRptType1.Size = New System.Drawing.Size(80, 25)
        Me.BtnOrderRptType1.TabIndex = 127
        Me.BtnOrderRptType1.TabStop = False
        Me.BtnOrderRptType1.Text = "Ⅰ型出力例"
        Me.BtnOrderRptType1.UseVisualStyleBackColor = False
        '
        'RbtnOrderRptType2
        '
        Me.RbtnOrderRptType2.AutoSize = True
        Me.RbtnOrderRptType2.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnOrderRptType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnOrderRptType2.ForeColor = System.Drawing.Color.Navy
        Me.RbtnOrderRptType2.Location = New System.Drawing.Point(140, 16)
        Me.RbtnOrderRptType2.Name = "RbtnOrderRptType2"
        Me.RbtnOrderRptType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnOrderRptType2.Size = New System.Drawing.Size(103, 16)
        Me.RbtnOrderRptType2.TabIndex = 38
        Me.RbtnOrderRptType2.TabStop = True
        Me.RbtnOrderRptType2.Text = "Ⅱ型(備考欄小)"
        Me.RbtnOrderRptType2.UseVisualStyleBackColor = False
        '
        'txt29
        '
        Me.txt29.AcceptsReturn = True
        Me.txt29.BackColor = System.Drawing.SystemColors.Window
        Me.txt29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt29.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt29.Location = New System.Drawing.Point(184, 0)
        Me.txt29.MaxLength = 0
        Me.txt29.Name = "txt29"
        Me.txt29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt29.Size = New System.Drawing.Size(54, 19)
        Me.txt29.TabIndex = 126
        Me.txt29.Text = "txt29"
        Me.txt29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt29.Visible = False
        '
        'RbtnOrderRptType1
        '
        Me.RbtnOrderRptType1.AutoSize = True
        Me.RbtnOrderRptType1.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnOrderRptType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnOrderRptType1.ForeColor = System.Drawing.Color.Navy
        Me.RbtnOrderRptType1.Location = New System.Drawing.Point(20, 16)
        Me.RbtnOrderRptType1.Name = "RbtnOrderRptType1"
        Me.RbtnOrderRptType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnOrderRptType1.Size = New System.Drawing.Size(103, 16)
        Me.RbtnOrderRptType1.TabIndex = 39
        Me.RbtnOrderRptType1.TabStop = True
        Me.RbtnOrderRptType1.Text = "Ⅰ型(備考欄大)"
        Me.RbtnOrderRptType1.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(252, 437)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 127
        Me.Label31.Text = "←29行目"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label31.Visible = False
        '
        'GrpZeroYenOutForm
        '
        Me.GrpZeroYenOutForm.Controls.Add(Me.txt30)
        Me.GrpZeroYenOutForm.Controls.Add(Me.RbtnZeroYenOutForm2Zero)
        Me.GrpZeroYenOutForm.Controls.Add(Me.RbtnZeroYenOutForm1Space)
        Me.GrpZeroYenOutForm.ForeColor = System.Drawing.Color.Black
        Me.GrpZeroYenOutForm.Location = New System.Drawing.Point(310, 430)
        Me.GrpZeroYenOutForm.Name = "GrpZeroYenOutForm"
        Me.GrpZeroYenOutForm.Size = New System.Drawing.Size(160, 40)
        Me.GrpZeroYenOutForm.TabIndex = 128
        Me.GrpZeroYenOutForm.TabStop = False
        Me.GrpZeroYenOutForm.Text = "0円の場合の出力方法"
        '
        'txt30
        '
        Me.txt30.AcceptsReturn = True
        Me.txt30.BackColor = System.Drawing.SystemColors.Window
        Me.txt30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt30.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt30.Location = New System.Drawing.Point(134, 7)
        Me.txt30.MaxLength = 0
        Me.txt30.Name = "txt30"
        Me.txt30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt30.Size = New System.Drawing.Size(20, 19)
        Me.txt30.TabIndex = 127
        Me.txt30.Text = "TextBox1"
        Me.txt30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt30.Visible = False
        '
        'RbtnZeroYenOutForm2Zero
        '
        Me.RbtnZeroYenOutForm2Zero.AutoSize = True
        Me.RbtnZeroYenOutForm2Zero.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnZeroYenOutForm2Zero.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnZeroYenOutForm2Zero.ForeColor = System.Drawing.Color.Navy
        Me.RbtnZeroYenOutForm2Zero.Location = New System.Drawing.Point(80, 16)
        Me.RbtnZeroYenOutForm2Zero.Name = "RbtnZeroYenOutForm2Zero"
        Me.RbtnZeroYenOutForm2Zero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnZeroYenOutForm2Zero.Size = New System.Drawing.Size(62, 16)
        Me.RbtnZeroYenOutForm2Zero.TabIndex = 38
        Me.RbtnZeroYenOutForm2Zero.TabStop = True
        Me.RbtnZeroYenOutForm2Zero.Text = "0を出力"
        Me.RbtnZeroYenOutForm2Zero.UseVisualStyleBackColor = False
        '
        'RbtnZeroYenOutForm1Space
        '
        Me.RbtnZeroYenOutForm1Space.AutoSize = True
        Me.RbtnZeroYenOutForm1Space.BackColor = System.Drawing.SystemColors.Control
        Me.RbtnZeroYenOutForm1Space.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbtnZeroYenOutForm1Space.ForeColor = System.Drawing.Color.Navy
        Me.RbtnZeroYenOutForm1Space.Location = New System.Drawing.Point(10, 16)
        Me.RbtnZeroYenOutForm1Space.Name = "RbtnZeroYenOutForm1Space"
        Me.RbtnZeroYenOutForm1Space.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RbtnZeroYenOutForm1Space.Size = New System.Drawing.Size(47, 16)
        Me.RbtnZeroYenOutForm1Space.TabIndex = 39
        Me.RbtnZeroYenOutForm1Space.TabStop = True
        Me.RbtnZeroYenOutForm1Space.Text = "空白"
        Me.RbtnZeroYenOutForm1Space.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(462, 440)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(53, 12)
        Me.Label36.TabIndex = 129
        Me.Label36.Text = "←30行目"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label36.Visible = False
        '
        'GrpInvoiceNoCarOrderRpt
        '
        Me.GrpInvoiceNoCarOrderRpt.Controls.Add(Me.txt31)
        Me.GrpInvoiceNoCarOrderRpt.Controls.Add(Me.Rbtn0ZeroYenOutForm)
        Me.GrpInvoiceNoCarOrderRpt.Controls.Add(Me.Rbtn1ZeroYenOutForm)
        Me.GrpInvoiceNoCarOrderRpt.ForeColor = System.Drawing.Color.Black
        Me.GrpInvoiceNoCarOrderRpt.Location = New System.Drawing.Point(310, 475)
        Me.GrpInvoiceNoCarOrderRpt.Name = "GrpInvoiceNoCarOrderRpt"
        Me.GrpInvoiceNoCarOrderRpt.Size = New System.Drawing.Size(240, 40)
        Me.GrpInvoiceNoCarOrderRpt.TabIndex = 130
        Me.GrpInvoiceNoCarOrderRpt.TabStop = False
        Me.GrpInvoiceNoCarOrderRpt.Text = "自動車注文書にインボイス登録番号を出力"
        '
        'txt31
        '
        Me.txt31.AcceptsReturn = True
        Me.txt31.BackColor = System.Drawing.SystemColors.Window
        Me.txt31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt31.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt31.Location = New System.Drawing.Point(201, 16)
        Me.txt31.MaxLength = 0
        Me.txt31.Name = "txt31"
        Me.txt31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt31.Size = New System.Drawing.Size(20, 19)
        Me.txt31.TabIndex = 127
        Me.txt31.Text = "TextBox1"
        Me.txt31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt31.Visible = False
        '
        'Rbtn0ZeroYenOutForm
        '
        Me.Rbtn0ZeroYenOutForm.AutoSize = True
        Me.Rbtn0ZeroYenOutForm.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn0ZeroYenOutForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn0ZeroYenOutForm.ForeColor = System.Drawing.Color.Navy
        Me.Rbtn0ZeroYenOutForm.Location = New System.Drawing.Point(80, 16)
        Me.Rbtn0ZeroYenOutForm.Name = "Rbtn0ZeroYenOutForm"
        Me.Rbtn0ZeroYenOutForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn0ZeroYenOutForm.Size = New System.Drawing.Size(52, 16)
        Me.Rbtn0ZeroYenOutForm.TabIndex = 38
        Me.Rbtn0ZeroYenOutForm.TabStop = True
        Me.Rbtn0ZeroYenOutForm.Text = "しない"
        Me.Rbtn0ZeroYenOutForm.UseVisualStyleBackColor = False
        '
        'Rbtn1ZeroYenOutForm
        '
        Me.Rbtn1ZeroYenOutForm.AutoSize = True
        Me.Rbtn1ZeroYenOutForm.BackColor = System.Drawing.SystemColors.Control
        Me.Rbtn1ZeroYenOutForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rbtn1ZeroYenOutForm.ForeColor = System.Drawing.Color.Navy
        Me.Rbtn1ZeroYenOutForm.Location = New System.Drawing.Point(10, 16)
        Me.Rbtn1ZeroYenOutForm.Name = "Rbtn1ZeroYenOutForm"
        Me.Rbtn1ZeroYenOutForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rbtn1ZeroYenOutForm.Size = New System.Drawing.Size(42, 16)
        Me.Rbtn1ZeroYenOutForm.TabIndex = 39
        Me.Rbtn1ZeroYenOutForm.TabStop = True
        Me.Rbtn1ZeroYenOutForm.Text = "する"
        Me.Rbtn1ZeroYenOutForm.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(548, 495)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(53, 12)
        Me.Label37.TabIndex = 131
        Me.Label37.Text = "←31行目"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label37.Visible = False
        '
        'f_SetMargineSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrpInvoiceNoCarOrderRpt)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.GrpZeroYenOutForm)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.GrpOrderRptType)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txt28)
        Me.Controls.Add(Me.CmbShinChuKbnNm)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txt27)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txt25)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt24)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtMargineSet_14)
        Me.Controls.Add(Me.txtMargineSet_13)
        Me.Controls.Add(Me.txtGradeWidth16)
        Me.Controls.Add(Me.txtMargineSet_12)
        Me.Controls.Add(Me.txtMargineSet_11)
        Me.Controls.Add(Me.txtMargineSet_10)
        Me.Controls.Add(Me.txtMargineSet_09)
        Me.Controls.Add(Me.txtMargineSet_08)
        Me.Controls.Add(Me.txtMargineSet_07)
        Me.Controls.Add(Me.txtMargineSet_06)
        Me.Controls.Add(Me.txtMargineSet_05)
        Me.Controls.Add(Me.txtMargineSet_04)
        Me.Controls.Add(Me.txtMargineSet_03)
        Me.Controls.Add(Me.txtMargineSet_02)
        Me.Controls.Add(Me.txtMargineSet_01)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.lbl14)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lbl18)
        Me.Controls.Add(Me.lbl18_2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelX)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl18_3)
        Me.Controls.Add(Me.lbl13)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(11, 140)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f_SetMargineSet"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form2"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GrpOrderRptType.ResumeLayout(False)
        Me.GrpOrderRptType.PerformLayout()
        Me.GrpZeroYenOutForm.ResumeLayout(False)
        Me.GrpZeroYenOutForm.PerformLayout()
        Me.GrpInvoiceNoCarOrderRpt.ResumeLayout(False)
        Me.GrpInvoiceNoCarOrderRpt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
