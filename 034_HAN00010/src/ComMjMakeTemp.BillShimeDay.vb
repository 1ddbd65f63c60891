' Rebuilds and counts billing close dates for a bulk invoice run, using the OLE DB connection held
' in PubCnDat. P_ReSetBillShimeDay reads unprinted, undeleted sales rows of the given table whose
' billing class is '2', or that reach class '2' through their billing customer. It works out each
' row's closing day and its billing year, month and date, then writes them back in one
' transaction. P_SetIkkatsuSeikyuShimeDayGruping then counts those rows per BillYYYYMMDD into the
' shared PubStrArgTable1 and PubStrArgTable2 arrays. P_GetUrikakeDataShimeShimeDayAndKensu merges
' per-date counts from a receivable table into those same arrays, so it has to run after the
' grouping. All three functions leave index 0 of their arrays empty and store data from index 1.
Imports System.Data.OleDb

Partial Module ComMjMakeTemp
#Region "売上ファイルBG更新処理関連"

    '最新売上ファイルのデータのデータで売上ファイル(一時ファイル)を更新する(再セット・売上締日分のみ)
    Public Function P_ReSetBillShimeDay( _
                                ByVal InStrTargetTable As String _
                                , ByVal InStrShimeMaxDay As String _
                                , ByVal InStrShimeBeforeDay As String _
                                ) As Boolean

        Dim cmdDb As OleDbCommand                  'OleDbコマンドオブジェクト
        Dim DrDat As OleDbDataReader               'OleDbデータリーダオブジェクト
        Dim trnDb As OleDbTransaction              'OleDbトランザクションオブジェクト
        Dim WstrSql1 As String                   'SQL
        Dim WstrSql2 As String                   'SQL
        Dim WstrSql3 As String                   'SQL

        Dim WintCntUpd As Integer                  '更新用カウンタ
        Dim WintCntErr As Integer                  'エラー用カウンタ

        Dim WstrBillYYYYMMDD As String

        Dim WstrDateSaleWk As String
        Dim WstrBillShimeDay As String
        Dim WBlnData As Boolean

        Dim WstrBillYYYYMM As String
        Dim WstrBillYear As String
        Dim WstrBillMonth As String
        Dim WstrYobiNum1Plus As String

        Dim WblnFlgBegin As Boolean

        '請求日・請求年月日
        Dim WstrShimeDay As String = P_DateFormat2(InStrShimeMaxDay, 201)

        Dim WintCntLoop As Integer = 0             'ループ用カウンタ

        ' Parallel arrays with one slot per selected row, all at the same index starting from 1.
        ' Slot 0 is created by the ReDim below and never filled, which is why the update loop
        ' starts at 1.
        Dim WstrOrderNo() As String               '売上番号
        Dim WstrBillShimeDay2() As String
        Dim WstrOrderNoCst() As String
        Dim WstrBillYear2() As String
        Dim WstrBillMonth2() As String
        Dim WstrBillYYYYMM2() As String
        Dim WstrBillYYYYMMDD2() As String

        '請求年月
        ReDim WstrOrderNo(WintCntLoop)
        ReDim WstrBillShimeDay2(WintCntLoop)
        ReDim WstrOrderNoCst(WintCntLoop)
        ReDim WstrBillYear2(WintCntLoop)
        ReDim WstrBillMonth2(WintCntLoop)
        ReDim WstrBillYYYYMM2(WintCntLoop)
        ReDim WstrBillYYYYMMDD2(WintCntLoop)

        ' The result stays False only if an exception escapes. Once the reader loop finishes, the
        ' function returns True even when some updates failed and the batch was rolled back.
        P_ReSetBillShimeDay = False

        WstrSql1 = "SELECT "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".OrderNo, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".DateSeikyu, " '請求日
        WstrSql1 = WstrSql1 & InStrTargetTable & ".DateSaled, " '売上データの日付
        WstrSql1 = WstrSql1 & InStrTargetTable & ".DatePrintSeikyusho,"
        WstrSql1 = WstrSql1 & InStrTargetTable & ".BillShimeDay, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".BillKubun, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".BillYear as BillYearData, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".BillMonth as BillMonthData, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".BillYyyyMm as BillYyyyMmData, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".CustomerCd as CustomerCdData, "
        ' TblMfCustomer is joined twice: on the row's CustomerCd (the Mf1 columns) and, as
        ' TblMfCustomer_1, on BillingCd (the Mf2 columns). This lets the closing day come from
        ' either the customer or the billing customer.
        WstrSql1 = WstrSql1 & "TblMfCustomer.BillShimeDay as BillShimeDayMf1, "
        WstrSql1 = WstrSql1 & "TblMfCustomer_1.BillShimeDay as BillShimeDayMf2, "
        WstrSql1 = WstrSql1 & "TblMfCustomer.BillKubun as BillKubunMf1, "
        WstrSql1 = WstrSql1 & "TblMfCustomer_1.BillKubun as BillKubunMf2, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".BillingCd, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".HanbaiKbn, "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".YobiNum1 as BillKubunCst, "

        WstrSql1 = WstrSql1 & InStrTargetTable & ".DeleteFlg "

        WstrSql2 = "FROM (" & InStrTargetTable & " LEFT JOIN TblMfCustomer ON "
        WstrSql2 = WstrSql2 & InStrTargetTable & ".CustomerCd = TblMfCustomer.CustomerCd) "
        WstrSql2 = WstrSql2 & " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON "
        WstrSql2 = WstrSql2 & InStrTargetTable & ".BillingCd = TblMfCustomer_1.CustomerCd "


        ' Keeps undeleted rows that have a sale date and no invoice print date. Among those, a row
        ' must be billing class '2', already marked YobiNum1=2, or class '3' whose billing
        ' customer is class '2'. Appending '' before TRIM turns a Null column into an empty
        ' string, so Null and blank count alike.
        WstrSql3 = " WHERE("
        WstrSql3 = WstrSql3 & "(" & InStrTargetTable & ".DeleteFlg='0') And "
        WstrSql3 = WstrSql3 & "(TRIM(" & InStrTargetTable & ".DateSaled & '') <>'') And "
        WstrSql3 = WstrSql3 & "(TRIM(" & InStrTargetTable & ".DatePrintSeikyusho & '')='') AND "
        WstrSql3 = WstrSql3 & "("
        WstrSql3 = WstrSql3 & "(" & InStrTargetTable & ".BillKubun='2') OR "
        WstrSql3 = WstrSql3 & "(" & InStrTargetTable & ".YobiNum1=2) OR "
        WstrSql3 = WstrSql3 & "((" & InStrTargetTable & ".BillKubun='3') AND "
        WstrSql3 = WstrSql3 & "(TblMfCustomer_1.BillKubun='2')) "
        WstrSql3 = WstrSql3 & ")"
        WstrSql3 = WstrSql3 & ")"


        Dim WstrEndSql As String                   'SQL
        WstrEndSql = ";"

        WstrSql1 = WstrSql1 & WstrSql2 & WstrSql3 & WstrEndSql

        'SQL文の実行
        cmdDb = New OleDbCommand(WstrSql1, PubCnDat)
        ' Every row is buffered into the arrays and the reader is closed before any UPDATE is
        ' issued on the same PubCnDat connection.
        DrDat = cmdDb.ExecuteReader()

        While DrDat.Read()
            WBlnData = False

            ' Inside a successful Read this test always holds, so every row returned is processed
            ' and gets an array slot.
            If DrDat.HasRows Then
                '締め処理をする
                WstrDateSaleWk = Trim(DrDat("DateSaled").ToString() & "")

                ' Per-row defaults are no closing day and YobiNum1 "0". A row keeps these when
                ' neither branch below matches, e.g. one selected only because YobiNum1 was
                ' already 2; it is then written back with YobiNum1 = 0 and zeros.
                WstrBillShimeDay = ""
                WstrYobiNum1Plus = "0"
                WstrBillYear = ""
                WstrBillMonth = ""
                WstrBillYYYYMM = ""

                If Trim(DrDat("BillKubun").ToString() & "") = "2" Then
                    '請求先区分（得意先マスタから取得）：前請求
                    If IsNumeric(Trim(DrDat("BillShimeDayMf1").ToString() & "")) Then
                        ' The closing day comes from the customer's own master row, formatted with
                        ' the "00" pattern. A missing or non-numeric master value falls back to
                        ' "31".
                        WstrBillShimeDay = P_NumFormatVB(Trim(DrDat("BillShimeDayMf1").ToString() & ""), "00")
                    Else
                        WstrBillShimeDay = "31"
                    End If

                ElseIf Trim(DrDat("BillKubun").ToString() & "") = "3" And Trim(DrDat("BillKubunMf2").ToString() & "") = "2" Then
                    '請求先区分（得意先マスタから取得）：翌請求
                    If IsNumeric(Trim(DrDat("BillShimeDayMf2").ToString() & "")) Then
                        ' Class '3' rows take the billing customer's closing day instead, again
                        ' defaulting to "31". They are also marked YobiNum1 = 2, which the WHERE
                        ' clause above also accepts on its own.
                        WstrBillShimeDay = P_NumFormatVB(Trim(DrDat("BillShimeDayMf2").ToString() & ""), "00")
                    Else
                        WstrBillShimeDay = "31"
                    End If
                    WstrYobiNum1Plus = "2"
                End If

                Dim WintBillShimeDay2 As Integer
                ' Integer copy of the closing day, or 0 when none was chosen. It is used only when
                ' the billing date below comes back empty.
                If IsNumeric(Trim(WstrBillShimeDay & "")) Then
                    WintBillShimeDay2 = Int(Trim(WstrBillShimeDay & ""))
                Else
                    WintBillShimeDay2 = 0
                End If

                'UPDATEテーブルに項目を追加するため追加メモリ数を計算
                WintCntLoop = WintCntLoop + 1

                'テーブル情報をロードする配列のサイズを１つ増やす
                ReDim Preserve WstrOrderNo(WintCntLoop)
                ReDim Preserve WstrBillShimeDay2(WintCntLoop)
                ReDim Preserve WstrOrderNoCst(WintCntLoop)
                ReDim Preserve WstrBillYear2(WintCntLoop)
                ReDim Preserve WstrBillMonth2(WintCntLoop)
                ReDim Preserve WstrBillYYYYMM2(WintCntLoop)
                ReDim Preserve WstrBillYYYYMMDD2(WintCntLoop)

                WstrOrderNo(WintCntLoop) = DrDat("OrderNo").ToString()

                WstrOrderNoCst(WintCntLoop) = WstrYobiNum1Plus

                ' The billing date is computed only when the sale date parses as a date and a
                ' closing day was chosen. Otherwise the row is stored with closing day "0", zero
                ' year and month, and empty strings.
                If IsDate(WstrDateSaleWk) And Not WstrBillShimeDay = "" Then
                    ' WstrBillYear, WstrBillMonth and WstrBillYYYYMM are cleared for each row
                    ' before this call and read right after it. Their stored values are therefore
                    ' whatever P_GetShimeYYYYMMDD leaves in them, alongside the returned date.
                    WstrBillYYYYMMDD = P_GetShimeYYYYMMDD(WstrDateSaleWk, WstrBillShimeDay, InStrShimeMaxDay, InStrShimeBeforeDay, WstrBillYear, WstrBillMonth, WstrBillYYYYMM)

                    If Not WstrBillYYYYMMDD = "" Then

                        WstrBillShimeDay2(WintCntLoop) = WstrBillShimeDay
                        WstrBillYear2(WintCntLoop) = WstrBillYear
                        WstrBillMonth2(WintCntLoop) = WstrBillMonth

                        ' BillYyyyMm is rebuilt from the "0000"-formatted year plus the
                        ' "00"-formatted month, not taken from WstrBillYYYYMM.
                        WstrBillYYYYMM2(WintCntLoop) = P_NumFormatVB(WstrBillYear, "0000") & P_NumFormatVB(WstrBillMonth, "00")
                        WstrBillYYYYMMDD2(WintCntLoop) = WstrBillYYYYMMDD

                    Else
                        ' With no billing date, the closing day is kept as its integer text, so
                        ' "05" is stored as "5".
                        WstrBillShimeDay2(WintCntLoop) = WintBillShimeDay2.ToString()
                        WstrBillYear2(WintCntLoop) = "0"
                        WstrBillMonth2(WintCntLoop) = "0"
                        WstrBillYYYYMM2(WintCntLoop) = ""
                        WstrBillYYYYMMDD2(WintCntLoop) = ""
                    End If

                Else
                    WstrBillShimeDay2(WintCntLoop) = "0"
                    WstrBillYear2(WintCntLoop) = "0"
                    WstrBillMonth2(WintCntLoop) = "0"
                    WstrBillYYYYMM2(WintCntLoop) = ""
                    WstrBillYYYYMMDD2(WintCntLoop) = ""

                End If

            End If

        End While

        'Close
        DrDat.Close()
        cmdDb.Dispose()

        Dim WintCntWk As Integer

        WintCntUpd = 0
        WintCntErr = 0
        ' Every update shares one ReadCommitted transaction, so the table changes all together or
        ' not at all.
        trnDb = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        ' UBound is 0 when no row was read, so no UPDATE runs. In that case the transaction is
        ' neither committed nor rolled back before it is disposed.
        If UBound(WstrOrderNo) > 0 Then

            For WintCntWk = 1 To UBound(WstrOrderNo)
                Try

                    '売上データファイル
                    WstrSql1 = "UPDATE " & InStrTargetTable & " "
                    WstrSql1 = WstrSql1 & "SET "

                    ' Int() turns the stored strings into numbers, so "05" is written as 5 and "0"
                    ' as 0. If a date came back while the year or month stayed empty, Int fails
                    ' here; the Try then counts that row as an error.
                    WstrSql1 = WstrSql1 & "BillShimeDay =" & Int(WstrBillShimeDay2(WintCntWk)) & ", "
                    WstrSql1 = WstrSql1 & "YobiNum1 =" & Int(WstrOrderNoCst(WintCntWk)) & ", "

                    '集計処理した後の年月
                    WstrSql1 = WstrSql1 & "BillYear =" & Int(WstrBillYear2(WintCntWk)) & ", "
                    WstrSql1 = WstrSql1 & "BillMonth =" & Int(WstrBillMonth2(WintCntWk)) & ", "
                    WstrSql1 = WstrSql1 & "BillYyyyMm ='" & WstrBillYYYYMM2(WintCntWk) & "', "

                    '（条件月－締め日−（１ヶ月後の月分スライド−１）の年月日
                    WstrSql1 = WstrSql1 & "BillYYYYMMDD ='" & WstrBillYYYYMMDD2(WintCntWk) & "', "

                    WstrSql1 = WstrSql1 & "UpdateDay ='" & P_GetForDbSetString(P_GetDayOfNow(1)) & "', "
                    WstrSql1 = WstrSql1 & "UpdateUser ='" & P_GetForDbSetString(PubStrUserId) & "' "

                    ' OrderNo is inserted without quotes, so it has to be numeric text exactly as
                    ' read from the table.
                    WstrSql1 = WstrSql1 & "WHERE (OrderNo=" & WstrOrderNo(WintCntWk) & ") "


                    'SQL文の実行
                    Dim cmdUpdateDet As OleDbCommand
                    cmdUpdateDet = New OleDbCommand(WstrSql1, PubCnDat)
                    cmdUpdateDet.Transaction = trnDb
                    cmdUpdateDet.ExecuteNonQuery()
                    cmdUpdateDet.Dispose()

                    '売上データファイル
                    WintCntUpd = WintCntUpd + 1

                Catch ex As Exception
                    ' A failing row is logged through PubStrCtrl001, PubStrLogMemo and the
                    ' CP8DB_LOG call, and the error counter goes up. The loop still attempts the
                    ' remaining rows, but the count forces a rollback afterwards.
                    PubStrCtrl001 = "ER"
                    PubStrLogMemo = P_GetVersion(0) & " " & ex.Message.ToString() & " P_PrintedAfterUpdate Error1 SQL=" & WstrSql1
                    P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
                    '売上データファイル
                    WintCntErr = WintCntErr + 1
                End Try

            Next WintCntWk

        End If

        ' A single failed row rolls back every update in the batch, including rows that succeeded.
        ' Commit happens only when there were updates and no errors.
        If WintCntErr > 0 Then
            trnDb.Rollback()
        ElseIf WintCntUpd > 0 Then
            trnDb.Commit()
        End If
        ' The transaction is disposed on every path, including the empty case where nothing was
        ' committed.
        trnDb.Dispose()
        '売上ファイルを更新する処理が完了したか

        P_ReSetBillShimeDay = True

        If WblnFlgBegin = True Then
            S_JetMdbCloseTempMdb1()
        Else
            'Nutのため何もしない
        End If

    End Function

    '一括請求書発行で使用する請求書発行対象テーブルのデータを締め日・請求先・取引区分ごとに集計し件数を取得（再セット・売上締日分のみ）
    Public Function P_SetIkkatsuSeikyuShimeDayGruping(ByVal InStrTargetTable As String) As Integer

        '戻り値用変数取得数取得用
        PubIntCtrl001 = 0       '取得数格納用カウンタ

        '配列サイズの初期化
        ReDim PubStrArgTable1(PubIntCtrl001)
        ' Both shared arrays restart with a single empty slot 0, so results from any earlier call
        ' are discarded.
        ReDim PubStrArgTable2(PubIntCtrl001)

        Dim WblnFlgBegin As Boolean


        Dim cmdDb As OleDbCommand                  'OleDbコマンドオブジェクト
        Dim DrDat As OleDbDataReader               'OleDbデータリーダオブジェクト

        '関数戻り値用変数
        P_SetIkkatsuSeikyuShimeDayGruping = 0

        Dim WstrSql1 As String                   'SQL
        Dim WstrSql2 As String                   'SQL
        Dim WstrSql3 As String                   'SQL
        Dim WstrSql4 As String                   'SQL
        Dim WstrSql5 As String                   'SQL

        WstrSql1 = "SELECT "
        WstrSql1 = WstrSql1 & InStrTargetTable & ".BillYYYYMMDD, "
        WstrSql1 = WstrSql1 & "Count(*) AS SUM1 "

        WstrSql2 = "FROM (" & InStrTargetTable & " LEFT JOIN TblMfCustomer ON "
        WstrSql2 = WstrSql2 & InStrTargetTable & ".CustomerCd = TblMfCustomer.CustomerCd) "
        WstrSql2 = WstrSql2 & " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON "
        WstrSql2 = WstrSql2 & InStrTargetTable & ".BillingCd = TblMfCustomer_1.CustomerCd "

        ' Uses the same filter as P_ReSetBillShimeDay plus a non-empty BillYYYYMMDD. Rows whose
        ' billing date could not be worked out there are therefore left out of the count.
        WstrSql3 = " WHERE("
        WstrSql3 = WstrSql3 & "(" & InStrTargetTable & ".DeleteFlg='0') And "
        WstrSql3 = WstrSql3 & "(TRIM(" & InStrTargetTable & ".DateSaled & '') <>'') And "
        WstrSql3 = WstrSql3 & "(TRIM(" & InStrTargetTable & ".BillYYYYMMDD & '') <>'') And "
        WstrSql3 = WstrSql3 & "(TRIM(" & InStrTargetTable & ".DatePrintSeikyusho & '')='') AND "
        WstrSql3 = WstrSql3 & "("
        WstrSql3 = WstrSql3 & "(" & InStrTargetTable & ".BillKubun='2') OR "
        WstrSql3 = WstrSql3 & "(" & InStrTargetTable & ".YobiNum1=2) OR "
        WstrSql3 = WstrSql3 & "((" & InStrTargetTable & ".BillKubun='3') AND "
        WstrSql3 = WstrSql3 & "(TblMfCustomer_1.BillKubun='2')) "
        WstrSql3 = WstrSql3 & ")"
        WstrSql3 = WstrSql3 & ") "

        ' Produces one result row per distinct billing date with its row count, sorted ascending
        ' as text. The HAVING repeats the non-empty test on the group key.
        WstrSql4 = "GROUP BY " & InStrTargetTable & ".BillYYYYMMDD "
        WstrSql4 = WstrSql4 & "HAVING (" & InStrTargetTable & ".BillYYYYMMDD  <>'') "

        WstrSql5 = "ORDER BY " & InStrTargetTable & ".BillYYYYMMDD;"


        WstrSql1 = WstrSql1 & WstrSql2 & WstrSql3 & WstrSql4 & WstrSql5

        'SQL文の実行
        cmdDb = New OleDbCommand(WstrSql1, PubCnDat)
        DrDat = cmdDb.ExecuteReader()

        'SQLの実行結果を取得
        While DrDat.Read()

            'データが取得できた場合はTrueをかえす
            If DrDat.HasRows Then

                '取得データ数
                PubIntCtrl001 = PubIntCtrl001 + 1

                '請求一覧表発行対象取引先毎に集計（２回目以降）
                '配列サイズの再定義
                ReDim Preserve PubStrArgTable1(PubIntCtrl001)
                ' Each index pairs a billing date in PubStrArgTable1 with its row count as text in
                ' PubStrArgTable2; e.g. three rows sharing one date give a single entry with count
                ' "3". PubIntCtrl001 ends equal to the number of dates, which is also the upper
                ' bound of both arrays and the return value.
                ReDim Preserve PubStrArgTable2(PubIntCtrl001)

                '請求一覧表発行対象取引先毎に集計
                PubStrArgTable1(PubIntCtrl001) = Trim(DrDat("BillYYYYMMDD").ToString() & "")
                PubStrArgTable2(PubIntCtrl001) = Trim(DrDat("SUM1").ToString() & "")

            End If
        End While

        'Close
        DrDat.Close()
        cmdDb.Dispose()

        '関数戻り値用変数取得数取得
        P_SetIkkatsuSeikyuShimeDayGruping = PubIntCtrl001

        If WblnFlgBegin = True Then
            S_JetMdbCloseTempMdb1()
        Else
            'Nutのため何もしない
        End If

    End Function


