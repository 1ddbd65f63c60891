Partial Module MjVariable
    '**************************************************
    '* Name :    MjVariable.bas
    '* Remarks : システム依存設定
    '**************************************************
#Region "モジュール変数"

    ''' <summary>
    ''' Resets one document slot to its starting values. Every per-slot array must already be
    ''' allocated with an upper bound of at least InIntTargetIndex; otherwise the first access
    ''' throws. If a later line throws, the lines before it have already been reset, so the slot is
    ''' left half cleared. The loops below also need a second dimension reaching 17 for the item
    ''' arrays and 8 for the cost arrays.
    ''' </summary>
    Public Sub S_WorkInit(ByVal InIntTargetIndex As Integer)

        ' Both reset loops share this counter. Each loop starts it again from 0, so no value
        ' carries from the item loop into the cost loop.
        Dim IntLoopCounter As Integer
        ' Holds the text returned by P_GetTransTblMfCarEtc(100, 1, 3). That text decides the
        ' starting 分割払種類 further down and is not read after that decision.
        Dim StrOrderDate As String

        '*一応、受注額明細削除

        For IntLoopCounter = 0 To 17
            ' Clears eighteen item rows, indexes 0 through 17, for the slot. The name gets an
            ' empty string, while the code, quantity, unit price and line amount get 0.
            PubStrFusokuhinNm(InIntTargetIndex, IntLoopCounter) = ""
            PubStrFusokuhinCD(InIntTargetIndex, IntLoopCounter) = 0
            PubStrFusokuhinSU(InIntTargetIndex, IntLoopCounter) = 0
            PubStrFusokuhinUnitPrice(InIntTargetIndex, IntLoopCounter) = 0
            PubStrFusokuhinMeisaiKin(InIntTargetIndex, IntLoopCounter) = 0

        Next IntLoopCounter

        '<<原価・粗利
        For IntLoopCounter = 0 To 8

            ' Reset to the text "0" rather than an empty string, so the slot holds numeric text
            ' after a reset.
            PubStrFusokuGenkaUnit(InIntTargetIndex, IntLoopCounter) = "0"
            ' Covers nine rows, indexes 0 through 8. Each row has four cost values: unit and
            ' total, plus their T counterparts.
            PubStrFusokuGenkaKei(InIntTargetIndex, IntLoopCounter) = "0"
            PubStrFusokuGenkaUnitT(InIntTargetIndex, IntLoopCounter) = "0"
            PubStrFusokuGenkaKeiT(InIntTargetIndex, IntLoopCounter) = "0"

        Next IntLoopCounter

        ' The two cost totals use the same "0" text form as the rows above, so they match the
        ' cleared rows.
        PubStrFusokuGenkaTotal(InIntTargetIndex) = "0"
        PubStrFusokuGenkaTotalT(InIntTargetIndex) = "0"


        ' S_SetForm_fMainFrmWork reads slot 1 only. Only a reset of slot 1 changes what that
        ' routine puts on faMain; resetting any other slot only changes stored data.
        PubStr_OrderNo(InIntTargetIndex) = ""
        ' Only the estimate date is filled with today's date; the order date stays empty.
        PubStr見積日付(InIntTargetIndex) = MjComStringProc.P_DateFormat(4, Date.Today)
        ' S_SetForm_fMainFrmWork formats a date only when its text is not blank. This empty order
        ' date therefore shows as an empty box and is never passed to P_DateFormat.
        PubStr注文日付(InIntTargetIndex) = ""
        ' The starting code comes from P_GetPrintMarginInfo(10). On display, a numeric code goes
        ' through P_TransComboConst_ShinChu to become a name, and any other text is shown as it
        ' is.
        PubStr新中区分(InIntTargetIndex) = MjComTranslator.P_GetPrintMarginInfo(10)

        PubInt参照車両KEY(InIntTargetIndex) = 0
        PubStr車名(InIntTargetIndex) = ""
        PubStr車種(InIntTargetIndex) = ""
        PubStrグレード(InIntTargetIndex) = ""
        PubStr型式(InIntTargetIndex) = ""
        PubStr装備品(InIntTargetIndex) = ""
        PubIntドア(InIntTargetIndex) = 0
        PubDblSoHaikiryo1(InIntTargetIndex) = "0.00"
        ' With the view text empty, the display falls back to the numeric volume, and a volume of
        ' 0 leaves the box blank. A freshly reset slot therefore shows no engine size.
        PubStrSoHaikiryoView1(InIntTargetIndex) = ""
        ' Both unit fields take the same lookup, P_TransGetInitTblMfCarEtc(1), so the two volumes
        ' start with the same unit.
        PubStrHaikiryoUnit1(InIntTargetIndex) = MjComTranslator.P_TransGetInitTblMfCarEtc(1)
        PubDblSoHaikiryo2(InIntTargetIndex) = "0.00"
        PubStrSoHaikiryoView2(InIntTargetIndex) = ""
        PubStrHaikiryoUnit2(InIntTargetIndex) = MjComTranslator.P_TransGetInitTblMfCarEtc(1)
        PubStr変速器(InIntTargetIndex) = ""
        PubStr陸運局(InIntTargetIndex) = ""
        PubStr番号1(InIntTargetIndex) = ""
        PubStr記号(InIntTargetIndex) = ""
        PubStr番号2(InIntTargetIndex) = ""
        PubStr仕様区分(InIntTargetIndex) = ""
        ' These three codes start at "2" instead of blank.
        PubStr点検記録簿有無(InIntTargetIndex) = "2"
        PubStrShuHukuUmu(InIntTargetIndex) = "2"                '台帳記載事項証明書
        ' Era "2" is numeric, so the display passes 2 to P_TransComboConst_Gengo(2, 2). That is
        ' the same call it makes for the letter "H".
        PubStr元号(InIntTargetIndex) = "2"
        PubStrNenshiki_Keishiki(InIntTargetIndex) = ""
        PubStr車台番号(InIntTargetIndex) = ""
        PubStr希望納期(InIntTargetIndex) = ""
        ' An empty distance fails IsNumeric in the display, which then leaves the box empty
        ' instead of formatting it with "#,##0".
        PubStrSokoKyori(InIntTargetIndex) = ""
        PubStr塗色(InIntTargetIndex) = ""
        PubStr車検有効期限(InIntTargetIndex) = ""

        ' Money fields restart at 0. The display formats each one with "#,##0", so they show as
        ' "0" rather than blank.
        PubDecSharyoHontaiKin(InIntTargetIndex) = 0
        PubStr予備1(InIntTargetIndex) = ""
        PubDecYobi1Kin(InIntTargetIndex) = 0
        ' Each tax rate below takes the module rate in force at the moment of the reset.
        PubDblSharyoHontaiTaxRitsu(InIntTargetIndex) = PubCDbl税率
        PubDecSahryoHontaiKazeiTaishoKin(InIntTargetIndex) = 0
        PubDecSharyoHontaiTaxKin(InIntTargetIndex) = 0

        PubDblFuzokuhinTaxRitsu(InIntTargetIndex) = PubCDbl税率
        PubDecFuzokuhinKin(InIntTargetIndex) = 0
        PubDecFuzokuhinTaxKin(InIntTargetIndex) = 0

        PubDblTokubetsuTaxRitsu(InIntTargetIndex) = PubCDbl税率
        PubDecTokubetsuKin(InIntTargetIndex) = 0
        PubDecTokubetsuTaxKin(InIntTargetIndex) = 0

        PubStr予備2(InIntTargetIndex) = ""
        PubDecYobi2Money(InIntTargetIndex) = 0
        PubDecYobi2TaxKin(InIntTargetIndex) = 0
        PubDblYobi2TaxRitsu(InIntTargetIndex) = PubCDbl税率

        PubDecGenkinHanbaiKakakuKin(InIntTargetIndex) = 0
        PubDecKensaTorokuDaikoHiyo(InIntTargetIndex) = 0
        PubDecShakoShomeiDaikoHiyo(InIntTargetIndex) = 0
        PubDecNoshaHiyo(InIntTargetIndex) = 0
        PubDecShitadorishaDaikoHiyo(InIntTargetIndex) = 0
        PubDecShitadoriSateiryo(InIntTargetIndex) = 0

        PubDecShokeihiKazeiYobiKin1(InIntTargetIndex) = 0
        PubStrShokeihiKazeiYobiNm2(InIntTargetIndex) = ""
        PubDecShokeihiKazeiYobiKin2(InIntTargetIndex) = 0
        PubStrShokeihiKazeiYobiNm3(InIntTargetIndex) = ""
        PubDecShokeihiKazeiYobiKin3(InIntTargetIndex) = 0
        PubStrShokeihiKazeiYobiNm4(InIntTargetIndex) = ""
        PubDecShokeihiKazeiYobiKin4(InIntTargetIndex) = 0
        PubStrShokeihiKazeiYobiNm1(InIntTargetIndex) = ""

        PubDblShohiyouKazeiTaxRitsu(InIntTargetIndex) = PubCDbl税率
        PubDecShohiyoKazeiTaxKin(InIntTargetIndex) = 0
        PubDecShohiyoKazeiTotalKin(InIntTargetIndex) = 0

        PubDec検査登録(InIntTargetIndex) = 0
        PubDec車庫証明(InIntTargetIndex) = 0
        PubDec下取車預法定費用(InIntTargetIndex) = 0

        PubStr非課税他1名称(InIntTargetIndex) = ""
        PubDec非課税他1(InIntTargetIndex) = 0
        PubStr非課税他2名称(InIntTargetIndex) = ""
        PubDec非課税他2(InIntTargetIndex) = 0
        PubStr非課税他3名称(InIntTargetIndex) = ""
        PubDec非課税他3(InIntTargetIndex) = 0
        PubStr非課税他4名称(InIntTargetIndex) = ""
        PubDec非課税他4(InIntTargetIndex) = 0
        PubDecShohiyoHikazeiTotalKin(InIntTargetIndex) = 0
        PubInt自動車税開始月(InIntTargetIndex) = 0
        PubDec自動車税額(InIntTargetIndex) = 0
        PubDec自動車取得税(InIntTargetIndex) = 0
        PubStrShutokuzeiName(InIntTargetIndex) = ""
        PubDec自動車重量税(InIntTargetIndex) = 0
        PubDec下取車未納自動車税(InIntTargetIndex) = 0
        PubDec自賠責保険料(InIntTargetIndex) = 0
        PubDec自賠責保険月数(InIntTargetIndex) = 0

        PubDecJAF(InIntTargetIndex) = 0

        PubStr任意保険種類(InIntTargetIndex) = ""
        PubDec任意車両免責(InIntTargetIndex) = 0
        PubInt任意車両種類(InIntTargetIndex) = 0
        PubDec任意車両保険金(InIntTargetIndex) = 0
        PubStr任意保険年齢(InIntTargetIndex) = ""

        PubStr任意対人区分(InIntTargetIndex) = ""
        PubInt任意対人種類(InIntTargetIndex) = 0
        PubDec任意対人保険金(InIntTargetIndex) = 0

        PubStr任意対物区分(InIntTargetIndex) = ""
        PubDec任意対物免責(InIntTargetIndex) = 0
        PubInt任意対物種類(InIntTargetIndex) = 0
        PubDec任意対物保険金(InIntTargetIndex) = 0

        PubInt任意搭乗者種類(InIntTargetIndex) = 0
        PubDec任意搭乗者保険金(InIntTargetIndex) = 0
        PubDecW任意保険金合計(InIntTargetIndex) = 0
        PubDecShohiyoAllTotalKin(InIntTargetIndex) = 0
        PubDecTaxAllTotalKin(InIntTargetIndex) = 0

        ' With the grand total and total tax both at 0, the display's tax-inclusive total reads 0.
        ' Its 過不足 label then equals the payment total, which is also reset to 0 below.
        PubDecSogokeiKin(InIntTargetIndex) = 0
        PubDecW現金(InIntTargetIndex) = 0
        PubDecW申込金(InIntTargetIndex) = 0
        ' An empty deposit date leaves txtDateRequest blank rather than being formatted.
        PubStr申込金日付(InIntTargetIndex) = ""
        PubDecW下取車査定額(InIntTargetIndex) = 0
        PubDecW下取車価格(InIntTargetIndex) = 0
        ' With "0", the display leaves CmdNebikiShitadori alone. Only a different code together
        ' with 税処理 1 disables the button.
        PubStr課税事業者区分(InIntTargetIndex) = "0"
        PubDecShitadorishaTaxKin(InIntTargetIndex) = 0
        PubDecW下取車残債額(InIntTargetIndex) = 0
        PubDecW頭金合計(InIntTargetIndex) = 0
        PubDecW割賦元金(InIntTargetIndex) = 0
        PubDecW割賦手数料(InIntTargetIndex) = 0

        PubStrW支払条件予備(InIntTargetIndex) = ""
        ' A budget of 0 is formatted as "0" in txtGoyosanKin. The display then finds that CDbl of
        ' that text is 0 and shows 0 for the shortfall instead of subtracting.
        PubDecWご予算(InIntTargetIndex) = 0
        PubDecW支払金合計(InIntTargetIndex) = 0
        PubIntW支払回数(InIntTargetIndex) = 0
        ' The fee rate is reset with a Double literal. The amounts and counts of the split-payment
        ' plan below also start at 0.
        PubDblW手数料率(InIntTargetIndex) = 0.0#
        PubDecW第1回分割支払金(InIntTargetIndex) = 0
        PubIntW第1回分割支払回数(InIntTargetIndex) = 0
        PubDecW第2回分割支払金(InIntTargetIndex) = 0
        PubIntW第2回分割支払回数(InIntTargetIndex) = 0
        PubDecW賞与月加算分割支払金(InIntTargetIndex) = 0
        PubIntW賞与月加算分割支払回数(InIntTargetIndex) = 0
        PubStrW支払方法区分(InIntTargetIndex) = ""
        ' The lookup result is used only if it reads as a number; anything else falls back to 1.
        StrOrderDate = MjComTranslator.P_GetTransTblMfCarEtc(100, 1, 3)
        ' Appending a space before trimming turns a Nothing result into an empty string. IsNumeric
        ' returns False for that, so the default branch is taken instead of failing on Nothing.
        If IsNumeric(Trim(StrOrderDate & Space(1))) = True Then
            ' Fix truncates toward zero, so "3.9" gives 3 and "-1.5" gives -1. A number beyond the
            ' Integer range throws on assignment.
            PubIntW分割払種類(InIntTargetIndex) = Fix(StrOrderDate)
        Else
            ' This default is used when the lookup text is blank, Nothing or not a number.
            PubIntW分割払種類(InIntTargetIndex) = 1
        End If
        PubIntW支払回数2(InIntTargetIndex) = 0
        PubStrW支払開始日付(InIntTargetIndex) = ""
        PubStrW支払満了日付(InIntTargetIndex) = ""
        PubStrW支払日(InIntTargetIndex) = 0
        PubStrW金融機関名(InIntTargetIndex) = ""
        PubStrW金融機関支店名(InIntTargetIndex) = ""
        PubIntWボーナス返済月1(InIntTargetIndex) = 0
        PubIntボーナス返済月2(InIntTargetIndex) = 0
        ' Starts at 1, not 0 like most other numeric fields here.
        PubIntW割賦計算区分(InIntTargetIndex) = 1

        PubStr下取車名(InIntTargetIndex) = ""
        PubStr下取車種(InIntTargetIndex) = ""
        ' The trade-in era starts at "0", while the main vehicle's era above starts at "2".
        PubStr下取車年式元号(InIntTargetIndex) = "0"
        PubStr下取車年式(InIntTargetIndex) = ""
        PubStr下取車型式(InIntTargetIndex) = ""
        PubStr下取車車台番号(InIntTargetIndex) = ""
        PubStr下取車陸運局(InIntTargetIndex) = ""
        PubStr下取車番号1(InIntTargetIndex) = ""
        PubStr下取車記号(InIntTargetIndex) = ""
        PubStr下取車番号2(InIntTargetIndex) = ""
        PubInt下取車走行距離(InIntTargetIndex) = 0
        PubStr下取車査定日(InIntTargetIndex) = ""
        PubStr下取車車検満了日(InIntTargetIndex) = ""
        PubStrW下取車所有者名(InIntTargetIndex) = ""
        PubStrW下取車使用者名(InIntTargetIndex) = ""

        PubStrShitadoriNenshikiMM(InIntTargetIndex) = ""
        PubStrShitadoriDateToroku(InIntTargetIndex) = ""
        PubStrShitadoriOwnewAddress(InIntTargetIndex) = ""
        PubStrShitadoriOperatorAddress(InIntTargetIndex) = ""

        PubLngShiadoriCustCarIdKey(InIntTargetIndex) = 0

        PubDblShitadoriTaxRitsu(InIntTargetIndex) = PubCDbl税率
        PubStrW下取車残債支払方法(InIntTargetIndex) = ""
        PubDecW下取車自賠責未経過額(InIntTargetIndex) = 0
        PubDecW下取車自動車税未経過額(InIntTargetIndex) = 0
        PubDecShitadoriRecycleKin(InIntTargetIndex) = 0
        PubStr下取車型式指定番号(InIntTargetIndex) = ""
        PubStr下取車類別(InIntTargetIndex) = ""

        ' The display copies the notes straight into txtBiko with no formatting.
        PubStrNotes(InIntTargetIndex) = ""

        ' The document checklist counters start at 0 for each reset slot.
        PubIntW印鑑証明書(InIntTargetIndex) = 0
        PubIntW住民票(InIntTargetIndex) = 0
        PubIntW下取車納税証明(InIntTargetIndex) = 0
        PubIntW保証人印鑑証明(InIntTargetIndex) = 0
        PubIntW自認書_承諾書(InIntTargetIndex) = 0
        PubIntW委任状(InIntTargetIndex) = 0
        PubIntW譲渡証明(InIntTargetIndex) = 0
        PubStrW担当者(InIntTargetIndex) = ""
        PubInt担当者CODE(InIntTargetIndex) = 0
        PubIntTorokuMeigiCd(InIntTargetIndex) = 0
        PubStrTorokuMeigiNm(InIntTargetIndex) = ""
        PubStrTorokuMeigiPostNo(InIntTargetIndex) = ""
        PubIntTorokuMeigiCityCd(InIntTargetIndex) = 0
        PubStrTorokuMeigiPrefName(InIntTargetIndex) = ""
        PubStrTorokuMeigiCityName(InIntTargetIndex) = ""
        PubStrTorokuMeigiChoikiName(InIntTargetIndex) = ""
        PubStrTorokuMeigiBanchi(InIntTargetIndex) = ""
        PubStrTorokuMeigiBuillName(InIntTargetIndex) = ""
        PubStrTorokuMeigiRoomNo(InIntTargetIndex) = ""

        PubIntShokaishaCd(InIntTargetIndex) = 0
        PubStrShokaishaNm(InIntTargetIndex) = ""
        PubStrShokaishaPostNo(InIntTargetIndex) = ""
        PubIntShokaishaCityCd(InIntTargetIndex) = 0
        PubStrShokaishaPrefName(InIntTargetIndex) = ""
        PubStrShokaishaCityName(InIntTargetIndex) = ""
        PubStrShokaishaChoikiName(InIntTargetIndex) = ""
        PubStrShokaishaBanchi(InIntTargetIndex) = ""
        PubStrShokaishaBuillName(InIntTargetIndex) = ""
        PubStrShokaishaRoomNo(InIntTargetIndex) = ""

        PubIntW顧客番号(InIntTargetIndex) = 0
        PubStrW氏名(InIntTargetIndex) = ""
        PubStrW氏名カナ(InIntTargetIndex) = ""
        PubStrCustomerGroupName(InIntTargetIndex) = ""
        PubStrCustomerStaffName(InIntTargetIndex) = ""
        PubStrCustomerBD(InIntTargetIndex) = ""
        PubIntCutomerCityCd(InIntTargetIndex) = 0
        PubStrCutomerChoikiName(InIntTargetIndex) = ""
        PubStrCutomerBanchi(InIntTargetIndex) = ""
        PubStrCutomerBuillName(InIntTargetIndex) = ""
        PubStrCutomerRoomNo(InIntTargetIndex) = ""
        PubStrCutomerTel_InSideNo(InIntTargetIndex) = ""
        PubStrCutomerTel_CellNo(InIntTargetIndex) = ""
        ' The display joins prefecture and city into txtCustomerAdress1, and town, lot, building
        ' and room into txtCustomerAdress2. With every part empty, both boxes come out empty.
        PubStrCutomerPostNo(InIntTargetIndex) = ""
        PubStrCutomerPrefName(InIntTargetIndex) = ""
        PubStrCutomerCityName(InIntTargetIndex) = ""
        PubStrCutomerTelNo(InIntTargetIndex) = ""
        PubStrCutomerTel_FaxNo(InIntTargetIndex) = ""

        PubStrW売上日付(InIntTargetIndex) = ""
        PubStrW割賦元金入金日付(InIntTargetIndex) = ""
        PubStr現金入金日付(InIntTargetIndex) = ""
        PubStrW入金完了日付(InIntTargetIndex) = ""
        PubStrW下取車引取日付(InIntTargetIndex) = ""

        PubStr型式指定番号(InIntTargetIndex) = ""
        PubStrW類別(InIntTargetIndex) = ""
        PubStrW割賦契約NO(InIntTargetIndex) = ""
        PubDec割賦バックマージン(InIntTargetIndex) = 0
        PubIntW賞与通常回数(InIntTargetIndex) = 0
        ' This flag is written as the text "0", while most other flags in this routine get a
        ' numeric 0.
        PubDecW現金入金有無FLG(InIntTargetIndex) = "0"
        PubStrW自動車種別(InIntTargetIndex) = ""
        PubStrW用途(InIntTargetIndex) = ""
        PubStrW自家_事業区分(InIntTargetIndex) = ""
        PubIntW最大積載量(InIntTargetIndex) = 0
        PubIntW車両総重量1(InIntTargetIndex) = 0
        PubIntW車両総重量2(InIntTargetIndex) = 0
        PubIntW車両総重量(InIntTargetIndex) = 0
        PubInt乗車定員1(InIntTargetIndex) = 0
        PubInt乗車定員2(InIntTargetIndex) = 0

        PubStrGendokiKatashiki(InIntTargetIndex) = ""
        ' These six volume and unit fields were already set near the top of the routine. The
        ' values assigned here are the ones the slot keeps, so changing only the earlier lines has
        ' no effect.
        PubDblSoHaikiryo1(InIntTargetIndex) = 0.0#
        PubStrSoHaikiryoView1(InIntTargetIndex) = ""
        PubStrHaikiryoUnit1(InIntTargetIndex) = MjComTranslator.P_TransGetInitTblMfCarEtc(1)
        PubDblSoHaikiryo2(InIntTargetIndex) = 0.0#
        PubStrSoHaikiryoView2(InIntTargetIndex) = ""
        PubStrHaikiryoUnit2(InIntTargetIndex) = MjComTranslator.P_TransGetInitTblMfCarEtc(1)

        ' Copied at reset time, so later changes to the module settings do not reach this slot
        ' until it is reset again.
        PubDbl税率(InIntTargetIndex) = PubCDbl税率
        ' The display reads slot 1's 税処理 to choose 外税計算 or 内税計算 and the heading of Label52. It
        ' reads 端数処理 to pick 切捨て, 四捨五入 or 切上げ for 0, 1 or 2.
        PubInt税処理(InIntTargetIndex) = PubPubIntC税処理
        PubInt端数処理(InIntTargetIndex) = PubIntPubIntC端数処理

        ' These four fields, and the change flag below, are shared by all slots, so resetting one
        ' slot clears them for every document.
        PubStrW作成日付 = ""
        PubStrW作成者 = ""
        PubStrW更新日付 = ""
        PubStrW更新者 = ""
        'initialize data change flg
        PubBlnChangeFlg = False
    End Sub

#End Region

End Module
