' Creates or extends tables in the print database and rewrites two columns of the receivables
' table. The three print-database functions open that connection only when
' PubBlnOpenModeDataPrtData shows it is not already open. They run DDL on PubCnDatPrtData, close
' the connection only if they opened it, and return True only when every statement succeeded. The
' two table builders first call P_PRT_CheckTableUmu, so an existing table is left alone and
' reported as success. P_UpdateDtUrikakeDataYobiDbl1And2 works on PubCnDat instead: it reads unset
' rows, derives a start date and the date one month later for each, and writes both back inside
' one transaction. Failures go to Debug.Print or S_MsgBox, or set PubStrCtrl001 and PubStrLogMemo
' before calling P_GlobalMenuControlStart with "CP8DB_LOG".
Option Strict Off
Option Explicit On

Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data
Imports System.Security.Cryptography

Partial Module ComMjTableCheck
    'PRT マスタデータを自動作成
    Private Function P_PRT002AddColumn_DtPrintedUrikakeHanMain() As Boolean
        ' Starts as False and is set True only after all three ALTER statements succeed, so an
        ' open failure or any failed statement returns False.
        Dim PppRtn As Boolean = False
        ' Once set True, the remaining ALTER COLUMN steps are skipped, so the steps below run
        ' strictly in order and stop at the first failure.
        Dim PpbFatal As Boolean
        ' Records whether this function opened the print database itself, so that it closes only a
        ' connection it opened and leaves a caller's open connection alone.
        Dim PpbOpen As Boolean
        Dim Adapter As System.Data.OleDb.OleDbCommand
        Dim PpStrSQL As String

        PpbOpen = False
        '------------------------------------------------------------------------------------
        '   印刷用データベースOPEN
        '------------------------------------------------------------------------------------
        '   DATACntlVB.BAS dbOpen 関数
        If PubBlnOpenModeDataPrtData = False Then
            ' Set before the open attempt; on failure the jump goes past the close block, so no
            ' close is attempted.
            PpbOpen = True
            If P_JetMdbOpenDataMDBPrtData(True) = False Then
                '   エラーメッセージ
                Call S_MsgBox("データベースオープンエラー AP_PRT_CheckMdbTableAndLayout" & vbNewLine & PubStrTmpFullName1, "S", 1)
                ' Jumps straight to the result assignment with PppRtn still False.
                GoTo PP_Exit
            End If
        End If

        PpbFatal = False
        ' Adds ten memo columns in a single statement; if Jet rejects it, for example because the
        ' columns already exist, the two column changes below are not attempted and the function
        ' returns False.
        Try
            ' SQL
            PpStrSQL = "ALTER TABLE DtPrintedUrikakeHanMain ADD COLUMN " & _
                "YobiMemoA MEMO NULL, YobiMemoB MEMO NULL, YobiMemoC MEMO NULL, " & _
                "YobiMemoD MEMO NULL, YobiMemoE MEMO NULL, YobiMemoF MEMO NULL, " & _
                "YobiMemoG MEMO NULL, YobiMemoH MEMO NULL, YobiMemoI MEMO NULL, " & _
                "YobiMemoJ MEMO NULL"
            Adapter = New System.Data.OleDb.OleDbCommand _
                        (PpStrSQL, PubCnDatPrtData)
            ' When this throws, the Dispose call on the next line is skipped and control goes to
            ' the Catch.
            Adapter.ExecuteNonQuery()
            Adapter.Dispose()
        Catch Exp As Exception
            ' The error goes only to debug output; the user sees no message, and the caller learns
            ' of it only through the False result.
            System.Diagnostics.Debug.Print(Exp.Message.ToString)
            PpbFatal = True
        End Try

        If PpbFatal = False Then
            ' Widens TopRight1 to a 100-character text column; this runs only when the ADD COLUMN
            ' above succeeded.
            Try
                ' SQL
                PpStrSQL = "ALTER TABLE DtPrintedUrikakeHanMain " & _
                           "ALTER COLUMN TopRight1  TEXT(100) "
                Adapter = New System.Data.OleDb.OleDbCommand _
                            (PpStrSQL, PubCnDatPrtData)
                Adapter.ExecuteNonQuery()
                Adapter.Dispose()
            Catch Exp As Exception
                System.Diagnostics.Debug.Print(Exp.Message.ToString)
                PpbFatal = True
            End Try
        End If


        If PpbFatal = False Then
            ' Same widening for TopRight2, reached only when both earlier statements succeeded.
            Try
                ' SQL
                PpStrSQL = "ALTER TABLE DtPrintedUrikakeHanMain " & _
                           "ALTER COLUMN TopRight2  TEXT(100) "
                Adapter = New System.Data.OleDb.OleDbCommand _
                            (PpStrSQL, PubCnDatPrtData)
                Adapter.ExecuteNonQuery()
                Adapter.Dispose()
            Catch Exp As Exception
                System.Diagnostics.Debug.Print(Exp.Message.ToString)
                PpbFatal = True
            End Try
        End If

        ' True only when the ADD and both ALTER COLUMN statements ran without an exception.
        If PpbFatal = False Then
            PppRtn = True
        End If

        ' データベースクローズ
        If PpbOpen = True Then
            '   ADODB.Connection Close メソッド
            Call S_JetMdbCloseDataMdbPrtData()
        End If
