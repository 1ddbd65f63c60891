' Brings the data database's schema up to date by creating two tables when they are absent and by
' adding one index to an existing table, each step returning True on success. Both table builders
' follow the same order: check existence with P_CheckTableUmu, build a Jet CREATE TABLE statement
' by concatenation, open the data connection only when the shared PubBlnOpenModeData flag shows it
' is closed, run the DDL on PubCnDat, then add the primary key and indexes. The index adder
' follows the same open, run and close steps without any existence check. A routine that opens the
' connection itself closes it before returning, so a caller that already holds it open keeps it
' open.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module ComMjTableCheck
#Region "マスタテーブルのデータ項目追加"
#Region "005:新規テーブル追加処理（テーブルが存在しなければ作成する）"
    ''' <summary>
    ''' Creates TblDtZaikoCarNew with a primary key on CustCarIdKey and 19 indexes, INDEX00 to
    ''' INDEX018, the first of them unique. Returns True when the table already exists or when every
    ''' statement ran. Returns False when the database cannot be opened or any statement fails.
    ''' </summary>
    Private Function P_007MakeTable_1() As Boolean

        ' Reused for every statement, and each New replaces the previous command.
        Dim ODBCmd As OleDbCommand
        ' Declared as Object, and Option Strict Off lets the & concatenations below convert it to
        ' its text late-bound.
        Dim StrTableNm As Object
        Dim StrSql As String
        ' True only when this call opened the connection itself, which decides whether it is
        ' closed at the end.
        Dim BlnOpenFlg As Boolean

        '処理結果
        P_007MakeTable_1 = False

        '//********************テーブル作成定義部　START********************//
        StrTableNm = "TblDtZaikoCarNew"   '作成テーブル名
        '//********************テーブル作成定義部　START********************//

        '//---既存チェック
        If P_CheckTableUmu( _
               StrTableNm) Then
            ' An existing table counts as success and no SQL runs, so the routine can be called
            ' again; the existing table's columns and indexes are not compared with the list
            ' below.
            P_007MakeTable_1 = True
            Exit Function
        End If

        '//---テーブル作成の為のSQL（クリエイトテーブル作成文）の生成・作成

        StrSql = "CREATE TABLE " & StrTableNm & " ("

        '//必要なデータ項目を記述
        StrSql = StrSql & "CustCarIdKey Int"
        ' Each later column starts with ", " so that the first one needs no separator; after this
        ' line the text reads "CREATE TABLE TblDtZaikoCarNew (CustCarIdKey Int, CustomerCd Int".
        StrSql = StrSql & ", CustomerCd Int"
        StrSql = StrSql & ", OrderNo Int"
        StrSql = StrSql & ", ShinChuKbn Char(1)"
        StrSql = StrSql & ", ShiyoKbn Char(7)"
        StrSql = StrSql & ", TenkenboUmu Char(1)"
        StrSql = StrSql & ", ShuriRekiUmu Char(1)"
        StrSql = StrSql & ", ManualUmu Char(1)"
        StrSql = StrSql & ", HoshoDocUmu Char(1)"
        ' Date-like fields such as DateShiire are Char(10) text, not Date, so comparisons on them,
        ' and on their indexes, follow text order.
        StrSql = StrSql & ", DateShiire Char(10)"
        StrSql = StrSql & ", SokoKyoriShiire Char(10)"
        StrSql = StrSql & ", ShireKbn Char(1)"
        StrSql = StrSql & ", HoshoKbn Char(1)"
        StrSql = StrSql & ", HoshoMonths Int"
        StrSql = StrSql & ", HoshoKyori Int"
        StrSql = StrSql & ", HoshoNashiKbn Char(1)"
        StrSql = StrSql & ", SeibiNaiyo Char(50)"
        ' Money amounts use the Jet Currency type, a fixed-point value, instead of Double.
        StrSql = StrSql & ", SalePrice Currency"
        StrSql = StrSql & ", SalePrice2 Currency"
        StrSql = StrSql & ", JidoshaShutokuZei Currency"
        StrSql = StrSql & ", CarPrice Currency"
        StrSql = StrSql & ", CarPriceKbn Char(1)"
        StrSql = StrSql & ", SeibiHiyo Currency"
        StrSql = StrSql & ", ShiresakiCd Int"
        StrSql = StrSql & ", ShiresakiName Char(30)"
        StrSql = StrSql & ", ShirePrice Currency"
        StrSql = StrSql & ", ShireTax Currency"
        StrSql = StrSql & ", ShireTaxRitsu Double"
        StrSql = StrSql & ", HontaiShirePrice Currency"
        StrSql = StrSql & ", HontaiPriceTaxKbn Char(1)"
        StrSql = StrSql & ", MichokaJidoshaZei Currency"
        StrSql = StrSql & ", UnpanHiyo Currency"
        StrSql = StrSql & ", UnpanHiyoTaxKbn Char(1)"
        StrSql = StrSql & ", RakusatsuRyo Currency"
        StrSql = StrSql & ", RakusatsuRyoTaxKbn Char(1)"
        StrSql = StrSql & ", HokenRyo Currency"
        StrSql = StrSql & ", RecycleDepoMoney Currency"
        StrSql = StrSql & ", RecycleDepoMoneyTaxKbn Char(1)"
        ' Memo columns hold text with no declared length, while a Char(n) column is limited to n
        ' characters.
        StrSql = StrSql & ", ConfirmDoc Memo"
        StrSql = StrSql & ", DateEstimate Char(10)"
        StrSql = StrSql & ", DateOrder Char(10)"
        StrSql = StrSql & ", DateSaled Char(10)"
        StrSql = StrSql & ", CarName Char(50)"
        StrSql = StrSql & ", CarKindNm Char(50)"
        StrSql = StrSql & ", GradeType Char(50)"
        StrSql = StrSql & ", BodyColor Char(20)"
        StrSql = StrSql & ", Katashiki Char(100)"
        StrSql = StrSql & ", GendokiKatashiki Char(40)"
        StrSql = StrSql & ", Doors Int"
        StrSql = StrSql & ", KatashikiNo Char(10)"
        StrSql = StrSql & ", RuibetsuNo Char(10)"
        StrSql = StrSql & ", SoHaikiryo1 Double"
        StrSql = StrSql & ", SoHaikiryoView1 Char(50)"
        StrSql = StrSql & ", HaikiryoUnit1 Char(40)"
        StrSql = StrSql & ", SoHaikiryo2 Double"
        StrSql = StrSql & ", SoHaikiryoView2 Char(50)"
        StrSql = StrSql & ", HaikiryoUnit2 Char(40)"
        StrSql = StrSql & ", Hensokuki Char(10)"
        StrSql = StrSql & ", Sobihin Memo"
        StrSql = StrSql & ", JidoshaShubetsu Char(20)"
        StrSql = StrSql & ", Youto Char(20)"
        StrSql = StrSql & ", JikaJigyoKbn Char(10)"
        StrSql = StrSql & ", ShataiKeijo Char(30)"
        StrSql = StrSql & ", SaidaiSekisai1 Int"
        StrSql = StrSql & ", SaidaiSekisai2 Int"
        StrSql = StrSql & ", sharyoSojuryo1 Int"
        StrSql = StrSql & ", sharyoSojuryo2 Int"
        StrSql = StrSql & ", JoshaTeiin1 Int"
        StrSql = StrSql & ", JoshaTeiin2 Int"
        StrSql = StrSql & ", SharyoJuryo Int"
        StrSql = StrSql & ", JikuJuMaeMae Int"
        StrSql = StrSql & ", JikuJuMaeAto Int"
        StrSql = StrSql & ", JikuJuAtoMae Int"
        StrSql = StrSql & ", JikuJuAtoAto Int"
        StrSql = StrSql & ", SizeNagasa Int"
        StrSql = StrSql & ", SizeHaba Int"
        StrSql = StrSql & ", SizeTakasa Int"
        StrSql = StrSql & ", NenryoShurui Char(40)"
        StrSql = StrSql & ", NenryoKbnNo Char(5)"
        StrSql = StrSql & ", ShonenGengo Char(1)"
        StrSql = StrSql & ", ShonenNen Char(3)"
        StrSql = StrSql & ", ShonenTuki Char(2)"
        StrSql = StrSql & ", DateToroku Char(10)"
        StrSql = StrSql & ", ShadaiBango Char(50)"
        StrSql = StrSql & ", RikuunKyoku Char(10)"
        StrSql = StrSql & ", NumPlateNum1 Char(5)"
        StrSql = StrSql & ", NumPlateKigo Char(2)"
        StrSql = StrSql & ", NumPlateNum2 Char(4)"
        StrSql = StrSql & ", Gengo Char(1)"
        StrSql = StrSql & ", Nenshiki_Keishiki Char(10)"
        StrSql = StrSql & ", DateShaken Char(10)"
        StrSql = StrSql & ", SokoKyori Char(10)"
        StrSql = StrSql & ", OwnerName Memo"
        StrSql = StrSql & ", OwnerAddress Memo"
        StrSql = StrSql & ", OperaterName Memo"
        StrSql = StrSql & ", OperaterAddress Memo"
        StrSql = StrSql & ", SiyoHonkyoti Memo"
        StrSql = StrSql & ", JidoshaShozaiti Memo"
        StrSql = StrSql & ", Notes Memo"
        StrSql = StrSql & ", SecretNotes Memo"
        StrSql = StrSql & ", PictureName1 Memo"
        StrSql = StrSql & ", PictureName2 Memo"
        StrSql = StrSql & ", PictureName3 Memo"
        StrSql = StrSql & ", PictureName4 Memo"
        StrSql = StrSql & ", PictureName5 Memo"
        StrSql = StrSql & ", OutFlg1 Char(1)"
        StrSql = StrSql & ", OutFlg2 Char(1)"
        StrSql = StrSql & ", OutFlg3 Char(1)"
        StrSql = StrSql & ", OutFlg4 Char(1)"
        StrSql = StrSql & ", OutFlg5 Char(1)"
        ' These two move days are Char(8), two characters narrower than the Char(10) date columns
        ' above.
        StrSql = StrSql & ", MoveStaDay Char(8)"
        StrSql = StrSql & ", MoveEndDay Char(8)"
        StrSql = StrSql & ", MoveMotoBlanch Int"
        StrSql = StrSql & ", MoveSakiBlanch Int"
        StrSql = StrSql & ", GotMfCusotmerCar Char(1)"
        StrSql = StrSql & ", StaffCd Int"
        StrSql = StrSql & ", StaffName Char(40)"
        StrSql = StrSql & ", BlanchNo Int"
        ' CreateDay and UpdateDay are the only columns in this table of the Jet Date type; every
        ' other date-like field is text.
        StrSql = StrSql & ", CreateDay Date"   '//作成日,
        StrSql = StrSql & ", CreateUser Memo"  '//作成者
        StrSql = StrSql & ", UpdateDay Date"   '//更新日,
        StrSql = StrSql & ", UpdateUser Memo"  '//更新者,
        StrSql = StrSql & ", DeleteFlg Char(1)" '//削除フラグ

        ' Closes the column list opened right after the table name; the statement is sent as one
        ' command.
        StrSql = StrSql & ") "

        BlnOpenFlg = False
        ' When the shared flag shows the data database is already open, PubCnDat is used as it is
        ' and BlnOpenFlg stays False, so the connection is left open below.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                ' On an open failure the user gets a message and the function returns False before
                ' running any SQL.
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            Else
                BlnOpenFlg = True
            End If
        End If

        ' The outer Try covers CREATE TABLE. If that statement throws, control skips the whole
        ' index block, the result stays False, and the close below still runs when this call
        ' opened the connection.
        Try
            '//---テーブル作成コマンド実行
            ODBCmd = New OleDbCommand(StrSql, PubCnDat)
            ' ExecuteNonQuery runs the DDL at once, and no transaction is used, so each statement
            ' that succeeds stays in effect even when a later one fails.
            ODBCmd.ExecuteNonQuery()

            '//プライマリーキーの生成
            Try
                '//---プライマリーキー作成の為のSQL（クリエイトインデックス作成文）の生成・作成
                '//---コマンドの生成
                ODBCmd = New OleDbCommand("ALTER TABLE " & StrTableNm & " ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustCarIdKey)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---インデックス作成の為のSQL（クリエイトインデックス作成文）の生成・作成
                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE UNIQUE INDEX INDEX00 ON " & StrTableNm & "(CustCarIdKey)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX01 ON " & StrTableNm & "(BlanchNo)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX02 ON " & StrTableNm & "(CustomerCd)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX03 ON " & StrTableNm & "(DateEstimate)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX04 ON " & StrTableNm & "(DateShiire)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX05 ON " & StrTableNm & "(DateOrder)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX06 ON " & StrTableNm & "(DateSaled)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX07 ON " & StrTableNm & "(DeleteFlg)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX08 ON " & StrTableNm & "(MoveSakiBlanch)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX09 ON " & StrTableNm & "(MoveStaDay)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX010 ON " & StrTableNm & "(MoveEndDay)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX011 ON " & StrTableNm & "(OrderNo)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX012 ON " & StrTableNm & "(OutFlg1)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX013 ON " & StrTableNm & "(OutFlg2)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX014 ON " & StrTableNm & "(OutFlg3)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX015 ON " & StrTableNm & "(OutFlg4)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX016 ON " & StrTableNm & "(OutFlg5)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX017 ON " & StrTableNm & "(StaffCd)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE INDEX INDEX018 ON " & StrTableNm & "(GotMfCusotmerCar)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                ' Reached only when the table, the key and every index statement have succeeded.
                ' If one index statement throws, the table stays with the indexes made so far and
                ' the result is False. A later call then finds the table and returns True without
                ' adding the rest.
                P_007MakeTable_1 = True
            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try

        ' Closes only a connection this call opened; closing without the flag would shut a
        ' connection its caller still relies on.
        If BlnOpenFlg = True Then
            S_JetMdbCloseDataMdb()
        End If
    End Function
#End Region

#Region "006:新規テーブル追加処理（テーブルが存在しなければ作成する）"
    ''' <summary>
    ''' Creates TblDtZaikoCarNewSub, which has the same CustCarIdKey key column as TblDtZaikoCarNew,
    ''' ten numbered groups of six columns (suffixes 0 to 9) and some further columns. It adds only
    ''' the primary key and the unique INDEX00. Returns True when the table exists or when all three
    ''' statements ran.
    ''' </summary>
    Private Function P_007MakeTable_2() As Boolean

        Dim ODBCmd As OleDbCommand
        Dim StrTableNm As Object
        Dim StrSql As String
        Dim BlnOpenFlg As Boolean

        '処理結果
        P_007MakeTable_2 = False

        '//********************テーブル作成定義部　START********************//
        StrTableNm = "TblDtZaikoCarNewSub"   '作成テーブル名
        '//********************テーブル作成定義部　START********************//

        '//---既存チェック
        If P_CheckTableUmu( _
               StrTableNm) Then
            ' Same early return as the first builder: an existing table is success and the
            ' database is not touched.
            P_007MakeTable_2 = True
            Exit Function
        End If

        '//---テーブル作成の為のSQL（クリエイトテーブル作成文）の生成・作成

        StrSql = "CREATE TABLE " & StrTableNm & " ("
        '//必要なデータ項目を記述
        StrSql = StrSql & "CustCarIdKey Int"
        ' Columns come in groups of six that share a suffix; for example, suffix 0 gives
        ' TaShireDate0, TaShiresakiCd0, TaShiresakiName0, TaShireNaiyo0, TaShireMoney0 and
        ' TaShireTaxKbn0, and suffix 9 ends the series.
        StrSql = StrSql & ", TaShireDate0 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd0 Int"
        StrSql = StrSql & ", TaShiresakiName0 Memo"
        StrSql = StrSql & ", TaShireNaiyo0 Memo"
        StrSql = StrSql & ", TaShireMoney0 Currency"
        StrSql = StrSql & ", TaShireTaxKbn0 Char(1)"
        StrSql = StrSql & ", TaShireDate1 Memo"
        StrSql = StrSql & ", TaShiresakiCd1 Int"
        StrSql = StrSql & ", TaShiresakiName1 Memo"
        StrSql = StrSql & ", TaShireNaiyo1 Memo"
        StrSql = StrSql & ", TaShireMoney1 Currency"
        StrSql = StrSql & ", TaShireTaxKbn1 Char(1)"
        StrSql = StrSql & ", TaShireDate2 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd2 Int"
        StrSql = StrSql & ", TaShiresakiName2 Memo"
        StrSql = StrSql & ", TaShireNaiyo2 Memo"
        StrSql = StrSql & ", TaShireMoney2 Currency"
        StrSql = StrSql & ", TaShireTaxKbn2 Char(1)"
        StrSql = StrSql & ", TaShireDate3 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd3 Int"
        StrSql = StrSql & ", TaShiresakiName3 Memo"
        StrSql = StrSql & ", TaShireNaiyo3 Memo"
        StrSql = StrSql & ", TaShireMoney3 Currency"
        StrSql = StrSql & ", TaShireTaxKbn3 Char(1)"
        StrSql = StrSql & ", TaShireDate4 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd4 Int"
        StrSql = StrSql & ", TaShiresakiName4 Memo"
        StrSql = StrSql & ", TaShireNaiyo4 Memo"
        StrSql = StrSql & ", TaShireMoney4 Currency"
        StrSql = StrSql & ", TaShireTaxKbn4 Char(1)"
        StrSql = StrSql & ", TaShireDate5 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd5 Int"
        StrSql = StrSql & ", TaShiresakiName5 Memo"
        StrSql = StrSql & ", TaShireNaiyo5 Memo"
        StrSql = StrSql & ", TaShireMoney5 Currency"
        StrSql = StrSql & ", TaShireTaxKbn5 Char(1)"
        StrSql = StrSql & ", TaShireDate6 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd6 Int"
        StrSql = StrSql & ", TaShiresakiName6 Memo"
        StrSql = StrSql & ", TaShireNaiyo6 Memo"
        StrSql = StrSql & ", TaShireMoney6 Currency"
        StrSql = StrSql & ", TaShireTaxKbn6 Char(1)"
        StrSql = StrSql & ", TaShireDate7 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd7 Int"
        StrSql = StrSql & ", TaShiresakiName7 Memo"
        StrSql = StrSql & ", TaShireNaiyo7 Memo"
        StrSql = StrSql & ", TaShireMoney7 Currency"
        StrSql = StrSql & ", TaShireTaxKbn7 Char(1)"
        StrSql = StrSql & ", TaShireDate8 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd8 Int"
        StrSql = StrSql & ", TaShiresakiName8 Memo"
        StrSql = StrSql & ", TaShireNaiyo8 Memo"
        StrSql = StrSql & ", TaShireMoney8 Currency"
        StrSql = StrSql & ", TaShireTaxKbn8 Char(1)"
        StrSql = StrSql & ", TaShireDate9 Char(10)"
        StrSql = StrSql & ", TaShiresakiCd9 Int"
        StrSql = StrSql & ", TaShiresakiName9 Memo"
        StrSql = StrSql & ", TaShireNaiyo9 Memo"
        StrSql = StrSql & ", TaShireMoney9 Currency"
        StrSql = StrSql & ", TaShireTaxKbn9 Char(1)"
        ' These columns follow the tenth group and have no suffix series.
        StrSql = StrSql & ", MadeCountryCd Int"
        StrSql = StrSql & ", MadeCountryName Memo"
        StrSql = StrSql & ", TextYobi1 Char(10)"
        StrSql = StrSql & ", TextYobi2 Char(10)"
        StrSql = StrSql & ", TextYobi3 Char(10)"
        StrSql = StrSql & ", TextYobi4 Char(10)"
        StrSql = StrSql & ", TextYobi5 Char(10)"

        ' Closes the column list; the statement is sent as one command.
        StrSql = StrSql & ") "


        BlnOpenFlg = False
        ' Same ownership rule as above: only a connection opened here is closed at the end.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                ' Returns False with a message before any SQL runs.
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            Else
                BlnOpenFlg = True
            End If
        End If

        ' A failed CREATE TABLE skips the key and index statements and leaves the result False; a
        ' failure after the table exists leaves the table in place.
        Try
            '//---テーブル作成コマンド実行
            ODBCmd = New OleDbCommand(StrSql, PubCnDat)
            ODBCmd.ExecuteNonQuery()

            '//プライマリーキーの生成
            Try
                '//---プライマリーキー作成の為のSQL（クリエイトインデックス作成文）の生成・作成
                '//---コマンドの生成
                ODBCmd = New OleDbCommand("ALTER TABLE " & StrTableNm & " ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustCarIdKey)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                '//---インデックス作成の為のSQL（クリエイトインデックス作成文）の生成・作成
                '//---コマンドの生成
                ODBCmd = New OleDbCommand("CREATE UNIQUE INDEX INDEX00 ON " & StrTableNm & "(CustCarIdKey)", PubCnDat)
                '//---コマンドの実行
                ODBCmd.ExecuteNonQuery()

                ' Set only when the table, the primary key and INDEX00 all succeeded.
                P_007MakeTable_2 = True
            Catch ex As Exception
            End Try

        Catch ex As Exception
        End Try

        ' Closes the connection only when this call opened it.
        If BlnOpenFlg = True Then
            S_JetMdbCloseDataMdb()
        End If
    End Function
#End Region

#End Region

#Region "008:既存のテーブルにインデックスを追加"
    ''' <summary>
    ''' Adds index Index_GrpCd on the GrpCd column of the existing table TblMfCarEtc and returns
    ''' True when the statement runs. Nothing checks beforehand, so if the index already exists, or
    ''' the table or column is missing, ExecuteNonQuery throws and the result is False.
    ''' </summary>
    Private Function P_008AddIndex() As Boolean

        Dim ODBCmd As OleDbCommand
        Dim BlnOpenFlg As Boolean

        ' Stays False unless the index statement completes, including when the open below fails.
        P_008AddIndex = False
        BlnOpenFlg = False
        ' Opens the data database only when the shared flag shows it closed, and records that in
        ' BlnOpenFlg for the close at the end.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            Else
                BlnOpenFlg = True
            End If
        End If
        Try
            ' The table and column names are fixed text, so this always targets the same index.
            ODBCmd = New OleDbCommand("CREATE INDEX Index_GrpCd ON TblMfCarEtc(GrpCd)", PubCnDat)

            ' Creating the index also covers the rows already in TblMfCarEtc.
            ODBCmd.ExecuteNonQuery()
            ODBCmd.Dispose()

            P_008AddIndex = True

        Catch ex As Exception
            ' The error text goes only to the debug output, which release builds omit; the user
            ' sees no message, and the caller learns of the failure only from the False result.
            Debug.Print(ex.Message.ToString)
        End Try

        ' Closes the connection only when this call opened it, so a caller's open connection
        ' survives.
        If BlnOpenFlg = True Then
            S_JetMdbCloseDataMdb()
        End If

    End Function
#End Region
End Module
