' Applies one-off schema and data upgrades to two OleDb databases in Jet/Access SQL: PubCnDat gets
' a BarCode column and index on two product tables, extra columns on TblDtShahanSubNotes and a
' renamed TblMfCommon entry, while PubCnDatPrtData gets new memo and widened text columns on
' DtPrintedUrikakeHanMain and a new TblDtContractOfCarBought table with key and indexes. Every
' function follows the same pattern: if its connection is not already marked open, it opens it,
' remembers that in BlnOpenFlg, runs its statements and then closes the connection only if it
' opened it. Each returns a Boolean telling the caller whether the change was applied, and
' statement errors are caught rather than rethrown.
Partial Module ComMjTableCheck

    '--------------------------------------------------------------------------------
    '   機能：テーブル カラム追加およびインデックス追加
    '   戞E込E  ：なぁE
    '   戻り値  ：なぁE
    '   機  能  ：V8.2.2.9 2023年09月　リリース
    '--------------------------------------------------------------------------------
    Private Function P_017AddColumnIndex_TblMfShohin() As Boolean

        Dim OleDbCmdTmp As System.Data.OleDb.OleDbCommand
        Dim IntME As Integer
        Dim BlnChangeFlg As Boolean
        Dim BlnOpenFlg As Boolean

        ' BlnOpenFlg records whether this call opened the data connection itself, so a connection
        ' the caller already holds open is left open at the end.
        BlnChangeFlg = False
        BlnOpenFlg = False
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & ControlChars.CrLf & "処理を中止します。", "S", 1)
                ' On a failed open the jump skips every statement and the close, so the function
                ' returns False.
                GoTo P_017AddColumnIndex_TblMfShohin_Exit
            End If
            BlnOpenFlg = True
        End If

        ' IntME holds the kind of the last failure: 0 none, 1 a column ALTER failed, 2 an index
        ' failed after its column was added. A later step can overwrite an earlier value.
        IntME = 0

        Try
            'テーブル カラム追加
            OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("ALTER TABLE TblMfShohin ADD COLUMN BarCode  CHAR(30) NULL", PubCnDat)
            OleDbCmdTmp.ExecuteNonQuery()

            'インデックス追加
            Try
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_BarCode ON TblMfShohin(BarCode)", PubCnDat)
                OleDbCmdTmp.ExecuteNonQuery()
                ' The result becomes True as soon as the TblMfShohin index exists, whatever
                ' happens to TblMfShohinHan afterwards.
                BlnChangeFlg = True
            Catch ex As Exception
                IntME = 2
            End Try

            OleDbCmdTmp.Dispose()

        Catch ex As Exception
            IntME = 1
        End Try

        ' TblMfShohinHan gets the same column and index in its own Try, so it is attempted even
        ' when TblMfShohin failed.
        Try
            'テーブル カラム追加
            OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("ALTER TABLE TblMfShohinHan ADD COLUMN BarCode  CHAR(30) NULL", PubCnDat)
            OleDbCmdTmp.ExecuteNonQuery()

            'インデックス追加
            Try
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_BarCode ON TblMfShohinHan(BarCode)", PubCnDat)
                OleDbCmdTmp.ExecuteNonQuery()
            Catch ex As Exception
                IntME = 2
            End Try

            OleDbCmdTmp.Dispose()

        Catch ex As Exception
            IntME = 1
        End Try

        ' If both tables are altered and indexed, IntME stays 0 and the result is True. If only
        ' the second table fails, the result is still True through the assignment after the first
        ' index.
        If IntME = 0 Then
            BlnChangeFlg = True
        End If

        If BlnOpenFlg = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_017AddColumnIndex_TblMfShohin_Exit:

        P_017AddColumnIndex_TblMfShohin = BlnChangeFlg

    End Function

    '--------------------------------------------------------------------------------
    '   機能：新たにカラムを追加する
    '   戞E込E  ：なぁE
    '   戻り値  ：なぁE
    '   機  能  ：V8.2.2.10 2023年10月　リリース
    '--------------------------------------------------------------------------------
    Private Function P_018AddColumn_TblDtShahanSubNotes() As Boolean

        Dim OleDbCmdTmp As System.Data.OleDb.OleDbCommand
        Dim IntME As Integer
        Dim BlnChangeFlg As Boolean
        Dim BlnOpenFlg As Boolean

        BlnChangeFlg = False
        BlnOpenFlg = False
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & ControlChars.CrLf & "処理を中止します。", "S", 1)
                GoTo P_018AddColumn_TblDtShahanSubNotes_Exit
            End If
            BlnOpenFlg = True
        End If

        ' IntME is 0 for success and 1 for any failure of the single ALTER below.
        IntME = 0

        Try
            'テーブル カラム追加
            OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("ALTER TABLE TblDtShahanSubNotes ADD COLUMN ShitadoriRecycleKin Currency NULL, ShitadoriOwnewAddress MEMO, ShitadoriOperatorAddress MEMO, ShitadoriNenshikiMM CHAR(2) Null, ShitadoriDateToroku CHAR(10)", PubCnDat)
            OleDbCmdTmp.ExecuteNonQuery()
            OleDbCmdTmp.Dispose()

        Catch ex As Exception
            IntME = 1
        End Try

        If IntME = 0 Then
            BlnChangeFlg = True
        End If

        ' The connection is closed only when this call opened it.
        If BlnOpenFlg = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_018AddColumn_TblDtShahanSubNotes_Exit:

        P_018AddColumn_TblDtShahanSubNotes = BlnChangeFlg

    End Function

    '--------------------------------------------------------------------------------
    '   機能：テーブル データ変換処理
    '   戞E込E 
    '   戻り値  ：True  エラーなぁE
    '           ：False エラーあめE
    '   機  能  ：V8.2.1.13 2021年11月　リリース
    '--------------------------------------------------------------------------------
    Private Function P_019DataChangeTblMfCommon() As Boolean

        Dim StrSql As String
        Dim OleDbTransactionTmp As System.Data.OleDb.OleDbTransaction
        Dim OleDbCommandTmp As System.Data.OleDb.OleDbCommand
        Dim BlnChangeFlg As Boolean
        Dim BlnOpenFlg As Boolean

        BlnChangeFlg = False
        BlnOpenFlg = False
        ' The open and close handling matches the other functions, and a failed open returns
        ' False.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & ControlChars.CrLf & "処理を中止します。", "S", 1)
                GoTo P_019DataChangeTblMfCommon_Exit
            End If
            BlnOpenFlg = True
        End If

        'トランザクション開宁E
        OleDbTransactionTmp = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

        'TblMfCommon 一覧汎用Chkフラグ[1]"月次一括請求(P)"項目名称ちE印字せず
        StrSql = "UPDATE TblMfCommon "
        ' This rewrites the display name and its kana reading of the entry with group 12, detail
        ' 2. Matching no rows is not an error, so the result is still True.
        StrSql = StrSql + "SET DTL_NM='月次一括請求', DTL_KN='ゲツジイッカツセイキュウ'  "
        StrSql = StrSql + "WHERE (GRP_CD=12 and DTL_CD=2) "

        Try
            OleDbCommandTmp = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
            ' The command must be enlisted because OleDb will not execute a command on a
            ' connection with a pending transaction unless its Transaction property is set.
            OleDbCommandTmp.Transaction = OleDbTransactionTmp
            OleDbCommandTmp.ExecuteNonQuery()
            OleDbCommandTmp.Dispose()
            ' The commit comes before the flag, so True is returned only once the update is
            ' durable.
            OleDbTransactionTmp.Commit()

            BlnChangeFlg = True

        Catch ex As Exception
            ' Rollback undoes the update, and the error message plus the SQL text go to the debug
            ' output.
            OleDbTransactionTmp.Rollback()
            S_DebugPrintCommon(ex.Message.ToString & "P_013DataChange Error" & ControlChars.CrLf & StrSql)
        End Try

        ' The transaction is disposed on both the commit and the rollback path.
        OleDbTransactionTmp.Dispose()

        If BlnOpenFlg = True Then
            Call S_JetMdbCloseDataMdb()
        End If