' Also reached directly from an open failure, which bypasses the close block.
PP_Exit:
        P_PRT002AddColumn_DtPrintedUrikakeHanMain = PppRtn
    End Function
    'PRT マスタデータを自動作成
    Private Function P_PRT003AddTable() As Boolean
        ' Stays False unless the table already exists or its creation and all key and index
        ' statements succeed.
        Dim PppRtn As Boolean = False
        Dim PpbOpen As Boolean
        Dim Adapter As System.Data.OleDb.OleDbCommand
        Dim PpStrSQL As String

        ' Set True only when this function opens the print database, so that PP_Close closes only
        ' its own connection.
        PpbOpen = False
        '------------------------------------------------------------------------------------
        '   印刷用データベースOPEN
        '------------------------------------------------------------------------------------
        '   DATACntlVB.BAS dbOpen 関数
        If PubBlnOpenModeDataPrtData = False Then
            PpbOpen = True
            If P_JetMdbOpenDataMDBPrtData(True) = False Then
                '   エラーメッセージ
                Call S_MsgBox("データベースオープンエラー AP_PRT_CheckMdbTableAndLayout" & vbNewLine & PubStrTmpFullName1, "S", 1)
                ' Skips PP_Close as well, so nothing is closed when the open itself failed.
                GoTo PP_Exit
            End If
        End If

        ' When the table already exists, nothing is created and the result is True, so repeated
        ' calls leave the existing table and its indexes untouched.
        If P_PRT_CheckTableUmu("TblDtContractOfCarBought") = True Then
            '       すでに存在する
            PppRtn = True
        Else
            ' The outer Try covers CREATE TABLE; if that statement fails, no key or index is
            ' attempted and the result is False.
            Try
                ' SQL
                PpStrSQL = "CREATE TABLE TblDtContractOfCarBought" & _
                                " (IdKey LONG, " & _
                                "RikuunKyoku Char(10) NULL, " & _
                                "NumPlateNum1 Char(5) NULL, " & _
                                "NumPlateKigo Char(2) NULL, " & _
                                "NumPlateNum2 Char(4) NULL, " & _
                                "CarName Char(50) NULL, " & _
                                "CarKindNm Char(50) NULL, " & _
                                "Katashiki Char(100) NULL, " & _
                                "ShadaiBango Char(50) NULL, " & _
                                "ShonenGengo Char(1) NULL, " & _
                                "ShonenNen Char(3) NULL, " & _
                                "ShonenTuki Char(2) NULL, " & _
                                "DateToroku Char(10) NULL, " & _
                                "DateShaken Char(10) NULL, " & _
                                "SokoKyori Char(10) NULL, " & _
                                "DateContract Char(10) NULL, " & _
                                "DateHikiwatashi Char(10) NULL, " & _
                                "DateMeigiHenko Char(10) NULL, " & _
                                "DateContractPaper Char(10) NULL, " & _
                                "DaysKensashoWatashi Char(3) NULL, " & _
                                "CurCarPrice Char(20) NULL, " & _
                                "CurJibaseki Char(20) NULL, " & _
                                "CurJidoshaZei Char(20) NULL, " & _
                                "CurReCycle Char(20) NULL, " & _
                                "CurTotalPrice Char(20) NULL, " & _
                                "ShoiyoFutan Char(4) NULL, " & _
                                "KaijoSonkinPercent Char(4) NULL, " & _
                                "DaysKashiTanpo Char(3) NULL, " & _
                                "UrinushiName1 Memo, " & _
                                "UrinushiName2 Memo, " & _
                                "UrinushiName3 Memo, " & _
                                "UrinushiAddress1 Memo, " & _
                                "UrinushiAddress2 Memo, " & _
                                "UrinushiAddress3 Memo, " & _
                                "OwnerName Memo, " & _
                                "OwnerAddress Memo, " & _
                                "OperaterName Memo, " & _
                                "OperaterAddress Memo, " & _
                                "CustomerCdUrinushi Long NULL, " & _
                                "CustomerCdOwner Long NULL, " & _
                                "CustomerCdOperater Long NULL, " & _
                                "KainushiName1 Memo, " & _
                                "KainushiName2 Memo, " & _
                                "KainushiName3 Memo, " & _
                                "KainushiAddress1 Memo, " & _
                                "KainushiAddress2 Memo, " & _
                                "KainushiAddress3 Memo, " & _
                                "KatashikiNo Char(10) NULL, " & _
                                "RuibetsuNo Char(10) NULL, " & _
                                "TokuyakuJiko1 Memo, " & _
                                "TokuyakuJiko2 Memo, " & _
                                "TokuyakuJiko3 Memo, " & _
                                "TokuyakuJiko4 Memo, " & _
                                "Notes Memo, " & _
                                "TextYobi1 Char(10) NULL, " & _
                                "TextYobi2 Char(10) NULL, " & _
                                "TextYobi3 Char(10) NULL, " & _
                                "TextYobi4 Char(10) NULL, " & _
                                "TextYobi5 Char(10) NULL, " & _
                                "OutFlg1 Char(1) NULL, " & _
                                "OutFlg2 Char(1) NULL, " & _
                                "OutFlg3 Char(1) NULL, " & _
                                "OutFlg4 Char(1) NULL, " & _
                                "OutFlg5 Char(1) NULL, " & _
                                "CreateDay Date NULL, " & _
                                "CreateUser Memo, " & _
                                "UpdateDay Date NULL, " & _
                                "UpdateUser Memo, " & _
                                "DeleteFlg CHAR(1) NULL) "

                ' Create 文を実行する
                Adapter = New System.Data.OleDb.OleDbCommand(PpStrSQL, PubCnDatPrtData)
                ' Runs the CREATE TABLE; IdKey is declared without NULL, unlike most columns, and
                ' becomes the primary key below.
                Adapter.ExecuteNonQuery()
                Adapter.Dispose()
                ' The first failed key or index statement jumps to PP_Close with False, and the
                ' statements after it do not run. The table created above remains.
                Try
                    'PRIMARY KEY 設定
                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "ALTER TABLE TblDtContractOfCarBought " &
                            "ADD CONSTRAINT PrimaryKey PRIMARY KEY(IdKey)",
                            PubCnDatPrtData)
                    ' Adds a primary key constraint named PrimaryKey on IdKey; this must follow
                    ' the CREATE TABLE, since the table has to exist first.
                    Adapter.ExecuteNonQuery()

                    '重複禁止インデックスを作成
                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE UNIQUE INDEX INDEX01 ON " &
                            "TblDtContractOfCarBought(IdKey)", PubCnDatPrtData)
                    ' Adds a separate unique index INDEX01 on the same IdKey column that carries
                    ' the primary key.
                    Adapter.ExecuteNonQuery()

                    'インデックスを作成
                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_RikuunKyoku ON " &
                            "TblDtContractOfCarBought(RikuunKyoku)", PubCnDatPrtData)
                    ' Non-unique indexes follow on RikuunKyoku, NumPlateNum2, CarName,
                    ' ShadaiBango, DateContract and the three UrinushiName columns, one command
                    ' each, in this order.
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_NumPlateNum2 ON " &
                            "TblDtContractOfCarBought(NumPlateNum2)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_CarName ON " &
                            "TblDtContractOfCarBought(CarName)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_ShadaiBango ON " &
                            "TblDtContractOfCarBought(ShadaiBango)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_DateContract ON " &
                            "TblDtContractOfCarBought(DateContract)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_UrinushiName1 ON " &
                            "TblDtContractOfCarBought(UrinushiName1)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_UrinushiName2 ON " &
                            "TblDtContractOfCarBought(UrinushiName2)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_UrinushiName3 ON " &
                            "TblDtContractOfCarBought(UrinushiName3)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter.Dispose()

                Catch ex3 As Exception
                    ' The tag "3" marks a failure in the key and index phase; "4" in the outer
                    ' Catch marks a failure of the CREATE TABLE itself.
                    System.Diagnostics.Debug.Print("PRT_03AddTable 3 " & ex3.Message.ToString)
                    ' Leaves with PppRtn still False but goes through PP_Close, so an opened
                    ' connection is still closed.
                    GoTo PP_Close
                End Try
            Catch Ex2 As Exception
                System.Diagnostics.Debug.Print("PRT_03AddTable 4 " & Ex2.Message.ToString)
                ' A failed CREATE TABLE leaves nothing created, and this also exits through
                ' PP_Close with False.
                GoTo PP_Close
            End Try

            ' Reached only after the table, its primary key and every index were created without
            ' an exception.
            PppRtn = True
        End If
