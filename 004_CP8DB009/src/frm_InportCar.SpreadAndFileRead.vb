' Loads a tab-separated, Shift-JIS vehicle data file into the FpSpread1 grid so it can be reviewed
' before import, and marks chassis numbers that repeat. P_GetFileName lets the user pick a file
' and stores its path in ObjStrFileName. P_ReadFile reads that file line by line and uses the
' first line to decide which file field feeds which of the 96 grid columns, recording this in
' ObjIntTblID and ObjBlnYukoCol. It then calls S_SpdInit so column widths and captions follow that
' mapping, and adds one grid row for each later line. The background colours of column 1 carry
' state between steps: P_ReadFile colours chassis numbers that are blank or already in stored
' data, and S_SetDblCodeOnSpread, which must run afterwards, reads those colours to flag repeats
' within the file and count both kinds of duplicate.
Imports System.Text
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports System.Data.OleDb
Partial Public Class frm_InportCar
    Inherits System.Windows.Forms.Form

#Region "メインメソッド"

    ''' <summary>
    ''' Grid column captions by position: index 0 is the read-result column and 1..87 are data
    ''' fields, 88 names in all. S_SpdInit splits this text on commas, so no caption may contain a
    ''' comma, and columns 88..95 fall back to their index number as caption. Index 83 is the image
    ''' folder that P_ReadFile handles specially.
    ''' </summary>
    Private Const CnStrFldNm As String = _
                             "メッセージ," & _
                             "車台番号," & _
                             "関連顧客コード," & _
                             "車名," & _
                             "車種名," & _
                             "自動車種別," & _
                             "用途," & _
                             "自家事業の別," & _
                             "車体形状CD," & _
                             "登録陸運等," & _
                             "登録分類No," & _
                             "登録記号," & _
                             "登録指定No," & _
                             "グレード等," & _
                             "塗色," & _
                             "型式," & _
                             "原動機型式," & _
                             "ドア数," & _
                             "積載量1(Kg)," & _
                             "積載量2(Kg)," & _
                             "車総重量1(Kg)," & _
                             "車総重量2(Kg)," & _
                             "乗車定員1," & _
                             "乗車定員2," & _
                             "車重量(Kg)," & _
                             "前前軸重(Kg)," & _
                             "前後軸重(Kg)," & _
                             "後前軸重(Kg)," & _
                             "後後軸重(Kg)," & _
                             "長(Cm)," & _
                             "幅(Cm)," & _
                             "高(Cm)," & _
                             "燃料種類," & _
                             "初登録年月元号," & _
                             "初登録年," & _
                             "初登録月," & _
                             "登録交付日," & _
                             "車検満了日," & _
                             "型式指定," & _
                             "類別区分," & _
                             "総排気量," & _
                             "排気量単位," & _
                             "変速器," & _
                             "装備品," & _
                             "納車時新-中古区分," & _
                             "販売元," & _
                             "納車日付," & _
                             "納車時走行距離," & _
                             "保証有無," & _
                             "保証月数," & _
                             "保証距離," & _
                             "最終確認走行距離," & _
                             "所有者名," & _
                             "所有者住所," & _
                             "使用者名," & _
                             "使用者住所," & _
                             "使用本拠地," & _
                             "備考欄," & _
                             "任意保種類," & _
                             "任意保車両免責額," & _
                             "任意保車両保険額," & _
                             "任意保車両保険料," & _
                             "任意保限定等種類," & _
                             "任意保対人賠償種類," & _
                             "任意保対人賠償額," & _
                             "任意保対物賠償種類," & _
                             "任意保対物賠償額," & _
                             "任意保搭乗者保険額," & _
                             "任意保料(車両以外)," & _
                             "任意保引受会社," & _
                             "任意保証書番号," & _
                             "任意保開始日," & _
                             "任意保終了日," & _
                             "自賠責引受会社," & _
                             "自賠責証書番号," & _
                             "自賠責開始日," & _
                             "自賠責終了日," & _
                             "保険備考," & _
                             "画像ファイル名1," & _
                             "画像ファイル名2," & _
                             "画像ファイル名3," & _
                             "画像ファイル名4," & _
                             "画像ファイル名5," & _
                             "画像フォルダ," & _
                             "総排気量2," & _
                             "排気量単位2," & _
                             "顧客名," & _
                             "車体形状"

    '読込待ちCol TF
    'テーブル項目名
    'テーブル列配置

    'スプレッドの初期化
    Private Sub S_SpdInit()

        ' Used only to change the font of the style held at (-1, 0): the style info is fetched,
        ' changed and written back as a whole.
        Dim CsFromPt As New FarPoint.Win.Spread.StyleInfo

        Dim IntLoopCounter As Integer
        Dim CsStyle As NamedStyle
        Dim ArStrcsvdatahead() As String
        Dim CtTextType As FarPoint.Win.Spread.CellType.TextCellType

        '列見出し
        ArStrcsvdatahead = CnStrFldNm.Split(","c)

        ' Rebuilds the grid from scratch with 96 columns and no rows, so any rows loaded earlier
        ' are discarded; for that reason P_ReadFile calls this only after the layout line is
        ' mapped and before it adds any data row.
        With FpSpread1
            .ActiveSheet.ColumnCount = 96
            .ActiveSheet.RowCount = 0
            ' Column width decides visibility. The message column is fixed at 150, columns 86 and
            ' 87 at 100 and column 95 at 0. Every other column gets a width only if the loaded
            ' file supplied that field (ObjBlnYukoCol); otherwise its width is 0 and it is hidden
            ' further down.
            For IntLoopCounter = 0 To 95
                Select Case IntLoopCounter
                    Case 0
                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 150)
                    Case 86, 87
                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 100)
                    Case 95
                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 0)
                    Case Else
                        ' P_ReadFile sizes ObjBlnYukoCol to UBound(ObjstrTblHD), so columns past
                        ' that bound have no flag and are collapsed to width 0.
                        If IntLoopCounter <= UBound(ObjBlnYukoCol) Then
                            '列幅指定
                            If ObjBlnYukoCol(IntLoopCounter) = True Then
                                '任意に特殊処理
                                Select Case IntLoopCounter
                                    Case 2
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 70)
                                    Case 3
                                        ' Columns 3, 7–10, 12–14, 32 and 44–51 take their width
                                        ' from ObjCnIntRecUp instead of a literal value.
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, ObjCnIntRecUp)
                                    Case 5
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 60)
                                    Case 6
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 40)
                                    Case 7, 8, 9, 10, 12
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, ObjCnIntRecUp)
                                    Case 11
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 40)
                                    Case 13, 14
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, ObjCnIntRecUp)
                                    Case 17 To 31
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 40)
                                    Case 32
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, ObjCnIntRecUp)
                                    Case 33, 34, 35
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 40)
                                    Case 36, 37
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 70)
                                    Case 38 To 42
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 40)
                                    Case 44, 45
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, ObjCnIntRecUp)
                                    Case 46 To 51
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, ObjCnIntRecUp)
                                    Case 71, 72, 75, 76
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 70)
                                    Case Else
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 100)
                                End Select
                            Else
                                ' The file lacks this field, so the column gets width 0 and the
                                ' pass below hides it.
                                Select Case IntLoopCounter
                                    Case 86 'IntRecUp
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 150)
                                    Case Else
                                        .ActiveSheet.SetColumnWidth(IntLoopCounter, 0)
                                End Select

                            End If
                        Else
                            .ActiveSheet.SetColumnWidth(IntLoopCounter, 0)
                        End If
                End Select
            Next
            '奇数行の青
            .ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan
            '偶数行の白
            .ActiveSheet.AlternatingRows(1).BackColor = Color.White
            ' Blank auto-text leaves only the captions set below; the row height of 50 makes room
            ' for a two-line caption (field name over code).
            .ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ActiveSheet.ColumnHeader.Rows(0).Height = 50

            ' Any column still at width 0 is also made invisible, so its caption disappears with
            ' it.
            For IntLoopCounter = 0 To 95
                '2007-02-14 非表示列はヘッダー名も消す
                If .ActiveSheet.Columns(IntLoopCounter).Width = 0 Then
                    .ActiveSheet.Columns(IntLoopCounter).Visible = False
                End If
            Next

            ' Each caption is the field name from CnStrFldNm and, on a second line, the
            ' ObjstrTblHD code at the same index when there is one. For example, column 1 shows
            ' the chassis-number name over the code that P_ReadFile's messages call M001.
            For IntLoopCounter = 0 To 95
                If IntLoopCounter <= UBound(ArStrcsvdatahead) Then
                    .ActiveSheet.ColumnHeader.Cells(0, IntLoopCounter).Text = ArStrcsvdatahead(IntLoopCounter)
                    If IntLoopCounter <= UBound(ObjstrTblHD) Then
                        .ActiveSheet.ColumnHeader.Cells(0, IntLoopCounter).Text = _
                        .ActiveSheet.ColumnHeader.Cells(0, IntLoopCounter).Text & vbCrLf & ObjstrTblHD(IntLoopCounter)
                    End If
                Else
                    .ActiveSheet.ColumnHeader.Cells(0, IntLoopCounter).Text = CStr(IntLoopCounter)
                End If
            Next
            ' Set after the loop so that the message column always reads as the read-result
            ' column, whatever CnStrFldNm holds at index 0.
            .ActiveSheet.ColumnHeader.Cells(0, 0).Text = "読込結果"

            For IntLoopCounter = 0 To 95
                .ActiveSheet.Columns(IntLoopCounter).VerticalAlignment = CellVerticalAlignment.Center
                .ActiveSheet.Columns(IntLoopCounter).HorizontalAlignment = CellHorizontalAlignment.Left
            Next

            '//2006.10.05 add
            ' 名前付きセルスタイル(Style)の作成
            CsStyle = New NamedStyle("StyleData")
            ' The named style takes the built-in data-area default as its parent and overrides
            ' only the font; the sheet's default style refers to it by name, and it is then
            ' registered in NamedStyles.
            CsStyle.Font = New Font("ＭＳ Ｐゴシック", 9)           '標準フォント
            CsStyle.Parent = "DataAreaDefault"  '親の設定

            ' データ領域に名前付きスタイル(Style)を設定する
            .ActiveSheet.DefaultStyle.Parent = "StyleData"   '標準

            ' 名前付きスタイルの作成
            .NamedStyles.Add(CsStyle)

            '2006.10.05 add end//

            CsFromPt = .ActiveSheet.GetStyleInfo(-1, 0)
            ' Applies a regular 9-point font to the style info at (-1, 0) and stores it back.
            CsFromPt.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
            .ActiveSheet.SetStyleInfo(-1, 0, CsFromPt)

            '行ヘッダー
            .ActiveSheet.RowHeader.Visible = True   '表示
            ' A single read-only, single-line, non-wrapping text cell type is shared by all 96
            ' columns, so loaded values can be viewed in the grid but not edited.
            CtTextType = New TextCellType
            With CtTextType
                .Multiline = False    '複数行
                .WordWrap = False     'ラップ
                .ReadOnly = True   '全体固定
            End With

            For IntLoopCounter = 0 To 95
                .ActiveSheet.Columns(IntLoopCounter).CellType = CtTextType
                .ActiveSheet.Columns(IntLoopCounter).HorizontalAlignment = CellHorizontalAlignment.Left

            Next

            '2006.09.29 start
            '横・行・シートコーナー
            gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
            ' Gradient renderers and silver borders are set for the column header, the row header
            ' and the sheet corner. gc1–gc3 and lBorder1–lBorder3 are form fields and are replaced
            ' on every call.
            .ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
            lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
            .ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

            gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
            .ActiveSheet.RowHeader.Columns(0).Renderer = gc2
            lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
            .ActiveSheet.RowHeader.Columns(0).Border = lBorder2

            gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
            .ActiveSheet.SheetCornerStyle.Renderer = gc3
            lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
            .ActiveSheet.SheetCornerStyle.Border = lBorder3

            'フォントの色前景色の指定
            .ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
            .ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue
            '2006.09.29 end

            '罫線No表示しない
            .ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
            ' Grid lines are turned off in the sheet corner. The five frozen columns set next keep
            ' the message, chassis number, related customer code, car name and model name in view
            ' while scrolling.
            .ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

            '2006.08.02追加
            .ActiveSheet.FrozenColumnCount = 5      'ウィンドウ枠の固定数

            .BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

            '2006.10.05add//
            ' シートの各行を手動では幅を変えられないように設定する
            CType(.ActiveSheet.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
            ' Users can still resize columns; only row height is locked.
            CType(.ActiveSheet.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
            '2006.10.05add end//

        End With
    End Sub

    '******************************************************************************
    '処理概要   : CSVファイルの読込
    '戻り値     : 読込件数
    '備考       : 
    '******************************************************************************
    Private Function P_ReadFile(ByVal InStrFileName As String) As Integer

        ' Returns the number of data rows placed in the grid. It returns 0 when the dictionary
        ' cannot be opened, when the first line fits neither layout, when a required field is
        ' missing, or when the user stops the load. BlnImput stays True until the first line with
        ' at least three fields has been used as the layout line.
        Dim BlnImput As Boolean

        Dim intCustCD As Integer
        Dim strShadaiNO As String
        Dim strKanrenCD As String
        Dim strData As String
        Dim strMsg As String

        Dim IntKotei1 As Integer
        Dim IntKotei2 As Integer
        Dim strBUF As String
        Dim IntColLen As Integer
        '2005.12.02
        Dim strTmp As String

        Dim IntRecCnt As Integer        '件数

        Dim OpenFile As System.IO.StreamReader

        ' Set again for each line; True means the line is loaded as a data row.
        Dim BlnRecordCheckFlg As Boolean

        '2006.01.25追加
        Dim BlnImageCopyFlg As Boolean

        P_ReadFile = 0

        ' The file is decoded as Shift-JIS, and its first line is read before the loop so it can
        ' be tested as the layout line.
        OpenFile = New System.IO.StreamReader(InStrFileName, System.Text.Encoding.GetEncoding("Shift-JIS"))  'ファイルオープン
        strBUF = OpenFile.ReadLine()            'ファイルを１行ずつ読込みセット

        '初期化
        ReDim ObjIntTblID(UBound(ObjstrTblHD))
        ' Both mapping arrays are sized to ObjstrTblHD. ObjIntTblID(k) is the file field index
        ' that feeds grid column k, or -1 for none, and ObjBlnYukoCol(k) marks that the file
        ' supplies column k. S_SpdInit and the row loop both read these arrays.
        ReDim ObjBlnYukoCol(UBound(ObjstrTblHD))

        For IntKotei1 = 0 To UBound(ObjIntTblID)
            ObjBlnYukoCol(IntKotei1) = False
            ObjIntTblID(IntKotei1) = -1
        Next

        ' BlnImageCopyFlg records whether this call opened the PostNo dictionary. The dictionary
        ' is closed on the way out only in that case, so one that was already open stays open.
        BlnImageCopyFlg = False

        'PostNo辞書を開く
        If ComMjOLE.PubBlnOpenModePostNo = False Then
            ' The dictionary is opened here only if it is not already open; if opening fails, the
            ' file is closed and the function leaves with 0.
            If ComMjOLE.P_JetMdbOpenPostNoMDB = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                    "処理を中止します。", "S", 1)
                OpenFile.Close()                                              'ファイルクローズ
                OpenFile.Dispose()                        'オブジェクトの廃棄
                GoTo exit_proc
            Else
                BlnImageCopyFlg = True
            End If
        End If

        IntRecCnt = 0

        '項目が有効かどうかの判定
        Const CnIntColCount As Integer = 0

        ' CnIntColCount is 0, so the layout tests look at fields 0..2 and compare them with codes
        ' 1..3.
        BlnImput = True
        ' ReadLine returns Nothing at end of file. A blank line splits into one field and is
        ' skipped by the field-count test, but like every line it still goes through the progress
        ' and stop handling at the bottom of the loop.
        Do While IsNothing(strBUF) = False

            '可変的に列が変わる場合、最大の列数を配列に設定し
            '初期化時、０行目（ヘッダー行）から見出しを読み取って
            Dim ArStrData() As String = New String(0) {}
            strTmp = strBUF.ToString
            ' Fields are split on tabs, not commas, whatever the file extension. IntColLen is the
            ' upper bound, one less than the field count.
            ArStrData = strTmp.Split(ControlChars.Tab)
            IntColLen = UBound(ArStrData)
            BlnRecordCheckFlg = False
            If IntColLen >= CnIntColCount + 2 Then
                If BlnImput Then
                    ' Header layout: the first three fields must equal ObjstrTblHD(1) to (3).
                    ' After that, every field whose trimmed text equals a code is mapped to that
                    ' code's column, in any order, and fields with unknown text are ignored. The
                    ' header line itself is not loaded as data.
                    If Trim(ArStrData(CnIntColCount) & "") = ObjstrTblHD(CnIntColCount + 1) And _
                        Trim(ArStrData(CnIntColCount + 1) & "") = ObjstrTblHD(CnIntColCount + 2) And _
                        Trim(ArStrData(CnIntColCount + 2) & "") = ObjstrTblHD(CnIntColCount + 3) Then
                        'ヘッダー記号有り１行目から項目表示
                        For IntKotei1 = 0 To UBound(ArStrData)
                            ' The inner loop stops at the first matching code, and a code repeated
                            ' in a later field overwrites the earlier mapping. Example: if field 5
                            ' holds the code stored at ObjstrTblHD(40), then ObjIntTblID(40)
                            ' becomes 5 and column 40 is shown.
                            For IntKotei2 = 0 To UBound(ObjstrTblHD)
                                If Trim(ArStrData(IntKotei1) & "") = ObjstrTblHD(IntKotei2) Then
                                    ObjBlnYukoCol(IntKotei2) = True
                                    ObjIntTblID(IntKotei2) = IntKotei1
                                    '項目発見したらFor戻る
                                    Exit For
                                End If
                            Next
                        Next
                        '
                    Else
                        ' The headerless layout needs at least 83 fields (UBound 82). With fewer,
                        ' the load ends: the file is closed, the dictionary is closed if it was
                        ' opened here, and the user sees a message box, a red label and a tooltip
                        ' describing both layouts.
                        If 82 > UBound(ArStrData) Then
                            ComMjMsgBox.S_MsgBox("取込可能なデータではありません。", "S", 1)
                            lblInfo.Text = "取込可能なデータではありません。"
                            ToolTip1.SetToolTip(Me.lblInfo, "ヘッダー記号有りの場合のM001、M002、M003が順番通り無いか" & vbCrLf & _
                                                "ヘッダー記号無しの場合の必須列数 (" & 83 & "列)が不足しています。")

                            lblInfo.ForeColor = Color.Red
                            OpenFile.Close()                                              'ファイルクローズ
                            OpenFile.Dispose()                        'オブジェクトの廃棄
                            If BlnImageCopyFlg Then
                                'PostNo辞書をクローズ
                                ComMjOLE.S_JetMdbClosePostNoMdb()
                            End If
                            GoTo exit_proc
                        Else
                            'ヘッダー記号無し１行目から項目表示
                            For IntKotei1 = 0 To UBound(ArStrData)
                                ObjBlnYukoCol(IntKotei1 + 1) = True
                                ObjIntTblID(IntKotei1 + 1) = IntKotei1
                            Next
                            '
                            BlnRecordCheckFlg = True
                        End If
                    End If
                    ' Columns 1–3 (chassis number, related customer code, car name) are required.
                    ' Under the header layout any of them can be missing; the load then stops with
                    ' a list of the missing ones and, after the file is closed, returns 0.
                    If ObjIntTblID(1) = -1 Or ObjIntTblID(2) = -1 Or ObjIntTblID(3) = -1 Then
                        strMsg = "下記の必須項目がありません。" & vbCrLf & _
                            "処理を継続できません。" & vbCrLf & vbCrLf


                        If ObjIntTblID(1) = -1 Then
                            strMsg = strMsg & "　車台番号(M001)" & vbCrLf
                        End If
                        If ObjIntTblID(2) = -1 Then
                            strMsg = strMsg & "　関連顧客コード(M002)" & vbCrLf
                        End If
                        If ObjIntTblID(3) = -1 Then
                            strMsg = strMsg & "　車名(M003)" & vbCrLf
                        End If

                        ComMjMsgBox.S_MsgBox(strMsg, "S", 1)


                        Exit Do
                    End If

                    ' The grid is rebuilt only now that the mapping is known, so its column widths
                    ' hide the fields this file lacks.
                    Call S_SpdInit()                                      '初期化

                    BlnImput = False
                Else
                    ' Every qualifying line after the layout line is loaded as a data row.
                    BlnRecordCheckFlg = True
                End If

                '読込
                If BlnRecordCheckFlg Then
                    ' The grid grows by one row for each data line; column 0 starts empty and
                    ' collects messages for that row.
                    IntRecCnt = IntRecCnt + 1
                    FpSpread1.ActiveSheet.RowCount = IntRecCnt

                    FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, 0).Value = ""

                    ' The trimmed chassis number is kept so its blank check below does not depend
                    ' on the loop's current column.
                    strShadaiNO = Trim(ArStrData(ObjIntTblID(1)) & "")
                    strKanrenCD = Trim(ArStrData(ObjIntTblID(2)) & "")

                    ' Columns 0..85 take the trimmed field mapped to them. They get an empty
                    ' string when the column is unmapped or when this line is shorter than the
                    ' mapped index. Columns 86..95 are always written empty here.
                    For IntKotei1 = 0 To 95
                        If IntKotei1 <= 85 Then
                            If Not ObjIntTblID(IntKotei1) = -1 And ObjIntTblID(IntKotei1) <= UBound(ArStrData) Then
                                strData = Trim(ArStrData(ObjIntTblID(IntKotei1)) & "")
                            Else
                                strData = ""
                            End If
                        Else
                            strData = ""
                        End If

                        Select Case IntKotei1
                            Case 1
                                ' The chassis-number background alternates by P_GetGusuKisu on the
                                ' 1-based row count, matching the sheet's alternating row colours.
                                ' A blank number then gets lblCode2Out's colour. A number that
                                ' P_GetTransCustomerCarFrmShadaiBango finds gets lblCode3DblMf's
                                ' colour and a message, and S_SetDblCodeOnSpread reads these
                                ' colours later.
                                If MjComStringProc.P_GetGusuKisu(IntRecCnt.ToString) = True Then
                                    FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, IntKotei1).BackColor = Color.White
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, IntKotei1).BackColor = Color.LightCyan
                                End If

                                FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, IntKotei1).Value = strData
                                If strShadaiNO = "" Then
                                    FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, IntKotei1).BackColor = lblCode2Out.BackColor
                                ElseIf MjComTranslator.P_GetTransCustomerCarFrmShadaiBango(strData, intCustCD) <> -1 Then
                                    '2007-01-23 車台番号から車両IDが取得できたら重複あり
                                    FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, IntKotei1).BackColor = lblCode3DblMf.BackColor
                                    FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, 0).Value = FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, 0).Value & "既存データに同一車台番号有り" & vbCrLf
                                End If
                            Case 2
                                FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, IntKotei1).Value = strData
                            Case 83
                                ' A non-blank image folder is trimmed, cut to its first 125
                                ' characters and given a trailing backslash if it lacks one, so
                                ' the result is at most 126 characters. For example, "C:\pic"
                                ' becomes "C:\pic\", while "C:\pic\" is kept as it is. A blank
                                ' value stays blank.
                                If Trim(strData & "") <> "" Then
                                    '2005.06.03追加(Start) *******
                                    strData = MjComStringProc.P_GetStringLeft(Trim(strData & ""), 125)
                                    '2005.06.03追加(End) *********
                                    If MjComStringProc.P_GetStringRight(strData, 1) <> "\" Then
                                        strData = strData & "\"
                                    End If
                                End If
                                FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, IntKotei1).Value = strData   '文字列型で設定
                            ' Column 0 is not touched here, so messages added to it earlier in the
                            ' row are kept.
                            Case 0
                            Case Else
                                FpSpread1.ActiveSheet.Cells(IntRecCnt - 1, IntKotei1).Value = strData   '文字列型で設定

                        End Select

                    Next

                End If


            End If

            'ProgressBarの表示を更新
            ProgressBar1.Value = IntRecCnt

            ' Yielding on every line lets the stop button set ObjBlnStop and lets the progress bar
            ' repaint; the wait cursor is set again after each yield.
            Application.DoEvents()
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' If the user confirms stopping, the grid is emptied and 0 rows are reported. If the
            ' user declines, the flag is cleared and reading goes on with the next line.
            If ObjBlnStop = True Then
                If ComMjMsgBox.P_MsgYorN("処理を中止しますか？", 1, 1) Then
                    IntRecCnt = 0
                    FpSpread1.ActiveSheet.RowCount = IntRecCnt
                    Exit Do
                Else
                    ObjBlnStop = False
                End If
            End If
            strBUF = OpenFile.ReadLine()            'ファイルを１行ずつ読込みセット

        Loop

            ' Reached on end of file and on the required-field and stop exits: the file is closed,
            ' the dictionary is closed only if this call opened it, and the row count is returned.
            OpenFile.Close()                                              'ファイルクローズ
            OpenFile.Dispose()                        'オブジェクトの破棄

            'ここで辞書を開いた時
            If BlnImageCopyFlg Then
                'PostNo辞書をクローズ
                ComMjOLE.S_JetMdbClosePostNoMdb()
            End If


            P_ReadFile = IntRecCnt
