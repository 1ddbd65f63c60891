' Purges old sales, payment, stock-movement and backup-log rows through the OleDb connection
' PubCnDat, after first appending each affected row set to dated tab-separated text files. It can
' also check whether a SQL Server connection can be opened. P_DeleteOldDataMain resets the
' module-level key arrays and counters, builds twelve file names, runs the four export functions,
' then issues the deletes in one transaction. The exports must run between that reset and the
' deletes. The keys they collect (slot 0 empty, real keys from index 1) decide which rows are
' deleted, which empty files are removed and which counts are reported.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.OleDb

Imports System.IO

Module MjMyPrj

    '***************************************************************************
    '   変数宣言（パブリック）
    '***************************************************************************
    '消費税率,消費税処理,端数処理は使います！
    'Public PubDblZeiritsu As Double   → ComMjVariable へ移す（HAN00020 と共用）
    Public PubIntZeishori As Integer    '消費税通常
    Public PubIntHasuShori As Integer   '四捨五入が標準

    '***************************************************************************
    '   変数宣言（プライベート）
    '***************************************************************************
    Private Const ObjCnStrHanZuiOwnDat As String = "ShmZuiOwn"
    Private Const ObjCnStrHanZuiMemDat As String = "ShmZuiMem"
    Private Const ObjCnStrHanZuiNknDat As String = "ShmZuiNkn"
    Private Const ObjCnStrHanIktOwnDat As String = "ShmIktOwn"
    Private Const ObjCnStrHanIktMemDat As String = "ShmIktMem"
    Private Const ObjCnStrHanbaiDelDat As String = "DelOwnerd"
    Private Const ObjCnStrHanMeiDelDat As String = "DelMember"
    Private Const ObjCnStrHanKinDelPay As String = "DelNyukin"
    Private Const ObjCnStrHanIktNknDat As String = "ShmIktNkn"
    Private Const ObjCnStrHanIktNkCnt As String = "ShmIktNkC"
    Private Const ObjCnStrHanIktMemNkn As String = "ShmZidou"
    Private Const ObjCnStrShmBackUp As String = "ShmBackUp"
    ''' <summary>
    ''' Each output file name is the output folder, one of the prefixes above, the backup date stamp
    ''' and this extension; the content is tab-separated despite the extension.
    ''' </summary>
    Private Const ObjCnStrExtMark As String = ".CSV"

    ''' <summary>
    ''' OrderNo keys of mode-1 sales rows collected by P_DeleteOldDataSubPutTblDtOrderHanMainTan.
    ''' Slot 0 is an empty placeholder and keys start at index 1, so the counter on the next line
    ''' equals UBound and the number of keys.
    ''' </summary>
    Private ObjStrTblDtOrderHanMainOrderNoTan() As String    'TblDtOrderHanMan         販売Main           :TblOrderNo
    Private ObjIntTblDtOrderHanMainOrderNoTan As Integer     'TblDtOrderHanMan         販売Main           :TblOrderNo
    ''' <summary>
    ''' Member rows exported per mode. P_DeleteOldDataMain removes the matching member file when its
    ''' count stays at 0; the NyukinTAN counter does the same for the mode-1 payment file.
    ''' </summary>
    Private ObjIntTblDtOrderHanMemberZui As Integer          'TblDtOrderHanMember      販売Member         :随時データレコード数
    Private ObjIntTblDtOrderHanNyukinTANZui As Integer       'TblDtOrderHanNyukinTAN   販売入金Main       :随時データレコード数

    ''' <summary>
    ''' Same 1-based layout as the mode-1 keys, filled by mode 2 of the sales export; these orders
    ''' are deleted from the main and member tables only.
    ''' </summary>
    Private ObjStrTblDtOrderHanMainOrderNoIkt() As String    'TblDtOrderHanMan         販売Main           :TblOrderNo
    Private ObjIntTblDtOrderHanMainOrderNoIkt As Integer     'TblDtOrderHanMan         販売Main           :TblOrderNo
    Private ObjIntTblDtOrderHanMemberIkt As Integer          'TblDtOrderHanMember      販売Member         :一括データレコード数

    ''' <summary>
    ''' Same layout, filled by mode 3 (rows with DeleteFlg='1'); their main, member and payment rows
    ''' are all deleted.
    ''' </summary>
    Private ObjStrTblDtOrderHanMainOrderNoDel() As String    'TblDtOrderHanMan         販売Main           :TblOrderNo
    Private ObjIntTblDtOrderHanMainOrderNoDel As Integer     'TblDtOrderHanMan         販売Main           :TblOrderNo
    Private ObjIntTblDtOrderHanMemberDel As Integer          'TblDtOrderHanMember      販売Member         :削除データレコード数
    Private ObjIntTblDtOrderHanNyukinTANDel As Integer       'TblDtOrderHanNyukinTAN   販売入金Main       :削除データレコード数

    ''' <summary>
    ''' Total payment rows exported across modes 1 and 3, used only in the final message.
    ''' </summary>
    Private ObjIntTblDtOrderHanNyukinTAN As Integer          'TblDtOrderHanNyukinTAN   販売入金Main       :出力データレコード数

    ''' <summary>
    ''' Parallel arrays: index i of all three holds the key of one TblDtUrikakeNyukinHan row
    ''' (customer code, payment day, branch number) for the delete in P_DeleteOldDataMain. Both
    ''' queries of P_DeleteOldDataSubPutTblDtUrikakeNyukinHan fill them, and slot 0 stays empty.
    ''' </summary>
    Private ObjStrTblDtUrikakeNyukinHanCustomerCd() As String    '顧客CD
    Private ObjStrTblDtUrikakeNyukinHanNyukinDay() As String     '入金日付
    Private ObjStrTblDtUrikakeNyukinHanBlcNo() As String         '明細枝番
    ''' <summary>
    ''' Shared counter and upper bound for the three arrays above.
    ''' </summary>
    Private ObjIntTblDtUrikakeNyukinHan As Integer

    ''' <summary>
    ''' Row counts of the stock-movement and backup-log exports, shown in the final message; the
    ''' backup-log count also decides whether its file is removed.
    ''' </summary>
    Private ObjIntTblDtZaikoIdou As Integer
    Private ObjIntTblDtBackUpLog As Integer

    ''' <summary>
    ''' Indexes 1 to 12 map to the prefixes in their declaration order (1 ShmZuiOwn through 12
    ''' ShmBackUp); index 0 is unused. Every export function reads its path from here, so
    ''' P_DeleteOldDataMain must fill the array before calling them.
    ''' </summary>
    Private ObjstrFileName(12) As String                     '出力するCSVファイル名称

    ''' <summary>
    ''' Backs up and deletes data dated on or before InStrDate, writing the text files into
    ''' InStrOutDir. Returns True only when every delete succeeded and was committed. Returns False
    ''' when the database cannot be opened or when any delete fails; in that case the transaction is
    ''' rolled back, but the text files already written stay in place.
    ''' </summary>
    Public Function P_DeleteOldDataMain(ByVal InStrDate As String, ByVal InStrOutDir As String) As Boolean

        Dim LcIntCounter As Integer
        Dim LcIntCounterSub As Integer
        Dim LcIntCounter3 As Integer
        Dim LcBlnErr As Boolean
        Dim LcBlnRtn As Boolean
        Dim LcBlnDBOpen_Flg As Boolean

        Dim LcStrSql As String
        Dim LcStrSqlBackUpDate As String

        LcBlnRtn = False
        ' Records whether this call opened the database, so that it closes it at the end only in
        ' that case and leaves a connection opened by the caller as it was.
        LcBlnDBOpen_Flg = False     'True=Open , False=開いていない

        'データベースチェック
        If PubBlnOpenModeData = False Then
            ' When PubBlnOpenModeData is False the data database is opened here. If that fails, a
            ' message is shown and the method jumps to the error label with the result still
            ' False, before any file is written.
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_DeleteOldData_Err
            End If
            LcBlnDBOpen_Flg = True
        End If

        ' All key arrays and counters are reset to an empty placeholder at index 0 because the
        ' export functions only append to them. Without this, a second call would repeat the
        ' previous run's deletes and add to its counts.
        ObjIntTblDtOrderHanMainOrderNoTan = 0
        ReDim ObjStrTblDtOrderHanMainOrderNoTan(ObjIntTblDtOrderHanMainOrderNoTan)
        ObjIntTblDtOrderHanMemberZui = 0
        ObjIntTblDtOrderHanNyukinTANZui = 0
        ObjIntTblDtOrderHanMainOrderNoIkt = 0
        ReDim ObjStrTblDtOrderHanMainOrderNoIkt(ObjIntTblDtOrderHanMainOrderNoIkt)
        ObjIntTblDtOrderHanMemberIkt = 0
        ObjIntTblDtOrderHanMainOrderNoDel = 0
        ReDim ObjStrTblDtOrderHanMainOrderNoDel(ObjIntTblDtOrderHanMainOrderNoDel)
        ObjIntTblDtOrderHanMemberDel = 0
        ObjIntTblDtOrderHanNyukinTANDel = 0
        ObjIntTblDtUrikakeNyukinHan = 0
        ReDim ObjStrTblDtUrikakeNyukinHanCustomerCd(ObjIntTblDtUrikakeNyukinHan)
        ReDim ObjStrTblDtUrikakeNyukinHanNyukinDay(ObjIntTblDtUrikakeNyukinHan)
        ReDim ObjStrTblDtUrikakeNyukinHanBlcNo(ObjIntTblDtUrikakeNyukinHan)
        ObjIntTblDtOrderHanNyukinTAN = 0
        ObjIntTblDtZaikoIdou = 0
        ObjIntTblDtBackUpLog = 0

        ' The folder returned by P_GetPathNameChange is concatenated directly with the file prefix
        ' below, so its form decides where the files land.
        InStrOutDir = P_GetPathNameChange(InStrOutDir, 1)
        '今日の日付 ==> バックアップ日
        LcStrSqlBackUpDate = P_GetDayOfNow(120)
        ' InStrDate is normalised with P_DateFormat2 mode 0 for the sales exports and the
        ' backup-log delete; the other exports and the stock-movement delete reformat it with mode
        ' 201.
        InStrDate = P_DateFormat2(InStrDate, 0)

        'ファイルPATH作成
        InStrOutDir = P_GetPathNameChange(InStrOutDir, 1)
        'ファイル名
        ReDim ObjstrFileName(12)
        ' With output folder D and stamp S from P_GetDayOfNow(120), entry 1 becomes D &
        ' "ShmZuiOwn" & S & ".CSV". The exports open these files in append mode, so two runs with
        ' the same stamp add to the same files, each adding another header line when it has rows.
        ObjstrFileName(1) = InStrOutDir & ObjCnStrHanZuiOwnDat & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(2) = InStrOutDir & ObjCnStrHanZuiMemDat & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(3) = InStrOutDir & ObjCnStrHanZuiNknDat & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(4) = InStrOutDir & ObjCnStrHanIktOwnDat & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(5) = InStrOutDir & ObjCnStrHanIktMemDat & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(6) = InStrOutDir & ObjCnStrHanbaiDelDat & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(7) = InStrOutDir & ObjCnStrHanMeiDelDat & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(8) = InStrOutDir & ObjCnStrHanKinDelPay & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(9) = InStrOutDir & ObjCnStrHanIktNknDat & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(10) = InStrOutDir & ObjCnStrHanIktNkCnt & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(11) = InStrOutDir & ObjCnStrHanIktMemNkn & LcStrSqlBackUpDate & ObjCnStrExtMark
        ObjstrFileName(12) = InStrOutDir & ObjCnStrShmBackUp & LcStrSqlBackUpDate & ObjCnStrExtMark

        'COPY データ(随時請求)（One(T)）
        Call P_DeleteOldDataSubPutTblDtOrderHanMainTan(1, InStrDate)
        'COPY データ(一括請求)（One(T)）
        Call P_DeleteOldDataSubPutTblDtOrderHanMainTan(2, InStrDate)
        'COPY データ(削除)（One(T)）
        Call P_DeleteOldDataSubPutTblDtOrderHanMainTan(3, InStrDate)

        'COPY データ 一括請求入金（T)
        Call P_DeleteOldDataSubPutTblDtUrikakeNyukinHan(InStrDate)
        'COPY データ 在庫移動（T)
        Call P_DeleteOldDataSubPutTblDtZaikoIdou(InStrDate)
        'COPY データ バックアップ記録（T)
        Call P_DeleteOldDataSubPutTblDtBackUpLog(InStrDate)
        'DELETE sql文の実行
        LcIntCounter3 = 0
        '同じORDERNOの明細、入金も削除してしまうので関数化
        '削除トランザクション 開始
        Dim LcCnDatTrn As OleDb.OleDbTransaction
        ' The exports above run first and outside this transaction, so every key is collected
        ' before any DELETE starts. They have no error handler, so an exception there leaves this
        ' method before the transaction begins.
        LcCnDatTrn = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        ' LcIntCounter3 counts failed statements. Each key-driven block runs only while it is
        ' still 0 and only when UBound is above 0, meaning at least one key was collected beyond
        ' the empty slot 0. After the first failure the remaining key blocks are skipped and the
        ' method ends in a rollback.
        If LcIntCounter3 = 0 And UBound(ObjStrTblDtOrderHanMainOrderNoTan) > 0 Then
            For LcIntCounter = 0 To UBound(ObjStrTblDtOrderHanMainOrderNoTan)
                '随時
                If Trim(ObjStrTblDtOrderHanMainOrderNoTan(LcIntCounter) & Space(1)) <> "" Then
                    ' Kinds 1, 2 and 3 of P_DeleteOldDataSubGetHanbaiDeleteSql delete the main,
                    ' member and payment rows of this OrderNo. For key "1024" that gives three
                    ' DELETE statements on TblDtOrderHanMain, TblDtOrderHanMember and
                    ' TblDtOrderHanNyukinTAN, each with OrderNo=1024.
                    For LcIntCounterSub = 1 To 3
                        LcStrSql = P_DeleteOldDataSubGetHanbaiDeleteSql(LcIntCounterSub, ObjStrTblDtOrderHanMainOrderNoTan(LcIntCounter))
                        Try
                            ' OleDbCommand refuses to run on a connection with a pending local
                            ' transaction unless its Transaction property is set. Each command is
                            ' therefore enlisted in LcCnDatTrn, and the later Commit or Rollback
                            ' covers all of them.
                            Dim LcCmd As New OleDb.OleDbCommand(LcStrSql, PubCnDat)
                            'CommandにTransactionオブジェクトを設定
                            LcCmd.Transaction = LcCnDatTrn
                            LcCmd.ExecuteNonQuery()
                            LcCmd.Dispose()
                        Catch exp As Exception
                            ' A failure is logged with the statement text and counted. This block
                            ' carries on with its remaining keys, but the counter stops the later
                            ' key blocks and forces the rollback.
                            LcIntCounter3 = LcIntCounter3 + 1
                            S_DebugPrintCommon(exp.Message.ToString & " P_DeleteOldData ERR 1a " & LcStrSql)
                        End Try
                    Next
                End If
            Next
        End If
        If LcIntCounter3 = 0 And UBound(ObjStrTblDtOrderHanMainOrderNoIkt) > 0 Then
            For LcIntCounter = 0 To UBound(ObjStrTblDtOrderHanMainOrderNoIkt)
                '一括
                If Trim(ObjStrTblDtOrderHanMainOrderNoIkt(LcIntCounter) & Space(1)) <> "" Then
                    ' Mode-2 orders lose only their main and member rows; the mode-2 export writes
                    ' no payment file either.
                    For LcIntCounterSub = 1 To 2
                        LcStrSql = P_DeleteOldDataSubGetHanbaiDeleteSql(LcIntCounterSub, ObjStrTblDtOrderHanMainOrderNoIkt(LcIntCounter))
                        Try
                            Dim LcCmd As New OleDb.OleDbCommand(LcStrSql, PubCnDat)
                            'CommandにTransactionオブジェクトを設定
                            LcCmd.Transaction = LcCnDatTrn
                            LcCmd.ExecuteNonQuery()
                            LcCmd.Dispose()
                        Catch exp As Exception
                            LcIntCounter3 = LcIntCounter3 + 1
                            S_DebugPrintCommon(exp.Message.ToString & " P_DeleteOldData ERR 1b " & LcStrSql)
                        End Try
                    Next
                End If
            Next
        End If
        '消費税変更履歴は残しておく
        If LcIntCounter3 = 0 And UBound(ObjStrTblDtOrderHanMainOrderNoDel) > 0 Then
            ' Orders with DeleteFlg='1' lose their main, member and payment rows, the same as the
            ' mode-1 orders.
            For LcIntCounter = 0 To UBound(ObjStrTblDtOrderHanMainOrderNoDel)
                '販売データ（販売：Main）
                If Trim(ObjStrTblDtOrderHanMainOrderNoDel(LcIntCounter) & Space(1)) <> "" Then
                    For LcIntCounterSub = 1 To 3
                        LcStrSql = P_DeleteOldDataSubGetHanbaiDeleteSql(LcIntCounterSub, ObjStrTblDtOrderHanMainOrderNoDel(LcIntCounter))
                        Try
                            Dim LcCmd As New OleDb.OleDbCommand(LcStrSql, PubCnDat)
                            'CommandにTransactionオブジェクトを設定
                            LcCmd.Transaction = LcCnDatTrn
                            LcCmd.ExecuteNonQuery()
                            LcCmd.Dispose()
                        Catch exp As Exception
                            LcIntCounter3 = LcIntCounter3 + 1
                            S_DebugPrintCommon(exp.Message.ToString & " P_DeleteOldData ERR 1c " & LcStrSql)
                        End Try
                    Next
                End If
            Next
        End If
        '入金消し込みを見て、削除する  DELETE 一括請求入金(T) WHERE 顧客CD No.
        If LcIntCounter3 = 0 And UBound(ObjStrTblDtUrikakeNyukinHanCustomerCd) > 0 Then
            ' Each collected key triple removes one TblDtUrikakeNyukinHan row. The triples come
            ' from both the payment export and the balance-adjustment export of
            ' P_DeleteOldDataSubPutTblDtUrikakeNyukinHan.
            For LcIntCounter = 0 To UBound(ObjStrTblDtUrikakeNyukinHanCustomerCd)
                '一括請求入金
                If Trim(ObjStrTblDtUrikakeNyukinHanCustomerCd(LcIntCounter) & Space(1)) <> "" Then
                    'DELETE 一括請求入金(T) WHERE 顧客CD 入金日付 枝番
                    'SQL
                    LcStrSql = "DELETE FROM TblDtUrikakeNyukinHan "
                    'Key1
                    LcStrSql = LcStrSql & "WHERE(TblDtUrikakeNyukinHan.CustomerCd=" & ObjStrTblDtUrikakeNyukinHanCustomerCd(LcIntCounter) & ") "
                    'Key2
                    LcStrSql = LcStrSql & " AND (TblDtUrikakeNyukinHan.NyukinDay=?) "
                    'Key3
                    LcStrSql = LcStrSql & " AND (TblDtUrikakeNyukinHan.BlcNo=" & ObjStrTblDtUrikakeNyukinHanBlcNo(LcIntCounter) & ") "
                    ' CustomerCd and BlcNo are spliced in without quotes, so the SQL compares them
                    ' as numeric literals. NyukinDay goes through the single placeholder, using
                    ' the text read back during the export.
                    Try
                        Dim LcCmd As New OleDb.OleDbCommand(LcStrSql, PubCnDat)
                        ' OleDb binds placeholders by position, not by name, so this value fills
                        ' the one ? in the statement.
                        LcCmd.Parameters.AddWithValue("@NyukinDay", ObjStrTblDtUrikakeNyukinHanNyukinDay(LcIntCounter))
                        'CommandにTransactionオブジェクトを設定
                        LcCmd.Transaction = LcCnDatTrn
                        LcCmd.ExecuteNonQuery()
                        LcCmd.Dispose()
                    Catch exp As Exception
                        LcIntCounter3 = LcIntCounter3 + 1
                        S_DebugPrintCommon(exp.Message.ToString & " P_DeleteOldData ERR 1d " & LcStrSql)
                    End Try
                End If
            Next
        End If
        '残高調整はとっておく
        'DELETE在庫移動(T) WHERE 移動日
        'SQL
        LcStrSql = "DELETE FROM TblDtZaikoIdou "
        'Key1
        LcStrSql = LcStrSql & P_DeleteOldDataSubGetHanbaiDeleteSql(4, P_DateFormat2(InStrDate, 201))
        ' This block and the backup-log block below run whatever LcIntCounter3 holds. Kind 4 of
        ' P_DeleteOldDataSubGetHanbaiDeleteSql returns only a WHERE clause with a ? for the day,
        ' which is why DELETE FROM is prefixed above. The day is formatted with mode 201 as in
        ' P_DeleteOldDataSubPutTblDtZaikoIdou, so the filter matches the exported stock-movement
        ' rows.
        Try
            Dim LcCmd As New OleDb.OleDbCommand(LcStrSql, PubCnDat)
            LcCmd.Parameters.AddWithValue("@NyuShukoDay", P_DateFormat2(InStrDate, 201))
            'CommandにTransactionオブジェクトを設定
            LcCmd.Transaction = LcCnDatTrn
            LcCmd.ExecuteNonQuery()
            LcCmd.Dispose()
        Catch exp As Exception
            LcIntCounter3 = LcIntCounter3 + 1
            S_DebugPrintCommon(exp.Message.ToString & " P_DeleteOldData ERR 1e " & LcStrSql)
        End Try
        'DELETEバックアップログデータ(T) WHERE バックアップ日時
        'SQL
        LcStrSql = "DELETE FROM TblDtBackUpLog "
        'Key1
        LcStrSql = LcStrSql & "WHERE (Format$(BackUpDayTime,'yyyymmdd')<=?)"
        ' Removes backup-log rows whose BackUpDayTime, rendered by Format$ as yyyymmdd text, is on
        ' or before the parameter. This is a string comparison, so it orders correctly only when
        ' the parameter has the same eight-digit layout. The parameter here is InStrDate as
        ' normalised at the top of the method.
        Try
            Dim LcCmd As New OleDb.OleDbCommand(LcStrSql, PubCnDat)
            LcCmd.Parameters.AddWithValue("@BackUpDay", InStrDate)
            'CommandにTransactionオブジェクトを設定
            LcCmd.Transaction = LcCnDatTrn
            LcCmd.ExecuteNonQuery()
            LcCmd.Dispose()
        Catch exp As Exception
            LcIntCounter3 = LcIntCounter3 + 1
            S_DebugPrintCommon(exp.Message.ToString & " P_DeleteOldData ERR 1f " & LcStrSql)
        End Try

        '正常終了時は COMMIT、異常終了は ROLLBACK する。
        If LcIntCounter3 = 0 Then
            ' Commit runs only when no statement failed; until then none of the deletes is final.
            LcCnDatTrn.Commit()
            '０件の場合はファイルは消す・・・
            If UBound(ObjStrTblDtOrderHanMainOrderNoTan) <= 0 Then
                ' StreamWriter creates each file as soon as it is opened, so exports with no rows
                ' leave empty files, and these Kill calls remove them. Member and payment files
                ' are opened only when main rows exist, so some targets may not exist. The empty
                ' Catch blocks absorb that and any other Kill error.
                Try
                    Kill(ObjstrFileName(1))
                Catch ex As Exception
                End Try
            End If
            If ObjIntTblDtOrderHanMemberZui <= 0 Then
                Try
                    Kill(ObjstrFileName(2))
                Catch ex As Exception
                End Try
            End If
            If ObjIntTblDtOrderHanNyukinTANZui <= 0 Then
                Try
                    Kill(ObjstrFileName(3))
                Catch ex As Exception
                End Try
            End If
            ' With no mode-2 keys, both the main and member files of that mode are removed. The
            ' next check also removes the member file when main rows existed but none of them had
            ' member rows.
            If UBound(ObjStrTblDtOrderHanMainOrderNoIkt) <= 0 Then
                Try
                    Kill(ObjstrFileName(4))
                    Kill(ObjstrFileName(5))
                Catch ex As Exception
                End Try
            End If
            If ObjIntTblDtOrderHanMemberIkt <= 0 Then
                Try
                    Kill(ObjstrFileName(5))
                Catch ex As Exception
                End Try
            End If
            ' Same rule for deleted-flag data: with no keys, all three of its files are removed.
            ' The two checks that follow remove the member or payment file alone when only that
            ' file stayed empty.
            If UBound(ObjStrTblDtOrderHanMainOrderNoDel) <= 0 Then
                Try
                    '販売本体
                    Kill(ObjstrFileName(6))
                    '販売明細
                    Kill(ObjstrFileName(7))
                    '随時入金
                    Kill(ObjstrFileName(8))
                Catch ex As Exception
                End Try
            End If
            If ObjIntTblDtOrderHanMemberDel <= 0 Then
                Try
                    Kill(ObjstrFileName(7))
                Catch ex As Exception
                End Try
            End If
            If ObjIntTblDtOrderHanNyukinTANDel <= 0 Then
                Try
                    Kill(ObjstrFileName(8))
                Catch ex As Exception
                End Try
            End If
            If UBound(ObjStrTblDtUrikakeNyukinHanCustomerCd) <= 0 Then
                Try
                    Kill(ObjstrFileName(9))
                Catch ex As Exception
                End Try
            End If
            If UBound(ObjStrTblDtUrikakeNyukinHanCustomerCd) <= 0 Then
                Try
                    Kill(ObjstrFileName(9))
                Catch ex As Exception
                End Try
            End If
            If ObjIntTblDtZaikoIdou <= 0 Then
            End If
            ' The backup-log file is removed only when its export found no rows.
            If ObjIntTblDtBackUpLog = 0 Then
                Try
                    Kill(ObjstrFileName(12))
                Catch ex As Exception
                End Try
            End If

            ' The result becomes True only on this commit path.
            LcBlnRtn = True
            Dim LcStrMsg As String
            ' The sales count is the sum of the three key-array bounds; for example, 5 mode-1, 2
            ' mode-2 and 1 flagged order give 8. Payments use the total from modes 1 and 3. The
            ' customer-payment count is the bound of the key triples, which includes the
            ' balance-adjustment rows.
            LcStrMsg = "販売データを " & UBound(ObjStrTblDtOrderHanMainOrderNoTan) + UBound(ObjStrTblDtOrderHanMainOrderNoIkt) + UBound(ObjStrTblDtOrderHanMainOrderNoDel) & " 件削除しました。" & vbCrLf & vbCrLf
            LcStrMsg = LcStrMsg & "入金データ(随時請求)  を " & ObjIntTblDtOrderHanNyukinTAN & " 件削除しました。" & vbCrLf & vbCrLf
            LcStrMsg = LcStrMsg & "一括請求入金データ  を " & UBound(ObjStrTblDtUrikakeNyukinHanCustomerCd) & " 件削除しました。" & vbCrLf & vbCrLf
            LcStrMsg = LcStrMsg & "在庫移動データ  を " & ObjIntTblDtZaikoIdou & " 件削除しました。" & vbCrLf & vbCrLf
            LcStrMsg = LcStrMsg & "バックアップ記録データ  を " & ObjIntTblDtBackUpLog & " 件削除しました。" & vbCrLf & vbCrLf
            LcStrMsg = LcStrMsg & InStrOutDir & vbCrLf & "にテキストファイルを出力しました。"
            S_MsgBox(LcStrMsg, "I", 1)
        Else
            'エラーがあった場合はROLLBACK・・・
            LcCnDatTrn.Rollback()
        End If

        ' The transaction is disposed on both paths; the database is closed only if this call
        ' opened it.
        LcCnDatTrn.Dispose()
        If LcBlnDBOpen_Flg = True Then S_JetMdbCloseDataMdb()
        GoTo P_DeleteOldData_End

' Reached only when the database cannot be opened; LcBlnRtn is still False here.
P_DeleteOldData_Err:
        GoTo P_DeleteOldData_End

P_DeleteOldData_End:
        P_DeleteOldDataMain = LcBlnRtn
    End Function

    ''' <summary>
    ''' For one mode, exports TblDtOrderHanMain rows, then the member rows and, for modes 1 and 3,
    ''' the payment rows of those orders, each to its own tab-separated file. Every exported OrderNo
    ''' is appended to that mode's module key array. Mode 1 filters on DateNyukinKanryo, mode 2 on
    ''' DatePrintSeikyusho, and any other mode takes rows with DeleteFlg='1'. Exceptions from the
    ''' database or file calls propagate to the caller.
    ''' </summary>
    Public Function P_DeleteOldDataSubPutTblDtOrderHanMainTan(ByVal InIntMode As Integer, _
                                                           ByVal InStrDate As String) As Boolean

        Dim LcCmd As OleDb.OleDbCommand
        Dim LcRcd As OleDb.OleDbDataReader
        Dim LcStrParam(2) As String
        Dim LcIntCounter As Integer
        Dim LcIntCounterSub As Integer
        Dim LcIntRecCnt As Integer

        Dim LcBlnRtn As Boolean
        Dim LcStrCsvFil As StreamWriter
        Dim LcStrCsvOut As String

        Dim LcArrTitle() As String
        Dim LcArrSql() As String

        Dim LcStrSql As String
        Dim LcStrSqlSub1 As String
        Dim LcStrSqlSub2 As String
        Dim LcStrSqlSub3 As String
        Dim LcStrSqlBuf As String
        Dim LcStrSqlPRtBuf As String

        LcBlnRtn = False

        InStrDate = P_DateFormat2(InStrDate, 0)

        Select Case InIntMode
            Case 1 '販売データ(随時請求)
                Dim LcStrTitle As String
                LcStrTitle = "受注No,見積日付,受注日付,納品予定日付,売上日付,入金予定日付"
                LcStrTitle = LcStrTitle & ",入金完了日付,見積書出力日付,納品書出力日付,請求書出力日付,入金方法"
                LcStrTitle = LcStrTitle & ",入金額累計,税込合計金額,消費税額,税抜合計額,値引後課税対象額"
                LcStrTitle = LcStrTitle & ",値引額,値引前課税対象額,非課税対象額,原価計,課税対象原価計"
                LcStrTitle = LcStrTitle & ",非課税対象原価計,消費税率,税区分,端数処理,明細１行目出力文字"
                LcStrTitle = LcStrTitle & ",顧客番号,顧客名,顧客名カナ,顧客所属名,顧客担当者名,公共団体CD"
                LcStrTitle = LcStrTitle & ",郵便番号,都道府県,郡市区町村,町域名,番地等,ビル名等,部屋番号等"
                LcStrTitle = LcStrTitle & ",電話番号,内線,携帯電話,FAX番号"
                LcStrTitle = LcStrTitle & ",備考,社外秘備考"
                LcStrTitle = LcStrTitle & ",担当者,担当者CD"
                LcStrTitle = LcStrTitle & ",請求区分,請求先CD,請求先名,請求先所属名,請求先担当者名,請求先公共団体CD"
                LcStrTitle = LcStrTitle & ",請求先郵便番号,請求先都道府県,請求先郡市区町村,請求先町域名,請求先番地等,請求先ビル名等,請求先部屋番号等"
                LcStrTitle = LcStrTitle & ",請求先電話番号,請求先内線,請求先軽帯電話,請求先FAX番号,請求先請求区分"

                ' Header labels and column names are split into arrays walked by the same index,
                ' so both lists must keep the same count and order.
                LcArrTitle = LcStrTitle.Split(",")

                Dim LcStrSqlTitle As String
                LcStrSqlTitle = "OrderNo,DateEstimate,DateOrder,DateNoki,DateSaled,DateNyukinYotei"
                LcStrSqlTitle = LcStrSqlTitle & ",DateNyukinKanryo,DatePrintEstimate,DatePrintNohinsho,DatePrintSeikyusho,NyukinKbn"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalNyukinGaku,TotalGokeiGaku,TotalTaxGaku,TotalZeinukiGaku,TotalKazeiTaishoGaku"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalNebiki,TotalSonota,TotalHikazeiTaishoGaku,TotalGenka,TotalKazeiTaishoGakuGenka"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalHikazeiTaishoGakuGenka,TaxRitsu,TaxKbn,TaxHasuShori,YobiText1"
                LcStrSqlTitle = LcStrSqlTitle & ",CustomerCd,CutomerName,CustomerKana,CustomerGroupName,CustomerStaffName,CutomerCityCd"
                LcStrSqlTitle = LcStrSqlTitle & ",CutomerPostNo,CutomerPrefName,CutomerCityName,CutomerChoikiName,CutomerBanchi,CutomerBuillName,CutomerRoomNo"
                LcStrSqlTitle = LcStrSqlTitle & ",CutomerTelNo,CutomerTel_InSideNo,CutomerTel_CellNo,CutomerTel_FaxNo"
                LcStrSqlTitle = LcStrSqlTitle & ",Notes,NotesSecret"
                LcStrSqlTitle = LcStrSqlTitle & ",StaffName,StaffCd"
                LcStrSqlTitle = LcStrSqlTitle & ",BillKubun,BillingCd,BillingName,BillingGroupName,BillingStaffName,BillingCityCd"
                LcStrSqlTitle = LcStrSqlTitle & ",BillingPostNo,BillingPrefName,BillingCityName,BillingChoikiName,BillingBanchi,BillingBuillName,BillingRoomNo"
                LcStrSqlTitle = LcStrSqlTitle & ",BillingTelNo,BillingTel_InSideNo,BillingTel_CellNo,Tel_FaxNo,YobiNum1"

                ' This column order is the SELECT order. Because values are read by position with
                ' LcRcd(i), it is also the field order of every data line.
                LcArrSql = LcStrSqlTitle.Split(",")

                ' Mode 1 writes to files 1, 2 and 3 for its main, member and payment rows.
                LcStrParam(0) = ObjstrFileName(1)
                LcStrParam(1) = ObjstrFileName(2)
                LcStrParam(2) = ObjstrFileName(3)

                LcStrSqlPRtBuf = "FROM TblDtOrderHanMain" & Space(1)

                ' Mode 1 takes rows that are not flagged deleted and whose DateNyukinKanryo is
                ' filled and on or before the date parameter. BillKubun must be '1', or '3' with
                ' YobiNum1=1.
                LcStrSqlSub2 = "WHERE("
                LcStrSqlSub2 = LcStrSqlSub2 & "(TblDtOrderHanMain.DeleteFlg='0') "
                ' DateNyukinKanryo is compared with '' here, so it is text and <= is a string
                ' comparison. The parameter must therefore use the same layout as the stored days.
                LcStrSqlSub2 = LcStrSqlSub2 & " AND (DateNyukinKanryo<=?) "
                LcStrSqlSub2 = LcStrSqlSub2 & " AND (DateNyukinKanryo<>'') "
                LcStrSqlSub2 = LcStrSqlSub2 & " AND ((TblDtOrderHanMain.BillKubun='1') "
                LcStrSqlSub2 = LcStrSqlSub2 & "   OR (TblDtOrderHanMain.BillKubun='3' AND TblDtOrderHanMain.YobiNum1=1)) "
                LcStrSqlSub2 = LcStrSqlSub2 & ") "

                LcStrSqlSub3 = "Order by OrderNo;"

            Case 2 '販売データ(一括請求)
                Dim LcStrTitle As String
                LcStrTitle = "受注No,見積日付,受注日付,納品予定日付,売上日付,入金予定日付"
                LcStrTitle = LcStrTitle & ",入金完了日付,見積書出力日付,納品書出力日付,請求書出力日付,入金方法"
                LcStrTitle = LcStrTitle & ",入金額累計,税込合計金額,消費税額,税抜合計額,値引後課税対象額"
                LcStrTitle = LcStrTitle & ",値引額,値引前課税対象額,非課税対象額,原価計,課税対象原価計"
                LcStrTitle = LcStrTitle & ",非課税対象原価計,消費税率,税区分,端数処理,明細１行目出力文字"
                LcStrTitle = LcStrTitle & ",顧客番号,顧客名,顧客名カナ,顧客所属名,顧客担当者名,公共団体CD"
                LcStrTitle = LcStrTitle & ",郵便番号,都道府県,郡市区町村,町域名,番地等,ビル名等,部屋番号等"
                LcStrTitle = LcStrTitle & ",電話番号,内線,携帯電話,FAX番号"
                LcStrTitle = LcStrTitle & ",備考,社外秘備考"
                LcStrTitle = LcStrTitle & ",担当者,担当者CD"
                LcStrTitle = LcStrTitle & ",請求区分,請求先CD,請求先名,請求先所属名,請求先担当者名,請求先公共団体CD"
                LcStrTitle = LcStrTitle & ",請求先郵便番号,請求先都道府県,請求先郡市区町村,請求先町域名,請求先番地等,請求先ビル名等,請求先部屋番号等"
                LcStrTitle = LcStrTitle & ",請求先電話番号,請求先内線,請求先軽帯電話,請求先FAX番号,請求先請求区分"
                LcStrTitle = LcStrTitle & ",一括請求年月"

                LcArrTitle = LcStrTitle.Split(",")

                Dim LcStrSqlTitle As String
                LcStrSqlTitle = "OrderNo,DateEstimate,DateOrder,DateNoki,DateSaled,DateNyukinYotei"
                LcStrSqlTitle = LcStrSqlTitle & ",DateNyukinKanryo,DatePrintEstimate,DatePrintNohinsho,DatePrintSeikyusho,NyukinKbn"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalNyukinGaku,TotalGokeiGaku,TotalTaxGaku,TotalZeinukiGaku,TotalKazeiTaishoGaku"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalNebiki,TotalSonota,TotalHikazeiTaishoGaku,TotalGenka,TotalKazeiTaishoGakuGenka"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalHikazeiTaishoGakuGenka,TaxRitsu,TaxKbn,TaxHasuShori,YobiText1"
                LcStrSqlTitle = LcStrSqlTitle & ",CustomerCd,CutomerName,CustomerKana,CustomerGroupName,CustomerStaffName,CutomerCityCd"
                LcStrSqlTitle = LcStrSqlTitle & ",CutomerPostNo,CutomerPrefName,CutomerCityName,CutomerChoikiName,CutomerBanchi,CutomerBuillName,CutomerRoomNo"
                LcStrSqlTitle = LcStrSqlTitle & ",CutomerTelNo,CutomerTel_InSideNo,CutomerTel_CellNo,CutomerTel_FaxNo"
                LcStrSqlTitle = LcStrSqlTitle & ",Notes,NotesSecret"
                LcStrSqlTitle = LcStrSqlTitle & ",StaffName,StaffCd"
                LcStrSqlTitle = LcStrSqlTitle & ",BillKubun,BillingCd,BillingName,BillingGroupName,BillingStaffName,BillingCityCd"
                LcStrSqlTitle = LcStrSqlTitle & ",BillingPostNo,BillingPrefName,BillingCityName,BillingChoikiName,BillingBanchi,BillingBuillName,BillingRoomNo"
                LcStrSqlTitle = LcStrSqlTitle & ",BillingTelNo,BillingTel_InSideNo,BillingTel_CellNo,Tel_FaxNo,YobiNum1"
                LcStrSqlTitle = LcStrSqlTitle & ",BillYyyyMm"

                LcArrSql = LcStrSqlTitle.Split(",")

                ' Mode 2 has no payment file; LcStrParam(2) is never opened because the payment
                ' section runs only for modes 1 and 3.
                LcStrParam(0) = ObjstrFileName(4)
                LcStrParam(1) = ObjstrFileName(5)
                LcStrParam(2) = ""

                LcStrSqlPRtBuf = "FROM TblDtOrderHanMain" & Space(1)

                ' Mode 2 takes rows that are not flagged deleted and whose DatePrintSeikyusho is
                ' filled and on or before the date. BillKubun must be '2', or '3' with YobiNum1=2,
                ' so a BillKubun '3' row falls into mode 1 or mode 2 according to YobiNum1.
                LcStrSqlSub2 = "WHERE("
                LcStrSqlSub2 = LcStrSqlSub2 & "(TblDtOrderHanMain.DeleteFlg='0') "
                LcStrSqlSub2 = LcStrSqlSub2 & " AND (DatePrintSeikyusho<=?) "
                LcStrSqlSub2 = LcStrSqlSub2 & " AND (DatePrintSeikyusho<>'') "
                LcStrSqlSub2 = LcStrSqlSub2 & " AND ((TblDtOrderHanMain.BillKubun='2') "
                LcStrSqlSub2 = LcStrSqlSub2 & "   OR (TblDtOrderHanMain.BillKubun='3' AND TblDtOrderHanMain.YobiNum1=2)) "
                LcStrSqlSub2 = LcStrSqlSub2 & ") "

                LcStrSqlSub3 = "Order by OrderNo;"

            ' Every mode other than 1 and 2 lands here, but only mode 3 stores keys and counts
            ' below. Any other value would write files without collecting anything to delete.
            Case Else '削除データ
                Dim LcStrTitle As String
                LcStrTitle = "受注No,見積日付,受注日付,納品予定日付,売上日付,入金予定日付"
                LcStrTitle = LcStrTitle & ",入金完了日付,見積書出力日付,納品書出力日付,請求書出力日付,入金方法"
                LcStrTitle = LcStrTitle & ",入金額累計,税込合計金額,消費税額,税抜合計額,値引後課税対象額"
                LcStrTitle = LcStrTitle & ",値引額,値引前課税対象額,非課税対象額,原価計,課税対象原価計"
                LcStrTitle = LcStrTitle & ",非課税対象原価計,消費税率,税区分,端数処理,明細１行目出力文字"
                LcStrTitle = LcStrTitle & ",顧客番号,顧客名,顧客名カナ,顧客所属名,顧客担当者名,公共団体CD"
                LcStrTitle = LcStrTitle & ",郵便番号,都道府県,郡市区町村,町域名,番地等,ビル名等,部屋番号等"
                LcStrTitle = LcStrTitle & ",電話番号,内線,携帯電話,FAX番号"
                LcStrTitle = LcStrTitle & ",備考,社外秘備考"
                LcStrTitle = LcStrTitle & ",担当者,担当者CD"
                LcStrTitle = LcStrTitle & ",請求区分,請求先CD,請求先名,請求先所属名,請求先担当者名,請求先公共団体CD"
                LcStrTitle = LcStrTitle & ",請求先郵便番号,請求先都道府県,請求先郡市区町村,請求先町域名,請求先番地等,請求先ビル名等,請求先部屋番号等"
                LcStrTitle = LcStrTitle & ",請求先電話番号,請求先内線,請求先軽帯電話,請求先FAX番号,請求先請求区分"
                LcStrTitle = LcStrTitle & ",一括請求年月"

                LcArrTitle = LcStrTitle.Split(",")

                Dim LcStrSqlTitle As String
                LcStrSqlTitle = "OrderNo,DateEstimate,DateOrder,DateNoki,DateSaled,DateNyukinYotei"
                LcStrSqlTitle = LcStrSqlTitle & ",DateNyukinKanryo,DatePrintEstimate,DatePrintNohinsho,DatePrintSeikyusho,NyukinKbn"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalNyukinGaku,TotalGokeiGaku,TotalTaxGaku,TotalZeinukiGaku,TotalKazeiTaishoGaku"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalNebiki,TotalSonota,TotalHikazeiTaishoGaku,TotalGenka,TotalKazeiTaishoGakuGenka"
                LcStrSqlTitle = LcStrSqlTitle & ",TotalHikazeiTaishoGakuGenka,TaxRitsu,TaxKbn,TaxHasuShori,YobiText1"
                LcStrSqlTitle = LcStrSqlTitle & ",CustomerCd,CutomerName,CustomerKana,CustomerGroupName,CustomerStaffName,CutomerCityCd"
                LcStrSqlTitle = LcStrSqlTitle & ",CutomerPostNo,CutomerPrefName,CutomerCityName,CutomerChoikiName,CutomerBanchi,CutomerBuillName,CutomerRoomNo"
                LcStrSqlTitle = LcStrSqlTitle & ",CutomerTelNo,CutomerTel_InSideNo,CutomerTel_CellNo,CutomerTel_FaxNo"
                LcStrSqlTitle = LcStrSqlTitle & ",Notes,NotesSecret"
                LcStrSqlTitle = LcStrSqlTitle & ",StaffName,StaffCd"
                LcStrSqlTitle = LcStrSqlTitle & ",BillKubun,BillingCd,BillingName,BillingGroupName,BillingStaffName,BillingCityCd"
                LcStrSqlTitle = LcStrSqlTitle & ",BillingPostNo,BillingPrefName,BillingCityName,BillingChoikiName,BillingBanchi,BillingBuillName,BillingRoomNo"
                LcStrSqlTitle = LcStrSqlTitle & ",BillingTelNo,BillingTel_InSideNo,BillingTel_CellNo,Tel_FaxNo,YobiNum1"
                LcStrSqlTitle = LcStrSqlTitle & ",BillYyyyMm"

                LcArrSql = LcStrSqlTitle.Split(",")

                LcStrParam(0) = ObjstrFileName(6)
                LcStrParam(1) = ObjstrFileName(7)
                LcStrParam(2) = ObjstrFileName(8)

                LcStrSqlPRtBuf = "FROM TblDtOrderHanMain" & Space(1)

                ' This filter has no placeholder and no date limit, which is why no parameter is
                ' added for this mode.
                LcStrSqlSub2 = "WHERE(TblDtOrderHanMain.DeleteFlg='1') "

                LcStrSqlSub3 = "Order by OrderNo;"

        End Select

        'SELECT 項目の成形
        LcStrSql = "SELECT "
        ' Builds the column list: OrderNo and DateEstimate become "SELECT
        ' TblDtOrderHanMain.OrderNo, TblDtOrderHanMain.DateEstimate, ...". Every column except the
        ' last is followed by a comma; the last gets a trailing space before FROM.
        For LcIntCounter = 0 To UBound(LcArrSql)
            Dim LcStrSelectTitle As String = LcArrSql(LcIntCounter)
            LcStrSqlSub1 = "TblDtOrderHanMain." & LcArrSql(LcIntCounter)
            If LcIntCounter = UBound(LcArrSql) Then
                LcStrSql = LcStrSql & LcStrSqlSub1 & " "
            Else
                LcStrSql = LcStrSql & LcStrSqlSub1 & ", "
            End If
        Next

        ' The final statement joins the SELECT list, the FROM clause, the WHERE clause and ORDER
        ' BY OrderNo without extra separators, so each piece relies on its own trailing space.
        LcStrSqlBuf = LcStrSql & LcStrSqlPRtBuf & LcStrSqlSub2 & LcStrSqlSub3

        LcIntRecCnt = 0

        'SQLオブジェクトを作成
        LcCmd = New OleDb.OleDbCommand(LcStrSqlBuf, PubCnDat)
        ' Only modes 1 and 2 have a ? in their WHERE clause, so only they bind the date.
        If InIntMode = 1 Or InIntMode = 2 Then
            LcCmd.Parameters.AddWithValue("@Date", InStrDate)
        End If

        LcRcd = LcCmd.ExecuteReader()

        'appends the new data to the end of file
        LcStrCsvFil = New System.IO.StreamWriter(LcStrParam(0), True, System.Text.Encoding.GetEncoding("unicode"))

        ' The file was opened in append mode with UTF-16 ("unicode") encoding before reading. The
        ' header line is written just before the first data row, so an empty result leaves an
        ' empty file. HasRows is always True once Read has returned a row.
        Do While LcRcd.Read
            If LcRcd.HasRows Then
                If LcIntRecCnt = 0 Then
                    LcStrCsvOut = ""
                    For LcIntCounter = 0 To UBound(LcArrTitle)
                        If LcStrCsvOut = "" Then
                            LcStrCsvOut = P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        Else
                            LcStrCsvOut = LcStrCsvOut & vbTab & P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        End If
                    Next
                    LcStrCsvFil.WriteLine(LcStrCsvOut)
                End If
                LcStrCsvOut = ""
                For LcIntCounter = 0 To UBound(LcArrSql)
                    Dim LcStrSelectTitle As String
                    LcStrSelectTitle = Trim(LcArrSql(LcIntCounter) & "")
                    ' Coded columns are turned into display text before writing. NyukinKbn goes
                    ' through P_TransComboConst_NyukinKbn with 0 as the first argument, the
                    ' billing and tax codes go through the branches below, and other columns are
                    ' written as their ToString text.
                    If LcStrSelectTitle = "NyukinKbn" Then
                        'Key1
                        LcStrSqlSub1 = P_TransComboConst_NyukinKbn(0, Trim(LcRcd(LcIntCounter).ToString & ""))
                    ElseIf LcStrSelectTitle = "BillKubun" OrElse _
                           LcStrSelectTitle = "YobiNum1" Then
                        ' BillKubun and YobiNum1 share the same translation through
                        ' P_GetBillKubnFrmConst.
                        LcStrSqlSub1 = P_GetBillKubnFrmConst(Trim(LcRcd(LcIntCounter).ToString & ""))
                    ElseIf LcStrSelectTitle = "TaxKbn" Then
                        ' Tax codes are translated only when numeric. Int truncates the text, so
                        ' "2" becomes 2, while an empty or non-numeric value yields an empty
                        ' field.
                        If IsNumeric(Trim(LcRcd(LcIntCounter).ToString & "")) = True Then
                            LcStrSqlSub1 = P_TransComboConst_KazeiKbn(Int(Trim(LcRcd(LcIntCounter).ToString & "")))
                        Else
                            LcStrSqlSub1 = ""
                        End If
                    ElseIf LcStrSelectTitle = "TaxHasuShori" Then
                        If IsNumeric(Trim(LcRcd(LcIntCounter).ToString & "")) = True Then
                            LcStrSqlSub1 = P_TransComboConst_TaxHasuShori(Int(Trim(LcRcd(LcIntCounter).ToString & "")))
                        Else
                            LcStrSqlSub1 = ""
                        End If
                    Else
                        LcStrSqlSub1 = LcRcd(LcIntCounter).ToString & ""
                    End If

                    ' Each field passes through P_GetForCsvSetStringTabSeparate, and the fields
                    ' are joined with tab characters into one line.
                    If LcStrCsvOut = "" Then
                        LcStrCsvOut = P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    Else
                        LcStrCsvOut = LcStrCsvOut & vbTab & P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    End If
                Next
                'データ書き込み
                LcIntRecCnt = LcIntRecCnt + 1
                LcStrCsvFil.WriteLine(LcStrCsvOut)

                'Save Object Delete
                Select Case InIntMode
                    Case 1
                        ' After the line is written, the OrderNo is appended to this mode's key
                        ' array at index counter+1, so slot 0 stays empty. P_DeleteOldDataMain
                        ' later deletes the orders held in this array.
                        ObjIntTblDtOrderHanMainOrderNoTan = ObjIntTblDtOrderHanMainOrderNoTan + 1
                        ReDim Preserve ObjStrTblDtOrderHanMainOrderNoTan(ObjIntTblDtOrderHanMainOrderNoTan)
                        ObjStrTblDtOrderHanMainOrderNoTan(ObjIntTblDtOrderHanMainOrderNoTan) = LcRcd("OrderNo").ToString & ""
                    Case 2
                        ObjIntTblDtOrderHanMainOrderNoIkt = ObjIntTblDtOrderHanMainOrderNoIkt + 1
                        ReDim Preserve ObjStrTblDtOrderHanMainOrderNoIkt(ObjIntTblDtOrderHanMainOrderNoIkt)
                        ObjStrTblDtOrderHanMainOrderNoIkt(ObjIntTblDtOrderHanMainOrderNoIkt) = LcRcd("OrderNo").ToString & ""
                    Case 3
                        ObjIntTblDtOrderHanMainOrderNoDel = ObjIntTblDtOrderHanMainOrderNoDel + 1
                        ReDim Preserve ObjStrTblDtOrderHanMainOrderNoDel(ObjIntTblDtOrderHanMainOrderNoDel)
                        ObjStrTblDtOrderHanMainOrderNoDel(ObjIntTblDtOrderHanMainOrderNoDel) = LcRcd("OrderNo").ToString & ""
                End Select

            End If
        Loop

        'COPY データファイル終了
        LcStrCsvFil.Close()
        LcStrCsvFil.Dispose()

        'SQLオブジェクトを閉じる
        LcRcd.Close()
        '閉じる
        LcCmd.Dispose()
        '受注明細
        If LcIntRecCnt > 0 Then
            ' Copies this call's keys into a local 1-based array. Indexes 1 to LcIntRecCnt of the
            ' module array hold only this call's keys, because P_DeleteOldDataMain resets the
            ' array and calls each mode once. For example, three main rows give LcStrOrderNo(1..3)
            ' with slot 0 empty.
            Dim LcStrOrderNo() As String
            ReDim LcStrOrderNo(0)
            For LcIntCounter = 1 To LcIntRecCnt

                ReDim Preserve LcStrOrderNo(LcIntCounter)
                Select Case InIntMode
                    Case 1
                        LcStrOrderNo(LcIntCounter) = ObjStrTblDtOrderHanMainOrderNoTan(LcIntCounter)
                    Case 2
                        LcStrOrderNo(LcIntCounter) = ObjStrTblDtOrderHanMainOrderNoIkt(LcIntCounter)
                    Case 3
                        LcStrOrderNo(LcIntCounter) = ObjStrTblDtOrderHanMainOrderNoDel(LcIntCounter)
                End Select

            Next

            ' The member file is opened only when main rows were exported, so with no main rows no
            ' member file is created.
            LcStrCsvFil = New System.IO.StreamWriter(LcStrParam(1), True, System.Text.Encoding.GetEncoding("unicode"))

            Dim LcStrTitle As String
            LcStrTitle = "受注No,明細枝番,販売品CD,分類1,分類2,社外向け呼称,かな,社内向け呼称,備考,単価,原価,数量,金額,原価計,単位,数量小数桁,課税区分,課税方法,課税率,在庫管理対象"

            LcArrTitle = LcStrTitle.Split(",")

            Dim LcStrSqlTitle As String
            LcStrSqlTitle = "OrderNo,BlcNo,MfShohinIdKey,Grp1,Grp2,HINMEI,HINMEI_KANA,HINMEI_HIDE,HINMEI_NOTE,PRICE,GENKA,Suryo,TotalPRICE,TotalGENKA,UNIT_NM,MAX_SHOSU,KazeiKbn,TaxHoho,TaxRitsu,ZaikoKanriKbn"

            LcArrSql = LcStrSqlTitle.Split(",")

            LcStrSql = "SELECT "

            For LcIntCounterSub = 0 To UBound(LcArrSql)
                If LcIntCounterSub = UBound(LcArrSql) Then
                    LcStrSql = LcStrSql & "TblDtOrderHanMember." & LcArrSql(LcIntCounterSub) & " "
                Else
                    LcStrSql = LcStrSql & "TblDtOrderHanMember." & LcArrSql(LcIntCounterSub) & ", "
                End If
            Next

            LcStrSqlPRtBuf = "FROM TblDtOrderHanMember" & Space(1)
            ' Member rows are queried one order at a time, in BlcNo order within each order. The
            ' orders follow the sequence in which the keys were collected, which is OrderNo order.
            LcStrSqlSub3 = "ORDER BY BlcNo;"

            'データ件数
            LcIntRecCnt = 0

            ' LcIntRecCnt counts member rows across all orders, so the header line is written
            ' once, before the first member row of the first order that has any.
            For LcIntCounter = 1 To UBound(LcStrOrderNo)
                ' OrderNo is converted with Int and spliced in unquoted; for example, key "1024"
                ' gives "WHERE(OrderNo=1024) ". A key that is not numeric makes the conversion
                ' throw.
                LcStrSqlSub2 = "WHERE(OrderNo=" & Int(LcStrOrderNo(LcIntCounter)) & ") "
                LcStrSqlBuf = LcStrSql & LcStrSqlPRtBuf & LcStrSqlSub2 & LcStrSqlSub3

                'SQLオブジェクトを作成
                LcCmd = New OleDb.OleDbCommand(LcStrSqlBuf, PubCnDat)

                LcRcd = LcCmd.ExecuteReader()

                Do While LcRcd.Read
                    If LcRcd.HasRows Then
                        If LcIntRecCnt = 0 Then
                            LcStrCsvOut = ""
                            For LcIntCounterSub = 0 To UBound(LcArrTitle)
                                If LcStrCsvOut = "" Then
                                    LcStrCsvOut = P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounterSub) & "")
                                Else
                                    LcStrCsvOut = LcStrCsvOut & vbTab & P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounterSub) & "")
                                End If
                            Next
                            LcStrCsvFil.WriteLine(LcStrCsvOut)
                        End If
                        LcStrCsvOut = ""
                        For LcIntCounterSub = 0 To UBound(LcArrSql)
                            Dim LcStrSelectTitle As String

                            LcStrSelectTitle = Trim(LcArrSql(LcIntCounterSub) & "")

                            ' KazeiKbn, TaxHoho and ZaikoKanriKbn are translated only when numeric
                            ' and are otherwise written empty. TaxHoho is passed as trimmed text,
                            ' while the other two are truncated with Int first.
                            If LcStrSelectTitle = "KazeiKbn" Then
                                If IsNumeric(Trim(LcRcd(LcIntCounterSub).ToString & "")) = True Then
                                    LcStrSqlSub1 = P_TransComboConst_KazeiKbn(Int(Trim(LcRcd(LcIntCounterSub).ToString & "")))
                                Else
                                    LcStrSqlSub1 = ""
                                End If
                            ElseIf LcStrSelectTitle = "TaxHoho" Then
                                If IsNumeric(Trim(LcRcd(LcIntCounterSub).ToString & "")) = True Then
                                    LcStrSqlSub1 = P_TransComboConst_TaxHoho(Trim(LcRcd(LcIntCounterSub).ToString & ""))
                                Else
                                    LcStrSqlSub1 = ""
                                End If
                            ElseIf LcStrSelectTitle = "ZaikoKanriKbn" Then
                                If IsNumeric(Trim(LcRcd(LcIntCounterSub).ToString & "")) = True Then
                                    LcStrSqlSub1 = P_TransComboConst_ZaikoKanriKbn(Int(Trim(LcRcd(LcIntCounterSub).ToString & "")))
                                Else
                                    LcStrSqlSub1 = ""
                                End If
                            Else
                                LcStrSqlSub1 = LcRcd(LcIntCounterSub).ToString & ""
                            End If

                            If LcStrCsvOut = "" Then
                                LcStrCsvOut = P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                            Else
                                LcStrCsvOut = LcStrCsvOut & vbTab & P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                            End If
                        Next
                        'データ書き込み
                        LcIntRecCnt = LcIntRecCnt + 1
                        LcStrCsvFil.WriteLine(LcStrCsvOut)

                        'Save Object Delete
                        Select Case InIntMode
                            Case 1
                                ' Per-mode member counts let P_DeleteOldDataMain remove a member
                                ' file that stayed empty.
                                ObjIntTblDtOrderHanMemberZui = ObjIntTblDtOrderHanMemberZui + 1
                            Case 2
                                ObjIntTblDtOrderHanMemberIkt = ObjIntTblDtOrderHanMemberIkt + 1
                            Case 3
                                ObjIntTblDtOrderHanMemberDel = ObjIntTblDtOrderHanMemberDel + 1
                        End Select

                    End If
                Loop

                LcRcd.Close()
                LcCmd.Dispose()
            Next
            LcStrCsvFil.Close()
            LcStrCsvFil.Dispose()

            '入金（随時), 入金（随時削除)
            If InIntMode = 1 Or InIntMode = 3 Then
                ' Payment rows are exported only for modes 1 and 3, into file 3 or file 8, using
                ' the same keys as the member loop.
                LcStrCsvFil = New System.IO.StreamWriter(LcStrParam(2), True, System.Text.Encoding.GetEncoding("unicode"))

                LcStrTitle = "受注No,入金日付,枝番,入金額,入金区分"

                LcArrTitle = LcStrTitle.Split(",")

                LcStrSqlTitle = "OrderNo,DateNyukin,BlcNo,NyukinGaku,NyukinKbn"

                LcArrSql = LcStrSqlTitle.Split(",")

                LcStrSql = "SELECT "

                For LcIntCounterSub = 0 To UBound(LcArrSql)
                    If LcIntCounterSub = UBound(LcArrSql) Then
                        LcStrSql = LcStrSql & "TblDtOrderHanNyukinTAN." & LcArrSql(LcIntCounterSub) & " "
                    Else
                        LcStrSql = LcStrSql & "TblDtOrderHanNyukinTAN." & LcArrSql(LcIntCounterSub) & ", "
                    End If
                Next

                LcStrSqlPRtBuf = "FROM TblDtOrderHanNyukinTAN" & Space(1)
                ' Within each order, payments are listed by DateNyukin and then BlcNo; the header
                ' is again written once across all orders.
                LcStrSqlSub3 = "ORDER BY DateNyukin, BlcNo;"

                'データ件数
                LcIntRecCnt = 0

                For LcIntCounter = 1 To UBound(LcStrOrderNo)

                    LcStrSqlSub2 = "WHERE(OrderNo=" & Int(LcStrOrderNo(LcIntCounter)) & ") "
                    LcStrSqlBuf = LcStrSql & LcStrSqlPRtBuf & LcStrSqlSub2 & LcStrSqlSub3
                    'SQLオブジェクトを作成
                    LcCmd = New OleDb.OleDbCommand(LcStrSqlBuf, PubCnDat)

                    LcRcd = LcCmd.ExecuteReader()

                    Do While LcRcd.Read
                        If LcRcd.HasRows Then
                            If LcIntRecCnt = 0 Then
                                LcStrCsvOut = ""
                                For LcIntCounterSub = 0 To UBound(LcArrTitle)
                                    If LcStrCsvOut = "" Then
                                        LcStrCsvOut = P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounterSub) & "")
                                    Else
                                        LcStrCsvOut = LcStrCsvOut & vbTab & P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounterSub) & "")
                                    End If
                                Next
                                LcStrCsvFil.WriteLine(LcStrCsvOut)
                            End If
                            LcStrCsvOut = ""
                            For LcIntCounterSub = 0 To UBound(LcArrSql)
                                Dim LcStrSelectTitle As String
                                LcStrSelectTitle = Trim(LcArrSql(LcIntCounterSub) & "")

                                If LcStrSelectTitle = "NyukinKbn" Then
                                    'Key1
                                    LcStrSqlSub1 = P_TransComboConst_NyukinKbn(0, Trim(LcRcd(LcIntCounterSub).ToString & ""))
                                Else
                                    LcStrSqlSub1 = LcRcd(LcIntCounterSub).ToString & ""
                                End If

                                If LcStrCsvOut = "" Then
                                    LcStrCsvOut = P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                                Else
                                    LcStrCsvOut = LcStrCsvOut & vbTab & P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                                End If
                            Next
                            'データ書き込み
                            LcStrCsvFil.WriteLine(LcStrCsvOut)
                            LcIntRecCnt = LcIntRecCnt + 1

                            ' Adds to the total for the final message, then to the per-mode count
                            ' that decides whether the payment file is removed.
                            ObjIntTblDtOrderHanNyukinTAN = ObjIntTblDtOrderHanNyukinTAN + 1

                            'Save Object Delete
                            Select Case InIntMode
                                Case 1
                                    ObjIntTblDtOrderHanNyukinTANZui = ObjIntTblDtOrderHanNyukinTANZui + 1
                                ' Mode 2 never reaches here because of the mode check above the
                                ' payment export.
                                Case 2
                                Case 3
                                    ObjIntTblDtOrderHanNyukinTANDel = ObjIntTblDtOrderHanNyukinTANDel + 1
                            End Select

                        End If
                    Loop

                    LcRcd.Close()
                    LcCmd.Dispose()
                Next

                LcStrCsvFil.Close()
                LcStrCsvFil.Dispose()

            End If
        End If

        ' True is returned once the files are closed; no path in this method returns False.
        LcBlnRtn = True

        GoTo P_DeleteOldDataSubPutDtOrderHanMainTan_End

