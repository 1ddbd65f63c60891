Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'リポートデザイナーで変更する場合、以下のプロシージャは 
    'デザイナーで変更可能な形式で変更する必要があります。
    'コード エディターを使用しないでください。 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.lblShuHukuReki = New DataDynamics.ActiveReports.Label
        Me.Label206 = New DataDynamics.ActiveReports.Label
        Me.Label111 = New DataDynamics.ActiveReports.Label
        Me.Label101 = New DataDynamics.ActiveReports.Label
        Me.Label126 = New DataDynamics.ActiveReports.Label
        Me.Label128 = New DataDynamics.ActiveReports.Label
        Me.Label129 = New DataDynamics.ActiveReports.Label
        Me.Label130 = New DataDynamics.ActiveReports.Label
        Me.Label107 = New DataDynamics.ActiveReports.Label
        Me.Label103 = New DataDynamics.ActiveReports.Label
        Me.Label87 = New DataDynamics.ActiveReports.Label
        Me.lblShitadori1 = New DataDynamics.ActiveReports.Label
        Me.lblShitadori2 = New DataDynamics.ActiveReports.Label
        Me.lblShitadori3 = New DataDynamics.ActiveReports.Label
        Me.Label93 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriRecycleKin2 = New DataDynamics.ActiveReports.Label
        Me.lblPaperVesion = New DataDynamics.ActiveReports.Label
        Me.lblBottomBiko1 = New DataDynamics.ActiveReports.Label
        Me.Shape3 = New DataDynamics.ActiveReports.Shape
        Me.lblShitadoriTorokuNo = New DataDynamics.ActiveReports.Label
        Me.Label152 = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaJuryoZei = New DataDynamics.ActiveReports.Label
        Me.Label151 = New DataDynamics.ActiveReports.Label
        Me.Label156 = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaZeiMikeikagaku = New DataDynamics.ActiveReports.Label
        Me.Label195 = New DataDynamics.ActiveReports.Label
        Me.Label88 = New DataDynamics.ActiveReports.Label
        Me.Label81 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.lblUserPostNo = New DataDynamics.ActiveReports.Label
        Me.lblPostNo = New DataDynamics.ActiveReports.Label
        Me.Label155 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.lblContractInfo = New DataDynamics.ActiveReports.Label
        Me.lblKiboNokiDay = New DataDynamics.ActiveReports.Label
        Me.lblOrderDay = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo = New DataDynamics.ActiveReports.Label
        Me.Label75 = New DataDynamics.ActiveReports.Label
        Me.Label51 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsu = New DataDynamics.ActiveReports.Label
        Me.Label122 = New DataDynamics.ActiveReports.Label
        Me.Label42 = New DataDynamics.ActiveReports.Label
        Me.lblSharyoHontaiKakaku = New DataDynamics.ActiveReports.Label
        Me.lblMitsumoriComents = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.lblUserName1 = New DataDynamics.ActiveReports.Label
        Me.lblUserName2 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.lblShinChuuKbn = New DataDynamics.ActiveReports.Label
        Me.lblName = New DataDynamics.ActiveReports.Label
        Me.lblAdress = New DataDynamics.ActiveReports.Label
        Me.lblTel = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.lblTaxKbn = New DataDynamics.ActiveReports.Label
        Me.lblOrderNo = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.lblUserAdress1 = New DataDynamics.ActiveReports.Label
        Me.lblUserTelFax = New DataDynamics.ActiveReports.Label
        Me.lblMitsumorisharyo = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label22 = New DataDynamics.ActiveReports.Label
        Me.Label23 = New DataDynamics.ActiveReports.Label
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.lblCarName = New DataDynamics.ActiveReports.Label
        Me.lblKatashiki = New DataDynamics.ActiveReports.Label
        Me.Label25 = New DataDynamics.ActiveReports.Label
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.Label27 = New DataDynamics.ActiveReports.Label
        Me.Label28 = New DataDynamics.ActiveReports.Label
        Me.Label29 = New DataDynamics.ActiveReports.Label
        Me.Label30 = New DataDynamics.ActiveReports.Label
        Me.Label31 = New DataDynamics.ActiveReports.Label
        Me.Label32 = New DataDynamics.ActiveReports.Label
        Me.lblDoor = New DataDynamics.ActiveReports.Label
        Me.lblHensokuki = New DataDynamics.ActiveReports.Label
        Me.lblGrade = New DataDynamics.ActiveReports.Label
        Me.lblTorokuNo = New DataDynamics.ActiveReports.Label
        Me.lblShakenbi = New DataDynamics.ActiveReports.Label
        Me.lblNenshiki = New DataDynamics.ActiveReports.Label
        Me.lblHaikiryo = New DataDynamics.ActiveReports.Label
        Me.lblColor = New DataDynamics.ActiveReports.Label
        Me.Label33 = New DataDynamics.ActiveReports.Label
        Me.Label34 = New DataDynamics.ActiveReports.Label
        Me.lblSokoKyori = New DataDynamics.ActiveReports.Label
        Me.lblShadaiBango = New DataDynamics.ActiveReports.Label
        Me.lblTenkenBo = New DataDynamics.ActiveReports.Label
        Me.lblShiyou = New DataDynamics.ActiveReports.Label
        Me.lblTaxInfo = New DataDynamics.ActiveReports.Label
        Me.Label37 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm1 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriCarName = New DataDynamics.ActiveReports.Label
        Me.Label35 = New DataDynamics.ActiveReports.Label
        Me.Label36 = New DataDynamics.ActiveReports.Label
        Me.Label40 = New DataDynamics.ActiveReports.Label
        Me.Label43 = New DataDynamics.ActiveReports.Label
        Me.Label44 = New DataDynamics.ActiveReports.Label
        Me.Label45 = New DataDynamics.ActiveReports.Label
        Me.Label46 = New DataDynamics.ActiveReports.Label
        Me.Label47 = New DataDynamics.ActiveReports.Label
        Me.Label48 = New DataDynamics.ActiveReports.Label
        Me.Label49 = New DataDynamics.ActiveReports.Label
        Me.Label50 = New DataDynamics.ActiveReports.Label
        Me.lblKazeitaishoRitsu = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuhinRitsu = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuShiyouRitsu = New DataDynamics.ActiveReports.Label
        Me.lblHontaiYobi = New DataDynamics.ActiveReports.Label
        Me.Label52 = New DataDynamics.ActiveReports.Label
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.Line14 = New DataDynamics.ActiveReports.Line
        Me.Line15 = New DataDynamics.ActiveReports.Line
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Line17 = New DataDynamics.ActiveReports.Line
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.Line20 = New DataDynamics.ActiveReports.Line
        Me.Line21 = New DataDynamics.ActiveReports.Line
        Me.Line22 = New DataDynamics.ActiveReports.Line
        Me.Line23 = New DataDynamics.ActiveReports.Line
        Me.Line25 = New DataDynamics.ActiveReports.Line
        Me.Line26 = New DataDynamics.ActiveReports.Line
        Me.Line27 = New DataDynamics.ActiveReports.Line
        Me.Line28 = New DataDynamics.ActiveReports.Line
        Me.Line29 = New DataDynamics.ActiveReports.Line
        Me.Line30 = New DataDynamics.ActiveReports.Line
        Me.Line31 = New DataDynamics.ActiveReports.Line
        Me.Line32 = New DataDynamics.ActiveReports.Line
        Me.Line33 = New DataDynamics.ActiveReports.Line
        Me.Line34 = New DataDynamics.ActiveReports.Line
        Me.Line35 = New DataDynamics.ActiveReports.Line
        Me.Line36 = New DataDynamics.ActiveReports.Line
        Me.Line39 = New DataDynamics.ActiveReports.Line
        Me.Line40 = New DataDynamics.ActiveReports.Line
        Me.lblHontaiNebiki = New DataDynamics.ActiveReports.Label
        Me.lblKazeiTaishoGaku = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuhin = New DataDynamics.ActiveReports.Label
        Me.lblHontaiYobiMoney = New DataDynamics.ActiveReports.Label
        Me.lblHontaiTotal = New DataDynamics.ActiveReports.Label
        Me.lblKensaTorokuHiyou = New DataDynamics.ActiveReports.Label
        Me.lblShakoShomei = New DataDynamics.ActiveReports.Label
        Me.lblNoshahiyou = New DataDynamics.ActiveReports.Label
        Me.lblShitadoritetuduki = New DataDynamics.ActiveReports.Label
        Me.lblShitadorisateiryou = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiM1 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiM2 = New DataDynamics.ActiveReports.Label
        Me.Label53 = New DataDynamics.ActiveReports.Label
        Me.Label61 = New DataDynamics.ActiveReports.Label
        Me.Label62 = New DataDynamics.ActiveReports.Label
        Me.Label63 = New DataDynamics.ActiveReports.Label
        Me.Label64 = New DataDynamics.ActiveReports.Label
        Me.Label65 = New DataDynamics.ActiveReports.Label
        Me.Label66 = New DataDynamics.ActiveReports.Label
        Me.Label67 = New DataDynamics.ActiveReports.Label
        Me.Label68 = New DataDynamics.ActiveReports.Label
        Me.Label69 = New DataDynamics.ActiveReports.Label
        Me.Label70 = New DataDynamics.ActiveReports.Label
        Me.Label71 = New DataDynamics.ActiveReports.Label
        Me.Label72 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiN1 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiN2 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiN3 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiN4 = New DataDynamics.ActiveReports.Label
        Me.Label55 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiTax = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiM3 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiYobiM4 = New DataDynamics.ActiveReports.Label
        Me.lblHontaiYobiMoneyTax = New DataDynamics.ActiveReports.Label
        Me.Label57 = New DataDynamics.ActiveReports.Label
        Me.lblTaxInfo1 = New DataDynamics.ActiveReports.Label
        Me.lblKazeiTaishoTax = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuhinTax = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuTax = New DataDynamics.ActiveReports.Label
        Me.lblHontaiTotalTax = New DataDynamics.ActiveReports.Label
        Me.Label54 = New DataDynamics.ActiveReports.Label
        Me.lblShokeihiKazeiMoney = New DataDynamics.ActiveReports.Label
        Me.Label56 = New DataDynamics.ActiveReports.Label
        Me.lblShokeihiKazeiTax = New DataDynamics.ActiveReports.Label
        Me.lblTaxInfo2 = New DataDynamics.ActiveReports.Label
        Me.Label60 = New DataDynamics.ActiveReports.Label
        Me.Label73 = New DataDynamics.ActiveReports.Label
        Me.Label74 = New DataDynamics.ActiveReports.Label
        Me.Label76 = New DataDynamics.ActiveReports.Label
        Me.Label77 = New DataDynamics.ActiveReports.Label
        Me.Label78 = New DataDynamics.ActiveReports.Label
        Me.Label79 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm2 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm3 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm4 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm5 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm6 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm7 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm8 = New DataDynamics.ActiveReports.Label
        Me.lblFuzokuNm9 = New DataDynamics.ActiveReports.Label
        Me.Label38 = New DataDynamics.ActiveReports.Label
        Me.Label80 = New DataDynamics.ActiveReports.Label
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
        Me.Label82 = New DataDynamics.ActiveReports.Label
        Me.Label83 = New DataDynamics.ActiveReports.Label
        Me.Label84 = New DataDynamics.ActiveReports.Label
        Me.Label85 = New DataDynamics.ActiveReports.Label
        Me.Label86 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm1 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm2 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm3 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm4 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm5 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm6 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm7 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm8 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuNm9 = New DataDynamics.ActiveReports.Label
        Me.Label98 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu1 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu2 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu3 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu4 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu5 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu6 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu7 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu8 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuSu9 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin1 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin2 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin3 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin4 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin5 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin6 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin7 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin8 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKin9 = New DataDynamics.ActiveReports.Label
        Me.lblTokubetsuKinTotal = New DataDynamics.ActiveReports.Label
        Me.Label120 = New DataDynamics.ActiveReports.Label
        Me.Label89 = New DataDynamics.ActiveReports.Label
        Me.Label90 = New DataDynamics.ActiveReports.Label
        Me.Label91 = New DataDynamics.ActiveReports.Label
        Me.Label92 = New DataDynamics.ActiveReports.Label
        Me.lblJisoshaZei = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaShutokuZei = New DataDynamics.ActiveReports.Label
        Me.Label95 = New DataDynamics.ActiveReports.Label
        Me.lblShutokuzeiName = New DataDynamics.ActiveReports.Label
        Me.Label97 = New DataDynamics.ActiveReports.Label
        Me.Label99 = New DataDynamics.ActiveReports.Label
        Me.Label100 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriMinouZei = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaShozeiTotal = New DataDynamics.ActiveReports.Label
        Me.lblJidoshaZeiMonth = New DataDynamics.ActiveReports.Label
        Me.Label106 = New DataDynamics.ActiveReports.Label
        Me.lblJibaiseki = New DataDynamics.ActiveReports.Label
        Me.lblJAF = New DataDynamics.ActiveReports.Label
        Me.lblHokenryo1 = New DataDynamics.ActiveReports.Label
        Me.Label102 = New DataDynamics.ActiveReports.Label
        Me.Label104 = New DataDynamics.ActiveReports.Label
        Me.Label105 = New DataDynamics.ActiveReports.Label
        Me.lblShidatoriKakaku = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriTotal = New DataDynamics.ActiveReports.Label
        Me.lblGenkin = New DataDynamics.ActiveReports.Label
        Me.lblHokenryo2 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryo3 = New DataDynamics.ActiveReports.Label
        Me.Label112 = New DataDynamics.ActiveReports.Label
        Me.Label113 = New DataDynamics.ActiveReports.Label
        Me.Label114 = New DataDynamics.ActiveReports.Label
        Me.Label115 = New DataDynamics.ActiveReports.Label
        Me.LblHokenryoHO = New DataDynamics.ActiveReports.Label
        Me.lblNini = New DataDynamics.ActiveReports.Label
        Me.lblAzukari1 = New DataDynamics.ActiveReports.Label
        Me.lblAzukariKensaToroku = New DataDynamics.ActiveReports.Label
        Me.Label124 = New DataDynamics.ActiveReports.Label
        Me.Label125 = New DataDynamics.ActiveReports.Label
        Me.Label123 = New DataDynamics.ActiveReports.Label
        Me.lblAzukariShakoShomei = New DataDynamics.ActiveReports.Label
        Me.Label127 = New DataDynamics.ActiveReports.Label
        Me.lblAzukariSitadori = New DataDynamics.ActiveReports.Label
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
        Me.lblTaxInfo4 = New DataDynamics.ActiveReports.Label
        Me.lblShohizeiTotal = New DataDynamics.ActiveReports.Label
        Me.Label117 = New DataDynamics.ActiveReports.Label
        Me.Label118 = New DataDynamics.ActiveReports.Label
        Me.lblGenkinHanbaiKakaku = New DataDynamics.ActiveReports.Label
        Me.lblGenkinInfo = New DataDynamics.ActiveReports.Label
        Me.Label119 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriZansaiGaku = New DataDynamics.ActiveReports.Label
        Me.Label121 = New DataDynamics.ActiveReports.Label
        Me.Label41 = New DataDynamics.ActiveReports.Label
        Me.lblTaxInfo3 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriZei = New DataDynamics.ActiveReports.Label
        Me.Label131 = New DataDynamics.ActiveReports.Label
        Me.Label132 = New DataDynamics.ActiveReports.Label
        Me.Label133 = New DataDynamics.ActiveReports.Label
        Me.Label134 = New DataDynamics.ActiveReports.Label
        Me.Label135 = New DataDynamics.ActiveReports.Label
        Me.Label136 = New DataDynamics.ActiveReports.Label
        Me.lblMoushikomikin = New DataDynamics.ActiveReports.Label
        Me.lbbShitadorisha = New DataDynamics.ActiveReports.Label
        Me.lblAtamakin = New DataDynamics.ActiveReports.Label
        Me.Label109 = New DataDynamics.ActiveReports.Label
        Me.lblKappuGankin = New DataDynamics.ActiveReports.Label
        Me.Label137 = New DataDynamics.ActiveReports.Label
        Me.Label138 = New DataDynamics.ActiveReports.Label
        Me.lblShiharaiGokeikin = New DataDynamics.ActiveReports.Label
        Me.lblSagaku = New DataDynamics.ActiveReports.Label
        Me.Label139 = New DataDynamics.ActiveReports.Label
        Me.Label140 = New DataDynamics.ActiveReports.Label
        Me.Label141 = New DataDynamics.ActiveReports.Label
        Me.Label142 = New DataDynamics.ActiveReports.Label
        Me.Label143 = New DataDynamics.ActiveReports.Label
        Me.Label144 = New DataDynamics.ActiveReports.Label
        Me.Label145 = New DataDynamics.ActiveReports.Label
        Me.Label146 = New DataDynamics.ActiveReports.Label
        Me.lblJibaisekiMikeikagaku = New DataDynamics.ActiveReports.Label
        Me.Label149 = New DataDynamics.ActiveReports.Label
        Me.Label150 = New DataDynamics.ActiveReports.Label
        Me.Label153 = New DataDynamics.ActiveReports.Label
        Me.Label157 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriNenshiki = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriKatashiki = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriShakennbi = New DataDynamics.ActiveReports.Label
        Me.Label39 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriJibaiMikeika = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriSateigaku = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriShoyusha = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriShadaiNo = New DataDynamics.ActiveReports.Label
        Me.lblShidadoriSoko = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriZeiMikeika = New DataDynamics.ActiveReports.Label
        Me.Label161 = New DataDynamics.ActiveReports.Label
        Me.lblShitadoriSateibi = New DataDynamics.ActiveReports.Label
        Me.lblShiyousha = New DataDynamics.ActiveReports.Label
        Me.lblKappuShokai = New DataDynamics.ActiveReports.Label
        Me.Label163 = New DataDynamics.ActiveReports.Label
        Me.Label164 = New DataDynamics.ActiveReports.Label
        Me.Label165 = New DataDynamics.ActiveReports.Label
        Me.Label166 = New DataDynamics.ActiveReports.Label
        Me.Label167 = New DataDynamics.ActiveReports.Label
        Me.Label168 = New DataDynamics.ActiveReports.Label
        Me.Label169 = New DataDynamics.ActiveReports.Label
        Me.Label170 = New DataDynamics.ActiveReports.Label
        Me.Label171 = New DataDynamics.ActiveReports.Label
        Me.Label173 = New DataDynamics.ActiveReports.Label
        Me.Label174 = New DataDynamics.ActiveReports.Label
        Me.Label176 = New DataDynamics.ActiveReports.Label
        Me.lblNiniSharyoMenseki = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaijinKbn = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaibutuKbn = New DataDynamics.ActiveReports.Label
        Me.lblNiniTojoshaKbn = New DataDynamics.ActiveReports.Label
        Me.lblNiniSharyoShurui = New DataDynamics.ActiveReports.Label
        Me.Label189 = New DataDynamics.ActiveReports.Label
        Me.lblNiniSharyoMoney = New DataDynamics.ActiveReports.Label
        Me.lblKappuNikaime = New DataDynamics.ActiveReports.Label
        Me.Label162 = New DataDynamics.ActiveReports.Label
        Me.Label197 = New DataDynamics.ActiveReports.Label
        Me.Label198 = New DataDynamics.ActiveReports.Label
        Me.Label199 = New DataDynamics.ActiveReports.Label
        Me.Label172 = New DataDynamics.ActiveReports.Label
        Me.Label175 = New DataDynamics.ActiveReports.Label
        Me.Label200 = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaijinShurui = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaijinMoney = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaibutuShurui = New DataDynamics.ActiveReports.Label
        Me.lblNiniTaibutuMoney = New DataDynamics.ActiveReports.Label
        Me.lblNiniTojoshaShurui = New DataDynamics.ActiveReports.Label
        Me.lblNiniTojoshaMoney = New DataDynamics.ActiveReports.Label
        Me.Label177 = New DataDynamics.ActiveReports.Label
        Me.Label178 = New DataDynamics.ActiveReports.Label
        Me.lblNiniShurui = New DataDynamics.ActiveReports.Label
        Me.Label180 = New DataDynamics.ActiveReports.Label
        Me.Label181 = New DataDynamics.ActiveReports.Label
        Me.Label182 = New DataDynamics.ActiveReports.Label
        Me.lblNiniTotalMoney = New DataDynamics.ActiveReports.Label
        Me.lblKappuBonusJi = New DataDynamics.ActiveReports.Label
        Me.lblKappuBank = New DataDynamics.ActiveReports.Label
        Me.lblKappuKikan = New DataDynamics.ActiveReports.Label
        Me.lblKappuKaisu = New DataDynamics.ActiveReports.Label
        Me.lblKappuKaisuB = New DataDynamics.ActiveReports.Label
        Me.Label183 = New DataDynamics.ActiveReports.Label
        Me.Label184 = New DataDynamics.ActiveReports.Label
        Me.Label185 = New DataDynamics.ActiveReports.Label
        Me.Label186 = New DataDynamics.ActiveReports.Label
        Me.lblKappuPayDay = New DataDynamics.ActiveReports.Label
        Me.Label190 = New DataDynamics.ActiveReports.Label
        Me.lblKappuTotalKaisu = New DataDynamics.ActiveReports.Label
        Me.Label187 = New DataDynamics.ActiveReports.Label
        Me.lblKappuBonusMonth = New DataDynamics.ActiveReports.Label
        Me.Label179 = New DataDynamics.ActiveReports.Label
        Me.lblKappuGankinR = New DataDynamics.ActiveReports.Label
        Me.lblKappuTesuryo = New DataDynamics.ActiveReports.Label
        Me.Line41 = New DataDynamics.ActiveReports.Line
        Me.Line42 = New DataDynamics.ActiveReports.Line
        Me.Line43 = New DataDynamics.ActiveReports.Line
        Me.Line44 = New DataDynamics.ActiveReports.Line
        Me.Line45 = New DataDynamics.ActiveReports.Line
        Me.Line46 = New DataDynamics.ActiveReports.Line
        Me.Line47 = New DataDynamics.ActiveReports.Line
        Me.Line48 = New DataDynamics.ActiveReports.Line
        Me.Line49 = New DataDynamics.ActiveReports.Line
        Me.Line50 = New DataDynamics.ActiveReports.Line
        Me.Line51 = New DataDynamics.ActiveReports.Line
        Me.Line52 = New DataDynamics.ActiveReports.Line
        Me.Line53 = New DataDynamics.ActiveReports.Line
        Me.Line55 = New DataDynamics.ActiveReports.Line
        Me.Line56 = New DataDynamics.ActiveReports.Line
        Me.Line57 = New DataDynamics.ActiveReports.Line
        Me.Line58 = New DataDynamics.ActiveReports.Line
        Me.Line59 = New DataDynamics.ActiveReports.Line
        Me.Line60 = New DataDynamics.ActiveReports.Line
        Me.Line61 = New DataDynamics.ActiveReports.Line
        Me.Line62 = New DataDynamics.ActiveReports.Line
        Me.Line63 = New DataDynamics.ActiveReports.Line
        Me.Line64 = New DataDynamics.ActiveReports.Line
        Me.Line65 = New DataDynamics.ActiveReports.Line
        Me.Line66 = New DataDynamics.ActiveReports.Line
        Me.Line67 = New DataDynamics.ActiveReports.Line
        Me.Line68 = New DataDynamics.ActiveReports.Line
        Me.Line69 = New DataDynamics.ActiveReports.Line
        Me.Line70 = New DataDynamics.ActiveReports.Line
        Me.Line71 = New DataDynamics.ActiveReports.Line
        Me.Line72 = New DataDynamics.ActiveReports.Line
        Me.Line73 = New DataDynamics.ActiveReports.Line
        Me.Line74 = New DataDynamics.ActiveReports.Line
        Me.Line76 = New DataDynamics.ActiveReports.Line
        Me.Line77 = New DataDynamics.ActiveReports.Line
        Me.Line78 = New DataDynamics.ActiveReports.Line
        Me.Line79 = New DataDynamics.ActiveReports.Line
        Me.Line80 = New DataDynamics.ActiveReports.Line
        Me.Line81 = New DataDynamics.ActiveReports.Line
        Me.Line82 = New DataDynamics.ActiveReports.Line
        Me.Line83 = New DataDynamics.ActiveReports.Line
        Me.Line86 = New DataDynamics.ActiveReports.Line
        Me.Line88 = New DataDynamics.ActiveReports.Line
        Me.Line90 = New DataDynamics.ActiveReports.Line
        Me.Line91 = New DataDynamics.ActiveReports.Line
        Me.Line92 = New DataDynamics.ActiveReports.Line
        Me.Line95 = New DataDynamics.ActiveReports.Line
        Me.Line96 = New DataDynamics.ActiveReports.Line
        Me.Line97 = New DataDynamics.ActiveReports.Line
        Me.Line98 = New DataDynamics.ActiveReports.Line
        Me.Line99 = New DataDynamics.ActiveReports.Line
        Me.Line100 = New DataDynamics.ActiveReports.Line
        Me.Line101 = New DataDynamics.ActiveReports.Line
        Me.Line102 = New DataDynamics.ActiveReports.Line
        Me.Line103 = New DataDynamics.ActiveReports.Line
        Me.Line104 = New DataDynamics.ActiveReports.Line
        Me.Line105 = New DataDynamics.ActiveReports.Line
        Me.Line106 = New DataDynamics.ActiveReports.Line
        Me.Line107 = New DataDynamics.ActiveReports.Line
        Me.Line108 = New DataDynamics.ActiveReports.Line
        Me.Line109 = New DataDynamics.ActiveReports.Line
        Me.Line110 = New DataDynamics.ActiveReports.Line
        Me.Line111 = New DataDynamics.ActiveReports.Line
        Me.Line112 = New DataDynamics.ActiveReports.Line
        Me.Line115 = New DataDynamics.ActiveReports.Line
        Me.Line118 = New DataDynamics.ActiveReports.Line
        Me.Line119 = New DataDynamics.ActiveReports.Line
        Me.Line120 = New DataDynamics.ActiveReports.Line
        Me.Line122 = New DataDynamics.ActiveReports.Line
        Me.Line123 = New DataDynamics.ActiveReports.Line
        Me.Line124 = New DataDynamics.ActiveReports.Line
        Me.Line125 = New DataDynamics.ActiveReports.Line
        Me.Line126 = New DataDynamics.ActiveReports.Line
        Me.Line127 = New DataDynamics.ActiveReports.Line
        Me.Line128 = New DataDynamics.ActiveReports.Line
        Me.Line129 = New DataDynamics.ActiveReports.Line
        Me.Line130 = New DataDynamics.ActiveReports.Line
        Me.Line131 = New DataDynamics.ActiveReports.Line
        Me.Line132 = New DataDynamics.ActiveReports.Line
        Me.Line133 = New DataDynamics.ActiveReports.Line
        Me.Line134 = New DataDynamics.ActiveReports.Line
        Me.Line135 = New DataDynamics.ActiveReports.Line
        Me.Line136 = New DataDynamics.ActiveReports.Line
        Me.Line137 = New DataDynamics.ActiveReports.Line
        Me.Line138 = New DataDynamics.ActiveReports.Line
        Me.LineHokenryo2T = New DataDynamics.ActiveReports.Line
        Me.Line140 = New DataDynamics.ActiveReports.Line
        Me.Line141 = New DataDynamics.ActiveReports.Line
        Me.Line142 = New DataDynamics.ActiveReports.Line
        Me.Line143 = New DataDynamics.ActiveReports.Line
        Me.Line144 = New DataDynamics.ActiveReports.Line
        Me.Line145 = New DataDynamics.ActiveReports.Line
        Me.Line146 = New DataDynamics.ActiveReports.Line
        Me.Line147 = New DataDynamics.ActiveReports.Line
        Me.Line148 = New DataDynamics.ActiveReports.Line
        Me.LineHokenryo1 = New DataDynamics.ActiveReports.Line
        Me.Line150 = New DataDynamics.ActiveReports.Line
        Me.Line151 = New DataDynamics.ActiveReports.Line
        Me.Line152 = New DataDynamics.ActiveReports.Line
        Me.Line153 = New DataDynamics.ActiveReports.Line
        Me.LineHokenryo2Y = New DataDynamics.ActiveReports.Line
        Me.LineHokenryo3Y = New DataDynamics.ActiveReports.Line
        Me.Line156 = New DataDynamics.ActiveReports.Line
        Me.Line157 = New DataDynamics.ActiveReports.Line
        Me.Line158 = New DataDynamics.ActiveReports.Line
        Me.Line159 = New DataDynamics.ActiveReports.Line
        Me.Line160 = New DataDynamics.ActiveReports.Line
        Me.Line161 = New DataDynamics.ActiveReports.Line
        Me.Line162 = New DataDynamics.ActiveReports.Line
        Me.Line163 = New DataDynamics.ActiveReports.Line
        Me.Line164 = New DataDynamics.ActiveReports.Line
        Me.Line165 = New DataDynamics.ActiveReports.Line
        Me.Line166 = New DataDynamics.ActiveReports.Line
        Me.Line167 = New DataDynamics.ActiveReports.Line
        Me.Line168 = New DataDynamics.ActiveReports.Line
        Me.Line169 = New DataDynamics.ActiveReports.Line
        Me.Line170 = New DataDynamics.ActiveReports.Line
        Me.Line171 = New DataDynamics.ActiveReports.Line
        Me.Line172 = New DataDynamics.ActiveReports.Line
        Me.Line173 = New DataDynamics.ActiveReports.Line
        Me.Line174 = New DataDynamics.ActiveReports.Line
        Me.Line175 = New DataDynamics.ActiveReports.Line
        Me.Line176 = New DataDynamics.ActiveReports.Line
        Me.Line177 = New DataDynamics.ActiveReports.Line
        Me.Line178 = New DataDynamics.ActiveReports.Line
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.lblHojinNm = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.lblBirthDay = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.lblKinmusakiNm = New DataDynamics.ActiveReports.Label
        Me.Label94 = New DataDynamics.ActiveReports.Label
        Me.lblKinmusakiTel = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label147 = New DataDynamics.ActiveReports.Label
        Me.Label148 = New DataDynamics.ActiveReports.Label
        Me.Line9 = New DataDynamics.ActiveReports.Line
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.Line181 = New DataDynamics.ActiveReports.Line
        Me.Line182 = New DataDynamics.ActiveReports.Line
        Me.Line184 = New DataDynamics.ActiveReports.Line
        Me.Line185 = New DataDynamics.ActiveReports.Line
        Me.Line186 = New DataDynamics.ActiveReports.Line
        Me.Line187 = New DataDynamics.ActiveReports.Line
        Me.Line188 = New DataDynamics.ActiveReports.Line
        Me.Line189 = New DataDynamics.ActiveReports.Line
        Me.lblDocInkanShomeisho = New DataDynamics.ActiveReports.Label
        Me.lblDocIninjyou = New DataDynamics.ActiveReports.Label
        Me.lblDocJuminHyo = New DataDynamics.ActiveReports.Label
        Me.lblDocShitadoriCarTax = New DataDynamics.ActiveReports.Label
        Me.lblDocHoshoninInkanShomei = New DataDynamics.ActiveReports.Label
        Me.lblDocJoutoShomei = New DataDynamics.ActiveReports.Label
        Me.Label154 = New DataDynamics.ActiveReports.Label
        Me.Label158 = New DataDynamics.ActiveReports.Label
        Me.Label159 = New DataDynamics.ActiveReports.Label
        Me.Label160 = New DataDynamics.ActiveReports.Label
        Me.Label188 = New DataDynamics.ActiveReports.Label
        Me.Label191 = New DataDynamics.ActiveReports.Label
        Me.Label192 = New DataDynamics.ActiveReports.Label
        Me.Label193 = New DataDynamics.ActiveReports.Label
        Me.Label194 = New DataDynamics.ActiveReports.Label
        Me.lblDocJininshoShodakusho = New DataDynamics.ActiveReports.Label
        Me.Line10 = New DataDynamics.ActiveReports.Line
        Me.Line11 = New DataDynamics.ActiveReports.Line
        Me.Line12 = New DataDynamics.ActiveReports.Line
        Me.Line38 = New DataDynamics.ActiveReports.Line
        Me.Line179 = New DataDynamics.ActiveReports.Line
        Me.Line193 = New DataDynamics.ActiveReports.Line
        Me.Line194 = New DataDynamics.ActiveReports.Line
        Me.Line195 = New DataDynamics.ActiveReports.Line
        Me.Line196 = New DataDynamics.ActiveReports.Line
        Me.Line197 = New DataDynamics.ActiveReports.Line
        Me.Line198 = New DataDynamics.ActiveReports.Line
        Me.Line199 = New DataDynamics.ActiveReports.Line
        Me.Line200 = New DataDynamics.ActiveReports.Line
        Me.Line201 = New DataDynamics.ActiveReports.Line
        Me.lblHokenKingakuView1 = New DataDynamics.ActiveReports.Label
        Me.lblHokenKingakuView2 = New DataDynamics.ActiveReports.Label
        Me.lblHokenKingakuView3 = New DataDynamics.ActiveReports.Label
        Me.lblHokenKingakuView4 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryoView1 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryoView2 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryoView3 = New DataDynamics.ActiveReports.Label
        Me.lblHokenryoView4 = New DataDynamics.ActiveReports.Label
        Me.lblPageInfo = New DataDynamics.ActiveReports.Label
        Me.Shape4 = New DataDynamics.ActiveReports.Shape
        Me.Label196 = New DataDynamics.ActiveReports.Label
        Me.Label201 = New DataDynamics.ActiveReports.Label
        Me.Label202 = New DataDynamics.ActiveReports.Label
        Me.Label203 = New DataDynamics.ActiveReports.Label
        Me.Line202 = New DataDynamics.ActiveReports.Line
        Me.Line203 = New DataDynamics.ActiveReports.Line
        Me.Line204 = New DataDynamics.ActiveReports.Line
        Me.Line205 = New DataDynamics.ActiveReports.Line
        Me.Line206 = New DataDynamics.ActiveReports.Line
        Me.Line207 = New DataDynamics.ActiveReports.Line
        Me.Line208 = New DataDynamics.ActiveReports.Line
        Me.Line209 = New DataDynamics.ActiveReports.Line
        Me.Line210 = New DataDynamics.ActiveReports.Line
        Me.Line211 = New DataDynamics.ActiveReports.Line
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Line212 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line19 = New DataDynamics.ActiveReports.Line
        Me.Line183 = New DataDynamics.ActiveReports.Line
        Me.Line190 = New DataDynamics.ActiveReports.Line
        Me.Line191 = New DataDynamics.ActiveReports.Line
        Me.Line192 = New DataDynamics.ActiveReports.Line
        Me.Line213 = New DataDynamics.ActiveReports.Line
        Me.Line24 = New DataDynamics.ActiveReports.Line
        Me.Line75 = New DataDynamics.ActiveReports.Line
        Me.Line117 = New DataDynamics.ActiveReports.Line
        Me.Line116 = New DataDynamics.ActiveReports.Line
        Me.Line180 = New DataDynamics.ActiveReports.Line
        Me.Line114 = New DataDynamics.ActiveReports.Line
        Me.Line113 = New DataDynamics.ActiveReports.Line
        Me.Line121 = New DataDynamics.ActiveReports.Line
        Me.Line85 = New DataDynamics.ActiveReports.Line
        Me.Line37 = New DataDynamics.ActiveReports.Line
        Me.Line54 = New DataDynamics.ActiveReports.Line
        Me.Line87 = New DataDynamics.ActiveReports.Line
        Me.Line84 = New DataDynamics.ActiveReports.Line
        Me.lblSobihin = New DataDynamics.ActiveReports.Label
        Me.Line214 = New DataDynamics.ActiveReports.Line
        Me.Line215 = New DataDynamics.ActiveReports.Line
        Me.Line216 = New DataDynamics.ActiveReports.Line
        Me.Line217 = New DataDynamics.ActiveReports.Line
        Me.lblShitadoriRecycleKin = New DataDynamics.ActiveReports.Label
        Me.Label58 = New DataDynamics.ActiveReports.Label
        Me.Label59 = New DataDynamics.ActiveReports.Label
        Me.Line218 = New DataDynamics.ActiveReports.Line
        Me.Line219 = New DataDynamics.ActiveReports.Line
        Me.Line93 = New DataDynamics.ActiveReports.Line
        Me.Line94 = New DataDynamics.ActiveReports.Line
        Me.Line89 = New DataDynamics.ActiveReports.Line
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.Line139 = New DataDynamics.ActiveReports.Line
        Me.Line149 = New DataDynamics.ActiveReports.Line
        Me.Label110 = New DataDynamics.ActiveReports.Label
        Me.Line223 = New DataDynamics.ActiveReports.Line
        Me.Line222 = New DataDynamics.ActiveReports.Line
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.ShapeFKojinJoho = New DataDynamics.ActiveReports.Shape
        Me.lblFYakkanIppan1 = New DataDynamics.ActiveReports.Label
        Me.lblFYakkanIppan2 = New DataDynamics.ActiveReports.Label
        Me.lblFYakkanKappu2 = New DataDynamics.ActiveReports.Label
        Me.lblFYakkanKappu1 = New DataDynamics.ActiveReports.Label
        Me.lblFYakkanLoan1 = New DataDynamics.ActiveReports.Label
        Me.lblFYakkanLoan2 = New DataDynamics.ActiveReports.Label
        Me.lblFYakkanKojinJoho = New DataDynamics.ActiveReports.Label
        Me.lblFYakkanIkkatuBarai = New DataDynamics.ActiveReports.Label
        CType(Me.lblShuHukuReki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label206, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label126, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label128, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label129, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label130, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label107, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadori1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadori2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadori3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriRecycleKin2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaperVesion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBottomBiko1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label152, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaJuryoZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label151, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label156, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaZeiMikeikagaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label195, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label155, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContractInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKiboNokiDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label122, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSharyoHontaiKakaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMitsumoriComents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShinChuuKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserAdress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserTelFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMitsumorisharyo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDoor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHensokuki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShakenbi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNenshiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHaikiryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSokoKyori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShadaiBango, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTenkenBo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShiyou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriCarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeitaishoRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuhinRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuShiyouRitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiYobi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiNebiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiTaishoGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuhin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiYobiMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKensaTorokuHiyou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShakoShomei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNoshahiyou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoritetuduki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadorisateiryou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiYobiM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiYobiMoneyTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiTaishoTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuhinTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTokubetsuTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHontaiTotalTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShokeihiKazeiMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShokeihiKazeiTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxInfo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFuzokuNm9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label80, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
        Me.InitializeComponentPart10()
        Me.InitializeComponentPart11()
        Me.InitializeComponentPart12()
        Me.InitializeComponentPart13()
        Me.InitializeComponentPart14()
        Me.InitializeComponentPart15()
        Me.InitializeComponentPart16()
        Me.InitializeComponentPart17()
        Me.InitializeComponentPart18()
        Me.InitializeComponentPart19()
        Me.InitializeComponentPart20()
        Me.InitializeComponentPart21()
    End Sub

End Class