#Region "売上ファイルBG更新処理関連"

    '入金データのデータをもとに請求データテーブルに売掛締め月日と件数をセット
    Public Function P_GetUrikakeDataShimeShimeDayAndKensu( _
                                                            ByVal InStrMaxShimeDateYYYYMMDD As String, _
                                                            ByVal InStrMaxNyukinDateYYYYMMDD As String) As Integer

        Dim WblnFlgBegin As Boolean
        Dim cmdDb As OleDbCommand
        Dim cmdDb2 As OleDbCommand
        Dim wstrSql1 As String
        Dim wstrSql2 As String
        Dim WstrSql4 As String
        Dim DrDat As OleDbDataReader
        Dim drdat2 As OleDbDataReader
        Dim WstrCustomerCd() As String
        Dim WstrKonkaiSeikyuKin() As String
        Dim WstrKonkaiTargetYYYY() As String     '今回対象年１
        Dim WstrKonkaiTargetMM() As String       '今回対象月２
        Dim WstrKonkaiMaeSeikyuKin() As String
        Dim WstrKonkaiNukinKin() As String
        Dim WstrKonkaiKurikoshiKin() As String
        Dim WstrKonkaiOkaiageKin() As String
        Dim WstrKonkaiSeikyuTaxKin() As String
        Dim WintCntWk1 As Integer                   'WORK用カウンタ
        Dim WintCntWk2 As Integer                   'WORK用カウンタ

        Dim WstrCustomerCdNyukin() As String
        Dim WintCustomerCdNyukinSum() As Integer

        Dim WintCntLoop As Integer  'データ格納用カウンタ
        Dim WstrYYYYMMZen As String

        Dim WstrNyukinYYYYMM() As String
        Dim WstrNyukinYYYY() As String
        Dim WstrNyukinMoney() As String
        Dim WstrNyukinMoney2() As String
        Dim WintYear() As Integer

        Dim TaxTotal As Double
        Dim WstrNyukinYYYYMMDD() As String
        Dim WstrShimeDay As String
        Dim WstrShimeDateYYYYMMDD As String

        Dim WstrSqlHan As String

        ' Padding with spaces guarantees at least four and six characters before slicing. For an
        ' eight-character input, the first four characters go to WstrShimeDateYYYYMMDD and the
        ' fifth and sixth to WstrShimeDay.
        WstrShimeDateYYYYMMDD = P_GetStringLeft(InStrMaxShimeDateYYYYMMDD & Space(4), 4)
        WstrShimeDay = P_GetStringMid(InStrMaxShimeDateYYYYMMDD & Space(6), 5, 2)

        '処理対象テーブルのデータを設定
        P_GetUrikakeDataShimeShimeDayAndKensu = 0

        ' PubIntProductOfKind 2 selects TblDtUrikakeDataHan; any other value selects
        ' TblDtUrikakeDataCP8.
        If PubIntProductOfKind = 2 Then
            WstrSqlHan = "TblDtUrikakeDataHan"
        Else
            WstrSqlHan = "TblDtUrikakeDataCP8"
        End If

        'ユーザーCD
        wstrSql1 = "SELECT "
        wstrSql1 = wstrSql1 & WstrSqlHan & ".* "
        wstrSql2 = "FROM " & WstrSqlHan & " "

        Dim wstrSql3 As String
        wstrSql3 = " WHERE("
        wstrSql3 = wstrSql3 & "(" & WstrSqlHan & ".DeleteFlg='0') And "
        ' YobiDbl2 is compared with the ? parameter as trimmed text. The cut-off therefore follows
        ' string order and only works as intended when both values share the same form and length.
        wstrSql3 = wstrSql3 & "(TRIM(" & WstrSqlHan & ".YobiDbl2 & '') <=?)) "

        Dim WstrEndSql As String
        WstrEndSql = "ORDER BY " & WstrSqlHan & ".YobiDbl2;"

        wstrSql1 = wstrSql1 & wstrSql2 & wstrSql3 & WstrEndSql

        WintCntLoop = 0
        ReDim WstrCustomerCd(WintCntLoop)
        ReDim WstrKonkaiTargetYYYY(WintCntLoop)
        ReDim WstrKonkaiTargetMM(WintCntLoop)
        ReDim WstrKonkaiMaeSeikyuKin(WintCntLoop)
        ReDim WstrKonkaiNukinKin(WintCntLoop)
        ReDim WstrKonkaiKurikoshiKin(WintCntLoop)
        ReDim WstrKonkaiOkaiageKin(WintCntLoop)
        ReDim WstrKonkaiSeikyuTaxKin(WintCntLoop)
        ReDim WstrKonkaiSeikyuKin(WintCntLoop)
        ReDim WstrNyukinYYYYMMDD(WintCntLoop)

        'SQL文の実行
        cmdDb = New OleDbCommand(wstrSql1, PubCnDat)
        ' OleDb binds ? placeholders by position, not by the @ name. This single value fills the
        ' one ? in the WHERE clause.
        cmdDb.Parameters.AddWithValue("@MaxShimeDate", InStrMaxShimeDateYYYYMMDD & "")
        DrDat = cmdDb.ExecuteReader()

        'SQLの実行結果を取得
        While DrDat.Read()

            'データが取得できた場合はTrueをかえす
            If DrDat.HasRows Then
                WintCntLoop = WintCntLoop + 1

                'テーブル情報をロードする配列のサイズを１つ増やす
                ReDim Preserve WstrCustomerCd(WintCntLoop)
                ReDim Preserve WstrKonkaiTargetYYYY(WintCntLoop)
                ReDim Preserve WstrKonkaiTargetMM(WintCntLoop)
                ReDim Preserve WstrKonkaiMaeSeikyuKin(WintCntLoop)
                ReDim Preserve WstrKonkaiNukinKin(WintCntLoop)
                ReDim Preserve WstrKonkaiKurikoshiKin(WintCntLoop)
                ReDim Preserve WstrKonkaiOkaiageKin(WintCntLoop)
                ReDim Preserve WstrKonkaiSeikyuTaxKin(WintCntLoop)
                ReDim Preserve WstrKonkaiSeikyuKin(WintCntLoop)
                ReDim Preserve WstrNyukinYYYYMMDD(WintCntLoop)

                'ユーザーＣＤ
                WstrCustomerCd(WintCntLoop) = Trim(DrDat("CustomerCd").ToString() & "")
                WstrKonkaiTargetYYYY(WintCntLoop) = Trim(DrDat("KonkaiTargetYYYY").ToString() & "")
                WstrKonkaiTargetMM(WintCntLoop) = Trim(DrDat("KonkaiTargetMM").ToString() & "")
                WstrKonkaiMaeSeikyuKin(WintCntLoop) = Trim(DrDat("KonkaiMaeSeikyuKin").ToString() & "")
                WstrKonkaiNukinKin(WintCntLoop) = Trim(DrDat("KonkaiNukinKin").ToString() & "")
                WstrKonkaiKurikoshiKin(WintCntLoop) = Trim(DrDat("KonkaiKurikoshiKin").ToString() & "")
                WstrKonkaiOkaiageKin(WintCntLoop) = Trim(DrDat("KonkaiOkaiageKin").ToString() & "")
                WstrKonkaiSeikyuTaxKin(WintCntLoop) = Trim(DrDat("KonkaiSeikyuTaxKin").ToString() & "")
                WstrKonkaiSeikyuKin(WintCntLoop) = Trim(DrDat("KonkaiSeikyuKin").ToString() & "")
                WstrNyukinYYYYMMDD(WintCntLoop) = Trim(DrDat("YobiDbl2").ToString() & "")

            End If
        End While

        'Close
        DrDat.Close()
        cmdDb.Dispose()

        ' These four arrays are reset once, before the loop, and the same arrays are passed on
        ' every iteration.
        ReDim WstrCustomerCdNyukin(0)
        ReDim WintCustomerCdNyukinSum(0)
        ReDim WstrNyukinYYYY(0)
        ReDim WintYear(0)

        For WintCntWk1 = 1 To UBound(WstrCustomerCd)
            WstrYYYYMMZen = ""

            ' Called once per customer code read above, in YobiDbl2 order. It receives the year
            ' part and the two-character day sliced from InStrMaxShimeDateYYYYMMDD; WstrYYYYMMZen
            ' is cleared before each call and TaxTotal is overwritten each time.
            TaxTotal = P_GetTransDtUrikakeNyukinSumOutIndexShimeDay(WstrCustomerCd(WintCntWk1), WstrShimeDateYYYYMMDD, WstrShimeDay, WstrYYYYMMZen, InStrMaxNyukinDateYYYYMMDD, WstrCustomerCdNyukin, WintCustomerCdNyukinSum, WstrNyukinYYYY, WintYear)

        Next WintCntWk1
        '**************************************************************
        'テーブル情報をロードするメモリの数を初期化
        WintCntLoop = 0

        'テーブル情報をロードする配列のサイズを１つ増やす
        ReDim WstrNyukinYYYYMM(WintCntLoop)
        ReDim WstrNyukinMoney(WintCntLoop)

        'ユーザーCD
        wstrSql1 = "SELECT "
        wstrSql1 = wstrSql1 & WstrSqlHan & ".YobiDbl2, "
        wstrSql1 = wstrSql1 & "Count(*) AS SUM1 "

        wstrSql2 = "FROM " & WstrSqlHan & " "

        wstrSql3 = " WHERE("
        wstrSql3 = wstrSql3 & "(" & WstrSqlHan & ".DeleteFlg='0') And "
        wstrSql3 = wstrSql3 & "(TRIM(" & WstrSqlHan & ".YobiDbl2 & '') <=?)) "

        ' The second query counts receivable rows per YobiDbl2 value. The ? appears twice, once in
        ' WHERE and once in HAVING.
        WstrSql4 = "GROUP BY " & WstrSqlHan & ".YobiDbl2 "
        WstrSql4 = WstrSql4 & "HAVING (TRIM(" & WstrSqlHan & ".YobiDbl2 & '') <=?) "

        WstrEndSql = "ORDER BY " & WstrSqlHan & ".YobiDbl2;"


        wstrSql1 = wstrSql1 & wstrSql2 & wstrSql3 & WstrSql4 & WstrEndSql

        'テーブル情報をロードするメモリの数を初期化
        WintCntLoop = 0

        'テーブル情報をロードする配列のサイズを１つ増やす
        ReDim WstrNyukinYYYYMM(WintCntLoop)
        ReDim WstrNyukinMoney(WintCntLoop)

        'SQL文の実行
        cmdDb2 = New OleDbCommand(wstrSql1, PubCnDat)
        ' Two positional parameters carry the same value, one for each ? in the order they appear
        ' in the SQL.
        cmdDb2.Parameters.AddWithValue("@MaxShimeDate1", InStrMaxShimeDateYYYYMMDD & "")
        cmdDb2.Parameters.AddWithValue("@MaxShimeDate2", InStrMaxShimeDateYYYYMMDD & "")
        drdat2 = cmdDb2.ExecuteReader()

        'SQLの実行結果を取得
        While drdat2.Read()

            'データが取得できた場合はTrueをかえす
            If drdat2.HasRows Then
                'テーブル情報をロードするメモリの数に１を設定
                'Fromの日付、Toの日付を１つ増やす
                WintCntLoop = WintCntLoop + 1


                'テーブル情報をロードする配列のサイズを１つ増やす
                ReDim Preserve WstrNyukinYYYYMM(WintCntLoop)
                ReDim Preserve WstrNyukinMoney(WintCntLoop)

                '請求管理コード
                WstrNyukinYYYYMM(WintCntLoop) = Trim(drdat2("YobiDbl2").ToString() & "")
                ' WstrNyukinMoney receives the row count for each YobiDbl2 value as text.
                WstrNyukinMoney(WintCntLoop) = Trim(drdat2("SUM1").ToString() & "")
            End If
        End While

        'Close
        drdat2.Close()
        cmdDb2.Dispose()


        '＊＊＊（ﾊﾝﾊﾞｲ）
        For WintCntWk1 = 1 To UBound(WstrNyukinYYYYMM)
            ' Reads PubStrArgTable1 and PubStrArgTable2 as P_SetIkkatsuSeikyuShimeDayGruping left
            ' them, from index 1.
            For WintCntWk2 = 1 To UBound(PubStrArgTable1)

                ' Dates must match as trimmed text. A receivable key blanked by an earlier match
                ' cannot match again, because grouped dates are never empty.
                If Trim(PubStrArgTable1(WintCntWk2) & "") = Trim(WstrNyukinYYYYMM(WintCntWk1) & "") Then
                    ' The receivable count is added to the existing count for that date, e.g. "3"
                    ' plus "2" gives "5". The receivable key is then blanked so it is not appended
                    ' later.
                    PubStrArgTable2(WintCntWk2) = CStr(CInt(PubStrArgTable2(WintCntWk2)) + CInt(WstrNyukinMoney(WintCntWk1)))
                    WstrNyukinYYYYMM(WintCntWk1) = ""
                End If
            Next
        Next

        WintCntWk2 = 0
        ' Reuses WstrNyukinYYYYMMDD: resizing it to 0 drops the YobiDbl2 values from the first
        ' query. It now collects only the dates that found no match.
        ReDim WstrNyukinYYYYMMDD(WintCntWk2)
        ReDim WstrNyukinMoney2(WintCntWk2)

        For WintCntWk1 = 1 To UBound(WstrNyukinYYYYMM)
            If Not Trim(WstrNyukinYYYYMM(WintCntWk1) & "") = "" Then
                WintCntWk2 += 1
                '配列サイズの再定義
                ReDim Preserve WstrNyukinYYYYMMDD(WintCntWk2)
                ReDim Preserve WstrNyukinMoney2(WintCntWk2)

                WstrNyukinYYYYMMDD(WintCntWk2) = WstrNyukinYYYYMM(WintCntWk1)
                WstrNyukinMoney2(WintCntWk2) = WstrNyukinMoney(WintCntWk1)
            End If
        Next WintCntWk1


        ' Unmatched dates are appended after the existing entries, so the combined list is sorted
        ' within each part but not as a whole. PubIntCtrl001 ends as the new upper bound.
        PubIntCtrl001 = UBound(PubStrArgTable1)
        For WintCntWk2 = 1 To UBound(WstrNyukinYYYYMMDD)
            PubIntCtrl001 = PubIntCtrl001 + 1
            '配列サイズの再定義
            ReDim Preserve PubStrArgTable1(PubIntCtrl001)
            ReDim Preserve PubStrArgTable2(PubIntCtrl001)

            PubStrArgTable1(PubIntCtrl001) = WstrNyukinYYYYMMDD(WintCntWk2)
            PubStrArgTable2(PubIntCtrl001) = WstrNyukinMoney2(WintCntWk2)

        Next



        ' Returns the number of filled entries, which equals the upper bound because index 0 is
        ' never used.
        P_GetUrikakeDataShimeShimeDayAndKensu = UBound(PubStrArgTable1)

        If WblnFlgBegin = True Then
            S_JetMdbCloseTempMdb1()
        Else
            'Nutのため何もしない
        End If

    End Function


#End Region
#End Region

End Module
