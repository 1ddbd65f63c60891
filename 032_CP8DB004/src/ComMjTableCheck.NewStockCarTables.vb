' Creates Jet database tables in the data MDB reached through PubCnDat: a wide stock-car table and
' a companion sub table, each built only when P_CheckTableUmu does not report it present, plus one
' extra index on the existing TblMfCarEtc. Every routine follows the same sequence: set a False
' result, open the data database only if PubBlnOpenModeData is False, run the DDL through
' OleDbCommand, and close the database afterwards only if the routine opened it. Each CREATE TABLE
' is followed by a primary key and indexes in a nested Try, so the result becomes True only when
' every statement succeeds. Any exception is swallowed and leaves False with no message. Option
' Strict Off lets the Object-typed table names be concatenated and passed as arguments without
' explicit conversion.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb

Partial Module ComMjTableCheck

    ''' <summary>
    ''' Returns True either when the table already exists or when the table, its primary key and all
    ''' nineteen indexes were created in this call. Example: if the table exists, the function
    ''' returns True at once and never touches the connection. If the database cannot be opened, a
    ''' message box is shown and False is returned.
    ''' </summary>
    Private Function P_007MakeTable_1() As Boolean
        '********************************************************************************
        '*     機能  : 007 在庫車両データベース作成（新在庫車両）
        '*     返り値: True  = 成功, False = 失敗
        '*     機能説明
        '*
        '*     備  考:
        '********************************************************************************

        Dim W_SQL As String
        ' Declared as Object rather than String; it works with & and as an argument only because
        ' Option Strict is Off.
        Dim W_Table As Object
        Dim W_Cmd As OleDbCommand

        W_Table = "TblDtZaikoCarNew"

        ' Set before any work so every early exit, including the Exit Function after an open
        ' error, returns False.
        P_007MakeTable_1 = False

        ' The existence check runs before the database is opened here, so when the table is
        ' already present no open or close happens in this function.
        If P_CheckTableUmu(W_Table) Then
            P_007MakeTable_1 = True
        Else

            ' The statement is built as one string of Jet SQL column definitions. Memo holds long
            ' text, Currency holds money and Char(n) holds fixed-width text. A column added later
            ' must be appended before the closing ") " at the end of the list.
            W_SQL = "CREATE TABLE " & W_Table & " ("
            ' This column has no NOT NULL or key here; it becomes the primary key only through the
            ' ALTER TABLE that runs after the CREATE succeeds.
            W_SQL = W_SQL & "CustCarIdKey Int"                      '// 顧客車両ID
            W_SQL = W_SQL & ", CustomerCd Int"                      '// 顧客コード
            W_SQL = W_SQL & ", OrderNo Int"                         '// 伝票番号
            W_SQL = W_SQL & ", ShinChuKbn Char(1)"                  '// 新中区分
            W_SQL = W_SQL & ", ShiyoKbn Char(7)"                    '// 使用区分
            W_SQL = W_SQL & ", TenkenboUmu Char(1)"                 '// 点検簿有無
            W_SQL = W_SQL & ", ShuriRekiUmu Char(1)"                '// 修理歴有無
            W_SQL = W_SQL & ", ManualUmu Char(1)"                   '// 整備手帳有無
            W_SQL = W_SQL & ", HoshoDocUmu Char(1)"                 '// 保証書有無
            ' Dates such as this one are stored as Char text rather than the Date type, so the
            ' indexes built on them later sort by string comparison, not by calendar value.
            W_SQL = W_SQL & ", DateShiire Char(10)"                 '// 仕入日付
            W_SQL = W_SQL & ", SokoKyoriShiire Char(10)"            '// 走行距離
            W_SQL = W_SQL & ", ShireKbn Char(1)"                    '// 仕入区分
            W_SQL = W_SQL & ", HoshoKbn Char(1)"                    '// 保証区分
            W_SQL = W_SQL & ", HoshoMonths Int"                     '// 保証期間
            W_SQL = W_SQL & ", HoshoKyori Int"                      '// 保証距離
            W_SQL = W_SQL & ", HoshoNashiKbn Char(1)"               '// 保証無区分
            W_SQL = W_SQL & ", SeibiNaiyo Char(50)"                 '// 整備内容
            W_SQL = W_SQL & ", SalePrice Currency"                  '// 販売価格
            W_SQL = W_SQL & ", SalePrice2 Currency"                 '// 販売価格
            W_SQL = W_SQL & ", JidoshaShutokuZei Currency"          '// 自動車取得税
            W_SQL = W_SQL & ", CarPrice Currency"                   '// 車両本体価格
            W_SQL = W_SQL & ", CarPriceKbn Char(1)"                 '// 車両本体価格計算区分
            W_SQL = W_SQL & ", SeibiHiyo Currency"                  '// 整備費用
            W_SQL = W_SQL & ", ShiresakiCd Int"                     '// 仕入先コード
            W_SQL = W_SQL & ", ShiresakiName Char(30)"              '// 仕入先名
            W_SQL = W_SQL & ", ShirePrice Currency"                 '// 仕入価格（本体＋消費税＋ヨコ持ち諸費用）
            W_SQL = W_SQL & ", ShireTax Currency"                   '// 消費税
            W_SQL = W_SQL & ", ShireTaxRitsu Double"                '// 消費税率
            W_SQL = W_SQL & ", HontaiShirePrice Currency"           '// 本体仕入価格
            W_SQL = W_SQL & ", HontaiPriceTaxKbn Char(1)"           '// 本体価格消費税区分
            W_SQL = W_SQL & ", MichokaJidoshaZei Currency"          '// 未課税自動車税
            W_SQL = W_SQL & ", UnpanHiyo Currency"                  '// 運搬費
            W_SQL = W_SQL & ", UnpanHiyoTaxKbn Char(1)"             '// 運搬費消費税区分
            W_SQL = W_SQL & ", RakusatsuRyo Currency"               '// 落札料
            W_SQL = W_SQL & ", RakusatsuRyoTaxKbn Char(1)"          '// 落札料消費税区分
            W_SQL = W_SQL & ", HokenRyo Currency"                   '// 保険料
            W_SQL = W_SQL & ", RecycleDepoMoney Currency"           '// リサイクル預託金額
            W_SQL = W_SQL & ", RecycleDepoMoneyTaxKbn Char(1)"      '// リサイクル預託金額消費税区分
            W_SQL = W_SQL & ", ConfirmDoc Memo"                     '// 確認書
            W_SQL = W_SQL & ", DateEstimate Char(10)"               '// 見積日付
            W_SQL = W_SQL & ", DateOrder Char(10)"                  '// 注文日付
            W_SQL = W_SQL & ", DateSaled Char(10)"                  '// 売上日付
            W_SQL = W_SQL & ", CarName Char(50)"                    '// 車名
            W_SQL = W_SQL & ", CarKindNm Char(50)"                  '// 車台名
            W_SQL = W_SQL & ", GradeType Char(50)"                  '// グレード・型式
            W_SQL = W_SQL & ", BodyColor Char(20)"                  '// 色
            W_SQL = W_SQL & ", Katashiki Char(100)"                 '// 車台型式
            W_SQL = W_SQL & ", GendokiKatashiki Char(40)"           '// 原動機型式
            W_SQL = W_SQL & ", Doors Int"                           '// 乗員数
            W_SQL = W_SQL & ", KatashikiNo Char(10)"                '// 型式指定番号
            W_SQL = W_SQL & ", RuibetsuNo Char(10)"                 '// 類別区分番号
            W_SQL = W_SQL & ", SoHaikiryo1 Double"                  '// 総排気量１
            W_SQL = W_SQL & ", SoHaikiryoView1 Char(50)"            '// 総排気量１表示
            W_SQL = W_SQL & ", HaikiryoUnit1 Char(40)"              '// 排気量単位
            W_SQL = W_SQL & ", SoHaikiryo2 Double"                  '// 総排気量２
            W_SQL = W_SQL & ", SoHaikiryoView2 Char(50)"            '// 総排気量２表示
            W_SQL = W_SQL & ", HaikiryoUnit2 Char(40)"              '// 排気量単位
            W_SQL = W_SQL & ", Hensokuki Char(10)"                  '// 変速機
            W_SQL = W_SQL & ", Sobihin Memo"                        '// 装備品
            W_SQL = W_SQL & ", JidoshaShubetsu Char(20)"            '// 自動車の種別
            W_SQL = W_SQL & ", Youto Char(20)"                      '// 用途
            W_SQL = W_SQL & ", JikaJigyoKbn Char(10)"               '// 自家/事業の別
            W_SQL = W_SQL & ", ShataiKeijo Char(30)"                '// 車体の形状
            W_SQL = W_SQL & ", SaidaiSekisai1 Int"                  '// 最大積載量1
            W_SQL = W_SQL & ", SaidaiSekisai2 Int"                  '// 最大積載量2
            W_SQL = W_SQL & ", sharyoSojuryo1 Int"                  '// 車両総重量1
            W_SQL = W_SQL & ", sharyoSojuryo2 Int"                  '// 車両総重量2
            W_SQL = W_SQL & ", JoshaTeiin1 Int"                     '// 乗車定員1
            W_SQL = W_SQL & ", JoshaTeiin2 Int"                     '// 乗車定員2
            W_SQL = W_SQL & ", SharyoJuryo Int"                     '// 車両重量
            W_SQL = W_SQL & ", JikuJuMaeMae Int"                    '// 前前軸重
            W_SQL = W_SQL & ", JikuJuMaeAto Int"                    '// 前後軸重
            W_SQL = W_SQL & ", JikuJuAtoMae Int"                    '// 後前軸重
            W_SQL = W_SQL & ", JikuJuAtoAto Int"                    '// 後後軸重
            W_SQL = W_SQL & ", SizeNagasa Int"                      '// 大きさ長さ
            W_SQL = W_SQL & ", SizeHaba Int"                        '// 大きさ幅
            W_SQL = W_SQL & ", SizeTakasa Int"                      '// 大きさ高さ
            W_SQL = W_SQL & ", NenryoShurui Char(40)"               '// 燃料の種類記号区分
            W_SQL = W_SQL & ", NenryoKbnNo Char(5)"                 '// 燃料消費率表示番号区分
            W_SQL = W_SQL & ", ShonenGengo Char(1)"                 '// 初年度元号
            W_SQL = W_SQL & ", ShonenNen Char(3)"                   '// 初年度年
            W_SQL = W_SQL & ", ShonenTuki Char(2)"                  '// 初年度月
            W_SQL = W_SQL & ", DateToroku Char(10)"                 '// 登録年月日
            W_SQL = W_SQL & ", ShadaiBango Char(50)"                '// 車台番号
            W_SQL = W_SQL & ", RikuunKyoku Char(10)"                '// 陸運局
            W_SQL = W_SQL & ", NumPlateNum1 Char(5)"                '// ナンバープレート(数字１）
            W_SQL = W_SQL & ", NumPlateKigo Char(2)"                '// ナンバープレート(記号）
            W_SQL = W_SQL & ", NumPlateNum2 Char(4)"                '// ナンバープレート(数字２）
            W_SQL = W_SQL & ", Gengo Char(1)"                       '// 元号
            W_SQL = W_SQL & ", Nenshiki_Keishiki Char(10)"          '// 年月式／形式
            W_SQL = W_SQL & ", DateShaken Char(10)"                 '// 有効期間の満了する日
            W_SQL = W_SQL & ", SokoKyori Char(10)"                  '// 走行距離
            W_SQL = W_SQL & ", OwnerName Memo"                      '// 所有者の氏名又は名称
            W_SQL = W_SQL & ", OwnerAddress Memo"                   '// 所有者の住所
            W_SQL = W_SQL & ", OperaterName Memo"                   '// 使用者の氏名又は名称
            W_SQL = W_SQL & ", OperaterAddress Memo"                '// 使用者の住所
            W_SQL = W_SQL & ", SiyoHonkyoti Memo"                   '// 使用の本拠の位置
            W_SQL = W_SQL & ", JidoshaShozaiti Memo"                '// 自動車の保管場所
            W_SQL = W_SQL & ", Notes Memo"                          '// 備考
            W_SQL = W_SQL & ", SecretNotes Memo"                    '// 極秘備考
            W_SQL = W_SQL & ", PictureName1 Memo"                   '// 画像ファイル名１
            W_SQL = W_SQL & ", PictureName2 Memo"                   '// 画像ファイル名２
            W_SQL = W_SQL & ", PictureName3 Memo"                   '// 画像ファイル名３
            W_SQL = W_SQL & ", PictureName4 Memo"                   '// 画像ファイル名４
            W_SQL = W_SQL & ", PictureName5 Memo"                   '// 画像ファイル名５
            W_SQL = W_SQL & ", OutFlg1 Char(1)"                     '// 表示
            W_SQL = W_SQL & ", OutFlg2 Char(1)"                     '// 表示
            W_SQL = W_SQL & ", OutFlg3 Char(1)"                     '// 表示
            W_SQL = W_SQL & ", OutFlg4 Char(1)"                     '// 表示
            W_SQL = W_SQL & ", OutFlg5 Char(1)"                     '// 表示
            ' The move dates use Char(8) while the other text dates use Char(10), so values
            ' written to them must fit eight characters.
            W_SQL = W_SQL & ", MoveStaDay Char(8)"                  '//（移動開始日付）
            W_SQL = W_SQL & ", MoveEndDay Char(8)"                  '//（移動終了日付）
            W_SQL = W_SQL & ", MoveMotoBlanch Int"                  '//（移動元営業所）
            W_SQL = W_SQL & ", MoveSakiBlanch Int"                  '//（移動先営業所）
            W_SQL = W_SQL & ", GotMfCusotmerCar Char(1)"            '//（顧客車からのデータかどうか）
            W_SQL = W_SQL & ", StaffCd Int"                 '// スタッフコード
            W_SQL = W_SQL & ", StaffName Char(40)"                  '// スタッフ名
            W_SQL = W_SQL & ", BlanchNo Int"                        '// 拠点番号
            ' Unlike the business dates above, the audit columns CreateDay and UpdateDay use the
            ' real Date type.
            W_SQL = W_SQL & ", CreateDay Date"                      '// 作成日付
            W_SQL = W_SQL & ", CreateUser Memo"                     '// 作成ログインユーザー名
            W_SQL = W_SQL & ", UpdateDay Date"                      '// 更新日付
            W_SQL = W_SQL & ", UpdateUser Memo"                     '// 更新ログインユーザー名
            W_SQL = W_SQL & ", DeleteFlg Char(1)"                   '// 削除フラグ
            W_SQL = W_SQL & ") "

            ' Records whether this call opened the database itself, so that only a connection
            ' opened here is closed at the end and a caller's open connection is left alone.
            Dim W_DatInit As Boolean

            W_DatInit = False
            ' When PubBlnOpenModeData is True, the statements below run on the already-open
            ' PubCnDat without reopening it.
            If PubBlnOpenModeData = False Then
                If P_JetMdbOpenDataMDB() = False Then
                    ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                    Exit Function
                End If
                ' Set only after a successful open; on failure the function has already exited, so
                ' nothing is closed.
                W_DatInit = True
            End If
            ' The outer Try covers CREATE TABLE and the inner Try covers the key and indexes. If
            ' CREATE fails, nothing further runs. If a later statement fails, the table stays
            ' created but the result stays False. Any later call in which P_CheckTableUmu reports
            ' the table as present returns True without adding the missing key or indexes.
            Try
                W_Cmd = New OleDbCommand(W_SQL, PubCnDat)
                W_Cmd.ExecuteNonQuery()
                Try
                    ' The primary key must come after CREATE TABLE because it is added to the
                    ' existing table. It makes CustCarIdKey unique and required.
                    W_Cmd = New OleDbCommand("ALTER TABLE " & W_Table & " ADD CONSTRAINT " & "PrimaryKey PRIMARY KEY(CustCarIdKey)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    ' A separate unique index is also built on the same CustCarIdKey column as the
                    ' primary key.
                    W_Cmd = New OleDbCommand("CREATE UNIQUE INDEX INDEX00 ON " & W_Table & "(CustCarIdKey)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    ' From here on, each statement adds one single-column, non-unique index,
                    ' INDEX01 through INDEX018. Each runs in order, and the first one that throws
                    ' stops the remaining ones.
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX01 ON " & W_Table & "(BlanchNo)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX02 ON " & W_Table & "(CustomerCd)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX03 ON " & W_Table & "(DateEstimate)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX04 ON " & W_Table & "(DateShiire)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX05 ON " & W_Table & "(DateOrder)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX06 ON " & W_Table & "(DateSaled)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX07 ON " & W_Table & "(DeleteFlg)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX08 ON " & W_Table & "(MoveSakiBlanch)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX09 ON " & W_Table & "(MoveStaDay)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    ' The two-digit suffixes continue as INDEX010 to INDEX018 rather than INDEX10,
                    ' so a new index name must not collide with this pattern.
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX010 ON " & W_Table & "(MoveEndDay)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX011 ON " & W_Table & "(OrderNo)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX012 ON " & W_Table & "(OutFlg1)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX013 ON " & W_Table & "(OutFlg2)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX014 ON " & W_Table & "(OutFlg3)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX015 ON " & W_Table & "(OutFlg4)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX016 ON " & W_Table & "(OutFlg5)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX017 ON " & W_Table & "(StaffCd)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE INDEX INDEX018 ON " & W_Table & "(GotMfCusotmerCar)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    ' Reached only when CREATE TABLE, the primary key and all index statements
                    ' have completed without an exception.
                    P_007MakeTable_1 = True
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
            ' Runs after both Try blocks whatever their outcome, so a connection opened by this
            ' function is always closed before it returns, except on the open-error exit above.
            If W_DatInit = True Then
                S_JetMdbCloseDataMdb()
            End If
        End If

    End Function

    ''' <summary>
    ''' Builds the companion table with the same existence check, open/close handling and nested Try
    ''' as the main table, and returns True on the same terms. It gets only a primary key and one
    ''' unique index.
    ''' </summary>
    Private Function P_007MakeTable_2() As Boolean
        '********************************************************************************
        '*     機能  : 007 在庫車両データベース作成（新在庫車両、他店仕入先均一価格情報サブテーブル）
        '*     返り値: True  = 成功, False = 失敗
        '*     機能説明
        '*
        '*     備  考:
        '********************************************************************************

        Dim W_SQL As String
        ' Object type for the same reason as in the main table routine; it relies on Option Strict
        ' Off.
        Dim W_Table As Object
        Dim W_Cmd As OleDbCommand

        W_Table = "TblDtZaikoCarNewSub"

        ' Initial False covers the Exit Function taken when the database cannot be opened.
        P_007MakeTable_2 = False

        If P_CheckTableUmu(W_Table) Then
            P_007MakeTable_2 = True
        Else
            ' The table is keyed by a column with the same name as the main table's key, but no
            ' foreign-key constraint is declared. The database itself therefore does not tie these
            ' rows to TblDtZaikoCarNew.
            W_SQL = "CREATE TABLE " & W_Table & " ("
            W_SQL = W_SQL & "CustCarIdKey Int"                      '// 顧客車両ID
            ' Ten repeated groups, suffixed 0 to 9, follow. Each has six columns: date, supplier
            ' code, supplier name, content, amount and tax category. Code that reads or writes
            ' them by index must keep the suffix and column order consistent.
            W_SQL = W_SQL & ", TaShireDate0 Char(10)"               '// 他店見積仕入価格0          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd0 Int"                  '// 他店見積仕入先コード0      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName0 Memo"               '// 他店見積仕入先名0          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo0 Memo"                  '// 他店見積仕入先内容0        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney0 Currency"              '// 他店見積仕入価格0          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn0 Char(1)"              '// 消費税区分0                '付加情報済み
            ' In group 1 the date column is Memo, while in every other group it is Char(10), so
            ' values read back from this slot are not padded to a fixed width.
            W_SQL = W_SQL & ", TaShireDate1 Memo"                   '// 他店見積仕入価格1          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd1 Int"                  '// 他店見積仕入先コード1      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName1 Memo"               '// 他店見積仕入先名1          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo1 Memo"                  '// 他店見積仕入先内容1        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney1 Currency"              '// 他店見積仕入価格1          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn1 Char(1)"              '// 消費税区分1                '付加情報済み
            W_SQL = W_SQL & ", TaShireDate2 Char(10)"               '// 他店見積仕入価格2          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd2 Int"                  '// 他店見積仕入先コード2      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName2 Memo"               '// 他店見積仕入先名2          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo2 Memo"                  '// 他店見積仕入先内容2        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney2 Currency"              '// 他店見積仕入価格2          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn2 Char(1)"              '// 消費税区分2                '付加情報済み
            W_SQL = W_SQL & ", TaShireDate3 Char(10)"               '// 他店見積仕入価格3          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd3 Int"                  '// 他店見積仕入先コード3      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName3 Memo"               '// 他店見積仕入先名3          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo3 Memo"                  '// 他店見積仕入先内容3        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney3 Currency"              '// 他店見積仕入価格3          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn3 Char(1)"              '// 消費税区分3                '付加情報済み
            W_SQL = W_SQL & ", TaShireDate4 Char(10)"               '// 他店見積仕入価格4          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd4 Int"                  '// 他店見積仕入先コード4      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName4 Memo"               '// 他店見積仕入先名4          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo4 Memo"                  '// 他店見積仕入先内容4        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney4 Currency"              '// 他店見積仕入価格4          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn4 Char(1)"              '// 消費税区分4                '付加情報済み
            W_SQL = W_SQL & ", TaShireDate5 Char(10)"               '// 他店見積仕入価格5          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd5 Int"                  '// 他店見積仕入先コード5     '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName5 Memo"               '// 他店見積仕入先名5          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo5 Memo"                  '// 他店見積仕入先内容5        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney5 Currency"              '// 他店見積仕入価格5          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn5 Char(1)"              '// 消費税区分5                '付加情報済み
            W_SQL = W_SQL & ", TaShireDate6 Char(10)"               '// 他店見積仕入価格6          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd6 Int"                  '// 他店見積仕入先コード6      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName6 Memo"               '// 他店見積仕入先名6          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo6 Memo"                  '// 他店見積仕入先内容6        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney6 Currency"              '// 他店見積仕入価格6          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn6 Char(1)"              '// 消費税区分6                '付加情報済み
            W_SQL = W_SQL & ", TaShireDate7 Char(10)"               '// 他店見積仕入価格7          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd7 Int"                  '// 他店見積仕入先コード7      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName7 Memo"               '// 他店見積仕入先名7          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo7 Memo"                  '// 他店見積仕入先内容7        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney7 Currency"              '// 他店見積仕入価格7          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn7 Char(1)"              '// 消費税区分7                '付加情報済み
            W_SQL = W_SQL & ", TaShireDate8 Char(10)"               '// 他店見積仕入価格8          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd8 Int"                  '// 他店見積仕入先コード8      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName8 Memo"               '// 他店見積仕入先名8          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo8 Memo"                  '// 他店見積仕入先内容8        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney8 Currency"              '// 他店見積仕入価格8          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn8 Char(1)"              '// 消費税区分8                '付加情報済み
            W_SQL = W_SQL & ", TaShireDate9 Char(10)"               '// 他店見積仕入価格9          '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiCd9 Int"                  '// 他店見積仕入先コード9      '付加情報済み
            W_SQL = W_SQL & ", TaShiresakiName9 Memo"               '// 他店見積仕入先名9          '付加情報済み
            W_SQL = W_SQL & ", TaShireNaiyo9 Memo"                  '// 他店見積仕入先内容9        '付加情報済み
            W_SQL = W_SQL & ", TaShireMoney9 Currency"              '// 他店見積仕入価格9          '付加情報済み
            W_SQL = W_SQL & ", TaShireTaxKbn9 Char(1)"              '// 消費税区分9                '付加情報済み
            ' After the ten groups come the country code and name, then five fixed-width Char(10)
            ' text columns, TextYobi1 to TextYobi5.
            W_SQL = W_SQL & ", MadeCountryCd Int"                   '// 製造国コード              '付加情報済み
            W_SQL = W_SQL & ", MadeCountryName Memo"                '// 製造国名                    '付加情報済み
            W_SQL = W_SQL & ", TextYobi1 Char(10)"
            W_SQL = W_SQL & ", TextYobi2 Char(10)"
            W_SQL = W_SQL & ", TextYobi3 Char(10)"
            W_SQL = W_SQL & ", TextYobi4 Char(10)"
            W_SQL = W_SQL & ", TextYobi5 Char(10)"
            W_SQL = W_SQL & ") "


            ' Same ownership flag as in the main routine, so the close at the end only happens
            ' when this function did the open.
            Dim W_DatInit As Boolean

            W_DatInit = False
            If PubBlnOpenModeData = False Then
                If P_JetMdbOpenDataMDB() = False Then
                    ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                    Exit Function
                End If
                W_DatInit = True
            End If
            ' If CREATE TABLE fails, the inner block never runs. If the key or index fails, the
            ' table remains but the result is False.
            Try
                W_Cmd = New OleDbCommand(W_SQL, PubCnDat)
                W_Cmd.ExecuteNonQuery()
                Try
                    ' The constraint name PrimaryKey and the index name INDEX00 repeat those of
                    ' the main table. This works because Jet index names are scoped to their
                    ' table.
                    W_Cmd = New OleDbCommand("ALTER TABLE " & W_Table & " ADD CONSTRAINT " & "PrimaryKey PRIMARY KEY(CustCarIdKey)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    W_Cmd = New OleDbCommand("CREATE UNIQUE INDEX INDEX00 ON " & W_Table & "(CustCarIdKey)", PubCnDat)
                    W_Cmd.ExecuteNonQuery()
                    ' True is set only after the table, the primary key and the unique index all
                    ' succeed.
                    P_007MakeTable_2 = True
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
            ' Closes the connection only if this function opened it, whatever the result of the
            ' DDL.
            If W_DatInit = True Then
                S_JetMdbCloseDataMdb()
            End If
        End If

    End Function

    ''' <summary>
    ''' Adds one index on GrpCd to the existing TblMfCarEtc table, with no existence check before
    ''' running. It uses the same conditional open and close as the table builders.
    ''' </summary>
    Private Function P_008AddIndex() As Boolean
        '********************************************************************************
        '*	機能: 008 TblMfCarEtcインデックス追加
        '*	返り値: True  = 成功, False = 失敗
        '*	機能説明
        '*     　　　　　　　
        '*
        '*	備　考:
        '*
        '********************************************************************************

        Dim W_DatOpen As Boolean
        Dim W_Cmd As OleDbCommand
        P_008AddIndex = False

        ' Tracks whether this call opened the data database, so that only that case leads to the
        ' close at the end.
        W_DatOpen = False
        If PubBlnOpenModeData = False Then
            ' An open failure shows the error message and exits with the False set above, and
            ' nothing is closed.
            If P_JetMdbOpenDataMDB() = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            W_DatOpen = True
        End If

        ' If CREATE INDEX throws, the Catch swallows it and the result stays False. This happens,
        ' for example, when the index already exists or TblMfCarEtc is not in the database.
        ' Repeated calls after the first success therefore return False.
        Try
            W_Cmd = New OleDbCommand("CREATE INDEX Index_GrpCd ON TblMfCarEtc(GrpCd)", PubCnDat)
            W_Cmd.ExecuteNonQuery()
            ' The command is disposed only on the success path; when ExecuteNonQuery throws, this
            ' line is skipped.
            W_Cmd.Dispose()
            P_008AddIndex = True
        Catch ex As Exception
        End Try

        ' Runs after the Try whatever its outcome, closing a connection only if it was opened
        ' above.
        If W_DatOpen = True Then
            S_JetMdbCloseDataMdb()
        End If

    End Function

End Module
