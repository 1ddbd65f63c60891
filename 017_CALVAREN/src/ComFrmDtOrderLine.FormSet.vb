' Builds a Jet SQL query from the form's filter controls and the current screen mode, runs it over
' OleDb, and fills the first sheet of FpSpread1 one row per kept record, then writes a count and
' amount totals to lblInfo. The SELECT list is fixed. The FROM clause joins the payment table only
' in certain modes. The WHERE clause is assembled from fragments that each begin with AND. The
' ORDER BY is chosen by mode. Some records are dropped only after reading: sales-slip rows of one
' billing kind, and rows whose order-member text lacks the memo search text. The read-only data
' database is opened around the row loop when it is not already open.
Imports CP8GETNTP.MjComMain
Imports CP8GETNTP.MjCom8Database
Imports CP8GETE2
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    '******************************************************************************
    '機能：データセットするプロシージャ
    '引数：なし
    '戻値：なし
    '
    '備考：
    '******************************************************************************
    Private Function P_FormSet() As Integer
        Dim Cn As System.Data.OleDb.OleDbCommand
        Dim Dr As System.Data.OleDb.OleDbDataReader
        Dim StrSelect As String         'テーブルSELECT作成用
        Dim StrFromClose As String      'テーブルFromCLOSE作成用
        Dim StrWhere As String          'テーブルWHERE作成用
        Dim StrOrder As String          'テーブルORDER作成用
        Dim strCmbDat1 As String        '汎用コード文字列取得
        Dim strMemo As String
        ' Set for each record read. It decides whether that record becomes a grid row, and is
        ' cleared by the sales-slip billing check or by the order-member text search.
        Dim flgNext As Boolean
        Dim link As Boolean
        Dim dblSumTotalNyukinGaku As Double
        Dim dblSumTotalGokeiGaku As Double
        ' True only when the memo search targets order-member content. That text is not a column
        ' of the query, so the match is done per record in the read loop instead of in SQL.
        Dim flgSearchOdrMemNaiyo As Boolean
        ' Used first as the index over the date-type tables and then reset to count displayed
        ' rows. Its final value is both the grid row count and the return value.
        Dim intI As Integer
        Dim strPlaceOrderNo As String
        ' Records whether this method opened the read-only data database, so that the close at the
        ' end only undoes an open made here.
        Dim flgAdd As Boolean

        ' The result stays 0 if the method leaves through the early exit after a failed database
        ' open. Otherwise it is replaced by the number of grid rows shown.
        P_FormSet = 0   '正常

        '支払区分
        strCmbDat1 = CStr(ComMjComboBox.P_GetCodeFrmComboBox9(CmbSelBillKbn.Text))

        '-------------------------------------------------------------------------------
        ' 　バルクデータ作成開始 
        '-------------------------------------------------------------------------------
        '-----
        ' ＳＱＬ文の作成 
        '-----
        ' select文 
        '-----
        StrSelect = "SELECT "
        ' These columns are shared by every mode, and each column the read loop takes by name must
        ' appear here or in the mode branch below. The list ends with a comma because the branch
        ' appends the final columns without a trailing comma.
        StrSelect = StrSelect & _
                             ObjStrTargetDataMain & ".OrderNo, " & _
                             ObjStrTargetDataMain & ".DateEstimate, " & _
                             ObjStrTargetDataMain & ".DateNoki, " & _
                             ObjStrTargetDataMain & ".DateOrder, " & _
                             ObjStrTargetDataMain & ".DateSaled, " & _
                             ObjStrTargetDataMain & ".DateNyukinKanryo, " & _
                             ObjStrTargetDataMain & ".CutomerName, " & _
                             ObjStrTargetDataMain & ".CustomerCd, " & _
                             ObjStrTargetDataMain & ".CarName, " & _
                             ObjStrTargetDataMain & ".CarKindNm, " & _
                             ObjStrTargetDataMain & ".RikuunKyoku, " & _
                             ObjStrTargetDataMain & ".NumPlateNum1, " & _
                             ObjStrTargetDataMain & ".NumPlateKigo, " & _
                             ObjStrTargetDataMain & ".NumPlateNum2, " & _
                             ObjStrTargetDataMain & ".ShadaiBango, " & _
                             ObjStrTargetDataMain & ".CutomerPrefName, " & _
                             ObjStrTargetDataMain & ".CutomerCityName, " & _
                             ObjStrTargetDataMain & ".CutomerChoikiName, " & _
                             ObjStrTargetDataMain & ".CutomerBanchi, " & _
                             ObjStrTargetDataMain & ".CutomerBuillName, " & _
                             ObjStrTargetDataMain & ".CutomerRoomNo, " & _
                             ObjStrTargetDataMain & ".CutomerTelNo, " & _
                             ObjStrTargetDataMain & ".CutomerTel_CellNo, " & _
                             ObjStrTargetDataMain & ".TotalGokeiGaku, " & _
                             ObjStrTargetDataMain & ".DatePrintEstimate, " & _
                             ObjStrTargetDataMain & ".DateSeikyu, " & _
                             ObjStrTargetDataMain & ".DatePrintNohinsho, " & _
                             ObjStrTargetDataMain & ".DatePrintSeikyusho, " & _
                             ObjStrTargetDataMain & ".NyukinKbn, " & _
                             ObjStrTargetDataMain & ".DateNyukinYotei, " & _
                             ObjStrTargetDataMain & ".TotalNyukinGaku, " & _
                             ObjStrTargetDataMain & ".TotalZeinukiGaku, " & _
                             ObjStrTargetDataMain & ".TotalKazeiTaishoGaku, " & _
                             ObjStrTargetDataMain & ".TotalHikazeiTaishoGaku, " & _
                             ObjStrTargetDataMain & ".TotalKazeiTaishoGakuGenka, " & _
                             ObjStrTargetDataMain & ".TotalHikazeiTaishoGakuGenka, " & _
                             ObjStrTargetDataMain & ".TaxRitsu, " & _
                             ObjStrTargetDataMain & ".TaxKbn, " & _
                             ObjStrTargetDataMain & ".TaxHasuShori, " & _
                             ObjStrTargetDataMain & ".TotalTaxGaku, " & _
                             ObjStrTargetDataMain & ".TotalGijutsu, " & _
                             ObjStrTargetDataMain & ".TotalBuhin, " & _
                             ObjStrTargetDataMain & ".TotalSonota, " & _
                             ObjStrTargetDataMain & ".TotalZeiHoken, " & _
                             ObjStrTargetDataMain & ".TotalNebiki, " & _
                             ObjStrTargetDataMain & ".TotalGenka, " & _
                             ObjStrTargetDataMain & ".TotalGijutsuGenka, " & _
                             ObjStrTargetDataMain & ".TotalBuhinGenka, " & _
                             ObjStrTargetDataMain & ".TotalSonotaGenka, " & _
                             ObjStrTargetDataMain & ".TotalZeiHokenGenka, " & _
                             ObjStrTargetDataMain & ".Notes, " & _
                             ObjStrTargetDataMain & ".NotesSecret, " & _
                             ObjStrTargetDataMain & ".BillKubun, " & _
                             ObjStrTargetDataMain & ".BillingCd, " & _
                             ObjStrTargetDataMain & ".StaffName, " & _
                             ObjStrTargetDataMain & ".StaffCd, " & _
                             ObjStrTargetDataMain & ".HanbaiKbn, " & _
                             ObjStrTargetDataMain & ".YobiNum3, " & _
                             ObjStrTargetDataMain & ".ReportType, " & _
                             ObjStrTargetDataMain & ".YobiText1, "


        ' Picks one of two query shapes. With the payment table joined, OrderNoNkn is selected and
        ' the WHERE fragments may test the payment table's OrderNo. Without the join, only the
        ' main table and customer master are used. In both shapes YobiNum1 is returned as
        ' BillKubun2, which the read loop reads by that alias.
        Select Case PubIntProductOfKind
            Case 2
                ' For product kind 2, the sales modes that need the payment join are 6, 401, 511
                ' and 515. The Case Else branch uses 6, 411, 501, 505 and 506 instead. Keep these
                ' lists in step with the WHERE clauses that test the payment table.
                If (ObjIntMode = 6 Or ObjIntMode = 401 Or ObjIntMode = 511 Or ObjIntMode = 515) Then   '売上
                    ' Adds the payment table's OrderNo under the alias OrderNoNkn. For an order
                    ' with no payment row, that value is null after the LEFT JOIN.
                    StrSelect = StrSelect & _
                                         ObjStrTargetDataMain & ".KbnCustomer, " & _
                                         ObjStrTargetDataNyukin & ".OrderNo as OrderNoNkn, " & _
                                         ObjStrTargetDataMain & ".KbnCustomer, " & _
                                         ObjStrTargetDataMain & ".YobiNum1 as BillKubun2 "
                    ' Jet needs the first join in parentheses before a second join can be chained.
                    ' Because the join is LEFT, orders with no payment row are kept. An order
                    ' matching several payment rows comes back once per matching row.
                    StrFromClose = "FROM (" & ObjStrTargetDataMain & " LEFT JOIN " & ObjStrTargetDataNyukin & " ON " & ObjStrTargetDataMain & ".OrderNo = " & ObjStrTargetDataNyukin & ".OrderNo)"
                    ' Joins the customer master on the order's BillingCd, not on its CustomerCd.
                    StrFromClose = StrFromClose & " LEFT JOIN TblMfCustomer ON " & _
                                    ObjStrTargetDataMain & ".BillingCd = TblMfCustomer.CustomerCd "
                Else                                    '見積、受注、
                    StrSelect = StrSelect & _
                                         ObjStrTargetDataMain & ".KbnCustomer, " & _
                                         ObjStrTargetDataMain & ".KbnCustomer, " & _
                                         ObjStrTargetDataMain & ".YobiNum1 as BillKubun2 "
                    ' Without the payment join, OrderNoNkn is absent from the result, and no
                    ' condition on the payment table can be used in this shape.
                    StrFromClose = "FROM " & ObjStrTargetDataMain & " LEFT JOIN TblMfCustomer ON " & ObjStrTargetDataMain & ".BillingCd = TblMfCustomer.CustomerCd "
                End If

            Case Else
                ' Same two shapes as for product kind 2, selected by a different set of mode
                ' numbers.
                If (ObjIntMode = 6 Or ObjIntMode = 411 Or ObjIntMode = 501 Or ObjIntMode = 505 Or ObjIntMode = 506) Then   '売上
                    StrSelect = StrSelect & _
                                         ObjStrTargetDataMain & ".KbnCustomer, " & _
                                         ObjStrTargetDataNyukin & ".OrderNo as OrderNoNkn, " & _
                                         ObjStrTargetDataMain & ".KbnCustomer, " & _
                                         ObjStrTargetDataMain & ".YobiNum1 as BillKubun2 "
                    StrFromClose = "FROM (" & ObjStrTargetDataMain & " LEFT JOIN " & ObjStrTargetDataNyukin & " ON " & ObjStrTargetDataMain & ".OrderNo = " & ObjStrTargetDataNyukin & ".OrderNo)"
                    StrFromClose = StrFromClose & " LEFT JOIN TblMfCustomer ON " & _
                                    ObjStrTargetDataMain & ".BillingCd = TblMfCustomer.CustomerCd "
                Else                                    '見積、受注、
                    StrSelect = StrSelect & _
                                         ObjStrTargetDataMain & ".KbnCustomer, " & _
                                         ObjStrTargetDataMain & ".KbnCustomer, " & _
                                         ObjStrTargetDataMain & ".YobiNum1 as BillKubun2 "
                    StrFromClose = "FROM " & ObjStrTargetDataMain & " LEFT JOIN TblMfCustomer ON " & ObjStrTargetDataMain & ".BillingCd = TblMfCustomer.CustomerCd "
                End If

        End Select

        ' Every later fragment is appended with AND, so this deleted-flag condition must be the
        ' first text after WHERE.
        StrWhere = "WHERE(" & ObjStrTargetDataMain & ".DeleteFlg='0')"


        '-----
        '見積／受注／売上／入金分類別（構内作業の場合）
        '-----
        Select Case PubIntProductOfKind
            Case 2
                ' Only the listed modes get this billing filter. It keeps BillKubun '0' or '1', or
                ' '3' with YobiNum1 not 2. Example: BillKubun '3' with YobiNum1 1 is kept, while
                ' '3' with YobiNum1 2 and any '2' are dropped. A null YobiNum1 makes the
                ' inequality unknown, so such a '3' row is dropped too.
                Select Case ObjIntMode

                    Case 102, 103, 105, 106, 122, 125, 401, 7, 8       '売上
                        StrWhere = StrWhere & " AND ("
                        StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun = '0')"                      '掛け
                        StrWhere = StrWhere & " OR "
                        StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun = '1')"                      '現金
                        StrWhere = StrWhere & " OR ("
                        StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun = '3')"                      '振込（２以外）
                        StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".YobiNum1<>2)"                     'Ａ請求に変更
                        StrWhere = StrWhere & ")"
                        StrWhere = StrWhere & ") "
                End Select

            Case Else

                Select Case ObjIntMode

                    ' Same billing filter as the product-kind-2 branch, for the other kind's mode
                    ' numbers. The extra spaces inside the SQL text change nothing.
                    Case 112, 113, 115, 116, 132, 135, 411, 7, 8       '売上
                        StrWhere = StrWhere & " AND ("
                        StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun = '0')"                      '掛け
                        StrWhere = StrWhere & " OR "
                        StrWhere = StrWhere & "    (" & ObjStrTargetDataMain & ".BillKubun = '1')"                      '現金
                        StrWhere = StrWhere & " OR ((" & ObjStrTargetDataMain & ".BillKubun = '3')"                      '振込（２以外）
                        StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".YobiNum1<>2)" & ")"                     'Ａ請求に変更
                        StrWhere = StrWhere & ") "
                End Select

        End Select


        '見積/受注年月日FROM/TO条件
        If Trim(txtDateSta1.Text + Space(1)) <> "" And _
            Trim(txtDateEnd1.Text + Space(1)) <> "" Then

            '日付範囲検索条件抜粋
            For intI = 0 To UBound(ObjCmbTbl)
                ' The date-type combo text is matched against ObjCmbTbl, and the same index in
                ' ObjCmbFldTbl supplies the column name, so the two arrays must stay aligned. Both
                ' date boxes must be filled or no range is added. The column is formatted as
                ' yyyymmdd text and compared as a string, which orders correctly because the width
                ' is fixed. Both ends are inclusive.
                If Trim(CmbSelDateType.Text + Space(1)) = ObjCmbTbl(intI) Then
                    '開始日付データ
                    StrWhere = StrWhere & " AND (Format$(" & ObjStrTargetDataMain & "." & ObjCmbFldTbl(intI) & ",'yyyymmdd') >='" & P_DateFormat2(txtDateSta1.Text, 201) & "')"
                    '終了日付データ
                    StrWhere = StrWhere & " AND (Format$(" & ObjStrTargetDataMain & "." & ObjCmbFldTbl(intI) & ",'yyyymmdd') <='" & P_DateFormat2(txtDateEnd1.Text, 201) & "')"
                End If
            Next

        End If

        ' The first search box means different columns depending on the job mode: chassis number
        ' in the list-search mode, customer phone number otherwise.
        Select Case PubIntJobModeHAN00010
            Case 1      '一覧検索

                'ShadaiBango
                If Trim(txtSelString1.Text + Space(1)) <> "" Then
                    ' Mode 506 needs an exact chassis number. Every other mode matches the text
                    ' anywhere inside the column.
                    If ObjIntMode = 506 Then
                        ' This fragment starts with AND and no leading space. It stays valid SQL
                        ' only because the preceding text ends with a closing parenthesis or a
                        ' space, so new fragments must keep that ending.
                        StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".ShadaiBango = '" & P_GetForDbSetString(Trim(txtSelString1.Text + Space(1))) & "') "
                    Else
                        StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".ShadaiBango Like '%" & P_GetForDbSetString(Trim(txtSelString1.Text + Space(1))) & "%') "
                    End If
                End If

            Case Else       '在庫一覧からの呼出

                'CutomerTelNo
                If Trim(txtSelString1.Text + Space(1)) <> "" Then
                    StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".CutomerTelNo Like '%" & P_GetForDbSetString(Trim(txtSelString1.Text + Space(1))) & "%') "
                End If

        End Select

        Select Case PubIntJobModeHAN00010
            Case 1      '一覧検索

                'CarName + CarKindNm
                If Trim(txtSelString2.Text + Space(1)) <> "" Then
                    ' The search runs against car name and car kind joined with no separator.
                    ' Example: name "ABC" and kind "X1" give "ABCX1", so "CX" matches but "ABC X1"
                    ' does not. The grid column shows these two values with a space between them.
                    StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".CarName & " & ObjStrTargetDataMain & ".CarKindNm Like '%" & P_GetForDbSetString(Trim(txtSelString2.Text + Space(1))) & "%') "
                End If

            Case Else       '在庫一覧からの呼出

                'Notes
                If Trim(txtSelString2.Text + Space(1)) <> "" Then
                    ' When not in list-search mode, the second box searches the Notes column
                    ' instead.
                    StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".Notes Like '%" & P_GetForDbSetString(Trim(txtSelString2.Text + Space(1))) & "%') "
                End If

        End Select

        'CutomerName
        If Trim(txtSelStringName.Text + Space(1)) <> "" Then
            ' Customer name is matched anywhere in the column, in every job mode.
            StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".CutomerName Like '%" & P_GetForDbSetString(Trim(txtSelStringName.Text + Space(1))) & "%') "
        End If


        '抽出条件２
        flgSearchOdrMemNaiyo = False
        ' The fourth box is applied to the field chosen in CmbSelTxtFld, compared with ObjCmbTbl2
        ' entries 0 to 3. If the combo text matches none of them, the box adds no filter.
        If Trim(txtSelString4.Text + Space(1)) <> "" Then
            strMemo = Trim(CmbSelTxtFld.Text & "")
            If strMemo = ObjCmbTbl2(0) Then
                ' The address parts are concatenated in the same order as the grid's address
                ' column, so text copied from that column can match.
                StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".CutomerPrefName & " & ObjStrTargetDataMain & ".CutomerCityName & " & _
                                      ObjStrTargetDataMain & ".CutomerChoikiName & " & ObjStrTargetDataMain & ".CutomerBanchi & " & _
                                      ObjStrTargetDataMain & ".CutomerBuillName & " & ObjStrTargetDataMain & ".CutomerRoomNo Like '%" & _
                                      P_GetForDbSetString(Trim(txtSelString4.Text + Space(1))) & "%') "
            ElseIf strMemo = ObjCmbTbl2(1) Then                       '受注メモ内容

                ' Only the flag is set here. The matching happens after each record is read,
                ' against the text fetched for its order members.
                flgSearchOdrMemNaiyo = True

            ElseIf strMemo = ObjCmbTbl2(2) Then                       'Notes

                StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".Notes Like '%" & P_GetForDbSetString(Trim(txtSelString4.Text + Space(1))) & "%') "
            ElseIf strMemo = ObjCmbTbl2(3) Then                       'NotesSecret

                StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".NotesSecret Like '%" & P_GetForDbSetString(Trim(txtSelString4.Text + Space(1))) & "%') "
            End If
        End If

        '入力資料注意点
        If PubIntJobModeHAN00010 = 1 Then           '一覧検索

            ' Plate filters apply only in list-search mode, the same mode in which the grid shows
            ' the plate column.
            If Trim(txtNumPlateR.Text + Space(1)) <> "" Then       'RikuunKyoku
                StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".RikuunKyoku Like '%" & P_GetForDbSetString(Trim(txtNumPlateR.Text + Space(1))) & "%') "
            End If

            If Trim(txtNumPlate4N.Text + Space(1)) <> "" Then      'NumPlateNum2
                StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".NumPlateNum2 Like '%" & P_GetForDbSetString(Trim(txtNumPlate4N.Text + Space(1))) & "%') "
            End If

        End If

        'OrderNo
        If Trim(txtSelIndex.Text + Space(1)) <> "" Then
            ' Text that is not a whole number within the Integer range, zero or a negative
            ' number adds no OrderNo filter.
            Dim intSelIndex As Integer
            If Integer.TryParse(Trim(txtSelIndex.Text + Space(1)), intSelIndex) AndAlso intSelIndex > 0 Then
                StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".OrderNo = " & intSelIndex & ")"
            End If
        End If

        ' Index 0 keeps records with YobiNum3 0, and index 1 keeps those with YobiNum3 1. Any
        ' other index, including -1 for no selection, adds no filter.
        Select Case CmbUriageKbnNum3.SelectedIndex
            Case 0
                StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".YobiNum3 = 0 )"
            Case 1
                StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".YobiNum3 = 1 )"
        End Select

        '支払区分
        Select Case strCmbDat1
            ' The payment-kind code comes from the combo. "1" keeps BillKubun '0', '1', or '3'
            ' with YobiNum1 0 or 1. "2" keeps '2', or '3' with YobiNum1 2. "3" keeps every '3'.
            ' Example: a '3' row with YobiNum1 2 passes "2" and "3" but not "1". Any other code
            ' adds nothing.
            Case "1"
                StrWhere = StrWhere & " AND ("
                StrWhere = StrWhere & "      (" & ObjStrTargetDataMain & ".BillKubun = '0') "                          '掛け
                StrWhere = StrWhere & "  OR  (" & ObjStrTargetDataMain & ".BillKubun = '1') "                                                      '現金
                StrWhere = StrWhere & "  OR ((" & ObjStrTargetDataMain & ".BillKubun = '3') "                      '振込（２以外）
                StrWhere = StrWhere & "  AND (" & ObjStrTargetDataMain & ".YobiNum1 = 1)) "                     'Ａ請求に変更
                StrWhere = StrWhere & "  OR ((" & ObjStrTargetDataMain & ".BillKubun = '3') "                      '振込（２以外）
                StrWhere = StrWhere & "  AND (" & ObjStrTargetDataMain & ".YobiNum1 = 0)) "                     'Ａ請求に変更
                StrWhere = StrWhere & ") "
            Case "2"
                StrWhere = StrWhere & " AND ((" & ObjStrTargetDataMain & ".BillKubun = '2') "
                StrWhere = StrWhere & "   OR (" & ObjStrTargetDataMain & ".BillKubun = '3' "
                StrWhere = StrWhere & "   AND " & ObjStrTargetDataMain & ".YobiNum1 = 2) "
                StrWhere = StrWhere & " ) "
            Case "3"
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".BillKubun = '3') "
        End Select

        ' Mode decides which life-cycle dates must be set or empty. Dates count as unset when they
        ' are either empty text or null, so both tests appear each time.
        Select Case ObjIntMode
            '見積一覧
            Case 2, 3, 24
                ' Keeps records with no order date yet.
                StrWhere = StrWhere & " AND ((" & ObjStrTargetDataMain & ".DateOrder = '') "
                StrWhere = StrWhere & " OR   (" & ObjStrTargetDataMain & ".DateOrder Is Null)) "
                '受送一覧
            Case 4, 5, 34
                ' Keeps records that have an order date but no sale date.
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateOrder <> '') "
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateOrder Is Not Null) "
                StrWhere = StrWhere & " AND ((" & ObjStrTargetDataMain & ".DateSaled = '') "
                StrWhere = StrWhere & " OR   (" & ObjStrTargetDataMain & ".DateSaled Is Null)) "
                '入金区分／伝票抽出区分条件
            Case 6, 501, 505, 506, 511, 515
                ' Among these ledger modes, only mode 6 also requires a sale date.
                If ObjIntMode = 6 Then
                    StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled <> '') "
                    StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled Is Not Null) "
                End If
                'A-1 -> [a.請求書印刷済は表示しない]か否か
                If ChkPrintedOmit.Checked Then      'A-1     'Ｃ対応(2000/05/26)
                    ' AND binds tighter than OR here. BillKubun '2' rows, and '3' rows with
                    ' YobiNum1 2, are always kept. Rows that are '0', '1', or '3' with YobiNum1 0
                    ' or 1 are kept only when DatePrintSeikyusho is empty or null. Example: a '0'
                    ' row with a print date is dropped, while a '2' row with one stays.
                    StrWhere = StrWhere & " AND ("
                    StrWhere = StrWhere & " (" & ObjStrTargetDataMain & ".BillKubun = '2') "  'Ｂ請求
                    StrWhere = StrWhere & " OR "
                    StrWhere = StrWhere & " (" & ObjStrTargetDataMain & ".BillKubun = '3' AND " & ObjStrTargetDataMain & ".YobiNum1 = 2) "  'Ｂ請求
                    StrWhere = StrWhere & " OR "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataMain & ".DatePrintSeikyusho Is Null) Or (" & ObjStrTargetDataMain & ".DatePrintSeikyusho='')) "
                    StrWhere = StrWhere & "   AND "
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun='0') "                      '掛け
                    StrWhere = StrWhere & "  OR "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataMain & ".DatePrintSeikyusho Is Null Or (" & ObjStrTargetDataMain & ".DatePrintSeikyusho)='')) AND "
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun='1') "                      '現金
                    StrWhere = StrWhere & " OR "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataMain & ".DatePrintSeikyusho Is Null) Or (" & ObjStrTargetDataMain & ".DatePrintSeikyusho='')) AND "
                    '-Ａ請求に変更-
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun='3') AND ((" & ObjStrTargetDataMain & ".YobiNum1)=0 Or (" & ObjStrTargetDataMain & ".YobiNum1)=1) "                      '振込（２以外）
                    '-|-
                    StrWhere = StrWhere & ") "
                End If
                'A-2 -> [b.入金済は表示しない]か否か
                If CnkNyukinSumiOmitt.Checked Then      'A-2     'Ｃ対応(2000/05/26)
                    ' Has the same shape as the printed filter above. The '2' group, and '3' with
                    ' YobiNum1 2, always stay. Other rows stay only when DateNyukinKanryo is
                    ' empty, no payment row is joined, and TotalNyukinGaku is 0. Example: a '0'
                    ' row with TotalNyukinGaku 5000 is dropped. Because it tests the payment
                    ' table, this filter needs the joined query shape.
                    StrWhere = StrWhere & " AND ("
                    StrWhere = StrWhere & " (" & ObjStrTargetDataMain & ".BillKubun = '2') "
                    StrWhere = StrWhere & " OR "
                    StrWhere = StrWhere & " (" & ObjStrTargetDataMain & ".BillKubun = '3' AND " & ObjStrTargetDataMain & ".YobiNum1 = 2) "  'Ｂ請求
                    StrWhere = StrWhere & " OR "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataMain & ".DateNyukinKanryo Is Null) Or (" & ObjStrTargetDataMain & ".DateNyukinKanryo='')) "
                    StrWhere = StrWhere & "   AND "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataNyukin & ".OrderNo Is Null) Or (TRIM(" & ObjStrTargetDataNyukin & ".OrderNo)='')) "
                    StrWhere = StrWhere & " AND "
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".TotalNyukinGaku = 0) "
                    StrWhere = StrWhere & "   AND "
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun='0') "                      '掛け
                    StrWhere = StrWhere & "  OR "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataMain & ".DateNyukinKanryo Is Null Or (" & ObjStrTargetDataMain & ".DateNyukinKanryo)='')) "
                    StrWhere = StrWhere & "   AND "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataNyukin & ".OrderNo Is Null) Or (TRIM(" & ObjStrTargetDataNyukin & ".OrderNo)='')) "
                    StrWhere = StrWhere & " AND "
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".TotalNyukinGaku = 0) "
                    StrWhere = StrWhere & "   AND "
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun='1') "                      '現金
                    StrWhere = StrWhere & " OR "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataMain & ".DateNyukinKanryo Is Null) Or (" & ObjStrTargetDataMain & ".DateNyukinKanryo='')) "
                    StrWhere = StrWhere & "   AND "
                    StrWhere = StrWhere & "((" & ObjStrTargetDataNyukin & ".OrderNo Is Null) Or (TRIM(" & ObjStrTargetDataNyukin & ".OrderNo)='')) "
                    StrWhere = StrWhere & " AND "
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".TotalNyukinGaku = 0) "
                    StrWhere = StrWhere & "   AND "
                    '-Ａ請求に変更-
                    StrWhere = StrWhere & "(" & ObjStrTargetDataMain & ".BillKubun='3') AND ((" & ObjStrTargetDataMain & ".YobiNum1)=0 Or (" & ObjStrTargetDataMain & ".YobiNum1)=1) "                      '振込（２以外）
                    '-|-
                    StrWhere = StrWhere & ") "
                End If
                'A-3 -> [c.振込依頼書出力時はＢのみ出力]か否か
                If ChkFurikomiComent.Checked Then      'A-3     'Ｃ対応(2000/05/26)
                    '-Ａ請求に変更-
                    StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".BillKubun = '1' "                 '現金
                    ' The group begun just above keeps BillKubun '1' and '3'-with-YobiNum1-not-2
                    ' rows unconditionally. It keeps BillKubun '2' rows, and '3' with YobiNum1 2,
                    ' only while DatePrintSeikyusho is empty or null.
                    StrWhere = StrWhere & " OR "
                    StrWhere = StrWhere & " ((" & ObjStrTargetDataMain & ".BillKubun = '3') AND " & " (" & ObjStrTargetDataMain & ".YobiNum1 <> 2)) "      '振込（２は除く）
                    StrWhere = StrWhere & " OR "
                    StrWhere = StrWhere & " ( "
                    StrWhere = StrWhere & " ((" & ObjStrTargetDataMain & ".BillKubun = '2') OR "             'Ｂ請求
                    StrWhere = StrWhere & " ((" & ObjStrTargetDataMain & ".BillKubun = '3') AND (" & ObjStrTargetDataMain & ".YobiNum1 = 2)) "        '振込（２のみ）
                    StrWhere = StrWhere & " ) "
                    StrWhere = StrWhere & "  AND  (" & ObjStrTargetDataMain & ".DatePrintSeikyusho = '' "
                    StrWhere = StrWhere & "  OR " & ObjStrTargetDataMain & ".DatePrintSeikyusho Is Null) "
                    StrWhere = StrWhere & " ) "
                    StrWhere = StrWhere & " ) "
                End If

            ' Keeps sold records whose payment-complete date is still empty.
            Case 7      '売上_入金未済
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled <> '') "
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled Is Not Null) "
                StrWhere = StrWhere & " AND ((" & ObjStrTargetDataMain & ".DateNyukinKanryo = '') "
                StrWhere = StrWhere & "  OR  (" & ObjStrTargetDataMain & ".DateNyukinKanryo  Is Null)) "

            ' Keeps records that have a payment-complete date.
            Case 8      '入金済み
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateNyukinKanryo <> '') "
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateNyukinKanryo Is Not Null) "
            ' Keeps sold records with no completion date, a TotalNyukinGaku of 0 and no joined
            ' payment row. This tests the payment table, so these modes must use the joined query
            ' shape.
            Case 401, 411    'ＰＤ
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled <> '') "
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled Is Not Null) "
                StrWhere = StrWhere & " AND ((" & ObjStrTargetDataMain & ".DateNyukinKanryo = '') "         '未収未済選択
                StrWhere = StrWhere & "  OR  (" & ObjStrTargetDataMain & ".DateNyukinKanryo Is Null)) "
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".TotalNyukinGaku = 0) "
                StrWhere = StrWhere & " AND ((" & ObjStrTargetDataNyukin & ".OrderNo Is Null)" & _
                                      "       Or (TRIM(" & ObjStrTargetDataNyukin & ".OrderNo)='')) "

                ' The inner selection covers both outer values, so these modes always also require
                ' a printed invoice date.
                Select Case ObjIntMode
                    Case 401, 411
                        StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DatePrintSeikyusho <> '') "
                        StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DatePrintSeikyusho Is Not Null) "
                        StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled <> '') "
                        StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled Is Not Null) "
                End Select

            ' Estimate slips need an estimate date. When the printed box is checked, rows whose
            ' estimate has already been printed are excluded.
            Case 101, 121 '見積（伝票）
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateEstimate <> '') "
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateEstimate Is Not Null) "
                If ChkPrintedOmit.Checked Then      'Ｃ対応(2000/05/26)
                    StrWhere = StrWhere & " AND ((" & ObjStrTargetDataMain & ".DatePrintEstimate = '') "
                    StrWhere = StrWhere & "  OR  (" & ObjStrTargetDataMain & ".DatePrintEstimate Is Null)) "
                End If

            ' Sales slips need a sale date. When the printed box is checked, rows with an invoice
            ' print date are excluded.
            Case 102, 103, 105, 106, 122, 125 '売上（伝票）
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled <> '') "
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled Is Not Null) "
                If ChkPrintedOmit.Checked Then      'Ｃ対応(2000/05/26)
                    StrWhere = StrWhere & " AND ((" & ObjStrTargetDataMain & ".DatePrintSeikyusho = '') "
                    StrWhere = StrWhere & "  OR  (" & ObjStrTargetDataMain & ".DatePrintSeikyusho Is Null)) "
                End If

            ' Order slips need an order date. With ObjintDateMode 4 they also need a sale date.
            ' When the printed box is checked, rows with a delivery-note print date are dropped.
            Case 104, 124   '受注（伝票）
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateOrder <> '') "
                StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateOrder Is Not Null) "
                If ObjintDateMode = 4 Then
                    StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled <> '') "
                    StrWhere = StrWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled Is Not Null) "
                End If
                If ChkPrintedOmit.Checked Then      'Ｃ対応(2000/05/26)
                    StrWhere = StrWhere & " AND ((" & ObjStrTargetDataMain & ".DatePrintNohinsho = '') "
                    StrWhere = StrWhere & "  OR  (" & ObjStrTargetDataMain & ".DatePrintNohinsho Is Null)) "
                End If

        End Select

        '顧客ＣＤ
        If IsNumeric(Trim(txtSelCustCd.Text & "")) AndAlso CDbl(txtSelCustCd.Text) <= CDbl(2147483647) AndAlso CDbl(txtSelCustCd.Text) >= CDbl(-2147483648) Then
            ' IsNumeric accepts decimals, and CInt rounds them half to even. For example, "12.5"
            ' filters customer 12 and "13.5" filters customer 14. A value beyond the Integer range
            ' adds no filter, as non-numeric text does.
            StrWhere = StrWhere & "AND (" & ObjStrTargetDataMain & ".CustomerCd = " & CInt(txtSelCustCd.Text + Space(1)) & ")"
        End If

        'SQL作成ここまで

        StrWhere = StrWhere & Space(1)

        '-----
        ' order by 文
        '-----
        Select Case ObjIntMode
            '見積一覧
            Case 2, 3
                ' Every path through this selection sets StrOrder. List modes sort by their key
                ' date, newest first, with OrderNo breaking ties. The trailing semicolon ends the
                ' statement, so StrOrder must stay the last piece.
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".DateEstimate Desc, " & _
                    ObjStrTargetDataMain & ".OrderNo Desc; "
                '受送一覧
            Case 4, 5
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".DateOrder Desc, " & _
                    ObjStrTargetDataMain & ".OrderNo Desc; "
            Case 6, 7
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".DateSaled Desc, " & _
                    ObjStrTargetDataMain & ".OrderNo Desc; "
            Case 8
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".DateNyukinKanryo Desc, " & _
                                         ObjStrTargetDataMain & ".OrderNo Desc; "

            ' Slip modes sort in ascending order, so the oldest date comes first.
            Case 101, 121, 111, 131            '見積伝票
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".DateEstimate, " & _
                    ObjStrTargetDataMain & ".OrderNo; "


            Case 102, 103, 105, 106, 122, 125, 112, 113, 115, 116, 132, 135        '売上伝票
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".DateSaled, " & _
                    ObjStrTargetDataMain & ".OrderNo; "


            ' Order slips sort by order date and then by sale date, so rows with the same order
            ' date follow sale order.
            Case 104, 124, 114, 134  '受注伝票
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".DateOrder, " & _
                    ObjStrTargetDataMain & ".DateSaled, " & _
                                         ObjStrTargetDataMain & ".OrderNo; "


            ' These modes sort by the invoice print date, which their WHERE clause requires to be
            ' set.
            Case 401, 411      'PD明細書
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".DatePrintSeikyusho, " & _
                                ObjStrTargetDataMain & ".OrderNo; "

            ' Modes without a case of their own, such as 24 and 34, sort only by order number,
            ' newest first.
            Case Else
                '見積'受送一連がFpSpread1s上重なるので修正
                StrOrder = "ORDER BY " & ObjStrTargetDataMain & ".OrderNo Desc; "
        End Select


        '-----
        ' ＳＱＬ文をメンバ変数の設定 
        '-----
        ObjNowSqlStringSel = StrSelect                      'ＳＥＬＥＣＴ文の保持
        ' The four pieces are kept separately as well as joined. The joined text is written into
        ' the error log if the read loop fails.
        ObjNowSqlStringFrm = StrFromClose                   'ＦＲＯＭ文の保持
        ObjNowSqlStringWhr = StrWhere                       'ＷＨＥＲＥ文の保持
        ObjNowSqlStringOdr = StrOrder                       'ＯＲＤＥＲ文の保持

        '-----
        ' ＳＱＬ文をメンバ変数の設定 
        '-----
        ObjNowSqlString = StrSelect & StrFromClose & StrWhere & StrOrder

        ' The command runs on the shared connection PubCnDat, which must already be open. An
        ' exception from running the query is outside the Try block and reaches the caller.
        Cn = New System.Data.OleDb.OleDbCommand(ObjNowSqlString, PubCnDat)                          'ＣＯＭＭＡＮＤオブジェクト作成
        Dr = Cn.ExecuteReader()                             'データセット作成

        dblSumTotalNyukinGaku = 0
        dblSumTotalGokeiGaku = 0

        flgAdd = False
        ' The read-only data database is opened only if it is not already open. If the open fails,
        ' a message is shown and the method exits returning 0, with the grid and label untouched.
        If Not PubBlnOpenModeDataRo Then
            If Not P_JetMdbOpenDataMDBRO(True) Then
                'データベースオープンエラー
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo EndSub
            End If
            flgAdd = True
        End If

        Try

            ' Setting the row count to 0 clears the previous result before any rows are added.
            intI = 0
            FpSpread1.Sheets(0).RowCount = intI

            While Dr.Read    '１レコード取り出し

                flgNext = False
                link = False
                ' In the listed sales-slip modes, a record is hidden when BillKubun is "3" and
                ' BillKubun2, the aliased YobiNum1, reads as "2". Every other record in these
                ' modes, and every record in other modes, goes on to the memo check.
                If ObjIntMode = 102 Or ObjIntMode = 103 Or ObjIntMode = 105 Or ObjIntMode = 106 Or ObjIntMode = 122 Or ObjIntMode = 125 Or ObjIntMode = 401 _
                    Or ObjIntMode = 112 Or ObjIntMode = 113 Or ObjIntMode = 115 Or ObjIntMode = 116 Or ObjIntMode = 132 Or ObjIntMode = 135 Or ObjIntMode = 411 Then      '売上
                    If Dr.Item("BillKubun").ToString = "3" And Dr.Item("BillKubun2").ToString = "2" Then
                    Else
                        flgNext = True
                    End If
                Else
                    flgNext = True
                End If

                '当画面上での検索処理を行う
                'OrderNo内に指定文字列があるかどうか
                '①OrderNo内の発注情報、見積情報を抽出してから確認
                '②ヒットすればここで分岐を外れる
                '①受送一連ＮｏからOrderNo内部情報を取得、又は発注データがあればそこからOrderNo内部情報取得
                strPlaceOrderNo = ""
                ' Product kind 2 takes the order-member text from YobiText1 first. It falls back
                ' to the translator lookup by OrderNo when that text is empty. A non-integer
                ' OrderNo makes CInt throw, and the catch below then ends the loop.
                If flgNext Then
                    If PubIntProductOfKind = 2 Then
                        strPlaceOrderNo = Dr.Item("YobiText1").ToString
                    End If
                    If strPlaceOrderNo = "" Then
                        strPlaceOrderNo = MjComTranslator.P_GetTransDtOrderMemberTopOneString(CInt(Trim(Dr.Item("OrderNo").ToString & "")))
                    End If
                    'オーダ内容を検索する場合
                    If flgSearchOdrMemNaiyo Then
                        ' The comparison ignores case, and a result of 0 means not found. Example:
                        ' search "abc" is found in "XABCX".
                        If InStr(strPlaceOrderNo, Trim(txtSelString4.Text & ""), CompareMethod.Text) = 0 Then
                            flgNext = False
                        End If
                    End If
                End If

                If flgNext Then

                    ' Rows are added one at a time, so the zero-based index of the new row is intI
                    ' - 1.
                    intI = intI + 1
                    FpSpread1.Sheets(0).RowCount = intI

                    ' Column 1 is set True for modes 101 to 135 and False for all others.
                    If ObjIntMode >= 101 And ObjIntMode <= 135 Then
                        FpSpread1.ActiveSheet.Cells(intI - 1, 1).Value = True
                    Else
                        FpSpread1.ActiveSheet.Cells(intI - 1, 1).Value = False
                    End If

                    FpSpread1.Sheets(0).Cells(intI - 1, 2).Value = Dr.Item("OrderNo").ToString & ""
                    ' Records with YobiNum3 "1", the same field filtered by CmbUriageKbnNum3, get
                    ' a navy and yellow OrderNo cell and a cell note.
                    If Trim(Dr.Item("YobiNum3").ToString & "") = "1" Then
                        FpSpread1.Sheets(0).Cells(intI - 1, 2).BackColor = Color.Navy
                        FpSpread1.Sheets(0).Cells(intI - 1, 2).ForeColor = Color.Yellow
                        FpSpread1.Sheets(0).Cells(intI - 1, 2).Note = "売上対象外"
                    End If

                    FpSpread1.Sheets(0).Cells(intI - 1, 3).Value = Dr.Item("CutomerName").ToString & ""
                    ' Every date goes through P_DateFormat2 with mode 0. The columns run 6
                    ' estimate, 7 delivery, 8 order, 9 sale, 10 estimate print, 11 invoice print,
                    ' 12 delivery-note print and 13 payment complete.
                    FpSpread1.Sheets(0).Cells(intI - 1, 6).Value = P_DateFormat2(Dr.Item("DateEstimate").ToString & "", 0)
                    FpSpread1.Sheets(0).Cells(intI - 1, 10).Value = P_DateFormat2(Dr.Item("DatePrintEstimate").ToString & "", 0)
                    FpSpread1.Sheets(0).Cells(intI - 1, 7).Value = P_DateFormat2(Dr.Item("DateNoki").ToString & "", 0)
                    FpSpread1.Sheets(0).Cells(intI - 1, 8).Value = P_DateFormat2(Dr.Item("DateOrder").ToString & "", 0)
                    FpSpread1.Sheets(0).Cells(intI - 1, 9).Value = P_DateFormat2(Dr.Item("DateSaled").ToString & "", 0)
                    FpSpread1.Sheets(0).Cells(intI - 1, 11).Value = P_DateFormat2(Dr.Item("DatePrintSeikyusho").ToString & "", 0)
                    FpSpread1.Sheets(0).Cells(intI - 1, 12).Value = P_DateFormat2(Dr.Item("DatePrintNohinsho").ToString & "", 0)
                    FpSpread1.Sheets(0).Cells(intI - 1, 13).Value = P_DateFormat2(Dr.Item("DateNyukinKanryo").ToString & "", 0)
                    ' Only numeric amounts are added to the sum. An empty or null amount shows
                    ' through the formatter and adds nothing. Example: 1000, empty, 2500 sum to
                    ' 3500.
                    FpSpread1.ActiveSheet.Cells(intI - 1, 14).Value = P_NumFormatVB(Dr.Item("TotalNyukinGaku").ToString & "", "#,##0")
                    If IsNumeric(Trim(Dr.Item("TotalNyukinGaku").ToString & "")) Then
                        dblSumTotalNyukinGaku = dblSumTotalNyukinGaku + _
                                                CDbl(Trim(Dr.Item("TotalNyukinGaku").ToString & ""))
                    End If

                    ' In list-search mode the car, chassis and plate columns are filled. Otherwise
                    ' columns 4 and 15 are set empty.
                    Select Case PubIntJobModeHAN00010
                        Case 1      '一覧検索
                            FpSpread1.Sheets(0).Cells(intI - 1, 4).Value = Dr.Item("CarName").ToString & Space(1) & Dr.Item("CarKindNm").ToString & ""
                            FpSpread1.Sheets(0).Cells(intI - 1, 15).Value = Dr.Item("ShadaiBango").ToString & ""       '-|-
                            ' The plate parts are concatenated with no separators, matching the
                            ' separate plate filters applied earlier.
                            FpSpread1.Sheets(0).Cells(intI - 1, 16).Value = Dr.Item("RikuunKyoku").ToString & Dr.Item("NumPlateNum1").ToString & Dr.Item("NumPlateKigo").ToString & Dr.Item("NumPlateNum2").ToString & ""
                        Case Else       '在庫一覧からの呼出
                            FpSpread1.Sheets(0).Cells(intI - 1, 4).Value = ""
                            FpSpread1.Sheets(0).Cells(intI - 1, 15).Value = ""
                    End Select

                    ' The address is assembled in the same order the address search concatenates
                    ' it.
                    FpSpread1.Sheets(0).Cells(intI - 1, 17).Value = Dr.Item("CutomerPrefName").ToString & _
                        Dr.Item("CutomerCityName").ToString & _
                        Dr.Item("CutomerChoikiName").ToString & _
                        Dr.Item("CutomerBanchi").ToString & _
                        Dr.Item("CutomerBuillName").ToString & _
                        Dr.Item("CutomerRoomNo").ToString & ""

                    FpSpread1.Sheets(0).Cells(intI - 1, 18).Value = Dr.Item("CutomerTelNo").ToString & ""
                    FpSpread1.Sheets(0).Cells(intI - 1, 19).Value = Dr.Item("CutomerTel_CellNo").ToString & ""
                    ' Column 5 shows the grand total. Its sum drives the totals shown in the label
                    ' for most modes.
                    FpSpread1.Sheets(0).Cells(intI - 1, 5).Value = P_NumFormatVB(Dr.Item("TotalGokeiGaku").ToString & "", "#,##0")
                    If IsNumeric(Trim(Dr.Item("TotalGokeiGaku").ToString & "")) Then
                        dblSumTotalGokeiGaku = dblSumTotalGokeiGaku + _
                                                CDbl(Trim(Dr.Item("TotalGokeiGaku").ToString & ""))
                    End If
                    FpSpread1.Sheets(0).Cells(intI - 1, 20).Value = Dr.Item("Notes").ToString & ""
                    FpSpread1.Sheets(0).Cells(intI - 1, 21).Value = Dr.Item("NotesSecret").ToString & ""

                    ' Column 25 holds the order-member text the memo search was tested against, so
                    ' a match can be seen in the grid.
                    FpSpread1.Sheets(0).Cells(intI - 1, 25).Value = strPlaceOrderNo
                    FpSpread1.ActiveSheet.Cells(intI - 1, 26).Value = Trim(Dr.Item("CustomerCd").ToString & "")

                    ' When BillKubun is empty or "0", column 22 shows the category-12 text for
                    ' code "1", and the billing code and billing class cells are left blank.
                    If Trim(Dr.Item("BillKubun").ToString & "") = "0" Or Trim(Dr.Item("BillKubun").ToString & "") = "" Then
                        FpSpread1.Sheets(0).Cells(intI - 1, 22).Value = MjComTranslator.P_GetTransCommon("12", "1", 0)       '支払区分
                        FpSpread1.Sheets(0).Cells(intI - 1, 23).Value = ""                                          '請求先コード
                        FpSpread1.Sheets(0).Cells(intI - 1, 24).Value = ""                                         '請求区分
                    Else
                        FpSpread1.Sheets(0).Cells(intI - 1, 22).Value = MjComTranslator.P_GetTransCommon("12", Dr.Item("BillKubun").ToString & "", 0) '支払区分
                        ' A BillingCd of "0" is shown blank. A null BillingCd becomes empty text
                        ' and is written as is.
                        If Trim(Dr.Item("BillingCd").ToString & Space(1)) <> "0" Then
                            FpSpread1.Sheets(0).Cells(intI - 1, 23).Value = Dr.Item("BillingCd").ToString      '請求先コード
                        Else
                            FpSpread1.Sheets(0).Cells(intI - 1, 23).Value = ""
                        End If
                        ' The billing class cell translates BillKubun2, the aliased YobiNum1, with
                        ' the same category-12 lookup as the payment kind.
                        FpSpread1.Sheets(0).Cells(intI - 1, 24).Value = MjComTranslator.P_GetTransCommon("12", Dr.Item("BillKubun2").ToString & "", 0) '請求区分
                    End If
                    If link Then
                        FpSpread1.ActiveSheet.Cells(intI - 1, 2).BackColor = Color.LightYellow
                    End If

                End If

            End While

        Catch ex As Exception
            ' Any failure inside the loop ends it. Rows added so far stay in the grid, and intI
            ' still counts them. The error is logged together with the SQL text through the log
            ' menu, and PubStrCtrl001 is set to "ER".
            S_MsgBox(ex.Message.ToString & vbCrLf & "P_FormSet", "S", 1)
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " P_FormSet " & Name & " " & _
                                  "SQL= " & ObjNowSqlString
            P_GlobalMenuControlStart("CP8DB_LOG", Me)
        End Try
        ' Reached after both a normal finish and a caught failure, because the catch does not
        ' rethrow.
        Dr.Close()                                          'データセットクローズ
        Cn.Dispose()                                        'ＣＯＭＭＡＮＤオブジェクト破棄

        lblInfo.ForeColor = System.Drawing.Color.Blue       '出力情報色設定

        ' The label depends on the mode. Modes with no case here, such as 24 and 34, keep their
        ' previous label text and only change color. Example for mode 7: sales 10,000 and payments
        ' 4,000 give a difference of 6,000.
        Select Case ObjIntMode
            Case 0  '初期
                lblInfo.Text = intI & " 件表示"
            Case 2, 3
                '見積
                lblInfo.Text = intI & " 件表示　見積合計額：" & P_NumFormatVB(dblSumTotalGokeiGaku.ToString & "", "#,##0")
            Case 4, 5
                '受注
                lblInfo.Text = intI & " 件表示　受注合計額：" & P_NumFormatVB(dblSumTotalGokeiGaku.ToString & "", "#,##0")
                '売上
            Case 6
                lblInfo.Text = intI & " 件表示　売上合計額：" & P_NumFormatVB(dblSumTotalGokeiGaku.ToString & "", "#,##0")
                '未収未済
            Case 7
                lblInfo.Text = intI & " 件表示　" & _
                               "売上合計額：" & P_NumFormatVB(dblSumTotalGokeiGaku.ToString & "", "#,##0") & _
                               "　入金済合計額：" & P_NumFormatVB(dblSumTotalNyukinGaku.ToString & "", "#,##0") & _
                               "　売上-入金(差額)：" & P_NumFormatVB((dblSumTotalGokeiGaku - dblSumTotalNyukinGaku).ToString & "", "#,##0")
                '入金済み
            Case 8
                lblInfo.Text = intI & " 件表示　" & _
                               "売上合計額：" & P_NumFormatVB(dblSumTotalGokeiGaku.ToString & "", "#,##0") & _
                               "　入金済合計額：" & P_NumFormatVB(dblSumTotalNyukinGaku.ToString & "", "#,##0") & _
                               "　売上-入金(差額)：" & P_NumFormatVB((dblSumTotalGokeiGaku - dblSumTotalNyukinGaku).ToString & "", "#,##0")
            ' Modes 10 and 11 append a suffix to the current form caption, and the label shows an
            ' instruction instead of a count.
            Case 10, 11
                Me.Text = Me.Text & Space(1) & "(新規作成コピーデータ選択)" & PubStrProductNameShort
                lblInfo.Text = "抽出条件を設定して、「F1:読込」でコピーするデータを選択して下さい。"

            Case 101, 121     '見積(伝票)
                lblInfo.Text = intI & " 件表示"
            Case 102, 122     '売上(伝票)
                lblInfo.Text = intI & " 件表示"
            Case 112, 132     '売上(伝票)
                lblInfo.Text = intI & " 件表示"
            Case 103, 113     '売上(伝票)
                lblInfo.Text = intI & " 件表示"
            Case 104, 124     '受注(伝票)
                lblInfo.Text = intI & " 件表示"
            Case 114, 134     '受注(伝票)
                lblInfo.Text = intI & " 件表示"

            Case 105, 125     '売上(伝票)
                lblInfo.Text = intI & " 件表示"
            Case 115, 135     '売上(伝票)
                lblInfo.Text = intI & " 件表示"
            Case 106, 116     '売上(伝票)
                lblInfo.Text = intI & " 件表示"

            Case 201  '売上(当年)
                lblInfo.Text = intI & " 件表示"

            Case 202  '売上(当年)
                lblInfo.Text = intI & " 件表示"

            Case 203  '売上(当年)
                lblInfo.Text = intI & " 件表示"

            Case 204  '売上(当年)
                lblInfo.Text = intI & " 件表示"

            Case 205  '売上(当年)
                lblInfo.Text = intI & " 件表示"

            Case 206  '売上(当年)
                lblInfo.Text = intI & " 件表示"

            Case 401, 411  'ＰＤ明細表
                lblInfo.Text = intI & " 件表示"

            Case 501, 505, 506, 511, 515     '売上帳
                lblInfo.Text = intI & " 件表示　売合計額：" & P_NumFormatVB(dblSumTotalGokeiGaku.ToString & "", "#,##0") & _
                                                           "　入金計額：" & P_NumFormatVB(dblSumTotalNyukinGaku.ToString & "", "#,##0") & _
                                                           "　売合計-入金計(差額)：" & P_NumFormatVB((dblSumTotalGokeiGaku - dblSumTotalNyukinGaku).ToString & "", "#,##0")
        End Select

        Select Case PubIntJobModeHAN00010
            Case 1      '一覧検索


            Case Else       '在庫一覧からの呼出


        End Select


        ' Closes the read-only database only when this call opened it, so an open made by a caller
        ' survives.
        If flgAdd Then
            S_JetMdbCloseDataMdbRO()
        End If

        ' Counts displayed rows, which can be fewer than records read because of the in-loop
        ' billing and memo checks.
        P_FormSet = intI   'メイングリッドのレコード数

' Target of the early exit after a failed database open. At that point the result is still 0.
EndSub:
    End Function

End Class
