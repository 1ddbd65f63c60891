' Exports sales-order records to a tab-separated text file that the user names in a save dialog,
' in one of two layouts picked by InIntOutMode. The method first settles the file path, forcing a
' .csv extension and asking before it overwrites an existing file. It then builds one SELECT that
' LEFT JOINs the main order table to its sale-car, notes, stock, staff and accessory tables,
' filtered by the form's ObjStrWhere. It writes one line per reader row, with a header line before
' the first row. Layout 1 stops at the purchase vehicle price, while layout 2 adds the purchase
' cost details and ten extra purchase lines. It uses the form's SaveFileDialog1, the shared
' connection ComMjOLE.PubCnDat and the demo flag ComMjVariable.PubBlnDemo.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Data.OleDb

Partial Public Class ComFrmDtShahanLine
	Inherits System.Windows.Forms.Form

	'=========================================================================================
	'CSVファイル出力
	'   IN:InIntOutMode 1:依頼 2:対応
	'   RET   True:該当データ有り且つ上記にてＯＫのときSELECTが成功していれば。それ以外False。
	'               ※ﾌｧｲﾙ出力の成否は確認していない
	'=========================================================================================
	Private Function P_PutTextDataNew(ByVal InIntOutMode As Integer) As Boolean

		Dim CMD As OleDbCommand
		Dim DR As OleDbDataReader
		Dim I As Integer
		Dim SW As StreamWriter
		Dim WkTitleVariant() As String
		Dim WkText As String
		Dim WkSqlStr As String
		Dim WkSqlStr1 As String
		Dim WkSqlStrWhere As String
		Dim WkSqlStrOrderBy As String
		Dim WkSqlStrAll As String
		' Holds the accessory cost total first and is then overwritten by the special-spec cost
		' total for the same row.
		Dim WkGenkaTotal As Double
		Dim WkShohizeigaku As Double
		' Counts the rows read. It decides when the header is written and gives the number in the
		' final message.
		Dim WkPutDataCount As Integer
		Dim WkFileName As String

		' Every early exit below, whether cancel or refused overwrite, leaves this False as the
		' result.
		P_PutTextDataNew = False

		' The dialog opens in the user's Documents folder (SpecialFolder.Personal). The proposed
		' name is "SD" plus the string that P_GetDayOfNow returns, with ".csv" added.
		With SaveFileDialog1
			.Title = "出力先･出力ファイル名を指定して下さい。"
			.CheckPathExists = True
			.CheckFileExists = False
			.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
			.FileName = "SD" & MjComStringProc.P_GetDayOfNow(120) & ".csv"
			.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
			.FilterIndex = 1
			' RestoreDirectory puts the process's current directory back after the dialog closes,
			' so later relative paths are not moved to the folder the user browsed to.
			.RestoreDirectory = True

			' Any result other than OK, such as Cancel or closing the dialog, counts as cancelled.
			Select Case .ShowDialog()
				Case System.Windows.Forms.DialogResult.OK
					WkFileName = .FileName
				Case Else
					Call ComMjMsgBox.S_MsgBox("中止しました。", "I", 1)
					Exit Function
			End Select
		End With

		' The check is not case sensitive because the extension is uppercased first. A name whose
		' extension is not CSV keeps that extension and gets ".csv" added after it, so "out.txt"
		' becomes "out.txt.csv".
		If StrConv(MjComStringProc.P_GetFileExtMark(WkFileName), VbStrConv.Uppercase) <> "CSV" Then
			WkFileName = WkFileName & ".csv"
		End If

		' Dir returns an empty string when no file matches the path, so a non-empty result means
		' the file already exists and the user must confirm the overwrite.
		If Dir(WkFileName) <> "" Then
			If ComMjMsgBox.P_MsgYorN(WkFileName & vbCrLf & "は既に存在しています。" & vbCrLf & _
									 			 "既存ファイルは新しいデータで上書き削除されますが、" & vbCrLf & _
												 "よろしいですか？", 1, 1) = False Then
				Call ComMjMsgBox.S_MsgBox("中止しました。", "I", 1)
				Exit Function
			End If
		End If

		' The SELECT list does not set the column order of the output. Each field is read by name
		' through DR(...) further down, so a column added here appears in the file only after a
		' matching read is added.
		WkSqlStr = "SELECT "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.OrderNo, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.DateEstimate, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.DateOrder, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.DatePayMoshikomi,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.CustomerCd, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.CutomerName, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.TaxRitsuAll, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.TaxHoho, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.TaxHasuShori, "
		WkSqlStr = WkSqlStr & "TblDtShahanSubSaleCar.ShinChuKbn, "
		WkSqlStr = WkSqlStr & "TblDtShahanSubSaleCar.CarName, "
		WkSqlStr = WkSqlStr & "TblDtShahanSubSaleCar.CarKindNm, "
		WkSqlStr = WkSqlStr & "TblDtShahanSubSaleCar.ShadaiBango, "

		WkSqlStr = WkSqlStr & "TblDtShahanMain.SharyoHontaiKin,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.Yobi1Kin,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.SahryoHontaiKazeiTaishoKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.FuzokuhinKin,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.TokubetsuKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.Yobi2Name, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.Yobi2Kin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.ShohiyoKazeiTotalKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.ShohiyoHiKazeiTotalKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.ShohiyouTotalKin,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.All_TotalKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.SharyoHontaiTaxKin,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.FuzokuhinTaxKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.TokubetsuTaxKin,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.Yobi2TaxKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.ShohiyoKazeiTaxKin,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.TaxTotalKin,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.PayGenKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.PayMoshikomiKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.ShitadoriKakaku, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.PayAtamaKinTotal,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.PayKappuMotoKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.PayAllKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.ShitadoriSateiKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.ShitadoriZansaiKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.KazeiJigyoshaKbn,  "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.KazeiJigyoshaShitadorishaTaxKin, "

		WkSqlStr = WkSqlStr & "TblDtShahanMain.KappuTesuryoKin, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.StaffName, "
		' In this SQL, StaffCd & '' turns a Null into an empty string before TRIM. A missing code
		' therefore yields "000", and " 12" yields "00012".
		WkSqlStr = WkSqlStr & "'000' & TRIM(TblDtShahanMain.StaffCd & '') as StaffCd, "

		WkSqlStr = WkSqlStr & "TblDtShahanSubNotes.Notes, "

		WkSqlStr = WkSqlStr & "TblDtShahanSubSaleCar.ShireSharyoKey, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.ShirePrice, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.ShireTaxRitsu, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.ShireTax, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.ShireKbn, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.HontaiShirePrice, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.HontaiPriceTaxKbn, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.UnpanHiyo, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.UnpanHiyoTaxKbn, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.RakusatsuRyo, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.RakusatsuRyoTaxKbn, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.MichokaJidoshaZei, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.HokenRyo, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNew.RecycleDepoMoney, "

		' Each TRIM(x & '') makes a Null from the staff view into an empty string, which matters
		' when the staff LEFT JOIN finds no match.
		WkSqlStr = WkSqlStr & "TRIM(" & ComMjConst.PubCnViewViewMfCarEtc5Staff & ".Name1 & '') as Name1, "
		WkSqlStr = WkSqlStr & "TRIM(" & ComMjConst.PubCnViewViewMfCarEtc5Staff & ".Name2 & '') as Name2, "
		WkSqlStr = WkSqlStr & "TRIM(" & ComMjConst.PubCnViewViewMfCarEtc5Staff & ".SORT_ID & '') as SORT_ID, "

		WkSqlStr = WkSqlStr & "TblDtShahanMain.FuzokuhinTaxRitsu, "
		WkSqlStr = WkSqlStr & "TblDtShahanMain.TokubetsuTaxRitsu,  "

		WkSqlStr = WkSqlStr & "TblDtShahanSubFuzoku.FusokuGenkaTotal, "
		' Both accessory tables have a column named FusokuGenkaTotal. The alias keeps the second
		' one distinct, because the reader looks columns up by name.
		WkSqlStr = WkSqlStr & "TblDtShahanSubFuzokuT.FusokuGenkaTotal as FusokuGenkaTotalT, "

		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo0, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney0, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn0, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo1, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney1, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn1, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo2, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney2, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn2, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo3, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney3, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn3, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo4, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney4, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn4, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo5, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney5, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn5, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo6, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney6, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn6, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo7, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney7, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn7, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo8, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney8, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn8, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireNaiyo9, "
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireMoney9, "
		' The last select item has no trailing comma but does end in a space, so the FROM clause
		' can be appended directly.
		WkSqlStr = WkSqlStr & "TblDtZaikoCarNewSub.TaShireTaxKbn9 "

		' The six opening parentheses are closed one by one after the first six joins, and the
		' seventh join closes none. Any join added must keep this nesting balanced.
		WkSqlStr1 = "FROM ((((((TblDtShahanMain "
		WkSqlStr1 = WkSqlStr1 & "LEFT JOIN TblDtShahanSubSaleCar ON "
		WkSqlStr1 = WkSqlStr1 & "TblDtShahanMain.OrderNo = TblDtShahanSubSaleCar.OrderNo) "
		WkSqlStr1 = WkSqlStr1 & "LEFT JOIN TblDtShahanSubNotes ON "
		WkSqlStr1 = WkSqlStr1 & "TblDtShahanMain.OrderNo = TblDtShahanSubNotes.OrderNo) "
		WkSqlStr1 = WkSqlStr1 & "LEFT JOIN TblDtZaikoCarNew ON "
		' Both stock tables join through the sale-car row's ShireSharyoKey. When an order has no
		' sale-car row, every stock column comes back Null as well.
		WkSqlStr1 = WkSqlStr1 & "TblDtShahanSubSaleCar.ShireSharyoKey = TblDtZaikoCarNew.CustCarIdKey) "
		WkSqlStr1 = WkSqlStr1 & "LEFT JOIN TblDtZaikoCarNewSub ON "
		WkSqlStr1 = WkSqlStr1 & "TblDtShahanSubSaleCar.ShireSharyoKey = TblDtZaikoCarNewSub.CustCarIdKey) "
		WkSqlStr1 = WkSqlStr1 & "LEFT JOIN " & ComMjConst.PubCnViewViewMfCarEtc5Staff & " ON "
		' The staff view is matched on its DtlKey against the order's StaffCd, and the view's name
		' comes from ComMjConst.
		WkSqlStr1 = WkSqlStr1 & "TblDtShahanMain.StaffCd = " & ComMjConst.PubCnViewViewMfCarEtc5Staff & ".DtlKey) "
		WkSqlStr1 = WkSqlStr1 & "LEFT JOIN TblDtShahanSubFuzoku ON "
		WkSqlStr1 = WkSqlStr1 & "TblDtShahanMain.OrderNo = TblDtShahanSubFuzoku.OrderNo) "
		WkSqlStr1 = WkSqlStr1 & "LEFT JOIN TblDtShahanSubFuzokuT ON "
		' All joins are LEFT JOINs, so each main order row appears even when a sub table has no
		' match. If a joined table holds several rows for one order, that order is repeated once
		' per combination, both in the file and in the count.
		WkSqlStr1 = WkSqlStr1 & "TblDtShahanMain.OrderNo = TblDtShahanSubFuzokuT.OrderNo "

		'WHERE　部分
		WkSqlStrWhere = ObjStrWhere
		' The filter text is placed as it is between the FROM text and "ORDER BY" with no space
		' added. A non-empty value must include its own WHERE keyword and a trailing space, and an
		' empty value exports every order, newest OrderNo first.
		WkSqlStrWhere = ObjStrWhere
		'ORDER BY 部分
		WkSqlStrOrderBy = "ORDER BY TblDtShahanMain.OrderNo Desc ;"

		'SQL文の完成
		WkSqlStrAll = WkSqlStr & WkSqlStr1 & WkSqlStrWhere & WkSqlStrOrderBy

		''レコードセットを開く

		CMD = New OleDbCommand(WkSqlStrAll, ComMjOLE.PubCnDat)

		'---------------------------
		'SELECT実行
		'---------------------------
		DR = CMD.ExecuteReader

		Try
			' Append is False, so an existing file is truncated. The "unicode" encoding is UTF-16
			' little-endian. Fields are separated by tabs, not commas, despite the .csv name.
			SW = New StreamWriter(WkFileName, False, System.Text.Encoding.GetEncoding("unicode"))

			WkPutDataCount = 0

			' With no rows the loop body never runs: no header or data lines are written, the
			' message reports 0, and the function still returns True.
			Do While DR.Read()
				WkPutDataCount = WkPutDataCount + 1
				' The header is written only on the first row, so the file never has a header
				' without data.
				If WkPutDataCount = 1 Then
					WkText = ""
					' The titles are split on commas and each one passes through the same field
					' helper as the data, so header and data cells are encoded the same way.
					WkTitleVariant = "注文番号,見積日付,注文日付,申込金入金日付,顧客番号,顧客名,消費税課税率,税区分,端数処理,新中区分,車名,車種,車両本体価格,本体値引,車両本体課税対象額,付属品額,特別仕様額,予備2,予備2金額,諸費用課税合計,諸費用非課税合計,諸費用合計,税抜合計金額,車両本体消費税,付属品消費税,特別仕様消費税,予備2消費税,諸費用課税消費税,消費税計,税込合計金額,現金,申込金,下取車価格,頭金合計,割賦元金,支払金合計,下取車査定額,下取車残債額,課税事業者区分,下取車消費税,割賦手数料,備考,付属品原価税込額,付属品原価税抜額,特別仕様原価税込額,特別仕様原価税抜額,仕入車両CD,税込仕入車両価格,仕入消費税率,仕入内消費税等,仕入税処理,仕入本体額,仕入本体課税区分,仕入運搬費用,仕入運搬費用課税区分,仕入落札費用,仕入落札費用課税区分,仕入未超過自動車税額,仕入保険料等,仕入リサイクル預託金,仕入他1内容,仕入他1仕入額,仕入他仕入1課税区分,仕入他2内容,仕入他2仕入額,仕入他仕入2課税区分,仕入他3内容,仕入他3仕入額,仕入他仕入3課税区分,仕入他4内容,仕入他4仕入額,仕入他仕入4課税区分,仕入他5内容,仕入他5仕入額,仕入他仕入5課税区分,仕入他6内容,仕入他6仕入額,仕入他仕入6課税区分,仕入他7内容,仕入他7仕入額,仕入他仕入7課税区分,仕入他8内容,仕入他8仕入額,仕入他仕入8課税区分,仕入他9内容,仕入他9仕入額,仕入他仕入9課税区分,仕入他10内容,仕入他10仕入額,仕入他仕入10課税区分".Split(","c)
					For I = 0 To UBound(WkTitleVariant)
						' Only layout 1 trims the header. Every other mode value writes all
						' titles.
						If InIntOutMode = 1 Then
							If WkTitleVariant(I) = "税込仕入車両価格" Then
								WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(WkTitleVariant(I) & "")
								I = UBound(WkTitleVariant)
							Else
								' Only the first title is written without a leading tab.
								If WkText = "" Then
									WkText = MjComStringProc.P_GetForCsvSetStringTabSeparate(WkTitleVariant(I) & "")
								Else
									WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(WkTitleVariant(I) & "")
								End If
							End If
						Else
							If WkText = "" Then
								WkText = MjComStringProc.P_GetForCsvSetStringTabSeparate(WkTitleVariant(I) & "")
							Else
								WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(WkTitleVariant(I) & "")
							End If
						End If
					Next
					SW.WriteLine(WkText)
				End If
				WkText = ""

				' DR(...).ToString gives an empty string for a DBNull, so a Null column becomes an
				' empty field rather than raising an error.
				WkText = WkText & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("OrderNo").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("DateEstimate").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("DateOrder").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("DatePayMoshikomi").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("CustomerCd").ToString & "")

				' In demo mode the customer name, car name and car kind are replaced by fixed
				' text, while the amounts are still exported.
				If ComMjVariable.PubBlnDemo = False Then
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("CutomerName").ToString & "")
				Else
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("評価版です。")
				End If


				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaxRitsuAll").ToString & "")
				' Only the stored code "0" maps to 外税. Any other value, including an empty or Null
				' one, is written as 内税. These fixed words are appended without the field helper.
				If DR("TaxHoho").ToString = "0" Then
					WkText = WkText & vbTab & "外税"
				Else
					WkText = WkText & vbTab & "内税"
				End If
				' The codes "0" and "1" map to 切捨て and 四捨五入. Any other value, including Null,
				' becomes 切り上げ.
				If DR("TaxHasuShori").ToString = "0" Then
					WkText = WkText & vbTab & "切捨て"
				ElseIf DR("TaxHasuShori").ToString = "1" Then
					WkText = WkText & vbTab & "四捨五入"
				Else
					WkText = WkText & vbTab & "切り上げ"
				End If

				' Only "1" counts as 新車, and everything else, including Null, is written as 中古車.
				If DR("ShinChuKbn").ToString = "1" Then
					WkText = WkText & vbTab & "新車"
				Else
					WkText = WkText & vbTab & "中古車"
				End If
				If ComMjVariable.PubBlnDemo = False Then
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("CarName").ToString & "")
				Else
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("評価版 車名")
				End If

				If ComMjVariable.PubBlnDemo = False Then
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("CarKindNm").ToString & "")
				Else
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate("評価版 車種")
				End If
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("SharyoHontaiKin").ToString & "")

				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("Yobi1Kin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("SahryoHontaiKazeiTaishoKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("FuzokuhinKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TokubetsuKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("Yobi2Name").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("Yobi2Kin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShohiyoKazeiTotalKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShohiyoHiKazeiTotalKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShohiyouTotalKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("All_TotalKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("SharyoHontaiTaxKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("FuzokuhinTaxKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TokubetsuTaxKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("Yobi2TaxKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShohiyoKazeiTaxKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaxTotalKin").ToString & "")
				' The tax-inclusive total is computed here rather than read: TaxTotalKin 10000 and
				' All_TotalKin 100000 give "110000". If either value is not numeric, such as a
				' Null read as "", the field is left empty. CStr formats the Double using the
				' current culture.
				If IsNumeric(DR("TaxTotalKin").ToString & "") = True And IsNumeric(DR("All_TotalKin").ToString & "") = True Then
					WkText = WkText & vbTab & CStr(CDbl(DR("TaxTotalKin").ToString) + CDbl(DR("All_TotalKin").ToString))
				Else
					WkText = WkText & vbTab
				End If
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("PayGenKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("PayMoshikomiKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShitadoriKakaku").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("PayAtamaKinTotal").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("PayKappuMotoKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("PayAllKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShitadoriSateiKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShitadoriZansaiKin").ToString & "")
				' Only "1" is 課税事業者, and any other value, including Null, is written as 非課税.
				If DR("KazeiJigyoshaKbn").ToString = "1" Then
					WkText = WkText & vbTab & "課税事業者"
				Else
					WkText = WkText & vbTab & "非課税"
				End If
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("KazeiJigyoshaShitadorishaTaxKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("KappuTesuryoKin").ToString & "")
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("Notes").ToString & "")


				'。付属品税込額(2リスト)
				If IsNumeric(Trim(DR("FusokuGenkaTotal").ToString & "")) = True Then
					'数値として計算出来ればそのまま"
					WkGenkaTotal = CDbl(Trim(DR("FusokuGenkaTotal").ToString & ""))
				Else
					'非数値、可能性あるものはNULL値のとき、
					'　もともと　「DBNull」が入っており,Trimで　""　になる
					WkGenkaTotal = 0
				End If
				' The accessory cost total is written through P_NumFormatVB with the "0" pattern.
				' A Null or non-numeric value has already been forced to 0 above.
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComStringProc.P_NumFormatVB(WkGenkaTotal.ToString, "0") & "")

				' The tax amount is taken out of the tax-inclusive total by P_GetShohizeigaku,
				' using the accessory tax rate and the order's rounding code. If it returns 10 for
				' 110, the field is "100". A zero total skips the call and writes a literal "0". A
				' negative total is not zero, so it still goes through the call. This difference
				' is not passed through P_NumFormatVB.
				If WkGenkaTotal <> 0 Then
					'。付属品税抜額(23リスト)
					WkShohizeigaku = MjComFunc.P_GetShohizeigaku(WkGenkaTotal.ToString & "", Trim(DR("FuzokuhinTaxRitsu").ToString & ""), Trim(DR("TaxHasuShori").ToString & ""), "1")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate((WkGenkaTotal - WkShohizeigaku).ToString & "")
				Else
					WkText = WkText & vbTab & "0"
				End If

				'。特別仕様額税込額(2リスト)
				If IsNumeric(Trim(DR("FusokuGenkaTotalT").ToString & "")) = True Then
					'数値として計算出来ればそのまま"
					WkGenkaTotal = CDbl(Trim(DR("FusokuGenkaTotalT").ToString & ""))
				Else
					'非数値、可能性あるものはNULL値のとき、
					'　もともと　「DBNull」が入っており,Trimで　""　になる
					WkGenkaTotal = 0
				End If

				' The same steps are repeated for the special-spec cost, now using the aliased
				' FusokuGenkaTotalT column.
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComStringProc.P_NumFormatVB(WkGenkaTotal.ToString, "0") & "")

				' This branch mirrors the accessory one but uses TokubetsuTaxRitsu as the rate,
				' still with the order's TaxHasuShori rounding code.
				If WkGenkaTotal <> 0 Then
					'。特別仕様税抜額
					WkShohizeigaku = MjComFunc.P_GetShohizeigaku(WkGenkaTotal.ToString & "", Trim(DR("TokubetsuTaxRitsu").ToString & ""), Trim(DR("TaxHasuShori").ToString & ""), "1")

					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate((WkGenkaTotal - WkShohizeigaku).ToString & "")
				Else
					WkText = WkText & vbTab & "0"
				End If

				'仕入車両情報
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShireSharyoKey").ToString & "")
				' For any mode other than 2, the row ends with this field.
				WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShirePrice").ToString & "")
				'------------------------------------------------------------------------
				'   対応のとき　及び　依頼のときで　再計算ボタンのとき自動計算していないと
				'               車両情報の後半付属のデータが
				'               依頼のときのままで異なる値となるので
				'               対応モードのときのみ、落札車の消費税率を出力し、
				'               仕入車両の消費税額も出力する。
				'------------------------------------------------------------------------
				If InIntOutMode = 2 Then
					' The stored codes ShireKbn, HontaiPriceTaxKbn, UnpanHiyoTaxKbn and
					' RakusatsuRyoTaxKbn are written raw, unlike the TaShireTaxKbn codes below,
					' which are turned into words.
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShireTaxRitsu").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShireTax").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("ShireKbn").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("HontaiShirePrice").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("HontaiPriceTaxKbn").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("UnpanHiyo").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("UnpanHiyoTaxKbn").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("RakusatsuRyo").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("RakusatsuRyoTaxKbn").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("MichokaJidoshaZei").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("HokenRyo").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("RecycleDepoMoney").ToString & "")

					' Stock sub-columns 0 to 9 fill the ten header groups 仕入他1 to 仕入他10, so each
					' column number is one less than its title number.
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo0").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney0").ToString & "")
					' The code "0" becomes 非課税 and "1" becomes 課税. Anything else, including Null,
					' leaves an empty field so the columns stay aligned. The same rule is used for
					' slots 1 to 9.
					If DR("TaShireTaxKbn0").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn0").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If

					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo1").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney1").ToString & "")
					If DR("TaShireTaxKbn1").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn1").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo2").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney2").ToString & "")
					If DR("TaShireTaxKbn2").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn2").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo3").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney3").ToString & "")
					If DR("TaShireTaxKbn3").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn3").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo4").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney4").ToString & "")
					If DR("TaShireTaxKbn4").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn4").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo5").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney5").ToString & "")
					If DR("TaShireTaxKbn5").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn5").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo6").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney6").ToString & "")
					If DR("TaShireTaxKbn6").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn6").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo7").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney7").ToString & "")
					If DR("TaShireTaxKbn7").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn7").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo8").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney8").ToString & "")
					If DR("TaShireTaxKbn8").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn8").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireNaiyo9").ToString & "")
					WkText = WkText & vbTab & MjComStringProc.P_GetForCsvSetStringTabSeparate(DR("TaShireMoney9").ToString & "")
					If DR("TaShireTaxKbn9").ToString = "0" Then
						WkText = WkText & vbTab & "非課税"
					ElseIf DR("TaShireTaxKbn9").ToString = "1" Then
						WkText = WkText & vbTab & "課税"
					Else
						WkText = WkText & vbTab
					End If
				End If
				' Each row is written as soon as it is built; a failure partway removes the file.
				SW.WriteLine(WkText)
			Loop
			'以上で出力完了
			SW.Close()
			' Setting SW to Nothing means that an exception raised after this point, from the
			' reader close or the message box, does not delete the finished file in the Catch.
			SW.Dispose()
			SW = Nothing
			'OLEDataReaderを閉じます。
			DR.Close()
			' Only the command is disposed. The shared connection ComMjOLE.PubCnDat stays open for
			' other callers.
			CMD.Dispose()
			' The count shown is the number of reader rows, which includes any rows repeated by
			' the joins.
			Call ComMjMsgBox.S_MsgBox(CStr(WkPutDataCount) & " 件" & vbCrLf & WkFileName & " に出力しました。", "I", 1)
			' True is set only after the reader loop ends and the writer is closed. Any exception
			' is shown in a message box, and the function returns False.
			P_PutTextDataNew = True
		Catch ex As Exception
			' エラーが発生した時の処理
			If SW IsNot Nothing Then
				' The partial file is closed before deletion because File.Delete on a file that is
				' still open would fail. If the writer was never created, for example because the
				' path could not be opened, nothing is deleted.
				SW.Close()
				File.Delete(WkFileName)
			End If
			' The reader is closed and the command disposed here too, so the connection can accept
			' the next command after a failure.
			DR.Close()
			CMD.Dispose()
			'デバック
			Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & " " & "P_PutTextData" & " ERR")
			' Only a message is shown, and the function returns the False it was given at the
			' start.
			Call ComMjMsgBox.S_MsgBox("出力中にエラーが発生しました。" & vbCrLf & ex.Message, "I", 1)
		End Try
	End Function


End Class
