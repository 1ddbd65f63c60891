' Upgrades the schema of the Jet data database reached through PubCnDat in two steps. One step
' adds six text date columns to the two order tables and indexes their date columns. The other
' creates two receivables tables with their keys and indexes. Both functions open the database
' themselves only when PubBlnOpenModeData shows it is not already open, and close it afterwards
' only in that case. They run their DDL through OleDbCommand in nested Try blocks, so each stage
' runs only after the one before it succeeded. Each returns True only when every statement ran;
' errors go only to Debug output, and statements that already ran are not undone.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb

Partial Module ComMjTableCheck

    '			************************************************************************************
    '			*	プロシージャ名	：　項目名追加（得意先請求データ明細　明細テーブル）
    '			*	処理概要		：　得意先請求データ明細（TblDtOrderMain）テーブルに
    '			* 　　				　項目名を追加する
    '			*	戻り値			：　関数の実行状況（True/False）
    '			*	備考			：　
    '			*	作成日			：　08/　/　
    '			*	更新日　		：　08/08/08
    '			************************************************************************************
    Private Function P_009AddIndex() As Boolean

        ' Records whether this call opened the database, so the close at the end touches only a
        ' connection this function opened and leaves one opened by the caller alone.
        Dim POBlnOpened As Boolean  '対象データベースの開閉チェック

        Dim PODmCmd As OleDb.OleDbCommand   'SQL文実行変数

        ' Starts as False so that every early exit reports failure, both the open failure and each
        ' caught exception; only the assignment after the last index block sets True.
        P_009AddIndex = False   'ファンクションの返り値初期化
        POBlnOpened = False         '対象データベースの開閉チェック

        'Jetデータベース自動接続
        If PubBlnOpenModeData = False Then
            ' Opens the data database when the caller has not; on failure the user sees a message
            ' and the function returns False without running any DDL.
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", vbOKCancel)
                ' Nothing was opened here, so the function leaves without closing anything.
                Exit Function
            Else
                POBlnOpened = True
            End If
        End If

        ' Each nested Try runs only if every statement before it succeeded. An exception skips all
        ' deeper stages and lands in the nearest enclosing Catch, then control falls through to
        ' the close at the end with the result still False.
        Try

            ' Adds six nullable CHAR(10) columns in one statement. If any of them already exists,
            ' for example on a second run, Jet rejects the statement and the outermost Catch takes
            ' it, so no later column or index is created.
            PODmCmd = New OleDb.OleDbCommand("ALTER TABLE TblDtOrderMain ADD COLUMN DateNoki CHAR(10) NULL, DateYobi1 CHAR(10) NULL, DateYobi2 CHAR(10) NULL, DateYobi3 CHAR(10) NULL, DateYobi4 CHAR(10) NULL, DateYobi5 CHAR(10) NULL ", PubCnDat)
            PODmCmd.ExecuteNonQuery()
            PODmCmd.Dispose()

            Try

                ' Gives TblDtOrderHanMain the same six columns. It must run before the
                ' TblDtOrderHanMain index block, which indexes these new columns.
                PODmCmd = New OleDb.OleDbCommand("ALTER TABLE TblDtOrderHanMain ADD COLUMN DateNoki CHAR(10) NULL, DateYobi1 CHAR(10) NULL, DateYobi2 CHAR(10) NULL, DateYobi3 CHAR(10) NULL, DateYobi4 CHAR(10) NULL, DateYobi5 CHAR(10) NULL ", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd.Dispose()

                Try

                    ' Creates fifteen single-column indexes on date columns of TblDtOrderMain. The
                    ' last six columns exist only after the ALTER above, so this block must stay
                    ' after it. If one statement fails partway, the indexes created before it
                    ' remain.
                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateEstimate ON TblDtOrderMain(DateEstimate)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DatePrintEstimate ON TblDtOrderMain(DatePrintEstimate)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateOrder ON TblDtOrderMain(DateOrder)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateSeikyu ON TblDtOrderMain(DateSeikyu)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateSaled ON TblDtOrderMain(DateSaled)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DatePrintNohinsho ON TblDtOrderMain(DatePrintNohinsho)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DatePrintSeikyusho ON TblDtOrderMain(DatePrintSeikyusho)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateNyukinYotei ON TblDtOrderMain(DateNyukinYotei)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateNyukinKanryo ON TblDtOrderMain(DateNyukinKanryo)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateNoki ON TblDtOrderMain(DateNoki)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi1 ON TblDtOrderMain(DateYobi1)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi2 ON TblDtOrderMain(DateYobi2)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi3 ON TblDtOrderMain(DateYobi3)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi4 ON TblDtOrderMain(DateYobi4)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi5 ON TblDtOrderMain(DateYobi5)", PubCnDat)
                    PODmCmd.ExecuteNonQuery()

                    PODmCmd.Dispose()

                    Try

                        ' Repeats the same fifteen index definitions on TblDtOrderHanMain, using
                        ' the same index names as on TblDtOrderMain.
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateEstimate ON TblDtOrderHanMain(DateEstimate)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DatePrintEstimate ON TblDtOrderHanMain(DatePrintEstimate)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateOrder ON TblDtOrderHanMain(DateOrder)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateSeikyu ON TblDtOrderHanMain(DateSeikyu)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateSaled ON TblDtOrderHanMain(DateSaled)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DatePrintNohinsho ON TblDtOrderHanMain(DatePrintNohinsho)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DatePrintSeikyusho ON TblDtOrderHanMain(DatePrintSeikyusho)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateNyukinYotei ON TblDtOrderHanMain(DateNyukinYotei)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateNyukinKanryo ON TblDtOrderHanMain(DateNyukinKanryo)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateNoki ON TblDtOrderHanMain(DateNoki)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi1 ON TblDtOrderHanMain(DateYobi1)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi2 ON TblDtOrderHanMain(DateYobi2)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi3 ON TblDtOrderHanMain(DateYobi3)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi4 ON TblDtOrderHanMain(DateYobi4)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DateYobi5 ON TblDtOrderHanMain(DateYobi5)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd.Dispose()

                        ' Reached only when both ALTER statements and all thirty CREATE INDEX
                        ' statements succeeded.
                        P_009AddIndex = True

                    Catch ex As Exception
                        ' Catches a failure while indexing TblDtOrderHanMain; as in every handler
                        ' here, the message goes only to debug output and the caller learns of it
                        ' through the False result.
                        Debug.Print(ex.Message.ToString)
                    End Try

                Catch ex As Exception
                    ' Catches a failure while indexing TblDtOrderMain, so no TblDtOrderHanMain
                    ' index was attempted.
                    Debug.Print(ex.Message.ToString)
                End Try

            Catch ex As Exception
                ' Catches a failure of the ALTER on TblDtOrderHanMain; TblDtOrderMain already has
                ' its new columns at this point.
                Debug.Print(ex.Message.ToString)
            End Try

        Catch ex As Exception
            ' Catches a failure of the first ALTER; the messages carry no stage tag, so only the
            ' text tells which stage failed.
            Debug.Print(ex.Message.ToString)
        End Try

        '対象データベースの開閉チェック
        If POBlnOpened = True Then
            ' Runs after success and after every caught failure, but not on the open-failure path,
            ' which has already exited.
            S_JetMdbCloseDataMdb()
        End If

    End Function

    '			************************************************************************************
    '			*	プロシージャ名	：　テーブル追加（売掛データ速報）
    '			*	処理概要		：　売掛データ速報（TblDtUrikakeDataHan）テーブル追加
    '			*	戻り値			：　関数の実行状況（True/False）
    '			*	備考			：　
    '			*	作成日			：　09/01/07
    '			************************************************************************************
    Private Function P_010AddTable() As Boolean

        ' Records whether this call opened the database, so it closes only what it opened.
        Dim POBlnOpened As Boolean  '対象データベースの開閉チェック
        Dim PODmCmd As OleDb.OleDbCommand   'SQL文実行変数

        ' Stays False on every exit except the final assignment, which runs only after all four
        ' stages succeeded.
        P_010AddTable = False       'ファンクションの返り値初期化
        POBlnOpened = False         '対象データベースの開閉チェック

        'Jetデータベース自動接続
        If PubBlnOpenModeData = False Then
            ' Uses the same open-if-needed pattern as P_009AddIndex: on open failure it shows a
            ' message and returns False before any DDL.
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", vbOKCancel)
                Exit Function
            Else
                POBlnOpened = True
            End If
        End If

        ' Runs four nested stages in order: create TblDtUrikakeDataHan, key and index it, create
        ' TblDtUrikakeNyukinHan, then key and index that. Unlike P_009AddIndex, each Catch closes
        ' the database itself and exits, so the code after this Try runs only on full success.
        Try
            ' 売掛データ速報テーブル作成
            PODmCmd = New OleDb.OleDbCommand("CREATE TABLE TblDtUrikakeDataHan (CustomerCd LONG, KonkaiTargetYYYY CHAR(4) NULL, KonkaiTargetMM CHAR(2) NULL, KonkaiMaeSeikyuKin LONG NULL, KonkaiNukinKin DOUBLE NULL, KonkaiKurikoshiKin DOUBLE NULL, KonkaiOkaiageKin DOUBLE NULL, KonkaiSeikyuTaxKin DOUBLE NULL, KonkaiSeikyuKin DOUBLE NULL, KonkaiTaxRitsu DOUBLE NULL, KonkaiTaxKbn LONG NULL, KonkaiTaxHasuShori LONG NULL, KonkaiBillDay  CHAR(10) NULL, ZenkaiTargetYYYY  CHAR(4) NULL, ZenkaiTargetMM CHAR(2) NULL, ZenkaiMaeSeikyuKin LONG NULL, ZenkaiNukinKin DOUBLE NULL, ZenkaiKurikoshiKin DOUBLE NULL, ZenkaiOkaiageKin DOUBLE NULL, ZenkaiSeikyuTaxKin DOUBLE NULL, ZenkaiSeikyuKin DOUBLE NULL, ZenkaiTaxRitsu DOUBLE NULL, ZenkaiTaxKbn LONG NULL, ZenkaiTaxHasuShori LONG NULL, ZenkaiBillDay  CHAR(10) NULL, ZzenkaiTargetYYYY  CHAR(4) NULL, ZzenkaiTargetMM  CHAR(2) NULL , ZzenkaiMaeSeikyuKin LONG NULL, ZzenkaiNukinKin DOUBLE NULL, ZzenkaiKurikoshiKin DOUBLE NULL, ZzenkaiOkaiageKin DOUBLE NULL, ZzenkaiSeikyuTaxKin DOUBLE NULL, ZzenkaiSeikyuKin DOUBLE NULL, ZzenkaiTaxRitsu DOUBLE NULL, ZzenkaiTaxKbn LONG NULL, ZzenkaiTaxHasuShori LONG NULL, ZzenkaiBillDay  CHAR(10) NULL, StartZankin DOUBLE NULL, YobiDbl1 DOUBLE NULL, YobiDbl2 DOUBLE NULL, YobiDbl3 DOUBLE NULL, YobiDbl4 DOUBLE NULL, YobiDbl5 DOUBLE NULL, YobiTxt1 CHAR(20) NULL, YobiTxt2 CHAR(20) NULL, YobiTxt3 CHAR(20) NULL, YobiTxt4 CHAR(20) NULL, YobiTxt5 CHAR(20) NULL, CreateDay  Date NULL, CreateUser  CHAR(50) NULL, UpdateDay  Date NULL, UpdateUser  CHAR(50) NULL, DeleteFlg CHAR(1) NULL) ", PubCnDat)
            PODmCmd.ExecuteNonQuery()
            PODmCmd.Dispose()

            Try
                ' 売掛データ速報テーブルにプライマリーキー設定
                PODmCmd = New OleDb.OleDbCommand("ALTER TABLE TblDtUrikakeDataHan ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustomerCd)", PubCnDat)
                PODmCmd.ExecuteNonQuery()

                ' 売掛データ速報 IDX 作成
                PODmCmd = New OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX01 ON TblDtUrikakeDataHan(CustomerCd)", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX INDEX02 ON TblDtUrikakeDataHan(DeleteFlg)", PubCnDat)
                PODmCmd.ExecuteNonQuery()

                ' Each group's target year and month get separate single-column indexes, not a
                ' combined one.
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_KonkaiTargetYYYY ON TblDtUrikakeDataHan(KonkaiTargetYYYY)", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_KonkaiTargetMM ON TblDtUrikakeDataHan(KonkaiTargetMM)", PubCnDat)
                PODmCmd.ExecuteNonQuery()

                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_ZenkaiTargetYYYY ON TblDtUrikakeDataHan(ZenkaiTargetYYYY)", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_ZenkaiTargetMM ON TblDtUrikakeDataHan(ZenkaiTargetMM)", PubCnDat)
                PODmCmd.ExecuteNonQuery()

                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_ZzenkaiTargetYYYY ON TblDtUrikakeDataHan(ZzenkaiTargetYYYY)", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_ZzenkaiTargetMM ON TblDtUrikakeDataHan(ZzenkaiTargetMM)", PubCnDat)
                PODmCmd.ExecuteNonQuery()

                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt1 ON TblDtUrikakeDataHan(YobiTxt1)", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt2 ON TblDtUrikakeDataHan(YobiTxt2)", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt3 ON TblDtUrikakeDataHan(YobiTxt3)", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt4 ON TblDtUrikakeDataHan(YobiTxt4)", PubCnDat)
                PODmCmd.ExecuteNonQuery()
                PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt5 ON TblDtUrikakeDataHan(YobiTxt5)", PubCnDat)
                PODmCmd.ExecuteNonQuery()

                PODmCmd.Dispose()

                Try
                    ' -------------------------------------------------------------------------------------------
                    ' 売掛入金データ速報テーブル作成
                    PODmCmd = New OleDb.OleDbCommand("CREATE TABLE TblDtUrikakeNyukinHan (CustomerCd LONG, NyukinDay  CHAR(8) NULL, BlcNo LONG NULL, NyukinGaku DOUBLE NULL, JishaFutanKin DOUBLE NULL, JishaFutanKbn DOUBLE NULL, TotalKin DOUBLE NULL, KasanFlg CHAR(1) NULL, KasanBillYYYY CHAR(4) NULL, KasanBillMM CHAR(2) NULL, KonkaiBillDay  CHAR(10) NULL, YobiDbl1 DOUBLE NULL, YobiDbl2 DOUBLE NULL, YobiDbl3 DOUBLE NULL, YobiDbl4 DOUBLE NULL, YobiDbl5 DOUBLE NULL, YobiTxt1 CHAR(20) NULL, YobiTxt2 CHAR(20) NULL, YobiTxt3 CHAR(20) NULL, YobiTxt4 CHAR(20) NULL, YobiTxt5 CHAR(20) NULL, CreateDay  Date NULL, CreateUser  CHAR(50) NULL, UpdateDay  Date NULL, UpdateUser  CHAR(50) NULL, DeleteFlg CHAR(1) NULL) ", PubCnDat)
                    PODmCmd.ExecuteNonQuery()
                    PODmCmd.Dispose()

                    Try
                        ' 売掛入金データ速報テーブルにプライマリーキー設定
                        PODmCmd = New OleDb.OleDbCommand("ALTER TABLE TblDtUrikakeNyukinHan ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustomerCd,NyukinDay,BlcNo)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        ' 売掛入金データ速報 IDX 作成
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_DeleteFlg ON TblDtUrikakeNyukinHan(DeleteFlg)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_KasanFlg ON TblDtUrikakeNyukinHan(KasanFlg)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_KasanBillYYYY ON TblDtUrikakeNyukinHan(KasanBillYYYY)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_KasanBillMM ON TblDtUrikakeNyukinHan(KasanBillMM)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt1 ON TblDtUrikakeNyukinHan(YobiTxt1)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt2 ON TblDtUrikakeNyukinHan(YobiTxt2)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt3 ON TblDtUrikakeNyukinHan(YobiTxt3)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt4 ON TblDtUrikakeNyukinHan(YobiTxt4)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()
                        PODmCmd = New OleDb.OleDbCommand("CREATE INDEX Index_YobiTxt5 ON TblDtUrikakeNyukinHan(YobiTxt5)", PubCnDat)
                        PODmCmd.ExecuteNonQuery()

                        PODmCmd.Dispose()

                    Catch ex As Exception
                        ' The tags count outward from here. Tag 1 marks the innermost stage, the
                        ' key and indexes of TblDtUrikakeNyukinHan, and tag 4 marks the first
                        ' CREATE TABLE, so the number in the debug output names the stage that
                        ' failed.
                        Debug.Print("P_AddTable010 1 " & ex.Message.ToString)
                        ' Closes a connection this function opened and exits with the result still
                        ' False, so an inner failure never reaches the outer Catch blocks.
                        If POBlnOpened = True Then S_JetMdbCloseDataMdb()
                        Exit Function
                    End Try

                Catch ex As Exception
                    ' Tag 2 means CREATE TABLE TblDtUrikakeNyukinHan failed after the first table
                    ' was fully built.
                    Debug.Print("P_AddTable010 2 " & ex.Message.ToString)
                    If POBlnOpened = True Then S_JetMdbCloseDataMdb()
                    Exit Function
                End Try

            Catch ex As Exception
                ' Tag 3 means the key or an index on TblDtUrikakeDataHan failed, so the second
                ' table was never attempted.
                Debug.Print("P_AddTable010 3 " & ex.Message.ToString)
                If POBlnOpened = True Then S_JetMdbCloseDataMdb()
                Exit Function
            End Try

        Catch ex As Exception
            ' Tag 4 means the first CREATE TABLE failed, for example because the table already
            ' exists; this call created nothing.
            Debug.Print("P_AddTable010 4 " & ex.Message.ToString)
            If POBlnOpened = True Then S_JetMdbCloseDataMdb()
            Exit Function
        End Try

        ' Reached only when no stage raised, since every Catch above exits the function.
        P_010AddTable = True

        '対象データベースの開閉チェック
        If POBlnOpened = True Then
            ' Matches the handlers above: closes only a connection this call opened, and leaves
            ' the caller's open database as it was.
            S_JetMdbCloseDataMdb()
        End If

    End Function

End Module
