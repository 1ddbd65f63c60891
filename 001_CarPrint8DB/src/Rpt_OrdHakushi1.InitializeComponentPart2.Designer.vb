Option Strict Off
Option Explicit On

' Rpt_OrdHakushi1: InitializeComponentPart2 は呼ばれているがどこにもない。ここでその項目の名前・位置・大きさを決める（値は各 Format 処理が入れる）。
' 元の位置は分からないので、同じ様式の Rpt_EstHakushi1 で同じ名前の項目が置かれた位置に、行の高さの違いを合わせて置く。
' それで決まらない項目は見出しの隣か空いた所に置き（注記あり）、置き場所の分からない線は長さ 0、役目の分からない空の見出しは大きさ 0 にする。
' 本文の項目を Detail に入れる処理もここにしかありえない（ほかの部品は ReportFooter1 だけを組む）。
Partial Public Class Rpt_OrdHakushi1

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        S_Place(Me.lblShuHukuReki, "lblShuHukuReki", 6.95!, 1.95!, 0.45!, 0.15!)
        '下取の注記：下取明細の下の空いた行
        S_Place(Me.Label110, "Label110", 4.16!, 6.62!, 3!, 0.12!)
        S_Place(Me.Label108, "Label108", 0!, 0!, 0!, 0!)
        S_Place(Me.lblShitadori2, "lblShitadori2", 0!, 7.75!, 0.15!, 0.155!)
        S_Place(Me.lblShitadoriZansaiGaku, "lblShitadoriZansaiGaku", 1.5!, 7.9!, 1.05!, 0.15!)
        S_Place(Me.Label101, "Label101", 0.15!, 7.75!, 1.35!, 0.15!)
        S_Place(Me.Label93, "Label93", 2.6!, 7.75!, 0.9!, 0.15!)
        S_Place(Me.Label134, "Label134", 0.15!, 8.2!, 0.15!, 0.225!)
        S_Place(Me.Label126, "Label126", 0!, 8.2!, 0.15!, 0.19!)
        S_Place(Me.Label129, "Label129", 0!, 8.575!, 0.15!, 0.19!)
        S_Place(Me.lbbShitadorisha, "lbbShitadorisha", 1.5!, 8.5!, 1.05!, 0.15!)
        '用紙の版：右下の空いた所
        S_Place(Me.lblPaperVersion, "lblPaperVersion", 7.19!, 10.54!, 0.21!, 0.15!)
        '役目の分からない空の見出し：大きさ 0
        S_Place(Me.Label14, "Label14", 0!, 0!, 0!, 0!)
        '購入者の郵便番号（2 行）：住所の見出し（Label10）と住所（lblAdress）の間
        S_Place(Me.lblPostNo, "lblPostNo", 3.8!, 0.27!, 0.25!, 0.22!)
        '注文日・納車希望日：売主欄の最下行（Line16–18 で区切られた 見出し｜値｜見出し｜値）
        S_Place(Me.Label3, "Label3", 0!, 1.05!, 0.45!, 0.16!)
        S_Place(Me.lblKiboNokiDay, "lblKiboNokiDay", 2.2!, 1.05!, 1.3!, 0.16!)
        S_Place(Me.Label5, "Label5", 0!, 0!, 0!, 0!)
        S_Place(Me.Label2, "Label2", 0!, 0!, 0!, 0!)
        '評価版の表示：Rpt_EstHakushi1 の Format が置くのと同じ、本文に重ねる位置
        S_Place(Me.labelHyoukabanInfo, "labelHyoukabanInfo", 2!, 0!, 4!, 10.69!)
        '備考（lblBiko2）の枠
        S_Place(Me.Shape1, "Shape1", 3.1!, 9.14!, 4.3!, 0.24!)
        S_Place(Me.Label51, "Label51", 1.3!, 2.85!, 0.2!, 0.15!)
        S_Place(Me.Label122, "Label122", 1.5!, 2.7!, 0.15!, 0.15!)
        S_Place(Me.lblSharyoHontaiKakaku, "lblSharyoHontaiKakaku", 1.5!, 2.25!, 1.05!, 0.15!)
        '本文（Detail）: どの部品にも入れられていなかった項目をすべて入れる（位置は各部品が決めたもの）
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() { _
            Me.lblShuHukuReki, Me.Label210, Me.Label110, Me.Label111, Me.Label108, Me.lblShitadori1, Me.lblShitadori2, Me.lblShitadori3, _
            Me.lblShitadoriZansaiGaku, Me.Label104, Me.Label101, Me.lblShitadoriRecycleKin2, Me.Label93, Me.Label121, Me.Label134, Me.Label135, _
            Me.Label126, Me.Label128, Me.Label129, Me.Label130, Me.lbbShitadorisha, Me.lblAtamakin, Me.lblPaperVersion, Me.Label195, _
            Me.Label14, Me.lblUserPostNo, Me.lblPostNo, Me.Label155, Me.Label3, Me.lblContractInfo, Me.lblKiboNokiDay, Me.lblOrderDay, _
            Me.Label5, Me.lblTitle, Me.Label2, Me.Label1, Me.labelHyoukabanInfo, Me.Shape2, Me.Shape1, Me.Label75, _
            Me.Label51, Me.lblTokubetsu, Me.Label122, Me.Label42, Me.lblSharyoHontaiKakaku, Me.lblMitsumoriComents, Me.lblPrintDate, Me.Label4, _
            Me.Label6, Me.Label7, Me.lblUserName1, Me.lblUserName2, Me.Label10, Me.Label12, Me.lblShinChuuKbn, Me.lblName, _
            Me.lblAdress, Me.lblTel, Me.Label13, Me.lblTaxKbn, Me.lblOrderNo, Me.Label18, Me.lblUserAdress1, Me.lblUserTelFax, _
            Me.lblMitsumorisharyo, Me.Label17, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Label24, _
            Me.lblCarName, Me.lblKatashiki, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label30, _
            Me.Label31, Me.Label32, Me.lblDoor, Me.lblHensokuki, Me.lblGrade, Me.lblTorokuNo, Me.lblShakenbi, Me.lblNenshiki, _
            Me.lblHaikiryo, Me.lblColor, Me.Label33, Me.Label34, Me.lblSokoKyori, Me.lblShadaiBango, Me.lblTenkenBo, Me.lblShiyou, _
            Me.lblTaxInfo, Me.Label37, Me.lblFuzokuNm1, Me.lblShitadoriCarName, Me.Label35, Me.Label36, Me.Label40, Me.Label43, _
            Me.Label44, Me.Label45, Me.Label46, Me.Label47, Me.Label48, Me.Label49, Me.Label50, Me.lblKazeitaishoRitsu, _
            Me.lblFuzokuhinRitsu, Me.lblTokubetsuShiyouRitsu, Me.lblHontaiYobi, Me.Label52, Me.Line3, Me.Line6, Me.Line7, Me.Line13, _
            Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line18, Me.Line20, Me.Line21, Me.Line22, _
            Me.Line23, Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, Me.Line30, _
            Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.Line37, Me.Line39, _
            Me.Line40, Me.lblHontaiNebiki, Me.lblKazeiTaishoGaku, Me.lblFuzokuhin, Me.lblHontaiYobiMoney, Me.lblHontaiTotal, Me.lblKensaTorokuHiyou, Me.lblShakoShomei, _
            Me.lblNoshahiyou, Me.lblShitadoritetuduki, Me.lblShitadorisateiryou, Me.lblKazeiYobiM1, Me.lblKazeiYobiM2, Me.Label53, Me.Label61, Me.Label62, _
            Me.Label63, Me.Label64, Me.Label65, Me.Label66, Me.Label67, Me.Label68, Me.Label69, Me.Label70, _
            Me.Label71, Me.Label72, Me.lblKazeiYobiN1, Me.lblKazeiYobiN2, Me.lblKazeiYobiN3, Me.lblKazeiYobiN4, Me.Label55, Me.lblKazeiTax, _
            Me.lblKazeiYobiM3, Me.lblKazeiYobiM4, Me.lblHontaiYobiMoneyTax, Me.Label57, Me.lblTaxInfo1, Me.lblKazeiTaishoTax, Me.lblFuzokuhinTax, Me.lblTokubetsuTax, _
            Me.lblHontaiTotalTax, Me.Label54, Me.lblShokeihiKazeiMoney, Me.Label56, Me.lblShokeihiKazeiTax, Me.lblTaxInfo2, Me.Label60, Me.Label73, _
            Me.Label74, Me.Label76, Me.Label77, Me.Label78, Me.Label79, Me.lblFuzokuNm2, Me.lblFuzokuNm3, Me.lblFuzokuNm4, _
            Me.lblFuzokuNm5, Me.lblFuzokuNm6, Me.lblFuzokuNm7, Me.lblFuzokuNm8, Me.lblFuzokuNm9, Me.Label88, Me.Label38, Me.Label80, _
            Me.lblFuzokuSu1, Me.lblFuzokuSu2, Me.lblFuzokuSu3, Me.lblFuzokuSu4, Me.lblFuzokuSu5, Me.lblFuzokuSu6, Me.lblFuzokuSu7, Me.lblFuzokuSu8, _
            Me.lblFuzokuSu9, Me.lblFuzokuKin1, Me.lblFuzokuKin2, Me.lblFuzokuKin3, Me.lblFuzokuKin4, Me.lblFuzokuKin5, Me.lblFuzokuKin6, Me.lblFuzokuKin7, _
            Me.lblFuzokuKin8, Me.lblFuzokuKin9, Me.lblFuzokuKinTotal, Me.Label81, Me.Label82, Me.Label83, Me.Label84, Me.Label85, _
            Me.Label86, Me.lblTokubetsuNm1, Me.lblTokubetsuNm2, Me.lblTokubetsuNm3, Me.lblTokubetsuNm4, Me.lblTokubetsuNm5, Me.lblTokubetsuNm6, Me.lblTokubetsuNm7, _
            Me.lblTokubetsuNm8, Me.lblTokubetsuNm9, Me.Label98, Me.lblTokubetsuSu1, Me.lblTokubetsuSu2, Me.lblTokubetsuSu3, Me.lblTokubetsuSu4, Me.lblTokubetsuSu5, _
            Me.lblTokubetsuSu6, Me.lblTokubetsuSu7, Me.lblTokubetsuSu8, Me.lblTokubetsuSu9, Me.lblTokubetsuKin1, Me.lblTokubetsuKin2, Me.lblTokubetsuKin3, Me.lblTokubetsuKin4, _
            Me.lblTokubetsuKin5, Me.lblTokubetsuKin6, Me.lblTokubetsuKin7, Me.lblTokubetsuKin8, Me.lblTokubetsuKin9, Me.lblTokubetsuKinTotal, Me.Label120, Me.Label87, _
            Me.Label89, Me.Label90, Me.Label91, Me.Label92, Me.lblJisoshaZei, Me.lblJidoshaShutokuZei, Me.Label95, Me.lblShutokuzeiName, _
            Me.Label97, Me.Label99, Me.Label100, Me.lblJidoshaJuryoZei, Me.lblShitadoriMinouZei, Me.lblJidoshaShozeiTotal, Me.lblJidoshaZeiMonth, Me.Label106, _
            Me.lblJibaiseki, Me.lblJAF, Me.lblHokenryo1, Me.Label102, Me.Label103, Me.Label105, Me.lblShidatoriKakaku, Me.lblShitadoriTotal, _
            Me.lblGenkin, Me.lblHokenryo2, Me.lblHokenryo3, Me.Label112, Me.Label113, Me.Label114, Me.Label115, Me.LblHokenryoHO, _
            Me.lblNini, Me.lblAzukari1, Me.lblAzukariKensaToroku, Me.Label124, Me.Label125, Me.Label123, Me.lblAzukariShakoShomei, Me.Label127, _
            Me.lblAzukariSitadori, Me.lblHikazeiYobiM1, Me.lblHikazeiYobiM2, Me.lblHikazeiYobiNm1, Me.lblHikazeiYobiNm2, Me.lblHikazeiYobiNm3, Me.lblHikazeiYobiM3, Me.lblHikazeiYobiM4, _
            Me.lblHikazeiYobiNm4, Me.lblSonotaTotal, Me.lblShokeihiTotal, Me.lblTaxInfo4, Me.lblShohizeiTotal, Me.Label117, Me.Label118, Me.lblGenkinHanbaiKakaku, _
            Me.lblGenkinInfo, Me.Label119, Me.Label107, Me.Label41, Me.lblTaxInfo3, Me.lblShitadoriZei, Me.Label131, Me.Label132, _
            Me.Label133, Me.Label136, Me.lblMoushikomikin, Me.Label109, Me.lblKappuGankin, Me.Label137, Me.Label138, Me.lblShiharaiGokeikin, _
            Me.lblSagaku, Me.lblBottomBiko1, Me.Label139, Me.Label140, Me.Label141, Me.Label142, Me.Label143, Me.Label144, _
            Me.Label145, Me.Label146, Me.lblJibaisekiMikeikagaku, Me.Label149, Me.Label150, Me.Label151, Me.Label152, Me.Label153, _
            Me.lblJidoshaZeiMikeikagaku, Me.Label156, Me.Label157, Me.lblShitadoriNenshiki, Me.lblShitadoriKatashiki, Me.lblShitadoriShakennbi, Me.Label39, Me.lblShitadoriJibaiMikeika, _
            Me.lblShitadoriSateigaku, Me.lblShitadoriShoyusha, Me.lblShitadoriTorokuNo, Me.lblShitadoriShadaiNo, Me.lblShidadoriSoko, Me.lblShitadoriZeiMikeika, Me.Label161, Me.lblShitadoriSateibi, _
            Me.lblShiyousha, Me.lblKappuShokai, Me.Label163, Me.Label164, Me.Label165, Me.Label166, Me.Label167, Me.Label168, _
            Me.Label169, Me.Label170, Me.Label171, Me.Label173, Me.Label174, Me.Label176, Me.lblNiniSharyoMenseki, Me.lblNiniTaijinKbn, _
            Me.lblNiniTaibutuKbn, Me.lblNiniTojoshaKbn, Me.lblNiniSharyoShurui, Me.Label189, Me.lblNiniSharyoMoney, Me.lblKappuNikaime, Me.Label162, Me.Label197, _
            Me.Label198, Me.Label199, Me.Label172, Me.Label175, Me.Label200, Me.lblNiniTaijinShurui, Me.lblNiniTaijinMoney, Me.lblNiniTaibutuShurui, _
            Me.lblNiniTaibutuMoney, Me.lblNiniTojoshaShurui, Me.lblNiniTojoshaMoney, Me.Label177, Me.Label178, Me.lblNiniShurui, Me.Label180, Me.Label181, _
            Me.Label182, Me.lblNiniTotalMoney, Me.lblKappuBonusJi, Me.lblKappuBank, Me.lblKappuKikan, Me.lblKappuKaisu, Me.lblKappuKaisuB, Me.Label183, _
            Me.Label184, Me.Label185, Me.Label186, Me.lblKappuPayDay, Me.Label190, Me.lblKappuTotalKaisu, Me.Label187, Me.lblKappuBonusMonth, _
            Me.Label179, Me.lblKappuGankinR, Me.lblKappuTesuryo, Me.lblBiko2, Me.Line41, Me.Line42, Me.Line43, Me.Line44, _
            Me.Line45, Me.Line46, Me.Line47, Me.Line48, Me.Line49, Me.Line50, Me.Line51, Me.Line52, _
            Me.Line53, Me.Line54, Me.Line55, Me.Line56, Me.Line57, Me.Line58, Me.Line59, Me.Line60, _
            Me.Line61, Me.Line62, Me.Line63, Me.Line64, Me.Line65, Me.Line66, Me.Line67, Me.Line68, _
            Me.Line69, Me.Line70, Me.Line71, Me.Line72, Me.Line73, Me.Line74, Me.Line75, Me.Line76, _
            Me.Line77, Me.Line78, Me.Line79, Me.Line80, Me.Line81, Me.Line82, Me.Line83, Me.Line84, _
            Me.Line85, Me.Line86, Me.Line87, Me.Line88, Me.Line90, Me.Line91, Me.Line92, Me.Line95, _
            Me.Line96, Me.Line97, Me.Line98, Me.Line99, Me.Line100, Me.Line101, Me.Line102, Me.Line103, _
            Me.Line104, Me.Line105, Me.Line106, Me.Line107, Me.Line108, Me.Line109, Me.Line110, Me.Line111, _
            Me.Line112, Me.Line115, Me.Line117, Me.Line118, Me.Line119, Me.Line120, Me.Line121, Me.Line122, _
            Me.Line123, Me.Line124, Me.Line125, Me.Line126, Me.Line127, Me.Line128, Me.Line129, Me.Line130, _
            Me.Line131, Me.Line132, Me.Line133, Me.Line134, Me.Line135, Me.Line136, Me.Line137, Me.Line138, _
            Me.LineHokenryo2T, Me.Line140, Me.Line141, Me.Line142, Me.Line143, Me.Line144, Me.Line145, Me.Line146, _
            Me.Line147, Me.Line148, Me.LineHokenryo1, Me.Line150, Me.Line151, Me.Line152, Me.Line153, Me.LineHokenryo2Y, _
            Me.LineHokenryo3Y, Me.Line156, Me.Line157, Me.Line158, Me.Line159, Me.Line160, Me.Line161, Me.Line162, _
            Me.Line163, Me.Line164, Me.Line165, Me.Line166, Me.Line167, Me.Line168, Me.Line169, Me.Line170, _
            Me.Line171, Me.Line172, Me.Line174, Me.Line175, Me.Line176, Me.Line177, Me.Line178, Me.Label8, _
            Me.Label9, Me.lblHojinNm, Me.Label11, Me.lblBirthDay, Me.Label15, Me.lblKinmusakiNm, Me.Label94, Me.lblKinmusakiTel, _
            Me.Label16, Me.Label147, Me.Label148, Me.Line9, Me.Line2, Me.Line8, Me.Line181, Me.Line182, _
            Me.Line184, Me.Line185, Me.Line186, Me.Line187, Me.Line188, Me.Line189, Me.lblDocInkanShomeisho, Me.lblDocIninjyou, _
            Me.lblDocJuminHyo, Me.lblDocShitadoriCarTax, Me.lblDocHoshoninInkanShomei, Me.lblDocJoutoShomei, Me.Label154, Me.Label158, Me.Label159, Me.Label160, _
            Me.Label188, Me.Label191, Me.Label192, Me.Label193, Me.Label194, Me.lblDocJininshoShodakusho, Me.Line10, Me.Line11, _
            Me.Line12, Me.Line38, Me.Line179, Me.Line193, Me.Line194, Me.Line195, Me.Line196, Me.Line197, _
            Me.Line198, Me.Line199, Me.Line200, Me.Line201, Me.lblHokenKingakuView1, Me.lblHokenKingakuView2, Me.lblHokenKingakuView3, Me.lblHokenKingakuView4, _
            Me.lblHokenryoView1, Me.lblHokenryoView2, Me.lblHokenryoView3, Me.lblHokenryoView4, Me.lblPageInfo, Me.Shape4, Me.Label196, Me.Label201, _
            Me.Label202, Me.Label203, Me.Line202, Me.Line203, Me.Line204, Me.Line205, Me.Line206, Me.Line207, _
            Me.Line208, Me.Line209, Me.Line210, Me.Line211, Me.Line1, Me.Line212, Me.Line4, Me.Line5, _
            Me.Line19, Me.Line183, Me.Line190, Me.Line191, Me.Line192, Me.Line213, Me.Line214, Me.Line215, _
            Me.Line216, Me.Line217, Me.lblShitadoriRecycleKin, Me.Label58, Me.Label59, Me.Line218, Me.Line219, Me.Line93, _
            Me.Line94, Me.Line113, Me.Line114, Me.Line180, Me.Line116, Me.Line89, Me.Line173, Me.Line149, _
            Me.Line139, Me.Line222, Me.Line223})
        Me.Detail.Height = 10.69!
        Me.Detail.Name = "Detail"
    End Sub

    ''' <summary>項目に名前・位置・大きさ（インチ）を付ける。線は (Left, Top) から幅・高さだけ伸びる</summary>
    Private Shared Sub S_Place(ByVal c As DataDynamics.ActiveReports.ARControl, ByVal name As String, ByVal l As Single, ByVal t As Single, ByVal w As Single, ByVal h As Single)
        c.Name = name : c.Left = l : c.Top = t : c.Width = w : c.Height = h
    End Sub

End Class
