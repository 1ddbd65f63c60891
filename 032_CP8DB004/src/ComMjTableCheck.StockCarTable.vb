' Builds a Jet SQL CREATE TABLE statement for TblDtZaikoCar as one long string, then runs it with
' any needed database opening and closing around it. The flow is: assemble the column list, open
' the data database if no caller has it open, create the table, then add a primary key and 19
' indexes in a fixed order. The function returns True only when the table and every constraint and
' index were created. If this call opened the database, it closes it on the way out, whether the
' steps succeeded or not.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Module ComMjTableCheck

    '****************************************************************
    '*　機能    ：　DBのテーブル再作成関数（テーブルを作りなおす）
    '*　返り値  ：　関数の処理が成功したか失敗したか   
    '*　機能説明：　(true)    --> 成功
    '*　          ：　(false)   --> 失敗
    '****************************************************************

    Private Function P_005MakeTable_1() As Boolean
        ' One command variable is reused; each New below replaces it with a command for the next
        ' DDL statement on PubCnDat.
        Dim WkCmd As OleDbCommand
        ' Records whether this call opened the database, so the close at the end only undoes what
        ' this call did.
        Dim BlnOpen As Boolean
        'ADD-S 2013/04/09
        Dim err_Renamed As Exception
        'ADD-E 2013/04/09

        Dim FileName As Object
        ' Accumulates the whole CREATE TABLE text, one column definition per line below.
        Dim MSZaikoDt As String

        ' Must hold the same table name as the literal in the CREATE TABLE text, because the ALTER
        ' TABLE and CREATE INDEX statements use FileName while the create uses the literal;
        ' renaming one without the other sends them to different tables.
        FileName = "TblDtZaikoCar"
        ' Assigning to the function name sets the return value, so every path that does not reach
        ' the success assignment after the last index returns False.
        P_005MakeTable_1 = False
        ' The first column has no leading comma and every later one starts with ", ", so the
        ' columns stay correctly separated when lines are added or removed in the middle.
        MSZaikoDt = "CREATE TABLE TblDtZaikoCar ("
        MSZaikoDt = MSZaikoDt & "CustCarIdKey" & " Int"
        MSZaikoDt = MSZaikoDt & ", CustomerCd" & " Int"
        MSZaikoDt = MSZaikoDt & ", OrderNo" & " Int"
        ' The integer is concatenated into the text, so this appends ", ShinChuKbn Char(1)"; the
        ' other Char lines build their lengths the same way.
        MSZaikoDt = MSZaikoDt & ", ShinChuKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", ShiyoKbn" & " Char(" & 7 & ")"
        MSZaikoDt = MSZaikoDt & ", TenkenboUmu" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", ShuriRekiUmu" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", ManualUmu" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", HoshoDocUmu" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", DateShiire" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", SokoKyoriShiire" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", ShireKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", HoshoKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", HoshoMonths" & " Int"
        MSZaikoDt = MSZaikoDt & ", HoshoKyori" & " Int"
        MSZaikoDt = MSZaikoDt & ", HoshoNashiKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", SeibiNaiyo" & " Char(" & 50 & ")"
        ' Currency, Double, Memo, Date and Int are Jet SQL type names, passed through to the
        ' provider as plain text.
        MSZaikoDt = MSZaikoDt & ", SalePrice" & " Currency"
        MSZaikoDt = MSZaikoDt & ", SalePrice2" & " Currency"
        MSZaikoDt = MSZaikoDt & ", JidoshaShutokuZei" & " Currency"
        MSZaikoDt = MSZaikoDt & ", CarPrice" & " Currency"
        MSZaikoDt = MSZaikoDt & ", CarPriceKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", SeibiHiyo" & " Currency"
        MSZaikoDt = MSZaikoDt & ", ShiresakiCd" & " Int"
        MSZaikoDt = MSZaikoDt & ", ShiresakiName" & " Char(" & 30 & ")"
        MSZaikoDt = MSZaikoDt & ", ShirePrice" & " Currency"
        MSZaikoDt = MSZaikoDt & ", ShireTax" & " Currency"
        MSZaikoDt = MSZaikoDt & ", ShireTaxRitsu" & " Double"
        MSZaikoDt = MSZaikoDt & ", HontaiShirePrice" & " Currency"
        MSZaikoDt = MSZaikoDt & ", HontaiPriceTaxKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", MichokaJidoshaZei" & " Currency"
        MSZaikoDt = MSZaikoDt & ", UnpanHiyo" & " Currency"
        MSZaikoDt = MSZaikoDt & ", UnpanHiyoTaxKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", RakusatsuRyo" & " Currency"
        MSZaikoDt = MSZaikoDt & ", RakusatsuRyoTaxKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", HokenRyo" & " Currency"
        MSZaikoDt = MSZaikoDt & ", RecycleDepoMoney" & " Currency"
        MSZaikoDt = MSZaikoDt & ", RecycleDepoMoneyTaxKbn" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", ConfirmDoc" & " Memo"
        MSZaikoDt = MSZaikoDt & ", DateEstimate" & " Char(" & 8 & ")"
        MSZaikoDt = MSZaikoDt & ", DateOrder" & " Char(" & 8 & ")"
        MSZaikoDt = MSZaikoDt & ", DateSaled" & " Char(" & 8 & ")"
        ' From here, ten repeated groups with suffixes 0 to 9 each hold six columns: date,
        ' supplier code, supplier name, content, amount and tax class; any new group needs six
        ' more uniquely suffixed lines in the same pattern.
        MSZaikoDt = MSZaikoDt & ", TaShireDate0" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd0" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName0" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo0" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney0" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn0" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate1" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd1" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName1" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo1" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney1" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn1" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate2" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd2" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName2" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo2" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney2" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn2" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate3" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd3" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName3" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo3" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney3" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn3" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate4" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd4" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName4" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo4" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney4" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn4" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate5" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd5" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName5" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo5" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney5" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn5" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate6" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd6" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName6" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo6" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney6" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn6" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate7" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd7" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName7" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo7" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney7" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn7" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate8" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd8" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName8" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo8" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney8" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn8" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShireDate9" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiCd9" & " Int"
        MSZaikoDt = MSZaikoDt & ", TaShiresakiName9" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireNaiyo9" & " Memo"
        MSZaikoDt = MSZaikoDt & ", TaShireMoney9" & " Currency"
        MSZaikoDt = MSZaikoDt & ", TaShireTaxKbn9" & " Char(" & 1 & ")"
        ' Columns after the repeated groups are referred to by name in the index statements below
        ' (for example OutFlg1 to OutFlg5, StaffCd, BlanchNo), so renaming one here means renaming
        ' it there too.
        MSZaikoDt = MSZaikoDt & ", MadeCountryCd" & " Int"
        MSZaikoDt = MSZaikoDt & ", MadeCountryName" & " Memo"
        MSZaikoDt = MSZaikoDt & ", CarName" & " Char(" & 50 & ")"
        MSZaikoDt = MSZaikoDt & ", CarKindNm" & " Char(" & 50 & ")"
        MSZaikoDt = MSZaikoDt & ", GradeType" & " Char(" & 50 & ")"
        MSZaikoDt = MSZaikoDt & ", BodyColor" & " Char(" & 20 & ")"
        MSZaikoDt = MSZaikoDt & ", Katashiki" & " Char(" & 100 & ")"
        MSZaikoDt = MSZaikoDt & ", GendokiKatashiki" & " Char(" & 40 & ")"
        MSZaikoDt = MSZaikoDt & ", Doors" & " Int"
        MSZaikoDt = MSZaikoDt & ", KatashikiNo" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", RuibetsuNo" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", SoHaikiryo1" & " Double"
        MSZaikoDt = MSZaikoDt & ", SoHaikiryoView1" & " Char(" & 50 & ")"
        MSZaikoDt = MSZaikoDt & ", HaikiryoUnit1" & " Char(" & 40 & ")"
        MSZaikoDt = MSZaikoDt & ", SoHaikiryo2" & " Double"
        MSZaikoDt = MSZaikoDt & ", SoHaikiryoView2" & " Char(" & 50 & ")"
        MSZaikoDt = MSZaikoDt & ", HaikiryoUnit2" & " Char(" & 40 & ")"
        MSZaikoDt = MSZaikoDt & ", Hensokuki" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", Sobihin" & " Memo"
        MSZaikoDt = MSZaikoDt & ", JidoshaShubetsu" & " Char(" & 20 & ")"
        MSZaikoDt = MSZaikoDt & ", Youto" & " Char(" & 20 & ")"
        MSZaikoDt = MSZaikoDt & ", JikaJigyoKbn" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", ShataiKeijo" & " Char(" & 30 & ")"
        MSZaikoDt = MSZaikoDt & ", SaidaiSekisai1" & " Int"
        MSZaikoDt = MSZaikoDt & ", SaidaiSekisai2" & " Int"
        MSZaikoDt = MSZaikoDt & ", sharyoSojuryo1" & " Int"
        MSZaikoDt = MSZaikoDt & ", sharyoSojuryo2" & " Int"
        MSZaikoDt = MSZaikoDt & ", JoshaTeiin1" & " Int"
        MSZaikoDt = MSZaikoDt & ", JoshaTeiin2" & " Int"
        MSZaikoDt = MSZaikoDt & ", SharyoJuryo" & " Int"
        MSZaikoDt = MSZaikoDt & ", JikuJuMaeMae" & " Int"
        MSZaikoDt = MSZaikoDt & ", JikuJuMaeAto" & " Int"
        MSZaikoDt = MSZaikoDt & ", JikuJuAtoMae" & " Int"
        MSZaikoDt = MSZaikoDt & ", JikuJuAtoAto" & " Int"
        MSZaikoDt = MSZaikoDt & ", SizeNagasa" & " Int"
        MSZaikoDt = MSZaikoDt & ", SizeHaba" & " Int"
        MSZaikoDt = MSZaikoDt & ", SizeTakasa" & " Int"
        MSZaikoDt = MSZaikoDt & ", NenryoShurui" & " Char(" & 40 & ")"
        MSZaikoDt = MSZaikoDt & ", NenryoKbnNo" & " Char(" & 5 & ")"
        MSZaikoDt = MSZaikoDt & ", ShonenGengo" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", ShonenNen" & " Char(" & 3 & ")"
        MSZaikoDt = MSZaikoDt & ", ShonenTuki" & " Char(" & 2 & ")"
        MSZaikoDt = MSZaikoDt & ", DateToroku" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", ShadaiBango" & " Char(" & 50 & ")"
        MSZaikoDt = MSZaikoDt & ", RikuunKyoku" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", NumPlateNum1" & " Char(" & 5 & ")"
        MSZaikoDt = MSZaikoDt & ", NumPlateKigo" & " Char(" & 2 & ")"
        MSZaikoDt = MSZaikoDt & ", NumPlateNum2" & " Char(" & 4 & ")"
        MSZaikoDt = MSZaikoDt & ", Gengo" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", Nenshiki_Keishiki" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", DateShaken" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", SokoKyori" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", OwnerName" & " Memo"
        MSZaikoDt = MSZaikoDt & ", OwnerAddress" & " Memo"
        MSZaikoDt = MSZaikoDt & ", OperaterName" & " Memo"
        MSZaikoDt = MSZaikoDt & ", OperaterAddress" & " Memo"
        MSZaikoDt = MSZaikoDt & ", SiyoHonkyoti" & " Memo"
        MSZaikoDt = MSZaikoDt & ", JidoshaShozaiti" & " Memo"
        MSZaikoDt = MSZaikoDt & ", Notes" & " Memo"
        MSZaikoDt = MSZaikoDt & ", SecretNotes" & " Memo"
        MSZaikoDt = MSZaikoDt & ", PictureName1" & " Memo"
        MSZaikoDt = MSZaikoDt & ", PictureName2" & " Memo"
        MSZaikoDt = MSZaikoDt & ", PictureName3" & " Memo"
        MSZaikoDt = MSZaikoDt & ", PictureName4" & " Memo"
        MSZaikoDt = MSZaikoDt & ", PictureName5" & " Memo"
        ' OutFlg1 through OutFlg5 each get their own index later (INDEX012 to INDEX016).
        MSZaikoDt = MSZaikoDt & ", OutFlg1" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", OutFlg2" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", OutFlg3" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", OutFlg4" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", OutFlg5" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", MoveStaDay" & " Char(" & 8 & ")"
        MSZaikoDt = MSZaikoDt & ", MoveEndDay" & " Char(" & 8 & ")"
        MSZaikoDt = MSZaikoDt & ", MoveMotoBlanch" & " Int"
        MSZaikoDt = MSZaikoDt & ", MoveSakiBlanch" & " Int"
        MSZaikoDt = MSZaikoDt & ", GotMfCusotmerCar" & " Char(" & 1 & ")"
        MSZaikoDt = MSZaikoDt & ", TextYobi1" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TextYobi2" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TextYobi3" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TextYobi4" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", TextYobi5" & " Char(" & 10 & ")"
        MSZaikoDt = MSZaikoDt & ", StaffCd" & " Int"
        MSZaikoDt = MSZaikoDt & ", StaffName" & " Char(" & 40 & ")"
        MSZaikoDt = MSZaikoDt & ", BlanchNo" & " Int"
        ' CreateDay and UpdateDay are true Date columns, while the other date-like fields above
        ' are stored as fixed-length character text.
        MSZaikoDt = MSZaikoDt & ", CreateDay" & " Date"
        MSZaikoDt = MSZaikoDt & ", CreateUser" & " Memo"
        MSZaikoDt = MSZaikoDt & ", UpdateDay" & " Date"
        MSZaikoDt = MSZaikoDt & ", UpdateUser" & " Memo"
        MSZaikoDt = MSZaikoDt & ", DeleteFlg" & " Char(" & 1 & ")"
        ' Closes the column list, giving "CREATE TABLE TblDtZaikoCar (CustCarIdKey Int, CustomerCd
        ' Int, ... , DeleteFlg Char(1)) ".
        MSZaikoDt = MSZaikoDt & ") "

        ' Reset before the open check so that, when the database is already open, the exit path
        ' skips the close.
        BlnOpen = False

        ' When PubBlnOpenModeData is True, the existing connection PubCnDat is used as is and left
        ' open afterwards.
        If PubBlnOpenModeData = False Then
            ' If opening fails, a message box reports the error and the function ends with False
            ' before any SQL runs.
            If P_JetMdbOpenDataMDB() = False Then
                'UPGRADE_WARNING: オブジェクト S_MsgBox の既定プロパティを解決できませんでした。 詳細については、次を参照してください。'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm'
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                ' Jumps past the close block, because nothing was opened and BlnOpen is still
                ' False.
                GoTo P_005MakeTable_1_End
            End If
            ' Set only after a successful open, so the close at the end matches this open.
            BlnOpen = True
        End If

        ' Any exception from creating the table, for example when a table with this name already
        ' exists, lands in the empty outer Catch below and falls through to the exit label with
        ' the result still False.
        Try
            'テーブル作成
            WkCmd = New OleDbCommand(MSZaikoDt, PubCnDat)
            ' Runs the DDL text built above on the shared connection; it must succeed before any
            ' constraint or index can be added.
            WkCmd.ExecuteNonQuery()

            Try
                ' Adds a primary key constraint named PrimaryKey on CustCarIdKey, which keeps that
                ' column unique and non-null in every row.
                WkCmd = New OleDbCommand("ALTER TABLE " & FileName & " ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustCarIdKey)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                ' Each index statement runs only if the one before it succeeded; the first failure
                ' jumps to the inner Catch, leaving the table in place with only the earlier
                ' indexes.
                WkCmd = New OleDbCommand("CREATE UNIQUE INDEX INDEX00 ON " & FileName & "(CustCarIdKey)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                ' INDEX01 to INDEX018 are non-unique, so duplicate values in BlanchNo, CustomerCd,
                ' the date columns and the flag columns stay allowed.
                WkCmd = New OleDbCommand("CREATE INDEX INDEX01 ON " & FileName & "(BlanchNo)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX02 ON " & FileName & "(CustomerCd)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX03 ON " & FileName & "(DateEstimate)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX04 ON " & FileName & "(DateShiire)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX05 ON " & FileName & "(DateOrder)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX06 ON " & FileName & "(DateSaled)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX07 ON " & FileName & "(DeleteFlg)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX08 ON " & FileName & "(MoveSakiBlanch)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX09 ON " & FileName & "(MoveStaDay)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                ' From here the index names continue with a leading zero (INDEX010 to INDEX018),
                ' and each must differ from every other index name on the table.
                WkCmd = New OleDbCommand("CREATE INDEX INDEX010 ON " & FileName & "(MoveEndDay)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX011 ON " & FileName & "(OrderNo)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX012 ON " & FileName & "(OutFlg1)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX013 ON " & FileName & "(OutFlg2)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX014 ON " & FileName & "(OutFlg3)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX015 ON " & FileName & "(OutFlg4)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX016 ON " & FileName & "(OutFlg5)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                WkCmd = New OleDbCommand("CREATE INDEX INDEX017 ON " & FileName & "(StaffCd)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                ' Last of the 20 statements run after the create; adding an index means placing it
                ' before the success assignment so that a failure still yields False.
                WkCmd = New OleDbCommand("CREATE INDEX INDEX018 ON " & FileName & "(GotMfCusotmerCar)", PubCnDat)
                WkCmd.ExecuteNonQuery()
                ' Reached only when the create, the ALTER TABLE and all 19 index statements
                ' finished without an exception.
                P_005MakeTable_1 = True
                ' Jumping out of the Try to the exit label is allowed and sends the success path
                ' through the same close step as the failure paths.
                GoTo P_005MakeTable_1_Exit
            Catch err_Renamed
                ' A failed constraint or index leaves the new table in the database but returns
                ' False; control still goes through the exit label so the connection is closed
                ' when this call opened it.
                GoTo P_005MakeTable_1_Exit
            End Try
        Catch ex As Exception
        End Try

' Shared exit for success and for SQL failures after a successful open.
P_005MakeTable_1_Exit:
        If BlnOpen = True Then
            ' Closes only when this call opened the database, so a caller that already had it open
            ' keeps a working connection.
            Call S_JetMdbCloseDataMdb()
        End If

' Target used only when opening failed; the function then returns the False set at the start.
P_005MakeTable_1_End:
    End Function
End Module
