' Upgrades the schema of the Data database through the shared OleDb connection PubCnDat.
' P_009AddIndex adds six CHAR(10) columns to TblDtOrderMain and TblDtOrderHanMain, then builds
' fifteen single-column indexes on each table. P_010AddTable creates the tables
' TblDtUrikakeDataHan and TblDtUrikakeNyukinHan with their primary keys and indexes. Both
' functions open the database themselves only when PubBlnOpenModeData is False, and call
' S_JetMdbCloseDataMdb only when they opened it. Statements run strictly in sequence inside nested
' Try blocks, so the first exception skips every later statement and the function returns False.
' True comes back only when every statement ran.
Imports System.Data.OleDb

Partial Module ComMjTableCheck

    '********************************************************************************
    '*  機能: データベースのインデックスを追加します
    '*  戻値:  True=正常終了 False=異常終了
    '********************************************************************************
    Private Function P_009AddIndex() As Boolean
        ' sSQL and cm are reused for every statement. blnCheck stays False until the innermost
        ' block finishes. blnOpen records whether this call opened the database, so that StopTable
        ' knows whether to close it.
        Dim sSQL As String
        Dim cm As OleDbCommand
        Dim blnCheck As Boolean
        Dim blnOpen As Boolean
        blnCheck = False
        blnOpen = False

        'データベースOPEN(Dataデータベース)
        If PubBlnOpenModeData = False Then

            ' If the open fails, the user sees the stop message and the jump to StopTable returns
            ' False without running any SQL.
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo StopTable
            Else
                ' Only this branch sets blnOpen, so a connection opened elsewhere is never closed
                ' by this function.
                blnOpen = True
            End If
        End If

        ' There is one nested Try per stage, and each stage runs only if the previous stage
        ' completed. Each inner Catch jumps to StopTable with blnCheck still False. This outermost
        ' Catch is empty, but control still reaches StopTable by falling through.
        Try

            ' One ALTER TABLE adds all six nullable columns. These columns must exist before the
            ' CREATE INDEX statements on DateNoki and DateYobi1 to DateYobi5 further down. If this
            ' statement throws, nothing after it runs.
            sSQL = "ALTER TABLE TblDtOrderMain " & _
                   "ADD COLUMN DateNoki CHAR(10) NULL, " & _
                   "DateYobi1 CHAR(10) NULL, " & _
                   "DateYobi2 CHAR(10) NULL, " & _
                   "DateYobi3 CHAR(10) NULL, " & _
                   "DateYobi4 CHAR(10) NULL, " & _
                   "DateYobi5 CHAR(10) NULL "

            cm = New OleDbCommand(sSQL, PubCnDat)
            cm.ExecuteNonQuery()
            cm.Dispose()

            Try
                ' Gives TblDtOrderHanMain the same six columns, so both tables have the column set
                ' that the two index blocks below expect.
                sSQL = "ALTER TABLE TblDtOrderHanMain " & _
                       "ADD COLUMN DateNoki CHAR(10) NULL, " & _
                       "DateYobi1 CHAR(10) NULL, " & _
                       "DateYobi2 CHAR(10) NULL, " & _
                       "DateYobi3 CHAR(10) NULL, " & _
                       "DateYobi4 CHAR(10) NULL, " & _
                       "DateYobi5 CHAR(10) NULL "

                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()
                cm.Dispose()


                ' Creates non-unique indexes on TblDtOrderMain: nine on the date columns that
                ' already existed, then six on the columns added above. Each CREATE INDEX is built
                ' on a fresh OleDbCommand over PubCnDat.
                Try
                    sSQL = "CREATE INDEX Index_DateEstimate ON TblDtOrderMain(DateEstimate)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DatePrintEstimate ON TblDtOrderMain(DatePrintEstimate)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateOrder ON TblDtOrderMain(DateOrder)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateSeikyu ON TblDtOrderMain(DateSeikyu)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateSaled ON TblDtOrderMain(DateSaled)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DatePrintNohinsho ON TblDtOrderMain(DatePrintNohinsho)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DatePrintSeikyusho ON TblDtOrderMain(DatePrintSeikyusho)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateNyukinYotei ON TblDtOrderMain(DateNyukinYotei)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateNyukinKanryo ON TblDtOrderMain(DateNyukinKanryo)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    ' Index_DateNoki and the five DateYobi indexes depend on the first ALTER TABLE
                    ' having succeeded. If one of these statements throws, the HanMain index block
                    ' is skipped and the result is False.
                    sSQL = "CREATE INDEX Index_DateNoki ON TblDtOrderMain(DateNoki)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateYobi1 ON TblDtOrderMain(DateYobi1)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateYobi2 ON TblDtOrderMain(DateYobi2)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateYobi3 ON TblDtOrderMain(DateYobi3)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateYobi4 ON TblDtOrderMain(DateYobi4)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    sSQL = "CREATE INDEX Index_DateYobi5 ON TblDtOrderMain(DateYobi5)"
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()

                    cm.Dispose()

                    ' Runs the same fifteen index statements against TblDtOrderHanMain, with the
                    ' same index names. It runs only after every index on TblDtOrderMain was
                    ' created.
                    Try
                        sSQL = "CREATE INDEX Index_DateEstimate ON TblDtOrderHanMain(DateEstimate)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DatePrintEstimate ON TblDtOrderHanMain(DatePrintEstimate)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateOrder ON TblDtOrderHanMain(DateOrder)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateSeikyu ON TblDtOrderHanMain(DateSeikyu)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateSaled ON TblDtOrderHanMain(DateSaled)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DatePrintNohinsho ON TblDtOrderHanMain(DatePrintNohinsho)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DatePrintSeikyusho ON TblDtOrderHanMain(DatePrintSeikyusho)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateNyukinYotei ON TblDtOrderHanMain(DateNyukinYotei)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateNyukinKanryo ON TblDtOrderHanMain(DateNyukinKanryo)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateNoki ON TblDtOrderHanMain(DateNoki)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateYobi1 ON TblDtOrderHanMain(DateYobi1)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateYobi2 ON TblDtOrderHanMain(DateYobi2)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateYobi3 ON TblDtOrderHanMain(DateYobi3)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateYobi4 ON TblDtOrderHanMain(DateYobi4)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_DateYobi5 ON TblDtOrderHanMain(DateYobi5)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        cm.Dispose()

                        ' This is the only assignment of True. It is reached after all 32
                        ' statements have run without an exception: two ALTER TABLE and thirty
                        ' CREATE INDEX.
                        blnCheck = True

                        ' Jumps over the remaining Catch clauses to the shared exit.
                        GoTo StopTable

                    Catch ex As Exception
                        GoTo StopTable
                    End Try

                Catch ex As Exception
                    GoTo StopTable

                End Try
            Catch ex As Exception
                GoTo StopTable
            End Try
        Catch ex As Exception
        End Try