P_DeleteOldDataSubPutDtOrderHanMainTan_End:
        P_DeleteOldDataSubPutTblDtOrderHanMainTan = LcBlnRtn
    End Function

    '---------------------------------------------------------------------------------------
    '   機能説明 : 一括請求入金(T)表と残高調整をテキスト出力
    '----------------------------------------------------------------------------------------
    Public Function P_DeleteOldDataSubPutTblDtUrikakeNyukinHan(ByVal InStrDate As String) As Boolean

        ' Writes two files from TblDtUrikakeNyukinHan joined to TblMfCustomer for the name. File 9
        ' gets rows whose YobiTxt5 is blank, whose NyukinDay is on or before the date, and which
        ' have KasanFlg='1' or DeleteFlg='1'. File 10 gets rows whose YobiTxt5 equals the fixed
        ' literal of the second query. Every exported row's CustomerCd, NyukinDay and BlcNo is
        ' appended to the module key arrays, so P_DeleteOldDataMain deletes the rows of both
        ' files.
        Dim LcCmd As OleDb.OleDbCommand
        Dim LcCmd1 As OleDb.OleDbCommand
        Dim LcRcd As OleDb.OleDbDataReader
        Dim LcRcd1 As OleDb.OleDbDataReader
        Dim LcIntCounter As Integer
        Dim LcIntRecCnt As Integer
        Dim LcBlnRtn As Boolean
        Dim LcStrCsvFil As StreamWriter

        Dim LcStrColumnTitle As String
        Dim LcStrColumnData As String
        Dim LcArrTitle() As String
        Dim LcArrColumn() As String

        Dim LcStrSql As String
        Dim LcStrSqlSub1 As String
        Dim LcStrSqlSub2 As String
        Dim LcStrSqlSub3 As String

        LcBlnRtn = False

        ' The mode-201 form of the date fills the ? of the first query.
        InStrDate = P_DateFormat2(InStrDate, 201)
        '一括請求入金 = 入金タイプ

        Dim LcStrTitle As String = "顧客CD,顧客名,入金日付,枝番,入金額,振込区分,調整額,調整事由,合計額,備考,削除"
        LcArrTitle = LcStrTitle.Split(",")

        Dim LcStrSqlTitle As String = "CustomerCd,CutomerName,NyukinDay,BlcNo,NyukinGaku,YobiTxt2,JishaFutanKin,JishaFutanKbn,TotalKin,YobiTxt1,DeleteFlg"
        LcArrColumn = LcStrSqlTitle.Split(",")

        'SELECT 項目の成形
        LcStrSql = "SELECT "
        ' CutomerName comes from the customer master. Every other column is qualified with
        ' TblDtUrikakeNyukinHan, which keeps CustomerCd unambiguous since both joined tables have
        ' it.
        For LcIntCounter = 0 To UBound(LcArrColumn)
            LcStrColumnData = LcArrColumn(LcIntCounter)
            If LcStrColumnData = "CutomerName" Then
                LcStrSqlSub1 = "TblMfCustomer.CutomerName"
            ElseIf LcStrColumnData = "CustomerCd" Then
                LcStrSqlSub1 = "TblDtUrikakeNyukinHan.CustomerCd"
            ElseIf LcStrColumnData = "DeleteFlg" Then
                LcStrSqlSub1 = "TblDtUrikakeNyukinHan.DeleteFlg"

            Else
                LcStrSqlSub1 = "TblDtUrikakeNyukinHan." & LcArrColumn(LcIntCounter)
            End If
            If LcIntCounter = UBound(LcArrColumn) Then
                LcStrSql = LcStrSql & LcStrSqlSub1 & " "
            Else
                LcStrSql = LcStrSql & LcStrSqlSub1 & ", "
            End If
        Next

        LcStrSqlSub1 = "FROM TblDtUrikakeNyukinHan" & Space(1)
        ' The LEFT JOIN keeps payment rows whose customer code has no master row; their name field
        ' is then written empty.
        LcStrSqlSub1 = LcStrSqlSub1 & "LEFT JOIN TblMfCustomer ON "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtUrikakeNyukinHan.CustomerCd = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfCustomer.CustomerCd "
        LcStrSqlSub2 = " WHERE("
        ' YobiTxt5 & '' turns a Null into an empty string before Trim, so rows with a Null or
        ' blank YobiTxt5 both pass.
        LcStrSqlSub2 = LcStrSqlSub2 & "(Trim(YobiTxt5 & '')='')"
        LcStrSqlSub2 = LcStrSqlSub2 & " AND (NyukinDay<=?)"
        '2010/11/01 親と枝の情報がアバウト（調整額など）なので親情報は残し子供の年月日を１なった時はPurgeしない事にする。
        LcStrSqlSub2 = LcStrSqlSub2 & " AND ((KasanFlg='1') "

        '削除対象を加える 2020/07/21
        LcStrSqlSub2 = LcStrSqlSub2 & " OR "
        ' Rows flagged deleted are taken whatever their KasanFlg, but still only when NyukinDay is
        ' on or before the date and YobiTxt5 is blank.
        LcStrSqlSub2 = LcStrSqlSub2 & " (TblDtUrikakeNyukinHan.DeleteFlg='1')) "

        LcStrSqlSub2 = LcStrSqlSub2 & ") "

        ' Sorting by customer, day and branch groups each customer's rows together in the file.
        LcStrSqlSub3 = "Order by TblDtUrikakeNyukinHan.CustomerCd, NyukinDay, BlcNo;"
        LcStrSql = LcStrSql & LcStrSqlSub1 & LcStrSqlSub2 & LcStrSqlSub3

        LcIntRecCnt = 0

        'SQLオブジェクトを作成
        LcCmd = New OleDb.OleDbCommand(LcStrSql, PubCnDat)
        ' Binds by position to the only ?, the NyukinDay limit.
        LcCmd.Parameters.AddWithValue("@NyukinDay", InStrDate)

        LcRcd = LcCmd.ExecuteReader()

        'appends the new data to the end of file
        LcStrCsvFil = New System.IO.StreamWriter(ObjstrFileName(9), True, System.Text.Encoding.GetEncoding("unicode"))

        ' Same header-on-first-row pattern as the other exports, so file 9 stays empty when
        ' nothing matches.
        Do While LcRcd.Read
            If LcRcd.HasRows Then
                If LcIntRecCnt = 0 Then
                    LcStrColumnTitle = ""
                    For LcIntCounter = 0 To UBound(LcArrTitle)
                        If LcStrColumnTitle = "" Then
                            LcStrColumnTitle = P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        Else
                            LcStrColumnTitle = LcStrColumnTitle & vbTab & P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        End If
                    Next
                    LcStrCsvFil.WriteLine(LcStrColumnTitle)
                End If
                LcStrColumnTitle = ""
                For LcIntCounter = 0 To UBound(LcArrColumn)
                    LcStrColumnData = Trim(LcArrColumn(LcIntCounter) & "")
                    ' YobiTxt2 is translated by P_TransComboConst_NyukinKbnOnlyN and JishaFutanKbn
                    ' by P_TransComboConst_SonkinKbn. DeleteFlg '1' becomes the label 削除したデータ, and
                    ' any other value becomes an empty field.
                    If LcStrColumnData = "YobiTxt2" Then
                        LcStrSqlSub1 = P_TransComboConst_NyukinKbnOnlyN(Trim(LcRcd(LcIntCounter).ToString & ""))
                    ElseIf LcStrColumnData = "JishaFutanKbn" Then
                        LcStrSqlSub1 = P_TransComboConst_SonkinKbn(Trim(LcRcd(LcIntCounter).ToString & ""))
                    ElseIf LcStrColumnData = "DeleteFlg" Then
                        If Trim(LcRcd(LcIntCounter).ToString & "") = "1" Then
                            LcStrSqlSub1 = "削除したデータ"
                        Else
                            LcStrSqlSub1 = ""
                        End If
                    Else
                        LcStrSqlSub1 = LcRcd(LcIntCounter).ToString & ""
                    End If
                    If LcStrColumnTitle = "" Then
                        LcStrColumnTitle = P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    Else
                        LcStrColumnTitle = LcStrColumnTitle & vbTab & P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    End If
                Next
                'データ書き込み
                LcIntRecCnt = LcIntRecCnt + 1
                LcStrCsvFil.WriteLine(LcStrColumnTitle)
                ' The key triple is appended at counter+1 and read by column name, so it does not
                ' depend on the translated field text.
                ObjIntTblDtUrikakeNyukinHan = ObjIntTblDtUrikakeNyukinHan + 1
                ReDim Preserve ObjStrTblDtUrikakeNyukinHanCustomerCd(ObjIntTblDtUrikakeNyukinHan)
                ReDim Preserve ObjStrTblDtUrikakeNyukinHanNyukinDay(ObjIntTblDtUrikakeNyukinHan)
                ReDim Preserve ObjStrTblDtUrikakeNyukinHanBlcNo(ObjIntTblDtUrikakeNyukinHan)
                ObjStrTblDtUrikakeNyukinHanCustomerCd(ObjIntTblDtUrikakeNyukinHan) = LcRcd("CustomerCd").ToString & ""
                ObjStrTblDtUrikakeNyukinHanNyukinDay(ObjIntTblDtUrikakeNyukinHan) = LcRcd("NyukinDay").ToString & ""
                ObjStrTblDtUrikakeNyukinHanBlcNo(ObjIntTblDtUrikakeNyukinHan) = LcRcd("BlcNo").ToString & ""
            End If
        Loop
        'COPY データファイル終了
        LcStrCsvFil.Close()
        LcStrCsvFil.Dispose()

        'SQLオブジェクトを閉じる
        LcRcd.Close()
        '閉じる
        LcCmd.Dispose()

        ' Second export: the same table and join, written to file 10 with six columns and no value
        ' translation.
        LcStrTitle = "顧客CD,顧客名,残高調整日付,枝番,残高調整額,備考"
        LcArrTitle = LcStrTitle.Split(",")

        LcStrSqlTitle = "CustomerCd,CutomerName,NyukinDay,BlcNo,YobiDbl1,YobiTxt1"
        LcArrColumn = LcStrSqlTitle.Split(",")

        'SELECT 項目の成形
        LcStrSql = "SELECT "
        For LcIntCounter = 0 To UBound(LcArrColumn)
            LcStrColumnData = LcArrColumn(LcIntCounter)
            If LcStrColumnData = "CutomerName" Then
                LcStrSqlSub1 = "TblMfCustomer.CutomerName"
            ElseIf LcStrColumnData = "CustomerCd" Then
                LcStrSqlSub1 = "TblDtUrikakeNyukinHan.CustomerCd"
            ElseIf LcStrColumnData = "DeleteFlg" Then
                LcStrSqlSub1 = "TblDtUrikakeNyukinHan.DeleteFlg"
            Else
                LcStrSqlSub1 = "TblDtUrikakeNyukinHan." & LcArrColumn(LcIntCounter)
            End If
            If LcIntCounter = UBound(LcArrColumn) Then
                LcStrSql = LcStrSql & LcStrSqlSub1 & " "
            Else
                LcStrSql = LcStrSql & LcStrSqlSub1 & ", "
            End If
        Next

        LcStrSqlSub1 = "FROM TblDtUrikakeNyukinHan" & Space(1)
        LcStrSqlSub1 = LcStrSqlSub1 & "LEFT JOIN TblMfCustomer ON "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtUrikakeNyukinHan.CustomerCd = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfCustomer.CustomerCd "
        LcStrSqlSub2 = " WHERE("
        ' Rows are picked only by YobiTxt5 matching the fixed literal. There is no date condition,
        ' so InStrDate limits neither this export nor the deletes of its keys.
        LcStrSqlSub2 = LcStrSqlSub2 & "(Trim(YobiTxt5 & '')='22222222222222222222')"
        LcStrSqlSub2 = LcStrSqlSub2 & ") "
        LcStrSqlSub3 = "Order by TblDtUrikakeNyukinHan.CustomerCd, NyukinDay, BlcNo;"
        LcStrSql = LcStrSql & LcStrSqlSub1 & LcStrSqlSub2 & LcStrSqlSub3

        LcIntRecCnt = 0

        'SQLオブジェクトを作成
        LcCmd1 = New OleDb.OleDbCommand(LcStrSql, PubCnDat)

        ' Uses its own command and reader; the first reader is already closed, so the connection
        ' is free for this one.
        LcRcd1 = LcCmd1.ExecuteReader()

        'appends the new data to the end of file
        LcStrCsvFil = New System.IO.StreamWriter(ObjstrFileName(10), True, System.Text.Encoding.GetEncoding("unicode"))

        Do While LcRcd1.Read
            If LcRcd1.HasRows Then
                If LcIntRecCnt = 0 Then
                    LcStrColumnTitle = ""
                    For LcIntCounter = 0 To UBound(LcArrTitle)
                        If LcStrColumnTitle = "" Then
                            LcStrColumnTitle = P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        Else
                            LcStrColumnTitle = LcStrColumnTitle & vbTab & P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        End If
                    Next
                    LcStrCsvFil.WriteLine(LcStrColumnTitle)
                End If
                LcStrColumnTitle = ""
                For LcIntCounter = 0 To UBound(LcArrColumn)
                    LcStrColumnData = Trim(LcArrColumn(LcIntCounter) & "")
                    ' Values are written as their ToString text, without the translations the
                    ' first export applies.
                    LcStrSqlSub1 = LcRcd1(LcIntCounter).ToString & ""
                    If LcStrColumnTitle = "" Then
                        LcStrColumnTitle = P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    Else
                        LcStrColumnTitle = LcStrColumnTitle & vbTab & P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    End If
                Next
                'データ書き込み
                LcIntRecCnt = LcIntRecCnt + 1
                LcStrCsvFil.WriteLine(LcStrColumnTitle)
                ' These keys continue the same arrays after the first query's keys. The delete in
                ' P_DeleteOldDataMain therefore removes these rows too, and the reported count
                ' includes them.
                ObjIntTblDtUrikakeNyukinHan = ObjIntTblDtUrikakeNyukinHan + 1
                ReDim Preserve ObjStrTblDtUrikakeNyukinHanCustomerCd(ObjIntTblDtUrikakeNyukinHan)
                ReDim Preserve ObjStrTblDtUrikakeNyukinHanNyukinDay(ObjIntTblDtUrikakeNyukinHan)
                ReDim Preserve ObjStrTblDtUrikakeNyukinHanBlcNo(ObjIntTblDtUrikakeNyukinHan)
                ObjStrTblDtUrikakeNyukinHanCustomerCd(ObjIntTblDtUrikakeNyukinHan) = LcRcd1("CustomerCd").ToString & ""
                ObjStrTblDtUrikakeNyukinHanNyukinDay(ObjIntTblDtUrikakeNyukinHan) = LcRcd1("NyukinDay").ToString & ""
                ObjStrTblDtUrikakeNyukinHanBlcNo(ObjIntTblDtUrikakeNyukinHan) = LcRcd1("BlcNo").ToString & ""
            End If
        Loop
        'COPY データファイル終了
        LcStrCsvFil.Close()
        LcStrCsvFil.Dispose()

        'SQLオブジェクトを閉じる
        LcRcd1.Close()
        '閉じる
        LcCmd1.Dispose()

        LcBlnRtn = True

        GoTo P_DeleteOldDataSubPutTblDtUrikakeNyukinHan_End

