' Upgrade steps for the schema and reference data of the Jet data database. Each step is a Private
' Function that returns True on success. The steps add columns and indexes with ALTER TABLE and
' CREATE INDEX, create grouped views, update one master row, and insert missing master rows. They
' share the PubCnDat connection and the PubBlnOpenModeData flag. A step opens the connection
' itself only when that flag is False, and it closes only a connection it opened, so a caller that
' already holds the database open keeps it open. Errors are printed to the debug output and
' reported only through the Boolean result.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType

Partial Module ComMjTableCheck

    '---------- CREATE 2018/04/18
    Private Function P_017AddColumnIndex_TblMfShohin() As Boolean

        Dim cmdDb As OleDbCommand
        Dim Errflg As Integer

        ' Starts False so that an open failure, which jumps straight to the exit label, returns
        ' False.
        Dim errResult As Boolean = False
        Dim blnOpen As Boolean = False

        ' When the connection is not already open, this step opens it and sets blnOpen. Only then
        ' does it close the connection at the end.
        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                ' The jump skips the close at the end. That is correct here, because the open
                ' failed and nothing is held.
                GoTo P_017Exit
            End If
            blnOpen = True
        End If

        Errflg = 0
        Try
            ' If the engine rejects the ALTER, for example because BarCode already exists, control
            ' goes to the outer Catch with Errflg 1 and the index is not attempted.
            cmdDb = New OleDbCommand("ALTER TABLE TblMfShohin ADD COLUMN BarCode  CHAR(30) NULL", PubCnDat)
            cmdDb.ExecuteNonQuery()

            Try
                ' The index is created only after the column was added. An index failure alone
                ' sets Errflg 2.
                cmdDb = New OleDbCommand("CREATE INDEX Index_BarCode ON TblMfShohin(BarCode)", PubCnDat)
                cmdDb.ExecuteNonQuery()
                errResult = True
            Catch ex As Exception
                Errflg = 2
            End Try
            Call cmdDb.Dispose()

        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.Message.ToString)
            Errflg = 1
        End Try

        ' The second table is attempted whatever happened to TblMfShohin, so one run can add the
        ' column to one table and fail on the other.
        Try
            cmdDb = New OleDbCommand("ALTER TABLE TblMfShohinHan ADD COLUMN BarCode  CHAR(30) NULL", PubCnDat)
            cmdDb.ExecuteNonQuery()

            Try
                cmdDb = New OleDbCommand("CREATE INDEX Index_BarCode ON TblMfShohinHan(BarCode)", PubCnDat)
                cmdDb.ExecuteNonQuery()
            Catch ex As Exception
                Errflg = 2
            End Try
            Call cmdDb.Dispose()
        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.Message.ToString)
            Errflg = 1
        End Try

        ' Errflg is only ever raised, never reset. A failure on either table therefore forces
        ' False, and this overrides the True set after the first index.
        If Errflg = 0 Then
            errResult = True
        Else
            errResult = False
        End If

        ' The connection is closed only if this function opened it.
        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_017Exit:

        Return errResult

    End Function

    '---------- CREATE 2018/04/26
    Private Function P_018AddColumn_TblDtShahanSubNotes() As Boolean

        Dim cmdDb As OleDbCommand
        Dim Errflg As Integer

        Dim errResult As Boolean = False
        Dim blnOpen As Boolean = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_018Exit
            End If
            blnOpen = True
        End If

        Errflg = 0
        Try
            ' Adds five columns in one statement. Any rejection, such as an existing column, makes
            ' the whole call fail with Errflg 1.
            cmdDb = New OleDbCommand("ALTER TABLE TblDtShahanSubNotes ADD COLUMN ShitadoriRecycleKin Currency NULL, ShitadoriOwnewAddress MEMO, ShitadoriOperatorAddress MEMO, ShitadoriNenshikiMM CHAR(2) Null, ShitadoriDateToroku CHAR(10)", PubCnDat)
            cmdDb.ExecuteNonQuery()
            Call cmdDb.Dispose()

        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.Message.ToString)
            Errflg = 1
        End Try

        ' Without an else branch, errResult keeps its initial False on failure.
        If Errflg = 0 Then
            errResult = True
        End If

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_018Exit:

        Return errResult

    End Function

    '---------- CREATE 2018/05/29
    Private Function P_019DataChangeTblMfCommon() As Boolean

        Dim strSQL As String
        Dim cmdDb As OleDbCommand
        Dim tran As OleDbTransaction
        Dim blnOpen As Boolean = False
        Dim blnResult As Boolean = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_019Exit
            End If
            blnOpen = True
        End If

        ' The update runs inside a read-committed transaction on the shared connection, so a
        ' failure leaves TblMfCommon untouched.
        tran = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        ' The WHERE clause targets the single detail row GRP_CD 12, DTL_CD 2. It replaces the
        ' row's display name and its kana reading.
        strSQL = "UPDATE TblMfCommon "
        strSQL = strSQL & "SET DTL_NM='月次一括請求', DTL_KN='ゲツジイッカツセイキュウ'  "
        strSQL = strSQL & "WHERE (GRP_CD=12 and DTL_CD=2) "

        Try
            cmdDb = New OleDbCommand(strSQL, PubCnDat)
            cmdDb.Transaction = tran
            cmdDb.ExecuteNonQuery()
            Call cmdDb.Dispose()

            ' The commit comes only after ExecuteNonQuery succeeds, and only then is the result
            ' True.
            tran.Commit()
            blnResult = True
        Catch ex As Exception
            ' On failure the transaction is rolled back and the message is logged together with
            ' the SQL text, for diagnosis.
            tran.Rollback()
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "P_013DataChange Error" & vbCrLf & strSQL)
        End Try

        ' The transaction is disposed on both paths, before any connection close.
        Call tran.Dispose()

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_019Exit:

        Return blnResult

    End Function

    '---------- CREATE 2018/06/12
    Private Function P_020DataAddTblMfCarEtc() As Boolean

        Dim blnOpen As Boolean
        Dim blnOpenData As Boolean
        Dim ret As Boolean
        ' Each entry holds the first nine values of the INSERT column list, from GrpCd through
        ' SORT_ID, as SQL literals. Here GrpCd 3100 and DtlKey 4029.
        Dim strData() As String = {"3100,4029,'身体障害者輸送車','特殊用途自動車',0,0,'',0,4029"}
        Dim SplitData() As String
        Dim vbBuff As String
        Dim index As Integer
        Dim cnt As Integer
        Dim split() As String
        Dim vbStruct() As String
        Dim vbStruct2() As String
        Dim cmdDb As OleDbCommand
        Dim tran As OleDbTransaction = Nothing
        Dim strSQL As String

        Dim errCnt As Integer
        Dim tranCnt As Integer
        '共通部
        P_020DataAddTblMfCarEtc = False
        ' Common prefix naming all fourteen columns. Each row string plus the five audit values
        ' appended in the loop fills them exactly.
        vbBuff = "INSERT INTO TblMfCarEtc(GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, " _
        & "YobiTxt, YobiDbl, SORT_ID, CreateDay, CreateUser, UpdateDay, UpdateUser, DeleteFlg) values ("

        '元データOPEN
        blnOpen = False
        ' The existence lookups go through the read-only connection. It is opened here only if it
        ' is not open already.
        If PubBlnOpenModeDataRo = False Then
            If (P_JetMdbOpenDataMDBRO(True) = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_020Exit
            End If
            blnOpen = True
        End If
        cnt = 0
        ' Slot 0 of vbStruct is never filled. Queued statements live in slots 1 to cnt, which is
        ' why the insert loop starts at 1.
        ReDim vbStruct(cnt)

        '元データ取り出し
        For index = 0 To UBound(strData)

            '追加行の設定
            strSQL = strData(index) & ",'2014/03/05 12:00:00','syrivan','2014/03/05 12:00:00','CarPrint8DB','0')"

            'チェック
            SplitData = strData(index).Split(",")
            ' Splitting on commas works because no literal contains a comma. So SplitData(0) and
            ' SplitData(1) are GrpCd and DtlKey, "3100" and "4029" here. The row is queued only
            ' when the lookup returns "0". Otherwise it is skipped, so rerunning the step does not
            ' queue rows a second time.
            If P_GetTransTblMfCarEtc(SplitData(0), SplitData(1), 10) = "0" Then
                cnt += 1                            '追加のレコードでされば
                ReDim Preserve vbStruct(cnt)
                ' Prefix plus row values plus the audit values gives one complete INSERT
                ' statement.
                vbStruct(cnt) = vbBuff & strSQL     '展開
            End If
        Next

        ' The read-only connection, if opened here, is closed before the writable one is opened.
        ' All lookups are finished by this point.
        If blnOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        '追加する値が存在しなければ終了
        If cnt <= 0 Then
            ' Nothing to insert counts as success, so a step that already ran returns True without
            ' touching the database.
            P_020DataAddTblMfCarEtc = True
            GoTo P_020Exit
        End If

        '処理形式選択処理
        blnOpenData = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_020Exit
            End If
            blnOpenData = True
        End If

        ' All queued inserts share one transaction so that they either all land or none do.
        tran = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        'キャンセルを使用しない
        For index = 1 To UBound(vbStruct)

            Try

                '処理実行（元データから自データベース)
                cmdDb = New OleDbCommand(vbStruct(index), PubCnDat)

                ' Each command must be enlisted in the open transaction. Without this, OleDb
                ' rejects a command run on a connection that has a pending transaction.
                cmdDb.Transaction = tran
                cmdDb.ExecuteNonQuery()
                Call cmdDb.Dispose()
                tranCnt = tranCnt + 1
            Catch ex As Exception
                ' A failed insert is counted and the loop continues. The decision to commit is
                ' made only after every statement has been tried.
                errCnt = errCnt + 1
                If Not cmdDb Is Nothing Then Call cmdDb.Dispose()
                System.Diagnostics.Debug.Print(ex.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & vbStruct(index))
            End Try
        Next

        ' The commit needs at least one success and no failures. With one queued row: success
        ' gives tranCnt 1 and errCnt 0, so it commits. Failure gives errCnt 1, so it rolls back
        ' and the function stays False.
        If (tranCnt > 0) And (errCnt = 0) Then
            '全て成功したらコミット
            tran.Commit()
            P_020DataAddTblMfCarEtc = True
        Else
            '一つでも失敗したならばロールバック
            tran.Rollback()
        End If

        Call tran.Dispose()

        If blnOpenData = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_020Exit:

        ' Exit Function returns the value last assigned to the function name. That is False unless
        ' the commit, or the empty case, set it to True.
        Exit Function

    End Function

    '---------- CREATE 2018/06/25
    Private Function P_021DataAddTblMfCarEtc() As Boolean

        Dim blnOpen As Boolean
        Dim blnOpenData As Boolean
        Dim ret As Boolean
        ' Fourteen rows across GrpCd 20, 21 and 22. Within each group, DtlKey counts up from 1 and
        ' SORT_ID from 10 in steps of 10. YobiTxt carries the group's label.
        Dim strData() As String = {"20,1,'買受','',0,0,'古物台帳受入区分',0,10",
                                   "20,2,'下取','',0,0,'古物台帳受入区分',0,20",
                                   "20,3,'下取(非対面)','',0,0,'古物台帳受入区分',0,30",
                                   "20,4,'委託','',0,0,'古物台帳受入区分',0,40",
                                   "20,5,'交換','',0,0,'古物台帳受入区分',0,50",
                                   "21,1,'売却','',0,0,'古物台帳払出区分',0,10",
                                   "21,2,'廃棄','',0,0,'古物台帳払出区分',0,20",
                                   "21,3,'自家使用','',0,0,'古物台帳払出区分',0,30",
                                   "21,4,'返還','',0,0,'古物台帳払出区分',0,40",
                                   "22,1,'運転免許証','',0,0,'古物台帳確認方法',0,10",
                                   "22,2,'売買契約書','',0,0,'古物台帳確認方法',0,20",
                                   "22,3,'印鑑証明書','',0,0,'古物台帳確認方法',0,30",
                                   "22,4,'本人限定受取郵便到達確認','',0,0,'古物台帳確認方法',0,40",
                                   "22,5,'本人口座振込等','',0,0,'古物台帳確認方法',0,50"}

        Dim SplitData() As String
        Dim vbBuff As String
        Dim index As Integer
        Dim cnt As Integer
        Dim split() As String
        Dim vbStruct() As String
        Dim vbStruct2() As String
        Dim cmdDb As OleDbCommand
        Dim tran As OleDbTransaction = Nothing
        Dim strSQL As String

        Dim errCnt As Integer
        Dim tranCnt As Integer
        '共通部
        P_021DataAddTblMfCarEtc = False
        vbBuff = "INSERT INTO TblMfCarEtc(GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, " _
        & "YobiTxt, YobiDbl, SORT_ID, CreateDay, CreateUser, UpdateDay, UpdateUser, DeleteFlg) values ("

        '元データOPEN
        blnOpen = False
        ' Same flow as P_020DataAddTblMfCarEtc. Lookups run on the read-only connection, and only
        ' missing rows are queued.
        If PubBlnOpenModeDataRo = False Then
            If (P_JetMdbOpenDataMDBRO(True) = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_021Exit
            End If
            blnOpen = True
        End If
        cnt = 0
        ReDim vbStruct(cnt)

        '元データ取り出し
        For index = 0 To UBound(strData)

            '追加行の設定
            strSQL = strData(index) & ",'2014/03/05 12:00:00','syrivan','2014/03/05 12:00:00','CarPrint8DB','0')"

            'チェック
            SplitData = strData(index).Split(",")
            ' For the first row, "20,1,'買受',..." splits to GrpCd "20" and DtlKey "1". That pair is
            ' looked up, and the row is queued only on "0".
            If P_GetTransTblMfCarEtc(SplitData(0), SplitData(1), 10) = "0" Then
                cnt += 1                            '追加のレコードでされば
                ReDim Preserve vbStruct(cnt)
                vbStruct(cnt) = vbBuff & strSQL     '展開
            End If
        Next

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        '追加する値が存在しなければ終了
        If cnt <= 0 Then
            ' Returns True when all fourteen rows are already present.
            P_021DataAddTblMfCarEtc = True
            GoTo P_021Exit
        End If

        '処理形式選択処理
        blnOpenData = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_021Exit
            End If
            blnOpenData = True
        End If

        tran = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        'キャンセルを使用しない
        For index = 1 To UBound(vbStruct)

            Try

                '処理実行（元データから自データベース)
                cmdDb = New OleDbCommand(vbStruct(index), PubCnDat)

                cmdDb.Transaction = tran
                cmdDb.ExecuteNonQuery()
                Call cmdDb.Dispose()
                tranCnt = tranCnt + 1
            Catch ex As Exception
                errCnt = errCnt + 1
                If Not cmdDb Is Nothing Then Call cmdDb.Dispose()
                System.Diagnostics.Debug.Print(ex.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & vbStruct(index))
            End Try
        Next

        ' If, say, three rows were queued and the second insert fails, errCnt is 1. The other two
        ' inserts are rolled back too and the result stays False.
        If (tranCnt > 0) And (errCnt = 0) Then
            '全て成功したらコミット
            tran.Commit()
            P_021DataAddTblMfCarEtc = True
        Else
            '一つでも失敗したならばロールバック
            tran.Rollback()
        End If

        Call tran.Dispose()

        If blnOpenData = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_021Exit:

        Exit Function

    End Function

    '---------- CREATE 2018/07/19
    Private Function P_021FldAddShitadoriTaxRitsu() As Boolean

        Dim cmdDb As OleDbCommand
        Dim Errflg As Integer

        Dim errResult As Boolean = False
        Dim blnOpen As Boolean = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_021Exit
            End If
            blnOpen = True
        End If

        Errflg = 0
        Try
            ' Adds both columns in one statement: a Long and a Double, both nullable.
            cmdDb = New OleDbCommand("ALTER TABLE TblDtShahanSubNotes ADD COLUMN ShiadoriCustCarIdKey Long NULL, ShitadoriTaxRitsu Double NULL", PubCnDat)
            cmdDb.ExecuteNonQuery()
            Call cmdDb.Dispose()

        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.Message.ToString)
            Errflg = 1
        End Try

        ' True only when the ALTER completed without an exception.
        If Errflg = 0 Then
            errResult = True
        End If

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_021Exit:

        Return errResult

    End Function

    '---------- CREATE 2018/08/02
    Private Function P_022QueryCreate() As Boolean

        Dim cmdDb As OleDbCommand
        Dim Errflg As Integer

        Dim errResult As Boolean = False
        Dim blnOpen As Boolean = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_022Exit
            End If
            blnOpen = True
        End If

        Errflg = 0

        ' Each view is created only when P_CheckQueryUmu reports that it is absent. If both
        ' already exist, nothing runs and the result is True.
        If Not P_CheckQueryUmu("QryDtOrderHanNyukinTANGrpOrderNo") Then
            Try
                ' The view groups on OrderNo alone, so it yields one row per distinct order number
                ' in TblDtOrderHanNyukinTAN.
                cmdDb = New OleDbCommand("CREATE VIEW  QryDtOrderHanNyukinTANGrpOrderNo  AS  SELECT TblDtOrderHanNyukinTAN.OrderNo FROM TblDtOrderHanNyukinTAN  GROUP BY TblDtOrderHanNyukinTAN.OrderNo ", PubCnDat)

                cmdDb.ExecuteNonQuery()
                Call cmdDb.Dispose()
            Catch ex As Exception
                System.Diagnostics.Debug.Print(ex.Message.ToString)
                Errflg = 1
            End Try
        End If

        ' Checked and created independently, so a failure on the first view does not stop this
        ' one. Errflg still records that failure.
        If Not P_CheckQueryUmu("QryDtOrderNyukinTANGrpOrderNo") Then
            Try
                cmdDb = New OleDbCommand("CREATE VIEW  QryDtOrderNyukinTANGrpOrderNo  AS  SELECT TblDtOrderNyukinTAN.OrderNo FROM TblDtOrderNyukinTAN  GROUP BY TblDtOrderNyukinTAN.OrderNo ", PubCnDat)

                cmdDb.ExecuteNonQuery()
                Call cmdDb.Dispose()
            Catch ex As Exception
                System.Diagnostics.Debug.Print(ex.Message.ToString)
                Errflg = 1
            End Try
        End If

        ' Either view failing leaves Errflg at 1 and the result False.
        If Errflg = 0 Then
            errResult = True
        End If

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_022Exit:

        Return errResult

    End Function

    '---------- CREATE 2019/04/02
    Private Function P_023AddColumn_TblMfCustomer() As Boolean

        Dim cmdDb As OleDbCommand

        Dim errResult As Boolean = False
        Dim blnOpen As Boolean = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_023Exit
            End If
            blnOpen = True
        End If

        Try
            ' Adds a nullable Long column. The result depends only on whether this ALTER succeeds.
            cmdDb = New OleDbCommand("ALTER TABLE TblMfCustomer ADD COLUMN BillShimeDay LONG NULL", PubCnDat)
            cmdDb.ExecuteNonQuery()

            Try
                ' Reached only after the ALTER succeeded. A rejected ALTER skips it and leaves the
                ' result False.
                errResult = True
            Catch ex As Exception
            End Try
            Call cmdDb.Dispose()

        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.Message.ToString)
        End Try

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_023Exit:

        Return errResult

    End Function

    '---------- CREATE 2019/06/26
    Private Function P_024AddColumnIndex_TblDtOrderMain() As Boolean

        Dim cmdDb As OleDbCommand
        Dim Errflg As Integer

        Dim errResult As Boolean = False
        Dim blnOpen As Boolean = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_024Exit
            End If
            blnOpen = True
        End If

        Errflg = 0
        Try
            ' Same pattern as the BarCode step: column first, then an index on it. A column
            ' failure sets 1, an index failure sets 2.
            cmdDb = New OleDbCommand("ALTER TABLE TblDtOrderMain ADD COLUMN BillYYYYMMDD  CHAR(10) NULL", PubCnDat)
            cmdDb.ExecuteNonQuery()

            Try
                cmdDb = New OleDbCommand("CREATE INDEX Index_BillYYYYMMDD ON TblDtOrderMain(BillYYYYMMDD)", PubCnDat)
                cmdDb.ExecuteNonQuery()
            Catch ex As Exception
                Errflg = 2
            End Try
            Call cmdDb.Dispose()

        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.Message.ToString)
            Errflg = 1
        End Try

        ' The second table is attempted regardless of the first block's outcome.
        Try
            cmdDb = New OleDbCommand("ALTER TABLE TblDtOrderHanMain ADD COLUMN BillYYYYMMDD  CHAR(10) NULL", PubCnDat)
            cmdDb.ExecuteNonQuery()

            Try
                cmdDb = New OleDbCommand("CREATE INDEX Index_BillYYYYMMDD ON TblDtOrderHanMain(BillYYYYMMDD)", PubCnDat)
                cmdDb.ExecuteNonQuery()
            Catch ex As Exception
                Errflg = 2
            End Try
            Call cmdDb.Dispose()
        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.Message.ToString)
            Errflg = 1
        End Try

        If Errflg = 0 Then
            errResult = True
        End If

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_024Exit:

        Return errResult

    End Function

    '---------- CREATE 2019/07/05
    Private Function P_025AddColumn_TblDtShahanSubFuzoku() As Boolean

        Dim cmdDb As OleDbCommand
        Dim Errflg As Integer

        Dim errResult As Boolean = False
        Dim blnOpen As Boolean = False

        If PubBlnOpenModeData = False Then
            If (P_JetMdbOpenDataMDB() = False) Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo P_025Exit
            End If
            blnOpen = True
        End If

        Errflg = 0
        Try
            ' Adds nineteen nullable CURRENCY columns in one statement: Unit1 to Unit9, Kei1 to
            ' Kei9, and Total.
            cmdDb = New OleDbCommand("ALTER TABLE TblDtShahanSubFuzoku ADD COLUMN FusokuGenkaUnit1 CURRENCY, FusokuGenkaUnit2 CURRENCY, FusokuGenkaUnit3 CURRENCY, FusokuGenkaUnit4 CURRENCY, FusokuGenkaUnit5 CURRENCY, FusokuGenkaUnit6 CURRENCY, FusokuGenkaUnit7 CURRENCY, FusokuGenkaUnit8 CURRENCY, FusokuGenkaUnit9 CURRENCY, FusokuGenkaKei1 CURRENCY, FusokuGenkaKei2 CURRENCY, FusokuGenkaKei3 CURRENCY, FusokuGenkaKei4 CURRENCY, FusokuGenkaKei5 CURRENCY, FusokuGenkaKei6 CURRENCY, FusokuGenkaKei7 CURRENCY, FusokuGenkaKei8 CURRENCY, FusokuGenkaKei9 CURRENCY, FusokuGenkaTotal CURRENCY ", PubCnDat)
            cmdDb.ExecuteNonQuery()
            Call cmdDb.Dispose()

            Try
                ' Nested inside the first Try, so TblDtShahanSubFuzokuT is altered only when the
                ' first table's ALTER succeeded. A failure here sets Errflg 2.
                cmdDb = New OleDbCommand("ALTER TABLE TblDtShahanSubFuzokuT ADD COLUMN FusokuGenkaUnit1 CURRENCY, FusokuGenkaUnit2 CURRENCY, FusokuGenkaUnit3 CURRENCY, FusokuGenkaUnit4 CURRENCY, FusokuGenkaUnit5 CURRENCY, FusokuGenkaUnit6 CURRENCY, FusokuGenkaUnit7 CURRENCY, FusokuGenkaUnit8 CURRENCY, FusokuGenkaUnit9 CURRENCY, FusokuGenkaKei1 CURRENCY, FusokuGenkaKei2 CURRENCY, FusokuGenkaKei3 CURRENCY, FusokuGenkaKei4 CURRENCY, FusokuGenkaKei5 CURRENCY, FusokuGenkaKei6 CURRENCY, FusokuGenkaKei7 CURRENCY, FusokuGenkaKei8 CURRENCY, FusokuGenkaKei9 CURRENCY, FusokuGenkaTotal CURRENCY ", PubCnDat)
                cmdDb.ExecuteNonQuery()
                Call cmdDb.Dispose()
            Catch ex As Exception
                System.Diagnostics.Debug.Print(ex.Message.ToString)
                Errflg = 2
            End Try


        Catch ex As Exception
            System.Diagnostics.Debug.Print(ex.Message.ToString)
            Errflg = 1
        End Try


        ' A failure on either table makes the step return False.
        If Errflg = 0 Then
            errResult = True
        End If

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_025Exit:

        Return errResult

    End Function

End Module
