Partial Public Class frm_Main
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナ用に必要です。"
	
#End Region

#Region "画面クリア"
	''' <summary>
	''' Resets the screen for a new entry. When InClearMode is False, only the picture ID key, the
	''' old picture name/directory slots and the message label are reset, and every other field
	''' keeps its value. When it is True, all screen fields and the shared Pub* record values are
	''' set back to their new-record defaults as well.
	''' </summary>
	Private Sub S_FormClear(ByVal InClearMode As Boolean) '2023/02/24
		Dim IntLoopCnt As Integer
		
		'画像データバイナリ保持用のIDキーをクリア
		txtCarIdKey.Text = "0"
		'古い画像データのバイナリ取得用の変数もクリア
		For IntLoopCnt = 1 To 5
			' These slots are cleared even when InClearMode is False, so a partial clear also
			' drops the old picture references. Only indexes 1 to 5 are touched, so the arrays
			' must have an upper bound of at least 5, and index 0 is left as it was.
			PubStrPictureNameOLD(IntLoopCnt) = ""
			PubStrPictureDirOLD(IntLoopCnt) = ""
		Next IntLoopCnt
		
		' Everything in this block is skipped on a partial clear.
		If InClearMode = True Then
			lblCustomerCd.Text = "" '得意先ＣＤ
			lblCustomerName.Text = "" '得意先名称
			lblCustomerAdress.Text = "" '得意先住所
			
			txtKatashikiNo.Text = "" '型式指定番号
			txtRuibetsuNo.Text = "" '類別区分番号
			
			' When PubIntTargetData is 1, the delivery date defaults to today and the new/used
			' combo to index 2. In every other case the date is blank and the combo is at index 0.
			If PubIntTargetData = 1 Then
				'日付 21.03.21
				txtDateNoki.Text = P_DateFormat2(P_GetDayOfNow(0), 2)
				' SelectedIndex throws ArgumentOutOfRangeException if the index is past the item
				' count. The combos set here must therefore already be filled before this runs.
				CmbShinChuKbn.SelectedIndex = 2
			Else
				'日付 21.03.21
				txtDateNoki.Text = ""
				CmbShinChuKbn.SelectedIndex = 0 '新中区分
			End If
			CmbRikuunKyoku.SelectedIndex = 0 '陸運局名称
			txtNumber1.Text = "" '車両番号1
			txtNumberKigo.Text = "" '車両記号
			txtNumber2.Text = "" '車両番号2
			txtDateToroku.Text = "" '年月日（登録）
			CmbGengo.SelectedIndex = 0 '年式（型式指定年月）元号
			txtNenshiki_KatashikiEE.Text = "" '行（型式指定年月）
			' An index of -1 leaves the month combo with no selection, so the model-year month
			' starts empty, unlike the other combos.
			CmbNenshiki_KatashikiMM.SelectedIndex = -1 '列（型式指定年月）
			CmbJidoshaShubetsu.SelectedIndex = 1 '自動車種別
			CmbYouto.SelectedIndex = 0 '用途
			CmbJikaJigyoKbn.SelectedIndex = 0 '事業区分
			CmbShataiKeijo.SelectedIndex = 0 '車体形状
			txtCarShamei.Text = "" '車名コード
			txtCarShashu.Text = "" '車種名
			txtKatashiki.Text = "" '型式
			txtJoshaTeiin1.Text = "" '乗車定員1
			txtJoshaTeiin2.Text = "" '乗車定員2
			txtSadaiSekisai1.Text = "" '最大積載量1
			txtSadaiSekisai2.Text = "" '最大積載量2
			txtSharyoJuryo.Text = "" '車両重量
			txtsharyoSojuryo1.Text = "" '車両総重量1
			txtsharyoSojuryo2.Text = "" '車両総重量2
			txtShadaiBango.Text = "" '車台番号
			txtGendokiKatashiki.Text = "" '原動機型式
			txtSizeNagasa.Text = "" '大きさ　長さ
			txtSizeHaba.Text = "" '大きさ(幅)
			txtSizeTakasa.Text = "" '大きさ(高さ)
			txtHaikiryo1.Text = "" '総排気量1
			' Unit 1 defaults to index 1, not 0 like unit 2, so the first displacement value
			' starts in a different unit.
			CmbHaikiryoUnit1.SelectedIndex = 1 '総排気量単位1	   ';22.03.03 cc表記
			txtHaikiryo2.Text = "" '総排気量2
			CmbHaikiryoUnit2.SelectedIndex = 0 '総排気量単位2
			CmbNenryoShurui.SelectedIndex = 0 '燃料の種類
			txtJikuJuMaeMae.Text = "" '軸重(前前)
			txtJikuJuMaeAto.Text = "" '軸重(前後)
			txtJikuJuAtoMae.Text = "" '軸重(後前)
			txtJikuJuAtoAto.Text = "" '軸重(後後)
			txtOwnerName.Text = "" '所有者氏名
			txtOwnerAddress.Text = "" '所有者住所
			txtOperaterName.Text = "" '使用者氏名
			txtOperaterAddress.Text = "" '使用者住所
			txtSiyoHonkyoti.Text = "" '使用本拠地
			txtNotes.Text = "" '備　　　考
			txtShakenYukoKigen.Text = "" '車検有効期間
			txtGradeType.Text = "" 'グレード区分
			txtColor.Text = "" '色
			txtDoor.Text = "" 'ドア
			CmbHensokuki.SelectedIndex = 0 '変速機の種類
			txtSokoKyori.Text = "" '走行距離計
			txtSobihin.Text = "" '装備品
			' The record-level Pub* values are strings, and numeric ones are reset to "0", not "",
			' so later code that reads them as numbers sees zero on a new record.
			PubStrOrderNo = "0" '発注Ｎｏ
			PubStrNoshaKbn = "0" '入庫区分
			PubStrHoshoKbn = "2" '保証区分
			PubStrShireSharyoKey = "0" '車両情報テーブルカレントKEY
			PubStrShiyoKbn = ""
			PubStrTenknboUmu = "2"
			PubStrSokoKyoriNosha = "0"
			PubStrHoshoMonths = "0"
			PubStrHoshoKyori = "0"
			
			'新規画面用
			PubStrNiniHokenCompany = "" '保険：保険名称
			PubStrNiniHokenShurui = "" '保険：保険種類
			PubStrNiniHokenGenteiShurui = "" '保険：限定種類
			PubStrNiniHokenSta = "" '保険：有効期間(自)
			PubStrNiniHokenEnd = "" '保険：有効期間(至)
			PubStrNiniHokenShoshoNo = "" '保険 '証書番号
			PubStrNiniHokenSharyoMensekiKin = "0" '保険『面積
			PubStrNiniHokenSharyoShurui = "0" '保険：対人'車両種類
			PubStrNiniHokenSharyoKin = "0" '保険：対人'車両金額
			PubStrNiniHokenTaijinShurui = "0" '保険：対人種類
			PubStrNiniHokenSharyoMensekiKin = "0" '保険：対人面積金額
			PubStrNiniHokenTaijinKbn = "" '保険：対人区分
			PubStrNiniHokenTaibutsuShurui = "0" '保険：対物種類
			PubStrNiniHokenTaibutsuKbn = "" '保険：対物区分
			PubStrNiniHokenTojoshaShurui = "0" '保険：搭乗者種類
			PubStrNiniHokenTojoshaKin = "0" '保険：搭乗者金額
			PubStrNiniHokenKin = "0" '保険：保険金額
			PubStrJibaisekiCompany = "" '自賠責：保険会社
			PubStrJibaisekiSta = "" '自賠責：始期
			PubStrJibaisekiEnd = "" '自賠責：終期
			PubStrJibaisekiShoshoNo = "" '自賠責：『証書番号
			
			PubStrSecretNotes = "" '189 在庫一覧表示における「備考」の内容をコピー、不可視
			
			PubStrTxtDateEstimate = "" '査定表示日
			PubStrTxtDateOrder = "" '発注日
			PubStrTxtDateSaled = "" '売上日
			
			' The NEW picture slots are only reset on a full clear. After a partial clear,
			' pictures picked for the current record survive while the OLD references are gone.
			For IntLoopCnt = 1 To 5
				PubStrPictureNameNEW(IntLoopCnt) = ""
				PubStrPictureDirNEW(IntLoopCnt) = ""
				PubStrPictureNameOLD(IntLoopCnt) = ""
				PubStrPictureDirOLD(IntLoopCnt) = ""
			Next IntLoopCnt
			
			'入庫価格と表示価格 2021/01/12 UPD
			'入庫価格 新設
			PubStrLblShirePrice = "0"
			PubStrTxtHontaiShirePrice = "0"
			
			PubStrCmbTenkenboUmu = "2" '点検簿有無
			PubStrCmbShuriRekiUmu = "2" '修理歴有無
			PubStrSecretNotes = "" '不可視備考
			PubStrCmbManualUmu = "2" '取説一式有無
			PubStrCmbHoshoDocUmu = "2" '保証書有無
			
			PubStrLblShiresakiCd = "0" '仕入先ＣＤ
			PubStrLblShiresakiName = "" '仕入先名称
			PubStrTxtSokoKyoriShiire = "0" '入庫時走行距離
			' The purchase tax rate and tax class copy whatever PubDblTaxRitsu and PubIntZeiShori
			' hold at clear time, formatted with the current culture. They are not fixed defaults.
			PubStrTxtShireTaxRitsu = PubDblTaxRitsu.ToString() '消費税率（仕入）
			PubStrCmbShireKbn = PubIntZeiShori.ToString() '課税区分（仕入）
			PubStrLblShireTax = "0" '消費税額（仕入）
			PubStrCmbHontaiPriceTaxKbn = "1"
			
			PubStrTxtMichokaJidoshaZei = "0" '未登録時課税額
			
			PubStrTxtUnpanHiyo = "0" '運搬費用
			PubStrCmbUnpanHiyoTaxKbn = "1"
			
			PubStrTxtRakusatsuRyo = "0" '落札料
			PubStrCmbRakusatsuRyoTaxKbn = "1" '落札料　消費税区分
			
			PubStrTxtHokenRyo = "0" '保険料
			
			PubStrTxtRecycleDepoMoney = "0" 'リサイクル預託金
			
			PubStrTxtSalePrice = "0" '販売価格（表示）
			'2020.12.02 カーセンサー連携 追加項目
			PubStrTxtSalePrice2 = "0" '販売価格２（表示）
			PubStrTxtJidoshaShutokuZei = "0" '自動車取得税
			
			PubStrCmbShiyoKbn = "0"
			PubStrTxtSeibiHiyo = "0" '整備費用
			
			PubStrCmbCarPrice = "1" '車両本体
			
			PubStrTxtTaShireDate(9) = "" '他　仕入日付
			' The loop bound comes from PubStrLblTaShiresakiCd only. The other five arrays indexed
			' here must be at least that long, or an IndexOutOfRangeException stops the clear
			' partway.
			For IntLoopCnt = 0 To UBound(PubStrLblTaShiresakiCd, 1) '配列数だけのループ
				PubStrTxtTaShireDate(IntLoopCnt) = "" '他　仕入日付
				PubStrLblTaShiresakiCd(IntLoopCnt) = "0" '他　仕入先コード
				PubStrLblTaShiresakiName(IntLoopCnt) = "" '他　仕入先ＣＤ
				PubStrCmbTaShireNaiyo(IntLoopCnt) = "" '他　仕入内容
				PubStrTxtTaShireMoney(IntLoopCnt) = "0" '他　仕入金額
				PubStrCmbTaShireTaxKbn(IntLoopCnt) = "1" '他　仕入　消費税区分
			Next IntLoopCnt
			
			'270 査定表示フォーマット追加対応 2022/03/16 add start
			PubStrCmbStaffName = "" '担当スタッフ名
			PubStrCmbStaffCd = "0" '担当スタッフコード
			PubStrCmbConfirmDoc = "" '規定書類選択
			PubStrTxtDateEstimate = "" '査定表示日
			PubStrTxtDateOrder = "" '発注日
			PubStrTxtDateSaled = "" '売上日
			
		End If
		
		' Runs in both modes, so any message shown before the clear is always removed.
		lblInfo.Text = "" 'メッセージ
		
	End Sub
