Option Strict Off
Option Explicit On

' Rpt_OrdHakushi2: InitializeComponentPart2 は呼ばれているがどこにもない。ここでその項目の名前・位置・大きさを決める（値は各 Format 処理が入れる）。
' 元の位置は分からないので、同じ様式の Rpt_OrdHakushi1（なければ Rpt_EstHakushi1） で同じ名前の項目が置かれた位置に、行の高さの違いを合わせて置く。
' それで決まらない項目は見出しの隣か空いた所に置き（注記あり）、置き場所の分からない線は長さ 0、役目の分からない空の見出しは大きさ 0 にする。
' 本文の項目を Detail に入れる処理もここにしかありえない（ほかの部品は ReportFooter1 だけを組む）。
Partial Public Class Rpt_OrdHakushi2

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        S_Place(Me.lblShuHukuReki, "lblShuHukuReki", 6.95!, 1.95!, 0.45!, 0.15!)
        S_Place(Me.Label101, "Label101", 0.15!, 8.12!, 1.35!, 0.18!)
        S_Place(Me.Label129, "Label129", 0!, 9.13!, 0.15!, 0.225!)
        S_Place(Me.Label103, "Label103", 0.15!, 7.94!, 1.35!, 0.18!)
        S_Place(Me.lblShitadori2, "lblShitadori2", 0!, 8.12!, 0.15!, 0.18!)
        S_Place(Me.lblShitadoriRecycleKin2, "lblShitadoriRecycleKin2", 1.5!, 8.12!, 1.05!, 0.18!)
        '装備品（lblSobihin）の枠
        S_Place(Me.Shape3, "Shape3", 3!, 8.7!, 4.4!, 0.6!)
        S_Place(Me.lblJidoshaJuryoZei, "lblJidoshaJuryoZei", 1.5!, 5.28!, 1.05!, 0.15!)
        S_Place(Me.lblJidoshaZeiMikeikagaku, "lblJidoshaZeiMikeikagaku", 5.08!, 6.11!, 0.31!, 0.18!)
        S_Place(Me.Label81, "Label81", 6.21!, 3.62!, 0.29!, 0.2!)
        '購入者の郵便番号（2 行）：住所の見出し（Label10）と住所（lblAdress）の間
        S_Place(Me.lblPostNo, "lblPostNo", 3.8!, 0.27!, 0.25!, 0.22!)
        '契約の文：Line4 と Line15 の間の枠（Shape4）の中
        S_Place(Me.lblContractInfo, "lblContractInfo", 0.1!, 1.235!, 7.2!, 0.22!)
        S_Place(Me.Label5, "Label5", 0!, 0!, 0!, 0!)
        S_Place(Me.Label1, "Label1", 2.7!, 9.58!, 0.2!, 0.22!)
        S_Place(Me.Label51, "Label51", 1.3!, 2.95!, 0.2!, 0.15!)
        S_Place(Me.lblHokenryoView3, "lblHokenryoView3", 6.36!, 8.13!, 0.18!, 0.18!)
        S_Place(Me.Shape4, "Shape4", 0.05!, 1.23!, 7.3!, 0.23!)
        S_Place(Me.Label202, "Label202", 2!, 10.09!, 0.3!, 0.26!)
        S_Place(Me.Line203, "Line203", 0!, 10.35!, 7.4!, 0!)
        S_Place(Me.Line206, "Line206", 0.7!, 10.09!, 0!, 0.26!)
        S_Place(Me.Line209, "Line209", 3.6!, 10.09!, 0!, 0.26!)
        S_Place(Me.Line1, "Line1", 0!, 0.27!, 7.4!, 0!)
        S_Place(Me.Line5, "Line5", 3.55!, 9.85!, 3.85!, 0!)
        S_Place(Me.Line190, "Line190", 3.95!, 9.85!, 0!, 0.15!)
        S_Place(Me.Line213, "Line213", 7.4!, 9.85!, 0!, 0.15!)
        S_Place(Me.Line117, "Line117", 3.85!, 8.49!, 3.55!, 0!)
        S_Place(Me.Line114, "Line114", 3.85!, 7.95!, 3.55!, 0!)
        S_Place(Me.Line85, "Line85", 3.85!, 5.39!, 0!, 1.26!)
        S_Place(Me.Line87, "Line87", 5.65!, 5.57!, 0!, 0.54!)
        '本文（Detail）: どの部品にも入れられていなかった項目をすべて入れる（位置は各部品が決めたもの）
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() { _
            Me.lblShuHukuReki, Me.Label206, Me.Label111, Me.Label101, Me.Label126, Me.Label128, Me.Label129, Me.Label130, _
            Me.Label107, Me.Label103, Me.Label87, Me.lblShitadori1, Me.lblShitadori2, Me.lblShitadori3, Me.Label93, Me.lblShitadoriRecycleKin2, _
            Me.lblPaperVesion, Me.lblBottomBiko1, Me.Shape3, Me.lblShitadoriTorokuNo, Me.Label152, Me.lblJidoshaJuryoZei, Me.Label151, Me.Label156, _
            Me.lblJidoshaZeiMikeikagaku, Me.Label195, Me.Label88, Me.Label81, Me.Label14, Me.lblUserPostNo, Me.lblPostNo, Me.Label155, _
            Me.Label3, Me.lblContractInfo, Me.lblKiboNokiDay, Me.lblOrderDay, Me.Label5, Me.lblTitle, Me.Label2, Me.Label1, _
            Me.labelHyoukabanInfo, Me.Label75, Me.Label51, Me.lblTokubetsu, Me.Label122, Me.Label42, Me.lblSharyoHontaiKakaku, Me.lblMitsumoriComents, _
            Me.lblPrintDate, Me.Label4, Me.Label6, Me.Label7, Me.lblUserName1, Me.lblUserName2, Me.Label10, Me.Label12, _
            Me.lblShinChuuKbn, Me.lblName, Me.lblAdress, Me.lblTel, Me.Label13, Me.lblTaxKbn, Me.lblOrderNo, Me.Label18, _
            Me.lblUserAdress1, Me.lblUserTelFax, Me.lblMitsumorisharyo, Me.Label17, Me.Label19, Me.Label20, Me.Label21, Me.Label22, _
            Me.Label23, Me.Label24, Me.lblCarName, Me.lblKatashiki, Me.Label25, Me.Label26, Me.Label27, Me.Label28, _
            Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.lblDoor, Me.lblHensokuki, Me.lblGrade, Me.lblTorokuNo, _
            Me.lblShakenbi, Me.lblNenshiki, Me.lblHaikiryo, Me.lblColor, Me.Label33, Me.Label34, Me.lblSokoKyori, Me.lblShadaiBango, _
            Me.lblTenkenBo, Me.lblShiyou, Me.lblTaxInfo, Me.Label37, Me.lblFuzokuNm1, Me.lblShitadoriCarName, Me.Label35, Me.Label36, _
            Me.Label40, Me.Label43, Me.Label44, Me.Label45, Me.Label46, Me.Label47, Me.Label48, Me.Label49, _
            Me.Label50, Me.lblKazeitaishoRitsu, Me.lblFuzokuhinRitsu, Me.lblTokubetsuShiyouRitsu, Me.lblHontaiYobi, Me.Label52, Me.Line3, Me.Line6, _
            Me.Line7, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line18, Me.Line20, _
            Me.Line21, Me.Line22, Me.Line23, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, _
            Me.Line30, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.Line39, _
            Me.Line40, Me.lblHontaiNebiki, Me.lblKazeiTaishoGaku, Me.lblFuzokuhin, Me.lblHontaiYobiMoney, Me.lblHontaiTotal, Me.lblKensaTorokuHiyou, Me.lblShakoShomei, _
            Me.lblNoshahiyou, Me.lblShitadoritetuduki, Me.lblShitadorisateiryou, Me.lblKazeiYobiM1, Me.lblKazeiYobiM2, Me.Label53, Me.Label61, Me.Label62, _
            Me.Label63, Me.Label64, Me.Label65, Me.Label66, Me.Label67, Me.Label68, Me.Label69, Me.Label70, _
            Me.Label71, Me.Label72, Me.lblKazeiYobiN1, Me.lblKazeiYobiN2, Me.lblKazeiYobiN3, Me.lblKazeiYobiN4, Me.Label55, Me.lblKazeiTax, _
            Me.lblKazeiYobiM3, Me.lblKazeiYobiM4, Me.lblHontaiYobiMoneyTax, Me.Label57, Me.lblTaxInfo1, Me.lblKazeiTaishoTax, Me.lblFuzokuhinTax, Me.lblTokubetsuTax, _
            Me.lblHontaiTotalTax, Me.Label54, Me.lblShokeihiKazeiMoney, Me.Label56, Me.lblShokeihiKazeiTax, Me.lblTaxInfo2, Me.Label60, Me.Label73, _
            Me.Label74, Me.Label76, Me.Label77, Me.Label78, Me.Label79, Me.lblFuzokuNm2, Me.lblFuzokuNm3, Me.lblFuzokuNm4, _
            Me.lblFuzokuNm5, Me.lblFuzokuNm6, Me.lblFuzokuNm7, Me.lblFuzokuNm8, Me.lblFuzokuNm9, Me.Label38, Me.Label80, Me.lblFuzokuSu1, _
            Me.lblFuzokuSu2, Me.lblFuzokuSu3, Me.lblFuzokuSu4, Me.lblFuzokuSu5, Me.lblFuzokuSu6, Me.lblFuzokuSu7, Me.lblFuzokuSu8, Me.lblFuzokuSu9, _
            Me.lblFuzokuKin1, Me.lblFuzokuKin2, Me.lblFuzokuKin3, Me.lblFuzokuKin4, Me.lblFuzokuKin5, Me.lblFuzokuKin6, Me.lblFuzokuKin7, Me.lblFuzokuKin8, _
            Me.lblFuzokuKin9, Me.lblFuzokuKinTotal, Me.Label82, Me.Label83, Me.Label84, Me.Label85, Me.Label86, Me.lblTokubetsuNm1, _
            Me.lblTokubetsuNm2, Me.lblTokubetsuNm3, Me.lblTokubetsuNm4, Me.lblTokubetsuNm5, Me.lblTokubetsuNm6, Me.lblTokubetsuNm7, Me.lblTokubetsuNm8, Me.lblTokubetsuNm9, _
            Me.Label98, Me.lblTokubetsuSu1, Me.lblTokubetsuSu2, Me.lblTokubetsuSu3, Me.lblTokubetsuSu4, Me.lblTokubetsuSu5, Me.lblTokubetsuSu6, Me.lblTokubetsuSu7, _
            Me.lblTokubetsuSu8, Me.lblTokubetsuSu9, Me.lblTokubetsuKin1, Me.lblTokubetsuKin2, Me.lblTokubetsuKin3, Me.lblTokubetsuKin4, Me.lblTokubetsuKin5, Me.lblTokubetsuKin6, _
            Me.lblTokubetsuKin7, Me.lblTokubetsuKin8, Me.lblTokubetsuKin9, Me.lblTokubetsuKinTotal, Me.Label120, Me.Label89, Me.Label90, Me.Label91, _
            Me.Label92, Me.lblJisoshaZei, Me.lblJidoshaShutokuZei, Me.Label95, Me.lblShutokuzeiName, Me.Label97, Me.Label99, Me.Label100, _
            Me.lblShitadoriMinouZei, Me.lblJidoshaShozeiTotal, Me.lblJidoshaZeiMonth, Me.Label106, Me.lblJibaiseki, Me.lblJAF, Me.lblHokenryo1, Me.Label102, _
            Me.Label104, Me.Label105, Me.lblShidatoriKakaku, Me.lblShitadoriTotal, Me.lblGenkin, Me.lblHokenryo2, Me.lblHokenryo3, Me.Label112, _
            Me.Label113, Me.Label114, Me.Label115, Me.LblHokenryoHO, Me.lblNini, Me.lblAzukari1, Me.lblAzukariKensaToroku, Me.Label124, _
            Me.Label125, Me.Label123, Me.lblAzukariShakoShomei, Me.Label127, Me.lblAzukariSitadori, Me.lblHikazeiYobiM1, Me.lblHikazeiYobiM2, Me.lblHikazeiYobiNm1, _
            Me.lblHikazeiYobiNm2, Me.lblHikazeiYobiNm3, Me.lblHikazeiYobiM3, Me.lblHikazeiYobiM4, Me.lblHikazeiYobiNm4, Me.lblSonotaTotal, Me.lblShokeihiTotal, Me.lblTaxInfo4, _
            Me.lblShohizeiTotal, Me.Label117, Me.Label118, Me.lblGenkinHanbaiKakaku, Me.lblGenkinInfo, Me.Label119, Me.lblShitadoriZansaiGaku, Me.Label121, _
            Me.Label41, Me.lblTaxInfo3, Me.lblShitadoriZei, Me.Label131, Me.Label132, Me.Label133, Me.Label134, Me.Label135, _
            Me.Label136, Me.lblMoushikomikin, Me.lbbShitadorisha, Me.lblAtamakin, Me.Label109, Me.lblKappuGankin, Me.Label137, Me.Label138, _
            Me.lblShiharaiGokeikin, Me.lblSagaku, Me.Label139, Me.Label140, Me.Label141, Me.Label142, Me.Label143, Me.Label144, _
            Me.Label145, Me.Label146, Me.lblJibaisekiMikeikagaku, Me.Label149, Me.Label150, Me.Label153, Me.Label157, Me.lblShitadoriNenshiki, _
            Me.lblShitadoriKatashiki, Me.lblShitadoriShakennbi, Me.Label39, Me.lblShitadoriJibaiMikeika, Me.lblShitadoriSateigaku, Me.lblShitadoriShoyusha, Me.lblShitadoriShadaiNo, Me.lblShidadoriSoko, _
            Me.lblShitadoriZeiMikeika, Me.Label161, Me.lblShitadoriSateibi, Me.lblShiyousha, Me.lblKappuShokai, Me.Label163, Me.Label164, Me.Label165, _
            Me.Label166, Me.Label167, Me.Label168, Me.Label169, Me.Label170, Me.Label171, Me.Label173, Me.Label174, _
            Me.Label176, Me.lblNiniSharyoMenseki, Me.lblNiniTaijinKbn, Me.lblNiniTaibutuKbn, Me.lblNiniTojoshaKbn, Me.lblNiniSharyoShurui, Me.Label189, Me.lblNiniSharyoMoney, _
            Me.lblKappuNikaime, Me.Label162, Me.Label197, Me.Label198, Me.Label199, Me.Label172, Me.Label175, Me.Label200, _
            Me.lblNiniTaijinShurui, Me.lblNiniTaijinMoney, Me.lblNiniTaibutuShurui, Me.lblNiniTaibutuMoney, Me.lblNiniTojoshaShurui, Me.lblNiniTojoshaMoney, Me.Label177, Me.Label178, _
            Me.lblNiniShurui, Me.Label180, Me.Label181, Me.Label182, Me.lblNiniTotalMoney, Me.lblKappuBonusJi, Me.lblKappuBank, Me.lblKappuKikan, _
            Me.lblKappuKaisu, Me.lblKappuKaisuB, Me.Label183, Me.Label184, Me.Label185, Me.Label186, Me.lblKappuPayDay, Me.Label190, _
            Me.lblKappuTotalKaisu, Me.Label187, Me.lblKappuBonusMonth, Me.Label179, Me.lblKappuGankinR, Me.lblKappuTesuryo, Me.Line41, Me.Line42, _
            Me.Line43, Me.Line44, Me.Line45, Me.Line46, Me.Line47, Me.Line48, Me.Line49, Me.Line50, _
            Me.Line51, Me.Line52, Me.Line53, Me.Line55, Me.Line56, Me.Line57, Me.Line58, Me.Line59, _
            Me.Line60, Me.Line61, Me.Line62, Me.Line63, Me.Line64, Me.Line65, Me.Line66, Me.Line67, _
            Me.Line68, Me.Line69, Me.Line70, Me.Line71, Me.Line72, Me.Line73, Me.Line74, Me.Line76, _
            Me.Line77, Me.Line78, Me.Line79, Me.Line80, Me.Line81, Me.Line82, Me.Line83, Me.Line86, _
            Me.Line88, Me.Line90, Me.Line91, Me.Line92, Me.Line95, Me.Line96, Me.Line97, Me.Line98, _
            Me.Line99, Me.Line100, Me.Line101, Me.Line102, Me.Line103, Me.Line104, Me.Line105, Me.Line106, _
            Me.Line107, Me.Line108, Me.Line109, Me.Line110, Me.Line111, Me.Line112, Me.Line115, Me.Line118, _
            Me.Line119, Me.Line120, Me.Line122, Me.Line123, Me.Line124, Me.Line125, Me.Line126, Me.Line127, _
            Me.Line128, Me.Line129, Me.Line130, Me.Line131, Me.Line132, Me.Line133, Me.Line134, Me.Line135, _
            Me.Line136, Me.Line137, Me.Line138, Me.LineHokenryo2T, Me.Line140, Me.Line141, Me.Line142, Me.Line143, _
            Me.Line144, Me.Line145, Me.Line146, Me.Line147, Me.Line148, Me.LineHokenryo1, Me.Line150, Me.Line151, _
            Me.Line152, Me.Line153, Me.LineHokenryo2Y, Me.LineHokenryo3Y, Me.Line156, Me.Line157, Me.Line158, Me.Line159, _
            Me.Line160, Me.Line161, Me.Line162, Me.Line163, Me.Line164, Me.Line165, Me.Line166, Me.Line167, _
            Me.Line168, Me.Line169, Me.Line170, Me.Line171, Me.Line172, Me.Line173, Me.Line174, Me.Line175, _
            Me.Line176, Me.Line177, Me.Line178, Me.Label8, Me.Label9, Me.lblHojinNm, Me.Label11, Me.lblBirthDay, _
            Me.Label15, Me.lblKinmusakiNm, Me.Label94, Me.lblKinmusakiTel, Me.Label16, Me.Label147, Me.Label148, Me.Line9, _
            Me.Line2, Me.Line8, Me.Line181, Me.Line182, Me.Line184, Me.Line185, Me.Line186, Me.Line187, _
            Me.Line188, Me.Line189, Me.lblDocInkanShomeisho, Me.lblDocIninjyou, Me.lblDocJuminHyo, Me.lblDocShitadoriCarTax, Me.lblDocHoshoninInkanShomei, Me.lblDocJoutoShomei, _
            Me.Label154, Me.Label158, Me.Label159, Me.Label160, Me.Label188, Me.Label191, Me.Label192, Me.Label193, _
            Me.Label194, Me.lblDocJininshoShodakusho, Me.Line10, Me.Line11, Me.Line12, Me.Line38, Me.Line179, Me.Line193, _
            Me.Line194, Me.Line195, Me.Line196, Me.Line197, Me.Line198, Me.Line199, Me.Line200, Me.Line201, _
            Me.lblHokenKingakuView1, Me.lblHokenKingakuView2, Me.lblHokenKingakuView3, Me.lblHokenKingakuView4, Me.lblHokenryoView1, Me.lblHokenryoView2, Me.lblHokenryoView3, Me.lblHokenryoView4, _
            Me.lblPageInfo, Me.Shape4, Me.Label196, Me.Label201, Me.Label202, Me.Label203, Me.Line202, Me.Line203, _
            Me.Line204, Me.Line205, Me.Line206, Me.Line207, Me.Line208, Me.Line209, Me.Line210, Me.Line211, _
            Me.Line1, Me.Line212, Me.Line4, Me.Line5, Me.Line19, Me.Line183, Me.Line190, Me.Line191, _
            Me.Line192, Me.Line213, Me.Line24, Me.Line75, Me.Line117, Me.Line116, Me.Line180, Me.Line114, _
            Me.Line113, Me.Line121, Me.Line85, Me.Line37, Me.Line54, Me.Line87, Me.Line84, Me.lblSobihin, _
            Me.Line214, Me.Line215, Me.Line216, Me.Line217, Me.lblShitadoriRecycleKin, Me.Label58, Me.Label59, Me.Line218, _
            Me.Line219, Me.Line93, Me.Line94, Me.Line89, Me.Shape2, Me.Line139, Me.Line149, Me.Label110, _
            Me.Line223, Me.Line222})
        Me.Detail.Height = 10.75!
        Me.Detail.Name = "Detail"
    End Sub

    ''' <summary>項目に名前・位置・大きさ（インチ）を付ける。線は (Left, Top) から幅・高さだけ伸びる</summary>
    Private Shared Sub S_Place(ByVal c As DataDynamics.ActiveReports.ARControl, ByVal name As String, ByVal l As Single, ByVal t As Single, ByVal w As Single, ByVal h As Single)
        c.Name = name : c.Left = l : c.Top = t : c.Width = w : c.Height = h
    End Sub

End Class
