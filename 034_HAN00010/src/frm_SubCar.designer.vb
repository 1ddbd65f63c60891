Partial Class frm_SubCar
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdGetShadaiHead = New System.Windows.Forms.Button
        Me.CmbRikuunKyoku = New System.Windows.Forms.ComboBox
        Me.txtShadaiBango = New System.Windows.Forms.TextBox
        Me.txtNumber2 = New System.Windows.Forms.TextBox
        Me.txtNumberKigo = New System.Windows.Forms.TextBox
        Me.txtNumber1 = New System.Windows.Forms.TextBox
        Me.txtKatashiki = New System.Windows.Forms.TextBox
        Me.txtCarShamei = New System.Windows.Forms.TextBox
        Me.txtCarShashu = New System.Windows.Forms.TextBox
        Me.txtSokoKyori = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mSetEtc = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetUnit = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtcSetRikuunkyoku = New System.Windows.Forms.ToolStripMenuItem
        Me.mHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.hRecycle = New System.Windows.Forms.ToolStripMenuItem
        Me.hVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.hSyriVanSight = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_SyriVanTop = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_Supply = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_CaPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_Question = New System.Windows.Forms.ToolStripMenuItem
        Me.hHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtShonenNen = New System.Windows.Forms.TextBox
        Me.txtShakenYukoKigen = New System.Windows.Forms.TextBox
        Me.CmbShonenGengo = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblShakenYukoKigen = New System.Windows.Forms.Label
        Me.txtRuibetsuNo = New System.Windows.Forms.TextBox
        Me.txtKatashikiNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtGendokiKatashiki = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDateToroku = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CmbShonenTuki = New System.Windows.Forms.ComboBox
        Me.CmdFkey5 = New System.Windows.Forms.Button
        Me.txtShakenYukoKigenNew = New System.Windows.Forms.TextBox
        Me.lblShakenYukoKigenNew = New System.Windows.Forms.Label
        Me.GrpAddShakenManryobi = New System.Windows.Forms.GroupBox
        Me.RbtnEntry = New System.Windows.Forms.RadioButton
        Me.Rbtn2Year = New System.Windows.Forms.RadioButton
        Me.Rbtn1Year = New System.Windows.Forms.RadioButton
        Me.CmdFkey10 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblShataiKeijoV = New System.Windows.Forms.Label
        Me.lblYouto = New System.Windows.Forms.Label
        Me.lblJidoshaShubetsu = New System.Windows.Forms.Label
        Me.lblJikaJigyoKbn = New System.Windows.Forms.Label
        Me.lblCustomerCarId = New System.Windows.Forms.Label
        Me.CmdFkey7 = New System.Windows.Forms.Button
        Me.txtShataiKeijoCD = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.GrpAddShakenManryobi.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGetShadaiHead
        '
        Me.CmdGetShadaiHead.Location = New System.Drawing.Point(390, 160)
        Me.CmdGetShadaiHead.Name = "CmdGetShadaiHead"
        Me.CmdGetShadaiHead.Size = New System.Drawing.Size(200, 20)
        Me.CmdGetShadaiHead.TabIndex = 286
        Me.CmdGetShadaiHead.TabStop = False
        Me.CmdGetShadaiHead.Text = "F3:型式から車台番号頭取得"
        Me.CmdGetShadaiHead.UseVisualStyleBackColor = True
        '
        'CmbRikuunKyoku
        '
        Me.CmbRikuunKyoku.BackColor = System.Drawing.SystemColors.Window
        Me.CmbRikuunKyoku.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbRikuunKyoku.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbRikuunKyoku.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CmbRikuunKyoku.Items.AddRange(New Object() {"AT", "MT", "3AT", "4AT", "4MT", "5MT", "CAT", "FAT"})
        Me.CmbRikuunKyoku.Location = New System.Drawing.Point(160, 60)
        Me.CmbRikuunKyoku.Name = "CmbRikuunKyoku"
        Me.CmbRikuunKyoku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbRikuunKyoku.Size = New System.Drawing.Size(80, 20)
        Me.CmbRikuunKyoku.TabIndex = 285
        Me.CmbRikuunKyoku.Text = "Combo1"
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.AcceptsReturn = True
        Me.txtShadaiBango.BackColor = System.Drawing.SystemColors.Window
        Me.txtShadaiBango.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShadaiBango.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShadaiBango.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShadaiBango.Location = New System.Drawing.Point(110, 160)
        Me.txtShadaiBango.MaxLength = 0
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShadaiBango.Size = New System.Drawing.Size(270, 19)
        Me.txtShadaiBango.TabIndex = 272
        '
        'txtNumber2
        '
        Me.txtNumber2.AcceptsReturn = True
        Me.txtNumber2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumber2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumber2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNumber2.Location = New System.Drawing.Point(480, 60)
        Me.txtNumber2.MaxLength = 0
        Me.txtNumber2.Name = "txtNumber2"
        Me.txtNumber2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumber2.Size = New System.Drawing.Size(70, 19)
        Me.txtNumber2.TabIndex = 271
        Me.txtNumber2.Text = "Text3"
        Me.txtNumber2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumberKigo
        '
        Me.txtNumberKigo.AcceptsReturn = True
        Me.txtNumberKigo.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumberKigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumberKigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumberKigo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNumberKigo.Location = New System.Drawing.Point(380, 60)
        Me.txtNumberKigo.MaxLength = 0
        Me.txtNumberKigo.Name = "txtNumberKigo"
        Me.txtNumberKigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumberKigo.Size = New System.Drawing.Size(50, 19)
        Me.txtNumberKigo.TabIndex = 270
        Me.txtNumberKigo.Text = "0000"
        Me.txtNumberKigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumber1
        '
        Me.txtNumber1.AcceptsReturn = True
        Me.txtNumber1.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumber1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumber1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNumber1.Location = New System.Drawing.Point(290, 60)
        Me.txtNumber1.MaxLength = 0
        Me.txtNumber1.Name = "txtNumber1"
        Me.txtNumber1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumber1.Size = New System.Drawing.Size(40, 19)
        Me.txtNumber1.TabIndex = 269
        Me.txtNumber1.Text = "000"
        Me.txtNumber1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKatashiki
        '
        Me.txtKatashiki.AcceptsReturn = True
        Me.txtKatashiki.BackColor = System.Drawing.SystemColors.Window
        Me.txtKatashiki.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKatashiki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKatashiki.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKatashiki.Location = New System.Drawing.Point(110, 140)
        Me.txtKatashiki.MaxLength = 0
        Me.txtKatashiki.Name = "txtKatashiki"
        Me.txtKatashiki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKatashiki.Size = New System.Drawing.Size(270, 19)
        Me.txtKatashiki.TabIndex = 268
        Me.txtKatashiki.Text = "Text3"
        '
        'txtCarShamei
        '
        Me.txtCarShamei.AcceptsReturn = True
        Me.txtCarShamei.BackColor = System.Drawing.SystemColors.Window
        Me.txtCarShamei.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCarShamei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCarShamei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShamei.Location = New System.Drawing.Point(110, 100)
        Me.txtCarShamei.MaxLength = 0
        Me.txtCarShamei.Name = "txtCarShamei"
        Me.txtCarShamei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCarShamei.Size = New System.Drawing.Size(270, 19)
        Me.txtCarShamei.TabIndex = 266
        Me.txtCarShamei.Text = "Text1"
        '
        'txtCarShashu
        '
        Me.txtCarShashu.AcceptsReturn = True
        Me.txtCarShashu.BackColor = System.Drawing.SystemColors.Window
        Me.txtCarShashu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCarShashu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCarShashu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCarShashu.Location = New System.Drawing.Point(110, 120)
        Me.txtCarShashu.MaxLength = 0
        Me.txtCarShashu.Name = "txtCarShashu"
        Me.txtCarShashu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCarShashu.Size = New System.Drawing.Size(270, 19)
        Me.txtCarShashu.TabIndex = 267
        Me.txtCarShashu.Text = "Text2"
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.AcceptsReturn = True
        Me.txtSokoKyori.BackColor = System.Drawing.SystemColors.Window
        Me.txtSokoKyori.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSokoKyori.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSokoKyori.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSokoKyori.Location = New System.Drawing.Point(110, 200)
        Me.txtSokoKyori.MaxLength = 0
        Me.txtSokoKyori.Name = "txtSokoKyori"
        Me.txtSokoKyori.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSokoKyori.Size = New System.Drawing.Size(100, 19)
        Me.txtSokoKyori.TabIndex = 273
        Me.txtSokoKyori.Text = "Text2"
        Me.txtSokoKyori.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(10, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(100, 20)
        Me.Label22.TabIndex = 284
        Me.Label22.Text = "車台番号"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(430, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(50, 20)
        Me.Label21.TabIndex = 283
        Me.Label21.Text = "番号2"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(330, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(50, 20)
        Me.Label20.TabIndex = 282
        Me.Label20.Text = "記号"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(240, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(50, 20)
        Me.Label19.TabIndex = 281
        Me.Label19.Text = "番号1"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(110, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(50, 20)
        Me.Label18.TabIndex = 280
        Me.Label18.Text = "陸運局"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(10, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(100, 20)
        Me.Label17.TabIndex = 279
        Me.Label17.Text = "登録番号"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(10, 140)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(100, 20)
        Me.Label15.TabIndex = 278
        Me.Label15.Text = "型式"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 277
        Me.Label2.Text = "車名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 276
        Me.Label4.Text = "車種"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(10, 200)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.TabIndex = 275
        Me.Label9.Text = "走行"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(210, 200)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(47, 20)
        Me.Label36.TabIndex = 274
        Me.Label36.Text = "Km"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mSetEtc, Me.mHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(722, 24)
        Me.MenuStrip1.TabIndex = 287
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mSetEtc
        '
        Me.mSetEtc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mSetCustomer, Me.mSetItem, Me.mSetUnit, Me.mSetEtcSetRikuunkyoku})
        Me.mSetEtc.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mSetEtc.Name = "mSetEtc"
        Me.mSetEtc.ShortcutKeyDisplayString = "Ctrl+O"
        Me.mSetEtc.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mSetEtc.Size = New System.Drawing.Size(82, 20)
        Me.mSetEtc.Text = "各種設定(&M)"
        '
        'mSetCustomer
        '
        Me.mSetCustomer.Name = "mSetCustomer"
        Me.mSetCustomer.Size = New System.Drawing.Size(172, 22)
        Me.mSetCustomer.Text = "顧客マスタ設定(&A)"
        '
        'mSetItem
        '
        Me.mSetItem.Name = "mSetItem"
        Me.mSetItem.Size = New System.Drawing.Size(172, 22)
        Me.mSetItem.Text = "販売品マスタ設定(&B)"
        '
        'mSetUnit
        '
        Me.mSetUnit.Name = "mSetUnit"
        Me.mSetUnit.Size = New System.Drawing.Size(172, 22)
        Me.mSetUnit.Text = "単位マスタ設定(&C)"
        '
        'mSetEtcSetRikuunkyoku
        '
        Me.mSetEtcSetRikuunkyoku.Name = "mSetEtcSetRikuunkyoku"
        Me.mSetEtcSetRikuunkyoku.Size = New System.Drawing.Size(172, 22)
        Me.mSetEtcSetRikuunkyoku.Text = "陸運局設定(&D)"
        '
        'mHelp
        '
        Me.mHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.hRecycle, Me.hVersion, Me.hSyriVanSight, Me.hHelp, Me.mLinkWS_OnlineHelp})
        Me.mHelp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mHelp.Name = "mHelp"
        Me.mHelp.ShortcutKeyDisplayString = "Ctrl+H"
        Me.mHelp.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mHelp.Size = New System.Drawing.Size(62, 20)
        Me.mHelp.Text = "ヘルプ(&H)"
        '
        'hRecycle
        '
        Me.hRecycle.Name = "hRecycle"
        Me.hRecycle.Size = New System.Drawing.Size(195, 22)
        Me.hRecycle.Text = "リサイクルシステムサイト(&A)"
        '
        'hVersion
        '
        Me.hVersion.Name = "hVersion"
        Me.hVersion.Size = New System.Drawing.Size(195, 22)
        Me.hVersion.Text = "バージョン情報(&B)"
        '
        'hSyriVanSight
        '
        Me.hSyriVanSight.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mLinkWS_SyriVanTop, Me.mLinkWS_Supply, Me.mLinkWS_CaPrint, Me.mLinkWS_Question})
        Me.hSyriVanSight.Name = "hSyriVanSight"
        Me.hSyriVanSight.Size = New System.Drawing.Size(195, 22)
        Me.hSyriVanSight.Text = "ワイズソフトサイト(&C)"
        '
        'mLinkWS_SyriVanTop
        '
        Me.mLinkWS_SyriVanTop.Name = "mLinkWS_SyriVanTop"
        Me.mLinkWS_SyriVanTop.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_SyriVanTop.Text = "トップページ(&A)"
        '
        'mLinkWS_Supply
        '
        Me.mLinkWS_Supply.Name = "mLinkWS_Supply"
        Me.mLinkWS_Supply.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_Supply.Text = "専用用紙ページ(&B)"
        '
        'mLinkWS_CaPrint
        '
        Me.mLinkWS_CaPrint.Name = "mLinkWS_CaPrint"
        Me.mLinkWS_CaPrint.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_CaPrint.Text = "カープリントページ(&C)"
        '
        'mLinkWS_Question
        '
        Me.mLinkWS_Question.Name = "mLinkWS_Question"
        Me.mLinkWS_Question.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_Question.Text = "お問合せ(&D)"
        '
        'hHelp
        '
        Me.hHelp.Name = "hHelp"
        Me.hHelp.Size = New System.Drawing.Size(195, 22)
        Me.hHelp.Text = "オフラインヘルプ(&D)"
        '
        'mLinkWS_OnlineHelp
        '
        Me.mLinkWS_OnlineHelp.Name = "mLinkWS_OnlineHelp"
        Me.mLinkWS_OnlineHelp.Size = New System.Drawing.Size(195, 22)
        Me.mLinkWS_OnlineHelp.Text = "オンラインヘルプ(&E)"
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFkey12.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFkey12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdFkey12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFkey12.Location = New System.Drawing.Point(540, 280)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFkey12.Size = New System.Drawing.Size(160, 30)
        Me.CmdFkey12.TabIndex = 288
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "F12:Exit"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(390, 120)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(300, 12)
        Me.Label30.TabIndex = 290
        Me.Label30.Text = "　　[CTRL]＋[F5](またはホイールクリック)で補助入力できます。"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(390, 105)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(230, 12)
        Me.Label31.TabIndex = 289
        Me.Label31.Text = "※←車名と車種は入力位置にカーソルを置いて"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtShonenNen
        '
        Me.txtShonenNen.AcceptsReturn = True
        Me.txtShonenNen.BackColor = System.Drawing.SystemColors.Window
        Me.txtShonenNen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShonenNen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShonenNen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShonenNen.Location = New System.Drawing.Point(380, 80)
        Me.txtShonenNen.MaxLength = 0
        Me.txtShonenNen.Name = "txtShonenNen"
        Me.txtShonenNen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShonenNen.Size = New System.Drawing.Size(50, 19)
        Me.txtShonenNen.TabIndex = 292
        Me.txtShonenNen.Text = "Text2"
        Me.txtShonenNen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtShakenYukoKigen
        '
        Me.txtShakenYukoKigen.AcceptsReturn = True
        Me.txtShakenYukoKigen.BackColor = System.Drawing.SystemColors.Window
        Me.txtShakenYukoKigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShakenYukoKigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShakenYukoKigen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShakenYukoKigen.Location = New System.Drawing.Point(110, 220)
        Me.txtShakenYukoKigen.MaxLength = 0
        Me.txtShakenYukoKigen.Name = "txtShakenYukoKigen"
        Me.txtShakenYukoKigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShakenYukoKigen.Size = New System.Drawing.Size(100, 19)
        Me.txtShakenYukoKigen.TabIndex = 293
        Me.txtShakenYukoKigen.Text = "Text2"
        Me.txtShakenYukoKigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CmbShonenGengo
        '
        Me.CmbShonenGengo.BackColor = System.Drawing.SystemColors.Window
        Me.CmbShonenGengo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbShonenGengo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbShonenGengo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbShonenGengo.Items.AddRange(New Object() {"H", "S"})
        Me.CmbShonenGengo.Location = New System.Drawing.Point(310, 80)
        Me.CmbShonenGengo.Name = "CmbShonenGengo"
        Me.CmbShonenGengo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbShonenGengo.Size = New System.Drawing.Size(70, 20)
        Me.CmbShonenGengo.TabIndex = 291
        Me.CmbShonenGengo.Text = "Combo1"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(210, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 295
        Me.Label5.Text = "初年度登録年月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShakenYukoKigen
        '
        Me.lblShakenYukoKigen.BackColor = System.Drawing.SystemColors.Control
        Me.lblShakenYukoKigen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShakenYukoKigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShakenYukoKigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShakenYukoKigen.Location = New System.Drawing.Point(10, 220)
        Me.lblShakenYukoKigen.Name = "lblShakenYukoKigen"
        Me.lblShakenYukoKigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShakenYukoKigen.Size = New System.Drawing.Size(100, 20)
        Me.lblShakenYukoKigen.TabIndex = 294
        Me.lblShakenYukoKigen.Text = "車検満了日"
        Me.lblShakenYukoKigen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRuibetsuNo
        '
        Me.txtRuibetsuNo.AcceptsReturn = True
        Me.txtRuibetsuNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtRuibetsuNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRuibetsuNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRuibetsuNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRuibetsuNo.Location = New System.Drawing.Point(260, 40)
        Me.txtRuibetsuNo.MaxLength = 0
        Me.txtRuibetsuNo.Name = "txtRuibetsuNo"
        Me.txtRuibetsuNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRuibetsuNo.Size = New System.Drawing.Size(70, 19)
        Me.txtRuibetsuNo.TabIndex = 297
        Me.txtRuibetsuNo.Text = "000"
        Me.txtRuibetsuNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKatashikiNo
        '
        Me.txtKatashikiNo.AcceptsReturn = True
        Me.txtKatashikiNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtKatashikiNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKatashikiNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKatashikiNo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKatashikiNo.Location = New System.Drawing.Point(110, 40)
        Me.txtKatashikiNo.MaxLength = 0
        Me.txtKatashikiNo.Name = "txtKatashikiNo"
        Me.txtKatashikiNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKatashikiNo.Size = New System.Drawing.Size(50, 19)
        Me.txtKatashikiNo.TabIndex = 296
        Me.txtKatashikiNo.Text = "00000"
        Me.txtKatashikiNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(160, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 299
        Me.Label1.Text = "類別区分番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 298
        Me.Label3.Text = "型式指定番号"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGendokiKatashiki
        '
        Me.txtGendokiKatashiki.AcceptsReturn = True
        Me.txtGendokiKatashiki.BackColor = System.Drawing.SystemColors.Window
        Me.txtGendokiKatashiki.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGendokiKatashiki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGendokiKatashiki.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtGendokiKatashiki.Location = New System.Drawing.Point(110, 180)
        Me.txtGendokiKatashiki.MaxLength = 0
        Me.txtGendokiKatashiki.Name = "txtGendokiKatashiki"
        Me.txtGendokiKatashiki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGendokiKatashiki.Size = New System.Drawing.Size(270, 19)
        Me.txtGendokiKatashiki.TabIndex = 300
        Me.txtGendokiKatashiki.Text = "Text3"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(10, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 301
        Me.Label6.Text = "原動機の型式"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDateToroku
        '
        Me.txtDateToroku.AcceptsReturn = True
        Me.txtDateToroku.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateToroku.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateToroku.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDateToroku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDateToroku.Location = New System.Drawing.Point(110, 80)
        Me.txtDateToroku.MaxLength = 0
        Me.txtDateToroku.Name = "txtDateToroku"
        Me.txtDateToroku.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateToroku.Size = New System.Drawing.Size(100, 19)
        Me.txtDateToroku.TabIndex = 302
        Me.txtDateToroku.Text = "yyyy/mm/dd"
        Me.txtDateToroku.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(10, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 303
        Me.Label7.Text = "登録/交付年月日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(430, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(50, 20)
        Me.Label10.TabIndex = 304
        Me.Label10.Text = "年"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(530, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(50, 20)
        Me.Label11.TabIndex = 306
        Me.Label11.Text = "月"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbShonenTuki
        '
        Me.CmbShonenTuki.BackColor = System.Drawing.SystemColors.Window
        Me.CmbShonenTuki.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbShonenTuki.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbShonenTuki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.CmbShonenTuki.Items.AddRange(New Object() {"H", "S"})
        Me.CmbShonenTuki.Location = New System.Drawing.Point(480, 80)
        Me.CmbShonenTuki.Name = "CmbShonenTuki"
        Me.CmbShonenTuki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbShonenTuki.Size = New System.Drawing.Size(50, 20)
        Me.CmbShonenTuki.TabIndex = 307
        Me.CmbShonenTuki.Text = "Combo1"
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFkey5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFkey5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmdFkey5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFkey5.Location = New System.Drawing.Point(0, 265)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFkey5.Size = New System.Drawing.Size(160, 50)
        Me.CmdFkey5.TabIndex = 308
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "登録済の顧客関連車両が ("" & lngCnt & ""台) あります。 F5:顧客車両参照"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'txtShakenYukoKigenNew
        '
        Me.txtShakenYukoKigenNew.AcceptsReturn = True
        Me.txtShakenYukoKigenNew.BackColor = System.Drawing.SystemColors.Window
        Me.txtShakenYukoKigenNew.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShakenYukoKigenNew.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShakenYukoKigenNew.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShakenYukoKigenNew.Location = New System.Drawing.Point(110, 240)
        Me.txtShakenYukoKigenNew.MaxLength = 0
        Me.txtShakenYukoKigenNew.Name = "txtShakenYukoKigenNew"
        Me.txtShakenYukoKigenNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShakenYukoKigenNew.Size = New System.Drawing.Size(100, 19)
        Me.txtShakenYukoKigenNew.TabIndex = 309
        Me.txtShakenYukoKigenNew.Text = "Text2"
        Me.txtShakenYukoKigenNew.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblShakenYukoKigenNew
        '
        Me.lblShakenYukoKigenNew.BackColor = System.Drawing.SystemColors.Control
        Me.lblShakenYukoKigenNew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShakenYukoKigenNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShakenYukoKigenNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShakenYukoKigenNew.Location = New System.Drawing.Point(10, 240)
        Me.lblShakenYukoKigenNew.Name = "lblShakenYukoKigenNew"
        Me.lblShakenYukoKigenNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShakenYukoKigenNew.Size = New System.Drawing.Size(100, 20)
        Me.lblShakenYukoKigenNew.TabIndex = 310
        Me.lblShakenYukoKigenNew.Text = "新車検満了日"
        Me.lblShakenYukoKigenNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpAddShakenManryobi
        '
        Me.GrpAddShakenManryobi.Controls.Add(Me.RbtnEntry)
        Me.GrpAddShakenManryobi.Controls.Add(Me.Rbtn2Year)
        Me.GrpAddShakenManryobi.Controls.Add(Me.Rbtn1Year)
        Me.GrpAddShakenManryobi.Location = New System.Drawing.Point(220, 225)
        Me.GrpAddShakenManryobi.Name = "GrpAddShakenManryobi"
        Me.GrpAddShakenManryobi.Size = New System.Drawing.Size(204, 42)
        Me.GrpAddShakenManryobi.TabIndex = 311
        Me.GrpAddShakenManryobi.TabStop = False
        Me.GrpAddShakenManryobi.Text = "新車検満了日加算年"
        '
        'RbtnEntry
        '
        Me.RbtnEntry.AutoSize = True
        Me.RbtnEntry.Location = New System.Drawing.Point(130, 17)
        Me.RbtnEntry.Name = "RbtnEntry"
        Me.RbtnEntry.Size = New System.Drawing.Size(59, 16)
        Me.RbtnEntry.TabIndex = 2
        Me.RbtnEntry.TabStop = True
        Me.RbtnEntry.Text = "手入力"
        Me.RbtnEntry.UseVisualStyleBackColor = True
        '
        'Rbtn2Year
        '
        Me.Rbtn2Year.AutoSize = True
        Me.Rbtn2Year.Location = New System.Drawing.Point(70, 17)
        Me.Rbtn2Year.Name = "Rbtn2Year"
        Me.Rbtn2Year.Size = New System.Drawing.Size(41, 16)
        Me.Rbtn2Year.TabIndex = 1
        Me.Rbtn2Year.TabStop = True
        Me.Rbtn2Year.Text = "2年"
        Me.Rbtn2Year.UseVisualStyleBackColor = True
        '
        'Rbtn1Year
        '
        Me.Rbtn1Year.AutoSize = True
        Me.Rbtn1Year.Location = New System.Drawing.Point(10, 17)
        Me.Rbtn1Year.Name = "Rbtn1Year"
        Me.Rbtn1Year.Size = New System.Drawing.Size(41, 16)
        Me.Rbtn1Year.TabIndex = 0
        Me.Rbtn1Year.TabStop = True
        Me.Rbtn1Year.Text = "1年"
        Me.Rbtn1Year.UseVisualStyleBackColor = True
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFkey10.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFkey10.ForeColor = System.Drawing.Color.Blue
        Me.CmdFkey10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFkey10.Location = New System.Drawing.Point(360, 280)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFkey10.Size = New System.Drawing.Size(160, 30)
        Me.CmdFkey10.TabIndex = 312
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "F10:新車検満了日設定"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblShataiKeijoV)
        Me.Panel1.Controls.Add(Me.lblYouto)
        Me.Panel1.Controls.Add(Me.lblJidoshaShubetsu)
        Me.Panel1.Controls.Add(Me.lblJikaJigyoKbn)
        Me.Panel1.Controls.Add(Me.lblCustomerCarId)
        Me.Panel1.Controls.Add(Me.CmdFkey7)
        Me.Panel1.Controls.Add(Me.txtShataiKeijoCD)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.CmdFkey10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.GrpAddShakenManryobi)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtShakenYukoKigenNew)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblShakenYukoKigenNew)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.CmdFkey5)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.CmbShonenTuki)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtDateToroku)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.txtGendokiKatashiki)
        Me.Panel1.Controls.Add(Me.txtSokoKyori)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtCarShashu)
        Me.Panel1.Controls.Add(Me.txtRuibetsuNo)
        Me.Panel1.Controls.Add(Me.txtCarShamei)
        Me.Panel1.Controls.Add(Me.txtKatashikiNo)
        Me.Panel1.Controls.Add(Me.txtKatashiki)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtNumber1)
        Me.Panel1.Controls.Add(Me.txtNumberKigo)
        Me.Panel1.Controls.Add(Me.txtShonenNen)
        Me.Panel1.Controls.Add(Me.txtNumber2)
        Me.Panel1.Controls.Add(Me.txtShakenYukoKigen)
        Me.Panel1.Controls.Add(Me.txtShadaiBango)
        Me.Panel1.Controls.Add(Me.CmbShonenGengo)
        Me.Panel1.Controls.Add(Me.CmbRikuunKyoku)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.CmdGetShadaiHead)
        Me.Panel1.Controls.Add(Me.lblShakenYukoKigen)
        Me.Panel1.Controls.Add(Me.CmdFkey12)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(5, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 320)
        Me.Panel1.TabIndex = 250
        '
        'lblShataiKeijoV
        '
        Me.lblShataiKeijoV.BackColor = System.Drawing.SystemColors.Control
        Me.lblShataiKeijoV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShataiKeijoV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShataiKeijoV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblShataiKeijoV.Location = New System.Drawing.Point(490, 10)
        Me.lblShataiKeijoV.Name = "lblShataiKeijoV"
        Me.lblShataiKeijoV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShataiKeijoV.Size = New System.Drawing.Size(200, 20)
        Me.lblShataiKeijoV.TabIndex = 325
        Me.lblShataiKeijoV.Text = "類別区分番号"
        Me.lblShataiKeijoV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYouto
        '
        Me.lblYouto.BackColor = System.Drawing.SystemColors.Control
        Me.lblYouto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYouto.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYouto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblYouto.Location = New System.Drawing.Point(410, 10)
        Me.lblYouto.Name = "lblYouto"
        Me.lblYouto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYouto.Size = New System.Drawing.Size(80, 20)
        Me.lblYouto.TabIndex = 324
        Me.lblYouto.Text = "類別区分番号"
        Me.lblYouto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJidoshaShubetsu
        '
        Me.lblJidoshaShubetsu.BackColor = System.Drawing.SystemColors.Control
        Me.lblJidoshaShubetsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJidoshaShubetsu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJidoshaShubetsu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblJidoshaShubetsu.Location = New System.Drawing.Point(330, 10)
        Me.lblJidoshaShubetsu.Name = "lblJidoshaShubetsu"
        Me.lblJidoshaShubetsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJidoshaShubetsu.Size = New System.Drawing.Size(80, 20)
        Me.lblJidoshaShubetsu.TabIndex = 323
        Me.lblJidoshaShubetsu.Text = "類別区分番号"
        Me.lblJidoshaShubetsu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJikaJigyoKbn
        '
        Me.lblJikaJigyoKbn.BackColor = System.Drawing.SystemColors.Control
        Me.lblJikaJigyoKbn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJikaJigyoKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJikaJigyoKbn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblJikaJigyoKbn.Location = New System.Drawing.Point(250, 10)
        Me.lblJikaJigyoKbn.Name = "lblJikaJigyoKbn"
        Me.lblJikaJigyoKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJikaJigyoKbn.Size = New System.Drawing.Size(80, 20)
        Me.lblJikaJigyoKbn.TabIndex = 322
        Me.lblJikaJigyoKbn.Text = "類別区分番号"
        Me.lblJikaJigyoKbn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCustomerCarId
        '
        Me.lblCustomerCarId.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomerCarId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustomerCarId.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomerCarId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomerCarId.Location = New System.Drawing.Point(130, 10)
        Me.lblCustomerCarId.Name = "lblCustomerCarId"
        Me.lblCustomerCarId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomerCarId.Size = New System.Drawing.Size(100, 20)
        Me.lblCustomerCarId.TabIndex = 321
        Me.lblCustomerCarId.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdFkey7
        '
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFkey7.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdFkey7.ForeColor = System.Drawing.Color.Red
        Me.CmdFkey7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFkey7.Location = New System.Drawing.Point(180, 280)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFkey7.Size = New System.Drawing.Size(160, 30)
        Me.CmdFkey7.TabIndex = 320
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey7.Text = "F7:クリア"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        '
        'txtShataiKeijoCD
        '
        Me.txtShataiKeijoCD.AcceptsReturn = True
        Me.txtShataiKeijoCD.BackColor = System.Drawing.SystemColors.Control
        Me.txtShataiKeijoCD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShataiKeijoCD.Enabled = False
        Me.txtShataiKeijoCD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShataiKeijoCD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShataiKeijoCD.Location = New System.Drawing.Point(610, 30)
        Me.txtShataiKeijoCD.MaxLength = 0
        Me.txtShataiKeijoCD.Name = "txtShataiKeijoCD"
        Me.txtShataiKeijoCD.ReadOnly = True
        Me.txtShataiKeijoCD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShataiKeijoCD.Size = New System.Drawing.Size(80, 19)
        Me.txtShataiKeijoCD.TabIndex = 318
        Me.txtShataiKeijoCD.Text = "Text3"
        Me.txtShataiKeijoCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtShataiKeijoCD.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(10, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 314
        Me.Label8.Text = "顧客車両管理CD"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_SubCar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(722, 356)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frm_SubCar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frm_SubCar"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GrpAddShakenManryobi.ResumeLayout(False)
        Me.GrpAddShakenManryobi.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
