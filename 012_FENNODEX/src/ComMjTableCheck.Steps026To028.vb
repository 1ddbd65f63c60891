' Adds one vehicle-type row (GrpCd 1000, DtlKey 26) to TblMfCarEtc and fills its per-month
' Hokenryo amounts in a caller-named table, then adds the RepairHistory column to
' TblDtShahanSubSaleCar. The two data methods follow the same path: open the read-only connection
' if it is not already open, look up each row to decide between INSERT, UPDATE or nothing, and
' close that connection. They then open the writable connection if needed and run the collected
' statements in one ReadCommitted transaction on PubCnDat. Each method closes only the connection
' it opened itself, tracked in BlnTrnFlg.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module ComMjTableCheck


    '-------------------------------------------------------------------------------
    '　機能：自賠責車種マスターに新しいデータを設定する
    '　引数：
    '　戻値：True False
    '-------------------------------------------------------------------------------
    Private Function P_026DataChangeJibaiseki() As Boolean

        ' Count statements that ran and statements that threw; together they decide between commit
        ' and rollback.
        Dim WhenErrUpDateCommit As Integer
        Dim WhenErrUpDateRollback As Integer

        ' True only when this method opened a connection itself, so it closes only that one and
        ' leaves a connection the caller opened untouched.
        Dim BlnTrnFlg As Boolean

        Dim StrAddSQL As String
        ' Holds a single VALUES list; its first two fields (1000 and 26) are split off below and
        ' used as the lookup keys.
        Dim StrUpDateSQL(0) As String
        Dim StrUpdSQL As String
        Dim StrSQL As String
        ' Slot 0 of UpDateSQL stays empty; statements are stored from 1 up, so intMaxIdx doubles
        ' as the statement count.
        Dim UpDateSQL() As String
        Dim index As Integer
        Dim intMaxIdx As Integer
        Dim strData() As String

        Dim cmDat As OleDbCommand
        Dim trDat As OleDbTransaction

        Dim ExpError As System.Exception

        ' Stays False on an open failure or a rolled-back transaction.
        P_026DataChangeJibaiseki = False

        StrAddSQL = "INSERT INTO TblMfCarEtc(GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, CreateDay, CreateUser, UpdateDay, UpdateUser, DeleteFlg) values ("
        StrUpDateSQL(0) = "1000,26,'被けん引自動車','自賠責保険車種',0,0,'',0,23"
        StrUpdSQL = "Update TblMfCarEtc SET Name1='被けん引自動車', DeleteFlg='0' "
        StrUpdSQL = StrUpdSQL & "WHERE (GrpCd=1000 and DtlKey=26) "

        BlnTrnFlg = False

        ' The lookup needs the read-only connection; an open failure shows a message and returns
        ' False before anything is changed.
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & _
                        "処理を中止します。", "S", 1)
                GoTo Return_PROC
            Else
                BlnTrnFlg = True
            End If
        End If

        '追加SQL文生成
        intMaxIdx = 0
        ReDim UpDateSQL(intMaxIdx)
        For index = 0 To UBound(StrUpDateSQL)
            ' Appends the audit columns and DeleteFlg '0' and closes the parenthesis, so StrAddSQL
            ' plus StrSQL forms a complete INSERT.
            StrSQL = StrUpDateSQL(index) & ",'2016/03/16 10:10:10','CarPrint8DB','2016/03/16 10:10:10','CarPrint8DB','0')"

            strData = StrUpDateSQL(index).Split(","c)
            ' A lookup result of "0" queues the INSERT; any other result queues the UPDATE that
            ' resets Name1 and clears DeleteFlg. With one source entry, exactly one statement is
            ' queued either way.
            If P_GetTransTblMfCarEtc(CInt(strData(0)), CInt(strData(1)), 10) = "0" Then '更新SQL作成判断
                intMaxIdx = intMaxIdx + 1
                ReDim Preserve UpDateSQL(intMaxIdx)
                UpDateSQL(intMaxIdx) = StrAddSQL & StrSQL
            Else
                intMaxIdx = intMaxIdx + 1
                ReDim Preserve UpDateSQL(intMaxIdx)
                UpDateSQL(intMaxIdx) = StrUpdSQL
            End If
        Next

        ' The read-only connection is released before the writable one is opened.
        If BlnTrnFlg = True Then
            S_JetMdbCloseDataMdbRO()
        End If

        '追加・更新SQL文が無の場合は、終了
        If intMaxIdx <= 0 Then
            ' Nothing to write counts as success.
            P_026DataChangeJibaiseki = True
            GoTo Return_PROC
        End If

        '* データベースOPEN
        '---------------------------
        BlnTrnFlg = False
        ' An open failure here returns False with no statement run.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                '* メッセージ表示 処理を中止する？
                S_MsgBox("データベースOPENエラー" & vbCrLf & _
                        "処理を中止します。", "S", 1)
                GoTo Return_PROC
            Else
                BlnTrnFlg = True
            End If
        End If

        ' All queued statements share this transaction, so they are kept or discarded together.
        trDat = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        '更新ＳＱＬ実行
        '-----------------------------
        For intMaxIdx = 1 To UBound(UpDateSQL)
            ' A failing statement is caught and counted, and the loop goes on to the remaining
            ' statements inside the same transaction.
            Try
                cmDat = New OleDbCommand(UpDateSQL(intMaxIdx), PubCnDat)
                cmDat.Transaction = trDat
                cmDat.ExecuteNonQuery()
                cmDat.Dispose()
                WhenErrUpDateCommit = WhenErrUpDateCommit + 1
            Catch ExpError
                WhenErrUpDateRollback = WhenErrUpDateRollback + 1
                If Not cmDat Is Nothing Then cmDat.Dispose()
                System.Diagnostics.Debug.Print(ExpError.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & UpDateSQL(intMaxIdx))
            End Try
        Next

        ' Commit needs at least one success and no failure; for example 3 run with 1 failing gives
        ' 2 and 1, so everything is rolled back and the result stays False.
        If WhenErrUpDateCommit > 0 And WhenErrUpDateRollback = 0 Then
            '中間コミット
            trDat.Commit()
            P_026DataChangeJibaiseki = True
        Else
            trDat.Rollback()
        End If

        'トランザクションオブジェクトの破棄
        trDat.Dispose()

        ' Only a connection opened above is closed; a caller's connection stays open.
        If BlnTrnFlg = True Then
            S_JetMdbCloseDataMdb()
        End If


