' Decides whether any of a long list of paired values has changed. It compares slot 0 against slot
' 1 of each module-level array and counts the mismatches. P_UpdateCheck only reads these shared
' arrays and writes nothing back, so whatever fills slot 0 and slot 1 must do so before the call.
' Two row-indexed loops cover the accessory line items and the accessory cost rows. A long run of
' single-value checks then covers vehicle, price, tax, insurance, payment, trade-in, registrant,
' user and customer fields. Option Compare Text makes every string <> in this file a
' case-insensitive, culture-aware comparison rather than a binary one.
Option Compare Text
Partial Module MjVariable

	''' <summary>
	''' Returns True when every compared pair matches and False when at least one differs, so True
	''' means slot 0 and slot 1 hold the same data for all listed fields. Each check turns both
	''' values into text with Trim(value &amp; Space(1)): a Nothing value becomes " " and then "",
	''' so missing, empty and all-blank values compare as equal. Numbers are compared by their
	''' string form, so Decimal 1500 and 1500.00 give "1500" and "1500.00" and count as different.
	''' Dates are first trimmed and passed through P_DateFormat2 with argument 0, so only its
	''' results are compared.
	''' </summary>
	Function P_UpdateCheck() As Boolean
		' Cnt gains one for each check whose pair differs and is never decreased, so it starts at
		' zero here and every call begins a fresh count.
		Dim Cnt As Integer = 0		'// Ç¢ÇÌÇ•ÇÈÉJÉEÉìÉ^
		Dim I As Integer = 0		'// A Counter
		' Do ... Loop While tests at the bottom, so row 0 is checked before any test of I. With
		' the increment, the body runs for I = 0, 1, ..., 17, eighteen rows of accessory name,
		' code, quantity, unit price and line amount. Each of these five arrays therefore needs
		' index 17 in its second dimension, or the access throws IndexOutOfRangeException.
		Do

			'*附属品名
			If Trim(PubStrFusokuhinNm(0, I) & Space(1)) <> Trim(PubStrFusokuhinNm(1, I) & Space(1)) Then Cnt += 1

			'*附属品コード
			If Trim(PubStrFusokuhinCD(0, I) & Space(1)) <> Trim(PubStrFusokuhinCD(1, I) & Space(1)) Then Cnt += 1

			'*附属品数量
			If Trim(PubStrFusokuhinSU(0, I) & Space(1)) <> Trim(PubStrFusokuhinSU(1, I) & Space(1)) Then Cnt += 1

			'*附属品単価
			If Trim(PubStrFusokuhinUnitPrice(0, I) & Space(1)) <> Trim(PubStrFusokuhinUnitPrice(1, I) & Space(1)) Then Cnt += 1

			'*附属品金額
			If Trim(PubStrFusokuhinMeisaiKin(0, I) & Space(1)) <> Trim(PubStrFusokuhinMeisaiKin(1, I) & Space(1)) Then Cnt += 1


			I = I + 1
		Loop While I <= 17

		'*³
		I = 0		'// A Counter
		Do

			'*附属品原価単価
			If Trim(PubStrFusokuGenkaUnit(0, I) & Space(1)) <> Trim(PubStrFusokuGenkaUnit(1, I) & Space(1)) Then Cnt += 1

			'*附属品原価計
			If Trim(PubStrFusokuGenkaKei(0, I) & Space(1)) <> Trim(PubStrFusokuGenkaKei(1, I) & Space(1)) Then Cnt += 1

			'*附属品原価単価　Çsaè_ï™
			If Trim(PubStrFusokuGenkaUnitT(0, I) & Space(1)) <> Trim(PubStrFusokuGenkaUnitT(1, I) & Space(1)) Then Cnt += 1

			'*附属品原価計　Çsaè_ï™
			If Trim(PubStrFusokuGenkaKeiT(0, I) & Space(1)) <> Trim(PubStrFusokuGenkaKeiT(1, I) & Space(1)) Then Cnt += 1


			I = I + 1
		Loop While I <= 8

		'*附属品原価合計
		If Trim(PubStrFusokuGenkaTotal(0) & Space(1)) <> Trim(PubStrFusokuGenkaTotal(1) & Space(1)) Then Cnt += 1

		'*附属品原価合計　Çsaè_ï™
		If Trim(PubStrFusokuGenkaTotalT(0) & Space(1)) <> Trim(PubStrFusokuGenkaTotalT(1) & Space(1)) Then Cnt += 1

		'*注文番号
		If Trim(PubStr_OrderNo(0) & Space(1)) <> Trim(PubStr_OrderNo(1) & Space(1)) Then Cnt += 1
		'*見積日付
		If P_DateFormat2((Trim(PubStr見積日付(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStr見積日付(1) & Space(1))), 0) Then Cnt += 1
		'*注文日付
		If P_DateFormat2((Trim(PubStr注文日付(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStr注文日付(1) & Space(1))), 0) Then Cnt += 1

		'*新中区分
		If Trim(PubStr新中区分(0) & Space(1)) <> Trim(PubStr新中区分(1) & Space(1)) Then Cnt += 1

		'*参照車両KEY
		If Trim(PubInt参照車両KEY(0) & Space(1)) <> Trim(PubInt参照車両KEY(1) & Space(1)) Then Cnt += 1

		'*車名
		If Trim(PubStr車名(0) & Space(1)) <> Trim(PubStr車名(1) & Space(1)) Then Cnt += 1
		'*車種
		If Trim(PubStr車種(0) & Space(1)) <> Trim(PubStr車種(1) & Space(1)) Then Cnt += 1
		'*グレード
		If Trim(PubStrグレード(0) & Space(1)) <> Trim(PubStrグレード(1) & Space(1)) Then Cnt += 1
		'*型式
		If Trim(PubStr型式(0) & Space(1)) <> Trim(PubStr型式(1) & Space(1)) Then Cnt += 1
		'*装備品
		If Trim(PubStr装備品(0) & Space(1)) <> Trim(PubStr装備品(1) & Space(1)) Then Cnt += 1
		'*ドア
		If Trim(PubIntドア(0) & Space(1)) <> Trim(PubIntドア(1) & Space(1)) Then Cnt += 1
		'*型式指定番号
		If Trim(PubStr型式指定番号(0) & Space(1)) <> Trim(PubStr型式指定番号(1) & Space(1)) Then Cnt += 1
		'*W類別
		If Trim(PubStrW類別(0) & Space(1)) <> Trim(PubStrW類別(1) & Space(1)) Then Cnt += 1
		'*原動機型式
		If Trim(PubStrGendokiKatashiki(0) & Space(1)) <> Trim(PubStrGendokiKatashiki(1) & Space(1)) Then Cnt += 1
		'*送り先ﾘｻｲｸﾙ料
		If Trim(PubDblSoHaikiryo1(0) & Space(1)) <> Trim(PubDblSoHaikiryo1(1) & Space(1)) Then Cnt += 1
		'*送り先ﾘｻｲｸﾙ料表示
		If Trim(PubStrSoHaikiryoView1(0) & Space(1)) <> Trim(PubStrSoHaikiryoView1(1) & Space(1)) Then Cnt += 1
		'*ﾘｻｲｸﾙ単位
		If Trim(PubStrHaikiryoUnit1(0) & Space(1)) <> Trim(PubStrHaikiryoUnit1(1) & Space(1)) Then Cnt += 1
		'*送り先ﾘｻｲｸﾙ料
		If Trim(PubDblSoHaikiryo2(0) & Space(1)) <> Trim(PubDblSoHaikiryo2(1) & Space(1)) Then Cnt += 1
		'*送り先ﾘｻｲｸﾙ料表示2
		If Trim(PubStrSoHaikiryoView2(0) & Space(1)) <> Trim(PubStrSoHaikiryoView2(1) & Space(1)) Then Cnt += 1
		'*ﾘｻｲｸﾙ単位2
		If Trim(PubStrHaikiryoUnit2(0) & Space(1)) <> Trim(PubStrHaikiryoUnit2(1) & Space(1)) Then Cnt += 1
		'*変速器
		If Trim(PubStr変速器(0) & Space(1)) <> Trim(PubStr変速器(1) & Space(1)) Then Cnt += 1
		'*陸運局
		If Trim(PubStr陸運局(0) & Space(1)) <> Trim(PubStr陸運局(1) & Space(1)) Then Cnt += 1
		'*番号1
		If Trim(PubStr番号1(0) & Space(1)) <> Trim(PubStr番号1(1) & Space(1)) Then Cnt += 1
		'*記号
		If Trim(PubStr記号(0) & Space(1)) <> Trim(PubStr記号(1) & Space(1)) Then Cnt += 1
		'*番号2
		If Trim(PubStr番号2(0) & Space(1)) <> Trim(PubStr番号2(1) & Space(1)) Then Cnt += 1
		'*仕様区分
		If Trim(PubStr仕様区分(0) & Space(1)) <> Trim(PubStr仕様区分(1) & Space(1)) Then Cnt += 1
		'*点検記録簿有無
		If Trim(PubStr点検記録簿有無(0) & Space(1)) <> Trim(PubStr点検記録簿有無(1) & Space(1)) Then Cnt += 1
		'*主福有無
		If Trim(PubStrShuHukuUmu(0) & Space(1)) <> Trim(PubStrShuHukuUmu(1) & Space(1)) Then Cnt += 1
		'*元号
		If Trim(PubStr元号(0) & Space(1)) <> Trim(PubStr元号(1) & Space(1)) Then Cnt += 1
		'*年式
		If Trim(PubStrNenshiki_Keishiki(0) & Space(1)) <> Trim(PubStrNenshiki_Keishiki(1) & Space(1)) Then Cnt += 1
		'*車台番号
		If Trim(PubStr車台番号(0) & Space(1)) <> Trim(PubStr車台番号(1) & Space(1)) Then Cnt += 1
		'*希望納期
		If P_DateFormat2((Trim(PubStr希望納期(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStr希望納期(1) & Space(1))), 0) Then Cnt += 1
		'*倉庫距離
		If Trim(PubStrSokoKyori(0) & Space(1)) <> Trim(PubStrSokoKyori(1) & Space(1)) Then Cnt += 1
		'*塗色
		If Trim(PubStr塗色(0) & Space(1)) <> Trim(PubStr塗色(1) & Space(1)) Then Cnt += 1
		'*車検有効期限
		If P_DateFormat2((Trim(PubStr車検有効期限(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStr車検有効期限(1) & Space(1))), 0) Then Cnt += 1
		'*車両本体金額
		If Trim(PubDecSharyoHontaiKin(0) & Space(1)) <> Trim(PubDecSharyoHontaiKin(1) & Space(1)) Then Cnt += 1
		'*予備1
		If Trim(PubStr予備1(0) & Space(1)) <> Trim(PubStr予備1(1) & Space(1)) Then Cnt += 1
		'*予備1金額
		If Trim(PubDecYobi1Kin(0) & Space(1)) <> Trim(PubDecYobi1Kin(1) & Space(1)) Then Cnt += 1
		'*車両本体税率
		If Trim(PubDblSharyoHontaiTaxRitsu(0) & Space(1)) <> Trim(PubDblSharyoHontaiTaxRitsu(1) & Space(1)) Then Cnt += 1
		'*車両本体課税対象額
		If Trim(PubDecSahryoHontaiKazeiTaishoKin(0) & Space(1)) <> Trim(PubDecSahryoHontaiKazeiTaishoKin(1) & Space(1)) Then Cnt += 1
		'*車両本体税額
		If Trim(PubDecSharyoHontaiTaxKin(0) & Space(1)) <> Trim(PubDecSharyoHontaiTaxKin(1) & Space(1)) Then Cnt += 1
		'*附属品消費税率
		If Trim(PubDblFuzokuhinTaxRitsu(0) & Space(1)) <> Trim(PubDblFuzokuhinTaxRitsu(1) & Space(1)) Then Cnt += 1
		'*附属品金額
		If Trim(PubDecFuzokuhinKin(0) & Space(1)) <> Trim(PubDecFuzokuhinKin(1) & Space(1)) Then Cnt += 1
		'*附属品消費税額
		If Trim(PubDecFuzokuhinTaxKin(0) & Space(1)) <> Trim(PubDecFuzokuhinTaxKin(1) & Space(1)) Then Cnt += 1
		'*特別附属品消費税率
		If Trim(PubDblTokubetsuTaxRitsu(0) & Space(1)) <> Trim(PubDblTokubetsuTaxRitsu(1) & Space(1)) Then Cnt += 1
		'*特別附属品金額
		If Trim(PubDecTokubetsuKin(0) & Space(1)) <> Trim(PubDecTokubetsuKin(1) & Space(1)) Then Cnt += 1
		'*特別附属品消費税額
		If Trim(PubDecTokubetsuTaxKin(0) & Space(1)) <> Trim(PubDecTokubetsuTaxKin(1) & Space(1)) Then Cnt += 1
		'*予備2
		If Trim(PubStr予備2(0) & Space(1)) <> Trim(PubStr予備2(1) & Space(1)) Then Cnt += 1
		'*予備2金額
		If Trim(PubDecYobi2Money(0) & Space(1)) <> Trim(PubDecYobi2Money(1) & Space(1)) Then Cnt += 1
		'*予備2消費税額
		If Trim(PubDecYobi2TaxKin(0) & Space(1)) <> Trim(PubDecYobi2TaxKin(1) & Space(1)) Then Cnt += 1
		'*予備2消費税率
		If Trim(PubDblYobi2TaxRitsu(0) & Space(1)) <> Trim(PubDblYobi2TaxRitsu(1) & Space(1)) Then Cnt += 1
		'*現金販売価格金額
		If Trim(PubDecGenkinHanbaiKakakuKin(0) & Space(1)) <> Trim(PubDecGenkinHanbaiKakakuKin(1) & Space(1)) Then Cnt += 1
		'*検査登録代行費用
		If Trim(PubDecKensaTorokuDaikoHiyo(0) & Space(1)) <> Trim(PubDecKensaTorokuDaikoHiyo(1) & Space(1)) Then Cnt += 1
		'*車庫証明代行費用
		If Trim(PubDecShakoShomeiDaikoHiyo(0) & Space(1)) <> Trim(PubDecShakoShomeiDaikoHiyo(1) & Space(1)) Then Cnt += 1
		'*納車費用
		If Trim(PubDecNoshaHiyo(0) & Space(1)) <> Trim(PubDecNoshaHiyo(1) & Space(1)) Then Cnt += 1
		'*下取車登録代行費用
		If Trim(PubDecShitadorishaDaikoHiyo(0) & Space(1)) <> Trim(PubDecShitadorishaDaikoHiyo(1) & Space(1)) Then Cnt += 1
		'*下取車査定料
		If Trim(PubDecShitadoriSateiryo(0) & Space(1)) <> Trim(PubDecShitadoriSateiryo(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額予備1金額
		If Trim(PubDecShokeihiKazeiYobiKin1(0) & Space(1)) <> Trim(PubDecShokeihiKazeiYobiKin1(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額予備2名称
		If Trim(PubStrShokeihiKazeiYobiNm2(0) & Space(1)) <> Trim(PubStrShokeihiKazeiYobiNm2(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額予備2金額
		If Trim(PubDecShokeihiKazeiYobiKin2(0) & Space(1)) <> Trim(PubDecShokeihiKazeiYobiKin2(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額予備3名称
		If Trim(PubStrShokeihiKazeiYobiNm3(0) & Space(1)) <> Trim(PubStrShokeihiKazeiYobiNm3(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額予備3金額
		If Trim(PubDecShokeihiKazeiYobiKin3(0) & Space(1)) <> Trim(PubDecShokeihiKazeiYobiKin3(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額予備4名称
		If Trim(PubStrShokeihiKazeiYobiNm4(0) & Space(1)) <> Trim(PubStrShokeihiKazeiYobiNm4(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額予備4金額
		If Trim(PubDecShokeihiKazeiYobiKin4(0) & Space(1)) <> Trim(PubDecShokeihiKazeiYobiKin4(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額予備5名称
		If Trim(PubStrShokeihiKazeiYobiNm1(0) & Space(1)) <> Trim(PubStrShokeihiKazeiYobiNm1(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額消費税率
		If Trim(PubDblShohiyouKazeiTaxRitsu(0) & Space(1)) <> Trim(PubDblShohiyouKazeiTaxRitsu(1) & Space(1)) Then Cnt += 1
		'*消費税額
		If Trim(PubDecShohiyoKazeiTaxKin(0) & Space(1)) <> Trim(PubDecShohiyoKazeiTaxKin(1) & Space(1)) Then Cnt += 1
		'*消費税課税対象額計額
		If Trim(PubDecShohiyoKazeiTotalKin(0) & Space(1)) <> Trim(PubDecShohiyoKazeiTotalKin(1) & Space(1)) Then Cnt += 1
		'*検査登録
		If Trim(PubDec検査登録(0) & Space(1)) <> Trim(PubDec検査登録(1) & Space(1)) Then Cnt += 1
		'*車庫証明
		If Trim(PubDec車庫証明(0) & Space(1)) <> Trim(PubDec車庫証明(1) & Space(1)) Then Cnt += 1
		'*下取車預り法定費用
		If Trim(PubDec下取車預法定費用(0) & Space(1)) <> Trim(PubDec下取車預法定費用(1) & Space(1)) Then Cnt += 1
		'*非課税他1名称
		If Trim(PubStr非課税他1名称(0) & Space(1)) <> Trim(PubStr非課税他1名称(1) & Space(1)) Then Cnt += 1
		'*非課税他1
		If Trim(PubDec非課税他1(0) & Space(1)) <> Trim(PubDec非課税他1(1) & Space(1)) Then Cnt += 1
		'*非課税他2名称
		If Trim(PubStr非課税他2名称(0) & Space(1)) <> Trim(PubStr非課税他2名称(1) & Space(1)) Then Cnt += 1
		'*非課税他2
		If Trim(PubDec非課税他2(0) & Space(1)) <> Trim(PubDec非課税他2(1) & Space(1)) Then Cnt += 1
		'*非課税他3名称
		If Trim(PubStr非課税他3名称(0) & Space(1)) <> Trim(PubStr非課税他3名称(1) & Space(1)) Then Cnt += 1
		'*非課税他3
		If Trim(PubDec非課税他3(0) & Space(1)) <> Trim(PubDec非課税他3(1) & Space(1)) Then Cnt += 1
		'*非課税他4名称
		If Trim(PubStr非課税他4名称(0) & Space(1)) <> Trim(PubStr非課税他4名称(1) & Space(1)) Then Cnt += 1
		'*非課税他4
		If Trim(PubDec非課税他4(0) & Space(1)) <> Trim(PubDec非課税他4(1) & Space(1)) Then Cnt += 1
		'*非課税合計金額
		If Trim(PubDecShohiyoHikazeiTotalKin(0) & Space(1)) <> Trim(PubDecShohiyoHikazeiTotalKin(1) & Space(1)) Then Cnt += 1
		'*自動車税開始月
		If Trim(PubInt自動車税開始月(0) & Space(1)) <> Trim(PubInt自動車税開始月(1) & Space(1)) Then Cnt += 1
		'*自動車税額
		If Trim(PubDec自動車税額(0) & Space(1)) <> Trim(PubDec自動車税額(1) & Space(1)) Then Cnt += 1
		'*自動車取得税
		If Trim(PubDec自動車取得税(0) & Space(1)) <> Trim(PubDec自動車取得税(1) & Space(1)) Then Cnt += 1
		'*自動車重量税
		If Trim(PubDec自動車重量税(0) & Space(1)) <> Trim(PubDec自動車重量税(1) & Space(1)) Then Cnt += 1
		'*下取車未納自動車税
		If Trim(PubDec下取車未納自動車税(0) & Space(1)) <> Trim(PubDec下取車未納自動車税(1) & Space(1)) Then Cnt += 1
		'*自賠責保険料
		If Trim(PubDec自賠責保険料(0) & Space(1)) <> Trim(PubDec自賠責保険料(1) & Space(1)) Then Cnt += 1
		'*自賠責保険月数
		If Trim(PubDec自賠責保険月数(0) & Space(1)) <> Trim(PubDec自賠責保険月数(1) & Space(1)) Then Cnt += 1
		'*ＪＡＦ
		If Trim(PubDecJAF(0) & Space(1)) <> Trim(PubDecJAF(1) & Space(1)) Then Cnt += 1
		'*任意保険種類
		If Trim(PubStr任意保険種類(0) & Space(1)) <> Trim(PubStr任意保険種類(1) & Space(1)) Then Cnt += 1
		'*任意車両免責
		If Trim(PubDec任意車両免責(0) & Space(1)) <> Trim(PubDec任意車両免責(1) & Space(1)) Then Cnt += 1
		'*任意車両種類
		If Trim(PubInt任意車両種類(0) & Space(1)) <> Trim(PubInt任意車両種類(1) & Space(1)) Then Cnt += 1
		'*任意車両保険金
		If Trim(PubDec任意車両保険金(0) & Space(1)) <> Trim(PubDec任意車両保険金(1) & Space(1)) Then Cnt += 1
		'*任意保険年齢
		If Trim(PubStr任意保険年齢(0) & Space(1)) <> Trim(PubStr任意保険年齢(1) & Space(1)) Then Cnt += 1
		'*任意対人区分
		If Trim(PubStr任意対人区分(0) & Space(1)) <> Trim(PubStr任意対人区分(1) & Space(1)) Then Cnt += 1
		'*任意対人種類
		If Trim(PubInt任意対人種類(0) & Space(1)) <> Trim(PubInt任意対人種類(1) & Space(1)) Then Cnt += 1
		'*任意対人保険金
		If Trim(PubDec任意対人保険金(0) & Space(1)) <> Trim(PubDec任意対人保険金(1) & Space(1)) Then Cnt += 1
		'*任意対物区分
		If Trim(PubStr任意対物区分(0) & Space(1)) <> Trim(PubStr任意対物区分(1) & Space(1)) Then Cnt += 1
		'*任意対物免責
		If Trim(PubDec任意対物免責(0) & Space(1)) <> Trim(PubDec任意対物免責(1) & Space(1)) Then Cnt += 1
		'*任意対物種類
		If Trim(PubInt任意対物種類(0) & Space(1)) <> Trim(PubInt任意対物種類(1) & Space(1)) Then Cnt += 1
		'*任意対物保険金
		If Trim(PubDec任意対物保険金(0) & Space(1)) <> Trim(PubDec任意対物保険金(1) & Space(1)) Then Cnt += 1
		'*任意搭乗者種類
		If Trim(PubInt任意搭乗者種類(0) & Space(1)) <> Trim(PubInt任意搭乗者種類(1) & Space(1)) Then Cnt += 1
		'*任意搭乗者保険金
		If Trim(PubDec任意搭乗者保険金(0) & Space(1)) <> Trim(PubDec任意搭乗者保険金(1) & Space(1)) Then Cnt += 1
		'*W任意保険金合計
		If Trim(PubDecW任意保険金合計(0) & Space(1)) <> Trim(PubDecW任意保険金合計(1) & Space(1)) Then Cnt += 1
		'*消費税オールトータル額金額
		If Trim(PubDecShohiyoAllTotalKin(0) & Space(1)) <> Trim(PubDecShohiyoAllTotalKin(1) & Space(1)) Then Cnt += 1
		'*税オールトータル額金額
		If Trim(PubDecTaxAllTotalKin(0) & Space(1)) <> Trim(PubDecTaxAllTotalKin(1) & Space(1)) Then Cnt += 1


		'*総合計金額
		If Trim(PubDecSogokeiKin(0) & Space(1)) <> Trim(PubDecSogokeiKin(1) & Space(1)) Then Cnt += 1


		'*W現金
		If Trim(PubDecW現金(0) & Space(1)) <> Trim(PubDecW現金(1) & Space(1)) Then Cnt += 1
		'*W申込金
		If Trim(PubDecW申込金(0) & Space(1)) <> Trim(PubDecW申込金(1) & Space(1)) Then Cnt += 1
		'*申込金日付
		If P_DateFormat2(Trim(PubStr申込金日付(0) & Space(1)), 0) <> P_DateFormat2(Trim(PubStr申込金日付(1) & Space(1)), 0) Then Cnt += 1
		'*W下取車査定額
		If Trim(PubDecW下取車査定額(0) & Space(1)) <> Trim(PubDecW下取車査定額(1) & Space(1)) Then Cnt += 1
		'*W下取車価格
		If Trim(PubDecW下取車価格(0) & Space(1)) <> Trim(PubDecW下取車価格(1) & Space(1)) Then Cnt += 1
		'*課税事業者区分
		If Trim(PubStr課税事業者区分(0) & Space(1)) <> Trim(PubStr課税事業者区分(1) & Space(1)) Then Cnt += 1
		'*下取車消費税
		If Trim(PubDecShitadorishaTaxKin(0) & Space(1)) <> Trim(PubDecShitadorishaTaxKin(1) & Space(1)) Then Cnt += 1
		'*W下取車残債額
		If Trim(PubDecW下取車残債額(0) & Space(1)) <> Trim(PubDecW下取車残債額(1) & Space(1)) Then Cnt += 1
		'*W頭金合計
		If Trim(PubDecW頭金合計(0) & Space(1)) <> Trim(PubDecW頭金合計(1) & Space(1)) Then Cnt += 1
		'*W割賦元金
		If Trim(PubDecW割賦元金(0) & Space(1)) <> Trim(PubDecW割賦元金(1) & Space(1)) Then Cnt += 1
		'*W割賦手数料
		If Trim(PubDecW割賦手数料(0) & Space(1)) <> Trim(PubDecW割賦手数料(1) & Space(1)) Then Cnt += 1
		'*W支払条件予備
		If Trim(PubStrW支払条件予備(0) & Space(1)) <> Trim(PubStrW支払条件予備(1) & Space(1)) Then Cnt += 1
		'*Wご予算
		If Trim(PubDecWご予算(0) & Space(1)) <> Trim(PubDecWご予算(1) & Space(1)) Then Cnt += 1
		'*W支払金合計
		If Trim(PubDecW支払金合計(0) & Space(1)) <> Trim(PubDecW支払金合計(1) & Space(1)) Then Cnt += 1
		'*W支払回数
		If Trim(PubIntW支払回数(0) & Space(1)) <> Trim(PubIntW支払回数(1) & Space(1)) Then Cnt += 1
		'*W手数料率
		If Trim(PubDblW手数料率(0) & Space(1)) <> Trim(PubDblW手数料率(1) & Space(1)) Then System.Diagnostics.Debug.Print("PubDblW手数料率=" & PubDblW手数料率(0) & " -> " & PubDblW手数料率(1))
		' The identical test just above only feeds Debug.Print, whose calls are removed from
		' builds compiled without the DEBUG symbol. The counting therefore has to be this separate
		' statement so that it runs in every build. The rate is a Double compared by its text
		' form. For example, 0.05 in slot 0 and 0.0500001 in slot 1 give "0.05" and "0.0500001";
		' that pair is written to the debug output and Cnt goes up by one.
		If Trim(PubDblW手数料率(0) & Space(1)) <> Trim(PubDblW手数料率(1) & Space(1)) Then Cnt += 1
		'*W第1回分割支払金
		If Trim(PubDecW第1回分割支払金(0) & Space(1)) <> Trim(PubDecW第1回分割支払金(1) & Space(1)) Then Cnt += 1
		'*W第1回分割支払回数
		If Trim(PubIntW第1回分割支払回数(0) & Space(1)) <> Trim(PubIntW第1回分割支払回数(1) & Space(1)) Then Cnt += 1
		'*W第2回分割支払金
		If Trim(PubDecW第2回分割支払金(0) & Space(1)) <> Trim(PubDecW第2回分割支払金(1) & Space(1)) Then Cnt += 1
		'*W第2回分割支払回数
		If Trim(PubIntW第2回分割支払回数(0) & Space(1)) <> Trim(PubIntW第2回分割支払回数(1) & Space(1)) Then Cnt += 1
		'*W賞与月加算分割支払金
		If Trim(PubDecW賞与月加算分割支払金(0) & Space(1)) <> Trim(PubDecW賞与月加算分割支払金(1) & Space(1)) Then Cnt += 1
		'*W賞与月加算分割支払回数
		If Trim(PubIntW賞与月加算分割支払回数(0) & Space(1)) <> Trim(PubIntW賞与月加算分割支払回数(1) & Space(1)) Then Cnt += 1
		'*W支払方法区分
		If Trim(PubStrW支払方法区分(0) & Space(1)) <> Trim(PubStrW支払方法区分(1) & Space(1)) Then Cnt += 1
		'*W分割払種類
		If Trim(PubIntW分割払種類(0) & Space(1)) <> Trim(PubIntW分割払種類(1) & Space(1)) Then Cnt += 1
		'*W支払回数2
		If Trim(PubIntW支払回数2(0) & Space(1)) <> Trim(PubIntW支払回数2(1) & Space(1)) Then Cnt += 1
		'*W支払開始日付
		If Trim(PubStrW支払開始日付(0) & Space(1)) <> Trim(PubStrW支払開始日付(1) & Space(1)) Then Cnt += 1
		'*W支払満了日付
		If Trim(PubStrW支払満了日付(0) & Space(1)) <> Trim(PubStrW支払満了日付(1) & Space(1)) Then Cnt += 1
		'*W支払日
		If Trim(PubStrW支払日(0) & Space(1)) <> Trim(PubStrW支払日(1) & Space(1)) Then Cnt += 1
		'*W金融機関名
		If Trim(PubStrW金融機関名(0) & Space(1)) <> Trim(PubStrW金融機関名(1) & Space(1)) Then Cnt += 1
		'*W金融機関支店名
		If Trim(PubStrW金融機関支店名(0) & Space(1)) <> Trim(PubStrW金融機関支店名(1) & Space(1)) Then Cnt += 1
		'*W金融機関支店名
		If Trim(PubStrW金融機関支店名(0) & Space(1)) <> Trim(PubStrW金融機関支店名(1) & Space(1)) Then Cnt += 1
		'*Wボーナス返済月1
		If Trim(PubIntWボーナス返済月1(0) & Space(1)) <> Trim(PubIntWボーナス返済月1(1) & Space(1)) Then Cnt += 1
		'*Wボーナス返済月2
		If Trim(PubIntボーナス返済月2(0) & Space(1)) <> Trim(PubIntボーナス返済月2(1) & Space(1)) Then Cnt += 1
		'*W割賦計算区分
		If Trim(PubIntW割賦計算区分(0) & Space(1)) <> Trim(PubIntW割賦計算区分(1) & Space(1)) Then Cnt += 1
		'*Sw下取車名
		If Trim(PubStr下取車名(0) & Space(1)) <> Trim(PubStr下取車名(1) & Space(1)) Then Cnt += 1
		'*Sw下取車種
		If Trim(PubStr下取車種(0) & Space(1)) <> Trim(PubStr下取車種(1) & Space(1)) Then Cnt += 1
		'*下取車年式元号
		If Trim(PubStr下取車年式元号(0) & Space(1)) <> Trim(PubStr下取車年式元号(1) & Space(1)) Then Cnt += 1
		'*下取車年式
		If Trim(PubStr下取車年式(0) & Space(1)) <> Trim(PubStr下取車年式(1) & Space(1)) Then Cnt += 1
		'*Sw下取車型式
		If Trim(PubStr下取車型式(0) & Space(1)) <> Trim(PubStr下取車型式(1) & Space(1)) Then Cnt += 1
		'*下取車車台番号
		If Trim(PubStr下取車車台番号(0) & Space(1)) <> Trim(PubStr下取車車台番号(1) & Space(1)) Then Cnt += 1
		'*下取車陸運局
		If Trim(PubStr下取車陸運局(0) & Space(1)) <> Trim(PubStr下取車陸運局(1) & Space(1)) Then Cnt += 1
		'*下取車番号1
		If Trim(PubStr下取車番号1(0) & Space(1)) <> Trim(PubStr下取車番号1(1) & Space(1)) Then Cnt += 1
		'*下取車記号
		If Trim(PubStr下取車記号(0) & Space(1)) <> Trim(PubStr下取車記号(1) & Space(1)) Then Cnt += 1
		'*下取車番号2
		If Trim(PubStr下取車番号2(0) & Space(1)) <> Trim(PubStr下取車番号2(1) & Space(1)) Then Cnt += 1
		'*下取車走行距離
		If Trim(PubInt下取車走行距離(0) & Space(1)) <> Trim(PubInt下取車走行距離(1) & Space(1)) Then Cnt += 1
		'*下取車査定日
		If P_DateFormat2((Trim(PubStr下取車査定日(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStr下取車査定日(1) & Space(1))), 0) Then Cnt += 1
		'*下取車車検満了日
		If P_DateFormat2((Trim(PubStr下取車車検満了日(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStr下取車車検満了日(1) & Space(1))), 0) Then Cnt += 1
		'*Ｗ下取車所有者名
		If Trim(PubStrW下取車所有者名(0) & Space(1)) <> Trim(PubStrW下取車所有者名(1) & Space(1)) Then Cnt += 1
		'*Ｗ下取車使用者名
		If Trim(PubStrW下取車使用者名(0) & Space(1)) <> Trim(PubStrW下取車使用者名(1) & Space(1)) Then Cnt += 1
		'*Ｗ下取車使用者名
		If Trim(PubStrW下取車使用者名(0) & Space(1)) <> Trim(PubStrW下取車使用者名(1) & Space(1)) Then Cnt += 1
		'*下取車年式年月
		If Trim(PubStrShitadoriNenshikiMM(0) & Space(1)) <> Trim(PubStrShitadoriNenshikiMM(1) & Space(1)) Then Cnt += 1
		'*下取車登録年月日
		If Trim(PubStrShitadoriDateToroku(0) & Space(1)) <> Trim(PubStrShitadoriDateToroku(1) & Space(1)) Then Cnt += 1
		'*下取車名義者住所
		If Trim(PubStrShitadoriOwnewAddress(0) & Space(1)) <> Trim(PubStrShitadoriOwnewAddress(1) & Space(1)) Then Cnt += 1
		'*下取車使用者住所
		If Trim(PubStrShitadoriOperatorAddress(0) & Space(1)) <> Trim(PubStrShitadoriOperatorAddress(1) & Space(1)) Then Cnt += 1
		'*W下取車残債支払方法
		If Trim(PubStrW下取車残債支払方法(0) & Space(1)) <> Trim(PubStrW下取車残債支払方法(1) & Space(1)) Then Cnt += 1
		'*W下取車自賠責未経過額
		If Trim(PubDecW下取車自賠責未経過額(0) & Space(1)) <> Trim(PubDecW下取車自賠責未経過額(1) & Space(1)) Then Cnt += 1
		'*W下取車自動車税未経過額
		If Trim(PubDecW下取車自動車税未経過額(0) & Space(1)) <> Trim(PubDecW下取車自動車税未経過額(1) & Space(1)) Then Cnt += 1
		'*下取車リサイクル料
		If Trim(PubDecShitadoriRecycleKin(0) & Space(1)) <> Trim(PubDecShitadoriRecycleKin(1) & Space(1)) Then Cnt += 1
		'*下取車型式指定番号
		If Trim(PubStr下取車型式指定番号(0) & Space(1)) <> Trim(PubStr下取車型式指定番号(1) & Space(1)) Then Cnt += 1
		'*下取車類別
		If Trim(PubStr下取車類別(0) & Space(1)) <> Trim(PubStr下取車類別(1) & Space(1)) Then Cnt += 1
		'*登録名義名
		If Trim(PubStrTorokuMeigiNm(0) & Space(1)) <> Trim(PubStrTorokuMeigiNm(1) & Space(1)) Then Cnt += 1
		'*登録名義郵便番号
		If Trim(PubStrTorokuMeigiPostNo(0) & Space(1)) <> Trim(PubStrTorokuMeigiPostNo(1) & Space(1)) Then Cnt += 1
		'*登録名義県名
		If Trim(PubStrTorokuMeigiPrefName(0) & Space(1)) <> Trim(PubStrTorokuMeigiPrefName(1) & Space(1)) Then Cnt += 1
		'*登録名義市名
		If Trim(PubStrTorokuMeigiCityName(0) & Space(1)) <> Trim(PubStrTorokuMeigiCityName(1) & Space(1)) Then Cnt += 1
		'*登録名義地域名
		If Trim(PubStrTorokuMeigiChoikiName(0) & Space(1)) <> Trim(PubStrTorokuMeigiChoikiName(1) & Space(1)) Then Cnt += 1
		'*登録名義番地
		If Trim(PubStrTorokuMeigiBanchi(0) & Space(1)) <> Trim(PubStrTorokuMeigiBanchi(1) & Space(1)) Then Cnt += 1
		'*登録名義建物名
		If Trim(PubStrTorokuMeigiBuillName(0) & Space(1)) <> Trim(PubStrTorokuMeigiBuillName(1) & Space(1)) Then Cnt += 1
		'*登録名義号室
		If Trim(PubStrTorokuMeigiRoomNo(0) & Space(1)) <> Trim(PubStrTorokuMeigiRoomNo(1) & Space(1)) Then Cnt += 1
		'*使用者名
		If Trim(PubStrShokaishaNm(0) & Space(1)) <> Trim(PubStrShokaishaNm(1) & Space(1)) Then Cnt += 1
		'*使用者郵便番号
		If Trim(PubStrShokaishaPostNo(0) & Space(1)) <> Trim(PubStrShokaishaPostNo(1) & Space(1)) Then Cnt += 1
		'*使用者県名
		If Trim(PubStrShokaishaPrefName(0) & Space(1)) <> Trim(PubStrShokaishaPrefName(1) & Space(1)) Then Cnt += 1
		'*使用者市名
		If Trim(PubStrShokaishaCityName(0) & Space(1)) <> Trim(PubStrShokaishaCityName(1) & Space(1)) Then Cnt += 1
		'*使用者地域名
		If Trim(PubStrShokaishaChoikiName(0) & Space(1)) <> Trim(PubStrShokaishaChoikiName(1) & Space(1)) Then Cnt += 1
		'*使用者番地
		If Trim(PubStrShokaishaBanchi(0) & Space(1)) <> Trim(PubStrShokaishaBanchi(1) & Space(1)) Then Cnt += 1
		'*使用者建物名
		If Trim(PubStrShokaishaBuillName(0) & Space(1)) <> Trim(PubStrShokaishaBuillName(1) & Space(1)) Then Cnt += 1
		'*使用者号室
		If Trim(PubStrShokaishaRoomNo(0) & Space(1)) <> Trim(PubStrShokaishaRoomNo(1) & Space(1)) Then Cnt += 1

		'*備考
		If Trim(PubStrNotes(0) & Space(1)) <> Trim(PubStrNotes(1) & Space(1)) Then Cnt += 1
		'*W印鑑証明書
		If Trim(PubIntW印鑑証明書(0) & Space(1)) <> Trim(PubIntW印鑑証明書(1) & Space(1)) Then Cnt += 1
		'*W住民票
		If Trim(PubIntW住民票(0) & Space(1)) <> Trim(PubIntW住民票(1) & Space(1)) Then Cnt += 1
		'*W下取車納税証明
		If Trim(PubIntW下取車納税証明(0) & Space(1)) <> Trim(PubIntW下取車納税証明(1) & Space(1)) Then Cnt += 1
		'*W保証人印鑑証明
		If Trim(PubIntW保証人印鑑証明(0) & Space(1)) <> Trim(PubIntW保証人印鑑証明(1) & Space(1)) Then Cnt += 1
		'*W自認書_承諾書
		If Trim(PubIntW自認書_承諾書(0) & Space(1)) <> Trim(PubIntW自認書_承諾書(1) & Space(1)) Then Cnt += 1
		'*W委任状
		If Trim(PubIntW委任状(0) & Space(1)) <> Trim(PubIntW委任状(1) & Space(1)) Then Cnt += 1
		'*W譲渡証明
		If Trim(PubIntW譲渡証明(0) & Space(1)) <> Trim(PubIntW譲渡証明(1) & Space(1)) Then Cnt += 1
		'*W担当者
		If Trim(PubStrW担当者(0) & Space(1)) <> Trim(PubStrW担当者(1) & Space(1)) Then Cnt += 1
		'*W顧客番号
		If Trim(PubIntW顧客番号(0) & Space(1)) <> Trim(PubIntW顧客番号(1) & Space(1)) Then Cnt += 1

		'*氏名
		If Trim(PubStrW氏名(0) & Space(1)) <> Trim(PubStrW氏名(1) & Space(1)) Then Cnt += 1
		'*氏名カナ
		If Trim(PubStrW氏名カナ(0) & Space(1)) <> Trim(PubStrW氏名カナ(1) & Space(1)) Then Cnt += 1
		'*所属グループ名
		If Trim(PubStrCustomerGroupName(0) & Space(1)) <> Trim(PubStrCustomerGroupName(1) & Space(1)) Then Cnt += 1
		'*所属担当者名
		If Trim(PubStrCustomerStaffName(0) & Space(1)) <> Trim(PubStrCustomerStaffName(1) & Space(1)) Then Cnt += 1
		'*生年月日
		If Trim(PubStrCustomerBD(0) & Space(1)) <> Trim(PubStrCustomerBD(1) & Space(1)) Then Cnt += 1
		'*地域コード
		If Trim(PubIntCutomerCityCd(0) & Space(1)) <> Trim(PubIntCutomerCityCd(1) & Space(1)) Then Cnt += 1
		'*地域名
		If Trim(PubStrCutomerChoikiName(0) & Space(1)) <> Trim(PubStrCutomerChoikiName(1) & Space(1)) Then Cnt += 1
		'*番地
		If Trim(PubStrCutomerBanchi(0) & Space(1)) <> Trim(PubStrCutomerBanchi(1) & Space(1)) Then Cnt += 1
		'*建物名
		If Trim(PubStrCutomerBuillName(0) & Space(1)) <> Trim(PubStrCutomerBuillName(1) & Space(1)) Then Cnt += 1
		'*号室
		If Trim(PubStrCutomerRoomNo(0) & Space(1)) <> Trim(PubStrCutomerRoomNo(1) & Space(1)) Then Cnt += 1

		'*TEL内線番号
		If Trim(PubStrCutomerTel_InSideNo(0) & Space(1)) <> Trim(PubStrCutomerTel_InSideNo(1) & Space(1)) Then Cnt += 1
		'*携帯番号
		If Trim(PubStrCutomerTel_CellNo(0) & Space(1)) <> Trim(PubStrCutomerTel_CellNo(1) & Space(1)) Then Cnt += 1
		'*郵便番号
		If Trim(PubStrCutomerPostNo(0) & Space(1)) <> Trim(PubStrCutomerPostNo(1) & Space(1)) Then Cnt += 1
		'*県名
		If Trim(PubStrCutomerPrefName(0) & Space(1)) <> Trim(PubStrCutomerPrefName(1) & Space(1)) Then Cnt += 1
		'*市名
		If Trim(PubStrCutomerCityName(0) & Space(1)) <> Trim(PubStrCutomerCityName(1) & Space(1)) Then Cnt += 1

		'*電話番号
		If Trim(PubStrCutomerTelNo(0) & Space(1)) <> Trim(PubStrCutomerTelNo(1) & Space(1)) Then Cnt += 1
		'*FAX番号
		If Trim(PubStrCutomerTel_FaxNo(0) & Space(1)) <> Trim(PubStrCutomerTel_FaxNo(1) & Space(1)) Then Cnt += 1

		'*W売上日付
		If P_DateFormat2((Trim(PubStrW売上日付(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStrW売上日付(1) & Space(1))), 0) Then Cnt += 1

		'*割賦元金入金日付
		If P_DateFormat2((Trim(PubStrW割賦元金入金日付(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStrW割賦元金入金日付(1) & Space(1))), 0) Then Cnt += 1
		'*現金入金日付
		If P_DateFormat2((Trim(PubStr現金入金日付(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStr現金入金日付(1) & Space(1))), 0) Then Cnt += 1
		'*W入金完了日付
		If P_DateFormat2((Trim(PubStrW入金完了日付(0) & Space(1))), 0) <> P_DateFormat2((Trim(PubStrW入金完了日付(1) & Space(1))), 0) Then Cnt += 1
		'*担当者CODE
		If Trim(PubInt担当者CODE(0) & Space(1)) <> Trim(PubInt担当者CODE(1) & Space(1)) Then Cnt += 1
		'*W割賦契約NO
		If Trim(PubStrW割賦契約NO(0) & Space(1)) <> Trim(PubStrW割賦契約NO(1) & Space(1)) Then Cnt += 1

		'*W下取車引取日付
		If P_DateFormat2(Trim(PubStrW下取車引取日付(0) & Space(1)), 0) <> P_DateFormat2(Trim(PubStrW下取車引取日付(1) & Space(1)), 0) Then Cnt += 1
		'*割賦バックマージン
		If Trim(PubDec割賦バックマージン(0) & Space(1)) <> Trim(PubDec割賦バックマージン(1) & Space(1)) Then Cnt += 1
		'*W賞与通常回数
		If Trim(PubIntW賞与通常回数(0) & Space(1)) <> Trim(PubIntW賞与通常回数(1) & Space(1)) Then Cnt += 1
		'*W現金入金有無FLG
		If Trim(PubDecW現金入金有無FLG(0) & Space(1)) <> Trim(PubDecW現金入金有無FLG(1) & Space(1)) Then Cnt += 1
		'*W自動車種別
		If Trim(PubStrW自動車種別(0) & Space(1)) <> Trim(PubStrW自動車種別(1) & Space(1)) Then Cnt += 1
		'*W用途
		If Trim(PubStrW用途(0) & Space(1)) <> Trim(PubStrW用途(1) & Space(1)) Then Cnt += 1
		'*W自家_事業区分
		If Trim(PubStrW自家_事業区分(0) & Space(1)) <> Trim(PubStrW自家_事業区分(1) & Space(1)) Then Cnt += 1
		'*W最大積載量
		If Trim(PubIntW最大積載量(0) & Space(1)) <> Trim(PubIntW最大積載量(1) & Space(1)) Then Cnt += 1
		'*W車両総重量1
		If Trim(PubIntW車両総重量1(0) & Space(1)) <> Trim(PubIntW車両総重量1(1) & Space(1)) Then Cnt += 1
		'*W車両総重量2
		If Trim(PubIntW車両総重量2(0) & Space(1)) <> Trim(PubIntW車両総重量2(1) & Space(1)) Then Cnt += 1
		'*W車両総重量
		If Trim(PubIntW車両総重量(0) & Space(1)) <> Trim(PubIntW車両総重量(1) & Space(1)) Then Cnt += 1
		'*乗車定員1
		If Trim(PubInt乗車定員1(0) & Space(1)) <> Trim(PubInt乗車定員1(1) & Space(1)) Then Cnt += 1
		'*乗車定員2
		If Trim(PubInt乗車定員2(0) & Space(1)) <> Trim(PubInt乗車定員2(1) & Space(1)) Then Cnt += 1
		'************

		If Trim(PubDbl税率(0) & Space(1)) <> Trim(PubDbl税率(1) & Space(1)) Then Cnt += 1
		' The tax-processing setting is compared by the same text rule as the amounts. A change to
		' this setting alone, with every amount and name unchanged, is still enough to make the
		' function return False.
		If Trim(PubInt税処理(0) & Space(1)) <> Trim(PubInt税処理(1) & Space(1)) Then Cnt += 1
		' The rounding setting is the last field checked. Nothing in the function walks the arrays
		' generically, so any field added to the shared record needs its own comparison line above
		' the result test, or a change to it will not be noticed.
		If Trim(PubInt端数処理(0) & Space(1)) <> Trim(PubInt端数処理(1) & Space(1)) Then Cnt += 1


		' Only whether Cnt is above zero matters, not its size. Several differing fields, or one
		' field compared twice, give the same False as a single difference. When every pair
		' matches, Cnt stays 0 and the function returns True. Each check adds at most one, so Cnt
		' stays far below the Integer range.
		If Cnt > 0 Then P_UpdateCheck = False Else P_UpdateCheck = True

	End Function


End Module
