' Builds the layout of the FpSpread1 grid for the entry mode picked in CmbKubun and for the
' code-or-barcode key picked with RbtnIdKey. S_SpdInit first stores the mode code in
' ObjintNyuShukoKbn and empties the sheet. It then sets widths and header captions, configures the
' cell types (including the form-level ObjNumCell0 to ObjNumCell5 fields), and gives every column
' a type, an alignment and a tab stop. Last, it shows or hides columns for the mode and styles the
' headers. It discards all rows and rebuilds column visibility from the current control values, so
' it must run before rows are loaded and can be rerun after the mode or key choice changes. The
' header renderers and borders it creates stay in the form fields gc1 to gc3 and lBorder1 to
' lBorder3.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '
    'FpSpread1初期化
    '
    Private Sub S_SpdInit()

        ' The two text cell types differ only in their length limit: one is for the remarks column
        ' and one for the barcode column. Each cell type object is assigned to a whole column, so
        ' changing one of its properties later affects every cell in that column.
        Dim objTextCell1 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim objTextCell2 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim objDateTimeCell As New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim objNamedStyle As FarPoint.Win.Spread.NamedStyle
        ' There is one button type for the delete column and one for each of the two selection
        ' columns; they differ only in label and text colour.
        Dim objButtonCell1 As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim objButtonCell2 As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim objButtonCell3 As New FarPoint.Win.Spread.CellType.ButtonCellType
        ' The general cell type is the read-only fallback for every column that no branch of the
        ' cell type loop below names.
        Dim objGeneralCell As New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim objStyleInfo As New FarPoint.Win.Spread.StyleInfo
        Dim intloop As Integer


        '入出庫区分
        ObjintNyuShukoKbn = ComMjComboBox.P_GetCodeFrmComboBox9(CmbKubun.Text)

        '   FpSpread1にカラム数と行数設定
        FpSpread1.ActiveSheet.ColumnCount = C_MAX_COLUMN_PRODUCT
        ' The first seven columns by index stay in place while the rest scroll horizontally; which
        ' fields those are depends on the values of the column constants.
        FpSpread1.ActiveSheet.FrozenColumnCount = 7
        ' Setting RowCount to 0 removes every existing row, so any loaded data is gone and the
        ' caller has to fill the grid again after this method returns.
        FpSpread1.ActiveSheet.RowCount = 0

        '幅設定 
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_DEL, 35) '削除
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_EDABAN, 20)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SENTAKU, 35)

        ' The code column and the barcode column are alternatives. The one not selected gets width
        ' 0 here and is also hidden near the end, so a change to the key choice has to be made in
        ' both places.
        If RbtnIdKey.Checked = True Then
            FpSpread1.ActiveSheet.SetColumnWidth(C_COL_COD, 50)
            FpSpread1.ActiveSheet.SetColumnWidth(C_COL_BAR, 0)
        Else
            FpSpread1.ActiveSheet.SetColumnWidth(C_COL_COD, 0)
            FpSpread1.ActiveSheet.SetColumnWidth(C_COL_BAR, 100)
        End If
        ' A zero width keeps these columns out of sight even while their Visible flag is True.
        ' C_COL_SYOCD, C_COL_NAME2_CD, C_COL_NAME2_SUB and C_COL_DATE_KBN are also hidden
        ' explicitly after the visibility reset further down.
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_IDNO, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SYOCD, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_NAME, 150)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SOK, 70)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SIRE, 75)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_OSAKI, 100)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SU, 60)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_MVSOK, 60)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_MVSIRE, 60)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_JITSU, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SENTAKU2, 35)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_PLCOD, 50)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_PRICE, 60)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_GOUKEI, 60)

        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SALECD, 50)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_ESABAN, 30)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_BILLNO, 50)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_RETCOD, 30)

        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_NAME2, 100) '名称
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_NAME2_CD, 0) '名称CD
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_NAME2_SUB, 0) '名称枝番

        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_BIKOU, 100)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_MSG, 350)
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SAKI_CD, 0) '改修 なし
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SAKI_SUB, 0)                             'DEL 2009/05/18
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_DATE_KBN, 0) '日付区分

        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_HEN_KAZU, 50) '返数
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_HAN_KAZU, 50) '販数

        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SAKIFLG_CD, 0)   '先所フラグ 
        FpSpread1.ActiveSheet.SetColumnWidth(C_COL_SAKIFLG_SUB, 0) '先庫フラグ
        FpSpread1.ActiveSheet.SetColumnWidth(36, 0)

        '交互色変更
        FpSpread1.ActiveSheet.AlternatingRows.Item(0).BackColor = Color.LightCyan

        '   FpSpread1に見出し設定
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        ' AutoText is set to Blank just above, so a header cell stays empty unless it is assigned
        ' here or in the mode switch. This is why mode codes with an empty branch leave
        ' C_COL_NAME2 without a caption.
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_DEL).Text = "削除"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_EDABAN).Text = "枝"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_SENTAKU).Text = "選択"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_COD).Text = "CODE"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_BAR).Text = "BarCode"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_NAME).Text = "品名"
        ' This second assignment to the C_COL_EDABAN header replaces the one made a few lines up,
        ' so the column shows this later text.
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_EDABAN).Text = "B"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_SOK).Text = "元所"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_SIRE).Text = "元庫"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_OSAKI).Text = "出庫元"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_SU).Text = "数量"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_MVSOK).Text = "先所"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_MVSIRE).Text = "先庫"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_JITSU).Text = "完予定日"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_SENTAKU2).Text = "選択"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_PLCOD).Text = "仕入CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_PRICE).Text = "単価"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_GOUKEI).Text = "合計額"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_SALECD).Text = "販売CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_ESABAN).Text = "枝"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_BILLNO).Text = "仕入伝伝票"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_RETCOD).Text = "返先CD"

        ''20080220
        Dim i As Integer
        ' Only header columns 0 through 21 get a colour here. Columns past 21 take the RoyalBlue
        ' header default set near the end, because a column's own ForeColor takes precedence over
        ' the header default style.
        For i = 0 To 21
            ' Select Case takes the first matching branch, so if two of these constants shared an
            ' index, the earlier colour would win.
            Select Case i
                Case C_COL_DEL
                    FpSpread1.ActiveSheet.ColumnHeader.Columns(i).ForeColor = Color.Red
                Case C_COL_SENTAKU
                    FpSpread1.ActiveSheet.ColumnHeader.Columns(i).ForeColor = Color.Green
                Case C_COL_SENTAKU2
                    FpSpread1.ActiveSheet.ColumnHeader.Columns(i).ForeColor = Color.Brown
                Case Else
                    FpSpread1.ActiveSheet.ColumnHeader.Columns(i).ForeColor = Color.Black
            End Select
        Next i

        ' The C_COL_NAME2 caption depends on the mode. Codes listed with an empty branch leave it
        ' blank, and only codes that match no branch fall through to the generic caption in Case
        ' Else.
        Select Case ObjintNyuShukoKbn
            Case C_SOUKO_HI  '倉庫日計表
                ' This hide is temporary: the grid is made visible again after the tab stop loop,
                ' then hidden once more in the visibility switch for the same mode code.
                FpSpread1.Visible = False
            Case C_SOUKO_NYUKO   '入庫画面
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_NAME2).Text = "仕入先"
            Case C_SOUKO_SYUKKO   '出庫画面
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_NAME2).Text = "移動元"
            Case C_SOUKO_HENPIN  '返品画面
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_NAME2).Text = "販売先"
                '//20080220
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_HEN_KAZU).Text = "返数"
                ' The C_COL_HEN_KAZU and C_COL_HAN_KAZU captions are set only in this branch; in
                ' every other mode these two headers stay blank.
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_HAN_KAZU).Text = "販数"
            Case 4, 10
            Case 11
            Case 12
            Case 20
            Case 21
            Case 40
            Case 501
                ' Codes 501 and 511 give C_COL_NAME2 the same caption, and 503 uses the same text
                ' as the C_SOUKO_HENPIN branch. Among the numeric codes listed, these three are
                ' the only ones that caption the column.
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_NAME2).Text = "返品先"
            Case 502
            Case 503
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_NAME2).Text = "販売先"
            Case 504
            Case 511
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_NAME2).Text = "返品先"
            Case 512, 520
            Case Else
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_NAME2).Text = "名称"
        End Select

        ' The BIKOU and MSG captions sit outside the mode switch, so they apply in every mode.
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_BIKOU).Text = "備考"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, C_COL_MSG).Text = "MSG"

        'デフォルトセル：セル入力モード：IMEオン
        objNamedStyle = New FarPoint.Win.Spread.NamedStyle("StyleData")
        ' The named style gives data cells a 9-point font and inherits everything else from the
        ' built-in "DataAreaDefault" style.
        objNamedStyle.Font = New Font("ＭＳ Ｐゴシック", 9)
        objNamedStyle.Parent = "DataAreaDefault"
        ' The sheet's default style points to "StyleData" by name before the style object is added
        ' to NamedStyles. The link resolves through that string, so both places must use the same
        ' name.
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(objNamedStyle)

        ' With row index -1, the style info read and written back belongs to column 0 as a whole,
        ' which forces a regular 9-point font on that column.
        objStyleInfo = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        objStyleInfo.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, objStyleInfo)

        ' The row header is hidden, so the row header renderer, border and font colour set at the
        ' end take effect only if it is shown again.
        FpSpread1.ActiveSheet.RowHeader.Visible = False


        '入力域へセルタイプ設定
        'セルタイプの設定はCellTpeオブジェクトを使って指定する
        '日付用CellType
        With objDateTimeCell
            ' Dates display in the short date format, and the drop-down calendar uses a
            ' two-digit-year pattern.
            .DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.ShortDate
            .SetCalendarFormat("yy/MM/dd")
        End With
        '文字用CellType
        With objTextCell1
            ' This limit applies to the remarks column C_COL_BIKOU, which is the only column given
            ' this type.
            .MaxLength = 50
        End With
        '文字用CellType
        With objTextCell2
            ' This 30-character limit applies to the barcode column C_COL_BAR.
            .MaxLength = 30
        End With

        '右詰用CellType  '数字１０
        With ObjNumCell0
            ' ObjNumCell0 is a form-level field, so these settings persist for any later code that
            ' reads it. It holds whole numbers from C_DEC_ZERO up to ten nines with no thousands
            ' separator. For example, 1234 displays as 1234, which keeps code-type columns such as
            ' C_COL_COD and C_COL_PLCOD as plain digits.
            .MaximumValue = 9999999999
            .MinimumValue = C_DEC_ZERO
            .NegativeRed = True
            ' With NullDisplay set to "0", a cell that holds no value shows 0 rather than staying
            ' blank, including freshly added rows.
            .NullDisplay = "0"
            .LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.Yes
            .FixedPoint = False
            .DecimalPlaces = 0
            .ShowSeparator = False
            .WordWrap = False
            .ReadOnly = False
        End With
        '右詰用CellType  '小数点付き数字10
        With ObjNumCell1
            ' ObjNumCell1 to ObjNumCell5 follow one pattern: a signed range of nines, negatives in
            ' red, "." as decimal point, "," as grouping, and FixedPoint so every value shows all
            ' of its DecimalPlaces. Only the range and the C_DEC_n constant differ between them.
            .MaximumValue = 999999999.9
            .MinimumValue = -999999999.9
            .NegativeRed = True
            .NullDisplay = "0"
            .LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.Yes
            .FixedPoint = True
            .DecimalPlaces = C_DEC_1
            .DecimalSeparator = "."
            .Separator = ","
            .ShowSeparator = True
            .WordWrap = False
            .ReadOnly = False
        End With
        '右詰用CellType  '小数点付き数字11.2
        With ObjNumCell2
            ' ObjNumCell2 is the type used for the quantity and unit price columns. If C_DEC_2 is
            ' 2, an entry of 1234.5 displays as 1,234.50.
            .MaximumValue = 999999999.99
            .MinimumValue = -999999999.99
            .NegativeRed = True
            .NullDisplay = "0"
            .LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.Yes
            .FixedPoint = True
            .DecimalPlaces = C_DEC_2
            .DecimalSeparator = "."
            .Separator = ","
            .ShowSeparator = True
            .WordWrap = False
            .ReadOnly = False
        End With
        '右詰用CellType  '小数点付き数字12.3
        With ObjNumCell3
            .MaximumValue = 999999999.999
            .MinimumValue = -999999999.999
            .NegativeRed = True
            .NullDisplay = "0"
            .LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.Yes
            .FixedPoint = True
            .DecimalPlaces = C_DEC_3
            .DecimalSeparator = "."
            .Separator = ","
            .ShowSeparator = True
            .WordWrap = False
            .ReadOnly = False
        End With
        '右詰用CellType  '小数点付き数字8.4
        With ObjNumCell4
            ' ObjNumCell4 and ObjNumCell5 allow eight integer digits instead of the nine allowed
            ' by ObjNumCell1 to ObjNumCell3.
            .MaximumValue = 99999999.9999
            .MinimumValue = -99999999.9999
            .NegativeRed = True
            .NullDisplay = "0"
            .LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.Yes
            .FixedPoint = True
            .DecimalPlaces = C_DEC_4
            .DecimalSeparator = "."
            .Separator = ","
            .ShowSeparator = True
            .WordWrap = False
            .ReadOnly = False
        End With
        '右詰用CellType  '小数点付き数字12.5
        With ObjNumCell5
            .MaximumValue = 99999999.99999
            .MinimumValue = -99999999.99999
            .NegativeRed = True
            .NullDisplay = "0"
            .LeadingZero = FarPoint.Win.Spread.CellType.LeadingZero.Yes
            .FixedPoint = True
            .DecimalPlaces = C_DEC_5
            .DecimalSeparator = "."
            .Separator = ","
            .ShowSeparator = True
            .WordWrap = False
            .ReadOnly = False
        End With

        With objButtonCell1
            ' Text and TextDown are the same, so the label does not change while the button is
            ' pressed. The red, green and brown text colours match the header colours given to the
            ' same three columns above.
            .Text = "削"
            .TextDown = "削"
            .TextColor = Color.Red
        End With
        With objButtonCell2
            .Text = "選"
            .TextDown = "選"
            .TextColor = Color.Green
        End With
        With objButtonCell3
            .Text = "選"
            .TextDown = "選"
            .TextColor = Color.Brown
        End With
        With objGeneralCell
            .WordWrap = False
            ' Because the general type is read-only, every column that the loop below sends to
            ' Case Else is display-only for the user.
            .ReadOnly = True
        End With

        ' Each column gets exactly one cell type, from the first Case that matches. A bare index
        ' such as 21 takes effect only if no earlier Case already names the same index.
        For intloop = 0 To C_MAX_COLUMN_PRODUCT - 1
            Select Case intloop
                Case C_COL_DEL
                    ' Cell types are set on whole columns, so rows added later inherit them
                    ' without any per-row setup.
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = objButtonCell1
                Case C_COL_SENTAKU
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = objButtonCell2
                Case C_COL_SENTAKU2
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = objButtonCell3
                ' Quantity and unit price share the one ObjNumCell2 object, so changing its
                ' decimals or range changes both columns.
                Case C_COL_SU, C_COL_PRICE
                    '数字
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = ObjNumCell2
                Case C_COL_COD, C_COL_MVSOK, C_COL_MVSIRE, C_COL_ESABAN, _
                     C_COL_RETCOD, C_COL_BILLNO, C_COL_PLCOD, _
                     C_COL_SALECD, 21
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = ObjNumCell0
                Case C_COL_JITSU
                    '日付
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = objDateTimeCell
                Case C_COL_BIKOU  '20150126 標準品名対応
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = objTextCell1
                Case C_COL_BAR           '20150527
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = objTextCell2
                ' Columns not listed above, such as C_COL_NAME, C_COL_SOK, C_COL_SIRE and
                ' C_COL_GOUKEI, become read-only general cells. C_COL_SOK, C_COL_SIRE and
                ' C_COL_GOUKEI are still right-aligned by the alignment switch below.
                Case Else
                    '文字
                    FpSpread1.ActiveSheet.Columns(intloop).CellType = objGeneralCell
            End Select
            ' Vertical centring applies to every column, whatever its cell type.
            FpSpread1.ActiveSheet.Columns(intloop).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

            ' Horizontal alignment is chosen in a separate switch: the buttons and the date are
            ' centred, the numeric and code columns are right-aligned, and everything else is
            ' left-aligned.
            Select Case intloop
                Case C_COL_SENTAKU, C_COL_DEL, C_COL_SENTAKU2
                    FpSpread1.ActiveSheet.Columns(intloop).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                Case C_COL_JITSU
                    FpSpread1.ActiveSheet.Columns(intloop).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                Case C_COL_COD, C_COL_SOK, C_COL_SIRE, _
                     C_COL_SU, C_COL_MVSOK, C_COL_MVSIRE, _
                     C_COL_PLCOD, C_COL_RETCOD, C_COL_BILLNO, C_COL_ESABAN, _
                     C_COL_SALECD, 20, 21, _
                    C_COL_PRICE, C_COL_GOUKEI

                    FpSpread1.ActiveSheet.Columns(intloop).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                Case Else
                    FpSpread1.ActiveSheet.Columns(intloop).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            End Select
        Next

        ' Tab stops are set in their own pass over all columns, independent of the cell type and
        ' alignment chosen above.
        For intloop = 0 To C_MAX_COLUMN_PRODUCT - 1
            Select Case intloop
                Case C_COL_COD, C_COL_BAR, C_COL_SU, C_COL_MVSOK, C_COL_MVSIRE, _
                     C_COL_JITSU, C_COL_PLCOD, C_COL_RETCOD, C_COL_BILLNO, _
                     C_COL_ESABAN, C_COL_SALECD, 20, 21, C_COL_PRICE, C_COL_BIKOU
                    ' TabStop is True only for the listed input columns, so the Tab key passes
                    ' over the button columns, the read-only general columns and the zero-width id
                    ' columns.
                    FpSpread1.ActiveSheet.Columns(intloop).TabStop = True
                Case Else
                    FpSpread1.ActiveSheet.Columns(intloop).TabStop = False
            End Select
        Next

        ' Making the grid visible here undoes the earlier hide. For C_SOUKO_HI the visibility
        ' switch below hides it again, so both switches need to keep that case.
        FpSpread1.Visible = True

        '// ※20080509 追加
        'カラムの表示設定
        '全体を表示にする
        For intloop = 0 To C_MAX_COLUMN_PRODUCT - 1
            ' Every column is first made visible so that a rerun for another mode starts from the
            ' same state. Without this reset, columns hidden for a previous mode would stay
            ' hidden.
            FpSpread1.ActiveSheet.Columns(intloop).Visible = True
        Next intloop

        ' These four columns are hidden in every mode, in addition to their zero width.
        FpSpread1.ActiveSheet.Columns(C_COL_SYOCD).Visible = False
        FpSpread1.ActiveSheet.Columns(C_COL_NAME2_CD).Visible = False
        FpSpread1.ActiveSheet.Columns(C_COL_NAME2_SUB).Visible = False
        FpSpread1.ActiveSheet.Columns(C_COL_DATE_KBN).Visible = False
        '共通はここまで
        Select Case ObjintNyuShukoKbn
            ' Each branch only hides columns; anything it does not list stays visible after the
            ' reset above. Codes with empty branches (10, 20, 21, 40, 502, 520) show every column
            ' except the four always hidden and whichever of code or barcode is dropped below.
            Case C_SOUKO_HI  '倉庫日計表
                '全部消えます
                FpSpread1.Visible = False
            Case C_SOUKO_NYUKO   '入庫画面
                ' The C_SOUKO_NYUKO branch keeps C_COL_SENTAKU2, C_COL_PLCOD, C_COL_PRICE,
                ' C_COL_GOUKEI and C_COL_NAME2 visible. It hides C_COL_SOK through C_COL_JITSU
                ' together with the sales, bill, return and HEN/HAN columns.
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case C_SOUKO_SYUKKO   '出庫画面
                ' Unlike the other non-empty branches, C_SOUKO_SYUKKO leaves C_COL_SOK,
                ' C_COL_SIRE, C_COL_OSAKI, C_COL_MVSOK, C_COL_MVSIRE and C_COL_JITSU shown, as
                ' well as C_COL_HEN_KAZU and C_COL_HAN_KAZU.
                FpSpread1.ActiveSheet.Columns(C_COL_SENTAKU2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
            Case C_SOUKO_HENPIN  '返品画面
                ' The C_SOUKO_HENPIN branch keeps C_COL_SENTAKU2, C_COL_SALECD, C_COL_ESABAN and
                ' C_COL_NAME2 visible and hides the rest of the mode-dependent columns.
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
                '//20080220
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 4
                ' Codes 4, 11, 12, 503, 504 and 512 hide the same set of columns. What remains is
                ' mostly the buttons, the key, the name, the quantity, the remarks and the
                ' message. Keeping these branches identical means editing each of them.
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SENTAKU2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_NAME2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 10
            Case 11
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SENTAKU2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_NAME2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 12
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SENTAKU2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_NAME2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 20
            Case 21
            Case 40
            Case 501
                ' Codes 501 and 511 differ from that shared set by keeping C_COL_SENTAKU2,
                ' C_COL_RETCOD and C_COL_NAME2 visible, and C_COL_NAME2 was given a caption for
                ' both codes above.
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 502
            Case 503
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SENTAKU2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_NAME2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 504
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SENTAKU2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_NAME2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 511
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 512
                FpSpread1.ActiveSheet.Columns(C_COL_SOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_OSAKI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSOK).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_MVSIRE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_JITSU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SENTAKU2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PLCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_PRICE).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_GOUKEI).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_SALECD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_ESABAN).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_BILLNO).Visible = False
                FpSpread1.ActiveSheet.Columns(20).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_RETCOD).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_NAME2).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HEN_KAZU).Visible = False
                FpSpread1.ActiveSheet.Columns(C_COL_HAN_KAZU).Visible = False
            Case 520
        End Select

        '20080509
        'コードor枝番(バーコード)
        If RbtnIdKey.Checked = True Then
            ' Hiding the unselected key column adds to the zero width set at the top, so exactly
            ' one of the code and barcode columns shows in every mode.
            FpSpread1.ActiveSheet.Columns(C_COL_BAR).Visible = False
        Else
            FpSpread1.ActiveSheet.Columns(C_COL_COD).Visible = False
        End If

        '############################################################
        '######  FarPoint.Win.Spread  カラーリング　 #################
        '############################################################
        '// グラデーションスタイルの色指定　COLOR
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer _
            (Color.FromKnownColor(KnownColor.ControlDark), _
            Color.FromKnownColor(KnownColor.ControlLightLight), _
            Color.FromArgb(255, 80, 0), _
            Color.FromArgb(255, 200, 0), _
            Drawing2D.LinearGradientMode.Vertical)
        'ColumnHeaderの背景色指定／仮）列ヘッダーの初期色漆黒のためグラデーション効果無効／漆黒色カラーコード
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        'ColumnHeader罫線
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        ' The column header draws with the vertical gradient held in gc1. The four boolean flags
        ' of each LineBorder choose which edges get the width-1 silver line, so the column header,
        ' the row header and the corner each draw a different set of edges.
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1
        'RowHeaderの背景色指定
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer _
            (Color.FromKnownColor(KnownColor.ControlDark), _
            Color.FromKnownColor(KnownColor.ControlLightLight), _
            Color.FromArgb(255, 80, 0), _
            Color.FromArgb(255, 200, 0), _
            Drawing2D.LinearGradientMode.Horizontal)
        'RowHeaderの背景色指定
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        'RowHeader罫線
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2
        'Cornerの背景色指定
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer _
            (Color.FromKnownColor(KnownColor.ControlDark), _
            Color.FromKnownColor(KnownColor.ControlLightLight), _
            Color.FromArgb(255, 80, 0), _
            Color.FromArgb(255, 200, 0), _
            Drawing2D.LinearGradientMode.Horizontal)
        'sCornerの背景色指定
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        'SheetCorner罫線
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3
        'フォントカラー　青
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        '罫線なし
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        ' Grid lines are removed around the sheet corner only; the grid lines between data cells
        ' are left as they are.
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        '// 罫線スタイル
        FpSpread1.BorderStyle = BorderStyle.Fixed3D

        '列サイズ変更できるようにする
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True
        '行サイズ変更できないようにする
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False

        'ソート無効（カラム毎に指定）
        For intloop = 0 To FpSpread1.ActiveSheet.ColumnCount - 1
            ' Auto sort is switched off for each column up to ColumnCount, which equals
            ' C_MAX_COLUMN_PRODUCT from the top, so clicking a header does not reorder the rows.
            FpSpread1.ActiveSheet.Columns(intloop).AllowAutoSort = False
        Next
        '// Spreadのツールチップの指定
        'カーソルをセル上に置くと、そのセルの値がテキストチップとして表示されます。
        '値の一部しか表示されていない場合、この機能を使用してそのセルの値を全て見ることができます。
        FpSpread1.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating

    End Sub

End Class
