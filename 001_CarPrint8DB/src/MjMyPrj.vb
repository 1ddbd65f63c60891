Option Strict Off
Option Explicit On

Imports System.Data.OleDb


Partial Module MjMyPrj

    '************************************************************************************************
    '* プロシージャ名 : P_CheckDateAllLimit
    '* 説明 : 一括入力時に入力されたデータの日付がすぐに31を超えないかチェックする
    '* 引数 : 
    '* 
    '* 
    '* 特記事項 : 
    '* 作成日　　　 : 2010/08/30
    '* 更新履歴　   :
    '************************************************************************************************
    Function P_CheckDateAllLimit() As Boolean
        ' Every field is checked even after one fails, so one call runs all eight checks, and only
        ' the overall result is returned.
        Dim BlnLimitErr As Boolean = False
        ' Each check writes its message here and the next check overwrites it. The text is not
        ' passed back to the caller.
        Dim OutStrReturnMsg As String = ""
        '見積日付
        If MjComStringProc.P_IsDate(Trim(PubStr見積日付(1) + Space(1))) = True Then
            ' The first argument selects the kind of limit. Estimate, order, deposit and trade-in
            ' appraisal dates use 0. Inspection expiry dates and the payment start use 1. The
            ' desired delivery date uses 2.
            If Not ComMjRegistEtc.P_GetLimitDateCheck(0, 0, PubStr見積日付(1), OutStrReturnMsg) Then
                BlnLimitErr = True
            End If
        End If
        '注文日付
        If MjComStringProc.P_IsDate(Trim(PubStr注文日付(1) + Space(1))) = True Then
            If Not ComMjRegistEtc.P_GetLimitDateCheck(0, 0, PubStr注文日付(1), OutStrReturnMsg) Then
                BlnLimitErr = True
            End If
        End If
        '希望納期優先表示
        If MjComStringProc.P_IsDate(Trim(PubStr希望納期(1) + Space(1))) = True Then
            If Not ComMjRegistEtc.P_GetLimitDateCheck(2, 0, PubStr希望納期(1), OutStrReturnMsg) Then
                BlnLimitErr = True
            End If
        End If
        '車検有効期限
        If MjComStringProc.P_IsDate(Trim(PubStr車検有効期限(1) + Space(1))) = True Then
            If Not ComMjRegistEtc.P_GetLimitDateCheck(1, 0, PubStr車検有効期限(1), OutStrReturnMsg) Then
                BlnLimitErr = True
            End If
        End If
        '申込金日付
        If MjComStringProc.P_IsDate(Trim(PubStr申込金日付(1) + Space(1))) = True Then
            If Not ComMjRegistEtc.P_GetLimitDateCheck(0, 0, PubStr申込金日付(1), OutStrReturnMsg) Then
                BlnLimitErr = True
            End If
        End If
        '下取車査定日
        If MjComStringProc.P_IsDate(Trim(PubStr下取車査定日(1) + Space(1))) = True Then
            If Not ComMjRegistEtc.P_GetLimitDateCheck(0, 0, PubStr下取車査定日(1), OutStrReturnMsg) Then
                BlnLimitErr = True
            End If
        End If
        '下取車車検満了日
        If MjComStringProc.P_IsDate(Trim(PubStr下取車車検満了日(1) + Space(1))) = True Then
            If Not ComMjRegistEtc.P_GetLimitDateCheck(1, 0, PubStr下取車車検満了日(1), OutStrReturnMsg) Then
                BlnLimitErr = True
            End If
        End If
        'W支払開始年月
        If MjComStringProc.P_IsDate(Trim(PubStrW支払開始日付(1) + Space(1)) + "/01") = True Then
            If Not ComMjRegistEtc.P_GetLimitDateCheck(1, 0, Trim(PubStrW支払開始日付(1) + Space(1)) + "/01", OutStrReturnMsg) Then
                BlnLimitErr = True
            End If
        End If
        ' Returns True only when no checked field fails its limit. Fields that are not valid dates
        ' are not checked and count as passing.
        If BlnLimitErr Then
            P_CheckDateAllLimit = False
        Else
            P_CheckDateAllLimit = True
        End If
    End Function

#Region "P_DeleteOldData 日付指定したデータの削除処理"
    '************************************************************************************************
    '* プロシージャ名 : P_DeleteOldData
    '* 説明 : 指定された日付分のデータを削除する
    '* 指定された日付分のデータをテキストに書き出す
    '* 引数 : InStrDate 指定する日付
    '* 戻り値 : 
    '* 
    '* 
    '* 特記事項 : 
    '* 作成日　　　 : 2010/08/13
    '* 更新履歴　   :
    '************************************************************************************************
    Public Function P_DeleteOldData(ByVal InStrDate As String, ByVal InStrOutDir As String) As Boolean
        ' The result starts as False, so an early exit after a failed open reports failure. So
        ' does a path that rolls back the deletes. An exception that leaves through the Finally
        ' block also keeps False, because no Catch here sets the result.
        P_DeleteOldData = False
        ' BlnOpenDB records whether this call opened the data connection. Only a connection opened
        ' here is closed at the end, and a connection the caller opened stays open.
        Dim BlnOpenDB As Boolean = False
        'PubCnDatがOpenされていかの確認
        If PubBlnOpenModeData = False Then
            '開かれていなければオープンする
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                '失敗したら戻る
                Dim StrErMsg As String = "データベースOPENエラー" + vbCrLf + "処理を中止します。"
                ' The style code and line value go to S_MsgBox as variables. "S" is used for this
                ' open error and "I" for the informational messages later in this method.
                Dim StrStyle As String = "S"
                Dim line As Int32 = 1
                ComMjMsgBox.S_MsgBox(StrErMsg, StrStyle, line)
                ' The method leaves before any export runs and before BlnOpenDB is set. No file is
                ' written and the Finally block below is never entered, because the Try has not
                ' started yet.
                Exit Function
            End If
            ' Set only after a successful open in this branch. When PubBlnOpenModeData is already
            ' True, the caller owns the connection and it is left open.
            BlnOpenDB = True
        End If
        ' Each list starts as a one-element array holding an empty string, so UBound works even
        ' when its export found nothing. The blank element is skipped by the delete loops.
        Dim StrOrderNo() As String = New String(0) {}
        ' StrHanbaiM and StrHanbaiH receive the sales and service order numbers for modes 1 and 2.
        ' StrOrderNo and StrNyukinTAN receive the vehicle order numbers.
        Dim StrHanbaiM() As String = New String(0) {}
        Dim StrHanbaiH() As String = New String(0) {}
        Dim StrNyukinTAN() As String = New String(0) {}
        ' The four counts are the return values of the export calls, one per export. A count of
        ' zero means the matching list was never split and still holds its single blank element.
        Dim IntResult70 As Integer = 0
        Dim IntResult71 As Integer = 0
        Dim IntResult50 As Integer = 0
        Dim IntResult51 As Integer = 0
        ' Filled once from P_GetDayOfNow with format 120 and passed to every export. All files of
        ' one run therefore share the same suffix in their names, and the Kill calls in the
        ' exports target exactly the files this run opened.
        Dim StrYYMMDD As String = ""
        'ディレクト情報の取得
        InStrOutDir = MjComStringProc.P_GetPathNameChange(InStrOutDir, 1)
        '日付の型変換
        StrYYMMDD = MjComStringProc.P_GetDayOfNow(120)
        '日付の型変換
        InStrDate = MjComStringProc.P_DateFormat2(InStrDate, 0)
        ' StrGrpOrderNo is passed ByRef to each export. An export that finds orders replaces the
        ' value on its first order. One that finds none leaves it as received, and its count of
        ' zero keeps it from being split.
        Dim StrGrpOrderNo As String = ""
        ' There is no Catch. An exception from an export or a delete statement outside its own Try
        ' ends the method with the False result, after the Finally block has closed a connection
        ' this call opened.
        Try
        ' Each export call writes its files and also returns the order numbers that are deleted
        ' below, so no order is deleted that was not first written out. Mode 1 selects vehicle
        ' sales orders whose full-payment date is on or before InStrDate; mode 2 selects those
        ' with DeleteFlg '1'.
        IntResult70 = P_DeleteOldDataSubPutShahanDat(1, InStrDate, InStrOutDir, StrYYMMDD, StrGrpOrderNo)
        ' Only a positive count splits the string. With zero orders StrOrderNo keeps its initial
        ' one-element array, and the delete loop skips that blank element.
        If IntResult70 > 0 Then
            ' Order numbers come back joined by tab characters. For example "12", tab, "15", tab,
            ' "20" splits into three elements. An order number that contained a tab would be split
            ' apart here.
            StrOrderNo = StrGrpOrderNo.Split(vbTab)
        End If
        ' Reset between exports. The next export's first order would replace it anyway, so this
        ' only keeps the string from carrying a previous list when the next export finds nothing.
        StrGrpOrderNo = ""
        ' The second list holds logically deleted vehicle orders. They are removed with the same
        ' seven vehicle delete statements as the paid-off ones.
        IntResult71 = P_DeleteOldDataSubPutShahanDat(2, InStrDate, InStrOutDir, StrYYMMDD, StrGrpOrderNo)
        ' Same rule as the first list: split only when the mode 2 vehicle export returned at least
        ' one order.
        If IntResult71 > 0 Then
            StrNyukinTAN = StrGrpOrderNo.Split(vbTab)
        End If
        StrGrpOrderNo = ""
        ' The sales and service exports run after both vehicle exports. The third list holds order
        ' numbers whose full payment was completed and the fourth holds logically deleted ones.
        IntResult50 = P_DeleteOldDataSubPutHanbaiDat(1, InStrDate, InStrOutDir, StrYYMMDD, StrGrpOrderNo)
        ' The sales and service export uses the same ByRef string and the same tab joining as the
        ' vehicle export, so the same split applies.
        If IntResult50 > 0 Then
            StrHanbaiM = StrGrpOrderNo.Split(vbTab)
        End If
        StrGrpOrderNo = ""
        ' Mode 2 selects sales and service orders whose DeleteFlg is '1'.
        IntResult51 = P_DeleteOldDataSubPutHanbaiDat(2, InStrDate, InStrOutDir, StrYYMMDD, StrGrpOrderNo)
        If IntResult51 > 0 Then
            StrHanbaiH = StrGrpOrderNo.Split(vbTab)
        End If
        ' When all four exports find nothing, no transaction is started and the method still
        ' reports success. The jump goes straight to closing the database if this call opened it.
        If IntResult70 = 0 And IntResult71 = 0 And IntResult50 = 0 And IntResult51 = 0 Then
            ' Shown as information, not as an error, because finding nothing to delete is a normal
            ' outcome. The export files of this run were already deleted by the exports since they
            ' held no rows.
            Dim StrErMsg As String = "削除対象データは ０ 件でした。"
            Dim StrStyle As String = "I"
            Dim line As Int32 = 1
            ComMjMsgBox.S_MsgBox(StrErMsg, StrStyle, line)
            ' True here means the run finished without error, even though nothing was exported or
            ' deleted.
            P_DeleteOldData = True
            ' The jump skips the transaction code entirely, so TRAN is never begun, committed or
            ' disposed on this path.
            GoTo EndSub
        End If
        Dim IntI As Integer
        Dim IntJ As Integer
        Dim StrSql As String
        Dim TRAN As System.Data.OleDb.OleDbTransaction
        ' Counts failed delete statements over all four groups. It decides whether the later
        ' groups start and whether the transaction commits.
        Dim IntResult As Integer = 0
        ' All deletes share this one transaction, so either every listed order is removed from
        ' every table or, when any statement fails, none are. The tab files were already written
        ' by the export calls above and stay on disk in both cases.
        TRAN = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        ' Each group checks IntResult before starting. For the first group it is always zero at
        ' this point, so only the vehicle count decides whether it runs.
        If IntResult = 0 And IntResult70 > 0 Then
            ' UBound of the initial one-element array is 0, so even an unfilled list runs the loop
            ' once, and the blank test skips that element.
            For IntI = 0 To UBound(StrOrderNo)
                ' Trimming the value plus one space turns Nothing into an empty string, so blank
                ' and missing entries are both skipped.
                If Trim(StrOrderNo(IntI) + Space(1)) <> "" Then
                    ' Tables 1 to 7 are the vehicle sales main table and its six sub-tables, all
                    ' keyed by OrderNo, so every row of one order is removed together.
                    For IntJ = 1 To 7
                        '車販関係
                        StrSql = P_DeleteOldDataSubGetShahanDeleteSql(IntJ, StrOrderNo(IntI))
                        ' Each statement has its own Try, so one failing table does not stop the
                        ' remaining tables of the same order from being attempted.
                        Try
                            ' A new command is built for each table and each order on PubCnDat,
                            ' the connection the transaction was begun on.
                            Dim cmdDB As New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
                            ' A command on a connection with an open local transaction must carry
                            ' that transaction, or OLE DB refuses to execute it.
                            cmdDB.Transaction = TRAN
                            ' OLE DB binds parameters by position to the ? marker, so the name
                            ' given here is not matched against the SQL text. Each delete
                            ' statement must contain exactly one ?.
                            cmdDB.Parameters.AddWithValue("@OrderNo", StrOrderNo(IntI))
                            ' The number of affected rows is ignored. A sub-table with no row for
                            ' this order deletes nothing and is not counted as a failure.
                            cmdDB.ExecuteNonQuery()
                            cmdDB.Dispose()
                        Catch ex As Exception
                            ' A failure is only counted and logged, and the loop continues, so
                            ' further errors can also be logged before the rollback.
                            IntResult = IntResult + 1
                            ' The suffixes ERR 1 to ERR 4 tell which of the four groups produced
                            ' the message in the debug output.
                            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString + " P_DeleteOldData ERR 1")
                        End Try
                    Next
                End If
            Next
        End If
        ' Runs only when no statement of the first group failed. With one failure there, no order
        ' of this group is attempted.
        If IntResult = 0 And IntResult71 > 0 Then
            ' Holds the mode 2 vehicle orders. Each is removed from the same seven tables as the
            ' paid-off vehicle orders.
            For IntI = 0 To UBound(StrNyukinTAN)
                If Trim(StrNyukinTAN(IntI) + Space(1)) <> "" Then
                    For IntJ = 1 To 7
                        '車販関係
                        StrSql = P_DeleteOldDataSubGetShahanDeleteSql(IntJ, StrNyukinTAN(IntI))
                        Try
                            Dim cmdDB As New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
                            cmdDB.Transaction = TRAN
                            cmdDB.Parameters.AddWithValue("@OrderNo", StrNyukinTAN(IntI))
                            cmdDB.ExecuteNonQuery()
                            cmdDB.Dispose()
                        Catch ex As Exception
                            IntResult = IntResult + 1
                            ' Same handling as the first group: count the failure, log it with its
                            ' own suffix and keep looping.
                            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString + " P_DeleteOldData ERR 2")
                        End Try
                    Next
                End If
            Next
        End If
        ' The third group uses P_DeleteOldDataSubGetHanbaiDeleteSql, whose three statements each
        ' carry one ? for the order number.
        If IntResult = 0 And IntResult50 > 0 Then
            ' For example, the export returning "30", tab, "31" gives two elements, and each is
            ' removed from all three sales tables before the next order number.
            For IntI = 0 To UBound(StrHanbaiM)
                If Trim(StrHanbaiM(IntI) + Space(1)) <> "" Then
                    ' Tables 1 to 3 are the sales and service order main table, its detail lines
                    ' and its payment history.
                    For IntJ = 1 To 3
                        '販売整備関係
                        StrSql = P_DeleteOldDataSubGetHanbaiDeleteSql(IntJ, StrHanbaiM(IntI))
                        ' Same pattern as the vehicle groups: one command per table, bound to the
                        ' shared transaction and to the order number.
                        Try
                            Dim cmdDB As New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
                            cmdDB.Transaction = TRAN
                            cmdDB.Parameters.AddWithValue("@OrderNo", StrHanbaiM(IntI))
                            cmdDB.ExecuteNonQuery()
                            cmdDB.Dispose()
                        Catch ex As Exception
                            IntResult = IntResult + 1
                            ' A failure here still lets the rest of this group run. The fourth
                            ' group then does not start because IntResult is no longer zero.
                            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString + " P_DeleteOldData ERR 3")
                        End Try
                    Next
                End If
            Next
        End If
        ' The last group handles logically deleted sales and service orders from the mode 2
        ' export.
        If IntResult = 0 And IntResult51 > 0 Then
            For IntI = 0 To UBound(StrHanbaiH)
                If Trim(StrHanbaiH(IntI) + Space(1)) <> "" Then
                    For IntJ = 1 To 3
                        '販売整備関係
                        StrSql = P_DeleteOldDataSubGetHanbaiDeleteSql(IntJ, StrHanbaiH(IntI))
                        Try
                            Dim cmdDB As New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
                            cmdDB.Transaction = TRAN
                            cmdDB.Parameters.AddWithValue("@OrderNo", StrHanbaiH(IntI))
                            cmdDB.ExecuteNonQuery()
                            cmdDB.Dispose()
                        Catch ex As Exception
                            IntResult = IntResult + 1
                            ' Failures of the last group only count and log. The rollback below
                            ' undoes every delete of all four groups.
                            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString + " P_DeleteOldData ERR 4")
                        End Try
                    Next
                End If
            Next
        End If
        ' IntResult counts failed statements across all four groups, and only a zero count
        ' commits. A failure stops later groups from starting because each group tests IntResult
        ' first. The rest of the current group still runs inside the transaction before the
        ' rollback.
        If IntResult = 0 Then
            ' One commit makes every delete of all four groups permanent together. Before this
            ' point none of them is visible as final.
            TRAN.Commit()
            ' Set only after the commit, so a failed or skipped commit cannot report success.
            P_DeleteOldData = True
            ' The four counts are the numbers of orders selected by each export, not the numbers
            ' of rows deleted across the sub-tables.
            Dim StrErMsg As String = "車 販 注 文 デ ー タ  を " + CStr(IntResult70) + " 件削除しました。" + vbCrLf _
                                        + "販売・整備入金済データを " + CStr(IntResult50) + " 件削除しました。" + vbCrLf _
                                        + "車販削除データデータ  を " + CStr(IntResult71) + " 件削除しました。" + vbCrLf _
                                        + "販売・整備削除データ  を " + CStr(IntResult51) + " 件削除しました。" + vbCrLf + vbCrLf
            ' The summary texts are module fields filled by the export calls. Each call adds to
            ' what earlier calls left, separated by blank lines, so this message lists every
            ' export of the run.
            StrErMsg = StrErMsg + ObjStrPutShahanInfo + vbCrLf + vbCrLf + ObjStrPutHanbaiInfo
            Dim StrStyle As String = "I"
            Dim line As Int32 = 1
            ' The message lists the four counts followed by the texts the exports wrote into the
            ' two module fields.
            ComMjMsgBox.S_MsgBox(StrErMsg, StrStyle, line)
        Else
            ' Undoes every delete already executed in any group. The result stays False and no
            ' message box is shown; only the debug lines written in the Catch blocks record what
            ' failed.
            TRAN.Rollback()
        End If
        ' The transaction is disposed on both paths. The label below is reached either from here
        ' or directly from the zero-count branch, which never started a transaction.
        TRAN.Dispose()
