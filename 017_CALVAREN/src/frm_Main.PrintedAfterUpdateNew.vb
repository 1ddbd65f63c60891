' Writes the results of a printed invoice list back into the data and print-data databases in one
' pass. P_PrintedAfterUpdateNew first turns the tab-separated payment entries it receives into
' parallel arrays. It then reads the temporary report table TmpRptHANA4WPMain and builds one
' UrikakeData insert or update per order. Those statements, the order-header updates and the
' KasanFlg set and clear updates all run in one transaction on ComMjOLE.PubCnDat, while a second
' transaction on ComMjOLE.PubCnDatPrtData deletes and rebuilds the printed main and sub rows for
' the same billing year, month and closing day. A shared failure counter keeps later stages from
' starting once one has failed, and both transactions are committed or rolled back together at the
' end. The work depends on shared state held elsewhere: the open flags and connections in
' ComMjOLE, ObjStrJobMode, PubIntProductOfKind and PubStrUserId.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "請求書 リスト出力済み更新"
    '---------------------------------------------------------------------------------------
    ' Procedure 名 : P_PrintedAfterUpdateNew
    ' 機能説明     : 請求書リスト出力後の更新処理（伝票単位）
    ' 返り値       : True:成功 False:失敗
    ' 機能詳細     : 請求書リストを出力した後で、
    '              : 対象の伝票単位で必要な更新処理を行なう
    '              : ①【売掛データ】今回出力分の請求年月・金額を登録または更新
    '              : ②【伝票】請求書発行日・請求年月・請求年月日を更新
    '              : 　UpdateDay,UpdateUser更新
    '              : ③【売掛入金】今回加算分の KasanFlg を 1 へ
    '              : 　KasanBillYYYY,KasanBillMM,KonkaiBillDay,YobiDbl2 を設定
    '              : ④【売掛入金】加算を解除した分の KasanFlg を 0 へ
    '              : 　KasanBillYYYY,KasanBillMM,KonkaiBillDay を "" へ
    '              : 　YobiDbl2 を 0 へ
    '              : 　UpdateDay,UpdateUser更新
    '              : ⑤【印刷済データ】同一請求年月日の分を削除して作り直す
    ' 備考         :
    '---------------------------------------------------------------------------------------
    Private Function P_PrintedAfterUpdateNew(ByVal InStrTargetBillYYYYMMDD As String,
                            ByVal InStrOrderTableIndex() As String,
                            ByVal InStrNyukinAddTableIndex() As String, ByVal InStrNyukinDelTableIndex() As String,
                            ByVal InStrNyukinAddTableIndex2() As String, ByVal InStrNyukinDelTableIndex2() As String) As Boolean

        ' Returns True only after both transactions commit; every jump to OutPosition and every
        ' rollback path leaves the result at False. The three add-side arrays are filled together
        ' from the two Nyukin add inputs, and the three delete-side arrays from the two Nyukin
        ' delete inputs. All six arrays leave index 0 unused.
        Dim IntAryOrderAddYYYYMMDD() As Integer
        Dim IntAryNyukinAddDay() As Integer
        Dim IntAryOrderDeleteYYYYMMDD() As Integer
        Dim strNyukinDeleteDay() As String
        Dim IntAryNyukinDeleteBlcNo() As Integer

        Dim StrBillYYYY As String
        Dim StrBillMM As String
        Dim StrBillDD As String

        ' Set only when this call opened Temp1 itself, so that the close at the end touches only a
        ' connection opened here; an already open Temp1 is left open.
        Dim BlnCreateTmpMdb1 As Boolean
        ' Same rule for the print-data database: it is closed at the end only when this call
        ' opened it.
        Dim BlnCreateMdbPrtData As Boolean

        Dim ObjCmdDat As OleDb.OleDbCommand
        ' ObjTrnDat is the one transaction on ComMjOLE.PubCnDat shared by the UrikakeData,
        ' order-header and both KasanFlg stages.
        Dim ObjTrnDat As System.Data.OleDb.OleDbTransaction

        Dim ObjCmdDatPrtData As OleDb.OleDbCommand
        ' ObjTrnDatPrtData is the separate transaction on ComMjOLE.PubCnDatPrtData that covers the
        ' delete and rebuild of the printed rows.
        Dim ObjTrnDatPrtData As System.Data.OleDb.OleDbTransaction

        ' lngCntUpdate is the last used index of whichever statement array is being built. The
        ' PubCnDat stages keep counting on from it instead of restarting, so each later array
        ' begins with a run of empty slots.
        Dim lngCntUpdate As Integer
        ' Despite its name, lngCntRows counts failed statements, not rows. Any value above zero
        ' skips the later guarded stages and forces a rollback of both transactions.
        Dim lngCntRows As Integer
        Dim strSqlString() As String

        Dim ObjCmd As OleDb.OleDbCommand
        Dim ObjDr As OleDb.OleDbDataReader

        Dim strSelect() As String
        Dim strFrom() As String
        Dim strWhere() As String
        Dim strOrder() As String
        Dim strSql() As String

        Dim strTmp As String
        Dim strRtn() As String

        Dim strKeys() As String
        Dim StrFieldList As String
        Dim strFields() As String
        Dim strValues() As String
        Dim lngIdx As Integer
        Dim lngLoopEnd As Integer

        Dim lngCount As Integer

        Dim strSqlStringUrikakeHanyou() As String
        Dim strTargetOrderNo() As String
        Dim strWk() As String

        Dim BlnExistRecordDtUrikakeData As Boolean

        ' IntCreateSqlStringCount first serves as the fill index while the input entries are
        ' parsed, then counts every statement that executes. It is not reset between these two
        ' uses, so after parsing it starts from the number of delete entries. The commit at the
        ' end requires it to be above zero.
        Dim IntCreateSqlStringCount As Integer

        '****************************************************************************
        'タンプメードを作成する為の 年・月・日を求める
        '****************************************************************************
        StrBillYYYY = MjComStringProc.P_GetStringLeft(InStrTargetBillYYYYMMDD, 4)
        ' The parts are taken by position: for "12345678", StrBillYYYY is "1234" and StrBillMM is
        ' "56".
        StrBillMM = MjComStringProc.P_GetStringMid(InStrTargetBillYYYYMMDD, 5, 2)
        ' Only job mode 1 takes the day from the input. Every other mode uses closing day "99",
        ' which becomes BillShimeDay 99 in the delete filters and inserts below.
        If ObjStrJobMode = 1 Then
            StrBillDD = MjComStringProc.P_GetStringMid(InStrTargetBillYYYYMMDD, 7, 2)
        Else
            StrBillDD = "99"
        End If

        ' Only slot 0 of these query-part arrays is used in this function.
        ReDim strSql(1)
        ReDim strSelect(1)
        ReDim strFrom(1)
        ReDim strWhere(1)
        ReDim strOrder(1)

        ' The result starts as failure; only the commit branch at the end sets it to True.
        P_PrintedAfterUpdateNew = False

        '****************************************************************************
        '入金の追加分・削除分を配列へ展開する
        '****************************************************************************
        IntCreateSqlStringCount = 0
        ' Slot 0 of the add arrays stays empty and entries are stored from index 1. This lets the
        ' later loops run 1 To UBound and treat UBound 0 as nothing to do.
        ReDim IntAryOrderAddYYYYMMDD(IntCreateSqlStringCount)
        ReDim IntAryNyukinAddDay(IntCreateSqlStringCount)
        ReDim strTargetOrderNo(IntCreateSqlStringCount)

        ' The input arrays are also 1-based: index 0 is ignored and UBound 0 means there are no
        ' entries. Each entry holds three tab-separated fields. In the WHERE clauses below, the
        ' first field is used as CustomerCd, the second as NyukinDay and the third as BlcNo.
        If UBound(InStrNyukinAddTableIndex) > 0 Then
            For lngIDX = 1 To UBound(InStrNyukinAddTableIndex)
                ' Fields are converted with CType, so a non-numeric field or an entry with fewer
                ' than three fields throws here, before any database is opened.
                strWk = InStrNyukinAddTableIndex(lngIDX).Split(vbTab)
                IntCreateSqlStringCount += 1
                ReDim Preserve IntAryOrderAddYYYYMMDD(IntCreateSqlStringCount)
                ReDim Preserve IntAryNyukinAddDay(IntCreateSqlStringCount)
                ReDim Preserve strTargetOrderNo(IntCreateSqlStringCount)
                ' The day is parsed to Integer and later written back inside quotes, so NyukinDay
                ' is matched against the number's plain text; for example "0105" is compared as
                ' '105'.
                IntAryOrderAddYYYYMMDD(IntCreateSqlStringCount) = CType(strWk(0), Integer)
                IntAryNyukinAddDay(IntCreateSqlStringCount) = CType(strWk(1), Integer)
                ' Converting to Integer and back normalizes the third field before it is placed
                ' unquoted as BlcNo; for example "007" becomes "7".
                strTargetOrderNo(IntCreateSqlStringCount) = CType(CType(strWk(2), Integer), String)
            Next lngIDX
        End If
        ' Entries from the second add array are appended after those of the first, so both feed
        ' the same KasanFlg set stage.
        If UBound(InStrNyukinAddTableIndex2) > 0 Then
            For lngIDX = 1 To UBound(InStrNyukinAddTableIndex2)
                '増やした入金の分で請求あるやつ
                '集金と回収なんだけど
                strWk = InStrNyukinAddTableIndex2(lngIDX).Split(vbTab)
                IntCreateSqlStringCount += 1
                ReDim Preserve IntAryOrderAddYYYYMMDD(IntCreateSqlStringCount)
                ReDim Preserve IntAryNyukinAddDay(IntCreateSqlStringCount)
                ReDim Preserve strTargetOrderNo(IntCreateSqlStringCount)
                IntAryOrderAddYYYYMMDD(IntCreateSqlStringCount) = CType(strWk(0), Integer)
                IntAryNyukinAddDay(IntCreateSqlStringCount) = CType(strWk(1), Integer)
                strTargetOrderNo(IntCreateSqlStringCount) = CType(CType(strWk(2), Integer), String)
            Next lngIDX
        End If

        ' The fill index restarts at 0 for the delete side. Unlike the add side, the day field is
        ' kept as the raw string, so it is matched in NyukinDay exactly as given.
        IntCreateSqlStringCount = 0
        ReDim IntAryOrderDeleteYYYYMMDD(IntCreateSqlStringCount)
        ReDim strNyukinDeleteDay(IntCreateSqlStringCount)
        ReDim IntAryNyukinDeleteBlcNo(IntCreateSqlStringCount)

        If UBound(InStrNyukinDelTableIndex) > 0 Then
            For lngIDX = 1 To UBound(InStrNyukinDelTableIndex)
                strWk = InStrNyukinDelTableIndex(lngIDX).Split(vbTab)
                IntCreateSqlStringCount += 1
                ReDim Preserve IntAryOrderDeleteYYYYMMDD(IntCreateSqlStringCount)
                ReDim Preserve strNyukinDeleteDay(IntCreateSqlStringCount)
                ReDim Preserve IntAryNyukinDeleteBlcNo(IntCreateSqlStringCount)
                IntAryOrderDeleteYYYYMMDD(IntCreateSqlStringCount) = CType(strWk(0), Integer)
                strNyukinDeleteDay(IntCreateSqlStringCount) = strWk(1)
                IntAryNyukinDeleteBlcNo(IntCreateSqlStringCount) = CType(strWk(2), Integer)
            Next lngIDX
        End If
        ' Entries from the second delete array follow those of the first in the same three arrays.
        If UBound(InStrNyukinDelTableIndex2) > 0 Then
            For lngIDX = 1 To UBound(InStrNyukinDelTableIndex2)
                strWk = InStrNyukinDelTableIndex2(lngIDX).Split(vbTab)
                IntCreateSqlStringCount += 1
                ReDim Preserve IntAryOrderDeleteYYYYMMDD(IntCreateSqlStringCount)
                ReDim Preserve strNyukinDeleteDay(IntCreateSqlStringCount)
                ReDim Preserve IntAryNyukinDeleteBlcNo(IntCreateSqlStringCount)
                IntAryOrderDeleteYYYYMMDD(IntCreateSqlStringCount) = CType(strWk(0), Integer)
                strNyukinDeleteDay(IntCreateSqlStringCount) = strWk(1)
                IntAryNyukinDeleteBlcNo(IntCreateSqlStringCount) = CType(strWk(2), Integer)
            Next lngIDX
        End If


        '**************************************
        'SQL文を実行する為データベースオープン
        '**************************************
        BlnCreateTmpMdb1 = False
        ' Temp1 is opened only when it is not already open. If opening fails, the function leaves
        ' with False before any transaction has begun.
        If ComMjOLE.PubBlnOpenModeTemp1 = False Then
            BlnCreateTmpMdb1 = True
            If ComMjOLE.P_JetMdbOpenTempMdb1() = False Then
                ComMjMsgBox.S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                GoTo OutPosition
            End If
        End If


        '********************************************************
        '作成した請求書をデータに反映するための SQL文
        '********************************************************
        strSelect(0) = "SELECT *"
        strFrom(0) = "FROM TmpRptHANA4WPMain " 'ここは前回からの接続用への変更はしないようにする一応 9/30
        strWhere(0) = ""
        strOrder(0) = ";"
        ' Every row of the temporary main report table is read here, whatever the job mode; the
        ' printed-row rebuild later filters this same table by job mode.
        strSql(0) = strSelect(0) & strFrom(0) & strWhere(0) & strOrder(0)
        'Cautions!!!Below only temp1
        lngCntUpdate = 0
        ' Index 0 of the statement array stays empty, and statements are numbered from 1.
        ReDim strSqlStringUrikakeHanyou(lngCntUpdate)
        ObjCmd = New OleDb.OleDbCommand(strSql(0), ComMjOLE.PubCnectTemp1)
        ' This reader runs on the Temp1 connection, while the statements it produces run later on
        ' PubCnDat. All of this SQL is therefore built first and executed only after the reader is
        ' closed.
        ObjDr = ObjCmd.ExecuteReader()

        Do While (ObjDr.Read)
            ' HasRows is always True once Read has returned True, so every row is processed.
            If ObjDr.HasRows Then

                ' P_GetTransDtUrikakeDataALL fills strKeys with the existing UrikakeData record
                ' for this OrderNo when one exists. Slots 1 and 2 then hold that record's billing
                ' year and month.
                ReDim strKeys(0)

                '********************************
                '事前に UrikakeData があるか確認
                '********************************
                If MjComTranslator.P_GetTransDtUrikakeDataALL(ObjDr("OrderNo").ToString, strKeys) = True Then
                    BlnExistRecordDtUrikakeData = True
                    ' When the stored year and month already equal this run's, the record is
                    ' updated as it is. Any other stored period goes through
                    ' P_MakeStringDtUrikakeDataIdou first. In both cases the flag stays True, so
                    ' an UPDATE is built.
                    If StrBillYYYY = strKeys(1) And StrBillMM = strKeys(2) Then
                        'すでに 同一の伝票No&同一の請求年月であれば、不整合が発生しないので処理を継続する。
                    Else
                        ComMjMakeSql.P_MakeStringDtUrikakeDataIdou(strKeys) '枝番を+1加算する処理
                    End If
                Else
                    ' When there is no record yet, a fresh key array is built and the OrderNo,
                    ' slot 48 and slot 49 are set. Slots 48 and 49 are filled only on this insert
                    ' path, while slots 50 and 51 below are refreshed on every pass.
                    BlnExistRecordDtUrikakeData = False
                    ComMjMakeSql.P_MakeStringDtUrikakeDataInit(strKeys) '枝番0で初期化した配列を作る
                    strKeys(0) = ObjDr("OrderNo").ToString
                    strKeys(48) = MjComStringProc.P_GetDayOfNow(1)
                    strKeys(49) = Trim(PubStrUserId & Space(1))
                End If

                ' These slots are overwritten for both new and existing records. They receive this
                ' run's billing year and month and the amounts and tax settings of the report row.
                ' Slot 12 gets P_GetDayOfNow(0), while slots 50 and 51 take P_GetDayOfNow(1) and
                ' the user id.
                strKeys(1) = StrBillYYYY
                strKeys(2) = StrBillMM
                strKeys(3) = ObjDr("IkkatsuZenkai").ToString
                strKeys(4) = ObjDr("IkkatsuNyukin").ToString
                strKeys(5) = ObjDr("IkkatsuZan").ToString
                strKeys(6) = ObjDr("IkkatsuUri").ToString
                strKeys(7) = ObjDr("ShohizeiMoney").ToString
                strKeys(8) = ObjDr("IkkatsuSeikyu").ToString
                strKeys(9) = ObjDr("TaxRitsu").ToString
                strKeys(10) = ObjDr("TaxKbn").ToString
                strKeys(11) = ObjDr("TaxHasuShori").ToString
                strKeys(12) = MjComStringProc.P_GetDayOfNow(0)
                strKeys(50) = MjComStringProc.P_GetDayOfNow(1)
                strKeys(51) = Trim(PubStrUserId & Space(1))

                ' One statement is built per report row: mode 2 produces an UPDATE and mode 1 an
                ' INSERT, as the branch below chooses.
                lngCntUpdate += 1
                ReDim Preserve strSqlStringUrikakeHanyou(lngCntUpdate)
                '********************************
                '存在すればUPDATE 存在しなければ新規INSERT
                '********************************
                If BlnExistRecordDtUrikakeData = True Then
                    strSqlStringUrikakeHanyou(lngCntUpdate) = ComMjMakeSql.P_MakeSqlStringDtUrikakeData(2, strKeys)
                Else
                    strSqlStringUrikakeHanyou(lngCntUpdate) = ComMjMakeSql.P_MakeSqlStringDtUrikakeData(1, strKeys)
                End If
            End If
        Loop
        ' Closing the reader ends all use of Temp1 until the printed-row rebuild further down.
        ObjDr.Close()
        ObjCmd.Dispose()
        '*************************************************
        'リストに出ているものは一つだけですが、
        '                        それぞれレコードの更新を繰り返します。
        '*************************************************
        lngCntRows = 0

        ' One ReadCommitted transaction on PubCnDat covers the UrikakeData statements, the
        ' order-header updates and both KasanFlg updates, so a failure in any of them rolls all of
        ' them back together.
        ObjTrnDat = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        ' Statements run in index order, and the Trim check skips blank slots.
        If UBound(strSqlStringUrikakeHanyou) > 0 Then
            For lngIDX = 1 To UBound(strSqlStringUrikakeHanyou)

                Try
                    If Trim(strSqlStringUrikakeHanyou(lngIDX) & Space(1)) <> "" Then
                        ObjCmdDat = New System.Data.OleDb.OleDbCommand(strSqlStringUrikakeHanyou(lngIDX), ComMjOLE.PubCnDat)
                        ObjCmdDat.Transaction = ObjTrnDat
                        ObjCmdDat.ExecuteNonQuery()
                        ObjCmdDat.Dispose()
                        ' Counts executed statements; the commit test at the end needs this count
                        ' to be above zero.
                        IntCreateSqlStringCount = IntCreateSqlStringCount + 1
                    End If
                Catch ex As Exception
                    ' On the first failure, PubStrCtrl001 is set to "ER" and PubStrLogMemo to the
                    ' version, form name, message and failing SQL, and the CP8DB_LOG menu control
                    ' is started. The loop index is then pushed to its end so no further statement
                    ' in this array runs, and lngCntRows records the failure for the later stages.
                    PubStrCtrl001 = "ER"
                    PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " P_PrintedAfterUpdate Error1 SQL=" & strSqlStringUrikakeHanyou(lngIDX)
                    ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                    lngIDX = UBound(strSqlStringUrikakeHanyou)
                    lngCntRows += 1
                End Try
            Next lngIDX
        End If


        '***************************************
        '伝票ヘッダテーブル　("TblDtOrderMain 
        ' または TblDtOrderHanMain")
        '請求書発行日・請求年月を更新する
        '***************************************
        If lngCntRows = 0 Then
            ' The array is resized to the current lngCntUpdate, so it starts with empty slots 1
            ' through lngCntUpdate that the Trim check skips. For example, after 3 UrikakeData
            ' statements the first order update lands at index 4, and slots 1 to 3 are passed
            ' over.
            ReDim strSqlString(lngCntUpdate)

            ' InStrOrderTableIndex is 1-based like the other inputs. Each element is an OrderNo
            ' that goes unquoted into the WHERE clause, so it must be numeric text.
            If UBound(InStrOrderTableIndex) > 0 Then
                For lngIDX = 1 To UBound(InStrOrderTableIndex)
                    lngCntUpdate = lngCntUpdate + 1
                    ReDim Preserve strSqlString(lngCntUpdate)
                    ' PubIntProductOfKind 2 selects TblDtOrderHanMain; any other value updates
                    ' TblDtOrderMain.
                    If PubIntProductOfKind = 2 Then
                        strSqlString(lngCntUpdate) = "UPDATE TblDtOrderHanMain "
                    Else
                        strSqlString(lngCntUpdate) = "UPDATE TblDtOrderMain "
                    End If
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "SET "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "DatePrintSeikyusho ='" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(0)) & "', "
                    ' Year and month pass through Integer to drop leading zeros for the numeric
                    ' columns. For example, a month of "05" is written as 5 to BillMonth but as
                    ' padded '05' inside BillYyyyMm.
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillYear =" & CType(CType(StrBillYYYY, Integer) & "", String) & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillMonth =" & CType(CType(StrBillMM, Integer) & "", String) & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillYyyyMm ='" & MjComStringProc.P_NumFormatVB(StrBillYYYY, "0000") & MjComStringProc.P_NumFormatVB(StrBillMM, "00") & "', "
                    '/*************************************************************************************
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillYYYYMMDD ='" & InStrTargetBillYYYYMMDD & "', "
                    '/*************************************************************************************
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "UpdateDay ='" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(1)) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "UpdateUser ='" & MjComStringProc.P_GetForDbSetString(PubStrUserId) & "' "
                    ' Every listed order gets the same print date, billing period and full input
                    ' date string. DatePrintSeikyusho uses P_GetDayOfNow(0), while UpdateDay uses
                    ' P_GetDayOfNow(1).
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "WHERE (OrderNo=" & InStrOrderTableIndex(lngIDX) & ") "
                Next lngIDX

                ' This loop also walks the empty slots left over from the UrikakeData stage and
                ' skips them.
                If UBound(strSqlString) > 0 Then
                    For lngIDX = 1 To UBound(strSqlString)
                        Try
                            If Trim(strSqlString(lngIDX) & Space(1)) <> "" Then
                                ObjCmdDat = New System.Data.OleDb.OleDbCommand(strSqlString(lngIDX), ComMjOLE.PubCnDat)
                                ObjCmdDat.Transaction = ObjTrnDat
                                ObjCmdDat.ExecuteNonQuery()
                                ObjCmdDat.Dispose()
                                IntCreateSqlStringCount = IntCreateSqlStringCount + 1
                            End If
                        Catch ex As Exception
                            PubStrCtrl001 = "ER"
                            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " P_PrintedAfterUpdate Error2 SQL=" & strSqlString(lngIDX)
                            ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                            lngIDX = UBound(strSqlString)
                            lngCntRows += 1
                        End Try
                    Next lngIDX
                End If
            End If
        End If

        '***************************************
        '売掛入金テーブルのKasanFlg を 1へ
        '売掛入金用SQL文の作成と実行
        '***************************************
        If lngCntRows = 0 Then
            ' The array is resized again to lngCntUpdate, which now also counts the order updates,
            ' so this stage's statements begin after another run of empty slots.
            ReDim strSqlString(lngCntUpdate)

            ' Each add entry marks one payment row, identified by CustomerCd, NyukinDay and BlcNo,
            ' as added into this billing period, and records the period, today's day and the
            ' target date on it.
            If UBound(IntAryOrderAddYYYYMMDD) > 0 Then
                For lngIDX = 1 To UBound(IntAryOrderAddYYYYMMDD)
                    lngCntUpdate = lngCntUpdate + 1
                    ReDim Preserve strSqlString(lngCntUpdate)
                    If PubIntProductOfKind = 2 Then
                        strSqlString(lngCntUpdate) = "UPDATE TblDtUrikakeNyukinHan "
                    Else
                        strSqlString(lngCntUpdate) = "UPDATE TblDtUrikakeNyukinCP8 "
                    End If

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "SET "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "KasanFlg ='1', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "KasanBillYYYY ='" & MjComStringProc.P_NumFormatVB(StrBillYYYY, "0000") & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "KasanBillMM ='" & MjComStringProc.P_NumFormatVB(StrBillMM, "00") & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "KonkaiBillDay ='" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(0)) & "', "
                    ' YobiDbl2 receives the whole target date as a number; for example "12345678"
                    ' becomes 12345678.
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "YobiDbl2 =" & CType(InStrTargetBillYYYYMMDD, Long) & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "UpdateDay ='" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(1)) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "UpdateUser ='" & MjComStringProc.P_GetForDbSetString(PubStrUserId) & "' "
                    ' Add entries match on CustomerCd, on the integer-parsed NyukinDay inside
                    ' quotes, and on BlcNo.
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "WHERE (CustomerCd=" & IntAryOrderAddYYYYMMDD(lngIDX) & ") AND (NyukinDay='" & IntAryNyukinAddDay(lngIDX) & "') AND (BlcNo=" & strTargetOrderNo(lngIDX) & ") "
                Next lngIDX

                If UBound(strSqlString) > 0 Then
                    For lngIDX = 1 To UBound(strSqlString)
                        Try
                            If Trim(strSqlString(lngIDX) & Space(1)) <> "" Then
                                ObjCmdDat = New System.Data.OleDb.OleDbCommand(strSqlString(lngIDX), ComMjOLE.PubCnDat)
                                ObjCmdDat.Transaction = ObjTrnDat
                                ObjCmdDat.ExecuteNonQuery()
                                ObjCmdDat.Dispose()
                                IntCreateSqlStringCount = IntCreateSqlStringCount + 1
                            End If
                        Catch ex As Exception
                            PubStrCtrl001 = "ER"
                            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " P_PrintedAfterUpdate Error3 SQL=" & strSqlString(lngIDX)
                            ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                            lngIDX = UBound(strSqlString)
                            lngCntRows += 1
                        End Try
                    Next lngIDX
                End If
            End If
        End If
        '***************************************
        '売掛入金テーブルのKasanflg 1 を 0へ
        '売掛入金用SQL文の作成と実行
        '***************************************
        If lngCntRows = 0 Then
            ' The same resize pattern as in the set stage applies: slots up to the previous
            ' lngCntUpdate are left empty and skipped.
            ReDim strSqlString(lngCntUpdate)

            ' Each delete entry reverses an add: KasanFlg returns to '0', the period and day
            ' fields are blanked and YobiDbl2 goes back to 0, for the row matched by CustomerCd,
            ' NyukinDay and BlcNo.
            If UBound(IntAryOrderDeleteYYYYMMDD) > 0 Then
                For lngIDX = 1 To UBound(IntAryOrderDeleteYYYYMMDD)
                    lngCntUpdate = lngCntUpdate + 1
                    ReDim Preserve strSqlString(lngCntUpdate)
                    If PubIntProductOfKind = 2 Then
                        strSqlString(lngCntUpdate) = "UPDATE TblDtUrikakeNyukinHan "
                    Else
                        strSqlString(lngCntUpdate) = "UPDATE TblDtUrikakeNyukinCP8 "
                    End If

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "SET "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "KasanFlg ='0', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "KasanBillYYYY ='', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "KasanBillMM ='', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "KonkaiBillDay ='', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "YobiDbl2 =0, "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "UpdateDay ='" & MjComStringProc.P_GetForDbSetString(MjComStringProc.P_GetDayOfNow(1)) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "UpdateUser ='" & MjComStringProc.P_GetForDbSetString(PubStrUserId) & "' "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "WHERE (CustomerCd=" & IntAryOrderDeleteYYYYMMDD(lngIDX) & ") AND (NyukinDay='" & strNyukinDeleteDay(lngIDX) & "') AND (BlcNo=" & IntAryNyukinDeleteBlcNo(lngIDX) & ") "

                Next lngIDX

                ' A failure in this loop is the last one that can keep the print-data rebuild from
                ' starting, because the rebuild block checks lngCntRows before it begins.
                If UBound(strSqlString) > 0 Then
                    For lngIDX = 1 To UBound(strSqlString)
                        Try
                            If Trim(strSqlString(lngIDX) & Space(1)) <> "" Then
                                ObjCmdDat = New System.Data.OleDb.OleDbCommand(strSqlString(lngIDX), ComMjOLE.PubCnDat)
                                ObjCmdDat.Transaction = ObjTrnDat
                                ObjCmdDat.ExecuteNonQuery()
                                ObjCmdDat.Dispose()
                                IntCreateSqlStringCount = IntCreateSqlStringCount + 1
                            End If
                        Catch ex As Exception
                            PubStrCtrl001 = "ER"
                            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " P_PrintedAfterUpdate Error4 SQL=" & strSqlString(lngIDX)
                            ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                            lngIDX = UBound(strSqlString)
                            lngCntRows += 1
                        End Try
                    Next lngIDX
                End If
            End If
        End If

        'エラーがあればロールバックしてここで終了（ここでやらずに下で！？）

        '********************************************************************
        'now BilllIng Mdb
        '********************************************************************
        BlnCreateMdbPrtData = False
        ' The print-data database is opened here when it is not yet open. The PubCnDat transaction
        ' is still uncommitted at this point.
        If ComMjOLE.PubBlnOpenModeDataPrtData = False Then
            BlnCreateMdbPrtData = True
            ' If the database cannot be opened, the PubCnDat work is rolled back, Temp1 is closed
            ' when this call opened it, and the function returns False.
            If ComMjOLE.P_JetMdbOpenDataMDBPrtData(False) = False Then
                ComMjMsgBox.S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                ObjTrnDat.Rollback()
                If BlnCreateTmpMdb1 = True Then
                    ComMjOLE.S_JetMdbCloseTempMdb1()
                End If
                GoTo OutPosition
            End If
        End If

        'トランザクション開始
        ObjTrnDatPrtData = ComMjOLE.PubCnDatPrtData.BeginTransaction(IsolationLevel.ReadCommitted)

        'もしも
        If lngCntRows = 0 Then
            ' This block runs only if every PubCnDat stage succeeded. All printed main and sub
            ' rows for the same billing year, month and closing day are deleted first and then
            ' rebuilt from the temp tables, so printing the same period again replaces the earlier
            ' rows instead of adding to them.
            ReDim strSqlString(0)
            strSqlString(0) = "DELETE * "
            ' Both branches target DtPrintedUrikakeHanMain, so PubIntProductOfKind does not change
            ' this delete.
            If PubIntProductOfKind = 2 Then
                strSqlString(0) = strSqlString(0) & "FROM DtPrintedUrikakeHanMain " 'ok
            Else
                strSqlString(0) = strSqlString(0) & "FROM DtPrintedUrikakeHanMain " 'no
            End If

            ' BillYYYY and BillMM are matched as padded text and BillShimeDay as a number:
            ' Int("05") gives 5, and the fixed "99" gives 99.
            strSqlString(0) = strSqlString(0) & "WHERE (BillYYYY='" & MjComStringProc.P_NumFormatVB(StrBillYYYY, "0000") & "') AND " &
                                                "(BillMM='" & MjComStringProc.P_NumFormatVB(StrBillMM, "00") & "')       AND " &
                                                "(BillShimeDay=" & Int(StrBillDD) & ");" 'こっちに変更

            ' Both deletes share one Try, so when the main delete fails the sub delete does not
            ' run. The failure is counted, but the inserts below are still built and executed, and
            ' the final check then rolls everything back.
            Try
            ObjCmdDat = New OleDb.OleDbCommand(strSqlString(0), ComMjOLE.PubCnDatPrtData)
            ObjCmdDat.Transaction = ObjTrnDatPrtData
            ObjCmdDat.ExecuteNonQuery()
            ObjCmdDat.Dispose()

            strSqlString(0) = "DELETE * "
            strSqlString(0) = strSqlString(0) & "FROM DtPrintedUrikakeHanSub " 'no

            strSqlString(0) = strSqlString(0) & "WHERE (BillYYYY='" & MjComStringProc.P_NumFormatVB(StrBillYYYY, "0000") & "') AND " &
                                                "(BillMM='" & MjComStringProc.P_NumFormatVB(StrBillMM, "00") & "')       AND " &
                                                "(BillShimeDay=" & Int(StrBillDD) & ");" 'こっちに変更

            ' The sub delete runs in the same print-data transaction as the main delete.
            ObjCmdDatPrtData = New OleDb.OleDbCommand(strSqlString(0), ComMjOLE.PubCnDatPrtData)
            ObjCmdDatPrtData.Transaction = ObjTrnDatPrtData
            ObjCmdDatPrtData.ExecuteNonQuery()
            ObjCmdDatPrtData.Dispose()
            Catch ex As Exception
                PubStrCtrl001 = "ER"
                PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " P_PrintedAfterUpdate Error7 SQL=" & strSqlString(0)
                ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                lngCntRows += 1
            End Try
            '***************************************************************
            'Start INSERT
            '***************************************************************
            strSelect(0) = "SELECT *"
            ' Job mode 1 copies every temp main row; other modes copy only rows whose
            ' IkkatsuSeikyu is not 0, matching the sub-row filter further down.
            strFrom(0) = "FROM TmpRptHANA4WPMain "
            If ObjStrJobMode = 1 Then
                strWhere(0) = ""
            Else
                strWhere(0) = "WHERE(IkkatsuSeikyu <> 0) "
            End If
            strOrder(0) = "ORDER BY OrderNo;"
            strSql(0) = strSelect(0) & strFrom(0) & strWhere(0) & strOrder(0)
            ' Rows are read from Temp1 again and ordered by OrderNo, so the INSERT statements run
            ' in OrderNo order.
            Dim selectCmd As New OleDb.OleDbCommand(strSql(0), ComMjOLE.PubCnectTemp1) 'Moto @317
            Dim selectReader As OleDb.OleDbDataReader
            selectReader = selectCmd.ExecuteReader()

            ' The statement index restarts at 0 here, so unlike the PubCnDat stages this array has
            ' no empty leading slots.
            lngCntUpdate = 0
            ReDim strSqlString(lngCntUpdate)

            Do While (selectReader.Read)
                If selectReader.HasRows Then

                    ' The column list has 86 names, and the values appended below follow it one
                    ' for one in the same order. Adding or moving a column means changing both
                    ' places at the same position, including the ten empty YobiMemoA to YobiMemoJ
                    ' values near the end.
                    StrFieldList = "OrderNo,TopRight1,TopRight2,CarNameCarKindNm,GradeType,Katashiki,TorokuNo,ShadaiBango,SokoKyori," &
                              "KatashikiRuibetsuNo,ShonenTorokuGEEMM,DateShaken,GendokiKatashiki,DateToroku,CustomerCd,CutomerName," &
                              "CustomerKana,CustomerGroupName,CustomerStaffName,CutomerCityCd,CutomerPostNo,CutomerAddress1,CutomerAddress2," &
                              "CutomerAddress3,CutomerTelNoView,CodeView,CustomerCarId,Notes,StaffName,StaffCd,BuhinMoneyTotal,GijutsuMoneyTotal," &
                              "ShohiyoMoneyTotal,TaxInfo,KazeiTotal,HikazeiTotal,ShohizeiMoney,TotalMoney,Furikomi1,Furikomi2,Furikomi3,Furikomi4," &
                              "Furikomi5,JishaNm1,JishaNm2,JishaPostNo,JishaAdress1,JishaAdress2,JishaAdress3,JishaTelFax,UserNmTopInfo,HanbaiKbnNm," &
                              "BillingCd,YobiMemo0,YobiMemo1,YobiMemo2,YobiMemo3,YobiMemo4,YobiMemo5,YobiMemo6,YobiMemo7,YobiMemo8,YobiMemo9," &
                              "IkkatsuZenkai,IkkatsuNyukin,IkkatsuZan,IkkatsuUri,IkkatsuSeikyu,TaxRitsu,TaxKbn,TaxHasuShori,PrintedDay,PrintedUser," &
                              "BillYYYY,BillMM,YobiMemoA,YobiMemoB,YobiMemoC,YobiMemoD,YobiMemoE,YobiMemoF,YobiMemoG,YobiMemoH,YobiMemoI,YobiMemoJ," &
                              "BillShimeDay"
                    strFields = StrFieldList.Split(",")
                    lngCntUpdate += 1
                    ReDim Preserve strSqlString(lngCntUpdate)
                    strSqlString(lngCntUpdate) = "INSERT INTO DtPrintedUrikakeHanMain"
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & " ("

                    ' This loop builds "name1, name2, …, nameN) VALUES (" from the list; the last
                    ' name closes the column part.
                    lngCount = 0
                    lngLoopEnd = UBound(strFields)
                    For lngIdx = lngCount To lngLoopEnd
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & strFields(lngIdx)
                        If lngIdx = lngLoopEnd Then
                            strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & ") VALUES ("
                        Else
                            strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & ", "
                        End If
                    Next lngIdx

                    ' OrderNo, CustomerCd, CutomerCityCd, CustomerCarId, StaffCd, BillingCd and
                    ' the five Ikkatsu amounts are inserted unquoted, so the temp row must hold
                    ' numeric text in them. Every other value is quoted after passing through
                    ' P_GetForDbSetString.
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("OrderNo").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("TopRight1").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("TopRight2").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CarNameCarKindNm").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("GradeType").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("Katashiki").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("TorokuNo").ToString) & "', "

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("ShadaiBango").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("SokoKyori").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("KatashikiRuibetsuNo").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("ShonenTorokuGEEMM").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("DateShaken").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("GendokiKatashiki").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("DateToroku").ToString) & "', "

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("CustomerCd").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CutomerName").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CustomerKana").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CustomerGroupName").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CustomerStaffName").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("CutomerCityCd").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CutomerPostNo").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CutomerAddress1").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CutomerAddress2").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CutomerAddress3").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CutomerTelNoView").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("CodeView").ToString) & "', "

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("CustomerCarId").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("Notes").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("StaffName").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("StaffCd").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("BuhinMoneyTotal").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("GijutsuMoneyTotal").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("ShohiyoMoneyTotal").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("TaxInfo").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("KazeiTotal").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("HikazeiTotal").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("ShohizeiMoney").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("TotalMoney").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("Furikomi1").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("Furikomi2").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("Furikomi3").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("Furikomi4").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("Furikomi5").ToString) & "', "

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("JishaNm1").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("JishaNm2").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("JishaPostNo").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("JishaAdress1").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("JishaAdress2").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("JishaAdress3").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("JishaTelFax").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("UserNmTopInfo").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("HanbaiKbnNm").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("BillingCd").ToString & ", "

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo0").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo1").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo2").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo3").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo4").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo5").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo6").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo7").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo8").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("YobiMemo9").ToString) & "', "

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("IkkatsuZenkai").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("IkkatsuNyukin").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("IkkatsuZan").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("IkkatsuUri").ToString & ", "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & selectReader("IkkatsuSeikyu").ToString & ", "

                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("TaxRitsu").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("TaxKbn").ToString) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(selectReader("TaxHasuShori").ToString) & "', "

                    ' PrintedDay, PrintedUser, BillYYYY and BillMM come from this run rather than
                    ' from the temp row.
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetDayOfNow(0) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(PubStrUserId) & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_NumFormatVB(StrBillYYYY, "0000") & "', "
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_NumFormatVB(StrBillMM, "00") & "', "
                    ' Ten empty strings fill YobiMemoA through YobiMemoJ.
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'','','','','','','','','','',"

                    ' BillShimeDay closes the value list with the same Int(StrBillDD) used in the
                    ' delete filter, so the rows inserted here are the ones a later run for this
                    ' period will delete.
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & Int(StrBillDD) & ")"

                End If
            Loop
            selectReader.Close()
            selectCmd.Dispose()
            ' Main inserts run in order; the first failure stops the rest and is counted in
            ' lngCntRows.
            If UBound(strSqlString) > 0 Then
                For lngIDX = 1 To UBound(strSqlString)
                    Try
                        If Trim(strSqlString(lngIDX) & Space(1)) <> "" Then
                            ObjCmdDatPrtData = New System.Data.OleDb.OleDbCommand(strSqlString(lngIDX), ComMjOLE.PubCnDatPrtData)
                            ObjCmdDatPrtData.Transaction = ObjTrnDatPrtData
                            ObjCmdDatPrtData.ExecuteNonQuery()
                            ObjCmdDatPrtData.Dispose()
                            IntCreateSqlStringCount = IntCreateSqlStringCount + 1
                        End If
                    Catch ex As Exception
                        PubStrCtrl001 = "ER"
                        PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " P_PrintedAfterUpdate Error5 SQL=" & strSqlString(lngIDX)
                        ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                        lngIDX = UBound(strSqlString)
                        lngCntRows += 1
                    End Try
                Next lngIDX
            End If

            '***************************************************************
            'End INSERT
            '***************************************************************
            '***************************************************************
            'Start INSERT サブ ファイル
            '***************************************************************
            '***************************************************************
            'ここからは、2007.00.00での変更は行なわない予定
            'PrintedUrikakeHanSubは 勘定書でしか使っていないもよう！
            '***************************************************************
            strSelect(0) = "SELECT *"

            ' In job mode 1, every sub row with a non-empty HINMEI is copied. Other modes join to
            ' the temp main table and keep only sub rows whose order has IkkatsuSeikyu not 0,
            ' which are the same orders the main insert took.
            If ObjStrJobMode = 1 Then
                strFrom(0) = "FROM TmpRptHANA4WPSub "
                strWhere(0) = "WHERE(HINMEI<>'') "
            Else
                strFrom(0) = "FROM TmpRptHANA4WPSub LEFT JOIN TmpRptHANA4WPMain ON TmpRptHANA4WPSub.OrderNo = TmpRptHANA4WPMain.OrderNo "
                strWhere(0) = "WHERE(TmpRptHANA4WPMain.IkkatsuSeikyu <> 0) AND (HINMEI<>'') "
            End If
            ' Ordering by OrderNo, Pages, BlcNo and BlcNoSub fixes the sequence in which the sub
            ' rows are inserted.
            strOrder(0) = "Order by TmpRptHANA4WPSub.OrderNo, TmpRptHANA4WPSub.Pages, TmpRptHANA4WPSub.BlcNo, TmpRptHANA4WPSub.BlcNoSub;"
            strSql(0) = strSelect(0) & strFrom(0) & strWhere(0) & strOrder(0)

            Dim selectCmd2 As New OleDb.OleDbCommand(strSql(0), ComMjOLE.PubCnectTemp1) 'Moto @317
            Dim selectReader2 As OleDb.OleDbDataReader
            selectReader2 = selectCmd2.ExecuteReader()

            lngCntUpdate = 0
            ' The index restarts at 0, as it does for the main insert.
            ReDim strSqlString(lngCntUpdate)

            Dim BlnZerokabunIgnore As Boolean
            BlnZerokabunIgnore = False

            ' These 27 names are read back by position: value i is column i of the query result.
            ' The first 27 columns of TmpRptHANA4WPSub must therefore appear in this order. This
            ' also holds for the join, because SELECT * lists the sub table's columns before the
            ' main table's.
            StrFieldList = "OrderNo,BlcNo,BlcNoSub,MfShohinIdKey,Grp1,Grp2,Grp3,Grp4,HINMEI,PRICE,Suryo,Unit,BuhinMoney,GijutsuMoney,ShohiyoMoney,Tax," &
                      "Pages,MaxPages,IkkatsuKazeiMoney,IkkatsuNebiki,IkkatsuHiKazeiMoney,IkkatsuKazeiTax,IkkatsuTaxKbn,IkkatsuTaxRitsu," &
                      "IkkatsuSeikyuMem,IkkatsuNyukinMem,DateSaled"



            strFields = StrFieldList.Split(",")
            ' strValues buffers the previous row. It starts empty, so its HINMEI slot at index 8
            ' stays blank until a row has been read.
            ReDim strValues(UBound(strFields))
            lngCount = 0
            lngLoopEnd = UBound(strFields)
            ' Each INSERT is built one row late. When a new row is read, the row buffered from the
            ' previous read is turned into SQL, the buffer is cleared, and the new row is loaded.
            ' For rows A, B and C, reading A emits nothing, reading B emits A, reading C emits B,
            ' and C is emitted after the loop.
            Do While (selectReader2.Read)
                If selectReader2.HasRows Then
                    ' A non-blank HINMEI in the buffer means a row is waiting. The query already
                    ' excludes blank HINMEI, so only the empty buffer before the first row fails
                    ' this test.
                    If Trim(strValues(8) & Space(1)) <> "" Then
                        lngCntUpdate += 1
                        ReDim Preserve strSqlString(lngCntUpdate)
                        strSqlString(lngCntUpdate) = "INSERT INTO DtPrintedUrikakeHanSub"
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & " ("
                        For lngIdx = lngCount To lngLoopEnd
                            strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & strFields(lngIdx) & ", "
                        Next lngIdx
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillYYYY, "
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillMM, "
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillShimeDay) "
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "values ("
                        For lngIdx = lngCount To lngLoopEnd

                            Select Case lngIdx
                                ' These 13 positions are written unquoted, so their values must be
                                ' numeric text: OrderNo, BlcNo, BlcNoSub, MfShohinIdKey, Pages,
                                ' MaxPages, the four Ikkatsu money and tax columns,
                                ' IkkatsuTaxRitsu, IkkatsuSeikyuMem and IkkatsuNyukinMem.
                                ' IkkatsuTaxKbn at position 22 and all remaining columns are
                                ' quoted.
                                Case 0, 1, 2, 3, 16, 17, 18, 19, 20, 21, 23, 24, 25
                                    '数値の場合
                                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & strValues(lngIdx) & ", "
                                Case Else
                                    '数値以外の場合
                                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(strValues(lngIdx)) & "', "
                            End Select
                        Next lngIdx
                        ' The three billing columns are appended after the 27 list columns, giving
                        ' 30 values per statement.
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_NumFormatVB(StrBillYYYY, "0000") & "', "
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_NumFormatVB(StrBillMM, "00") & "', "
                        strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & Int(StrBillDD) & ")"
                        ' Clearing the buffer after use keeps a row from being emitted twice.
                        ReDim strValues(UBound(strFields))
                    End If
                    ' Loads the current row by ordinal into the buffer, ready for the next pass or
                    ' the final flush.
                    For lngIdx = lngCount To lngLoopEnd
                        strValues(lngIdx) = selectReader2.Item(lngIdx).ToString
                    Next lngIdx
                End If
            Loop

            ' Flushes the last buffered row, which the loop never emits. When no rows were read,
            ' the buffer is still blank and nothing is added. This block must build the same
            ' statement as the one inside the loop.
            If Trim(strValues(8) & Space(1)) <> "" Then
                lngCntUpdate += 1
                ReDim Preserve strSqlString(lngCntUpdate)
                strSqlString(lngCntUpdate) = "INSERT INTO DtPrintedUrikakeHanSub"
                strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & " ("
                For lngIdx = lngCount To lngLoopEnd
                    strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & strFields(lngIdx) & ", "
                Next lngIdx
                strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillYYYY, "
                strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillMM, "
                strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "BillShimeDay) "
                strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "values ("
                For lngIdx = lngCount To lngLoopEnd

                    Select Case lngIdx
                        Case 0, 1, 2, 3, 16, 17, 18, 19, 20, 21, 23, 24, 25
                            '数値の場合
                            strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & strValues(lngIdx) & ", "
                        Case Else
                            '数値以外の場合
                            strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_GetForDbSetString(strValues(lngIdx)) & "', "
                    End Select
                Next lngIdx
                strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_NumFormatVB(StrBillYYYY, "0000") & "', "
                strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & "'" & MjComStringProc.P_NumFormatVB(StrBillMM, "00") & "', "
                strSqlString(lngCntUpdate) = strSqlString(lngCntUpdate) & Int(StrBillDD) & ")"
                ReDim strValues(UBound(strFields))
            End If
            selectReader2.Close()
            selectCmd2.Dispose()

            ' Sub inserts run in the print-data transaction; the first failure stops the rest and
            ' is counted.
            If UBound(strSqlString) > 0 Then
                For lngIDX = 1 To UBound(strSqlString)
                    Try
                        If Trim(strSqlString(lngIDX) & Space(1)) <> "" Then
                            ObjCmdDatPrtData = New System.Data.OleDb.OleDbCommand(strSqlString(lngIDX), ComMjOLE.PubCnDatPrtData)
                            ObjCmdDatPrtData.Transaction = ObjTrnDatPrtData
                            ObjCmdDatPrtData.ExecuteNonQuery()
                            ObjCmdDatPrtData.Dispose()
                            IntCreateSqlStringCount = IntCreateSqlStringCount + 1
                        End If
                    Catch ex As Exception
                        PubStrCtrl001 = "ER"
                        PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " P_PrintedAfterUpdate Error6 SQL=" & strSqlString(lngIDX)
                        ComMjMenuCtrl.P_GlobalMenuControlStart("CP8DB_LOG", Me)
                        lngIDX = UBound(strSqlString)
                        lngCntRows += 1
                    End Try
                Next lngIDX
            End If
            '***************************************************************
            'End INSERT サブ レコード
            '***************************************************************
        End If  '一応ここまでもしもエラーがあったら 外へ

        '成否の判定を表わすフラグ"False:否","True:成功"を変更
        If lngCntRows > 0 Then
            'ここで、売掛入金及び伝票の名前を統一していることに注意する！
            ObjTrnDat.Rollback()
            ' Any counted failure, including one in the print-data rebuild, rolls back both
            ' transactions, so UrikakeData, order and KasanFlg changes are not kept when the
            ' rebuild failed.
            ObjTrnDatPrtData.Rollback()
        Else
            ' A commit also needs the counter above zero, which executed statements or delete
            ' entries carried over from parsing will satisfy. The two commits are separate calls,
            ' with PubCnDat committed first.
            If IntCreateSqlStringCount > 0 Then
                ObjTrnDat.Commit()
                ObjTrnDatPrtData.Commit() 'これはHANA4の一番最後が丸くて欠けた時に残念なのでコミット処理を後に回した＠2009,4,14
                '必要に応じて共通マスタ を最新化
                If ObjStrJobMode = 1 Then
                    ' In job mode 1, the common master entry for
                    ' frm_Pre.PubObjIntTblMfCommonGrpKey is advanced after the commits, outside
                    ' both transactions. Its first tab-separated field is incremented, or set to 1
                    ' when it is not numeric; for example, "7" becomes 8.
                    strTmp = MjComTranslator.P_GetTransCommon(frm_Pre.PubObjIntTblMfCommonGrpKey.ToString, "0", 0)
                    strRtn = strTmp.Split(vbTab)

                    If IsNumeric(Trim(strRtn(0) & Space(1))) = True Then
                        strRtn(0) = CType(strRtn(0), Integer) + 1
                    Else
                        strRtn(0) = "1"
                    End If
                    ' Slot 11 is written with P_GetDayOfNow(1), a tab, and the padded period; for
                    ' example, year "1234", month "56" and day "78" give 12345678.
                    MjComFunc.P_UpdateMfCommon(frm_Pre.PubObjIntTblMfCommonGrpKey.ToString, strRtn(0), 11, MjComStringProc.P_GetDayOfNow(1) & vbTab & MjComStringProc.P_NumFormatVB(StrBillYYYY, "0000") & MjComStringProc.P_NumFormatVB(StrBillMM, "00") & MjComStringProc.P_NumFormatVB(StrBillDD, "00"))

                End If
                ' This is the only path that returns True.
                P_PrintedAfterUpdateNew = True
            Else
                ' When nothing was counted, both transactions are rolled back and the result stays
                ' False.
                ObjTrnDat.Rollback()
                ObjTrnDatPrtData.Rollback()
            End If

        End If

        ' Temp1 and the print-data database are closed only if this call opened them; connections
        ' that were already open stay open.
        If BlnCreateTmpMdb1 = True Then
            ComMjOLE.S_JetMdbCloseTempMdb1()
        End If

        If BlnCreateMdbPrtData = True Then
            ComMjOLE.S_JetMdbCloseDataMdbPrtData()
        End If

' Early exits jump here and skip the closing steps above; the print-data failure path closes Temp1
' itself before jumping.
OutPosition:
        Exit Function
    End Function
#End Region

End Class