#End Region
	
#Region "読取専用"
	''' <summary>
	''' Switches the vehicle fields between view mode (True) and edit mode (False). It sets the
	''' background colour, read-only or enabled state, tab stops, the lookup buttons and the
	''' function-key buttons.
	''' </summary>
	Private Sub S_FormReadOnly(ByVal InReadOnlyMode As Boolean)
		Dim PubColorIn As System.Drawing.Color
		Dim PubBlnReadOnlyColor As Boolean
		Dim PubBlnTabStopColor As Boolean
		
		' Both flags hold the inverse of InReadOnlyMode. True means the control is editable or
		' reachable with Tab.
		If InReadOnlyMode = True Then
			PubBlnReadOnlyColor = False
			PubBlnTabStopColor = False
			PubColorIn = System.Drawing.Color.WhiteSmoke
		Else
			PubBlnReadOnlyColor = True
			PubBlnTabStopColor = True
			PubColorIn = System.Drawing.Color.White
		End If
		
		' A grey background marks view mode and a white one marks edit mode. The same list of
		' controls is repeated in the ReadOnly and TabStop blocks, so a field added to one block
		' needs adding to the others to stay consistent.
		txtKatashikiNo.BackColor = PubColorIn '型式指定番号
		txtRuibetsuNo.BackColor = PubColorIn '類別区分番号
		txtDateNoki.BackColor = PubColorIn
		txtNumber1.BackColor = PubColorIn '車両番号1
		txtNumberKigo.BackColor = PubColorIn '記号
		txtNumber2.BackColor = PubColorIn '車両番号2
		txtDateToroku.BackColor = PubColorIn '年月日（登録）
		txtNenshiki_KatashikiEE.BackColor = PubColorIn '行（型式指定年月）
		txtCarShamei.BackColor = PubColorIn '車名コード
		txtCarShashu.BackColor = PubColorIn '車種コード
		txtKatashiki.BackColor = PubColorIn '型式
		txtJoshaTeiin1.BackColor = PubColorIn '乗車定員1
		txtJoshaTeiin2.BackColor = PubColorIn '乗車定員2
		txtSadaiSekisai1.BackColor = PubColorIn '最大積載量1
		txtSadaiSekisai2.BackColor = PubColorIn '最大積載量2
		txtSharyoJuryo.BackColor = PubColorIn '車両重量
		txtsharyoSojuryo1.BackColor = PubColorIn '車両総重量1
		txtsharyoSojuryo2.BackColor = PubColorIn '車両総重量2
		txtShadaiBango.BackColor = PubColorIn '車台番号
		txtGendokiKatashiki.BackColor = PubColorIn '原動機型式
		txtSizeNagasa.BackColor = PubColorIn '大きさ　長さ
		txtSizeHaba.BackColor = PubColorIn '大きさ　幅
		txtSizeTakasa.BackColor = PubColorIn '大きさ　高さ
		txtHaikiryo1.BackColor = PubColorIn '総排気量1
		txtHaikiryo2.BackColor = PubColorIn '総排気量2
		txtJikuJuMaeMae.BackColor = PubColorIn '軸重（前前）
		txtJikuJuMaeAto.BackColor = PubColorIn '軸重（前後）
		txtJikuJuAtoMae.BackColor = PubColorIn '軸重（後前）
		txtJikuJuAtoAto.BackColor = PubColorIn '軸重（後後）
		txtOwnerName.BackColor = PubColorIn '所有者名
		txtOwnerAddress.BackColor = PubColorIn '所有者住所
		txtOperaterName.BackColor = PubColorIn '使用者名
		txtOperaterAddress.BackColor = PubColorIn '使用者住所
		txtSiyoHonkyoti.BackColor = PubColorIn '使用本拠地
		txtNotes.BackColor = PubColorIn '備考
		txtShakenYukoKigen.BackColor = PubColorIn '車検有効期間
		txtGradeType.BackColor = PubColorIn 'グレード
		txtColor.BackColor = PubColorIn '色
		txtDoor.BackColor = PubColorIn 'ドア
		txtSokoKyori.BackColor = PubColorIn '走行距離計
		txtSobihin.BackColor = PubColorIn '装備品
		
		CmbShinChuKbn.BackColor = PubColorIn '新中区分
		CmbRikuunKyoku.BackColor = PubColorIn '運輸局名称
		CmbGengo.BackColor = PubColorIn '年式（型式指定年月）元号
		CmbNenshiki_KatashikiMM.BackColor = PubColorIn '年式（型式指定年月）
		CmbJidoshaShubetsu.BackColor = PubColorIn '自動車種別
		CmbYouto.BackColor = PubColorIn '用途
		CmbJikaJigyoKbn.BackColor = PubColorIn '事業区分
		CmbShataiKeijo.BackColor = PubColorIn '車体形状
		CmbHaikiryoUnit1.BackColor = PubColorIn '総排気量単位(cc)
		CmbHaikiryoUnit2.BackColor = PubColorIn '総排気量単位
		CmbNenryoShurui.BackColor = PubColorIn '燃料の種類
		CmbHensokuki.BackColor = PubColorIn '変速機の種類
		
		' Text boxes use ReadOnly instead of Enabled, so in view mode their text can still be
		' selected and copied.
		txtKatashikiNo.ReadOnly = InReadOnlyMode '型式指定番号
		txtRuibetsuNo.ReadOnly = InReadOnlyMode '類別区分番号
		txtDateNoki.ReadOnly = InReadOnlyMode
		txtNumber1.ReadOnly = InReadOnlyMode '車両番号1
		txtNumberKigo.ReadOnly = InReadOnlyMode '記号
		txtNumber2.ReadOnly = InReadOnlyMode '車両番号2
		txtDateToroku.ReadOnly = InReadOnlyMode '年月日（登録）
		txtNenshiki_KatashikiEE.ReadOnly = InReadOnlyMode '行（型式指定年月）
		txtCarShamei.ReadOnly = InReadOnlyMode '車名コード
		txtCarShashu.ReadOnly = InReadOnlyMode '車種コード
		txtKatashiki.ReadOnly = InReadOnlyMode '型式
		txtJoshaTeiin1.ReadOnly = InReadOnlyMode '乗車定員1
		txtJoshaTeiin2.ReadOnly = InReadOnlyMode '乗車定員2
		txtSadaiSekisai1.ReadOnly = InReadOnlyMode '最大積載量1
		txtSadaiSekisai2.ReadOnly = InReadOnlyMode '最大積載量2
		txtSharyoJuryo.ReadOnly = InReadOnlyMode '車両重量
		txtsharyoSojuryo1.ReadOnly = InReadOnlyMode '車両総重量1
		txtsharyoSojuryo2.ReadOnly = InReadOnlyMode '車両総重量2
		txtShadaiBango.ReadOnly = InReadOnlyMode '車台番号
		txtGendokiKatashiki.ReadOnly = InReadOnlyMode '原動機型式
		txtSizeNagasa.ReadOnly = InReadOnlyMode '大きさ　長さ
		txtSizeHaba.ReadOnly = InReadOnlyMode '大きさ　幅
		txtSizeTakasa.ReadOnly = InReadOnlyMode '大きさ　高さ
		txtHaikiryo1.ReadOnly = InReadOnlyMode '総排気量1
		txtHaikiryo2.ReadOnly = InReadOnlyMode '総排気量2
		txtJikuJuMaeMae.ReadOnly = InReadOnlyMode '軸重（前前）
		txtJikuJuMaeAto.ReadOnly = InReadOnlyMode '軸重（前後）
		txtJikuJuAtoMae.ReadOnly = InReadOnlyMode '軸重（後前）
		txtJikuJuAtoAto.ReadOnly = InReadOnlyMode '軸重（後後）
		txtOwnerName.ReadOnly = InReadOnlyMode '所有者名
		txtOwnerAddress.ReadOnly = InReadOnlyMode '所有者住所
		txtOperaterName.ReadOnly = InReadOnlyMode '使用者名
		txtOperaterAddress.ReadOnly = InReadOnlyMode '使用者住所
		txtSiyoHonkyoti.ReadOnly = InReadOnlyMode '使用本拠地
		txtNotes.ReadOnly = InReadOnlyMode '備考
		txtShakenYukoKigen.ReadOnly = InReadOnlyMode '車検有効期間
		txtGradeType.ReadOnly = InReadOnlyMode 'グレード
		txtColor.ReadOnly = InReadOnlyMode '色
		txtDoor.ReadOnly = InReadOnlyMode 'ドア
		txtSokoKyori.ReadOnly = InReadOnlyMode '走行距離計
		txtSobihin.ReadOnly = InReadOnlyMode '装備品
		
		' ComboBox has no ReadOnly property, so combos are disabled instead. This also means the
		' user cannot drop them down in view mode.
		CmbShinChuKbn.Enabled = PubBlnReadOnlyColor '新中区分
		CmbRikuunKyoku.Enabled = PubBlnReadOnlyColor '運輸局名称
		CmbGengo.Enabled = PubBlnReadOnlyColor '年式（型式指定年月）元号
		CmbNenshiki_KatashikiMM.Enabled = PubBlnReadOnlyColor '年式（型式指定年月）
		CmbJidoshaShubetsu.Enabled = PubBlnReadOnlyColor '自動車種別
		CmbYouto.Enabled = PubBlnReadOnlyColor '用途
		CmbJikaJigyoKbn.Enabled = PubBlnReadOnlyColor '事業区分
		CmbShataiKeijo.Enabled = PubBlnReadOnlyColor '車体形状
		CmbHaikiryoUnit1.Enabled = PubBlnReadOnlyColor '総排気量単位
		CmbHaikiryoUnit2.Enabled = PubBlnReadOnlyColor '総排気量単位
		CmbNenryoShurui.Enabled = PubBlnReadOnlyColor '燃料の種類
		CmbHensokuki.Enabled = PubBlnReadOnlyColor '変速機の種類
		
		' Fields are taken out of the tab order in view mode, so Tab only moves through the
		' controls that stay active.
		txtKatashikiNo.TabStop = PubBlnTabStopColor '型式指定番号
		txtRuibetsuNo.TabStop = PubBlnTabStopColor '類別区分番号
		txtDateNoki.TabStop = PubBlnTabStopColor
		txtNumber1.TabStop = PubBlnTabStopColor '車両番号1
		txtNumberKigo.TabStop = PubBlnTabStopColor '記号
		txtNumber2.TabStop = PubBlnTabStopColor '車両番号2
		txtDateToroku.TabStop = PubBlnTabStopColor '年月日（登録）
		txtNenshiki_KatashikiEE.TabStop = PubBlnTabStopColor '行（型式指定年月）
		txtCarShamei.TabStop = PubBlnTabStopColor '車名コード
		txtCarShashu.TabStop = PubBlnTabStopColor '車種コード
		txtKatashiki.TabStop = PubBlnTabStopColor '型式
		txtJoshaTeiin1.TabStop = PubBlnTabStopColor '乗車定員1
		txtJoshaTeiin2.TabStop = PubBlnTabStopColor '乗車定員2
		txtSadaiSekisai1.TabStop = PubBlnTabStopColor '最大積載量1
		txtSadaiSekisai2.TabStop = PubBlnTabStopColor '最大積載量2
		txtSharyoJuryo.TabStop = PubBlnTabStopColor '車両重量
		txtsharyoSojuryo1.TabStop = PubBlnTabStopColor '車両総重量1
		txtsharyoSojuryo2.TabStop = PubBlnTabStopColor '車両総重量2
		txtShadaiBango.TabStop = PubBlnTabStopColor '車台番号
		txtGendokiKatashiki.TabStop = PubBlnTabStopColor '原動機型式
		txtSizeNagasa.TabStop = PubBlnTabStopColor '大きさ　長さ
		txtSizeHaba.TabStop = PubBlnTabStopColor '大きさ　幅
		txtSizeTakasa.TabStop = PubBlnTabStopColor '大きさ　高さ
		txtHaikiryo1.TabStop = PubBlnTabStopColor '総排気量1
		txtHaikiryo2.TabStop = PubBlnTabStopColor '総排気量2
		txtJikuJuMaeMae.TabStop = PubBlnTabStopColor '軸重（前前）
		txtJikuJuMaeAto.TabStop = PubBlnTabStopColor '軸重（前後）
		txtJikuJuAtoMae.TabStop = PubBlnTabStopColor '軸重（後前）
		txtJikuJuAtoAto.TabStop = PubBlnTabStopColor '軸重（後後）
		txtOwnerName.TabStop = PubBlnTabStopColor '所有者名
		txtOwnerAddress.TabStop = PubBlnTabStopColor '所有者住所
		txtOperaterName.TabStop = PubBlnTabStopColor '使用者名
		txtOperaterAddress.TabStop = PubBlnTabStopColor '使用者住所
		txtSiyoHonkyoti.TabStop = PubBlnTabStopColor '使用本拠地
		txtNotes.TabStop = PubBlnTabStopColor '備考
		txtShakenYukoKigen.TabStop = PubBlnTabStopColor '車検有効期間
		txtGradeType.TabStop = PubBlnTabStopColor 'グレード
		txtColor.TabStop = PubBlnTabStopColor '色
		txtDoor.TabStop = PubBlnTabStopColor 'ドア
		txtSokoKyori.TabStop = PubBlnTabStopColor '走行距離計
		txtSobihin.TabStop = PubBlnTabStopColor '装備品
		
		CmbShinChuKbn.TabStop = PubBlnTabStopColor '新中区分
		CmbRikuunKyoku.TabStop = PubBlnTabStopColor '運輸局名称
		CmbGengo.TabStop = PubBlnTabStopColor '年式（型式指定年月）元号
		CmbNenshiki_KatashikiMM.TabStop = PubBlnTabStopColor '年式（型式指定年月）
		CmbJidoshaShubetsu.TabStop = PubBlnTabStopColor '自動車種別
		CmbYouto.TabStop = PubBlnTabStopColor '用途
		CmbJikaJigyoKbn.TabStop = PubBlnTabStopColor '事業区分
		CmbShataiKeijo.TabStop = PubBlnTabStopColor '車体形状
		CmbHaikiryoUnit1.TabStop = PubBlnTabStopColor '総排気量単位
		CmbHaikiryoUnit2.TabStop = PubBlnTabStopColor '総排気量単位
		CmbNenryoShurui.TabStop = PubBlnTabStopColor '燃料の種類
		CmbHensokuki.TabStop = PubBlnTabStopColor '変速機の種類
		
		' The F5 form button and the owner, user and location buttons can change field contents,
		' so they are only usable in edit mode.
		BtnFormF5.Enabled = PubBlnReadOnlyColor
		BtnOwner1.Enabled = PubBlnReadOnlyColor
		BtnOwner2.Enabled = PubBlnReadOnlyColor
		BtnOwner3.Enabled = PubBlnReadOnlyColor
		BtnUser1.Enabled = PubBlnReadOnlyColor
		BtnUser2.Enabled = PubBlnReadOnlyColor
		BtnUser3.Enabled = PubBlnReadOnlyColor
		BtnUser4.Enabled = PubBlnReadOnlyColor
		BtnState1.Enabled = PubBlnReadOnlyColor
		BtnState2.Enabled = PubBlnReadOnlyColor
		BtnState3.Enabled = PubBlnReadOnlyColor
		BtnState4.Enabled = PubBlnReadOnlyColor
		BtnState5.Enabled = PubBlnReadOnlyColor
		
		CmdGetShadaiHead.Enabled = PubBlnReadOnlyColor
		
		' F1, F2 and F12 are only available in view mode. F5, F9, F10 and F11 are only available
		' in edit mode.
		If InReadOnlyMode = True Then
			CmdFkey1.Enabled = True
			CmdFkey2.Enabled = True
			CmdFkey3.Enabled = True
			' F3 stays enabled in both modes. Its caption is the only change made here between its
			' view-mode and edit-mode roles.
			CmdFkey3.Text = "F3:新規" '車台属性F3処理 2023/03/02
			
			' F4 is only ever disabled in this method. In edit mode it keeps whatever state it
			' already had.
			CmdFkey4.Enabled = False
			CmdFkey5.Enabled = False
			' When PubIntTargetData is 1, F7 is not changed in either mode and keeps its earlier
			' state.
			If PubIntTargetData <> 1 Then
				CmdFkey7.Enabled = True
			End If
			CmdFkey9.Enabled = False
			CmdFkey10.Enabled = False
			
			CmdFkey11.Enabled = False
			CmdFkey12.Enabled = True
			lblInfo.Focus()
		Else
			' Called after the ReadOnly and TabStop changes above, so the first field receives
			' focus already editable.
			txtKatashikiNo.Focus()
			
			CmdFkey1.Enabled = False
			CmdFkey2.Enabled = False
			CmdFkey3.Enabled = True
			CmdFkey3.Text = "F3:車台" '車台属性F3処理 2023/03/02
			CmdFkey5.Enabled = True
			If PubIntTargetData <> 1 Then
				CmdFkey7.Enabled = False
			End If
			
			CmdFkey9.Enabled = True
			CmdFkey10.Enabled = True
			CmdFkey11.Enabled = True
			CmdFkey12.Enabled = False
		End If
	End Sub
#End Region
End Class