' The label sits inside the Try, so jumping here still runs the Finally block and the connection
' is closed if this call opened it.
EndSub:    '例外処理の終端
        Finally

        ' Closes the connection only when it was opened at the start of this call.
        If BlnOpenDB = True Then
            'PubCnDatがOpenされていかの確認
            ComMjOLE.S_JetMdbCloseDataMdb()
        End If
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Filled by P_DeleteOldDataSubPutShahanDat, one section per call, and read by P_DeleteOldData
    ''' for its final message. As a module field it keeps its text between calls.
    ''' </summary>
    Private ObjStrPutShahanInfo As String
    ''' <summary>
    ''' Builds the export query for vehicle sales orders with all five order tables joined.
    ''' InStrDate is not put into the text; in mode 1 the caller binds it to the single ? marker.
    ''' Column order here does not affect the writer, which reads every field by name.
    ''' </summary>
    Private Function P_DeleteOldDataSubGetShahanSql(ByVal InStrDate As String, ByVal InIntSelectMode As Integer) As String
        '最初の部分
        Dim StrSqlSelect As String = "SELECT "
        ' Every column entry ends with a comma and a space so the pieces join into one list. Only
        ' the last column of the SELECT omits the comma, so FROM follows it directly.
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.OrderNo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DateEstimate,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DateOrder, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.SharyoHontaiKin,  "      '車両本体価格
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.Yobi1Name, "             '値引名
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.Yobi1Kin,  "             '値引額
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.TaxRitsuAll, "           '消費税率
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.SharyoHontaiTaxRitsu,  " '車両本体消費税率
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.SahryoHontaiKazeiTaishoKin, " '車両本体課税対象額
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.SharyoHontaiTaxKin,  "   '車両本体消費税
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.FuzokuhinTaxRitsu, "     '付属品消費税率
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.FuzokuhinKin,  "         '付属品額
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.FuzokuhinTaxKin, "       '付属品消費税
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.TokubetsuTaxRitsu,  "    '特別仕様額消費税率
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.TokubetsuKin, "          '特別仕様額
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.TokubetsuTaxKin,  "      '特別仕様額消費税
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.Yobi2Name, "             '予備
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.Yobi2Kin, "              '予備金額
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.Yobi2TaxKin, "           '予備消費税
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.Yobi2TaxRitsu,  "        '予備消費税率
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.GenkinHanbaiKakakuKin, " '現金販売価格
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShohiyouKazeiTaxRitsu, " '消費税(課税)税率
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShohiyoKazeiTaxKin,  "   'スコ消費税（課税）税額
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShohiyoKazeiTotalKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShohiyoHiKazeiTotalKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShohiyouTotalKin,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.TaxTotalKin,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.All_TotalKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.PayGenKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.PayMoshikomiKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DatePayMoshikomi,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShitadoriSateiKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShitadoriKakaku, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.KazeiJigyoshaKbn,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.KazeiJigyoshaShitadorishaTaxKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShitadoriZansaiKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.PayAtamaKinTotal,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.PayKappuMotoKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.KappuTesuryoKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.PayJokenYobi,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.CustomerYosan, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.PayAllKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShoruiInkanShomei,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShoruiJuminhyo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShoruiShitadoriNozei,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShoruiHoshoninInkanShomei,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShoruiJininshoShodakuho, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShoruiIninjo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.ShoruiJotoShomei, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.StaffName,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.StaffCd, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.CustomerCd, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.CutomerName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.CustomerKana, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DateSaled,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DateKapuNyukin, "       '割賦元金
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DateGenkinNyukin, "     '現金入金日付
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DateNyukinComplete, "   '入金完了
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DateShitadoriHikitori,  " '下取車引取日
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.GenkinNyukinFlg, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.TaxHoho, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.TaxHasuShori, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.CreateDay, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.CreateUser,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.UpdateDay, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.UpdateUser, "
        ' DeleteFlg is the column the mode 2 filter tests for '1'. It is also written to no file
        ' column of the D row.
        StrSqlSelect = StrSqlSelect + "TblDtShahanMain.DeleteFlg, "
        '
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuShiharaiKaisu,  "   '割賦支払回数
        ' Installment columns from TblDtShahanSubKappu. Because of the LEFT JOIN, an order without
        ' an installment row returns DBNull here, which the writer's ToString turns into empty
        ' text.
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuShiharaiKin1, "     '分割支払金
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuShiharaiKaisu1, "    '分割支払金回数
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuShiharaiKin2,  "    '分割支払金２
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuShiharaiKaisu2, "   '分割支払金回数２
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuBonusKasanKin, "    '賞与月加算分割支払金
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuBonusKaisu,  "      '賞与月加算分割支払回数
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuBonusNormalKaisu, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuShiharaiHohoKbn, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuHyoKind,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuPayKaisu2, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.DateKappuPaySta, "       '支払開始年月
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.DateKappuPayEnd, "       '支払満了年月
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuPayDay,  "          '支払日
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuBankName, "         '金融機関名
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuBankBlanchNm, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuBonusMM1, "         '賞与返済月夏季
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuBonusMM2,  "        '賞与返済月冬季
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuContractNo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuBackMargin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuKeisanKbn, "        '自動計算区分
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubKappu.KappuTesuryoRitsu,  "    '手数料率
        '
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiCd, "
        ' Registration holder, referrer, customer contact and trade-in car columns from
        ' TblDtShahanSubNotes, also reached through a LEFT JOIN on OrderNo.
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiCityCd, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiNm, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiPostNo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiPrefName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiCityName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiChoikiName,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiBanchi, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiBuillName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.TorokuMeigiRoomNo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaCd, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaCityCd, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaNm, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaPostNo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaPrefName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaCityName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaChoikiName,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaBanchi, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaBuillName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShokaishaRoomNo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.Notes, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CustomerGroupName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CustomerStaffName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CustomerBD,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerCityCd, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerPostNo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerPrefName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerCityName,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerChoikiName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerBanchi, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerBuillName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerRoomNo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerTelNo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerTel_InSideNo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerTel_CellNo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.CutomerTel_FaxNo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriCarName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriCarKindNm, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriNenshikiGengo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriNenshikiNen, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriKatashiki, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriShadaiBango,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriRikuunKyoku, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriNumPlateNum1, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriNumPlateKigo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriNumPlateNum2, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriSokoKyori, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.DateShitadoriSatei,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.DateShitadoriShaken, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriShoyushaNm, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriShiyoshaNm,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriZansaiPayHoho, " '下取車残債支払方法
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShidadoriJibaisekiMikeikaKin, " '下取車自賠責未経過額
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.ShitadoriJidoshaZeiMikeikaKin,  " '下取車自動車税未経過額
        ' The aliases give the trade-in type and class numbers from TblDtShahanSubNotes their own
        ' names. TblDtShahanSubSaleCar also has KatashikiNo and RuibetsuNo, and the writer reads
        ' both pairs by name.
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.KatashikiNo as ShitadoriKatashikiNo, "
        'ただし、元キーは　TblDtShahanSubNotes　にある。
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubNotes.RuibetsuNo as ShitadoriRuibetsuNo, "
        'ただし、元キーは　TblDtShahanSubNotes　にある。
        '
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.ShinChuKbn, "
        ' Columns of the sold vehicle from TblDtShahanSubSaleCar. KatashikiNo and RuibetsuNo from
        ' this table keep their own names, unlike the aliased pair from TblDtShahanSubNotes.
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.ShireSharyoKey,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.CarName, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.CarKindNm, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.GradeType, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.Katashiki,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.Doors, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.Haikiryo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.HaikiryoUnit, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.Hensokuki,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.RikuunKyoku, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.NumPlateNum1, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.NumPlateKigo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.NumPlateNum2,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.ShiyoKbn, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.TenknboUmu, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.Gengo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.Nenshiki_Keishiki,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.ShadaiBango, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.DateNoki, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.SokoKyori, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.BodyColor,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.DateShaken, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.Sobihin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.JidoshaShubetsu, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.Youto,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.JikaJigyoKbn, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.SadaiSekisai1, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.sharyoSojuryo1, " '総重量
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.sharyoSojuryo2,  " '総重量
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.JoshaTeiin1, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.JoshaTeiin2, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.SharyoJuryo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.KatashikiNo,  "    '型式指定番号
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.RuibetsuNo, "      '類別区分番号
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.GendokiKatashiki, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.SoHaikiryo1, "       '総排気量
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.SoHaikiryoView1,  "  '総排気量
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.HaikiryoUnit1, "     '総排気量
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.SoHaikiryo2, "       '総排気量
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.SoHaikiryoView2, "   '総排気量
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubSaleCar.HaikiryoUnit2,  "    '総排気量
        '
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.KensaTorokuDaikoHiyo, "
        ' Cost, tax and insurance columns from TblDtShahanSubShokeihi. The writer puts them in the
        ' F file after the accessory and special-spec blocks.
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShakoShomeiDaikoHiyo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NoshaHiyo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShitadorishaDaikoHiyo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShitadoriSateiryo, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiKazeiYobiNm1,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiKazeiYobiKin1, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiKazeiYobiNm2, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiKazeiYobiKin2, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiKazeiYobiNm3, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiKazeiYobiKin3, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiKazeiYobiNm4,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiKazeiYobiKin4, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.KensaTorokuKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShakoShomeiKin,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShitadoriAzukariKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.JidoshaZeiStaMM, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.JidoshaZeiKin,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.JidoshaShtokuZeiKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.JidoushaJuryoZeiKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShitadorishaMinoZeiKin,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.JibaisekiHokenryoKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.JibaisekiHokenMM, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenShurui,  " '任意保険車両種類
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenSharyoMensekiKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenSharyoShurui, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenSharyoKin,  " '任意保険車両保険料
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenGenteiShurui, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTaijinKbn, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTaijinShurui,  " '対人賠償種類
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTaijinKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTaibutsuKbn, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTaibutsuMensekiKin,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTaibutsuShurui, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTaibutsuKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTojoshaShurui,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenTojoshaKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.NiniHokenKin, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.JafKanyuRyo,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiHiKazeiYobiNm1, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiHiKazeiYobiKin1, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiHiKazeiYobiNm2,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiHiKazeiYobiKin2, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiHiKazeiYobiNm3, "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiHiKazeiYobiKin3,  "
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiHiKazeiYobiNm4, "
        ' The last column has no trailing comma, which keeps the SELECT list valid when FROM is
        ' appended.
        StrSqlSelect = StrSqlSelect + "TblDtShahanSubShokeihi.ShokeihiHiKazeiYobiKin4 "
        '
        Dim StrSqlFrom As String = "FROM (((TblDtShahanMain"
        ' The Jet provider needs each earlier join wrapped in parentheses when more than two
        ' tables are joined. That is why three parentheses open before TblDtShahanMain and each of
        ' the first three joins closes one.
        StrSqlFrom = StrSqlFrom + " LEFT JOIN TblDtShahanSubKappu ON "
        StrSqlFrom = StrSqlFrom + "TblDtShahanMain.OrderNo = TblDtShahanSubKappu.OrderNo)"
        StrSqlFrom = StrSqlFrom + " LEFT JOIN TblDtShahanSubNotes ON "
        StrSqlFrom = StrSqlFrom + "TblDtShahanMain.OrderNo = TblDtShahanSubNotes.OrderNo)"
        StrSqlFrom = StrSqlFrom + " LEFT JOIN TblDtShahanSubSaleCar ON "
        StrSqlFrom = StrSqlFrom + "TblDtShahanMain.OrderNo = TblDtShahanSubSaleCar.OrderNo)"
        StrSqlFrom = StrSqlFrom + " LEFT JOIN TblDtShahanSubShokeihi ON "
        ' The fourth join closes no parenthesis. Its trailing space separates it from the WHERE
        ' text that follows.
        StrSqlFrom = StrSqlFrom + "TblDtShahanMain.OrderNo = TblDtShahanSubShokeihi.OrderNo "

        ' The filter depends only on InIntSelectMode. InStrDate reaches the query through the
        ' bound parameter, never through this text.
        Dim StrSqlWhere As String
        ' Mode 1 takes orders whose full-payment date is on or before the bound date. The <>''
        ' test drops orders with a blank date, and rows holding no value fail the <= test. Any
        ' other mode takes logically deleted orders and needs no parameter.
        If InIntSelectMode = 1 Then
            ' The date column is compared as stored against the bound string. P_DeleteOldData and
            ' the export both pass the date through P_DateFormat2, so the bound value has the
            ' format that function produces.
            StrSqlWhere = "WHERE "
            StrSqlWhere = StrSqlWhere + "(TblDtShahanMain.DateNyukinComplete <= ?) And ("
            StrSqlWhere = StrSqlWhere + "(TblDtShahanMain.DateNyukinComplete)<>'') "
        Else
            StrSqlWhere = "WHERE "
            ' Mode 2 ignores the date completely, so logically deleted orders of any age are
            ' selected.
            StrSqlWhere = StrSqlWhere + "(TblDtShahanMain.DeleteFlg ='1') "
        End If
        ' Rows are ordered by OrderNo, so the exported lines and the returned order-number list
        ' follow the same sequence.
        Dim StrSqlOrderBy As String = "ORDER BY TblDtShahanMain.OrderNo; "
        '
        Return StrSqlSelect + StrSqlFrom + StrSqlWhere + StrSqlOrderBy
    End Function

    ''' <summary>
    ''' Returns the delete statement for one of seven tables, each with one ? that the caller binds
    ''' to the order number. InStrOrderNo is not placed in the text. A table number outside 1 to 7
    ''' yields an empty string.
    ''' </summary>
    Private Function P_DeleteOldDataSubGetShahanDeleteSql(ByVal InIntTable As Integer, ByVal InStrOrderNo As String) As String
        ' Both parts start empty, so a table number without a Case returns an empty statement.
        Dim StrSqlDelete As String = ""
        Dim StrSqlWhere As String = ""
        Select Case InIntTable
            Case 1
                ' The main table comes first, but all seven statements for one order run inside
                ' the same transaction, so either all of them stay or the rollback restores all of
                ' them.
                StrSqlDelete = "DELETE FROM TblDtShahanMain "
                StrSqlWhere = "WHERE(TblDtShahanMain.OrderNo=?) "
            Case 2
                ' TblDtShahanSubFuzoku and TblDtShahanSubFuzokuT are the two tables the vehicle
                ' writer reads per order for the accessory and special-spec blocks of the F file.
                StrSqlDelete = "DELETE FROM TblDtShahanSubFuzoku "
                StrSqlWhere = "WHERE(TblDtShahanSubFuzoku.OrderNo=?) "
            Case 3
                StrSqlDelete = "DELETE FROM TblDtShahanSubFuzokuT "
                StrSqlWhere = "WHERE(TblDtShahanSubFuzokuT.OrderNo=?) "
            Case 4
                ' The remaining four tables are the ones joined into the vehicle export query, so
                ' every table the export reads is also cleared.
                StrSqlDelete = "DELETE FROM TblDtShahanSubKappu "
                StrSqlWhere = "WHERE(TblDtShahanSubKappu.OrderNo=?) "
            Case 5
                StrSqlDelete = "DELETE FROM TblDtShahanSubNotes "
                StrSqlWhere = "WHERE(TblDtShahanSubNotes.OrderNo=?) "
            Case 6
                StrSqlDelete = "DELETE FROM TblDtShahanSubSaleCar "
                StrSqlWhere = "WHERE(TblDtShahanSubSaleCar.OrderNo=?) "
            Case 7
                StrSqlDelete = "DELETE FROM TblDtShahanSubShokeihi "
                StrSqlWhere = "WHERE(TblDtShahanSubShokeihi.OrderNo=?) "
        End Select
        '
        Return StrSqlDelete + StrSqlWhere
    End Function

    ''' <summary>
    ''' Returns the delete statement for one of three tables, each with one ? that the caller binds
    ''' to the order number. A table number outside 1 to 3 yields an empty string.
    ''' </summary>
    Private Function P_DeleteOldDataSubGetHanbaiDeleteSql(ByVal InIntTable As Integer, ByVal InStrOrderNo As String) As String
        ' Both parts start empty, so a table number other than 1, 2 or 3 returns an empty
        ' statement.
        Dim StrSqlDelete As String = ""
        Dim StrSqlWhere As String = ""
        Select Case InIntTable
            Case 1
                ' TblDtOrderMain is the table the sales export query selects from.
                StrSqlDelete = "DELETE FROM TblDtOrderMain "
                StrSqlWhere = "WHERE(TblDtOrderMain.OrderNo=?) "
            Case 2
                ' TblDtOrderMember and TblDtOrderNyukinTAN are the tables the sales writer reads
                ' per order for the M and P files.
                StrSqlDelete = "DELETE FROM TblDtOrderMember "
                StrSqlWhere = "WHERE(TblDtOrderMember.OrderNo=?) "
            Case 3
                StrSqlDelete = "DELETE FROM TblDtOrderNyukinTAN "
                StrSqlWhere = "WHERE(TblDtOrderNyukinTAN.OrderNo=?) "
        End Select
        '
        Return StrSqlDelete + StrSqlWhere
    End Function
    ''' <summary>
    ''' Builds the export query from TblDtOrderMain alone. Detail lines and payment history are read
    ''' per order by the writer.
    ''' </summary>
    Private Function P_DeleteOldDataSubGetHanbaiSql(ByVal InStrDate As String, ByVal InIntSelectMode As Integer) As String
        '最初の部分
        Dim StrSqlSelect As String = "SELECT "
        ' Only TblDtOrderMain is read, with no joins. The writer reads detail lines and payment
        ' history with separate queries per order.
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.OrderNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DateEstimate, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DatePrintEstimate, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DateOrder, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DateSeikyu, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DateSaled, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DatePrintNohinsho, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DatePrintSeikyusho, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.NyukinKbn, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DateNyukinYotei, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DateNyukinKanryo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.ReportType, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalNyukinGaku, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalGokeiGaku, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalZeinukiGaku, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalKazeiTaishoGaku, "         '課税対象額
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalHikazeiTaishoGaku, "       '非課税対象額
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalKazeiTaishoGakuGenka, "      '課税対象原価計
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalHikazeiTaishoGakuGenka, "    '非課税対象原価計
        ' The writer reads this and the other "Ow" columns by their aliased names. An alias
        ' changed here must also be changed where the reader is indexed.
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TaxRitsu as TaxRitsuOw, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TaxKbn, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TaxHasuShori, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalTaxGaku, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalGijutsu, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalBuhin, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalSonota, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalZeiHoken, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalNebiki, "
        ' Aliased like TaxRitsu, so the writer reads TotalGenkaOw. The detail table has a
        ' TotalGENKA column of its own.
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalGenka as TotalGenkaOw, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalGijutsuGenka, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalBuhinGenka, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalSonotaGenka, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.TotalZeiHokenGenka, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CarName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CarKindNm, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.GradeType, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.Katashiki, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.RikuunKyoku, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.NumPlateNum1, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.NumPlateKigo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.NumPlateNum2, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.ShadaiBango, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.SokoKyori, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.KatashikiNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.RuibetsuNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.ShonenGengo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.ShonenNen, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.ShonenTuki, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DateShaken, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.GendokiKatashiki, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DateToroku, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CustomerCd, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CustomerKana, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CustomerGroupName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CustomerStaffName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerCityCd, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerPostNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerPrefName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerCityName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerChoikiName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerBanchi, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerBuillName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerRoomNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerTelNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerTel_InSideNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerTel_CellNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CutomerTel_FaxNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CustomerCarId, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.Notes, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.NotesSecret, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.StaffName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.StaffCd, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.MemberCnt, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.YushoMushoKbn, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DatePrintShijisho, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillKubun, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BlanchNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingCd, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingrKana, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingGroupName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingStaffName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingCityCd, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingPostNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingPrefName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingCityName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingChoikiName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingBanchi, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingBuillName, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingRoomNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingTelNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingTel_InSideNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillingTel_CellNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.Tel_FaxNo, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillShimeDay, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillKaishuMonth, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillKaishuDay, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillYear, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillMonth, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.BillYyyyMm, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.MeisaiTankaShosu, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.HanbaiKbn, "
        ' The six Yobi columns are aliased with Ow because the detail table has columns of the
        ' same names. The writer reads the aliased names for the order row.
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.YobiNum1 as YobiNum1Ow, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.YobiNum2 as YobiNum2Ow, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.YobiNum3 as YobiNum3Ow, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.YobiText1 as YobiText1Ow, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.YobiText2 as YobiText2Ow, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.YobiText3 as YobiText3Ow, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.KbnCustomer, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CreateDay, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.CreateUser, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.UpdateDay, "
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.UpdateUser, "
        ' The last column carries no comma, so FROM follows directly.
        StrSqlSelect = StrSqlSelect + "TblDtOrderMain.DeleteFlg "
        '
        Dim StrSqlFrom As String = "FROM TblDtOrderMain "
        ' As in the vehicle query, the mode decides the filter and the date arrives only through
        ' the bound parameter.
        Dim StrSqlWhere As String
        ' Mode 1 takes orders whose completion date DateNyukinKanryo is on or before the bound
        ' date and not blank. Any other mode takes logically deleted orders and has no ? marker.
        If InIntSelectMode = 1 Then
            StrSqlWhere = "WHERE "
            ' DateNyukinKanryo is also written into the D file under its own header column, so the
            ' exported row shows the date that selected it.
            StrSqlWhere = StrSqlWhere + "(TblDtOrderMain.DateNyukinKanryo <= ?) And ("
            StrSqlWhere = StrSqlWhere + "(TblDtOrderMain.DateNyukinKanryo)<>'') "
        Else
            StrSqlWhere = "WHERE "
            ' Mode 2 takes every logically deleted order regardless of date.
            StrSqlWhere = StrSqlWhere + "(TblDtOrderMain.DeleteFlg='1') "
        End If
        ' Sorting by OrderNo keeps the D file rows and the returned order-number list in the same
        ' sequence.
        Dim StrSqlOrderBy As String = "ORDER BY TblDtOrderMain.OrderNo"
        '
        Return StrSqlSelect + StrSqlFrom + StrSqlWhere + StrSqlOrderBy
    End Function

    ''' <summary>
    ''' Filled by P_DeleteOldDataSubPutHanbaiDat, one section per call, and read by P_DeleteOldData
    ''' after the vehicle text. As a module field it keeps its text between calls.
    ''' </summary>
    Private ObjStrPutHanbaiInfo As String
    ''' <summary>
    ''' Writes the sales and service orders selected by InIntMode to three tab-separated files:
    ''' orders (D), their detail lines (M) and their payment history (P). Returns the number of
    ''' orders and passes their order numbers back joined by tabs. With no orders, OutStrGrpOrderNo
    ''' keeps the value the caller set.
    ''' </summary>
    Public Function P_DeleteOldDataSubPutHanbaiDat(ByVal InIntMode As Integer, ByVal InStrDate As String, _
                                                    ByVal InStrOutDir As String, ByVal InStrYYMMDD As String, _
                                                    ByRef OutStrGrpOrderNo As String) As Integer
        ' Index 0 of these arrays builds the detail-line query and index 1 the payment-history
        ' query. Only the WHERE part changes per order.
        Dim StrSqlArray(1) As String
        Dim StrTmpSelect(1) As String
        Dim StrTmpFrom(1) As String
        Dim StrTmpWhere(1) As String
        Dim StrTmpOrderBy(1) As String
        ' Loop index for splitting the three header strings.
        Dim IntCnt0 As Integer = 0
        Dim StrLine As String = ""
        '
        Dim StrSqlDat As String = P_DeleteOldDataSubGetHanbaiSql(InStrDate, InIntMode)
        ' Detail-line query. Its WHERE clause is added per order inside the main loop and bound to
        ' that order's number.
        StrTmpSelect(0) = "SELECT "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.OrderNo, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.BlcNo, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.MfShohinIdKey, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.Grp1, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.Grp2, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.Grp3, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.Grp4, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.HINMEI, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.HINMEI_KANA, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.HINMEI_HIDE, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.HINMEI_NOTE, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.PRICE, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.SP_PRICE1, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.SP_PRICE2, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.GENKA, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.Suryo, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.TotalPRICE, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.TotalSP_PRICE1, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.TotalSP_PRICE2, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.TotalGENKA, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.UNIT_NM, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.MIN_UNIT, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.MAX_SHOSU, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.KazeiKbn, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.TaxHoho, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.TaxRitsu, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.ZaikoKanriKbn, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.YobiNum1, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.YobiNum2, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.YobiNum3, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.YobiText1, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.YobiText2, "
        StrTmpSelect(0) = StrTmpSelect(0) + "TblDtOrderMember.YobiText3 "
        StrTmpFrom(0) = "FROM TblDtOrderMember "
        ' Sorting by BlcNo within OrderNo writes each order's lines in line-number order.
        StrTmpOrderBy(0) = "ORDER BY TblDtOrderMember.OrderNo, TblDtOrderMember.BlcNo;"

        '
        StrTmpSelect(1) = "SELECT "
        ' The payment query takes every column with *. The writer reads only OrderNo, DateNyukin,
        ' BlcNo, NyukinGaku and NyukinKbn by name.
        StrTmpSelect(1) = StrTmpSelect(1) + "TblDtOrderNyukinTAN.* "
        StrTmpFrom(1) = "FROM TblDtOrderNyukinTAN "
        StrTmpOrderBy(1) = "ORDER BY TblDtOrderNyukinTAN.OrderNo, TblDtOrderNyukinTAN.DateNyukin, TblDtOrderNyukinTAN.BlcNo;"
        ' PubCnDat must already be open. P_DeleteOldData opens it before calling this method when
        ' it was closed.
        Dim cmdSaleDai As New System.Data.OleDb.OleDbCommand(StrSqlDat, PubCnDat)
        If InIntMode = 1 Then
            ' Only the mode 1 query has a ? marker, so the date is bound only in that mode.
            cmdSaleDai.Parameters.AddWithValue("@InStrDate", InStrDate)
        End If
        'データセットクラスへの格納
        Dim drSaleDai As System.Data.OleDb.OleDbDataReader = cmdSaleDai.ExecuteReader()
        '出力ファイル指定
        Dim arrStrDir(2) As String
        ' The writers start as Nothing so the Finally block can skip any writer whose creation
        ' failed before it was assigned.
        Dim objWriter1 As System.IO.StreamWriter = Nothing
        Dim objWriter2 As System.IO.StreamWriter = Nothing
        Dim objWriter3 As System.IO.StreamWriter = Nothing
        ' IntAllCnt counts orders, IntCntM1 detail lines and IntCntM2 payment rows. Each count
        ' both triggers its file's header and decides whether that file is kept.
        Dim IntAllCnt As Integer = 0
        Dim IntCntM1 As Integer = 0
        Dim IntCntM2 As Integer = 0
        ' The main reader is already open here, so the Finally block closes it even when creating
        ' a writer fails.
        Try
        If InIntMode = 1 Then
            ' The name is a mode prefix, the run's time stamp and .CSV. Mode 1 uses Shime and mode
            ' 2 uses Del, so both modes of one run write to different files.
            arrStrDir(0) = InStrOutDir + "ShimeHanD" + InStrYYMMDD + ".CSV"
        Else
            arrStrDir(0) = InStrOutDir + "DelHanD" + InStrYYMMDD + ".CSV"
        End If
        ' The writers open in append mode with UTF-16 encoding. A second run with the same time
        ' stamp adds its rows, including another header row, after the existing content. The files
        ' have a .CSV name but hold tab-separated fields.
        objWriter1 = New System.IO.StreamWriter(arrStrDir(0), True, System.Text.Encoding.GetEncoding("unicode"))
        '出力ファイル指定
        If InIntMode = 1 Then
            arrStrDir(1) = InStrOutDir + "ShimeHanM" + InStrYYMMDD + ".CSV"
        Else
            arrStrDir(1) = InStrOutDir + "DelHanM" + InStrYYMMDD + ".CSV"
        End If
        ' The M file receives detail lines from TblDtOrderMember.
        objWriter2 = New System.IO.StreamWriter(arrStrDir(1), True, System.Text.Encoding.GetEncoding("unicode"))
        '出力ファイル指定
        If InIntMode = 1 Then
            arrStrDir(2) = InStrOutDir + "ShimeHanP" + InStrYYMMDD + ".CSV"
        Else
            arrStrDir(2) = InStrOutDir + "DelHanP" + InStrYYMMDD + ".CSV"
        End If
        ' The P file receives payment history from TblDtOrderNyukinTAN.
        objWriter3 = New System.IO.StreamWriter(arrStrDir(2), True, System.Text.Encoding.GetEncoding("unicode"))
        ' Reused to hold the split items of each of the three header strings.
        Dim StrArray() As String
        ' Each row read is one order. Its D row, detail lines and payment rows are all written
        ' before the next order is read.
        While drSaleDai.Read()
            ' Declared inside the loop, so every order starts a fresh buffer.
            Dim StrBuf As String = ""
            ' The header is written when the first order is read, so a run that finds nothing
            ' leaves the file empty. The cleanup after the loop deletes such files.
            If IntAllCnt = 0 Then
                ' Header items are split on commas and written in the same order as the fields
                ' appended below. Adding, removing or moving a field means changing this list too,
                ' or the columns shift.
                StrLine = "受注No,見積日付,見積書出力日付,受注日付,請求日付,売上日付,納品書出力日付,請求書出力日付,入金方法,入金予定日付,入金完了日付,様式種類,入金額累計,合計金額,金額,課税対象額,非課税対象額,課税対象原価計,非課税対象原価計,消費税率,税区分,端数処理,消費税,技術料計,部品代計,その他計,税金保険計,値引計,原価計,技術料原価計,部品代原価計,その他原価計,税金保険原価計,車名,車種,型式,登録No登録事務所,登録No分類番号,登録No記号,登録No指定番号,車台番号,走行距離,型式指定番号,類別区分番号,初登録元号,初登録年,初登録月,車検満了日,原動機型式,登録年月日,顧客番号,顧客名,顧客名カナ,顧客所属名,顧客担当者名,公共団体CD,郵便番号,都道府県,郡市区町村,町域名,番地等,ビル名等,部屋番号等,電話番号,内線,携帯電話,FAX番号,予備1,備考,社外秘備考,担当者,担当者CD,明細数,予備2,予備3,予備4,予備5,予備6,予備7,予備8,予備9,予備10,予備11,予備12,予備13,予備14,予備15,予備16,予備17,予備18,予備19,予備20,予備21,予備22,予備23,予備24,予備25,予備26,予備27,予備28,単価小数桁,販売区分,予備29,予備30,予備31,予備32,予備33,予備34,顧客区分,作成日付,作成者,更新日付,更新者,予備35, "
                Dim delimStr() As Char = {","}
                StrArray = StrLine.Split(delimStr)
                StrBuf = ""
                ' The first item starts the line and each later item is preceded by a tab, the
                ' same layout the data rows use.
                For IntCnt0 = 0 To UBound(StrArray)
                    If StrBuf = "" Then
                        StrBuf = MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntCnt0) + "")
                    Else
                        StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntCnt0) + "")
                    End If
                Next
                ' Written once per call, before the first data row of the D file.
                objWriter1.WriteLine(StrBuf)
            End If
            ' Counted before the row is built. The order-number joining below depends on the count
            ' being 1 for the first order.
            IntAllCnt = IntAllCnt + 1
            StrBuf = ""
            ' Every stored value passes through P_GetForCsvSetStringTabSeparate before being
            ' joined with tabs. The fixed texts below for report type, tax class and rounding are
            ' written unchanged.
            StrBuf = StrBuf + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("OrderNo").ToString + "") '受注No
            ' Dates are written in the form ToString gives for the stored value, with no
            ' reformatting.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateEstimate").ToString + "") '見積日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DatePrintEstimate").ToString + "") '見積書出力日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateOrder").ToString + "") '受注日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateSeikyu").ToString + "") '請求日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateSaled").ToString + "") '売上日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DatePrintNohinsho").ToString + "") '納品書出力日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DatePrintSeikyusho").ToString + "") '請求書出力日付
            ' NyukinKbn is turned into text by P_TransComboConst_NyukinKbn with first argument 0
            ' before being passed to the tab-field function. The payment file uses the same
            ' translation.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_NyukinKbn(0, drSaleDai("NyukinKbn").ToString + "")) '入金方法
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateNyukinYotei").ToString + "") '入金予定日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateNyukinKanryo").ToString + "") '入金完了日付
            '
            If drSaleDai("ReportType").ToString = "0" Then
                StrBuf = StrBuf + vbTab + "車両整備" '様式
            Else
                StrBuf = StrBuf + vbTab + "販売一般" '様式
            End If
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalNyukinGaku").ToString + "") '入金額累計
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalGokeiGaku").ToString + "") '合計金額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalZeinukiGaku").ToString + "") '金額
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalKazeiTaishoGaku").ToString + "") '課税対象額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalHikazeiTaishoGaku").ToString + "") '非課税対象額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalKazeiTaishoGakuGenka").ToString + "") '課税対象原価計
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalHikazeiTaishoGakuGenka").ToString + "") '非課税対象原価計
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TaxRitsuOw").ToString + "") '消費税率
            ' TaxKbn "0" is written as tax-exclusive and any other value as tax-inclusive.
            If drSaleDai("TaxKbn").ToString = "0" Then  '税区分
                StrBuf = StrBuf + vbTab + "外税"
            Else
                StrBuf = StrBuf + vbTab + "内税"
            End If
            ' TaxHasuShori "0" is truncation and "1" is rounding. Every other value, including an
            ' empty one, is written as rounding up.
            If drSaleDai("TaxHasuShori").ToString = "0" Then '端数処理
                StrBuf = StrBuf + vbTab + "切捨て"
            ElseIf drSaleDai("TaxHasuShori").ToString = "1" Then
                StrBuf = StrBuf + vbTab + "四捨五入"
            Else
                StrBuf = StrBuf + vbTab + "切り上げ"
            End If
            ' The order-level totals follow in the same sequence as the header items, from tax
            ' through the cost totals.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalTaxGaku").ToString + "") '消費税
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalGijutsu").ToString + "") '技術料計
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalBuhin").ToString + "") '部品代計
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalSonota").ToString + "") 'その他
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalZeiHoken").ToString + "") '税・保険計
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalNebiki").ToString + "") '値引計
            ' Read through the TotalGenkaOw alias.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalGenkaOw").ToString + "") '原価計
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalGijutsuGenka").ToString + "") '原価計技術料
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalBuhinGenka").ToString + "") '原価計部品代
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalSonotaGenka").ToString + "") '原価計その他
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TotalZeiHokenGenka").ToString + "") '税保険原価计
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CarName").ToString + "") '車名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CarKindNm").ToString + "") '車種
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Katashiki").ToString + "") '型
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("RikuunKyoku").ToString + "") '登録No陸運局名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NumPlateNum1").ToString + "") '登録No分類番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NumPlateKigo").ToString + "") '登録No記号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NumPlateNum2").ToString + "") '登録No指定番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShadaiBango").ToString + "") '車台番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SokoKyori").ToString + "") '走行距離
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KatashikiNo").ToString + "") '型式指定番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("RuibetsuNo").ToString + "") '類別区分番号
            ' ShonenGengo is turned into text by P_TransComboConst_Gengo with second argument 2
            ' before the tab-field function is applied.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_Gengo(drSaleDai("ShonenGengo").ToString, 2) + "") '初年元号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShonenNen").ToString + "") '初年年
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShonenTuki").ToString + "") '初年月
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateShaken").ToString + "") '車検満了
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("GendokiKatashiki").ToString + "") '原動機型式
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateToroku").ToString + "") '登録年月日
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerCd").ToString + "") '顧客番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerName").ToString + "") '顧客名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerKana").ToString + "") '顧客名カナ
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerGroupName").ToString + "") '顧客部課名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerStaffName").ToString + "") '顧客担当者名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerCityCd").ToString + "") '公共団体コード
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerPostNo").ToString + "") '顧客郵便番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerPrefName").ToString + "") '顧客都
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerCityName").ToString + "") '顧客市
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerChoikiName").ToString + "") '顧客町域
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerBanchi").ToString + "") '顧客番地
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerBuillName").ToString + "") '顧客ビル名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerRoomNo").ToString + "") '部屋番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerTelNo").ToString + "") '電話番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerTel_InSideNo").ToString + "") '内線
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerTel_CellNo").ToString + "") '携帯電話
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerTel_FaxNo").ToString + "") 'FAX番号
            ' CustomerCarId fills the header column named 予備1, which sits between the FAX number
            ' and the notes.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerCarId").ToString + "") '顧客車両ID
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Notes").ToString + "") '備考
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NotesSecret").ToString + "") '社外秘備考
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("StaffName").ToString + "") '担当者
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("StaffCd").ToString + "") '担当者コード
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("MemberCnt").ToString + "") '明細数
            ' The 27 fields from YushoMushoKbn to BillYyyyMm fill the header columns 予備2 to 予備28
            ' in order.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("YushoMushoKbn").ToString + "") '有証無証
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DatePrintShijisho").ToString + "") '指示書出力日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillKubun").ToString + "") '請求区分
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BlanchNo").ToString + "") '請求ブランチNo
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingCd").ToString + "") '請求H固定コード
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingName").ToString + "") '請求H名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingrKana").ToString + "") '請求Hかな
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingGroupName").ToString + "") '請求H部課名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingStaffName").ToString + "") '請求H担当者名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingCityCd").ToString + "") '請求H自治体コード
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingPostNo").ToString + "") '請求H郵便番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingPrefName").ToString + "") '請求H都道府県名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingCityName").ToString + "") '請求H市区郡名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingChoikiName").ToString + "") '請求H町域名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingBanchi").ToString + "") '請求H番地
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingBuillName").ToString + "") '請求Hビル名等
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingRoomNo").ToString + "") '請求H部屋番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingTelNo").ToString + "") '請求H電話
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingTel_InSideNo").ToString + "") '請求H内線
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillingTel_CellNo").ToString + "") '請求H携帯電話
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Tel_FaxNo").ToString + "") '請求HFAX番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillShimeDay").ToString + "") '請求締日
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillKaishuMonth").ToString + "") '請求回収月
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillKaishuDay").ToString + "") '請求回収日
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillYear").ToString + "") '請求年
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillMonth").ToString + "") '請求月
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BillYyyyMm").ToString + "") '請求年月
            ' MeisaiTankaShosu fills the header column 単価小数桁, right after the last of those spare
            ' columns.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("MeisaiTankaShosu").ToString + "") '単価小数桁
            ' HanbaiKbn goes through P_TransComboConst_HanbaiKbn before being written.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_HanbaiKbn(drSaleDai("HanbaiKbn").ToString + "")) '販売区分
            ' The six aliased Yobi fields fill the header columns 予備29 to 予備34.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("YobiNum1Ow").ToString + "") '予備1
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("YobiNum2Ow").ToString + "") '予備2
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("YobiNum3Ow").ToString + "") '予備3
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("YobiText1Ow").ToString + "") '予備4
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("YobiText2Ow").ToString + "") '予備5
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("YobiText3Ow").ToString + "") '予備6
            ' KbnCustomer is turned into text by P_GetTransCommon with arguments 16 and 0.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComTranslator.P_GetTransCommon(16, drSaleDai("KbnCustomer").ToString + "", 0)) '顧客区分
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CreateDay").ToString + "") '作成日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CreateUser").ToString + "") '作成者
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("UpdateDay").ToString + "") '更新日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("UpdateUser").ToString + "") '更新者
            ' DeleteFlg fills the header column 予備35, the last named header item.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DeleteFlg").ToString + "") '使用区分
            ' The order row goes to the D file before its detail lines and payment rows are
            ' written to the other two files.
            objWriter1.WriteLine(StrBuf)
            ' The WHERE text is the same for every order. Only the bound parameter value changes.
            StrTmpWhere(0) = "WHERE(TblDtOrderMember.OrderNo = ?) "
            StrSqlArray(0) = StrTmpSelect(0) + StrTmpFrom(0) + StrTmpWhere(0) + StrTmpOrderBy(0)
            '部品販売明細の取得
            Dim cmdHanbaiMeisai As New System.Data.OleDb.OleDbCommand(StrSqlArray(0), PubCnDat)
            ' The parameter takes the OrderNo value straight from the reader, so it keeps the type
            ' the database returned.
            cmdHanbaiMeisai.Parameters.AddWithValue("@OrderNo", drSaleDai("OrderNo"))
            'データセットクラスへの格納
            Dim drHanbaiMeisai As System.Data.OleDb.OleDbDataReader = cmdHanbaiMeisai.ExecuteReader()
            ' An order without detail lines writes nothing to the M file and does not advance
            ' IntCntM1.
            While drHanbaiMeisai.Read()
                ' IntCntM1 counts detail lines over all orders, so the detail header is written
                ' once per file, before the first line of the first order that has any.
                If IntCntM1 = 0 Then
                    ' Thirty-three header items, one for each field appended to a detail line
                    ' below.
                    StrLine = "受注No,明細枝番,販売品CD,分類1,分類2,予備1,予備2,社外向け呼称,かな,社内向け呼称,備考,単価,予備3,予備4,単価原価,数量,金額,予備5,予備6,原価計,単位,最小単位,数量小数桁,課税区分,予備7,予備8,予備9,予備10,予備11,予備12,予備13,予備14,予備15"
                    Dim delimStr() As Char = {","}
                    StrArray = StrLine.Split(delimStr)
                    StrBuf = ""
                    For IntCnt0 = 0 To UBound(StrArray)
                        If StrBuf = "" Then
                            StrBuf = MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntCnt0) + "")
                        Else
                            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntCnt0) + "")
                        End If
                    Next
                    objWriter2.WriteLine(StrBuf)
                End If
                ' Counted after the header check, so only the very first detail line of the run
                ' triggers the header.
                IntCntM1 = IntCntM1 + 1
                StrBuf = ""
                StrBuf = StrBuf + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("OrderNo").ToString + "") '受注No
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("BlcNo").ToString + "") '明細枝番
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("MfShohinIdKey").ToString + "") '販売品CD
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("Grp1").ToString + "") '分類1
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("Grp2").ToString + "") '分類2
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("Grp3").ToString + "") '予備1
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("Grp4").ToString + "") '予備2
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("HINMEI").ToString + "") '社外向け呼称
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("HINMEI_KANA").ToString + "") 'かな
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("HINMEI_HIDE").ToString + "") '社内向け呼称
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("HINMEI_NOTE").ToString + "") '備考
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("PRICE").ToString + "") '単価
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("SP_PRICE1").ToString + "") '予備3
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("SP_PRICE2").ToString + "") '予備4
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("GENKA").ToString + "") '単価原価
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("Suryo").ToString + "") '数量
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("TotalPRICE").ToString + "") '金額
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("TotalSP_PRICE1").ToString + "") '予備5
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("TotalSP_PRICE2").ToString + "") '予備6
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("TotalGENKA").ToString + "") '原価計
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("UNIT_NM").ToString + "") '単位
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("MIN_UNIT").ToString + "") '最小単位
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("MAX_SHOSU").ToString + "") '数量小数桁
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("KazeiKbn").ToString + "") '課税区分
                ' TaxHoho, TaxRitsu and ZaikoKanriKbn fill the header columns 予備7 to 予備9, and the
                ' six Yobi fields after them fill 予備10 to 予備15.
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("TaxHoho").ToString + "") '税方法
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("TaxRitsu").ToString + "") '消費税率
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("ZaikoKanriKbn").ToString + "") '在庫管理区分
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("YobiNum1").ToString + "") '予備7
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("YobiNum2").ToString + "") '予備8
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("YobiNum3").ToString + "") '予備9
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("YobiText1").ToString + "") '予備10
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("YobiText2").ToString + "") '予備11
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drHanbaiMeisai("YobiText3").ToString + "") '予備12
                ' One line per detail row, in BlcNo order within the order.
                objWriter2.WriteLine(StrBuf)
            End While
            ' The detail reader is closed and its command disposed before the payment query for
            ' the same order runs.
            drHanbaiMeisai.Close()
            cmdHanbaiMeisai.Dispose()
            '入金履歴
            StrTmpWhere(1) = "WHERE(TblDtOrderNyukinTAN.OrderNo = ?) "
            ' Same per-order pattern as the detail query: the fixed WHERE text with one ? bound to
            ' this order's number.
            StrSqlArray(1) = StrTmpSelect(1) + StrTmpFrom(1) + StrTmpWhere(1) + StrTmpOrderBy(1)
            ' Payment rows are ordered by date, with BlcNo breaking ties within one date.
            Dim cmdNyukinRireki As New System.Data.OleDb.OleDbCommand(StrSqlArray(1), PubCnDat)
            ' Bound to the same OrderNo value used for the detail lines of this order.
            cmdNyukinRireki.Parameters.AddWithValue("@OrderNo", drSaleDai("OrderNo"))
            'データセットクラスへの格納
            Dim drNyukinRireki As System.Data.OleDb.OleDbDataReader = cmdNyukinRireki.ExecuteReader()
            While drNyukinRireki.Read()
                ' IntCntM2 counts payment rows over all orders, so this header is also written
                ' only once per file.
                If IntCntM2 = 0 Then
                    ' Five header items matching the five fields written per payment row.
                    StrLine = "受注No,入金日付,枝番,入金額,入金区分"
                    Dim delimStr() As Char = {","}
                    StrArray = StrLine.Split(delimStr)
                    StrBuf = ""
                    For IntCnt0 = 0 To UBound(StrArray)
                        If StrBuf = "" Then
                            StrBuf = MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntCnt0) + "")
                        Else
                            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntCnt0) + "")
                        End If
                    Next
                    objWriter3.WriteLine(StrBuf)
                End If
                IntCntM2 = IntCntM2 + 1
                StrBuf = ""
                StrBuf = StrBuf + MjComStringProc.P_GetForCsvSetStringTabSeparate(drNyukinRireki("OrderNo").ToString + "")
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drNyukinRireki("DateNyukin").ToString + "")
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drNyukinRireki("BlcNo").ToString + "")
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drNyukinRireki("NyukinGaku").ToString + "")
                ' The payment type is translated the same way as NyukinKbn in the order row.
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_NyukinKbn(0, drNyukinRireki("NyukinKbn").ToString + ""))
                objWriter3.WriteLine(StrBuf)
            End While
            ' Both payment objects are released before the main loop reads the next order.
            drNyukinRireki.Close()
            cmdNyukinRireki.Dispose()
            '
            If IntAllCnt = 1 Then
                ' The first order replaces whatever the caller passed in. Later orders are
                ' appended after a tab; for example orders 30 and 31 give "30", tab, "31".
                OutStrGrpOrderNo = drSaleDai("OrderNo").ToString + ""
            Else
                OutStrGrpOrderNo = OutStrGrpOrderNo + vbTab + drSaleDai("OrderNo").ToString + ""
            End If
            '
        End While
        Finally
        ' All three files are closed before any of them is deleted below, since a file held open
        ' by a writer cannot be removed.
        If objWriter1 IsNot Nothing Then objWriter1.Close()
        ' The first writer is flushed and closed before the reader, then the other two writers.
        ' All three are closed before any file cleanup below.
        If objWriter1 IsNot Nothing Then objWriter1.Dispose()
        ' The main reader and its command are released in the Finally block, so they are freed
        ' even when writing fails.
        drSaleDai.Close()
        cmdSaleDai.Dispose()
        If objWriter2 IsNot Nothing Then objWriter2.Close()
        If objWriter2 IsNot Nothing Then objWriter2.Dispose()
        If objWriter3 IsNot Nothing Then objWriter3.Close()
        If objWriter3 IsNot Nothing Then objWriter3.Dispose()
        End Try

        ' This field keeps text from earlier calls. Two line breaks separate this call's text from
        ' it, so both modes' results end up in one message.
        If Trim(ObjStrPutHanbaiInfo + "") <> "" Then
            ' Two line breaks separate this call's section from the text earlier calls left.
            ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + vbCrLf + vbCrLf
        Else
            ' Replaces Nothing or whitespace-only text with an empty string, so the section below
            ' starts clean.
            ObjStrPutHanbaiInfo = ""
        End If
        ' Mode 1 sections use the 締対象 wording and mode 2 sections the 論理削除 wording. Each section
        ' covers the three files in D, M, P order.
        If InIntMode = 1 Then
            ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "締対象の販売・整備関係のデータ"
            ' IntAllCnt is zero only when the main query returned no order, which also means no
            ' header was written to the D file.
            If IntAllCnt = 0 Then
                ' The "none" text ends with a line break like the count text, so the next file's
                ' sentence starts on its own line.
                ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "はありませんでした。" + vbCrLf
                ' A file with no records is deleted, so only files with content remain. A failed
                ' delete is ignored and the file stays. The delete goes by name, so it also
                ' removes a file with the same time stamp that an earlier run filled.
                If Dir(arrStrDir(0)) <> "" Then
                    Try
                        Kill(arrStrDir(0))
                    Catch ex As Exception

                    End Try
                End If
            Else
                ' Builds the text, count and file path into one line; for example 3 orders give
                ' "...データ を 3 件" followed by the D file path.
                Dim arrStr(5) As String
                ' The text built so far is the first piece, so String.Concat appends this sentence
                ' instead of replacing the section.
                arrStr(0) = ObjStrPutHanbaiInfo
                arrStr(1) = " を "
                arrStr(2) = CStr(IntAllCnt)
                arrStr(3) = " 件" + vbCrLf
                arrStr(4) = arrStrDir(0)
                arrStr(5) = "に出力しました。" + vbCrLf
                ObjStrPutHanbaiInfo = String.Concat(arrStr)
            End If
            ' The detail-file sentence follows the order-file sentence on the next line.
            ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "締対象の販売・整備関係の明細データ"
            ' IntCntM1 can be zero while orders exist, when none of the selected orders has detail
            ' lines. Then the M file is deleted and the D file kept.
            If IntCntM1 = 0 Then
                ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "はありませんでした。" + vbCrLf
                If Dir(arrStrDir(1)) <> "" Then
                    Try
                        Kill(arrStrDir(1))
                    Catch ex As Exception

                    End Try
                End If
            Else
                ' Same layout as the order sentence, with the detail-line count and the M file
                ' path.
                Dim arrStr(5) As String
                arrStr(0) = ObjStrPutHanbaiInfo
                arrStr(1) = " を "
                arrStr(2) = CStr(IntCntM1)
                arrStr(3) = " 件" + vbCrLf
                arrStr(4) = arrStrDir(1)
                arrStr(5) = "に出力しました。" + vbCrLf
                ObjStrPutHanbaiInfo = String.Concat(arrStr)
            End If
            ' The payment-history sentence closes the mode 1 section.
            ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "締対象の入金履歴データ"
            ' As with detail lines, orders without payment rows leave IntCntM2 at zero and the P
            ' file is deleted.
            If IntCntM2 = 0 Then
                ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "はありませんでした。" + vbCrLf
                If Dir(arrStrDir(2)) <> "" Then
                    Try
                        Kill(arrStrDir(2))
                    Catch ex As Exception

                    End Try
                End If
            Else
                ' Count and P file path, in the same layout.
                Dim arrStr(5) As String
                arrStr(0) = ObjStrPutHanbaiInfo
                arrStr(1) = " を "
                arrStr(2) = CStr(IntCntM2)
                arrStr(3) = " 件" + vbCrLf
                arrStr(4) = arrStrDir(2)
                arrStr(5) = "に出力しました。" + vbCrLf
                ObjStrPutHanbaiInfo = String.Concat(arrStr)
            End If
        Else
            ' The mode 2 section repeats the three sentences with the logically-deleted wording
            ' and the Del file names.
            ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "論理削除された販売・整備関係のデータ"
            If IntAllCnt = 0 Then
                ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "はありませんでした。" + vbCrLf
                If Dir(arrStrDir(0)) <> "" Then
                    Try
                        Kill(arrStrDir(0))
                    Catch ex As Exception

                    End Try
                End If
            Else
                ' Same Concat layout as mode 1, with the mode 2 D file path.
                Dim arrStr(5) As String
                arrStr(0) = ObjStrPutHanbaiInfo
                arrStr(1) = " を "
                arrStr(2) = CStr(IntAllCnt)
                arrStr(3) = " 件" + vbCrLf
                arrStr(4) = arrStrDir(0)
                arrStr(5) = "に出力しました。" + vbCrLf
                ObjStrPutHanbaiInfo = String.Concat(arrStr)
            End If
            ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "論理削除された販売・整備関係の明細データ"
            ' The M file is removed on the same zero-count rule as in mode 1.
            If IntCntM1 = 0 Then
                ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "はありませんでした。" + vbCrLf
                If Dir(arrStrDir(1)) <> "" Then
                    Try
                        Kill(arrStrDir(1))
                    Catch ex As Exception
                    End Try
                End If
            Else
                Dim arrStr(5) As String
                arrStr(0) = ObjStrPutHanbaiInfo
                arrStr(1) = " を "
                arrStr(2) = CStr(IntCntM1)
                arrStr(3) = " 件" + vbCrLf
                arrStr(4) = arrStrDir(1)
                arrStr(5) = "に出力しました。" + vbCrLf
                ObjStrPutHanbaiInfo = String.Concat(arrStr)
            End If
            ' Last sentence of the mode 2 section.
            ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "論理削除された入金履歴データ"
            If IntCntM2 = 0 Then
                ObjStrPutHanbaiInfo = ObjStrPutHanbaiInfo + "はありませんでした。" + vbCrLf
                If Dir(arrStrDir(2)) <> "" Then
                    Try
                        Kill(arrStrDir(2))
                    Catch ex As Exception
                    End Try
                End If
            Else
                ' Count and P file path for logically deleted orders.
                Dim arrStr(5) As String
                arrStr(0) = ObjStrPutHanbaiInfo
                arrStr(1) = " を "
                arrStr(2) = CStr(IntCntM2)
                arrStr(3) = " 件" + vbCrLf
                arrStr(4) = arrStrDir(2)
                arrStr(5) = "に出力しました。" + vbCrLf
                ObjStrPutHanbaiInfo = String.Concat(arrStr)
            End If
            '
        End If
        ' Returns the count of orders, not of detail or payment lines. The caller splits
        ' OutStrGrpOrderNo only when this is above zero.
        P_DeleteOldDataSubPutHanbaiDat = IntAllCnt
    End Function

    ''' <summary>
    ''' Writes the vehicle sales orders selected by InIntMode to two tab-separated files. D holds
    ''' order, payment, customer and vehicle fields. F holds accessories, special-spec items and
    ''' costs. Returns the number of orders and passes their order numbers back joined by tabs.
    ''' </summary>
    Public Function P_DeleteOldDataSubPutShahanDat(ByVal InIntMode As Integer, ByVal InStrDate As String, _
                                                        ByVal InStrOutDir As String, ByVal InStrYYMMDD As String, _
                                                        ByRef OutStrGrpOrderNo As String) As Integer
        ' Counts orders read from the main query. Both header writes and the order-number joining
        ' depend on it.
        Dim IntCnt As Integer = 0
        Dim IntCnt2 As Integer
        Dim IntI As Integer
        Dim StrLine As String
        Dim StrLineF As String
        Dim StrArray() As String
        Dim StrBuf As String
        Dim StrOrderNo() As String
        Dim StrSqlArray(1) As String
        Dim StrTmpSelect(1) As String
        Dim StrTmpFrom(1) As String
        Dim StrTmpWhere(1) As String
        Dim StrTmpOrderBy(1) As String
        ' Index 0 holds the D file path and index 1 the F file path.
        Dim arrStrDir(1) As String
        '日付の型変換
        InStrDate = MjComStringProc.P_DateFormat2(InStrDate, 0)
        ' The query text depends only on the mode. The reformatted date is bound as a parameter
        ' further down.
        Dim StrSqlDat As String = P_DeleteOldDataSubGetShahanSql(InStrDate, InIntMode)
        'ディレクト情報の取得
        InStrOutDir = MjComStringProc.P_GetPathNameChange(InStrOutDir, 1)
        '出力ファイル指定
        If InIntMode = 1 Then
            ' As in the sales export, the name is a mode prefix, the run's time stamp and .CSV, so
            ' the two modes write to separate files.
            arrStrDir(0) = InStrOutDir + "ShimeCarD" + InStrYYMMDD + ".CSV"
        Else
            arrStrDir(0) = InStrOutDir + "DelCarD" + InStrYYMMDD + ".CSV"
        End If
        ' The D writer is created before the Try. If this fails, nothing else has been opened and
        ' the method ends with the exception.
        Dim objWriter1 As New System.IO.StreamWriter(arrStrDir(0), True, System.Text.Encoding.GetEncoding("unicode"))
        ' The other objects start as Nothing so the Finally block can skip any that were never
        ' created.
        Dim objWriter2 As System.IO.StreamWriter = Nothing
        Dim cmdSaleDai As System.Data.OleDb.OleDbCommand = Nothing
        Dim drSaleDai As System.Data.OleDb.OleDbDataReader = Nothing
        ' Everything after the first writer runs inside this Try, so the Finally block always
        ' closes that writer.
        Try
        '出力ファイル指定
        If InIntMode = 1 Then
            arrStrDir(1) = InStrOutDir + "ShimeCarF" + InStrYYMMDD + ".CSV"
        Else
            arrStrDir(1) = InStrOutDir + "DelCarF" + InStrYYMMDD + ".CSV"
        End If
        ' The F file receives accessories, special-spec items and costs.
        objWriter2 = New System.IO.StreamWriter(arrStrDir(1), True, System.Text.Encoding.GetEncoding("unicode"))
        ' Runs on PubCnDat, which P_DeleteOldData opens beforehand when it was closed.
        cmdSaleDai = New System.Data.OleDb.OleDbCommand(StrSqlDat, PubCnDat)
        If InIntMode = 1 Then
            ' Only the mode 1 text has a ? marker, so only that mode binds the date.
            cmdSaleDai.Parameters.AddWithValue("@InStrDate", InStrDate)
        End If
        'データセットクラスへの格納
        drSaleDai = cmdSaleDai.ExecuteReader()
        ' Reset again before reading, so the header check below fires on the first order.
        IntCnt = 0
        While drSaleDai.Read()
            ' Both headers are written when the first order is read. With no orders both files
            ' stay empty and are deleted later.
            If IntCnt = 0 Then
                ' Cleared so the header line starts without leftover text.
                StrBuf = ""
                ' Column headers for the D file. Their order must follow the fields appended
                ' below, one header per field.
                StrLine = "注文番号,見積日付,注文日付,車両本体価格,本体値引,消費税課税率,車両本体課税対象額,車両本体消費税,付属品額,付属品消費税,特別仕様額,特別仕様消費税,予備2,予備2金額,予備2消費税,現金販売価格合計,諸費用課税合計,諸費用課税消費税,諸費用非課税合計,諸費用合計,消費税計,税抜合計金額,税込合計金額,現金,申込金,申込金入金日付,下取車査定額,下取車残債額,下取車価格,課税事業者区分,下取車消費税,割賦元金,頭金合計,割賦手数料,支払金合計,ご予算,印鑑証明書,住民票,下取車納税証明,保証人印鑑証明,自認書_承諾書,委任状,譲渡証明,担当者名,顧客番号,顧客名,カナ,予備a,税区分,端数処理,作成日付,作成者,更新日付,更新者,割賦支払回数,第1回分割支払金,第2回分割支払金,賞与月加算分割支払金,賞与月加算分割支払回数,予備b,支払開始年月,支払満了年月,支払日,金融機関名,賞与返済月夏季,賞与返済月冬季,自動計算区分,手数料率,割賦表CD,登録名義人CD,登録名義人公共団体CD,登録名義人名,登録名義人郵便番号,登録名義人都道府県,登録名義人市区町村,登録名義人町域名,登録名義人番地等,登録名義人ビル名,登録名義人部屋番,紹介者CD,紹介者公共団体CD,紹介者名,紹介者郵便番号,紹介者都道府県,紹介者市区町村,紹介者町域名,紹介者番地等,紹介者ビル名,紹介者部屋番,備考,顧客法人所属名,顧客法人担当者,誕生日,顧客公共団体CD,顧客郵便番号,顧客都道府県,顧客市区町村,顧客町域名,顧客番地等,顧客ビル名,顧客部屋番,電話番号,内線,携帯電話,FAX番号,現金入金完了日,下取車引取日,割賦元金入金日,全入金処理完了日,下取車名,下取車種,下取車年式元号,下取車年式,下取車型式,下取車車台番号,下取車登録No登録事務所,下取車登録No分類番号,下取車登録No記号,下取車登録No指定番号,下取車走行距離,下取車査定日,下取車車検満了日,下取車所有者名,下取車使用者名,下取車残債支払方法,下取車自賠責未経過額,下取車自動車税未経過額,下取車型式指定番号,下取車類別区分番号,新中区分,車名,車種,グレード,型式,ドア,変速器,販売車両登録No登録事務所,販売車両登録No分類番号,販売車両登録No記号,販売車両登録No指定番号,仕様区分,点検記録簿有無,販売車両年式元号,販売車両年式,販売車両車台番号,希望納期,走行距離,塗色,販売車両車検満了日,装備品,販売車両型式指定番号,販売車両類別区分番号,販売車両原動機型式,総排気量1,総排気量単位1,総排気量2,総排気量単位2,"
                ' Splits on commas only, so no header item may contain a comma.
                Dim delimStr() As Char = {","}
                StrArray = StrLine.Split(delimStr)
                For IntI = 0 To UBound(StrArray)
                    If StrBuf = "" Then
                        StrBuf = MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntI) + "")
                    Else
                        StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntI) + "")
                    End If
                Next
                ' The D header is written before the first D data row.
                objWriter1.WriteLine(StrBuf)
                ' Cleared again so the F header does not start with the D header's text.
                StrBuf = ""
                ' Header for the F file. It holds the order number, nine accessory blocks and nine
                ' special-spec blocks of five columns each (name, code, unit price, quantity,
                ' amount), then the cost fields.
                StrLineF = "注文番号,付属品1,付属品CD1,付属品単価1,付属品数1,付属品金額1,付属品2,付属品CD2,付属品単価2,付属品数2,付属品金額2,付属品3,付属品CD3,付属品単価3,付属品数3,付属品金額3,付属品4,付属品CD4,付属品単価4,付属品数4,付属品金額4,付属品5,付属品CD5,付属品単価5,付属品数5,付属品金額5,付属品6,付属品CD6,付属品単価6,付属品数6,付属品金額6,付属品7,付属品CD7,付属品単価7,付属品数7,付属品金額7,付属品8,付属品CD8,付属品単価8,付属品数8,付属品金額8,付属品9,付属品CD9,付属品単価9,付属品数9,付属品金額9,特別仕様品1,特別仕様品CD1,特別仕様品単価1,特別仕様品数1,特別仕様品金額1,特別仕様品2,特別仕様品CD2,特別仕様品単価2,特別仕様品数2,特別仕様品金額2,特別仕様品3,特別仕様品CD3,特別仕様品単価3,特別仕様品数3,特別仕様品金額3,特別仕様品4,特別仕様品CD4,特別仕様品単価4,特別仕様品数4,特別仕様品金額4,特別仕様品5,特別仕様品CD5,特別仕様品単価5,特別仕様品数5,特別仕様品金額5,特別仕様品6,特別仕様品CD6,特別仕様品単価6,特別仕様品数6,特別仕様品金額6,特別仕様品7,特別仕様品CD7,特別仕様品単価7,特別仕様品数7,特別仕様品金額7,特別仕様品8,特別仕様品CD8,特別仕様品単価8,特別仕様品数8,特別仕様品金額8,特別仕様品9,特別仕様品CD9,特別仕様品単価9,特別仕様品数9,特別仕様品金額9,検査登録代行費用,車庫証明手続代行費用,納車費用,下取車諸手続代行費用,査定料,諸費用課税予備名1,諸費用課税予備額1,諸費用課税予備名2,諸費用課税予備額2,諸費用課税予備名3,諸費用課税予備額3,諸費用課税予備名4,諸費用課税予備額4,検査登録,車庫証明,下取車預法定費用,自動車税開始月,自動車税額,自動車取得税,自動車重量税,下取車未納自動車税,自賠責保険料,自賠責保険月数,任意保険種類,任意車両免責,任意車両保険金,任意車両保険料,任意保険限定種類,任意対人区分,任意対人保険金,任意対物区分,任意対物保険金,任意搭乗者保険金,任意対人対物搭乗者保険金,任意保険金合計,JAF,諸費用非課税予備名1,諸費用非課税予備額1,諸費用非課税予備名2,諸費用非課税予備額2,諸費用非課税予備名3,諸費用非課税予備額3,諸費用非課税予備名4,諸費用非課税予備額4"
                ' The F header goes through the same split and tab join as the D header.
                StrLine = StrLineF
                StrArray = StrLine.Split(delimStr)
                For IntI = 0 To UBound(StrArray)
                    If StrBuf = "" Then
                        StrBuf = MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntI) + "")
                    Else
                        StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(StrArray(IntI) + "")
                    End If
                Next
                ' The F header is written before the first F data row.
                objWriter2.WriteLine(StrBuf)
            End If
            '付属品
            StrTmpSelect(0) = "SELECT * "
            ' Accessory query per order. It has no ORDER BY; only a semicolon closes it.
            StrTmpFrom(0) = "FROM TblDtShahanSubFuzoku "
            ' OrderNo needs no table prefix because only one table is read.
            StrTmpWhere(0) = "WHERE(OrderNo=?) "
            StrTmpOrderBy(0) = ";"
            StrSqlArray(0) = StrTmpSelect(0) + StrTmpFrom(0) + StrTmpWhere(0) + StrTmpOrderBy(0)
            Dim cmdFuzoku As New System.Data.OleDb.OleDbCommand(StrSqlArray(0), PubCnDat)
            ' Bound to the current order's OrderNo as the reader returned it.
            cmdFuzoku.Parameters.AddWithValue("@OrderNo", drSaleDai("OrderNo"))
            'データセットクラスへの格納
            Dim drFuzoku As System.Data.OleDb.OleDbDataReader = cmdFuzoku.ExecuteReader()
            ' Only the first row of each item table is used. Each row holds all nine items as
            ' numbered columns, and further rows for the same order are not written.
            drFuzoku.Read()
            '特別仕様品
            StrTmpSelect(1) = "SELECT * "
            ' The special-spec query has the same form as the accessory query, on
            ' TblDtShahanSubFuzokuT.
            StrTmpFrom(1) = "FROM TblDtShahanSubFuzokuT "
            StrTmpWhere(1) = "WHERE(OrderNo=?) "
            StrTmpOrderBy(1) = ";"
            StrSqlArray(1) = StrTmpSelect(1) + StrTmpFrom(1) + StrTmpWhere(1) + StrTmpOrderBy(1)
            Dim cmdFuzokuT As New System.Data.OleDb.OleDbCommand(StrSqlArray(1), PubCnDat)
            cmdFuzokuT.Parameters.AddWithValue("@OrderNo", drSaleDai("OrderNo"))
            'データセットクラスへの格納
            Dim drFuzokuT As System.Data.OleDb.OleDbDataReader = cmdFuzokuT.ExecuteReader()
            ' The result of Read is not checked. HasRows, tested later, decides whether this
            ' reader's columns are used.
            drFuzokuT.Read()

            ' Cleared so the D row starts with the order number and no leading tab.
            StrBuf = ""
            StrBuf = StrBuf + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("OrderNo").ToString + "") '注文番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateEstimate").ToString + "") '見積日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateOrder").ToString + "") '注文日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SharyoHontaiKin").ToString + "") '車両本体価格
            ' Yobi1Kin fills the header column for the vehicle discount, right after the vehicle
            ' price.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Yobi1Kin").ToString + "") '値引額
            ' TaxRitsuAll fills the header column for the tax rate.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TaxRitsuAll").ToString + "") '消費税率
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SahryoHontaiKazeiTaishoKin").ToString + "") '車両本体課税対象額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SharyoHontaiTaxKin").ToString + "") '車両本体消費税
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("FuzokuhinKin").ToString + "") '付属品額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("FuzokuhinTaxKin").ToString + "") '付属品消費税
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TokubetsuKin").ToString + "") '特別仕様額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TokubetsuTaxKin").ToString + "") '特別仕様額消費税
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Yobi2Name").ToString + "") '予備
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Yobi2Kin").ToString + "") '予備金額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Yobi2TaxKin").ToString + "") '予備消費税
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("GenkinHanbaiKakakuKin").ToString + "") '現金販売価格
            ' ShohiyoKazeiTotalKin comes before ShohiyoKazeiTaxKin to match the header order of
            ' taxable cost total, then its tax.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShohiyoKazeiTotalKin").ToString + "") 'スコ消費税（課税）総額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShohiyoKazeiTaxKin").ToString + "") 'スコ消費税（課税）税額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShohiyoHiKazeiTotalKin").ToString + "") 'スコ消費税（非課税）総額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShohiyouTotalKin").ToString + "") '諸費用合計
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TaxTotalKin").ToString + "") '消費税金額
            ' All_TotalKin fills the header column for the total before tax. The computed total
            ' that follows fills the column for the total with tax.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("All_TotalKin").ToString + "") '総合計
            ' The tax-inclusive total is TaxTotalKin plus All_TotalKin, written only when both are
            ' numeric; for example 8000 and 100000 give "108000". Otherwise the column is left
            ' empty, so the column count stays the same.
            If IsNumeric(drSaleDai("TaxTotalKin").ToString + "") And IsNumeric(drSaleDai("All_TotalKin").ToString + "") Then
                ' CStr of the Double sum gives plain text. It is appended without the tab-field
                ' function because the result is always numeric text.
                StrBuf = StrBuf + vbTab + CStr(CDbl(drSaleDai("TaxTotalKin").ToString) + CDbl(drSaleDai("All_TotalKin").ToString))
            Else
                ' A tab alone keeps the tax-inclusive column present but empty.
                StrBuf = StrBuf + vbTab
            End If
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("PayGenKin").ToString + "") '現金額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("PayMoshikomiKin").ToString + "") '申込金額(内金）
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DatePayMoshikomi").ToString + "") '申込日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriSateiKin").ToString + "") '査定額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriZansaiKin").ToString + "") '残債額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriKakaku").ToString + "") '下取価格
            ' KazeiJigyoshaKbn "1" is written as a taxable business. Any other value, including an
            ' empty one, is written as non-taxable.
            If drSaleDai("KazeiJigyoshaKbn").ToString = "1" Then '課税事業者
                StrBuf = StrBuf + vbTab + "課税事業者"
            Else
                StrBuf = StrBuf + vbTab + "非課税"
            End If
            ' The trade-in tax amount follows the taxable-business text, matching the header
            ' order.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KazeiJigyoshaShitadorishaTaxKin").ToString + "") '免税事業者下取車消費税額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("PayKappuMotoKin").ToString + "") '割賦元金 
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("PayAtamaKinTotal").ToString + "") '頭金
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuTesuryoKin").ToString + "") '割賦手数料
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("PayAllKin").ToString + "") '支払金合計
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerYosan").ToString + "") '予算
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShoruiInkanShomei").ToString + "") '印鑑証明書
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShoruiJuminhyo").ToString + "") '住民票
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShoruiShitadoriNozei").ToString + "") '下取車の納税証明証
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShoruiHoshoninInkanShomei").ToString + "") '連帯保証人
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShoruiJininshoShodakuho").ToString + "") '下取車の自認書
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShoruiIninjo").ToString + "") '委任状
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShoruiJotoShomei").ToString + "") '譲渡証明書
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("StaffName").ToString + "") '担当者
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerCd").ToString + "") '顧客コード
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerName").ToString + "") '顧客名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerKana").ToString + "") '顧客カナ
            ' DateSaled fills the header column 予備a, between the customer kana and the tax class.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateSaled").ToString + "")
            ' Here the tax class comes from TaxHoho. "0" is tax-exclusive and anything else
            ' tax-inclusive.
            If drSaleDai("TaxHoho").ToString = "0" Then  '税区分
                StrBuf = StrBuf + vbTab + "外税"
            Else
                StrBuf = StrBuf + vbTab + "内税"
            End If
            ' TaxHasuShori uses the same mapping as the sales export: "0" truncation, "1"
            ' rounding, anything else rounding up.
            If drSaleDai("TaxHasuShori").ToString = "0" Then '端数処理
                StrBuf = StrBuf + vbTab + "切捨て"
            ElseIf drSaleDai("TaxHasuShori").ToString = "1" Then
                StrBuf = StrBuf + vbTab + "四捨五入"
            Else
                StrBuf = StrBuf + vbTab + "切り上げ"
            End If
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CreateDay").ToString + "") '作成日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CreateUser").ToString + "") '作成者
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("UpdateDay").ToString + "") '更新日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("UpdateUser").ToString + "") '更新者
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuShiharaiKaisu").ToString + "") '割賦支払回数
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuShiharaiKin1").ToString + "") '分割支払金
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuShiharaiKin2").ToString + "") '分割支用金２
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuBonusKasanKin").ToString + "") '賞与月加算分割支払金
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuBonusKaisu").ToString + "") '賞与月加算分割支払回数
            ' KappuShiharaiHohoKbn fills the header column 予備b.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuShiharaiHohoKbn").ToString + "") '割賦支払区分
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateKappuPaySta").ToString + "") '支払開始年月
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateKappuPayEnd").ToString + "") '支払満了年月
            ' A pay day of 31 is written as end of month instead of the number.
            If drSaleDai("KappuPayDay").ToString = "31" Then
                StrBuf = StrBuf + vbTab + "末日"
            Else
                ' Every pay day except 31 is written as stored, including an empty value.
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuPayDay").ToString + "") '支払日
            End If
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuBankName").ToString + "") '金融機関名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuBonusMM1").ToString + "") '賞与返済月夏季
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuBonusMM2").ToString + "") '賞与返済月冬季
            ' Only "1" is written as automatic calculation; any other value is written as not
            ' calculated.
            If drSaleDai("KappuKeisanKbn").ToString = "1" Then
                StrBuf = StrBuf + vbTab + "自動計算する"
            Else
                StrBuf = StrBuf + vbTab + "自動計算しない"
            End If
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuTesuryoRitsu").ToString + "") '手数料率
            ' KappuHyoKind fills the header column 割賦表CD, the last installment column.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KappuHyoKind").ToString + "") '割賦表種類
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiCd").ToString + "") '登録名義人コード
            ' The registration holder's fields follow in the same order as the header's
            ' registration holder items.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiCityCd").ToString + "") '登録名義人公共団体コード
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiNm").ToString + "") '登録名義人名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiPostNo").ToString + "") '登録名義人郵便番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiPrefName").ToString + "") '登録名義人都道府県
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiCityName").ToString + "") '登録名義人市区町名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiChoikiName").ToString + "") '登録名義人町域
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiBanchi").ToString + "") '登録名義人番地
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiBuillName").ToString + "") '登録名義人ビル名他
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("TorokuMeigiRoomNo").ToString + "") '登録名義人部屋番号
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaCd").ToString + "") '紹介者コード
            ' The referrer's fields mirror the registration holder's layout.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaCityCd").ToString + "") '紹介者公共団体コード
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaNm").ToString + "") '紹介者名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaPostNo").ToString + "") '紹介者郵便番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaPrefName").ToString + "") '紹介者都道府県
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaCityName").ToString + "") '紹介者市区町名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaChoikiName").ToString + "") '紹介者町域
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaBanchi").ToString + "") '紹介者番地
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaBuillName").ToString + "") '紹介者ビル名他
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokaishaRoomNo").ToString + "") '紹介者部屋番号
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Notes").ToString + "") '備考
            ' The customer group and staff names come from TblDtShahanSubNotes, not from the main
            ' table.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerGroupName").ToString + "") '顧客部課名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CustomerStaffName").ToString + "") '顧客担当者
            ' CustomerBD passes through P_DateFormatFrmYYYYMMDD before being written. No other
            ' date in this row is reformatted.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(MjComStringProc.P_DateFormatFrmYYYYMMDD(drSaleDai("CustomerBD").ToString + "")) '顧客誕生日 
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerCityCd").ToString + "") '顧客公共団体コード
            ' The customer address columns follow the header order from city code to room number.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerPostNo").ToString + "") '顧客郵便番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerPrefName").ToString + "") '顧客都道府県
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerCityName").ToString + "") '顧客市区町名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerChoikiName").ToString + "") '顧客町域
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerBanchi").ToString + "") '顧客番地
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerBuillName").ToString + "") '顧客ビル名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerRoomNo").ToString + "") '顧客部屋番号
            '
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerTelNo").ToString + "") '電話番号
            ' The phone fields precede the four payment dates, matching the header.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerTel_InSideNo").ToString + "") '内線
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerTel_CellNo").ToString + "") '携帯電話
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CutomerTel_FaxNo").ToString + "") 'FAX番号
            ' The four dates fill the header columns for cash received, trade-in collected,
            ' installment principal received and full payment completed, in that order.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateGenkinNyukin").ToString + "") '現金入金完了日付
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateShitadoriHikitori").ToString + "") '下取車引取り
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateKapuNyukin").ToString + "") '割賦元金
            ' DateNyukinComplete is the column the mode 1 filter tests, so in a mode 1 file it is
            ' never blank.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateNyukinComplete").ToString + "") '全入金完了
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriCarName").ToString + "") '下取車車名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriCarKindNm").ToString + "") '下取車車種
            ' The trade-in era is translated with P_TransComboConst_Gengo and second argument 2,
            ' the same call used for the sold vehicle.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_Gengo(drSaleDai("ShitadoriNenshikiGengo").ToString, 2) + "") '下取車年式（元号）
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriNenshikiNen").ToString + "") '下取車年式（年）
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriKatashiki").ToString + "") '下取車型式 
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriShadaiBango").ToString + "") '下取車車台番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriRikuunKyoku").ToString + "") '下取車登録No（陸運局名）
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriNumPlateNum1").ToString + "") '下取車登録No（分類番号）
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriNumPlateKigo").ToString + "") '下取車登録No（記号）
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriNumPlateNum2").ToString + "") '下取車登録No（指定番号）
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriSokoKyori").ToString + "") '下取車走行距離
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateShitadoriSatei").ToString + "") '下取車査定日
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateShitadoriShaken").ToString + "") '下取車車検満了日
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriShoyushaNm").ToString + "") '下取車所有者名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriShiyoshaNm").ToString + "") '下取車使用者名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriZansaiPayHoho").ToString + "") '下取車残債支払い方法
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShidadoriJibaisekiMikeikaKin").ToString + "") '下取車自賠責未経過額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriJidoshaZeiMikeikaKin").ToString + "") '下取車自動車税未経過額
            ' Read through the ShitadoriKatashikiNo alias, so it holds the TblDtShahanSubNotes
            ' value.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriKatashikiNo").ToString + "") '下取車型式指定番号
            'ただし、元キーは　TblDtShahanSubNotes　にある。
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriRuibetsuNo").ToString + "") '下取車類別区分番号
            'ただし、元キーは　TblDtShahanSubNotes　にある。

            If drSaleDai("ShinChuKbn").ToString = "1" Then '新中区分
                ' ShinChuKbn "1" writes new car. Any other value, including empty text when the
                ' sold-car row is missing, writes used car.
                StrBuf = StrBuf + vbTab + "新車"
            Else
                StrBuf = StrBuf + vbTab + "中古車"
            End If

            ' The sold vehicle fields from TblDtShahanSubSaleCar follow.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CarName").ToString + "") '車名
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("CarKindNm").ToString + "") '車種
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("GradeType").ToString + "") 'グレタイプ
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Katashiki").ToString + "") '型式
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Doors").ToString + "") 'ドア
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Hensokuki").ToString + "") '変速機
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("RikuunKyoku").ToString + "") '陸運局
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NumPlateNum1").ToString + "") '分類番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NumPlateKigo").ToString + "") 'かな
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NumPlateNum2").ToString + "") '指定番号
            ' ShiyoKbn is written as stored, with no translation.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShiyoKbn").ToString + "") '仕様区分
            ' Here an unknown value writes an empty column rather than a default text. The tab is
            ' still added so later columns stay aligned.
            If drSaleDai("TenknboUmu").ToString = "0" Then  '点検記録簿有無
                StrBuf = StrBuf + vbTab + "無"
            ElseIf drSaleDai("TenknboUmu").ToString = "1" Then
                StrBuf = StrBuf + vbTab + "有"
            Else
                StrBuf = StrBuf + vbTab
            End If
            ' The sold vehicle's era goes through P_TransComboConst_Gengo with second argument 2.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(ComMjComboBox.P_TransComboConst_Gengo(drSaleDai("Gengo").ToString, 2) + "") '販売自動車年式元号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Nenshiki_Keishiki").ToString + "") '販売自動車年式
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShadaiBango").ToString + "") '車台番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateNoki").ToString + "") '希望納期
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SokoKyori").ToString + "") '走行距離
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("BodyColor").ToString + "") '色（塗色）
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("DateShaken").ToString + "") '車検有効期限
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("Sobihin").ToString + "") '装備
            ' These unaliased columns come from TblDtShahanSubSaleCar, not the trade-in pair
            ' written earlier.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KatashikiNo").ToString + "") '型式指定番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("RuibetsuNo").ToString + "") '類別区分番号
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("GendokiKatashiki").ToString + "") '原動機型式
            ' A non-blank display text is written first. Otherwise a numeric zero is written as an
            ' empty column and any other value as stored. For example, an empty SoHaikiryoView1
            ' with SoHaikiryo1 "0" gives an empty column, and with "1500" gives "1500".
            If Trim(drSaleDai("SoHaikiryoView1").ToString + "") <> "" Then
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SoHaikiryoView1").ToString + "") '第1種、第２種、５と６
            ElseIf IsNumeric(Trim(drSaleDai("SoHaikiryo1").ToString + Space(1))) Then
                ' The value is converted without the added space here, since it already passed
                ' IsNumeric.
                If CDbl(Trim(drSaleDai("SoHaikiryo1").ToString + "")) = 0 Then
                    StrBuf = StrBuf + vbTab
                Else
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SoHaikiryo1").ToString + "") '総排気量1
                End If
            Else
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SoHaikiryo1").ToString + "") '総排気量1
            End If
            ' The unit column is always written, even when the displacement column above is empty.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("HaikiryoUnit1").ToString + "") '単位1
            ' The second displacement follows the same three-way rule as the first.
            If Trim(drSaleDai("SoHaikiryoView2").ToString + "") <> "" Then
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SoHaikiryoView2").ToString + "") '第1種、第２種、５と６
            ElseIf IsNumeric(Trim(drSaleDai("SoHaikiryo2").ToString + Space(1))) Then
                If CDbl(Trim(drSaleDai("SoHaikiryo2").ToString + "")) = 0 Then
                    StrBuf = StrBuf + vbTab
                Else
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SoHaikiryo2").ToString + "") '総排気量2
                End If
            Else
                StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("SoHaikiryo2").ToString + "") '総排気量2
            End If
            ' HaikiryoUnit2 is the last column of the D row.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("HaikiryoUnit2").ToString + "") '単位2
            ' The D row is complete before the F row for the same order is built.
            objWriter1.WriteLine(StrBuf)
            '
            StrBuf = ""
            ' The F row starts with the order number, so D and F rows of one order share their
            ' first column.
            StrBuf = StrBuf + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("OrderNo").ToString + "") '注文番号
            ' With no accessory row, nine blocks of an empty name and four zeros are written, so
            ' the F file keeps the same column count as orders that have items.
            If drFuzoku.HasRows Then
                ' Nine blocks of five columns are read from the one fetched row.
                For IntI = 1 To 9
                    ' Column names are built from the item number, FusokuhinNm1 to FusokuhinNm9
                    ' and so on. The special-spec table uses the same names.
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzoku("FusokuhinNm" + CStr(IntI)).ToString + "") '名前
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzoku("FusokuhinCD" + CStr(IntI)).ToString + "") 'CD
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzoku("FusokuhinUnitPrice" + CStr(IntI)).ToString + "") '単価
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzoku("FusokuhinSU" + CStr(IntI)).ToString + "") '数量
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzoku("FusokuhinMeisaiKin" + CStr(IntI)).ToString + "") '金額
                Next
            Else
                ' The placeholder blocks write an empty name followed by "0" for code, unit price,
                ' quantity and amount.
                For IntI = 1 To 9
                    StrBuf = StrBuf + vbTab '名前
                    StrBuf = StrBuf + vbTab + "0" 'CD
                    StrBuf = StrBuf + vbTab + "0" '単価
                    StrBuf = StrBuf + vbTab + "0" '数量
                    StrBuf = StrBuf + vbTab + "0" '金額
                Next
            End If
            '
            If drFuzokuT.HasRows Then
                ' Special-spec items are read with the same column names as accessories, from
                ' their own table.
                For IntI = 1 To 9
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzokuT("FusokuhinNm" + CStr(IntI)).ToString + "") '名前
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzokuT("FusokuhinCD" + CStr(IntI)).ToString + "") 'CD
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzokuT("FusokuhinUnitPrice" + CStr(IntI)).ToString + "") '単価
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzokuT("FusokuhinSU" + CStr(IntI)).ToString + "") '数量
                    StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drFuzokuT("FusokuhinMeisaiKin" + CStr(IntI)).ToString + "") '金額
                Next
            Else
                ' Placeholder blocks for orders without a special-spec row, in the same layout as
                ' the accessory placeholders.
                For IntI = 1 To 9
                    StrBuf = StrBuf + vbTab '名前
                    StrBuf = StrBuf + vbTab + "0" 'CD
                    StrBuf = StrBuf + vbTab + "0" '単価
                    StrBuf = StrBuf + vbTab + "0" '数量
                    StrBuf = StrBuf + vbTab + "0" '金額
                Next
            End If
            ' The cost fields fill the F header columns after the eighteen item blocks, one column
            ' per field.
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KensaTorokuDaikoHiyo").ToString + "") '検査・登録代行費用
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShakoShomeiDaikoHiyo").ToString + "") '車庫証明手続代行費用
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NoshaHiyo").ToString + "") '納車費用
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadorishaDaikoHiyo").ToString + "") '下取車諸手続代行費用
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriSateiryo").ToString + "") '査定料
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiKazeiYobiNm1").ToString + "") '消費税(課税）その他名称１
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiKazeiYobiKin1").ToString + "") '消費税(課税）その他金額１
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiKazeiYobiNm2").ToString + "") '消費税(課税）その他名称２
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiKazeiYobiKin2").ToString + "") '消費税(課税）その他金額２
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiKazeiYobiNm3").ToString + "") '消費税(課税）その他名称３
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiKazeiYobiKin3").ToString + "") '消費税(課税）その他金額３
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiKazeiYobiNm4").ToString + "") '消費税(課税）その他名称４
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiKazeiYobiKin4").ToString + "") '消費税(課税）その他金額４
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("KensaTorokuKin").ToString + "") '検査・登録
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShakoShomeiKin").ToString + "") '車庫証明
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadoriAzukariKin").ToString + "") '下取車預法定費用等
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("JidoshaZeiStaMM").ToString + "") '自動車税開始月
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("JidoshaZeiKin").ToString + "") '自動車税額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("JidoshaShtokuZeiKin").ToString + "") '自動車取得税
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("JidoushaJuryoZeiKin").ToString + "") '自動車重量税
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShitadorishaMinoZeiKin").ToString + "") '下取車自動車税
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("JibaisekiHokenryoKin").ToString + "") '自賠責保険料
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("JibaisekiHokenMM").ToString + "") '自賠責保険月数
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenShurui").ToString + "") '任意保険種類
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenSharyoMensekiKin").ToString + "") '任意保険車両免責
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenSharyoShurui").ToString + "") '任意車両保険金種類
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenSharyoKin").ToString + "") '任意車両保険料
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenGenteiShurui").ToString + "") '任意保険限定種類
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenTaijinKbn").ToString + "") '任意保険対人区分
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenTaijinShurui").ToString + "") '任意保険対人種類
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenTaibutsuKbn").ToString + "") '任意保険対物区分
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenTaibutsuShurui").ToString + "") '任意保険対物種類
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenTojoshaShurui").ToString + "") '任意保険搭乗者種類
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenTojoshaKin").ToString + "") '任意保険搭乗者金額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("NiniHokenKin").ToString + "") '任意保険金額
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("JafKanyuRyo").ToString + "") 'JAF加入料
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiHiKazeiYobiNm1").ToString + "") '非課税その他名称１
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiHiKazeiYobiKin1").ToString + "") '非課税その他金額１
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiHiKazeiYobiNm2").ToString + "") '非課税その他名称２
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiHiKazeiYobiKin2").ToString + "") '非課税その他金額２
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiHiKazeiYobiNm3").ToString + "") '非課税その他名称３
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiHiKazeiYobiKin3").ToString + "") '非課税その他金額３
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiHiKazeiYobiNm4").ToString + "") '非課税その他名称４
            StrBuf = StrBuf + vbTab + MjComStringProc.P_GetForCsvSetStringTabSeparate(drSaleDai("ShokeihiHiKazeiYobiKin4").ToString + "") '非課税その他金額４
            ' One F row per order, written after that order's D row.
            objWriter2.WriteLine(StrBuf)
            '
            drFuzoku.Close()
            ' Both item readers are closed and their commands disposed before the next order opens
            ' new ones.
            drFuzokuT.Close()
            cmdFuzoku.Dispose()
            cmdFuzokuT.Dispose()
            '
            IntCnt2 = IntCnt2 + 1
            ReDim Preserve StrOrderNo(IntCnt2)
            StrOrderNo(IntCnt2) = CStr(Int(drSaleDai("OrderNo").ToString))
            ' IntCnt counts orders written. The first one starts OutStrGrpOrderNo and later ones
            ' are joined with a tab.
            IntCnt = IntCnt + 1
            ' For example, orders 12 and 15 give "12" after the first order and "12", tab, "15"
            ' after the second.
            If IntCnt = 1 Then
                OutStrGrpOrderNo = drSaleDai("OrderNo").ToString + ""
            Else
                OutStrGrpOrderNo = OutStrGrpOrderNo + vbTab + drSaleDai("OrderNo").ToString + ""
            End If
        End While
        Finally
        ' Closed before the cleanup below, which may delete these files.
        objWriter1.Close()
        ' The D writer is never Nothing here, because it was created before the Try began.
        objWriter1.Dispose()
        If objWriter2 IsNot Nothing Then objWriter2.Close()
        If objWriter2 IsNot Nothing Then objWriter2.Dispose()
        ' Checked for Nothing because an exception before ExecuteReader leaves the reader
        ' unassigned.
        If drSaleDai IsNot Nothing Then drSaleDai.Close()
        If cmdSaleDai IsNot Nothing Then cmdSaleDai.Dispose()
        End Try
        '
        If Trim(ObjStrPutShahanInfo + "") <> "" Then
            ' Two line breaks separate this call's section from the text earlier calls left.
            ObjStrPutShahanInfo = ObjStrPutShahanInfo + vbCrLf + vbCrLf
        Else
            ' Replaces Nothing or whitespace-only text with an empty string.
            ObjStrPutShahanInfo = ""
        End If
        If InIntMode = 1 Then '締処理された対象の車販関係のデータ
            ObjStrPutShahanInfo = ObjStrPutShahanInfo + "締対象の車販関係のデータ"
            ' With zero orders no header was written, so both files are empty.
            If IntCnt = 0 Then
                ' The vehicle texts end without a line break. P_DeleteOldData adds its own line
                ' breaks before the sales text.
                ObjStrPutShahanInfo = ObjStrPutShahanInfo + "はありませんでした。"
                ' With no orders, neither file received a header or a row, so both are deleted. A
                ' failed delete is ignored.
                If Dir(arrStrDir(0)) <> "" Then
                    ' Dir returns an empty string when no file matches, so Kill is attempted only
                    ' for a file that exists.
                    Try
                        Kill(arrStrDir(0))
                    Catch ex As Exception

                    End Try
                End If
                ' The F file is removed on the same condition as the D file, since both are empty
                ' together.
                If Dir(arrStrDir(1)) <> "" Then
                    Try
                        Kill(arrStrDir(1))
                    Catch ex As Exception

                    End Try
                End If
            Else
                ' Joins count and both file paths; for example 2 orders give "...データ を 2 件"
                ' followed by the D path, " と " and the F path.
                Dim arrStrIin(7) As String
                ' The text built so far is the first piece, so String.Concat extends the section.
                arrStrIin(0) = ObjStrPutShahanInfo
                arrStrIin(1) = " を "
                arrStrIin(2) = CStr(IntCnt)
                arrStrIin(3) = " 件" + vbCrLf
                arrStrIin(4) = arrStrDir(0)
                ' " と " plus a line break puts the F path on its own line after the D path.
                arrStrIin(5) = " と " + vbCrLf
                arrStrIin(6) = arrStrDir(1)
                arrStrIin(7) = " に出力しました。"
                ObjStrPutShahanInfo = String.Concat(arrStrIin)
            End If
        Else '論理削除された対象のデータ
            ' The mode 2 section uses the logically-deleted wording and the Del file names.
            ObjStrPutShahanInfo = ObjStrPutShahanInfo + "論理削除された車販関係のデータ"
            If IntCnt = 0 Then
                ObjStrPutShahanInfo = ObjStrPutShahanInfo + "はありませんでした。"
                If Dir(arrStrDir(0)) <> "" Then
                    Try
                        Kill(arrStrDir(0))
                    Catch ex As Exception

                    End Try
                End If
                If Dir(arrStrDir(1)) <> "" Then
                    Try
                        Kill(arrStrDir(1))
                    Catch ex As Exception

                    End Try
                End If
            Else
                ' Same layout as mode 1: count, D path, " と ", F path.
                Dim arrStrIin(7) As String
                arrStrIin(0) = ObjStrPutShahanInfo
                arrStrIin(1) = " を "
                arrStrIin(2) = CStr(IntCnt)
                arrStrIin(3) = " 件" + vbCrLf
                arrStrIin(4) = arrStrDir(0)
                arrStrIin(5) = " と " + vbCrLf
                arrStrIin(6) = arrStrDir(1)
                arrStrIin(7) = " に出力しました。"
                ObjStrPutShahanInfo = String.Concat(arrStrIin)
            End If
        End If
        ' Returns the order count. P_DeleteOldData splits OutStrGrpOrderNo only when this is above
        ' zero.
        P_DeleteOldDataSubPutShahanDat = IntCnt
    End Function
#Region "データベース接続確認"
    '************************************************************************************************
    '* プロシージャ名 : P_CheckSqlDB
    '* 説明 : データがSqlServerへ接続できるかどうかの確認
    '* 戻り値 : 
    '* 
    '* 
    '* 特記事項 : 
    '* 作成日　　　 : 2011/02/19
    '* 更新履歴　   :
    '************************************************************************************************
    Public Function P_CheckSqlDB() As Boolean
        ' Returns True only when a SQL Server connection can be opened and closed. No query is
        ' run.
        P_CheckSqlDB = False
        ' Any failure to open or close leaves the result False.
        If P_SqlOpenClose() = False Then Exit Function
        ' Reached only when P_SqlOpenClose returned True.
        P_CheckSqlDB = True
    End Function
    ''' <summary>
    ''' Opens and closes one SQL Server connection and returns whether both succeeded. The
    ''' connection values come from MjComUnicode.P_StringDecode and are never written to any output
    ''' here.
    ''' </summary>
    Private Function P_SqlOpenClose() As Boolean
        '
        Dim strPrtSvr As String = MjComUnicode.P_StringDecode("109,115,115,113,108,51,46,119,105,110,115,101,114,118,101,114,46,110,101,46,106,112") 'UNICODE
        ' Each value is passed to P_StringDecode as a comma-separated number list, and the decoded
        ' text is used only inside the connection string.
        Dim strPrtDtb As String = MjComUnicode.P_StringDecode("87,83,50,48,49,50,68,97,116,97") 'UNICODE
        Dim strPrtUsr As String = MjComUnicode.P_StringDecode("119,115,50,48,49,50,115,121,115,116,101,109") 'UNICODE
        Dim strPrtPsw As String = MjComUnicode.P_StringDecode("53,55,56,85,101,49,113,84,83") 'UNICODE
        ' This value becomes the Connection Timeout in seconds.
        Dim strPrtTnt As String = MjComUnicode.P_StringDecode("53") 'UNICODE
        ' A SqlClient connection, separate from the OLE DB connection PubCnDat used for the data
        ' file.
        Dim PrtCn As New System.Data.SqlClient.SqlConnection
        ' Stays False unless Open, Close and Dispose all succeed.
        Dim TF As Boolean = False
        ' Connection Timeout is in seconds, so an unreachable server makes Open fail after that
        ' wait.
        PrtCn.ConnectionString = "Server=" + strPrtSvr + ";DataBase=" + strPrtDtb + ";Uid=" + strPrtUsr + ";pwd=" + strPrtPsw + ";Connection Timeout=" + strPrtTnt
        If Trim(PrtCn.ConnectionString + Space(1)) = "" Then Exit Function
        ' Any exception from Open or Close is caught and only printed through Debug.Print, which
        ' runs only in debug builds. The caller sees just False.
        Try
            ' On an unreachable server, Open throws after the timeout and the outer Catch handles
            ' it.
            PrtCn.Open()
            Try
                ' Runs only after a successful Open. A failure here is caught by the inner Catch
                ' and still leaves TF False.
                PrtCn.Close()
                PrtCn.Dispose()
                ' TF becomes True only after Open, Close and Dispose all succeed.
                TF = True
            Catch ex As Exception
                ' The inner and outer messages carry different numbers, so the debug output tells
                ' which stage failed.
                Debug.Print("P_SqlOpenClose 2 " + ex.Message.ToString)
            End Try
        Catch ex As Exception
            Debug.Print("P_SqlOpenClose 1 " + ex.Message.ToString)
        End Try
        ' The result is TF, which is True only when the Try block finished without an exception.
        P_SqlOpenClose = TF

    End Function
#End Region

End Module
