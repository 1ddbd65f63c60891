' Creates or changes tables in the data database through Jet SQL commands on the connection held
' in PubCnDat. One function creates TblMfJibasekiHokenryoB when P_CheckTableUmu says it is
' missing, one adds the same six columns to TblMfCustomerCar and TblDtShireCar, and one builds and
' runs the CREATE TABLE text for TblDtZaikoCar and then adds its indexes. All three follow the
' same pattern: open the database only when PubBlnOpenModeData is False, remember that in
' P_BlnOpenMdb, and close it at the end only in that case. Each returns True only when every
' statement it runs succeeds; errors are caught, never thrown to the caller.
Partial Module ComMjTableCheck

    ''' <summary>
    ''' Makes sure the insurance-fee table exists with its composite primary key and a DeleteFlg
    ''' index, returning True when the table was already there or was just created with both
    ''' indexes.
    ''' </summary>
    Private Function P_004MakeTable_TblMfJibasekiHokenryoB() As Boolean
        '機能      :「自賠責保険料」テーブルが存在しない場合に作成する
        '引数      :なし
        '戻り値    :True=正常終了  False=エラー終了

        Dim jCmd As System.Data.OleDb.OleDbCommand     'コマンドオブジェクト

        ' Starts False so that every path that does not reach a success assignment returns False.
        Dim P_Ret As Boolean            '関数戻値

        ' True only when this function opened the database itself, so that the close at the end
        ' never closes a connection the caller had already opened.
        Dim P_BlnOpenMdb As Boolean     'MDB OPENフラグ

        P_Ret = False
        P_BlnOpenMdb = False

        If PubBlnOpenModeData = False Then
            'データベースが開かれていない場合
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf _
                     & "処理を中止します。", "S", 1)
                ' Exit Function returns the function's default value False; nothing was opened, so
                ' nothing needs closing.
                Exit Function
            End If
            P_BlnOpenMdb = True
        End If

        'テーブルの存在をチェック
        If P_CheckTableUmu("TblMfJibasekiHokenryoB") = True Then
            ' An existing table counts as success without looking at its columns or indexes.
            P_Ret = True
        Else
            'テーブルが存在しない場合、作成する
            Try
                ' The table is created without a key; uniqueness comes only from the index made
                ' next, so this statement must run first.
                jCmd = New System.Data.OleDb.OleDbCommand("CREATE TABLE TblMfJibasekiHokenryoB(JibasekiShashuKey LONG, MonthKey LONG, Hokenryo CURRENCY, " & _
                                                          "CreateDay Date, CreateUser CHAR(50), UpdateDay Date, UpdateUser CHAR(50), DeleteFlg CHAR(1))", PubCnDat)
                jCmd.ExecuteNonQuery()

                '主キー指定のためINDEXを作成する
                Try
                    ' WITH PRIMARY makes this unique index the primary key, so each
                    ' (JibasekiShashuKey, MonthKey) pair can occur once: a second row with key 3
                    ' and month 4 is rejected.
                    jCmd = New System.Data.OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX01 ON TblMfJibasekiHokenryoB(JibasekiShashuKey, MonthKey) WITH PRIMARY", PubCnDat)
                    jCmd.ExecuteNonQuery()
                    ' Plain, non-unique index on DeleteFlg, so many rows can share the same flag
                    ' value.
                    jCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX02 ON TblMfJibasekiHokenryoB(DeleteFlg)", PubCnDat)
                    jCmd.ExecuteNonQuery()

                    ' Reached only when both index statements succeed. If either throws, the empty
                    ' catch leaves P_Ret False while the table stays created; a later call then
                    ' finds the table, returns True at the existence check and never retries the
                    ' indexes.
                    P_Ret = True
                Catch ex2 As Exception

                End Try

            Catch ex As Exception
                ' Only a failure of CREATE TABLE reaches this handler, and its message is shown to
                ' the user before returning False.
                System.Windows.Forms.MessageBox.Show(ex.Message)

            End Try
        End If

        ' Closes the database only if this function opened it, on both the success and the failure
        ' paths.
        If P_BlnOpenMdb = True Then
            S_JetMdbCloseDataMdb()
        End If

        Return P_Ret
    End Function


    ''' <summary>
    ''' Adds SadaiSekisai2 and TextYobi1 to TextYobi5 to the customer-car table first and then to
    ''' the purchase-car table, returning True only when both ALTER statements succeed.
    ''' </summary>
    Private Function P_005AddColumn() As Boolean
        Dim jCmd As System.Data.OleDb.OleDbCommand      'コマンドオブジェクト
        Dim P_Ret As Boolean            '関数戻値

        Dim P_BlnOpenMdb As Boolean     'MDB OPENフラグ

        P_Ret = False
        P_BlnOpenMdb = False

        ' Same open-if-needed rule as the other functions: the database is opened here only when
        ' it is not already open, and P_BlnOpenMdb records that.
        If PubBlnOpenModeData = False Then
            'データベースが開かれていない場合
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf _
                     & "処理を中止します。", "S", 1)
                Exit Function
            End If
            P_BlnOpenMdb = True
        End If

        '顧客車両TBLにカラムを追加する
        Try
            ' If this statement throws, for example because a column of the same name is already
            ' present, control goes to the outer catch and TblDtShireCar is never altered.
            jCmd = New System.Data.OleDb.OleDbCommand("ALTER TABLE TblMfCustomerCar ADD COLUMN SadaiSekisai2 DOUBLE NULL, TextYobi1 CHAR(10) NULL, TextYobi2 CHAR(10) NULL, TextYobi3 CHAR(10) NULL, TextYobi4 CHAR(10) NULL, TextYobi5 CHAR(10) NULL ", PubCnDat)
            jCmd.ExecuteNonQuery()

            ' The command is disposed only on this success path; a thrown statement skips the
            ' Dispose.
            jCmd.Dispose()

            '仕入車TBLにカラムを追加する
            Try
                ' Runs only after the customer-car table was altered, so a failure here leaves the
                ' first table changed and the second one not.
                jCmd = New System.Data.OleDb.OleDbCommand("ALTER TABLE TblDtShireCar ADD COLUMN SadaiSekisai2 DOUBLE NULL, TextYobi1 CHAR(10) NULL, TextYobi2 CHAR(10) NULL, TextYobi3 CHAR(10) NULL, TextYobi4 CHAR(10) NULL, TextYobi5 CHAR(10) NULL ", PubCnDat)
                jCmd.ExecuteNonQuery()

                jCmd.Dispose()

                ' Set only when both tables were altered.
                P_Ret = True

            Catch ex2 As Exception
                ' Failures are written with Debug.Print only, which produces output only in debug
                ' builds, so the user sees no message and the caller sees only False.
                Debug.Print(ex2.Message.ToString)
            End Try

        Catch ex As Exception
            Debug.Print(ex.Message.ToString)
        End Try


        ' Closes the database only when this function opened it.
        If P_BlnOpenMdb = True Then
            S_JetMdbCloseDataMdb()
        End If

        If P_BlnOpenMdb = True Then
            S_JetMdbCloseDataMdb()
        End If

        Return P_Ret
    End Function

    ''' <summary>
    ''' Builds the full CREATE TABLE text for TblDtZaikoCar, runs it and then adds a primary key and
    ''' 19 indexes, returning True only when every statement succeeds.
    ''' </summary>
    Private Function P_005MakeTable_1() As Boolean
        Dim P_Ret As Boolean            '関数戻値
        ' Accumulates the whole DDL text one column at a time; each later line starts with a comma
        ' so the list stays valid as columns are added or removed.
        Dim PnFld As String             'フィールド属性

        Dim P_BlnOpenMdb As Boolean     'MDB OPENフラグ


        'テーブル名称
        Const ct_TblNM = "TblDtZaikoCar"

        'テーブルのフィールド属性セット
        PnFld = "CREATE TABLE TblDtZaikoCar ("
        ' The text is built before the database is opened, so building it has no effect on the
        ' connection; the column order here becomes the column order of the new table.
        PnFld = PnFld & "CustCarIdKey Int"              '004     顧客車両ID
        PnFld = PnFld & ", CustomerCd Int"              '004     顧客コード
        PnFld = PnFld & ", OrderNo Int"                 '005     オーダーNo.
        PnFld = PnFld & ", ShinChuKbn Char(1)"          '008     新中区分
        PnFld = PnFld & ", ShiyoKbn Char(7)"            '009     仕用区分
        PnFld = PnFld & ", TenkenboUmu Char(1)"         '019     点検簿有無
        PnFld = PnFld & ", ShuriRekiUmu Char(1)"        '020     修理歴有無
        PnFld = PnFld & ", ManualUmu Char(1)"           '021     取説有無
        PnFld = PnFld & ", HoshoDocUmu Char(1)"         '022     保証書有無
        PnFld = PnFld & ", DateShiire Char(10)"         '023     仕入日
        PnFld = PnFld & ", SokoKyoriShiire Char(10)"    '024     倉庫距離（仕入時）
        PnFld = PnFld & ", ShireKbn Char(1)"            '025     仕入区分
        PnFld = PnFld & ", HoshoKbn Char(1)"            '026     保証区分
        PnFld = PnFld & ", HoshoMonths Int"             '027     保証月数
        PnFld = PnFld & ", HoshoKyori Int"              '028     保証距離
        PnFld = PnFld & ", HoshoNashiKbn Char(1)"       '029     保証なし区分
        PnFld = PnFld & ", SeibiNaiyo Char(50)"         '032     整備内容
        PnFld = PnFld & ", SalePrice Currency"          '034     売上金額
        PnFld = PnFld & ", SalePrice2 Currency"         '035     売上金額
        PnFld = PnFld & ", JidoshaShutokuZei Currency"  '044     自動車取得税
        PnFld = PnFld & ", CarPrice Currency"           '045     車両本体価格
        PnFld = PnFld & ", CarPriceKbn Char(1)"         '046     車両本体価格区分
        PnFld = PnFld & ", SeibiHiyo Currency"          '047     整備費用
        PnFld = PnFld & ", ShiresakiCd Int"             '048     仕入先コード
        PnFld = PnFld & ", ShiresakiName Char(30)"      '049     仕入先名称
        PnFld = PnFld & ", ShirePrice Currency"         '050     仕入金額
        PnFld = PnFld & ", ShireTax Currency"           '051     仕入消費税
        PnFld = PnFld & ", ShireTaxRitsu Double"        '052     仕入消費税率
        PnFld = PnFld & ", HontaiShirePrice Currency"   '053     本体仕入価格
        PnFld = PnFld & ", HontaiPriceTaxKbn Char(1)"   '054     本体仕入価格消費税区分
        ' Currency columns keep money amounts apart from the Int and Double numeric columns.
        PnFld = PnFld & ", MichokaJidoshaZei Currency"  '047     未걲自動車税
        PnFld = PnFld & ", UnpanHiyo Currency"          '048     運搬費
        PnFld = PnFld & ", UnpanHiyoTaxKbn Char(1)"     '049     運搬費消費税区分
        PnFld = PnFld & ", RakusatsuRyo Currency"       '050     落札料
        PnFld = PnFld & ", RakusatsuRyoTaxKbn Char(1)"  '051     落札料消費税区分
        PnFld = PnFld & ", HokenRyo Currency"           '059     保険料
        PnFld = PnFld & ", RecycleDepoMoney Currency"   '059     リサイクル預託金
        PnFld = PnFld & ", RecycleDepoMoneyTaxKbn Char(1)"  '059     リサイクル預託金消費税区分
        PnFld = PnFld & ", ConfirmDoc Memo"             '064     確認書類
        PnFld = PnFld & ", DateEstimate Char(8)"        '065     見積日
        PnFld = PnFld & ", DateOrder Char(8)"           '068     発注日
        PnFld = PnFld & ", DateSaled Char(8)"           '069     売上日
        ' The ten groups TaShire…0 to TaShire…9 repeat the same six columns with the suffix as the
        ' only difference; TaShireDate1 is declared as Memo, while the other nine dates are
        ' Char(10).
        PnFld = PnFld & ", TaShireDate0 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd0 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName0 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo0 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney0 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn0 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate1 Memo"           '005        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd1 Int"          '006        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName1 Memo"       '007        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo1 Memo"          '008        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney1 Currency"      '009        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn1 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate2 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd2 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName2 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo2 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney2 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn2 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate3 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd3 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName3 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo3 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney3 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn3 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate4 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd4 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName4 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo4 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney4 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn4 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate5 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd5 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName5 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo5 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney5 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn5 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate6 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd6 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName6 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo6 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney6 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn6 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate7 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd7 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName7 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo7 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney7 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn7 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate8 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd8 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName8 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo8 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney8 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn8 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", TaShireDate9 Char(10)"       '122        仕入日（他仕入）
        PnFld = PnFld & ", TaShiresakiCd9 Int"          '070        仕入先コード（他仕入）
        PnFld = PnFld & ", TaShiresakiName9 Memo"       '001        仕入先名称（他仕入）
        PnFld = PnFld & ", TaShireNaiyo9 Memo"          '002        仕入内容（他仕入）
        PnFld = PnFld & ", TaShireMoney9 Currency"      '003        金額（他仕入）
        PnFld = PnFld & ", TaShireTaxKbn9 Char(1)"      '003        消費税区分（他仕入）
        PnFld = PnFld & ", MadeCountryCd Int"           '121        製造国コード
        PnFld = PnFld & ", MadeCountryName Memo"        '122        製造国名
        PnFld = PnFld & ", CarName Char(50)"            '126        車名
        PnFld = PnFld & ", CarKindNm Char(50)"          '127        車種名
        PnFld = PnFld & ", GradeType Char(50)"          '129        グレード
        PnFld = PnFld & ", BodyColor Char(20)"          '132        車体色
        PnFld = PnFld & ", Katashiki Char(100)"         '133        型式
        PnFld = PnFld & ", GendokiKatashiki Char(40)"   '134        原動機型式
        PnFld = PnFld & ", Doors Int"                   '135        ドア数
        PnFld = PnFld & ", KatashikiNo Char(10)"        '136        型式指定番号
        PnFld = PnFld & ", RuibetsuNo Char(10)"         '137        類別区分番号
        PnFld = PnFld & ", SoHaikiryo1 Double"          '139        総排気量
        PnFld = PnFld & ", SoHaikiryoView1 Char(50)"    '140        総排気量表示
        PnFld = PnFld & ", HaikiryoUnit1 Char(40)"      '141        排気量単位
        PnFld = PnFld & ", SoHaikiryo2 Double"          '142        総排気量(型式)
        PnFld = PnFld & ", SoHaikiryoView2 Char(50)"    '143        総排気量表示(型式)
        PnFld = PnFld & ", HaikiryoUnit2 Char(40)"      '144        排気量単位(型式)
        PnFld = PnFld & ", Hensokuki Char(10)"          '145        変速機
        PnFld = PnFld & ", Sobihin Memo"                '147        装備品
        PnFld = PnFld & ", JidoshaShubetsu Char(20)"    '154        自動車種別
        PnFld = PnFld & ", Youto Char(20)"              '155        用途
        PnFld = PnFld & ", JikaJigyoKbn Char(10)"       '156        自家事業区分
        PnFld = PnFld & ", ShataiKeijo Char(30)"        '157        車体形状
        PnFld = PnFld & ", SaidaiSekisai1 Int"          '158        最大積載量
        ' The columns with a 2 suffix here are declared with the same Int type as their 1
        ' partners.
        PnFld = PnFld & ", SaidaiSekisai2 Int"          '名称可変
        PnFld = PnFld & ", sharyoSojuryo1 Int"          '159        車両総重量
        PnFld = PnFld & ", sharyoSojuryo2 Int"          '名称可変
        PnFld = PnFld & ", JoshaTeiin1 Int"             '160        乗車定員
        PnFld = PnFld & ", JoshaTeiin2 Int"             '名称可変
        PnFld = PnFld & ", SharyoJuryo Int"             '161        車両重量
        PnFld = PnFld & ", JikuJuMaeMae Int"            '162        軸重(前前)
        PnFld = PnFld & ", JikuJuMaeAto Int"            '163        軸重(前後)
        PnFld = PnFld & ", JikuJuAtoMae Int"            '164        軸重(後前)
        PnFld = PnFld & ", JikuJuAtoAto Int"            '165        軸重(後後)
        PnFld = PnFld & ", SizeNagasa Int"              '168        長さ
        PnFld = PnFld & ", SizeHaba Int"                '169        幅
        PnFld = PnFld & ", SizeTakasa Int"              '170        高さ
        PnFld = PnFld & ", NenryoShurui Char(40)"       '171        燃料の種類
        PnFld = PnFld & ", NenryoKbnNo Char(5)"         '172        燃料区分番号
        PnFld = PnFld & ", ShonenGengo Char(1)"         '173        初年度元号
        PnFld = PnFld & ", ShonenNen Char(3)"           '174        初年度年
        PnFld = PnFld & ", ShonenTuki Char(2)"          '175        初年度月
        PnFld = PnFld & ", DateToroku Char(10)"         '176        登録年月日
        PnFld = PnFld & ", ShadaiBango Char(50)"        '177        車台番号
        PnFld = PnFld & ", RikuunKyoku Char(10)"        '178        陸運支局
        PnFld = PnFld & ", NumPlateNum1 Char(5)"        '179        ナンバープレート番号(1)
        PnFld = PnFld & ", NumPlateKigo Char(2)"        '180        ナンバープレート記号
        PnFld = PnFld & ", NumPlateNum2 Char(4)"        '181        ナンバープレート番号(2)
        PnFld = PnFld & ", Gengo Char(1)"               '182        元号
        PnFld = PnFld & ", Nenshiki_Keishiki Char(10)"  '183        年式(形式)
        PnFld = PnFld & ", DateShaken Char(10)"         '188        車検満了日
        PnFld = PnFld & ", SokoKyori Char(10)"          '189        倉庫距離
        PnFld = PnFld & ", OwnerName Memo"              '193        所有者名
        PnFld = PnFld & ", OwnerAddress Memo"           '194        所有者住所
        PnFld = PnFld & ", OperaterName Memo"           '195        使用者名
        PnFld = PnFld & ", OperaterAddress Memo"        '196        使用者住所
        PnFld = PnFld & ", SiyoHonkyoti Memo"           '197        使用の本拠地
        PnFld = PnFld & ", JidoshaShozaiti Memo"        '198        自動車の所在地
        PnFld = PnFld & ", Notes Memo"                  '221        備考
        PnFld = PnFld & ", SecretNotes Memo"            '222        備考（極秘）
        PnFld = PnFld & ", PictureName1 Memo"           '写真保存ファイル名１
        PnFld = PnFld & ", PictureName2 Memo"           '写真保存ファイル名２
        PnFld = PnFld & ", PictureName3 Memo"           '写真保存ファイル名３
        PnFld = PnFld & ", PictureName4 Memo"           '写真保存ファイル名４
        PnFld = PnFld & ", PictureName5 Memo"           '写真保存ファイル名５
        PnFld = PnFld & ", OutFlg1 Char(1)"             '233        出力対象フラグ1
        PnFld = PnFld & ", OutFlg2 Char(1)"             '234        出力対象フラグ2
        PnFld = PnFld & ", OutFlg3 Char(1)"             '235        出力対象フラグ3
        PnFld = PnFld & ", OutFlg4 Char(1)"             '236        出力対象フラグ4
        PnFld = PnFld & ", OutFlg5 Char(1)"             '237        出力対象フラグ5

        ' MoveStaDay, MoveEndDay and MoveSakiBlanch are indexed after the table is created, as
        ' INDEX09, INDEX010 and INDEX08.
        PnFld = PnFld & ", MoveStaDay Char(8)"          '移動開始日
        PnFld = PnFld & ", MoveEndDay Char(8)"          '移動終了日
        PnFld = PnFld & ", MoveMotoBlanch Int"          '移動元ブランチ
        PnFld = PnFld & ", MoveSakiBlanch Int"          '移動先ブランチ
        PnFld = PnFld & ", GotMfCusotmerCar Char(1)"

        ' These five Char(10) columns match the TextYobi columns that P_005AddColumn adds to the
        ' other two car tables.
        PnFld = PnFld & ", TextYobi1 Char(10)"
        PnFld = PnFld & ", TextYobi2 Char(10)"
        PnFld = PnFld & ", TextYobi3 Char(10)"
        PnFld = PnFld & ", TextYobi4 Char(10)"
        PnFld = PnFld & ", TextYobi5 Char(10)"
        PnFld = PnFld & ", StaffCd Int"                 '説明書きスタッフCD
        PnFld = PnFld & ", StaffName Char(40)"          '説明書きスタッフ名
        ' BlanchNo is indexed as INDEX01.
        PnFld = PnFld & ", BlanchNo Int"                'ブランチNo

        ' CreateUser and UpdateUser are Memo here, while TblMfJibasekiHokenryoB declares the same
        ' columns as CHAR(50).
        PnFld = PnFld & ", CreateDay Date"              '作成日
        PnFld = PnFld & ", CreateUser Memo"             '作成者
        PnFld = PnFld & ", UpdateDay Date"              '更新日
        PnFld = PnFld & ", UpdateUser Memo"             '更新者
        PnFld = PnFld & ", DeleteFlg Char(1)"           '削除フラグ

        ' Closes the column list; the result is a single CREATE TABLE statement with no key or
        ' index, which are added after it has run.
        PnFld = PnFld & ") "

        P_Ret = False
        P_BlnOpenMdb = False

        If PubBlnOpenModeData = False Then
            'データベースが開かれていない場合
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbCrLf _
                     & "処理を中止します。", "S", 1)
                Exit Function
            End If
            P_BlnOpenMdb = True
        End If

        ' The CREATE TABLE runs without first checking whether the table exists; if it does, the
        ' statement throws, the empty outer catch swallows it and False is returned with no
        ' message.
        Try

            'SQLを実行 TblDtZaikoCar
            Dim gCmm As New System.Data.OleDb.OleDbCommand(PnFld, PubCnDat)
            gCmm.ExecuteNonQuery()
            'INDEX設定
            Try
                ' ct_TblNM must hold the same name as the literal in the CREATE TABLE text,
                ' otherwise these statements target a different table and fail.
                gCmm = New System.Data.OleDb.OleDbCommand("ALTER TABLE " & ct_TblNM & " ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustCarIdKey)", PubCnDat)
                gCmm.ExecuteNonQuery()

                ' A second unique index on the same column as the primary key.
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX00 ON " & ct_TblNM & "(CustCarIdKey)", PubCnDat)
                gCmm.ExecuteNonQuery()

                ' Every statement in this block runs in order, so the first one that throws skips
                ' all the remaining indexes and leaves the table with only those made so far.
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX01 ON " & ct_TblNM & "(BlanchNo)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX02 ON " & ct_TblNM & "(CustomerCd)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX03 ON " & ct_TblNM & "(DateEstimate)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX04 ON " & ct_TblNM & "(DateShiire)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX05 ON " & ct_TblNM & "(DateOrder)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX06 ON " & ct_TblNM & "(DateSaled)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX07 ON " & ct_TblNM & "(DeleteFlg)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX08 ON " & ct_TblNM & "(MoveSakiBlanch)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX09 ON " & ct_TblNM & "(MoveStaDay)", PubCnDat)
                gCmm.ExecuteNonQuery()

                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX010 ON " & ct_TblNM & "(MoveEndDay)", PubCnDat)
                gCmm.ExecuteNonQuery()

                ' INDEX011 to INDEX018 cover OrderNo, the five output flags, StaffCd and
                ' GotMfCusotmerCar.
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX011 ON " & ct_TblNM & "(OrderNo)", PubCnDat)
                gCmm.ExecuteNonQuery()
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX012 ON " & ct_TblNM & "(OutFlg1)", PubCnDat)
                gCmm.ExecuteNonQuery()
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX013 ON " & ct_TblNM & "(OutFlg2)", PubCnDat)
                gCmm.ExecuteNonQuery()
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX014 ON " & ct_TblNM & "(OutFlg3)", PubCnDat)
                gCmm.ExecuteNonQuery()
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX015 ON " & ct_TblNM & "(OutFlg4)", PubCnDat)
                gCmm.ExecuteNonQuery()
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX016 ON " & ct_TblNM & "(OutFlg5)", PubCnDat)
                gCmm.ExecuteNonQuery()
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX017 ON " & ct_TblNM & "(StaffCd)", PubCnDat)
                gCmm.ExecuteNonQuery()
                gCmm = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX018 ON " & ct_TblNM & "(GotMfCusotmerCar)", PubCnDat)
                gCmm.ExecuteNonQuery()

                ' Reached only when the table and all of its key and index statements have
                ' succeeded.
                P_Ret = True

            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

        ' Closes the database only when this function opened it, whether or not the statements
        ' above succeeded.
        If P_BlnOpenMdb = True Then
            S_JetMdbCloseDataMdb()
        End If

        Return P_Ret
    End Function

End Module
