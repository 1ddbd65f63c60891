' Sets up the FpSpread1 grid on the customer import form as an empty, view-only sheet of 91 text
' columns. Each column's width and visibility come from the form's ObjBlnYukoCol flags, and its
' header text joins a fixed label with the matching ObjstrTblHD entry. The method also applies a
' font, alternating row colours, gradient header renderers with borders, and a fixed row height.
' The renderers and borders are stored in the form's gc1–gc3 and lBorder1–3 fields, so they stay
' reachable after setup.
Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frm_InportCust
	Inherits System.Windows.Forms.Form

    Private Sub S_SpdInit()

        Dim Gstyle As New FarPoint.Win.Spread.StyleInfo
        ' Fixed header labels, split on commas and matched to columns by position; any column past
        ' the last label shows its index number instead.
        Dim StrTblHD As String = "顧客CD,取引区分,顧客区分,顧客名,顧客かな,顧客所属,顧客担当者,誕生日,市町村CD,郵便番号,都道府県名,郡市区町村名,町域名,番地等,ビル名,部屋番号,電話番号,内線番号,携帯電話番号,FAX番号,勤務先名,勤務先所在地,勤務先電話番号,PCメール,携帯メール,PCメール出力区分,携帯メール出力区分,宛名出力区分,年賀状出力区分,暑中見舞出力区分,催事案内出力区分,備考,社内備考,担当者コード,担当者名,自由設定日付1,自由設定日付2,自由設定日付3,自由設定日付4,自由設定日付5,自由設定CB1,自由設定CB2,自由設定CB3,自由設定CB4,自由設定CB5,自由設定CB6,自由設定CB7,自由設定CB8,自由設定CB9,自由設定CB10,日付範囲自1,日付範囲至1,日付範囲自2,日付範囲至2,日付範囲自3,日付範囲至3,日付範囲自4,日付範囲至4,日付範囲自5,日付範囲至5,日付範囲自6,日付範囲至6,日付範囲自7,日付範囲至7,日付範囲自8,日付範囲至8,日付範囲自9,日付範囲至9,日付範囲自10,日付範囲至10,請求区分,経理連携CD,請求先CD,一括請求の場合の締日付,既定支払方法,画像ファイル1,画像ファイル2,画像ファイル3,画像ファイル4,画像ファイル5,見積書日付出力区分,請求書日付出力区分,納品書日付出力区分,本支店区分"
        Dim ii As Integer
        Dim NmsY As FarPoint.Win.Spread.NamedStyle
        Dim aryStrTblHD() As String
        Dim celTX As FarPoint.Win.Spread.CellType.TextCellType

        aryStrTblHD = StrTblHD.Split(",")

        'SPREAD初期表示
        FpSpread1.ActiveSheet.ColumnCount = 91
        ' Zero rows, so the grid starts empty and only the column layout is defined here.
        FpSpread1.ActiveSheet.RowCount = 0

        For ii = 0 To 90
            ' Flags past the end of ObjBlnYukoCol mean width 0; for example, if the flag array
            ' ends at index 50, columns 51–90 are collapsed.
            If ii <= UBound(ObjBlnYukoCol) Then
                If ObjBlnYukoCol(ii) = True Then
                    FpSpread1.ActiveSheet.SetColumnWidth(ii, 100)
                Else
                    ' Columns 8 to 15 stay at width 100 even when their flag is False, but only
                    ' while they fall inside the flag array.
                    If ii = 8 Or ii = 9 Or ii = 10 Or ii = 11 Or ii = 12 Or ii = 13 Or ii = 14 Or ii = 15 Then
                        FpSpread1.ActiveSheet.SetColumnWidth(ii, 100)
                    Else
                        FpSpread1.ActiveSheet.SetColumnWidth(ii, 0)
                    End If
                End If
            Else
                FpSpread1.ActiveSheet.SetColumnWidth(ii, 0)
            End If
        Next

        ' Only the first alternating-row style is set, so rows in that slot are tinted LightCyan
        ' and the others keep the default colour.
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = System.Drawing.Color.LightCyan

        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        ' A height of 30 leaves room for the two-line header text built below.
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Height = 30

        For ii = 0 To 90 '列の幅が0の時、非表示にする（データバインド時に、列の幅が変わる為）
            If FpSpread1.ActiveSheet.Columns(ii).Width = 0 Then
                ' Columns with width 0 are also marked invisible, so they stay hidden if data
                ' binding later resizes them.
                FpSpread1.ActiveSheet.Columns(ii).Visible = False
            End If
        Next

        For ii = 0 To 90
            If ii <= UBound(aryStrTblHD) Then
                ' Label on the first line and the ObjstrTblHD entry on the second; ObjstrTblHD
                ' must have at least as many elements as there are labels, or indexing fails.
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ii).Text = aryStrTblHD(ii) & ControlChars.CrLf & ObjstrTblHD(ii)
            Else
                FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ii).Text = CStr(ii)
            End If
        Next

        For ii = 0 To 90
            FpSpread1.ActiveSheet.Columns(ii).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            FpSpread1.ActiveSheet.Columns(ii).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left


        Next

        '■実行
        NmsY = New FarPoint.Win.Spread.NamedStyle("StyleData") '任意の名前
        NmsY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
        ' The style inherits from DataAreaDefault and overrides only the font, so other data-area
        ' settings come from the parent.
        NmsY.Parent = "DataAreaDefault"

        ' The sheet default points to the style by name, and the style is registered just below.
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"

        FpSpread1.NamedStyles.Add(NmsY)

        '列見出し（先頭行）、行見出し（先頭列）値設定---------------------
        Gstyle = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        Gstyle.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        ' The changed StyleInfo is written back, because editing the retrieved copy alone does not
        ' update the sheet.
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, Gstyle)

        '行識別子 非表示
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        '各項目　読み取り専用設定
        celTX = New FarPoint.Win.Spread.CellType.TextCellType
        celTX.Multiline = False
        celTX.WordWrap = False
        ' One shared read-only, single-line cell type is applied to every column, so no cell can
        ' be edited from the grid.
        celTX.ReadOnly = True

        For ii = 0 To 90
            FpSpread1.ActiveSheet.Columns(ii).CellType = celTX
            ' Left alignment is set again here, after the cell type is assigned.
            FpSpread1.ActiveSheet.Columns(ii).HorizontalAlignment = CellHorizontalAlignment.Left '★項目の文字位置
        Next

        '---------------ここから-------------

        '列見出し 背景色変更(上段)　4/22　追加
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1

        ' Silver 1-pixel line on the right edge only (left, top, right, bottom flags), giving
        ' separators between header cells.
        lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        '行見出し 背景色設定　4/22　追加
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2

        ' Bottom edge only, separating row header cells vertically.
        lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        '角 背景色設定  4/22　追加
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3

        ' Right and bottom edges, so the corner lines up with both header borders.
        lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3
        '----------------------------------

        'FORECまま
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue '列見出し
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue '行見出し

        'ヘッダー区切り線
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None) '縦
        ' Grid lines in the sheet corner are removed, so only the gradient and border set above
        ' outline it.
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None) '横

        '固定列
        FpSpread1.ActiveSheet.FrozenColumnCount = 4

        'FARPOINT SPREADの外枠を設定
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '外枠設定 END

        '列幅は変更可
        CType(FpSpread1.ActiveSheet.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        '行幅は固定
        CType(FpSpread1.ActiveSheet.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
    End Sub


End Class