' Shared exit for success and for failures after a successful open; it closes the connection only
' when PpbOpen shows this function opened it.
PP_Close:
        ' データベースクローズ
        If PpbOpen = True Then
            '   ADODB.Connection Close メソッド
            Call S_JetMdbCloseDataMdbPrtData()
        End If
' Reached directly when opening the print database failed, with the result still False.
PP_Exit:
        P_PRT003AddTable = PppRtn
    End Function
    '説明書 契約車両台帳テーブル
    Private Function P_PRT004AddTable() As Boolean
        ' Stays False unless TblDtKobutsuDaicho already exists or it is created with its key and
        ' all indexes.
        Dim PppRtn As Boolean = False
        Dim PpbOpen As Boolean
        Dim Adapter As System.Data.OleDb.OleDbCommand
        Dim PpStrSQL As String

        ' Set True only when this function opens the print database, so PP_Close closes only its
        ' own connection.
        PpbOpen = False
        '------------------------------------------------------------------------------------
        '   印刷用データベースOPEN
        '------------------------------------------------------------------------------------
        '   DATACntlVB.BAS dbOpen 関数
        If PubBlnOpenModeDataPrtData = False Then
            PpbOpen = True
            If P_JetMdbOpenDataMDBPrtData(True) = False Then
                '   エラーメッセージ
                Call S_MsgBox("データベースオープンエラー P_PRT004AddTable" & vbNewLine & PubStrTmpFullName1, "S", 1)
                ' The error text here names P_PRT004AddTable, unlike the other open failures in
                ' this module.
                GoTo PP_Exit
            End If
        End If

        ' An existing TblDtKobutsuDaicho is reported as success, and nothing in it is changed.
        If P_PRT_CheckTableUmu("TblDtKobutsuDaicho") = True Then
            '       すでに存在する
            PppRtn = True
        Else
            ' The outer Try covers only the CREATE TABLE; key and index errors are caught by the
            ' inner Try and tagged "3".
            Try
                ' SQL
                PpStrSQL = "CREATE TABLE TblDtKobutsuDaicho" & _
                                " (IdKey Long, " & _
                                "ShireSharyoKey Long, " & _
                                "BoughtDate Char(10) NULL, " & _
                                "BoughtKbn Char(10) NULL, " & _
                                "BoughtName1 Char(255) NULL, " & _
                                "BoughtName2 Char(255) NULL, " & _
                                "BoughtName3 Char(100) NULL, " & _
                                "BoughtName4 Char(50) NULL, " & _
                                "BoushtNotes1 Char(50) NULL, " & _
                                "BoushtNotes2 Char(50) NULL, " & _
                                "BoushtNotes3 Char(1) NULL, " & _
                                "BoushtNotes4 Char(10) NULL, " & _
                                "BoushtNotes5 Char(10) NULL, " & _
                                "BoushtNotes6 Char(10) NULL, " & _
                                "BoushtNotes7 Char(4) NULL, " & _
                                "BoushtNotes8 Char(5) NULL, " & _
                                "BoushtNotes9 Char(6) NULL, " & _
                                "BoushtNotes10 Memo, " & _
                                "BoushtNotes11 Memo, " & _
                                "BoushtNotes12 Memo, " & _
                                "Suryo Long, " & _
                                "BoughtPrice Char(20) NULL, " & _
                                "KakuninMethod1 Char(50) NULL, " & _
                                "KakuninMethod2 Char(50) NULL, " & _
                                "BoughtCustomerCd Long, " & _
                                "BoughtKbnCustomer Char(1) NULL, " & _
                                "BoughtCutomerName Char(120) NULL, " & _
                                "BoughtCustomerKana Char(30) NULL, " & _
                                "BoughtCustomerGroupName Char(120) NULL, " & _
                                "BoughtCustomerStaffName Char(80) NULL, " & _
                                "BoughtCustomerBD Char(8) NULL, " & _
                                "BoughtCityCd Long, " & _
                                "BoughtPostNo Char(9) NULL, " & _
                                "BoughtPrefName Memo, " & _
                                "BoughtCityName Memo, " & _
                                "BoughtChoikiName Memo, " & _
                                "BoughtBanchi Memo, " & _
                                "BoughtBuillName Memo, " & _
                                "BoughtRoomNo Memo, " & _
                                "BoughtTelNo Char(15) NULL, " & _
                                "BoughtTel_InSideNo Char(30) NULL, " & _
                                "BoughtTel_CellNo Char(15) NULL, " & _
                                "BoughtTel_FaxNo Char(15) NULL, " & _
                                "BoughtKindOfWork Memo, " & _
                                "BoughtAge Char(3) NULL, " & _
                                "OrderNo Long, " & _
                                "SaledDate Char(10) NULL, " & _
                                "SaledKbn Char(10) NULL, " & _
                                "SaledPrice Char(20) NULL, " & _
                                "SaledCustomerCd Long, " & _
                                "SaledKbnCustomer Char(1) NULL, " & _
                                "SaledCutomerName Char(120) NULL, " & _
                                "SaledCustomerKana Char(30) NULL, " & _
                                "SaledCustomerGroupName Char(120) NULL, " & _
                                "SaledCustomerStaffName Char(80) NULL, " & _
                                "SaledCustomerBD Char(8) NULL, " & _
                                "SaledCityCd Long, " & _
                                "SaledPostNo Char(9) NULL, " & _
                                "SaledPrefName Memo, " & _
                                "SaledCityName Memo, " & _
                                "SaledChoikiName Memo, " & _
                                "SaledBanchi Memo, " & _
                                "SaledBuillName Memo, " & _
                                "SaledRoomNo Memo, " & _
                                "SaledTelNo Char(15) NULL, " & _
                                "SaledTel_InSideNo Char(30) NULL, " & _
                                "SaledTel_CellNo Char(15) NULL, " & _
                                "SaledTel_FaxNo Char(15) NULL, " & _
                                "Note1 Memo, " & _
                                "Note2 Memo, " & _
                                "Flg1 Long, " & _
                                "Flg2 Long) "

                ' Create 文を実行する
                Adapter = New System.Data.OleDb.OleDbCommand(PpStrSQL, PubCnDatPrtData)
                ' When this fails, control goes to the outer Catch with tag "4", and no key or
                ' index statement runs.
                Adapter.ExecuteNonQuery()
                Adapter.Dispose()
                ' The first failed key or index statement jumps to PP_Close with False, and the
                ' statements after it do not run. The table created above remains.
                Try
                    'PRIMARY KEY 設定
                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "ALTER TABLE TblDtKobutsuDaicho " &
                            "ADD CONSTRAINT PrimaryKey PRIMARY KEY(IdKey)",
                            PubCnDatPrtData)
                    ' The primary key constraint on IdKey needs the table created above to exist.
                    Adapter.ExecuteNonQuery()

                    '重複禁止インデックスを作成
                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE UNIQUE INDEX INDEX01 ON " &
                            "TblDtKobutsuDaicho(IdKey)", PubCnDatPrtData)
                    ' Adds unique index INDEX01 on IdKey in addition to the primary key.
                    Adapter.ExecuteNonQuery()

                    'インデックスを作成
                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoughtName1 ON " &
                            "TblDtKobutsuDaicho(BoughtName1)", PubCnDatPrtData)
                    ' Non-unique indexes follow on BoughtName1 to BoughtName4, BoushtNotes1 and
                    ' BoushtNotes6 to BoushtNotes9, both customer-name columns, both date columns,
                    ' and Flg1 and Flg2, in that order.
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoughtName2 ON " &
                            "TblDtKobutsuDaicho(BoughtName2)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoughtName3 ON " &
                            "TblDtKobutsuDaicho(BoughtName3)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoughtName4 ON " &
                            "TblDtKobutsuDaicho(BoughtName4)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoushtNotes1 ON " &
                            "TblDtKobutsuDaicho(BoushtNotes1)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoushtNotes6 ON " &
                            "TblDtKobutsuDaicho(BoushtNotes6)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoushtNotes7 ON " &
                            "TblDtKobutsuDaicho(BoushtNotes7)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoushtNotes8 ON " &
                            "TblDtKobutsuDaicho(BoushtNotes8)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoushtNotes9 ON " &
                            "TblDtKobutsuDaicho(BoushtNotes9)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoughtCutomerName ON " &
                            "TblDtKobutsuDaicho(BoughtCutomerName)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_SaledCutomerName ON " &
                            "TblDtKobutsuDaicho(SaledCutomerName)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_BoughtDate ON " &
                            "TblDtKobutsuDaicho(BoughtDate)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_SaledDate ON " &
                            "TblDtKobutsuDaicho(SaledDate)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                            "CREATE INDEX Index_Flg1 ON " &
                            "TblDtKobutsuDaicho(Flg1)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter = New System.Data.OleDb.OleDbCommand(
                           "CREATE INDEX Index_Flg2 ON " &
                           "TblDtKobutsuDaicho(Flg2)", PubCnDatPrtData)
                    Adapter.ExecuteNonQuery()

                    Adapter.Dispose()

                Catch ex3 As Exception
                    ' Logs only to debug output; the caller sees the failure only as a False
                    ' result.
                    System.Diagnostics.Debug.Print("P_PRT004AddTable 3 " & ex3.Message.ToString)
                    GoTo PP_Close
                End Try
            Catch Ex2 As Exception
                System.Diagnostics.Debug.Print("P_PRT004AddTable 4 " & Ex2.Message.ToString)
                ' The table is not created, and control exits through PP_Close so an opened
                ' connection is still closed.
                GoTo PP_Close
            End Try

            ' Reached only when the table and every key and index statement succeeded.
            PppRtn = True
        End If
