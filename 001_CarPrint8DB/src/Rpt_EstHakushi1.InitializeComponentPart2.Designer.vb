Partial Public Class Rpt_EstHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        CType(Me.Label95, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShutokuzeiName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label97, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label99, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaJuryoZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriMinouZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaShozeiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaZeiMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label106, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJibaiseki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJAF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label102, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label104, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label105, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShidatoriKakaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGenkin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label112, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label113, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label114, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LblHokenryoHO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAzukari1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAzukariKensaToroku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label124, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label125, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAzukariShakoShomei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label127, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAzukariSitadori, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblTaxInfo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShohizeiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label117, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGenkinHanbaiKakaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGenkinInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label119, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriZansaiGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label107, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label121, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxInfo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriZei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label131, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label132, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label133, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label134, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label136, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMoushikomikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbbShitadorisha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtamakin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label109, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuGankin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label137, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label138, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShiharaiGokeikin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSagaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBottomBiko1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label139, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label140, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label141, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label142, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label143, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label144, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label145, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label146, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJibaisekiMikeikagaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label149, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label150, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label151, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label152, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label153, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJidoshaZeiMikeikagaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label156, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label157, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriNenshiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriShakennbi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriJibaiMikeika, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriSateigaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriShoyusha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriShadaiNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShidadoriSoko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriZeiMikeika, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label161, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriSateibi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShiyousha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuShokai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label163, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label164, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label165, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label166, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label167, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label168, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label169, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label170, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label171, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label173, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label174, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label176, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniSharyoMenseki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaijinKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaibutuKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTojoshaKbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniSharyoShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label189, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniSharyoMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuNikaime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label162, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label197, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label198, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label199, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label172, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label175, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaijinShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaijinMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaibutuShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTaibutuMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTojoshaShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTojoshaMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label177, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label178, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniShurui, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label180, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label181, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label182, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNiniTotalMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuBonusJi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuBank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuKikan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuKaisu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuKaisuB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label183, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label184, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label185, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label186, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuPayDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label190, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuTotalKaisu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label187, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuBonusMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label179, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuGankinR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKappuTesuryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBiko1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBiko2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBottomBiko2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenKingakuView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenKingakuView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenKingakuView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenKingakuView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryoView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryoView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryoView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHokenryoView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShitadoriRecycleKin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label154, Me.lblShuHukuReki, Me.Label111, Me.Label110, Me.Label93, Me.lblShitadori1, Me.lblShitadori2, Me.lblShitadori3, Me.Label59, Me.Label101, Me.lblShitadoriRecycleKin2, Me.Label126, Me.Label128, Me.Label129, Me.Label14, Me.Label130, Me.lblPaperVersion, Me.Label9, Me.Label1, Me.labelHyoukabanInfo, Me.Shape2, Me.Shape1, Me.Label75, Me.Label51, Me.lblTokubetsu, Me.Label122, Me.Label42, Me.lblSharyoHontaiKakaku, Me.lblMitsumoriComents, Me.lblTitle, Me.lblPrintDate, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.lblUserName1, Me.lblUserName2, Me.Label2, Me.Label10, Me.Label11, Me.Label12, Me.lblShinChuuKbn, Me.lblName, Me.lblPostNo, Me.lblAdress, Me.lblTel, Me.lblFax, Me.Label15, Me.lblEstimateDay, Me.Label3, Me.Label13, Me.lblTaxKbn, Me.lblOrderNo, Me.Label18, Me.lblUserAdress1, Me.lblUserAdress2, Me.lblUserTelFax, Me.lblUserNmTopInfo, Me.Label8, Me.lblMitsumorisharyo, Me.Label17, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Label24, Me.lblCarName, Me.lblKatashiki, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.lblDoor, Me.lblHensokuki, Me.lblGrade, Me.lblTorokuNo, Me.lblShakenbi, Me.lblNenshiki, Me.lblHaikiryo, Me.lblColor, Me.Label33, Me.Label34, Me.lblSokoKyori, Me.lblShadaiBango, Me.lblTenkenBo, Me.lblShiyou, Me.lblTaxInfo, Me.Label37, Me.lblFuzokuNm1, Me.lblShitadoriCarName, Me.Label35, Me.Label36, Me.Label40, Me.Label43, Me.Label44, Me.Label45, Me.Label46, Me.Label47, Me.Label48, Me.Label49, Me.Label50, Me.lblKazeitaishoRitsu, Me.lblFuzokuhinRitsu, Me.lblTokubetsuShiyouRitsu, Me.lblHontaiYobi, Me.Label52, Me.Line1, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, Me.Line30, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.Line37, Me.Line38, Me.Line39, Me.Line40, Me.lblHontaiNebiki, Me.lblKazeiTaishoGaku, Me.lblFuzokuhin, Me.lblHontaiYobiMoney, Me.lblHontaiTotal, Me.lblKensaTorokuHiyou, Me.lblShakoShomei, Me.lblNoshahiyou, Me.lblShitadoritetuduki, Me.lblShitadorisateiryou, Me.lblKazeiYobiM1, Me.lblKazeiYobiM2, Me.Label53, Me.Label61, Me.Label62, Me.Label63, Me.Label64, Me.Label65, Me.Label66, Me.Label67, Me.Label68, Me.Label69, Me.Label70, Me.Label71, Me.Label72, Me.lblKazeiYobiN1, Me.lblKazeiYobiN2, Me.lblKazeiYobiN3, Me.lblKazeiYobiN4, Me.Label55, Me.lblKazeiTax, Me.lblKazeiYobiM3, Me.lblKazeiYobiM4, Me.lblHontaiYobiMoneyTax, Me.Label57, Me.lblTaxInfo1, Me.lblKazeiTaishoTax, Me.lblFuzokuhinTax, Me.lblTokubetsuTax, Me.lblHontaiTotalTax, Me.Label54, Me.lblShokeihiKazeiMoney, Me.Label56, Me.lblShokeihiKazeiTax, Me.lblTaxInfo2, Me.Label60, Me.Label73, Me.Label74, Me.Label76, Me.Label77, Me.Label78, Me.Label79, Me.lblFuzokuNm2, Me.lblFuzokuNm3, Me.lblFuzokuNm4, Me.lblFuzokuNm5, Me.lblFuzokuNm6, Me.lblFuzokuNm7, Me.lblFuzokuNm8, Me.lblFuzokuNm9, Me.Label88, Me.Label38, Me.Label80, Me.lblFuzokuSu1, Me.lblFuzokuSu2, Me.lblFuzokuSu3, Me.lblFuzokuSu4, Me.lblFuzokuSu5, Me.lblFuzokuSu6, Me.lblFuzokuSu7, Me.lblFuzokuSu8, Me.lblFuzokuSu9, Me.lblFuzokuKin1, Me.lblFuzokuKin2, Me.lblFuzokuKin3, Me.lblFuzokuKin4, Me.lblFuzokuKin5, Me.lblFuzokuKin6, Me.lblFuzokuKin7, Me.lblFuzokuKin8, Me.lblFuzokuKin9, Me.lblFuzokuKinTotal, Me.Label81, Me.Label82, Me.Label83, Me.Label84, Me.Label85, Me.Label86, Me.lblTokubetsuNm1, Me.lblTokubetsuNm2, Me.lblTokubetsuNm3, Me.lblTokubetsuNm4, Me.lblTokubetsuNm5, Me.lblTokubetsuNm6, Me.lblTokubetsuNm7, Me.lblTokubetsuNm8, Me.lblTokubetsuNm9, Me.Label98, Me.lblTokubetsuSu1, Me.lblTokubetsuSu2, Me.lblTokubetsuSu3, Me.lblTokubetsuSu4, Me.lblTokubetsuSu5, Me.lblTokubetsuSu6, Me.lblTokubetsuSu7, Me.lblTokubetsuSu8, Me.lblTokubetsuSu9, Me.lblTokubetsuKin1, Me.lblTokubetsuKin2, Me.lblTokubetsuKin3, Me.lblTokubetsuKin4, Me.lblTokubetsuKin5, Me.lblTokubetsuKin6, Me.lblTokubetsuKin7, Me.lblTokubetsuKin8, Me.lblTokubetsuKin9, Me.lblTokubetsuKinTotal, Me.Label120, Me.Label87, Me.Label89, Me.Label90, Me.Label91, Me.Label92, Me.lblJisoshaZei, Me.lblJidoshaShutokuZei, Me.Label95, Me.lblShutokuzeiName, Me.Label97, Me.Label99, Me.Label100, Me.lblJidoshaJuryoZei, Me.lblShitadoriMinouZei, Me.lblJidoshaShozeiTotal, Me.lblJidoshaZeiMonth, Me.Label106, Me.lblJibaiseki, Me.lblJAF, Me.lblHokenryo1, Me.Label102, Me.Label103, Me.Label104, Me.Label105, Me.lblShidatoriKakaku, Me.lblShitadoriTotal, Me.lblGenkin, Me.lblHokenryo2, Me.lblHokenryo3, Me.Label112, Me.Label113, Me.Label114, Me.Label115, Me.LblHokenryoHO, Me.lblNini, Me.lblAzukari1, Me.lblAzukariKensaToroku, Me.Label124, Me.Label125, Me.Label123, Me.lblAzukariShakoShomei, Me.Label127, Me.lblAzukariSitadori, Me.lblHikazeiYobiM1, Me.lblHikazeiYobiM2, Me.lblHikazeiYobiNm1, Me.lblHikazeiYobiNm2, Me.lblHikazeiYobiNm3, Me.lblHikazeiYobiM3, Me.lblHikazeiYobiM4, Me.lblHikazeiYobiNm4, Me.lblSonotaTotal, Me.lblShokeihiTotal, Me.lblTaxInfo4, Me.lblShohizeiTotal, Me.Label117, Me.Label118, Me.lblGenkinHanbaiKakaku, Me.lblGenkinInfo, Me.Label119, Me.lblShitadoriZansaiGaku, Me.Label107, Me.Label121, Me.Label41, Me.lblTaxInfo3, Me.lblShitadoriZei, Me.Label131, Me.Label132, Me.Label133, Me.Label134, Me.Label136, Me.lblMoushikomikin, Me.lbbShitadorisha, Me.lblAtamakin, Me.Label109, Me.lblKappuGankin, Me.Label137, Me.Label138, Me.lblShiharaiGokeikin, Me.lblSagaku, Me.lblBottomBiko1, Me.Label139, Me.Label140, Me.Label141, Me.Label142, Me.Label143, Me.Label144, Me.Label145, Me.Label146, Me.lblJibaisekiMikeikagaku, Me.Label149, Me.Label150, Me.Label151, Me.Label152, Me.Label153, Me.lblJidoshaZeiMikeikagaku, Me.Label156, Me.Label157, Me.lblShitadoriNenshiki, Me.lblShitadoriKatashiki, Me.lblShitadoriShakennbi, Me.Label39, Me.lblShitadoriJibaiMikeika, Me.lblShitadoriSateigaku, Me.lblShitadoriShoyusha, Me.lblShitadoriTorokuNo, Me.lblShitadoriShadaiNo, Me.lblShidadoriSoko, Me.lblShitadoriZeiMikeika, Me.Label161, Me.lblShitadoriSateibi, Me.lblShiyousha, Me.lblKappuShokai, Me.Label163, Me.Label164, Me.Label165, Me.Label166, Me.Label167, Me.Label168, Me.Label169, Me.Label170, Me.Label171, Me.Label173, Me.Label174, Me.Label176, Me.lblNiniSharyoMenseki, Me.lblNiniTaijinKbn, Me.lblNiniTaibutuKbn, Me.lblNiniTojoshaKbn, Me.lblNiniSharyoShurui, Me.Label189, Me.lblNiniSharyoMoney, Me.lblKappuNikaime, Me.Label162, Me.Label197, Me.Label198, Me.Label199, Me.Label172, Me.Label175, Me.Label200, Me.lblNiniTaijinShurui, Me.lblNiniTaijinMoney, Me.lblNiniTaibutuShurui, Me.lblNiniTaibutuMoney, Me.lblNiniTojoshaShurui, Me.lblNiniTojoshaMoney, Me.Label177, Me.Label178, Me.lblNiniShurui, Me.Label180, Me.Label181, Me.Label182, Me.lblNiniTotalMoney, Me.lblKappuBonusJi, Me.lblKappuBank, Me.lblKappuKikan, Me.lblKappuKaisu, Me.lblKappuKaisuB, Me.Label183, Me.Label184, Me.Label185, Me.Label186, Me.lblKappuPayDay, Me.Label190, Me.lblKappuTotalKaisu, Me.Label187, Me.lblKappuBonusMonth, Me.Label179, Me.lblKappuGankinR, Me.lblKappuTesuryo, Me.lblBiko1, Me.lblBiko2, Me.Line41, Me.Line42, Me.Line43, Me.Line44, Me.Line45, Me.Line46, Me.Line47, Me.Line48, Me.Line49, Me.Line50, Me.Line51, Me.Line52, Me.Line53, Me.Line54, Me.Line55, Me.Line56, Me.Line57, Me.Line58, Me.Line59, Me.Line60, Me.Line61, Me.Line62, Me.Line63, Me.Line64, Me.Line65, Me.Line66, Me.Line67, Me.Line68, Me.Line69, Me.Line70, Me.Line71, Me.Line72, Me.Line73, Me.Line74, Me.Line75, Me.Line76, Me.Line77, Me.Line78, Me.Line79, Me.Line80, Me.Line81, Me.Line82, Me.Line83, Me.Line84, Me.Line85, Me.Line86, Me.Line87, Me.Line88, Me.Line90, Me.Line91, Me.Line92, Me.Line95, Me.Line96, Me.Line97, Me.Line98, Me.Line99, Me.Line100, Me.Line101, Me.Line102, Me.Line103, Me.Line104, Me.Line105, Me.Line106, Me.Line107, Me.Line108, Me.Line109, Me.Line110, Me.Line111, Me.Line112, Me.Line113, Me.Line114, Me.Line115, Me.Line116, Me.Line117, Me.Line118, Me.Line119, Me.Line120, Me.Line121, Me.Line122, Me.Line123, Me.Line124, Me.Line125, Me.Line126, Me.Line127, Me.Line128, Me.Line129, Me.Line130, Me.Line131, Me.Line132, Me.Line133, Me.Line135, Me.Line136, Me.Line137, Me.Line138, Me.LineHokenryo2T, Me.Line140, Me.Line141, Me.Line142, Me.Line143, Me.Line144, Me.Line145, Me.Line146, Me.Line147, Me.Line148, Me.LineHokenryo1, Me.Line150, Me.Line151, Me.Line152, Me.Line153, Me.LineHokenryo2Y, Me.LineHokenryo3Y, Me.Line156, Me.Line157, Me.Line158, Me.Line159, Me.Line160, Me.Line161, Me.Line162, Me.Line163, Me.Line164, Me.Line165, Me.Line166, Me.Line167, Me.Line168, Me.Line169, Me.Line170, Me.Line171, Me.Line172, Me.Line173, Me.Line174, Me.Line175, Me.Line176, Me.Line177, Me.Line178, Me.lblBottomBiko2, Me.Line179, Me.Line180, Me.lblHokenKingakuView1, Me.lblHokenKingakuView2, Me.lblHokenKingakuView3, Me.lblHokenKingakuView4, Me.lblHokenryoView1, Me.lblHokenryoView2, Me.lblHokenryoView3, Me.lblHokenryoView4, Me.Line181, Me.Line182, Me.Line183, Me.Line184, Me.Line185, Me.lblShitadoriRecycleKin, Me.Label16, Me.Label58, Me.Line93, Me.Line94, Me.Line186, Me.Line187, Me.Line89, Me.Line139, Me.Line149, Me.Line134, Me.Line190, Me.Line191})
        Me.Detail.Height = 10.52!
        Me.Detail.Name = "Detail"
        '
        'Label154
        '
        Me.Label154.Border.BottomColor = System.Drawing.Color.Black
        Me.Label154.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label154.Border.LeftColor = System.Drawing.Color.Black
        Me.Label154.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label154.Border.RightColor = System.Drawing.Color.Black
        Me.Label154.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label154.Border.TopColor = System.Drawing.Color.Black
        Me.Label154.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label154.Height = 0.15!
        Me.Label154.HyperLink = Nothing
        Me.Label154.Left = 6.5!
        Me.Label154.Name = "Label154"
        Me.Label154.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label154.Text = "修復歴"
        Me.Label154.Top = 1.95!
        Me.Label154.Width = 0.45!
        '
        'lblShuHukuReki
        '
        Me.lblShuHukuReki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShuHukuReki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShuHukuReki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShuHukuReki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShuHukuReki.Border.RightColor = System.Drawing.Color.Black
        Me.lblShuHukuReki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShuHukuReki.Border.TopColor = System.Drawing.Color.Black
        Me.lblShuHukuReki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShuHukuReki.Height = 0.15!
        Me.lblShuHukuReki.HyperLink = Nothing
        Me.lblShuHukuReki.Left = 6.95!
        Me.lblShuHukuReki.Name = "lblShuHukuReki"
        Me.lblShuHukuReki.Style = "text-align: center; font-size: 8.25pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblShuHukuReki.Text = "lblShuHukuReki"
        Me.lblShuHukuReki.Top = 1.95!
        Me.lblShuHukuReki.Width = 0.45!
        '
        'Label111
        '
        Me.Label111.Border.BottomColor = System.Drawing.Color.Black
        Me.Label111.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label111.Border.LeftColor = System.Drawing.Color.Black
        Me.Label111.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label111.Border.RightColor = System.Drawing.Color.Black
        Me.Label111.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label111.Border.TopColor = System.Drawing.Color.Black
        Me.Label111.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label111.Height = 0.15!
        Me.Label111.HyperLink = Nothing
        Me.Label111.Left = 4.21!
        Me.Label111.Name = "Label111"
        Me.Label111.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label111.Text = "(E)"
        Me.Label111.Top = 6.3!
        Me.Label111.Width = 0.24!
        '
        'Label110
        '
        Me.Label110.Border.BottomColor = System.Drawing.Color.Black
        Me.Label110.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label110.Border.LeftColor = System.Drawing.Color.Black
        Me.Label110.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label110.Border.RightColor = System.Drawing.Color.Black
        Me.Label110.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label110.Border.TopColor = System.Drawing.Color.Black
        Me.Label110.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label110.Height = 0.13!
        Me.Label110.HyperLink = Nothing
        Me.Label110.Left = 4.16!
        Me.Label110.Name = "Label110"
        Me.Label110.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label110.Text = "※(E)はﾊ､ﾆ､ﾍを含み残債額で減じた金額です"
        Me.Label110.Top = 6.62!
        Me.Label110.Width = 3.0!
        '
        'Label93
        '
        Me.Label93.Border.BottomColor = System.Drawing.Color.Black
        Me.Label93.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label93.Border.LeftColor = System.Drawing.Color.Black
        Me.Label93.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label93.Border.RightColor = System.Drawing.Color.Black
        Me.Label93.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label93.Border.TopColor = System.Drawing.Color.Black
        Me.Label93.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label93.Height = 0.15!
        Me.Label93.HyperLink = Nothing
        Me.Label93.Left = 2.6!
        Me.Label93.Name = "Label93"
        Me.Label93.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label93.Text = "(ﾍ)"
        Me.Label93.Top = 7.75!
        Me.Label93.Width = 0.9!
        '
        'lblShitadori1
        '
        Me.lblShitadori1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadori1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadori1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori1.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadori1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori1.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadori1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori1.Height = 0.155!
        Me.lblShitadori1.HyperLink = Nothing
        Me.lblShitadori1.Left = 0.0!
        Me.lblShitadori1.Name = "lblShitadori1"
        Me.lblShitadori1.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fam" & _
            "ily: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShitadori1.Text = "下"
        Me.lblShitadori1.Top = 7.6!
        Me.lblShitadori1.Width = 0.15!
        '
        'lblShitadori2
        '
        Me.lblShitadori2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadori2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadori2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori2.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadori2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori2.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadori2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori2.Height = 0.155!
        Me.lblShitadori2.HyperLink = Nothing
        Me.lblShitadori2.Left = 0.0!
        Me.lblShitadori2.Name = "lblShitadori2"
        Me.lblShitadori2.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fam" & _
            "ily: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShitadori2.Text = "取"
        Me.lblShitadori2.Top = 7.75!
        Me.lblShitadori2.Width = 0.15!
        '
        'lblShitadori3
        '
        Me.lblShitadori3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadori3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadori3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori3.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadori3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori3.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadori3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadori3.Height = 0.1875!
        Me.lblShitadori3.HyperLink = Nothing
        Me.lblShitadori3.Left = 0.0!
        Me.lblShitadori3.Name = "lblShitadori3"
        Me.lblShitadori3.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fam" & _
            "ily: ＭＳ ゴシック; vertical-align: middle; "
        Me.lblShitadori3.Text = "車"
        Me.lblShitadori3.Top = 7.9!
        Me.lblShitadori3.Width = 0.15!
        '
        'Label59
        '
        Me.Label59.Border.BottomColor = System.Drawing.Color.Black
        Me.Label59.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label59.Border.LeftColor = System.Drawing.Color.Black
        Me.Label59.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label59.Border.RightColor = System.Drawing.Color.Black
        Me.Label59.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label59.Border.TopColor = System.Drawing.Color.Black
        Me.Label59.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label59.Height = 0.155!
        Me.Label59.HyperLink = Nothing
        Me.Label59.Left = 0.0!
        Me.Label59.Name = "Label59"
        Me.Label59.Style = "color: White; text-align: center; background-color: Gray; font-size: 5.5pt; font-fa" & _
            "mily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label59.Text = ""
        Me.Label59.Top = 8.05!
        Me.Label59.Width = 0.15!
        '
        'Label101
        '
        Me.Label101.Border.BottomColor = System.Drawing.Color.Black
        Me.Label101.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label101.Border.LeftColor = System.Drawing.Color.Black
        Me.Label101.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label101.Border.RightColor = System.Drawing.Color.Black
        Me.Label101.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label101.Border.TopColor = System.Drawing.Color.Black
        Me.Label101.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label101.Height = 0.15!
        Me.Label101.HyperLink = Nothing
        Me.Label101.Left = 0.15!
        Me.Label101.Name = "Label101"
        Me.Label101.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label101.Text = "ﾘｻｲｸﾙ預託金相当額"
        Me.Label101.Top = 7.75!
        Me.Label101.Width = 1.35!
        '
        'lblShitadoriRecycleKin2
        '
        Me.lblShitadoriRecycleKin2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriRecycleKin2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriRecycleKin2.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriRecycleKin2.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriRecycleKin2.Height = 0.15!
        Me.lblShitadoriRecycleKin2.HyperLink = Nothing
        Me.lblShitadoriRecycleKin2.Left = 1.5!
        Me.lblShitadoriRecycleKin2.Name = "lblShitadoriRecycleKin2"
        Me.lblShitadoriRecycleKin2.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblShitadoriRecycleKin2.Text = "lblShitadoriRecycleKin2"
        Me.lblShitadoriRecycleKin2.Top = 7.75!
        Me.lblShitadoriRecycleKin2.Width = 1.05!
        '
        'Label126
        '
        Me.Label126.Border.BottomColor = System.Drawing.Color.Black
        Me.Label126.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label126.Border.LeftColor = System.Drawing.Color.Black
        Me.Label126.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label126.Border.RightColor = System.Drawing.Color.Black
        Me.Label126.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label126.Border.TopColor = System.Drawing.Color.Black
        Me.Label126.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label126.Height = 0.19!
        Me.Label126.HyperLink = Nothing
        Me.Label126.Left = 0.0!
        Me.Label126.Name = "Label126"
        Me.Label126.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label126.Text = "支"
        Me.Label126.Top = 8.2!
        Me.Label126.Width = 0.15!
        '
        'Label128
        '
        Me.Label128.Border.BottomColor = System.Drawing.Color.Black
        Me.Label128.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label128.Border.LeftColor = System.Drawing.Color.Black
        Me.Label128.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label128.Border.RightColor = System.Drawing.Color.Black
        Me.Label128.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label128.Border.TopColor = System.Drawing.Color.Black
        Me.Label128.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label128.Height = 0.19!
        Me.Label128.HyperLink = Nothing
        Me.Label128.Left = 0.0!
        Me.Label128.Name = "Label128"
        Me.Label128.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label128.Text = "払"
        Me.Label128.Top = 8.3875!
        Me.Label128.Width = 0.15!
        '
        'Label129
        '
        Me.Label129.Border.BottomColor = System.Drawing.Color.Black
        Me.Label129.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label129.Border.LeftColor = System.Drawing.Color.Black
        Me.Label129.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label129.Border.RightColor = System.Drawing.Color.Black
        Me.Label129.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label129.Border.TopColor = System.Drawing.Color.Black
        Me.Label129.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label129.Height = 0.19!
        Me.Label129.HyperLink = Nothing
        Me.Label129.Left = 0.0!
        Me.Label129.Name = "Label129"
        Me.Label129.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label129.Text = "条"
        Me.Label129.Top = 8.575!
        Me.Label129.Width = 0.15!
        '
        'Label14
        '
        Me.Label14.Border.BottomColor = System.Drawing.Color.Black
        Me.Label14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.LeftColor = System.Drawing.Color.Black
        Me.Label14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.RightColor = System.Drawing.Color.Black
        Me.Label14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Border.TopColor = System.Drawing.Color.Black
        Me.Label14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label14.Height = 0.35!
        Me.Label14.HyperLink = Nothing

    End Sub
End Class
