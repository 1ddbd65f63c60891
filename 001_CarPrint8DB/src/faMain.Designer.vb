<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class faMain
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmdNebikiShiharaigaku As System.Windows.Forms.Button
    Friend WithEvents CmdNebikiShitadori As System.Windows.Forms.Button
    Friend WithEvents CmdNebikiYosan As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents lblFuzokuKin As System.Windows.Forms.Label
    Friend WithEvents lblFuzokuTaxKin As System.Windows.Forms.Label
    Friend WithEvents lblFuzokuTaxRitsu As System.Windows.Forms.Label
    Friend WithEvents lblFuzokuTokubetsuKin As System.Windows.Forms.Label
    Friend WithEvents lblFuzokuTokubetsuTaxKin As System.Windows.Forms.Label
    Friend WithEvents lblFuzokuTokubetsuTaxRitsu As System.Windows.Forms.Label
    Friend WithEvents lblGenkinHanbaiKinKei As System.Windows.Forms.Label
    Friend WithEvents lblKafusoku As System.Windows.Forms.Label
    Friend WithEvents lblPayAtamaKin As System.Windows.Forms.Label
    Friend WithEvents lblPayKafuzoku As System.Windows.Forms.Label
    Friend WithEvents lblPayKappuKin As System.Windows.Forms.Label
    Friend WithEvents lblPayOverOrMinus As System.Windows.Forms.Label
    Friend WithEvents lblPayTotalKin As System.Windows.Forms.Label
    Friend WithEvents lblSahryoHontaiKazeiTaishoGaku As System.Windows.Forms.Label
    Friend WithEvents lblSharyoHontaiTaxKin As System.Windows.Forms.Label
    Friend WithEvents lblShitadoriCarTax As System.Windows.Forms.Label
    Friend WithEvents lblShitadoriTaxRitsu As System.Windows.Forms.Label
    Friend WithEvents lblShohiyouHiKazeiKinKei As System.Windows.Forms.Label
    Friend WithEvents lblShohiyouKazeiKinKei As System.Windows.Forms.Label
    Friend WithEvents lblShohiyouKazeiTaxKin As System.Windows.Forms.Label
    Friend WithEvents lblShohiyouKazeiTaxRitsu As System.Windows.Forms.Label
    Friend WithEvents lblSogokeiKin As System.Windows.Forms.Label
    Friend WithEvents lblSogokeiZeikomiKin As System.Windows.Forms.Label
    Friend WithEvents lblTaxInfo As System.Windows.Forms.Label
    Friend WithEvents lblTaxKbn As System.Windows.Forms.Label
    Friend WithEvents lblTaxKinAllKei As System.Windows.Forms.Label
    Friend WithEvents lblYobi2TaxKin As System.Windows.Forms.Label
    Friend WithEvents lblYosanKafusoku As System.Windows.Forms.Label
    Friend WithEvents txtBiko As System.Windows.Forms.TextBox
    Friend WithEvents txtCarShamei As System.Windows.Forms.TextBox
    Friend WithEvents txtCarShashu As System.Windows.Forms.TextBox
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerAdress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerAdress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerFax As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerPostNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerTel As System.Windows.Forms.TextBox
    Friend WithEvents txtDateDelivery As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEsimate As System.Windows.Forms.TextBox
    Friend WithEvents txtDateOrder As System.Windows.Forms.TextBox
    Friend WithEvents txtDateRequest As System.Windows.Forms.TextBox
    Friend WithEvents txtGengo As System.Windows.Forms.TextBox
    Friend WithEvents txtGoyosanKin As System.Windows.Forms.TextBox
    Friend WithEvents txtGrade As System.Windows.Forms.TextBox
    Friend WithEvents txtHaikiryo As System.Windows.Forms.TextBox
    Friend WithEvents txtHaikiryo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtHaikiryoUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtHaikiryoUnit2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNenshikiKatashiki As System.Windows.Forms.TextBox
    Friend WithEvents txtPayGenkin As System.Windows.Forms.TextBox
    Friend WithEvents txtPayMousikomiKin As System.Windows.Forms.TextBox
    Friend WithEvents txtPayShitadoriCarKin As System.Windows.Forms.TextBox
    Friend WithEvents txtShadaiBango As System.Windows.Forms.TextBox
    Friend WithEvents txtShakenLimitDate As System.Windows.Forms.TextBox
    Friend WithEvents txtSharyoHontaiKakaku As System.Windows.Forms.TextBox
    Friend WithEvents txtSharyoHontaiTaxRitsu As System.Windows.Forms.TextBox
    Friend WithEvents txtShinChuKbnNm As System.Windows.Forms.TextBox
    Friend WithEvents txtSokoKyori As System.Windows.Forms.TextBox
    Friend WithEvents txtTorokuNo As System.Windows.Forms.TextBox
    Friend WithEvents txtYobi1Money As System.Windows.Forms.TextBox
    Friend WithEvents txtYobi2Money As System.Windows.Forms.TextBox
    Friend WithEvents txtYobi2Nm As System.Windows.Forms.TextBox
    Friend WithEvents txtYobi2TaxRitsu As System.Windows.Forms.TextBox
    Friend WithEvents CmdSalecar As System.Windows.Forms.Button
    Friend WithEvents CmdTradein As System.Windows.Forms.Button
    Friend WithEvents CmdAccessories As System.Windows.Forms.Button
    Friend WithEvents CmdShokeihi As System.Windows.Forms.Button
    Friend WithEvents CmdKappu As System.Windows.Forms.Button
    Friend WithEvents CmdRecalc As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdPrintEst As System.Windows.Forms.Button
    Friend WithEvents CmdPrintEstAE As System.Windows.Forms.Button
    Friend WithEvents CmdPrintEstAO As System.Windows.Forms.Button
    Friend WithEvents CmdPrintOrd As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents lblCaption As System.Windows.Forms.Label

    ' 車販データ（見積・注文）の入力欄。各欄の見出しは欄の左に置く。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdNebikiShiharaigaku = New System.Windows.Forms.Button()
        Me.CmdNebikiShitadori = New System.Windows.Forms.Button()
        Me.CmdNebikiYosan = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblFuzokuKin = New System.Windows.Forms.Label()
        Me.lblFuzokuTaxKin = New System.Windows.Forms.Label()
        Me.lblFuzokuTaxRitsu = New System.Windows.Forms.Label()
        Me.lblFuzokuTokubetsuKin = New System.Windows.Forms.Label()
        Me.lblFuzokuTokubetsuTaxKin = New System.Windows.Forms.Label()
        Me.lblFuzokuTokubetsuTaxRitsu = New System.Windows.Forms.Label()
        Me.lblGenkinHanbaiKinKei = New System.Windows.Forms.Label()
        Me.lblKafusoku = New System.Windows.Forms.Label()
        Me.lblPayAtamaKin = New System.Windows.Forms.Label()
        Me.lblPayKafuzoku = New System.Windows.Forms.Label()
        Me.lblPayKappuKin = New System.Windows.Forms.Label()
        Me.lblPayOverOrMinus = New System.Windows.Forms.Label()
        Me.lblPayTotalKin = New System.Windows.Forms.Label()
        Me.lblSahryoHontaiKazeiTaishoGaku = New System.Windows.Forms.Label()
        Me.lblSharyoHontaiTaxKin = New System.Windows.Forms.Label()
        Me.lblShitadoriCarTax = New System.Windows.Forms.Label()
        Me.lblShitadoriTaxRitsu = New System.Windows.Forms.Label()
        Me.lblShohiyouHiKazeiKinKei = New System.Windows.Forms.Label()
        Me.lblShohiyouKazeiKinKei = New System.Windows.Forms.Label()
        Me.lblShohiyouKazeiTaxKin = New System.Windows.Forms.Label()
        Me.lblShohiyouKazeiTaxRitsu = New System.Windows.Forms.Label()
        Me.lblSogokeiKin = New System.Windows.Forms.Label()
        Me.lblSogokeiZeikomiKin = New System.Windows.Forms.Label()
        Me.lblTaxInfo = New System.Windows.Forms.Label()
        Me.lblTaxKbn = New System.Windows.Forms.Label()
        Me.lblTaxKinAllKei = New System.Windows.Forms.Label()
        Me.lblYobi2TaxKin = New System.Windows.Forms.Label()
        Me.lblYosanKafusoku = New System.Windows.Forms.Label()
        Me.txtBiko = New System.Windows.Forms.TextBox()
        Me.txtCarShamei = New System.Windows.Forms.TextBox()
        Me.txtCarShashu = New System.Windows.Forms.TextBox()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.txtCustomerAdress1 = New System.Windows.Forms.TextBox()
        Me.txtCustomerAdress2 = New System.Windows.Forms.TextBox()
        Me.txtCustomerFax = New System.Windows.Forms.TextBox()
        Me.txtCustomerName = New System.Windows.Forms.TextBox()
        Me.txtCustomerPostNo = New System.Windows.Forms.TextBox()
        Me.txtCustomerTel = New System.Windows.Forms.TextBox()
        Me.txtDateDelivery = New System.Windows.Forms.TextBox()
        Me.txtDateEsimate = New System.Windows.Forms.TextBox()
        Me.txtDateOrder = New System.Windows.Forms.TextBox()
        Me.txtDateRequest = New System.Windows.Forms.TextBox()
        Me.txtGengo = New System.Windows.Forms.TextBox()
        Me.txtGoyosanKin = New System.Windows.Forms.TextBox()
        Me.txtGrade = New System.Windows.Forms.TextBox()
        Me.txtHaikiryo = New System.Windows.Forms.TextBox()
        Me.txtHaikiryo2 = New System.Windows.Forms.TextBox()
        Me.txtHaikiryoUnit = New System.Windows.Forms.TextBox()
        Me.txtHaikiryoUnit2 = New System.Windows.Forms.TextBox()
        Me.txtNenshikiKatashiki = New System.Windows.Forms.TextBox()
        Me.txtPayGenkin = New System.Windows.Forms.TextBox()
        Me.txtPayMousikomiKin = New System.Windows.Forms.TextBox()
        Me.txtPayShitadoriCarKin = New System.Windows.Forms.TextBox()
        Me.txtShadaiBango = New System.Windows.Forms.TextBox()
        Me.txtShakenLimitDate = New System.Windows.Forms.TextBox()
        Me.txtSharyoHontaiKakaku = New System.Windows.Forms.TextBox()
        Me.txtSharyoHontaiTaxRitsu = New System.Windows.Forms.TextBox()
        Me.txtShinChuKbnNm = New System.Windows.Forms.TextBox()
        Me.txtSokoKyori = New System.Windows.Forms.TextBox()
        Me.txtTorokuNo = New System.Windows.Forms.TextBox()
        Me.txtYobi1Money = New System.Windows.Forms.TextBox()
        Me.txtYobi2Money = New System.Windows.Forms.TextBox()
        Me.txtYobi2Nm = New System.Windows.Forms.TextBox()
        Me.txtYobi2TaxRitsu = New System.Windows.Forms.TextBox()
        Me.CmdSalecar = New System.Windows.Forms.Button()
        Me.CmdTradein = New System.Windows.Forms.Button()
        Me.CmdAccessories = New System.Windows.Forms.Button()
        Me.CmdShokeihi = New System.Windows.Forms.Button()
        Me.CmdKappu = New System.Windows.Forms.Button()
        Me.CmdRecalc = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdPrintEst = New System.Windows.Forms.Button()
        Me.CmdPrintEstAE = New System.Windows.Forms.Button()
        Me.CmdPrintEstAO = New System.Windows.Forms.Button()
        Me.CmdPrintOrd = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        S_AddField(Me.Label52, "Label52", "税抜価格計", 8, 8)
        S_AddField(Me.lblFuzokuKin, "lblFuzokuKin", "付属品等金額", 8, 32)
        S_AddField(Me.lblFuzokuTaxKin, "lblFuzokuTaxKin", "付属品等消費税額", 8, 56)
        S_AddField(Me.lblFuzokuTaxRitsu, "lblFuzokuTaxRitsu", "付属品等消費税率", 8, 80)
        S_AddField(Me.lblFuzokuTokubetsuKin, "lblFuzokuTokubetsuKin", "付属品特別等金額", 8, 104)
        S_AddField(Me.lblFuzokuTokubetsuTaxKin, "lblFuzokuTokubetsuTaxKin", "付属品特別等消費税額", 8, 128)
        S_AddField(Me.lblFuzokuTokubetsuTaxRitsu, "lblFuzokuTokubetsuTaxRitsu", "付属品特別等消費税率", 8, 152)
        S_AddField(Me.lblGenkinHanbaiKinKei, "lblGenkinHanbaiKinKei", "現金販売価格", 8, 176)
        S_AddField(Me.lblKafusoku, "lblKafusoku", "ご予算比較", 8, 200)
        S_AddField(Me.lblPayAtamaKin, "lblPayAtamaKin", "頭金", 8, 224)
        S_AddField(Me.lblPayKafuzoku, "lblPayKafuzoku", "支払額比較", 8, 248)
        S_AddField(Me.lblPayKappuKin, "lblPayKappuKin", "割賦元金", 8, 272)
        S_AddField(Me.lblPayOverOrMinus, "lblPayOverOrMinus", "過不足", 8, 296)
        S_AddField(Me.lblPayTotalKin, "lblPayTotalKin", "支払合計", 8, 320)
        S_AddField(Me.lblSahryoHontaiKazeiTaishoGaku, "lblSahryoHontaiKazeiTaishoGaku", "車両本体課税対象額", 8, 344)
        S_AddField(Me.lblSharyoHontaiTaxKin, "lblSharyoHontaiTaxKin", "車両本体消費税額", 8, 368)
        S_AddField(Me.lblShitadoriCarTax, "lblShitadoriCarTax", "下取車消費税額", 8, 392)
        S_AddField(Me.lblShitadoriTaxRitsu, "lblShitadoriTaxRitsu", "下取車消費税率", 8, 416)
        S_AddField(Me.lblShohiyouHiKazeiKinKei, "lblShohiyouHiKazeiKinKei", "諸費用非課税小計", 8, 440)
        S_AddField(Me.lblShohiyouKazeiKinKei, "lblShohiyouKazeiKinKei", "諸費用課税小計", 8, 464)
        S_AddField(Me.lblShohiyouKazeiTaxKin, "lblShohiyouKazeiTaxKin", "諸費用消費税額", 8, 488)
        S_AddField(Me.lblShohiyouKazeiTaxRitsu, "lblShohiyouKazeiTaxRitsu", "諸費用消費税率", 8, 512)
        S_AddField(Me.lblSogokeiKin, "lblSogokeiKin", "総合計", 8, 536)
        S_AddField(Me.lblSogokeiZeikomiKin, "lblSogokeiZeikomiKin", "総合計(税込)", 8, 560)
        S_AddField(Me.lblTaxInfo, "lblTaxInfo", "消費税設定", 328, 8)
        S_AddField(Me.lblTaxKbn, "lblTaxKbn", "税計算", 328, 32)
        S_AddField(Me.lblTaxKinAllKei, "lblTaxKinAllKei", "消費税計", 328, 56)
        S_AddField(Me.lblYobi2TaxKin, "lblYobi2TaxKin", "予備2消費税額", 328, 80)
        S_AddField(Me.lblYosanKafusoku, "lblYosanKafusoku", "ご予算過不足", 328, 104)
        S_AddField(Me.txtBiko, "txtBiko", "備考", 328, 128)
        S_AddField(Me.txtCarShamei, "txtCarShamei", "車名", 328, 152)
        S_AddField(Me.txtCarShashu, "txtCarShashu", "車種", 328, 176)
        S_AddField(Me.txtColor, "txtColor", "色", 328, 200)
        S_AddField(Me.txtCustomerAdress1, "txtCustomerAdress1", "住所1", 328, 224)
        S_AddField(Me.txtCustomerAdress2, "txtCustomerAdress2", "住所2", 328, 248)
        S_AddField(Me.txtCustomerFax, "txtCustomerFax", "FAX", 328, 272)
        S_AddField(Me.txtCustomerName, "txtCustomerName", "お客様名", 328, 296)
        S_AddField(Me.txtCustomerPostNo, "txtCustomerPostNo", "郵便番号", 328, 320)
        S_AddField(Me.txtCustomerTel, "txtCustomerTel", "TEL", 328, 344)
        S_AddField(Me.txtDateDelivery, "txtDateDelivery", "希望納期", 328, 368)
        S_AddField(Me.txtDateEsimate, "txtDateEsimate", "見積日", 328, 392)
        S_AddField(Me.txtDateOrder, "txtDateOrder", "注文日", 328, 416)
        S_AddField(Me.txtDateRequest, "txtDateRequest", "依頼日", 328, 440)
        S_AddField(Me.txtGengo, "txtGengo", "元号", 328, 464)
        S_AddField(Me.txtGoyosanKin, "txtGoyosanKin", "ご予算", 328, 488)
        S_AddField(Me.txtGrade, "txtGrade", "グレード", 328, 512)
        S_AddField(Me.txtHaikiryo, "txtHaikiryo", "排気量", 328, 536)
        S_AddField(Me.txtHaikiryo2, "txtHaikiryo2", "排気量2", 328, 560)
        S_AddField(Me.txtHaikiryoUnit, "txtHaikiryoUnit", "単位", 648, 8)
        S_AddField(Me.txtHaikiryoUnit2, "txtHaikiryoUnit2", "単位2", 648, 32)
        S_AddField(Me.txtNenshikiKatashiki, "txtNenshikiKatashiki", "年式・型式", 648, 56)
        S_AddField(Me.txtPayGenkin, "txtPayGenkin", "現金", 648, 80)
        S_AddField(Me.txtPayMousikomiKin, "txtPayMousikomiKin", "申込金", 648, 104)
        S_AddField(Me.txtPayShitadoriCarKin, "txtPayShitadoriCarKin", "下取車充当", 648, 128)
        S_AddField(Me.txtShadaiBango, "txtShadaiBango", "車台番号", 648, 152)
        S_AddField(Me.txtShakenLimitDate, "txtShakenLimitDate", "車検有効期限", 648, 176)
        S_AddField(Me.txtSharyoHontaiKakaku, "txtSharyoHontaiKakaku", "車両本体価格", 648, 200)
        S_AddField(Me.txtSharyoHontaiTaxRitsu, "txtSharyoHontaiTaxRitsu", "税率", 648, 224)
        S_AddField(Me.txtShinChuKbnNm, "txtShinChuKbnNm", "新中区分", 648, 248)
        S_AddField(Me.txtSokoKyori, "txtSokoKyori", "走行距離", 648, 272)
        S_AddField(Me.txtTorokuNo, "txtTorokuNo", "登録番号", 648, 296)
        S_AddField(Me.txtYobi1Money, "txtYobi1Money", "値引", 648, 320)
        S_AddField(Me.txtYobi2Money, "txtYobi2Money", "予備2金額", 648, 344)
        S_AddField(Me.txtYobi2Nm, "txtYobi2Nm", "予備2名称", 648, 368)
        S_AddField(Me.txtYobi2TaxRitsu, "txtYobi2TaxRitsu", "予備2税率", 648, 392)
        S_AddField(Me.CmdNebikiShiharaigaku, "CmdNebikiShiharaigaku", "値引(支払総額)", 648, 416)
        S_AddField(Me.CmdNebikiShitadori, "CmdNebikiShitadori", "値引(下取車)", 648, 440)
        S_AddField(Me.CmdNebikiYosan, "CmdNebikiYosan", "値引(ご予算)", 648, 464)
        Me.CmdSalecar.Name = "CmdSalecar"
        Me.CmdSalecar.Text = "販売車両"
        Me.CmdSalecar.Location = New System.Drawing.Point(8, 608)
        Me.CmdSalecar.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdSalecar)
        Me.CmdTradein.Name = "CmdTradein"
        Me.CmdTradein.Text = "下取車"
        Me.CmdTradein.Location = New System.Drawing.Point(108, 608)
        Me.CmdTradein.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdTradein)
        Me.CmdAccessories.Name = "CmdAccessories"
        Me.CmdAccessories.Text = "付属品"
        Me.CmdAccessories.Location = New System.Drawing.Point(208, 608)
        Me.CmdAccessories.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdAccessories)
        Me.CmdShokeihi.Name = "CmdShokeihi"
        Me.CmdShokeihi.Text = "諸経費"
        Me.CmdShokeihi.Location = New System.Drawing.Point(308, 608)
        Me.CmdShokeihi.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdShokeihi)
        Me.CmdKappu.Name = "CmdKappu"
        Me.CmdKappu.Text = "割賦"
        Me.CmdKappu.Location = New System.Drawing.Point(408, 608)
        Me.CmdKappu.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdKappu)
        Me.CmdRecalc.Name = "CmdRecalc"
        Me.CmdRecalc.Text = "再計算"
        Me.CmdRecalc.Location = New System.Drawing.Point(508, 608)
        Me.CmdRecalc.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdRecalc)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Text = "保存"
        Me.CmdSave.Location = New System.Drawing.Point(608, 608)
        Me.CmdSave.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdSave)
        Me.CmdPrintEst.Name = "CmdPrintEst"
        Me.CmdPrintEst.Text = "見積書(白紙)"
        Me.CmdPrintEst.Location = New System.Drawing.Point(708, 608)
        Me.CmdPrintEst.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdPrintEst)
        Me.CmdPrintEstAE.Name = "CmdPrintEstAE"
        Me.CmdPrintEstAE.Text = "見積書(AE)"
        Me.CmdPrintEstAE.Location = New System.Drawing.Point(808, 608)
        Me.CmdPrintEstAE.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdPrintEstAE)
        Me.CmdPrintEstAO.Name = "CmdPrintEstAO"
        Me.CmdPrintEstAO.Text = "見積書(AO)"
        Me.CmdPrintEstAO.Location = New System.Drawing.Point(908, 608)
        Me.CmdPrintEstAO.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdPrintEstAO)
        Me.CmdPrintOrd.Name = "CmdPrintOrd"
        Me.CmdPrintOrd.Text = "注文書"
        Me.CmdPrintOrd.Location = New System.Drawing.Point(1008, 608)
        Me.CmdPrintOrd.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdPrintOrd)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Text = "終了"
        Me.CmdExit.Location = New System.Drawing.Point(1108, 608)
        Me.CmdExit.Size = New System.Drawing.Size(96, 28)
        Me.Controls.Add(Me.CmdExit)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Location = New System.Drawing.Point(8, 642)
        Me.lblCaption.Size = New System.Drawing.Size(900, 20)
        Me.Controls.Add(Me.lblCaption)
        Me.ClientSize = New System.Drawing.Size(1216, 668)
        Me.KeyPreview = True
        Me.Name = "faMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "車販データ作成"
        Me.ResumeLayout(False)

    End Sub

    ' 見出しラベルと欄を一組で置く（ボタンは見出しをボタンの文字にもする）
    Private Sub S_AddField(ByVal InCtl As System.Windows.Forms.Control, ByVal InStrName As String, ByVal InStrCaption As String, ByVal InX As Integer, ByVal InY As Integer)
        Dim LblCap As New System.Windows.Forms.Label()
        LblCap.Text = InStrCaption
        If TypeOf InCtl Is System.Windows.Forms.Button Then InCtl.Text = InStrCaption
        LblCap.Location = New System.Drawing.Point(InX, InY + 3)
        LblCap.Size = New System.Drawing.Size(150, 18)
        Me.Controls.Add(LblCap)
        InCtl.Name = InStrName
        InCtl.Location = New System.Drawing.Point(InX + 152, InY)
        InCtl.Size = New System.Drawing.Size(150, 21)
        If TypeOf InCtl Is System.Windows.Forms.Label Then CType(InCtl, System.Windows.Forms.Label).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(InCtl)
    End Sub
End Class
