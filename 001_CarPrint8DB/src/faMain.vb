Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' faMain: the car-sale estimate/order data form the main menu opens (Btn1_01 with PubIntCtrl002 = 1, Btn1_02S with 32;
''' ComFrmDtShahanLine opens it with 3, 4, 11 for the deal in PubStrSelectIndex1, and with 0, 2, 31 for a new deal copied
''' from it). It stands nowhere in the source;
''' this is its plainest working form, written from its callers and the files beside it:
''' the car-sale data lives in MjVariable's slot-1 globals (S_WorkInit / S_SetForm_fMainFrmWork / S_WorkSetFrmMainForm /
''' S_ReCalc_fMain), the sub-forms fSalecar, fTradein, fAccessories, fShokeihi, fKappu read and write them, the tables
''' TblDtShahanMain and its Sub tables (sale car, notes and trade-in, instalment, expenses, accessories) hold them, and the reports print them through RptForm.
''' </summary>
Public Class faMain

    '呼び出しモード（PubIntCtrl002 の値）
    Private ObjIntMode As Integer

    '保存する列と MjVariable の変数（表名, 列名, 変数名）。明細の配列 (1, n) は列名に 1 からの行番号を付けた列に入る
    '（付属品の 18 行は 9 行ずつ TblDtShahanSubFuzoku と TblDtShahanSubFuzokuT に分かれる: P_WorkRowFrom）
    Private Shared ReadOnly ObjStrSaveMap As String(,) = { _
        {"TblDtShahanMain", "DateEstimate", "PubStr見積日付"}, _
        {"TblDtShahanMain", "DateOrder", "PubStr注文日付"}, _
        {"TblDtShahanMain", "CutomerName", "PubStrW氏名"}, _
        {"TblDtShahanMain", "SharyoHontaiKin", "PubDecSharyoHontaiKin"}, _
        {"TblDtShahanMain", "SharyoHontaiTaxRitsu", "PubDblSharyoHontaiTaxRitsu"}, _
        {"TblDtShahanMain", "SharyoHontaiTaxKin", "PubDecSharyoHontaiTaxKin"}, _
        {"TblDtShahanMain", "SahryoHontaiKazeiTaishoKin", "PubDecSahryoHontaiKazeiTaishoKin"}, _
        {"TblDtShahanMain", "Yobi1Kin", "PubDecYobi1Kin"}, _
        {"TblDtShahanMain", "Yobi2Name", "PubStr予備2"}, _
        {"TblDtShahanMain", "Yobi2Kin", "PubDecYobi2Money"}, _
        {"TblDtShahanMain", "Yobi2TaxKin", "PubDecYobi2TaxKin"}, _
        {"TblDtShahanMain", "Yobi2TaxRitsu", "PubDblYobi2TaxRitsu"}, _
        {"TblDtShahanMain", "FuzokuhinKin", "PubDecFuzokuhinKin"}, _
        {"TblDtShahanMain", "FuzokuhinTaxKin", "PubDecFuzokuhinTaxKin"}, _
        {"TblDtShahanMain", "FuzokuhinTaxRitsu", "PubDblFuzokuhinTaxRitsu"}, _
        {"TblDtShahanMain", "TokubetsuKin", "PubDecTokubetsuKin"}, _
        {"TblDtShahanMain", "TokubetsuTaxKin", "PubDecTokubetsuTaxKin"}, _
        {"TblDtShahanMain", "TokubetsuTaxRitsu", "PubDblTokubetsuTaxRitsu"}, _
        {"TblDtShahanMain", "GenkinHanbaiKakakuKin", "PubDecGenkinHanbaiKakakuKin"}, _
        {"TblDtShahanMain", "ShohiyoKazeiTotalKin", "PubDecShohiyoKazeiTotalKin"}, _
        {"TblDtShahanMain", "ShohiyoKazeiTaxKin", "PubDecShohiyoKazeiTaxKin"}, _
        {"TblDtShahanMain", "ShohiyouKazeiTaxRitsu", "PubDblShohiyouKazeiTaxRitsu"}, _
        {"TblDtShahanMain", "ShohiyoHiKazeiTotalKin", "PubDecShohiyoHikazeiTotalKin"}, _
        {"TblDtShahanMain", "ShohiyouTotalKin", "PubDecShohiyoAllTotalKin"}, _
        {"TblDtShahanMain", "TaxTotalKin", "PubDecTaxAllTotalKin"}, _
        {"TblDtShahanMain", "All_TotalKin", "PubDecSogokeiKin"}, _
        {"TblDtShahanMain", "KazeiJigyoshaShitadorishaTaxKin", "PubDecShitadorishaTaxKin"}, _
        {"TblDtShahanMain", "PayGenKin", "PubDecW現金"}, _
        {"TblDtShahanMain", "PayMoshikomiKin", "PubDecW申込金"}, _
        {"TblDtShahanMain", "PayKappuMotoKin", "PubDecW割賦元金"}, _
        {"TblDtShahanMain", "PayAllKin", "PubDecW支払金合計"}, _
        {"TblDtShahanMain", "ShitadoriKakaku", "PubDecW下取車価格"}, _
        {"TblDtShahanMain", "CustomerYosan", "PubDecWご予算"}, _
        {"TblDtShahanSubSaleCar", "CarName", "PubStr車名"}, _
        {"TblDtShahanSubSaleCar", "CarKindNm", "PubStr車種"}, _
        {"TblDtShahanSubSaleCar", "GradeType", "PubStrグレード"}, _
        {"TblDtShahanSubSaleCar", "BodyColor", "PubStr塗色"}, _
        {"TblDtShahanSubSaleCar", "ShadaiBango", "PubStr車台番号"}, _
        {"TblDtShahanSubSaleCar", "RikuunKyoku", "PubStr陸運局"}, _
        {"TblDtShahanSubSaleCar", "ShinChuKbn", "PubStr新中区分"}, _
        {"TblDtShahanSubSaleCar", "Nenshiki_Keishiki", "PubStrNenshiki_Keishiki"}, _
        {"TblDtShahanSubSaleCar", "SokoKyori", "PubStrSokoKyori"}, _
        {"TblDtShahanSubSaleCar", "DateShaken", "PubStr車検有効期限"}, _
        {"TblDtShahanSubSaleCar", "DateNoki", "PubStr希望納期"}, _
        {"TblDtShahanSubNotes", "Notes", "PubStrNotes"}, _
        {"TblDtShahanSubNotes", "CutomerPostNo", "PubStrCutomerPostNo"}, _
        {"TblDtShahanSubNotes", "CutomerPrefName", "PubStrCutomerPrefName"}, _
        {"TblDtShahanSubNotes", "CutomerCityName", "PubStrCutomerCityName"}, _
        {"TblDtShahanSubNotes", "CutomerTelNo", "PubStrCutomerTelNo"}, _
        {"TblDtShahanSubNotes", "CutomerTel_FaxNo", "PubStrCutomerTel_FaxNo"}, _
        {"TblDtShahanMain", "KappuTesuryoKin", "PubDecW割賦手数料"}, _
        {"TblDtShahanSubKappu", "KappuShiharaiKaisu", "PubIntW支払回数"}, _
        {"TblDtShahanSubKappu", "KappuTesuryoRitsu", "PubDblW手数料率"}, _
        {"TblDtShahanSubKappu", "KappuKeisanKbn", "PubIntW割賦計算区分"}, _
        {"TblDtShahanSubKappu", "KappuHyoKind", "PubIntW分割払種類"}, _
        {"TblDtShahanSubKappu", "KappuShiharaiKin1", "PubDecW第1回分割支払金"}, _
        {"TblDtShahanSubKappu", "KappuShiharaiKaisu1", "PubIntW第1回分割支払回数"}, _
        {"TblDtShahanSubKappu", "KappuShiharaiKin2", "PubDecW第2回分割支払金"}, _
        {"TblDtShahanSubKappu", "KappuShiharaiKaisu2", "PubIntW第2回分割支払回数"}, _
        {"TblDtShahanSubKappu", "KappuPayKaisu2", "PubIntW支払回数2"}, _
        {"TblDtShahanSubKappu", "KappuBonusKasanKin", "PubDecW賞与月加算分割支払金"}, _
        {"TblDtShahanSubKappu", "KappuBonusKaisu", "PubIntW賞与月加算分割支払回数"}, _
        {"TblDtShahanSubKappu", "KappuBonusNormalKaisu", "PubIntW賞与通常回数"}, _
        {"TblDtShahanSubKappu", "KappuBonusMM1", "PubIntWボーナス返済月1"}, _
        {"TblDtShahanSubKappu", "KappuBonusMM2", "PubIntボーナス返済月2"}, _
        {"TblDtShahanSubKappu", "KappuPayDay", "PubStrW支払日"}, _
        {"TblDtShahanSubKappu", "DateKappuPaySta", "PubStrW支払開始日付"}, _
        {"TblDtShahanSubKappu", "DateKappuPayEnd", "PubStrW支払満了日付"}, _
        {"TblDtShahanSubKappu", "KappuBankName", "PubStrW金融機関名"}, _
        {"TblDtShahanSubKappu", "KappuBankBlanchNm", "PubStrW金融機関支店名"}, _
        {"TblDtShahanMain", "ShitadoriSateiKin", "PubDecW下取車査定額"}, _
        {"TblDtShahanMain", "ShitadoriZansaiKin", "PubDecW下取車残債額"}, _
        {"TblDtShahanSubNotes", "ShitadoriCarName", "PubStr下取車名"}, _
        {"TblDtShahanSubNotes", "ShitadoriCarKindNm", "PubStr下取車種"}, _
        {"TblDtShahanSubNotes", "ShitadoriNenshikiGengo", "PubStr下取車年式元号"}, _
        {"TblDtShahanSubNotes", "ShitadoriNenshikiNen", "PubStr下取車年式"}, _
        {"TblDtShahanSubNotes", "ShitadoriKatashiki", "PubStr下取車型式"}, _
        {"TblDtShahanSubNotes", "ShitadoriShadaiBango", "PubStr下取車車台番号"}, _
        {"TblDtShahanSubNotes", "ShitadoriRikuunKyoku", "PubStr下取車陸運局"}, _
        {"TblDtShahanSubNotes", "ShitadoriNumPlateNum1", "PubStr下取車番号1"}, _
        {"TblDtShahanSubNotes", "ShitadoriNumPlateKigo", "PubStr下取車記号"}, _
        {"TblDtShahanSubNotes", "ShitadoriNumPlateNum2", "PubStr下取車番号2"}, _
        {"TblDtShahanSubNotes", "ShitadoriSokoKyori", "PubInt下取車走行距離"}, _
        {"TblDtShahanSubNotes", "DateShitadoriSatei", "PubStr下取車査定日"}, _
        {"TblDtShahanSubNotes", "DateShitadoriShaken", "PubStr下取車車検満了日"}, _
        {"TblDtShahanSubNotes", "ShitadoriShoyushaNm", "PubStrW下取車所有者名"}, _
        {"TblDtShahanSubNotes", "ShitadoriShiyoshaNm", "PubStrW下取車使用者名"}, _
        {"TblDtShahanSubNotes", "ShitadoriZansaiPayHoho", "PubStrW下取車残債支払方法"}, _
        {"TblDtShahanSubNotes", "ShidadoriJibaisekiMikeikaKin", "PubDecW下取車自賠責未経過額"}, _
        {"TblDtShahanSubNotes", "ShitadoriJidoshaZeiMikeikaKin", "PubDecW下取車自動車税未経過額"}, _
        {"TblDtShahanSubNotes", "KatashikiNo", "PubStr下取車型式指定番号"}, _
        {"TblDtShahanSubNotes", "RuibetsuNo", "PubStr下取車類別"}, _
        {"TblDtShahanSubShokeihi", "KensaTorokuKin", "PubDec検査登録"}, _
        {"TblDtShahanSubShokeihi", "KensaTorokuDaikoHiyo", "PubDecKensaTorokuDaikoHiyo"}, _
        {"TblDtShahanSubShokeihi", "ShakoShomeiKin", "PubDec車庫証明"}, _
        {"TblDtShahanSubShokeihi", "ShakoShomeiDaikoHiyo", "PubDecShakoShomeiDaikoHiyo"}, _
        {"TblDtShahanSubShokeihi", "NoshaHiyo", "PubDecNoshaHiyo"}, _
        {"TblDtShahanSubShokeihi", "ShitadorishaDaikoHiyo", "PubDecShitadorishaDaikoHiyo"}, _
        {"TblDtShahanSubShokeihi", "ShitadoriSateiryo", "PubDecShitadoriSateiryo"}, _
        {"TblDtShahanSubShokeihi", "ShitadoriAzukariKin", "PubDec下取車預法定費用"}, _
        {"TblDtShahanSubShokeihi", "ShitadorishaMinoZeiKin", "PubDec下取車未納自動車税"}, _
        {"TblDtShahanSubShokeihi", "JidoshaZeiStaMM", "PubInt自動車税開始月"}, _
        {"TblDtShahanSubShokeihi", "JidoshaZeiKin", "PubDec自動車税額"}, _
        {"TblDtShahanSubShokeihi", "JidoshaShtokuZeiKin", "PubDec自動車取得税"}, _
        {"TblDtShahanSubShokeihi", "JidoushaJuryoZeiKin", "PubDec自動車重量税"}, _
        {"TblDtShahanSubShokeihi", "JibaisekiHokenMM", "PubDec自賠責保険月数"}, _
        {"TblDtShahanSubShokeihi", "JibaisekiHokenryoKin", "PubDec自賠責保険料"}, _
        {"TblDtShahanSubShokeihi", "JafKanyuRyo", "PubDecJAF"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenKin", "PubDecW任意保険金合計"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenShurui", "PubStr任意保険種類"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenGenteiShurui", "PubStr任意保険年齢"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenSharyoKin", "PubDec任意車両保険金"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenSharyoMensekiKin", "PubDec任意車両免責"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenSharyoShurui", "PubInt任意車両種類"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenTaijinShurui", "PubInt任意対人種類"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenTaibutsuShurui", "PubInt任意対物種類"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenTojoshaKin", "PubDec任意搭乗者保険金"}, _
        {"TblDtShahanSubShokeihi", "NiniHokenTojoshaShurui", "PubInt任意搭乗者種類"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiKazeiYobiNm1", "PubStrShokeihiKazeiYobiNm1"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiKazeiYobiKin1", "PubDecShokeihiKazeiYobiKin1"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiKazeiYobiNm2", "PubStrShokeihiKazeiYobiNm2"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiKazeiYobiKin2", "PubDecShokeihiKazeiYobiKin2"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiKazeiYobiNm3", "PubStrShokeihiKazeiYobiNm3"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiKazeiYobiKin3", "PubDecShokeihiKazeiYobiKin3"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiKazeiYobiNm4", "PubStrShokeihiKazeiYobiNm4"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiKazeiYobiKin4", "PubDecShokeihiKazeiYobiKin4"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiHiKazeiYobiNm1", "PubStr非課税他1名称"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiHiKazeiYobiKin1", "PubDec非課税他1"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiHiKazeiYobiNm2", "PubStr非課税他2名称"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiHiKazeiYobiKin2", "PubDec非課税他2"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiHiKazeiYobiNm3", "PubStr非課税他3名称"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiHiKazeiYobiKin3", "PubDec非課税他3"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiHiKazeiYobiNm4", "PubStr非課税他4名称"}, _
        {"TblDtShahanSubShokeihi", "ShokeihiHiKazeiYobiKin4", "PubDec非課税他4"}, _
        {"TblDtShahanSubFuzoku", "FusokuhinCD", "PubStrFusokuhinCD"}, _
        {"TblDtShahanSubFuzoku", "FusokuhinNm", "PubStrFusokuhinNm"}, _
        {"TblDtShahanSubFuzoku", "FusokuhinSU", "PubStrFusokuhinSU"}, _
        {"TblDtShahanSubFuzoku", "FusokuhinUnitPrice", "PubStrFusokuhinUnitPrice"}, _
        {"TblDtShahanSubFuzoku", "FusokuhinMeisaiKin", "PubStrFusokuhinMeisaiKin"}, _
        {"TblDtShahanSubFuzokuT", "FusokuhinCD", "PubStrFusokuhinCD"}, _
        {"TblDtShahanSubFuzokuT", "FusokuhinNm", "PubStrFusokuhinNm"}, _
        {"TblDtShahanSubFuzokuT", "FusokuhinSU", "PubStrFusokuhinSU"}, _
        {"TblDtShahanSubFuzokuT", "FusokuhinUnitPrice", "PubStrFusokuhinUnitPrice"}, _
        {"TblDtShahanSubFuzokuT", "FusokuhinMeisaiKin", "PubStrFusokuhinMeisaiKin"}, _
        {"TblDtShahanSubFuzoku", "FusokuGenkaUnit", "PubStrFusokuGenkaUnit"}, _
        {"TblDtShahanSubFuzoku", "FusokuGenkaKei", "PubStrFusokuGenkaKei"}, _
        {"TblDtShahanSubFuzoku", "FusokuGenkaTotal", "PubStrFusokuGenkaTotal"}, _
        {"TblDtShahanSubFuzokuT", "FusokuGenkaUnit", "PubStrFusokuGenkaUnitT"}, _
        {"TblDtShahanSubFuzokuT", "FusokuGenkaKei", "PubStrFusokuGenkaKeiT"}, _
        {"TblDtShahanSubFuzokuT", "FusokuGenkaTotal", "PubStrFusokuGenkaTotalT"}}

    '車販データの表（どれも OrderNo ごとに 1 行）
    Private Shared ReadOnly ObjStrTables As String() = { _
        "TblDtShahanMain", "TblDtShahanSubSaleCar", "TblDtShahanSubNotes", "TblDtShahanSubKappu", _
        "TblDtShahanSubShokeihi", "TblDtShahanSubFuzoku", "TblDtShahanSubFuzokuT"}

    Private Sub faMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The mode is captured once at load. FormClosed uses this copy, so a later change to
        ' PubIntCtrl002 does not change where the form returns.
        ObjIntMode = PubIntCtrl002

        '消費税設定を読み、作業領域を初期化
        Call f_SetTax.S_LoadTaxSetting()
        ' This runs before any read, so a new deal, or one that P_ShahanRead cannot find, starts
        ' from a freshly initialised slot 1.
        Call S_WorkInit(1)

        ' Modes 1 and 32 start empty. Modes 0, 2 and 31 load the chosen deal, then clear its
        ' number so that saving creates a new one. Every other mode, including 3, 4 and 11 from
        ' the list, edits the chosen deal in place with PubIntJobMode 3.
        Select Case ObjIntMode
            Case 1, 32
                '新規（1:見積, 32:注文）
                PubIntJobMode = 2
                ' A new order gets today's date as its order date; a new estimate keeps the dates
                ' as S_WorkInit left them.
                If ObjIntMode = 32 Then PubStr注文日付(1) = MjComStringProc.P_DateFormat(4, Date.Today)
            Case 0, 2, 31
                '一覧で選択された№を元に新規（0:見積コピー, 2:見積から注文, 31:注文コピー）。保存で新しい№
                PubIntJobMode = 2
                ' On failure the message is shown, but the form still opens, holding whatever the
                ' read put into slot 1 on top of the initialised values.
                If P_ShahanRead(Trim(PubStrSelectIndex1 & "")) = False Then
                    MsgBox("車販データが見つかりません。", MsgBoxStyle.Exclamation)
                End If
                ' With the number blank, P_ShahanSave takes MAX(OrderNo) + 1 instead of replacing
                ' the source deal.
                PubStr_OrderNo(1) = ""
                ' Mode 0 is an estimate copy and stamps the estimate date, while modes 2 and 31
                ' stamp the order date. The other date keeps the value read from the source deal.
                If ObjIntMode = 0 Then
                    PubStr見積日付(1) = MjComStringProc.P_DateFormat(4, Date.Today)
                Else
                    PubStr注文日付(1) = MjComStringProc.P_DateFormat(4, Date.Today)
                End If
            Case Else
                '変更・参照（選択された№）
                PubIntJobMode = 3
                ' As above, a failed read still opens the form, now in edit mode, with
                ' PubStr_OrderNo unchanged.
                If P_ShahanRead(Trim(PubStrSelectIndex1 & "")) = False Then
                    MsgBox("車販データが見つかりません。", MsgBoxStyle.Exclamation)
                End If
        End Select

        ' Modes 32, 4, 2 and 31 are titled as orders, and every other mode, including 3 and 11, as
        ' an estimate. S_ShowCaption reads Me.Text, so the title must be set before that call.
        If ObjIntMode = 32 Or ObjIntMode = 4 Or ObjIntMode = 2 Or ObjIntMode = 31 Then
            Me.Text = "車販注文データ"
        Else
            Me.Text = "車販見積データ"
        End If

        ' The loaded or initialised work area is put on screen before the caption is built from
        ' the order number.
        Call S_SetForm_fMainFrmWork()
        Call S_ShowCaption()

    End Sub

    Private Sub faMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '開いた画面は開く前に隠れているので、閉じたらそこに戻る：一覧が開いた変更・照会（3, 4, 11）は一覧
        '（選択の前に一覧を空にしている。F1 で表示し直す）、ほかはメニュー
        Dim Frm As Form
        ' ToList takes a snapshot of the open forms before any of them is shown.
        For Each Frm In Application.OpenForms.Cast(Of Form)().ToList()
            If ObjIntMode = 3 Or ObjIntMode = 4 Or ObjIntMode = 11 Then
                If TypeOf Frm Is ComFrmDtShahanLine Then Frm.Show()
            ElseIf TypeOf Frm Is faMainMenu Then
                Frm.Show()
            End If
        Next Frm
        '次に開くときは新しい画面で Load から始める
        Me.Dispose()
    End Sub

    '顧客欄は faMain で直接入力する（作業領域へ写す）
    Private Sub S_CustomerToWork()
        ' Everything goes into slot 1, the slot that S_WorkInit(1) prepared and that P_ShahanSave
        ' writes.
        PubStrW氏名(1) = txtCustomerName.Text
        PubStrCutomerPostNo(1) = txtCustomerPostNo.Text
        PubStrCutomerPrefName(1) = txtCustomerAdress1.Text
        PubStrCutomerCityName(1) = txtCustomerAdress2.Text
        PubStrCutomerTelNo(1) = txtCustomerTel.Text
        PubStrCutomerTel_FaxNo(1) = txtCustomerFax.Text
        PubStr車名(1) = txtCarShamei.Text
        PubStr車種(1) = txtCarShashu.Text
    End Sub

    '画面 → 作業領域 → 再計算
    Friend Sub S_FormToWork()
        ' S_WorkSetFrmMainForm runs both before and after S_ReCalc_fMain. The customer fields are
        ' copied in between so the recalculation sees them, and the second call repeats the first
        ' once the recalculation is done.
        Call S_WorkSetFrmMainForm()
        Call S_CustomerToWork()
        Call S_ReCalc_fMain(False)
        Call S_WorkSetFrmMainForm()
    End Sub

    Private Sub S_ShowCaption()
        ' For a new deal the number is blank, so the caption is "№ " followed by the full-width
        ' space and the title. After a save it shows the assigned number.
        lblCaption.Text = "№ " & PubStr_OrderNo(1) & "　" & Me.Text
    End Sub

    Private Sub CmdSubForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CmdSalecar.Click, CmdTradein.Click, CmdAccessories.Click, CmdShokeihi.Click, CmdKappu.Click

        ' The work area is brought up to date first, so the sub-form opens on the values currently
        ' on screen.
        Call S_FormToWork()
        ' One handler serves the five buttons and matches them by control name. Each sub-form
        ' opens modally, so the lines below run only after it closes.
        Select Case CType(sender, Control).Name
            Case CmdSalecar.Name : fSalecar.ShowDialog()
            Case CmdTradein.Name : fTradein.ShowDialog()
            Case CmdAccessories.Name : fAccessories.ShowDialog()
            Case CmdShokeihi.Name : fShokeihi.ShowDialog()
            Case CmdKappu.Name : fKappu.ShowDialog()
        End Select
        '子画面が作業領域を書き換えたので画面に戻す
        Call S_SetForm_fMainFrmWork()
        ' The recalculation runs after the values are back on screen, so the totals include the
        ' sub-form's changes.
        Call S_ReCalc_fMain(False)
        ' Focus comes back to this form after the modal sub-form closes.
        Me.Activate()
    End Sub

    Private Sub CmdRecalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRecalc.Click
        ' S_FormToWork recalculates the work area, and the next call shows the recalculated
        ' values.
        Call S_FormToWork()
        Call S_SetForm_fMainFrmWork()
    End Sub

    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Call S_FormToWork()
        ' The caption and message update only after a successful save. On failure, P_ShahanSave
        ' has already shown its message and the number is unchanged.
        If P_ShahanSave() = True Then
            Call S_ShowCaption()
            MsgBox("保存しました。（№ " & PubStr_OrderNo(1) & "）", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub CmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CmdPrintEst.Click, CmdPrintEstAE.Click, CmdPrintEstAO.Click, CmdPrintOrd.Click
        ' Buttons map to report types by name: AE gives 1, AO gives 2, the plain estimate gives 3
        ' and the order gives 4.
        Select Case CType(sender, Control).Name
            Case CmdPrintEstAE.Name : Call S_PrintReport(1)
            Case CmdPrintEstAO.Name : Call S_PrintReport(2)
            Case CmdPrintEst.Name : Call S_PrintReport(3)
            Case CmdPrintOrd.Name : Call S_PrintReport(4)
        End Select
    End Sub

    '帳票を RptForm のプレビューで開く（1:見積AE 2:見積AO 3:見積白紙 4:注文書）
    Friend Sub S_PrintReport(ByVal InIntReportType As Integer)
        ' The work area is refreshed from the screen so the report prints what is shown, and
        ' PubIntReportType is set before RptForm opens because the report reads it.
        Call S_FormToWork()
        PubIntReportType = InIntReportType
        My.Forms.RptForm.ShowDialog()
        ' Disposing the default instance makes the next print build a new RptForm.
        My.Forms.RptForm.Dispose()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Shared Function P_WorkField(ByVal InStrName As String) As System.Reflection.FieldInfo
        ' The field is looked up by name and read with GetValue(Nothing), so every name in the
        ' map's third column must be a public shared field of MjVariable that holds an array.
        Return GetType(MjVariable).GetField(InStrName)
    End Function

    '日付の列（TblDtShahanMain の DateEstimate / DateOrder）
    Private Shared Function P_IsDateColumn(ByVal InIntMap As Integer) As Boolean
        ' The match is on the column name alone; in the map, only the two TblDtShahanMain entries
        ' use these names.
        Return ObjStrSaveMap(InIntMap, 1) = "DateEstimate" Or ObjStrSaveMap(InIntMap, 1) = "DateOrder"
    End Function

    '作業領域の配列の行数（(1) は 1 行、明細 (1, n) は n + 1 行）と、その行の列名（明細は 1 からの行番号付き）
    Private Shared Function P_WorkRows(ByVal InAry As Array) As Integer
        ' A one-dimensional work array uses only index 1, so it counts as one row. A
        ' two-dimensional array gives the length of its second dimension, for example 18 for the
        ' accessory detail.
        If InAry.Rank = 1 Then Return 1
        Return InAry.GetLength(1)
    End Function

    Private Shared Function P_WorkColumn(ByVal InIntMap As Integer, ByVal InAry As Array, ByVal InIntRow As Integer) As String
        ' Example: row 12 of an 18-row accessory array in TblDtShahanSubFuzokuT starts from 9, so
        ' 12 - 9 + 1 = 4 gives column FusokuhinCD4. Row 3 for TblDtShahanSubFuzoku starts from 0
        ' and also gives FusokuhinCD4, in the other table. Row 0 always maps to suffix 1.
        If InAry.Rank = 1 Then Return ObjStrSaveMap(InIntMap, 1)
        Return ObjStrSaveMap(InIntMap, 1) & (InIntRow - P_WorkRowFrom(InIntMap, InAry) + 1)
    End Function

    '表に入る明細の行：付属品の 18 行は 1～9 行目（付属品）が TblDtShahanSubFuzoku、10～18 行目（特別仕様）が
    'TblDtShahanSubFuzokuT の 1～9 列に入る（旧データ削除の出力が読む形）
    Private Shared Function P_WorkRowFrom(ByVal InIntMap As Integer, ByVal InAry As Array) As Integer
        ' Only 18-row arrays are split: rows 0 to 8 go to TblDtShahanSubFuzoku and rows 9 to 17 to
        ' TblDtShahanSubFuzokuT. Every other array starts at 0.
        If InAry.Rank = 2 AndAlso InAry.GetLength(1) = 18 AndAlso ObjStrSaveMap(InIntMap, 0) = "TblDtShahanSubFuzokuT" Then Return 9
        Return 0
    End Function

    Private Shared Function P_WorkRowTo(ByVal InIntMap As Integer, ByVal InAry As Array) As Integer
        ' An 18-row array yields nine rows per table, either 0 to 8 or 9 to 17. Other arrays yield
        ' all their rows, and a one-dimensional array gives a single pass with row 0.
        If InAry.Rank = 2 AndAlso InAry.GetLength(1) = 18 Then Return P_WorkRowFrom(InIntMap, InAry) + 8
        Return P_WorkRows(InAry) - 1
    End Function

    '車販データの読込（ObjStrTables の各表 → 作業領域の 1 番）
    Friend Function P_ShahanRead(ByVal InStrOrderNo As String) As Boolean
        Dim IntCnt As Integer
        Dim IntRow As Integer
        Dim BlnFound As Boolean = False
        Dim StrTable As String
        Dim BlnOpenDB As Boolean = False      'ここで開いたときだけ閉じる（一覧が開いたままのこともある）

        ' A non-numeric number returns before the database is touched and leaves the work area as
        ' it is.
        If IsNumeric(InStrOrderNo) = False Then Return False
        ' The connection is opened here only if it is not already open, and BlnOpenDB records that
        ' this call must close it.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then Return False
            BlnOpenDB = True
        End If
        Try
            For Each StrTable In ObjStrTables
                ' The table name comes from the fixed list; only the order number is a parameter,
                ' converted with CInt.
                Dim Com1 As New OleDbCommand("SELECT * FROM " & StrTable & " WHERE OrderNo = ?", PubCnDat)
                Com1.Parameters.Add(New OleDbParameter("OrderNo", CInt(InStrOrderNo)))
                Dim Dr As OleDbDataReader = Com1.ExecuteReader()
                ' Only the first matching row is read. A table with no row for this number leaves
                ' its fields at their current work values.
                If Dr.Read() Then
                    ' Only the main table decides success, so rows found in the sub-tables alone
                    ' do not make the read succeed.
                    If StrTable = "TblDtShahanMain" Then BlnFound = True
                    For IntCnt = 0 To ObjStrSaveMap.GetUpperBound(0)
                        If ObjStrSaveMap(IntCnt, 0) = StrTable Then
                            Dim Fld As System.Reflection.FieldInfo = P_WorkField(ObjStrSaveMap(IntCnt, 2))
                            Dim Ary As Array = CType(Fld.GetValue(Nothing), Array)
                            ' The row range comes from P_WorkRowFrom and P_WorkRowTo, so an 18-row
                            ' accessory array fills rows 0 to 8 from TblDtShahanSubFuzoku and rows
                            ' 9 to 17 from TblDtShahanSubFuzokuT.
                            For IntRow = P_WorkRowFrom(IntCnt, Ary) To P_WorkRowTo(IntCnt, Ary)
                                Dim ObjVal As Object = Dr(P_WorkColumn(IntCnt, Ary, IntRow))
                                If IsDBNull(ObjVal) Then
                                    ' A null column becomes "" for string arrays and 0 for all
                                    ' others before the conversion.
                                    If Ary.GetType().GetElementType() Is GetType(String) Then ObjVal = "" Else ObjVal = 0
                                End If
                                '見積日付・注文日付は画面の和暦（R08/12/15）に戻す
                                If P_IsDateColumn(IntCnt) Then ObjVal = MjComStringProc.P_DateFormat2(CStr(ObjVal), 2)
                                ' ChangeType converts the column value to the array's element
                                ' type, for example a stored number into a Decimal element. A
                                ' value that cannot be converted throws, and the Finally block
                                ' still runs.
                                ObjVal = Convert.ChangeType(ObjVal, Ary.GetType().GetElementType())
                                ' Single values go to index 1, and detail values go to (1, row).
                                If Ary.Rank = 1 Then Ary.SetValue(ObjVal, 1) Else Ary.SetValue(ObjVal, 1, IntRow)
                            Next IntRow
                        End If
                    Next IntCnt
                End If
                Dr.Close()
            Next StrTable
            ' The number is recorded only when the main row exists, so a failed read leaves
            ' PubStr_OrderNo as it was.
            If BlnFound Then PubStr_OrderNo(1) = InStrOrderNo
        Finally
            ' There is no Catch, so an exception reaches the caller after a connection opened here
            ' is closed.
            If BlnOpenDB = True Then Call S_JetMdbCloseDataMdb()
        End Try
        Return BlnFound
    End Function

    '車販データの保存（№が空なら採番して追加、あれば置き換え）
    Friend Function P_ShahanSave() As Boolean
        Dim IntCnt As Integer
        Dim IntRow As Integer
        Dim IntOrderNo As Integer
        Dim StrTable As String
        Dim BlnOpenDB As Boolean = False      'ここで開いたときだけ閉じる（一覧が開いたままのこともある）

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then Return False
            BlnOpenDB = True
        End If
        Dim Tran As OleDbTransaction = Nothing
        Try
            ' A numeric number means the deal is replaced under the same number; a blank one means
            ' a new deal.
            If IsNumeric(PubStr_OrderNo(1)) Then
                IntOrderNo = CInt(PubStr_OrderNo(1))
            Else
                ' The new number is read before the transaction begins. An empty table returns
                ' Null and numbering starts at 1; otherwise the number is one more than the
                ' highest, for example 41 after 40.
                Dim ComNo As New OleDbCommand("SELECT MAX(OrderNo) FROM TblDtShahanMain", PubCnDat)
                Dim ObjMax As Object = ComNo.ExecuteScalar()
                If IsDBNull(ObjMax) OrElse ObjMax Is Nothing Then IntOrderNo = 1 Else IntOrderNo = CInt(ObjMax) + 1
            End If

            ' All the deletes and inserts share this transaction, so a failure in any table undoes
            ' every table.
            Tran = PubCnDat.BeginTransaction()
            For Each StrTable In ObjStrTables
                ' Each table's row is deleted and inserted again rather than updated, so a
                ' replaced deal gets a complete new row built from the work area.
                Dim ComDel As New OleDbCommand("DELETE FROM " & StrTable & " WHERE OrderNo = ?", PubCnDat, Tran)
                ComDel.Parameters.Add(New OleDbParameter("OrderNo", IntOrderNo))
                ComDel.ExecuteNonQuery()

                Dim StrCols As String = "OrderNo"
                Dim StrVals As String = "?"
                Dim ComIns As New OleDbCommand()
                ' OleDb parameters are positional and matched to the "?" marks, so each Add must
                ' follow the order of the columns appended to StrCols, starting with OrderNo.
                ComIns.Parameters.Add(New OleDbParameter("OrderNo", IntOrderNo))
                For IntCnt = 0 To ObjStrSaveMap.GetUpperBound(0)
                    If ObjStrSaveMap(IntCnt, 0) = StrTable Then
                        Dim Ary As Array = CType(P_WorkField(ObjStrSaveMap(IntCnt, 2)).GetValue(Nothing), Array)
                        For IntRow = P_WorkRowFrom(IntCnt, Ary) To P_WorkRowTo(IntCnt, Ary)
                            Dim ObjVal As Object
                            If Ary.Rank = 1 Then ObjVal = Ary.GetValue(1) Else ObjVal = Ary.GetValue(1, IntRow)
                            ' Nothing becomes "", so a slot that was never set is still written as
                            ' an empty value.
                            If ObjVal Is Nothing Then ObjVal = ""
                            '見積日付・注文日付は列と他の読み手の形（yyyy/MM/dd）で保存する
                            If P_IsDateColumn(IntCnt) Then ObjVal = MjComStringProc.P_DateFormat2(CStr(ObjVal), 0)
                            StrCols = StrCols & ", " & P_WorkColumn(IntCnt, Ary, IntRow)
                            StrVals = StrVals & ", ?"
                            ComIns.Parameters.Add(New OleDbParameter(P_WorkColumn(IntCnt, Ary, IntRow), ObjVal))
                        Next IntRow
                    End If
                Next IntCnt
                If StrTable = "TblDtShahanMain" Then
                    ' The main table also gets the literal '0' for DeleteFlg plus the audit
                    ' columns. Both dates are Now and both users are the current id, so replacing
                    ' a deal also resets its creation date and user.
                    StrCols = StrCols & ", DeleteFlg, CreateDay, CreateUser, UpdateDay, UpdateUser"
                    StrVals = StrVals & ", '0', ?, ?, ?, ?"
                    ComIns.Parameters.Add(New OleDbParameter("CreateDay", Now))
                    ComIns.Parameters.Add(New OleDbParameter("CreateUser", PubStrUserId & ""))
                    ComIns.Parameters.Add(New OleDbParameter("UpdateDay", Now))
                    ComIns.Parameters.Add(New OleDbParameter("UpdateUser", PubStrUserId & ""))
                End If
                ' The statement is built only after every parameter has been added, and is then
                ' bound to the open connection and the transaction.
                ComIns.CommandText = "INSERT INTO " & StrTable & " (" & StrCols & ") VALUES (" & StrVals & ")"
                ComIns.Connection = PubCnDat
                ComIns.Transaction = Tran
                ' Each table gets exactly one INSERT, holding OrderNo and every map entry that
                ' names that table.
                ComIns.ExecuteNonQuery()
            Next StrTable
            Tran.Commit()
            ' The work area takes the number only after Commit, so a failed save leaves a new deal
            ' without a number and a retry numbers it again.
            PubStr_OrderNo(1) = CStr(IntOrderNo)
            Return True
        Catch ex As Exception
            ' Tran is Nothing when the failure comes before BeginTransaction, for example in the
            ' MAX query, and then there is nothing to roll back.
            If Not Tran Is Nothing Then Tran.Rollback()
            MsgBox("保存できませんでした。" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' Only a connection that this call opened is closed here.
            If BlnOpenDB = True Then Call S_JetMdbCloseDataMdb()
        End Try
    End Function

End Class
