' Shows the active car names from TblMfCarName in a grid and works in one of two modes chosen by
' PubIntCtrl001. When it is 1, the grid is read-only and has a select button column; choosing a
' row stores its name in PubStrSelectIndex1 and closes the form. In any other mode the names and
' order numbers can be edited, and a spare blank row is always kept at the bottom. When the form
' closes, P_DataCheck validates the grid, then P_Update compares each row with the hidden columns
' holding its loaded values and key, and writes inserts, updates and soft deletes in one
' transaction. Load must finish (ObjFirstFlg back to False) before closing triggers that save
' path.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Drawing.Color

Public Class ComFrmShameiLine

    '================================================================================
    ' Spread用列挙
    '================================================================================
    Enum ObjSpd
        ''' <summary>
        ''' Members are zero-based column indexes of the sheet. The last three columns are hidden
        ''' and keep the name, order and record key as loaded, so P_DataCheck and P_Update can tell
        ''' what the user changed in each row.
        ''' </summary>
        Sel_Btn = 0             ' 選択
        Name_Txt                ' 車名
        Sort_Num                ' 並び
        Name_Txt_Old            ' 旧値（車名）
        Sort_Num_Old            ' 旧値（並び）
        CarNameKey              ' 車名キー
    End Enum

    '== 最小値定義 ==
    Dim ObjIntMinWidth As Integer
    ''' <summary>
    ''' Minimum form size in pixels, computed in Load from 410 by 440 scaled by PubDblAdjustFactor,
    ''' and enforced again on every Resize.
    ''' </summary>
    Dim ObjIntMinHeight As Integer
    ''' <summary>
    ''' True only while Load runs, so any Close issued from inside Load skips the validation and
    ''' save in FormClosing.
    ''' </summary>
    Dim ObjFirstFlg As Boolean				    ' 初期処理済フラグ


    '== 固定値定義 ==
    Private Const ObjSpdColMax As Integer = 6                   ' 列数
    ''' <summary>
    ''' Header renderers and borders are built once in S_SpdInit and assigned to the column header
    ''' row, the row header column and the sheet corner.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder


    '== オブジェクト定義 ==
    Dim ObjBlnDbMyOpen As Boolean				' データベースオープンフラグ


    '****************************************************************************************************
    '   終了処理                                                                              ver2
    '
    '****************************************************************************************************
    Private Sub ComFrmShameiLine_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' The data database is closed only when Load opened it itself; a connection the caller
        ' already had open is left for the caller.
        If ObjBlnDbMyOpen = True Then

            '== データベースＣＬＯＳＥ ==
            ComMjOLE.S_JetMdbCloseDataMdb()
        End If

        '== オブジェクトの後始末 ==
        Me.Dispose()
    End Sub

    '****************************************************************************************************
    '   Form-Close時処理
    '
    '****************************************************************************************************
    Private Sub ComFrmShameiLine_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' During Load (open error, or empty list in selection mode) the form closes without
        ' checking or saving anything.
        If ObjFirstFlg = True Then Exit Sub                         ' 初期処理時は抜け

        '編集モード時
        If PubIntCtrl001 <> 1 Then
            ' In edit mode a failed check cancels the close so the user can fix the cells marked
            ' red. A passing check saves; a failed save only shows a message and the form still
            ' closes.
            If P_DataCheck() = False Then
                eventArgs.Cancel = True
                Exit Sub
            Else
                '更新処理
                If P_Update() = False Then
                    '更新失敗時
                    S_MsgBox("車名設定に失敗しました。", "S", 1)
                End If
            End If
        End If

    End Sub

    '****************************************************************************************************
    '   初期処理
    '
    '****************************************************************************************************

    Private Sub ComFrmShameiLine_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim WW_DB_Status As Boolean			    ' データベース処理ステータス

        ObjFirstFlg = True                                          ' 初期処理済フラグ(False=未処理 True=処理済)
        ' With KeyPreview on, the form's KeyDown sees keys pressed while the grid has focus, which
        ' the Enter and F12 handling relies on.
        Me.KeyPreview = True                                        ' キープレビュー有効

        ObjBlnDbMyOpen = False				' データベースオープンフラグ


        '**********************************************
        ' データベースＯＰＥＮ（呼び元がOPENしていない場合だけ）
        '**********************************************

        If ComMjOLE.PubBlnOpenModeData = False Then
            ' The database is opened here only when the caller has not opened it; ObjBlnDbMyOpen
            ' then tells FormClosed to close it again.
            WW_DB_Status = ComMjOLE.P_JetMdbOpenDataMDB()
            If WW_DB_Status = False Then
                ' Exit Sub after Close keeps the rest of Load away from the grid, and FormClosing
                ' ignores this close because ObjFirstFlg is still True.
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Me.Close()
                Exit Sub
            End If
            ObjBlnDbMyOpen = True
        End If

        '== 解像度のアジャスト例 ==

        '== 最小値定義 ==
        ObjIntMinWidth = 410 * PubDblAdjustFactor
        ' The result is stored in an Integer, so the scaled value is rounded; with a factor of 1.5
        ' the minimum is 615 by 660.
        ObjIntMinHeight = 440 * PubDblAdjustFactor

        '== 初期サイズ ==
        Me.Width = ObjIntMinWidth               ' 幅
        Me.Height = ObjIntMinHeight             ' 高さ

        '** 初期処理 **
        Me.Text = MjComFileCtrl.P_GetVersion(0)                     ' バージョン

        ' Must run before P_FormSet, because it sets the column count, resets the row count to
        ' zero and installs the cell types that the loaded values go into.
        S_SpdInit()						                            ' Spreadの初期化

        '== データ取得 ==
        If P_FormSet() = 0 Then
            ' With no records, selection mode closes since there is nothing to choose. Edit mode
            ' stays open so names can be typed into the blank row added below.
            S_MsgBox("登録データは０件です。", "I", 1)
            If PubIntCtrl001 = 1 Then
                Me.Close()
            End If
        End If

        ' ソートフラグON
        FpSpread1.ActiveSheet.Columns(ObjSpd.Name_Txt).AllowAutoSort = True
        ' Clicking the name or order header sorts the rows. P_Update reads every row on its own,
        ' so the row order does not affect what is saved.
        FpSpread1.ActiveSheet.Columns(ObjSpd.Sort_Num).AllowAutoSort = True


        ' In selection mode focus starts on the first row's button column, so pressing Enter at
        ' once selects that row through KeyDown.
        If PubIntCtrl001 = 1 Then
            Me.lblInfo.Text = "選択ボタンをクリックして下さい。"
            FpSpread1.Focus()
            FpSpread1.ActiveSheet.ActiveRowIndex = 0
            FpSpread1.ActiveSheet.ActiveColumnIndex = ObjSpd.Sel_Btn
        Else
            Me.lblInfo.Text = "削除：全車種を削除してから名称を空白にする"
            ' Edit mode appends one blank row at index RowCount, after the loaded rows, as the
            ' entry point for a new name.
            S_SpdAddRow(FpSpread1.ActiveSheet.RowCount)					' 行追加
            FpSpread1.EditModePermanent = True				' 常時編集モード（最後のポイントを消すには、これが必要）
            FpSpread1.EditModeReplace = True                    ' 常に上書きするのは、VSが修正因
            FpSpread1.SetCursor(FarPoint.Win.Spread.CursorType.Arrow, System.Windows.Forms.Cursors.Hand)	' 参照状態
            FpSpread1.Focus()
            FpSpread1.ActiveSheet.ActiveRowIndex = 0
            FpSpread1.ActiveSheet.ActiveColumnIndex = ObjSpd.Name_Txt
        End If

        ObjFirstFlg = False                                         ' 初期処理済フラグ（処理済）
    End Sub

    '****************************************************************************************************
    '   キーイベント
    '
    '****************************************************************************************************

    Private Sub ComFrmShameiLine_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim CtrlFlg As Short
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 leaves only the modifier bits: Shift gives 1, Control 2, Alt
        ' 4, and combinations add up. Any modifier makes this nonzero.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Control alone counts here; Ctrl plus Shift falls to the branch below with Shift
        ' nonzero.
        If eventArgs.Modifiers = System.Windows.Forms.Keys.Control Then
            CtrlFlg = 1
        Else
            CtrlFlg = 0
        End If

        If CtrlFlg = 0 Then

            If Shift = 0 Then

                Select Case KeyCode

                    Case System.Windows.Forms.Keys.Return
                        ' Enterで選択
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                        ' Enter selects only when the grid itself is the active control and the
                        ' active cell is in the button column, with at least one row present.
                        If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub
                        If FpSpread1.ActiveSheet.ActiveColumn.Index = ObjSpd.Sel_Btn Then
                            If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                            End If
                        End If

                    ' Function keys with empty cases are deliberately ignored.
                    Case System.Windows.Forms.Keys.F1

                    Case System.Windows.Forms.Keys.F2

                    Case System.Windows.Forms.Keys.F3

                    Case System.Windows.Forms.Keys.F4

                    Case System.Windows.Forms.Keys.F5

                    Case System.Windows.Forms.Keys.F6

                    Case System.Windows.Forms.Keys.F7

                    Case System.Windows.Forms.Keys.F8

                    Case System.Windows.Forms.Keys.F9

                    Case System.Windows.Forms.Keys.F10
                        S_CmdF10KeyRun()

                    Case System.Windows.Forms.Keys.F11

                    Case System.Windows.Forms.Keys.F12
                        ' CmdExit is passed as the sender so that CmdBtn_Click's name match treats
                        ' F12 exactly like the Exit button, including the save on close in edit
                        ' mode.
                        CmdBtn_Click(CmdExit, eventArgs)

                End Select

            Else

                Select Case KeyCode

                    Case System.Windows.Forms.Keys.F1

                    Case System.Windows.Forms.Keys.F2

                    Case System.Windows.Forms.Keys.F3

                    Case System.Windows.Forms.Keys.F4

                    Case System.Windows.Forms.Keys.F5

                    Case System.Windows.Forms.Keys.F6

                End Select

            End If

        Else

            ' Every Ctrl-modified function key has an empty case, so none of them does anything.
            Select Case KeyCode

                Case System.Windows.Forms.Keys.F11

                Case System.Windows.Forms.Keys.F12

                Case System.Windows.Forms.Keys.F1

                Case System.Windows.Forms.Keys.F2

                Case System.Windows.Forms.Keys.F3

                Case System.Windows.Forms.Keys.F4

                Case System.Windows.Forms.Keys.F5

                Case System.Windows.Forms.Keys.F6

                Case System.Windows.Forms.Keys.F7

                Case System.Windows.Forms.Keys.F8

                Case System.Windows.Forms.Keys.F9

                Case System.Windows.Forms.Keys.F10

            End Select

        End If

    End Sub

    '****************************************************************************************************
    '   Resizeイベント処理
    '
    '****************************************************************************************************
    Private Sub ComFrmShameiLine_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Errors from any size assignment are skipped so the remaining controls are still
        ' positioned.
        On Error Resume Next
        '== 最小要の大きさに ==
        If Me.Width < ObjIntMinWidth Then
            ' Setting Width or Height raises Resize again; the nested call finds the size already
            ' at the minimum and only lays out the controls.
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If

        '== 各コントロール位置ＳＩＺＥ変更 ==
        FpSpread1.Width = Me.Width - (30 * PubDblAdjustFactor)
        ' Controls are placed relative to the form size; at factor 1.0 and height 440, the grid is
        ' 350 high, the label sits at 380 and the Exit button at 370.
        FpSpread1.Height = Me.Height - (90 * PubDblAdjustFactor)
        lblInfo.Top = Me.Height - (60 * PubDblAdjustFactor)
        CmdExit.Top = Me.Height - (70 * PubDblAdjustFactor)

        On Error GoTo 0
    End Sub

    '****************************************************************************************************
    '   Click イベント（ボタンコマンド）
    '
    '   [  機能  ]  ボタンコマンドClick共通処理
    '   [ 戻り値 ]  
    '   [ 備  考 ]  
    '
    '****************************************************************************************************

    Private Sub CmdBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click

        ' Dispatches on the sender's Name, so any caller must pass the button itself as the
        ' sender, as the F12 key handler does.
        Select Case DirectCast(eventSender, Button).Name

            Case CmdExit.Name						' ・・・・・・・・・ 終了
                ' Close runs FormClosing, which in edit mode validates and saves before the form
                ' is allowed to close.
                Me.Close()

        End Select

    End Sub

    '****************************************************************************************************
    '   SpBtnClick イベント（Spread内のボタン）
    '
    '   [  機能  ]  Spread内のボタンClick共通処理
    '   [ 戻り値 ]  
    '   [ 備  考 ]  
    '
    '****************************************************************************************************

    Private Sub FpSpread1_ButtonClicked(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked

        ' 選択時
        If PubIntCtrl001 = 1 Then
            ' Only selection mode reacts to the button; the row check ignores clicks that do not
            ' belong to a data row.
            If eventArgs.Column = ObjSpd.Sel_Btn And eventArgs.Row >= 0 Then
                S_Selected(eventArgs.Row)
            End If
        End If

    End Sub

    '****************************************************************************************************
    '   EditModeOnイベント                                                           
    '   [  機能  ]  Spread Edit Modeイベント
    '
    '****************************************************************************************************
    Private Sub FpSpread1_EditModeOn(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FpSpread1.EditModeOn
        Dim WW_RowIndex As Integer           ' カレント行保持
        Dim WW_ColIndex As Integer           ' カレント列保持

        WW_RowIndex = FpSpread1.ActiveSheet.ActiveRowIndex
        WW_ColIndex = FpSpread1.ActiveSheet.ActiveColumnIndex

        ' In edit mode the IME is switched on for the name column and disabled for the numeric
        ' order column each time a cell enters edit mode.
        If PubIntCtrl001 <> 1 Then
            Select Case WW_ColIndex
                Case ObjSpd.Name_Txt
                    FpSpread1.EditingControl.ImeMode = System.Windows.Forms.ImeMode.On
                Case ObjSpd.Sort_Num
                    FpSpread1.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Disable
            End Select

            ' 行追加
            If FpSpread1.ActiveSheet.RowCount - 1 = WW_RowIndex Then
                S_SpdAddRow(FpSpread1.ActiveSheet.RowCount)
            End If
            Exit Sub
        End If
    End Sub

    '****************************************************************************************************
    '   LeaveCell イベント（Spread）
    '
    '   [  機能  ]  カーソルが移動する前に発生するイベント
    '   [ 戻り値 ]  
    '   [ 備  考 ]  
    '
    '****************************************************************************************************

    Private Sub FpSpread1_LeaveCell(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpSpread1.LeaveCell

        ' 並びフォーマットを合わせる
        If eventArgs.Column = ObjSpd.Sort_Num Then
            ' Adding a space and then trimming turns an empty cell into "" before the test. A
            ' numeric entry is reformatted with the "00000" pattern, matching how P_FormSet stores
            ' loaded values; anything else, including a blank, becomes "99999".
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(eventArgs.Row, ObjSpd.Sort_Num).Value & Space(1))) = True Then
                FpSpread1.ActiveSheet.Cells(eventArgs.Row, ObjSpd.Sort_Num).Value = _
                P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(eventArgs.Row, ObjSpd.Sort_Num).Value & Space(1)), "00000")
            Else
                FpSpread1.ActiveSheet.Cells(eventArgs.Row, ObjSpd.Sort_Num).Value = "99999"
            End If
        End If

    End Sub

    '****************************************************************************************************
    '   F10押下処理                                                                            ver2
    '
    '****************************************************************************************************
    Private Sub S_CmdF10KeyRun()

    End Sub

    '****************************************************************************************************
    '   フォームメソッド                                                           
    '   [  機能  ]  キー入力処理（オーバーライド）
    '
    '****************************************************************************************************
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True marks F10 as handled here, so the form's KeyDown does not receive it and
        ' the default F10 menu activation does not run.
        If keyData = System.Windows.Forms.Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    '****************************************************************************************************
    '   選択処理                                                                            ver2
    '
    '****************************************************************************************************
    Private Sub S_Selected(ByVal InIntRow As Integer)

        ' The chosen name goes into the shared PubStrSelectIndex1 for the caller to read after the
        ' form closes; in selection mode FormClosing does no check or save.
        PubStrSelectIndex1 = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Name_Txt).Value

        Me.Close()

    End Sub

    '****************************************************************************************************
    '   Spread行追加
    '
    '****************************************************************************************************
    Private Sub S_SpdAddRow(ByVal InIntRow)
        ' Rows are inserted at the given index (callers pass RowCount, so the row is appended).
        ' Each old-value column is copied from the value just set, so an untouched new row
        ' compares equal in P_Update and causes no database change.
        FpSpread1.ActiveSheet.AddRows(InIntRow, 1)
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Name_Txt).Value = StrConv(Space(1), VbStrConv.Wide)
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Name_Txt_Old).Value = FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Name_Txt).Value
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Sort_Num).Value = "99999"
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Sort_Num_Old).Value = FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Sort_Num).Value
        ' Key "0" marks a row that did not come from the table.
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.CarNameKey).Value = "0"	' キー

    End Sub

    '****************************************************************************************************
    '   Spread初期設定処理
    '
    '****************************************************************************************************
    Private Sub S_SpdInit()
        Dim typ As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim WW_StyleInfo As New FarPoint.Win.Spread.StyleInfo
        Dim t As FarPoint.Win.Spread.CellType.TextCellType

        With FpSpread1.Sheets(0)

            ' Six columns and zero rows; P_FormSet grows the row count as records are read.
            .ColumnCount = ObjSpdColMax
            .RowCount = 0

            'チェックの処理
            If PubIntCtrl001 = 1 Then
                ' The select button column is 50 wide only in selection mode; edit mode collapses
                ' it to zero and also locks and hides it further down.
                .SetColumnWidth(ObjSpd.Sel_Btn, 50)
            Else
                .SetColumnWidth(ObjSpd.Sel_Btn, 0)
            End If

            .SetColumnWidth(ObjSpd.Name_Txt, 250)
            .SetColumnWidth(ObjSpd.Sort_Num, 50)
            ' Width zero together with Visible False below keeps the old-value and key columns out
            ' of view while they still travel with each row.
            .SetColumnWidth(ObjSpd.Name_Txt_Old, 0)
            .SetColumnWidth(ObjSpd.Sort_Num_Old, 0)
            .SetColumnWidth(ObjSpd.CarNameKey, 0)

            '１行ごとに背景色を変える
            .AlternatingRows(0).BackColor = LightCyan

            'ヘッダー文字設定
            .ColumnHeader.AutoText = HeaderAutoText.Blank
            .ColumnHeader.Cells(0, ObjSpd.Sel_Btn).Text = "選択"
            .ColumnHeader.Cells(0, ObjSpd.Name_Txt).Text = "車名"
            .ColumnHeader.Cells(0, ObjSpd.Sort_Num).Text = "並び"

            '文字列エディタにスタイルを指定
            Dim style1 As New NamedStyle("StyleData")                   ' スタイル   ' フォント設定
            style1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10)
            style1.Parent = "DataAreaDefault"                           ' スタイル継承指定 
            ' The sheet's default style inherits from StyleData, which itself inherits
            ' DataAreaDefault, so data cells get the 10-point font and keep the other default
            ' settings.
            FpSpread1.Sheets(0).DefaultStyle.Parent = "StyleData"
            FpSpread1.NamedStyles.Add(style1)                           ' スタイル追加

            ' Row index -1 addresses the whole column, so the button font applies to every row of
            ' the select column.
            WW_StyleInfo = FpSpread1.ActiveSheet.GetStyleInfo(-1, ObjSpd.Sel_Btn)
            WW_StyleInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10, FontStyle.Regular)
            FpSpread1.ActiveSheet.SetStyleInfo(-1, ObjSpd.Sel_Btn, WW_StyleInfo)

            ' 行ヘッダの非表示
            FpSpread1.Sheets(0).RowHeader.Visible = False

            'セルタイプボタン設定
            typ = New FarPoint.Win.Spread.CellType.ButtonCellType()

            'ボタン表示文字
            typ.Text = "選択"
            typ.TextDown = "選択!"

            .Columns(ObjSpd.Sel_Btn).CellType = typ

            'チェックの処理
            If PubIntCtrl001 <> 1 Then
                .Columns(ObjSpd.Sel_Btn).Locked = True
                .Columns(ObjSpd.Sel_Btn).Visible = False
            End If

            'テキスト型の設定
            t = New FarPoint.Win.Spread.CellType.TextCellType()
            t.Multiline = False
            t.WordWrap = False
            ' MaxLength 30 here matches the 30-character limit that P_DataCheck enforces again on
            ' the trimmed value.
            t.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIme           'IME入力指定
            If PubIntCtrl001 = 1 Then
                t.ReadOnly = True
            End If
            t.MaxLength = 30                                                            ' 文字数制限
            .Columns(ObjSpd.Name_Txt).CellType = t
            If PubIntCtrl001 = 1 Then
                .Columns(ObjSpd.Name_Txt).Locked = True
            End If

            Dim t2 As FarPoint.Win.Spread.CellType.TextCellType
            t2 = New FarPoint.Win.Spread.CellType.TextCellType()
            t2.Multiline = False
            t2.WordWrap = False
            ' Numeric entry with at most 5 characters keeps the order within 0 to 99999, the range
            ' named in P_DataCheck's message.
            t2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric        '数字のみ
            t2.MaxLength = 5                                                            ' 文字数制限
            If PubIntCtrl001 = 1 Then
                t2.ReadOnly = True
            End If
            .Columns(ObjSpd.Sort_Num).CellType = t2
            .Columns(ObjSpd.Sort_Num).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            If PubIntCtrl001 = 1 Then
                .Columns(ObjSpd.Sort_Num).Locked = True
            End If

            Dim t3 As FarPoint.Win.Spread.CellType.TextCellType
            t3 = New FarPoint.Win.Spread.CellType.TextCellType()
            t3.Multiline = False
            t3.WordWrap = False
            t3.ReadOnly = True
            .Columns(ObjSpd.Name_Txt_Old).CellType = t3
            .Columns(ObjSpd.Name_Txt_Old).Locked = True
            .Columns(ObjSpd.Name_Txt_Old).Visible = False

            ' The same t2 instance serves the hidden old-order column, and t3 serves both the
            ' hidden old-name and key columns; they are locked and hidden so only code writes
            ' them.
            .Columns(ObjSpd.Sort_Num_Old).CellType = t2
            .Columns(ObjSpd.Sort_Num_Old).Locked = True
            .Columns(ObjSpd.Sort_Num_Old).Visible = False

            .Columns(ObjSpd.CarNameKey).CellType = t3
            .Columns(ObjSpd.CarNameKey).Locked = True
            .Columns(ObjSpd.CarNameKey).Visible = False

        End With

        ' 罫線
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
                SystemColors.ControlDark, _
                SystemColors.ControlLightLight, _
                Color.FromArgb(255, 80, 0), _
                Color.FromArgb(255, 200, 0), _
                Drawing2D.LinearGradientMode.Vertical)

        ' The gradient and border styling below is visual only and has no effect on the data
        ' logic.
        FpSpread1.Sheets(0).ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New FarPoint.Win.LineBorder( _
                Color.Silver, 1, False, False, True, False)

        FpSpread1.Sheets(0).ColumnHeader.Rows(0).Border = lBorder1

        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
                SystemColors.ControlDark, _
                SystemColors.ControlLightLight, _
                Color.FromArgb(255, 80, 0), _
                Color.FromArgb(255, 200, 0), _
                Drawing2D.LinearGradientMode.Horizontal)

        FpSpread1.Sheets(0).RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder( _
                Color.Silver, 1, False, False, False, True)

        FpSpread1.Sheets(0).RowHeader.Columns(0).Border = lBorder2

        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
                SystemColors.ControlDark, _
                SystemColors.ControlLightLight, _
                Color.FromArgb(255, 80, 0), _
                Color.FromArgb(255, 200, 0), _
                Drawing2D.LinearGradientMode.Horizontal)

        FpSpread1.Sheets(0).SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder( _
                Color.Silver, 1, False, False, True, True)

        FpSpread1.Sheets(0).SheetCornerStyle.Border = lBorder3

        ' 文字色
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        ' グリッド罫線制御
        FpSpread1.Sheets(0).SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.Sheets(0).SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        ' Spread自体の凹ませる罫線
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        ' Users cannot drag column widths, so the zero-width hidden columns cannot be widened into
        ' view.
        FpSpread1.Sheets(0).Columns.Default.Resizable = False
        FpSpread1.Sheets(0).Rows.Default.Resizable = False

    End Sub

    '****************************************************************************************************
    '   画面構成処理
    '
    '****************************************************************************************************

    Private Function P_FormSet() As Integer
        Dim OraDB_Command As OleDbCommand
        Dim OraDB_DbReader As OleDbDataReader
        Dim WW_SpCnt As Integer
        Dim WW_Return As Integer
        Dim WW_SqlTxt As String
        Dim WW_SqlTxt1 As String
        Dim WW_SqlTxt2 As String
        Dim WW_SqlTxt3 As String
        Dim WW_SqlWhere As String

        WW_Return = 0

        'SQL文の作成　車名データ
        WW_SqlTxt1 = "SELECT * "
        WW_SqlTxt2 = "FROM TblMfCarName "
        WW_SqlWhere = "Where(DeleteFlg= '0') "
        WW_SqlTxt3 = "ORDER BY "
        WW_SqlTxt3 = WW_SqlTxt3 & "TblMfCarName.SortId, "
        WW_SqlTxt3 = WW_SqlTxt3 & "TblMfCarName.CarName "
        ' The full statement is "SELECT * FROM TblMfCarName Where(DeleteFlg= '0') ORDER BY
        ' TblMfCarName.SortId, TblMfCarName.CarName ", which returns only records not flagged as
        ' deleted, ordered by sort number and then name.
        WW_SqlTxt = WW_SqlTxt1 & WW_SqlTxt2 & WW_SqlWhere & WW_SqlTxt3

        OraDB_Command = New OleDbCommand(WW_SqlTxt, PubCnDat)
        ' The query runs on the shared connection PubCnDat outside the Try, so an error opening
        ' the reader is not caught by this method.
        OraDB_DbReader = OraDB_Command.ExecuteReader()

        Try

            WW_SpCnt = 0
            ' レコードセットから値を取り出し
            FpSpread1.Sheets(0).RowCount = WW_SpCnt

            ' Each record adds one row and fills row WW_SpCnt - 1. Name and order are written to
            ' both the visible and the old-value columns, so unchanged rows compare equal when
            ' saved.
            Do Until OraDB_DbReader.Read() = False

                WW_SpCnt = WW_SpCnt + 1
                FpSpread1.Sheets(0).RowCount = WW_SpCnt
                FpSpread1.Sheets(0).Cells((WW_SpCnt - 1), ObjSpd.Name_Txt).Value = OraDB_DbReader("CarName").ToString() & ""
                FpSpread1.Sheets(0).Cells((WW_SpCnt - 1), ObjSpd.Name_Txt_Old).Value = OraDB_DbReader("CarName").ToString() & ""
                FpSpread1.Sheets(0).Cells((WW_SpCnt - 1), ObjSpd.Sort_Num).Value = P_NumFormatVB(OraDB_DbReader("SortId").ToString() & "", "00000")
                FpSpread1.Sheets(0).Cells((WW_SpCnt - 1), ObjSpd.Sort_Num_Old).Value = P_NumFormatVB(OraDB_DbReader("SortId").ToString() & "", "00000")
                FpSpread1.Sheets(0).Cells((WW_SpCnt - 1), ObjSpd.CarNameKey).Value = OraDB_DbReader("CarNameKey").ToString() & ""
            Loop

        Catch ex As Exception
            ' On a read error the rows loaded so far stay in the grid and their count is still
            ' returned.
            S_MsgBox(ex.Message.ToString() & vbCrLf & "P_FormSet", "S", 1)
        End Try

        ' 処理件数設定
        WW_Return = WW_SpCnt

        OraDB_DbReader.Close()
        OraDB_Command.Dispose()

        Return WW_Return

    End Function

    '****************************************************************************************************
    '   　　データの入力チェック
    '
    '   [ 戻り値]   true:正常  false:異常
    '****************************************************************************************************
    Private Function P_DataCheck() As Boolean
        Dim WW_RowCnt1 As Integer				' 行カウント
        Dim WW_RowCnt2 As Integer				' 行カウント
        Dim W_TxtZan1 As String
        Dim WW_ErrMapIndex As Integer           ' 並びエラー件数
        Dim WW_ErrMapIndex2 As Integer          ' 文字数エラー件数
        Dim WW_ErrMapJuhuk As Integer           ' 重複件数
        Dim DeleteCount As Integer

        Dim WW_CheckMessage As String	        ' メッセージ編集用
        Dim WW_CheckMessage3 As String          ' メッセージ編集用

        Dim WW_ItmData() As String              ' 名称(入力内容）
        Dim WW_WheLst As String                 ' 件数取得用WHERE文
        Dim WW_ItmCount As Integer              ' 配列カウント

        '-------------------------------------------------------------
        'エラーが発生し正常に処理が終了しなかった場合を想定し、
        'P_DataCheckの返り値にFalseを設定
        '-------------------------------------------------------------
        P_DataCheck = False

        W_TxtZan1 = ""
        WW_ErrMapIndex = 0
        WW_ErrMapIndex2 = 0
        DeleteCount = 0

        ' 配列の初期化
        WW_ItmCount = 0
        ' Slot 0 of WW_ItmData is scratch space for the duplicate check; collected names start at
        ' index 1.
        ReDim WW_ItmData(WW_ItmCount)

        '======================================================================
        ' 点検
        '======================================================================
        For WW_RowCnt1 = 0 To FpSpread1.ActiveSheet.RowCount - 1

            ' Colors are reset first so red marks from an earlier failed attempt disappear once
            ' the cell is corrected.
            FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt).BackColor = White        ' 車名色戻す
            FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Sort_Num).BackColor = White        ' 並び色戻す

            ' 車名が入力されている場合
            If Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt).Value & Space(1)) <> "" Then

                ' 車名長い時
                If Len(Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt).Value & Space(1))) > 30 Then
                    ' A name over 30 characters is counted as an error and left out of the
                    ' duplicate list.
                    WW_ErrMapIndex2 = WW_ErrMapIndex2 + 1                                               ' エラー件数UP
                    FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt).BackColor = Red
                Else

                    WW_ItmCount = WW_ItmCount + 1
                    ReDim Preserve WW_ItmData(WW_ItmCount)
                    WW_ItmData(WW_ItmCount) = Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt).Value & Space(1))

                End If

                ' 並びが数値出ない時
                If IsNumeric(Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Sort_Num).Value & Space(1))) = False Then
                    ' This test only runs for rows that have a name, so a blank row with a bad
                    ' order is not reported.
                    WW_ErrMapIndex = WW_ErrMapIndex + 1                                                 ' エラー件数UP
                    FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Sort_Num).BackColor = Red
                End If

            Else
                ' 車名が入力されていない場合
                If Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt_Old).Value & Space(1)) <> "" Then

                    '車名削除対象ならば、関連車種データが存在するなら刈り取り処理
                    WW_WheLst = "WHERE(CarName='" & Replace(Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt_Old).Value & Space(1)), "'", "''") & "') AND (DeleteFlg='0') "
                    ' Single quotes in the name are doubled before it goes into the WHERE text, so
                    ' a name like O'Neil does not break the literal.
                    If ComMjOLE.P_GetRecCount("TblMfCarKind", WW_WheLst) > 0 Then

                        DeleteCount = DeleteCount + 1

                        '該当する車名削除できない
                        W_TxtZan1 = W_TxtZan1 & Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt_Old).Value & Space(1)) & vbCrLf

                        '該当する車名を戻してしまう
                        FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt).Value = Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt1, ObjSpd.Name_Txt_Old).Value & Space(1))

                    End If

                End If
            End If

        Next

        '======================================================================
        ' 重複車名チェック
        '======================================================================
        WW_ErrMapJuhuk = 0
        WW_CheckMessage3 = ""
        ' Each name is compared with every later one, so each matching pair counts once. Names A,
        ' B, A give one duplicate; three identical names give three, and the name is listed three
        ' times.
        For WW_RowCnt1 = 1 To UBound(WW_ItmData)

            WW_ItmData(0) = WW_ItmData(WW_RowCnt1)

            If WW_RowCnt1 < UBound(WW_ItmData) Then
                For WW_RowCnt2 = WW_RowCnt1 + 1 To UBound(WW_ItmData)
                    If WW_ItmData(0) = WW_ItmData(WW_RowCnt2) Then

                        WW_ErrMapJuhuk = WW_ErrMapJuhuk + 1                                                 ' エラー件数UP
                        WW_CheckMessage3 = WW_CheckMessage3 & WW_ItmData(WW_RowCnt2) & vbCrLf
                    End If
                Next
            End If

        Next

        WW_CheckMessage = ""

        If WW_ErrMapIndex2 > 0 Then WW_CheckMessage = WW_CheckMessage & "入力可能な文字数は３０文字以下です。" & vbCrLf
        If WW_ErrMapIndex > 0 Then WW_CheckMessage = WW_CheckMessage & "並びには0～99999の数値を設定して下さい。" & vbCrLf
        ' Duplicate names get a blank line before the heading, followed by the collected list.
        If WW_ErrMapJuhuk > 0 Then WW_CheckMessage = WW_CheckMessage & vbCrLf & "重複している車名があります。" & vbCrLf & WW_CheckMessage3

        If DeleteCount > 0 Then

            W_TxtZan1 = W_TxtZan1 & "これらの削除対象のデータはこの車名と関連付けられた車種データが存在しています。" & vbCrLf
            W_TxtZan1 = W_TxtZan1 & "関連付けられた車種データを別の車名データに関連付けてから削除して下さい。" & vbCrLf
            W_TxtZan1 = W_TxtZan1 & "削除処理を取消します。" & vbCrLf

            ' Refused deletions are appended to the same message, so one dialog reports every
            ' problem found.
            WW_CheckMessage = WW_CheckMessage & vbCrLf & W_TxtZan1

        End If

        ' Any message, even one only about refused deletions, makes the check fail; FormClosing
        ' then keeps the form open with the restored names visible.
        If WW_CheckMessage <> "" Then
            Call S_MsgBox(WW_CheckMessage, "S", 1)
            ' エラーが存在する場合、必須入力もしくは最大文字数チェックを行い、
            ' エラーデータが存在した場合には、呼び元に制御を戻す
            Exit Function
        Else
            P_DataCheck = True
        End If

        Return P_DataCheck
    End Function

    '*****************************************************************************************************
    '　　テーブル更新処理
    '
    '****************************************************************************************************
    Private Function P_Update() As Boolean
        ' ------------------------------------------------------------------------
        ' 戻り値定義
        ' ------------------------------------------------------------------------
        Dim WW_ErrOccur As Integer                  ' エラー発生時
        Dim WW_Count As Integer                     ' 更新件数
        Dim WW_RowCnt As Integer                    ' カウンタ
        ' ------------------------------------------------------------------------
        Dim OraDB_Transaction1 As OleDbTransaction
        Dim OraDB_Command As OleDbCommand
        ' ------------------------------------------------------------------------
        Dim WW_Itm_CarNameKey() As Integer          ' 車名キー
        Dim WW_Itm_CarNameNew() As String           ' 車名
        Dim WW_Itm_CarNameOld() As String
        Dim WW_Itm_SortNew() As String              ' 並び
        Dim WW_Itm_SortOld() As String
        Dim WW_William() As Integer                 ' 状態（0:変更なし 1:追加 2:更新 3:削除）
        Dim WW_KeyTxt As String                     ' 車名キー（取得値）
        '======================================================================
        ' インスタンス定義
        '======================================================================

        ' ------------------------------------------------------------------------
        ' 戻り値設定
        ' ------------------------------------------------------------------------
        ' 異常終了(False)で初期化
        P_Update = False

        ' ------------------------------------------------------------------------
        ' 変数初期化
        ' ------------------------------------------------------------------------
        WW_ErrOccur = 0
        WW_Count = 0
        Dim MutiLngSQLstr As String
        Dim WW_TopText As String
        Dim MutiLngK As Integer
        Dim MutiLngKeyNumber As String
        Dim WW_Point As Integer
        WW_TopText = ""

        '======================================================================
        ' データベース処理
        '======================================================================
        '**************************************************
        '変数定義
        '**************************************************
        WW_Point = 0

        ' Index 0 of every work array is unused; entries start at 1, matching the loop from 1 in
        ' the write phase.
        ReDim WW_Itm_CarNameKey(WW_Point)      ' 車名キー
        ReDim WW_Itm_CarNameNew(WW_Point)      ' 車名
        ReDim WW_Itm_CarNameOld(WW_Point)
        ReDim WW_Itm_SortNew(WW_Point)         ' 並び
        ReDim WW_Itm_SortOld(WW_Point)
        ReDim WW_William(WW_Point)             ' 状態

        ' Each grid row becomes one entry, and a rename onto an existing name adds a second entry,
        ' so the arrays can end up longer than the row count.
        For WW_RowCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1

            WW_Point = WW_Point + 1

            ReDim Preserve WW_Itm_CarNameKey(WW_Point)      ' 車名キー
            ReDim Preserve WW_Itm_CarNameNew(WW_Point)      ' 車名
            ReDim Preserve WW_Itm_CarNameOld(WW_Point)
            ReDim Preserve WW_Itm_SortNew(WW_Point)         ' 並び
            ReDim Preserve WW_Itm_SortOld(WW_Point)
            ReDim Preserve WW_William(WW_Point)             ' 状態


            ' Values are trimmed the same way as in P_DataCheck, so a name or order differing only
            ' by surrounding spaces counts as unchanged.
            WW_Itm_CarNameNew(WW_Point) = Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt, ObjSpd.Name_Txt).Value & Space(1))
            WW_Itm_CarNameOld(WW_Point) = Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt, ObjSpd.Name_Txt_Old).Value & Space(1))

            WW_Itm_SortNew(WW_Point) = Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt, ObjSpd.Sort_Num).Value & Space(1))
            WW_Itm_SortOld(WW_Point) = Trim(FpSpread1.Sheets(0).Cells(WW_RowCnt, ObjSpd.Sort_Num_Old).Value & Space(1))

            ' The hidden key is "0" for rows added in the grid, and the table's CarNameKey for
            ' loaded rows.
            WW_Itm_CarNameKey(WW_Point) = FpSpread1.Sheets(0).Cells(WW_RowCnt, ObjSpd.CarNameKey).Value

            '======================================================================
            ' 更新区分判定
            '======================================================================

            If WW_Itm_CarNameNew(WW_Point) = WW_Itm_CarNameOld(WW_Point) And _
                WW_Itm_SortNew(WW_Point) = WW_Itm_SortOld(WW_Point) Then

                WW_William(WW_Point) = 0

            ElseIf WW_Itm_CarNameNew(WW_Point) = "" And WW_Itm_CarNameOld(WW_Point) <> "" Then

                WW_William(WW_Point) = 3

            ElseIf WW_Itm_CarNameNew(WW_Point) <> "" And WW_Itm_CarNameOld(WW_Point) = "" Then

                ' A name typed into a new row is looked up first. A numeric result is used as the
                ' key, and the row becomes an update of that record, which the UPDATE also sets
                ' back to DeleteFlg '0'. Otherwise it is a plain insert.
                WW_KeyTxt = MjComTranslator.P_GetTransTblMfCarNameFrmName(WW_Itm_CarNameNew(WW_Point), 2)

                If IsNumeric(Trim(WW_KeyTxt & Space(1))) = True Then

                    WW_Itm_CarNameKey(WW_Point) = CInt(WW_KeyTxt)

                    WW_William(WW_Point) = 2

                Else

                    WW_William(WW_Point) = 1

                End If

            ElseIf WW_Itm_CarNameNew(WW_Point) <> WW_Itm_CarNameOld(WW_Point) Then

                ' On a rename, a numeric lookup result means the new name already has a record.
                ' The row's own record is soft-deleted, and an extra entry updates the found
                ' record with the new name and order. For example, a row with key 7 renamed to a
                ' name held by key 12 yields delete 7, then update 12.
                WW_KeyTxt = MjComTranslator.P_GetTransTblMfCarNameFrmName(WW_Itm_CarNameNew(WW_Point), 2)

                If IsNumeric(Trim(WW_KeyTxt & Space(1))) = True Then

                    WW_William(WW_Point) = 3

                    '前の削除データになる
                    WW_Point = WW_Point + 1

                    ReDim Preserve WW_Itm_CarNameKey(WW_Point)      ' 車名キー
                    ReDim Preserve WW_Itm_CarNameNew(WW_Point)      ' 車名
                    ReDim Preserve WW_Itm_CarNameOld(WW_Point)
                    ReDim Preserve WW_Itm_SortNew(WW_Point)         ' 並び
                    ReDim Preserve WW_Itm_SortOld(WW_Point)
                    ReDim Preserve WW_William(WW_Point)             ' 状態
                    WW_Itm_CarNameKey(WW_Point) = CInt(WW_KeyTxt)

                    '修正する
                    WW_Itm_CarNameNew(WW_Point) = WW_Itm_CarNameNew(WW_Point - 1)
                    WW_Itm_SortNew(WW_Point) = WW_Itm_SortNew(WW_Point - 1)
                    WW_William(WW_Point) = 2

                Else

                    ' The new name was not found, so the row's own record is renamed in place.
                    WW_William(WW_Point) = 2

                End If

            Else

                ' Same name but a different order number: an update by key.
                WW_William(WW_Point) = 2

            End If

        Next

        'データベース更新処理(Loop)
        OraDB_Transaction1 = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        For MutiLngK = 1 To UBound(WW_William)

            MutiLngSQLstr = ""

            Select Case WW_William(MutiLngK)

                Case 1
                    '新規追加
                    MutiLngSQLstr = "INSERT INTO TblMfCarName"
                    MutiLngSQLstr = MutiLngSQLstr & " ("
                    MutiLngSQLstr = MutiLngSQLstr & "CarName, "
                    MutiLngSQLstr = MutiLngSQLstr & "CarNameOld, "
                    MutiLngSQLstr = MutiLngSQLstr & "SortId, "
                    MutiLngSQLstr = MutiLngSQLstr & "CreateDay, "
                    MutiLngSQLstr = MutiLngSQLstr & "CreateUser, "
                    MutiLngSQLstr = MutiLngSQLstr & "UpdateDay, "
                    MutiLngSQLstr = MutiLngSQLstr & "UpdateUser, "
                    MutiLngSQLstr = MutiLngSQLstr & "DeleteFlg) "

                    ' The two "?" markers are positional OLE DB parameters, filled in the order
                    ' they are added below. The order value goes in as a numeric literal, which
                    ' P_DataCheck has already required to be numeric.
                    MutiLngSQLstr = MutiLngSQLstr & "values ("
                    MutiLngSQLstr = MutiLngSQLstr & "?,"
                    MutiLngSQLstr = MutiLngSQLstr & "?,"
                    MutiLngSQLstr = MutiLngSQLstr & "" & WW_Itm_SortNew(MutiLngK) & ","
                    MutiLngSQLstr = MutiLngSQLstr & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
                    MutiLngSQLstr = MutiLngSQLstr & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                    MutiLngSQLstr = MutiLngSQLstr & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
                    MutiLngSQLstr = MutiLngSQLstr & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                    MutiLngSQLstr = MutiLngSQLstr & "'0'"
                    MutiLngSQLstr = MutiLngSQLstr & ")"

                Case 2

                    'アップデート
                    MutiLngSQLstr = "UPDATE TblMfCarName "
                    MutiLngSQLstr = MutiLngSQLstr & "SET "
                    MutiLngSQLstr = MutiLngSQLstr & "CarName=?, "
                    MutiLngSQLstr = MutiLngSQLstr & "CarNameOld=?, "
                    MutiLngSQLstr = MutiLngSQLstr & "SortId=" & WW_Itm_SortNew(MutiLngK) & ", "
                    MutiLngSQLstr = MutiLngSQLstr & "DeleteFlg='0', "
                    MutiLngSQLstr = MutiLngSQLstr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                    MutiLngSQLstr = MutiLngSQLstr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                    MutiLngSQLstr = MutiLngSQLstr & "WHERE (CarNameKey = " & WW_Itm_CarNameKey(MutiLngK) & ") "

                Case 3
                    'アップデート（削除）
                    MutiLngSQLstr = "UPDATE TblMfCarName "
                    MutiLngSQLstr = MutiLngSQLstr & "SET "
                    MutiLngSQLstr = MutiLngSQLstr & "DeleteFlg='1', "
                    MutiLngSQLstr = MutiLngSQLstr & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                    MutiLngSQLstr = MutiLngSQLstr & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                    MutiLngSQLstr = MutiLngSQLstr & "WHERE (CarNameKey = " & WW_Itm_CarNameKey(MutiLngK) & ") "

            End Select

            ' Unchanged entries (state 0) send no statement and are not counted.
            If WW_William(MutiLngK) <> 0 Then

                Try

                    OraDB_Command = New OleDbCommand(MutiLngSQLstr, PubCnDat)
                    OraDB_Command.Transaction = OraDB_Transaction1
                    ' Only insert and update carry the two name parameters; both are given the new
                    ' name. The delete statement uses none.
                    If WW_William(MutiLngK) = 1 Or WW_William(MutiLngK) = 2 Then
                        OraDB_Command.Parameters.AddWithValue("@CarName", WW_Itm_CarNameNew(MutiLngK))
                        OraDB_Command.Parameters.AddWithValue("@CarNameOld", WW_Itm_CarNameNew(MutiLngK))
                    End If
                    OraDB_Command.ExecuteNonQuery()
                    OraDB_Command.Dispose()

                    WW_Count = WW_Count + 1

                Catch ex As Exception
                    ' A failing statement is recorded and the loop continues, so every failure is
                    ' collected before the single rollback.
                    WW_ErrOccur = WW_ErrOccur + 1
                    WW_TopText = WW_TopText & ex.Message.ToString() & vbCrLf & "P_Update Error" & vbCrLf & MutiLngSQLstr & vbCrLf
                    Debug.Print(ex.Message.ToString() & vbCrLf & "P_Update Error" & vbCrLf & MutiLngSQLstr)
                End Try

            End If

        Next

        ' Commits only when at least one statement ran and none failed; with nothing to write it
        ' returns True without committing. Any error rolls back everything: with three statements
        ' where the second fails, none of the three stays applied.
        If WW_Count > 0 And WW_ErrOccur = 0 Then
            OraDB_Transaction1.Commit()
            P_Update = True
        ElseIf WW_Count = 0 And WW_ErrOccur = 0 Then
            P_Update = True
        Else
            OraDB_Transaction1.Rollback()
            If WW_TopText <> "" Then
                S_MsgBox(WW_TopText, "S", 1)
            End If
        End If

        ' The transaction object is disposed on every path, including the no-change path where it
        ' was neither committed nor rolled back.
        OraDB_Transaction1.Dispose()

        Return P_Update
    End Function

End Class
