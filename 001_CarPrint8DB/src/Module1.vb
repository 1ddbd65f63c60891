' Shared helpers for a vehicle-sale program. Three validators check a tax rate, a four-digit
' registration number and a vehicle inspection expiry date. Each returns a status and can show a
' message through S_MsgBox or ask the user through P_MsgYorN2, so the caller decides whether to
' reject the input. A menu dispatcher opens the tax and default-setting dialogs. S_WorkTaxConvert
' copies the current rate, tax-processing and rounding constants into working slot 1 of public
' arrays held elsewhere; when any of them changed, it recomputes that slot's totals and then
' clears the slot. Option Compare Text makes string comparisons here case-insensitive, and Option
' Strict Off permits the implicit conversions between strings, numbers and Objects used
' throughout.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

''' <summary>
''' Public members of this module are reachable from every form without qualification.
''' </summary>
Module Module1
	
	'ダミー変数
    Public W_EntryMode As Object
    Public W_ReadFileName As Object 'CP8READ_DB00で、オリジナルファイルを開いたオープンパスファイル名を保持する
	Public F_Save As Object 'CP8SAV_DB00のファイル再書込み判定用（再適用終了後の画面遷移・・・ショート/ロングDIALOGSCのオーナー画面指定フラグ）
	
	'------------------------------------------------------------------
	'   Prob   : 消費税確認
	'   Args   : InString     利率
	'            InAlarm      アラーム表示Flg
	'   Return : 0:OK 1:NG
	'   Common : 2007/09/01 1.00A
	'   Note   : 
	'------------------------------------------------------------------
	Public Function P_ZeirituCheck(ByRef InString As String, ByRef InAlarm As String) As Integer
		
		Dim LstrMsg As String
		
		'空白チェック
		If Not VB.IsNumeric(VB.Trim(InString & Space(1))) Then
			
			' Appending a space before Trim turns a Nothing argument into an empty string, and
			' IsNumeric rejects empty text, so blank input also fails here.
			GoTo AlarmReturn
			
		End If

        '値範囲チェック
        If CDbl(InString) < 0 Then
            ' The accepted range is 0 to 100 inclusive: "0" and "100" pass, while "-1" and "100.5"
            ' are rejected.
            GoTo AlarmReturn
        End If

        If CDbl(InString) > 100 Then
            GoTo AlarmReturn
        End If

        '税率と異なっていた場合に警告をだす
        If InString = MjVariable.PubDbl税率(1) Then
            '一致（何もしない）
        Else
            '不一致警告メッセージ表示　はい／いいえ　いいえがデフォルト
            LstrMsg = "税率が " & StrConv(MjVariable.PubCDbl税率, VbStrConv.Wide) & " % ではありません。" & vbCrLf & _
                      "税率 " & StrConv(CDbl(InString), VbStrConv.Wide) & " % のままでよろしいですか？"
            ' The entered rate is compared with slot 1 of the rate array. On a mismatch, a zero
            ' result from P_MsgYorN2 keeps the entered rate and returns 0; any other result
            ' returns 1.
            If P_MsgYorN2(LstrMsg, 1, 1, 1) = 0 Then
                '処理なし
            Else
                GoTo AlarmReturn
            End If
        End If
		
		
' This label is reached only by falling through after every check has passed.
GoodReturn: 
		P_ZeirituCheck = 0
		Exit Function
		
' Every failed check ends here with result 1. When InAlarm is 1 the generic error message is shown
' as well, so a user who declined a mismatched rate sees a second dialog.
AlarmReturn: 
		P_ZeirituCheck = 1
		If InAlarm = 1 Then
			LstrMsg = "税率に誤りがあります。"
			Call S_MsgBox(LstrMsg, "S", 1)
		End If
		Exit Function
		
	End Function
	
	'------------------------------------------------------------------
	'   Prob   : 登録番号の番号チェック
	'            新バージョン
	'   Args   : InString        番号
	'            InIntMsgMode    メッセージフラグ　1：表示する　0：表示しない
	'            InIntBlankMode  空白処理判定フラグ 1：空白を警告対象とする　0：空白を許可する
	'            OutStrMsg       出力エラーメッセージ
	'   Return : True:Good　False:Error
	'   Common : 2007/09/05 1.00A
	'   Note   : 3柄×4桁で準備されているコントロールに対して入力されるデータチェック
	'   Terms  : 
	'------------------------------------------------------------------
	Public Function P_TorokuNoCheckNew(ByVal InString As String, ByVal InIntMsgMode As Integer, ByVal InIntBlankMode As Integer, ByRef OutStrMsg As String) As Boolean
		
		' The result starts as False and each early Exit Function leaves it that way; only input
		' that passes all three checks reaches True.
		P_TorokuNoCheckNew = False
		OutStrMsg = ""
		
		'空白チェック
		If VB.Trim(InString & Space(1)) = "" Then
			' In blank-allowed mode, empty input is accepted with an empty OutStrMsg; otherwise it
			' fails with the same message as the other checks.
			If InIntBlankMode = 0 Then
				P_TorokuNoCheckNew = True
			Else
				OutStrMsg = "登録番号の番号は4桁の半角数値を設定して下さい。" & vbCrLf & "中点がある場合は0に置き換えて下さい。" & vbCrLf & "例）「･123」→「0123」"
				' Any nonzero InIntMsgMode shows the dialog, and OutStrMsg is filled whether or
				' not it is shown, so callers can display it themselves.
				If InIntMsgMode Then Call S_MsgBox(OutStrMsg, "S", 1)
			End If
			Exit Function
		End If
		
		'数値チェック
		If Not VB.IsNumeric(InString) Then
			OutStrMsg = "登録番号の番号は4桁の半角数値を設定して下さい。" & vbCrLf & "中点がある場合は0に置き換えて下さい。" & vbCrLf & "例）「･123」→「0123」"
			If InIntMsgMode Then Call S_MsgBox(OutStrMsg, "S", 1)
			Exit Function
		End If

        '数値の長さチェック
        If P_LenB(InString) <> 4 Then
            ' The length must be exactly 4 as reported by P_LenB. For example "0123" passes and
            ' "123" fails, which is why the message tells the user to pad with a leading zero.
            OutStrMsg = "登録番号の番号は4桁の半角数値を設定して下さい。" & vbCrLf & "中点がある場合は0に置き換えて下さい。" & vbCrLf & "例）「･123」→「0123」"
            If InIntMsgMode Then Call S_MsgBox(OutStrMsg, "S", 1)
            Exit Function
        End If

        P_TorokuNoCheckNew = True
		
	End Function
	
	'------------------------------------------------------------------
	'   Prob   : マイメニューコントロール画面遷移開始
	'   Return : TRUE:OK
	'   Common : 99/11/01 1.00A
	'   Note   : 演算モードの画面制御処理の共通部分
	'   Update : 2004/02/05 1.10A FET7 to FET8 Converting
	'------------------------------------------------------------------
	Public Function P_MyMenuControlStart(ByVal InStrMenuName As String, ByVal InFormObject As Object) As Boolean
		
		Dim WStrArg As String
		
		WStrArg = PubStr_ProductID & vbTab
		WStrArg = WStrArg & PubStr_UserName1 & vbTab
		WStrArg = WStrArg & PubStr_UserName2 & vbTab
		WStrArg = WStrArg & PubStr_PostNo & vbTab
		WStrArg = WStrArg & PubStr_Pref & vbTab
		WStrArg = WStrArg & PubStr_City & vbTab
		WStrArg = WStrArg & PubBlnDemo & vbTab
		
		WStrArg = WStrArg & PubStrUserId & vbTab
		WStrArg = WStrArg & PubStrDataPath & ""
		
		'処理モードの判定
		P_MyMenuControlStart = False
		' Under Option Compare Text the menu names match case-insensitively. A name matching
		' neither case does nothing and still returns True.
		Select Case InStrMenuName
		Case "mSetEtcTaxSet" : 
			PubBlnCtrl001 = False
			f_SetTax.ShowInTaskbar = False
			
			' ShowDialog is modal, so focus moves back to the caller's form only after the tax
			' dialog closes.
			Call f_SetTax.ShowDialog()
			
			' フォーカス設定
			Call CType(InFormObject, Form).Focus()
			
		Case "mSetEtcSetDefault" : 
			Call f_SetDefault.ShowDialog()
		End Select
		
		' True is returned for every menu name; the result does not report what the dialog did.
		P_MyMenuControlStart = True
	End Function
	
	'------------------------------------------------------------------
	'   Prob   : 車検日チェック
	'   Args   : InDate        車検日付
	'            InAlarm       アラームフラグ 0:アラームを表示しない 1:アラームを表示する
	'   Return : 0:Good 1:NG
	'   Common : 2007/02/14
	'   Note   : P_Check日付と違うのは、たぶん自動車リサイクル法施行に伴うチェック　or 未来限定だと思われる。
	'------------------------------------------------------------------
	Public Function P_Check車検日(ByVal InDate As String, ByVal InAlarm As Integer) As Integer
		
		Dim LstrNearDate As String
        Dim LstrFarCheckDate As String
        Dim LstrMsg As String
		Dim LintErrStyle As Integer
		
		'日付チェック
		If Not P_IsDate(Trim(InDate & Space(1))) Then
			' A value P_IsDate rejects returns 1 at once, with a message only when InAlarm is 1.
			If InAlarm = 1 Then
				LstrMsg = "車検満了日付に誤りがあります。"
				Call S_MsgBox(LstrMsg, "S", 1)
			End If
			P_Check車検日 = 1
            Exit Function
        End If
		
		'日付リミットチェック
        LstrNearDate = DateAdd(Microsoft.VisualBasic.DateInterval.Month, 37, Today())           'Today は、日付フォーマット関数内にセットできない
        LstrFarCheckDate = DateAdd(Microsoft.VisualBasic.DateInterval.Month, -37, Today())      'Today は、日付フォーマット関数内にセットできない
		
		'３年以上未来	※ 基本は３年以上未来とすること。
		Select Case P_NumFormatVB(InDate, "yyyy/mm/dd") > P_NumFormatVB(LstrNearDate, "yyyy/mm/dd")
            'リミット以下
        Case False
            '３年以上過去	※ いくら３年以上過去でもアラームを出すこと。
            Select Case P_NumFormatVB(InDate, "yyyy/mm/dd") < P_NumFormatVB(LstrFarCheckDate, "yyyy/mm/dd")
            ' The date is more than 37 months in the past.
            Case True   'リミット外
                If InAlarm = 1 Then
                    LstrMsg = "車検満了日付が３年以上過去になっています。" & vbCrLf & "この日付でよろしいですか？"
                    LintErrStyle = 1
                    ' A zero result from P_MsgYorN2 lets the old date through to the final result
                    ' 0; any other answer returns 1.
                    If P_MsgYorN2(LstrMsg, LintErrStyle, 1, 1) <> 0 Then
                        '過去車検の場合アラームなしOKにした場合でも、日付範囲外なのでアラームを出すケースあり（提案書2.3.10車検日）
                        InAlarm = 0
                        P_Check車検日 = 1
                        Exit Function
                    End If
                Else
                    ' In silent mode an old date outside the window is rejected without asking.
                    P_Check車検日 = 1
                    Exit Function
                End If
            ' Within the window on both sides, so execution falls through to result 0.
            Case Else   'リミット以下
                'ただしそのうちOK

            End Select

        ' A date more than 37 months ahead is always rejected, with no option to confirm it.
        Case Else   'リミット外
            If InAlarm = 1 Then
                LstrMsg = "車検満了日付が３年以上未来になっています。"
                Call S_MsgBox(LstrMsg, "S", 1)
            End If
            P_Check車検日 = 1
            Exit Function
        End Select
		
		' For example, a date 12 months ahead or 36 months back returns 0; one 38 months ahead
		' returns 1.
		P_Check車検日 = 0
		
	End Function
	
	'------------------------------------------------------------------
	'   Prob   : パブリック・定数（税率関連）専用変数によるワーキングコピー(単数配列操作)
	'            請求データを形成する際に、ワーキングコピーされた最新データから
	'            データレイアウト（複数配列）に移している。
	'   Return : --
	'   Common : 2007/09/05 1.00A
	'   Note   : 	
	'------------------------------------------------------------------
	'*****************************************************************************
	'* 　　見積もり機能　　支払条件機能　では　単数配列となりデータストア空間となっている
	'* 　Public 変数自体は複数配列を採用しているので	見積もり帳票印刷起動時には複数配列へ戻す処理が必要
	'* 　単数に移行するとき　複数の呼び出し部には、インデックス Ｊ　（印刷部では定数Ｋ）を設定する
	'*****************************************************************************
	Public Sub S_WorkTaxConvert()
		' Only slot 1 of each public array is read or written here.
		Dim J As Integer
		Dim WvntBackUp1 As Object
		Dim WvntBackUp2 As Object
		Dim WvntBackUp3 As Object
		
		'ワーキングデータインデックス (制作時は常に１)
		J = 1
		
		'バックアップ
		WvntBackUp1 = PubDbl税率(J)
		' The slot's previous rate, tax processing and rounding are saved before being
		' overwritten, so the comparison below can detect a change.
		WvntBackUp2 = PubInt税処理(J)
		WvntBackUp3 = PubInt端数処理(J)
		
		'処理 （](J) で　最新データが入る）
		PubDbl税率(J) = PubCDbl税率 ''''''通常（代理人取扱い）
		' Slot 1 takes the current constants before the comparison. The test therefore measures
		' whether the constants differ from what the slot held when this routine last ran.
		PubInt税処理(J) = PubPubIntC税処理
		PubInt端数処理(J) = PubIntPubIntC端数処理
		
		'バックアップとまったく同じ場合は集計処理せず出口へ
		If WvntBackUp1 = PubDbl税率(J) And WvntBackUp2 = PubInt税処理(J) And WvntBackUp3 = PubInt端数処理(J) Then
			' When all three settings are unchanged, the slot is left untouched: no totals are
			' recomputed and nothing is cleared.
			Exit Sub
		End If
		
		'集計処理　予備でフラグ（元々は、アラームを出す　消費税内訳　に含む否により制御）
		'消費税項目 14ケ　内消費税9ケ（2007/6/3まで）
		'消費税項目 18ケ　内消費税9ケ（2007/6/4から）
		If WvntBackUp2 <> PubInt税処理(J) Then
			If WvntBackUp2 = 0 Then
			End If
		End If
		
		'消費税内訳の再集計
		'消費税に含む項目　14ケ（2007/6/3まで）　　:　計   14
		'消費税に含む項目　18ケ（2007/6/4から：33） :　計   18
		PubDecShohiyoKazeiTotalKin(J) = PubDecKensaTorokuDaikoHiyo(J) + PubDecShakoShomeiDaikoHiyo(J) + PubDecNoshaHiyo(J) + PubDecShitadorishaDaikoHiyo(J) + PubDecShitadoriSateiryo(J) + PubDecShokeihiKazeiYobiKin1(J) + PubDecShokeihiKazeiYobiKin2(J) + PubDecShokeihiKazeiYobiKin3(J) + PubDecShokeihiKazeiYobiKin4(J)
		
		'消費税に含まない項目　14ケ（2007/6/3まで）:　計   24
		'消費税に含まない項目　18ケ（2007/6/4から):　計   30
		PubDecShohiyoHikazeiTotalKin(J) = PubDec検査登録(J) + PubDec車庫証明(J) + PubDec下取車預法定費用(J) + PubDec自動車税額(J) + PubDec自動車取得税(J) + PubDec自動車重量税(J) + PubDec下取車未納自動車税(J) + PubDecJAF(J) + PubDec自賠責保険料(J) + PubDecW任意保険金合計(J) + PubDec非課税他1(J) + PubDec非課税他2(J) + PubDec非課税他3(J) + PubDec非課税他4(J) 'ver1.16a
		
		' The two expense subtotals are built just above from slot-1 fields: nine taxable fees and
		' fourteen non-taxable items. Both must exist before this sum. The taxable expense tax
		' that follows is subtotal × rate / 100 rounded by P_Round to 0 places; for example 12,345
		' at rate 8 is 987.6 before rounding.
		PubDecShohiyoAllTotalKin(J) = PubDecShohiyoKazeiTotalKin(J) + PubDecShohiyoHikazeiTotalKin(J)
		
		'消費税・地方消費税の課税標準金額/税率/消費税額
		'軽自動車でも消費税課税は自由
		'課税方式は、本体欄＝手入力　オプション欄無し（2009/7/3計算式から除外された）
		'(1)	消費税及び地方消費税の課税標準額	消費税及び地方消費税に含む項目の税込価格の合計額
		'(2)	消費税及び地方消費税額	(1)×5％※
		' ※消費税及び地方消費税の税率は、平成26年3月31日までの取引については５％（消費税４％及び地方消費税１％）、平成26年4月1日以後の取引については８％（消費税６．３％及び地方消費税１．７％）となります。
		
		'(1)消費税課税 (2)消費税額
		PubDecShohiyoKazeiTaxKin(J) = P_Round(CStr(PubDecShohiyoKazeiTotalKin(J) * (PubDblShohiyouKazeiTaxRitsu(J) / 100)), 0)
		
		
		'３、取扱店	本体価格	「消費税及び地方消費税に含む項目」
		PubDecSahryoHontaiKazeiTaishoKin(J) = PubDecSharyoHontaiKin(J) - PubDecYobi1Kin(J) '
		' The body's taxable base is its price less Yobi1, set on the line above. For example
		' 2,000,000 − 100,000 = 1,900,000, which at rate 10 gives 190,000.
		PubDecSharyoHontaiTaxKin(J) = P_Round(CStr(PubDecSahryoHontaiKazeiTaishoKin(J) * (PubDblSharyoHontaiTaxRitsu(J) / 100)), 0)
		
		'器材代
		PubDecYobi2TaxKin(J) = P_Round(CStr(PubDecYobi2Money(J) * (PubDblYobi2TaxRitsu(J) / 100)), 0)
		
		'(1)	消費税及び地方消費税の課税標準額	消費税及び地方消費税に含む項目の税込価格の合計額
		PubDecGenkinHanbaiKakakuKin(J) = PubDecSahryoHontaiKazeiTaishoKin(J) + PubDecFuzokuhinKin(J) + PubDecTokubetsuKin(J) + PubDecYobi2Money(J)
		'(2)	消費税及び地方消費税額	(1)×5％※
		' ※消費税及び地方消費税の税率は、平成26年3月31日までの取引については５％（消費税４％及び地方消費税１％）、平成26年4月1日以後の取引については８％（消費税６．３％及び地方消費税１．７％）となります。
		PubDecTaxAllTotalKin(J) = PubDecSharyoHontaiTaxKin(J) + PubDecFuzokuhinTaxKin(J) + PubDecTokubetsuTaxKin(J) + PubDecYobi2TaxKin(J) + PubDecShohiyoKazeiTaxKin(J) - PubDecShitadorishaTaxKin(J)
		
		'総合計	「現金販売価格」＋「消費税及び地方消費税に含む項目」+「消費税及び地方消費税に含まない項目」
		PubDecSogokeiKin(J) = PubDecGenkinHanbaiKakakuKin(J) + PubDecShohiyoKazeiTotalKin(J) + PubDecShohiyoHikazeiTotalKin(J)
		'頭金合計
		PubDecW頭金合計(J) = PubDecW申込金(J) + PubDecW現金(J) + PubDecW下取車価格(J)
		'支払金合計
		PubDecW支払金合計(J) = PubDecW頭金合計(J) + PubDecW割賦元金(J)
		'下取車価格
		PubDecW下取車価格(J) = PubDecW下取車査定額(J) - PubDecW下取車残債額(J)
		
		'(4)	下取車に含む消費税及び地方消費税額	事業者が個人のユーザーは０，
		'法人、個人事業者は(3)の下取車査定額×5％※
		'※消費税及び地方消費税の税率は、平成26年3月31日までの取引については５％（消費税４％及び地方消費税１％）、平成26年4月1日以後の取引については８％（消費税６．３％及び地方消費税１．７％）となります。
		If Trim(PubStr課税事業者区分(J) & "") = "" OrElse PubStr課税事業者区分(J) = 0 Then
			' A blank classification is tested first, and OrElse stops there, so an empty string
			' never reaches the numeric comparison with 0, where converting "" would throw. The
			' overall tax total above reads this trade-in tax before it is recomputed here. The
			' down-payment total likewise reads the trade-in price before its recomputation, so
			' reordering these steps changes both totals.
			PubDecShitadorishaTaxKin(J) = 0
		Else
			' The trade-in tax is the appraisal × the body rate / 100, rounded by P_Round; for
			' example 500,000 at rate 10 gives 50,000.
			PubDecShitadorishaTaxKin(J) = P_Round(CStr(PubDecW下取車査定額(J) * PubDblSharyoHontaiTaxRitsu(J) / 100), 0)
		End If
		
		'ワーキングデータの初期化
		PubDecSharyoHontaiKin(J) = 0
		' From here the entire working slot is cleared, including the totals just computed.
		' Amounts become 0, names and dates become empty, and each per-item rate becomes the
		' current constant rate.
		PubDecYobi1Kin(J) = 0
		PubDblSharyoHontaiTaxRitsu(J) = PubCDbl税率
		PubDecSahryoHontaiKazeiTaishoKin(J) = 0
		PubDecSharyoHontaiTaxKin(J) = 0
		PubDblFuzokuhinTaxRitsu(J) = PubCDbl税率
		PubDecFuzokuhinKin(J) = 0
		PubDecFuzokuhinTaxKin(J) = 0
		PubDblTokubetsuTaxRitsu(J) = PubCDbl税率
		PubDecTokubetsuKin(J) = 0
		PubDecTokubetsuTaxKin(J) = 0
		PubStr予備2(J) = ""
		PubDecYobi2Money(J) = 0
		PubDecYobi2TaxKin(J) = 0
		PubDblYobi2TaxRitsu(J) = PubCDbl税率
		PubDecGenkinHanbaiKakakuKin(J) = 0
		PubDecKensaTorokuDaikoHiyo(J) = 0
		PubDecShakoShomeiDaikoHiyo(J) = 0
		PubDecNoshaHiyo(J) = 0
		PubDecShitadorishaDaikoHiyo(J) = 0
		PubDecShitadoriSateiryo(J) = 0
		PubDecShokeihiKazeiYobiKin1(J) = 0
		PubStrShokeihiKazeiYobiNm2(J) = ""
		PubDecShokeihiKazeiYobiKin2(J) = 0
		PubStrShokeihiKazeiYobiNm3(J) = ""
		PubDecShokeihiKazeiYobiKin3(J) = 0
		PubStrShokeihiKazeiYobiNm4(J) = ""
		PubDecShokeihiKazeiYobiKin4(J) = 0
		PubStrShokeihiKazeiYobiNm1(J) = ""
		PubDblShohiyouKazeiTaxRitsu(J) = PubCDbl税率
		PubDblShitadoriTaxRitsu(J) = PubCDbl税率
		PubDecShohiyoKazeiTaxKin(J) = 0
		PubDecShohiyoKazeiTotalKin(J) = 0
		PubDec検査登録(J) = 0
		PubDec車庫証明(J) = 0
		PubDec下取車預法定費用(J) = 0
		PubStr非課税他1名称(J) = ""
		PubDec非課税他1(J) = 0
		PubStr非課税他2名称(J) = ""
		PubDec非課税他2(J) = 0
		PubStr非課税他3名称(J) = ""
		PubDec非課税他3(J) = 0
		PubStr非課税他4名称(J) = ""
		PubDec非課税他4(J) = 0
		PubDecShohiyoHikazeiTotalKin(J) = 0
		PubInt自動車税開始月(J) = 0
		PubDec自動車税額(J) = 0
		PubDec自動車取得税(J) = 0
		PubDec自動車重量税(J) = 0
		PubDec下取車未納自動車税(J) = 0
		PubDec自賠責保険料(J) = 0
		PubDec自賠責保険月数(J) = 0
		PubDecJAF(J) = 0
		PubStr任意保険種類(J) = ""
		PubDec任意車両免責(J) = 0
		PubInt任意車両種類(J) = 0
		PubDec任意車両保険金(J) = 0
		PubStr任意保険年齢(J) = ""
		PubStr任意対人区分(J) = ""
		PubInt任意対人種類(J) = 0
		PubDec任意対人保険金(J) = 0
		PubStr任意対物区分(J) = ""
		PubDec任意対物免責(J) = 0
		PubInt任意対物種類(J) = 0
		PubDec任意対物保険金(J) = 0
		PubInt任意搭乗者種類(J) = 0
		PubDec任意搭乗者保険金(J) = 0
		PubDecW任意保険金合計(J) = 0
		PubDecShohiyoAllTotalKin(J) = 0
		PubDecTaxAllTotalKin(J) = 0
		PubDecSogokeiKin(J) = 0
		PubDecW現金(J) = 0
		PubDecW申込金(J) = 0
		PubStr申込金日付(J) = ""
		PubDecW下取車査定額(J) = 0
		PubDecW下取車価格(J) = 0
		PubStr課税事業者区分(J) = ""
		PubDecShitadorishaTaxKin(J) = 0
		PubDecW下取車残債額(J) = 0
		PubDecW頭金合計(J) = 0
		PubDecW割賦元金(J) = 0
		PubDecW割賦手数料(J) = 0
		PubStrW支払条件予備(J) = ""
		PubDecWご予算(J) = 0
		PubDecW支払金合計(J) = 0
		PubIntW支払回数(J) = 0
		PubDecW第1回分割支払金(J) = 0
		PubIntW第1回分割支払回数(J) = 0
		PubDecW第2回分割支払金(J) = 0
		PubIntW第2回分割支払回数(J) = 0
		PubDecW賞与月加算分割支払金(J) = 0
		PubIntW賞与月加算分割支払回数(J) = 0
		PubStrW支払方法区分(J) = ""
		' Fix("1") converts the string to 1. This field and the installment calculation category
		' below default to 1 rather than 0.
		PubIntW分割払種類(J) = Fix("1")
		PubIntW支払回数2(J) = 0
		PubStrW支払開始日付(J) = ""
		PubStrW支払満了日付(J) = ""
		PubStrW支払日(J) = 0
		PubStrW金融機関名(J) = ""
		PubStrW金融機関支店名(J) = ""
		PubIntWボーナス返済月1(J) = 0
		PubIntボーナス返済月2(J) = 0
		PubIntW割賦計算区分(J) = 1
		PubStr下取車型式指定番号(J) = ""
		PubStr下取車類別(J) = ""
		PubStr下取車名(J) = ""
		PubStr下取車種(J) = ""
		PubStr下取車年式元号(J) = ""
		PubStr下取車年式(J) = ""
		PubStr下取車型式(J) = ""
		PubStr下取車車台番号(J) = ""
		PubStr下取車陸運局(J) = ""
		PubStr下取車番号1(J) = ""
		PubStr下取車記号(J) = ""
		PubStr下取車番号2(J) = ""
		PubInt下取車走行距離(J) = 0
		PubStr下取車査定日(J) = ""
		PubStr下取車車検満了日(J) = ""
		PubStrW下取車所有者名(J) = ""
		PubStrW下取車使用者名(J) = ""
		PubStrShitadoriOwnewAddress(J) = ""
		PubStrShitadoriOperatorAddress(J) = ""
		PubDecShitadoriRecycleKin(J) = 0
		PubStrW下取車残債支払方法(J) = ""
		PubDecW下取車自賠責未経過額(J) = 0
		PubDecW下取車自動車税未経過額(J) = 0
		PubStrTorokuMeigiNm(J) = ""
		PubStrTorokuMeigiPostNo(J) = ""
		PubStrTorokuMeigiPrefName(J) = ""
		PubStrTorokuMeigiCityName(J) = ""
		PubStrTorokuMeigiChoikiName(J) = ""
		PubStrTorokuMeigiBanchi(J) = ""
		PubStrTorokuMeigiBuillName(J) = ""
		PubStrTorokuMeigiRoomNo(J) = ""
		PubStrShokaishaNm(J) = ""
		PubStrShokaishaPostNo(J) = ""
		PubStrShokaishaPrefName(J) = ""
		PubStrShokaishaCityName(J) = ""
		PubStrShokaishaChoikiName(J) = ""
		PubStrShokaishaBanchi(J) = ""
		PubStrShokaishaBuillName(J) = ""
		PubStrShokaishaRoomNo(J) = ""
		PubStrNotes(J) = ""
		PubIntW印鑑証明書(J) = 0
		PubIntW住民票(J) = 0
		PubIntW下取車納税証明(J) = 0
		PubIntW保証人印鑑証明(J) = 0
		PubIntW自認書_承諾書(J) = 0
		PubIntW委任状(J) = 0
		PubIntW譲渡証明(J) = 0
		PubStrW担当者(J) = ""
		PubIntW顧客番号(J) = 0
		PubStrW氏名(J) = ""
		PubStrW氏名カナ(J) = ""
		PubStrCustomerGroupName(J) = ""
		PubStrCustomerStaffName(J) = ""
		PubStrCustomerBD(J) = ""
		PubIntCutomerCityCd(J) = 0
		PubStrCutomerChoikiName(J) = ""
		PubStrCutomerBanchi(J) = ""
		PubStrCutomerBuillName(J) = ""
		PubStrCutomerRoomNo(J) = ""
		PubStrCutomerTel_InSideNo(J) = ""
		PubStrCutomerTel_CellNo(J) = ""
		PubStrCutomerPostNo(J) = ""
		PubStrCutomerPrefName(J) = ""
		PubStrCutomerCityName(J) = ""
		PubStrCutomerTelNo(J) = ""
		PubStrCutomerTel_FaxNo(J) = ""
		PubStrW売上日付(J) = ""
		PubStrW割賦元金入金日付(J) = ""
		PubStr現金入金日付(J) = ""
		PubStrW入金完了日付(J) = ""
		' These four fields are single values, not indexed by J.
		PubStrW作成日付 = ""
		PubStrW作成者 = ""
		PubStrW更新日付 = ""
		PubStrW更新者 = ""
		PubStr型式指定番号(J) = ""
		PubStrW類別(J) = ""
		PubInt担当者CODE(J) = 0
		PubStrW割賦契約NO(J) = ""
		PubStrW下取車引取日付(J) = ""
		PubDec割賦バックマージン(J) = 0
		PubIntW賞与通常回数(J) = 0
		PubDecW現金入金有無FLG(J) = ""
		PubStrW自動車種別(J) = ""
		PubStrW用途(J) = ""
		PubStrW自家_事業区分(J) = ""
		PubIntW最大積載量(J) = 0
		PubIntW車両総重量1(J) = 0
		PubIntW車両総重量2(J) = 0
		PubIntW車両総重量(J) = 0
		PubInt乗車定員1(J) = 0
		PubInt乗車定員2(J) = 0
		' The three settings are written last with the same constants used at the start, so an
		' immediate second call finds no change and exits early.
		PubDbl税率(J) = PubCDbl税率
		PubInt税処理(J) = PubPubIntC税処理
		PubInt端数処理(J) = PubIntPubIntC端数処理
		
	End Sub
	
	'****************************************************************
	' オープンファイルダイアログ関連
	'****************************************************************
    Public Declare Function GetComputerName Lib "kernel32" Alias "GetComputerNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    Public Declare Function GetActiveWindow Lib "user32" () As Integer
    Public Declare Function GetCurrentDirectory Lib "kernel32" Alias "GetCurrentDirectoryA" (ByRef ByValnBufferLength As Integer, ByVal lpBuffer As String) As Integer
    ''' <summary>
    ''' These are the ANSI entry points. The structure is passed by reference, and each call returns
    ''' nonzero when the user confirms a file.
    ''' </summary>
    Public Declare Function GetOpenFileName Lib "comdlg32.dll" Alias "GetOpenFileNameA" (ByRef pOpenfilename As OPENFILENAME) As Integer
    Public Declare Function GetSaveFileName Lib "comdlg32.dll" Alias "GetSaveFileNameA" (ByRef pOpenfilename As OPENFILENAME) As Integer

	''' <summary>
	''' Flag bits for the flags field of OPENFILENAME, combined with Or.
	''' </summary>
	Private Const OFN_READONLY As Short = 1
	Private Const OFN_OVERWRITEPROMPT As Short = 2
	Private Const OFN_HIDEREADONLY As Short = 4
	Private Const OFN_NOCHANGEDIR As Short = 8
	Private Const OFN_SHOWHELP As Short = 16
	Private Const OFN_NOVALIDATE As Short = 256
	Private Const OFN_ALLOWMULTISELECT As Short = 512
	Private Const OFN_EXTENSIONDIFFERENT As Short = 1024
	Private Const OFN_PATHMUSTEXIST As Short = 2048
	Private Const OFN_FILEMUSTEXIST As Short = 4096
	Private Const OFN_CREATEPROMPT As Short = 8192
	Private Const OFN_SHAREWARE As Short = 16384
	Private Const OFN_NOREADONLYRETURN As Short = -32768
	Private Const OFN_NOTESTFILECREATE As Integer = 65536
	
    Private Const OFN_ENABLEHOOK As Boolean = False     'API復帰メッセージのオーナー指定のために機能停止

	''' <summary>
	''' Fields are marshaled in declaration order, so their order and types must match what the
	''' comdlg32 functions read.
	''' </summary>
	Public Structure OPENFILENAME
		Dim IStructSize As Integer
		Dim hwndOwner As Integer
		Dim hlnstance As Integer
		Dim lpstrFilter As String
		Dim lpstrCustomFilter As String
		Dim nMaxCustFilter As Integer
		Dim nFilterIndex As Integer
		Dim IpstrFile As String
		Dim nMaxFile As Integer
		Dim IpstrFileTitle As String
		Dim nMaxFileTitle As Integer
		Dim IpstrInitalDir As String
		Dim IpstrTitle As String
		Dim flags As Integer
		Dim nFileOffset As Short
		Dim nFileExtension As Short
		Dim IpstrDefExt As Short
		Dim ICustData As Integer
		Dim IpfnHook As Integer
		Dim IpTemplateName As String
	End Structure

    Public Function P_OpenCommonDialog(ByRef InTitle As Object, ByRef InDefaultFolder As Object, ByRef InTargetFileName As Object, ByRef InTargetFileType As Object, ByRef OutReadFileName As Object) As Integer
        P_OpenCommonDialog = 0
    End Function

	'****************************************************************
	' ヘルプ関連
	'****************************************************************
    Public Declare Function WinHelp Lib "user32" Alias "WinHelpA" (ByVal hWnd As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As Integer) As Integer
    ''' <summary>
    ''' Command values for the wCommand argument of WinHelp; dwData is interpreted according to the
    ''' command chosen.
    ''' </summary>
    Public Const HELP_COMMAND As Integer = &H102I
    Public Const HELP_CONTENTS As Integer = &H3I
    Public Const HELP_CONTEXT As Short = &H1S
    Public Const HELP_CONTEXTPOPUP As Integer = &H8
    Public Const HELP_FORCEFILE As Integer = &H9
    Public Const HELP_HELPONHELP As Short = &H4S
    Public Const HELP_INDEX As Short = &H3S
    Public Const HELP_KEY As Short = &H101S
    Public Const HELP_MULTIKEY As Integer = &H201I
    Public Const HELP_PARTIALKEY As Integer = &H105I
    Public Const HELP_QUIT As Short = &H2S
    Public Const HELP_SETCONTENTS As Integer = &H5I
    Public Const HELP_SETINDEX As Short = &H5S
    Public Const HELP_SETWINPOS As Integer = &H203I
	''' <summary>
	''' The registered-message name a common dialog sends to its owner window when its Help button
	''' is pressed.
	''' </summary>
	Public Const HELPMSGSTRING As String = "commdlg_help"
	
	
	'****************************************************************
	' 判別用オペレーティング・システム情報取り出し関連
	'****************************************************************
	Public Declare Function GetVersionEx Lib "kernel32"  Alias "GetVersionExA"(ByRef lpVersionInformation As OSVERSIONINFO) As Integer
	
	''' <summary>
	''' Possible values of dwPlatformId as filled in by GetVersionEx.
	''' </summary>
	Public Const VER_PLATFORM_WIN32s As Short = 0
	Public Const VER_PLATFORM_WIN32_WINDOWS As Short = 1
	Public Const VER_PLATFORM_WIN32_NT As Short = 2
	
	''' <summary>
	''' dwOSVersionInfoSize must hold the structure's size before GetVersionEx is called.
	''' szCSDVersion is marshaled as a fixed 128-character buffer so that this size matches what the
	''' API expects.
	''' </summary>
	Public Structure OSVERSIONINFO
		Dim dwOSVersionInfoSize As Integer
		Dim dwMajorVersion As Integer
		Dim dwMinorVersion As Integer
		Dim dwBuildNumber As Integer
		Dim dwPlatformId As Integer
		<VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=128)> Public szCSDVersion() As Char
	End Structure

    Public Const W_ProductID As String = "SKCP-6-8428"
    Public Const R_Key2 As String = "SKCP6"
    Public Const W_Head As String = "SKCP-0685-"
    Public Const TP_Accessorie As String = "CarPrint8Accessories"
    Public W_UniqProductID As Object
    Public Const W_TourokuKasan As Integer = 57843819
End Module