' Closes the print database only when this function opened it.
PP_Close:
        ' データベースクローズ
        If PpbOpen = True Then
            '   ADODB.Connection Close メソッド
            Call S_JetMdbCloseDataMdbPrtData()
        End If
' Reached directly after an open failure, with PppRtn still False.
PP_Exit:
        P_PRT004AddTable = PppRtn
    End Function
    'ADD 2017/04/12 データを追加する BEGIN-----------------------------
    'PRT マスタデータを自動作成
    Private Function P_PRT005AddColumn_DtPrintedUrikakeHanMain() As Boolean
        ' True only when all four statements, a column and an index on each of the two tables,
        ' succeed.
        Dim PppRtn As Boolean = False
        ' Unlike the first function, this flag never stops later steps: the Sub table is attempted
        ' even after the Main table fails, and the flag only decides the result.
        Dim PpbFatal As Boolean
        Dim PpbOpen As Boolean
        Dim Adapter As System.Data.OleDb.OleDbCommand
        Dim PpStrSQL As String

        PpbOpen = False
        '------------------------------------------------------------------------------------
        '   印刷用データベースOPEN
        '------------------------------------------------------------------------------------
        '   DATACntlVB.BAS dbOpen 関数
        If PubBlnOpenModeDataPrtData = False Then
            ' Marks that this function opened the connection and must close it at the end.
            PpbOpen = True
            If P_JetMdbOpenDataMDBPrtData(True) = False Then
                '   エラーメッセージ
                Call S_MsgBox("データベースオープンエラー AP_PRT_CheckMdbTableAndLayout" & vbNewLine & PubStrTmpFullName1, "S", 1)
                GoTo PP_Exit
            End If
        End If

        PpbFatal = False
        ' Cleared before each step so that the log text carries the statement that was running
        ' when the failure happened.
        PpStrSQL = ""
        ' Adds BillShimeDay as a LONG column to DtPrintedUrikakeHanMain; the nested Try then
        ' indexes it, and it is reached only when the column add succeeded.
        Try
            ' SQL
            PpStrSQL = "ALTER TABLE DtPrintedUrikakeHanMain " & _
                         "ADD COLUMN BillShimeDay LONG NULL"
            Adapter = New System.Data.OleDb.OleDbCommand _
                        (PpStrSQL, PubCnDatPrtData)
            Adapter.ExecuteNonQuery()
            Adapter.Dispose()

            Try
                ' A failure here is tagged Error2, meaning the column was added but the index was
                ' not.
                PpStrSQL = "CREATE INDEX BillShimeDayIndex ON " & _
                             "DtPrintedUrikakeHanMain(BillShimeDay)"
                Adapter = New System.Data.OleDb.OleDbCommand _
                        (PpStrSQL, PubCnDatPrtData)
                Adapter.ExecuteNonQuery()
                Adapter.Dispose()
            Catch ex As Exception
                System.Diagnostics.Debug.Print(ex.Message.ToString)
                ' Sets PubStrCtrl001 to "ER" and fills PubStrLogMemo with the message, a tag and
                ' the SQL text before calling P_GlobalMenuControlStart with "CP8DB_LOG"; tags
                ' Error1 and Error2 cover the Main table, Error3 and Error4 the Sub table.
                PubStrCtrl001 = "ER"
                PubStrLogMemo = ex.Message.ToString & " P_PRT005AddColumn_DtPrintedUrikakeHanMain Error2 " & PpStrSQL
                Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
                PpbFatal = True
            End Try

        Catch Ex As Exception
            System.Diagnostics.Debug.Print(Ex.Message.ToString)
            PubStrCtrl001 = "ER"
            ' Error1 means the ADD COLUMN on the Main table failed, so no index was attempted for
            ' it.
            PubStrLogMemo = Ex.Message.ToString & " P_PRT005AddColumn_DtPrintedUrikakeHanMain Error1 " & PpStrSQL
            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
            PpbFatal = True
        End Try


        ' The Sub table step runs whatever happened to the Main table.
        PpStrSQL = ""
        Try
            ' SQL
            PpStrSQL = "ALTER TABLE DtPrintedUrikakeHanSub " & _
                         "ADD COLUMN BillShimeDay LONG NULL"
            Adapter = New System.Data.OleDb.OleDbCommand _
                        (PpStrSQL, PubCnDatPrtData)
            Adapter.ExecuteNonQuery()
            Adapter.Dispose()

            Try
                ' Both tables get an index with the same name, BillShimeDayIndex, each on its own
                ' table.
                PpStrSQL = "CREATE INDEX BillShimeDayIndex ON " & _
                             "DtPrintedUrikakeHanSub(BillShimeDay)"
                Adapter = New System.Data.OleDb.OleDbCommand _
                        (PpStrSQL, PubCnDatPrtData)
                Adapter.ExecuteNonQuery()
                Adapter.Dispose()
            Catch ex As Exception
                System.Diagnostics.Debug.Print(ex.Message.ToString)
                PubStrCtrl001 = "ER"
                PubStrLogMemo = ex.Message.ToString & " P_PRT005AddColumn_DtPrintedUrikakeHanMain Error4 " & PpStrSQL
                Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
                PpbFatal = True
            End Try

        Catch Ex As Exception
            System.Diagnostics.Debug.Print(Ex.Message.ToString)
            PubStrCtrl001 = "ER"
            ' Error3 means the ADD COLUMN on the Sub table failed, which also skips its index.
            PubStrLogMemo = Ex.Message.ToString & " P_PRT005AddColumn_DtPrintedUrikakeHanMain Error3 " & PpStrSQL
            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
            PpbFatal = True
        End Try

        ' 処理終了
        If PpbFatal = False Then
            ' When a table already has the column, its ADD fails and the result is False even
            ' though the column is present.
            PppRtn = True
        End If

        ' データベースクローズ
        If PpbOpen = True Then
            '   ADODB.Connection Close メソッド
            Call S_JetMdbCloseDataMdbPrtData()
        End If
