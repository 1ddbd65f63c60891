' Schema and master-data upgrade steps for the data database, all run over the shared OleDb
' connection PubCnDat. P_010AddTableB creates two new tables with their keys and indexes.
' P_011AddIndex and P_012AddIndex extend TblDtZaikoIdou with columns, an index and a rebuilt
' primary key. P_013DataChange renames rows of TblMfZaikoNyuShuKbn inside one transaction,
' P_014AddColumn_TblMfCustomer widens TblMfCustomer, and P_015DataAdd hands a master entry to
' MjComFunc.P_UpdateMfCommon. Every function returns True only when all of its statements succeed,
' and the first five open the data MDB only when PubBlnOpenModeData says it is closed, closing it
' again on exit.
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports System.Data.OleDb

Partial Module ComMjTableCheck

    '************************************************************************************************
    '*	プロシージャ名  : Private Function P_010AddTableB() As Boolean
    '*	引数            : 
    '*	戻り値          : True - 終了、False - エラー終了
    '*	機能説明        : 売掛データのテーブル作成
    '*					  TblDtUrikakeDataCP8
    '*					  TblDtUrikakeNyukinCP8
    '*	備考            :
    '************************************************************************************************
    Private Function P_010AddTableB() As Boolean
        Dim Cmd As OleDbCommand
        Dim Ret As Boolean = False
        ' Set only after this function opened the MDB itself, so EndSub closes a connection it
        ' owns and leaves a caller's open connection alone.
        Dim OpenMDB As Boolean = False                              '自分でOPENしたか？

        ' When the connection is already open it is reused as is; the statements below all run on
        ' PubCnDat either way.
        If PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbNewLine & _
                          "処理を中止します。", "S", 1)
                ' Leaves with Ret still False and OpenMDB still False, so nothing is closed.
                GoTo EndSub
            End If
            OpenMDB = True
        End If

        ' The stages are nested so that each one runs only if the one before it succeeded: data
        ' table, its keys and indexes, payment table, then its keys and indexes. Every Catch
        ' prints a stage-tagged message and jumps to EndSub, so Ret stays False and later stages
        ' are skipped.
        Try

            ' Jet raises an error when the table already exists, so a second run stops here in the
            ' outermost Catch (tag 4) and returns False without touching either table. The Konkai,
            ' Zenkai and Zzenkai prefixes repeat the same set of target-year, target-month,
            ' amount, tax and bill-day columns. CustomerCd is the only column declared without
            ' NULL.
            Cmd = New OleDbCommand("CREATE TABLE TblDtUrikakeDataCP8 " & _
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
                        "ZzenkaiTargetMM  CHAR(2) NULL , " & _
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
                    "DeleteFlg CHAR(1) NULL) ", PubCnDat)
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()

            Try
                ' CustomerCd alone is the key, so the table holds at most one row per customer.
                ' Any failure from here to the final index is reported with tag 3.
                Cmd = New OleDbCommand("ALTER TABLE TblDtUrikakeDataCP8 ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustomerCd)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE UNIQUE INDEX INDEX01 ON TblDtUrikakeDataCP8(CustomerCd)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX INDEX02 ON TblDtUrikakeDataCP8(DeleteFlg)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_KonkaiTargetYYYY ON TblDtUrikakeDataCP8(KonkaiTargetYYYY)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_KonkaiTargetMM ON TblDtUrikakeDataCP8(KonkaiTargetMM)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_ZenkaiTargetYYYY ON TblDtUrikakeDataCP8(ZenkaiTargetYYYY)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_ZenkaiTargetMM ON TblDtUrikakeDataCP8(ZenkaiTargetMM)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_ZzenkaiTargetYYYY ON TblDtUrikakeDataCP8(ZzenkaiTargetYYYY)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_ZzenkaiTargetMM ON TblDtUrikakeDataCP8(ZzenkaiTargetMM)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt1 ON TblDtUrikakeDataCP8(YobiTxt1)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt2 ON TblDtUrikakeDataCP8(YobiTxt2)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt3 ON TblDtUrikakeDataCP8(YobiTxt3)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt4 ON TblDtUrikakeDataCP8(YobiTxt4)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt5 ON TblDtUrikakeDataCP8(YobiTxt5)", PubCnDat)
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()

                Try
                    ' Created only after every index on TblDtUrikakeDataCP8 succeeded; a failure
                    ' here is reported with tag 2.
                    Cmd = New OleDbCommand("CREATE TABLE TblDtUrikakeNyukinCP8 " & _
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
                    "DeleteFlg CHAR(1) NULL) ", PubCnDat)
                    Cmd.ExecuteNonQuery()
                    Cmd.Dispose()

                    Try
                        ' The composite key (CustomerCd, NyukinDay, BlcNo) allows many rows per
                        ' customer, distinguished by day and BlcNo. Failures in this block are
                        ' reported with tag 1.
                        Cmd = New OleDbCommand("ALTER TABLE TblDtUrikakeNyukinCP8 ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustomerCd,NyukinDay,BlcNo)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd = New OleDbCommand("CREATE INDEX Index_DeleteFlg ON TblDtUrikakeNyukinCP8(DeleteFlg)", PubCnDat)
                        Cmd.ExecuteNonQuery()

                        Cmd = New OleDbCommand("CREATE INDEX Index_KasanFlg ON TblDtUrikakeNyukinCP8(KasanFlg)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd = New OleDbCommand("CREATE INDEX Index_KasanBillYYYY ON TblDtUrikakeNyukinCP8(KasanBillYYYY)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd = New OleDbCommand("CREATE INDEX Index_KasanBillMM ON TblDtUrikakeNyukinCP8(KasanBillMM)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt1 ON TblDtUrikakeNyukinCP8(YobiTxt1)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt2 ON TblDtUrikakeNyukinCP8(YobiTxt2)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt3 ON TblDtUrikakeNyukinCP8(YobiTxt3)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt4 ON TblDtUrikakeNyukinCP8(YobiTxt4)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd = New OleDbCommand("CREATE INDEX Index_YobiTxt5 ON TblDtUrikakeNyukinCP8(YobiTxt5)", PubCnDat)
                        Cmd.ExecuteNonQuery()
                        Cmd.Dispose()

                    Catch ex As Exception
                        Debug.Print("P_AddTable010B 1 " & ex.Message.ToString)
                        GoTo EndSub
                    End Try

                Catch ex As Exception
                    Debug.Print("P_AddTable010B 2 " & ex.Message.ToString)
                    GoTo EndSub
                End Try

            Catch ex As Exception
                Debug.Print("P_AddTable010B 3 " & ex.Message.ToString)
                GoTo EndSub
            End Try

        Catch ex As Exception
            Debug.Print("P_AddTable010B 4 " & ex.Message.ToString)
            GoTo EndSub
        End Try

    ' Reached only by falling through after every stage succeeded, because each failure path jumps
    ' past it to EndSub.
    EndProc:
        Ret = True
    EndSub:
        ' Shared exit for success and failure: the MDB is closed only when this call opened it.
        If OpenMDB = True Then
            ComMjOLE.S_JetMdbCloseDataMdb()
        End If
        Return Ret

    End Function

    '************************************************************************************************
    '*	プロシージャ名  : Private Function P_011AddIndex() As Boolean
    '*	引数            : 
    '*	戻り値          : True - 終了、False - エラー終了
    '*	機能説明        : インデックスの追加
    '*	備考            :
    '************************************************************************************************
    Private Function P_011AddIndex() As Boolean

        Dim Cmd As OleDbCommand
        Dim Ret As Boolean = False
        Dim OpenMDB As Boolean = False           '自分でOPENしたか？

        If PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo EndSub
            End If
            OpenMDB = True
        End If

        ' The column addition and the index are nested, so the Kubun index is attempted only after
        ' the three Memo columns were added.
        Try

            'Add Column
            Cmd = New OleDbCommand("" &
                                   "ALTER TABLE TblDtZaikoIdou " &
                                   "ADD COLUMN YobiMemo1 Memo, " &
                                   "YobiMemo2 Memo, " &
                                   "YobiMemo3 Memo " &
                                   "", PubCnDat)
            ' Fails if any of the columns already exists; the outer Catch then only prints the
            ' message and Ret stays False.
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()


            Try

                'インデックス作成
                Cmd = New OleDbCommand("CREATE INDEX KubunIndex ON TblDtZaikoIdou(Kubun)", PubCnDat)
                Cmd.ExecuteNonQuery()

                Cmd.Dispose()

                ' True only when both the column addition and the index creation ran without an
                ' exception.
                Ret = True

            Catch ex As Exception
                ' No GoTo here: the error is printed and control falls through to EndSub with Ret
                ' False.
                Debug.Print(ex.Message.ToString)

            End Try


        Catch ex As Exception
            Debug.Print(ex.Message.ToString)
        End Try


' Reached by both the open failure and normal completion; the close depends only on OpenMDB.
EndSub:
        If OpenMDB = True Then
            ComMjOLE.S_JetMdbCloseDataMdb()
        End If

        Return Ret

    End Function

    '************************************************************************************************
    '*	プロシージャ名  : Private Function P_012AddIndex() As Boolean
    '*	引数            : 
    '*	戻り値          : True - 終了、False - エラー終了
    '*	機能説明        : インデックスの追加
    '*	備考            :
    '************************************************************************************************
    Private Function P_012AddIndex() As Boolean

        Dim Cmd As OleDbCommand
        Dim Ret As Boolean = False
        Dim OpenMDB As Boolean = False           '自分でOPENしたか？

        If PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo EndSub
            End If
            OpenMDB = True
        End If

        ' Four dependent steps run in nested Try blocks: add LngPriKeyYobi, fill it with 0, drop
        ' the PrimaryKey index, then recreate it with the new column. A failure at any step skips
        ' the rest and returns False.
        Try

            'Add Column
            Cmd = New OleDbCommand("" & _
                                   "ALTER TABLE TblDtZaikoIdou " & _
                                   "ADD COLUMN LngPriKeyYobi long " & _
                                   "", PubCnDat)
            ' Existing rows get Null in the new column, and Jet does not allow Null in primary key
            ' fields.
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()


            Try

                'Update
                Cmd = New OleDbCommand("" & _
                                       "UPDATE TblDtZaikoIdou " & _
                                       "SET TblDtZaikoIdou.LngPriKeyYobi = 0 " & _
                                       "", PubCnDat)
                ' Gives every existing row the value 0, so the rebuilt key below can include the
                ' column.
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()


                Try
                    Cmd = New OleDbCommand("" & _
                                           "DROP INDEX PrimaryKey ON TblDtZaikoIdou " & _
                                           "", PubCnDat)
                    ' The old index must be dropped first because the new one reuses the name
                    ' PrimaryKey on the same table.
                    Cmd.ExecuteNonQuery()
                    Cmd.Dispose()


                    Try
                        Cmd = New OleDbCommand("" & _
                                               "CREATE UNIQUE INDEX PrimaryKey ON TblDtZaikoIdou " & _
                                               "(BlanchNo,SokoNo,NyuShukoDay,CategoryId,IdKey,Kubun,BlcNo,LngPriKeyYobi) WITH PRIMARY " & _
                                               "", PubCnDat)
                        ' WITH PRIMARY makes this unique index the table's primary key. Existing
                        ' rows keep their previous uniqueness because they all carry LngPriKeyYobi
                        ' 0. A new row that matches an existing one in BlanchNo through BlcNo can
                        ' still be stored if its LngPriKeyYobi is 1 instead of 0.
                        Cmd.ExecuteNonQuery()
                        Cmd.Dispose()

                        ' Set only after the final step, so the result is True only when all four
                        ' statements ran.
                        Ret = True

                    Catch ex As Exception
                        Debug.Print(ex.Message.ToString)

                    End Try


                Catch ex As Exception
                    Debug.Print(ex.Message.ToString)

                End Try


            Catch ex As Exception
                Debug.Print(ex.Message.ToString)

            End Try


        Catch ex As Exception
            Debug.Print(ex.Message.ToString)
        End Try


EndSub:
        If OpenMDB = True Then
            ComMjOLE.S_JetMdbCloseDataMdb()
        End If

        Return Ret

    End Function

    '************************************************************************************************
    '*	プロシージャ名  : Private Function P_013DataChange() As Boolean
    '*	引数            : 
    '*	戻り値          : True - 終了、False - エラー終了
    '*	機能説明        : 在庫区分マスターデータの変更（在庫移動種類区分 → 入出庫区分 )
    '*	備考            :
    '************************************************************************************************
    Private Function P_013DataChange() As Boolean

        'DBアクセス用
        Dim Ret As Boolean = False
        Dim OpenMDB As Boolean = False           '自分でOPENしたか？
        Dim StrSsql As String = ""
        Dim Cmd As OleDbCommand
        Dim IntLoopCnt As Integer
        Dim IntErr As Integer

        ' StrUpdKey and StrUpdName are parallel arrays: entry i of the key list is the IdKey whose
        ' NyuShukkoName becomes entry i of the name list.
        Dim StrUpdKey() As String                               '更新するフィールドの変換（更新キー）
        Dim StrUpdName() As String                              '更新するフィールドの変換（更新内容）

        If PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo EndSub
            End If
            OpenMDB = True
        End If

        'その他現在庫増,不良品発生,その他不良在庫増,現在庫返品出庫,その他現在庫減,不良在庫返品出庫,その他不良在庫減
        StrUpdKey = "4,11,12,501,504,511,512".Split(",")
        ' Both lists must hold the same number of comma-separated entries, because the loop bound
        ' comes from StrUpdKey alone and indexes StrUpdName with the same counter.
        StrUpdName = "その他現在庫増,不良品発生,その他不良在庫増,現在庫返品出庫,その他現在庫減,不良在庫返品出庫,その他不良在庫減".Split(",")

        ' IntErr counts failed updates. The loop keeps going after a failure so that every failing
        ' statement gets logged before the rollback decision.
        IntErr = 0
        Dim Trn As System.Data.OleDb.OleDbTransaction
        ' All seven updates share this transaction, so the renames take effect together or not at
        ' all.
        Trn = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        For IntLoopCnt = 0 To UBound(StrUpdKey)

            ' For entry 3 the loop builds "UPDATE TblMfZaikoNyuShuKbn SET NyuShukkoName='現在庫返品出庫'
            ' WHERE (IdKey =501)". CInt turns the key text into a numeric literal.
            StrSsql = "UPDATE TblMfZaikoNyuShuKbn "
            StrSsql = StrSsql & "SET NyuShukkoName='" & StrUpdName(IntLoopCnt).ToString & "' "
            StrSsql = StrSsql & "WHERE (IdKey =" & CInt(StrUpdKey(IntLoopCnt).ToString) & ") "

            Try

                Cmd = New OleDbCommand(StrSsql, PubCnDat)
                ' OleDb rejects a command on a connection with a pending transaction unless the
                ' command is enlisted in that transaction.
                Cmd.Transaction = Trn
                ' An IdKey with no matching row updates zero rows without raising an exception, so
                ' it still counts as success.
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
            Catch ex As Exception
                IntErr = IntErr + 1
                If Not Cmd Is Nothing Then Cmd.Dispose()
                ' The failing SQL text is logged with the message so the failing entry can be
                ' identified.
                MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & "P_013DataChange Error" & vbNewLine & StrSsql)
            End Try

        Next
        ' Example: if only the IdKey 501 update fails, IntErr is 1 and the renames of 4, 11, 12
        ' and the later keys are all rolled back as well.
        If IntErr = 0 Then
            Trn.Commit()
            Ret = True
        Else
            Trn.Rollback()
        End If
        Trn.Dispose()

EndSub:

        If OpenMDB = True Then
            ComMjOLE.S_JetMdbCloseDataMdb()
        End If


        Return Ret

    End Function

    '************************************************************************************************
    '*	プロシージャ名  : Private Function P_014AddColumn_TblMfCustomer() As Boolean
    '*	引数            : 
    '*	戻り値          : True - 終了、False - エラー終了
    '*	機能説明        : 得意先マスター　フィールド追加
    '*	備考            :
    '************************************************************************************************
    Private Function P_014AddColumn_TblMfCustomer() As Boolean

        Dim Cmd As OleDbCommand
        Dim Ret As Boolean = False
        Dim OpenMDB As Boolean = False           '自分でOPENしたか？

        If PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo EndSub
            End If
            OpenMDB = True
        End If


        ' All new TblMfCustomer columns are added in one ALTER TABLE statement. The
        ' DateSta/DateEnd pairs are stored as CHAR(10) text, while Date2 to Date5 are real Date
        ' columns.
        Try

            'Add Column
            Cmd = New OleDbCommand("" & _
                                   "ALTER TABLE TblMfCustomer " & _
                                   "ADD COLUMN " & _
                                   "Date2 Date NULL, " & _
                                   "Date3 Date NULL, " & _
                                   "Date4 Date NULL, " & _
                                   "Date5 Date NULL, " & _
                                   "EtcFlg01 INT NULL, " & _
                                   "EtcFlg02 INT NULL, " & _
                                   "EtcFlg03 INT NULL, " & _
                                   "EtcFlg04 INT NULL, " & _
                                   "EtcFlg05 INT NULL, " & _
                                   "EtcFlg06 INT NULL, " & _
                                   "EtcFlg07 INT NULL, " & _
                                   "EtcFlg08 INT NULL, " & _
                                   "EtcFlg09 INT NULL, " & _
                                   "EtcFlg10 INT NULL, " & _
                                   "DateSta01 CHAR(10) NULL, " & _
                                   "DateEnd01 CHAR(10) NULL, " & _
                                   "DateSta02 CHAR(10) NULL, " & _
                                   "DateEnd02 CHAR(10) NULL, " & _
                                   "DateSta03 CHAR(10) NULL, " & _
                                   "DateEnd03 CHAR(10) NULL, " & _
                                   "DateSta04 CHAR(10) NULL, " & _
                                   "DateEnd04 CHAR(10) NULL, " & _
                                   "DateSta05 CHAR(10) NULL, " & _
                                   "DateEnd05 CHAR(10) NULL, " & _
                                   "DateSta06 CHAR(10) NULL, " & _
                                   "DateEnd06 CHAR(10) NULL, " & _
                                   "DateSta07 CHAR(10) NULL, " & _
                                   "DateEnd07 CHAR(10) NULL, " & _
                                   "DateSta08 CHAR(10) NULL, " & _
                                   "DateEnd08 CHAR(10) NULL, " & _
                                   "DateSta09 CHAR(10) NULL, " & _
                                   "DateEnd09 CHAR(10) NULL, " & _
                                   "DateSta10 CHAR(10) NULL, " & _
                                   "DateEnd10 CHAR(10) NULL, " & _
                                   "ConvertMemo CHAR(255) NULL" & _
                                   "", PubCnDat)
            ' Throws if any listed column already exists, so a repeated run ends in the outer
            ' Catch with Ret False.
            Cmd.ExecuteNonQuery()

            Try
                ' This line is reached only when ExecuteNonQuery returned without an exception,
                ' which makes it the success marker.
                Ret = True

            Catch ex As Exception

            End Try

            Cmd.Dispose()

        Catch ex As Exception
            Debug.Print(ex.Message.ToString)
        End Try

' The MDB is closed only when this function opened it, on both the failure and success paths.
EndSub:
        If OpenMDB = True Then
            ComMjOLE.S_JetMdbCloseDataMdb()
        End If

        Return Ret

    End Function


    '************************************************************************************************
    '*	プロシージャ名  : Private Function P_015DataAdd() As Boolean
    '*	引数            : 
    '*	戻り値          : True - 終了、False - エラー終了
    '*	機能説明        : 適要マスターデータの追加　　IdCodeGroup = 3,適要マスタ
    '*	備考            :
    '************************************************************************************************
    Private Function P_015DataAdd() As Boolean

        'DBアクセス用
        Dim Ret As Boolean = False

        ' This step does not open the MDB itself; opening, writing and error reporting are left to
        ' P_UpdateMfCommon. The value is the text その他 and its katakana form ソノタ joined by a tab,
        ' and the literal 3 is passed as the string "3".
        If MjComFunc.P_UpdateMfCommon(15, 3.ToString, 10, "その他" & vbTab & "ソノタ") = True Then
            Ret = True
        End If

        ' The result passes through unchanged: True only when P_UpdateMfCommon reported True.
        Return Ret

    End Function

End Module
