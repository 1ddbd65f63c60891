Partial Class frm_SubMember
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.CmdFkey11 = New System.Windows.Forms.Button
        Me.CmdFkey10 = New System.Windows.Forms.Button
        Me.CmdFkey9 = New System.Windows.Forms.Button
        Me.CmdFkey8 = New System.Windows.Forms.Button
        Me.CmdFkey7 = New System.Windows.Forms.Button
        Me.CmdFkey6 = New System.Windows.Forms.Button
        Me.CmdFkey5 = New System.Windows.Forms.Button
        Me.CmdFkey4 = New System.Windows.Forms.Button
        Me.CmdFkey3 = New System.Windows.Forms.Button
        Me.CmdFkey2 = New System.Windows.Forms.Button
        Me.CmdFkey1 = New System.Windows.Forms.Button
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.menuT = New System.Windows.Forms.ToolStripMenuItem
        Me.menuT_A = New System.Windows.Forms.ToolStripMenuItem
        Me.menuH = New System.Windows.Forms.ToolStripMenuItem
        Me.menuH_A_JibaisekiHokenItitan = New System.Windows.Forms.ToolStripMenuItem
        Me.menuH_BJidoshaZeiItiran = New System.Windows.Forms.ToolStripMenuItem
        Me.menuH_CCarHanbaiData = New System.Windows.Forms.ToolStripMenuItem
        Me.menuH_D_JuryoZei = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtc = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetEtcCustomerMente = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetUnit = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetHanKanGrp1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mSetHanKanGrp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_TM = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_TM_A = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_TM_B = New System.Windows.Forms.ToolStripMenuItem
        Me.mGenkaView = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu_GenkaView = New System.Windows.Forms.ToolStripMenuItem
        Me.mHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.hRecycle = New System.Windows.Forms.ToolStripMenuItem
        Me.hSyriVanSight = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_SyriVanTop = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_Supply = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_CaPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_HanKan = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_Question = New System.Windows.Forms.ToolStripMenuItem
        Me.hHelpOffLineHAN = New System.Windows.Forms.ToolStripMenuItem
        Me.mLinkWS_OnlineHelpCP8DBHAN = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTaxInfo = New System.Windows.Forms.Label
        Me.lblTotalNebiki = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lblTotalTaxGaku = New System.Windows.Forms.Label
        Me.lblTotalGokeiGaku = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lblTax = New System.Windows.Forms.Label
        Me.lblTotalSonota = New System.Windows.Forms.Label
        Me.lblTotalBuhin = New System.Windows.Forms.Label
        Me.lblTotalGijutsu = New System.Windows.Forms.Label
        Me.lblTotalZeiHoken = New System.Windows.Forms.Label
        Me.lblTotalZeiHoken2 = New System.Windows.Forms.Label
        Me.lblTotalSonota2 = New System.Windows.Forms.Label
        Me.lblTotalBuhin2 = New System.Windows.Forms.Label
        Me.lblTotalGijutsu2 = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CmdFkey12)
        Me.Panel1.Controls.Add(Me.CmdFkey11)
        Me.Panel1.Controls.Add(Me.CmdFkey10)
        Me.Panel1.Controls.Add(Me.CmdFkey9)
        Me.Panel1.Controls.Add(Me.CmdFkey8)
        Me.Panel1.Controls.Add(Me.CmdFkey7)
        Me.Panel1.Controls.Add(Me.CmdFkey6)
        Me.Panel1.Controls.Add(Me.CmdFkey5)
        Me.Panel1.Controls.Add(Me.CmdFkey4)
        Me.Panel1.Controls.Add(Me.CmdFkey3)
        Me.Panel1.Controls.Add(Me.CmdFkey2)
        Me.Panel1.Controls.Add(Me.CmdFkey1)
        Me.Panel1.Location = New System.Drawing.Point(0, 531)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 33)
        Me.Panel1.TabIndex = 44
        '
        'CmdFkey12
        '
        Me.CmdFkey12.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey12.Location = New System.Drawing.Point(1071, 5)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey12.TabIndex = 11
        Me.CmdFkey12.TabStop = False
        Me.CmdFkey12.Text = "Button23"
        Me.CmdFkey12.UseVisualStyleBackColor = False
        '
        'CmdFkey11
        '
        Me.CmdFkey11.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey11.Location = New System.Drawing.Point(974, 5)
        Me.CmdFkey11.Name = "CmdFkey11"
        Me.CmdFkey11.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey11.TabIndex = 10
        Me.CmdFkey11.TabStop = False
        Me.CmdFkey11.Text = "Button22"
        Me.CmdFkey11.UseVisualStyleBackColor = False
        '
        'CmdFkey10
        '
        Me.CmdFkey10.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey10.Location = New System.Drawing.Point(877, 5)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey10.TabIndex = 9
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey10.Text = "Button21"
        Me.CmdFkey10.UseVisualStyleBackColor = False
        '
        'CmdFkey9
        '
        Me.CmdFkey9.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey9.Location = New System.Drawing.Point(780, 5)
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey9.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey9.TabIndex = 8
        Me.CmdFkey9.TabStop = False
        Me.CmdFkey9.Text = "Button20"
        Me.CmdFkey9.UseVisualStyleBackColor = False
        '
        'CmdFkey8
        '
        Me.CmdFkey8.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey8.Location = New System.Drawing.Point(684, 5)
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey8.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey8.TabIndex = 7
        Me.CmdFkey8.TabStop = False
        Me.CmdFkey8.Text = "Button19"
        Me.CmdFkey8.UseVisualStyleBackColor = False
        '
        'CmdFkey7
        '
        Me.CmdFkey7.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey7.Location = New System.Drawing.Point(587, 5)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey7.TabIndex = 6
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey7.Text = "Button18"
        Me.CmdFkey7.UseVisualStyleBackColor = False
        '
        'CmdFkey6
        '
        Me.CmdFkey6.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey6.Location = New System.Drawing.Point(490, 5)
        Me.CmdFkey6.Name = "CmdFkey6"
        Me.CmdFkey6.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey6.TabIndex = 5
        Me.CmdFkey6.TabStop = False
        Me.CmdFkey6.Text = "Button17"
        Me.CmdFkey6.UseVisualStyleBackColor = False
        '
        'CmdFkey5
        '
        Me.CmdFkey5.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey5.Location = New System.Drawing.Point(393, 5)
        Me.CmdFkey5.Name = "CmdFkey5"
        Me.CmdFkey5.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey5.TabIndex = 4
        Me.CmdFkey5.TabStop = False
        Me.CmdFkey5.Text = "Button16"
        Me.CmdFkey5.UseVisualStyleBackColor = False
        '
        'CmdFkey4
        '
        Me.CmdFkey4.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey4.Location = New System.Drawing.Point(296, 5)
        Me.CmdFkey4.Name = "CmdFkey4"
        Me.CmdFkey4.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey4.TabIndex = 3
        Me.CmdFkey4.TabStop = False
        Me.CmdFkey4.Text = "Button15"
        Me.CmdFkey4.UseVisualStyleBackColor = False
        '
        'CmdFkey3
        '
        Me.CmdFkey3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey3.Location = New System.Drawing.Point(199, 5)
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey3.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey3.TabIndex = 2
        Me.CmdFkey3.TabStop = False
        Me.CmdFkey3.Text = "Button14"
        Me.CmdFkey3.UseVisualStyleBackColor = False
        '
        'CmdFkey2
        '
        Me.CmdFkey2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey2.Location = New System.Drawing.Point(103, 5)
        Me.CmdFkey2.Name = "CmdFkey2"
        Me.CmdFkey2.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey2.TabIndex = 1
        Me.CmdFkey2.TabStop = False
        Me.CmdFkey2.Text = "Button13"
        Me.CmdFkey2.UseVisualStyleBackColor = False
        '
        'CmdFkey1
        '
        Me.CmdFkey1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFkey1.Location = New System.Drawing.Point(6, 5)
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey1.Size = New System.Drawing.Size(91, 20)
        Me.CmdFkey1.TabIndex = 0
        Me.CmdFkey1.TabStop = False
        Me.CmdFkey1.Text = "Button12"
        Me.CmdFkey1.UseVisualStyleBackColor = False
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(10, 90)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(772, 435)
        Me.FpSpread1.TabIndex = 45
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuT, Me.menuH, Me.mSetEtc, Me.menu_TM, Me.mGenkaView, Me.mHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 263
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'menuT
        '
        Me.menuT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuT_A})
        Me.menuT.Name = "menuT"
        Me.menuT.Size = New System.Drawing.Size(104, 20)
        Me.menuT.Text = "定型明細参照(&T)"
        '
        'menuT_A
        '
        Me.menuT_A.Name = "menuT_A"
        Me.menuT_A.Size = New System.Drawing.Size(158, 22)
        Me.menuT_A.Text = "定型明細選択(&A)"
        '
        'menuH
        '
        Me.menuH.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuH_A_JibaisekiHokenItitan, Me.menuH_BJidoshaZeiItiran, Me.menuH_CCarHanbaiData, Me.menuH_D_JuryoZei})
        Me.menuH.Name = "menuH"
        Me.menuH.Size = New System.Drawing.Size(97, 20)
        Me.menuH.Text = "他データ参照(&H)"
        '
        'menuH_A_JibaisekiHokenItitan
        '
        Me.menuH_A_JibaisekiHokenItitan.Name = "menuH_A_JibaisekiHokenItitan"
        Me.menuH_A_JibaisekiHokenItitan.Size = New System.Drawing.Size(198, 22)
        Me.menuH_A_JibaisekiHokenItitan.Text = "自賠責保険一覧(&A)"
        '
        'menuH_BJidoshaZeiItiran
        '
        Me.menuH_BJidoshaZeiItiran.Name = "menuH_BJidoshaZeiItiran"
        Me.menuH_BJidoshaZeiItiran.Size = New System.Drawing.Size(198, 22)
        Me.menuH_BJidoshaZeiItiran.Text = "自動車税一覧(&B)"
        '
        'menuH_CCarHanbaiData
        '
        Me.menuH_CCarHanbaiData.Name = "menuH_CCarHanbaiData"
        Me.menuH_CCarHanbaiData.Size = New System.Drawing.Size(198, 22)
        Me.menuH_CCarHanbaiData.Text = "自動車販売データ一覧(&C)"
        '
        'menuH_D_JuryoZei
        '
        Me.menuH_D_JuryoZei.Name = "menuH_D_JuryoZei"
        Me.menuH_D_JuryoZei.Size = New System.Drawing.Size(198, 22)
        Me.menuH_D_JuryoZei.Text = "自動車重量税一覧(&D)"
        '
        'mSetEtc
        '
        Me.mSetEtc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mSetEtcCustomerMente, Me.mSetItem, Me.mSetUnit, Me.mSetHanKanGrp1, Me.mSetHanKanGrp2})
        Me.mSetEtc.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mSetEtc.Name = "mSetEtc"
        Me.mSetEtc.ShortcutKeyDisplayString = "Ctrl+O"
        Me.mSetEtc.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mSetEtc.Size = New System.Drawing.Size(82, 20)
        Me.mSetEtc.Text = "各種設定(&M)"
        '
        'mSetEtcCustomerMente
        '
        Me.mSetEtcCustomerMente.Name = "mSetEtcCustomerMente"
        Me.mSetEtcCustomerMente.Size = New System.Drawing.Size(188, 22)
        Me.mSetEtcCustomerMente.Text = "顧客マスタ設定(&A)"
        '
        'mSetItem
        '
        Me.mSetItem.Name = "mSetItem"
        Me.mSetItem.Size = New System.Drawing.Size(188, 22)
        Me.mSetItem.Text = "販売品マスタ設定(&B)"
        '
        'mSetUnit
        '
        Me.mSetUnit.Name = "mSetUnit"
        Me.mSetUnit.Size = New System.Drawing.Size(188, 22)
        Me.mSetUnit.Text = "単位マスタ設定(&C)"
        '
        'mSetHanKanGrp1
        '
        Me.mSetHanKanGrp1.Name = "mSetHanKanGrp1"
        Me.mSetHanKanGrp1.Size = New System.Drawing.Size(188, 22)
        Me.mSetHanKanGrp1.Text = "販売管理分類1設定(&D)"
        '
        'mSetHanKanGrp2
        '
        Me.mSetHanKanGrp2.Name = "mSetHanKanGrp2"
        Me.mSetHanKanGrp2.Size = New System.Drawing.Size(188, 22)
        Me.mSetHanKanGrp2.Text = "販売管理分類2設定(&E)"
        '
        'menu_TM
        '
        Me.menu_TM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_TM_A, Me.menu_TM_B})
        Me.menu_TM.Name = "menu_TM"
        Me.menu_TM.Size = New System.Drawing.Size(91, 20)
        Me.menu_TM.Text = "定型明細メンテ"
        '
        'menu_TM_A
        '
        Me.menu_TM_A.Name = "menu_TM_A"
        Me.menu_TM_A.Size = New System.Drawing.Size(232, 22)
        Me.menu_TM_A.Text = "表示中の明細を定型登録する(&A)"
        '
        'menu_TM_B
        '
        Me.menu_TM_B.Name = "menu_TM_B"
        Me.menu_TM_B.Size = New System.Drawing.Size(232, 22)
        Me.menu_TM_B.Text = "登録済定型明細の削除(&B)"
        '
        'mGenkaView
        '
        Me.mGenkaView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_GenkaView})
        Me.mGenkaView.Name = "mGenkaView"
        Me.mGenkaView.Size = New System.Drawing.Size(81, 20)
        Me.mGenkaView.Text = "原価表示(&G)"
        '
        'Menu_GenkaView
        '
        Me.Menu_GenkaView.CheckOnClick = True
        Me.Menu_GenkaView.Name = "Menu_GenkaView"
        Me.Menu_GenkaView.Size = New System.Drawing.Size(134, 22)
        Me.Menu_GenkaView.Text = "原価表示(A)"
        Me.Menu_GenkaView.ToolTipText = "明細行の原価項目の表示・非表示を切替えます"
        '
        'mHelp
        '
        Me.mHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.hRecycle, Me.hSyriVanSight, Me.hHelpOffLineHAN, Me.mLinkWS_OnlineHelpCP8DBHAN})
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
        'hSyriVanSight
        '
        Me.hSyriVanSight.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mLinkWS_SyriVanTop, Me.mLinkWS_Supply, Me.mLinkWS_CaPrint, Me.mLinkWS_HanKan, Me.mLinkWS_Question})
        Me.hSyriVanSight.Name = "hSyriVanSight"
        Me.hSyriVanSight.Size = New System.Drawing.Size(195, 22)
        Me.hSyriVanSight.Text = "サンプルソフトサイト(&C)"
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
        'mLinkWS_HanKan
        '
        Me.mLinkWS_HanKan.Name = "mLinkWS_HanKan"
        Me.mLinkWS_HanKan.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_HanKan.Text = "販売管理ページ(&D)"
        '
        'mLinkWS_Question
        '
        Me.mLinkWS_Question.Name = "mLinkWS_Question"
        Me.mLinkWS_Question.Size = New System.Drawing.Size(168, 22)
        Me.mLinkWS_Question.Text = "お問合せ(&E)"
        '
        'hHelpOffLineHAN
        '
        Me.hHelpOffLineHAN.Name = "hHelpOffLineHAN"
        Me.hHelpOffLineHAN.Size = New System.Drawing.Size(195, 22)
        Me.hHelpOffLineHAN.Text = "オフラインヘルプ(&D)"
        '
        'mLinkWS_OnlineHelpCP8DBHAN
        '
        Me.mLinkWS_OnlineHelpCP8DBHAN.Name = "mLinkWS_OnlineHelpCP8DBHAN"
        Me.mLinkWS_OnlineHelpCP8DBHAN.Size = New System.Drawing.Size(195, 22)
        Me.mLinkWS_OnlineHelpCP8DBHAN.Text = "オンラインヘルプ(&E)"
        '
        'lblTaxInfo
        '
        Me.lblTaxInfo.AutoSize = True
        Me.lblTaxInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTaxInfo.ForeColor = System.Drawing.Color.Red
        Me.lblTaxInfo.Location = New System.Drawing.Point(10, 25)
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.Size = New System.Drawing.Size(54, 12)
        Me.lblTaxInfo.TabIndex = 329
        Me.lblTaxInfo.Text = "lblTaxInfo"
        Me.lblTaxInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalNebiki
        '
        Me.lblTotalNebiki.BackColor = System.Drawing.Color.LightGreen
        Me.lblTotalNebiki.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalNebiki.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalNebiki.ForeColor = System.Drawing.Color.Black
        Me.lblTotalNebiki.Location = New System.Drawing.Point(310, 65)
        Me.lblTotalNebiki.Name = "lblTotalNebiki"
        Me.lblTotalNebiki.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalNebiki.TabIndex = 343
        Me.lblTotalNebiki.Text = "11,212,345"
        Me.lblTotalNebiki.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.LightGreen
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label49.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(310, 45)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(100, 20)
        Me.Label49.TabIndex = 342
        Me.Label49.Text = "値引計"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalTaxGaku
        '
        Me.lblTotalTaxGaku.BackColor = System.Drawing.Color.GhostWhite
        Me.lblTotalTaxGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalTaxGaku.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalTaxGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalTaxGaku.Location = New System.Drawing.Point(510, 65)
        Me.lblTotalTaxGaku.Name = "lblTotalTaxGaku"
        Me.lblTotalTaxGaku.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalTaxGaku.TabIndex = 341
        Me.lblTotalTaxGaku.Text = "1,212,345"
        Me.lblTotalTaxGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGokeiGaku
        '
        Me.lblTotalGokeiGaku.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTotalGokeiGaku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGokeiGaku.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGokeiGaku.ForeColor = System.Drawing.Color.Black
        Me.lblTotalGokeiGaku.Location = New System.Drawing.Point(610, 65)
        Me.lblTotalGokeiGaku.Name = "lblTotalGokeiGaku"
        Me.lblTotalGokeiGaku.Size = New System.Drawing.Size(120, 20)
        Me.lblTotalGokeiGaku.TabIndex = 340
        Me.lblTotalGokeiGaku.Text = "1,212,345"
        Me.lblTotalGokeiGaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Gainsboro
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(610, 45)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 339
        Me.Label44.Text = "合計金額"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTax
        '
        Me.lblTax.BackColor = System.Drawing.Color.GhostWhite
        Me.lblTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTax.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTax.Location = New System.Drawing.Point(510, 45)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(100, 20)
        Me.lblTax.TabIndex = 338
        Me.lblTax.Text = "消費税額"
        Me.lblTax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalSonota
        '
        Me.lblTotalSonota.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalSonota.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalSonota.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalSonota.ForeColor = System.Drawing.Color.Black
        Me.lblTotalSonota.Location = New System.Drawing.Point(210, 65)
        Me.lblTotalSonota.Name = "lblTotalSonota"
        Me.lblTotalSonota.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalSonota.TabIndex = 337
        Me.lblTotalSonota.Text = "11,212,345"
        Me.lblTotalSonota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalBuhin
        '
        Me.lblTotalBuhin.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalBuhin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalBuhin.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalBuhin.ForeColor = System.Drawing.Color.Black
        Me.lblTotalBuhin.Location = New System.Drawing.Point(110, 65)
        Me.lblTotalBuhin.Name = "lblTotalBuhin"
        Me.lblTotalBuhin.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalBuhin.TabIndex = 336
        Me.lblTotalBuhin.Text = "11,212,345"
        Me.lblTotalBuhin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalGijutsu
        '
        Me.lblTotalGijutsu.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalGijutsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGijutsu.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGijutsu.ForeColor = System.Drawing.Color.Black
        Me.lblTotalGijutsu.Location = New System.Drawing.Point(10, 65)
        Me.lblTotalGijutsu.Name = "lblTotalGijutsu"
        Me.lblTotalGijutsu.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalGijutsu.TabIndex = 335
        Me.lblTotalGijutsu.Text = "11,212,345"
        Me.lblTotalGijutsu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalZeiHoken
        '
        Me.lblTotalZeiHoken.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotalZeiHoken.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalZeiHoken.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalZeiHoken.ForeColor = System.Drawing.Color.Black
        Me.lblTotalZeiHoken.Location = New System.Drawing.Point(410, 65)
        Me.lblTotalZeiHoken.Name = "lblTotalZeiHoken"
        Me.lblTotalZeiHoken.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalZeiHoken.TabIndex = 334
        Me.lblTotalZeiHoken.Text = "1,212,345"
        Me.lblTotalZeiHoken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalZeiHoken2
        '
        Me.lblTotalZeiHoken2.BackColor = System.Drawing.Color.LightYellow
        Me.lblTotalZeiHoken2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalZeiHoken2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalZeiHoken2.Location = New System.Drawing.Point(410, 45)
        Me.lblTotalZeiHoken2.Name = "lblTotalZeiHoken2"
        Me.lblTotalZeiHoken2.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalZeiHoken2.TabIndex = 333
        Me.lblTotalZeiHoken2.Text = "税・保険計"
        Me.lblTotalZeiHoken2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalSonota2
        '
        Me.lblTotalSonota2.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalSonota2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalSonota2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalSonota2.Location = New System.Drawing.Point(210, 45)
        Me.lblTotalSonota2.Name = "lblTotalSonota2"
        Me.lblTotalSonota2.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalSonota2.TabIndex = 332
        Me.lblTotalSonota2.Text = "その他計"
        Me.lblTotalSonota2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalBuhin2
        '
        Me.lblTotalBuhin2.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalBuhin2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalBuhin2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalBuhin2.Location = New System.Drawing.Point(110, 45)
        Me.lblTotalBuhin2.Name = "lblTotalBuhin2"
        Me.lblTotalBuhin2.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalBuhin2.TabIndex = 331
        Me.lblTotalBuhin2.Text = "部品計"
        Me.lblTotalBuhin2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalGijutsu2
        '
        Me.lblTotalGijutsu2.BackColor = System.Drawing.Color.AliceBlue
        Me.lblTotalGijutsu2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalGijutsu2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTotalGijutsu2.Location = New System.Drawing.Point(10, 45)
        Me.lblTotalGijutsu2.Name = "lblTotalGijutsu2"
        Me.lblTotalGijutsu2.Size = New System.Drawing.Size(100, 20)
        Me.lblTotalGijutsu2.TabIndex = 330
        Me.lblTotalGijutsu2.Text = "技術計"
        Me.lblTotalGijutsu2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(350, 28)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(430, 12)
        Me.lblInfo.TabIndex = 344
        Me.lblInfo.Text = "Label1"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_SubMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblTotalNebiki)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.lblTotalTaxGaku)
        Me.Controls.Add(Me.lblTotalGokeiGaku)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.lblTotalSonota)
        Me.Controls.Add(Me.lblTotalBuhin)
        Me.Controls.Add(Me.lblTotalGijutsu)
        Me.Controls.Add(Me.lblTotalZeiHoken)
        Me.Controls.Add(Me.lblTotalZeiHoken2)
        Me.Controls.Add(Me.lblTotalSonota2)
        Me.Controls.Add(Me.lblTotalBuhin2)
        Me.Controls.Add(Me.lblTotalGijutsu2)
        Me.Controls.Add(Me.lblTaxInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frm_SubMember"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frm_SubMember"
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