P_DeleteOldDataSubPutTblDtUrikakeNyukinHan_End:
        P_DeleteOldDataSubPutTblDtUrikakeNyukinHan = LcBlnRtn
    End Function

    '---------------------------------------------------------------------------------------
    '   機能説明 : 在庫移動(T)表をテキスト出力
    '----------------------------------------------------------------------------------------
    Public Function P_DeleteOldDataSubPutTblDtZaikoIdou(ByVal InStrDate As String) As Boolean

        ' Exports stock-movement rows to file 11, using the same WHERE clause as the
        ' stock-movement delete in P_DeleteOldDataMain so that the file holds the rows that delete
        ' targets. Names for the product, the movement kind, the supplier, the return destination
        ' and the sales customer are joined in from master and sales tables.
        Dim LcCmd As OleDb.OleDbCommand
        Dim LcRcd As OleDb.OleDbDataReader
        Dim LcIntCounter As Integer
        Dim LcIntRecCnt As Integer
        Dim LcBlnRtn As Boolean
        Dim LcStrCsvFil As StreamWriter

        Dim LcStrColumnTitle As String
        Dim LcStrColumnData As String
        Dim LcArrTitle() As String
        Dim LcArrColumn() As String

        Dim LcStrSql As String
        Dim LcStrSqlSub1 As String
        Dim LcStrSqlSub3 As String
        Dim LcStrSqlSub4 As String

        Dim LcStrSqlBuf As String

        LcBlnRtn = False

        ' The mode-201 form is also used by the stock-movement delete, so both compare NyuShukoDay
        ' with the same value.
        InStrDate = P_DateFormat2(InStrDate, 201)

        '2005:09/28 追加
        Dim LcStrTitle As String = "品CD,品名(社内),品名(社外),移動数,区分CD,区分名,移動日,枝No,仕入先CD,仕入先名,仕入単価,仕入合計,返品先CD,返品先名,販売CD,顧客CD,顧客名,備考"
        ' Eighteen labels for eighteen columns, matched by index.
        LcArrTitle = LcStrTitle.Split(",")

        Dim LcStrSqlTitle As String = "IdKey,HINMEI_HMF,HINMEI_MF,IdouSu,Kubun,NyuShukkoName,NyuShukoDay,BlcNo,ShiiresakiCd,ShiiresakiNm,ShireTanka,ShireKakaku,HenpinsakiCd,HenpinsakiNm,OrderNo,Han_CustomerCd,HanbaisakiNm,Notes"
        LcArrColumn = LcStrSqlTitle.Split(",")

        'SELECT 項目の成形
        LcStrSql = "SELECT "
        ' Columns from joined tables are aliased (HINMEI_HMF, HINMEI_MF, ShiiresakiNm,
        ' HenpinsakiNm, Han_CustomerCd, HanbaisakiNm) so that each reader position has a distinct
        ' name. The rest come from TblDtZaikoIdou.
        For LcIntCounter = 0 To UBound(LcArrColumn)
            LcStrColumnData = LcArrColumn(LcIntCounter)
            If LcStrColumnData = "NyuShukkoName" Then
                LcStrSqlSub1 = "TblMfZaikoNyuShuKbn.NyuShukkoName"
            ElseIf LcStrColumnData = "HINMEI_HMF" Then
                LcStrSqlSub1 = "TblMfShohinHan.HINMEI_HIDE AS HINMEI_HMF"
            ElseIf LcStrColumnData = "HINMEI_MF" Then
                LcStrSqlSub1 = "TblMfShohinHan.HINMEI AS HINMEI_MF"
            ElseIf LcStrColumnData = "ShiiresakiNm" Then
                LcStrSqlSub1 = "TblMfCustomer_1.CutomerName AS ShiiresakiNm"
            ElseIf LcStrColumnData = "HenpinsakiNm" Then
                LcStrSqlSub1 = "TblMfCustomer_2.CutomerName as HenpinsakiNm"
            ElseIf LcStrColumnData = "Han_CustomerCd" Then
                LcStrSqlSub1 = "TblDtOrderHanMain.CustomerCd as Han_CustomerCd "
            ElseIf LcStrColumnData = "HanbaisakiNm" Then
                LcStrSqlSub1 = "TblMfCustomer.CutomerName as HanbaisakiNm"
            Else
                LcStrSqlSub1 = "TblDtZaikoIdou." & LcArrColumn(LcIntCounter)
            End If
            If LcIntCounter = UBound(LcArrColumn) Then
                LcStrSql = LcStrSql & LcStrSqlSub1 & " "
            Else
                LcStrSql = LcStrSql & LcStrSqlSub1 & ", "
            End If
        Next

        ' Access-style SQL needs each extra JOIN wrapped in parentheses, so the seven opening
        ' parentheses are closed one per join below. The chain links each movement to its order
        ' line, then its order header with the sales customer, then the out and in warehouse rows.
        ' It then adds the supplier and the return customer through two aliases of TblMfCustomer,
        ' the product master and the movement kind.
        LcStrSqlSub1 = "((((((("
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtZaikoIdou "
        LcStrSqlSub1 = LcStrSqlSub1 & "LEFT JOIN "
        ' The order line is matched on both OrderNo and OrderBlcNo, and the order header is
        ' reached through that line. A movement without a matching line therefore gets empty
        ' sales-customer fields.
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtOrderHanMember ON (TblDtZaikoIdou.OrderNo = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtOrderHanMember.OrderNo) AND ("
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtZaikoIdou.OrderBlcNo = TblDtOrderHanMember.BlcNo))"
        LcStrSqlSub1 = LcStrSqlSub1 & " LEFT JOIN ("
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtOrderHanMain"
        LcStrSqlSub1 = LcStrSqlSub1 & " LEFT JOIN TblMfCustomer"
        LcStrSqlSub1 = LcStrSqlSub1 & " ON TblDtOrderHanMain.CustomerCd = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfCustomer.CustomerCd) ON "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtOrderHanMember.OrderNo = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtOrderHanMain.OrderNo)"
        LcStrSqlSub1 = LcStrSqlSub1 & " LEFT JOIN "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfZaikoSoko"
        LcStrSqlSub1 = LcStrSqlSub1 & " ON (TblDtZaikoIdou.OutSokoNo = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfZaikoSoko.SokoNo) AND ("
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtZaikoIdou.OutBlanchNo = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfZaikoSoko.BlanchNo))"
        LcStrSqlSub1 = LcStrSqlSub1 & " LEFT JOIN "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfZaikoSoko AS TblMfZaikoSoko_1 ON ("
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtZaikoIdou.InSokoNo = TblMfZaikoSoko_1.SokoNo) AND ("
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtZaikoIdou.InBlanchNo = TblMfZaikoSoko_1.BlanchNo))"
        LcStrSqlSub1 = LcStrSqlSub1 & " LEFT JOIN "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfCustomer AS TblMfCustomer_1 ON "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtZaikoIdou.ShiiresakiCd = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfCustomer_1.CustomerCd)"
        LcStrSqlSub1 = LcStrSqlSub1 & " LEFT JOIN "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfCustomer AS TblMfCustomer_2 ON "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblDtZaikoIdou.HenpinsakiCd = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfCustomer_2.CustomerCd)"
        LcStrSqlSub1 = LcStrSqlSub1 & " LEFT JOIN "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfShohinHan"
        LcStrSqlSub1 = LcStrSqlSub1 & " ON TblDtZaikoIdou.IdKey = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfShohinHan.IdKey)"
        LcStrSqlSub1 = LcStrSqlSub1 & " LEFT JOIN "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfZaikoNyuShuKbn"
        LcStrSqlSub1 = LcStrSqlSub1 & " ON TblDtZaikoIdou.Kubun = "
        LcStrSqlSub1 = LcStrSqlSub1 & "TblMfZaikoNyuShuKbn.IdKey "

        ' Kind 4 ignores its second argument and returns only the WHERE text with one ?, which the
        ' parameter below fills.
        LcStrSqlSub4 = P_DeleteOldDataSubGetHanbaiDeleteSql(4, InStrDate)

        'ORDER BY 他
        LcStrSqlSub3 = " ORDER BY "
        LcStrSqlSub3 = LcStrSqlSub3 & "TblDtZaikoIdou.IdKey, TblDtZaikoIdou.NyuShukoDay , TblDtZaikoIdou.Kubun, TblDtZaikoIdou.BlcNo "

        ' FROM is added here because LcStrSqlSub1 holds only the join chain. The ORDER BY text
        ' starts with a space because the WHERE text has no trailing one.
        LcStrSqlBuf = LcStrSql & "FROM " & LcStrSqlSub1 & LcStrSqlSub4 & LcStrSqlSub3

        LcIntRecCnt = 0

        'SQLオブジェクトを作成
        LcCmd = New OleDb.OleDbCommand(LcStrSqlBuf, PubCnDat)
        ' Binds by position to the single ? of the kind-4 WHERE clause.
        LcCmd.Parameters.AddWithValue("@NyuShukoDay", InStrDate)

        LcRcd = LcCmd.ExecuteReader()

        'appends the new data to the end of file
        LcStrCsvFil = New System.IO.StreamWriter(ObjstrFileName(11), True, System.Text.Encoding.GetEncoding("unicode"))
        ' Writes the header on the first row, then each field as its ToString text with no
        ' translation.
        Do While LcRcd.Read
            If LcRcd.HasRows Then
                If LcIntRecCnt = 0 Then
                    LcStrColumnTitle = ""
                    For LcIntCounter = 0 To UBound(LcArrTitle)
                        If LcStrColumnTitle = "" Then
                            LcStrColumnTitle = P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        Else
                            LcStrColumnTitle = LcStrColumnTitle & vbTab & P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        End If
                    Next
                    LcStrCsvFil.WriteLine(LcStrColumnTitle)
                End If
                LcStrColumnTitle = ""
                For LcIntCounter = 0 To UBound(LcArrColumn)
                    LcStrColumnData = Trim(LcArrColumn(LcIntCounter) & "")
                    LcStrSqlSub1 = LcRcd(LcIntCounter).ToString & ""
                    If LcStrColumnTitle = "" Then
                        LcStrColumnTitle = P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    Else
                        LcStrColumnTitle = LcStrColumnTitle & vbTab & P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    End If
                Next
                'データ書き込み
                LcIntRecCnt = LcIntRecCnt + 1
                LcStrCsvFil.WriteLine(LcStrColumnTitle)
                ' Counts rows for the final message.
                ObjIntTblDtZaikoIdou = ObjIntTblDtZaikoIdou + 1

            End If
        Loop
        'COPY データファイル終了
        LcStrCsvFil.Close()
        LcStrCsvFil.Dispose()

        'SQLオブジェクトを閉じる
        LcRcd.Close()
        '閉じる
        LcCmd.Dispose()

        LcBlnRtn = True

        GoTo P_DeleteOldDataSubPutTblDtZaikoIdou_End

