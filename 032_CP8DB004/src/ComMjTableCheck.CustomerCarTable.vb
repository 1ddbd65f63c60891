' Creates and seeds two tables in the Access data database through the shared OleDb connection
' PubCnDat. P_005MakeTable_2 builds one CREATE TABLE statement for the customer car table, runs
' it, then adds a primary key and sixteen indexes. P_006DataAdd fills TblMfCarEtc with vehicle
' classification names under group code 3100 inside one transaction, and does nothing if that
' group already has rows. Both functions open the database only when PubBlnOpenModeData says it is
' closed, and they close it afterwards only in that case. A caller that already holds the
' connection open therefore keeps it open.
Partial Module ComMjTableCheck

    ' テーブル作成（TblMfCustomerCarNew）
    '戻り値   True=正常終了/False=異常終了
    Private Function P_005MakeTable_2() As Boolean

        Dim OleDbSendCmd As System.Data.OleDb.OleDbCommand
        Dim Sql As String
        ' Stays False unless the table and every index statement succeed, so True means the whole
        ' schema was built.
        Dim Ret As Boolean = False
        ' Holds the table name that is concatenated into each ALTER TABLE and CREATE INDEX
        ' statement below. It must match the name in the CREATE TABLE text.
        Dim TblMei As Object

        ' TblMfCustomerCarNew
        TblMei = "TblMfCustomerCarNew"
        ' The column list is Access/Jet DDL: Long, Short, Double, Currency, Memo, Date and fixed
        ' Char(n). The statement is assembled in full before any database access, so building it
        ' cannot fail on the connection.
        Sql = "CREATE TABLE TblMfCustomerCarNew ("
        Sql = Sql + "CustCarIdKey" + " Long"
        Sql = Sql + ", CustomerCd" + " Long"
        Sql = Sql + ", OrderNo" + " Long"
        Sql = Sql + ", ShinChuKbn" + " Char(1)"
        Sql = Sql + ", ShireSharyoKey" + " Long"
        Sql = Sql + ", ShiyoKbn" + " Char(7)"
        Sql = Sql + ", TenknboUmu" + " Char(1)"

        Sql = Sql + ", DateNosha" + " Char(10)"
        Sql = Sql + ", SokoKyoriNosha" + " Char(10)"
        Sql = Sql + ", NoshaKbn" + " Char(1)"

        Sql = Sql + ", HoshoKbn" + " Char(1)"
        Sql = Sql + ", HoshoMonths" + " Long"
        Sql = Sql + ", HoshoKyori" + " Long"

        Sql = Sql + ", CarName" + " Char(50)"
        Sql = Sql + ", CarKindNm" + " Char(50)"
        Sql = Sql + ", GradeType" + " Char(50)"
        Sql = Sql + ", BodyColor" + " Char(20)"
        Sql = Sql + ", Katashiki" + " Char(100)"
        Sql = Sql + ", GendokiKatashiki" + " Char(40)"
        Sql = Sql + ", Doors" + " Short"
        Sql = Sql + ", KatashikiNo" + " Char(10)"
        Sql = Sql + ", RuibetsuNo" + " Char(10)"

        Sql = Sql + ", SoHaikiryo1" + " Double"
        Sql = Sql + ", SoHaikiryoView1" + " Char(50)"
        Sql = Sql + ", HaikiryoUnit1" + " Char(40)"
        Sql = Sql + ", SoHaikiryo2" + " Double"
        Sql = Sql + ", SoHaikiryoView2" + " Char(50)"
        Sql = Sql + ", HaikiryoUnit2" + " Char(40)"
        Sql = Sql + ", Hensokuki" + " Char(10)"

        ' Memo columns hold long free text. Fields limited to 255 characters or fewer use Char(n)
        ' instead.
        Sql = Sql + ", Sobihin" + " Memo"
        Sql = Sql + ", JidoshaShubetsu" + " Char(20)"
        Sql = Sql + ", Youto" + " Char(20)"
        Sql = Sql + ", JikaJigyoKbn" + " Char(10)"
        Sql = Sql + ", ShataiKeijo" + " Char(30)"

        Sql = Sql + ", SaidaiSekisai1" + " Long"
        Sql = Sql + ", SaidaiSekisai2" + " Long"
        Sql = Sql + ", sharyoSojuryo1" + " Long"
        Sql = Sql + ", sharyoSojuryo2" + " Long"
        Sql = Sql + ", JoshaTeiin1" + " Long"
        Sql = Sql + ", JoshaTeiin2" + " Long"
        Sql = Sql + ", SharyoJuryo" + " Long"

        Sql = Sql + ", JikuJuMaeMae" + " Long"
        Sql = Sql + ", JikuJuMaeAto" + " Long"
        Sql = Sql + ", JikuJuAtoMae" + " Long"
        Sql = Sql + ", JikuJuAtoAto" + " Long"
        Sql = Sql + ", SizeNagasa" + " Long"
        Sql = Sql + ", SizeHaba" + " Long"
        Sql = Sql + ", SizeTakasa" + " Long"
        Sql = Sql + ", NenryoShurui" + " Char(40)"
        Sql = Sql + ", NenryoKbnNo" + " Char(5)"

        Sql = Sql + ", ShonenGengo" + " Char(1)"
        Sql = Sql + ", ShonenNen" + " Char(3)"
        Sql = Sql + ", ShonenTuki" + " Char(2)"
        Sql = Sql + ", DateToroku" + " Char(10)"
        Sql = Sql + ", ShadaiBango" + " Char(50)"
        Sql = Sql + ", RikuunKyoku" + " Char(10)"
        Sql = Sql + ", NumPlateNum1" + " Char(5)"
        Sql = Sql + ", NumPlateKigo" + " Char(2)"
        Sql = Sql + ", NumPlateNum2" + " Char(4)"
        Sql = Sql + ", Gengo" + " Char(1)"
        Sql = Sql + ", Nenshiki_Keishiki" + " Char(10)"
        Sql = Sql + ", DateShaken" + " Char(10)"
        Sql = Sql + ", SokoKyori" + " Char(10)"
        Sql = Sql + ", OwnerName" + " Memo"
        Sql = Sql + ", OwnerAddress" + " Memo"
        Sql = Sql + ", OperaterName" + " Memo"
        Sql = Sql + ", OperaterAddress" + " Memo"
        Sql = Sql + ", SiyoHonkyoti" + " Memo"
        Sql = Sql + ", JidoshaShozaiti" + " Memo"
        Sql = Sql + ", Notes" + " Memo"

        Sql = Sql + ", NiniHokenShurui" + " Char(40)"
        Sql = Sql + ", NiniHokenSharyoMensekiKin" + " Currency"
        Sql = Sql + ", NiniHokenSharyoShurui" + " Long"
        Sql = Sql + ", NiniHokenSharyoKin" + " Currency"
        Sql = Sql + ", NiniHokenGenteiShurui" + " Char(40)"
        Sql = Sql + ", NiniHokenTaijinKbn" + " Char(10)"
        Sql = Sql + ", NiniHokenTaijinShurui" + " Long"
        Sql = Sql + ", NiniHokenTaijinKin" + " Currency"
        Sql = Sql + ", NiniHokenTaibutsuKbn" + " Char(10)"
        Sql = Sql + ", NiniHokenTaibutsuMensekiKin" + " Currency"
        Sql = Sql + ", NiniHokenTaibutsuShurui" + " Long"
        Sql = Sql + ", NiniHokenTaibutsuKin" + " Currency"
        Sql = Sql + ", NiniHokenTojoshaShurui" + " Long"
        Sql = Sql + ", NiniHokenTojoshaKin" + " Currency"
        Sql = Sql + ", NiniHokenKin" + " Currency"

        Sql = Sql + ", NiniHokenCompany" + " Memo"
        Sql = Sql + ", NiniHokenShoshoNo" + " Char(20)"
        Sql = Sql + ", NiniHokenSta" + " Char(10)"
        Sql = Sql + ", NiniHokenEnd" + " Char(10)"
        Sql = Sql + ", NiniHokenNotes" + " Memo"

        Sql = Sql + ", JibaisekiCompany" + " Memo"
        Sql = Sql + ", JibaisekiShoshoNo" + " Char(20)"
        Sql = Sql + ", JibaisekiSta" + " Char(10)"
        Sql = Sql + ", JibaisekiEnd" + " Char(10)"
        Sql = Sql + ", JibaisekiNotes" + " Char(255)"

        Sql = Sql + ", SecretNotes" + " Memo"
        Sql = Sql + ", PictureName1" + " Memo"
        Sql = Sql + ", PictureName2" + " Memo"
        Sql = Sql + ", PictureName3" + " Memo"
        Sql = Sql + ", PictureName4" + " Memo"
        Sql = Sql + ", PictureName5" + " Memo"

        Sql = Sql + ", TextYobi1" + " Char(10)"
        Sql = Sql + ", TextYobi2" + " Char(10)"
        Sql = Sql + ", TextYobi3" + " Char(10)"
        Sql = Sql + ", TextYobi4" + " Char(10)"
        Sql = Sql + ", TextYobi5" + " Char(10)"
        Sql = Sql + ", OutFlg1" + " Char(1)"
        Sql = Sql + ", OutFlg2" + " Char(1)"
        Sql = Sql + ", OutFlg3" + " Char(1)"
        Sql = Sql + ", OutFlg4" + " Char(1)"
        Sql = Sql + ", OutFlg5" + " Char(1)"

        Sql = Sql + ", CreateDay" + " Date"
        Sql = Sql + ", CreateUser" + " Memo"
        Sql = Sql + ", UpdateDay" + " Date"
        Sql = Sql + ", UpdateUser" + " Memo"
        Sql = Sql + ", DeleteFlg" + " Char(1)"

        ' Closes the column list. Any new column must be appended before this line, with a leading
        ' comma like the others.
        Sql = Sql + ") "

        ' Records whether this function opened the database itself, so it only closes a connection
        ' it owns.
        Dim pErr_AccdbClose_SW As Boolean = False

        '　DataBaseオープン対応
        ' 処理前にデータベースが閉じている場合はOPENする
        If PubBlnOpenModeData = False Then
            '　データベースオープン
            If Not P_JetMdbOpenDataMDB() Then
                ' Returns False without reaching the close step, because nothing was opened.
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo Proc_End
            Else
                pErr_AccdbClose_SW = True
            End If
        End If

        ' Every exception in either Try block is swallowed, so the caller sees only the Boolean
        ' result. For example, if the table already exists, CREATE TABLE throws and the function
        ' returns False without showing a message.
        Try
            '　テーブル作成
            OleDbSendCmd = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
            Call OleDbSendCmd.ExecuteNonQuery()

            ' The index statements run only after CREATE TABLE succeeded. If one of them fails,
            ' the table stays in the database but Ret remains False.
            Try

                ' インデックス
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("ALTER TABLE " & TblMei & " ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustCarIdKey)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX00 ON " & TblMei & "(CustCarIdKey)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX01 ON " & TblMei & "(CustomerCd)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX02 ON " & TblMei & "(DateNosha)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()

                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX03 ON " & TblMei & "(DeleteFlg)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()

                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX04 ON " & TblMei & "(NiniHokenEnd)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX05 ON " & TblMei & "(JibaisekiEnd)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()

                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX06 ON " & TblMei & "(JibaisekiShoshoNo)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()

                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX07 ON " & TblMei & "(NiniHokenSta)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX08 ON " & TblMei & "(JibaisekiSta)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()

                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX09 ON " & TblMei & "(OrderNo)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()

                ' Index names continue as INDEX010 to INDEX015 and never reuse INDEX01, so each
                ' name stays distinct within the table.
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX010 ON " & TblMei & "(OutFlg1)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX011 ON " & TblMei & "(OutFlg2)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX012 ON " & TblMei & "(OutFlg3)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX013 ON " & TblMei & "(OutFlg4)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()
                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX014 ON " & TblMei & "(OutFlg5)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()

                OleDbSendCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX015 ON " & TblMei & "(NiniHokenShoshoNo)", PubCnDat)
                Call OleDbSendCmd.ExecuteNonQuery()

                ' Reached only when all seventeen index and constraint statements completed
                ' without an exception.
                Ret = True

            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try


        ' データベースＣＬＯＳＥ
        If pErr_AccdbClose_SW = True Then
            ' Runs whether the build succeeded or failed, as long as this function did the
            ' opening.
            Call S_JetMdbCloseDataMdb()
        End If

Proc_End:

        Return Ret

    End Function

    ' データ登録（TblMfCarEtc  乗車定員10人以下の乗用自動車,貨物自動車,乗車定員11人以上の乗合自動車,特殊用途自動車,大型特殊自動車）
    ' 戻り値   True=正常終了/False=異常終了
    Private Function P_006DataAdd() As Boolean

        Dim OleDbTrans As System.Data.OleDb.OleDbTransaction
        Dim OleDbSendCmd As System.Data.OleDb.OleDbCommand
        Dim Ret As Boolean = False
        Dim Sql As String
        Dim SqlIns As String
        Dim Where As String

        Dim rtnCd As Boolean
        Dim I As Integer
        Dim J As Integer
        Dim SORT_ID As Integer

        Dim DbName As String

        ' Row index 1 to 5 matches ArrCarBaig(I - 1), and row 0 is never read. Column index 0 to
        ' 1000 is the position within that category, so the loop below can insert at most 1001
        ' names per category.
        Dim SyokiData(5, 1000) As String

        Dim ArrCarBaig() As String
        Dim ArrCarType() As String
        Dim ArrCarShape() As String
        Dim ArrCarDriveKbn() As String
        Dim ArrCarSpecial() As String
        Dim ArrCarBigSpecial() As String

        ' True only when this function opened the database, which decides whether it closes it
        ' again on every exit path.
        Dim pErr_AccdbClose_SW As Boolean = False

        Ret = False
        pErr_AccdbClose_SW = False

        '　DataBaseオープン対応
        ' 処理前にデータベースが閉じている場合はOPENする
        If PubBlnOpenModeData = False Then
            '　データベースオープン
            If Not P_JetMdbOpenDataMDB() Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo Proc_End
            Else
                pErr_AccdbClose_SW = True
            End If
        End If


        ' 登録済か否かのチェック
        Where = "WHERE GrpCd= " & 3100 & " "
        ' Seeding happens once: if any row with GrpCd 3100 exists, the function skips to
        ' Proc_Close and still returns True.
        If P_GetRecCount("TblMfCarEtc", Where) > 0 Then
            GoTo Proc_Close
        End If

        ' The five category names. Each one is stored as Name2 on every row taken from the
        ' matching SyokiData row.
        ArrCarBaig = "乗車定員10人以下の乗用自動車,貨物自動車,乗車定員11人以上の乗合自動車,特殊用途自動車,大型特殊自動車".Split(","c)

        ArrCarType = "箱型,幌型,ステーションワゴン,オートバイ,側車付オートバイ,三輪箱型,三輪幌型".Split(","c)
        ArrCarShape = "ボンネット,キャブオーバ,バン,ダンプ,ピックアップ,三輪トラック,三輪ダンプ,三輪バン,トラクタ,三輪トラクタ,ボンネット(トラクタ),キャブオーバ(トラクタ),バン(トラクタ),ダンプ(トラクタ),三輪トラック(トラクタ),三輪バン(トラクタ),セミトレーラ,フルトレーラ,ドリー付トレーラ,バンセミトレーラ,バンフルトレーラ,ドリー付バントレーラ,バンセミトレーラ,バンフルトレーラ,ドリー付バンドレーラ,ダンプセミトレーラ,ダンプフルトレーラ,コンテナセミトレーラ,コンテナフルトレーラ,コンテナ専用車,コンテナ専用車(トラクタ),荷台昇降車,脱着装置付コンテナ専用車".Split(","c)
        ArrCarDriveKbn = "ボンネット,キャブオーバ,リヤーエンジン,アンダーフロア".Split(","c)

        ArrCarSpecial = "救急車,消防車,警察車,臓器移植用緊急輸送車,保線作業車,検察庁車,緊急警備車,防衛省車,電波監視車,公共応急作業車,護送車,血液輸送車,交通事故調査用緊急車,給水車,医療防疫車,採血車,軌道兼用車,図書館車,郵便車,移動電話車,路上試験車,教習車,霊柩車,広報車,放送中継車,理容・美容車,粉粒体運搬車,粉粒体運搬車(トラクタ),タンク車,現金輸送車,アスファルト運搬車,コンクリートミキサー車,冷蔵冷凍車,冷蔵冷凍車(トラクタ),活魚運搬車,保温車,販売車,散水車,塵芥車,糞尿車,ボートトレーラ,オートバイトレーラ,スノーモービルトレーラ,患者輸送車,車いす移動車,消毒車,寝具乾燥車,入浴車,ボイラー車,検査測定車,穴掘建柱車,ウインチ車,クレーン車,くい打車,コンクリート作業車,コンベア車,道路作業車,梯子車,ポンプ車,コンプレッサー車,農業作業車,クレーン用台車,空港作業車,構内作業車,工作車,工業作業車,レッカー車,写真撮影車,事務室車,加工車,食堂車,清掃車,電気作業車,電源車,照明車,架線修理車,高所作業車,キャンピング車,放送宣伝車,キャンピングトレーラ".Split(","c)
        ArrCarBigSpecial = "ショベル・ローダ,タイヤ・ローラ,ロード・ローラ,グレーダ,ロード・スタビライザ,スクレーパ,ロータリ除雪自動車,アスファルト・フィニッシャ,タイヤ・ドーザ,モータ・スイーパ,ダンパ,ホイール・ハンマ,ホイール・ブレーカ,フォーク・リフト,フォーク・ローダ,ホイール・クレーン,ストラドル・キャリア,ターレット式構内運搬自動車,雪上車,林内作業車,原野作業車,ホイール・キャリア,草刈作業車,農耕トラクタ,農業用薬剤散布車,刈取脱穀作業車,田植機,ポール・トレーラ".Split(","c)
        ' Blanks every cell first, so the insert loop stops at the first position past the end of
        ' each list.
        For I = 0 To 5
            For J = 0 To 1000
                SyokiData(I, J) = ""
            Next
        Next
        ' Copies each list into its own row of SyokiData: types in row 1, shapes in row 2, drive
        ' types in row 3, special purpose vehicles in row 4 and large special vehicles in row 5.
        For I = 0 To UBound(ArrCarType)
            SyokiData(1, I) = ArrCarType(I)
        Next
        For I = 0 To UBound(ArrCarShape)
            SyokiData(2, I) = ArrCarShape(I)
        Next
        For I = 0 To UBound(ArrCarDriveKbn)
            SyokiData(3, I) = ArrCarDriveKbn(I)
        Next
        For I = 0 To UBound(ArrCarSpecial)
            SyokiData(4, I) = ArrCarSpecial(I)
        Next
        For I = 0 To UBound(ArrCarBigSpecial)
            SyokiData(5, I) = ArrCarBigSpecial(I)
        Next

        ' Fixed column list shared by every insert. The per-row values are appended in the same
        ' order further down.
        SqlIns = "INSERT INTO TblMfCarEtc"
        SqlIns = SqlIns & " ("
        SqlIns = SqlIns & "GrpCd, "
        SqlIns = SqlIns & "DtlKey, "
        SqlIns = SqlIns & "Name1, "
        SqlIns = SqlIns & "Name2, "
        SqlIns = SqlIns & "Kingaku, "
        SqlIns = SqlIns & "Suryo, "
        SqlIns = SqlIns & "YobiDbl, "
        SqlIns = SqlIns & "SORT_ID, "
        SqlIns = SqlIns & "CreateDay, "
        SqlIns = SqlIns & "CreateUser, "
        SqlIns = SqlIns & "UpdateDay, "
        SqlIns = SqlIns & "UpdateUser, "
        SqlIns = SqlIns & "DeleteFlg) "
        SqlIns = SqlIns & "values ("

        ' Cleared here so that the error message in the Catch block shows the last statement
        ' attempted, or nothing if none was built.
        Sql = ""
        '  データベースアクセス　トランザクション開始
        OleDbTrans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        Try
            ' Each category gets its own block of sort numbers so that rows group by category when
            ' ordered by SORT_ID.
            For I = 1 To 5
                Select Case I
                    Case 1
                        ' Category 1 starts at 0 and later categories start at (I - 1) * 1000.
                        ' Because the counter is incremented before use, the first row gets 1,
                        ' 1001, 2001, 3001 or 4001. For example, the four drive types in row 3 get
                        ' 2001 to 2004.
                        SORT_ID = 0
                    Case Else
                        SORT_ID = (I - 1) * 1000
                End Select
                rtnCd = False
                J = 0
                Do While Not rtnCd
                    ' Appending a space before Trim turns an empty cell into "", so this is an
                    ' emptiness test. The first empty cell ends the current category.
                    If Trim(SyokiData(I, J) & Space(1)) <> "" Then
                        DbName = 3100 & ", "
                        ' The same incremented value is written to both DtlKey and SORT_ID, so
                        ' within group 3100 the key and the sort order are identical.
                        SORT_ID = SORT_ID + 1
                        DbName = DbName & SORT_ID & ", "

                        ' 項目名
                        DbName = DbName & "'" & MjComStringProc.P_GetForDbSetString(SyokiData(I, J)) & "', "
                        ' 項目名1
                        DbName = DbName & "'" & MjComStringProc.P_GetForDbSetString(ArrCarBaig(I - 1)) & "', "

                        ' 金額、数量、予備
                        DbName = DbName & "0,0,0, "

                        ' SORT_ID
                        DbName = DbName & SORT_ID & ", "

                        '作成日、作成者、更新日、更新者、削除FLG
                        DbName = DbName & "'" & P_GetDayOfNow(1) & "', "
                        ' The user id and each text value pass through P_GetForDbSetString before
                        ' being placed inside single quotes in the literal SQL.
                        DbName = DbName & "'" & MjComStringProc.P_GetForDbSetString(PubStrUserId) & "', "
                        DbName = DbName & "'" & P_GetDayOfNow(1) & "', "
                        DbName = DbName & "'" & MjComStringProc.P_GetForDbSetString(PubStrUserId) & "', "
                        ' Every seeded row is stored as not deleted, with DeleteFlg '0'.
                        DbName = DbName & "'" & "0" & "'"

                        ' 追加SQL分の値
                        DbName = DbName & ")"


                        Sql = SqlIns & DbName
                        OleDbSendCmd = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
                        ' Enlisting every insert in OleDbTrans makes the seed all-or-nothing:
                        ' either every category is inserted, or none is.
                        OleDbSendCmd.Transaction = OleDbTrans
                        Call OleDbSendCmd.ExecuteNonQuery()
                        OleDbSendCmd.Dispose()
                        J = J + 1
                        ' Stops after column 1000 has been used, so the loop never reads past the
                        ' SyokiData bound even if a list had more than 1001 entries.
                        If J > 1000 Then
                            rtnCd = True
                        End If
                    Else
                        rtnCd = True
                    End If
                Loop
            Next

            '  データベースアクセス　トランザクション実行
            OleDbTrans.Commit()

        Catch ex As Exception

            ' Undoes every insert made so far, so a failure leaves group 3100 empty and the next
            ' call will try the whole seed again.
            OleDbTrans.Rollback()

            ' Shows the exception text together with the failing INSERT statement, because Sql
            ' still holds it.
            Call S_MsgBox(ex.Message.ToString() & vbCrLf & "P_Update_MdbVersion Error" & vbCrLf & Sql, "S", 1)

            ' The error path closes the database here because it jumps to Proc_End, which skips
            ' the close at Proc_Close.
            If pErr_AccdbClose_SW = True Then
                Call S_JetMdbCloseDataMdb()
            End If

            GoTo Proc_End

        End Try

' Reached both after a successful commit and when the group already existed. Both cases count as
' success.
Proc_Close:

        ' データベースクローズ
        If pErr_AccdbClose_SW = True Then
            Call S_JetMdbCloseDataMdb()
        End If

        Ret = True

Proc_End:

        ' False only when opening the database failed or an insert threw an exception.
        Return Ret

    End Function

End Module