' Every early exit jumps here with the return value already set.
Return_PROC:

    End Function
    ''' <summary>
    ''' Ensures the monthly Hokenryo rows for key 26 in the table named by InStrTargetTable, using
    ''' the same lookup, queue and transaction flow as the method above.
    ''' </summary>
    Private Function P_026DataChangeJibaisekiData(ByVal InStrTargetTable As String) As Boolean

        Dim WhenErrUpDateCommit As Integer
        Dim WhenErrUpDateRollback As Integer

        Dim BlnTrnFlg As Boolean

        Dim StrAddSQL As String
        Dim StrSQL As String
        ' Index 0 of both arrays is unused; entries run from 1, so StrUpDateSQL(i) and
        ' StrUpdSQL(i) describe the same MonthKey for i from 1 to 25.
        Dim StrUpDateSQL(39) As String
        Dim StrUpdSQL(25) As String
        Dim UpDateSQL() As String
        Dim DblHokenryo As Double
        Dim IntMaxIdx As Integer
        Dim index As Integer
        Dim strData() As String

        Dim cmDat As OleDbCommand
        Dim trDat As OleDbTransaction

        Dim ExpError As System.Exception

        P_026DataChangeJibaisekiData = False

        ' The table name is concatenated into the SQL text, so it must be a valid table name.
        StrAddSQL = "INSERT INTO " & InStrTargetTable & "(JibasekiShashuKey,MonthKey,Hokenryo,CreateDay,CreateUser,UpdateDay,UpdateUser,DeleteFlg) values ("

        ' Each entry is "key,MonthKey,Hokenryo": months 1–13 get 4630, 14–22 get 4640, 23–25 get
        ' 4650, while months 26–37, 48 and 60 get 0.
        StrUpDateSQL(1) = "26,1,4630"
        StrUpDateSQL(2) = "26,2,4630"
        StrUpDateSQL(3) = "26,3,4630"
        StrUpDateSQL(4) = "26,4,4630"
        StrUpDateSQL(5) = "26,5,4630"
        StrUpDateSQL(6) = "26,6,4630"
        StrUpDateSQL(7) = "26,7,4630"
        StrUpDateSQL(8) = "26,8,4630"
        StrUpDateSQL(9) = "26,9,4630"
        StrUpDateSQL(10) = "26,10,4630"
        StrUpDateSQL(11) = "26,11,4630"
        StrUpDateSQL(12) = "26,12,4630"
        StrUpDateSQL(13) = "26,13,4630"
        StrUpDateSQL(14) = "26,14,4640"
        StrUpDateSQL(15) = "26,15,4640"
        StrUpDateSQL(16) = "26,16,4640"
        StrUpDateSQL(17) = "26,17,4640"
        StrUpDateSQL(18) = "26,18,4640"
        StrUpDateSQL(19) = "26,19,4640"
        StrUpDateSQL(20) = "26,20,4640"
        StrUpDateSQL(21) = "26,21,4640"
        StrUpDateSQL(22) = "26,22,4640"
        StrUpDateSQL(23) = "26,23,4650"
        StrUpDateSQL(24) = "26,24,4650"
        StrUpDateSQL(25) = "26,25,4650"
        StrUpDateSQL(26) = "26,26,0"
        StrUpDateSQL(27) = "26,27,0"
        StrUpDateSQL(28) = "26,28,0"
        StrUpDateSQL(29) = "26,29,0"
        StrUpDateSQL(30) = "26,30,0"
        StrUpDateSQL(31) = "26,31,0"
        StrUpDateSQL(32) = "26,32,0"
        StrUpDateSQL(33) = "26,33,0"
        StrUpDateSQL(34) = "26,34,0"
        StrUpDateSQL(35) = "26,35,0"
        StrUpDateSQL(36) = "26,36,0"
        StrUpDateSQL(37) = "26,37,0"
        StrUpDateSQL(38) = "26,48,0"
        StrUpDateSQL(39) = "26,60,0"

        ' Only the first 25 months have an UPDATE, setting the same amount their INSERT entry
        ' would use.
        StrUpdSQL(1) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=1) "
        StrUpdSQL(2) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=2) "
        StrUpdSQL(3) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=3) "
        StrUpdSQL(4) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=4) "
        StrUpdSQL(5) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=5) "
        StrUpdSQL(6) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=6) "
        StrUpdSQL(7) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=7) "
        StrUpdSQL(8) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=8) "
        StrUpdSQL(9) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=9) "
        StrUpdSQL(10) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=10) "
        StrUpdSQL(11) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=11) "
        StrUpdSQL(12) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=12) "
        StrUpdSQL(13) = "Update " & InStrTargetTable & " SET Hokenryo=4630 WHERE (JibasekiShashuKey=26 and MonthKey=13) "
        StrUpdSQL(14) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=14) "
        StrUpdSQL(15) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=15) "
        StrUpdSQL(16) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=16) "
        StrUpdSQL(17) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=17) "
        StrUpdSQL(18) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=18) "
        StrUpdSQL(19) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=19) "
        StrUpdSQL(20) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=20) "
        StrUpdSQL(21) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=21) "
        StrUpdSQL(22) = "Update " & InStrTargetTable & " SET Hokenryo=4640 WHERE (JibasekiShashuKey=26 and MonthKey=22) "
        StrUpdSQL(23) = "Update " & InStrTargetTable & " SET Hokenryo=4650 WHERE (JibasekiShashuKey=26 and MonthKey=23) "
        StrUpdSQL(24) = "Update " & InStrTargetTable & " SET Hokenryo=4650 WHERE (JibasekiShashuKey=26 and MonthKey=24) "
        StrUpdSQL(25) = "Update " & InStrTargetTable & " SET Hokenryo=4650 WHERE (JibasekiShashuKey=26 and MonthKey=25) "

        BlnTrnFlg = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & _
                            "処理を中止します。", "S", 1)
                GoTo Return_PROC
            Else
                BlnTrnFlg = True
            End If
        End If

        '追加SQL文生成
        IntMaxIdx = 0
        ReDim UpDateSQL(IntMaxIdx)

        ' Starts at 1 to skip the empty slot 0.
        For index = 1 To UBound(StrUpDateSQL)
            StrSQL = StrUpDateSQL(index) & ",'2016/03/16 10:10:10','CarPrint8DB','2016/03/16 10:10:10','CarPrint8DB','0')"

            strData = StrUpDateSQL(index).Split(","c)
            ' Reset before each lookup so the test below never sees a value from the previous
            ' month.
            DblHokenryo = 0
            ' A lookup result of "0" queues an INSERT. Otherwise an UPDATE is queued only for
            ' entries 1–25 whose DblHokenryo is still 0, and entries 26–39 queue nothing.
            If P_GetTransTblMfJibaisekiData(InStrTargetTable, strData(0), CInt(strData(1)), DblHokenryo) = "0" Then '追加SQL作成判断
                IntMaxIdx = IntMaxIdx + 1
                ReDim Preserve UpDateSQL(IntMaxIdx)
                UpDateSQL(IntMaxIdx) = StrAddSQL & StrSQL
            ElseIf index >= 1 And index <= 25 And DblHokenryo = 0 Then
                IntMaxIdx = IntMaxIdx + 1
                ReDim Preserve UpDateSQL(IntMaxIdx)
                UpDateSQL(IntMaxIdx) = StrUpdSQL(index)
            End If

        Next

        ' Released before the writable connection is opened.
        If BlnTrnFlg = True Then
            S_JetMdbCloseDataMdbRO()
        End If

        '更新SQL文が無の場合は、終了
        If IntMaxIdx <= 0 Then
            P_026DataChangeJibaisekiData = True
            GoTo Return_PROC
        End If

        '* データベースOPEN
        '---------------------------
        BlnTrnFlg = False
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                '* メッセージ表示 処理を中止する？
                S_MsgBox("データベースOPENエラー" & vbCrLf & _
                            "処理を中止します。", "S", 1)
                GoTo Return_PROC
            Else
                BlnTrnFlg = True
            End If
        End If

        'トランザクションの開始
        '---------------------------
        trDat = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        '更新ＳＱＬ実行
        '-----------------------------
        For IntMaxIdx = 1 To UBound(UpDateSQL)
            Try
                cmDat = New OleDbCommand(UpDateSQL(IntMaxIdx), PubCnDat)
                cmDat.Transaction = trDat
                cmDat.ExecuteNonQuery()
                cmDat.Dispose()
                WhenErrUpDateCommit = WhenErrUpDateCommit + 1
            Catch ExpError
                WhenErrUpDateRollback = WhenErrUpDateRollback + 1
                If Not cmDat Is Nothing Then cmDat.Dispose()
                System.Diagnostics.Debug.Print(ExpError.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & UpDateSQL(IntMaxIdx))
            End Try
        Next

        ' Same rule as above: any failure, or no success at all, rolls back every statement and
        ' returns False.
        If WhenErrUpDateCommit > 0 And WhenErrUpDateRollback = 0 Then
            '中間コミット
            trDat.Commit()
            P_026DataChangeJibaisekiData = True
        Else
            trDat.Rollback()
        End If

        'トランザクションオブジェクトの破棄
        trDat.Dispose()

        ' Closes only a connection this method opened.
        If BlnTrnFlg = True Then
            S_JetMdbCloseDataMdb()
        End If