P_DeleteOldDataSubPutTblDtZaikoIdou_End:
        P_DeleteOldDataSubPutTblDtZaikoIdou = LcBlnRtn
    End Function

    '---------------------------------------------------------------------------------------
    '   機能説明 : バックアップ記録(T)表をテキスト出力
    '----------------------------------------------------------------------------------------
    Public Function P_DeleteOldDataSubPutTblDtBackUpLog(ByVal InStrDate As String) As Boolean

        ' Exports TblDtBackUpLog rows dated on or before the date to file 12 and counts them.
        ' P_DeleteOldDataMain removes file 12 when the count is 0 and deletes matching rows with
        ' its own statement.
        Dim LcCmd As OleDb.OleDbCommand
        Dim LcRcd As OleDb.OleDbDataReader
        Dim LcIntCounter As Integer
        Dim LcIntRecCnt As Integer
        Dim LcBlnRtn As Boolean
        Dim LcStrCsvFil As StreamWriter

        Dim LcStrColumnTitle As String
        Dim LcStrColumnData As String
        Dim LcArrTitle() As String
        Dim LcArrColumn() As String

        Dim LcStrSql As String
        Dim LcStrSqlSub1 As String
        Dim LcStrSqlSub2 As String
        Dim LcStrSqlSub3 As String

        Dim LcStrSqlBuf As String

        LcBlnRtn = False

        InStrDate = P_DateFormat2(InStrDate, 201)

        ' Three labels for three columns, matched by index.
        Dim ConstTitle As String = "バックアップ日時,バックアップPC,バックアップ先"
        LcArrTitle = ConstTitle.Split(",")

        Dim ConstColumn As String = "BackUpDayTime,BackUpPC,BackUpFile"
        LcArrColumn = ConstColumn.Split(",")

        'SELECT 項目の成形
        LcStrSql = "SELECT "
        For LcIntCounter = 0 To UBound(LcArrColumn)
            LcStrColumnData = LcArrColumn(LcIntCounter)
            LcStrSqlSub1 = "TblDtBackUpLog." & LcArrColumn(LcIntCounter)

            If LcIntCounter = UBound(LcArrColumn) Then
                LcStrSql = LcStrSql & LcStrSqlSub1 & " "
            Else
                LcStrSql = LcStrSql & LcStrSqlSub1 & ", "
            End If
        Next

        LcStrSqlSub1 = "TblDtBackUpLog "
        ' Format$ turns BackUpDayTime into eight-digit yyyymmdd text, and the comparison with the
        ' parameter is a string comparison. It therefore holds only when the parameter uses the
        ' same layout.
        LcStrSqlSub2 = "WHERE (Format$(BackUpDayTime,'yyyymmdd')<=?)"

        'ORDER BY 他
        LcStrSqlSub3 = " ORDER BY "
        ' Rows are written oldest first.
        LcStrSqlSub3 = LcStrSqlSub3 & "TblDtBackUpLog.BackUpDayTime "

        LcStrSqlBuf = LcStrSql & "FROM " & LcStrSqlSub1 & LcStrSqlSub2 & LcStrSqlSub3

        LcIntRecCnt = 0

        'SQLオブジェクトを作成
        LcCmd = New OleDb.OleDbCommand(LcStrSqlBuf, PubCnDat)
        ' The mode-201 form of the date fills the ?.
        LcCmd.Parameters.AddWithValue("@BackUpDay", InStrDate)

        LcRcd = LcCmd.ExecuteReader()

        'appends the new data to the end of file
        LcStrCsvFil = New System.IO.StreamWriter(ObjstrFileName(12), True, System.Text.Encoding.GetEncoding("unicode"))
        ' Same header-on-first-row pattern, so file 12 stays empty and is later removed when
        ' nothing matches.
        Do While LcRcd.Read
            If LcRcd.HasRows Then
                If LcIntRecCnt = 0 Then
                    LcStrColumnTitle = ""
                    For LcIntCounter = 0 To UBound(LcArrTitle)
                        If LcStrColumnTitle = "" Then
                            LcStrColumnTitle = P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        Else
                            LcStrColumnTitle = LcStrColumnTitle & vbTab & P_GetForCsvSetStringTabSeparate(LcArrTitle(LcIntCounter) & "")
                        End If
                    Next
                    LcStrCsvFil.WriteLine(LcStrColumnTitle)
                End If
                LcStrColumnTitle = ""
                For LcIntCounter = 0 To UBound(LcArrColumn)
                    LcStrColumnData = Trim(LcArrColumn(LcIntCounter) & "")
                    LcStrSqlSub1 = LcRcd(LcIntCounter).ToString & ""
                    If LcStrColumnTitle = "" Then
                        LcStrColumnTitle = P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    Else
                        LcStrColumnTitle = LcStrColumnTitle & vbTab & P_GetForCsvSetStringTabSeparate(LcStrSqlSub1 & "")
                    End If
                Next
                'データ書き込み
                LcIntRecCnt = LcIntRecCnt + 1
                LcStrCsvFil.WriteLine(LcStrColumnTitle)
                ObjIntTblDtBackUpLog = ObjIntTblDtBackUpLog + 1

            End If
        Loop
        'COPY データファイル終了
        LcStrCsvFil.Close()
        LcStrCsvFil.Dispose()

        'SQLオブジェクトを閉じる
        LcRcd.Close()
        '閉じる
        LcCmd.Dispose()

        LcBlnRtn = True

        GoTo P_DeleteOldDataSubPutTblDtBackUpLog_End

