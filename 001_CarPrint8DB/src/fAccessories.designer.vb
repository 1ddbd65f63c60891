Partial Class fAccessories
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.lblFusokuGenkaIncTotal = New System.Windows.Forms.Label
		Me.lblFusokuGenkaIncTotalT = New System.Windows.Forms.Label
		Me.lblFusokuGenkaTotal = New System.Windows.Forms.Label
		Me.lblFusokuGenkaTotalT = New System.Windows.Forms.Label
		Me.CmdExit = New System.Windows.Forms.Button
		Me.CmdCancel = New System.Windows.Forms.Button
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
		Me.mSetEtc = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcLoan = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcStaff = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcFuzoku = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcShokeihi = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcJibaiSet = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcSetRikuunkyoku = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcSetHensokuki = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcSetNiniShurui = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcSetNiniNenrei = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcSetSobihin = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcSetHaikiryoUnit = New System.Windows.Forms.ToolStripMenuItem
		Me.mSetEtcSetCarName = New System.Windows.Forms.ToolStripMenuItem
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.lblTokubtTaxIncTotal = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.lblFuzokuTaxIncTotal = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.txtFusokuGenkaUnitT9 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnitT8 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnitT7 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnitT6 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnitT5 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnitT4 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnitT3 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnitT2 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnitT1 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit9 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit8 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit7 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit6 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit5 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit4 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit3 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit2 = New System.Windows.Forms.TextBox
		Me.txtFusokuGenkaUnit1 = New System.Windows.Forms.TextBox
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.CmdBtnDel18 = New System.Windows.Forms.Button
		Me.CmdBtnDel17 = New System.Windows.Forms.Button
		Me.CmdBtnDel16 = New System.Windows.Forms.Button
		Me.CmdBtnDel15 = New System.Windows.Forms.Button
		Me.CmdBtnDel14 = New System.Windows.Forms.Button
		Me.CmdBtnDel13 = New System.Windows.Forms.Button
		Me.CmdBtnDel12 = New System.Windows.Forms.Button
		Me.CmdBtnDel11 = New System.Windows.Forms.Button
		Me.CmdBtnDel10 = New System.Windows.Forms.Button
		Me.CmdBtnDel9 = New System.Windows.Forms.Button
		Me.CmdBtnDel8 = New System.Windows.Forms.Button
		Me.CmdBtnDel7 = New System.Windows.Forms.Button
		Me.CmdBtnDel6 = New System.Windows.Forms.Button
		Me.CmdBtnDel5 = New System.Windows.Forms.Button
		Me.CmdBtnDel4 = New System.Windows.Forms.Button
		Me.CmdBtnDel3 = New System.Windows.Forms.Button
		Me.CmdBtnDel2 = New System.Windows.Forms.Button
		Me.CmdBtnDel1 = New System.Windows.Forms.Button
		Me.CmdBtnSel17 = New System.Windows.Forms.Button
		Me.CmdBtnSel16 = New System.Windows.Forms.Button
		Me.CmdBtnSel15 = New System.Windows.Forms.Button
		Me.CmdBtnSel14 = New System.Windows.Forms.Button
		Me.CmdBtnSel13 = New System.Windows.Forms.Button
		Me.CmdBtnSel12 = New System.Windows.Forms.Button
		Me.CmdBtnSel11 = New System.Windows.Forms.Button
		Me.CmdBtnSel10 = New System.Windows.Forms.Button
		Me.CmdBtnSel09 = New System.Windows.Forms.Button
		Me.CmdBtnSel08 = New System.Windows.Forms.Button
		Me.CmdBtnSel07 = New System.Windows.Forms.Button
		Me.CmdBtnSel06 = New System.Windows.Forms.Button
		Me.CmdBtnSel05 = New System.Windows.Forms.Button
		Me.CmdBtnSel04 = New System.Windows.Forms.Button
		Me.CmdBtnSel03 = New System.Windows.Forms.Button
		Me.CmdBtnSel02 = New System.Windows.Forms.Button
		Me.CmdBtnSel01 = New System.Windows.Forms.Button
		Me.CmdBtnSel00 = New System.Windows.Forms.Button
		Me.txt特別仕様率 = New System.Windows.Forms.TextBox
		Me.txt付属品特別仕様率 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_17 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_17 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_17 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_17 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_16 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_16 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_16 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_16 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_15 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_15 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_15 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_15 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_14 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_14 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_14 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_14 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_13 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_13 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_13 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_13 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_12 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_12 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_12 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_12 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_11 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_11 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_11 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_11 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_10 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_10 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_10 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_10 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_09 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_09 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_09 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_09 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_08 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_08 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_08 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_08 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_07 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_07 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_07 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_07 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_06 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_06 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_06 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_06 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_05 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_05 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_05 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_05 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_04 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_04 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_04 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_04 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_03 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_03 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_03 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_03 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_02 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_02 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_02 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_02 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_01 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_01 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_01 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_01 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinSU_00 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinUnitPrice_00 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinNm_00 = New System.Windows.Forms.TextBox
		Me.txtFuzokuhinCD_00 = New System.Windows.Forms.TextBox
		Me.lblFuzokuhinMeiKin_17 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_16 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_15 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_14 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_13 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_12 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_11 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_10 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_09 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_08 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_07 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_06 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_05 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_04 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_03 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_02 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_01 = New System.Windows.Forms.Label
		Me.lblFuzokuhinMeiKin_00 = New System.Windows.Forms.Label
		Me.lbl特別仕様消費税 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.lblFuzokuTokubetsuKin = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.lbl付属品消費税 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblFuzokuKin = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.lbl_17 = New System.Windows.Forms.Label
		Me.lbl_16 = New System.Windows.Forms.Label
		Me.lbl_15 = New System.Windows.Forms.Label
		Me.lbl_14 = New System.Windows.Forms.Label
		Me.lbl_13 = New System.Windows.Forms.Label
		Me.lbl_12 = New System.Windows.Forms.Label
		Me.lbl_11 = New System.Windows.Forms.Label
		Me.lbl_10 = New System.Windows.Forms.Label
		Me.lbl_09 = New System.Windows.Forms.Label
		Me.lbl_08 = New System.Windows.Forms.Label
		Me.lbl_07 = New System.Windows.Forms.Label
		Me.lbl_06 = New System.Windows.Forms.Label
		Me.lbl_05 = New System.Windows.Forms.Label
		Me.lbl_04 = New System.Windows.Forms.Label
		Me.lbl_03 = New System.Windows.Forms.Label
		Me.lbl_02 = New System.Windows.Forms.Label
		Me.lbl_01 = New System.Windows.Forms.Label
		Me.lbl_00 = New System.Windows.Forms.Label
		Me.lblTaxInfo = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Rbtn2TabFalse = New System.Windows.Forms.RadioButton
		Me.Rbtn1TabTrue = New System.Windows.Forms.RadioButton
		Me.MenuStrip1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblFusokuGenkaIncTotal
		'
		Me.lblFusokuGenkaIncTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFusokuGenkaIncTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFusokuGenkaIncTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFusokuGenkaIncTotal.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblFusokuGenkaIncTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFusokuGenkaIncTotal.Location = New System.Drawing.Point(670, 180)
		Me.lblFusokuGenkaIncTotal.Name = "lblFusokuGenkaIncTotal"
		Me.lblFusokuGenkaIncTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFusokuGenkaIncTotal.Size = New System.Drawing.Size(95, 20)
		Me.lblFusokuGenkaIncTotal.TabIndex = 353
		Me.lblFusokuGenkaIncTotal.Text = "Label8"
		Me.lblFusokuGenkaIncTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.lblFusokuGenkaIncTotal, "付属品の原価合計")
		'
		'lblFusokuGenkaIncTotalT
		'
		Me.lblFusokuGenkaIncTotalT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFusokuGenkaIncTotalT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFusokuGenkaIncTotalT.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFusokuGenkaIncTotalT.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblFusokuGenkaIncTotalT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFusokuGenkaIncTotalT.Location = New System.Drawing.Point(670, 380)
		Me.lblFusokuGenkaIncTotalT.Name = "lblFusokuGenkaIncTotalT"
		Me.lblFusokuGenkaIncTotalT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFusokuGenkaIncTotalT.Size = New System.Drawing.Size(95, 20)
		Me.lblFusokuGenkaIncTotalT.TabIndex = 354
		Me.lblFusokuGenkaIncTotalT.Text = "Label8"
		Me.lblFusokuGenkaIncTotalT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.lblFusokuGenkaIncTotalT, "特別仕様の原価合計")
		'
		'lblFusokuGenkaTotal
		'
		Me.lblFusokuGenkaTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFusokuGenkaTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFusokuGenkaTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFusokuGenkaTotal.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblFusokuGenkaTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFusokuGenkaTotal.Location = New System.Drawing.Point(670, 140)
		Me.lblFusokuGenkaTotal.Name = "lblFusokuGenkaTotal"
		Me.lblFusokuGenkaTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFusokuGenkaTotal.Size = New System.Drawing.Size(95, 20)
		Me.lblFusokuGenkaTotal.TabIndex = 359
		Me.lblFusokuGenkaTotal.Text = "Label8"
		Me.lblFusokuGenkaTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.lblFusokuGenkaTotal, "付属品の原価合計")
		'
		'lblFusokuGenkaTotalT
		'
		Me.lblFusokuGenkaTotalT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFusokuGenkaTotalT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFusokuGenkaTotalT.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFusokuGenkaTotalT.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblFusokuGenkaTotalT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFusokuGenkaTotalT.Location = New System.Drawing.Point(670, 340)
		Me.lblFusokuGenkaTotalT.Name = "lblFusokuGenkaTotalT"
		Me.lblFusokuGenkaTotalT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFusokuGenkaTotalT.Size = New System.Drawing.Size(95, 20)
		Me.lblFusokuGenkaTotalT.TabIndex = 363
		Me.lblFusokuGenkaTotalT.Text = "Label8"
		Me.lblFusokuGenkaTotalT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.lblFusokuGenkaTotalT, "特別仕様の原価合計")
		'
		'CmdExit
		'
		Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdExit.Location = New System.Drawing.Point(700, 510)
		Me.CmdExit.Name = "CmdExit"
		Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdExit.Size = New System.Drawing.Size(70, 25)
		Me.CmdExit.TabIndex = 0
		Me.CmdExit.TabStop = False
		Me.CmdExit.Text = "F12:Exit"
		Me.CmdExit.UseVisualStyleBackColor = False
		'
		'CmdCancel
		'
		Me.CmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdCancel.Location = New System.Drawing.Point(600, 510)
		Me.CmdCancel.Name = "CmdCancel"
		Me.CmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdCancel.Size = New System.Drawing.Size(70, 25)
		Me.CmdCancel.TabIndex = 258
		Me.CmdCancel.TabStop = False
		Me.CmdCancel.Text = "F9:中止"
		Me.CmdCancel.UseVisualStyleBackColor = False
		'
		'MenuStrip1
		'
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mSetEtc})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
		Me.MenuStrip1.TabIndex = 270
		Me.MenuStrip1.Text = "MenuStrip1"
		'
		'mSetEtc
		'
		Me.mSetEtc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mSetEtcLoan, Me.mSetEtcStaff, Me.mSetEtcFuzoku, Me.mSetEtcShokeihi, Me.mSetEtcJibaiSet, Me.mSetEtcSetRikuunkyoku, Me.mSetEtcSetHensokuki, Me.mSetEtcSetNiniShurui, Me.mSetEtcSetNiniNenrei, Me.mSetEtcSetSobihin, Me.mSetEtcSetHaikiryoUnit, Me.mSetEtcSetCarName})
		Me.mSetEtc.MergeAction = System.Windows.Forms.MergeAction.Remove
		Me.mSetEtc.Name = "mSetEtc"
		Me.mSetEtc.ShortcutKeyDisplayString = "Ctrl+O"
		Me.mSetEtc.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
		Me.mSetEtc.Size = New System.Drawing.Size(82, 20)
		Me.mSetEtc.Text = "各種設定(&M)"
		'
		'mSetEtcLoan
		'
		Me.mSetEtcLoan.Name = "mSetEtcLoan"
		Me.mSetEtcLoan.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcLoan.Text = "割賦手数料設定(&B)"
		'
		'mSetEtcStaff
		'
		Me.mSetEtcStaff.Name = "mSetEtcStaff"
		Me.mSetEtcStaff.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcStaff.Text = "担当者設定(&C)"
		'
		'mSetEtcFuzoku
		'
		Me.mSetEtcFuzoku.Name = "mSetEtcFuzoku"
		Me.mSetEtcFuzoku.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcFuzoku.Text = "付属品設定(&D)"
		'
		'mSetEtcShokeihi
		'
		Me.mSetEtcShokeihi.Name = "mSetEtcShokeihi"
		Me.mSetEtcShokeihi.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcShokeihi.Text = "諸経費既定値設定(&E)"
		'
		'mSetEtcJibaiSet
		'
		Me.mSetEtcJibaiSet.Name = "mSetEtcJibaiSet"
		Me.mSetEtcJibaiSet.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcJibaiSet.Text = "自賠責データ更新(&G)"
		'
		'mSetEtcSetRikuunkyoku
		'
		Me.mSetEtcSetRikuunkyoku.Name = "mSetEtcSetRikuunkyoku"
		Me.mSetEtcSetRikuunkyoku.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcSetRikuunkyoku.Text = "陸運局設定(&H)"
		'
		'mSetEtcSetHensokuki
		'
		Me.mSetEtcSetHensokuki.Name = "mSetEtcSetHensokuki"
		Me.mSetEtcSetHensokuki.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcSetHensokuki.Text = "変速器設定(&I)"
		'
		'mSetEtcSetNiniShurui
		'
		Me.mSetEtcSetNiniShurui.Name = "mSetEtcSetNiniShurui"
		Me.mSetEtcSetNiniShurui.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcSetNiniShurui.Text = "任意保険種類設定(&J)"
		'
		'mSetEtcSetNiniNenrei
		'
		Me.mSetEtcSetNiniNenrei.Name = "mSetEtcSetNiniNenrei"
		Me.mSetEtcSetNiniNenrei.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcSetNiniNenrei.Text = "任意保険運転者限定種類設定(&K)"
		'
		'mSetEtcSetSobihin
		'
		Me.mSetEtcSetSobihin.Name = "mSetEtcSetSobihin"
		Me.mSetEtcSetSobihin.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcSetSobihin.Text = "装備品種類設定(&L)"
		'
		'mSetEtcSetHaikiryoUnit
		'
		Me.mSetEtcSetHaikiryoUnit.Name = "mSetEtcSetHaikiryoUnit"
		Me.mSetEtcSetHaikiryoUnit.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcSetHaikiryoUnit.Text = "排気量単位設定(&M)"
		'
		'mSetEtcSetCarName
		'
		Me.mSetEtcSetCarName.Name = "mSetEtcSetCarName"
		Me.mSetEtcSetCarName.Size = New System.Drawing.Size(241, 22)
		Me.mSetEtcSetCarName.Text = "車名・車種設定(&N)"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Label25)
		Me.Panel1.Controls.Add(Me.lblFusokuGenkaTotalT)
		Me.Panel1.Controls.Add(Me.Label24)
		Me.Panel1.Controls.Add(Me.lblTokubtTaxIncTotal)
		Me.Panel1.Controls.Add(Me.Label19)
		Me.Panel1.Controls.Add(Me.lblFusokuGenkaTotal)
		Me.Panel1.Controls.Add(Me.Label22)
		Me.Panel1.Controls.Add(Me.Label21)
		Me.Panel1.Controls.Add(Me.Label20)
		Me.Panel1.Controls.Add(Me.lblFuzokuTaxIncTotal)
		Me.Panel1.Controls.Add(Me.lblFusokuGenkaIncTotalT)
		Me.Panel1.Controls.Add(Me.lblFusokuGenkaIncTotal)
		Me.Panel1.Controls.Add(Me.Label7)
		Me.Panel1.Controls.Add(Me.Label10)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT9)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT8)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT7)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT6)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT5)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT4)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT3)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT2)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnitT1)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit9)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit8)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit7)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit6)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit5)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit4)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit3)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit2)
		Me.Panel1.Controls.Add(Me.txtFusokuGenkaUnit1)
		Me.Panel1.Controls.Add(Me.Label18)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Controls.Add(Me.Label17)
		Me.Panel1.Controls.Add(Me.Label15)
		Me.Panel1.Controls.Add(Me.Label13)
		Me.Panel1.Controls.Add(Me.Label11)
		Me.Panel1.Controls.Add(Me.Label2)
		Me.Panel1.Controls.Add(Me.Label16)
		Me.Panel1.Controls.Add(Me.Label14)
		Me.Panel1.Controls.Add(Me.Label12)
		Me.Panel1.Controls.Add(Me.Label8)
		Me.Panel1.Controls.Add(Me.CmdBtnDel18)
		Me.Panel1.Controls.Add(Me.CmdBtnDel17)
		Me.Panel1.Controls.Add(Me.CmdBtnDel16)
		Me.Panel1.Controls.Add(Me.CmdBtnDel15)
		Me.Panel1.Controls.Add(Me.CmdBtnDel14)
		Me.Panel1.Controls.Add(Me.CmdBtnDel13)
		Me.Panel1.Controls.Add(Me.CmdBtnDel12)
		Me.Panel1.Controls.Add(Me.CmdBtnDel11)
		Me.Panel1.Controls.Add(Me.CmdBtnDel10)
		Me.Panel1.Controls.Add(Me.CmdBtnDel9)
		Me.Panel1.Controls.Add(Me.CmdBtnDel8)
		Me.Panel1.Controls.Add(Me.CmdBtnDel7)
		Me.Panel1.Controls.Add(Me.CmdBtnDel6)
		Me.Panel1.Controls.Add(Me.CmdBtnDel5)
		Me.Panel1.Controls.Add(Me.CmdBtnDel4)
		Me.Panel1.Controls.Add(Me.CmdBtnDel3)
		Me.Panel1.Controls.Add(Me.CmdBtnDel2)
		Me.Panel1.Controls.Add(Me.CmdBtnDel1)
		Me.Panel1.Controls.Add(Me.CmdBtnSel17)
		Me.Panel1.Controls.Add(Me.CmdBtnSel16)
		Me.Panel1.Controls.Add(Me.CmdBtnSel15)
		Me.Panel1.Controls.Add(Me.CmdBtnSel14)
		Me.Panel1.Controls.Add(Me.CmdBtnSel13)
		Me.Panel1.Controls.Add(Me.CmdBtnSel12)
		Me.Panel1.Controls.Add(Me.CmdBtnSel11)
		Me.Panel1.Controls.Add(Me.CmdBtnSel10)
		Me.Panel1.Controls.Add(Me.CmdBtnSel09)
		Me.Panel1.Controls.Add(Me.CmdBtnSel08)
		Me.Panel1.Controls.Add(Me.CmdBtnSel07)
		Me.Panel1.Controls.Add(Me.CmdBtnSel06)
		Me.Panel1.Controls.Add(Me.CmdBtnSel05)
		Me.Panel1.Controls.Add(Me.CmdBtnSel04)
		Me.Panel1.Controls.Add(Me.CmdBtnSel03)
		Me.Panel1.Controls.Add(Me.CmdBtnSel02)
		Me.Panel1.Controls.Add(Me.CmdBtnSel01)
		Me.Panel1.Controls.Add(Me.CmdBtnSel00)
		Me.Panel1.Controls.Add(Me.txt特別仕様率)
		Me.Panel1.Controls.Add(Me.txt付属品特別仕様率)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_17)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_17)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_17)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_17)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_16)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_16)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_16)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_16)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_15)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_15)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_15)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_15)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_14)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_14)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_14)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_14)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_13)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_13)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_13)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_13)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_12)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_12)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_12)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_12)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_11)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_11)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_11)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_11)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_10)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_10)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_10)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_10)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_09)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_09)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_09)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_09)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_08)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_08)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_08)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_08)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_07)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_07)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_07)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_07)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_06)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_06)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_06)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_06)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_05)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_05)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_05)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_05)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_04)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_04)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_04)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_04)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_03)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_03)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_03)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_03)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_02)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_02)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_02)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_02)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_01)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_01)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_01)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_01)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinSU_00)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinUnitPrice_00)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinNm_00)
		Me.Panel1.Controls.Add(Me.txtFuzokuhinCD_00)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_17)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_16)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_15)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_14)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_13)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_12)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_11)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_10)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_09)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_08)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_07)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_06)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_05)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_04)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_03)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_02)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_01)
		Me.Panel1.Controls.Add(Me.lblFuzokuhinMeiKin_00)
		Me.Panel1.Controls.Add(Me.lbl特別仕様消費税)
		Me.Panel1.Controls.Add(Me.Label9)
		Me.Panel1.Controls.Add(Me.lblFuzokuTokubetsuKin)
		Me.Panel1.Controls.Add(Me.Label5)
		Me.Panel1.Controls.Add(Me.lbl付属品消費税)
		Me.Panel1.Controls.Add(Me.Label6)
		Me.Panel1.Controls.Add(Me.lblFuzokuKin)
		Me.Panel1.Controls.Add(Me.Label4)
		Me.Panel1.Controls.Add(Me.Label3)
		Me.Panel1.Controls.Add(Me.lbl_17)
		Me.Panel1.Controls.Add(Me.lbl_16)
		Me.Panel1.Controls.Add(Me.lbl_15)
		Me.Panel1.Controls.Add(Me.lbl_14)
		Me.Panel1.Controls.Add(Me.lbl_13)
		Me.Panel1.Controls.Add(Me.lbl_12)
		Me.Panel1.Controls.Add(Me.lbl_11)
		Me.Panel1.Controls.Add(Me.lbl_10)
		Me.Panel1.Controls.Add(Me.lbl_09)
		Me.Panel1.Controls.Add(Me.lbl_08)
		Me.Panel1.Controls.Add(Me.lbl_07)
		Me.Panel1.Controls.Add(Me.lbl_06)
		Me.Panel1.Controls.Add(Me.lbl_05)
		Me.Panel1.Controls.Add(Me.lbl_04)
		Me.Panel1.Controls.Add(Me.lbl_03)
		Me.Panel1.Controls.Add(Me.lbl_02)
		Me.Panel1.Controls.Add(Me.lbl_01)
		Me.Panel1.Controls.Add(Me.lbl_00)
		Me.Panel1.Location = New System.Drawing.Point(10, 40)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(770, 410)
		Me.Panel1.TabIndex = 271
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(670, 360)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(95, 20)
		Me.Label25.TabIndex = 364
		Me.Label25.Text = "原価税込計"
		Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(670, 320)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(95, 20)
		Me.Label24.TabIndex = 362
		Me.Label24.Text = "原価計"
		Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblTokubtTaxIncTotal
		'
		Me.lblTokubtTaxIncTotal.BackColor = System.Drawing.Color.Gainsboro
		Me.lblTokubtTaxIncTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTokubtTaxIncTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTokubtTaxIncTotal.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblTokubtTaxIncTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblTokubtTaxIncTotal.Location = New System.Drawing.Point(670, 300)
		Me.lblTokubtTaxIncTotal.Name = "lblTokubtTaxIncTotal"
		Me.lblTokubtTaxIncTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTokubtTaxIncTotal.Size = New System.Drawing.Size(95, 20)
		Me.lblTokubtTaxIncTotal.TabIndex = 361
		Me.lblTokubtTaxIncTotal.Text = "Label8"
		Me.lblTokubtTaxIncTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(670, 280)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(95, 20)
		Me.Label19.TabIndex = 360
		Me.Label19.Text = "税込合計"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.Color.Lime
		Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(670, 160)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(95, 20)
		Me.Label22.TabIndex = 358
		Me.Label22.Text = "原価税込計"
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(670, 80)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(95, 20)
		Me.Label21.TabIndex = 357
		Me.Label21.Text = "税込合計"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.Color.Lime
		Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(670, 120)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(95, 20)
		Me.Label20.TabIndex = 356
		Me.Label20.Text = "原価計"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblFuzokuTaxIncTotal
		'
		Me.lblFuzokuTaxIncTotal.BackColor = System.Drawing.Color.Gainsboro
		Me.lblFuzokuTaxIncTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFuzokuTaxIncTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFuzokuTaxIncTotal.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblFuzokuTaxIncTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblFuzokuTaxIncTotal.Location = New System.Drawing.Point(670, 100)
		Me.lblFuzokuTaxIncTotal.Name = "lblFuzokuTaxIncTotal"
		Me.lblFuzokuTaxIncTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFuzokuTaxIncTotal.Size = New System.Drawing.Size(95, 20)
		Me.lblFuzokuTaxIncTotal.TabIndex = 355
		Me.lblFuzokuTaxIncTotal.Text = "Label8"
		Me.lblFuzokuTaxIncTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(530, 0)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(90, 20)
		Me.Label7.TabIndex = 352
		Me.Label7.Text = "原単価"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(530, 200)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(90, 20)
		Me.Label10.TabIndex = 351
		Me.Label10.Text = "原単価"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtFusokuGenkaUnitT9
		'
		Me.txtFusokuGenkaUnitT9.AcceptsReturn = True
		Me.txtFusokuGenkaUnitT9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtFusokuGenkaUnitT9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFusokuGenkaUnitT9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFusokuGenkaUnitT9.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFusokuGenkaUnitT9.Location = New System.Drawing.Point(530, 380)
		Me.txtFusokuGenkaUnitT9.MaxLength = 0
		Me.txtFusokuGenkaUnitT9.Name = "txtFusokuGenkaUnitT9"
		Me.txtFusokuGenkaUnitT9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFusokuGenkaUnitT9.Size = New System.Drawing.Size(90, 19)
		Me.txtFusokuGenkaUnitT9.TabIndex = 350
		Me.txtFusokuGenkaUnitT9.Text = "Text3"
		Me.txtFusokuGenkaUnitT9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFusokuGenkaUnitT8
		'
		Me.txtFusokuGenkaUnitT8.AcceptsReturn = True
		Me.txtFusokuGenkaUnitT8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtFusokuGenkaUnitT8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFusokuGenkaUnitT8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFusokuGenkaUnitT8.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFusokuGenkaUnitT8.Location = New System.Drawing.Point(530, 360)
		Me.txtFusokuGenkaUnitT8.MaxLength = 0
		Me.txtFusokuGenkaUnitT8.Name = "txtFusokuGenkaUnitT8"
		Me.txtFusokuGenkaUnitT8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFusokuGenkaUnitT8.Size = New System.Drawing.Size(90, 19)
		Me.txtFusokuGenkaUnitT8.TabIndex = 349
		Me.txtFusokuGenkaUnitT8.Text = "Text3"
		Me.txtFusokuGenkaUnitT8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFusokuGenkaUnitT7
		'
		Me.txtFusokuGenkaUnitT7.AcceptsReturn = True
		Me.txtFusokuGenkaUnitT7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtFusokuGenkaUnitT7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFusokuGenkaUnitT7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFusokuGenkaUnitT7.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFusokuGenkaUnitT7.Location = New System.Drawing.Point(530, 340)
		Me.txtFusokuGenkaUnitT7.MaxLength = 0
		Me.txtFusokuGenkaUnitT7.Name = "txtFusokuGenkaUnitT7"
		Me.txtFusokuGenkaUnitT7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFusokuGenkaUnitT7.Size = New System.Drawing.Size(90, 19)
		Me.txtFusokuGenkaUnitT7.TabIndex = 348
		Me.txtFusokuGenkaUnitT7.Text = "Text3"
		Me.txtFusokuGenkaUnitT7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFusokuGenkaUnitT6
		'
		Me.txtFusokuGenkaUnitT6.AcceptsReturn = True
		Me.txtFusokuGenkaUnitT6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtFusokuGenkaUnitT6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFusokuGenkaUnitT6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFusokuGenkaUnitT6.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFusokuGenkaUnitT6.Location = New System.Drawing.Point(530, 320)
		Me.txtFusokuGenkaUnitT6.MaxLength = 0
		Me.txtFusokuGenkaUnitT6.Name = "txtFusokuGenkaUnitT6"
		Me.txtFusokuGenkaUnitT6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFusokuGenkaUnitT6.Size = New System.Drawing.Size(90, 19)
		Me.txtFusokuGenkaUnitT6.TabIndex = 347
		Me.txtFusokuGenkaUnitT6.Text = "Text3"
		Me.txtFusokuGenkaUnitT6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFusokuGenkaUnitT5
		'
		Me.txtFusokuGenkaUnitT5.AcceptsReturn = True
		Me.txtFusokuGenkaUnitT5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtFusokuGenkaUnitT5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFusokuGenkaUnitT5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFusokuGenkaUnitT5.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtFusokuGenkaUnitT5.Location = New System.Drawing.Point(530, 300)
		Me.txtFusokuGenkaUnitT5.MaxLength = 0
		Me.txtFusokuGenkaUnitT5.Name = "txtFusokuGenkaUnitT5"
		Me.txtFusokuGenkaUnitT5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFusokuGenkaUnitT5.Size = New System.Drawing.Size(90, 19)
		Me.txtFusokuGenkaUnitT5.TabIndex = 346
		Me.txtFusokuGenkaUnitT5.Text = "Text3"
		Me.txtFusokuGenkaUnitT5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFusokuGenkaUnitT4
		'
		Me.txtFusokuGenkaUnitT4.AcceptsReturn = True
		Me.txtFusokuGenkaUnitT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtFusokuGenkaUnitT4.Cursor = System.Windows.Forms.Cursors.IBeam
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
	End Sub
#End Region 
End Class