' Early exits jump here past the cleanup, with the return value still 0 and the file already
' closed.
exit_proc:

    End Function

    ''' <summary>
    ''' Shows an open-file dialog whose filter depends on InIntExtMode and stores the chosen path in
    ''' ObjStrFileName. It returns True only when the user confirms; on cancel ObjStrFileName keeps
    ''' its old value.
    ''' </summary>
    Private Function P_GetFileName(ByVal InIntExtMode As Integer) As Boolean

        Dim FileDlg As New System.Windows.Forms.OpenFileDialog()                            '変数としてファイルを開くダイアログを取得

        P_GetFileName = False

        With FileDlg            '開くファイルダイアログのデフォルト設定

            Try
                ' The start folder is ObjStrDefaultDir converted by P_GetPathNameChange. Mode 0 is
                ' checked for existence with Dir, and the mode 1 form is used when it exists. If
                ' it does not exist, or the check throws, the dialog opens at c:\.
                If Dir(MjComStringProc.P_GetPathNameChange(ObjStrDefaultDir, 0), FileAttribute.Directory) <> "" Then
                    .InitialDirectory = MjComStringProc.P_GetPathNameChange(ObjStrDefaultDir, 1)
                Else
                    .InitialDirectory = "c:\"
                End If
            Catch ex As Exception
                System.Diagnostics.Debug.Print(New String(ex.Message.ToCharArray))
                .InitialDirectory = "c:\"
            End Try

            ' Mode 1 shows data files, mode 2 only a file named PostNo.mdb, mode 3 all files first
            ' and mode 4 text files. Any other value, 0 included, adds mdb files to the data
            ' filter.
            Select Case InIntExtMode
                Case 1
                    'データFile読込
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|All files (*.*)|*.*"

                Case 2
                    '変更適用（郵便番号辞書の登録）
                    .Filter = "郵便番号辞書更新ファイル (PostNo.mdb)|PostNo.mdb"
                Case 3      '画像取込
                    '取込まれる元のファイル（全て対応でOK）
                    .Filter = "All files (*.*)|*.*|csv files (*.csv)|*.csv|txt files (*.txt)|*.txt"
                Case 4
                    .Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case Else
                    'データFile読込
                    '2006.03.07追加
                    'レコードCopyのCSV化のため
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"

            End Select

            ' FilterIndex is 1-based, so the first entry of each filter is preselected.
            ' RestoreDirectory puts the process's current directory back after the dialog closes.
            .FilterIndex = 1           ' 表示する最初のファイルの種類のインデックス
            .RestoreDirectory = True   'ダイアログの選択ディレクトリを復元

        End With

        If FileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ObjStrFileName = FileDlg.FileName
            P_GetFileName = True
        End If

    End Function

    ''' <summary>
    ''' Finds rows whose chassis number repeats an earlier row's and marks each with
    ''' lblCode4DblImpData's colour and a message naming the earlier 1-based row. Repeats are
    ''' counted in ObjIntDblIndexCntImpData, and rows already marked as existing in stored data in
    ''' ObjIntDblIndexCnt. It relies on the colours P_ReadFile puts in column 1 and compares every
    ''' pair of rows.
    ''' </summary>
    Private Sub S_SetDblCodeOnSpread()
        Dim IntKotei As Integer
        Dim intKotei2 As Integer

        ObjIntDblIndexCnt = 0
        ObjIntDblIndexCntImpData = 0
        For IntKotei = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ' Only non-blank cells coloured lblCode1Ok or LightCyan can serve as a first
            ' occurrence. Blank rows, existing-data rows and rows already marked as repeats are
            ' skipped, so all later copies are reported against the first row.
            If (FpSpread1.ActiveSheet.Cells(IntKotei, 1).BackColor = lblCode1Ok.BackColor Or _
                FpSpread1.ActiveSheet.Cells(IntKotei, 1).BackColor = Color.LightCyan) And _
                Not Trim(FpSpread1.ActiveSheet.Cells(IntKotei, 1).Value & "") = "" Then
                If IntKotei < FpSpread1.ActiveSheet.RowCount - 1 Then
                    For intKotei2 = IntKotei + 1 To FpSpread1.ActiveSheet.RowCount - 1
                        '↓追加
                        If FpSpread1.ActiveSheet.Cells(IntKotei, 1).Value = FpSpread1.ActiveSheet.Cells(intKotei2, 1).Value And _
                            (FpSpread1.ActiveSheet.Cells(intKotei2, 1).BackColor = lblCode1Ok.BackColor Or _
                            FpSpread1.ActiveSheet.Cells(intKotei2, 1).BackColor = Color.LightCyan) Then
                            FpSpread1.ActiveSheet.Cells(intKotei2, 1).BackColor = lblCode4DblImpData.BackColor
                            ObjIntDblIndexCntImpData = ObjIntDblIndexCntImpData + 1
                            FpSpread1.ActiveSheet.Cells(intKotei2, 0).Value = FpSpread1.ActiveSheet.Cells(intKotei2, 0).Value & "読込データに同一車台番号有り " & IntKotei + 1 & " 行のデータと同一" & vbCrLf
                        End If
                    Next
                End If
            Else
                ' Rows that P_ReadFile gave lblCode3DblMf's colour are counted as duplicates of
                ' stored data.
                If FpSpread1.ActiveSheet.Cells(IntKotei, 1).BackColor = lblCode3DblMf.BackColor Then
                    ObjIntDblIndexCnt = ObjIntDblIndexCnt + 1
                End If
            End If

            ' Yields on every row so stopping works. A confirmed stop empties the grid and ends
            ' the scan, and the counters keep the values they had reached.
            System.Windows.Forms.Application.DoEvents()

            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If ObjBlnStop = True Then
                If ComMjMsgBox.P_MsgYorN("処理を中止しますか？", 1, 1) Then
                    FpSpread1.ActiveSheet.RowCount = 0
                    Exit For
                Else
                    ObjBlnStop = False
                End If
            End If

        Next
    End Sub
#End Region

End Class
