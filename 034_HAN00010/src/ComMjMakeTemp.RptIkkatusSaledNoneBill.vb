' Builds the print tables for the bulk invoice that lists customers with no purchases in the
' period, giving each one a single carry-forward line. One query over the given customer
' transaction table, left-joined to TblMfCustomer and ordered by CustomerCd, yields the candidate
' customers. For each customer, payments are summed and customers whose balance and payments are
' both zero are dropped. Header and detail values are gathered into parallel 1-based arrays. A
' second pass turns those arrays into INSERT value lists, padding each customer's detail block to
' a full page with blank rows. A third pass writes them into TmpRptHANA4WPMain and
' TmpRptHANA4WPSub inside one transaction on the Temp1 connection. Payment index strings go back
' through the two ByRef arrays, and the result is the number of written headers with a nonzero
' billing amount, or 0 on error or no data.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb                               'DataBase操作

Partial Module ComMjMakeTemp

    '********************************************************************************
    '*  [機能]  ：一括請求表(月末未請求データ)印刷用テーブル作成
    '*
    '*  [引数]  ：IN    InStrTargetTable        :顧客取引テーブル
    '*          ：IN    InStrShutYYYYMMDD       :締日付（YYYYMMDD）
    '*          ：IN    InStrShutShoriDay       :処理日
    '*          ：IN    InIntDateMode           :日付挿入パターン
    '*          ：IN    InIntTypeMode           :用紙タイプ
    '*          ：IN    InStrNyukinYYYYMMDD     :入金基準日
    '*          ：   OUT OutStrNyukinAddTableIndex():追加用入金取引テーブルインデックス配列
    '*          ：   OUT OutStrNyukinDelTableIndex():更新用入金取引テーブルインデックス配列
    '*          ：IN    InStrPrintMode          :印刷モード
    '*          ：   OUT OutIntUpdateCnt    :データ件数
    '*
    '*  [戻値]  ：0     :データなし、またはエラー
    '*          ：Integer       :データレコード数
    '*
    '********************************************************************************
    Public Function P_MakeTmpRptIkkatusSaledNoneBill(ByVal InStrTargetTable As String, _
                                    ByVal InStrShutYYYYMMDD As String, _
                                    ByVal InStrShutShoriDay As String, _
                                    ByVal InIntDateMode As Integer, _
                                    ByVal InIntTypeMode As Integer, _
                                    ByVal InStrNyukinYYYYMMDD As String, _
                                    ByRef OutStrNyukinAddTableIndex() As String, _
                                    ByRef OutStrNyukinDelTableIndex() As String, _
                                    ByVal InStrPrintMode As String, _
                                    ByRef OutIntUpdateCnt As Integer) As Integer

        Dim SqlString As String                         'Sql文字列
        Dim adoCmdReadTemp As OleDbCommand              'コマンド
        Dim adoRcdReadTemp As OleDbDataReader           'レコードセット
        Dim adoCmdInsertHeader As OleDbCommand          'コマンド(ヘッダー追加)
        Dim adoCmdInsertDetail As OleDbCommand          'コマンド(明細追加)
        ' Transaction on the Temp1 connection that groups every INSERT into both print tables, so
        ' the header and detail tables are committed together.
        Dim tnTrash As OleDbTransaction                 'トランザクション

        Dim StrTbl As String                            '更新対象テーブル
        ' True when the cutoff date matched the value derived in the month-end check below; it
        ' makes the WHERE clause compare against day 31 instead of the cutoff day.
        Dim tmpSHIMEDAY As Boolean                      '月末締めの場合 True

        Dim StrToday As Date
        Dim StrShimeDateYYYY As String                  '処理日付(年)
        Dim StrShimeDateMM As String                    '処理日付(月)
        Dim StrShimeDateDD As String                    '処理日付(日)

        Dim InLngShohizei As Double                     '合計項目消費税
        Dim InlngTaxHasuProcCls As Double               '税計算方法

        Dim InLngNumLoopH As Integer                    'ループカウンタ
        Dim InLngNumLoop As Integer                     '明細SQL配列 ｶｳﾝﾀ
        Dim InLngNumDetailEndOfPage As Integer          '空白行 ループカウンタ
        Dim InLngNumDetailMaxCnt As Integer             '明細 行数
        ' Line position inside the current page for the customer being paginated; it counts up
        ' from 1 and is reset to 0 whenever the customer changes.
        Dim InLngNumDetailPageCntCur As Integer         '明細 ページ内行カウンタ(初期は"0")
        ' Page number written into each detail row; it restarts at 1 for each customer and grows
        ' only when one customer's lines run past a page.
        Dim InLngNumPageSunCurrent As Integer           '総頁数カウンタ
        ' Holds the numeric customer code of the block being paginated, compared against each
        ' detail's order number to detect a customer change.
        Dim InLngNumDetailFlg As Integer                '処理中の顧客コード
        ' Lines per printed page from P_GetIkkatsuLineMax; every customer's detail block is padded
        ' with blank rows to fill its last page.
        Dim InlngTotalPageMaxCnt As Integer             'ページごとの最大行数

        ' Number of header rows collected so far; it is also the top index of every header array,
        ' since index 0 is left empty.
        Dim InLngNumHeader As Integer                   'ヘッダーテーブル レコード数
        Dim InLngNumDetail As Integer                   '明細テーブル レコード数
        Dim InLngNumError As Integer                    '「0」ならエラーなし
        ' Count of INSERTs executed across both tables; Commit is reached only when it is above
        ' zero.
        Dim InIntDataCntDone As Integer                 '書き込み件数
        Dim IntNyukinAddCnt As Integer                  '追加用入金取引インデックス件数
        Dim IntNyukinDelCnt As Integer                  '更新用入金取引インデックス件数
        ' Records whether this call opened Temp1 itself, so that only then is it closed at the
        ' end.
        Dim bolOpenModeTemp1 As Boolean                 'Temp1 をこの処理でオープンした時 True

        ' Header arrays are parallel and 1-based: slot i in each belongs to the i-th kept
        ' customer, and slot 0 is an unused placeholder created by the initial New ...(0) {}.
        Dim InStrHeaCustomerCd() As String              'ヘッダーテーブル 顧客コード(伝票№)
        Dim StrHeadBunkatsuHead() As String             'ヘッダーテーブル 右上表示1
        Dim StrHeadBunkatsuTop() As String              'ヘッダーテーブル 右上表示2
        Dim InLngHeaCustomerCd() As Integer             'ヘッダーテーブル 顧客コード(数値)
        Dim InStrHeaCustomerGroupName() As String       'ヘッダーテーブル 顧客名
        Dim InStrHeaBillDateOfClose() As String         'ヘッダーテーブル 顧客カナ
        Dim InStrHeaHeadCustomerName() As String        'ヘッダーテーブル 顧客グループ名
        Dim InStrHeaPersonName() As String              'ヘッダーテーブル 顧客担当者名
        Dim InStrHeaCityCd() As String                  'ヘッダーテーブル 住所 市区町村コード
        Dim InStrHeaPostNo() As String                  'ヘッダーテーブル 住所 郵便番号
        Dim InStrHeaAddressNm() As String               'ヘッダーテーブル 住所 1行目
        Dim InStrHeaAddress1() As String                'ヘッダーテーブル 住所 2行目
        Dim InStrHeaAddress2() As String                'ヘッダーテーブル 住所 3行目
        Dim InStrHeaTelNoView() As String               'ヘッダーテーブル 顧客連絡先
        Dim InStrHeaNotes() As String                   'ヘッダーテーブル 備考
        Dim InStrHeaStaffName() As String               'ヘッダーテーブル 担当者名
        Dim InLngHeaStaffCd() As Integer                'ヘッダーテーブル 担当者コード
        Dim strHanbaiKbnNm1() As String                 'ヘッダーテーブル 販売種別
        Dim InStrHeaHeadP() As String                   'ヘッダーテーブル 請求書№
        Dim StrHeadBunkatsuTopRight() As String         'ヘッダーテーブル 予備メモ0
        Dim StrHeaYobiMemo1() As String                 'ヘッダーテーブル 予備メモ1
        Dim StrHeaYobiMemo2() As String                 'ヘッダーテーブル 予備メモ2
        Dim StrHeaYobiMemo3() As String                 'ヘッダーテーブル 予備メモ3
        Dim StrHeaYobiMemo4() As String                 'ヘッダーテーブル 予備メモ4
        Dim StrHeaYobiMemo5() As String                 'ヘッダーテーブル 予備メモ5
        Dim StrHeaYobiMemo6() As String                 'ヘッダーテーブル 予備メモ6
        Dim StrHeaYobiMemo7() As String                 'ヘッダーテーブル 予備メモ7
        Dim StrHeaYobiMemo8() As String                 'ヘッダーテーブル 予備メモ8
        Dim StrHeaYobiMemo9() As String                 'ヘッダーテーブル 予備メモ9
        ' LngUrikakeZan, LngNyukingaku and LngSeikyu hold the balance, the payments, and the
        ' balance minus payments for each header; they feed the Ikkatsu columns of the main table.
        Dim LngUrikakeZan() As Double                   '売掛残
        Dim LngNyukingaku() As Double                   '入金金額
        Dim LngSeikyu() As Double                       '今回請求金額
        Dim CurHeaNebiki() As Double                    'ヘッダーテーブル "売上額"
        Dim CurHeaHikazeiMoney() As Double              'ヘッダーテーブル "請求額"
        Dim CurHeaKurashiTotal() As Double              'ヘッダーテーブル 合計

        ' Detail arrays are parallel and 1-based in the same way; the read loop adds exactly one
        ' detail per kept customer, so detail i and header i describe the same customer.
        Dim InStrDetaOrderNo() As String                '明細テーブル 伝票№
        Dim InLngDetaKeyNo() As Integer                 '明細テーブル キーID
        Dim InLngDetaBlcNoSub() As Integer              '明細テーブル ブロック№サブ
        Dim InLngDetaShohinIdKey() As Integer           '明細テーブル 商品IDキー
        Dim InStrDetaGrp1() As String                   '明細テーブル 区分1
        Dim InStrDetaGrp2() As String                   '明細テーブル 区分2
        Dim InStrDetaGrp3() As String                   '明細テーブル 区分3
        Dim InStrDetaGrp4() As String                   '明細テーブル 区分4
        Dim StrDetaKubunHead() As String                '明細テーブル 品名
        Dim StrDetaPrice() As String                    '明細テーブル 金額(表示用)
        Dim StrDetaSuryo() As String                    '明細テーブル 数量
        Dim StrDetaUnit() As String                     '明細テーブル 単位
        Dim StrDetaBuhinMoney() As String               '明細テーブル 部品金額
        Dim StrDetaGijutsuMoney() As String             '明細テーブル 技術料
        Dim StrDetaShohiyoMoney() As String             '明細テーブル 諸費用
        Dim curDetaKazeiMoney() As Double               '課税金額
        Dim curDetaKaFeeNebiki() As Double              '値引
        Dim curDetaHiKazeiMoney() As Double             '非課税金額
        Dim curDetaKazeiTax() As Double                 '課税消費税
        Dim StrDetaTaxKbn() As String                   '税区分
        Dim curDetaTaxRitsu() As Double                 '税率
        Dim curDetaPrice() As Double                    '請求金額
        Dim curNyukinPrice() As Double                  '入金金額
        Dim InStrDetaItem1() As String                  '伝票日付

        Dim StrKbnHeadWork() As String
        Dim StrKbnFooterName As String                  '定数
        Dim StrDetaMemo1 As String                      '備考
        Dim strJoin As String                           'テーブル結合
        Dim StrWhere As String                          'データ選択条件
        Dim stItemDBKey As String                       '並び順
        Dim strTopRightStr As String
        Dim strKbnCustomerKb As String                  '顧客種別
        Dim strPrefName As String                       '県名
        Dim strHeadCityNm As String                     '市区町村名
        Dim strChoikiName As String                     '町域名
        Dim strHeadBanchi As String                     '番地
        Dim strBuillName As String                      '建物名
        Dim strRoomNo As String                         '部屋番号
        Dim strWork As String
        Dim strCityArray() As String
        Dim strHead As String                           'ヘッダー追加SQL
        Dim strDetail As String                         '明細追加SQL
        ' Per-row VALUES lists, each completed by prefixing strHead or strDetail; blank slots are
        ' skipped at write time.
        Dim strInsertHeader() As String                 'ヘッダー追加SQL 値
        Dim strInsertDetail() As String                 '明細追加SQL 値

        '集計年,月
        StrShimeDateYYYY = MjComStringProc.P_GetStringLeft(InStrShutYYYYMMDD, 4)
        ' Splits the YYYYMMDD cutoff into year, month and day strings; for example, a cutoff with
        ' month 05 and day 20 gives StrShimeDateMM "05" and StrShimeDateDD "20".
        StrShimeDateMM = MjComStringProc.P_GetStringMid(InStrShutYYYYMMDD, 5, 2)
        StrShimeDateDD = MjComStringProc.P_GetStringMid(InStrShutYYYYMMDD, 7, 2)

        ' Default result: every Exit Function below returns 0, which the caller sees as no data or
        ' error.
        P_MakeTmpRptIkkatusSaledNoneBill = 0

        '定数設定
        StrKbnFooterName = "内消費税等"

        StrDetaMemo1 = "※金額は税込金額です。"

        ReDim StrKbnHeadWork(0)

        StrTbl = InStrTargetTable

        '-----------------------------------------------------------------------
        '   一括請求書用ページごとの最大行数の取得
        '-----------------------------------------------------------------------
        InlngTotalPageMaxCnt = P_GetIkkatsuLineMax(InIntTypeMode, InlngTaxHasuProcCls)
        ' A line count of 0 is treated as an unknown paper type; the message names the type, and
        ' the function returns 0 before touching any table.
        If InlngTotalPageMaxCnt = 0 Then
            '用紙タイプエラー
            Call ComMjMsgBox.S_MsgBox("用紙タイプエラー TYPE=" & InIntTypeMode & " P_MakeTmpRptIkkatusYYYYMMDDSaledNoneShimeDay", "S", 1)
            Exit Function
        End If

        '現在日付を得る
        StrToday = Date.Now

        '-----------------------------------------------------------------------
        '   会社情報取得
        '-----------------------------------------------------------------------
        S_SetObjVariableJishaJoho()

        'データ検索
        SqlString = P_MakeTmpRptIkkatusSaledNoneSubMakeSqlSelect(StrTbl)
        ' The LEFT JOIN keeps transaction rows whose customer has no master record; for those,
        ' TblMfCustomer.BillShimeDay is Null and the WHERE clause falls back to closing day 31.
        strJoin = "FROM " & StrTbl & " LEFT JOIN TblMfCustomer ON " & StrTbl & ".CustomerCd = TblMfCustomer.CustomerCd "

        '月末締めかどうか
        If MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(StrShimeDateYYYY & "/" & StrShimeDateMM & "/01"), 201) = InStrShutYYYYMMDD Then
            tmpSHIMEDAY = True
        Else               '月末でない
            tmpSHIMEDAY = False
        End If

        ' Only undeleted rows (DeleteFlg '0') whose KonkaiBillDay is on or before the processing
        ' day are candidates; the processing day is formatted by P_DateFormat2 with mode 0 and
        ' compared as text.
        StrWhere = " WHERE(" & StrTbl & ".DeleteFlg='0') "
        StrWhere = StrWhere & " AND (" & StrTbl & ".KonkaiBillDay<='" & MjComStringProc.P_DateFormat2(InStrShutShoriDay, 0) & "') "
        StrWhere = StrWhere & " AND ("

        '抽出対象年月
        StrWhere = StrWhere & "("
        ' This Jet SQL expression adds one month to the first of the row's target year and month,
        ' then keeps the year (Left 4) and month (Mid 6,2), giving YYYYMM of the following month;
        ' target month 12 rolls over to month 01 of the next year through DateAdd.
        StrWhere = StrWhere & "Left$(DateAdd('m',1,Format$([" & StrTbl & "].[KonkaiTargetYYYY],'0000') & '/' & "
        StrWhere = StrWhere & "Format$([" & StrTbl & "].[KonkaiTargetMM],'00') & '/01'),4) & "
        StrWhere = StrWhere & "Mid$(DateAdd('m',1,Format$([" & StrTbl & "].[KonkaiTargetYYYY],'0000') & '/' & "
        StrWhere = StrWhere & "Format$([" & StrTbl & "].[KonkaiTargetMM],'00') & '/01'),6,2) & "
        '抽出対象日
        StrWhere = StrWhere & "IIf([TblMfCustomer].[BillShimeDay] Is Null,'31',"
        ' The day part is the customer's BillShimeDay as two digits, or '31' when it is Null,
        ' blank or '0'. For example, target month 04 with closing day 20 yields the year followed
        ' by '0520', and with no closing day it yields the year followed by '0531'.
        StrWhere = StrWhere & "IIf(Trim([TblMfCustomer].[BillShimeDay] & '')='','31',"
        StrWhere = StrWhere & "IIf(Trim([TblMfCustomer].[BillShimeDay] & '')='0','31',"
        StrWhere = StrWhere & "Format$([TblMfCustomer].[BillShimeDay],'00')))))<'"

        ' The combined string is compared as text with a strict less-than. In month-end mode the
        ' limit is YYYYMM31, so a closing day below 31 in the cutoff month qualifies but day 31
        ' itself does not; otherwise the limit is the exact cutoff YYYYMMDD.
        If tmpSHIMEDAY Then
            StrWhere = StrWhere & StrShimeDateYYYY & StrShimeDateMM & "31')"
        Else
            StrWhere = StrWhere & StrShimeDateYYYY & StrShimeDateMM & StrShimeDateDD & "')"
        End If

        ' Ordering by CustomerCd matters because the pagination pass below detects a new customer
        ' only by comparing consecutive order numbers.
        stItemDBKey = " ORDER BY " & StrTbl & ".CustomerCd;"

        SqlString = SqlString & strJoin & StrWhere & stItemDBKey

        'DataReader オブジェクトを生成する
        adoCmdReadTemp = New OleDbCommand(SqlString, ComMjOLE.PubCnDat)

        ' The reader runs on the data connection PubCnDat, while the print tables are written
        ' later through PubCnectTemp1.
        adoRcdReadTemp = adoCmdReadTemp.ExecuteReader()

        ' Every array starts with one empty slot at index 0; rows are stored from index 1 so that
        ' UBound equals the row count.
        InLngNumHeader = 0   'データカウント
        InStrHeaCustomerCd = New String(InLngNumHeader) {}
        StrHeadBunkatsuHead = New String(InLngNumHeader) {}
        StrHeadBunkatsuTop = New String(InLngNumHeader) {}
        InLngHeaCustomerCd = New Integer(InLngNumHeader) {}
        InStrHeaCustomerGroupName = New String(InLngNumHeader) {}
        InStrHeaBillDateOfClose = New String(InLngNumHeader) {}
        InStrHeaHeadCustomerName = New String(InLngNumHeader) {}
        InStrHeaPersonName = New String(InLngNumHeader) {}
        InStrHeaCityCd = New String(InLngNumHeader) {}
        InStrHeaPostNo = New String(InLngNumHeader) {}
        InStrHeaAddressNm = New String(InLngNumHeader) {}
        InStrHeaAddress1 = New String(InLngNumHeader) {}
        InStrHeaAddress2 = New String(InLngNumHeader) {}
        InStrHeaTelNoView = New String(InLngNumHeader) {}
        InStrHeaNotes = New String(InLngNumHeader) {}
        InStrHeaStaffName = New String(InLngNumHeader) {}
        InLngHeaStaffCd = New Integer(InLngNumHeader) {}
        strHanbaiKbnNm1 = New String(InLngNumHeader) {}
        InStrHeaHeadP = New String(InLngNumHeader) {}
        StrHeadBunkatsuTopRight = New String(InLngNumHeader) {}
        StrHeaYobiMemo1 = New String(InLngNumHeader) {}
        StrHeaYobiMemo2 = New String(InLngNumHeader) {}
        StrHeaYobiMemo3 = New String(InLngNumHeader) {}
        StrHeaYobiMemo4 = New String(InLngNumHeader) {}
        StrHeaYobiMemo5 = New String(InLngNumHeader) {}
        StrHeaYobiMemo6 = New String(InLngNumHeader) {}
        StrHeaYobiMemo7 = New String(InLngNumHeader) {}
        StrHeaYobiMemo8 = New String(InLngNumHeader) {}
        StrHeaYobiMemo9 = New String(InLngNumHeader) {}
        LngUrikakeZan = New Double(InLngNumHeader) {}
        LngNyukingaku = New Double(InLngNumHeader) {}
        LngSeikyu = New Double(InLngNumHeader) {}
        CurHeaNebiki = New Double(InLngNumHeader) {}
        CurHeaHikazeiMoney = New Double(InLngNumHeader) {}
        CurHeaKurashiTotal = New Double(InLngNumHeader) {}

        InLngNumDetail = 0   'データカウント
        InStrDetaOrderNo = New String(InLngNumDetail) {}
        InLngDetaKeyNo = New Integer(InLngNumDetail) {}
        InLngDetaBlcNoSub = New Integer(InLngNumDetail) {}
        InLngDetaShohinIdKey = New Integer(InLngNumDetail) {}
        InStrDetaGrp1 = New String(InLngNumDetail) {}
        InStrDetaGrp2 = New String(InLngNumDetail) {}
        InStrDetaGrp3 = New String(InLngNumDetail) {}
        InStrDetaGrp4 = New String(InLngNumDetail) {}
        StrDetaKubunHead = New String(InLngNumDetail) {}
        StrDetaPrice = New String(InLngNumDetail) {}
        StrDetaSuryo = New String(InLngNumDetail) {}
        StrDetaUnit = New String(InLngNumDetail) {}
        StrDetaBuhinMoney = New String(InLngNumDetail) {}
        StrDetaGijutsuMoney = New String(InLngNumDetail) {}
        StrDetaShohiyoMoney = New String(InLngNumDetail) {}
        curDetaKazeiMoney = New Double(InLngNumDetail) {}
        curDetaKaFeeNebiki = New Double(InLngNumDetail) {}
        curDetaHiKazeiMoney = New Double(InLngNumDetail) {}
        curDetaKazeiTax = New Double(InLngNumDetail) {}
        StrDetaTaxKbn = New String(InLngNumDetail) {}
        curDetaTaxRitsu = New Double(InLngNumDetail) {}
        curDetaPrice = New Double(InLngNumDetail) {}
        curNyukinPrice = New Double(InLngNumDetail) {}
        InStrDetaItem1 = New String(InLngNumDetail) {}

        '印刷用テーブルのクリア
        If ComMjOLE.P_JetTempMdb1TableDelete("TmpRptHANA4WPMain") = False Then
            ' Both print tables are emptied before anything is inserted. If either delete fails,
            ' the open reader and command are released and 0 is returned; if only the sub-table
            ' delete fails, the main table has already been emptied.
            Call ComMjMsgBox.S_MsgBox("TmpRptHANA4WPMain DELETE 失敗 処理を中止します。", "S", 1)
            adoRcdReadTemp.Close()
            adoCmdReadTemp.Dispose()
            Exit Function
        End If
        If ComMjOLE.P_JetTempMdb1TableDelete("TmpRptHANA4WPSub") = False Then
            Call ComMjMsgBox.S_MsgBox("TmpRptHANA4WPSub DELETE 失敗 処理を中止します。", "S", 1)
            adoRcdReadTemp.Close()
            adoCmdReadTemp.Dispose()
            Exit Function
        End If

        ' The two ByRef output arrays are reset to a single unused slot, so callers get entries
        ' from index 1 with UBound equal to the entry count; with no payments they come back with
        ' UBound 0.
        InLngNumDetailFlg = 0
        IntNyukinAddCnt = 0
        OutStrNyukinAddTableIndex = New String(IntNyukinAddCnt) {}
        IntNyukinDelCnt = 0
        OutStrNyukinDelTableIndex = New String(IntNyukinDelCnt) {}

        'レコード準備
        Do While adoRcdReadTemp.Read()
            'レコードが存在します。
            If adoRcdReadTemp.HasRows Then

                ' These arrays are re-created with one slot on each pass, so payment dates from
                ' one customer never carry into the next.
                Dim AryNyukinDate1(0) As String         '入金伝票日付１
                Dim AryNyukinDate1InIndex(0) As Integer '入金伝票日付１[IN]
                Dim AryNyukinDate2(0) As String         '入金伝票日付２
                Dim AryNyukinDate2InIndex(0) As Integer '入金伝票日付２[IN]
                Dim LngNyukinGaku1 As Double
                '伝票日付１よりの入金額取得
                LngNyukinGaku1 = MjComTranslator.P_GetTransDtUrikakeNyukinSumOutIndexShimeDay(adoRcdReadTemp("CustomerCd").ToString(), StrShimeDateYYYY, StrShimeDateMM, StrShimeDateDD, InStrNyukinYYYYMMDD, AryNyukinDate1, AryNyukinDate1InIndex, AryNyukinDate2, AryNyukinDate2InIndex)

                Dim LngUrikakeZan1 As Double
                ' A KonkaiSeikyuKin that is blank or non-numeric counts as 0 rather than raising a
                ' conversion error.
                If IsNumeric(adoRcdReadTemp("KonkaiSeikyuKin").ToString()) = True Then
                    LngUrikakeZan1 = CDbl(adoRcdReadTemp("KonkaiSeikyuKin").ToString())
                Else
                    LngUrikakeZan1 = 0
                End If

                '売掛も入金も0円の場合は表示しない
                If LngUrikakeZan1 = 0 And LngNyukinGaku1 = 0 Then
                    GoTo NextData
                End If

                '一括請求作成日付が入金を超えている場合、入金取引テーブルのクリア処理対象とする
                If UBound(AryNyukinDate1) > 0 Then
                    ' Each payment date in the first array becomes one entry of the form
                    ' CustomerCd, Tab, date, Tab, index in the add list; the second array feeds
                    ' the update list in the same way.
                    For InLngNumLoopH = 1 To UBound(AryNyukinDate1)
                        IntNyukinAddCnt = IntNyukinAddCnt + 1
                        ReDim Preserve OutStrNyukinAddTableIndex(IntNyukinAddCnt)
                        OutStrNyukinAddTableIndex(IntNyukinAddCnt) = adoRcdReadTemp("CustomerCd").ToString() & vbTab & AryNyukinDate1(InLngNumLoopH) & vbTab & CStr(AryNyukinDate1InIndex(InLngNumLoopH))
                    Next
                End If
                If UBound(AryNyukinDate2) > 0 Then
                    For InLngNumLoopH = 1 To UBound(AryNyukinDate2)
                        IntNyukinDelCnt = IntNyukinDelCnt + 1
                        ReDim Preserve OutStrNyukinDelTableIndex(IntNyukinDelCnt)
                        OutStrNyukinDelTableIndex(IntNyukinDelCnt) = adoRcdReadTemp("CustomerCd").ToString() & vbTab & AryNyukinDate2(InLngNumLoopH) & vbTab & CStr(AryNyukinDate2InIndex(InLngNumLoopH))
                    Next
                End If

                ' Grows every header array by one slot with ReDim Preserve; they must all be
                ' resized together, or a later index would be out of range.
                InLngNumHeader = InLngNumHeader + 1
                ReDim Preserve InStrHeaCustomerCd(InLngNumHeader)
                ReDim Preserve StrHeadBunkatsuHead(InLngNumHeader)
                ReDim Preserve StrHeadBunkatsuTop(InLngNumHeader)
                ReDim Preserve InLngHeaCustomerCd(InLngNumHeader)
                ReDim Preserve InStrHeaCustomerGroupName(InLngNumHeader)  '顧客名
                ReDim Preserve InStrHeaBillDateOfClose(InLngNumHeader)    '顧客カナ
                ReDim Preserve InStrHeaHeadCustomerName(InLngNumHeader)   '顧客グループ名
                ReDim Preserve InStrHeaPersonName(InLngNumHeader)         '担当者名
                ReDim Preserve InStrHeaCityCd(InLngNumHeader)             '市区町村コード
                ReDim Preserve InStrHeaPostNo(InLngNumHeader)             '郵便番号
                ReDim Preserve InStrHeaAddressNm(InLngNumHeader)          '住所1行目
                ReDim Preserve InStrHeaAddress1(InLngNumHeader)           '住所2行目
                ReDim Preserve InStrHeaAddress2(InLngNumHeader)           '住所3行目
                ReDim Preserve InStrHeaTelNoView(InLngNumHeader)
                ReDim Preserve InStrHeaNotes(InLngNumHeader)
                ReDim Preserve InStrHeaStaffName(InLngNumHeader)
                ReDim Preserve InLngHeaStaffCd(InLngNumHeader)
                ReDim Preserve strHanbaiKbnNm1(InLngNumHeader)
                ReDim Preserve InStrHeaHeadP(InLngNumHeader)
                ReDim Preserve StrHeadBunkatsuTopRight(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo1(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo2(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo3(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo4(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo5(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo6(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo7(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo8(InLngNumHeader)
                ReDim Preserve StrHeaYobiMemo9(InLngNumHeader)
                ReDim Preserve LngUrikakeZan(InLngNumHeader)    '売掛残
                ReDim Preserve LngNyukingaku(InLngNumHeader)    '入金額
                ReDim Preserve LngSeikyu(InLngNumHeader)        '今回請求金額
                ReDim Preserve CurHeaNebiki(InLngNumHeader)
                ReDim Preserve CurHeaHikazeiMoney(InLngNumHeader)
                ReDim Preserve CurHeaKurashiTotal(InLngNumHeader)

                LngUrikakeZan(InLngNumHeader) = LngUrikakeZan1                                      '売掛残
                LngNyukingaku(InLngNumHeader) = LngNyukinGaku1                                      '入金額
                ' The billing amount is balance minus payments, for example 50,000 − 20,000 =
                ' 30,000; it goes negative when payments exceed the balance. CurHeaNebiki is fixed
                ' at 0, so CurHeaHikazeiMoney equals LngSeikyu.
                LngSeikyu(InLngNumHeader) = LngUrikakeZan(InLngNumHeader) - LngNyukingaku(InLngNumHeader)    '今回請求額=売掛残-入金額
                CurHeaNebiki(InLngNumHeader) = 0                                                    '対象外
                CurHeaHikazeiMoney(InLngNumHeader) = LngSeikyu(InLngNumHeader) + CurHeaNebiki(InLngNumHeader)
                CurHeaKurashiTotal(InLngNumHeader) = 0

                '●ヘッダー
                InStrHeaCustomerCd(InLngNumHeader) = adoRcdReadTemp("CustomerCd").ToString()      '顧客コード
                ' The customer code serves three roles: the text order number, the billing number,
                ' and an integer customer code.
                InStrHeaHeadP(InLngNumHeader) = adoRcdReadTemp("CustomerCd").ToString()           '請求書№
                ' The CustomerCd must be numeric for this CInt conversion to succeed.
                InLngHeaCustomerCd(InLngNumHeader) = CInt(Trim(adoRcdReadTemp("CustomerCd").ToString() & Space(1)))

                strTopRightStr = ""
                ' P_TopRightMake returns the TopRight1 text; strTopRightStr and the
                ' StrHeadBunkatsuTop slot are passed as arguments and later written into YobiMemo0
                ' and TopRight2. strTopRightStr is cleared first so no value from the previous
                ' customer is passed in.
                StrHeadBunkatsuHead(InLngNumHeader) = P_TopRightMake(InIntDateMode, InStrHeaHeadP(InLngNumHeader), StrShimeDateYYYY, StrShimeDateMM, "", InIntTypeMode, "", strTopRightStr, StrHeadBunkatsuTop(InLngNumHeader))
                StrHeadBunkatsuTopRight(InLngNumHeader) = strTopRightStr
                ' Appending a space before Trim gives a trimmed string for any field value,
                ' including an empty one.
                InStrHeaCustomerGroupName(InLngNumHeader) = Trim(adoRcdReadTemp("CutomerName").ToString() & Space(1))        '顧客名称
                InStrHeaHeadCustomerName(InLngNumHeader) = Trim(adoRcdReadTemp("CustomerGroupName").ToString() & Space(1))   '顧客グループ名称
                InStrHeaPersonName(InLngNumHeader) = Trim(adoRcdReadTemp("CustomerStaffName").ToString() & Space(1))         '顧客担当者名
                strKbnCustomerKb = Trim(adoRcdReadTemp("KbnCustomer").ToString() & Space(1))                                 '顧客種別
                ' The customer kana is stored in InStrHeaBillDateOfClose, which is written to the
                ' CustomerKana column.
                InStrHeaBillDateOfClose(InLngNumHeader) = Trim(adoRcdReadTemp("CustomerKana").ToString() & Space(1))         '顧客カナ
                InStrHeaCityCd(InLngNumHeader) = Trim(adoRcdReadTemp("CityCd").ToString() & Space(1))                        '住所 市区町村コード
                InStrHeaPostNo(InLngNumHeader) = Trim(adoRcdReadTemp("PostNo").ToString() & Space(1))                        '住所 郵便番号
                strPrefName = Trim(adoRcdReadTemp("PrefName").ToString() & Space(1))                                         '県名
                strHeadCityNm = Trim(adoRcdReadTemp("CityName").ToString() & Space(1))                                       '市区町村名

                '市区町村コードより県名、市区町村名を取得
                strWork = MjComTranslator.P_GetTransCity(adoRcdReadTemp("CityCd").ToString(), 1)
                If Trim(strWork & Space(1)) <> "" Then
                    strCityArray = strWork.Split(CChar(vbTab))
                    If UBound(strCityArray) >= 1 Then
                        strPrefName = strCityArray(0)
                        strHeadCityNm = strCityArray(1)
                    End If
                End If

                strChoikiName = Trim(adoRcdReadTemp("ChoikiName").ToString() & Space(1))      '町域名
                strHeadBanchi = Trim(adoRcdReadTemp("Banchi").ToString() & Space(1))          '番地
                strBuillName = Trim(adoRcdReadTemp("BuillName").ToString() & Space(1))        '建物名
                strRoomNo = Trim(adoRcdReadTemp("RoomNo").ToString() & Space(1))              '部屋番号

                '顧客名称帳合
                If Trim(InStrHeaHeadCustomerName(InLngNumHeader) & Space(1)) = "" Then
                    If Trim(InStrHeaPersonName(InLngNumHeader) & Space(1)) = "" Then
                        If strKbnCustomerKb <> "1" Then
                            InStrHeaCustomerGroupName(InLngNumHeader) = Trim(InStrHeaCustomerGroupName(InLngNumHeader) & Space(1)) & " 御中"
                        Else
                            InStrHeaCustomerGroupName(InLngNumHeader) = Trim(InStrHeaCustomerGroupName(InLngNumHeader) & Space(1)) & " 様"
                        End If
                    Else
                        InStrHeaCustomerGroupName(InLngNumHeader) = Trim(InStrHeaCustomerGroupName(InLngNumHeader) & Space(1))
                    End If
                Else
                    InStrHeaCustomerGroupName(InLngNumHeader) = Trim(InStrHeaCustomerGroupName(InLngNumHeader) & Space(1))
                End If
                '顧客グループ名表示帳合
                If Trim(InStrHeaHeadCustomerName(InLngNumHeader) & Space(1)) <> "" Then
                    If Trim(InStrHeaPersonName(InLngNumHeader) & Space(1)) = "" Then
                        InStrHeaHeadCustomerName(InLngNumHeader) = Trim(InStrHeaHeadCustomerName(InLngNumHeader) & Space(1)) & " 御中"
                    Else
                        InStrHeaHeadCustomerName(InLngNumHeader) = Trim(InStrHeaHeadCustomerName(InLngNumHeader) & Space(1))
                    End If
                Else
                    InStrHeaHeadCustomerName(InLngNumHeader) = ""
                End If
                '担当者名帳合
                If Trim(InStrHeaPersonName(InLngNumHeader) & Space(1)) <> "" Then
                    InStrHeaPersonName(InLngNumHeader) = Trim(InStrHeaPersonName(InLngNumHeader) & Space(1)) & " 様"
                End If

                '住所
                InStrHeaPostNo(InLngNumHeader) = "〒" & MjComStringProc.P_GetPostNoFormat(InStrHeaPostNo(InLngNumHeader))

                strWork = Trim(strPrefName & Space(1)) & Trim(strHeadCityNm & Space(1)) & Trim(strChoikiName & Space(1)) & Trim(strHeadBanchi & Space(1))
                If strWork.Length <= 24 Then
                    InStrHeaAddressNm(InLngNumHeader) = strWork
                    InStrHeaAddress1(InLngNumHeader) = Trim(strBuillName & Space(1)) & Trim(strRoomNo & Space(1))
                    InStrHeaAddress2(InLngNumHeader) = ""
                Else
                    '住所が長い場合（ワードラップ時）
                    strWork = Trim(strPrefName & Space(1)) & Trim(strHeadCityNm & Space(1)) & Trim(strChoikiName & Space(1))
                    If strWork.Length <= 24 Then
                        InStrHeaAddressNm(InLngNumHeader) = strWork
                        InStrHeaAddress1(InLngNumHeader) = MjComStringProc.P_GetStringRight(StrConv(Space(24), VbStrConv.Wide) & Trim(strHeadBanchi & Space(1)), 23)
                        InStrHeaAddress2(InLngNumHeader) = Trim(strBuillName & Space(1)) & Trim(strRoomNo & Space(1))
                    Else
                        ' If even that exceeds 24 characters, the lines are split as prefecture
                        ' and city, district and block, then building and room, with no further
                        ' length check.
                        InStrHeaAddressNm(InLngNumHeader) = Trim(strPrefName & Space(1)) & Trim(strHeadCityNm & Space(1))
                        InStrHeaAddress1(InLngNumHeader) = Trim(strChoikiName & Space(1)) & Trim(strHeadBanchi & Space(1))
                        InStrHeaAddress2(InLngNumHeader) = Trim(strBuillName & Space(1)) & Trim(strRoomNo & Space(1))
                    End If
                End If

                ' Notes, staff and sales type are left blank for these invoices.
                InStrHeaNotes(InLngNumHeader) = ""
                InStrHeaStaffName(InLngNumHeader) = ""
                InLngHeaStaffCd(InLngNumHeader) = 0
                strHanbaiKbnNm1(InLngNumHeader) = ""

                '明細ID加算
                InLngNumDetail = InLngNumDetail + 1
                ReDim Preserve InStrDetaOrderNo(InLngNumDetail)
                ReDim Preserve InLngDetaKeyNo(InLngNumDetail)
                ReDim Preserve InLngDetaBlcNoSub(InLngNumDetail)
                ReDim Preserve InLngDetaShohinIdKey(InLngNumDetail)
                ReDim Preserve InStrDetaGrp1(InLngNumDetail)
                ReDim Preserve InStrDetaGrp2(InLngNumDetail)
                ReDim Preserve InStrDetaGrp3(InLngNumDetail)
                ReDim Preserve InStrDetaGrp4(InLngNumDetail)
                ReDim Preserve StrDetaKubunHead(InLngNumDetail)
                ReDim Preserve StrDetaPrice(InLngNumDetail)
                ReDim Preserve StrDetaSuryo(InLngNumDetail)
                ReDim Preserve StrDetaUnit(InLngNumDetail)
                ReDim Preserve StrDetaBuhinMoney(InLngNumDetail)
                ReDim Preserve StrDetaGijutsuMoney(InLngNumDetail)
                ReDim Preserve StrDetaShohiyoMoney(InLngNumDetail)
                ReDim Preserve curDetaKazeiMoney(InLngNumDetail)
                ReDim Preserve curDetaKaFeeNebiki(InLngNumDetail)
                ReDim Preserve curDetaHiKazeiMoney(InLngNumDetail)
                ReDim Preserve curDetaKazeiTax(InLngNumDetail)
                ReDim Preserve StrDetaTaxKbn(InLngNumDetail)
                ReDim Preserve curDetaTaxRitsu(InLngNumDetail)
                ReDim Preserve curDetaPrice(InLngNumDetail)
                ReDim Preserve curNyukinPrice(InLngNumDetail)
                ReDim Preserve InStrDetaItem1(InLngNumDetail)

                InStrDetaOrderNo(InLngNumDetail) = adoRcdReadTemp("CustomerCd").ToString()      '伝票№
                InLngDetaShohinIdKey(InLngNumDetail) = 0
                InStrDetaItem1(InLngNumDetail) = ""                                              '伝票日付
                ' KeyNo is the running detail index; BlcNoSub is always 1 and the item key is
                ' always 0.
                InLngDetaKeyNo(InLngNumDetail) = InLngNumDetail
                InLngDetaBlcNoSub(InLngNumDetail) = 1
                curDetaKazeiMoney(InLngNumDetail) = 0
                curDetaHiKazeiMoney(InLngNumDetail) = 0
                curDetaKaFeeNebiki(InLngNumDetail) = 0
                curDetaKazeiTax(InLngNumDetail) = 0
                curDetaPrice(InLngNumDetail) = LngSeikyu(InLngNumHeader)
                InLngShohizei = 0
                curDetaTaxRitsu(InLngNumDetail) = 0
                StrDetaTaxKbn(InLngNumDetail) = ""
                StrDetaKubunHead(InLngNumDetail) = "繰越額　※　今回のお買い上げはございません。　※"   '品名
                ' The display price uses the pattern #,###, so 30000 becomes '30,000'; the numeric
                ' value goes separately into IkkatsuSeikyuMem.
                StrDetaPrice(InLngNumDetail) = MjComStringProc.P_NumFormatVB(curDetaPrice(InLngNumDetail), "#,###")
                StrDetaSuryo(InLngNumDetail) = "1 式"

' This label is reached both after a normal row and by the GoTo for skipped customers, so skipped
' rows add nothing to any array.
NextData:
            End If
        Loop

        'DataReaderオブジェクトを閉じる
        adoRcdReadTemp.Close()

        'DataReaderオブジェクトを破棄
        adoCmdReadTemp.Dispose()

        '一括請求書テーブル書込み
        If InLngNumHeader <> 0 Then

            ' Temp1 is opened here only if it is not already open. On failure, a message is shown,
            ' the ComFrmGetStringWIdth form is closed and 0 is returned.
            If ComMjOLE.PubBlnOpenModeTemp1 = False Then       'Temp1 がオープンされていない時、処理するごとにオープン
                bolOpenModeTemp1 = True
                If ComMjOLE.P_JetMdbOpenTempMdb1() = False Then
                    Call ComMjMsgBox.S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & ComMjVariable.PubStrTmpFullName1, "S", 1)
                    My.Forms.ComFrmGetStringWIdth.Close()
                    Exit Function
                End If
            End If

            ' Column list of the main table; values are positional, so this order must match the
            ' value order built for each header below, one for one.
            strHead = "INSERT INTO TmpRptHANA4WPMain"
            strHead = strHead & " ("
            strHead = strHead & "OrderNo, "  '伝票№
            strHead = strHead & "TopRight1, "
            strHead = strHead & "TopRight2, "
            strHead = strHead & "CarNameCarKindNm, "
            strHead = strHead & "GradeType, "
            strHead = strHead & "Katashiki, "
            strHead = strHead & "TorokuNo, "
            strHead = strHead & "ShadaiBango, "
            strHead = strHead & "SokoKyori, "
            strHead = strHead & "KatashikiRuibetsuNo, "
            strHead = strHead & "ShonenTorokuGEEMM, "
            strHead = strHead & "DateShaken, "
            strHead = strHead & "GendokiKatashiki, "
            strHead = strHead & "DateToroku, "
            strHead = strHead & "CustomerCd, "
            strHead = strHead & "CutomerName, "
            strHead = strHead & "CustomerKana, "
            strHead = strHead & "CustomerGroupName, "
            strHead = strHead & "CustomerStaffName, "
            strHead = strHead & "CutomerCityCd, "
            strHead = strHead & "CutomerPostNo, "
            strHead = strHead & "CutomerAddress1, "
            strHead = strHead & "CutomerAddress2, "
            strHead = strHead & "CutomerAddress3, "
            strHead = strHead & "CutomerTelNoView, "
            strHead = strHead & "CodeView, "
            strHead = strHead & "CustomerCarId, "
            strHead = strHead & "Notes, "
            strHead = strHead & "StaffName, "
            strHead = strHead & "StaffCd, "
            strHead = strHead & "BuhinMoneyTotal, "
            strHead = strHead & "GijutsuMoneyTotal, "
            strHead = strHead & "ShohiyoMoneyTotal, "
            strHead = strHead & "TaxInfo, "
            strHead = strHead & "KazeiTotal, "
            strHead = strHead & "HikazeiTotal, "
            strHead = strHead & "ShohizeiMoney, "
            strHead = strHead & "TotalMoney, "
            strHead = strHead & "Furikomi1, "
            strHead = strHead & "Furikomi2, "
            strHead = strHead & "Furikomi3, "
            strHead = strHead & "Furikomi4, "
            strHead = strHead & "Furikomi5, "
            strHead = strHead & "JishaNm1, "
            strHead = strHead & "JishaNm2, "
            strHead = strHead & "JishaPostNo, "
            strHead = strHead & "JishaAdress1, "     '会社住所１
            strHead = strHead & "JishaAdress2, "     '会社住所２
            strHead = strHead & "JishaAdress3, "     '会社住所３列（ビル名など）
            strHead = strHead & "JishaTelFax, "
            strHead = strHead & "UserNmTopInfo, "    'ログインユーザーのテキスト
            strHead = strHead & "HanbaiKbnNm, "      '販売種別
            strHead = strHead & "BillingCd, "        '請求書№
            strHead = strHead & "YobiMemo0, "
            strHead = strHead & "YobiMemo1, "
            strHead = strHead & "YobiMemo2, "        '印刷モード
            strHead = strHead & "YobiMemo3, "
            strHead = strHead & "YobiMemo4, "
            strHead = strHead & "YobiMemo5, "
            strHead = strHead & "YobiMemo6, "
            strHead = strHead & "YobiMemo7, "
            strHead = strHead & "YobiMemo8, "
            strHead = strHead & "YobiMemo9, "
            strHead = strHead & "IkkatsuZenkai, "
            strHead = strHead & "IkkatsuNyukin, "
            strHead = strHead & "IkkatsuZan, "
            strHead = strHead & "IkkatsuUri, "
            strHead = strHead & "IkkatsuSeikyu, "
            strHead = strHead & "TaxRitsu, "
            strHead = strHead & "TaxKbn, "
            strHead = strHead & "TaxHasuShori) "
            strHead = strHead & "values ("

            ' Column list of the detail table; each VALUES string below and each blank row from
            ' P_SetMemberDataDefault must follow this order.
            strDetail = "INSERT INTO TmpRptHANA4WPSub"
            strDetail = strDetail & " ("
            strDetail = strDetail & "OrderNo, "
            strDetail = strDetail & "BlcNo, "
            strDetail = strDetail & "BlcNoSub, "
            strDetail = strDetail & "MfShohinIdKey, "
            strDetail = strDetail & "Grp1, "
            strDetail = strDetail & "Grp2, "
            strDetail = strDetail & "Grp3, "
            strDetail = strDetail & "Grp4, "
            strDetail = strDetail & "HINMEI, "
            strDetail = strDetail & "PRICE, "
            strDetail = strDetail & "Suryo, "
            strDetail = strDetail & "Unit, "
            strDetail = strDetail & "BuhinMoney, "
            strDetail = strDetail & "GijutsuMoney, "
            strDetail = strDetail & "ShohiyoMoney, "
            strDetail = strDetail & "Tax, "
            strDetail = strDetail & "Pages, "
            strDetail = strDetail & "MaxPages, "
            strDetail = strDetail & "IkkatsuKazeiMoney, "
            strDetail = strDetail & "IkkatsuNebiki, "
            strDetail = strDetail & "IkkatsuHiKazeiMoney, "
            strDetail = strDetail & "IkkatsuKazeiTax, "
            strDetail = strDetail & "IkkatsuTaxKbn, "
            strDetail = strDetail & "IkkatsuTaxRitsu, "
            strDetail = strDetail & "IkkatsuSeikyuMem, "
            strDetail = strDetail & "IkkatsuNyukinMem, "
            strDetail = strDetail & "DateSaled) "
            strDetail = strDetail & "values ("

            'TmpRptHANA4WPMainテーブル追加用SQL
            ReDim strInsertHeader(0)
            ' Builds one VALUES list per header, 1-based like the arrays. OrderNo and CustomerCd
            ' go in unquoted as numbers; text values pass through P_GetForDbSetString before being
            ' put in single quotes.
            For InLngNumLoopH = 1 To UBound(InStrHeaCustomerCd)
                ReDim Preserve strInsertHeader(InLngNumLoopH)

                strInsertHeader(InLngNumLoopH) = InStrHeaCustomerCd(InLngNumLoopH) & ", "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeadBunkatsuHead(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeadBunkatsuTop(InLngNumLoopH)) & "', "
                ' The columns from CarNameCarKindNm through DateToroku are filled with empty
                ' strings.
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & InLngHeaCustomerCd(InLngNumLoopH) & ", "      '顧客コード
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaCustomerGroupName(InLngNumLoopH)) & "', "     '顧客名
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaBillDateOfClose(InLngNumLoopH)) & "', "       '顧客カナ
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaHeadCustomerName(InLngNumLoopH)) & "', "      '顧客グループ名
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaPersonName(InLngNumLoopH)) & "', "            '顧客担当者名
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaCityCd(InLngNumLoopH)) & "', "                '顧客住所コード
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaPostNo(InLngNumLoopH)) & "', "                '顧客郵便番号
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaAddressNm(InLngNumLoopH)) & "', "             '顧客住所1
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaAddress1(InLngNumLoopH)) & "', "              '顧客住所2
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaAddress2(InLngNumLoopH)) & "', "              '顧客住所3
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaTelNoView(InLngNumLoopH)) & "', "             '顧客連絡先
                ' CodeView is empty and CustomerCarId is 0.
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "0, "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaNotes(InLngNumLoopH)) & "', "                 '備考
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(InStrHeaStaffName(InLngNumLoopH)) & "', "             '担当者名
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "" & InLngHeaStaffCd(InLngNumLoopH) & ", "                                                        '担当者コード
                ' BuhinMoneyTotal through TaxInfo are empty, and KazeiTotal, HikazeiTotal,
                ' ShohizeiMoney and TotalMoney are quoted zeros.
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'0', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'0', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'0', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'0', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi1) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi2) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi3) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi4) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrFurikomi5) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaNm1) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaNm2) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaPostNo) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress1) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress2) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaAdress3) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrJishaTelFax) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(ObjStrUserNmTopInfo) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(strHanbaiKbnNm1(InLngNumLoopH)) & "', "
                ' BillingCd is numeric: the customer code is used when IsNumeric accepts it,
                ' otherwise 0.
                If IsNumeric(InStrHeaHeadP(InLngNumLoopH)) Then
                    strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "" & InStrHeaHeadP(InLngNumLoopH) & ", "  '請求書№
                Else
                    strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "0, "  '請求書№
                End If
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeadBunkatsuTopRight(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo1(InLngNumLoopH)) & "', "
                ' YobiMemo2 is prefixed with a tag of '<', year, month, '99-', date mode, '-',
                ' type mode, '-', type mode, '-', print mode and '>'. For example, month 05 with
                ' modes 1 and 2 and print mode A gives '<YYYY0599-1-2-2-A>' before the memo text.
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'<" & StrShimeDateYYYY & StrShimeDateMM & "99-" & InIntDateMode & "-" & InIntTypeMode & "-" & InIntTypeMode & "-" & InStrPrintMode & ">" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo2(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo3(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo4(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo5(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo6(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo7(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo8(InLngNumLoopH)) & "', "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "'" & MjComStringProc.P_GetForDbSetString(StrHeaYobiMemo9(InLngNumLoopH)) & "', "
                ' Ikkatsu columns: Zenkai is the balance, Nyukin the payments, Zan the billing
                ' amount, Uri 0 and Seikyu the billing amount. With 50,000 and 20,000 these are
                ' 50000, 20000, 30000, 0 and 30000. TaxRitsu, TaxKbn and TaxHasuShori are 0.
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "" & LngUrikakeZan(InLngNumLoopH) & ", "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "" & LngNyukingaku(InLngNumLoopH) & ", "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "" & LngSeikyu(InLngNumLoopH) & ", "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "" & CurHeaNebiki(InLngNumLoopH) & ", "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "" & CurHeaHikazeiMoney(InLngNumLoopH) & ", "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "0, "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "0, "
                strInsertHeader(InLngNumLoopH) = strInsertHeader(InLngNumLoopH) & "0) "
            Next

            '一括請求書明細テーブル追加用SQL
            InLngNumLoop = 0
            ' Second pass: turns detail rows into VALUES lists and pads each customer's block with
            ' blank rows up to InlngTotalPageMaxCnt, so every customer begins on a fresh page.
            ReDim strInsertDetail(InLngNumLoop)
            InLngNumDetailMaxCnt = 0
            InLngNumPageSunCurrent = 1
            InLngNumDetailPageCntCur = 0
            ' InLngNumHeader is reused here as the 1-based position of the header the current
            ' detail belongs to.
            InLngNumHeader = 1
            InLngNumDetailFlg = 0
            ' Each pass reserves the next slot; the padding loop writes into that slot and moves
            ' on, so the current detail lands in the slot after the padding.
            For InLngNumLoopH = 1 To UBound(InStrDetaOrderNo)

                InLngNumLoop = InLngNumLoop + 1
                ReDim Preserve strInsertDetail(InLngNumLoop)

                InLngNumDetailMaxCnt = InLngNumDetailMaxCnt + 1
                ' The first detail sets the current customer, so the change test below does not
                ' fire on row 1.
                If InLngNumDetailMaxCnt = 1 Then
                    InLngNumDetailFlg = CInt(InStrDetaOrderNo(InLngNumLoopH))
                End If
                If InLngNumDetailFlg <> InStrDetaOrderNo(InLngNumLoopH) Then   '顧客が変わった時
                    If InLngNumDetailPageCntCur < InlngTotalPageMaxCnt Then
                        'ページの残り行を空白行で埋める
                        For InLngNumDetailEndOfPage = InLngNumDetailPageCntCur + 1 To InlngTotalPageMaxCnt
                            InLngNumDetailPageCntCur = InLngNumDetailPageCntCur + 1
                            ' Blank rows are built by P_SetMemberDataDefault from the previous
                            ' customer's code, the line number, '0', the page number and 1.
                            strInsertDetail(InLngNumLoop) = P_SetMemberDataDefault(InLngNumDetailFlg.ToString(), InLngNumDetailPageCntCur, "0", InLngNumPageSunCurrent, 1)
                            InLngNumLoop = InLngNumLoop + 1
                            ReDim Preserve strInsertDetail(InLngNumLoop)
                        Next
                    End If
                    InLngNumPageSunCurrent = 1
                    InLngNumDetailPageCntCur = 0
                    InLngNumDetailFlg = CInt(InStrDetaOrderNo(InLngNumLoopH))
                    InLngNumHeader = InLngNumHeader + 1
                End If
                InLngNumDetailPageCntCur = InLngNumDetailPageCntCur + 1
                If InLngNumDetailPageCntCur > InlngTotalPageMaxCnt Then        '行数が基本行数より大きい時
                    InLngNumPageSunCurrent = InLngNumPageSunCurrent + 1    '総頁数を加算する
                    InLngNumDetailPageCntCur = 1
                End If

                ' BlcNo is the line within the page and Pages is the page number; MaxPages is
                ' always written as 1.
                strInsertDetail(InLngNumLoop) = ""
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & InStrDetaOrderNo(InLngNumLoopH) & ", "          '伝票№
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & InLngNumDetailPageCntCur & ", "                 '行№
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & InLngDetaBlcNoSub(InLngNumLoopH) & ", "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & InLngDetaShohinIdKey(InLngNumLoopH) & ", "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & InStrDetaGrp1(InLngNumLoopH) & "', "      '区分1
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & InStrDetaGrp2(InLngNumLoopH) & "', "      '区分2
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & InStrDetaGrp3(InLngNumLoopH) & "', "      '区分3
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & InStrDetaGrp4(InLngNumLoopH) & "', "      '区分4
                ' Only the item name goes through P_GetForDbSetString; the other text values are
                ' quoted as they are.
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & MjComStringProc.P_GetForDbSetString(StrDetaKubunHead(InLngNumLoopH)) & "', "     '品名
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & StrDetaPrice(InLngNumLoopH) & "', "        '金額
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & StrDetaSuryo(InLngNumLoopH) & "', "        '数量
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & StrDetaUnit(InLngNumLoopH) & "', "         '単位
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & StrDetaBuhinMoney(InLngNumLoopH) & "', "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & StrDetaGijutsuMoney(InLngNumLoopH) & "', "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & StrDetaShohiyoMoney(InLngNumLoopH) & "', "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'', "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & InLngNumPageSunCurrent & ", "                   'ページ数
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "1, "                                           '最大ページ数
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "" & curDetaKazeiMoney(InLngNumLoopH) & ", "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "" & curDetaKaFeeNebiki(InLngNumLoopH) & ", "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "" & curDetaHiKazeiMoney(InLngNumLoopH) & ", "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "" & curDetaKazeiTax(InLngNumLoopH) & ", "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & StrDetaTaxKbn(InLngNumLoopH) & "', "
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "" & curDetaTaxRitsu(InLngNumLoopH) & ", "
                ' IkkatsuSeikyuMem gets the billing amount. curNyukinPrice is never assigned in
                ' the read loop, so IkkatsuNyukinMem keeps its default of 0.
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "" & curDetaPrice(InLngNumLoopH) & ", "         '請求
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "" & curNyukinPrice(InLngNumLoopH) & ", "       '入金
                strInsertDetail(InLngNumLoop) = strInsertDetail(InLngNumLoop) & "'" & InStrDetaItem1(InLngNumLoopH) & "') "      '伝票日付
            Next

            '最終ページの残り行を空白行で埋める
            If InLngNumDetailPageCntCur < InlngTotalPageMaxCnt Then
                For InLngNumDetailEndOfPage = InLngNumDetailPageCntCur + 1 To InlngTotalPageMaxCnt
                    InLngNumLoop = InLngNumLoop + 1
                    ReDim Preserve strInsertDetail(InLngNumLoop)
                    InLngNumDetailPageCntCur = InLngNumDetailPageCntCur + 1
                    strInsertDetail(InLngNumLoop) = P_SetMemberDataDefault(InLngNumDetailFlg.ToString(), InLngNumDetailPageCntCur, "0", InLngNumPageSunCurrent, 1)
                Next
            End If

            'データ書き込み
            tnTrash = ComMjOLE.PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

            InLngNumError = 0
            InIntDataCntDone = 0

            'TmpRptHANA4WPMainテーブル追加
            For InLngNumLoopH = 1 To UBound(strInsertHeader)
                If Trim(strInsertHeader(InLngNumLoopH) & Space(1)) <> "" Then
                    adoCmdInsertHeader = New OleDbCommand(strHead & strInsertHeader(InLngNumLoopH), ComMjOLE.PubCnectTemp1)
                    adoCmdInsertHeader.Transaction = tnTrash
                    'Insertを実行する
                    adoCmdInsertHeader.ExecuteNonQuery()
                    'Insertオブジェクトを破棄する
                    adoCmdInsertHeader.Dispose()
                    InIntDataCntDone = InIntDataCntDone + 1
                End If
            Next

            'TmpRptHANA4WPSubテーブル追加
            If InLngNumError = 0 Then
                ' Detail rows follow in the order built above, with real rows and blank padding
                ' rows alike.
                For InLngNumLoopH = 1 To UBound(strInsertDetail)
                    If Trim(strInsertDetail(InLngNumLoopH) & Space(1)) <> "" Then
                        adoCmdInsertDetail = New OleDbCommand(strDetail & strInsertDetail(InLngNumLoopH), ComMjOLE.PubCnectTemp1)
                        adoCmdInsertDetail.Transaction = tnTrash
                        'Insertを実行する
                        adoCmdInsertDetail.ExecuteNonQuery()
                        'Insertオブジェクトを破棄する
                        adoCmdInsertDetail.Dispose()
                        InIntDataCntDone = InIntDataCntDone + 1
                    End If
                Next
            End If

            If InLngNumError > 0 Then
                'エラーがあったため更新を行いません
                tnTrash.Rollback()  'ロールバック(更新取消)
            Else
                ' After the commit, the return value is the count of main rows with IkkatsuSeikyu
                ' <> 0, so a customer whose payments exactly cancel the balance is printed but not
                ' counted. OutIntUpdateCnt gets the total number of headers; with customers billed
                ' 30,000 and 0, the function returns 1 and OutIntUpdateCnt is 2.
                If InIntDataCntDone > 0 Then
                    tnTrash.Commit()
                    InLngNumLoopH = ComMjOLE.P_GetRecCountTemp1("TmpRptHANA4WPMain", "WHERE(IkkatsuSeikyu <> 0) ")
                    OutIntUpdateCnt = UBound(InStrHeaCustomerCd)
                    P_MakeTmpRptIkkatusSaledNoneBill = InLngNumLoopH
                End If
            End If

            ' Temp1 is closed only when this call opened it, so a connection already open before
            ' the call stays open.
            If bolOpenModeTemp1 = True Then        'この処理でオープンした時はクローズ
                ComMjOLE.S_JetMdbCloseTempMdb1()
            End If

        End If

    End Function

End Module
