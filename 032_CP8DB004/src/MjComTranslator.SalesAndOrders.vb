' Reads records from the read-only data database through the shared connection PubCnDatRo and
' returns them as tab-separated text, a single field, or arrays of tab-separated lines. Each
' function opens the database with P_JetMdbOpenDataMDBRO only when PubBlnOpenModeDataRo shows it
' is closed, runs one SELECT, formats the rows, closes the reader and command, and closes the
' database only if that same call opened it. In the tab-joined outputs, tabs inside text values
' become spaces so that the tab stays a field separator. When PubIntProductOfKind is 2, the order
' functions read the TblDtOrderHan* tables instead of TblDtOrder*. Option Strict Off lets column
' text flow into Double variables and arithmetic without explicit conversion.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module MjComTranslator

	'************************************************************************************
	'	Sub(function)   :	P_GetTransDtShahan
	'	Outline			:	シャーシ屋さん連動ファイルからデータを渡す
	'					:
	'	Argument		:	InStrIndex	As String(I)
	'					:	InIntGetField   As Integer (I)
	'					:	InIntTaxHoho    As Integer (I)
	'					:	
	'	Return			:	
	'					:	
	'************************************************************************************
	Public Function P_GetTransDtShahan(ByVal InStrIndex As String, _
									   ByVal InIntGetField As Integer, _
									   ByVal InIntTaxHoho As Integer) As String

		Dim StrGetData As String = ""
		Dim StrMsg As String
		Dim StrSql1 As String
		Dim StrSql2 As String
		Dim StrSql3 As String
		Dim StrSqlAll As String
		' Despite the Lng prefix these are Doubles. Each one receives a column's text, which
		' Option Strict Off converts implicitly.
		Dim LngKaMokkKin As Double
		Dim LngKaMoktTax As Double
		Dim LngkazeiSyatikamokkKin As Double
		Dim LngkazeiSyatikamoktTax As Double
		Dim LngKazeiKeiKin As Double
		Dim LngShitadoriTax As Double

		Dim Cmd As OleDbCommand                     'コマンドオブジェクト
		Dim Dr As OleDbDataReader                   'レコードセットオブジェクト
		Dim BlnSw As Boolean

		P_GetTransDtShahan = ""

		' Appending a space before trimming turns a Nothing index into "", so IsNumeric fails and
		' the function returns "" instead of throwing. The index is placed unquoted into the WHERE
		' text below, so only numeric input reaches the query.
		If Not IsNumeric(Trim(InStrIndex & Space(1))) Then
			'数字に変換不可
			Exit Function
		End If

		BlnSw = False

		'アクセス(Mdb)オープン
		If PubBlnOpenModeDataRo = False Then
			' On open failure the message is shown and the function returns "" before any command
			' is built.
			If Not P_JetMdbOpenDataMDBRO() Then
				'エラー時
				StrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
				S_MsgBox(StrMsg, "S", 1)
				Exit Function
			End If
			' BlnSw records that this call opened the database, so only this call closes it at the
			' end. A database the caller already had open is left open.
			BlnSw = True
		End If

		'Select文生成
		StrSql1 = "SELECT "
		StrSql1 = StrSql1 & "TblDtShahanSubSaleCar.CarName, "
		StrSql1 = StrSql1 & "TblDtShahanSubSaleCar.CarKindNm, "
		StrSql1 = StrSql1 & "TblDtShahanSubSaleCar.Katashiki, "
		StrSql1 = StrSql1 & "TblDtShahanSubSaleCar.ShadaiBango, "
		StrSql1 = StrSql1 & "TblDtShahanMain.SharyoHontaiKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.Yobi1Name, "
		StrSql1 = StrSql1 & "TblDtShahanMain.Yobi1Kin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.SahryoHontaiKazeiTaishoKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.SharyoHontaiTaxKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.FuzokuhinKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.FuzokuhinTaxKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.TokubetsuKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.TokubetsuTaxKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.Yobi2Name, "
		StrSql1 = StrSql1 & "TblDtShahanMain.Yobi2Kin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.Yobi2TaxKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.ShohiyoKazeiTotalKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.ShohiyoKazeiTaxKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.ShohiyoHiKazeiTotalKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.ShitadoriKakaku, "
		StrSql1 = StrSql1 & "TblDtShahanMain.KazeiJigyoshaKbn, "
		StrSql1 = StrSql1 & "TblDtShahanMain.KazeiJigyoshaShitadorishaTaxKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.PayKappuMotoKin, "
		StrSql1 = StrSql1 & "TblDtShahanMain.TaxRitsuAll, "
		StrSql1 = StrSql1 & "TblDtShahanMain.TaxHasuShori, "
		StrSql1 = StrSql1 & "TblDtShahanMain.TaxHoho "

		StrSql2 = "FROM TblDtShahanMain "
		StrSql2 = StrSql2 & "LEFT JOIN TblDtShahanSubSaleCar ON "
		StrSql2 = StrSql2 & "TblDtShahanMain.OrderNo = "
		StrSql2 = StrSql2 & "TblDtShahanSubSaleCar.OrderNo "

		StrSql3 = "WHERE ("
		StrSql3 = StrSql3 & "TblDtShahanMain.OrderNo=" & InStrIndex & ""
		StrSql3 = StrSql3 & ") "

		StrSqlAll = StrSql1 & StrSql2 & StrSql3
		'コマンドオブジェクト生成
		Cmd = New OleDbCommand(StrSqlAll, PubCnDatRo)
		'レコードセットオブジェクト取得
		Dr = Cmd.ExecuteReader

		Try
			' Only the first row is used. Read's return value is ignored and HasRows decides
			' whether the row is processed, so a missing order yields "".
			Dr.Read()
			If Dr.HasRows = True Then
				'レコードセットの有効行を処理
				Select Case InIntGetField
					' A Null column gives "" from ToString, and "" does not convert to Double. The
					' resulting exception is reported by the Catch below and the function returns
					' "".
					Case 1

						'車両本体課税対象金額
						LngkazeiSyatikamokkKin = Dr.Item("SahryoHontaiKazeiTaishoKin").ToString
						'付属品金額
						LngKaMokkKin = Dr.Item("FuzokuhinKin").ToString
						'特別仕入品金額
						LngKaMoktTax = Dr.Item("TokubetsuKin").ToString
						'鈑金部品金額
						LngkazeiSyatikamoktTax = Dr.Item("Yobi2Kin").ToString
						'課税対象額計
						LngKazeiKeiKin = Dr.Item("ShohiyoKazeiTotalKin").ToString

						' The trade-in tax amount is passed on only when KazeiJigyoshaKbn is
						' exactly "1". Any other value, including Null, reports 0.
						If Dr.Item("KazeiJigyoshaKbn").ToString() = "1" Then
							'個別対応方式
							LngShitadoriTax = Dr.Item("KazeiJigyoshaShitadorishaTaxKin").ToString
						Else
							'一括対応方式
							LngShitadoriTax = 0
						End If

						' The stored amounts are converted only when the stored TaxHoho and the
						' requested InIntTaxHoho differ in this exact way. Example: stored "0"
						' with requested 1, SahryoHontaiKazeiTaishoKin 1000000 and
						' SharyoHontaiTaxKin 100000 gives 1100000. Other combinations, and
						' requested values other than 0 or 1, keep the stored figures.
						If Dr.Item("TaxHoho").ToString() = "0" Then
							' Double + String under Option Strict Off converts the string to
							' Double and adds numerically; it does not concatenate.
							If InIntTaxHoho = 1 Then
								'税込み
								'車両本体課税対象金額
								LngkazeiSyatikamokkKin = LngkazeiSyatikamokkKin + Dr.Item("SharyoHontaiTaxKin").ToString()
								'付属品金額
								LngKaMokkKin = LngKaMokkKin + Dr.Item("FuzokuhinTaxKin").ToString()
								'特別仕入品金額
								LngKaMoktTax = LngKaMoktTax + Dr.Item("TokubetsuTaxKin").ToString()
								'鈑金部品金額
								LngkazeiSyatikamoktTax = LngkazeiSyatikamoktTax + Dr.Item("Yobi2TaxKin").ToString()
								'課税対象額計
								LngKazeiKeiKin = LngKazeiKeiKin + Dr.Item("ShohiyoKazeiTaxKin").ToString()
							End If
						Else
							' Reached when the stored TaxHoho is anything but "0". Tax is
							' subtracted only if the caller asked for 0, so each of the five
							' amounts loses its matching tax column.
							If InIntTaxHoho = 0 Then
								'税抜き
								'車両本体課税対象金額
								LngkazeiSyatikamokkKin = LngkazeiSyatikamokkKin - Dr.Item("SharyoHontaiTaxKin").ToString()
								'付属品金額
								LngKaMokkKin = LngKaMokkKin - Dr.Item("FuzokuhinTaxKin").ToString()
								'特別仕入品金額
								LngKaMoktTax = LngKaMoktTax - Dr.Item("TokubetsuTaxKin").ToString()
								'鈑金部品金額
								LngkazeiSyatikamoktTax = LngkazeiSyatikamoktTax - Dr.Item("Yobi2TaxKin").ToString()
								'課税対象額計
								LngKazeiKeiKin = LngKazeiKeiKin - Dr.Item("ShohiyoKazeiTaxKin").ToString()
							End If

						End If

						' Builds 14 fields joined by 13 tabs, with no trailing tab. The text
						' fields have tabs replaced by spaces. The Double amounts are appended
						' with & and so take the current culture's number format.
						Dim temp As String = ""

						'車名
						temp = temp & Dr.Item("CarName").ToString().Replace(Chr(9), Space(1)) & Chr(9)
						'車種
						temp = temp & Dr.Item("CarKindNm").ToString().Replace(Chr(9), Space(1)) & Chr(9)
						'型式
						temp = temp & Dr.Item("Katashiki").ToString().Replace(Chr(9), Space(1)) & Chr(9)
						'車台番号
						temp = temp & Dr.Item("ShadaiBango").ToString().Replace(Chr(9), Space(1)) & Chr(9)
						'１．車両本体
						temp = temp & LngkazeiSyatikamokkKin & Chr(9)
						'２．付属品
						temp = temp & LngKaMokkKin & Chr(9)
						'３．特別
						temp = temp & LngKaMoktTax & Chr(9)
						'その他(YOBI)
						temp = temp & Dr.Item("Yobi2Name").ToString().Replace(Chr(9), Space(1)) & Chr(9)
						'４．鈑金(YOBI)
						temp = temp & LngkazeiSyatikamoktTax & Chr(9)
						'内課税計
						temp = temp & LngKazeiKeiKin & Chr(9)
						'非課税計
						temp = temp & Dr.Item("ShohiyoHiKazeiTotalKin").ToString() & Chr(9)
						'見積金額
						temp = temp & Dr.Item("ShitadoriKakaku").ToString() & Chr(9)
						'課税事業者の仕入税額
						temp = temp & LngShitadoriTax & Chr(9)
						'立替金総額
						temp = temp & Dr.Item("PayKappuMotoKin").ToString() & ""

						' StrGetData is assigned only after every field has been built, so a
						' failure part-way leaves it as "".
						StrGetData = temp

					' Only field selector 1 is implemented; any other InIntGetField returns "".
					Case Else
						' 該当無し
						StrGetData = ""

				End Select

			End If
		Catch Ex As Exception
			' Only failures while reading or converting the row reach here. Opening the reader
			' happens before the Try, so its exceptions go to the caller.
			StrMsg = Ex.Message.ToString & vbCrLf & "P_GetTransCustomer"
			S_MsgBox(StrMsg, "S", 1)
		End Try

		' The reader is closed before the command is disposed and before the database may be
		' closed, because the reader holds the connection.
		Dr.Close()
		'後始末
		Cmd.Dispose()

		If BlnSw Then    '注文DBは取得時にオープンしていない場合のみ
			'アクセス(Mdb)クローズ
			S_JetMdbCloseDataMdbRO()
		End If

		'取得データが有った時
		P_GetTransDtShahan = StrGetData

	End Function

	'************************************************************************************
	'	Sub(function)   :	P_GetTransDtOrderMain
	'	Outline			:	DtOrderMain
	'					:
	'	Argument		:	InIntOrderNo
	'					:	InIntTargetField
	'	Return			:	
	'					:	
	'************************************************************************************
	Public Function P_GetTransDtOrderMain(ByVal InIntOrderNo As Integer, _
										  ByVal InIntTargetField As Integer) As String

		Dim StrGetData As String
		Dim StrMsg As String
		Dim StrSql1 As String
		Dim StrSql2 As String
		Dim StrSql3 As String
		Dim StrSql4 As String
		Dim StrSqlAll As String

		Dim Cmd As OleDbCommand                     'コマンドオブジェクト
		Dim Dr As OleDbDataReader                   'レコードセットオブジェクト
		Dim BlnSw As Boolean

		'最初に目的の値を空に初期化(エラーの時使用)
		P_GetTransDtOrderMain = ""

		' Same numeric check as in P_GetTransDtShahan. The order number is placed unquoted into
		' the WHERE clause.
		If Not IsNumeric(Trim(InIntOrderNo & Space(1))) Then
			'数字に変換不可
			Exit Function
		End If

		BlnSw = False

		'アクセス(Mdb)オープン
		If PubBlnOpenModeDataRo = False Then
			If Not P_JetMdbOpenDataMDBRO() Then
				'エラー時
				StrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
				S_MsgBox(StrMsg, "S", 1)
				Exit Function
			End If
			' As above, marks that this call must close the database itself.
			BlnSw = True
		End If

		'Select文生成
		StrSql1 = "SELECT * "
		' The table is chosen from the global PubIntProductOfKind; both tables are queried by the
		' same OrderNo column.
		If PubIntProductOfKind = 2 Then
			StrSql2 = "FROM TblDtOrderHanMain "
		Else
			StrSql2 = "FROM TblDtOrderMain "
		End If
		StrSql3 = "WHERE (OrderNo = " & InIntOrderNo & ") "
		StrSql4 = ";"
		StrSqlAll = StrSql1 & StrSql2 & StrSql3 & StrSql4
		'コマンドオブジェクト生成
		Cmd = New OleDbCommand(StrSqlAll, PubCnDatRo)
		'レコードセットオブジェクト取得
		Dr = Cmd.ExecuteReader

		' Only the first matching row is read.
		Dr.Read()

		If Dr.HasRows = True Then
			'レコードセットの有効行を処理
			StrGetData = Dr.Item(InIntTargetField).ToString() & ""
			' The function-name assignment and the final Return hold the same value. A missing
			' order returns "".
			P_GetTransDtOrderMain = StrGetData
		Else
			' 該当無し
			StrGetData = ""
		End If

		' Cleanup runs in the same order as the other readers: reader, then command, then the
		' database if this call opened it.
		Dr.Close()
		'後始末
		Cmd.Dispose()

		If BlnSw Then    '注文DBは取得時にオープンしていない場合のみ
			'アクセス(Mdb)クローズ
			S_JetMdbCloseDataMdbRO()
		End If

		'取得データが有った時
		Return StrGetData

	End Function

	'************************************************************************************
	'	Sub(function)   :	P_GetTransDtOrderMainAll
	'	Outline			:	DtOrderMain
	'					:   表示カラム数分取得 txt取込みに使用する
	'	Argument		:	InIntOrderNo
	'					:
	'	Return			:	
	'					:	
	'************************************************************************************
	Public Function P_GetTransDtOrderMainAll(ByVal InIntOrderNo As Integer) As String

		Dim StrGetData As String
		Dim StrMsg As String
		Dim StrSql1 As String
		Dim StrSql2 As String
		Dim StrSql3 As String
		Dim StrSql4 As String
		Dim StrSqlAll As String
		Dim IntLoopCount As Integer
		Dim StrWork As String
		Dim Cmd As OleDbCommand                     'コマンドオブジェクト
		Dim Dr As OleDbDataReader                   'レコードセットオブジェクト
		Dim BlnSw As Boolean

		'最初に目的の値を空に初期化(エラーの時使用)
		P_GetTransDtOrderMainAll = ""

		' Same guard as the other order lookups; an unusable key returns "" with the database
		' untouched.
		If Not IsNumeric(Trim(InIntOrderNo & Space(1))) Then
			'数字に変換不可
			Exit Function
		End If

		BlnSw = False

		'アクセス(Mdb)オープン
		If PubBlnOpenModeDataRo = False Then
			If Not P_JetMdbOpenDataMDBRO() Then
				'エラー時
				StrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
				S_MsgBox(StrMsg, "S", 1)
				Exit Function
			End If
			BlnSw = True
		End If

		'Select文生成
		StrSql1 = "SELECT * "
		' Same table choice as P_GetTransDtOrderMain.
		If PubIntProductOfKind = 2 Then
			StrSql2 = "FROM TblDtOrderHanMain "
		Else
			StrSql2 = "FROM TblDtOrderMain "
		End If
		StrSql3 = "WHERE (OrderNo = " & InIntOrderNo & ") "
		StrSql4 = ";"
		StrSqlAll = StrSql1 & StrSql2 & StrSql3 & StrSql4
		'コマンドオブジェクト生成
		Cmd = New OleDbCommand(StrSqlAll, PubCnDatRo)
		'レコードセットオブジェクト取得
		Dr = Cmd.ExecuteReader

		StrWork = ""
		Dr.Read()
		If Dr.HasRows = True Then
			'レコードセットの有効行を処理
			'表示カラム数設定
			IntLoopCount = 120

			' Joins columns 0 through 120, which is 121 values with tabs between them and none
			' after the last. The row must have at least 121 columns or Item throws. Example:
			' values "A", "B<tab>C" and Null give "A<tab>B C<tab>".
			For JJ As Integer = 0 To IntLoopCount

				If JJ = IntLoopCount Then
					' The last column gets no trailing tab, so splitting on tab yields exactly 121
					' parts.
					StrWork = StrWork & (Dr.Item(JJ).ToString() & "").Replace(Chr(9), Space(1))
				Else
					StrWork = StrWork & (Dr.Item(JJ).ToString() & "").Replace(Chr(9), Space(1)) & Chr(9)
				End If
			Next

			StrGetData = StrWork

		Else
			' 該当無し
			StrGetData = ""
		End If

		' A missing order returns "" and skips the loop.
		Dr.Close()
		'後始末
		Cmd.Dispose()

		If BlnSw Then    '注文DBは取得時にオープンしていない場合のみ
			'アクセス(Mdb)クローズ
			S_JetMdbCloseDataMdbRO()
		End If

		'取得データが有った時
		P_GetTransDtOrderMainAll = StrGetData

	End Function

	'************************************************************************************
	'	Sub(function)   :	P_GetTransDtOrderMemberAll
	'	Outline			:	DtOrderMember
	'					:   表示カラム数分取得 txt取込みに使用する
	'	Argument		:	InIntOrderNo
	'					:   OutStrTbl as String[]
	'	Return			:   InIntOrderNoに該当する件数
	'					:	
	'************************************************************************************
	Public Function P_GetTransDtOrderMemberAll(ByVal InIntOrderNo As Integer, ByRef OutStrTbl() As String) As Integer

		Dim StrMsg As String
		Dim StrSql1 As String
		Dim StrSql2 As String
		Dim StrSql3 As String
		Dim StrSql4 As String
		Dim StrSqlAll As String
		Dim IntResultCount As Integer
		Dim IntLoopCount As Integer
		Dim StrWork As String
		Dim Cmd As OleDbCommand                     'コマンドオブジェクト
		Dim Dr As OleDbDataReader                   'レコードセットオブジェクト
		Dim BlnSw As Boolean


		'最初に目的の値を空に初期化(エラーの時使用)
		P_GetTransDtOrderMemberAll = 0
		' The array is sized before any early exit, so callers always receive an array with at
		' least element 0. Element 0 stays Nothing.
		IntResultCount = 0
		ReDim OutStrTbl(IntResultCount)

		If Not IsNumeric(Trim(InIntOrderNo & Space(1))) Then
			'数字に変換不可
			Exit Function
		End If

		BlnSw = False

		'アクセス(Mdb)オープン
		If PubBlnOpenModeDataRo = False Then
			' On open failure the function returns 0 with the one-element array.
			If Not P_JetMdbOpenDataMDBRO() Then
				'エラー時
				StrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
				S_MsgBox(StrMsg, "S", 1)
				Exit Function
			End If
			BlnSw = True
		End If

		'Select文生成
		StrSql1 = "SELECT * "
		If PubIntProductOfKind = 2 Then
			StrSql2 = "FROM TblDtOrderHanMember "
		Else
			StrSql2 = "FROM TblDtOrderMember "
		End If
		StrSql3 = "WHERE (OrderNo = " & InIntOrderNo & ") "
		' Rows come back in BlcNo order, and that order fixes their positions in OutStrTbl.
		StrSql4 = "Order by BlcNo;"
		StrSqlAll = StrSql1 & StrSql2 & StrSql3 & StrSql4
		'コマンドオブジェクト生成
		Cmd = New OleDbCommand(StrSqlAll, PubCnDatRo)
		'レコードセットオブジェクト取得
		Dr = Cmd.ExecuteReader

		StrWork = ""

		' Each row read grows the array by one and fills the new slot, so OutStrTbl is one-based.
		' Example: three rows give OutStrTbl(1) to (3) in BlcNo order, OutStrTbl(0) as Nothing,
		' and a return value of 3, matching the upper bound.
		While Dr.Read()

			If Dr.HasRows = True Then
				'レコードセットの有効行を処理
				'表示カラム数設定
				IntLoopCount = 32

				'カウントアップして配列をリサイズ
				IntResultCount = IntResultCount + 1         'レコード件数+1
				ReDim Preserve OutStrTbl(IntResultCount)

				' Joins columns 0 through 32, which is 33 tab-separated values with no trailing
				' tab, as in P_GetTransDtOrderMainAll.
				For JJ As Integer = 0 To IntLoopCount

					If JJ = IntLoopCount Then
						StrWork = StrWork & (Dr.Item(JJ).ToString() & "").Replace(Chr(9), Space(1))
					Else
						StrWork = StrWork & (Dr.Item(JJ).ToString() & "").Replace(Chr(9), Space(1)) & Chr(9)
					End If
				Next

				OutStrTbl(IntResultCount) = StrWork

				' StrWork must be cleared here, or the next row would be appended to this one.
				StrWork = ""

			End If
		End While

		Dr.Close()
		'後始末
		Cmd.Dispose()

		' The count equals OutStrTbl's upper bound; 0 means no rows.
		P_GetTransDtOrderMemberAll = IntResultCount

		If BlnSw Then    '注文DBは取得時にオープンしていない場合のみ
			'アクセス(Mdb)クローズ
			S_JetMdbCloseDataMdbRO()
		End If

	End Function

	'************************************************************************************
	'	Sub(function)   :	P_GetTransDtOrderMemberAllSelBlcNo
	'	Outline			:	DtOrderMember
	'					:   指定ブロックの全カラムを取得する
	'	Argument		:	InIntOrderNo
	'					:   InIntBlcNo
	'					:   OutStrTbl as String[]
	'	Return			:   取得できた場合True
	'					:	
	'************************************************************************************
	Public Function P_GetTransDtOrderMemberAllSelBlcNo(ByVal InIntOrderNo As Integer, _
													   ByVal InIntBlcNo As Integer, _
													   ByRef OutStrTbl() As String) As Boolean

		Dim StrMsg As String
		Dim StrSql1 As String
		Dim StrSql2 As String
		Dim StrSql3 As String
		Dim StrSql4 As String
		Dim StrSqlAll As String
		Dim IntResultCount As Integer
		Dim StrWork As String
		Dim Cmd As OleDbCommand                     'コマンドオブジェクト
		Dim Dr As OleDbDataReader                   'レコードセットオブジェクト
		Dim BlnSw As Boolean

		'最初に目的の値を初期化(エラーの時使用)
		P_GetTransDtOrderMemberAllSelBlcNo = False

		' Both keys pass through the same Nothing-tolerant numeric check, because both are placed
		' unquoted into the WHERE clause.
		If Not IsNumeric(Trim(InIntOrderNo & Space(1))) Or Not IsNumeric(Trim(InIntBlcNo & Space(1))) Then
			'数字に変換不可
			Exit Function
		End If

		BlnSw = False

		'アクセス(Mdb)オープン
		If PubBlnOpenModeDataRo = False Then
			If Not P_JetMdbOpenDataMDBRO() Then
				'エラー時
				StrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
				S_MsgBox(StrMsg, "S", 1)
				Exit Function
			End If
			' As elsewhere, only a database opened here is closed at the end.
			BlnSw = True
		End If

		'Select文生成
		StrSql1 = "SELECT * "
		If PubIntProductOfKind = 2 Then
			StrSql2 = "FROM TblDtOrderHanMember "
		Else
			StrSql2 = "FROM TblDtOrderMember "
		End If
		StrSql3 = "WHERE"
		' OrderNo and BlcNo together select a single row; only the first match is read.
		StrSql3 = StrSql3 & " (OrderNo = " & InIntOrderNo & ") AND"
		StrSql3 = StrSql3 & " (BlcNo = " & InIntBlcNo & ") "
		StrSql4 = ";"
		StrSqlAll = StrSql1 & StrSql2 & StrSql3 & StrSql4
		'コマンドオブジェクト生成
		Cmd = New OleDbCommand(StrSqlAll, PubCnDatRo)
		'レコードセットオブジェクト取得
		Dr = Cmd.ExecuteReader

		' The caller's array is replaced only here, after the database opened, so an early exit
		' leaves the caller's array unchanged.
		IntResultCount = 0
		ReDim OutStrTbl(IntResultCount)
		StrWork = ""

		Dr.Read()
		If Dr.HasRows = True Then
			'レコードセットの有効行を処理
			For JJ As Integer = 0 To 32
				OutStrTbl(IntResultCount) = Dr.Item(JJ).ToString() & ""
				' The array grows after every column except the last, so its final upper bound is
				' 32 with no spare slot.
				If JJ < 32 Then
					'カウントアップして配列をリサイズ
					IntResultCount = IntResultCount + 1
					ReDim Preserve OutStrTbl(IntResultCount)
				End If
				' True is set as soon as the first column is stored. With no matching row the
				' result stays False and OutStrTbl holds one Nothing element.
				P_GetTransDtOrderMemberAllSelBlcNo = True
			Next
		End If

		' The reader, command and database are closed whether or not a row was found.
		Dr.Close()
		'後始末
		Cmd.Dispose()

		If BlnSw Then    '注文DBは取得時にオープンしていない場合のみ
			'アクセス(Mdb)クローズ
			S_JetMdbCloseDataMdbRO()
		End If

	End Function

	'************************************************************************************
	'	Sub(function)   :	P_GetTransDtOrderMemHeadString
	'	Outline			:	DtOrderMember
	'					:   特定フィールドのデータ取得 txt取込みに使用する
	'	Argument		:	InIntOrderNo
	'					:
	'	Return			:   最初の空でない品名
	'					:	
	'************************************************************************************
	Public Function P_GetTransDtOrderMemHeadString(ByVal InIntOrderNo As Integer) As String

		Dim StrGetData As String = ""
		Dim StrMsg As String
		Dim StrSql1 As String
		Dim StrSql2 As String
		Dim StrSql3 As String
		Dim StrSql4 As String
		Dim StrSqlAll As String
		Dim Cmd As OleDbCommand                     'コマンドオブジェクト
		Dim Dr As OleDbDataReader                   'レコードセットオブジェクト
		Dim BlnSw As Boolean
		Dim BlnEOF As Boolean

		'最初に目的の値を空に初期化(エラーの時使用)
		P_GetTransDtOrderMemHeadString = ""

		If Not IsNumeric(Trim(InIntOrderNo & Space(1))) Then
			'数字に変換不可
			Exit Function
		End If

		BlnSw = False

		'アクセス(Mdb)オープン
		If PubBlnOpenModeDataRo = False Then
			If Not P_JetMdbOpenDataMDBRO() Then
				'エラー時
				StrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
				S_MsgBox(StrMsg, "S", 1)
				Exit Function
			End If
			BlnSw = True
		End If

		'Select文生成
		StrSql1 = "SELECT * "
		If PubIntProductOfKind = 2 Then
			StrSql2 = "FROM TblDtOrderHanMember "
		Else
			StrSql2 = "FROM TblDtOrderMember "
		End If
		StrSql3 = "WHERE (OrderNo = " & InIntOrderNo & ") "
		' Rows are scanned in BlcNo order, so the first block with a non-blank HINMEI wins.
		StrSql4 = "ORDER BY BlcNo;"
		StrSqlAll = StrSql1 & StrSql2 & StrSql3 & StrSql4
		'コマンドオブジェクト生成
		Cmd = New OleDbCommand(StrSqlAll, PubCnDatRo)
		'レコードセットオブジェクト取得
		Dr = Cmd.ExecuteReader
		BlnEOF = False

		' Rows are read until a non-blank HINMEI is found or the reader is exhausted, whichever
		' comes first. Example: HINMEI values "", "  " and "Bolt " return "Bolt".
		While Not BlnEOF

			If Dr.Read() Then
				'レコードセットの有効行を処理
				If Trim(Dr.Item("HINMEI").ToString() & Space(1)) = "" Then
					'何もしない
				Else
					' Appending a space before Trim lets a Null HINMEI count as blank instead of
					' failing.
					StrGetData = Trim(Dr.Item("HINMEI").ToString() & Space(1))
					BlnEOF = True
				End If
			Else
				' 該当無し
				BlnEOF = True
			End If

		End While

		' The reader may still hold unread rows here; closing it discards them.
		Dr.Close()
		'後始末
		Cmd.Dispose()

		If BlnSw Then    '注文DBは取得時にオープンしていない場合のみ
			'アクセス(Mdb)クローズ
			S_JetMdbCloseDataMdbRO()
		End If

		' "" is returned when there are no rows or every HINMEI is blank.
		P_GetTransDtOrderMemHeadString = StrGetData

	End Function

	'************************************************************************************
	'	Sub(function)   :	P_GetTransDtZaikoIdouAll
	'	Outline			:	TblDtZaikoIdou
	'					:
	'	Argument		:	InStrBlanchNo, InStrSokoNo, InStrNyuShukoDay,
	'					:   InStrCategoryId, InStrIdkey, InStrKubun, InStrBlcNo
	'					:   OutStrTbl as String[]
	'	Return			:   該当する件数
	'					:	
	'************************************************************************************
	Public Function P_GetTransDtZaikoIdouAll(ByVal InStrBlanchNo As String, _
											 ByVal InStrSokoNo As String, _
											 ByVal InStrNyuShukoDay As String, _
											 ByVal InStrCategoryId As String, _
											 ByVal InStrIdkey As String, _
											 ByVal InStrKubun As String, _
											 ByVal InStrBlcNo As String, _
											 ByRef OutStrTbl() As String) As Integer

		Dim StrMsg As String
		Dim StrSql1 As String
		Dim StrSql2 As String
		Dim StrSql3 As String
		Dim StrSql4 As String
		Dim StrSqlAll As String
		Dim IntResultCount As Integer
		Dim IntLoopCount As Integer
		Dim StrWork As String
		Dim StrWork2 As String
		Dim ParamValues As New List(Of Object)        '検索条件パラメータ
		Dim Cmd As OleDbCommand                     'コマンドオブジェクト
		Dim Dr As OleDbDataReader                   'レコードセットオブジェクト
		Dim BlnSw As Boolean


		'最初に目的の値を空に初期化(エラーの時使用)
		P_GetTransDtZaikoIdouAll = 0
		IntResultCount = 0
		' The array is initialised before the database opens, so even a failed open returns 0 with
		' a one-element array. This function has no key validation; each filter is optional.
		ReDim OutStrTbl(IntResultCount)

		BlnSw = False

		'アクセス(Mdb)オープン
		If PubBlnOpenModeDataRo = False Then
			If Not P_JetMdbOpenDataMDBRO() Then
				'エラー時
				StrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
				S_MsgBox(StrMsg, "S", 1)
				Exit Function
			End If
			BlnSw = True
		End If

		'Select文生成
		StrSql1 = "SELECT * "
		' Each non-blank argument adds one "?" condition joined by AND, and its value is appended
		' to ParamValues in the same order. The OleDb "?" placeholders are positional, so the two
		' sequences must stay aligned.
		StrSql2 = "FROM TblDtZaikoIdou "
		StrWork = ""
		StrWork2 = ""
		If Not Trim(InStrBlanchNo & Space(1)) = "" Then
			StrWork2 = StrWork2 & "(BlanchNo = ?) "
			' CDbl throws on non-numeric text, so a filter value that is not numeric raises an
			' exception to the caller.
			ParamValues.Add(CDbl(Trim(InStrBlanchNo)))
		End If
		If Not Trim(InStrSokoNo & Space(1)) = "" Then
			If Not StrWork2 = "" Then StrWork2 = StrWork2 & "AND "
			StrWork2 = StrWork2 & "(SokoNo = ?) "
			ParamValues.Add(CDbl(Trim(InStrSokoNo)))
		End If
		If Not Trim(InStrNyuShukoDay & Space(1)) = "" Then
			If Not StrWork2 = "" Then StrWork2 = StrWork2 & "AND "
			StrWork2 = StrWork2 & "(NyuShukoDay = ?) "
			' A date-like value is reformatted by P_DateFormat2 before binding; any other text is
			' passed through unchanged.
			If IsDate(InStrNyuShukoDay) Then
				ParamValues.Add(CStr(P_DateFormat2(InStrNyuShukoDay, 201)))
			Else
				ParamValues.Add(InStrNyuShukoDay)
			End If
		End If
		If Not Trim(InStrCategoryId & Space(1)) = "" Then
			If Not StrWork2 = "" Then StrWork2 = StrWork2 & "AND "
			StrWork2 = StrWork2 & "(CategoryId = ?) "
			ParamValues.Add(CDbl(Trim(InStrCategoryId)))
		End If
		If Not Trim(InStrIdkey & Space(1)) = "" Then
			If Not StrWork2 = "" Then StrWork2 = StrWork2 & "AND "
			StrWork2 = StrWork2 & "(IdKey = ?) "
			ParamValues.Add(CDbl(Trim(InStrIdkey)))
		End If
		If Not Trim(InStrKubun & Space(1)) = "" Then
			If Not StrWork2 = "" Then StrWork2 = StrWork2 & "AND "
			StrWork2 = StrWork2 & "(Kubun = ?) "
			ParamValues.Add(CDbl(Trim(InStrKubun)))
		End If
		If Not Trim(InStrBlcNo & Space(1)) = "" Then
			If Not StrWork2 = "" Then StrWork2 = StrWork2 & "AND "
			StrWork2 = StrWork2 & "(BlcNo = ?) "
			ParamValues.Add(CDbl(Trim(InStrBlcNo)))
		End If
		' With every filter blank, StrSql3 stays Nothing and & treats it as "", so the query has
		' no WHERE and returns all rows. Example: SokoNo "3" and BlcNo "2" give "WHERE((SokoNo =
		' ?) AND (BlcNo = ?) ) " with parameters 3 and 2.
		If Not StrWork2 = "" Then
			StrSql3 = "WHERE(" & StrWork2 & ") "
		End If
		StrSql4 = "Order by BlcNo;"
		StrSqlAll = StrSql1 & StrSql2 & StrSql3 & StrSql4
		'コマンドオブジェクト生成
		Cmd = New OleDbCommand(StrSqlAll, PubCnDatRo)
		'検索条件パラメータ設定
		For Each ParamValue As Object In ParamValues
			' The "?" name is ignored by OleDb; binding follows the order in which parameters are
			' added.
			Cmd.Parameters.AddWithValue("?", ParamValue)
		Next
		'レコードセットオブジェクト取得
		Dr = Cmd.ExecuteReader

		StrWork2 = ""

		' The array is one-based, as in P_GetTransDtOrderMemberAll: row n, in BlcNo order, lands
		' in OutStrTbl(n).
		While Dr.Read()

			If Dr.HasRows = True Then
				'レコードセットの有効行を処理
				'表示カラム数設定
				IntLoopCount = 44
				'カウントアップして配列をリサイズ
				IntResultCount = IntResultCount + 1
				ReDim Preserve OutStrTbl(IntResultCount)
				' Joins columns 0 through 44, which is 45 tab-separated values with no trailing
				' tab. A table with fewer columns makes Item throw.
				For JJ As Integer = 0 To IntLoopCount

					If JJ = IntLoopCount Then
						StrWork = StrWork & (Dr.Item(JJ).ToString() & "").Replace(Chr(9), Space(1))
					Else
						StrWork = StrWork & (Dr.Item(JJ).ToString() & "").Replace(Chr(9), Space(1)) & Chr(9)
					End If

				Next

				OutStrTbl(IntResultCount) = StrWork
				' StrWork must be cleared here so each array element holds exactly one row.
				StrWork = ""

			End If
		End While

		Dr.Close()
		'後始末
		Cmd.Dispose()

		' The returned count equals OutStrTbl's upper bound.
		P_GetTransDtZaikoIdouAll = IntResultCount

		If BlnSw Then    '注文DBは取得時にオープンしていない場合のみ
			'アクセス(Mdb)クローズ
			S_JetMdbCloseDataMdbRO()
		End If

	End Function

End Module
