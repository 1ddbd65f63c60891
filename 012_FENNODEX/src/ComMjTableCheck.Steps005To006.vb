' Two setup steps for the data database. The first creates the TblMfCustomerCarNew table with its
' primary key and indexes. The second fills TblMfCarEtc with fixed rows under GrpCd 3100, but only
' when that group has no rows yet. Both use the same connection pattern: if PubBlnOpenModeData is
' False they open the data MDB with P_JetMdbOpenDataMDB, record that in opFlg, and close it with
' S_JetMdbCloseDataMdb only in that case, so a caller that already has PubCnDat open keeps it
' open. Each reports its outcome only through its Boolean result.
Option Strict Off
Option Explicit On

Partial Module ComMjTableCheck

    ''' <summary>
    ''' Creates TblMfCustomerCarNew with Jet DDL, then adds its primary key and sixteen indexes.
    ''' Returns True only when the CREATE TABLE and every index statement succeed. Any exception is
    ''' swallowed and leaves the result False, so an existing table makes the whole call return
    ''' False without touching that table.
    ''' </summary>
    Private Function P_005MakeTable_2() As Boolean
        'カーリストテーブル（機能拡張のため）
        Dim opFlg As Boolean

        ' The result starts False, so every early exit reports failure unless the final step is
        ' reached.
        P_005MakeTable_2 = False

        Dim myCmd As System.Data.OleDb.OleDbCommand
        ' Table name used by the ALTER and CREATE INDEX statements. The CREATE TABLE text below
        ' spells the name out separately, so both must be changed together if the table is
        ' renamed.
        Dim PrmStrTblNm As Object = "TblMfCustomerCarNew"
        Dim StrSQL As String

        StrSQL = "CREATE TABLE TblMfCustomerCarNew ("

        ' CustCarIdKey is the column that later becomes the primary key and the unique INDEX00.
        StrSQL = StrSQL & "CustCarIdKey Long"
        StrSQL = StrSQL & ", CustomerCd Long"
        StrSQL = StrSQL & ", OrderNo Long"
        StrSQL = StrSQL & ", ShinChuKbn Char(1)"
        StrSQL = StrSQL & ", ShireSharyoKey Long"
        StrSQL = StrSQL & ", ShiyoKbn Char(7)"
        StrSQL = StrSQL & ", TenknboUmu Char(1)"
        StrSQL = StrSQL & ", DateNosha Char(10)"
        StrSQL = StrSQL & ", SokoKyoriNosha Char(10)"
        StrSQL = StrSQL & ", NoshaKbn Char(1)"
        StrSQL = StrSQL & ", HoshoKbn Char(1)"
        StrSQL = StrSQL & ", HoshoMonths Long"
        StrSQL = StrSQL & ", HoshoKyori Long"
        StrSQL = StrSQL & ", CarName Char(50)"
        StrSQL = StrSQL & ", CarKindNm Char(50)"
        StrSQL = StrSQL & ", GradeType Char(50)"
        StrSQL = StrSQL & ", BodyColor Char(20)"
        StrSQL = StrSQL & ", Katashiki Char(100)"
        StrSQL = StrSQL & ", GendokiKatashiki Char(40)"
        StrSQL = StrSQL & ", Doors Short"
        StrSQL = StrSQL & ", KatashikiNo Char(10)"
        StrSQL = StrSQL & ", RuibetsuNo Char(10)"
        StrSQL = StrSQL & ", SoHaikiryo1 Double" '小数点以下二桁有り
        StrSQL = StrSQL & ", SoHaikiryoView1 Char(50)"
        StrSQL = StrSQL & ", HaikiryoUnit1 Char(40)"
        StrSQL = StrSQL & ", SoHaikiryo2 Double" '小数点以下二桁有り
        StrSQL = StrSQL & ", SoHaikiryoView2 Char(50)"
        StrSQL = StrSQL & ", HaikiryoUnit2 Char(40)"
        StrSQL = StrSQL & ", Hensokuki Char(10)"
        StrSQL = StrSQL & ", Sobihin Memo"
        StrSQL = StrSQL & ", JidoshaShubetsu Char(20)"
        StrSQL = StrSQL & ", Youto Char(20)"
        StrSQL = StrSQL & ", JikaJigyoKbn Char(10)"
        StrSQL = StrSQL & ", ShataiKeijo Char(30)"
        StrSQL = StrSQL & ", SaidaiSekisai1 Long"
        StrSQL = StrSQL & ", SaidaiSekisai2 Long"
        StrSQL = StrSQL & ", sharyoSojuryo1 Long"
        StrSQL = StrSQL & ", sharyoSojuryo2 Long"
        StrSQL = StrSQL & ", JoshaTeiin1 Long"
        StrSQL = StrSQL & ", JoshaTeiin2 Long"
        StrSQL = StrSQL & ", SharyoJuryo Long"
        StrSQL = StrSQL & ", JikuJuMaeMae Long"
        StrSQL = StrSQL & ", JikuJuMaeAto Long"
        StrSQL = StrSQL & ", JikuJuAtoMae Long"
        StrSQL = StrSQL & ", JikuJuAtoAto Long"
        StrSQL = StrSQL & ", SizeNagasa Long"
        StrSQL = StrSQL & ", SizeHaba Long"
        StrSQL = StrSQL & ", SizeTakasa Long"
        StrSQL = StrSQL & ", NenryoShurui Char(40)"
        StrSQL = StrSQL & ", NenryoKbnNo Char(5)"
        StrSQL = StrSQL & ", ShonenGengo Char(1)"
        StrSQL = StrSQL & ", ShonenNen Char(3)"
        StrSQL = StrSQL & ", ShonenTuki Char(2)"
        StrSQL = StrSQL & ", DateToroku Char(10)"
        StrSQL = StrSQL & ", ShadaiBango Char(50)"
        StrSQL = StrSQL & ", RikuunKyoku Char(10)"
        StrSQL = StrSQL & ", NumPlateNum1 Char(5)"
        StrSQL = StrSQL & ", NumPlateKigo Char(2)"
        StrSQL = StrSQL & ", NumPlateNum2 Char(4)"
        StrSQL = StrSQL & ", Gengo Char(1)"
        StrSQL = StrSQL & ", Nenshiki_Keishiki Char(10)"
        StrSQL = StrSQL & ", DateShaken Char(10)"
        StrSQL = StrSQL & ", SokoKyori Char(10)"
        StrSQL = StrSQL & ", OwnerName Memo"
        StrSQL = StrSQL & ", OwnerAddress Memo"
        StrSQL = StrSQL & ", OperaterName Memo"
        StrSQL = StrSQL & ", OperaterAddress Memo"
        StrSQL = StrSQL & ", SiyoHonkyoti Memo"
        StrSQL = StrSQL & ", JidoshaShozaiti Memo"
        StrSQL = StrSQL & ", Notes Memo"
        StrSQL = StrSQL & ", NiniHokenShurui Char(40)"
        ' Currency columns hold the monetary amounts; the Shurui columns beside them are stored as
        ' Long.
        StrSQL = StrSQL & ", NiniHokenSharyoMensekiKin Currency"
        StrSQL = StrSQL & ", NiniHokenSharyoShurui Long"
        StrSQL = StrSQL & ", NiniHokenSharyoKin Currency"
        StrSQL = StrSQL & ", NiniHokenGenteiShurui Char(40)"
        StrSQL = StrSQL & ", NiniHokenTaijinKbn Char(10)"
        StrSQL = StrSQL & ", NiniHokenTaijinShurui Long"
        StrSQL = StrSQL & ", NiniHokenTaijinKin Currency"
        StrSQL = StrSQL & ", NiniHokenTaibutsuKbn Char(10)"
        StrSQL = StrSQL & ", NiniHokenTaibutsuMensekiKin Currency"
        StrSQL = StrSQL & ", NiniHokenTaibutsuShurui Long"
        StrSQL = StrSQL & ", NiniHokenTaibutsuKin Currency"
        StrSQL = StrSQL & ", NiniHokenTojoshaShurui Long"
        StrSQL = StrSQL & ", NiniHokenTojoshaKin Currency"
        StrSQL = StrSQL & ", NiniHokenKin Currency"
        StrSQL = StrSQL & ", NiniHokenCompany Memo"
        StrSQL = StrSQL & ", NiniHokenShoshoNo Char(20)"
        StrSQL = StrSQL & ", NiniHokenSta Char(10)"
        StrSQL = StrSQL & ", NiniHokenEnd Char(10)"
        StrSQL = StrSQL & ", NiniHokenNotes Memo"
        StrSQL = StrSQL & ", JibaisekiCompany Memo"
        StrSQL = StrSQL & ", JibaisekiShoshoNo Char(20)"
        StrSQL = StrSQL & ", JibaisekiSta Char(10)"
        StrSQL = StrSQL & ", JibaisekiEnd Char(10)"
        StrSQL = StrSQL & ", JibaisekiNotes Char(255)"
        StrSQL = StrSQL & ", SecretNotes Memo"
        StrSQL = StrSQL & ", PictureName1 Memo"
        StrSQL = StrSQL & ", PictureName2 Memo"
        StrSQL = StrSQL & ", PictureName3 Memo"
        StrSQL = StrSQL & ", PictureName4 Memo"
        StrSQL = StrSQL & ", PictureName5 Memo"
        StrSQL = StrSQL & ", TextYobi1 Char(10)"
        StrSQL = StrSQL & ", TextYobi2 Char(10)"
        StrSQL = StrSQL & ", TextYobi3 Char(10)"
        StrSQL = StrSQL & ", TextYobi4 Char(10)"
        StrSQL = StrSQL & ", TextYobi5 Char(10)"
        StrSQL = StrSQL & ", OutFlg1 Char(1)"
        StrSQL = StrSQL & ", OutFlg2 Char(1)"
        StrSQL = StrSQL & ", OutFlg3 Char(1)"
        StrSQL = StrSQL & ", OutFlg4 Char(1)"
        StrSQL = StrSQL & ", OutFlg5 Char(1)"
        StrSQL = StrSQL & ", CreateDay Date"
        StrSQL = StrSQL & ", CreateUser Memo"
        StrSQL = StrSQL & ", UpdateDay Date"
        StrSQL = StrSQL & ", UpdateUser Memo"
        StrSQL = StrSQL & ", DeleteFlg Char(1)"
        StrSQL = StrSQL & ") "

        ' opFlg records whether this call opened the connection, so that only this call closes it.
        opFlg = False

        ' Opens the data MDB only when it is not already open; a failed open shows a message and
        ' returns False without any close.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo STP_END
            End If
            opFlg = True
        End If

        ' The outer Try covers CREATE TABLE. If it throws, for example because the table already
        ' exists, no index statement runs.
        Try
            myCmd = New System.Data.OleDb.OleDbCommand(StrSQL, PubCnDat)
            myCmd.ExecuteNonQuery()

            '---index
            Try
                ' The primary key constraint is added after creation, on the same connection and
                ' outside any transaction, so each statement takes effect on its own.
                myCmd = New System.Data.OleDb.OleDbCommand("ALTER TABLE " & PrmStrTblNm & " ADD CONSTRAINT PrimaryKey PRIMARY KEY(CustCarIdKey)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX00 ON " & PrmStrTblNm & "(CustCarIdKey)", PubCnDat)
                myCmd.ExecuteNonQuery()

                ' The indexes run one after another. If one fails, the ones after it are skipped,
                ' while the table and the indexes already built stay in place.
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX01 ON " & PrmStrTblNm & "(CustomerCd)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX02 ON " & PrmStrTblNm & "(DateNosha)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX03 ON " & PrmStrTblNm & "(DeleteFlg)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX04 ON " & PrmStrTblNm & "(NiniHokenEnd)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX05 ON " & PrmStrTblNm & "(JibaisekiEnd)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX06 ON " & PrmStrTblNm & "(JibaisekiShoshoNo)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX07 ON " & PrmStrTblNm & "(NiniHokenSta)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX08 ON " & PrmStrTblNm & "(JibaisekiSta)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX09 ON " & PrmStrTblNm & "(OrderNo)", PubCnDat)
                myCmd.ExecuteNonQuery()

                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX010 ON " & PrmStrTblNm & "(OutFlg1)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX011 ON " & PrmStrTblNm & "(OutFlg2)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX012 ON " & PrmStrTblNm & "(OutFlg3)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX013 ON " & PrmStrTblNm & "(OutFlg4)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX014 ON " & PrmStrTblNm & "(OutFlg5)", PubCnDat)
                myCmd.ExecuteNonQuery()
                myCmd = New System.Data.OleDb.OleDbCommand("CREATE INDEX INDEX015 ON " & PrmStrTblNm & "(NiniHokenShoshoNo)", PubCnDat)
                myCmd.ExecuteNonQuery()

                ' Reached only after all seventeen key and index statements have run without an
                ' exception.
                P_005MakeTable_2 = True
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try

        ' Closes the connection only if this call opened it, whether the DDL succeeded or failed.
        If opFlg = True Then
            Call S_JetMdbCloseDataMdb()
        End If