P_DeleteOldDataSubPutTblDtBackUpLog_End:
        P_DeleteOldDataSubPutTblDtBackUpLog = LcBlnRtn
    End Function

    ''' <summary>
    ''' Returns SQL text for the purge. Kinds 1 to 3 return a complete DELETE of one order's rows
    ''' from the main, member or payment table, with InStrOrderNo spliced in unquoted. Kind 4
    ''' returns only the WHERE clause for TblDtZaikoIdou with one ? for the day and ignores
    ''' InStrOrderNo; any other value returns an empty string. For example, (3, "1024") gives
    ''' "DELETE FROM TblDtOrderHanNyukinTAN WHERE(TblDtOrderHanNyukinTAN.OrderNo=1024) ".
    ''' </summary>
    Private Function P_DeleteOldDataSubGetHanbaiDeleteSql(ByVal InIntTable As Integer, _
                                                          ByVal InStrOrderNo As String) As String
        Dim LcStrRtn As String
        Dim LcStrSql As String
        Dim LcStrSqlSql As String
        Dim LcStrSqlWhere As String
        LcStrRtn = ""
        LcStrSql = ""
        LcStrSqlSql = ""
        LcStrSqlWhere = ""
        Select Case InIntTable
            Case 1

                'SQL
                LcStrSqlSql = "DELETE FROM TblDtOrderHanMain "
                'Key1
                LcStrSqlWhere = "WHERE(TblDtOrderHanMain.OrderNo=" & InStrOrderNo & ") "
            Case 2

                'SQL
                LcStrSqlSql = "DELETE FROM TblDtOrderHanMember "
                'Key1
                LcStrSqlWhere = "WHERE(TblDtOrderHanMember.OrderNo=" & InStrOrderNo & ") "
            Case 3

                'SQL
                LcStrSqlSql = "DELETE FROM TblDtOrderHanNyukinTAN "
                'Key1
                LcStrSqlWhere = "WHERE(TblDtOrderHanNyukinTAN.OrderNo=" & InStrOrderNo & ") "
            ' Kind 4 is shared by the stock-movement export and its delete, so both pick rows with
            ' a filled NyuShukoDay, DeleteFlg='0' and NyuShukoDay on or before the bound day.
            Case 4
                '在庫移動 移動日はコマンドのパラメータで渡す
                LcStrSqlWhere = "WHERE (TblDtZaikoIdou.NyuShukoDay<>'')"
                LcStrSqlWhere = LcStrSqlWhere & " AND (TblDtZaikoIdou.DeleteFlg='0')"
                LcStrSqlWhere = LcStrSqlWhere & " AND (TblDtZaikoIdou.NyuShukoDay<=?)"

        End Select
        'SQLオブジェクトへSQL書込
        LcStrSql = LcStrSqlSql & LcStrSqlWhere
        P_DeleteOldDataSubGetHanbaiDeleteSql = LcStrSql
    End Function

    '========================================================================================
    '   機能    : SQL DBへ接続できるか確認する関数
    '   引数    : なし
    '   戻り値  : 正常   True
    '==========================================================================
    Public Function P_CheckSqlDB() As Boolean
        'MyPC上でのEntry-SoftOpen確認
        P_CheckSqlDB = False

        '文字列をサーチされるリスクを低くするため接続情報は関数内で復号する
        If P_SqlOpenClose() = False Then
        Else
            ' True only when P_SqlOpenClose could both open and close the connection.
            P_CheckSqlDB = True
        End If

    End Function

    '========================================================================================
    '   機能    : SQL DBへ接続できるか確認する関数
    '   引数    : なし
    '   戻り値  : 正常   True
    '==========================================================================
    Private Function P_SqlOpenClose() As Boolean

        ' Each connection-string part, including the timeout text, is produced at run time by
        ' P_StringDecode from an encoded argument. The parts are joined below into the Server,
        ' DataBase, Uid, pwd and Connection Timeout entries.
        Dim LcPcMei As String = P_StringDecode("109,115,115,113,108,51,46,119,105,110,115,101,114,118,101,114,46,110,101,46,106,112")
        Dim LcDataBase As String = P_StringDecode("<DATABASE_CHAR_CODES>")
        Dim LcUid As String = P_StringDecode("<USER_ID_CHAR_CODES>")
        Dim LcPwd As String = P_StringDecode("<PASSWORD_CHAR_CODES>")
        Dim LcTimeOut As String = P_StringDecode("53")

        Dim LcRtn As Boolean
        ' A new SqlConnection is used only for this probe and is not kept.
        Dim LcSqlConn As New System.Data.SqlClient.SqlConnection          'ｺﾈｸｼｮﾝ宣言

        P_SqlOpenClose = False

        '2020/8/24 タイムアウト値送り漏れあり修正
        LcSqlConn.ConnectionString = "Server=" & _
                    LcPcMei & ";DataBase=" & _
                    LcDataBase & ";Uid=" & _
                    LcUid & ";pwd=" & _
                    LcPwd & ";Connection Timeout=" & _
                    LcTimeOut

        If Trim(LcSqlConn.ConnectionString & Space(1)) = "" Then
        Else
            ' Opening proves that the server, database and credentials are accepted; the
            ' connection is then closed and disposed at once. LcRtn keeps its default False if
            ' Open or Close throws, since both Catch blocks are empty.
            Try
                LcSqlConn.Open()                                    'ｺﾈｸｼｮﾝオープン
                Try
                    LcSqlConn.Close()                                   'ｺﾈｸｼｮﾝクローズ
                    LcSqlConn.Dispose()                                 'ｺﾈｸｼｮﾝ破棄
                    LcRtn = True
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
        End If

        ' Returns LcRtn, which is True only after both Open and Close have succeeded.
        P_SqlOpenClose = LcRtn
    End Function


End Module
