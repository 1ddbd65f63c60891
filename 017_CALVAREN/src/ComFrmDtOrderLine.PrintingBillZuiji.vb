' Prints bills for the order numbers checked in FpSpread1, and can also clear the bill print date
' for those orders. S_PrintingBillZuiji collects the checked numbers and maps the requested report
' code onto PubIntReportType and PubIntArg5. It then fills temp report data through
' P_MakeTmpRptHANA4WP, one call per number, and starts HAN00040.exe with a tab-separated parameter
' string. Afterwards it closes and reopens the data database. S_DeletePrintedSeikyuDay gathers the
' same checked numbers and calls P_UpdateHanbaiPrintDate for each one. Both rely on the ObjSpd
' column indexes.
Option Strict Off
Option Explicit On

Imports CP8GETNTP.M01Reserve
Partial Public Class ComFrmDtOrderLine
	Inherits System.Windows.Forms.Form
	
	' 印刷種類(ワード)
	Private Sub S_PrintingBillZuiji(ByVal InIntPeportType As Integer, ByVal InIntDateMode As Integer, ByVal InIntModeAtena As Integer)
		Dim StrPara As String '引渡し用パラメータ
		Dim WkStrDateTime As String '印刷日時
		
		Dim BlnOpenFlg As Boolean
		Dim BlnFurikomiComment As Boolean
		
		Dim StrMsg As String
        Dim StrKey As String
        Dim IntBtn As Integer
		
		Dim WkIntRowIndex As Integer 'スプレッドのＩｎｄｅｘ
		Dim IntPrintCnt As Integer '印刷対象件数
		Dim VarPrintNo() As Integer '印刷対象№
		Dim IntI As Integer
		
		Dim BlnPrintIkkatu As Boolean
		
		' VarPrintNo is used from index 1, and index 0 stays unused, so UBound equals the count of
		' collected numbers. For example, two checked rows fill VarPrintNo(1) and VarPrintNo(2),
		' and UBound is 2.
		ReDim VarPrintNo(0)
		
		With FpSpread1.ActiveSheet
			For WkIntRowIndex = 0 To .RowCount - 1
				'チェックあり？
				If FpSpread1.ActiveSheet.Cells(WkIntRowIndex, ObjSpd.ChkBox).Value = True Then
					' Concatenating a space before Trim turns a Nothing cell into an empty string,
					' which IsNumeric rejects. A checked row whose order number is not numeric is
					' skipped silently.
					If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(WkIntRowIndex, ObjSpd.OrderNo).Value & Space(1))) = True Then 
						IntPrintCnt = IntPrintCnt + 1
						ReDim Preserve VarPrintNo(IntPrintCnt)
						' Int truncates before CInt converts, so a value such as 12.7 becomes 12
						' instead of being rounded to 13.
						VarPrintNo(IntPrintCnt) = CInt(Int(Trim(FpSpread1.ActiveSheet.Cells(WkIntRowIndex, ObjSpd.OrderNo).Value & Space(1))))
					End If
				End If
			Next WkIntRowIndex
		End With
		
		If IntPrintCnt = 0 Then
			StrMsg = "出力対象件数が０件です。" & vbNewLine & "出力したいデータにチェックを入れて下さい。"
			StrKey = "S"
            IntBtn = 1
			S_MsgBox(StrMsg, StrKey, IntBtn)
			Exit Sub
		Else
            ' Codes 102 and 103 both give report type 102 and differ only in PubIntArg5 (1 versus
            ' 2). A code outside the listed cases leaves both shared values as an earlier call set
            ' them.
            Select Case InIntPeportType
                Case 101
                    PubIntReportType = 101
                    PubIntArg5 = 1
                Case 102
                    PubIntReportType = 102
                    PubIntArg5 = 1
                Case 103
                    PubIntReportType = 102
                    PubIntArg5 = 2
                Case 104
                    PubIntReportType = 104
                    PubIntArg5 = 1
                Case 121, 122, 124
                    PubIntReportType = InIntPeportType
                    PubIntArg5 = 1
            End Select
		End If
		
		'Tempオープン
		If PubBlnOpenModeTemp1 = False Then
			' BlnOpenFlg records that this method opened the temp database, so only this method
			' closes it again. A database that was already open is left open.
			BlnOpenFlg = True
			If P_JetMdbOpenTempMdb1() = False Then
                StrKey = "データベースオープンエラー TEMP1" & vbNewLine & PubStrTmpFullName1
                StrMsg = "S"
                IntBtn = 1
				S_MsgBox(StrKey, StrMsg, IntBtn)
				ComFrmGetStringWIdth.Close()
				Exit Sub
			End If
		End If
		
		If ChkFurikomiComent.Checked Then
			BlnFurikomiComment = True
		Else
			BlnFurikomiComment = False
		End If
		
		' 一括請求書の出力の場合、最初の行のみ請求書を印字する
		For IntI = 1 To UBound(VarPrintNo)
			If IntI = 1 Then
				BlnPrintIkkatu = True
			Else
				BlnPrintIkkatu = False
			End If
			
			' The first failing number stops the loop before HAN00040.exe is started, so nothing
			' is printed, not even the numbers already prepared.
			If Not P_MakeTmpRptHANA4WP(VarPrintNo(IntI), InIntDateMode, PubIntReportType, InIntModeAtena, BlnPrintIkkatu, BlnFurikomiComment) Then
                StrKey = "印刷処理に失敗しました。"
                StrMsg = "S"
                IntBtn = 1
                S_MsgBox(StrKey, StrMsg, IntBtn)
				If BlnOpenFlg = True Then
					S_JetMdbCloseTempMdb1()
				End If
				Exit Sub
			End If
		Next 
		
		If BlnOpenFlg = True Then
			S_JetMdbCloseTempMdb1()
		End If
		
		'印刷プログラム起動
		WkStrDateTime = P_GetDayOfNow(0)
        ' Fields are positional and tab-separated. The temp path on the next lines gets no
        ' trailing tab because the report type line begins with one, so adding or removing a field
        ' shifts every later field.
        StrPara = PubStr_ProductID & vbTab '            ' (0)製品ID
        StrPara = StrPara & PubStr_UserName1 & vbTab '  ' 店名１
        StrPara = StrPara & PubStr_UserName2 & vbTab '  ' 店名２
        StrPara = StrPara & PubStr_PostNo & vbTab '     ' 郵便番号
        StrPara = StrPara & PubStr_Pref & vbTab '       ' 県名
        StrPara = StrPara & PubStr_City & vbTab '       ' 市区町村
        StrPara = StrPara & PubBlnDemo & vbTab '        ' 体験モード
        StrPara = StrPara & PubStrUserId & vbTab '      ' ログインID
        StrPara = StrPara & PubStrDataPath & "" '       ' テンポラリパス
        StrPara = StrPara & vbTab & PubIntReportType & "" ' (10) レポート種類
        StrPara = StrPara & vbTab & WkStrDateTime '     ' 印刷日時
        StrPara = StrPara & vbTab & "10" '              ' 農協処理フラグ
        StrPara = StrPara & vbTab & PubIntArg5 '        ' 県連処理フラグ
        StrPara = StrPara & vbTab & PubIntProductOfKind '                  ' (14)製品種類
		' The parameter string and this form are passed to S_OtherExeStartWait. The data database
		' is reopened only after that call returns.
		S_OtherExeStartWait("HAN00040.exe", StrPara, Me)
		
		S_JetMdbCloseDataMdb()
		
		'データベースオープン
		If P_JetMdbOpenDataMDB() = False Then
            StrKey = "データベースOPENエラー" & vbNewLine & "処理を中止します。"
            StrMsg = "S"
            IntBtn = 1
            S_MsgBox(StrKey, StrMsg, IntBtn)
			' If reopening fails, the method ends after the message and the data database stays
			' closed.
			Exit Sub
		End If
	End Sub
	
	'印刷した日付を削除する
	Private Sub S_DeletePrintedSeikyuDay()
		Dim WkIntRowIndex As Integer 'スプレッドのＩｎｄｅｘ
		Dim IntPrintCnt As Integer '印刷対象件数
		Dim VarPrintNo() As Integer '印刷対象№
		Dim IntI As Integer
		
		Dim StrResultMsg As String '結果表示用

        Dim StrMsg As String
        Dim StrKey As String
        Dim IntBtn As Integer
		
		' As in the print method, index 0 stays unused and UBound gives the number of checked
		' numeric rows.
		ReDim VarPrintNo(0)
		
		IntPrintCnt = 0
		
		With FpSpread1.ActiveSheet
			For WkIntRowIndex = 0 To .RowCount - 1
				'チェックあり？
				If FpSpread1.ActiveSheet.Cells(WkIntRowIndex, ObjSpd.ChkBox).Value = True Then
					If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(WkIntRowIndex, ObjSpd.OrderNo).Value & Space(1))) = True Then 
						IntPrintCnt = IntPrintCnt + 1
						ReDim Preserve VarPrintNo(IntPrintCnt)
						VarPrintNo(IntPrintCnt) = CInt(Int(Trim(FpSpread1.ActiveSheet.Cells(WkIntRowIndex, ObjSpd.OrderNo).Value & Space(1))))
					End If
				End If
			Next WkIntRowIndex
		End With
		
		If IntPrintCnt = 0 Then
			StrMsg = "対象件数が０件です。"
			StrKey = "S"
            IntBtn = 1
			S_MsgBox(StrMsg, StrKey, IntBtn)
			Exit Sub
		End If
		
		StrResultMsg = ""
		' IntPrintCnt is reused here to count successful updates rather than selected rows.
		IntPrintCnt = 0
		
		For IntI = 1 To UBound(VarPrintNo)
			' A True result from P_UpdateHanbaiPrintDate counts as success, and each number adds
			' one ○ or × line to StrResultMsg.
			If P_UpdateHanbaiPrintDate(VarPrintNo(IntI).ToString(), 3, "0") = True Then
				StrResultMsg = StrResultMsg & "○　" & "CD=" & VarPrintNo(IntI).ToString() & "の請求書出力日付を削除しました。" & vbNewLine
				IntPrintCnt = IntPrintCnt + 1
			Else
				StrResultMsg = StrResultMsg & "×　" & "CD=" & VarPrintNo(IntI).ToString() & "の請求書出力日付削除に失敗しました。" & vbNewLine
			End If
		Next 
		
		' Key "S" is used only when every update failed. With three numbers and one success, the
		' mixed list is shown with key "I".
		If IntPrintCnt = 0 Then
			StrKey = "S"
            IntBtn = 1
			S_MsgBox(StrResultMsg, StrKey, IntBtn)
		Else
			StrKey = "I"
            IntBtn = 1
			S_MsgBox(StrResultMsg, StrKey, IntBtn)
		End If
	End Sub

    ''
    '' FpSpread1のColumn定義
    ''
    Public Enum ObjSpd
        ''' <summary>
        ''' These are zero-based column indexes into FpSpread1. Both methods read ChkBox and
        ''' OrderNo, so renumbering these values changes which cells they read.
        ''' </summary>
        Sel_Btn = 0
        ChkBox = 1                  ' チェックボックス（請求書印刷）
        OrderNo = 2                 ' １）販売データ．見積番号
        CustomerName = 3            ' ５）客先マスタ．名称
        NameOfCar = 4               ' 受付マスタ．車名
        TotalGokeiGaku = 5         ' １５）請求データ．請求金額

        DayEstimate = 6             '２）販売データ．見積日付
        DateNoki = 7                '３）販売データ．日付納期
        DayOrder = 8                '４）販売データ．受注日
        DaySaled = 9                ' ６）請求データ．請求日付


        DatePrintEstimate = 10      '７）販売データ．見積書印刷日付
        DatePrintSeikyusho = 11     ' ８）販売データ．請求書印刷日付
        DatePrintNohinsho = 12      '９）販売データ．納品書印刷日付
        DayNyukinKan = 13           '１０）請求データ．入金完了日付
        TotalNyukinGaku = 14        '１１）請求データ．入金金額

        ShadaiBango = 15            ' １２）連携？データ．車体番号
        TorokuNo = 16               ' １３）連携？データ．登録番号
        CustomerAdress = 17         ' ６）客先マスタ．住所
        CutomerTelNo = 18           ' ６）客先マスタ．電話番号
        CutomerTel_CellNo = 19      '６）客先マスタ．携帯電話
        Notes = 20                  '１６）請求データ．備考
        NotesSecret = 21            '１７）請求データ．裏備考
        BillKubunNm = 22            '１９）請求区分．名称
        BillingCd = 23              '１９）請求区分．請求区分CD
        BillKubun2Nm = 24           '令和名称
        MeisaiHeaderString = 25     ' 明細ヘッダー文字列
        CustomerCd = 26             '客先CD
    End Enum
End Class
