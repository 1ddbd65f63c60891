' Configures the FarPoint Spread grid on this form in one of two column layouts, and validates the
' search conditions typed into the form. S_SpdInit builds a 16-column layout in which ObjIntMode
' decides whether columns 11–14 get a width. S_SpdInitShitadori builds a 12-column layout, using a
' loop over the column indexes to assign cell types and alignment. Both clear all rows, register a
' "StyleData" named style, hide the row header, freeze three columns and store new header
' renderers and borders in gc1–gc3 and lBorder1–lBorder3, so whichever routine ran last decides
' what those shared variables hold. P_DataCheck checks three start/end date pairs and an optional
' data number, shows a message and focuses the first offending box, and returns True only when
' every check passes.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class ComFrmDtShahanLine
    Inherits System.Windows.Forms.Form

    '    ''************************************************************
    '    ''*  処理概要     :スプレッドの初期化(クレジットあり)
    '    ''*  引数         :なし
    '    ''*  戻り値       :なし 
    '    ''*  備考         :
    '    ''************************************************************
    Private Sub S_SpdInit()

        ' One TextCellType instance is created below and assigned to columns 1 through 10, so its
        ' read-only, single-line settings apply to all of those columns.
        Dim TxtCellType As FarPoint.Win.Spread.CellType.TextCellType
        Dim BtnCellType As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim styleinfo_1 As New FarPoint.Win.Spread.StyleInfo
        Dim NamStlData As FarPoint.Win.Spread.NamedStyle

        '列 ﾍｯﾀﾞー のスタイル

        '列数（ｸﾚｼﾞｯﾄ）
        FpSpread1.ActiveSheet.ColumnCount = 16
        ' Setting RowCount to 0 removes any rows from an earlier load, so the grid is empty each
        ' time this layout is applied.
        FpSpread1.ActiveSheet.RowCount = 0

        ' 各列の幅を設定する
        FpSpread1.ActiveSheet.SetColumnWidth(0, 50)              ' 選択
        FpSpread1.ActiveSheet.SetColumnWidth(1, 50)              ' NO
        FpSpread1.ActiveSheet.SetColumnWidth(2, 90)              ' 車体番号
        FpSpread1.ActiveSheet.SetColumnWidth(3, 80)              ' 登録番号
        FpSpread1.ActiveSheet.SetColumnWidth(4, 100)              ' 販売車種
        FpSpread1.ActiveSheet.SetColumnWidth(5, 100)              ' 顧客名
        FpSpread1.ActiveSheet.SetColumnWidth(6, 70)              ' 税込合計  
        FpSpread1.ActiveSheet.SetColumnWidth(7, 75)              ' 見積日
        FpSpread1.ActiveSheet.SetColumnWidth(8, 75)              ' 注文日
        FpSpread1.ActiveSheet.SetColumnWidth(9, 75)              ' 作成日
        FpSpread1.ActiveSheet.SetColumnWidth(10, 100)             ' フリー

        ' Only modes 5, 11 and 31 give the four completion columns a width of 75. Any other
        ' ObjIntMode collapses them to width 0; for example, ObjIntMode = 7 leaves columns 11–14
        ' at width 0.
        Select Case ObjIntMode
            Case 5, 11, 31
                FpSpread1.ActiveSheet.SetColumnWidth(11, 75)             ' 入金完
                ' Only column 11 is explicitly made visible. Columns 12–14 are shown by their
                ' width alone, and the Case Else branch hides all four by width without touching
                ' Visible.
                FpSpread1.ActiveSheet.Columns(11).Visible = True

                FpSpread1.ActiveSheet.SetColumnWidth(12, 75)             ' 現金完
                FpSpread1.ActiveSheet.SetColumnWidth(13, 75)             ' 下取完
                FpSpread1.ActiveSheet.SetColumnWidth(14, 75)             ' 割賦完

            Case Else
                FpSpread1.ActiveSheet.SetColumnWidth(11, 0)             ' 入金完
                FpSpread1.ActiveSheet.SetColumnWidth(12, 0)             ' 現金完
                FpSpread1.ActiveSheet.SetColumnWidth(13, 0)             ' 下取完
                FpSpread1.ActiveSheet.SetColumnWidth(14, 0)             ' 割賦完
        End Select

        ' Column 15 is zero width in every mode, so it never takes up space on screen; its header
        ' text is set to an empty string further down.
        FpSpread1.ActiveSheet.SetColumnWidth(15, 0)              ' ﾀﾞﾐｰ


        ' 背景色の設定 
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = System.Drawing.Color.LightCyan
        ' Blank AutoText stops the header from showing automatic column labels, so only the cells
        ' given text below show a caption.
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        ' 列ﾍｯﾀﾞー名称の設定()
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 0).Text = "選択"                ' 選択
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 1).Text = "No."                ' NO
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 2).Text = "車台番号"           ' 車体番号
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 3).Text = "登録番号"           ' 登録番号
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 4).Text = "販売車種"           ' 販売車種
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 5).Text = "顧客名"             ' 顧客名
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 6).Text = "税込合計"           ' 税込合計
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 7).Text = "見積日"             ' 見積日
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 8).Text = "注文日"             ' 注文日
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 9).Text = "作成日"             ' 作成日

        ' Column 10 gets no header text here, so with AutoText set to Blank its header stays
        ' empty.
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 11).Text = "入金完"            ' 入金完
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 12).Text = "現金完"            ' 現金完
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 13).Text = "下取完"            ' 下取完
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 14).Text = "割賦完"            ' 割賦完
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 15).Text = ""            ' ﾀﾞﾐｰ


        ' The "StyleData" named style carries a 9-point font and inherits from "DataAreaDefault".
        ' Making it the parent of the sheet's default style gives data cells that font unless a
        ' column or cell sets its own.
        NamStlData = New FarPoint.Win.Spread.NamedStyle("StyleData")
        NamStlData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
        NamStlData.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(NamStlData)


        ''デフォルト文字ｻｲｽﾞtmp
        styleinfo_1 = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        styleinfo_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, styleinfo_1)

        '行ヘッダーを非表示
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        ' Column 0 shows a blue button in every row; TextDown is the caption shown while the
        ' button is pressed.
        BtnCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        BtnCellType.Text = "選択"
        BtnCellType.TextDown = "選択!"
        BtnCellType.TextColor = System.Drawing.Color.Blue
        FpSpread1.ActiveSheet.Columns(0).CellType = BtnCellType
        FpSpread1.ActiveSheet.Columns(0).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)

        ' Read-only, single-line text without wrapping keeps values such as customer names on one
        ' line and blocks typing into these cells.
        TxtCellType = New FarPoint.Win.Spread.CellType.TextCellType
        TxtCellType.Multiline = False
        TxtCellType.WordWrap = False
        TxtCellType.ReadOnly = True
        '列単位での文字位置

        FpSpread1.ActiveSheet.Columns(1).CellType = TxtCellType    'No
        ' The No. column and the tax-included total are right aligned, text columns are left
        ' aligned, and the three date columns are centred. Columns 11–15 get no cell type or
        ' alignment of their own here.
        FpSpread1.ActiveSheet.Columns(1).HorizontalAlignment = CellHorizontalAlignment.Right   ' 右詰め
        FpSpread1.ActiveSheet.Columns(2).CellType = TxtCellType    '車台番号
        FpSpread1.ActiveSheet.Columns(2).HorizontalAlignment = CellHorizontalAlignment.Left  ' 左詰め
        FpSpread1.ActiveSheet.Columns(3).CellType = TxtCellType    '登録番号
        FpSpread1.ActiveSheet.Columns(3).HorizontalAlignment = CellHorizontalAlignment.Left  ' 左詰め
        FpSpread1.ActiveSheet.Columns(4).CellType = TxtCellType    '販売車種
        FpSpread1.ActiveSheet.Columns(4).HorizontalAlignment = CellHorizontalAlignment.Left  ' 左詰め
        FpSpread1.ActiveSheet.Columns(5).CellType = TxtCellType    '顧客名
        FpSpread1.ActiveSheet.Columns(5).HorizontalAlignment = CellHorizontalAlignment.Left  ' 左詰め
        FpSpread1.ActiveSheet.Columns(6).CellType = TxtCellType    '税込合計
        FpSpread1.ActiveSheet.Columns(6).HorizontalAlignment = CellHorizontalAlignment.Right   ' 右詰め
        FpSpread1.ActiveSheet.Columns(7).CellType = TxtCellType    '見積日
        FpSpread1.ActiveSheet.Columns(7).HorizontalAlignment = CellHorizontalAlignment.Center   ' 中央付けにする 
        FpSpread1.ActiveSheet.Columns(8).CellType = TxtCellType    '注文日
        FpSpread1.ActiveSheet.Columns(8).HorizontalAlignment = CellHorizontalAlignment.Center   ' 中央付けにする 
        FpSpread1.ActiveSheet.Columns(9).CellType = TxtCellType    '作成日
        FpSpread1.ActiveSheet.Columns(9).HorizontalAlignment = CellHorizontalAlignment.Center   ' 中央付けにする 
        FpSpread1.ActiveSheet.Columns(10).CellType = TxtCellType    'フリー項目
        FpSpread1.ActiveSheet.Columns(10).HorizontalAlignment = CellHorizontalAlignment.Left   ' 左詰 

        ' gc1 paints the column header row with a vertical gradient, while gc2 and gc3 use a
        ' horizontal gradient for the row header and the sheet corner. These variables are not
        ' declared in this method, so each call replaces the objects they held before.
        gc1 = New GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        ' The LineBorder flags are left, top, right and bottom. lBorder1 therefore draws only the
        ' right edge of each column header cell, lBorder2 only the bottom edge of the row header,
        ' and lBorder3 the right and bottom edges of the corner.
        lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        gc2 = New GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        ' The row header was hidden above, so gc2 and lBorder2 show only if the row header is made
        ' visible again.
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        gc3 = New GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        ' その他の設定 
        FpSpread1.ActiveSheet.FrozenColumnCount = 3
        ' The three frozen columns set just above (select button, No. and chassis number) stay in
        ' view while the other columns scroll horizontally.
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        ' 操作性の設定 
        CType(FpSpread1.ActiveSheet.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        ' Users can drag column widths, but row heights are fixed.
        CType(FpSpread1.ActiveSheet.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False


    End Sub
    '    ''************************************************************
    '    ''*  処理概要     :スプレッドの初期化(下取あり)
    '    ''*  引数         :なし
    '    ''*  戻り値       :なし 
    '    ''*  備考         :
    '    ''************************************************************
    Private Sub S_SpdInitShitadori()
        Dim TxtCellType As FarPoint.Win.Spread.CellType.TextCellType
        Dim BtnCellType As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim styleinfo_1 As New FarPoint.Win.Spread.StyleInfo
        ' wColCnt walks every column index of the 12-column sheet in the loop below.
        Dim wColCnt As Integer
        Dim NamStlData As FarPoint.Win.Spread.NamedStyle

        '列 ﾍｯﾀﾞー のスタイル

        '列数（下取）
        FpSpread1.ActiveSheet.ColumnCount = 12
        ' Rows are cleared here for the same reason as in S_SpdInit.
        FpSpread1.ActiveSheet.RowCount = 0

        ' 各列の幅を設定する
        FpSpread1.ActiveSheet.SetColumnWidth(0, 50)              ' 選択
        FpSpread1.ActiveSheet.SetColumnWidth(1, 50)              ' NO
        ' This layout puts trade-in vehicle details in columns 3, 6 and 7. The order date comes
        ' before the estimate date (columns 8 and 9), the reverse of S_SpdInit.
        FpSpread1.ActiveSheet.SetColumnWidth(2, 150)              ' 車体番号
        FpSpread1.ActiveSheet.SetColumnWidth(3, 150)              ' 下取車名種
        FpSpread1.ActiveSheet.SetColumnWidth(4, 100)              ' 登録番号
        FpSpread1.ActiveSheet.SetColumnWidth(5, 150)              ' 顧客名
        FpSpread1.ActiveSheet.SetColumnWidth(6, 150)              ' 買却車所有者名
        FpSpread1.ActiveSheet.SetColumnWidth(7, 150)              ' 買却車使用者名
        FpSpread1.ActiveSheet.SetColumnWidth(8, 75)              '注文日
        FpSpread1.ActiveSheet.SetColumnWidth(9, 75)              ' 見積日
        FpSpread1.ActiveSheet.SetColumnWidth(10, 75)             ' 作成日     
        ' Column 11 has width 0, so the loop below also sets it invisible.
        FpSpread1.ActiveSheet.SetColumnWidth(11, 0)             ' ﾀﾞﾐ-

        ' 背景色の設定 
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = System.Drawing.Color.LightCyan
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        ' 列ﾍｯﾀﾞー名称の設定()
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 0).Text = "選択"                  ' 選択
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 1).Text = "No."                  ' NO
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 2).Text = "車台番号"             ' 車体番号
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 3).Text = "下取車名種"           ' 下取車名種
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 4).Text = "登録番号"             ' 登録番号
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 5).Text = "顧客名"               ' 顧客名
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 6).Text = "下取車所有者名"       ' 買却車所有者名
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 7).Text = "下取車使用者名"       ' 買却車使用者名
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 8).Text = "注文日"             ' 注文日
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 9).Text = "見積日"             ' 見積日
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 10).Text = "作成日"             ' 作成日
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, 11).Text = ""             ' ﾀﾞﾐｰ
        '列単位でのフォントの設定

        NamStlData = New FarPoint.Win.Spread.NamedStyle("StyleData")
        ' The named style is set up exactly as in S_SpdInit, so data cells get the same 9-point
        ' font.
        NamStlData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
        NamStlData.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(NamStlData)


        ''デフォルト文字ｻｲｽﾞtmp
        styleinfo_1 = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        styleinfo_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, styleinfo_1)

        '行ヘッダーを非表示
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        ' The button type is built here but assigned only to column 0 inside the loop.
        BtnCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        BtnCellType.Text = "選択"
        BtnCellType.TextDown = "選択!"
        BtnCellType.TextColor = System.Drawing.Color.Blue

        TxtCellType = New FarPoint.Win.Spread.CellType.TextCellType
        TxtCellType.Multiline = False
        TxtCellType.WordWrap = False
        TxtCellType.ReadOnly = True


        '列単位での文字位置
        With FpSpread1
            ' The bound 11 must match the ColumnCount of 12 set above; if the column count
            ' changes, this bound has to change with it.
            For wColCnt = 0 To 11
                Select Case wColCnt
                    Case (0)

                        ' Column 0 receives the button type and a 9-point font, as in S_SpdInit.
                        FpSpread1.ActiveSheet.Columns(wColCnt).CellType = BtnCellType
                        FpSpread1.ActiveSheet.Columns(wColCnt).Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
                    Case Else
                        ''デフォルトテキストタイプtmp

                        FpSpread1.ActiveSheet.Columns(wColCnt).CellType = TxtCellType

                        Select Case wColCnt
                            Case (1)
                                FpSpread1.ActiveSheet.Columns(wColCnt).HorizontalAlignment = CellHorizontalAlignment.Right   ' 右詰め
                            ' Here the registration number (column 4) is centred, whereas
                            ' S_SpdInit left-aligns it. Columns 8–10 are the dates.
                            Case (4), (8), (9), (10)
                                FpSpread1.ActiveSheet.Columns(wColCnt).HorizontalAlignment = CellHorizontalAlignment.Center   ' 中央付けにする 
                            Case Else
                                FpSpread1.ActiveSheet.Columns(wColCnt).HorizontalAlignment = CellHorizontalAlignment.Left   ' 左詰
                        End Select


                        ' This runs after the widths were set above, so only column 11 (width 0)
                        ' is hidden; for example, column 4 at width 100 stays visible.
                        If (FpSpread1.ActiveSheet.Columns(wColCnt).Width = 0) Then
                            FpSpread1.ActiveSheet.Columns(wColCnt).Visible = False
                        End If
                End Select

            Next wColCnt

        End With
        ' ヘッダー関係の設定 
        gc1 = New GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        ' The header renderers and borders repeat those in S_SpdInit and replace whatever gc1–gc3
        ' and lBorder1–lBorder3 held.
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        gc2 = New GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        gc3 = New GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        ' その他の設定 
        FpSpread1.ActiveSheet.FrozenColumnCount = 3
        ' As in S_SpdInit, the three frozen columns keep the select button, No. and chassis number
        ' in view.
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        ' 操作性の設定 
        CType(FpSpread1.ActiveSheet.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        ' Row heights stay fixed while columns remain resizable.
        CType(FpSpread1.ActiveSheet.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
    End Sub
    '******************************************************************************
    '* 処理概要     :入力データのチェック
    '* 返り値       :データありの場合 TRUE
    '******************************************************************************

    Private Function P_DataCheck() As Boolean
        Dim i As Integer  ''カウントアップ
        ' Despite its name, w_Key holds the message text passed to ComMjMsgBox.S_MsgBox.
        Dim w_Key As String  '問合せコード

        ' The two arrays pair each start box with its end box by index, and the loop below relies
        ' on both having the same length.
        Dim w_txtDateSta() As TextBox = {txtDateSta1, txtDateSta2, txtDateSta3}
        Dim w_txtDateEnd() As TextBox = {txtDateEnd1, txtDateEnd2, txtDateEnd3}

        ' Starting at False makes every Exit Function below, and the all-empty branch, return
        ' False.
        P_DataCheck = False

        Dim WW_Txt As TextBox

        '------------------------------------
        '   条件入力チェック
        '------------------------------------

        '   必須入力チェック

        If (Trim(txtDateSta1.Text & Space(1))) = "" And (Trim(txtDateEnd1.Text & Space(1))) = "" And
            (Trim(txtDateSta2.Text & Space(1))) = "" And (Trim(txtDateEnd2.Text & Space(1))) = "" And
            (Trim(txtDateSta3.Text & Space(1))) = "" And (Trim(txtDateEnd3.Text & Space(1))) = "" Then

            ' This is reached only when all six date boxes are empty. Appending Space(1) and then
            ' trimming turns Nothing or whitespace-only text into "", so such boxes count as
            ' empty. The function then ends with False because the Else block is skipped.
            w_Key = "日付範囲の条件は１つ以上設定して下さい。"
            ComMjMsgBox.S_MsgBox(w_Key, "S", 1)
            txtDateSta1.Focus()
        Else
            ' Only pairs whose start box is filled are validated. A pair with an end date but an
            ' empty start box passes without any check.
            For i = 0 To UBound(w_txtDateSta)
                If Trim(w_txtDateSta(i).Text & Space(1)) <> "" Then
                    ' A filled start box with an empty end box fails, and focus moves to that end
                    ' box.
                    If (Trim(w_txtDateEnd(i).Text & Space(1))) = "" Then
                        w_Key = "日付範囲は必ず開始と終了の日付を設定して下さい。"
                        ComMjMsgBox.S_MsgBox(w_Key, "S", 1)
                        w_txtDateEnd(i).Focus()
                        Exit Function

                    End If
                    ' The start box is tested before the end box, so when both are invalid the
                    ' start box gets focus.
                    If MjComStringProc.P_IsDate(Trim(w_txtDateSta(i).Text & Space(1))) = False Then
                        w_Key = "日付に誤りがあります。"
                        ComMjMsgBox.S_MsgBox(w_Key, "S", 1)
                        w_txtDateSta(i).Focus()
                        Exit Function
                    End If
                    If MjComStringProc.P_IsDate(Trim(w_txtDateEnd(i).Text & Space(1))) = False Then
                        w_Key = "日付に誤りがあります。"
                        ComMjMsgBox.S_MsgBox(w_Key, "S", 1)
                        w_txtDateEnd(i).Focus()
                        Exit Function
                    End If
                    ' The order check compares the results of P_DateFormat2 with argument 201
                    ' using ">". Equal start and end values pass.
                    If MjComStringProc.P_DateFormat2(w_txtDateSta(i).Text, 201) > MjComStringProc.P_DateFormat2(w_txtDateEnd(i).Text, 201) Then
                        w_Key = "日付範囲は左側に開始日を右側に終了日を設定して下さい。"
                        ComMjMsgBox.S_MsgBox(w_Key, "S", 1)
                        w_txtDateSta(i).Focus()
                        Exit Function
                    End If
                End If
                ' These reformat lines run for every pair, including pairs with an empty start
                ' box. If a later pair fails, earlier pairs have already been rewritten in their
                ' boxes.
                w_txtDateSta(i).Text = MjComStringProc.P_DateFormat2(w_txtDateSta(i).Text, 0)
                w_txtDateEnd(i).Text = MjComStringProc.P_DateFormat2(w_txtDateEnd(i).Text, 0)

            Next

            ''データNo
            WW_Txt = txtSelIndex
            ' The trimmed text is written back, so the box itself is normalised even if a later
            ' check fails.
            WW_Txt.Text = Trim(WW_Txt.Text & Space(1))
            ' The data number is optional; when the box is empty, all of its checks are skipped.
            If (WW_Txt.Text) <> "" Then
                If (IsNumeric(WW_Txt.Text & Space(1)) = False) Then
                    w_Key = "データNoは数値を設定して下さい。"
                    ComMjMsgBox.S_MsgBox(w_Key, "S", 1)
                    WW_Txt.Focus()
                    Exit Function
                End If

                ' The upper limit is 1,000,000,000 and the lower limit is Integer.MinValue after
                ' truncation. For example, "-3000000000" is rejected, while "999999999.9" passes
                ' and becomes 999999999.
                If (CDbl(WW_Txt.Text) > 1000000000) OrElse (Fix(CDbl(WW_Txt.Text)) < Integer.MinValue) Then
                    w_Key = "入力値が大きすぎます。"
                    ComMjMsgBox.S_MsgBox(w_Key, "S", 1)
                    WW_Txt.Focus()
                    Exit Function
                End If

                ' Fix truncates toward zero before the value is written back as integer text:
                ' "12.7" becomes "12" and "-3.9" becomes "-3". The range check above keeps CInt
                ' from overflowing.
                WW_Txt.Text = CStr(CInt(Fix(WW_Txt.Text)))
            End If

            ' This is reached only after every date pair and the data number have passed.
            P_DataCheck = True ''チェックOK
        End If


    End Function

End Class