Return_PROC:

    End Function
    ''' <summary>
    ''' Adds RepairHistory as a nullable 50-character fixed-length column to TblDtShahanSubSaleCar,
    ''' outside any transaction.
    ''' </summary>
    Private Function P_028FieldAddA() As Boolean

        Dim BlnTrnFlg As Boolean

        Dim CmDat As System.Data.OleDb.OleDbCommand

        Dim ExpError As System.Exception

        P_028FieldAddA = False

        BlnTrnFlg = False

        ' Uses the writable connection; an open failure shows a message and returns False.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                '* メッセージ表示 処理を中止する？
                S_MsgBox("データベースOPENエラー" & vbCrLf & _
                        "処理を中止します。", "S", 1)
                GoTo Return_PROC
            Else
                BlnTrnFlg = True
            End If
        End If

        Try

            ' The ALTER TABLE runs once; the result turns True only if it completes without an
            ' exception.
            CmDat = New OleDbCommand("ALTER TABLE TblDtShahanSubSaleCar ADD COLUMN RepairHistory CHAR(50) NULL ", PubCnDat)
            CmDat.ExecuteNonQuery()
            P_028FieldAddA = True
            CmDat.Dispose()

        Catch ExpError

            ' Any failure, such as the column already existing, is only written to debug output,
            ' and the result stays False.
            System.Diagnostics.Debug.Print(ExpError.Message.ToString)

        End Try

Return_PROC:

        ' Placed after the label so the connection opened here is closed on every path, including
        ' a failed ALTER TABLE.
        If BlnTrnFlg = True Then
            S_JetMdbCloseDataMdb()
        End If

    End Function

End Module
