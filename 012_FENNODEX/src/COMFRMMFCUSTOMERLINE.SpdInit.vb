' Sets up the customer list grid on this form: FpSpread1's active sheet gets 83 columns (0 to 82),
' header captions, cell types, alignment, sorting and gradient header styling, all inside
' S_SpdInit. Column widths come either from saved widths returned by P_GetSpreadWidth or from a
' fixed per-column table. In that table, some columns are shown or hidden by single characters of
' ComMjVariable.PubStrCustomerEntryAreaKbn and by GroupBox1.Visible. Header captions are first set
' to defaults, then replaced from the three ObjStrFldNm arrays, so those arrays must be assigned
' before S_SpdInit runs. Widths must be set before the step that hides every column whose width is
' 0.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Drawing.Color

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Set to 83 in S_SpdInit, so column indexes run 0 to 82. The loops below use the literal 82
    ''' rather than this field, so a change here alone does not add or remove handled columns.
    ''' </summary>
    Dim ObjIntSpdColMax As Integer  '列数
    ''' <summary>
    ''' The three renderers are kept as fields and assigned to the column header row, the row header
    ''' column and the sheet corner, one each.
    ''' </summary>
    Dim gc1 As GradientHeaderRenderer
    Dim gc2 As GradientHeaderRenderer
    Dim gc3 As GradientHeaderRenderer
    ''' <summary>
    ''' Border objects paired with gc1, gc2 and gc3 for the same three header areas.
    ''' </summary>
    Dim lBorder1 As LineBorder
    Dim lBorder2 As LineBorder
    Dim lBorder3 As LineBorder

    ''' <summary>
    ''' Read from index 1 upward, and index 0 is never used. Index r renames column 50+r, the Flg01
    ''' to Flg10 captions.
    ''' </summary>
    Dim ObjStrFldNm1 As String()    'Mfカスタムフィールド名称
    ''' <summary>
    ''' Index r renames column 45+r, the Date1 to Date5 captions. Index 0 is ignored.
    ''' </summary>
    Dim ObjStrFldNm2 As String()    'Coカスタムフィールド名称
    ''' <summary>
    ''' Index r (1 to 8) renames the column pair 59+2r and 60+2r, with "自" and "至" appended. Indexes
    ''' above 8 are ignored.
    ''' </summary>
    Dim ObjStrFldNm3 As String()    'MF範囲自至フィールド名称

    '------------------------------
    '　クラス初期起動処理　　　　 
    '------------------------------
    Private Sub S_SpdInit()

        '------------------------
        '　ローカル変数定義　　　 
        '------------------------
        'スプレッド列幅
        Dim BlnSprWidth As Boolean                          'スプレッドの幅を取得できるかのフラグ
        ' Starts with one element. After the call, UBound of whatever array it holds decides how
        ' many columns take a saved width.
        Dim StrSprWidthAry(0) As String                     'スプレッドの幅の配列

        Dim styInfo As New StyleInfo
        Dim r As Integer
        Dim NS1 As NamedStyle

        '----------------------------
        '　スプレッド列幅取得処理　　
        '-------------------------------------
        BlnSprWidth = P_GetSpreadWidth(StrSprWidthAry)

        '----------------------
        '　ローカル変数定義　　 
        '------------------------------------------
        ObjIntSpdColMax = 83            '仮の列数
        '--------------------
        '　スプレッド設定　　 
        '------------------------------------------------'
        With FpSpread1.ActiveSheet
            ' The column count is set first so every SetColumnWidth and Columns(r) call below has
            ' a column to address.
            .ColumnCount = ObjIntSpdColMax
            ' Any existing rows are dropped, so the sheet starts empty each time it is
            ' initialised.
            .RowCount = 0

            '選択
            .SetColumnWidth(0, 40)

            ' Column 0, the select button, was fixed at 40 above, so only columns 1 to 82 go
            ' through the saved-width or default-width choice.
            For r = 1 To 82
                If BlnSprWidth Then
                    ' Saved widths are indexed by column number. For example, if the saved array's
                    ' UBound is 50, columns 1 to 50 take their stored widths and columns 51 to 82
                    ' get 10.
                    If r <= UBound(StrSprWidthAry) Then
                        ' Int drops the fraction before CInt, so a stored "80.6" gives width 80. A
                        ' non-numeric entry makes the conversion raise an exception. Saved widths
                        ' skip the Kbn and GroupBox checks, so a saved 0 still hides a column
                        ' later.
                        .SetColumnWidth(r, CInt(Int(StrSprWidthAry(r))))
                    Else
                        .SetColumnWidth(r, 10)
                    End If
                Else
                    ' Default widths apply only when no saved widths were obtained. A width of 0
                    ' here means the column is hidden by the loop further down.
                    Select Case r

                        '============================================================================================== 
                            'CODE
                        Case 1
                            .SetColumnWidth(r, 55)

                            '顧客名
                        Case 2
                            .SetColumnWidth(r, 150)

                            '所属名
                        Case 3 To 4
                            .SetColumnWidth(r, 100)

                            'Map
                        Case 5
                            .SetColumnWidth(r, 40)

                            '住所
                        Case 6
                            .SetColumnWidth(r, 250)

                            '電話～
                        Case 7 To 9
                            .SetColumnWidth(r, 85)

                        Case 10 '担当CD
                            .SetColumnWidth(r, 50)

                        Case 11 '担当者
                            .SetColumnWidth(r, 80)

                        ' Select Case matches by value, so listing 13 before 12 changes nothing.
                        ' Character 0 of PubStrCustomerEntryAreaKbn being "0" shows both branch
                        ' columns (12 and 13); any other character hides them.
                        Case 13 '支店名
                                ''「所属カスタム(支店)」
                                ''「所属カスタム(支社)」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
                                .SetColumnWidth(r, 80)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 12 '支CD
                            '「所属カスタム(支店)」
                            '「所属カスタム(支社)」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(0, 1) = "0" Then
                                .SetColumnWidth(r, 50)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        ' Character 1 alone controls column 14.
                        Case 14 '経理連携CD
                            '「追加(請求区分登録機能)」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(1, 1) = "0" Then
                                .SetColumnWidth(r, 80)
                            Else
                                .SetColumnWidth(r, 0)

                            End If

                        ' Character 2 controls columns 15 to 18 together. With a value such as
                        ' "0010", all four get width 0 and are hidden, while columns 12 to 14 and
                        ' 19 to 22 stay visible.
                        Case 15 '請求区分
                            '「追加(請求区分登録機能)」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                                .SetColumnWidth(r, 100)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 16 '請求先CD
                            '「追加(請求区分登録機能)」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                                .SetColumnWidth(r, 50)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 17 '請求先名
                            '「追加(請求区分登録機能)」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                                .SetColumnWidth(r, 150)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 18 '請求先の請求区分
                            '「追加(請求区分登録機能)」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(2, 1) = "0" Then
                                .SetColumnWidth(r, 100)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        ' Character 3 controls columns 19 to 22 together in the same way.
                        Case 19 '宛名
                            ''「宛名区分」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                                .SetColumnWidth(r, 60)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 20 '季節挨拶
                            ''「年賀状」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                                .SetColumnWidth(r, 60)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 21 '暑中見舞
                            ''「暑中見舞い」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                                .SetColumnWidth(r, 60)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 22 '催事案内
                            ''「催事案内」
                            If ComMjVariable.PubStrCustomerEntryAreaKbn.Substring(3, 1) = "0" Then
                                .SetColumnWidth(r, 60)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 23 To 24 'ネットGR
                            .SetColumnWidth(r, 70)

                        Case 25 To 26, 35 'カナ～誕生日
                            .SetColumnWidth(r, 80)

                        Case 27 '公共団
                            .SetColumnWidth(r, 100)

                        ' Columns 28 to 34, the split address parts, always get width 0 in the
                        ' default table, so they are hidden unless saved widths give them a size.
                        Case 28 To 34 '住環境用
                            .SetColumnWidth(r, 0)

                        Case 36 '勤務先
                            .SetColumnWidth(r, 100)

                        Case 37 '勤務先所在地
                            .SetColumnWidth(r, 150)

                        Case 38 '勤務TEL
                            .SetColumnWidth(r, 80)

                        Case 39 'PCメール
                            .SetColumnWidth(r, 200)

                        Case 40 '携帯メール
                            .SetColumnWidth(r, 200)

                        Case 41 '備考
                            .SetColumnWidth(r, 100)

                        Case 42 '社外秘備考
                            .SetColumnWidth(r, 100)

                        Case 43 '取引区分
                            .SetColumnWidth(r, 80)

                        Case 44 '顧客区分
                            .SetColumnWidth(r, 80)

                        ' Columns 45, 77 and 82 hold values with blank captions and are always
                        ' hidden in the default table.
                        Case 45, 77, 82     '顧客CD(内部保持)
                            .SetColumnWidth(r, 0)

                        Case 46 To 50 ' Ｄａｔｅ1～5
                            .SetColumnWidth(r, 80)

                        Case 51 To 60 ' フラグ01～10 
                            .SetColumnWidth(r, 50)

                        Case 61 To 76 ' 範囲自至 
                            .SetColumnWidth(r, 80)

                        ' Column 78 gets no caption anywhere and is kept hidden.
                        Case 78
                            .SetColumnWidth(r, 0)

                        Case 79 '削除
                            ' GroupBox1.Visible is read when this runs, so the delete column's
                            ' visibility follows the group box only if its visibility is set
                            ' before S_SpdInit is called.
                            If GroupBox1.Visible Then
                                .SetColumnWidth(r, 60)
                            Else
                                .SetColumnWidth(r, 0)
                            End If

                        Case 80 '締日
                            .SetColumnWidth(r, 50)

                        ' Column 81 also has a blank caption and is hidden.
                        Case 81
                            .SetColumnWidth(r, 0)
                    End Select
                End If
            Next
            ' Applied after the loop so column 82 ends at width 0, and therefore hidden, even when
            ' saved widths gave it a size.
            .SetColumnWidth(82, 0)
        End With

        ' The second block fills captions, styles and cell types on the same active sheet.
        With FpSpread1.ActiveSheet
            '交互表示色
            .AlternatingRows(0).BackColor = Color.LightCyan

            '見出し設定
            .ColumnHeader.AutoText = HeaderAutoText.Blank

            ' Height 40 leaves room for the two-line caption on column 18.
            .ColumnHeader.Rows(0).Height = 40

            .ColumnHeader.Cells(0, 0).Text = "選択"
            .ColumnHeader.Cells(0, 1).Text = "CODE"
            .ColumnHeader.Cells(0, 2).Text = "顧客名"
            .ColumnHeader.Cells(0, 3).Text = "所属名"
            .ColumnHeader.Cells(0, 4).Text = "顧客担当者名"
            .ColumnHeader.Cells(0, 5).Text = "Map"
            .ColumnHeader.Cells(0, 6).Text = "所在地"
            .ColumnHeader.Cells(0, 7).Text = "電話"
            .ColumnHeader.Cells(0, 8).Text = "FAX"
            .ColumnHeader.Cells(0, 9).Text = "携帯TEL"
            .ColumnHeader.Cells(0, 10).Text = "担当CD"
            .ColumnHeader.Cells(0, 11).Text = "担当者"
            .ColumnHeader.Cells(0, 12).Text = "支CD"
            .ColumnHeader.Cells(0, 13).Text = "支店支社名"
            .ColumnHeader.Cells(0, 14).Text = "経理連携CD"
            .ColumnHeader.Cells(0, 15).Text = "請求区分"
            .ColumnHeader.Cells(0, 16).Text = "請求先CD"
            .ColumnHeader.Cells(0, 17).Text = "請求先名"
            ' The CR LF pair splits this caption over two lines in the header.
            .ColumnHeader.Cells(0, 18).Text = "請求先の" & ChrW(13) & ChrW(10) & "請求区分"
            .ColumnHeader.Cells(0, 19).Text = "宛名区分"
            .ColumnHeader.Cells(0, 20).Text = "年賀状"
            .ColumnHeader.Cells(0, 21).Text = "暑中見舞"
            .ColumnHeader.Cells(0, 22).Text = "催事案内"
            .ColumnHeader.Cells(0, 23).Text = "PCメール"
            .ColumnHeader.Cells(0, 24).Text = "携帯メール"
            .ColumnHeader.Cells(0, 25).Text = "カナ"
            .ColumnHeader.Cells(0, 26).Text = "誕生日"
            .ColumnHeader.Cells(0, 27).Text = "公共団体CD"
            .ColumnHeader.Cells(0, 28).Text = "郵便番号"
            .ColumnHeader.Cells(0, 29).Text = "都道府県"
            .ColumnHeader.Cells(0, 30).Text = "郡市区町村"
            .ColumnHeader.Cells(0, 31).Text = "町域名"
            .ColumnHeader.Cells(0, 32).Text = "番地等"
            .ColumnHeader.Cells(0, 33).Text = "ビル名等"
            .ColumnHeader.Cells(0, 34).Text = "部屋番号等"
            .ColumnHeader.Cells(0, 35).Text = "内線"
            .ColumnHeader.Cells(0, 36).Text = "勤務先"
            .ColumnHeader.Cells(0, 37).Text = "勤務先所在地"
            .ColumnHeader.Cells(0, 38).Text = "勤務先電話"
            .ColumnHeader.Cells(0, 39).Text = "PC_Mail"
            .ColumnHeader.Cells(0, 40).Text = "携帯Mail"
            .ColumnHeader.Cells(0, 41).Text = "備考"
            .ColumnHeader.Cells(0, 42).Text = "社外秘備考"
            .ColumnHeader.Cells(0, 43).Text = "取引区分"
            .ColumnHeader.Cells(0, 44).Text = "顧客区分"
            ' Left blank because column 45 is an internal, hidden column.
            .ColumnHeader.Cells(0, 45).Text = "" '顧客CD(内部保持)
            ' The Date, Flg and 範囲 captions below are defaults. The ObjStrFldNm loops that follow
            ' replace them wherever the arrays have entries.
            .ColumnHeader.Cells(0, 46).Text = "Date1"
            .ColumnHeader.Cells(0, 47).Text = "Date2"
            .ColumnHeader.Cells(0, 48).Text = "Date3"
            .ColumnHeader.Cells(0, 49).Text = "Date4"
            .ColumnHeader.Cells(0, 50).Text = "Date5"
            .ColumnHeader.Cells(0, 51).Text = "Flg01"
            .ColumnHeader.Cells(0, 52).Text = "Flg02"
            .ColumnHeader.Cells(0, 53).Text = "Flg03"
            .ColumnHeader.Cells(0, 54).Text = "Flg04"
            .ColumnHeader.Cells(0, 55).Text = "Flg05"
            .ColumnHeader.Cells(0, 56).Text = "Flg06"
            .ColumnHeader.Cells(0, 57).Text = "Flg07"
            .ColumnHeader.Cells(0, 58).Text = "Flg08"
            .ColumnHeader.Cells(0, 59).Text = "Flg09"
            .ColumnHeader.Cells(0, 60).Text = "Flg10"
            .ColumnHeader.Cells(0, 61).Text = "範囲自1"
            .ColumnHeader.Cells(0, 62).Text = "範囲至1"
            .ColumnHeader.Cells(0, 63).Text = "範囲自2"
            .ColumnHeader.Cells(0, 64).Text = "範囲至2"
            .ColumnHeader.Cells(0, 65).Text = "範囲自3"
            .ColumnHeader.Cells(0, 66).Text = "範囲至3"
            .ColumnHeader.Cells(0, 67).Text = "範囲自4"
            .ColumnHeader.Cells(0, 68).Text = "範囲至4"
            .ColumnHeader.Cells(0, 69).Text = "範囲自5"
            .ColumnHeader.Cells(0, 70).Text = "範囲至5"
            .ColumnHeader.Cells(0, 71).Text = "範囲自6"
            .ColumnHeader.Cells(0, 72).Text = "範囲至6"
            .ColumnHeader.Cells(0, 73).Text = "範囲自7"
            .ColumnHeader.Cells(0, 74).Text = "範囲至7"
            .ColumnHeader.Cells(0, 75).Text = "範囲自8"
            .ColumnHeader.Cells(0, 76).Text = "範囲至8"

            '顧客区分オプション
            For r = 1 To UBound(ObjStrFldNm2)
                ' Index r goes to column 45+r. For example, index 1 renames column 46 (Date1) and
                ' index 5 renames column 50 (Date5).
                .ColumnHeader.Cells(0, 45 + r).Text = ObjStrFldNm2(r)
            Next r
            For r = 1 To UBound(ObjStrFldNm1)
                ' Index r goes to column 50+r, so index 1 renames Flg01 at column 51 and index 10
                ' renames Flg10 at column 60.
                .ColumnHeader.Cells(0, 50 + r).Text = ObjStrFldNm1(r)
            Next r

            For r = 1 To UBound(ObjStrFldNm3)
                ' Each range name fills a "from" and "to" column pair. For example, r = 3 writes
                ' name & "自" to column 65 and name & "至" to column 66. An r above 8 matches no
                ' case and is skipped.
                Select Case r
                    Case 1
                        .ColumnHeader.Cells(0, 61).Text = ObjStrFldNm3(r) & "自"
                        .ColumnHeader.Cells(0, 62).Text = ObjStrFldNm3(r) & "至"
                    Case 2
                        .ColumnHeader.Cells(0, 63).Text = ObjStrFldNm3(r) & "自"
                        .ColumnHeader.Cells(0, 64).Text = ObjStrFldNm3(r) & "至"
                    Case 3
                        .ColumnHeader.Cells(0, 65).Text = ObjStrFldNm3(r) & "自"
                        .ColumnHeader.Cells(0, 66).Text = ObjStrFldNm3(r) & "至"
                    Case 4
                        .ColumnHeader.Cells(0, 67).Text = ObjStrFldNm3(r) & "自"
                        .ColumnHeader.Cells(0, 68).Text = ObjStrFldNm3(r) & "至"
                    Case 5
                        .ColumnHeader.Cells(0, 69).Text = ObjStrFldNm3(r) & "自"
                        .ColumnHeader.Cells(0, 70).Text = ObjStrFldNm3(r) & "至"
                    Case 6
                        .ColumnHeader.Cells(0, 71).Text = ObjStrFldNm3(r) & "自"
                        .ColumnHeader.Cells(0, 72).Text = ObjStrFldNm3(r) & "至"
                    Case 7
                        .ColumnHeader.Cells(0, 73).Text = ObjStrFldNm3(r) & "自"
                        .ColumnHeader.Cells(0, 74).Text = ObjStrFldNm3(r) & "至"
                    Case 8
                        .ColumnHeader.Cells(0, 75).Text = ObjStrFldNm3(r) & "自"
                        .ColumnHeader.Cells(0, 76).Text = ObjStrFldNm3(r) & "至"
                End Select
            Next r

            ' These fixed captions are written after the custom-name loops, so those loops cannot
            ' overwrite them.
            .ColumnHeader.Cells(0, 79).Text = "削除"
            .ColumnHeader.Cells(0, 80).Text = "締日"
            .ColumnHeader.Cells(0, 81).Text = ""
            .ColumnHeader.Cells(0, 77).Text = ""
            .ColumnHeader.Cells(0, 82).Text = ""

            'データ列ｽﾀｲﾙ設定
            NS1 = New NamedStyle("StyleData")
            ' The named style links to its parent and to the sheet default by name strings.
            ' "StyleData" in DefaultStyle.Parent must match the name given to NS1.
            NS1.Font = New Font("ＭＳ Ｐゴシック", 9)
            NS1.Parent = "DataAreaDefault"
            .DefaultStyle.Parent = "StyleData"
            ' Registering NS1 on the spread makes the name "StyleData" resolvable for the sheet's
            ' default style.
            FpSpread1.NamedStyles.Add(NS1)

            'データ列ﾌｫﾝﾄ設定
            styInfo = .GetStyleInfo(-1, 0)
            ' Row index -1 addresses column 0 as a whole, so the select button column gets the
            ' same 9-point font as the data style.
            styInfo.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
            .SetStyleInfo(-1, 0, styInfo)

            ' The row header is hidden. The gradient and border assigned to it further down only
            ' take effect if it is shown again.
            .RowHeader.Visible = False
            '===============

            '選択ボタン列
            Dim btnType As New ButtonCellType
            btnType.Text = "選択"
            btnType.TextDown = "選択!"
            btnType.TextColor = Blue
            ' Column 0 becomes a button on every row. Its pressed-state text differs from the
            ' normal text.
            .Columns(0).CellType = btnType

            'Map列
            Dim btnType2 As New ButtonCellType
            ' Set up here but assigned to column 5 inside the cell type loop below.
            btnType2.Text = "Map"
            btnType2.TextDown = "Map"
            btnType2.TextColor = Green

            'その他の列
            Dim txtType As New TextCellType
            ' One TextCellType instance is shared by every text column, so changing its properties
            ' affects all of them at once.
            txtType.Multiline = False
            txtType.WordWrap = False
            txtType.ReadOnly = True

            Dim numType As New NumberCellType
            ' Static display with no decimals and no separator shows a code such as 1234 as "1234"
            ' rather than "1,234".
            numType.ReadOnly = True '表示専用（読み取り専用）を設定(データ列分)
            numType.DecimalPlaces = 0
            numType.ShowSeparator = False
            numType.Static = True
            numType.WordWrap = False


            For r = 1 To 82

                ' Columns 1, 10, 12, 16 and 27 are numeric and right-aligned, the listed flag,
                ' date, range and short code columns are centred text, and all other columns are
                ' left-aligned text. Column 0 keeps its button type because the loop starts at 1.
                Select Case r
                    Case 5
                        .Columns(5).CellType = btnType2
                    Case 1, 10, 12, 16, 27
                        .Columns(r).CellType = numType
                        .Columns(r).HorizontalAlignment = CellHorizontalAlignment.Right
                    Case 15, 18 To 24, 26, 43, 44, 46 To 60, 61 To 76, 79, 80
                        .Columns(r).CellType = txtType
                        .Columns(r).HorizontalAlignment = CellHorizontalAlignment.Center
                    Case Else
                        '「文字列」'「数値」'「日付」
                        .Columns(r).CellType = txtType
                        .Columns(r).HorizontalAlignment = CellHorizontalAlignment.Left
                End Select
            Next r

            For r = 1 To 82
                'Width = 0の場合は非表示
                If .Columns(r).Width = 0 Then
                    .Columns(r).Visible = False
                End If
            Next

            For r = 1 To 82
                ' Column 5, the Map button, is left out so it gets no sort indicator and no
                ' automatic sorting.
                If Not (r = 5) Then
                    .Columns(r).ShowSortIndicator = True
                    .Columns(r).AllowAutoSort = True
                End If
            Next r

            'グラデーション
            gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
            ' A vertical gradient is applied to the column header row.
            FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
            ' The four Boolean flags choose which sides of the header cells get the 1-pixel silver
            ' line.
            lBorder1 = New LineBorder(Color.Silver, 1, False, False, True, False)
            FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1


            'グラデーション
            gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            ' A horizontal gradient is used for the row header column. It only shows if the row
            ' header is made visible.
            FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
            lBorder2 = New LineBorder(Color.Silver, 1, False, False, False, True)
            FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

            'グラデーション
            gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            ' The top-left corner cell gets its own renderer and border so it matches the two
            ' headers next to it.
            FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
            lBorder3 = New LineBorder(Color.Silver, 1, False, False, True, True)
            FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

            'フォントカラー
            FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = RoyalBlue
            ' Both header areas use the same text colour, matching the shared gradient colours.
            FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = RoyalBlue

            'グリッド色(上左)
            FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New GridLine(GridLineType.None)
            ' Corner grid lines are turned off so only the corner border drawn by lBorder3 shows
            ' there.
            FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New GridLine(GridLineType.None)
            'フリーズ
            FpSpread1.ActiveSheet.FrozenColumnCount = 3
            'Borderをつける(つけない場合　BorderStyle.None)
            FpSpread1.BorderStyle = BorderStyle.Fixed3D
            ' Users may drag column widths.
            FpSpread1.ActiveSheet.Columns.Default.Resizable = True

            '行の高さ変更不可
            FpSpread1.ActiveSheet.Rows.Default.Resizable = False

        End With

    End Sub

End Class