' Shared exit for success, for an open failure and for any statement failure. It closes the Data
' database only when this call opened it, then returns blnCheck.
StopTable:
        If blnOpen = True Then
            '**                             Dataデータベースをクローズします
            Call S_JetMdbCloseDataMdb()
        End If

        Return blnCheck

    End Function

    '********************************************************************************
    '*  機能: データベースのテーブル(TblDtUrikakeDataHan)を追加します
    '*  戻値:  True=正常終了 False=異常終了
    '********************************************************************************
    Private Function P_010AddTable() As Boolean
        ' Uses the same variables as P_009AddIndex, but here blnCheck is set True only at
        ' TableEnd.
        Dim sSQL As String
        Dim cm As OleDbCommand
        Dim blnCheck As Boolean
        Dim blnOpen As Boolean
        blnCheck = False
        blnOpen = False

        'データベースOPEN(Dataデータベース)
        If PubBlnOpenModeData = False Then

            ' On open failure the jump goes straight to StopTable, so the function returns False
            ' without executing SQL.
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo StopTable
            Else
                blnOpen = True
            End If
        End If

        Try

            ' Creates the receivable table. Konkai, Zenkai and Zzenkai each get the same group of
            ' fields: target year CHAR(4), target month CHAR(2), amounts, tax rate, two tax codes
            ' and a CHAR(10) bill day. After these groups come StartZankin, five DOUBLE and five
            ' CHAR(20) spare fields, and audit columns. The lone ", " fragment after
            ' ZzenkaiTargetMM is the separator between two column definitions. Without it the two
            ' definitions would run together and the CREATE TABLE would fail.
            sSQL = "CREATE TABLE TblDtUrikakeDataHan " & _
                   "(CustomerCd LONG, " & _
                   "KonkaiTargetYYYY CHAR(4) NULL, " & _
                   "KonkaiTargetMM CHAR(2) NULL, " & _
                   "KonkaiMaeSeikyuKin LONG NULL, " & _
                   "KonkaiNukinKin DOUBLE NULL, " & _
                   "KonkaiKurikoshiKin DOUBLE NULL, " & _
                   "KonkaiOkaiageKin DOUBLE NULL, " & _
                   "KonkaiSeikyuTaxKin DOUBLE NULL, " & _
                   "KonkaiSeikyuKin DOUBLE NULL, " & _
                   "KonkaiTaxRitsu DOUBLE NULL, " & _
                   "KonkaiTaxKbn LONG NULL, " & _
                   "KonkaiTaxHasuShori LONG NULL, " & _
                   "KonkaiBillDay  CHAR(10) NULL, " & _
                   "ZenkaiTargetYYYY  CHAR(4) NULL, " & _
                   "ZenkaiTargetMM CHAR(2) NULL, " & _
                   "ZenkaiMaeSeikyuKin LONG NULL, " & _
                   "ZenkaiNukinKin DOUBLE NULL, " & _
                   "ZenkaiKurikoshiKin DOUBLE NULL, " & _
                   "ZenkaiOkaiageKin DOUBLE NULL, " & _
                   "ZenkaiSeikyuTaxKin DOUBLE NULL, " & _
                   "ZenkaiSeikyuKin DOUBLE NULL, " & _
                   "ZenkaiTaxRitsu DOUBLE NULL, " & _
                   "ZenkaiTaxKbn LONG NULL, " & _
                   "ZenkaiTaxHasuShori LONG NULL, " & _
                   "ZenkaiBillDay  CHAR(10) NULL, " & _
                   "ZzenkaiTargetYYYY  CHAR(4) NULL, " & _
                   "ZzenkaiTargetMM  CHAR(2) NULL " & _
                   ", " & _
                   "ZzenkaiMaeSeikyuKin LONG NULL, " & _
                   "ZzenkaiNukinKin DOUBLE NULL, " & _
                   "ZzenkaiKurikoshiKin DOUBLE NULL, " & _
                   "ZzenkaiOkaiageKin DOUBLE NULL, " & _
                   "ZzenkaiSeikyuTaxKin DOUBLE NULL, " & _
                   "ZzenkaiSeikyuKin DOUBLE NULL, " & _
                   "ZzenkaiTaxRitsu DOUBLE NULL, " & _
                   "ZzenkaiTaxKbn LONG NULL, " & _
                   "ZzenkaiTaxHasuShori LONG NULL, " & _
                   "ZzenkaiBillDay  CHAR(10) NULL, " & _
                   "StartZankin DOUBLE NULL, " & _
                   "YobiDbl1 DOUBLE NULL, " & _
                   "YobiDbl2 DOUBLE NULL, " & _
                   "YobiDbl3 DOUBLE NULL, " & _
                   "YobiDbl4 DOUBLE NULL, " & _
                   "YobiDbl5 DOUBLE NULL, " & _
                   "YobiTxt1 CHAR(20) NULL, " & _
                   "YobiTxt2 CHAR(20) NULL, " & _
                   "YobiTxt3 CHAR(20) NULL, " & _
                   "YobiTxt4 CHAR(20) NULL, " & _
                   "YobiTxt5 CHAR(20) NULL, " & _
                   "CreateDay  Date NULL, " & _
                   "CreateUser  CHAR(50) NULL, " & _
                   "UpdateDay  Date NULL, " & _
                   "UpdateUser  CHAR(50) NULL, " & _
                   "DeleteFlg CHAR(1) NULL) "

            ' If the CREATE TABLE throws, the keys and indexes and the whole second table are
            ' skipped, and the function returns False.
            cm = New OleDbCommand(sSQL, PubCnDat)
            cm.ExecuteNonQuery()
            cm.Dispose()

            Try

                ' The primary key is on CustomerCd alone, so the table holds at most one row per
                ' customer. Inserting CustomerCd 100 a second time is rejected. INDEX01 below adds
                ' a unique index on the same column.
                sSQL = "ALTER TABLE TblDtUrikakeDataHan " & _
                       "ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustomerCd)"

                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE UNIQUE INDEX INDEX01 ON TblDtUrikakeDataHan(CustomerCd)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                ' INDEX02 on DeleteFlg and the indexes that follow are non-unique, so rows may
                ' share these values. They cover each period's target year and month and YobiTxt1
                ' to YobiTxt5.
                sSQL = "CREATE INDEX INDEX02 ON TblDtUrikakeDataHan(DeleteFlg)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()


                sSQL = "CREATE INDEX Index_KonkaiTargetYYYY ON TblDtUrikakeDataHan(KonkaiTargetYYYY)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_KonkaiTargetMM ON TblDtUrikakeDataHan(KonkaiTargetMM)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_ZenkaiTargetYYYY ON TblDtUrikakeDataHan(ZenkaiTargetYYYY)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_ZenkaiTargetMM ON TblDtUrikakeDataHan(ZenkaiTargetMM)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_ZzenkaiTargetYYYY ON TblDtUrikakeDataHan(ZzenkaiTargetYYYY)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_ZzenkaiTargetMM ON TblDtUrikakeDataHan(ZzenkaiTargetMM)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_YobiTxt1 ON TblDtUrikakeDataHan(YobiTxt1)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_YobiTxt2 ON TblDtUrikakeDataHan(YobiTxt2)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_YobiTxt3 ON TblDtUrikakeDataHan(YobiTxt3)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_YobiTxt4 ON TblDtUrikakeDataHan(YobiTxt4)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()

                sSQL = "CREATE INDEX Index_YobiTxt5 ON TblDtUrikakeDataHan(YobiTxt5)"
                cm = New OleDbCommand(sSQL, PubCnDat)
                cm.ExecuteNonQuery()


                ' This runs only after the table, its primary key and all fourteen statements of
                ' this block have succeeded. The second table is attempted only from this point.
                cm.Dispose()

                'TblDtUrikakeNyukinHan
                Try

                    ' Creates the payment table. It holds CustomerCd, NyukinDay as CHAR(8), BlcNo,
                    ' the payment amounts, KasanFlg with KasanBillYYYY and KasanBillMM,
                    ' KonkaiBillDay, five DOUBLE and five CHAR(20) spare fields, and audit
                    ' columns.
                    sSQL = "CREATE TABLE TblDtUrikakeNyukinHan " & _
                           "(CustomerCd LONG, " & _
                           "NyukinDay  CHAR(8) NULL, " & _
                           "BlcNo LONG NULL, " & _
                           "NyukinGaku DOUBLE NULL, " & _
                           "JishaFutanKin DOUBLE NULL, " & _
                           "JishaFutanKbn DOUBLE NULL, " & _
                           "TotalKin DOUBLE NULL, " & _
                           "KasanFlg CHAR(1) NULL, " & _
                           "KasanBillYYYY CHAR(4) NULL, " & _
                           "KasanBillMM CHAR(2) NULL, " & _
                           "KonkaiBillDay  CHAR(10) NULL, " & _
                           "YobiDbl1 DOUBLE NULL, " & _
                           "YobiDbl2 DOUBLE NULL, " & _
                           "YobiDbl3 DOUBLE NULL, " & _
                           "YobiDbl4 DOUBLE NULL, " & _
                           "YobiDbl5 DOUBLE NULL, " & _
                           "YobiTxt1 CHAR(20) NULL, " & _
                           "YobiTxt2 CHAR(20) NULL, " & _
                           "YobiTxt3 CHAR(20) NULL, " & _
                           "YobiTxt4 CHAR(20) NULL, " & _
                           "YobiTxt5 CHAR(20) NULL, " & _
                           "CreateDay  Date NULL, " & _
                           "CreateUser  CHAR(50) NULL, " & _
                           "UpdateDay  Date NULL, " & _
                           "UpdateUser  CHAR(50) NULL, " & _
                           "DeleteFlg CHAR(1) NULL) "

                    ' If this CREATE TABLE throws, TblDtUrikakeDataHan and its indexes remain in
                    ' place, but the function still returns False.
                    cm = New OleDbCommand(sSQL, PubCnDat)
                    cm.ExecuteNonQuery()
                    cm.Dispose()

                    Try

                        ' The key is composite (CustomerCd, NyukinDay, BlcNo). Customer 100 may
                        ' hold two rows on the same NyukinDay with BlcNo 1 and BlcNo 2, but a
                        ' second row with BlcNo 1 on that day is rejected.
                        sSQL = "ALTER TABLE TblDtUrikakeNyukinHan " & _
                               "ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustomerCd,NyukinDay,BlcNo)"


                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        ' Creates non-unique indexes on DeleteFlg, KasanFlg, KasanBillYYYY,
                        ' KasanBillMM and YobiTxt1 to YobiTxt5, in that order. The first exception
                        ' stops the sequence.
                        sSQL = "CREATE INDEX Index_DeleteFlg ON TblDtUrikakeNyukinHan(DeleteFlg)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_KasanFlg ON TblDtUrikakeNyukinHan(KasanFlg)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_KasanBillYYYY ON TblDtUrikakeNyukinHan(KasanBillYYYY)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_KasanBillMM ON TblDtUrikakeNyukinHan(KasanBillMM)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()


                        sSQL = "CREATE INDEX Index_YobiTxt1 ON TblDtUrikakeNyukinHan(YobiTxt1)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_YobiTxt2 ON TblDtUrikakeNyukinHan(YobiTxt2)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_YobiTxt3 ON TblDtUrikakeNyukinHan(YobiTxt3)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_YobiTxt4 ON TblDtUrikakeNyukinHan(YobiTxt4)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()

                        sSQL = "CREATE INDEX Index_YobiTxt5 ON TblDtUrikakeNyukinHan(YobiTxt5)"
                        cm = New OleDbCommand(sSQL, PubCnDat)
                        cm.ExecuteNonQuery()


                        cm.Dispose()

                        ' Success leaves through TableEnd, not StopTable, so that the result is
                        ' set and the database is closed.
                        GoTo TableEnd

                    Catch ex As Exception
                        ' This Catch and the ones below jump straight to StopTable, past TableEnd,
                        ' so blnCheck stays False on every failure.
                        GoTo StopTable
                    End Try

                Catch ex As Exception
                    GoTo StopTable
                End Try

            Catch ex As Exception
                GoTo StopTable
            End Try

        Catch ex As Exception
            GoTo StopTable
        End Try

' Reached only from the jump after the last TblDtUrikakeNyukinHan index. It sets the True result,
' closes the Data database if this call opened it, and then falls through into StopTable.
TableEnd:
        blnCheck = True
        If blnOpen = True Then
            '**                             Dataデータベースをクローズします
            Call S_JetMdbCloseDataMdb()
        End If

StopTable:
        ' Returns False after an open failure or any statement exception. It returns True only
        ' when control came through TableEnd.
        Return blnCheck
    End Function

End Module