STP_END:

    End Function

    ''' <summary>
    ''' Seeds TblMfCarEtc with group 3100 when the group is empty. Each of five name lists becomes a
    ''' block of rows with its own DtlKey range, and each row carries its list's category name in
    ''' Name2. All inserts share one transaction, so a failure leaves no partial group. Returns True
    ''' both after seeding and when rows already exist. Returns False if the database cannot be
    ''' opened or any insert fails.
    ''' </summary>
    Private Function P_006DataAdd() As Boolean
        '[DataAdd]
        Dim opFlg As Boolean
        Dim whereCondSTR As String
        Dim strSQL As String
        ' Row i (1 to 5) holds list i, and column j holds the j-th name. The 1001 columns set the
        ' upper bound that the insert loop checks.
        Dim ArrCarEtcStr(5, 1000) As String
        Dim ArryCarKind() As String
        Dim ArryCar1() As String
        Dim ArryCar2() As String
        Dim ArryCar3() As String
        Dim ArryCar4() As String
        Dim ArryCar5() As String
        Dim i, j As Integer
        Dim ins_DtlKey As Integer
        Dim TrnObj As System.Data.OleDb.OleDbTransaction
        Dim myCmd As System.Data.OleDb.OleDbCommand
        Dim ex As Exception
        Dim ins_sql As String
        Dim ins_values As String
        Dim editregistflg As Boolean

        P_006DataAdd = False

        opFlg = False

        ' Same open-if-needed pattern as the table step, tracked by opFlg.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo STP_END
            End If
            opFlg = True
        End If

        whereCondSTR = "WHERE GrpCd= " & 3100 & " "
        ' Seeding runs only when the group-3100 count is zero or less, so a repeated call inserts
        ' nothing and still reaches the True result.
        If 0 >= P_GetRecCount("TblMfCarEtc", whereCondSTR) Then
            ' Five comma-separated category names. ArryCarKind(i - 1) supplies Name2 for list i,
            ' so the order here must match the order of ArryCar1 to ArryCar5.
            ArryCarKind = "乗車定員10人以下の乗用自動車,貨物自動車,乗車定員11人以上の乗合自動車,特殊用途自動車,大型特殊自動車".Split(","c)
            ArryCar1 = "箱型,幌型,ステーションワゴン,オートバイ,側車付オートバイ,三輪箱型,三輪幌型".Split(","c)
            ArryCar2 = "ボンネット,キャブオーバ,バン,ダンプ,ピックアップ,三輪トラック,三輪ダンプ,三輪バン,トラクタ,三輪トラクタ,ボンネット(トラクタ),キャブオーバ(トラクタ),バン(トラクタ),ダンプ(トラクタ),三輪トラック(トラクタ),三輪バン(トラクタ),セミトレーラ,フルトレーラ,ドリー付トレーラ,バンセミトレーラ,バンフルトレーラ,ドリー付バントレーラ,バンセミトレーラ,バンフルトレーラ,ドリー付バンドレーラ,ダンプセミトレーラ,ダンプフルトレーラ,コンテナセミトレーラ,コンテナフルトレーラ,コンテナ専用車,コンテナ専用車(トラクタ),荷台昇降車,脱着装置付コンテナ専用車".Split(","c)
            ArryCar3 = "ボンネット,キャブオーバ,リヤーエンジン,アンダーフロア".Split(","c)
            ArryCar4 = "救急車,消防車,警察車,臓器移植用緊急輸送車,保線作業車,検察庁車,緊急警備車,防衛省車,電波監視車,公共応急作業車,護送車,血液輸送車,交通事故調査用緊急車,給水車,医療防疫車,採血車,軌道兼用車,図書館車,郵便車,移動電話車,路上試験車,教習車,霊柩車,広報車,放送中継車,理容・美容車,粉粒体運搬車,粉粒体運搬車(トラクタ),タンク車,現金輸送車,アスファルト運搬車,コンクリートミキサー車,冷蔵冷凍車,冷蔵冷凍車(トラクタ),活魚運搬車,保温車,販売車,散水車,塵芥車,糞尿車,ボートトレーラ,オートバイトレーラ,スノーモービルトレーラ,患者輸送車,車いす移動車,消毒車,寝具乾燥車,入浴車,ボイラー車,検査測定車,穴掘建柱車,ウインチ車,クレーン車,くい打車,コンクリート作業車,コンベア車,道路作業車,梯子車,ポンプ車,コンプレッサー車,農業作業車,クレーン用台車,空港作業車,構内作業車,工作車,工業作業車,レッカー車,写真撮影車,事務室車,加工車,食堂車,清掃車,電気作業車,電源車,照明車,架線修理車,高所作業車,キャンピング車,放送宣伝車,キャンピングトレーラ".Split(","c)
            ArryCar5 = "ショベル・ローダ,タイヤ・ローラ,ロード・ローラ,グレーダ,ロード・スタビライザ,スクレーパ,ロータリ除雪自動車,アスファルト・フィニッシャ,タイヤ・ドーザ,モータ・スイーパ,ダンパ,ホイール・ハンマ,ホイール・ブレーカ,フォーク・リフト,フォーク・ローダ,ホイール・クレーン,ストラドル・キャリア,ターレット式構内運搬自動車,雪上車,林内作業車,原野作業車,ホイール・キャリア,草刈作業車,農耕トラクタ,農業用薬剤散布車,刈取脱穀作業車,田植機,ポール・トレーラ".Split(","c)
            ' Every cell is first set to an empty string; the insert loop stops at the first empty
            ' cell in a row.
            For i = 0 To 5
                For j = 0 To 1000
                    ArrCarEtcStr(i, j) = ""
                Next
            Next
            ' Copies each list into its array row, keeping the list's order. That order decides
            ' DtlKey and SORT_ID.
            For i = 0 To UBound(ArryCar1)
                ArrCarEtcStr(1, i) = ArryCar1(i)
            Next
            For i = 0 To UBound(ArryCar2)
                ArrCarEtcStr(2, i) = ArryCar2(i)
            Next
            For i = 0 To UBound(ArryCar3)
                ArrCarEtcStr(3, i) = ArryCar3(i)
            Next
            For i = 0 To UBound(ArryCar4)
                ArrCarEtcStr(4, i) = ArryCar4(i)
            Next
            For i = 0 To UBound(ArryCar5)
                ArrCarEtcStr(5, i) = ArryCar5(i)
            Next

            ' The column list is fixed and reused; each row appends its own VALUES tuple to it.
            ins_sql = "INSERT INTO TblMfCarEtc"
            ins_sql = ins_sql & " ("
            ins_sql = ins_sql & "GrpCd, "
            ins_sql = ins_sql & "DtlKey, "
            ins_sql = ins_sql & "Name1, "
            ins_sql = ins_sql & "Name2, "
            ins_sql = ins_sql & "Kingaku, "
            ins_sql = ins_sql & "Suryo, "
            ins_sql = ins_sql & "YobiDbl, "
            ins_sql = ins_sql & "SORT_ID, "
            ins_sql = ins_sql & "CreateDay, "
            ins_sql = ins_sql & "CreateUser, "
            ins_sql = ins_sql & "UpdateDay, "
            ins_sql = ins_sql & "UpdateUser, "
            ins_sql = ins_sql & "DeleteFlg) "
            ins_sql = ins_sql & "values ("
            ins_values = ""

            ' One ReadCommitted transaction on PubCnDat covers every insert of all five lists.
            TrnObj = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            Try
                ' Each list i gets a DtlKey base: list 1 starts at 0, and list i starts at (i - 1)
                ' * 1000. For example, list 3 starts at 2000. A list keeps its keys apart from the
                ' next list only while it has at most 1000 names.
                For i = 1 To 5
                    Select Case i
                        Case 1
                            ins_DtlKey = 0
                        Case Else
                            ins_DtlKey = (i - 1) * 1000
                    End Select
                    editregistflg = False
                    j = 0
                    ' Walks row i from column 0 until an empty cell is found or the column bound
                    ' is passed.
                    Do While editregistflg = False
                        ' Appending a space before Trim makes Nothing, empty and all-blank cells
                        ' all compare equal to "", so any of them ends the row.
                        If Trim(ArrCarEtcStr(i, j) & Space(1)) <> "" Then
                            strSQL = 3100 & ", "

                            ' The key is incremented before use, so the first name of list 3 gets
                            ' 2001, the second 2002, and so on.
                            ins_DtlKey = ins_DtlKey + 1
                            strSQL = strSQL & ins_DtlKey & ", "
                            ' The list's name and, in the next line, its category name are passed
                            ' through P_GetForDbSetString before being placed inside quotes.
                            strSQL = strSQL & "'" & P_GetForDbSetString(ArrCarEtcStr(i, j)) & "', "
                            strSQL = strSQL & "'" & P_GetForDbSetString(ArryCarKind(i - 1)) & "', "
                            ' Kingaku, Suryo and YobiDbl are always 0 for these rows.
                            strSQL = strSQL & "0,0,0, "
                            ' SORT_ID takes the same value as DtlKey, so rows sort in list order
                            ' within the group.
                            strSQL = strSQL & ins_DtlKey & ", "
                            ' Create and update fields get the same P_GetDayOfNow(1) value and
                            ' user PubStrUserId; DeleteFlg is the text '0'.
                            strSQL = strSQL & "'" & P_GetDayOfNow(1) & "', "
                            strSQL = strSQL & "'" & P_GetForDbSetString(PubStrUserId) & "', "
                            strSQL = strSQL & "'" & P_GetDayOfNow(1) & "', "
                            strSQL = strSQL & "'" & P_GetForDbSetString(PubStrUserId) & "', "
                            strSQL = strSQL & "'0'"
                            strSQL = strSQL & ")"

                            ins_values = ins_sql & strSQL
                            myCmd = New System.Data.OleDb.OleDbCommand(ins_values, PubCnDat)

                            ' Each command is enlisted in the transaction; an OleDbCommand on a
                            ' connection with an open transaction must be.
                            myCmd.Transaction = TrnObj

                            myCmd.ExecuteNonQuery()
                            myCmd.Dispose()

                            j = j + 1
                            ' Stops the row at column 1000, the last index of ArrCarEtcStr, so j
                            ' never goes past the array bound.
                            If j > 1000 Then
                                editregistflg = True
                            End If
                        Else
                            editregistflg = True
                        End If
                    Loop
                Next

                ' Commit happens only after all five lists are inserted, making the whole group
                ' visible at once.
                TrnObj.Commit()

            Catch ex
                ' Rollback discards every row already inserted in this call. The message that
                ' follows shows the exception text and the last SQL statement built.
                TrnObj.Rollback()
                If Not myCmd Is Nothing Then myCmd.Dispose()
                Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_Update_MdbVersion Error" & vbCrLf & ins_values, "S", 1)
                ' The GoTo below skips the normal close, so the connection this call opened is
                ' closed here before leaving with False.
                If opFlg = True Then
                    Call S_JetMdbCloseDataMdb()
                End If
                GoTo STP_END
            End Try

        End If

        ' Normal path: closes the connection only when this call opened it. This is reached both
        ' after seeding and when seeding was skipped.
        If opFlg = True Then
            Call S_JetMdbCloseDataMdb()
        End If

        ' Set only on the normal path. The open-failure and insert-failure paths jump past it and
        ' return False.
        P_006DataAdd = True

STP_END:

    End Function

End Module