' Reached directly after an open failure, skipping the close block.
PP_Exit:
        P_PRT005AddColumn_DtPrintedUrikakeHanMain = PppRtn
    End Function
    'ADD 2017/04/12 データを追加する END-------------------------------
    '================================================================================
    '   機能     : YobiDbl1,YobiDbl2移動対応の更新処理
    '   返り値   : 処理件数
    '   機能説明 : 
    '   備考     : 
    '================================================================================
    Public Function P_UpdateDtUrikakeDataYobiDbl1And2() As Integer
        ' Returns 0 when the open fails or the updates are rolled back; after a commit it returns
        ' the number of rows read.
        Dim PpRtn As Integer = 0                                        '   関数戻り値
        ' Set True only after a successful open, so the close at the end runs only for a
        ' connection this function opened.
        Dim PpbOpen As Boolean                                          '   データベースオープンフラグ
        Dim PpStrSQL As String                                          '   SQL ステートメント
        Dim PpStrFrom As String                                         '   SQL ステートメント
        Dim PpStrWhere As String                                        '   SQL ステートメント
        Dim PpStrUpdate As String                                       '   SQL ステートメント
        Dim PpAdapter As System.Data.OleDb.OleDbCommand
        Dim PpDtrData As System.Data.OleDb.OleDbDataReader              '   データリーダー オブジェクトの作成
        Dim PpStrYYYY As String
        Dim PpStrMM As String
        ' Customer closing day as text; it falls back to "31" when missing or outside 1 to 31.
        Dim PpStrBillShimeD As String
        ' First holds the start date built from the target year, month and closing day, then its
        ' P_DateFormat2 form that is written to YobiDbl1.
        Dim PpStrBillShimehDtFrom As String
        ' One month after the start date, formatted the same way and written to YobiDbl2.
        Dim PpStrBillShimehDtTo As String

        Dim PpIntIdx As Integer
        ' These three arrays are parallel and filled from index 1; element 0 is never used.
        Dim PpStrCustomerCd() As String
        ' Despite its name, each element holds the formatted start date for that row.
        Dim PpStrTargetYYYYMM() As String
        ' Each element holds the formatted date one month later that is written to YobiDbl2.
        Dim PpStrYobiDbl1() As String
        ' Counts the rows read; it is also the upper bound of the three arrays and the value
        ' returned after a commit.
        Dim PpIntCnt As Integer = 0
        Dim PpbUpdate As Boolean
        Dim PpStrSet As String
        Dim PpTransaction As System.Data.OleDb.OleDbTransaction
        Dim PpAdapterUpd As System.Data.OleDb.OleDbCommand

        '   初期値設定
        PpRtn = 0
        PpbOpen = False

        '------------------------------------------------------------------------------------
        '   データベースOPEN
        '------------------------------------------------------------------------------------
        '   DATACntlVB.BAS dbOpen 関数
        If PubBlnOpenModeData = False Then
            '   データベースオープン
            If P_JetMdbOpenDataMDB() = False Then
                '   エラーメッセージ
                Call S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                ' 処理終了
                GoTo PP_Exit
            End If
            ' Set only after the open succeeds, unlike the print database functions.
            PpbOpen = True
        End If

        '画面表示データの取得
        'SQL文の設定
        Dim PpStrCustomerCd1 As String
        ' PpStrCustomerCd1 holds a table name, not a customer code: TblDtUrikakeDataHan when
        ' PubIntProductOfKind is 2, and TblDtUrikakeDataCP8 for any other value.
        If PubIntProductOfKind = 2 Then
            PpStrCustomerCd1 = "TblDtUrikakeDataHan"
        Else
            PpStrCustomerCd1 = "TblDtUrikakeDataCP8"
        End If
        ' The selected columns are built on that table name, and BillShimeDay comes from the
        ' customer master.
        PpStrSQL = "SELECT " & PpStrCustomerCd1 & ".CustomerCd, "
        PpStrSQL &= PpStrCustomerCd1 & ".KonkaiTargetYYYY, "
        PpStrSQL &= PpStrCustomerCd1 & ".KonkaiTargetMM, "
        PpStrSQL &= PpStrCustomerCd1 & ".YobiDbl1, "
        PpStrSQL &= PpStrCustomerCd1 & ".YobiDbl2, "
        PpStrSQL &= "Trim(" & PpStrCustomerCd1 & ".[YobiDbl1] & '') AS 式1, "
        PpStrSQL &= "TblMfCustomer.BillKubun, "
        PpStrSQL &= "TblMfCustomer.BillingCd, "
        PpStrSQL &= "TblMfCustomer.BillShimeDay "
        PpStrFrom = "FROM (" & PpStrCustomerCd1 & " LEFT JOIN TblMfCustomer ON "
        PpStrFrom &= PpStrCustomerCd1 & ".CustomerCd = TblMfCustomer.CustomerCd) "
        PpStrFrom &= " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON "
        PpStrFrom &= PpStrCustomerCd1 & ".BillingCd = TblMfCustomer_1.CustomerCd "

        ' The data table is left-joined to TblMfCustomer on CustomerCd, so a row without a
        ' customer master still comes back, with a null BillShimeDay that later becomes 31.
        PpStrFrom = "FROM " & PpStrCustomerCd1 & " LEFT JOIN TblMfCustomer ON " & PpStrCustomerCd1 & ".CustomerCd = TblMfCustomer.CustomerCd "

        ' Only non-deleted rows whose YobiDbl1 is unset are read; appending '' and trimming makes
        ' null, blank and zero all count as unset, and rows already holding another value are
        ' skipped.
        PpStrWhere = "WHERE (" & PpStrCustomerCd1 & ".DeleteFlg='0') AND "
        PpStrWhere &= "((Trim([" & PpStrCustomerCd1 & "].[YobiDbl1] & ''))='0' Or "
        PpStrWhere &= " (Trim([" & PpStrCustomerCd1 & "].[YobiDbl1] & ''))='') "

        PpStrSQL = PpStrSQL & PpStrFrom & PpStrWhere

        ' Sizes each array to the single element 0, so the first row read goes to index 1.
        ReDim PpStrCustomerCd(PpIntCnt)
        ReDim PpStrTargetYYYYMM(PpIntCnt)
        ReDim PpStrYobiDbl1(PpIntCnt)
        PpAdapter = New System.Data.OleDb.OleDbCommand(PpStrSQL, PubCnDat)
        ' The reader is opened before the Try, so an error in ExecuteReader is not caught here.
        PpDtrData = PpAdapter.ExecuteReader

        Try
            While PpDtrData.Read
                ' Appending "" and trimming turns null values into empty strings instead of
                ' failing.
                PpStrYYYY = Trim(PpDtrData("KonkaiTargetYYYY").ToString & "")
                PpStrMM = Trim(PpDtrData("KonkaiTargetMM").ToString & "")


                ' For example, a null closing day becomes "", IsNumeric fails and 31 is used; 0 or
                ' 45 also become 31, while 20 is kept.
                PpStrBillShimeD = Trim(PpDtrData("BillShimeDay").ToString & "")
                If IsNumeric(PpStrBillShimeD) = False Then
                    PpStrBillShimeD = "31"
                ElseIf CInt(PpStrBillShimeD) <= 0 Or CInt(PpStrBillShimeD) > 31 Then
                    PpStrBillShimeD = "31"
                End If

                ' Builds a year/month/day string from the zero-padded year, the zero-padded month
                ' and the closing day.
                PpStrBillShimehDtFrom = P_NumFormatVB(PpStrYYYY, "0000") & "/" & P_NumFormatVB(PpStrMM, "00") & "/" & PpStrBillShimeD

                '日付として正しくないとき
                If P_IsDate(PpStrBillShimehDtFrom) = False Then
                    '月末日とする
                    PpStrBillShimehDtFrom = P_DateFormat2(P_GetDateFinishDay(P_NumFormatVB(PpStrYYYY, "0000") & "/" & P_NumFormatVB(PpStrMM, "00") & "/01"), 0)
                End If

                ' The end date is computed from the start date before either is reformatted, so
                ' both come from the same date text.
                PpStrBillShimehDtTo = P_GetDateAddMonth(1, PpStrBillShimehDtFrom)
                ' Both dates go through P_DateFormat2 with code 201, and these strings are written
                ' into the UPDATE as they are.
                PpStrBillShimehDtFrom = P_DateFormat2(PpStrBillShimehDtFrom, 201)
                PpStrBillShimehDtTo = P_DateFormat2(PpStrBillShimehDtTo, 201)


                ' The count is increased before ReDim Preserve, so every row read adds one element
                ' to each array at the new index.
                PpIntCnt = PpIntCnt + 1
                ReDim Preserve PpStrCustomerCd(PpIntCnt)
                ReDim Preserve PpStrTargetYYYYMM(PpIntCnt)
                ReDim Preserve PpStrYobiDbl1(PpIntCnt)

                ' The customer code is stored trimmed and is later placed unquoted in the UPDATE's
                ' WHERE clause.
                PpStrCustomerCd(PpIntCnt) = Trim(PpDtrData("CustomerCd").ToString & "")
                PpStrTargetYYYYMM(PpIntCnt) = PpStrBillShimehDtFrom
                PpStrYobiDbl1(PpIntCnt) = PpStrBillShimehDtTo
            End While
        Catch ex As Exception
            ' On a read error, the user is told and the error is logged; the rows already
            ' collected are still updated below.
            S_MsgBox(ex.Message.ToString & vbNewLine & "P_UpdateDtUrikakeDataYobiDbl1And2", "S", 1)
            PubStrCtrl001 = "ER"
            PubStrLogMemo = P_GetVersion(0) & " " & ex.Message.ToString & " P_UpdateDtUrikakeDataYobiDbl1And2 SQL=" & PpStrSQL
            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try

        ' The reader is closed and its command disposed before the transaction starts on the same
        ' PubCnDat connection.
        PpDtrData.Close()
        PpAdapter.Dispose()


        PpbUpdate = False
        ' All updates run in one transaction, so either every collected row is written or none is.
        PpTransaction = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        'UPDATE 文作成（前半）
        PpStrUpdate = "UPDATE " & PpStrCustomerCd1 & " "
        PpStrUpdate &= "SET "

        ' With no rows read, UBound is 0 and the loop does not run; the empty transaction is
        ' committed and 0 is returned.
        For PpIntIdx = 1 To UBound(PpStrCustomerCd)
            PpStrSet = ""
            ' The start date goes into YobiDbl1 and the end date into YobiDbl2, with the values
            ' inserted into the SQL text without quotes.
            PpStrSet &= " YobiDbl1=" & PpStrTargetYYYYMM(PpIntIdx) & " "
            PpStrSet &= ",YobiDbl2=" & PpStrYobiDbl1(PpIntIdx) & " "


            ' The WHERE clause matches on CustomerCd alone, so every row of that customer is
            ' changed; when a customer appears in several selected rows, the last row's values are
            ' the ones kept.
            PpStrWhere = "WHERE CustomerCd=" & PpStrCustomerCd(PpIntIdx) & " "
            PpStrSQL = PpStrUpdate & PpStrSet & PpStrWhere
            Try
                PpAdapterUpd = New System.Data.OleDb.OleDbCommand _
                            (PpStrSQL, PubCnDat)
                ' OleDb requires a command to carry the transaction when its connection has a
                ' pending local transaction, so without this line the execute would throw.
                PpAdapterUpd.Transaction = PpTransaction
                PpAdapterUpd.ExecuteNonQuery()
                PpAdapterUpd.Dispose()
            Catch ex As Exception
                ' The first failed UPDATE stops the loop and keeps its message and SQL in
                ' PubStrLogMemo for the rollback branch.
                PpbUpdate = True
                PubStrLogMemo = P_GetVersion(0) & " " & ex.Message.ToString & " P_UpdateDtUrikakeDataYobiDbl1And2 SQL=" & PpStrSQL
                Exit For
            End Try
        Next

        If PpbUpdate = False Then
            ' Committed only when no UPDATE threw an exception.
            PpTransaction.Commit()
            ' This is the number of rows read, not the number of rows the UPDATE statements
            ' changed.
            PpRtn = PpIntCnt
        Else
            ' Undoes every UPDATE in this run, shows the saved message, marks PubStrCtrl001 as
            ' "ER" and triggers the CP8DB_LOG call; the result stays 0.
            PpTransaction.Rollback()
            S_MsgBox(PubStrLogMemo & vbNewLine & "P_UpdateDtUrikakeDataYobiDbl1And2", "S", 1)
            PubStrCtrl001 = "ER"
            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End If


        ' Closes the main database only when this function opened it.
        If PpbOpen = True Then
            '   ADODB.Connection Close メソッド
            Call S_JetMdbCloseDataMdb()
        End If
' Reached directly after an open failure, returning 0.
PP_Exit:
        '   関数戻り値のセット
        P_UpdateDtUrikakeDataYobiDbl1And2 = PpRtn
    End Function
End Module
