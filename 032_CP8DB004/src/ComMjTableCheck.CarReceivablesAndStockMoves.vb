' Runs one-off schema and data upgrades against the data database over the shared OleDb connection
' PubCnDat, using Jet SQL such as Memo columns and WITH PRIMARY indexes. Every function follows
' the same pattern. If PubBlnOpenModeData is False, it opens the database itself and closes it
' again at the end; otherwise it uses the connection as it finds it and leaves it open. Statements
' run one after another, and all but one function run them outside any transaction, so steps
' already executed stay in place when a later one throws. Exceptions are swallowed, and the
' Boolean result, True only when every step succeeded, is the only signal to the caller.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.OleDb


Partial Module ComMjTableCheck

    ''' <summary>
    ''' Creates the receivable summary table TblDtUrikakeDataCP8, with three repeated column groups
    ''' prefixed Konkai, Zenkai and Zzenkai, and then the payment table TblDtUrikakeNyukinCP8; each
    ''' table is followed by its primary key and indexes.
    ''' </summary>
    Private Function P_010AddTableB() As Boolean
        Dim Exlc As OleDbCommand = Nothing
        Dim strSQL As String
        Dim blnOpen As Boolean

        '戻り値（ture:成功、false:失敗）
        Dim blnRtn As Boolean

        blnRtn = False
        blnOpen = False

        ' Opens only when the caller has not already opened the data database; blnOpen records
        ' that this function owns the connection, so only it closes it at the exit label.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                ' blnOpen is still False here, so the exit code skips the close and the function
                ' returns False.
                GoTo P_010AddTableB_Exit
            End If
            blnOpen = True
        End If
        Try
            ' CustomerCd is the only column declared without NULL, and it becomes the sole primary
            ' key below, so this table holds one row per customer.
            strSQL = "CREATE TABLE TblDtUrikakeDataCP8 (CustomerCd LONG, KonkaiTargetYYYY CHAR(4) NULL, KonkaiTargetMM CHAR(2) NULL, KonkaiMaeSeikyuKin LONG NULL, KonkaiNukinKin DOUBLE NULL, KonkaiKurikoshiKin DOUBLE NULL, KonkaiOkaiageKin DOUBLE NULL, KonkaiSeikyuTaxKin DOUBLE NULL, KonkaiSeikyuKin DOUBLE NULL, KonkaiTaxRitsu DOUBLE NULL, KonkaiTaxKbn LONG NULL, KonkaiTaxHasuShori LONG NULL, KonkaiBillDay  CHAR(10) NULL, ZenkaiTargetYYYY  CHAR(4) NULL, ZenkaiTargetMM CHAR(2) NULL, ZenkaiMaeSeikyuKin LONG NULL, ZenkaiNukinKin DOUBLE NULL, ZenkaiKurikoshiKin DOUBLE NULL, ZenkaiOkaiageKin DOUBLE NULL, ZenkaiSeikyuTaxKin DOUBLE NULL, ZenkaiSeikyuKin DOUBLE NULL, ZenkaiTaxRitsu DOUBLE NULL, ZenkaiTaxKbn LONG NULL, ZenkaiTaxHasuShori LONG NULL, ZenkaiBillDay  CHAR(10) NULL, ZzenkaiTargetYYYY  CHAR(4) NULL, ZzenkaiTargetMM  CHAR(2) NULL , ZzenkaiMaeSeikyuKin LONG NULL, ZzenkaiNukinKin DOUBLE NULL, ZzenkaiKurikoshiKin DOUBLE NULL, ZzenkaiOkaiageKin DOUBLE NULL, ZzenkaiSeikyuTaxKin DOUBLE NULL, ZzenkaiSeikyuKin DOUBLE NULL, ZzenkaiTaxRitsu DOUBLE NULL, ZzenkaiTaxKbn LONG NULL, ZzenkaiTaxHasuShori LONG NULL, ZzenkaiBillDay  CHAR(10) NULL, StartZankin DOUBLE NULL, YobiDbl1 DOUBLE NULL, YobiDbl2 DOUBLE NULL, YobiDbl3 DOUBLE NULL, YobiDbl4 DOUBLE NULL, YobiDbl5 DOUBLE NULL, YobiTxt1 CHAR(20) NULL, YobiTxt2 CHAR(20) NULL, YobiTxt3 CHAR(20) NULL, YobiTxt4 CHAR(20) NULL, YobiTxt5 CHAR(20) NULL, CreateDay  Date NULL, CreateUser  CHAR(50) NULL, UpdateDay  Date NULL, UpdateUser  CHAR(50) NULL, DeleteFlg CHAR(1) NULL) "
            Exlc = New OleDbCommand(strSQL, PubCnDat)
            Exlc.ExecuteNonQuery()
            Exlc.Dispose()

            ' Each nested Try covers the next stage and jumps straight to the exit on failure. The
            ' success flag is therefore reached only when both tables, their keys and all indexes
            ' were created. A failure part-way leaves whatever was already created, since none of
            ' this is in a transaction.
            Try
                strSQL = "ALTER TABLE TblDtUrikakeDataCP8 ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustomerCd)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE UNIQUE INDEX INDEX01 ON TblDtUrikakeDataCP8(CustomerCd)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX INDEX02 ON TblDtUrikakeDataCP8(DeleteFlg)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()
                strSQL = "CREATE INDEX Index_KonkaiTargetYYYY ON TblDtUrikakeDataCP8(KonkaiTargetYYYY)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_KonkaiTargetMM ON TblDtUrikakeDataCP8(KonkaiTargetMM)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_ZenkaiTargetYYYY ON TblDtUrikakeDataCP8(ZenkaiTargetYYYY)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_ZenkaiTargetMM ON TblDtUrikakeDataCP8(ZenkaiTargetMM)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_ZzenkaiTargetYYYY ON TblDtUrikakeDataCP8(ZzenkaiTargetYYYY)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_ZzenkaiTargetMM ON TblDtUrikakeDataCP8(ZzenkaiTargetMM)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_YobiTxt1 ON TblDtUrikakeDataCP8(YobiTxt1)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_YobiTxt2 ON TblDtUrikakeDataCP8(YobiTxt2)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_YobiTxt3 ON TblDtUrikakeDataCP8(YobiTxt3)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_YobiTxt4 ON TblDtUrikakeDataCP8(YobiTxt4)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                strSQL = "CREATE INDEX Index_YobiTxt5 ON TblDtUrikakeDataCP8(YobiTxt5)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()

                Exlc.Dispose()

                ' The payment table is attempted only after every index of the first table
                ' succeeded.
                Try
                    strSQL = "CREATE TABLE TblDtUrikakeNyukinCP8 (CustomerCd LONG, NyukinDay  CHAR(8) NULL, BlcNo LONG NULL, NyukinGaku DOUBLE NULL, JishaFutanKin DOUBLE NULL, JishaFutanKbn DOUBLE NULL, TotalKin DOUBLE NULL, KasanFlg CHAR(1) NULL, KasanBillYYYY CHAR(4) NULL, KasanBillMM CHAR(2) NULL, KonkaiBillDay  CHAR(10) NULL, YobiDbl1 DOUBLE NULL, YobiDbl2 DOUBLE NULL, YobiDbl3 DOUBLE NULL, YobiDbl4 DOUBLE NULL, YobiDbl5 DOUBLE NULL, YobiTxt1 CHAR(20) NULL, YobiTxt2 CHAR(20) NULL, YobiTxt3 CHAR(20) NULL, YobiTxt4 CHAR(20) NULL, YobiTxt5 CHAR(20) NULL, CreateDay  Date NULL, CreateUser  CHAR(50) NULL, UpdateDay  Date NULL, UpdateUser  CHAR(50) NULL, DeleteFlg CHAR(1) NULL) "
                    Exlc = New OleDbCommand(strSQL, PubCnDat)
                    Exlc.ExecuteNonQuery()
                    Exlc.Dispose()

                    Try
                        ' The key spans three columns, so one customer can have many payment rows.
                        ' Two rows for the same customer and NyukinDay are kept apart by different
                        ' BlcNo values, and all three columns must be filled because Jet primary
                        ' key columns may not hold nulls.
                        strSQL = "ALTER TABLE TblDtUrikakeNyukinCP8 ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustomerCd,NyukinDay,BlcNo)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()

                        strSQL = "CREATE INDEX Index_DeleteFlg ON TblDtUrikakeNyukinCP8(DeleteFlg)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()
                        strSQL = "CREATE INDEX Index_KasanFlg ON TblDtUrikakeNyukinCP8(KasanFlg)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()
                        strSQL = "CREATE INDEX Index_KasanBillYYYY ON TblDtUrikakeNyukinCP8(KasanBillYYYY)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()
                        strSQL = "CREATE INDEX Index_KasanBillMM ON TblDtUrikakeNyukinCP8(KasanBillMM)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()
                        strSQL = "CREATE INDEX Index_YobiTxt1 ON TblDtUrikakeNyukinCP8(YobiTxt1)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()

                        strSQL = "CREATE INDEX Index_YobiTxt2 ON TblDtUrikakeNyukinCP8(YobiTxt2)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()

                        strSQL = "CREATE INDEX Index_YobiTxt3 ON TblDtUrikakeNyukinCP8(YobiTxt3)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()

                        strSQL = "CREATE INDEX Index_YobiTxt4 ON TblDtUrikakeNyukinCP8(YobiTxt4)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()

                        strSQL = "CREATE INDEX Index_YobiTxt5 ON TblDtUrikakeNyukinCP8(YobiTxt5)"
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()
                        Exlc.Dispose()

                    Catch exc As Exception
                        GoTo P_010AddTableB_Exit
                    End Try

                Catch exc As Exception
                    GoTo P_010AddTableB_Exit
                End Try

            Catch exc As Exception
                GoTo P_010AddTableB_Exit
            End Try

        Catch exc As Exception
            GoTo P_010AddTableB_Exit

        End Try

        '正常終了
        blnRtn = True

' Reached on success and through every GoTo; the connection is closed here only when this function
' opened it.
P_010AddTableB_Exit:
        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If
        Return blnRtn
    End Function


    ''' <summary>
    ''' Adds three Memo columns to the stock movement table TblDtZaikoIdou and then an index on its
    ''' Kubun column, returning True only when both statements succeed.
    ''' </summary>
    Private Function P_011AddIndex() As Boolean
        Dim Exlc As OleDbCommand = Nothing
        Dim strSQL As String
        Dim blnOpen As Boolean

        '戻り値（ture:成功、false:失敗）
        Dim blnRtn As Boolean

        blnRtn = False
        blnOpen = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_011AddIndex_Exit
            End If
            blnOpen = True
        End If
        Try
            ' If this fails, for example because the columns already exist, the index step is
            ' skipped entirely and False is returned.
            strSQL = "ALTER TABLE TblDtZaikoIdou ADD COLUMN YobiMemo1 Memo, YobiMemo2 Memo, YobiMemo3 Memo "
            Exlc = New OleDbCommand(strSQL, PubCnDat)
            Exlc.ExecuteNonQuery()
            Exlc.Dispose()

            Try
                strSQL = "CREATE INDEX KubunIndex ON TblDtZaikoIdou(Kubun)"
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()
                Exlc.Dispose()
                ' Set only after the second statement, so a failure in either one leaves the
                ' result False.
                blnRtn = True
            Catch exc As Exception
            End Try
        Catch exc As Exception
        End Try

        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If
' The open-failure jump lands after the close block, which matches the fact that nothing was
' opened.
P_011AddIndex_Exit:
        Return blnRtn
    End Function


    ''' <summary>
    ''' Widens the primary key of TblDtZaikoIdou with a new column LngPriKeyYobi, so rows that match
    ''' on all the other key columns can still be stored apart by this extra number.
    ''' </summary>
    Private Function P_012AddIndex() As Boolean
        Dim Exlc As OleDbCommand = Nothing
        Dim strSQL As String
        Dim blnOpen As Boolean

        '戻り値（ture:成功、false:失敗）
        Dim blnRtn As Boolean

        blnRtn = False
        blnOpen = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_012AddIndex_Exit
            End If
            blnOpen = True
        End If
        Try
            strSQL = "ALTER TABLE TblDtZaikoIdou ADD COLUMN LngPriKeyYobi long "
            Exlc = New OleDbCommand(strSQL, PubCnDat)
            Exlc.ExecuteNonQuery()
            Exlc.Dispose()

            Try
                ' The new column is null in existing rows, and Jet primary key columns may not
                ' hold nulls, so without this fill the CREATE ... WITH PRIMARY below would fail.
                ' Rows stay unique because appending the same 0 to every row cannot make two
                ' distinct old keys equal.
                strSQL = "UPDATE TblDtZaikoIdou SET TblDtZaikoIdou.LngPriKeyYobi = 0 "
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.ExecuteNonQuery()
                Exlc.Dispose()

                Try
                    ' A table holds only one primary key, so the old one must be dropped before
                    ' the new one is created. These steps are not in a transaction: if the drop
                    ' succeeds and the create fails, the table is left without a primary key while
                    ' the function returns False.
                    strSQL = "DROP INDEX PrimaryKey ON TblDtZaikoIdou "
                    Exlc = New OleDbCommand(strSQL, PubCnDat)
                    Exlc.ExecuteNonQuery()
                    Exlc.Dispose()

                    Try
                        ' WITH PRIMARY turns this unique index into the table's primary key, with
                        ' LngPriKeyYobi as the last of its eight columns.
                        strSQL = "CREATE UNIQUE INDEX PrimaryKey ON TblDtZaikoIdou (BlanchNo,SokoNo,NyuShukoDay,CategoryId,IdKey,Kubun,BlcNo,LngPriKeyYobi) WITH PRIMARY "
                        Exlc = New OleDbCommand(strSQL, PubCnDat)
                        Exlc.ExecuteNonQuery()
                        Exlc.Dispose()
                        blnRtn = True
                    Catch exc As Exception
                    End Try

                Catch exc As Exception
                End Try
            Catch exc As Exception
            End Try
        Catch exc As Exception
        End Try


        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If
P_012AddIndex_Exit:
        Return blnRtn
    End Function


    ''' <summary>
    ''' Renames seven entries of TblMfZaikoNyuShuKbn inside one transaction: all updates are
    ''' committed together, or, if any one throws, all are rolled back and False is returned.
    ''' </summary>
    Private Function P_013DataChange() As Boolean
        Dim Exlc As OleDbCommand = Nothing
        Dim strSQL As String
        Dim blnOpen As Boolean
        Dim i As Integer
        Dim lRtn As Integer

        '戻り値（ture:成功、false:失敗）
        Dim blnRtn As Boolean

        blnRtn = False
        blnOpen = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_013DataChange_Exit
            End If
            blnOpen = True
        End If

        ' lngKey and strName are parallel arrays matched by position, seven items each, and the
        ' loop runs over the bounds of lngKey; for example, position 1 pairs IdKey 11 with 不良品発生.
        Dim lngKey() As String = "4,11,12,501,504,511,512".Split(New Char() {","c}) '変更キーID
        Dim strName() As String = "その他現在庫増,不良品発生,その他不良在庫増,現在庫返品出庫,その他現在庫減,不良在庫返品出庫,その他不良在庫減".Split(New Char() {","c}) '変更後出庫区分名
        lRtn = 0
        ' Every command in the loop is enlisted in this transaction, because an OleDb connection
        ' with a pending transaction rejects commands that are not attached to it.
        Dim objTrans As OleDbTransaction = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        For i = 0 To UBound(lngKey)


            ' For i = 1 this builds UPDATE TblMfZaikoNyuShuKbn SET NyuShukkoName='不良品発生' WHERE
            ' (IdKey =11). The key is inserted unquoted after CInt, and the name goes inside
            ' single quotes.
            strSQL = "UPDATE TblMfZaikoNyuShuKbn "
            strSQL = strSQL & "SET NyuShukkoName='" & strName(i).ToString & "' "
            strSQL = strSQL & "WHERE (IdKey =" & CInt(lngKey(i).ToString) & ") "

            Try
                Exlc = New OleDbCommand(strSQL, PubCnDat)
                Exlc.Transaction = objTrans
                Exlc.ExecuteNonQuery()
                Exlc.Dispose()

            Catch ex As Exception
                ' A failing update does not stop the loop. The remaining updates still run, and
                ' lRtn counts the failures so that the commit decision is made once after all
                ' seven. An UPDATE that matches no row does not throw and counts as success.
                lRtn += 1
                S_DebugPrintCommon(ex.Message.ToString & "P_013DataChange Error" & vbCrLf & strSQL)
            End Try

        Next
        If lRtn = 0 Then
            objTrans.Commit()
            blnRtn = True
        Else
            objTrans.Rollback()
        End If
        objTrans.Dispose()


        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If
P_013DataChange_Exit:
        Return blnRtn
    End Function


    ''' <summary>
    ''' Adds 35 columns to the customer master TblMfCustomer in one ALTER TABLE: four Date columns,
    ''' ten INT flags, ten start/end pairs of 10-character text, and ConvertMemo.
    ''' </summary>
    Private Function P_014AddColumn_TblMfCustomer() As Boolean
        Dim Exlc As OleDbCommand = Nothing
        Dim strSQL As String
        Dim blnOpen As Boolean

        '戻り値（ture:成功、false:失敗）
        Dim blnRtn As Boolean

        blnRtn = False
        blnOpen = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_014AddColumn_TblMfCustomer_Exit
            End If
            blnOpen = True
        End If
        Try
            strSQL = "ALTER TABLE TblMfCustomer ADD COLUMN Date2 Date NULL, Date3 Date NULL, Date4 Date NULL, Date5 Date NULL, EtcFlg01 INT NULL, EtcFlg02 INT NULL, EtcFlg03 INT NULL, EtcFlg04 INT NULL, EtcFlg05 INT NULL, EtcFlg06 INT NULL, EtcFlg07 INT NULL, EtcFlg08 INT NULL, EtcFlg09 INT NULL, EtcFlg10 INT NULL, DateSta01 CHAR(10) NULL, DateEnd01 CHAR(10) NULL, DateSta02 CHAR(10) NULL, DateEnd02 CHAR(10) NULL, DateSta03 CHAR(10) NULL, DateEnd03 CHAR(10) NULL, DateSta04 CHAR(10) NULL, DateEnd04 CHAR(10) NULL, DateSta05 CHAR(10) NULL, DateEnd05 CHAR(10) NULL, DateSta06 CHAR(10) NULL, DateEnd06 CHAR(10) NULL, DateSta07 CHAR(10) NULL, DateEnd07 CHAR(10) NULL, DateSta08 CHAR(10) NULL, DateEnd08 CHAR(10) NULL, DateSta09 CHAR(10) NULL, DateEnd09 CHAR(10) NULL, DateSta10 CHAR(10) NULL, DateEnd10 CHAR(10) NULL, ConvertMemo CHAR(255) NULL"
            Exlc = New OleDbCommand(strSQL, PubCnDat)
            Exlc.ExecuteNonQuery()

            ' Reached only when ExecuteNonQuery did not throw, for example because one of the
            ' columns already exists; the inner Try wraps nothing that can fail.
            Try
                blnRtn = True

            Catch exc As Exception
            End Try
            Exlc.Dispose()

        Catch exc As Exception
        End Try


        If blnOpen = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_014AddColumn_TblMfCustomer_Exit:
        Return blnRtn
    End Function

    ''' <summary>
    ''' Delegates to P_UpdateMfCommon with fixed arguments and returns True only when that call
    ''' returns True.
    ''' </summary>
    Private Function P_015DataAdd() As Boolean
        Dim bRtn As Boolean = False


        ' 3.ToString passes the string "3", and the last argument carries two names joined into
        ' one string by a tab character.
        If P_UpdateMfCommon(15, 3.ToString, 10, "その他" & vbTab & "ソノタ") = True Then
            bRtn = True
        End If
        Return bRtn

    End Function

End Module
