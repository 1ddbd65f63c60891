Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' 明細設定画面：スプレッド初期化・行選択/削除・再集計・販売品取得・バーコード/車販データ取込
''' 列の並びは S_SpdAddRow / P_FormSet / P_Update と同じ
'''   0:選択ボタン 1:削除ボタン 2:商品CD 3:(予備) 4:分類1 5:分類2 6:品名 7:単価 8:原価 9:数量 10:単位 11:金額
'''   12:最小単位 13:小数桁 14:課税区分名 15-17:予備数 18-20:予備文字 21:品名カナ 22:品名(印字) 23:品名備考
'''   24:課税区分 25:税処理 26:税率 27:在庫管理区分 28:下代計 29:上代計 30:原価計 31:下代 32:上代
'''   33:伝票番号 34:ブロック番号 35:分類3 36:分類4 37:読込済商品CD 38:商品CD無効フラグ 39:在庫表示
''' </summary>
Partial Public Class frm_SubMember
    Inherits System.Windows.Forms.Form

    ''' <summary>値引明細の商品コード</summary>
    Private Const ObjCnIntNebikiIdKey As Integer = 2000000000

    '----------------------------------------------------------------------------------------------------
    '機能      : スプレッドの初期設定
    '----------------------------------------------------------------------------------------------------
    Private Sub S_SpdInit()

        ' The four cell types created here are local, and each one is assigned to whole columns
        ' below; the shared number types used for price, cost and quantity are fields instead,
        ' because P_SetGetMfShohin reassigns them to single quantity cells later.
        Dim ObjBtnSelect As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim ObjBtnDelete As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim ObjTxtName As New FarPoint.Win.Spread.CellType.TextCellType
        Dim ObjTxtRO As New FarPoint.Win.Spread.CellType.TextCellType
        Dim ObjNumRO As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TmpArray() As String
        Dim IntCol As Integer
        Dim BlnEntry As Boolean

        ' Editing is allowed only when PubIntJobMode is 2 or 3 and ObjIntJobMode is 1 to 6.
        ' S_Selected and S_Deleted repeat this same test, so the buttons do nothing in other modes
        ' even when their column is not locked.
        BlnEntry = (PubIntJobMode = 2 Or PubIntJobMode = 3) And _
                   (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or _
                    ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6)

        '数量・単価の入力桁
        ObjNumEntryShosu0.DecimalPlaces = 0
        ObjNumEntryShosu1.DecimalPlaces = 1
        ObjNumEntryShosu2.DecimalPlaces = 2
        ObjNumEntryShosu3.DecimalPlaces = 3
        ' The four number types differ only in DecimalPlaces, so separator, spin button and the
        ' ±999,999,999 range are set once for all of them here.
        For Each ObjNum As FarPoint.Win.Spread.CellType.NumberCellType In New FarPoint.Win.Spread.CellType.NumberCellType() {ObjNumEntryShosu0, ObjNumEntryShosu1, ObjNumEntryShosu2, ObjNumEntryShosu3}
            ObjNum.Separator = ","
            ObjNum.ShowSeparator = True
            ObjNum.SpinButton = False
            ObjNum.MaximumValue = 999999999
            ObjNum.MinimumValue = -999999999
        Next

        ' RowCount is set to 0, so any existing detail rows are discarded; callers must add rows
        ' afterwards, for example with S_SpdAddRow.
        With FpSpread1.ActiveSheet
            .ColumnCount = ObjSpdColMax
            .RowCount = 0

            '列タイトル
            .ColumnHeader.Cells(0, 0).Text = "選択"
            .ColumnHeader.Cells(0, 1).Text = "削除"
            .ColumnHeader.Cells(0, 2).Text = "商品CD"
            .ColumnHeader.Cells(0, 4).Text = "分類1"
            .ColumnHeader.Cells(0, 5).Text = "分類2"
            .ColumnHeader.Cells(0, 6).Text = "品名"
            .ColumnHeader.Cells(0, 7).Text = "単価"
            .ColumnHeader.Cells(0, 8).Text = "原価"
            .ColumnHeader.Cells(0, 9).Text = "数量"
            .ColumnHeader.Cells(0, 10).Text = "単位"
            .ColumnHeader.Cells(0, 11).Text = "金額"
            .ColumnHeader.Cells(0, 14).Text = "課税"
            .ColumnHeader.Cells(0, 39).Text = "在庫"

            '列幅 (表示しない列は幅0)
            For IntCol = 0 To ObjSpdColMax - 1
                ' Every column is first given width 0, and only the columns listed below are
                ' widened, so any column not named there stays hidden. Widths scale with
                ' PubDblAdjustFactor; with a factor of 1.25 the product name column becomes 240 ×
                ' 1.25 = 300.
                .SetColumnWidth(IntCol, 0)
            Next
            .SetColumnWidth(0, 40 * PubDblAdjustFactor)
            .SetColumnWidth(1, 40 * PubDblAdjustFactor)
            .SetColumnWidth(2, 80 * PubDblAdjustFactor)
            .SetColumnWidth(4, 70 * PubDblAdjustFactor)
            .SetColumnWidth(5, 70 * PubDblAdjustFactor)
            .SetColumnWidth(6, 240 * PubDblAdjustFactor)
            .SetColumnWidth(7, 80 * PubDblAdjustFactor)
            .SetColumnWidth(8, 80 * PubDblAdjustFactor)
            .SetColumnWidth(9, 60 * PubDblAdjustFactor)
            .SetColumnWidth(10, 50 * PubDblAdjustFactor)
            .SetColumnWidth(11, 90 * PubDblAdjustFactor)
            .SetColumnWidth(14, 50 * PubDblAdjustFactor)
            .SetColumnWidth(39, 40 * PubDblAdjustFactor)

            'セル型
            ObjBtnSelect.Text = "選択"
            ObjBtnDelete.Text = "削除"
            .Columns(0).CellType = ObjBtnSelect
            .Columns(1).CellType = ObjBtnDelete

            ObjTxtName.Multiline = True
            ObjTxtName.MaxLength = 255
            .Columns(6).CellType = ObjTxtName

            ObjTxtRO.ReadOnly = True
            ObjNumRO.ReadOnly = True
            ObjNumRO.DecimalPlaces = 0
            ObjNumRO.ShowSeparator = True
            .Columns(4).CellType = ObjTxtRO
            .Columns(5).CellType = ObjTxtRO
            .Columns(11).CellType = ObjNumRO
            .Columns(14).CellType = ObjTxtRO
            .Columns(39).CellType = ObjTxtRO
            ' Price, cost and quantity start with 0 decimal places; P_SetGetMfShohin later
            ' replaces the quantity cell type row by row from the product's decimal count.
            .Columns(7).CellType = ObjNumEntryShosu0
            .Columns(8).CellType = ObjNumEntryShosu0
            .Columns(9).CellType = ObjNumEntryShosu0

            '単位(コンボ)
            TmpArray = P_SetComboBox_TblMfCarEtcForSpread(9, 5, 0, 0).Split(CChar(vbTab))
            ' The unit list arrives as one tab-separated string and is split into combo items;
            ' Editable lets the user type a unit that is not in the list.
            ObjComboType.MaxDrop = 20
            ObjComboType.Items = TmpArray
            ObjComboType.Editable = True
            .Columns(10).CellType = ObjComboType

            '入力可否
            .Columns(2).Locked = Not BlnEntry
            ' Columns 3, 4, 5, 11, 14 and 39 are locked in every mode because they are filled from
            ' the master data or by S_ReCalc; the remaining input columns follow BlnEntry.
            .Columns(3).Locked = True
            .Columns(4).Locked = True
            .Columns(5).Locked = True
            .Columns(6).Locked = Not BlnEntry
            .Columns(7).Locked = Not BlnEntry
            .Columns(8).Locked = Not BlnEntry
            .Columns(9).Locked = Not BlnEntry
            .Columns(10).Locked = Not BlnEntry
            .Columns(11).Locked = True
            .Columns(14).Locked = True
            .Columns(39).Locked = True
            ' The delete button column is locked only in view modes; the select button column is
            ' never locked here, and S_Selected checks the mode itself instead.
            If Not BlnEntry Then
                .Columns(1).Locked = True
            End If

            .RowHeader.Visible = True
        End With

    End Sub

    '----------------------------------------------------------------------------------------------------
    '機能      : 【選択】販売品マスタ選択画面を開き、選んだ商品を行に設定する
    '----------------------------------------------------------------------------------------------------
    Private Sub S_Selected(ByVal InIntRow As Integer)

        ' Same mode test as BlnEntry in S_SpdInit; a click outside an entry mode returns without
        ' opening the selection screen.
        If Not ((PubIntJobMode = 2 Or PubIntJobMode = 3) And _
               (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or _
                ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6)) Then
            Exit Sub
        End If
        ' Rows outside 0 to RowCount-1 are ignored, which also covers an empty sheet where
        ' RowCount-1 is -1.
        If InIntRow < 0 Or InIntRow > FpSpread1.ActiveSheet.RowCount - 1 Then Exit Sub

        '販売品マスタ選択画面
        PubStrSelectIndex1 = ""
        ' The selection screen returns its result through PubStrSelectIndex1, which is cleared
        ' just before; if the screen is closed without a choice it stays empty and nothing below
        ' runs.
        ComFrmMfShohinLine.ShowDialog()
        ' A second modal dialog is shown right after the selection screen, and then focus is given
        ' back to this form with Activate.
        ComFrmMsgDummy.ShowDialog()
        Me.Activate()

        ' Appending a space before Trim turns a Nothing value into an empty string, so the
        ' emptiness and IsNumeric tests also work when the global was never set.
        If Trim(PubStrSelectIndex1 & Space(1)) <> "" And IsNumeric(Trim(PubStrSelectIndex1 & Space(1))) Then
            ' Column 38 is set to 1 when the code is not found in the master and to 0 when it is
            ' found, so later code can tell rows with an unknown product code apart.
            If P_SetGetMfShohin(Trim(PubStrSelectIndex1 & Space(1)), InIntRow, 1, "") = False Then
                FpSpread1.ActiveSheet.Cells(InIntRow, 38).Value = 1
            Else
                FpSpread1.ActiveSheet.Cells(InIntRow, 38).Value = 0
            End If
            Call S_ReCalc()
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------
    '機能      : 【削除】明細行を削除する
    '----------------------------------------------------------------------------------------------------
    Private Sub S_Deleted(ByVal InIntRow As Integer)

        If Not ((PubIntJobMode = 2 Or PubIntJobMode = 3) And _
               (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or _
                ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6)) Then
            Exit Sub
        End If
        If InIntRow < 0 Or InIntRow > FpSpread1.ActiveSheet.RowCount - 1 Then Exit Sub

        ' Confirmation is asked only when the row has a product name; a blank row is removed at
        ' once.
        If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value & Space(1)) <> "" Then
            If ComMjMsgBox.P_MsgYorN(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 6).Value & Space(1)) & vbCrLf & _
                                     "の明細を削除しますか？", 1, 1) = False Then
                Exit Sub
            End If
        End If

        ' The row is removed before the empty-sheet check below, so deleting the last remaining
        ' row is followed by adding a fresh blank row.
        FpSpread1.ActiveSheet.RemoveRows(InIntRow, 1)

        '明細が無くなったら空白行を用意する
        If FpSpread1.ActiveSheet.RowCount = 0 Then
            ' At least one row always remains so that there is a row to enter the next item into.
            Call S_SpdAddRow(0)
        End If

        ' Totals are recomputed after every deletion so the labels here and on frm_Main never show
        ' the removed row.
        Call S_ReCalc()

    End Sub

    '----------------------------------------------------------------------------------------------------
    '機能      : 明細を再計算し、合計欄(本画面と販売データ画面)を設定する
    '            値引明細(商品CD 2000000000)は値引合計に入れ課税対象額から差し引く
    '----------------------------------------------------------------------------------------------------
    Private Sub S_ReCalc()

        Dim IntRow As Integer
        Dim DblPrice As Double
        Dim DblGenka As Double
        Dim DblSuryo As Double
        Dim DblTotal As Double
        Dim DblTotalGenka As Double

        Dim dblTmpGaku As Double
        Dim dblTmpTotalV1 As Double
        Dim dblTmpZeiGaku As Double
        Dim dblTmpNebikiGaku As Double
        Dim dblTmpGakuTaikei As Double
        Dim dblTmpGakuTaikeiGenka As Double
        Dim dblTmpGakuHikazei As Double
        Dim dblTmpGakuHikazeiGenka As Double
        Dim dblTmpGijutsuGaku As Double
        Dim dblTmpGijutsuGenka As Double
        Dim dblTmpBuhinGaku As Double
        Dim dblTmpBuhinGenka As Double
        Dim dblTmpSonotaGaku As Double
        Dim dblTmpSonotaGenka As Double
        Dim dblTmpZeiHokenGaku As Double
        Dim dblTmpZeiHokenGenka As Double

        ' P_GetSpdNumber writes 0 back into any price, cost or quantity cell that is not numeric,
        ' so a recalculation also cleans up bad input in columns 7 to 9.
        For IntRow = 0 To FpSpread1.ActiveSheet.RowCount - 1

            '数字以外は 0 にする
            DblPrice = P_GetSpdNumber(IntRow, 7)
            DblGenka = P_GetSpdNumber(IntRow, 8)
            DblSuryo = P_GetSpdNumber(IntRow, 9)

            '単価 × 数量 (小数以下切捨て)
            DblTotal = Int(DblPrice * DblSuryo)
            ' Int rounds toward negative infinity, not toward zero: 1,234.5 × 3 = 3,703.5 becomes
            ' 3,703, while a discount of -2.5 becomes -3. Line and cost amounts are therefore
            ' whole numbers before they are summed.
            DblTotalGenka = Int(DblGenka * DblSuryo)
            ' Column 11 holds the amount as formatted text for display, while column 30 keeps the
            ' cost total as a plain number.
            FpSpread1.ActiveSheet.Cells(IntRow, 11).Value = P_NumFormatVB(CStr(DblTotal), "#,##0")
            FpSpread1.ActiveSheet.Cells(IntRow, 30).Value = DblTotalGenka
            ' Columns 28 and 29 are the quantity times the stored values in columns 31 and 32,
            ' truncated the same way as the line amount.
            FpSpread1.ActiveSheet.Cells(IntRow, 28).Value = Int(Val(FpSpread1.ActiveSheet.Cells(IntRow, 31).Value & "") * DblSuryo)
            FpSpread1.ActiveSheet.Cells(IntRow, 29).Value = Int(Val(FpSpread1.ActiveSheet.Cells(IntRow, 32).Value & "") * DblSuryo)

            ' Discount rows are recognised only by product code 2000000000; their amount goes to
            ' the discount total alone and is never counted in a category or in the taxable or
            ' non-taxable sums.
            If CInt(Val(FpSpread1.ActiveSheet.Cells(IntRow, 2).Value & "")) = ObjCnIntNebikiIdKey Then
                dblTmpNebikiGaku = dblTmpNebikiGaku + DblTotal
            Else
                ' The category comes from the text in column 4; any other text, including an empty
                ' cell, is counted under その他.
                Select Case Trim(FpSpread1.ActiveSheet.Cells(IntRow, 4).Value & Space(1))
                    Case "技術料"
                        dblTmpGijutsuGaku = dblTmpGijutsuGaku + DblTotal
                        dblTmpGijutsuGenka = dblTmpGijutsuGenka + DblTotalGenka
                    Case "部品"
                        dblTmpBuhinGaku = dblTmpBuhinGaku + DblTotal
                        dblTmpBuhinGenka = dblTmpBuhinGenka + DblTotalGenka
                    Case "税金・保険"
                        dblTmpZeiHokenGaku = dblTmpZeiHokenGaku + DblTotal
                        dblTmpZeiHokenGenka = dblTmpZeiHokenGenka + DblTotalGenka
                    Case Else
                        dblTmpSonotaGaku = dblTmpSonotaGaku + DblTotal
                        dblTmpSonotaGenka = dblTmpSonotaGenka + DblTotalGenka
                End Select

                ' Tax class 0 means non-taxable. An empty or non-numeric column 24 also gives 0
                ' through Val, so such rows are counted as non-taxable.
                If CInt(Val(FpSpread1.ActiveSheet.Cells(IntRow, 24).Value & "")) = 0 Then     '非課税
                    dblTmpGakuHikazei = dblTmpGakuHikazei + DblTotal
                    dblTmpGakuHikazeiGenka = dblTmpGakuHikazeiGenka + DblTotalGenka
                Else
                    dblTmpGakuTaikei = dblTmpGakuTaikei + DblTotal
                    dblTmpGakuTaikeiGenka = dblTmpGakuTaikeiGenka + DblTotalGenka
                End If
            End If
        Next IntRow

        '値引は課税対象額から差し引いて消費税を計算する
        dblTmpGakuTaikei = dblTmpGakuTaikei + dblTmpNebikiGaku
        ' The discount total is added to the taxable base before tax is computed, so it lowers the
        ' base only when discount rows carry negative amounts. Rate, rounding and tax handling are
        ' passed as strings.
        dblTmpZeiGaku = MjComFunc.P_GetShohizeigaku(CStr(dblTmpGakuTaikei), CStr(PubMyPrjDblZeiritsu), _
                                                    CStr(PubMyPrjIntHasuShori), CStr(PubMyPrjIntZeishori))
        ' In the exclusive case (0) the grand total is the taxable sum plus the non-taxable sum
        ' plus tax; otherwise tax is already included. For example, with a taxable base of 10,000,
        ' a non-taxable sum of 2,000 and a returned tax of 1,000, the exclusive grand total is
        ' 13,000 and the inclusive one is 12,000.
        If PubMyPrjIntZeishori = 0 Then    '外税
            dblTmpTotalV1 = dblTmpGakuTaikei + dblTmpGakuHikazei
            dblTmpGaku = dblTmpTotalV1 + dblTmpZeiGaku
        Else                                '内税
            dblTmpTotalV1 = dblTmpGakuTaikei + dblTmpGakuHikazei - dblTmpZeiGaku
            dblTmpGaku = dblTmpGakuTaikei + dblTmpGakuHikazei
        End If

        '本画面の合計欄
        lblTotalGijutsu.Text = P_NumFormatVB(CStr(dblTmpGijutsuGaku), "#,##0")
        lblTotalBuhin.Text = P_NumFormatVB(CStr(dblTmpBuhinGaku), "#,##0")
        lblTotalSonota.Text = P_NumFormatVB(CStr(dblTmpSonotaGaku), "#,##0")
        lblTotalZeiHoken.Text = P_NumFormatVB(CStr(dblTmpZeiHokenGaku), "#,##0")
        lblTotalNebiki.Text = P_NumFormatVB(CStr(dblTmpNebikiGaku), "#,##0")
        lblTotalTaxGaku.Text = P_NumFormatVB(CStr(dblTmpZeiGaku), "#,##0")
        lblTotalGokeiGaku.Text = P_NumFormatVB(CStr(dblTmpGaku), "#,##0")

        '販売データ画面の合計欄
        frm_Main.lblTotalGijutsu.Text = lblTotalGijutsu.Text
        ' frm_Main receives the same formatted text as this form plus cost totals and taxable and
        ' non-taxable sums, which appear only there; any change to the totals must keep both forms
        ' in step.
        frm_Main.lblTotalGijutsuGenka.Text = P_NumFormatVB(CStr(dblTmpGijutsuGenka), "#,##0")
        frm_Main.lblTotalBuhin.Text = lblTotalBuhin.Text
        frm_Main.lblTotalBuhinGenka.Text = P_NumFormatVB(CStr(dblTmpBuhinGenka), "#,##0")
        frm_Main.lblTotalSonota.Text = lblTotalSonota.Text
        frm_Main.lblTotalSonotaGenka.Text = P_NumFormatVB(CStr(dblTmpSonotaGenka), "#,##0")
        frm_Main.lblTotalZeiHoken.Text = lblTotalZeiHoken.Text
        frm_Main.lblTotalZeiHokenGenka.Text = P_NumFormatVB(CStr(dblTmpZeiHokenGenka), "#,##0")
        frm_Main.lblTotalNebiki.Text = lblTotalNebiki.Text
        frm_Main.lblTotalTaxGaku.Text = lblTotalTaxGaku.Text
        frm_Main.lblTotalGokeiGaku.Text = lblTotalGokeiGaku.Text
        frm_Main.lblTotalKazeiTaishoGaku.Text = P_NumFormatVB(CStr(dblTmpGakuTaikei), "#,##0")
        frm_Main.lblTotalHikazeiTaishoGaku.Text = P_NumFormatVB(CStr(dblTmpGakuHikazei), "#,##0")
        frm_Main.lblTotalKazeiTaishoGakuGenka.Text = P_NumFormatVB(CStr(dblTmpGakuTaikeiGenka), "#,##0")
        frm_Main.lblTotalHikazeiTaishoGakuGenka.Text = P_NumFormatVB(CStr(dblTmpGakuHikazeiGenka), "#,##0")

    End Sub

    ''' <summary>
    ''' セルの数値(書式付き文字も可)を返す。数字以外は 0 を書き戻して 0 を返す
    ''' </summary>
    Private Function P_GetSpdNumber(ByVal InIntRow As Integer, ByVal InIntCol As Integer) As Double
        ' Appending a space before Trim makes a Nothing cell value read as an empty string instead
        ' of failing.
        Dim StrWork As String
        StrWork = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, InIntCol).Value & Space(1))
        ' IsNumeric accepts text with thousands separators such as "1,234", so formatted price and
        ' quantity text is read as a number by CDbl. Anything else is overwritten with 0 in the
        ' cell itself.
        If IsNumeric(StrWork) = False Then
            FpSpread1.ActiveSheet.Cells(InIntRow, InIntCol).Value = 0
            Return 0
        End If
        Return CDbl(StrWork)
    End Function

    '----------------------------------------------------------------------------------------------------
    '機能      : 販売品マスタ(又は固定の税金・値引明細)を指定行に設定する
    '引数      : InStrIdKey  商品コード / InIntRow 行 / InIntMode 1=数量が未入力なら1を設定
    '            InStrBarCode バーコード(未使用時は "")
    '返り値    : True = 設定した / False = 該当なし
    '----------------------------------------------------------------------------------------------------
    Private Function P_SetGetMfShohin(ByVal InStrIdKey As String, ByVal InIntRow As Integer, _
                                      ByVal InIntMode As Integer, ByVal InStrBarCode As String) As Boolean

        Dim StrData As String
        Dim StrItem() As String
        Dim IntShosu As Integer
        Dim IntKazei As Integer

        ' The result stays False on every early exit below, so callers can mark the row as having
        ' an unknown code.
        P_SetGetMfShohin = False

        ' A non-numeric key returns False before any lookup. A numeric key outside the Integer
        ' range makes CInt below throw instead.
        If Not IsNumeric(Trim(InStrIdKey & Space(1))) Then Exit Function
        If InIntRow < 0 Or InIntRow > FpSpread1.ActiveSheet.RowCount - 1 Then Exit Function

        ' The master record comes back as one tab-separated string; an empty result means the code
        ' was not found.
        StrData = MjComTranslator.P_GetTransTblMfShohin(CInt(Trim(InStrIdKey & Space(1))), 0, 0)
        If Trim(StrData & Space(1)) = "" Then Exit Function

        StrItem = StrData.Split(ControlChars.Tab)
        ' At least 19 fields (indexes 0 to 18) are required because field 18 is read
        ' unconditionally below.
        If UBound(StrItem) < 18 Then Exit Function

        ' Field 14 is the number of decimal places for the quantity and field 15 the tax class;
        ' both are kept as integers for the cell type choice and the tax label.
        IntShosu = CInt(Val(StrItem(14)))
        IntKazei = CInt(Val(StrItem(15)))

        With FpSpread1.ActiveSheet
            ' The code is written both to the visible column 2 and to column 37, which keeps the
            ' code that was actually loaded; column 38 is cleared to mark the code as valid.
            .Cells(InIntRow, 2).Value = CInt(Trim(InStrIdKey & Space(1)))
            .Cells(InIntRow, 37).Value = CInt(Trim(InStrIdKey & Space(1)))
            .Cells(InIntRow, 38).Value = 0
            .Cells(InIntRow, 4).Value = StrItem(0)                 '分類1
            .Cells(InIntRow, 5).Value = StrItem(1)                 '分類2
            .Cells(InIntRow, 35).Value = StrItem(2)                '分類3
            .Cells(InIntRow, 36).Value = StrItem(3)                '分類4
            '品名は印字用品名を優先
            If Trim(StrItem(6) & Space(1)) <> "" Then
                .Cells(InIntRow, 6).Value = StrItem(6)
            Else
                .Cells(InIntRow, 6).Value = StrItem(4)
            End If
            .Cells(InIntRow, 21).Value = StrItem(5)                '品名カナ
            .Cells(InIntRow, 22).Value = StrItem(6)                '品名(印字)
            .Cells(InIntRow, 23).Value = StrItem(7)                '品名備考
            ' Price and cost are formatted with the number of decimal places chosen in frm_Main's
            ' unit price combo, not with the product's quantity decimals.
            .Cells(InIntRow, 7).Value = P_NumFormatVB(CStr(Val(StrItem(8))), "#,##0" & P_GetNumFormatShosu(frm_Main.CmbMeisaiTankaShosu.SelectedIndex))
            .Cells(InIntRow, 31).Value = Val(StrItem(9))           '下代
            .Cells(InIntRow, 32).Value = Val(StrItem(10))          '上代
            .Cells(InIntRow, 8).Value = P_NumFormatVB(CStr(Val(StrItem(11))), "#,##0" & P_GetNumFormatShosu(frm_Main.CmbMeisaiTankaShosu.SelectedIndex))
            .Cells(InIntRow, 10).Value = StrItem(12)               '単位
            .Cells(InIntRow, 12).Value = Val(StrItem(13))          '最小単位
            .Cells(InIntRow, 13).Value = IntShosu                  '小数点以下桁数
            .Cells(InIntRow, 24).Value = IntKazei                  '課税区分
            .Cells(InIntRow, 14).Value = P_TransComboConst_KazeiKbn(IntKazei)
            ' Tax handling and rate are copied from the current slip settings rather than from the
            ' product record.
            .Cells(InIntRow, 25).Value = PubMyPrjIntZeishori       '税処理(伝票の税処理)
            .Cells(InIntRow, 26).Value = PubMyPrjDblZeiritsu       '税率(伝票の税率)
            .Cells(InIntRow, ObjCnIntSpdRowHeight).Value = CInt(Val(StrItem(18)))    '在庫管理区分
            ' A stock control value of 0 leaves the stock column blank; any other value shows 対象.
            If CInt(Val(StrItem(18))) = 0 Then
                .Cells(InIntRow, 39).Value = ""
            Else
                .Cells(InIntRow, 39).Value = "対象"
            End If
            ' Fields 19 to 24 are read only when the record has 25 or more fields; otherwise
            ' columns 15 to 20 keep whatever values they already had.
            If UBound(StrItem) >= 24 Then
                .Cells(InIntRow, 15).Value = Val(StrItem(19))
                .Cells(InIntRow, 16).Value = Val(StrItem(20))
                .Cells(InIntRow, 17).Value = Val(StrItem(21))
                .Cells(InIntRow, 18).Value = StrItem(22)
                .Cells(InIntRow, 19).Value = StrItem(23)
                .Cells(InIntRow, 20).Value = StrItem(24)
            End If

            '数量の入力桁
            Select Case IntShosu
                ' The quantity cell's input decimals follow the product: 1, 2 or 3 places use the
                ' matching type, and any other value, including 0 or a negative number, uses whole
                ' numbers.
                Case 1 : .Cells(InIntRow, 9).CellType = ObjNumEntryShosu1
                Case 2 : .Cells(InIntRow, 9).CellType = ObjNumEntryShosu2
                Case 3 : .Cells(InIntRow, 9).CellType = ObjNumEntryShosu3
                Case Else : .Cells(InIntRow, 9).CellType = ObjNumEntryShosu0
            End Select

            '数量が未入力なら 1
            If InIntMode = 1 Or Not IsNumeric(Trim(.Cells(InIntRow, 9).Value & Space(1))) OrElse Val(.Cells(InIntRow, 9).Value & "") = 0 Then
                ' The quantity is set to 1 only when the cell is empty, non-numeric or zero, so a
                ' quantity the user already entered is kept. The 1 is formatted with the product's
                ' decimal count.
                If Not IsNumeric(Trim(.Cells(InIntRow, 9).Value & Space(1))) OrElse CDbl(Trim(.Cells(InIntRow, 9).Value & Space(1))) = 0 Then
                    .Cells(InIntRow, 9).Value = P_NumFormatVB("1", "#,##0" & P_GetNumFormatShosu(IntShosu))
                End If
            End If
        End With

        ' True is returned only after every cell above has been written.
        P_SetGetMfShohin = True

    End Function

    '----------------------------------------------------------------------------------------------------
    '機能      : 有効な明細(商品CD又は品名がある行)の件数
    '----------------------------------------------------------------------------------------------------
    Private Function P_GetYukoMeisaiCnt() As Integer
        Dim IntRow As Integer
        Dim IntCnt As Integer
        IntCnt = 0
        ' A row counts when it has a non-zero product code or a non-blank name; a fresh blank row
        ' from S_SpdAddRow (code 0, no name) is not counted.
        For IntRow = 0 To FpSpread1.ActiveSheet.RowCount - 1
            If CInt(Val(FpSpread1.ActiveSheet.Cells(IntRow, 2).Value & "")) <> 0 _
            Or Trim(FpSpread1.ActiveSheet.Cells(IntRow, 6).Value & Space(1)) <> "" Then
                IntCnt = IntCnt + 1
            End If
        Next
        Return IntCnt
    End Function

    '----------------------------------------------------------------------------------------------------
    '機能      : バーコード入力画面で読んだ商品(PubStrArgTable1 = 商品CD, PubStrArgTable2 = 数量)を明細に追加する
    '----------------------------------------------------------------------------------------------------
    Private Sub S_SetBarCodeData()

        Dim IntIdx As Integer
        Dim IntRow As Integer

        ' Indexing starts at 1, so element 0 of PubStrArgTable1 is never read; PubStrArgTable2
        ' holds the quantity at the same index as the code.
        For IntIdx = 1 To UBound(PubStrArgTable1)
            If Trim(PubStrArgTable1(IntIdx) & Space(1)) <> "" Then
                '最終行が空白行ならそこへ、そうでなければ行を追加
                IntRow = FpSpread1.ActiveSheet.RowCount - 1
                ' The last row is reused only if it is blank (code 0 and no name); otherwise a new
                ' row is appended, so scanned items never overwrite entered rows.
                If IntRow < 0 OrElse (CInt(Val(FpSpread1.ActiveSheet.Cells(IntRow, 2).Value & "")) <> 0 _
                                      Or Trim(FpSpread1.ActiveSheet.Cells(IntRow, 6).Value & Space(1)) <> "") Then
                    IntRow = FpSpread1.ActiveSheet.RowCount
                    Call S_SpdAddRow(IntRow)
                End If
                ' Mode 0 is passed and the scanned quantity overwrites the default 1 below. When
                ' the code is unknown, the raw code is still written to column 2 and column 38 is
                ' set to 1, so the row stays visible.
                If P_SetGetMfShohin(PubStrArgTable1(IntIdx), IntRow, 0, "") = False Then
                    FpSpread1.ActiveSheet.Cells(IntRow, 2).Value = PubStrArgTable1(IntIdx)
                    FpSpread1.ActiveSheet.Cells(IntRow, 38).Value = 1
                End If
                ' The UBound check covers a quantity table shorter than the code table; such items
                ' keep the quantity set by the lookup.
                If UBound(PubStrArgTable2) >= IntIdx AndAlso IsNumeric(Trim(PubStrArgTable2(IntIdx) & Space(1))) Then
                    FpSpread1.ActiveSheet.Cells(IntRow, 9).Value = CDbl(Trim(PubStrArgTable2(IntIdx) & Space(1)))
                End If
            End If
        Next

        ' Totals are recomputed once after all scanned items are placed, not once per item.
        Call S_ReCalc()

    End Sub

    '----------------------------------------------------------------------------------------------------
    '機能      : 車販データ(P_GetTransDtShahan の結果：行は vbCr 区切り、項目は TAB 区切り)を明細に追加する
    '            項目 = 分類1, 品名, 単価, 数量, 課税区分
    '----------------------------------------------------------------------------------------------------
    Private Function P_FormSetShahanData(ByVal InStrData As String) As Boolean

        Dim StrLines() As String
        Dim StrItem() As String
        Dim IntIdx As Integer
        Dim IntRow As Integer

        P_FormSetShahanData = False

        ' Line feeds are removed before splitting on carriage returns, so data separated by CRLF
        ' gives one entry per line; blank entries are skipped below.
        StrLines = InStrData.Replace(vbLf, "").Split(ControlChars.Cr)
        For IntIdx = 0 To UBound(StrLines)
            If Trim(StrLines(IntIdx) & Space(1)) <> "" Then
                StrItem = StrLines(IntIdx).Split(ControlChars.Tab)
                IntRow = FpSpread1.ActiveSheet.RowCount - 1
                If IntRow < 0 OrElse (CInt(Val(FpSpread1.ActiveSheet.Cells(IntRow, 2).Value & "")) <> 0 _
                                      Or Trim(FpSpread1.ActiveSheet.Cells(IntRow, 6).Value & Space(1)) <> "") Then
                    IntRow = FpSpread1.ActiveSheet.RowCount
                    Call S_SpdAddRow(IntRow)
                End If
                ' Each field is written only if the line has it. No product code is set, so these
                ' rows keep code 0 and S_ReCalc places them by the category text from the first
                ' field.
                If UBound(StrItem) >= 0 Then FpSpread1.ActiveSheet.Cells(IntRow, 4).Value = StrItem(0)
                If UBound(StrItem) >= 1 Then FpSpread1.ActiveSheet.Cells(IntRow, 6).Value = StrItem(1)
                ' The price is read with Val and written with the whole-number format.
                If UBound(StrItem) >= 2 Then FpSpread1.ActiveSheet.Cells(IntRow, 7).Value = P_NumFormatVB(CStr(Val(StrItem(2))), "#,##0")
                If UBound(StrItem) >= 3 Then
                    FpSpread1.ActiveSheet.Cells(IntRow, 9).Value = P_NumFormatVB(CStr(Val(StrItem(3))), "#,##0")
                Else
                    ' A line without a quantity field gets a quantity of 1.
                    FpSpread1.ActiveSheet.Cells(IntRow, 9).Value = "1"
                End If
                ' The tax class is set only when the fifth field is numeric; otherwise columns 24
                ' and 14 keep the values the row already had.
                If UBound(StrItem) >= 4 AndAlso IsNumeric(StrItem(4)) Then
                    FpSpread1.ActiveSheet.Cells(IntRow, 24).Value = CInt(StrItem(4))
                    FpSpread1.ActiveSheet.Cells(IntRow, 14).Value = P_TransComboConst_KazeiKbn(CInt(StrItem(4)))
                End If
            End If
        Next

        ' Totals are recomputed once after all lines are added; the function returns True whenever
        ' the loop completes.
        Call S_ReCalc()
        P_FormSetShahanData = True

    End Function

    '----------------------------------------------------------------------------------------------------
    '機能      : 選択画面へ渡す対象車両の情報(PubStrArg5：F5 対象車両で表示)を作る
    '----------------------------------------------------------------------------------------------------
    Private Sub S_MakeTargetCarInfotString()

        Dim StrWork As String

        ' The lines are joined with CRLF, and the last line (車検日) has no trailing break.
        StrWork = "<対象車両>" & vbCrLf
        StrWork = StrWork & "車名　　：" & PubStr車名 & vbCrLf
        StrWork = StrWork & "車種　　：" & PubStr車種 & vbCrLf
        StrWork = StrWork & "型式　　：" & PubStr型式 & vbCrLf
        ' The registration number is built from its parts with a space after the region and after
        ' the symbol, and no space between the first number and the symbol.
        StrWork = StrWork & "登録番号：" & PubStr陸運局 & Space(1) & PubStr番号1 & PubStr記号 & Space(1) & PubStr番号2 & vbCrLf
        StrWork = StrWork & "車台番号：" & PubStr車台番号 & vbCrLf
        StrWork = StrWork & "初年度　：" & PubStrShonenGengo & PubStrShonenNen & "年" & PubStrShonenTuki & "月" & vbCrLf
        StrWork = StrWork & "車検日　：" & PubStrDateShaken

        ' The finished text is handed over through the global PubStrArg5 for the selection screen.
        PubStrArg5 = StrWork

    End Sub

    ''' <summary>
    ''' 原価表示の切替：原価列の表示・非表示
    ''' </summary>
    Private Sub Menu_GenkaView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_GenkaView.CheckedChanged
        ' Only the visibility of cost column 8 is toggled; its width from S_SpdInit is kept, so
        ' the column reappears at the same size.
        FpSpread1.ActiveSheet.Columns(8).Visible = Menu_GenkaView.Checked
    End Sub

End Class