P_019DataChangeTblMfCommon_Exit:

        P_019DataChangeTblMfCommon = BlnChangeFlg

    End Function

    '--------------------------------------------------------------------------------
    '   機能：テーブル カラム追加
    '   戞E込E  ：なぁE
    '   戻り値  ：なぁE
    '   機  能  ：V8.2.2.11 2023年11月　リリース
    '--------------------------------------------------------------------------------
    Private Function P_PRT002AddColumn_DtPrintedUrikakeHanMain() As Boolean

        Dim BlnRet As Boolean
        Dim OleDbCmdTmp As System.Data.OleDb.OleDbCommand
        Dim BlnError1 As Boolean
        Dim BlnOpenFlg As Boolean

        BlnRet = False

        BlnOpenFlg = False
        If PubBlnOpenModeDataPrtData = False Then
            ' BlnOpenFlg is set before the open attempt, but a failed open jumps past the close,
            ' so no close is attempted in that case.
            BlnOpenFlg = True
            If P_JetMdbOpenDataMDBPrtData() = False Then
                Call S_MsgBox("データベースオープンエラー AP_PRT_CheckMdbTableAndLayout" & ControlChars.CrLf & PubStrTmpFullName1, "S", 1)
                GoTo P_PRT002AddColumn_DtPrintedUrikakeHanMain_Exit
            End If
        End If

        ' BlnError1 chains the three steps: each later ALTER runs only while every earlier one
        ' succeeded.
        BlnError1 = False

        '売掛輸送オプション項目を追加する
        Try
            ' Ten memo columns are added in one statement. If it throws, for example because the
            ' columns already exist, both ALTER COLUMN steps are skipped and the function returns
            ' False.
            OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("ALTER TABLE DtPrintedUrikakeHanMain ADD COLUMN YobiMemoA MEMO NULL, YobiMemoB MEMO NULL, YobiMemoC MEMO NULL, YobiMemoD MEMO NULL, YobiMemoE MEMO NULL, YobiMemoF MEMO NULL, YobiMemoG MEMO NULL, YobiMemoH MEMO NULL, YobiMemoI MEMO NULL, YobiMemoJ MEMO NULL", PubCnDatPrtData)
            OleDbCmdTmp.ExecuteNonQuery()
            OleDbCmdTmp.Dispose()
        Catch ex As Exception
            BlnError1 = True
        End Try

        '売掛輸送オプション項目を文字列に変更する
        If BlnError1 = False Then
            Try
                ' This widens TopRight1 to 100-character text, and it runs only after the memo
                ' columns were added.
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("ALTER TABLE DtPrintedUrikakeHanMain ALTER COLUMN TopRight1  TEXT(100) ", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp.Dispose()
            Catch ex As Exception
                BlnError1 = True
            End Try
        End If

        '売掛輸送オプション項目を文字列に変更する
        If BlnError1 = False Then
            Try
                ' TopRight2 is widened the same way, and only if TopRight1 succeeded.
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("ALTER TABLE DtPrintedUrikakeHanMain ALTER COLUMN TopRight2  TEXT(100) ", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp.Dispose()
            Catch ex As Exception
                BlnError1 = True
            End Try
        End If

        ' When all three statements succeed the result is True. A failure at step two leaves step
        ' three unrun and returns False.
        If BlnError1 = False Then
            BlnRet = True
        End If

        If BlnOpenFlg = True Then
            ' The print-data connection is closed only when this call opened it.
            S_JetMdbCloseDataMdbPrtData()
        End If

P_PRT002AddColumn_DtPrintedUrikakeHanMain_Exit:

        P_PRT002AddColumn_DtPrintedUrikakeHanMain = BlnRet

    End Function

    '--------------------------------------------------------------------------------
    '   機能：テーブル追加
    '   戞E込E  ：なぁE
    '   戻り値  ：なぁE
    '   機  能  ：V8.2.2.11 2023年11月　リリース
    '--------------------------------------------------------------------------------
    Private Function P_PRT003AddTable() As Boolean

        Dim BlnRet As Boolean
        Dim strFullPath As String
        Dim OleDbCmdTmp As System.Data.OleDb.OleDbCommand
        Dim BlnOpenFlg As Boolean


        BlnRet = False

        BlnOpenFlg = False
        ' The open handling matches DtPrintedUrikakeHanMain's: the flag is set before the attempt,
        ' and a failed open jumps straight to the exit.
        If PubBlnOpenModeDataPrtData = False Then
            BlnOpenFlg = True
            If P_JetMdbOpenDataMDBPrtData() = False Then
                Call S_MsgBox("データベースオープンエラー AP_PRT_CheckMdbTableAndLayout" & ControlChars.CrLf & PubStrTmpFullName1, "S", 1)
                GoTo P_PRT003AddTable_Exit
            End If
        End If

        'テーブルの追加

        Try
            'テーブル作成
            strFullPath = "CREATE TABLE TblDtContractOfCarBought (IdKey LONG, RikuunKyoku Char(10) NULL, NumPlateNum1 Char(5) NULL, NumPlateKigo Char(2) NULL, NumPlateNum2 Char(4) NULL, CarName Char(50) NULL, CarKindNm Char(50) NULL, Katashiki Char(100) NULL, ShadaiBango Char(50) NULL, ShonenGengo Char(1) NULL, ShonenNen Char(3) NULL, ShonenTuki Char(2) NULL, DateToroku Char(10) NULL, DateShaken Char(10) NULL, SokoKyori Char(10) NULL, DateContract Char(10) NULL, DateHikiwatashi Char(10) NULL, DateMeigiHenko Char(10) NULL, DateContractPaper Char(10) NULL, DaysKensashoWatashi Char(3) NULL, CurCarPrice Char(20) NULL, CurJibaseki Char(20) NULL, CurJidoshaZei Char(20) NULL, CurReCycle Char(20) NULL, CurTotalPrice Char(20) NULL, ShoiyoFutan Char(4) NULL, KaijoSonkinPercent Char(4) NULL, DaysKashiTanpo Char(3) NULL, UrinushiName1 Memo, UrinushiName2 Memo, UrinushiName3 Memo, UrinushiAddress1 Memo, UrinushiAddress2 Memo, UrinushiAddress3 Memo, OwnerName Memo, OwnerAddress Memo, OperaterName Memo, OperaterAddress Memo, CustomerCdUrinushi Long NULL, CustomerCdOwner Long NULL, CustomerCdOperater Long NULL, KainushiName1 Memo, KainushiName2 Memo, KainushiName3 Memo, KainushiAddress1 Memo, KainushiAddress2 Memo, KainushiAddress3 Memo, KatashikiNo Char(10) NULL, RuibetsuNo Char(10) NULL, TokuyakuJiko1 Memo, TokuyakuJiko2 Memo, TokuyakuJiko3 Memo, TokuyakuJiko4 Memo, Notes Memo, TextYobi1 Char(10) NULL, TextYobi2 Char(10) NULL, TextYobi3 Char(10) NULL, TextYobi4 Char(10) NULL, TextYobi5 Char(10) NULL, OutFlg1 Char(1) NULL, OutFlg2 Char(1) NULL, OutFlg3 Char(1) NULL, OutFlg4 Char(1) NULL, OutFlg5 Char(1) NULL, CreateDay Date NULL, CreateUser Memo, UpdateDay Date NULL, UpdateUser Memo, DeleteFlg CHAR(1) NULL) "
            OleDbCmdTmp = New System.Data.OleDb.OleDbCommand(strFullPath, PubCnDatPrtData)
            ' If the table cannot be created, for instance because it already exists, the outer
            ' Catch returns False without attempting the key or the indexes.
            OleDbCmdTmp.ExecuteNonQuery()
            OleDbCmdTmp.Dispose()

            Try
                'テーブルKEY設宁E
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("ALTER TABLE TblDtContractOfCarBought ADD CONSTRAINT PrimaryKey PRIMARY KEY(IdKey)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()

                'インデックス設宁E
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX01 ON TblDtContractOfCarBought(IdKey)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                ' The remaining indexes are non-unique single-column indexes, including three on
                ' memo columns for the seller names.
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_RikuunKyoku ON TblDtContractOfCarBought(RikuunKyoku)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_NumPlateNum2 ON TblDtContractOfCarBought(NumPlateNum2)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_CarName ON TblDtContractOfCarBought(CarName)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_ShadaiBango ON TblDtContractOfCarBought(ShadaiBango)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_DateContract ON TblDtContractOfCarBought(DateContract)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_UrinushiName1 ON TblDtContractOfCarBought(UrinushiName1)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_UrinushiName2 ON TblDtContractOfCarBought(UrinushiName2)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp = New System.Data.OleDb.OleDbCommand("CREATE INDEX Index_UrinushiName3 ON TblDtContractOfCarBought(UrinushiName3)", PubCnDatPrtData)
                OleDbCmdTmp.ExecuteNonQuery()
                OleDbCmdTmp.Dispose()

            Catch ex As Exception
                ' Both failure paths close a connection opened here and jump to the exit, so BlnRet stays False.
                If BlnOpenFlg = True Then
                    S_JetMdbCloseDataMdbPrtData()
                End If
                GoTo P_PRT003AddTable_Exit
            End Try

        Catch ex As Exception
            If BlnOpenFlg = True Then
                S_JetMdbCloseDataMdbPrtData()
            End If
            GoTo P_PRT003AddTable_Exit
        End Try

        ' This line is reached only when the table, the key and every index succeeded, because
        ' both Catch blocks jump past it.
        BlnRet = True

        ' A connection opened here is closed on the success path as well.
        If BlnOpenFlg = True Then
            S_JetMdbCloseDataMdbPrtData()
        End If

P_PRT003AddTable_Exit:

        ' False is returned on an open failure or any failed statement, and True only after full
        ' creation.
        P_PRT003AddTable = BlnRet

    End Function

End Module
