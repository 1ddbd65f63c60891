' Builds the customer list grid on FpSpread1. S_SpdInit sets 83 columns (indexes 0 to 82), then
' their widths, header captions, cell types, sort options and header styling, and empties the
' rows. Widths come either from a saved list filled by P_GetSpreadWidth or from fixed defaults.
' Several default widths depend on characters of PubStrCustomerEntryAreaKbn and on
' GroupBox1.Visible, and every column left at width 0 is then hidden. The Date, Flg and range
' captions are replaced from the arrays ObjStrFldNm2, ObjStrFldNm1 and ObjStrFldNm3, which must
' hold arrays before S_SpdInit runs.
Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column count for the sheet. S_SpdInit sets it to 83, so valid column indexes are 0 to 82;
    ''' the loops below hard-code 1 To 82 rather than reading this value.
    ''' </summary>
    Private ObjIntSpdColMax As Integer
    ''' <summary>
    ''' Gradient header renderers built in S_SpdInit: gc1 paints the column header row, gc2 the row
    ''' header column and gc3 the sheet corner.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    ''' <summary>
    ''' Borders paired with the renderers. With the left, top, right, bottom flags used in
    ''' S_SpdInit, lBorder1 draws only the right edge, lBorder2 only the bottom edge, and lBorder3
    ''' the right and bottom edges.
    ''' </summary>
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
    ''' <summary>
    ''' Caption arrays read from index 1 upward, so index 0 is never used. ObjStrFldNm2 feeds the
    ''' Date columns from 46, ObjStrFldNm1 the Flg columns from 51, and ObjStrFldNm3 the from/to
    ''' pairs from 61. UBound is taken on each array, so none may be Nothing when S_SpdInit runs.
    ''' </summary>
    Private ObjStrFldNm1() As String
    Private ObjStrFldNm2() As String
    Private ObjStrFldNm3() As String

    ' 初期処理
    'スプレッド初期化
    Private Sub S_SpdInit()

        ' Order matters in this routine: widths are set first, and a later pass hides every column
        ' whose width is 0. A width rule below therefore also decides whether the column is shown.
        Dim LngCnt As Integer
        Dim WkStyle As FarPoint.Win.Spread.StyleInfo = New FarPoint.Win.Spread.StyleInfo
        Dim StyleDataAreaDef As FarPoint.Win.Spread.NamedStyle
        Dim CelTypeText3 As FarPoint.Win.Spread.CellType.TextCellType

        Dim BlnReText As Boolean

        Dim blbutton As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim blbutton2 As FarPoint.Win.Spread.CellType.ButtonCellType
        ' Starts with one element. When P_GetSpreadWidth returns True, column widths are read from
        ' this array by column index; when it returns False, the fixed default table below is
        ' used.
        Dim AryStrSpdWidth(0) As String
        BlnReText = P_GetSpreadWidth(AryStrSpdWidth)

        '列数設定
        ObjIntSpdColMax = 83

        ' Setting RowCount to 0 right after this discards any rows already present, so the grid
        ' starts empty.
        FpSpread1.ActiveSheet.ColumnCount = ObjIntSpdColMax

        '行数設定
        FpSpread1.ActiveSheet.RowCount = 0

        '列幅設定
        FpSpread1.ActiveSheet.SetColumnWidth(0, 40)
        ' Column 0 (the select button) always gets width 40 and never reads the saved list;
        ' columns 1 to 82 take either the default table or the saved widths.
        For LngCnt = 1 To 82
            If BlnReText = False Then
                Select Case LngCnt
                    Case 1
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 55)
                    Case 2
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 150)
                    Case 3, 4
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 100)
                    Case 5
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 40)
                    Case 6
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 250)
                    Case 7, 8, 9
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 85)
                    Case 10
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 50)
                    Case 11
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 80)
                    Case 13 ' 支店支社名の処理
                        ' Columns 12 and 13 get a width only when the first character of
                        ' PubStrCustomerEntryAreaKbn is "0". Any other character gives width 0,
                        ' which later hides the column. Characters 0 to 3 are read, so the string
                        ' needs at least four characters.
                        If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 80)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 12
                        If PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 50)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 14
                        ' The second character alone controls column 14.
                        If PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 80)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 15
                        ' The third character controls columns 15 to 18 together: all four show or
                        ' all four are hidden.
                        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 100)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 16
                        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 50)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 17
                        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 150)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 18
                        If PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 100)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 19
                        ' The fourth character controls columns 19 to 22. For example, a value
                        ' whose fourth character is "1" leaves all four at width 0.
                        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 60)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 20
                        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 60)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 21
                        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 60)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 22
                        If PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 60)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 23, 24
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 70)
                    Case 25, 26, 35
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 80)
                    Case 27
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 100)
                    Case 28, 29, 30, 31, 32, 33, 34
                        ' The default table always gives columns 28 to 34 (the split address
                        ' parts) width 0, so they are hidden unless saved widths say otherwise.
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                    Case 36
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 100)
                    Case 37
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 150)
                    Case 38
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 80)
                    Case 39, 40
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 200)
                    Case 41, 42
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 100)
                    Case 43, 44
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 80)
                    Case 45, 77, 82
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                    Case 46 To 50
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 80)
                    Case 51 To 60
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 50)
                    Case 61 To 76
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 80)
                    Case 78
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                    Case 79
                        ' Column 79 gets a width only if GroupBox1 is visible at the moment this
                        ' runs.
                        If GroupBox1.Visible = True Then
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 60)
                        Else
                            FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                        End If
                    Case 80
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 50)
                    Case 81
                        FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 0)
                End Select
            Else
                ' Saved widths are indexed by column number, so element 0 is ignored. Columns past
                ' the array's upper bound get width 10. For example, with an upper bound of 40,
                ' columns 41 to 81 get 10. Int turns each string element into a whole number.
                If LngCnt <= UBound(AryStrSpdWidth) Then
                    FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, Int(AryStrSpdWidth(LngCnt)))
                Else
                    FpSpread1.ActiveSheet.SetColumnWidth(LngCnt, 10)
                End If
            End If
        Next
        ' Forces column 82 back to width 0 after either branch, so it stays hidden even when a
        ' saved width exists for it.
        FpSpread1.ActiveSheet.SetColumnWidth(82, 0)

        ' Rows using the first alternating-row style get a light cyan background.
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        ' ヘッダのテキストを設定
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        ' ヘッダの高さを変更
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Height = 40

        ' 見出し設定
        With FpSpread1.ActiveSheet.ColumnHeader
            ' These captions are defaults. The loops further down replace the Date, Flg and range
            ' captions from the caption arrays.
            .Cells(0, 0).Text = "選択"
            .Cells(0, 1).Text = "CODE"
            .Cells(0, 2).Text = "顧客名"
            .Cells(0, 3).Text = "所属名"
            .Cells(0, 4).Text = "顧客担当者名"
            .Cells(0, 5).Text = "Map"
            .Cells(0, 6).Text = "所在地"
            .Cells(0, 7).Text = "電話"
            .Cells(0, 8).Text = "FAX"
            .Cells(0, 9).Text = "携帯TEL"

            .Cells(0, 10).Text = "担当CD"
            .Cells(0, 11).Text = "担当者"

            .Cells(0, 12).Text = "支CD"
            .Cells(0, 13).Text = "支店支社名"
            .Cells(0, 14).Text = "経理連携CD"

            .Cells(0, 15).Text = "請求区分"
            .Cells(0, 16).Text = "請求先CD"
            .Cells(0, 17).Text = "請求先名"
            ' The NewLine splits this caption over two lines, which the 40-pixel header height set
            ' above leaves room for.
            .Cells(0, 18).Text = "請求先の" & ControlChars.NewLine & "請求区分"

            .Cells(0, 19).Text = "宛名区分"
            .Cells(0, 20).Text = "年賀状"
            .Cells(0, 21).Text = "暑中見舞"
            .Cells(0, 22).Text = "催事案内"
            .Cells(0, 23).Text = "PCメール"
            .Cells(0, 24).Text = "携帯メール"

            .Cells(0, 25).Text = "カナ"
            .Cells(0, 26).Text = "誕生日"
            .Cells(0, 27).Text = "公共団体CD"

            .Cells(0, 28).Text = "郵便番号"
            .Cells(0, 29).Text = "都道府県"
            .Cells(0, 30).Text = "郡市区町村"
            .Cells(0, 31).Text = "町域名"
            .Cells(0, 32).Text = "番地等"
            .Cells(0, 33).Text = "ビル名等"
            .Cells(0, 34).Text = "部屋番号等"
            .Cells(0, 35).Text = "内線"

            .Cells(0, 36).Text = "勤務先"
            .Cells(0, 37).Text = "勤務先所在地"
            .Cells(0, 38).Text = "勤務先電話"
            .Cells(0, 39).Text = "PC_Mail"
            .Cells(0, 40).Text = "携帯Mail"

            .Cells(0, 41).Text = "備考"
            .Cells(0, 42).Text = "社外秘備考"
            .Cells(0, 43).Text = "取引区分"
            .Cells(0, 44).Text = "顧客区分"

            ' Columns 45, 77, 81 and 82 carry blank captions and width 0 in the default table.
            .Cells(0, 45).Text = ""
            .Cells(0, 46).Text = "Date1"
            .Cells(0, 47).Text = "Date2"
            .Cells(0, 48).Text = "Date3"
            .Cells(0, 49).Text = "Date4"
            .Cells(0, 50).Text = "Date5"

            .Cells(0, 51).Text = "Flg01"
            .Cells(0, 52).Text = "Flg02"
            .Cells(0, 53).Text = "Flg03"
            .Cells(0, 54).Text = "Flg04"
            .Cells(0, 55).Text = "Flg05"

            .Cells(0, 56).Text = "Flg06"
            .Cells(0, 57).Text = "Flg07"
            .Cells(0, 58).Text = "Flg08"
            .Cells(0, 59).Text = "Flg09"
            .Cells(0, 60).Text = "Flg10"

            .Cells(0, 61).Text = "範囲自1"
            .Cells(0, 62).Text = "範囲至1"

            .Cells(0, 63).Text = "範囲自2"
            .Cells(0, 64).Text = "範囲至2"

            .Cells(0, 65).Text = "範囲自3"
            .Cells(0, 66).Text = "範囲至3"

            .Cells(0, 67).Text = "範囲自4"
            .Cells(0, 68).Text = "範囲至4"

            .Cells(0, 69).Text = "範囲自5"
            .Cells(0, 70).Text = "範囲至5"

            .Cells(0, 71).Text = "範囲自6"
            .Cells(0, 72).Text = "範囲至6"

            .Cells(0, 73).Text = "範囲自7"
            .Cells(0, 74).Text = "範囲至7"

            .Cells(0, 75).Text = "範囲自8"
            .Cells(0, 76).Text = "範囲至8"

            ' Element n of ObjStrFldNm2 goes to column 45 + n, so element 1 replaces "Date1" at
            ' column 46.
            For LngCnt = 1 To UBound(ObjStrFldNm2)
                .Cells(0, 45 + LngCnt).Text = ObjStrFldNm2(LngCnt)
            Next

            ' Element n of ObjStrFldNm1 goes to column 50 + n, so element 1 replaces "Flg01" at
            ' column 51.
            For LngCnt = 1 To UBound(ObjStrFldNm1)
                .Cells(0, 50 + LngCnt).Text = ObjStrFldNm1(LngCnt)
            Next

            ' Element n becomes a from/to pair at columns 59 + 2n and 60 + 2n, with 自 and 至
            ' appended; for example, n = 3 fills columns 65 and 66. Elements past 8 match no Case
            ' and are ignored.
            For LngCnt = 1 To UBound(ObjStrFldNm3)
                Select Case LngCnt
                    Case 1
                        .Cells(0, 61).Text = ObjStrFldNm3(LngCnt) & "自"
                        .Cells(0, 62).Text = ObjStrFldNm3(LngCnt) & "至"
                    Case 2
                        .Cells(0, 63).Text = ObjStrFldNm3(LngCnt) & "自"
                        .Cells(0, 64).Text = ObjStrFldNm3(LngCnt) & "至"
                    Case 3
                        .Cells(0, 65).Text = ObjStrFldNm3(LngCnt) & "自"
                        .Cells(0, 66).Text = ObjStrFldNm3(LngCnt) & "至"
                    Case 4
                        .Cells(0, 67).Text = ObjStrFldNm3(LngCnt) & "自"
                        .Cells(0, 68).Text = ObjStrFldNm3(LngCnt) & "至"
                    Case 5
                        .Cells(0, 69).Text = ObjStrFldNm3(LngCnt) & "自"
                        .Cells(0, 70).Text = ObjStrFldNm3(LngCnt) & "至"
                    Case 6
                        .Cells(0, 71).Text = ObjStrFldNm3(LngCnt) & "自"
                        .Cells(0, 72).Text = ObjStrFldNm3(LngCnt) & "至"
                    Case 7
                        .Cells(0, 73).Text = ObjStrFldNm3(LngCnt) & "自"
                        .Cells(0, 74).Text = ObjStrFldNm3(LngCnt) & "至"
                    Case 8
                        .Cells(0, 75).Text = ObjStrFldNm3(LngCnt) & "自"
                        .Cells(0, 76).Text = ObjStrFldNm3(LngCnt) & "至"
                End Select
            Next

            .Cells(0, 79).Text = "削除"
            .Cells(0, 80).Text = "締日"

            .Cells(0, 81).Text = ""

            .Cells(0, 77).Text = ""
            .Cells(0, 82).Text = ""
        End With

        ' Data cells get a 9-point font through a chain of styles: the sheet default style's
        ' parent is StyleData, whose parent is the built-in DataAreaDefault.
        StyleDataAreaDef = New FarPoint.Win.Spread.NamedStyle("StyleData")
        StyleDataAreaDef.Font = New Font("ＭＳ Ｐゴシック", 9)
        StyleDataAreaDef.Parent = "DataAreaDefault"

        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(StyleDataAreaDef)

        'フォント
        WkStyle = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        ' WkStyle holds the style of column 0 read just above, where row -1 addresses the column
        ' as a whole. Only its font is changed before it is written back.
        WkStyle.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, WkStyle)

        '行ヘッダー列削除
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        ' Column 0 becomes a button column. The loops below cover only columns 1 to 82, so column
        ' 0 keeps this type and gets no sort setting.
        blbutton = New FarPoint.Win.Spread.CellType.ButtonCellType
        ' （通常の表示文字）
        blbutton.Text = "選択"
        ' 押された時の文字列を指定
        blbutton.TextDown = "選択!"
        blbutton.TextColor = System.Drawing.Color.Blue
        '　行のヘッダーに対し設定を行う場合は、ColumnHeader　を　RowHeader　に
        FpSpread1.ActiveSheet.Columns(0).CellType = blbutton

        ' blbutton2 is assigned only to column 5 in the loop below.
        blbutton2 = New FarPoint.Win.Spread.CellType.ButtonCellType
        blbutton2.Text = "Map"
        blbutton2.TextDown = "Map"
        blbutton2.TextColor = System.Drawing.Color.Green

        ' One read-only, single-line, non-wrapping text cell type instance is shared by every
        ' column the loop below gives it.
        CelTypeText3 = New FarPoint.Win.Spread.CellType.TextCellType
        '文字制限：マルチラインの設定
        CelTypeText3.Multiline = False
        CelTypeText3.WordWrap = False
        CelTypeText3.ReadOnly = True

        ' Shows read-only whole numbers without thousands separators. It is used for columns 1,
        ' 10, 12, 16 and 27, which are also right-aligned.
        Dim ObjCelTypeNumber As New FarPoint.Win.Spread.CellType.NumberCellType
        ObjCelTypeNumber.ReadOnly = True
        ObjCelTypeNumber.DecimalPlaces = 0
        ObjCelTypeNumber.ShowSeparator = False
        ObjCelTypeNumber.Static = True
        ObjCelTypeNumber.WordWrap = False

        ' Picks the cell type and alignment by column index: 5 gets the Map button, the numeric
        ' columns are right-aligned, the two listed groups are centered text, and all others are
        ' left-aligned text.
        For LngCnt = 1 To 82
            Select Case LngCnt
                Case 5
                    FpSpread1.ActiveSheet.Columns(LngCnt).CellType = blbutton2
                Case 1, 10, 12, 16, 27
                    FpSpread1.ActiveSheet.Columns(LngCnt).CellType = ObjCelTypeNumber
                    FpSpread1.ActiveSheet.Columns(LngCnt).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                Case 15, 18, 19, 20, 21, 22, 23, 24, 26, 43, 44, 46, 47, 48, 49, 50, 51, 52
                    FpSpread1.ActiveSheet.Columns(LngCnt).CellType = CelTypeText3
                    FpSpread1.ActiveSheet.Columns(LngCnt).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' Same treatment as the previous Case; the centered columns are only split over
                ' two lists.
                Case 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 79, 80
                    FpSpread1.ActiveSheet.Columns(LngCnt).CellType = CelTypeText3
                    FpSpread1.ActiveSheet.Columns(LngCnt).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns(LngCnt).CellType = CelTypeText3
                    FpSpread1.ActiveSheet.Columns(LngCnt).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            End Select
        Next
        ' Hides every column whose width is 0 after the width pass, whether that width came from
        ' the defaults or the saved list. This pass only sets Visible to False and never back to
        ' True.
        For LngCnt = 1 To 82
            '列幅が0の場合はIsVisible=Falseとする
            If FpSpread1.ActiveSheet.Columns(LngCnt).Width = 0 Then
                FpSpread1.ActiveSheet.Columns(LngCnt).Visible = False
            End If
        Next

        ' Every column from 1 to 82 except the Map button column 5 sorts automatically from its
        ' header and shows a sort indicator.
        For LngCnt = 1 To 82
            If LngCnt <> 5 Then
                FpSpread1.ActiveSheet.Columns(LngCnt).ShowSortIndicator = True
                FpSpread1.ActiveSheet.Columns(LngCnt).AllowAutoSort = True
            End If
        Next

        ' The column header row gets a vertical gradient and a silver border on its right edge.
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1

        Me.lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = Me.lBorder1

        ' The row header column gets a horizontal gradient and a bottom border, although the row
        ' header itself was made invisible above.
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2

        Me.lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = Me.lBorder2

        ' The sheet corner gets its own horizontal gradient, a right-and-bottom border, and below,
        ' no corner gridlines.
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3

        Me.lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = Me.lBorder3

        ' Header text is drawn in royal blue on both the column header and the row header.
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        '列数固定
        FpSpread1.ActiveSheet.FrozenColumnCount = 3

        ' With three frozen columns set just above, columns 0 to 2 (select, CODE, customer name)
        ' stay in place when scrolling sideways.
        FpSpread1.BorderStyle = BorderStyle.Fixed3D

        ' Users may drag column widths but not row heights.
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False

    End Sub

End Class
