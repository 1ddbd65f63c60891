' Helpers for the ComMjMakeTemp module that prepare pieces of billing reports. They find a billing
' code's position in a code table, build a default value list for one member row, build the
' top-right title and date strings, and load an order's detail lines for bulk output. The
' functions share no module state with one another. The detail loader reads through the PubCnDat
' connection and picks its tables from ComMjVariable.PubIntProductOfKind. Tables searched here and
' arrays filled here are 1-based with slot 0 left empty, so index 0 means "nothing" both in the
' search result and in the returned line count.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module ComMjMakeTemp

    '===============================================================================
    '   Module      : ComMjMakeTemp
    '   Description : 各種請求書のデータを作成してレポートに表示する
    '===============================================================================
    '   機  能      : 請求先コードテーブルから請求先コードを検索する
    ' 
    '   引  数      : 
    '               :       ByVal InStrCodeTable      入力 - 請求先コードテーブル
    '               :       ByVal InStrSearchCode     入力 - 検索する請求先コード
    '   戻り値      : 
    '               :     一致したインデックス(0:一致なし)
    '-------------------------------------------------------------------------------
    '   作  成      : 2003/06/23
    '===============================================================================
    Private Function P_SearchBillCodeIndex(ByVal InStrCodeTable As String(), _
                                           ByVal InStrSearchCode As String) As Integer

        ' Ltype and LType below are the same variable, since Visual Basic names are not case
        ' sensitive.
        Dim Ltype As Integer
        Dim LIndex As Integer

        LIndex = 0
        ' Slot 0 of the table is never compared. A table whose upper bound is 0 holds no codes and
        ' gives 0, and an empty array (upper bound -1) skips the loop as well.
        If UBound(InStrCodeTable) <> 0 Then
            ' Both sides get a space appended before Trim, so a Nothing entry or search code
            ' compares as an empty string.
            For LType = 1 To UBound(InStrCodeTable)
                ' 検索・・・一致
                If Trim(InStrCodeTable(LType) & Space(1)) = Trim(InStrSearchCode & Space(1)) Then
                    LIndex = LType
                    ' Setting the loop variable to the upper bound makes Next step past it, so the
                    ' first matching index is kept even if the code appears again later.
                    LType = UBound(InStrCodeTable)
                End If
            Next
        End If

        ' For example, a table {"", "A01", "B02"} searched for "B02" gives 2, and searched for
        ' "C03" gives 0.
        P_SearchBillCodeIndex = LIndex

    End Function

    '===============================================================================
    '   Module      : ComMjMakeTemp
    '   Description : 各種請求書のデータを作成してレポートに表示する
    '===============================================================================
    '   機  能      : メンバーデータのデフォルト値を作成する
    ' 
    '   引  数      : 
    '       InStrOrderNo        : 入力 - オーダーNo(デフォルト値)
    '       InStrBlcNo          : 入力 - ブロックNo
    '       InStrMfShohinIdKey  : 入力 - メーカ商品ID
    '       InIntPageCnt        : 入力 - ページNo
    '       InIntMaxPage        : 入力 - MAXページ数
    '   戻り値      : 
    '-------------------------------------------------------------------------------
    '   作  成      : 2003/11/07
    '===============================================================================
    Private Function P_SetMemberDataDefault(ByVal InStrOrderNo As String, _
                                            ByVal InStrBlcNo As String, _
                                            ByVal InStrMfShohinIdKey As String, _
                                            ByVal InIntPageCnt As Integer, _
                                            ByVal InIntMaxPage As Integer) As String
        Dim LinkStr As String

        ' Builds a values list for one member row with only the keys, page numbers and zero flags
        ' filled and every text field left as ''. The order, block and product ID arguments are
        ' inserted without quotes, so they must already be valid SQL literals, and the closing
        ' parenthesis at the end means the caller supplies the opening one.
        LinkStr = ""
        '-------------------------------------------------------------------------------
        ' INTO設定 ***************************************
        LinkStr = LinkStr & InStrOrderNo & ", "            ' 1 オーダーNo
        LinkStr = LinkStr & InStrBlcNo & ", "              ' 2 ブロックNo
        LinkStr = LinkStr & "0, "                          ' 3 期間チェック 0 以外:該当
        LinkStr = LinkStr & InStrMfShohinIdKey & ", "      ' 4 メーカー商品ID
        LinkStr = LinkStr & "'', "                         ' 5 品名
        LinkStr = LinkStr & "'', "                         ' 6 PRICE()単価
        LinkStr = LinkStr & "'', "                         ' 7 Suryo()数量
        LinkStr = LinkStr & "'', "                         ' 8 Unit()単位
        LinkStr = LinkStr & "'', "                         ' 9 TotalPrice(1) 金額
        LinkStr = LinkStr & "'', "                         ' 10 Tax(1)税
        LinkStr = LinkStr & "'', "                         ' 11 YobiTextMain JANコード
        LinkStr = LinkStr & "'', "                         ' 12 HaifuKbn 配布表表示
        LinkStr = LinkStr & "'', "                         ' 13 HaiReiKbn 配布表率表示
        LinkStr = LinkStr & "'', "                         ' 14 AddRitsuData 請求印字対象掛け
        LinkStr = LinkStr & "'', "                         ' 15 CustDelDate 
        ' This value has no numbered note, so from here on each value's real position is one more
        ' than its numbered comment: Page is value 17, MaxPage is 18, and the list holds 27 values
        ' in all, which must match the paired column list in count and order.
        LinkStr = LinkStr & "'', "
        ' The page numbers are Integers and concatenate as plain digits, e.g. page 2 of 5 adds "2,
        ' 5, ".
        LinkStr = LinkStr & InIntPageCnt & ", "            ' 16 Page
        LinkStr = LinkStr & InIntMaxPage & ", "            ' 17 MaxPage
        LinkStr = LinkStr & "0, "                          ' 18 SoryoKbn 送料計算区分
        LinkStr = LinkStr & "0, "                          ' 19 IoKbn 請求印字用入出庫区分
        LinkStr = LinkStr & "0, "                          ' 20 GenPrice 請求印字用原単価
        LinkStr = LinkStr & "0, "                          ' 21 DispKbn 請求印字用表示区分 0:表示 1:非表示
        LinkStr = LinkStr & "'', "                         ' 22 YobiText5 入出庫区分(雑品請求書の種別を入出庫で指定した)
        LinkStr = LinkStr & "0, "                          ' 23 BalanceKey 請求用繰越キー
        LinkStr = LinkStr & "0, "                          ' 24 CustTaniPriceKey 単位価格キー
        LinkStr = LinkStr & "0, "                          ' 25 IkkatsuOutKbn 請求一括出力対象区分

        ' The last value is an empty string that ends the list, so no trailing comma follows it.
        LinkStr = LinkStr & "'')"

        P_SetMemberDataDefault = LinkStr

    End Function

    '===============================================================================
    '　　機　　能：金額の上部にタイトルや期間や会社名をセット
    '　　引　　数：InIntDateMode      - 入力：期間タイトル(1:作成日付 2:対象期間末日 3:指定日付 Else:X年X月X日)
    '　　　　　　：InStrBillingCd     - 入力：請求先コード
    '　　　　　　：InStrTargetYYYY    - 入力：対象年
    '　　　　　　：InStrTargetMM      - 入力：対象月
    '　　　　　　：InStrBeforeData    - 入力：前月印字用繰越データ
    '　　　　　　：InIntTypeMode      - 入力：帳票タイプ
    '　　　　　　：InStrTopRight2     - 入力：指定日付
    '　　　　　　：OutStrCheckDate    - 出力：チェック用日付
    '　　　　　　：OutStrTopRight2    - 出力：表示用日付
    '　　戻 り 値：タイトル
    '===============================================================================
    Private Function P_TopRightMake(ByVal InIntDateMode As Integer, _
                                    ByVal InStrBillingCd As String, _
                                    ByVal InStrTargetYYYY As String, _
                                    ByVal InStrTargetMM As String, _
                                    ByVal InStrBeforeData As String, _
                                    ByVal InIntTypeMode As Integer, _
                                    ByVal InStrTopRight2 As String, _
                                    ByRef OutStrCheckDate As String, _
                                    ByRef OutStrTopRight2 As String) As String

        ' The placeholder with blank year, month and day is kept for any date mode other than 1 to
        ' 3. It is not a valid date, and that drives the fallbacks below.
        Dim LTopRight As String = "    年  月  日"
        Dim LBillingDate As String

        ' 請求日
        ' 日付の取得
        Select Case InIntDateMode
            Case 1
                LTopRight = P_DateFormat2(P_GetDayOfNow(0), 10)
            Case 2
                ' Builds year/month/01 from the target year and month and passes it to
                ' P_GetDateFinishDay, whose result is used as the period end date.
                LTopRight = P_DateFormat2(P_GetDateFinishDay(InStrTargetYYYY & "/" & InStrTargetMM & "/01"), 10)
            Case 3
                LTopRight = P_DateFormat2(InStrTopRight2, 10)
        End Select

        ' When no valid date was formed (the placeholder, or an invalid specified date in mode 3),
        ' the check date falls back to today via P_GetDayOfNow(0), so OutStrCheckDate is assigned
        ' on every path.
        If IsDate(LTopRight) = False Then
            OutStrCheckDate = P_GetDayOfNow(0)
        Else
            OutStrCheckDate = LTopRight
        End If

        ' 画面に表示する日付を作成
        If IsDate(OutStrCheckDate) Then
            ' The check date is reformatted with format 0, then a tab and the class 2 are appended
            ' before the whole string goes through P_StringEncode, so the class is part of the
            ' encoded text.
            OutStrCheckDate = P_DateFormat2(OutStrCheckDate, 0)
            OutStrCheckDate = OutStrCheckDate & vbTab & 2
            ' 一番末尾に区分を追加する
            OutStrCheckDate = P_StringEncode(OutStrCheckDate)
        End If

        ' The display date is formatted from LTopRight, not from the check date, so it gets no
        ' today fallback. With the placeholder it receives whatever P_DateFormat2 returns for
        ' non-date text.
        OutStrTopRight2 = P_DateFormat2(LTopRight, 0)

        ' タイトル作成
        If InIntDateMode = 3 Then
            ' With a specified date, the title is the carried-over text passed in, and neither the
            ' billing code nor the date is used for it.
            P_TopRightMake = InStrBeforeData
        Else
            Select Case InIntTypeMode
                ' Types 201, 202 and 204 give the same result as Case Else: "No.", the billing
                ' code, two spaces and the date text, which may be the blank placeholder.
                Case 201, 202, 204
                    P_TopRightMake = "No." & InStrBillingCd & Space(2) & LTopRight
                Case 221, 222, 224
                    '請求日が日付として成立していない時の処理
                    If IsDate(LTopRight) = False Then
                        LBillingDate = P_GetDayOfNow(0)
                        ' The billing code is prefixed with six zeros and cut to six characters by
                        ' P_GetStringRight before the hyphen, e.g. code 123 becomes 000000123 and
                        ' then 000123 if that helper keeps the rightmost characters. An invalid
                        ' billing date is replaced with today before format 205 is applied.
                        P_TopRightMake = P_GetStringRight(("000000" & InStrBillingCd), 6) & "-" & P_DateFormat2(LBillingDate, 205)
                    Else
                        P_TopRightMake = P_GetStringRight(("000000" & InStrBillingCd), 6) & "-" & P_DateFormat2(LTopRight, 205)
                    End If
                Case Else
                    P_TopRightMake = "No." & InStrBillingCd & Space(2) & LTopRight
            End Select

        End If

    End Function

    '===============================================================================
    '　機　　能：下部一括出力用印字項目取得
    '　引　　数：InStrOrderNo        - 入力：オーダーNo
    '　　　　　：InIntTaxKbnView     - 入力：表示税区分
    '　　　　　：InIntTaxKbn         - 入力：見積書 税区分
    '　　　　　：InDblTaxRitsu       - 入力：見積書 消費税率
    '　　　　　：InIntTaxHasu        - 入力：見積書 端数区分
    '　　　　　：InDblTotalMoney     - 入力：発注金額
    '　　　　　：OutStrMem           - 出力：印字項目
    '　　　　　：OutStrPrice         - 出力：単価
    '　　　　　：OutStrSuryo         - 出力：数量
    '　　　　　：OutStrUnit          - 出力：単位
    '　　　　　：OutStrTotalPrice    - 出力：金額
    '　　　　　：OutStrTax           - 出力：税マーク
    '　戻 り 値：処理件数
    '-------------------------------------------------------------------------------
    '　作　　成：2001/07/09
    '===============================================================================
    Private Function P_GetFullMemberForIkkatsu(ByVal InStrOrderNo As String, ByVal InIntTaxKbnView As Integer, ByVal InIntTaxKbn As Integer, ByVal InDblTaxRitsu As Double, ByVal InIntTaxHasu As Integer, ByVal InDblTotalMoney As Double, _
                                              ByRef OutStrMem() As String, ByRef OutStrPrice() As String, ByRef OutStrSuryo() As String, ByRef OutStrUnit() As String, ByRef OutStrTotalPrice() As String, ByRef OutStrTax() As String) As Integer

        ' Loads one order's member lines for the bulk lower section into six parallel 1-based
        ' arrays and converts taxable unit prices between tax-inclusive and tax-exclusive when
        ' required. It adds a balancing line when the recalculated total differs from the order
        ' total, and returns the last filled index, which equals the number of lines.
        Dim Cm As OleDbCommand          '
        Dim Rd As OleDbDataReader       '
        Dim LstrSql As String           ' SQL文字列
        Dim LLngCnt As Integer          'カウント
        Dim LWhere As String            'Where
        Dim LOrderBy As String          'OrderBy

        Dim LstrOrderMainTableName As String    'オーダーメインテーブル
        Dim LstrOrderMemberTableName As String  'オーダーメンバーテーブル
        Dim LDblCalcTotal As Double             '計算済金額

        Dim strFormat As String

        '//ADD-STR V4.18 2021/12/09 軽減税率対応
        If ComMjVariable.PubIntProductOfKind = 2 Then
            ' Product kind 2 reads the Han tables and every other value reads the standard order
            ' tables. Both table names are spliced into the SQL text below.
            LstrOrderMainTableName = "TblDtOrderHanMain"           'オーダーメインテーブル
            LstrOrderMemberTableName = "TblDtOrderHanMember"       'オーダーメンバーテーブル
        Else
            LstrOrderMainTableName = "TblDtOrderMain"              'オーダーメインテーブル
            LstrOrderMemberTableName = "TblDtOrderMember"          'オーダーメンバーテーブル
        End If
        '//ADD-END V4.18 2021/12/09 軽減税率対応

        LLngCnt = 0
        '取得用変数セット
        ReDim OutStrMem(LLngCnt)
        ' Each output array restarts with only slot 0, which stays unused. Lines are written from
        ' index 1, so the line count and the last index are the same number.
        ReDim OutStrPrice(LLngCnt)
        ReDim OutStrSuryo(LLngCnt)
        ReDim OutStrUnit(LLngCnt)
        ReDim OutStrTotalPrice(LLngCnt)
        ReDim OutStrTax(LLngCnt)

        ' The result is set to 0 here and only changed at the end, so both the blank-order exit
        ' and the read-error exit return 0.
        P_GetFullMemberForIkkatsu = LLngCnt
        ' Appending a space before Trim makes a Nothing order number count as blank.
        If Trim(InStrOrderNo & Space(1)) = "" Then
            Exit Function
        End If

        'SQL文の取得
        LstrSql = "SELECT " & LstrOrderMemberTableName & ".*, "                                         '20210706
        LstrSql = LstrSql & LstrOrderMainTableName & ".YobiText1 as YobiTextMain "                      ' 雑品の入出庫区分が入っている

        ' The LEFT JOIN keeps member rows even when no main row exists, in which case YobiTextMain
        ' is null.
        LWhere = "FROM " & LstrOrderMemberTableName & "  LEFT JOIN " & LstrOrderMainTableName                    '20210518
        LWhere = LWhere & " ON " & LstrOrderMemberTableName & ".OrderNo = " & LstrOrderMainTableName & ".OrderNo "

        LWhere = LWhere & "WHERE (" & LstrOrderMemberTableName & ".OrderNo=?) "

        ' Rows come back ordered by block number, which sets the print order of the lines.
        LOrderBy = "ORDER BY " & LstrOrderMemberTableName & ".BlcNo; "
        LstrSql = LstrSql & LWhere & LOrderBy


        ' PubCnDat must already be open, since ExecuteReader requires an open connection. The
        ' single ? placeholder is positional in OleDb, so the one parameter added below fills it.
        Cm = New OleDbCommand(LstrSql, PubCnDat)
        ' A non-numeric order number throws here. This line is outside the reading Try, so the message box
        ' is not shown and the exception reaches the caller once the command is disposed.
        Try
            Cm.Parameters.AddWithValue("?", CDbl(InStrOrderNo))
            Rd = Cm.ExecuteReader()
        Catch
            Cm.Dispose()
            Throw
        End Try
        ' LDblCalcTotal sums the line totals after any tax conversion and is compared with the
        ' order total once reading ends.
        LDblCalcTotal = 0

        Try
            Do While Rd.Read
                ' HasRows is always true once Read has returned a row, so every row read is
                ' processed.
                If Rd.HasRows Then
                    ' 雑品データ以外は、対象オーダーなしとする
                    If LLngCnt = 0 And (Trim(Rd("YobiTextMain").ToString & Space(1)) <> "") Then
                        ' Before the first item line, and only when the main row's YobiTextMain is
                        ' not blank, a heading line with that text, price 0 and total 0 is placed
                        ' at index 1, moving the item lines down by one. Its tax mark is left
                        ' unset.
                        LLngCnt = LLngCnt + 1
                        ReDim Preserve OutStrMem(LLngCnt)
                        ReDim Preserve OutStrPrice(LLngCnt)
                        ReDim Preserve OutStrSuryo(LLngCnt)
                        ReDim Preserve OutStrUnit(LLngCnt)
                        ReDim Preserve OutStrTotalPrice(LLngCnt)
                        ReDim Preserve OutStrTax(LLngCnt)
                        OutStrMem(LLngCnt) = Space(2) + (RTrim(Rd("YobiTextMain").ToString & Space(1)))     ' 品名
                        OutStrPrice(LLngCnt) = "0"                                                           ' 単価
                        OutStrSuryo(LLngCnt) = ""                                                            ' 数量
                        OutStrUnit(LLngCnt) = ""                                                             ' 単位
                        OutStrTotalPrice(LLngCnt) = "0"                                                      ' 金額
                    End If
                    ' 非課税品も印字
                    LLngCnt = LLngCnt + 1
                    ReDim Preserve OutStrMem(LLngCnt)
                    ReDim Preserve OutStrPrice(LLngCnt)
                    ReDim Preserve OutStrSuryo(LLngCnt)
                    ReDim Preserve OutStrUnit(LLngCnt)
                    ReDim Preserve OutStrTotalPrice(LLngCnt)
                    ReDim Preserve OutStrTax(LLngCnt)
                    ' Every row, taxable or not, becomes a line made of two spaces, the product ID
                    ' in parentheses and the item name, e.g. "  (1001)Paper".
                    OutStrMem(LLngCnt) = Space(2) & "(" & Rd("MfShohinIdKey").ToString & ")" & Rd("HINMEI").ToString     ' 品名
                    ' Price, quantity and total fall back to "0" when the column is not numeric.
                    ' This also covers a null column, since DBNull gives an empty string.
                    If IsNumeric(Rd("PRICE").ToString) = True Then
                        OutStrPrice(LLngCnt) = Rd("PRICE").ToString    ' 単価
                    Else
                        OutStrPrice(LLngCnt) = "0"
                    End If

                    If IsNumeric(Rd("Suryo").ToString) = True Then
                        OutStrSuryo(LLngCnt) = Rd("Suryo").ToString
                    Else
                        OutStrSuryo(LLngCnt) = "0"
                    End If
                    ' 数量
                    OutStrSuryo(LLngCnt) = P_NumFormatVB(OutStrSuryo(LLngCnt), "#,##0" & P_GetNumFormatShosu(CInt(Int(Rd("MAX_SHOSU").ToString))))            ' 数量
                    ' OutStrSuryo has already been reformatted with a thousands separator and the
                    ' decimals chosen from MAX_SHOSU (truncated by Int before CInt), so later
                    ' arithmetic on it starts from that formatted text.
                    OutStrUnit(LLngCnt) = Rd("UNIT_NM").ToString           '単位

                    If IsNumeric(Rd("TotalPRICE").ToString) = True Then
                        OutStrTotalPrice(LLngCnt) = Rd("TotalPRICE").ToString    ' 金額
                    Else
                        OutStrTotalPrice(LLngCnt) = "0"
                    End If

                    ' A KazeiKbn of 1 marks a taxable line with an asterisk, and any other value
                    ' leaves the mark empty.
                    If Rd("KazeiKbn") = "1" Then                   '課税区分
                        OutStrTax(LLngCnt) = "*"              '課税商品
                    Else
                        OutStrTax(LLngCnt) = ""             '非課税商品
                    End If

                    ' Only taxable lines are converted, and only when the display tax class
                    ' differs from the estimate's. Class 0 converts with method 0 and any other
                    ' class with method 1, passing the estimate's rate and rounding class as text.
                    ' The total is then recomputed as converted price times quantity through
                    ' late-bound string-to-number conversion.
                    If InIntTaxKbnView <> InIntTaxKbn And Rd("KazeiKbn") = "1" Then
                        ' 課税区分を一括にする
                        If InIntTaxKbnView = 0 Then
                            ' 内税
                            OutStrPrice(LLngCnt) = P_GetShohizeiChangeHoho(0, OutStrPrice(LLngCnt), InDblTaxRitsu.ToString, InIntTaxHasu.ToString)
                        Else
                            ' 外税
                            OutStrPrice(LLngCnt) = P_GetShohizeiChangeHoho(1, OutStrPrice(LLngCnt), InDblTaxRitsu.ToString, InIntTaxHasu.ToString)
                        End If
                        ' 金額は単価×数量とする
                        OutStrTotalPrice(LLngCnt) = OutStrPrice(LLngCnt) * OutStrSuryo(LLngCnt)
                    End If

                    ' The heading line never enters this sum, so only item lines count toward it.
                    LDblCalcTotal += OutStrTotalPrice(LLngCnt)

                End If
            Loop
        Catch ex As Exception
            ' On any read or conversion error, the message names this function, the reader and
            ' command are released, and the arrays are cut back to slot 0 so partial lines are
            ' dropped.
            strFormat = ex.Message.ToString & vbCrLf & "P_GetFullMemberForIkkatsu ERR"
            ' On a read error no rows are returned and the count is 0.
            Call S_MsgBox(strFormat, "S", 1)
            Rd.Close()      'クローズ
            Cm.Dispose()    'リソース解放
            ReDim OutStrMem(0)
            ReDim OutStrPrice(0)
            ReDim OutStrSuryo(0)
            ReDim OutStrUnit(0)
            ReDim OutStrTotalPrice(0)
            ReDim OutStrTax(0)
            Exit Function
        End Try
        Rd.Close()      'クローズ
        Cm.Dispose()    'リソース解放

        ' 見積書作成時と請求書作成時の軽減くかの考え方の違いによる差額が発生する場合はその行を作る
        If (InIntTaxKbnView <> InIntTaxKbn And LDblCalcTotal <> InDblTotalMoney) Then
            ' When the tax classes differ and the summed line totals do not exactly equal the
            ' order total, one extra line with quantity 1 carries the difference so the printed
            ' lines add up to the order total. For example, an order total of 1100 against summed
            ' lines of 1098 adds a line of 2, and its text states which side was tax-inclusive.
            LLngCnt = LLngCnt + 1
            ReDim Preserve OutStrMem(LLngCnt)
            ReDim Preserve OutStrPrice(LLngCnt)
            ReDim Preserve OutStrSuryo(LLngCnt)
            ReDim Preserve OutStrUnit(LLngCnt)
            ReDim Preserve OutStrTotalPrice(LLngCnt)
            ReDim Preserve OutStrTax(LLngCnt)
            If InIntTaxKbnView = 0 Then
                OutStrMem(LLngCnt) = "データ(内税)と請求書(外税)の税処理の違いによる差額"
            Else
                OutStrMem(LLngCnt) = "データ(外税)と請求書(内税)の税処理の違いによる差額"
            End If
            OutStrPrice(LLngCnt) = InDblTotalMoney - LDblCalcTotal
            OutStrSuryo(LLngCnt) = "1"
            OutStrUnit(LLngCnt) = ""
            OutStrTotalPrice(LLngCnt) = OutStrPrice(LLngCnt)
            OutStrTax(LLngCnt) = ""
        End If

        ' The returned count includes the optional heading line and difference line, so a caller
        ' reading indexes 1 to this value sees every line.
        P_GetFullMemberForIkkatsu = LLngCnt

    End Function

End Module
