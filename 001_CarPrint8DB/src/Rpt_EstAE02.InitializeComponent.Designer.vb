Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは Active Reports デザイナで必要です。
    'Active Reports デザイナを使用して変更することができます。   
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Rpt_EstAE02))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblShitadoriCarName = New DataDynamics.ActiveReports.Label
        Me.lblJibaiseki = New DataDynamics.ActiveReports.Label
        Me.lblJAF = New DataDynamics.ActiveReports.Label
        Me.lblNini = New DataDynamics.ActiveReports.Label
        Me.lblAzukariKensaToroku = New DataDynamics.ActiveReports.Label
        Me.lblAzukariShakoShomei = New DataDynamics.ActiveReports.Label
        Me.lblAzukariSitadori = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriNenshiki = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriKatashiki = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriShakennbi = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriJibaiMikeika = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriTorokuNo = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriShadaiNo = New DataDynamics.ActiveReports.Label
        Me.lblShidadoriSoko = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriZeiMikeika = New DataDynamics.ActiveReports.Label
        Me.lblShidatoriKakaku = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriTotal = New DataDynamics.ActiveReports.Label
        Me.lblGenkin = New DataDynamics.ActiveReports.Label
        Me.lblHikazeiYobiM1 = New DataDynamics.ActiveReports.Label
        Me.lblHikazeiYobiM2 = New DataDynamics.ActiveReports.Label
        Me.lblHikazeiYobiNm1 = New DataDynamics.ActiveReports.Label
        Me.lblHikazeiYobiNm2 = New DataDynamics.ActiveReports.Label
        Me.lblHikazeiYobiNm3 = New DataDynamics.ActiveReports.Label
        Me.lblHikazeiYobiM3 = New DataDynamics.ActiveReports.Label
        Me.lblHikazeiYobiM4 = New DataDynamics.ActiveReports.Label
        Me.lblHikazeiYobiNm4 = New DataDynamics.ActiveReports.Label
        Me.lblSonotaTotal = New DataDynamics.ActiveReports.Label
        Me.lblShokeihiTotal = New DataDynamics.ActiveReports.Label
        Me.lblShohizeiTotal = New DataDynamics.ActiveReports.Label
        Me.lblGenkinHanbaiKakaku = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriZansaiGaku = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriZei = New DataDynamics.ActiveReports.Label
        Me.lblMoushikomikin = New DataDynamics.ActiveReports.Label
        Me.lbbShitadorisha = New DataDynamics.ActiveReports.Label
        Me.lblAtamakin = New DataDynamics.ActiveReports.Label
        Me.lblKappuGankin = New DataDynamics.ActiveReports.Label
        Me.lblShiharaiGokeikin = New DataDynamics.ActiveReports.Label
        Me.lblSagaku = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriSateigaku = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriShoyusha = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriSateibi = New DataDynamics.ActiveReports.Label
        Me.lblShiyousha = New DataDynamics.ActiveReports.Label
        Me.lblKappuShokai = New DataDynamics.ActiveReports.Label
        Me.lblNiniSharyoMenseki = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaijinKbn = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaibutuKbn = New DataDynamics.ActiveReports.Label
        Me.lblNiniTojoshaKbn = New DataDynamics.ActiveReports.Label
        Me.lblNiniSharyoShurui = New DataDynamics.ActiveReports.Label
        Me.lblNiniSharyoMoney = New DataDynamics.ActiveReports.Label
        Me.lblKappuNikaime = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaijinShurui = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaijinMoney = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaibutuShurui = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaibutuMoney = New DataDynamics.ActiveReports.Label
        Me.lblNiniTojoshaShurui = New DataDynamics.ActiveReports.Label
        Me.lblNiniTojoshaMoney = New DataDynamics.ActiveReports.Label
        Me.lblNiniShurui = New DataDynamics.ActiveReports.Label
        Me.lblNiniTotalMoney = New DataDynamics.ActiveReports.Label
        Me.lblKappuBonusJi = New DataDynamics.ActiveReports.Label
        Me.lblKappuBank = New DataDynamics.ActiveReports.Label
        Me.lblKappuKikan = New DataDynamics.ActiveReports.Label
        Me.lblKappuKaisu = New DataDynamics.ActiveReports.Label
        Me.lblKappuKaisuB = New DataDynamics.ActiveReports.Label
        Me.lblKappuPayDay = New DataDynamics.ActiveReports.Label
        Me.lblKappuTotalKaisu = New DataDynamics.ActiveReports.Label
        Me.lblKappuBonusMonth = New DataDynamics.ActiveReports.Label
        Me.lblKappuGankinR = New DataDynamics.ActiveReports.Label
        Me.lblKappuTesuryo = New DataDynamics.ActiveReports.Label
        Me.lblKazeiTax = New DataDynamics.ActiveReports.Label
        Me.lblShokeihiKazeiMoney = New DataDynamics.ActiveReports.Label
        Me.lblShokeihiKazeiTax = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm6 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm7 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm8 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm9 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu6 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu7 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu8 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu9 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin6 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin7 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin8 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin9 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKinTotal = New DataDynamics.ActiveReports.Label
        Me.lblJisoshaZei = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaShutokuZei = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaJuryoZei = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriMinouZei = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaZeiMonth = New DataDynamics.ActiveReports.Label
        Me.lblSharyoHontaiKakaku = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblUserName1 = New DataDynamics.ActiveReports.Label
        Me.lblUserName2 = New DataDynamics.ActiveReports.Label
        Me.lblShinChuuKbn = New DataDynamics.ActiveReports.Label
        Me.lblName = New DataDynamics.ActiveReports.Label
        Me.lblPostNo = New DataDynamics.ActiveReports.Label
        Me.lblAdress = New DataDynamics.ActiveReports.Label
        Me.lblTel = New DataDynamics.ActiveReports.Label
        Me.lblFax = New DataDynamics.ActiveReports.Label
        Me.lblEstimateDay = New DataDynamics.ActiveReports.Label
        Me.lblTaxKbn = New DataDynamics.ActiveReports.Label
        Me.lblOrderNo = New DataDynamics.ActiveReports.Label
        Me.lblUserAdress1 = New DataDynamics.ActiveReports.Label
        Me.lblUserAdress2 = New DataDynamics.ActiveReports.Label
        Me.lblUserTelFax = New DataDynamics.ActiveReports.Label
        Me.lblUserNmTopInfo = New DataDynamics.ActiveReports.Label
        Me.lblCarName = New DataDynamics.ActiveReports.Label
        Me.lblKatashiki = New DataDynamics.ActiveReports.Label
        Me.lblDoor = New DataDynamics.ActiveReports.Label
        Me.lblHensokuki = New DataDynamics.ActiveReports.Label
        Me.lblGrade = New DataDynamics.ActiveReports.Label
        Me.lblTorokuNo = New DataDynamics.ActiveReports.Label
        Me.lblShakenbi = New DataDynamics.ActiveReports.Label
        Me.lblNenshiki = New DataDynamics.ActiveReports.Label
        Me.lblHaikiryo = New DataDynamics.ActiveReports.Label
        Me.lblColor = New DataDynamics.ActiveReports.Label
        Me.lblSokoKyori = New DataDynamics.ActiveReports.Label
        Me.lblShadaiBango = New DataDynamics.ActiveReports.Label
        Me.lblTenkenBo = New DataDynamics.ActiveReports.Label
        Me.lblShiyou = New DataDynamics.ActiveReports.Label
        Me.lblTaxInfo = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm1 = New DataDynamics.ActiveReports.Label
        Me.lblNebiki = New DataDynamics.ActiveReports.Label
        Me.lblKazeitaishoRitsu = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuhinRitsu = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuShiyouRitsu = New DataDynamics.ActiveReports.Label
        Me.lblHontaiYobi = New DataDynamics.ActiveReports.Label
        Me.lblHontaiNebiki = New DataDynamics.ActiveReports.Label
        Me.lblKazeiTaishoGaku = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuhin = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsu = New DataDynamics.ActiveReports.Label
        Me.lblHontaiYobiMoney = New DataDynamics.ActiveReports.Label
        Me.lblHontaiTotal = New DataDynamics.ActiveReports.Label
        Me.lblKensaTorokuHiyou = New DataDynamics.ActiveReports.Label
        Me.lblShakoShomei = New DataDynamics.ActiveReports.Label
        Me.lblNoshahiyou = New DataDynamics.ActiveReports.Label
        Me.lblShitadoritetuduki = New DataDynamics.ActiveReports.Label
        Me.lblShitadorisateiryou = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiM1 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiM2 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiN1 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiN2 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiN3 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiN4 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiM3 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiM4 = New DataDynamics.ActiveReports.Label
        Me.lblHontaiYobiMoneyTax = New DataDynamics.ActiveReports.Label
        Me.lblKazeiTaishoTax = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuhinTax = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuTax = New DataDynamics.ActiveReports.Label
        Me.lblHontaiTotalTax = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm2 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm3 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm4 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm5 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm6 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm7 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm8 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm9 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu1 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu2 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu3 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu4 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu5 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu6 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu7 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu8 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuSu9 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin1 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin2 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin3 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin4 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin5 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin6 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin7 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin8 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKin9 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuKinTotal = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm1 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm2 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm3 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm4 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm5 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu1 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu2 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu3 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu4 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu5 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin1 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin2 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin3 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin4 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin5 = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaShozeiTotal = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo = New DataDynamics.ActiveReports.Label
        Me.lblBiko2 = New DataDynamics.ActiveReports.Label
        Me.lblBiko1 = New DataDynamics.ActiveReports.Label
        Me.lblBottomBiko1 = New DataDynamics.ActiveReports.Label
        Me.lblBottomBiko2 = New DataDynamics.ActiveReports.Label
        Me.lblGenkinInfo = New DataDynamics.ActiveReports.Label
        Me.lblHokenKingakuView1 = New DataDynamics.ActiveReports.Label
        Me.lblHokenKingakuView2 = New DataDynamics.ActiveReports.Label
        Me.lblHokenKingakuView3 = New DataDynamics.ActiveReports.Label
        Me.lblHokenKingakuView4 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryoView1 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryoView3 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryoView4 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryoView2 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriRecycleKin = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblShuText = New DataDynamics.ActiveReports.Label
        Me.lblShuHukuReki = New DataDynamics.ActiveReports.Label
        CType(Me.lblShitadoriCarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJibaiseki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJAF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAzukariKensaToroku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAzukariShakoShomei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAzukariSitadori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriNenshiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriShakennbi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriJibaiMikeika, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriShadaiNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShidadoriSoko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriZeiMikeika, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShidatoriKakaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGenkin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHikazeiYobiM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHikazeiYobiM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHikazeiYobiNm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHikazeiYobiNm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHikazeiYobiNm3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHikazeiYobiM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHikazeiYobiM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHikazeiYobiNm4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSonotaTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShokeihiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShohizeiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGenkinHanbaiKakaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriZansaiGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMoushikomikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbbShitadorisha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtamakin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuGankin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShiharaiGokeikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSagaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriSateigaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriShoyusha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriSateibi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShiyousha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuShokai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniSharyoMenseki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaijinKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaibutuKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTojoshaKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniSharyoShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniSharyoMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuNikaime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaijinShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaijinMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaibutuShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaibutuMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTojoshaShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTojoshaMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTotalMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuBonusJi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuBank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuKikan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuKaisu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuKaisuB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuPayDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuTotalKaisu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuBonusMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuGankinR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuTesuryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShokeihiKazeiMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShokeihiKazeiTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKinTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJisoshaZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaShutokuZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaJuryoZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriMinouZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaZeiMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSharyoHontaiKakaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShinChuuKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEstimateDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserAdress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserAdress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserTelFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserNmTopInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDoor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHensokuki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShakenbi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNenshiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHaikiryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSokoKyori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShadaiBango, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenkenBo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShiyou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNebiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeitaishoRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuhinRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuShiyouRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiYobi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiNebiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiTaishoGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuhin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiYobiMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKensaTorokuHiyou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShakoShomei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNoshahiyou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoritetuduki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadorisateiryou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiYobiMoneyTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiTaishoTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuhinTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiTotalTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuSu9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKin9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuKinTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuNm5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuSu5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuKin5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaShozeiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBiko2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBiko1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBottomBiko1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBottomBiko2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGenkinInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenKingakuView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenKingakuView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenKingakuView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenKingakuView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryoView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryoView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryoView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryoView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriRecycleKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShuText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShuHukuReki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblShitadoriCarName, Me.lblJibaiseki, Me.lblJAF, Me.lblNini, Me.lblAzukariKensaToroku, Me.lblAzukariShakoShomei, Me.lblAzukariSitadori, Me.lblShitadoriNenshiki, Me.lblShitadoriKatashiki, Me.lblShitadoriShakennbi, Me.lblShitadoriJibaiMikeika, Me.lblShitadoriTorokuNo, Me.lblShitadoriShadaiNo, Me.lblShidadoriSoko, Me.lblShitadoriZeiMikeika, Me.lblShidatoriKakaku, Me.lblShitadoriTotal, Me.lblGenkin, Me.lblHikazeiYobiM1, Me.lblHikazeiYobiM2, Me.lblHikazeiYobiNm1, Me.lblHikazeiYobiNm2, Me.lblHikazeiYobiNm3, Me.lblHikazeiYobiM3, Me.lblHikazeiYobiM4, Me.lblHikazeiYobiNm4, Me.lblSonotaTotal, Me.lblShokeihiTotal, Me.lblShohizeiTotal, Me.lblGenkinHanbaiKakaku, Me.lblShitadoriZansaiGaku, Me.lblShitadoriZei, Me.lblMoushikomikin, Me.lbbShitadorisha, Me.lblAtamakin, Me.lblKappuGankin, Me.lblShiharaiGokeikin, Me.lblSagaku, Me.lblShitadoriSateigaku, Me.lblShitadoriShoyusha, Me.lblShitadoriSateibi, Me.lblShiyousha, Me.lblKappuShokai, Me.lblNiniSharyoMenseki, Me.lblNiniTaijinKbn, Me.lblNiniTaibutuKbn, Me.lblNiniTojoshaKbn, Me.lblNiniSharyoShurui, Me.lblNiniSharyoMoney, Me.lblKappuNikaime, Me.lblNiniTaijinShurui, Me.lblNiniTaijinMoney, Me.lblNiniTaibutuShurui, Me.lblNiniTaibutuMoney, Me.lblNiniTojoshaShurui, Me.lblNiniTojoshaMoney, Me.lblNiniShurui, Me.lblNiniTotalMoney, Me.lblKappuBonusJi, Me.lblKappuBank, Me.lblKappuKikan, Me.lblKappuKaisu, Me.lblKappuKaisuB, Me.lblKappuPayDay, Me.lblKappuTotalKaisu, Me.lblKappuBonusMonth, Me.lblKappuGankinR, Me.lblKappuTesuryo, Me.lblKazeiTax, Me.lblShokeihiKazeiMoney, Me.lblShokeihiKazeiTax, Me.lblTokubetsuNm6, Me.lblTokubetsuNm7, Me.lblTokubetsuNm8, Me.lblTokubetsuNm9, Me.lblTokubetsuSu6, Me.lblTokubetsuSu7, Me.lblTokubetsuSu8, Me.lblTokubetsuSu9, Me.lblTokubetsuKin6, Me.lblTokubetsuKin7, Me.lblTokubetsuKin8, Me.lblTokubetsuKin9, Me.lblTokubetsuKinTotal, Me.lblJisoshaZei, Me.lblJidoshaShutokuZei, Me.lblJidoshaJuryoZei, Me.lblShitadoriMinouZei, Me.lblJidoshaZeiMonth, Me.lblSharyoHontaiKakaku, Me.lblPrintDate, Me.lblUserName1, Me.lblUserName2, Me.lblShinChuuKbn, Me.lblName, Me.lblPostNo, Me.lblAdress, Me.lblTel, Me.lblFax, Me.lblEstimateDay, Me.lblTaxKbn, Me.lblOrderNo, Me.lblUserAdress1, Me.lblUserAdress2, Me.lblUserTelFax, Me.lblUserNmTopInfo, Me.lblCarName, Me.lblKatashiki, Me.lblDoor, Me.lblHensokuki, Me.lblGrade, Me.lblTorokuNo, Me.lblShakenbi, Me.lblNenshiki, Me.lblHaikiryo, Me.lblColor, Me.lblSokoKyori, Me.lblShadaiBango, Me.lblTenkenBo, Me.lblShiyou, Me.lblTaxInfo, Me.lblFuzokuNm1, Me.lblNebiki, Me.lblKazeitaishoRitsu, Me.lblFuzokuhinRitsu, Me.lblTokubetsuShiyouRitsu, Me.lblHontaiYobi, Me.lblHontaiNebiki, Me.lblKazeiTaishoGaku, Me.lblFuzokuhin, Me.lblTokubetsu, Me.lblHontaiYobiMoney, Me.lblHontaiTotal, Me.lblKensaTorokuHiyou, Me.lblShakoShomei, Me.lblNoshahiyou, Me.lblShitadoritetuduki, Me.lblShitadorisateiryou, Me.lblKazeiYobiM1, Me.lblKazeiYobiM2, Me.lblKazeiYobiN1, Me.lblKazeiYobiN2, Me.lblKazeiYobiN3, Me.lblKazeiYobiN4, Me.lblKazeiYobiM3, Me.lblKazeiYobiM4, Me.lblHontaiYobiMoneyTax, Me.lblKazeiTaishoTax, Me.lblFuzokuhinTax, Me.lblTokubetsuTax, Me.lblHontaiTotalTax, Me.lblFuzokuNm2, Me.lblFuzokuNm3, Me.lblFuzokuNm4, Me.lblFuzokuNm5, Me.lblFuzokuNm6, Me.lblFuzokuNm7, Me.lblFuzokuNm8, Me.lblFuzokuNm9, Me.lblFuzokuSu1, Me.lblFuzokuSu2, Me.lblFuzokuSu3, Me.lblFuzokuSu4, Me.lblFuzokuSu5, Me.lblFuzokuSu6, Me.lblFuzokuSu7, Me.lblFuzokuSu8, Me.lblFuzokuSu9, Me.lblFuzokuKin1, Me.lblFuzokuKin2, Me.lblFuzokuKin3, Me.lblFuzokuKin4, Me.lblFuzokuKin5, Me.lblFuzokuKin6, Me.lblFuzokuKin7, Me.lblFuzokuKin8, Me.lblFuzokuKin9, Me.lblFuzokuKinTotal, Me.lblTokubetsuNm1, Me.lblTokubetsuNm2, Me.lblTokubetsuNm3, Me.lblTokubetsuNm4, Me.lblTokubetsuNm5, Me.lblTokubetsuSu1, Me.lblTokubetsuSu2, Me.lblTokubetsuSu3, Me.lblTokubetsuSu4, Me.lblTokubetsuSu5, Me.lblTokubetsuKin1, Me.lblTokubetsuKin2, Me.lblTokubetsuKin3, Me.lblTokubetsuKin4, Me.lblTokubetsuKin5, Me.lblJidoshaShozeiTotal, Me.labelHyoukabanInfo, Me.lblBiko2, Me.lblBiko1, Me.lblBottomBiko1, Me.lblBottomBiko2, Me.lblGenkinInfo, Me.lblHokenKingakuView1, Me.lblHokenKingakuView2, Me.lblHokenKingakuView3, Me.lblHokenKingakuView4, Me.lblHokenryoView1, Me.lblHokenryoView3, Me.lblHokenryoView4, Me.lblHokenryoView2, Me.Label1, Me.lblShitadoriRecycleKin, Me.Label2, Me.Label4, Me.lblShuText, Me.lblShuHukuReki})
        Me.PageHeader.Height = 10.9!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblShitadoriCarName
        '
        Me.lblShitadoriCarName.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriCarName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriCarName.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriCarName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriCarName.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriCarName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriCarName.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriCarName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriCarName.Height = 0.16!
        Me.lblShitadoriCarName.HyperLink = Nothing
        Me.lblShitadoriCarName.Left = 4.39!
        Me.lblShitadoriCarName.Name = "lblShitadoriCarName"
        Me.lblShitadoriCarName.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShitadoriCarName.Text = "lblShitadoriCarName"
        Me.lblShitadoriCarName.Top = 6.35!
        Me.lblShitadoriCarName.Width = 3.19!
        '
        'lblJibaiseki
        '
        Me.lblJibaiseki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJibaiseki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaiseki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJibaiseki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaiseki.Border.RightColor = System.Drawing.Color.Black
        Me.lblJibaiseki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaiseki.Border.TopColor = System.Drawing.Color.Black
        Me.lblJibaiseki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaiseki.Height = 0.16!
        Me.lblJibaiseki.HyperLink = Nothing
        Me.lblJibaiseki.Left = 1.125!
        Me.lblJibaiseki.Name = "lblJibaiseki"
        Me.lblJibaiseki.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblJibaiseki.Text = "lblJibaiseki"
        Me.lblJibaiseki.Top = 6.35!
        Me.lblJibaiseki.Width = 0.7!
        '
        'lblJAF
        '
        Me.lblJAF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJAF.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJAF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJAF.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJAF.Border.RightColor = System.Drawing.Color.Black
        Me.lblJAF.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJAF.Border.TopColor = System.Drawing.Color.Black
        Me.lblJAF.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJAF.Height = 0.16!
        Me.lblJAF.HyperLink = Nothing
        Me.lblJAF.Left = 1.5!
        Me.lblJAF.Name = "lblJAF"
        Me.lblJAF.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblJAF.Text = "lblJAF"
        Me.lblJAF.Top = 6.516666!
        Me.lblJAF.Width = 1.1!
        '
        'lblNini
        '
        Me.lblNini.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNini.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNini.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNini.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNini.Border.RightColor = System.Drawing.Color.Black
        Me.lblNini.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNini.Border.TopColor = System.Drawing.Color.Black
        Me.lblNini.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNini.Height = 0.16!
        Me.lblNini.HyperLink = Nothing
        Me.lblNini.Left = 1.9!
        Me.lblNini.Name = "lblNini"
        Me.lblNini.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblNini.Text = "lblNini"
        Me.lblNini.Top = 6.35!
        Me.lblNini.Width = 0.7!
        '
        'lblAzukariKensaToroku
        '
        Me.lblAzukariKensaToroku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAzukariKensaToroku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariKensaToroku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAzukariKensaToroku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariKensaToroku.Border.RightColor = System.Drawing.Color.Black
        Me.lblAzukariKensaToroku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariKensaToroku.Border.TopColor = System.Drawing.Color.Black
        Me.lblAzukariKensaToroku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariKensaToroku.Height = 0.16!
        Me.lblAzukariKensaToroku.HyperLink = Nothing
        Me.lblAzukariKensaToroku.Left = 1.5!
        Me.lblAzukariKensaToroku.Name = "lblAzukariKensaToroku"
        Me.lblAzukariKensaToroku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblAzukariKensaToroku.Text = "lblAzukariKensaToroku"
        Me.lblAzukariKensaToroku.Top = 6.683333!
        Me.lblAzukariKensaToroku.Width = 1.1!
        '
        'lblAzukariShakoShomei
        '
        Me.lblAzukariShakoShomei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAzukariShakoShomei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariShakoShomei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAzukariShakoShomei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariShakoShomei.Border.RightColor = System.Drawing.Color.Black
        Me.lblAzukariShakoShomei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariShakoShomei.Border.TopColor = System.Drawing.Color.Black
        Me.lblAzukariShakoShomei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariShakoShomei.Height = 0.16!
        Me.lblAzukariShakoShomei.HyperLink = Nothing
        Me.lblAzukariShakoShomei.Left = 1.5!
        Me.lblAzukariShakoShomei.Name = "lblAzukariShakoShomei"
        Me.lblAzukariShakoShomei.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblAzukariShakoShomei.Text = "lblAzukariShakoShomei"
        Me.lblAzukariShakoShomei.Top = 6.85!
        Me.lblAzukariShakoShomei.Width = 1.1!
        '
        'lblAzukariSitadori
        '
        Me.lblAzukariSitadori.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAzukariSitadori.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariSitadori.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAzukariSitadori.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariSitadori.Border.RightColor = System.Drawing.Color.Black
        Me.lblAzukariSitadori.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariSitadori.Border.TopColor = System.Drawing.Color.Black
        Me.lblAzukariSitadori.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariSitadori.Height = 0.16!
        Me.lblAzukariSitadori.HyperLink = Nothing
        Me.lblAzukariSitadori.Left = 1.5!
        Me.lblAzukariSitadori.Name = "lblAzukariSitadori"
        Me.lblAzukariSitadori.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; " & _
            ""
        Me.lblAzukariSitadori.Text = "lblAzukariSitadori"
        Me.lblAzukariSitadori.Top = 7.016666!
        Me.lblAzukariSitadori.Width = 1.1!
        '
        'lblShitadoriNenshiki
        '
        Me.lblShitadoriNenshiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriNenshiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriNenshiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriNenshiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriNenshiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriNenshiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriNenshiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriNenshiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriNenshiki.Height = 0.16!
        Me.lblShitadoriNenshiki.HyperLink = Nothing
        Me.lblShitadoriNenshiki.Left = 4.39!
        Me.lblShitadoriNenshiki.Name = "lblShitadoriNenshiki"
        Me.lblShitadoriNenshiki.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShitadoriNenshiki.Text = "lblShitadoriNenshiki"
        Me.lblShitadoriNenshiki.Top = 6.51666!
        Me.lblShitadoriNenshiki.Width = 1.5!
        '
        'lblShitadoriKatashiki
        '
        Me.lblShitadoriKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriKatashiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriKatashiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriKatashiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriKatashiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
    End Sub
End Class
