' Loads the stock movement rows for one slip into the FpSpread1 grid and handles clicks on the
' grid's button columns. P_FormSet builds a single joined SELECT from the branch, warehouse, date,
' category and movement kind on the form, then writes one grid row per record. It returns True
' when the query failed or found nothing. S_SelectedGrid uses the clicked column index to choose
' an action: delete the row, pick a product, or pick the counterpart of the movement. Lookup
' dialogs return their choice through ComMjVariable fields that are reset before each dialog, so
' an unchanged value means nothing was chosen.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "フォーム初期表示処理"

    '******************************************************************************
    '機能：前頁場面の情報を現場面に表示
    '
    '戻り値：True=該当データ無し、False=該当データ有り
    '
    '備考：
    '******************************************************************************
    Private Function P_FormSet() As Boolean
        ' Becomes True only when the row-filling loop throws, and is combined with Count to give
        ' the function result.
        Dim BlnErr As Boolean
        Dim cmd As OleDbCommand     '共通
        Dim Dr As OleDbDataReader   '共通
        ' Number of records read so far, which is also the row count of the grid, so the row being
        ' filled is always Count - 1.
        Dim Count As Integer   '共通レコード数格納

        Dim StrSql As String
        Dim StrFromTbl As String
        Dim StrWhere As String
        Dim StrWork As String

        Dim StrOrderMain As String
        Dim StrOrderMember As String
        Dim StrMfShohin As String

        'ワーク初期化
        P_FormSet = False

        '引数の設定
        ObjintNyuShukoKbn = ComMjComboBox.P_GetCodeFrmComboBox9(CmbKubun.Text)

        ' The product and order tables must come from the same family, because all three names are
        ' used in both the SELECT list and the joins. Kind 2 uses the Han tables and any other
        ' value uses the plain ones.
        If ComMjVariable.PubIntProductOfKind = 2 Then
            StrMfShohin = "TblMfShohinHan"
            StrOrderMain = "TblDtOrderHanMain"
            StrOrderMember = "TblDtOrderHanMember"
        Else
            StrMfShohin = "TblMfShohin"
            StrOrderMain = "TblDtOrderMain"
            StrOrderMember = "TblDtOrderMember"
        End If

        '表示SELECT文設定
        StrSql = "SELECT TblDtZaikoIdou.*, "
        StrSql = StrSql & "TblMfZaikoNyuShuKbn.NyuShukkoName, "
        ' TblMfZaikoSoko is joined twice, and the aliases keep the source warehouse (Out) and the
        ' destination warehouse (In) names apart in the result.
        StrSql = StrSql & "TblMfZaikoSoko.SokoName AS SokoNameOut, "
        StrSql = StrSql & "TblMfZaikoSoko.SokoNameS AS SokoNameSOut, "
        StrSql = StrSql & "TblMfZaikoSoko_1.SokoName AS SokoNameIn, "
        StrSql = StrSql & "TblMfZaikoSoko_1.SokoNameS AS SokoNameSIn, "
        ' Supplier name from the first customer join, keyed by ShiiresakiCd. The second customer
        ' join, aliased CutomerNameHenpin at the end of the list, is keyed by HenpinsakiCd.
        StrSql = StrSql & "TblMfCustomer.CutomerName AS CutomerNameShiire, "

        StrSql = StrSql & StrOrderMember & ".HINMEI as HINMEI_Ord, "      '自社品名（登録時点）
        StrSql = StrSql & StrOrderMember & ".PRICE as PRICE_Ord, "

        StrSql = StrSql & StrOrderMain & ".CutomerName AS CutomerNameHanbai, "
        StrSql = StrSql & StrOrderMain & ".CustomerStaffName, "
        StrSql = StrSql & StrOrderMain & ".CustomerStaffName, "
        ' Both the hidden name and the real name are read so the loop can decide whether column 7
        ' shows one name or both.
        StrSql = StrSql & StrMfShohin & ".HINMEI_HIDE AS HINMEI_HMF, "      '品名(伏品名)
        StrSql = StrSql & StrMfShohin & ".HINMEI AS HINMEI_Mf, "            '品名
        ' MAX_SHOSU_Mf decides how many decimal places column 11 uses, and its raw text is also
        ' kept in column 30.
        StrSql = StrSql & StrMfShohin & ".MAX_SHOSU AS MAX_SHOSU_Mf, "            '最大少数
        StrSql = StrSql & StrMfShohin & ".BarCode, "
        StrSql = StrSql & "TblMfCustomer_1.CutomerName AS CutomerNameHenpin "

        '表示FROM設定
        StrFromTbl = "FROM  ((((((("
        ' The seven opening parentheses after FROM are each closed by one of the first seven
        ' joins, so adding or removing a join means changing this count too.
        StrFromTbl = StrFromTbl & "TblDtZaikoIdou"   '在庫移動トラン
        ' * LEFT JOIN 品名マスター
        StrFromTbl = StrFromTbl & " LEFT JOIN " & StrMfShohin & " ON "
        'IDKey(品名コード)で紐付け()
        StrFromTbl = StrFromTbl & "TblDtZaikoIdou.IdKey = " & StrMfShohin & ".IdKey)"
        ' * LEFT JOIN オーダーメイン
        StrFromTbl = StrFromTbl & " LEFT JOIN " & StrOrderMain & " ON "
        ' Order header joined on OrderNo alone and used for the sales customer name. The order
        ' detail join below also needs the row number.
        StrFromTbl = StrFromTbl & "TblDtZaikoIdou.OrderNo = " & StrOrderMain & ".OrderNo)"
        ' * LEFT JOIN 倉庫
        StrFromTbl = StrFromTbl & " LEFT JOIN TblMfZaikoSoko ON "
        ' A warehouse is identified by branch number plus warehouse number, so both must match.
        ' The In join below repeats this with the In columns.
        StrFromTbl = StrFromTbl & "(TblDtZaikoIdou.OutBlanchNo = TblMfZaikoSoko.BlanchNo)"
        StrFromTbl = StrFromTbl & " AND (TblDtZaikoIdou.OutSokoNo = TblMfZaikoSoko.SokoNo))"
        ' * LEFT JOIN 在庫入出庫区分マスター
        StrFromTbl = StrFromTbl & " LEFT JOIN TblMfZaikoNyuShuKbn ON "
        ' The movement kind code in Kubun is matched against the IdKey of the kind master to get
        ' NyuShukkoName.
        StrFromTbl = StrFromTbl & "TblDtZaikoIdou.Kubun = TblMfZaikoNyuShuKbn.IdKey)"
        ' * LEFT JOIN 倉庫（入庫）
        StrFromTbl = StrFromTbl & " LEFT JOIN TblMfZaikoSoko AS TblMfZaikoSoko_1 ON "
        StrFromTbl = StrFromTbl & "(TblDtZaikoIdou.InBlanchNo = TblMfZaikoSoko_1.BlanchNo)"
        StrFromTbl = StrFromTbl & " AND (TblDtZaikoIdou.InSokoNo = TblMfZaikoSoko_1.SokoNo))"

        ' * LEFT JOIN 得意先仕入先マスター
        StrFromTbl = StrFromTbl & " LEFT JOIN TblMfCustomer ON "
        ' Joined on ShiiresakiCd, so a row with no matching customer still appears, with
        ' CutomerNameShiire null.
        StrFromTbl = StrFromTbl & "TblDtZaikoIdou.ShiiresakiCd = TblMfCustomer.CustomerCd)"

        ' * LEFT JOIN オーダー明細
        StrFromTbl = StrFromTbl & " LEFT JOIN " & StrOrderMember & " ON "
        ' Order detail rows are identified by the OrderNo and BlcNo pair, matched here against the
        ' movement's OrderNo and OrderBlcNo.
        StrFromTbl = StrFromTbl & "(TblDtZaikoIdou.OrderNo = " & StrOrderMember & ".OrderNo)"
        StrFromTbl = StrFromTbl & " AND (TblDtZaikoIdou.OrderBlcNo = " & StrOrderMember & ".BlcNo))"
        ' * LEFT JOIN 得意先仕入先マスター(返品先を取得するため)
        StrFromTbl = StrFromTbl & " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON "
        ' The last join closes no parenthesis, and the trailing space keeps it apart from the
        ' WHERE keyword that follows.
        StrFromTbl = StrFromTbl & "TblDtZaikoIdou.HenpinsakiCd = TblMfCustomer_1.CustomerCd "
        '表示WHERE文設定
        StrWhere = "WHERE"
        ' Only rows not flagged as deleted are shown.
        StrWhere = StrWhere & " (TblDtZaikoIdou.DeleteFlg= '0')"
        ' Val turns the text box contents into a number, so "12abc" becomes 12 and blank or
        ' non-numeric text becomes 0. The condition is therefore always numeric. txtSokoNo and
        ' txtCategoryId below are handled the same way.
        StrWhere = StrWhere & " AND (TblDtZaikoIdou.BlanchNo= " & Val(txtBlanchNo.Text) & ")"
        StrWhere = StrWhere & " AND (TblDtZaikoIdou.Kubun= " & ObjintNyuShukoKbn & ")"
        StrWhere = StrWhere & " AND (TblDtZaikoIdou.SokoNo= " & Val(txtSokoNo.Text) & ")"
        ' The date is normalised by P_DateFormat2 with format code 201, and any single quote is
        ' doubled so it stays inside the quoted literal.
        StrWhere = StrWhere & " AND (TblDtZaikoIdou.NyuShukoDay= '" & Replace(MjComStringProc.P_DateFormat2(txtNyuShukoDay.Text, 201), "'", "''") & "')"
        StrWhere = StrWhere & " AND (TblDtZaikoIdou.CategoryId= " & Val(txtCategoryId.Text) & ") "
        '画面のみの構成変数
        StrWork = ";"

        'SQL文の設定
        StrSql = StrSql & StrFromTbl & StrWhere & StrWork

        'Sql文実行
        cmd = New OleDbCommand(StrSql, ComMjOLE.PubCnDat)
        ' The reader is opened before the Try, so the Close and Dispose after End Try run whether
        ' or not filling the grid throws.
        Dr = cmd.ExecuteReader         'SQL実行
        BlnErr = False
        Try
            'SPREAD表示(現場面は一体型(扱うデータが日付のみのため))
            '件数を初期化
            Count = 0
            ' Clearing the rows first means a search that finds nothing leaves an empty grid
            ' rather than the previous slip.
            FpSpread1.ActiveSheet.RowCount = Count

            ' Read returns False after the last record, which ends the loop. With zero records the
            ' body never runs and Count stays 0.
            Do Until Not Dr.Read
                '件数検出
                Count = Count + 1

                ' The grid grows by one row per record, and Count - 1 is the index of the row just
                ' added.
                FpSpread1.ActiveSheet.RowCount = Count

                '右詰の場合に、判定するデータが空白の時、整数判定だと０になる為_
                '文字列に変換後、再度整数判定

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 1).Value = CStr(Dr.Item("BlcNo").ToString) & ""    '通し№はそのまま（日付整形では空になり F1 戻りの P_SearchGridData が行を探せない）

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 3).Value = CStr(Dr.Item("IdKey").ToString)
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 4).Value = Trim(Dr.Item("BarCode").ToString & "")       '左詰のため頭のスペースをTRIMする
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 5).Value = Trim(Dr.Item("BarCode").ToString & "")       '左詰のため頭のスペースをTRIMする
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 6).Value = CStr(Dr.Item("IdKey").ToString)
                '列
                If Trim(Dr.Item("HINMEI_HMF").ToString & "") = Trim(Dr.Item("HINMEI_Mf").ToString & "") Then
                    '伏品名と品名が違う場合だけ伏品名+品名
                    FpSpread1.ActiveSheet.Cells(Count - 1, 7).Value = Dr.Item("HINMEI_HMF").ToString & ""
                Else
                    ' For example, hidden name "AB" and name "XY" give "AB(XY)", while equal names
                    ' give just "AB". Trim is used only for the comparison, so the stored text
                    ' keeps its spaces.
                    FpSpread1.ActiveSheet.Cells(Count - 1, 7).Value = CStr(Dr.Item("HINMEI_HMF").ToString) & "(" & CStr(Dr.Item("HINMEI_Mf").ToString) & ")"
                End If

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 8).Value = Dr.Item("OutBlanchNo").ToString & ""
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 9).Value = Dr.Item("OutSokoNo").ToString & ""

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 10).Value = Dr.Item("SokoNameOut").ToString & ""

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 12).Value = Dr.Item("InBlanchNo").ToString & ""
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 13).Value = Dr.Item("InSokoNo").ToString & ""

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 14).Value = MjComStringProc.P_DateFormatFrmYYYYMMDD(Dr.Item("KanryoYoteiDay").ToString & "")
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 16).Value = Dr.Item("ShiiresakiCd").ToString & ""

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 17).Value = Dr.Item("OrderNo").ToString & ""
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 18).Value = Dr.Item("OrderBlcNo").ToString & ""

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 19).Value = Dr.Item("ShireNo").ToString & ""
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 20).Value = Dr.Item("ShireBlcNo").ToString & ""

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 21).Value = Dr.Item("HenpinsakiCd").ToString & ""

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 25).Value = MjComStringProc.P_NumFormatVB(Dr.Item("ShireTanka").ToString & "", "#,##0")
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 26).Value = MjComStringProc.P_NumFormatVB(Dr.Item("ShireKakaku").ToString & "", "#,##0")

                ' Column 24 is blanked before the kind Select, so kinds that do not set it, such
                ' as 20 or 520, show an empty name.
                FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = ""

                ' Notes, IdouSu and MAX_SHOSU are copied as raw text. Null database values become
                ' empty strings through ToString.
                FpSpread1.ActiveSheet.Cells(Count - 1, 27).Value = Dr.Item("Notes").ToString & ""

                '列
                '移動数は少数にかかわらず移動で入力したそのままの小数点以下を表示
                FpSpread1.ActiveSheet.Cells(Count - 1, 29).Value = Dr.Item("IdouSu").ToString & ""             '移動数を格納

                ' Column 30 keeps the same MAX_SHOSU text that the Select below uses to format
                ' column 11.
                FpSpread1.ActiveSheet.Cells(Count - 1, 30).Value = Dr.Item("MAX_SHOSU_Mf").ToString & ""       '少数を格納

                '列
                ' 修正20100430 掛率計算における少数の端数処理 START
                Select Case (Dr.Item("MAX_SHOSU_Mf").ToString & "")

                    ' The comparison is on text, so "1" through "5" choose one to five decimal
                    ' places and a matching numeric cell type from ObjNumCell1 to ObjNumCell5.
                    Case "1"
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).Value = MjComStringProc.P_NumFormatVB(Dr.Item("IdouSu").ToString & "", "#,##0.0")
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).CellType = ObjNumCell1

                    Case "2"
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).Value = MjComStringProc.P_NumFormatVB(Dr.Item("IdouSu").ToString & "", "#,##0.00")
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).CellType = ObjNumCell2

                    Case "3"
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).Value = MjComStringProc.P_NumFormatVB(Dr.Item("IdouSu").ToString & "", "#,##0.000")
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).CellType = ObjNumCell3

                    Case "4"
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).Value = MjComStringProc.P_NumFormatVB(Dr.Item("IdouSu").ToString & "", "#,##0.0000")
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).CellType = ObjNumCell4

                    Case "5"
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).Value = MjComStringProc.P_NumFormatVB(Dr.Item("IdouSu").ToString & "", "#,##0.00000")
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).CellType = ObjNumCell5

                    ' Covers "0", any value outside 1 to 5, and the empty string a row gets when
                    ' the product join found no match. The quantity is then shown as a whole
                    ' number with ObjNumCell0.
                    Case Else
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).Value = MjComStringProc.P_NumFormatVB(Dr.Item("IdouSu").ToString & "", "#,##0")
                        FpSpread1.ActiveSheet.Cells(Count - 1, 11).CellType = ObjNumCell0

                End Select
                ' 修正20100430 掛率計算における少数の端数処理 END

                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 28).Value = ""
                '列
                '少数を考慮した最大数量を移動に合わせて設定
                FpSpread1.ActiveSheet.Cells(Count - 1, 31).Value = "0"
                '列
                '項目追加により隠し列をずらした

                FpSpread1.ActiveSheet.Cells(Count - 1, 35).Value = "1"
                '列
                FpSpread1.ActiveSheet.Cells(Count - 1, 34).Value = "0"

                ' Columns 22 and 23 hold the code and sub-number of the counterpart for the
                ' movement kind, and column 24 holds its name. The kind comes from the combo box,
                ' not from each row, so every row in one load uses the same branch.
                Select Case ObjintNyuShukoKbn
                    ' For kind 1, column 22 gets the same supplier code already written to column
                    ' 16, and the name comes from the supplier join.
                    Case 1 '入荷,
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = Dr.Item("ShiiresakiCd").ToString & ""
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = "0"

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = Dr.Item("CutomerNameShiire").ToString & ""

                    ' Kinds 2 and 10 fill columns 22 to 24 the same way, from the destination
                    ' warehouse's branch, number and name.
                    Case 2 '受入,
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = Dr.Item("InBlanchNo").ToString & ""
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = Dr.Item("InSokoNo").ToString & ""

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = Dr.Item("SokoNameIn").ToString & ""

                    ' For kind 3 the counterpart is the order line, and columns 33 and 32 also get
                    ' ZaikoYobiSu1 and ZaikoYobiSu2. No other kind writes these two columns here.
                    Case 3 '売上,
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = Dr.Item("OrderNo").ToString & ""
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = Dr.Item("OrderBlcNo").ToString & ""

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = Dr.Item("CutomerNameHanbai").ToString & ""

                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 33).Value = Dr.Item("ZaikoYobiSu1").ToString & ""

                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 32).Value = Dr.Item("ZaikoYobiSu2").ToString & ""

                    ' Kinds 4, 11, 12, 504 and 512 have no counterpart, so both codes are "0" and
                    ' the name is empty.
                    Case 4 '預入,

                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = "0"
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = "0"

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = ""

                    Case 10 '入庫,
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = Dr.Item("InBlanchNo").ToString & ""
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = Dr.Item("InSokoNo").ToString & ""

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = Dr.Item("SokoNameIn").ToString & ""

                    Case 11 '出庫,
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = "0"
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = "0"

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = ""

                    Case 12 '棚卸,
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = "0"
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = "0"

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = ""

                    ' Each Case from here to 160 has an empty body, so these kinds write nothing
                    ' to columns 22 and 23, and column 24 stays as blanked earlier.
                    Case 20 '出荷.
                    Case 21 '受入(出荷分)
                    Case 40 '返品.
                    Case 41 '受入(返品分)
                    Case 50 '出荷確定
                    Case 51 '出荷調整
                    Case 60 '返品確定.
                    Case 61 '返品調整.
                    Case 70 '返品調整出庫.
                    Case 80 '返品出荷.

                    Case 100 '出荷調整.
                    Case 110 '返品調整納品.
                    Case 120 '返品調整返品.
                    Case 130 '返品納品.
                    Case 140 '預入.
                    Case 150 '預入出庫.
                    Case 160 '受入返品.

                    ' For kind 501 the counterpart is the return destination, taken from
                    ' HenpinsakiCd and the second customer join. Kind 511 below fills the same
                    ' columns identically.
                    Case 501 '返品
                        '返品先にナル
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = Dr.Item("HenpinsakiCd").ToString & ""
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = "0"
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = Dr.Item("CutomerNameHenpin").ToString & ""

                    ' Visual Basic Case blocks do not fall through, so kind 502 does nothing. Only
                    ' 503 runs the order-based assignments below.
                    Case 502 '受入(納品分)(返品)
                    Case 503 '返品売上(返品)
                        '返品売上者にナル

                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = Dr.Item("OrderNo").ToString & ""
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = Dr.Item("OrderBlcNo").ToString & ""

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = Dr.Item("CutomerNameHanbai").ToString & ""

                    Case 504 '受入(出荷分)(返品)
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = "0"
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = "0"

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = ""

                    Case 511 '返品入庫(返品)
                        '返品入庫は入庫のスライド
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = Dr.Item("HenpinsakiCd").ToString & ""
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = "0"
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = Dr.Item("CutomerNameHenpin").ToString & ""

                    Case 512 '返品出庫(返品)
                        '返品出庫は出庫のスライド
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 22).Value = "0"
                        '列
                        FpSpread1.ActiveSheet.Cells(Count - 1, 23).Value = "0"

                        '列(名称)
                        FpSpread1.ActiveSheet.Cells(Count - 1, 24).Value = ""

                    Case 520 '預入出庫
                    Case 521 '預入納品
                    Case 541 '預入出庫(返品)
                    Case 551 '預入納品(返品)

                End Select
            Loop

        Catch ex As Exception
            ' The message carries the exception text together with the full SQL, so the failing
            ' statement can be read from the dialog.
            ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbNewLine & "SQL=" & StrSql & vbNewLine & "P_FormSet ERR", "S", 1)
            BlnErr = True
        End Try

        Dr.Close()              'リーダー(DB)クローズ
        cmd.Dispose()           'オブジェクト解放
        ' A failed loop gives True. An empty result also gives True. Three rows read with no
        ' exception give False. Rows written before an exception stay in the grid even though True
        ' is returned.
        P_FormSet = BlnErr Or (Count = 0)
        Exit Function   '関数終了

    End Function

