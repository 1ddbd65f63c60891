' Copies one slot's values, across the module's shared per-slot arrays, from a source index to a
' target index, so a whole slot of data can be duplicated by index alone. The routine reads only
' at the source index and writes only at the target index of arrays declared elsewhere in this
' partial module. It touches no database or file. Two-dimensional arrays are copied element by
' element over fixed ranges, and one-dimensional arrays with one assignment each. One field is
' cleared on the target rather than copied, so the target does not end up an exact duplicate of
' the source.
Partial Module MjVariable

    ''' <summary>
    ''' Overwrites slot InIntTargetIndex in place with the contents of slot InIntSourceIndex;
    ''' nothing is returned and the source slot is not changed. Both indices must be valid for the
    ''' first dimension of every array touched. Otherwise an IndexOutOfRangeException stops the copy
    ''' at that array, with no rollback: arrays handled before it are already overwritten and later
    ''' ones are untouched. Passing the same index twice, e.g. 3 and 3, turns every assignment into
    ''' a self-assignment, except the one that clears PubStrW割賦元金入金日付(3).
    ''' </summary>
    Public Sub S_WorkCopy(ByVal InIntSourceIndex As Integer, ByVal InIntTargetIndex As Integer)
        Dim IntLoopCnt As Integer
        Dim IntSIndex As Integer
        Dim IntTIndex As Integer

        ' The arguments are taken into locals, and from here on every right-hand side uses
        ' IntSIndex and every left-hand side uses IntTIndex. That split is what keeps the source
        ' slot unmodified.
        IntSIndex = InIntSourceIndex
        IntTIndex = InIntTargetIndex


        ' The bound 17 is fixed, so each of these five arrays needs a second dimension reaching at
        ' least index 17, which is 18 rows per slot. If a dimension is shorter, the loop throws
        ' partway through. If it is longer, target rows past 17 keep their old contents. Every row
        ' is copied whether or not it is filled, so a source with fewer used rows still overwrites
        ' all 18 of the target's rows.
        For IntLoopCnt = 0 To 17

            PubStrFusokuhinNm(IntTIndex, IntLoopCnt) = PubStrFusokuhinNm(IntSIndex, IntLoopCnt)
            PubStrFusokuhinCD(IntTIndex, IntLoopCnt) = PubStrFusokuhinCD(IntSIndex, IntLoopCnt)
            PubStrFusokuhinSU(IntTIndex, IntLoopCnt) = PubStrFusokuhinSU(IntSIndex, IntLoopCnt)
            PubStrFusokuhinUnitPrice(IntTIndex, IntLoopCnt) = PubStrFusokuhinUnitPrice(IntSIndex, IntLoopCnt)
            PubStrFusokuhinMeisaiKin(IntTIndex, IntLoopCnt) = PubStrFusokuhinMeisaiKin(IntSIndex, IntLoopCnt)

        Next

        ' Same pattern with a fixed bound of 8, giving 9 entries per slot for these four arrays.
        ' Each second dimension must reach index 8, and entries beyond 8 are not copied.
        For IntLoopCnt = 0 To 8

            PubStrFusokuGenkaUnit(IntTIndex, IntLoopCnt) = PubStrFusokuGenkaUnit(IntSIndex, IntLoopCnt)
            PubStrFusokuGenkaKei(IntTIndex, IntLoopCnt) = PubStrFusokuGenkaKei(IntSIndex, IntLoopCnt)

            PubStrFusokuGenkaUnitT(IntTIndex, IntLoopCnt) = PubStrFusokuGenkaUnitT(IntSIndex, IntLoopCnt)
            PubStrFusokuGenkaKeiT(IntTIndex, IntLoopCnt) = PubStrFusokuGenkaKeiT(IntSIndex, IntLoopCnt)

        Next

        ' The stored totals are copied as they stand rather than recalculated from the rows copied
        ' above. The target's totals therefore agree with its rows only if the source's did.
        PubStrFusokuGenkaTotal(IntTIndex) = PubStrFusokuGenkaTotal(IntSIndex)
        PubStrFusokuGenkaTotalT(IntTIndex) = PubStrFusokuGenkaTotalT(IntSIndex)

        ' From here on each array holds one value per slot and needs its own explicit line. The
        ' target receives the source's PubStr_OrderNo, so both slots carry the same order number
        ' afterwards. A per-slot array added to the module but not listed here keeps the target's
        ' previous value after the copy, leaving the slot mixed.
        PubStr_OrderNo(IntTIndex) = PubStr_OrderNo(IntSIndex)

        ' Each value is assigned directly, with no conversion, validation or range check. Blank,
        ' zero or out-of-range source values therefore reach the target unchanged.
        PubStr見積日付(IntTIndex) = PubStr見積日付(IntSIndex)
        PubStr注文日付(IntTIndex) = PubStr注文日付(IntSIndex)
        PubStr新中区分(IntTIndex) = PubStr新中区分(IntSIndex)
        ' Key and code values such as PubInt参照車両KEY are copied as plain values, so after the call
        ' both slots hold the same key. Nothing here generates a new one.
        PubInt参照車両KEY(IntTIndex) = PubInt参照車両KEY(IntSIndex)
        PubStr車名(IntTIndex) = PubStr車名(IntSIndex)
        PubStr車種(IntTIndex) = PubStr車種(IntSIndex)
        PubStrグレード(IntTIndex) = PubStrグレード(IntSIndex)
        PubStr型式(IntTIndex) = PubStr型式(IntSIndex)
        PubStr装備品(IntTIndex) = PubStr装備品(IntSIndex)
        PubIntドア(IntTIndex) = PubIntドア(IntSIndex)
        PubStr型式指定番号(IntTIndex) = PubStr型式指定番号(IntSIndex)
        PubStrW類別(IntTIndex) = PubStrW類別(IntSIndex)
        PubInt担当者CODE(IntTIndex) = PubInt担当者CODE(IntSIndex)
        PubStrW割賦契約NO(IntTIndex) = PubStrW割賦契約NO(IntSIndex)
        PubStrW下取車引取日付(IntTIndex) = PubStrW下取車引取日付(IntSIndex)
        PubDec割賦バックマージン(IntTIndex) = PubDec割賦バックマージン(IntSIndex)
        PubIntW賞与通常回数(IntTIndex) = PubIntW賞与通常回数(IntSIndex)
        PubDecW現金入金有無FLG(IntTIndex) = PubDecW現金入金有無FLG(IntSIndex)
        PubStrW自動車種別(IntTIndex) = PubStrW自動車種別(IntSIndex)
        PubStrW用途(IntTIndex) = PubStrW用途(IntSIndex)
        PubStrW自家_事業区分(IntTIndex) = PubStrW自家_事業区分(IntSIndex)
        PubIntW最大積載量(IntTIndex) = PubIntW最大積載量(IntSIndex)
        PubIntW車両総重量1(IntTIndex) = PubIntW車両総重量1(IntSIndex)
        PubIntW車両総重量2(IntTIndex) = PubIntW車両総重量2(IntSIndex)
        PubIntW車両総重量(IntTIndex) = PubIntW車両総重量(IntSIndex)
        PubInt乗車定員1(IntTIndex) = PubInt乗車定員1(IntSIndex)
        PubInt乗車定員2(IntTIndex) = PubInt乗車定員2(IntSIndex)
        PubStrGendokiKatashiki(IntTIndex) = PubStrGendokiKatashiki(IntSIndex)
        PubDblSoHaikiryo1(IntTIndex) = PubDblSoHaikiryo1(IntSIndex)
        PubStrSoHaikiryoView1(IntTIndex) = PubStrSoHaikiryoView1(IntSIndex)
        PubStrHaikiryoUnit1(IntTIndex) = PubStrHaikiryoUnit1(IntSIndex)
        PubDblSoHaikiryo2(IntTIndex) = PubDblSoHaikiryo2(IntSIndex)
        PubStrSoHaikiryoView2(IntTIndex) = PubStrSoHaikiryoView2(IntSIndex)
        PubStrHaikiryoUnit2(IntTIndex) = PubStrHaikiryoUnit2(IntSIndex)
        PubStr変速器(IntTIndex) = PubStr変速器(IntSIndex)
        PubStr陸運局(IntTIndex) = PubStr陸運局(IntSIndex)
        PubStr番号1(IntTIndex) = PubStr番号1(IntSIndex)
        PubStr記号(IntTIndex) = PubStr記号(IntSIndex)
        PubStr番号2(IntTIndex) = PubStr番号2(IntSIndex)
        PubStr仕様区分(IntTIndex) = PubStr仕様区分(IntSIndex)
        PubStr点検記録簿有無(IntTIndex) = PubStr点検記録簿有無(IntSIndex)
        PubStrShuHukuUmu(IntTIndex) = PubStrShuHukuUmu(IntSIndex)
        PubStr元号(IntTIndex) = PubStr元号(IntSIndex)
        PubStrNenshiki_Keishiki(IntTIndex) = PubStrNenshiki_Keishiki(IntSIndex)
        PubStr車台番号(IntTIndex) = PubStr車台番号(IntSIndex)
        PubStr希望納期(IntTIndex) = PubStr希望納期(IntSIndex)
        PubStrSokoKyori(IntTIndex) = PubStrSokoKyori(IntSIndex)
        PubStr塗色(IntTIndex) = PubStr塗色(IntSIndex)
        PubStr車検有効期限(IntTIndex) = PubStr車検有効期限(IntSIndex)
        ' The amounts, rates and tax figures in this block are copied one by one and never
        ' re-derived from each other. If the target should end up with different rates or amounts,
        ' any recalculation has to happen after this routine returns.
        PubDecSharyoHontaiKin(IntTIndex) = PubDecSharyoHontaiKin(IntSIndex)
        PubStr予備1(IntTIndex) = PubStr予備1(IntSIndex)
        PubDecYobi1Kin(IntTIndex) = PubDecYobi1Kin(IntSIndex)
        PubDblSharyoHontaiTaxRitsu(IntTIndex) = PubDblSharyoHontaiTaxRitsu(IntSIndex)
        PubDecSahryoHontaiKazeiTaishoKin(IntTIndex) = PubDecSahryoHontaiKazeiTaishoKin(IntSIndex)
        PubDecSharyoHontaiTaxKin(IntTIndex) = PubDecSharyoHontaiTaxKin(IntSIndex)
        PubDblFuzokuhinTaxRitsu(IntTIndex) = PubDblFuzokuhinTaxRitsu(IntSIndex)
        PubDecFuzokuhinKin(IntTIndex) = PubDecFuzokuhinKin(IntSIndex)
        PubDecFuzokuhinTaxKin(IntTIndex) = PubDecFuzokuhinTaxKin(IntSIndex)
        PubDblTokubetsuTaxRitsu(IntTIndex) = PubDblTokubetsuTaxRitsu(IntSIndex)
        PubDecTokubetsuKin(IntTIndex) = PubDecTokubetsuKin(IntSIndex)
        PubDecTokubetsuTaxKin(IntTIndex) = PubDecTokubetsuTaxKin(IntSIndex)
        PubStr予備2(IntTIndex) = PubStr予備2(IntSIndex)
        PubDecYobi2Money(IntTIndex) = PubDecYobi2Money(IntSIndex)
        PubDecYobi2TaxKin(IntTIndex) = PubDecYobi2TaxKin(IntSIndex)
        PubDblYobi2TaxRitsu(IntTIndex) = PubDblYobi2TaxRitsu(IntSIndex)
        PubDecGenkinHanbaiKakakuKin(IntTIndex) = PubDecGenkinHanbaiKakakuKin(IntSIndex)
        PubDecKensaTorokuDaikoHiyo(IntTIndex) = PubDecKensaTorokuDaikoHiyo(IntSIndex)
        PubDecShakoShomeiDaikoHiyo(IntTIndex) = PubDecShakoShomeiDaikoHiyo(IntSIndex)
        PubDecNoshaHiyo(IntTIndex) = PubDecNoshaHiyo(IntSIndex)
        PubDecShitadorishaDaikoHiyo(IntTIndex) = PubDecShitadorishaDaikoHiyo(IntSIndex)
        PubDecShitadoriSateiryo(IntTIndex) = PubDecShitadoriSateiryo(IntSIndex)
        PubDecShokeihiKazeiYobiKin1(IntTIndex) = PubDecShokeihiKazeiYobiKin1(IntSIndex)
        PubStrShokeihiKazeiYobiNm2(IntTIndex) = PubStrShokeihiKazeiYobiNm2(IntSIndex)
        PubDecShokeihiKazeiYobiKin2(IntTIndex) = PubDecShokeihiKazeiYobiKin2(IntSIndex)
        PubStrShokeihiKazeiYobiNm3(IntTIndex) = PubStrShokeihiKazeiYobiNm3(IntSIndex)
        PubDecShokeihiKazeiYobiKin3(IntTIndex) = PubDecShokeihiKazeiYobiKin3(IntSIndex)
        PubStrShokeihiKazeiYobiNm4(IntTIndex) = PubStrShokeihiKazeiYobiNm4(IntSIndex)
        PubDecShokeihiKazeiYobiKin4(IntTIndex) = PubDecShokeihiKazeiYobiKin4(IntSIndex)
        PubStrShokeihiKazeiYobiNm1(IntTIndex) = PubStrShokeihiKazeiYobiNm1(IntSIndex)
        PubDblShohiyouKazeiTaxRitsu(IntTIndex) = PubDblShohiyouKazeiTaxRitsu(IntSIndex)
        PubDecShohiyoKazeiTaxKin(IntTIndex) = PubDecShohiyoKazeiTaxKin(IntSIndex)
        PubDecShohiyoKazeiTotalKin(IntTIndex) = PubDecShohiyoKazeiTotalKin(IntSIndex)

        ' The order of the assignments has no effect on the result. Each line reads only the
        ' source index and writes only the target index of its own array, and no line reads a
        ' value written earlier in this method. Lines can be regrouped or reordered without
        ' changing the outcome, even when both indices are equal.
        PubDec検査登録(IntTIndex) = PubDec検査登録(IntSIndex)
        PubDec車庫証明(IntTIndex) = PubDec車庫証明(IntSIndex)
        PubDec下取車預法定費用(IntTIndex) = PubDec下取車預法定費用(IntSIndex)

        PubStr非課税他1名称(IntTIndex) = PubStr非課税他1名称(IntSIndex)
        PubDec非課税他1(IntTIndex) = PubDec非課税他1(IntSIndex)

        PubStr非課税他2名称(IntTIndex) = PubStr非課税他2名称(IntSIndex)
        PubDec非課税他2(IntTIndex) = PubDec非課税他2(IntSIndex)

        PubStr非課税他3名称(IntTIndex) = PubStr非課税他3名称(IntSIndex)
        PubDec非課税他3(IntTIndex) = PubDec非課税他3(IntSIndex)

        PubStr非課税他4名称(IntTIndex) = PubStr非課税他4名称(IntSIndex)
        PubDec非課税他4(IntTIndex) = PubDec非課税他4(IntSIndex)

        PubDecShohiyoHikazeiTotalKin(IntTIndex) = PubDecShohiyoHikazeiTotalKin(IntSIndex)

        PubInt自動車税開始月(IntTIndex) = PubInt自動車税開始月(IntSIndex)
        PubDec自動車税額(IntTIndex) = PubDec自動車税額(IntSIndex)
        PubDec自動車取得税(IntTIndex) = PubDec自動車取得税(IntSIndex)
        PubStrShutokuzeiName(IntTIndex) = PubStrShutokuzeiName(IntSIndex)
        PubDec自動車重量税(IntTIndex) = PubDec自動車重量税(IntSIndex)
        PubDec下取車未納自動車税(IntTIndex) = PubDec下取車未納自動車税(IntSIndex)
        PubDec自賠責保険料(IntTIndex) = PubDec自賠責保険料(IntSIndex)
        PubDec自賠責保険月数(IntTIndex) = PubDec自賠責保険月数(IntSIndex)
        PubDecJAF(IntTIndex) = PubDecJAF(IntSIndex)
        PubStr任意保険種類(IntTIndex) = PubStr任意保険種類(IntSIndex)
        PubDec任意車両免責(IntTIndex) = PubDec任意車両免責(IntSIndex)
        PubInt任意車両種類(IntTIndex) = PubInt任意車両種類(IntSIndex)
        PubDec任意車両保険金(IntTIndex) = PubDec任意車両保険金(IntSIndex)
        PubStr任意保険年齢(IntTIndex) = PubStr任意保険年齢(IntSIndex)
        PubStr任意対人区分(IntTIndex) = PubStr任意対人区分(IntSIndex)
        PubInt任意対人種類(IntTIndex) = PubInt任意対人種類(IntSIndex)
        PubDec任意対人保険金(IntTIndex) = PubDec任意対人保険金(IntSIndex)
        PubStr任意対物区分(IntTIndex) = PubStr任意対物区分(IntSIndex)
        PubDec任意対物免責(IntTIndex) = PubDec任意対物免責(IntSIndex)
        PubInt任意対物種類(IntTIndex) = PubInt任意対物種類(IntSIndex)
        PubDec任意対物保険金(IntTIndex) = PubDec任意対物保険金(IntSIndex)
        PubInt任意搭乗者種類(IntTIndex) = PubInt任意搭乗者種類(IntSIndex)
        PubDec任意搭乗者保険金(IntTIndex) = PubDec任意搭乗者保険金(IntSIndex)
        PubDecW任意保険金合計(IntTIndex) = PubDecW任意保険金合計(IntSIndex)
        ' These grand totals, like the ones above, are copied rather than summed from the copied
        ' components.
        PubDecShohiyoAllTotalKin(IntTIndex) = PubDecShohiyoAllTotalKin(IntSIndex)
        PubDecTaxAllTotalKin(IntTIndex) = PubDecTaxAllTotalKin(IntSIndex)
        PubDecSogokeiKin(IntTIndex) = PubDecSogokeiKin(IntSIndex)
        ' Payment fields that look related, such as PubIntW支払回数 and PubIntW支払回数2, are separate
        ' arrays with separate assignments. Each must stay listed for the target's payment data to
        ' match the source.
        PubDecW現金(IntTIndex) = PubDecW現金(IntSIndex)
        PubDecW申込金(IntTIndex) = PubDecW申込金(IntSIndex)
        PubStr申込金日付(IntTIndex) = PubStr申込金日付(IntSIndex)
        PubDecW下取車査定額(IntTIndex) = PubDecW下取車査定額(IntSIndex)
        PubDecW下取車価格(IntTIndex) = PubDecW下取車価格(IntSIndex)
        PubStr課税事業者区分(IntTIndex) = PubStr課税事業者区分(IntSIndex)
        PubDecShitadorishaTaxKin(IntTIndex) = PubDecShitadorishaTaxKin(IntSIndex)
        PubDecW下取車残債額(IntTIndex) = PubDecW下取車残債額(IntSIndex)
        PubDecW頭金合計(IntTIndex) = PubDecW頭金合計(IntSIndex)
        PubDecW割賦元金(IntTIndex) = PubDecW割賦元金(IntSIndex)
        PubDecW割賦手数料(IntTIndex) = PubDecW割賦手数料(IntSIndex)
        PubStrW支払条件予備(IntTIndex) = PubStrW支払条件予備(IntSIndex)
        PubDecWご予算(IntTIndex) = PubDecWご予算(IntSIndex)
        PubDecW支払金合計(IntTIndex) = PubDecW支払金合計(IntSIndex)
        PubIntW支払回数(IntTIndex) = PubIntW支払回数(IntSIndex)
        PubDblW手数料率(IntTIndex) = PubDblW手数料率(IntSIndex)
        PubDecW第1回分割支払金(IntTIndex) = PubDecW第1回分割支払金(IntSIndex)
        PubIntW第1回分割支払回数(IntTIndex) = PubIntW第1回分割支払回数(IntSIndex)
        PubDecW第2回分割支払金(IntTIndex) = PubDecW第2回分割支払金(IntSIndex)
        PubIntW第2回分割支払回数(IntTIndex) = PubIntW第2回分割支払回数(IntSIndex)
        PubDecW賞与月加算分割支払金(IntTIndex) = PubDecW賞与月加算分割支払金(IntSIndex)
        PubIntW賞与月加算分割支払回数(IntTIndex) = PubIntW賞与月加算分割支払回数(IntSIndex)
        PubStrW支払方法区分(IntTIndex) = PubStrW支払方法区分(IntSIndex)
        PubIntW分割払種類(IntTIndex) = PubIntW分割払種類(IntSIndex)
        PubIntW支払回数2(IntTIndex) = PubIntW支払回数2(IntSIndex)
        PubStrW支払開始日付(IntTIndex) = PubStrW支払開始日付(IntSIndex)
        PubStrW支払満了日付(IntTIndex) = PubStrW支払満了日付(IntSIndex)
        PubStrW支払日(IntTIndex) = PubStrW支払日(IntSIndex)
        PubStrW金融機関名(IntTIndex) = PubStrW金融機関名(IntSIndex)
        PubStrW金融機関支店名(IntTIndex) = PubStrW金融機関支店名(IntSIndex)
        PubIntWボーナス返済月1(IntTIndex) = PubIntWボーナス返済月1(IntSIndex)
        PubIntボーナス返済月2(IntTIndex) = PubIntボーナス返済月2(IntSIndex)
        PubIntW割賦計算区分(IntTIndex) = PubIntW割賦計算区分(IntSIndex)

        ' The 下取車 fields down to PubStr下取車類別 are copied unconditionally. The copy does not depend
        ' on any flag or on whether the source fields are filled, so whatever the source holds
        ' there replaces the target's values.
        PubStr下取車名(IntTIndex) = PubStr下取車名(IntSIndex)
        PubStr下取車種(IntTIndex) = PubStr下取車種(IntSIndex)
        PubStr下取車年式元号(IntTIndex) = PubStr下取車年式元号(IntSIndex)
        PubStr下取車年式(IntTIndex) = PubStr下取車年式(IntSIndex)
        PubStr下取車型式(IntTIndex) = PubStr下取車型式(IntSIndex)
        PubStr下取車車台番号(IntTIndex) = PubStr下取車車台番号(IntSIndex)
        PubStr下取車陸運局(IntTIndex) = PubStr下取車陸運局(IntSIndex)
        PubStr下取車番号1(IntTIndex) = PubStr下取車番号1(IntSIndex)
        PubStr下取車記号(IntTIndex) = PubStr下取車記号(IntSIndex)
        PubStr下取車番号2(IntTIndex) = PubStr下取車番号2(IntSIndex)
        PubInt下取車走行距離(IntTIndex) = PubInt下取車走行距離(IntSIndex)
        PubStr下取車査定日(IntTIndex) = PubStr下取車査定日(IntSIndex)
        PubStr下取車車検満了日(IntTIndex) = PubStr下取車車検満了日(IntSIndex)
        PubStrW下取車所有者名(IntTIndex) = PubStrW下取車所有者名(IntSIndex)
        PubStrW下取車使用者名(IntTIndex) = PubStrW下取車使用者名(IntSIndex)

        PubStrShitadoriNenshikiMM(IntTIndex) = PubStrShitadoriNenshikiMM(IntSIndex)
        PubStrShitadoriDateToroku(IntTIndex) = PubStrShitadoriDateToroku(IntSIndex)
        PubStrShitadoriOwnewAddress(IntTIndex) = PubStrShitadoriOwnewAddress(IntSIndex)
        PubStrShitadoriOperatorAddress(IntTIndex) = PubStrShitadoriOperatorAddress(IntSIndex)
        PubLngShiadoriCustCarIdKey(IntTIndex) = PubLngShiadoriCustCarIdKey(IntSIndex)
        PubDblShitadoriTaxRitsu(IntTIndex) = PubDblShitadoriTaxRitsu(IntSIndex)
        PubStrW下取車残債支払方法(IntTIndex) = PubStrW下取車残債支払方法(IntSIndex)
        PubDecW下取車自賠責未経過額(IntTIndex) = PubDecW下取車自賠責未経過額(IntSIndex)
        PubDecW下取車自動車税未経過額(IntTIndex) = PubDecW下取車自動車税未経過額(IntSIndex)
        PubDecShitadoriRecycleKin(IntTIndex) = PubDecShitadoriRecycleKin(IntSIndex)

        PubStr下取車型式指定番号(IntTIndex) = PubStr下取車型式指定番号(IntSIndex)
        PubStr下取車類別(IntTIndex) = PubStr下取車類別(IntSIndex)

        ' Each name-and-address group is copied field by field. Dropping or adding a line in a
        ' group would leave the target with an address mixing the source's parts and its own
        ' previous ones.
        PubIntTorokuMeigiCd(IntTIndex) = PubIntTorokuMeigiCd(IntSIndex)
        PubIntTorokuMeigiCityCd(IntTIndex) = PubIntTorokuMeigiCityCd(IntSIndex)
        PubStrTorokuMeigiNm(IntTIndex) = PubStrTorokuMeigiNm(IntSIndex)
        PubStrTorokuMeigiPostNo(IntTIndex) = PubStrTorokuMeigiPostNo(IntSIndex)
        PubStrTorokuMeigiPrefName(IntTIndex) = PubStrTorokuMeigiPrefName(IntSIndex)
        PubStrTorokuMeigiCityName(IntTIndex) = PubStrTorokuMeigiCityName(IntSIndex)
        PubStrTorokuMeigiChoikiName(IntTIndex) = PubStrTorokuMeigiChoikiName(IntSIndex)
        PubStrTorokuMeigiBanchi(IntTIndex) = PubStrTorokuMeigiBanchi(IntSIndex)
        PubStrTorokuMeigiBuillName(IntTIndex) = PubStrTorokuMeigiBuillName(IntSIndex)
        PubStrTorokuMeigiRoomNo(IntTIndex) = PubStrTorokuMeigiRoomNo(IntSIndex)

        PubIntShokaishaCd(IntTIndex) = PubIntShokaishaCd(IntSIndex)
        PubIntShokaishaCityCd(IntTIndex) = PubIntShokaishaCityCd(IntSIndex)
        PubStrShokaishaNm(IntTIndex) = PubStrShokaishaNm(IntSIndex)
        PubStrShokaishaPostNo(IntTIndex) = PubStrShokaishaPostNo(IntSIndex)
        PubStrShokaishaPrefName(IntTIndex) = PubStrShokaishaPrefName(IntSIndex)
        PubStrShokaishaCityName(IntTIndex) = PubStrShokaishaCityName(IntSIndex)
        PubStrShokaishaChoikiName(IntTIndex) = PubStrShokaishaChoikiName(IntSIndex)
        PubStrShokaishaBanchi(IntTIndex) = PubStrShokaishaBanchi(IntSIndex)
        PubStrShokaishaBuillName(IntTIndex) = PubStrShokaishaBuillName(IntSIndex)
        PubStrShokaishaRoomNo(IntTIndex) = PubStrShokaishaRoomNo(IntSIndex)

        PubStrNotes(IntTIndex) = PubStrNotes(IntSIndex)
        PubIntW印鑑証明書(IntTIndex) = PubIntW印鑑証明書(IntSIndex)
        PubIntW住民票(IntTIndex) = PubIntW住民票(IntSIndex)
        PubIntW下取車納税証明(IntTIndex) = PubIntW下取車納税証明(IntSIndex)
        PubIntW保証人印鑑証明(IntTIndex) = PubIntW保証人印鑑証明(IntSIndex)
        PubIntW自認書_承諾書(IntTIndex) = PubIntW自認書_承諾書(IntSIndex)
        PubIntW委任状(IntTIndex) = PubIntW委任状(IntSIndex)
        PubIntW譲渡証明(IntTIndex) = PubIntW譲渡証明(IntSIndex)
        PubStrW担当者(IntTIndex) = PubStrW担当者(IntSIndex)
        PubIntW顧客番号(IntTIndex) = PubIntW顧客番号(IntSIndex)
        PubStrW氏名(IntTIndex) = PubStrW氏名(IntSIndex)
        PubStrW氏名カナ(IntTIndex) = PubStrW氏名カナ(IntSIndex)
        PubStrCustomerGroupName(IntTIndex) = PubStrCustomerGroupName(IntSIndex)
        PubStrCustomerStaffName(IntTIndex) = PubStrCustomerStaffName(IntSIndex)
        PubStrCustomerBD(IntTIndex) = PubStrCustomerBD(IntSIndex)
        PubIntCutomerCityCd(IntTIndex) = PubIntCutomerCityCd(IntSIndex)
        PubStrCutomerChoikiName(IntTIndex) = PubStrCutomerChoikiName(IntSIndex)
        PubStrCutomerBanchi(IntTIndex) = PubStrCutomerBanchi(IntSIndex)
        PubStrCutomerBuillName(IntTIndex) = PubStrCutomerBuillName(IntSIndex)
        PubStrCutomerRoomNo(IntTIndex) = PubStrCutomerRoomNo(IntSIndex)
        PubStrCutomerTel_InSideNo(IntTIndex) = PubStrCutomerTel_InSideNo(IntSIndex)
        PubStrCutomerTel_CellNo(IntTIndex) = PubStrCutomerTel_CellNo(IntSIndex)
        PubStrCutomerPostNo(IntTIndex) = PubStrCutomerPostNo(IntSIndex)
        PubStrCutomerPrefName(IntTIndex) = PubStrCutomerPrefName(IntSIndex)
        PubStrCutomerCityName(IntTIndex) = PubStrCutomerCityName(IntSIndex)
        PubStrCutomerTelNo(IntTIndex) = PubStrCutomerTelNo(IntSIndex)
        PubStrCutomerTel_FaxNo(IntTIndex) = PubStrCutomerTel_FaxNo(IntSIndex)
        PubStrW売上日付(IntTIndex) = PubStrW売上日付(IntSIndex)
        ' Unlike its neighbours, the target's PubStrW割賦元金入金日付 is assigned an empty string instead
        ' of the source's value. The source's own entry is left as it was, so after the call the
        ' two slots differ in this field.
        PubStrW割賦元金入金日付(IntTIndex) = ""
        PubStr現金入金日付(IntTIndex) = PubStr現金入金日付(IntSIndex)
        PubStrW入金完了日付(IntTIndex) = PubStrW入金完了日付(IntSIndex)
        ' The last three settings are copied like the rest. The amounts copied earlier are not
        ' recomputed against them, so both the settings and the figures come from the source
        ' exactly as stored.
        PubDbl税率(IntTIndex) = PubDbl税率(IntSIndex)
        PubInt税処理(IntTIndex) = PubInt税処理(IntSIndex)
        PubInt端数処理(IntTIndex) = PubInt端数処理(IntSIndex)

    End Sub

End Module
