Option Strict Off
Option Explicit On

' fTradein（下取車）: InitializeComponent は元のどこにもないため、宣言済みの各コントロールを生成して素朴に並べる。
Partial Class fTradein

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtShitadoriCarDaikoHiyo = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarSateiryokin = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarSateiDay = New System.Windows.Forms.TextBox()
        Me.CmbShitadoriCarGengo = New System.Windows.Forms.ComboBox()
        Me.txtShitadoriCarSateigaku = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarSokoKyori = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarShakenDay = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarNenshiki = New System.Windows.Forms.TextBox()
        Me.txtShidaroriCarShamei = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarShoyusha = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarNo1 = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarNoKigo = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarNo2 = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarShdaiNo = New System.Windows.Forms.TextBox()
        Me.CmbKazeiJigyoshaKbn = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblShitadoriCarZanTotal = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblShitadoriCarKakaku = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmbShitadoriCarNoRikuun = New System.Windows.Forms.ComboBox()
        Me.CmdSateiryo1 = New System.Windows.Forms.Button()
        Me.CmdSateiryo2 = New System.Windows.Forms.Button()
        Me.CmdShitadoriDaiko1 = New System.Windows.Forms.Button()
        Me.CmdShitadoriDaiko2 = New System.Windows.Forms.Button()
        Me.mSetEtc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcLoan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcStaff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcFuzoku = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcShokeihi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcJibaiSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdShitadoriHoteiHiyo1 = New System.Windows.Forms.Button()
        Me.CmdShitadoriHoteiHiyo2 = New System.Windows.Forms.Button()
        Me.txtShitadoriCarAzukariHoteiHiyo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtRuibetsuNo = New System.Windows.Forms.TextBox()
        Me.txtKatashikiNo = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CmdGetCustomerCar = New System.Windows.Forms.Button()
        Me.txtShitadoriRecycleKin = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtShitadoriOperatorAddress = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarTax = New System.Windows.Forms.TextBox()
        Me.txtShidaroriCarShashu = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarKatashiki = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarShiyosha = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarZansaiPayHoho = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarZansaigaku = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarJidoshaZeiZan = New System.Windows.Forms.TextBox()
        Me.txtShitadoriCarJibaisekiZan = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CmdGetShadaiHead = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mSetEtcSetRikuunkyoku = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcSetHensokuki = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcSetNiniShurui = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcSetNiniNenrei = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcSetSobihin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcSetHaikiryoUnit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcSetCarName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcShireCarMente = New System.Windows.Forms.ToolStripMenuItem()
        Me.mSetEtcCustomerCarMente = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtShitadoriOwnewAddress = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.CmbShitadoriNenshikiMM = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtShitadoriDateToroku = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtShitadoriCarTaxRitsu = New System.Windows.Forms.TextBox()
        Me.txtShiadoriCustCarIdKey = New System.Windows.Forms.TextBox()
        Me.lblShitadoriCarKakaku2 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.Add(Me.mSetEtc)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcLoan)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcStaff)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcFuzoku)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcShokeihi)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcJibaiSet)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcSetRikuunkyoku)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcSetHensokuki)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcSetNiniShurui)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcSetNiniNenrei)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcSetSobihin)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcSetHaikiryoUnit)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcSetCarName)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcShireCarMente)
        Me.mSetEtc.DropDownItems.Add(Me.mSetEtcCustomerCarMente)
        Me.mSetEtc.Name = "mSetEtc"
        Me.mSetEtcLoan.Name = "mSetEtcLoan"
        Me.mSetEtcLoan.Text = "割賦手数料設定(&B)"
        Me.mSetEtcStaff.Name = "mSetEtcStaff"
        Me.mSetEtcStaff.Text = "担当者設定(&C)"
        Me.mSetEtcFuzoku.Name = "mSetEtcFuzoku"
        Me.mSetEtcFuzoku.Text = "付属品設定(&D)"
        Me.mSetEtcShokeihi.Name = "mSetEtcShokeihi"
        Me.mSetEtcShokeihi.Text = "諸経費既定値設定(&E)"
        Me.mSetEtcJibaiSet.Name = "mSetEtcJibaiSet"
        Me.mSetEtcJibaiSet.Text = "自賠責データ更新(&G)"
        Me.mSetEtcSetRikuunkyoku.Name = "mSetEtcSetRikuunkyoku"
        Me.mSetEtcSetRikuunkyoku.Text = "陸運局設定(&H)"
        Me.mSetEtcSetHensokuki.Name = "mSetEtcSetHensokuki"
        Me.mSetEtcSetHensokuki.Text = "変速器設定(&I)"
        Me.mSetEtcSetNiniShurui.Name = "mSetEtcSetNiniShurui"
        Me.mSetEtcSetNiniShurui.Text = "任意保険種類設定(&J)"
        Me.mSetEtcSetNiniNenrei.Name = "mSetEtcSetNiniNenrei"
        Me.mSetEtcSetNiniNenrei.Text = "任意保険運転者限定種類設定(&K)"
        Me.mSetEtcSetSobihin.Name = "mSetEtcSetSobihin"
        Me.mSetEtcSetSobihin.Text = "装備品種類設定(&L)"
        Me.mSetEtcSetHaikiryoUnit.Name = "mSetEtcSetHaikiryoUnit"
        Me.mSetEtcSetHaikiryoUnit.Text = "排気量単位設定(&M)"
        Me.mSetEtcSetCarName.Name = "mSetEtcSetCarName"
        Me.mSetEtcSetCarName.Text = "車名・車種設定(&N)"
        Me.mSetEtcShireCarMente.Name = "mSetEtcShireCarMente"
        Me.mSetEtcShireCarMente.Text = "仕入車両設定(&O)"
        Me.mSetEtcCustomerCarMente.Name = "mSetEtcCustomerCarMente"
        Me.mSetEtcCustomerCarMente.Text = "顧客車両設定(&P)"
        Me.mSetEtc.Text = "その他設定(&S)"
        Me.txtShitadoriCarDaikoHiyo.Name = "txtShitadoriCarDaikoHiyo"
        Me.txtShitadoriCarDaikoHiyo.Location = New System.Drawing.Point(8, 32)
        Me.txtShitadoriCarDaikoHiyo.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarDaikoHiyo)
        Me.txtShitadoriCarSateiryokin.Name = "txtShitadoriCarSateiryokin"
        Me.txtShitadoriCarSateiryokin.Location = New System.Drawing.Point(8, 56)
        Me.txtShitadoriCarSateiryokin.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarSateiryokin)
        Me.txtShitadoriCarSateiDay.Name = "txtShitadoriCarSateiDay"
        Me.txtShitadoriCarSateiDay.Location = New System.Drawing.Point(8, 80)
        Me.txtShitadoriCarSateiDay.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarSateiDay)
        Me.CmbShitadoriCarGengo.Name = "CmbShitadoriCarGengo"
        Me.CmbShitadoriCarGengo.Location = New System.Drawing.Point(8, 104)
        Me.CmbShitadoriCarGengo.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.CmbShitadoriCarGengo)
        Me.txtShitadoriCarSateigaku.Name = "txtShitadoriCarSateigaku"
        Me.txtShitadoriCarSateigaku.Location = New System.Drawing.Point(8, 128)
        Me.txtShitadoriCarSateigaku.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarSateigaku)
        Me.txtShitadoriCarSokoKyori.Name = "txtShitadoriCarSokoKyori"
        Me.txtShitadoriCarSokoKyori.Location = New System.Drawing.Point(8, 152)
        Me.txtShitadoriCarSokoKyori.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarSokoKyori)
        Me.txtShitadoriCarShakenDay.Name = "txtShitadoriCarShakenDay"
        Me.txtShitadoriCarShakenDay.Location = New System.Drawing.Point(8, 176)
        Me.txtShitadoriCarShakenDay.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarShakenDay)
        Me.txtShitadoriCarNenshiki.Name = "txtShitadoriCarNenshiki"
        Me.txtShitadoriCarNenshiki.Location = New System.Drawing.Point(8, 200)
        Me.txtShitadoriCarNenshiki.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarNenshiki)
        Me.txtShidaroriCarShamei.Name = "txtShidaroriCarShamei"
        Me.txtShidaroriCarShamei.Location = New System.Drawing.Point(8, 224)
        Me.txtShidaroriCarShamei.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShidaroriCarShamei)
        Me.txtShitadoriCarShoyusha.Name = "txtShitadoriCarShoyusha"
        Me.txtShitadoriCarShoyusha.Location = New System.Drawing.Point(8, 248)
        Me.txtShitadoriCarShoyusha.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarShoyusha)
        Me.txtShitadoriCarNo1.Name = "txtShitadoriCarNo1"
        Me.txtShitadoriCarNo1.Location = New System.Drawing.Point(8, 272)
        Me.txtShitadoriCarNo1.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarNo1)
        Me.txtShitadoriCarNoKigo.Name = "txtShitadoriCarNoKigo"
        Me.txtShitadoriCarNoKigo.Location = New System.Drawing.Point(8, 296)
        Me.txtShitadoriCarNoKigo.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarNoKigo)
        Me.txtShitadoriCarNo2.Name = "txtShitadoriCarNo2"
        Me.txtShitadoriCarNo2.Location = New System.Drawing.Point(8, 320)
        Me.txtShitadoriCarNo2.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarNo2)
        Me.txtShitadoriCarShdaiNo.Name = "txtShitadoriCarShdaiNo"
        Me.txtShitadoriCarShdaiNo.Location = New System.Drawing.Point(8, 344)
        Me.txtShitadoriCarShdaiNo.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarShdaiNo)
        Me.CmbKazeiJigyoshaKbn.Name = "CmbKazeiJigyoshaKbn"
        Me.CmbKazeiJigyoshaKbn.Location = New System.Drawing.Point(8, 368)
        Me.CmbKazeiJigyoshaKbn.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.CmbKazeiJigyoshaKbn)
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(8, 392)
        Me.Label11.Size = New System.Drawing.Size(150, 21)
        Me.Label11.AutoSize = False
        Me.Controls.Add(Me.Label11)
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(8, 416)
        Me.Label10.Size = New System.Drawing.Size(150, 21)
        Me.Label10.AutoSize = False
        Me.Controls.Add(Me.Label10)
        Me.lblShitadoriCarZanTotal.Name = "lblShitadoriCarZanTotal"
        Me.lblShitadoriCarZanTotal.Location = New System.Drawing.Point(8, 440)
        Me.lblShitadoriCarZanTotal.Size = New System.Drawing.Size(150, 21)
        Me.lblShitadoriCarZanTotal.AutoSize = False
        Me.Controls.Add(Me.lblShitadoriCarZanTotal)
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(8, 464)
        Me.Label7.Size = New System.Drawing.Size(150, 21)
        Me.Label7.AutoSize = False
        Me.Controls.Add(Me.Label7)
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(8, 488)
        Me.Label5.Size = New System.Drawing.Size(150, 21)
        Me.Label5.AutoSize = False
        Me.Controls.Add(Me.Label5)
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(8, 512)
        Me.Label15.Size = New System.Drawing.Size(150, 21)
        Me.Label15.AutoSize = False
        Me.Controls.Add(Me.Label15)
        Me.Label39.Name = "Label39"
        Me.Label39.Location = New System.Drawing.Point(8, 536)
        Me.Label39.Size = New System.Drawing.Size(150, 21)
        Me.Label39.AutoSize = False
        Me.Controls.Add(Me.Label39)
        Me.Label37.Name = "Label37"
        Me.Label37.Location = New System.Drawing.Point(8, 560)
        Me.Label37.Size = New System.Drawing.Size(150, 21)
        Me.Label37.AutoSize = False
        Me.Controls.Add(Me.Label37)
        Me.Label34.Name = "Label34"
        Me.Label34.Location = New System.Drawing.Point(8, 584)
        Me.Label34.Size = New System.Drawing.Size(150, 21)
        Me.Label34.AutoSize = False
        Me.Controls.Add(Me.Label34)
        Me.lblShitadoriCarKakaku.Name = "lblShitadoriCarKakaku"
        Me.lblShitadoriCarKakaku.Location = New System.Drawing.Point(8, 608)
        Me.lblShitadoriCarKakaku.Size = New System.Drawing.Size(150, 21)
        Me.lblShitadoriCarKakaku.AutoSize = False
        Me.Controls.Add(Me.lblShitadoriCarKakaku)
        Me.Label31.Name = "Label31"
        Me.Label31.Location = New System.Drawing.Point(8, 632)
        Me.Label31.Size = New System.Drawing.Size(150, 21)
        Me.Label31.AutoSize = False
        Me.Controls.Add(Me.Label31)
        Me.Label30.Name = "Label30"
        Me.Label30.Location = New System.Drawing.Point(8, 656)
        Me.Label30.Size = New System.Drawing.Size(150, 21)
        Me.Label30.AutoSize = False
        Me.Controls.Add(Me.Label30)
        Me.Label29.Name = "Label29"
        Me.Label29.Location = New System.Drawing.Point(168, 32)
        Me.Label29.Size = New System.Drawing.Size(150, 21)
        Me.Label29.AutoSize = False
        Me.Controls.Add(Me.Label29)
        Me.Label28.Name = "Label28"
        Me.Label28.Location = New System.Drawing.Point(168, 56)
        Me.Label28.Size = New System.Drawing.Size(150, 21)
        Me.Label28.AutoSize = False
        Me.Controls.Add(Me.Label28)
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(168, 80)
        Me.Label8.Size = New System.Drawing.Size(150, 21)
        Me.Label8.AutoSize = False
        Me.Controls.Add(Me.Label8)
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(168, 104)
        Me.Label4.Size = New System.Drawing.Size(150, 21)
        Me.Label4.AutoSize = False
        Me.Controls.Add(Me.Label4)
        Me.Label27.Name = "Label27"
        Me.Label27.Location = New System.Drawing.Point(168, 128)
        Me.Label27.Size = New System.Drawing.Size(150, 21)
        Me.Label27.AutoSize = False
        Me.Controls.Add(Me.Label27)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(168, 152)
        Me.Label1.Size = New System.Drawing.Size(150, 21)
        Me.Label1.AutoSize = False
        Me.Controls.Add(Me.Label1)
        Me.Label26.Name = "Label26"
        Me.Label26.Location = New System.Drawing.Point(168, 176)
        Me.Label26.Size = New System.Drawing.Size(150, 21)
        Me.Label26.AutoSize = False
        Me.Controls.Add(Me.Label26)
        Me.Label36.Name = "Label36"
        Me.Label36.Location = New System.Drawing.Point(168, 200)
        Me.Label36.Size = New System.Drawing.Size(150, 21)
        Me.Label36.AutoSize = False
        Me.Controls.Add(Me.Label36)
        Me.Label25.Name = "Label25"
        Me.Label25.Location = New System.Drawing.Point(168, 224)
        Me.Label25.Size = New System.Drawing.Size(150, 21)
        Me.Label25.AutoSize = False
        Me.Controls.Add(Me.Label25)
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(168, 248)
        Me.Label12.Size = New System.Drawing.Size(150, 21)
        Me.Label12.AutoSize = False
        Me.Controls.Add(Me.Label12)
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(168, 272)
        Me.Label9.Size = New System.Drawing.Size(150, 21)
        Me.Label9.AutoSize = False
        Me.Controls.Add(Me.Label9)
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(168, 296)
        Me.Label6.Size = New System.Drawing.Size(150, 21)
        Me.Label6.AutoSize = False
        Me.Controls.Add(Me.Label6)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(168, 320)
        Me.Label3.Size = New System.Drawing.Size(150, 21)
        Me.Label3.AutoSize = False
        Me.Controls.Add(Me.Label3)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Location = New System.Drawing.Point(168, 344)
        Me.CmdCancel.Size = New System.Drawing.Size(100, 21)
        Me.CmdCancel.Text = "F9:中止"
        Me.Controls.Add(Me.CmdCancel)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Location = New System.Drawing.Point(168, 368)
        Me.CmdExit.Size = New System.Drawing.Size(100, 21)
        Me.CmdExit.Text = "F12:Exit"
        Me.Controls.Add(Me.CmdExit)
        Me.CmbShitadoriCarNoRikuun.Name = "CmbShitadoriCarNoRikuun"
        Me.CmbShitadoriCarNoRikuun.Location = New System.Drawing.Point(168, 392)
        Me.CmbShitadoriCarNoRikuun.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.CmbShitadoriCarNoRikuun)
        Me.CmdSateiryo1.Name = "CmdSateiryo1"
        Me.CmdSateiryo1.Location = New System.Drawing.Point(168, 416)
        Me.CmdSateiryo1.Size = New System.Drawing.Size(100, 21)
        Me.CmdSateiryo1.Text = "F1:査定料既定値(普通)"
        Me.Controls.Add(Me.CmdSateiryo1)
        Me.CmdSateiryo2.Name = "CmdSateiryo2"
        Me.CmdSateiryo2.Location = New System.Drawing.Point(168, 440)
        Me.CmdSateiryo2.Size = New System.Drawing.Size(100, 21)
        Me.CmdSateiryo2.Text = "F2:査定料既定値(軽四)"
        Me.Controls.Add(Me.CmdSateiryo2)
        Me.CmdShitadoriDaiko1.Name = "CmdShitadoriDaiko1"
        Me.CmdShitadoriDaiko1.Location = New System.Drawing.Point(168, 464)
        Me.CmdShitadoriDaiko1.Size = New System.Drawing.Size(100, 21)
        Me.CmdShitadoriDaiko1.Text = "F5:代行費用既定値(普通)"
        Me.Controls.Add(Me.CmdShitadoriDaiko1)
        Me.CmdShitadoriDaiko2.Name = "CmdShitadoriDaiko2"
        Me.CmdShitadoriDaiko2.Location = New System.Drawing.Point(168, 488)
        Me.CmdShitadoriDaiko2.Size = New System.Drawing.Size(100, 21)
        Me.CmdShitadoriDaiko2.Text = "F6:代行費用既定値(軽四)"
        Me.Controls.Add(Me.CmdShitadoriDaiko2)
        Me.CmdShitadoriHoteiHiyo1.Name = "CmdShitadoriHoteiHiyo1"
        Me.CmdShitadoriHoteiHiyo1.Location = New System.Drawing.Point(168, 512)
        Me.CmdShitadoriHoteiHiyo1.Size = New System.Drawing.Size(100, 21)
        Me.CmdShitadoriHoteiHiyo1.Text = "F7:預り法定費用既定値(普通)"
        Me.Controls.Add(Me.CmdShitadoriHoteiHiyo1)
        Me.CmdShitadoriHoteiHiyo2.Name = "CmdShitadoriHoteiHiyo2"
        Me.CmdShitadoriHoteiHiyo2.Location = New System.Drawing.Point(168, 536)
        Me.CmdShitadoriHoteiHiyo2.Size = New System.Drawing.Size(100, 21)
        Me.CmdShitadoriHoteiHiyo2.Text = "F8:預り法定費用既定値(軽四)"
        Me.Controls.Add(Me.CmdShitadoriHoteiHiyo2)
        Me.txtShitadoriCarAzukariHoteiHiyo.Name = "txtShitadoriCarAzukariHoteiHiyo"
        Me.txtShitadoriCarAzukariHoteiHiyo.Location = New System.Drawing.Point(168, 560)
        Me.txtShitadoriCarAzukariHoteiHiyo.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarAzukariHoteiHiyo)
        Me.Label23.Name = "Label23"
        Me.Label23.Location = New System.Drawing.Point(168, 584)
        Me.Label23.Size = New System.Drawing.Size(150, 21)
        Me.Label23.AutoSize = False
        Me.Controls.Add(Me.Label23)
        Me.txtRuibetsuNo.Name = "txtRuibetsuNo"
        Me.txtRuibetsuNo.Location = New System.Drawing.Point(168, 608)
        Me.txtRuibetsuNo.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtRuibetsuNo)
        Me.txtKatashikiNo.Name = "txtKatashikiNo"
        Me.txtKatashikiNo.Location = New System.Drawing.Point(168, 632)
        Me.txtKatashikiNo.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtKatashikiNo)
        Me.Label32.Name = "Label32"
        Me.Label32.Location = New System.Drawing.Point(168, 656)
        Me.Label32.Size = New System.Drawing.Size(150, 21)
        Me.Label32.AutoSize = False
        Me.Controls.Add(Me.Label32)
        Me.Label33.Name = "Label33"
        Me.Label33.Location = New System.Drawing.Point(328, 32)
        Me.Label33.Size = New System.Drawing.Size(150, 21)
        Me.Label33.AutoSize = False
        Me.Controls.Add(Me.Label33)
        Me.CmdGetCustomerCar.Name = "CmdGetCustomerCar"
        Me.CmdGetCustomerCar.Location = New System.Drawing.Point(328, 56)
        Me.CmdGetCustomerCar.Size = New System.Drawing.Size(100, 21)
        Me.CmdGetCustomerCar.Text = "SHIFT+F5:顧客車両参照"
        Me.Controls.Add(Me.CmdGetCustomerCar)
        Me.txtShitadoriRecycleKin.Name = "txtShitadoriRecycleKin"
        Me.txtShitadoriRecycleKin.Location = New System.Drawing.Point(328, 80)
        Me.txtShitadoriRecycleKin.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriRecycleKin)
        Me.Label35.Name = "Label35"
        Me.Label35.Location = New System.Drawing.Point(328, 104)
        Me.Label35.Size = New System.Drawing.Size(150, 21)
        Me.Label35.AutoSize = False
        Me.Controls.Add(Me.Label35)
        Me.txtShitadoriOperatorAddress.Name = "txtShitadoriOperatorAddress"
        Me.txtShitadoriOperatorAddress.Location = New System.Drawing.Point(328, 128)
        Me.txtShitadoriOperatorAddress.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriOperatorAddress)
        Me.txtShitadoriCarTax.Name = "txtShitadoriCarTax"
        Me.txtShitadoriCarTax.Location = New System.Drawing.Point(328, 152)
        Me.txtShitadoriCarTax.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarTax)
        Me.txtShidaroriCarShashu.Name = "txtShidaroriCarShashu"
        Me.txtShidaroriCarShashu.Location = New System.Drawing.Point(328, 176)
        Me.txtShidaroriCarShashu.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShidaroriCarShashu)
        Me.txtShitadoriCarKatashiki.Name = "txtShitadoriCarKatashiki"
        Me.txtShitadoriCarKatashiki.Location = New System.Drawing.Point(328, 200)
        Me.txtShitadoriCarKatashiki.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarKatashiki)
        Me.txtShitadoriCarShiyosha.Name = "txtShitadoriCarShiyosha"
        Me.txtShitadoriCarShiyosha.Location = New System.Drawing.Point(328, 224)
        Me.txtShitadoriCarShiyosha.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarShiyosha)
        Me.txtShitadoriCarZansaiPayHoho.Name = "txtShitadoriCarZansaiPayHoho"
        Me.txtShitadoriCarZansaiPayHoho.Location = New System.Drawing.Point(328, 248)
        Me.txtShitadoriCarZansaiPayHoho.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarZansaiPayHoho)
        Me.txtShitadoriCarZansaigaku.Name = "txtShitadoriCarZansaigaku"
        Me.txtShitadoriCarZansaigaku.Location = New System.Drawing.Point(328, 272)
        Me.txtShitadoriCarZansaigaku.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarZansaigaku)
        Me.txtShitadoriCarJidoshaZeiZan.Name = "txtShitadoriCarJidoshaZeiZan"
        Me.txtShitadoriCarJidoshaZeiZan.Location = New System.Drawing.Point(328, 296)
        Me.txtShitadoriCarJidoshaZeiZan.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarJidoshaZeiZan)
        Me.txtShitadoriCarJibaisekiZan.Name = "txtShitadoriCarJibaisekiZan"
        Me.txtShitadoriCarJibaisekiZan.Location = New System.Drawing.Point(328, 320)
        Me.txtShitadoriCarJibaisekiZan.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarJibaisekiZan)
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(328, 344)
        Me.Label2.Size = New System.Drawing.Size(150, 21)
        Me.Label2.AutoSize = False
        Me.Controls.Add(Me.Label2)
        Me.Label13.Name = "Label13"
        Me.Label13.Location = New System.Drawing.Point(328, 368)
        Me.Label13.Size = New System.Drawing.Size(150, 21)
        Me.Label13.AutoSize = False
        Me.Controls.Add(Me.Label13)
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(328, 392)
        Me.Label17.Size = New System.Drawing.Size(150, 21)
        Me.Label17.AutoSize = False
        Me.Controls.Add(Me.Label17)
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(328, 416)
        Me.Label18.Size = New System.Drawing.Size(150, 21)
        Me.Label18.AutoSize = False
        Me.Controls.Add(Me.Label18)
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(328, 440)
        Me.Label19.Size = New System.Drawing.Size(150, 21)
        Me.Label19.AutoSize = False
        Me.Controls.Add(Me.Label19)
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(328, 464)
        Me.Label20.Size = New System.Drawing.Size(150, 21)
        Me.Label20.AutoSize = False
        Me.Controls.Add(Me.Label20)
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(328, 488)
        Me.Label21.Size = New System.Drawing.Size(150, 21)
        Me.Label21.AutoSize = False
        Me.Controls.Add(Me.Label21)
        Me.Label22.Name = "Label22"
        Me.Label22.Location = New System.Drawing.Point(328, 512)
        Me.Label22.Size = New System.Drawing.Size(150, 21)
        Me.Label22.AutoSize = False
        Me.Controls.Add(Me.Label22)
        Me.Label24.Name = "Label24"
        Me.Label24.Location = New System.Drawing.Point(328, 536)
        Me.Label24.Size = New System.Drawing.Size(150, 21)
        Me.Label24.AutoSize = False
        Me.Controls.Add(Me.Label24)
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(328, 560)
        Me.Label14.Size = New System.Drawing.Size(150, 21)
        Me.Label14.AutoSize = False
        Me.Controls.Add(Me.Label14)
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(328, 584)
        Me.Label16.Size = New System.Drawing.Size(150, 21)
        Me.Label16.AutoSize = False
        Me.Controls.Add(Me.Label16)
        Me.CmdGetShadaiHead.Name = "CmdGetShadaiHead"
        Me.CmdGetShadaiHead.Location = New System.Drawing.Point(328, 608)
        Me.CmdGetShadaiHead.Size = New System.Drawing.Size(100, 21)
        Me.CmdGetShadaiHead.Text = "F3:型式から車台番号頭取得"
        Me.Controls.Add(Me.CmdGetShadaiHead)
        Me.txtShitadoriOwnewAddress.Name = "txtShitadoriOwnewAddress"
        Me.txtShitadoriOwnewAddress.Location = New System.Drawing.Point(328, 632)
        Me.txtShitadoriOwnewAddress.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriOwnewAddress)
        Me.Label38.Name = "Label38"
        Me.Label38.Location = New System.Drawing.Point(328, 656)
        Me.Label38.Size = New System.Drawing.Size(150, 21)
        Me.Label38.AutoSize = False
        Me.Controls.Add(Me.Label38)
        Me.Label40.Name = "Label40"
        Me.Label40.Location = New System.Drawing.Point(488, 32)
        Me.Label40.Size = New System.Drawing.Size(150, 21)
        Me.Label40.AutoSize = False
        Me.Controls.Add(Me.Label40)
        Me.Label41.Name = "Label41"
        Me.Label41.Location = New System.Drawing.Point(488, 56)
        Me.Label41.Size = New System.Drawing.Size(150, 21)
        Me.Label41.AutoSize = False
        Me.Controls.Add(Me.Label41)
        Me.CmbShitadoriNenshikiMM.Name = "CmbShitadoriNenshikiMM"
        Me.CmbShitadoriNenshikiMM.Location = New System.Drawing.Point(488, 80)
        Me.CmbShitadoriNenshikiMM.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.CmbShitadoriNenshikiMM)
        Me.Label42.Name = "Label42"
        Me.Label42.Location = New System.Drawing.Point(488, 104)
        Me.Label42.Size = New System.Drawing.Size(150, 21)
        Me.Label42.AutoSize = False
        Me.Controls.Add(Me.Label42)
        Me.txtShitadoriDateToroku.Name = "txtShitadoriDateToroku"
        Me.txtShitadoriDateToroku.Location = New System.Drawing.Point(488, 128)
        Me.txtShitadoriDateToroku.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriDateToroku)
        Me.Label43.Name = "Label43"
        Me.Label43.Location = New System.Drawing.Point(488, 152)
        Me.Label43.Size = New System.Drawing.Size(150, 21)
        Me.Label43.AutoSize = False
        Me.Controls.Add(Me.Label43)
        Me.txtShitadoriCarTaxRitsu.Name = "txtShitadoriCarTaxRitsu"
        Me.txtShitadoriCarTaxRitsu.Location = New System.Drawing.Point(488, 176)
        Me.txtShitadoriCarTaxRitsu.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShitadoriCarTaxRitsu)
        Me.txtShiadoriCustCarIdKey.Name = "txtShiadoriCustCarIdKey"
        Me.txtShiadoriCustCarIdKey.Location = New System.Drawing.Point(488, 200)
        Me.txtShiadoriCustCarIdKey.Size = New System.Drawing.Size(150, 21)
        Me.Controls.Add(Me.txtShiadoriCustCarIdKey)
        Me.lblShitadoriCarKakaku2.Name = "lblShitadoriCarKakaku2"
        Me.lblShitadoriCarKakaku2.Location = New System.Drawing.Point(488, 224)
        Me.lblShitadoriCarKakaku2.Size = New System.Drawing.Size(150, 21)
        Me.lblShitadoriCarKakaku2.AutoSize = False
        Me.Controls.Add(Me.lblShitadoriCarKakaku2)
        Me.Label45.Name = "Label45"
        Me.Label45.Location = New System.Drawing.Point(488, 248)
        Me.Label45.Size = New System.Drawing.Size(150, 21)
        Me.Label45.AutoSize = False
        Me.Controls.Add(Me.Label45)
        Me.Label44.Name = "Label44"
        Me.Label44.Location = New System.Drawing.Point(488, 272)
        Me.Label44.Size = New System.Drawing.Size(150, 21)
        Me.Label44.AutoSize = False
        Me.Controls.Add(Me.Label44)
        Call S_SetCaptions()
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(658, 704)
        Me.KeyPreview = True
        Me.Name = "fTradein"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "下取車"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ' 各欄の見出し：空のラベル（Label1…37）に欄の名前を書いて欄の左に置き、欄は Load のタブ順に 2 列で並べる。
    ' 見出しは同じ項目の諸経費画面・帳票の見出しに合わせる。ボタンは欄の下に並べ、余ったラベルは出さない
    Private Sub S_SetCaptions()
        Dim ObjRows As Object(,) = { _
            {Label1, "査定日", txtShitadoriCarSateiDay}, {Label2, "下取車査定料", txtShitadoriCarSateiryokin}, _
            {Label3, "下取車諸手続代行費用", txtShitadoriCarDaikoHiyo}, {Label4, "下取車(預法定費用)", txtShitadoriCarAzukariHoteiHiyo}, _
            {Label5, "型式指定番号", txtKatashikiNo}, {Label6, "類別区分番号", txtRuibetsuNo}, _
            {Label7, "車名", txtShidaroriCarShamei}, {Label8, "車種", txtShidaroriCarShashu}, _
            {Label9, "型式", txtShitadoriCarKatashiki}, {Label10, "車台番号", txtShitadoriCarShdaiNo}, _
            {Label11, "登録番号(陸運局)", CmbShitadoriCarNoRikuun}, {Label12, "登録番号(分類番号)", txtShitadoriCarNo1}, _
            {Label13, "登録番号(かな)", txtShitadoriCarNoKigo}, {Label14, "登録番号(一連番号)", txtShitadoriCarNo2}, _
            {Label15, "年式(元号)", CmbShitadoriCarGengo}, {Label16, "年式(年)", txtShitadoriCarNenshiki}, _
            {Label17, "年式(月)", CmbShitadoriNenshikiMM}, {Label18, "登録年月日", txtShitadoriDateToroku}, _
            {Label19, "車検満了日", txtShitadoriCarShakenDay}, {Label20, "走行距離", txtShitadoriCarSokoKyori}, _
            {Label21, "自賠責未経過額", txtShitadoriCarJibaisekiZan}, {Label22, "自動車税未経過額", txtShitadoriCarJidoshaZeiZan}, _
            {Label23, "リサイクル預託金", txtShitadoriRecycleKin}, {Label24, "未経過額等合計", lblShitadoriCarZanTotal}, _
            {Label25, "査定額", txtShitadoriCarSateigaku}, {Label26, "下取車残債額", txtShitadoriCarZansaigaku}, _
            {Label27, "残債支払方法", txtShitadoriCarZansaiPayHoho}, {Label28, "下取車価格", lblShitadoriCarKakaku}, _
            {Label29, "課税事業者区分", CmbKazeiJigyoshaKbn}, {Label30, "消費税対象額", lblShitadoriCarKakaku2}, _
            {Label31, "消費税率", txtShitadoriCarTaxRitsu}, {Label32, "消費税額", txtShitadoriCarTax}, _
            {Label33, "所有者名", txtShitadoriCarShoyusha}, {Label34, "所有者住所", txtShitadoriOwnewAddress}, _
            {Label35, "使用者名", txtShitadoriCarShiyosha}, {Label36, "使用者住所", txtShitadoriOperatorAddress}, _
            {Label37, "顧客車両キー", txtShiadoriCustCarIdKey}}
        Dim ObjBtns As System.Windows.Forms.Button() = {CmdSateiryo1, CmdSateiryo2, CmdGetShadaiHead, CmdShitadoriDaiko1, CmdShitadoriDaiko2, _
            CmdShitadoriHoteiHiyo1, CmdShitadoriHoteiHiyo2, CmdCancel, CmdExit, CmdGetCustomerCar}
        Dim IntCnt As Integer
        For IntCnt = 0 To ObjRows.GetUpperBound(0)
            Dim IntX As Integer = 8 + (IntCnt \ 19) * 324
            Dim IntY As Integer = 32 + (IntCnt Mod 19) * 24
            CType(ObjRows(IntCnt, 0), System.Windows.Forms.Label).Text = ObjRows(IntCnt, 1)
            CType(ObjRows(IntCnt, 0), System.Windows.Forms.Label).SetBounds(IntX, IntY + 3, 120, 18)
            CType(ObjRows(IntCnt, 2), System.Windows.Forms.Control).SetBounds(IntX + 122, IntY, 190, 21)
            If TypeOf ObjRows(IntCnt, 2) Is System.Windows.Forms.Label Then CType(ObjRows(IntCnt, 2), System.Windows.Forms.Label).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Next IntCnt
        For IntCnt = 0 To ObjBtns.Length - 1
            ObjBtns(IntCnt).SetBounds(8 + (IntCnt Mod 3) * 216, 496 + (IntCnt \ 3) * 30, 210, 26)
        Next IntCnt
        CmdGetCustomerCar.Height = 48       '顧客関連車両の台数を 3 行で出す（Load）
        For Each Lbl As System.Windows.Forms.Label In {Label38, Label39, Label40, Label41, Label42, Label43, Label44, Label45}
            Lbl.Visible = False
        Next Lbl
    End Sub

End Class