#End Region

#Region "spread選択処理"

    '******************************************************************************
    '機能：SPREAD行選択した場合の処理
    '
    '戻り値：なし
    '
    '備考：sub1013(ZaikoIdouSlip)を流用
    '******************************************************************************
    Private Sub S_SelectedGrid(ByVal InIntRow As Integer, ByVal InIntBtnType As Integer)
        Dim StrMsg As String
        Dim StrObjValue As String

        'セルがロックされているか否か簡易判定
        If FpSpread1.ActiveSheet.Cells(InIntRow, InIntBtnType).Locked Then Exit Sub

        ' InIntBtnType is the clicked column index. It serves both for the lock check above and to
        ' choose the action: 0 deletes, 2 picks a product, 15 picks a counterpart, and any other
        ' column does nothing.
        Select Case InIntBtnType

            Case 0

                'SPREADに該当行が0件以外
                If Trim(CStr(FpSpread1.ActiveSheet.Cells(InIntRow, 7).Value & "")) <> "" Then
                    ' InIntRow is zero-based, so 1 is added to show the row number the user sees.
                    StrMsg = CStr(InIntRow + 1) & " 行目のデータを削除しますか？"
                    If Trim(CStr(FpSpread1.ActiveSheet.Cells(InIntRow, 7).Value & Space(1))) <> "" Then
                        StrMsg = StrMsg & vbNewLine & "品名：" & FpSpread1.ActiveSheet.Cells(InIntRow, 7).Value
                    End If

                    'DIALOG表示()dialogがクローズした後に関数復帰
                    If ComMjMsgBox.P_MsgYorN(StrMsg, 0, 1) = False Then
                        Exit Sub
                    End If
                End If
                ' A row with a blank product name in column 7 is removed without asking. A row
                ' with a name is removed only after the user answers yes.
                FpSpread1.ActiveSheet.RemoveRows(InIntRow, 1)

                ' Adding a row when the last one is deleted means the grid is never left with zero
                ' rows.
                If FpSpread1.ActiveSheet.RowCount = 0 Then
                    S_SpdAddRow(0)
                End If

            Case 2
                '要素を初期化
                ComMjVariable.PubBlnCtrl001 = True
                ' Setting "0" before the dialog lets the check after it tell a chosen product
                ' apart from a cancelled dialog.
                ComMjVariable.PubStrSelectIndex1 = "0"
                '検索モードを指定(品名マスター検索)
                '  PubIntProductOfKind,「0:棚番、代理店、品名
                '  PubStrCtrl010,"TblMfShohin" or "TblMfShohinHan"
                '品名マスター設定
                If ComMjVariable.PubIntProductOfKind = 2 Then
                    '「1:伏品名」の場合
                    ComMjVariable.PubStrCtrl010 = "TblMfShohinHan"
                Else
                    '「0:棚品名」の場合
                    ComMjVariable.PubStrCtrl010 = "TblMfShohin"
                End If

                ' The dialog is modal, so the code below runs only after it closes and reads its
                ' choice from ComMjVariable.PubStrSelectIndex1.
                ComFrmMfShohinLine.ShowDialog()
                If ComMjVariable.PubStrSelectIndex1 <> "0" Then
                    FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value = ComMjVariable.PubStrSelectIndex1
                    FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value = ComMjVariable.PubStrSelectIndex1
                    ' The key goes to columns 3 and 6, the same columns P_FormSet fills with
                    ' IdKey. The cursor moves to the quantity column 11 only when
                    ' P_ObjTransMfShohin returns True.
                    If P_ObjTransMfShohin(InIntRow, ComMjVariable.PubStrSelectIndex1, 1) = False Then
                        '品名取得でエラー有り
                    Else
                        FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 11)
                    End If
                End If
            ' The movement kind is read again from the combo box here instead of from
            ' ObjintNyuShukoKbn, so it follows the combo's current text.
            Case 15
                Select Case CInt(ComMjComboBox.P_GetCodeFrmComboBox9(CmbKubun.Text))
                    Case 0
                        ' Kind 0 hides the grid instead of opening a lookup.
                        FpSpread1.Visible = False
                    Case 1
                        '要素を初期化
                        ComMjVariable.PubStrSelectIndex2 = ""
                        'Menu取得先コントロール名に値を設定
                        ComMjVariable.PubIntCtrl002 = 100

                        ' An empty PubStrSelectIndex2 after the dialog means no customer was
                        ' chosen. The 100 in PubIntCtrl002 is set before each of the customer
                        ' dialogs in this method.
                        ComFrmMfCustomerLine.ShowDialog()
                        '検索した条件コードにMenu地名を取得().dialogがクローズした後に関数復帰
                        If ComMjVariable.PubStrSelectIndex2 <> "" Then
                            ' The chosen code is translated into a name with mode 3, and that name
                            ' goes into the counterpart name column 24.
                            StrObjValue = MjComTranslator.P_GetTransCustomer(ComMjVariable.PubStrSelectIndex2, 3)        '参照先,2001/12/19
                            ' Column 16 is where P_FormSet puts ShiiresakiCd, so the supplier
                            ' chosen here replaces the loaded one. The cursor then moves to column
                            ' 25, the supplier unit price.
                            FpSpread1.ActiveSheet.Cells(InIntRow, 16).Value = ComMjVariable.PubStrSelectIndex2
                            FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = StrObjValue
                            '在庫調整時の移動数初期化
                            FpSpread1.ActiveSheet.Cells(InIntRow, 31).Value = "0"

                            'セルのフォーカス移動とセルのエディットモードへの移行
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 25)
                        End If

                    Case 2

                    Case 3

                        ' PubStrTblArg001 is shrunk to a single element before the order dialog,
                        ' so an upper bound of 0 afterwards means no order line was returned.
                        ComMjVariable.PubStrCtrl001 = "1000"
                        ReDim ComMjVariable.PubStrTblArg001(0)
                        ComFrmDtOrderLineV.ShowDialog()
                        ' An upper bound of 1 or more means the dialog filled the array, and
                        ' S_SelectedGridAfterSetOrderData copies that data into the row.
                        If UBound(ComMjVariable.PubStrTblArg001) >= 1 Then
                            'ADD 出荷検査対応 ComFrmDtOrderLineより再記述 2007/02/01
                            S_SelectedGridAfterSetOrderData(InIntRow)
                            '_Line内でフォーカスセット
                        End If

                    Case 4

                    Case 10
                    Case 11
                    Case 12

                    Case 20
                    Case 21

                    ' Kind 40 has its own empty Case and does nothing. The customer lookup below
                    ' belongs to 501 only.
                    Case 40
                    Case 501
                        '返品先にナル

                        '要素を初期化
                        ComMjVariable.PubStrSelectIndex2 = ""
                        'Menu取得先コントロール名に値を設定
                        ComMjVariable.PubIntCtrl002 = 100

                        ComFrmMfCustomerLine.ShowDialog()
                        '検索した条件コードにMenu地名を取得().dialogがクローズした後に関数復帰
                        If ComMjVariable.PubStrSelectIndex2 <> "" Then
                            StrObjValue = MjComTranslator.P_GetTransCustomer(ComMjVariable.PubStrSelectIndex2, 3)        '参照先,2001/12/19
                            ' Kinds 501 and 511 store the chosen code in column 21, where
                            ' P_FormSet puts HenpinsakiCd. The name goes to column 24 and column
                            ' 31 is reset to "0".
                            FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value = ComMjVariable.PubStrSelectIndex2
                            FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = StrObjValue
                            '在庫調整時の移動数初期化
                            FpSpread1.ActiveSheet.Cells(InIntRow, 31).Value = "0"

                            'セルのフォーカス移動とセルのエディットモードへの移行
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 25)

                        End If
                    ' Kinds 502, 503 and 504 each have an empty Case, so clicking column 15 does
                    ' nothing for them.
                    Case 502
                    Case 503
                    Case 504
                    Case 511
                        '要素を初期化
                        ComMjVariable.PubStrSelectIndex2 = ""
                        'Menu取得先コントロール名に値を設定
                        ComMjVariable.PubIntCtrl002 = 100

                        ComFrmMfCustomerLine.ShowDialog()
                        '検索した条件コードにMenu地名を取得().dialogがクローズした後に関数復帰
                        If ComMjVariable.PubStrSelectIndex2 <> "" Then
                            StrObjValue = MjComTranslator.P_GetTransCustomer(ComMjVariable.PubStrSelectIndex2, 3)        '参照先,2001/12/19
                            FpSpread1.ActiveSheet.Cells(InIntRow, 21).Value = ComMjVariable.PubStrSelectIndex2
                            FpSpread1.ActiveSheet.Cells(InIntRow, 24).Value = StrObjValue
                            '在庫調整時の移動数初期化
                            FpSpread1.ActiveSheet.Cells(InIntRow, 31).Value = "0"

                            'セルのフォーカス移動とセルのエディットモードへの移行
                            FpSpread1.ActiveSheet.SetActiveCell(InIntRow, 25)

                        End If
                    Case 512
                    Case 520
                End Select
            ' Clicks on any column other than 0, 2 or 15 leave the grid unchanged.
            Case Else

        End Select

    End Sub
#End Region

End Class
