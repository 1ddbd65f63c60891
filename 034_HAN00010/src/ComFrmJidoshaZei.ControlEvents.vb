' Event handling and grid setup for a form that shows vehicle tax amounts by car type and
' registration month, used either to pick one amount or, in maintenance mode (ObjBlnMenteMode), to
' edit the amounts. CmbSelect chooses between the existing and new type-name lists, which
' S_SetComboCarType loads into CmbSelCarType; a change of car type then reloads the grid through
' S_FormSetFromValue. In maintenance mode, both combo handlers first run P_DataCheck and copy the
' grid into a work table through S_SetSpreadToWorkTableNew. The flag ObjBlnHairetusUpdated keeps
' that copy from running twice in one chain of events. In pick mode, clicking a nonzero amount
' calls S_Selected, which confirms the choice, stores it in the public selection values and closes
' the form.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class ComFrmJidoshaZei
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True once the grid has been copied to the work table for the current view; set by whichever
    ''' combo handler copies first and cleared after S_FormSetFromValue reloads the grid.
    ''' </summary>
    Dim ObjBlnHairetusUpdated As Boolean
    ''' <summary>
    ''' Month values indexed by grid column minus 6, so index 0 belongs to column 6 and index 12 to
    ''' column 18; it needs at least 13 entries, each convertible by CInt and CDbl.
    ''' </summary>
    Dim ObjStrTblAllMonth() As String
    ''' <summary>
    ''' Header renderers and borders created in S_SpdInit are kept in fields so they stay referenced
    ''' while the sheet uses them.
    ''' </summary>
    Dim gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim lBorder1 As FarPoint.Win.LineBorder
    Dim lBorder2 As FarPoint.Win.LineBorder
    Dim lBorder3 As FarPoint.Win.LineBorder

    ''' <summary>
    ''' While True, the combo handlers skip the validation and work-table copy.
    ''' </summary>
    Dim ObjFirstFlg As Boolean
    Dim ObjBlnUpdate As Boolean
    Dim ObjBlnMenteMode As Boolean
    ''' <summary>
    ''' Tells which list the grid currently shows (True for the new type names) and therefore
    ''' whether a copy goes to work table 1 or 2.
    ''' </summary>
    Dim ObjBlnNowViewNew As Boolean
    ''' <summary>
    ''' Last CmbSelect index that passed validation, used to put the selection back when P_DataCheck
    ''' fails.
    ''' </summary>
    Dim ObjIntSelectIndex As Integer
    ''' <summary>
    ''' Car type name that S_SetComboCarType tries to reselect after it rebuilds the list.
    ''' </summary>
    Dim ObjStrSelectedCarType As String
    Dim ObjStrTypeNameOld() As String
    Dim ObjStrTypeNameNew() As String

    '==========================================================
    '  [ 機能 ]
    '       ボタンクリックイベント
    '  [ 引数 ]
    '       Byval  Sender As System.Object              イベントの発生源
    '       Byval  e As  System.EventArgs               イベントデータ
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub CmdBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles CmdExit.Click, CmdCancel.Click _
            , CmdF5Key.Click

        ' Clicks from a disabled or hidden button are ignored, so the button's state alone decides
        ' whether its action can run.
        If DirectCast(sender, System.Windows.Forms.Button).Enabled = False Then Exit Sub
        If DirectCast(sender, System.Windows.Forms.Button).Visible = False Then Exit Sub

        Select Case DirectCast(sender, System.Windows.Forms.Button).Name

            Case CmdExit.Name '終了
                Close()

            Case CmdF5Key.Name
                ' The font override applies only to this message box and is reset straight after
                ' it.
                ComMjMsgBox.PubStrMsgBoxFontName = "ＭＳ ゴシック"
                ComMjMsgBox.S_MsgBox(PubStrArg5, "I", 0)
                ComMjMsgBox.PubStrMsgBoxFontName = ""

            Case CmdCancel.Name
                If P_MsgYorN("更新せずに終了しますか？", 0, 1) = False Then
                    Exit Sub
                End If
                ' The update flag is cleared before closing, so the form closes without its
                ' changes counted as an update.
                ObjBlnUpdate = False
                Close()

        End Select
    End Sub

    '==========================================================
    '  [ 機能 ]
    '       全てのテキストボックスでEnterキーで次に移行するイベント
    '  [ 引数 ]
    '   sender As System.Object     イベントの発生源
    '   e As System.Windows.Forms.KeyPressEventArgs     イベントデータ
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub S_EnterKeyToNextControlKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbSelCarType.KeyPress, CmbSelect.KeyPress
        'ユーザーが Enter キーを押した場合、次のコントロールへフォーカスを移す
        If e.KeyChar = Chr(Keys.Return) Then
            ' The arguments move forward in tab order, skip controls with TabStop off, include
            ' nested controls and wrap around at the end; setting Handled stops the Enter
            ' character from reaching the combo.
            Me.SelectNextControl(sender, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    '==========================================================
    '  [ 機能 ]
    '       全てのコンボボックスとテキストボックスでフォーカスを
    '       得た時にデータを全選択するイベント
    '  [ 引数 ]
    '   sender As System.Object    イベントの発生源
    '   e As System.EventArgs   イベントデータ
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub S_SelectAllEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSelCarType.Enter, CmbSelect.Enter
        Dim objTextBox As TextBox
        Dim objComboBox As ComboBox

        ' The match is on the exact runtime type name, so a subclass of TextBox or ComboBox falls
        ' through and is left unselected.
        Select Case sender.GetType.Name
            Case "TextBox"
                objTextBox = DirectCast(sender, TextBox)
                objTextBox.SelectAll()
            Case "ComboBox"
                objComboBox = DirectCast(sender, ComboBox)
                objComboBox.SelectAll()
        End Select

    End Sub

    '==========================================================
    '  [ 機能 ]
    '       テキストボックス、コンボボックス入力機能
    '  [ 引数 ]
    '       Byval  Sender As System.Object              イベントの発生源
    '       Byval  e As  System.EventArgs               イベントデータ
    '  [ 戻値 ]
    '      　   なし
    '  [ 備考 ]
    '==========================================================
    Private Sub S_ImeControlGotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSelCarType.GotFocus, CmbSelect.GotFocus
        Dim CmbControl As ComboBox
        Dim strCtlName As String


        Select Case sender.GetType.Name
            Case "TextBox"
            Case "ComboBox"
                CmbControl = DirectCast(sender, ComboBox)
                strCtlName = DirectCast(sender, ComboBox).Name

                ' IME input is turned off each time a combo gains focus, so entry stays in direct
                ' (half-width) mode.
                CmbControl.ImeMode = ImeMode.Off

        End Select
    End Sub

    '==========================================================
    '  [ 機能 ]
    '       テキストボックス、コンボボックスフォーカス解放処理
    '  [ 引数 ]
    '   sender As System.Object,    オブジェクト
    '   e As System.EventArgs    イベントデータ
    '  [ 戻値 ]
    '   なし
    '==========================================================
    Private Sub S_ControlLeaveProc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSelCarType.Leave, CmbSelect.Leave
        Dim CmbControl As TextBox

        Select Case sender.GetType.Name
            Case "TextBox"
                CmbControl = DirectCast(sender, TextBox)
            Case "ComboBox"
        End Select


    End Sub


    '==========================================================
    '  [ 機能 ]
    '       コンボボックスでインデックス変更イベント
    '  [ 引数 ]
    '       Byval  Sender As System.Object              イベントの発生源
    '       Byval  e As  System.EventArgs               イベントデータ
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub CmbCarName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSelect.SelectedIndexChanged

        '0254-S
        If ObjBlnMenteMode = True And ObjFirstFlg = False Then '修正モードだったら
            ' If the grid has invalid cells, the previous index is restored with the handler
            ' detached; otherwise setting SelectedIndex would re-enter this method and run the
            ' check again.
            If P_DataCheck() = False Then
                RemoveHandler CmbSelect.SelectedIndexChanged, AddressOf CmbCarName_SelectedIndexChanged
                CmbSelect.SelectedIndex = ObjIntSelectIndex
                AddHandler CmbSelect.SelectedIndexChanged, AddressOf CmbCarName_SelectedIndexChanged
                Exit Sub
            End If
            'スプレッドのデータを未使用テーブルにコピー
            If ObjBlnNowViewNew = True Then '今は新規なのか
                If ObjBlnHairetusUpdated = False Then
                    Call S_SetSpreadToWorkTableNew(1) '新規データへ反映
                    ObjBlnHairetusUpdated = True
                End If
            Else '今は修正なのか
                If ObjBlnHairetusUpdated = False Then
                    Call S_SetSpreadToWorkTableNew(2) '修正データへ反映
                    ObjBlnHairetusUpdated = True
                End If
            End If
        End If
        '0254-E

        If CmbSelect.SelectedIndex = 0 Then
            ObjBlnNowViewNew = False
            Call S_SetComboCarType(False)
            CmbSelCarType.Visible = True
            lblCarType.Visible = True
        Else
            ObjBlnNowViewNew = True
            Call S_SetComboCarType(True)
            CmbSelCarType.Visible = True
            lblCarType.Visible = True
        End If
        ' Stored only after the view switch is done, so a failed check always returns to the last
        ' accepted index.
        ObjIntSelectIndex = CmbSelect.SelectedIndex

    End Sub

    '==========================================================
    '  [ 機能 ]
    '       車種コンボセット
    '  [ 引数 ]
    '       ByVal InBlnNew As Boolean     新規
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub S_SetComboCarType(ByVal InBlnNew As Boolean)
        Dim IntCount As Integer

        ' After the list is cleared, setting SelectedIndex below counts as a change and runs
        ' CmbSelCarType_SelectedIndexChanged. That handler reloads the grid for the chosen type
        ' and skips the copy, because ObjBlnHairetusUpdated is already True.
        CmbSelCarType.Items.Clear()
        With CmbSelCarType
            .DropDownStyle = ComboBoxStyle.DropDownList
        End With

        If InBlnNew = True Then
            For IntCount = 0 To UBound(ObjStrTypeNameNew)
                CmbSelCarType.Items.Add(ObjStrTypeNameNew(IntCount))
            Next
            ' The drop-down height follows the item count, capped at 40: UBound 9 gives 10 visible
            ' items, while UBound 55 gives 40.
            If UBound(ObjStrTypeNameNew) < 40 Then
                CmbSelCarType.MaxDropDownItems = UBound(ObjStrTypeNameNew) + 1
            Else
                CmbSelCarType.MaxDropDownItems = 40
            End If
        Else
            For IntCount = 0 To UBound(ObjStrTypeNameOld)
                CmbSelCarType.Items.Add(ObjStrTypeNameOld(IntCount))
            Next
            If UBound(ObjStrTypeNameOld) < 40 Then
                CmbSelCarType.MaxDropDownItems = UBound(ObjStrTypeNameOld) + 1
            Else
                CmbSelCarType.MaxDropDownItems = 40
            End If
        End If

        ' Concatenating with "" makes a Nothing value compare as blank; with no remembered type,
        ' or one not found by P_SearchComboText (-1), the first item is selected.
        If Trim(ObjStrSelectedCarType & "") = "" Then
            CmbSelCarType.SelectedIndex = 0
        Else
            IntCount = P_SearchComboText(CmbSelCarType, ObjStrSelectedCarType)
            If IntCount = -1 Then
                CmbSelCarType.SelectedIndex = 0
            Else
                CmbSelCarType.SelectedIndex = IntCount
            End If
        End If
    End Sub

    '==========================================================
    '  [ 機能 ]
    '       車種コンボ変更処理
    '  [ 引数 ]
    '              なし
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub CmbSelCarType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles CmbSelCarType.SelectedIndexChanged

        '0254-S
        If ObjBlnMenteMode = True And ObjFirstFlg = False Then '修正モードだったら
            ' When the check fails, the combo keeps its new index and the grid is not reloaded, so
            ' the invalid values stay on screen with their cells marked red.
            If P_DataCheck() = False Then
                Exit Sub
            End If
            'スプレッドのデータを未使用テーブルにコピー
            If ObjBlnNowViewNew = True Then '今は新規なのか
                ' In a chain started by CmbSelect this flag is already True and the copy is
                ' skipped; when the user changes only the car type, this is where the grid is
                ' saved.
                If ObjBlnHairetusUpdated = False Then
                    Call S_SetSpreadToWorkTableNew(1) '新規データへ反映
                    ObjBlnHairetusUpdated = True
                End If
            Else '今は修正なのか
                If ObjBlnHairetusUpdated = False Then
                    Call S_SetSpreadToWorkTableNew(2) '修正データへ反映
                    ObjBlnHairetusUpdated = True
                End If
            End If
        End If
        '0254-E

        If CmbSelect.SelectedIndex = 0 Then
            ' The grid is reloaded from the list that CmbSelect chose, and the flag is reset so
            ' the next change will copy the newly shown data.
            Call S_FormSetFromValue(False)
            ObjBlnHairetusUpdated = False
        Else
            Call S_FormSetFromValue(True)
            ObjBlnHairetusUpdated = False
        End If

        ' Focus goes back to the combo, so the user can keep choosing types after the grid
        ' reloads.
        CmbSelCarType.Focus()
    End Sub

    '==========================================================
    '  [ 機能 ]
    '       セルクリックイベント
    '  [ 引数 ]
    '       sender As System.Object    イベントの発生源
    '       e As FarPoint.Win.Spread.CellClickEventArgs    イベントデータ
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub FpSpread1_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellClick
        Dim IntRow As Integer
        Dim IntCol As Integer

        IntRow = FpSpread1.ActiveSheet.ActiveRowIndex
        IntCol = FpSpread1.ActiveSheet.ActiveColumnIndex

        ' The clicked cell comes from the event arguments, which replace the active-cell values
        ' read just above.
        IntRow = e.Row
        IntCol = e.Column

        If ObjBlnMenteMode = False Then '相手選択モードだったら
            ' Only data rows and the amount columns 6 to 18 can be picked, and only in pick mode.
            If IntRow >= 0 And IntCol >= 6 And IntCol <= 18 Then
                ' Appending a space before Trim turns a Nothing value into an empty string, which
                ' IsNumeric rejects, so blank cells cannot be picked; a cell holding 0 is ignored
                ' as well.
                If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(IntRow, IntCol).Value & Space(1))) Then
                    If CDbl(FpSpread1.ActiveSheet.Cells(IntRow, IntCol).Value()) <> 0 Then
                        Call S_Selected(IntRow, IntCol)
                        Exit Sub
                    End If
                End If
            End If
        End If

    End Sub

    '==========================================================
    '  [ 機能 ]
    '       エンターキーで次のセルを移動するイベント呼出
    '  [ 引数 ]
    '              なし
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub FpSpread1_EditModeOff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOff
        ' This removes the editor KeyDown hook that FpSpread1_EditModeOn adds, so each edit
        ' session has exactly one subscription.
        RemoveHandler FpSpread1.EditingControl.KeyDown, AddressOf FpSpread1_KeyDown

    End Sub

    '==========================================================
    '  [ 機能 ]
    '       エンターキーで次のセルを移動するイベント
    '  [ 引数 ]
    '       sender As System.Object    イベントの発生源
    '       e As System.Windows.Forms.KeyEventArgs    イベントデータ
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub FpSpread1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpSpread1.KeyDown
        ' The handler runs both for the grid itself and for its editing control while a cell is
        ' being edited.
        Dim IntResultFlg As Boolean

        IntResultFlg = False

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then

            ' Enter in the last amount column (18) of the last row wraps to the annual column (6)
            ' of the first row; in any other cell a Tab keystroke moves to the next cell with
            ' TabStop on, which skips the hidden text columns.
            If FpSpread1.ActiveSheet.ActiveColumnIndex = 18 Then
                If FpSpread1.ActiveSheet.ActiveRowIndex = FpSpread1.ActiveSheet.RowCount - 1 Then
                    IntResultFlg = True
                End If
            End If

            If IntResultFlg = True Then
                FpSpread1.ActiveSheet.SetActiveCell(0, 6)
            Else
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    '==========================================================
    '  [ 機能 ]
    '       スプレッドフォーカスを得た時入力モードに行き
    '        半角入力を設定するイベント
    '  [ 引数 ]
    '       sender As System.Object イベントの発生源
    '       e As System.EventArgs イベントデータ
    '  [ 戻値 ]
    '       　なし
    '==========================================================
    Private Sub FpSpread1_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOn
        Dim intRowCnt As Integer '行数カウンター
        Dim intColCnt As Integer '列数カウンター

        '現在アクティブなセルの位置を取得
        intRowCnt = FpSpread1.ActiveSheet.ActiveRowIndex
        intColCnt = FpSpread1.ActiveSheet.ActiveColumnIndex

        ' IME is disabled in the editor, so amounts are typed in direct numeric input.
        FpSpread1.EditingControl.ImeMode = ImeMode.Disable
        AddHandler FpSpread1.EditingControl.KeyDown, AddressOf FpSpread1_KeyDown
    End Sub

    '==========================================================
    '  [ 機能 ]
    '       テンキーイベント (F10次へ)
    '  [ 引数 ]
    '              なし
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub S_CmdF10KeyRun()
    End Sub


    '==========================================================
    '  [ 機能 ]
    '       F10キーイベント
    '  [ 引数 ]
    '              なし
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F10 is handled here and True is returned, so the key goes no further, including the
        ' form's default F10 menu activation.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    '==========================================================
    '  [ 機能 ]
    '       相手が選択された時、表示する
    '  [ 引数 ]
    '       ByVal InIntRow As Integer,      選択された行
    '       ByVal InIntCol As Integer       選択された列
    '  [ 戻値 ]
    '       なし
    '==========================================================
    Private Sub S_Selected(ByVal InIntRow As Integer, ByVal InIntCol As Integer)
        Dim StrMSG As String

        ' The caption joins columns 3, 4 and 5 with single spaces and leaves out blank cells; for
        ' example "A", "" and "B" give "A B".
        StrMSG = FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value

        If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value & "") <> "" Then
            StrMSG = StrMSG & Space(1) & FpSpread1.ActiveSheet.Cells(InIntRow, 4).Value
        End If

        If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value & "") <> "" Then
            StrMSG = StrMSG & Space(1) & FpSpread1.ActiveSheet.Cells(InIntRow, 5).Value
        End If

        ' The picked amount and its month are left in the public selection values for the caller
        ' to read once the form closes.
        PubStrSelectIndex1 = FpSpread1.ActiveSheet.Cells(InIntRow, InIntCol).Value
        PubStrSelectIndex2 = ObjStrTblAllMonth(InIntCol - 6)

        StrMSG = "選択データは" & vbCrLf & _
                            "種別：" & StrMSG & vbCrLf
        ' A month entry that converts to zero is shown as all months; any other value is shown as
        ' a registration month.
        If CDbl(PubStrSelectIndex2) = 0 Then
            StrMSG = StrMSG & "全月" & vbCrLf
        Else
            StrMSG = StrMSG & "登録月：" & PubStrSelectIndex2 & " 月" & vbCrLf
        End If
        StrMSG = StrMSG & "税額：" & PubStrSelectIndex1 & " 円" & " " _
                        & "でよろしいですか？"

        ' If the user answers no, both selection values are cleared and the form stays open, so
        ' the caller never sees a selection that was not confirmed.
        If P_MsgYorN(StrMSG, 0, 1) = False Then
            PubStrSelectIndex1 = "" '選択データ1
            PubStrSelectIndex2 = "" '選択データ2

            Exit Sub '処理終了
        End If

        Me.Close()

    End Sub


    '==========================================================
    '  [ 機能 ]
    '       スプレッドセット処理
    '  [ 引数 ]
    '       なし
    '  [ 戻値 ]
    '              なし
    '==========================================================
    Private Sub S_SpdInit()
        Dim IntCol As Integer
        Dim IntCol2 As Integer
        Dim StyleData As FarPoint.Win.Spread.NamedStyle

        Dim TxtCell As FarPoint.Win.Spread.CellType.TextCellType
        Dim NmrCell As FarPoint.Win.Spread.CellType.NumberCellType

        Dim infomation As New StyleInfo

        With FpSpread1.ActiveSheet
            ' Setting the row count to 0 clears all existing rows before the layout is built; data
            ' rows are added elsewhere.
            .ColumnCount = 21
            .RowCount = 0

            '文字列(読み取り専用)型の定義
            TxtCell = New FarPoint.Win.Spread.CellType.TextCellType
            TxtCell.Multiline = False
            TxtCell.WordWrap = False
            TxtCell.ReadOnly = True
            '数値型の定義
            NmrCell = New FarPoint.Win.Spread.CellType.NumberCellType
            With NmrCell
                .DecimalPlaces = 0
                .Separator = ","
                .ShowSeparator = True
                .SpinButton = False
                ' In maintenance mode, amounts are whole numbers from 0 to 999999 shown with comma
                ' separators.
                .MaximumValue = 999999
                .MinimumValue = 0
            End With

            'VE専用'
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

            IntCol2 = 0
            '0           1             2             3             4            5           6       7 ～ 18   19             20
            ' コード   税種類NO      車種CD        車　種        税種類       税額項目    年額    各月      税種類名コード 車種名コード

            .SetColumnWidth(0, 0.0F)
            .SetColumnWidth(1, 0.0F)
            .SetColumnWidth(2, 0.0F)
            .SetColumnWidth(3, 200.0F)
            .SetColumnWidth(4, 70.0F)
            .SetColumnWidth(5, 160.0F)
            ' Columns 6 to 18 hold the annual amount and the 12 monthly amounts; the zero-width
            ' columns 0 to 2, 19 and 20 are hidden in the loop below.
            For IntCol = 6 To 18
                .SetColumnWidth(IntCol, 60.0F)
            Next
            .SetColumnWidth(19, 0.0F)
            .SetColumnWidth(20, 0.0F)

            For IntCol = 0 To 20
                .Columns(IntCol).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                Select Case IntCol '縮小修正
                    Case 6 To 18
                        ' In pick mode the amount columns use the read-only text type so they can
                        ' only be clicked; in maintenance mode they use the numeric type so they
                        ' can be edited.
                        If ObjBlnMenteMode = False Then
                            .Columns(IntCol).CellType = TxtCell
                        Else
                            .Columns(IntCol).CellType = NmrCell
                        End If
                        .Columns(IntCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                        .Columns(IntCol).Font = New Font("ＭＳ Ｐゴシック", 10, FontStyle.Regular)
                        ' Only the amount columns take tab stops, so the Tab sent by
                        ' FpSpread1_KeyDown moves between amounts only.
                        .Columns(IntCol).TabStop = True
                    Case Else
                        .Columns(IntCol).CellType = TxtCell
                        .Columns(IntCol).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        .Columns(IntCol).Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
                        .Columns(IntCol).TabStop = False
                End Select
            Next

            For IntCol = 0 To 20
                '削除修正
                If .Columns(IntCol).Width = 0.0F Then
                    .Columns(IntCol).Visible = False
                Else
                    .Columns(IntCol).Visible = True
                    Select Case IntCol
                        Case 6
                            .ColumnHeader.Cells(0, IntCol).Text = "年額" & vbCrLf & "(12ケ月)"
                        Case 7 To 18
                            .ColumnHeader.Cells(0, IntCol).Text = ObjStrTblAllMonth(IntCol - 6) & "月"
                            ' The second header line is 15 minus the month for months 4 to 12 and
                            ' 3 minus the month otherwise; for example, month 4 gives (11ケ月),
                            ' month 12 gives (3ケ月) and month 2 gives (1ケ月).
                            If CInt(ObjStrTblAllMonth(IntCol - 6)) >= 4 And CInt(ObjStrTblAllMonth(IntCol - 6)) <= 12 Then '202211
                                .ColumnHeader.Cells(0, IntCol).Text = .ColumnHeader.Cells(0, IntCol).Text & vbCrLf & "(" & 15 - CInt(ObjStrTblAllMonth(IntCol - 6)) & "ケ月)"
                            Else
                                .ColumnHeader.Cells(0, IntCol).Text = .ColumnHeader.Cells(0, IntCol).Text & vbCrLf & "(" & 3 - CInt(ObjStrTblAllMonth(IntCol - 6)) & "ケ月)"
                            End If
                        Case Else
                            .ColumnHeader.Cells(0, IntCol).Text = ""
                            Select Case IntCol
                                Case 3 '縮小修正
                                    .ColumnHeader.Cells(0, IntCol).Text = "車　種"
                                Case 4
                                    .ColumnHeader.Cells(0, IntCol).Text = "税種類"
                                Case 5
                                    .ColumnHeader.Cells(0, IntCol).Text = "種類 ／ 登録月" 'VE修正
                            End Select
                    End Select
                End If
                '△<切り抜き修正
            Next

            If ObjBlnMenteMode = False Then
                FpSpread1.EditMode = False
            Else
                ' In maintenance mode the grid stays permanently in edit mode, and typing replaces
                ' the cell's content instead of adding to it.
                FpSpread1.EditMode = True
                FpSpread1.EditModePermanent = True
                FpSpread1.EditModeReplace = True
            End If

            FpSpread1.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating

            '列ヘッダーの行設定
            .ColumnHeader.Rows(0).Height = 40

            'StyleDataと言うスタイルを作る
            StyleData = New FarPoint.Win.Spread.NamedStyle("StyleData")
            StyleData.Font = New Font("ＭＳ Ｐゴシック", 10)
            StyleData.Parent = "DataAreaDefault"
            '全てのセルスタイルは
            .DefaultStyle.Parent = "StyleData"
            'スタイルをシートにセット
            FpSpread1.NamedStyles.Add(StyleData)

            'VE修正
            '列ヘッダー、行ヘッダーにグラデーションをつける
            '列ヘッダー
            '色を縦にグラデーション
            .RowHeader.Visible = False
            ' The column header, row header and sheet corner share the same gradient colours, with
            ' vertical shading for the column header and horizontal shading for the other two.
            gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), Drawing.Drawing2D.LinearGradientMode.Vertical)
            .ColumnHeader.Rows(0).Renderer = gc1
            lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
            .ColumnHeader.Rows(0).Border = lBorder1
            '行ヘッダー
            gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            .RowHeader.Columns(0).Renderer = gc2
            lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
            .RowHeader.Columns(0).Border = lBorder2

            'シートコーナーセルにグラデーションをつける
            gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), System.Drawing.Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            .SheetCornerStyle.Renderer = gc3
            lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
            .SheetCornerStyle.Border = lBorder3

            '代替の行色設定
            .AlternatingRows(0).BackColor = System.Drawing.Color.LightCyan

            'アクティブセルの枠線を表示する
            FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

            '行、列のレイアウト調整不許可
            CType(.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
            CType(.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
            '先頭カラムを固定する
            .FrozenColumnCount = 6

        End With

    End Sub

    '==========================================================
    '  [ 機能 ]
    '       データが正しいか、否か確認する
    '  [ 引数 ]
    '       なし
    '  [ 戻値 ]
    '       True:     すべてデータが正しい又は　スプレッドの行数が０個
    '       False:    データが間違っている
    '==========================================================
    Private Function P_DataCheck() As Boolean
        Dim StrData As String
        Dim StrMes As String
        Dim StrType As String

        Dim IntRow As Integer, IntCol As Integer
        Dim IntCount1 As Integer, IntCount2 As Integer

        Dim IntNaN As Integer   '数値以外のカウント
        Dim IntMinus As Integer '負数のカウント

        Dim IntResultFlg As Boolean

        Dim StrTypeCode1() As String
        Dim StrYMK1() As String

        IntResultFlg = False

        IntNaN = 0
        IntMinus = 0

        IntCount2 = 0

        ReDim StrTypeCode1(IntCount2)
        ReDim StrYMK1(IntCount2)

        ' Every amount cell is reset to white before it is tested, so highlights from an earlier
        ' check disappear once the value is corrected; with no rows, both counts stay 0 and the
        ' result is True.
        For IntRow = 0 To FpSpread1.ActiveSheet.RowCount - 1

            For IntCol = 6 To 18
                FpSpread1.ActiveSheet.Cells(IntRow, IntCol).BackColor = System.Drawing.Color.White
                ' A blank cell becomes an empty string after the space is appended and trimmed, so
                ' it counts as non-numeric; for example, one blank cell and one cell holding -5
                ' give one non-numeric and one negative count.
                StrData = Trim(FpSpread1.ActiveSheet.Cells(IntRow, IntCol).Value & Space(1))
                If Not IsNumeric(StrData) Then
                    IntNaN = IntNaN + 1
                    FpSpread1.ActiveSheet.Cells(IntRow, IntCol).BackColor = System.Drawing.Color.Red
                Else
                    If CDbl(StrData) < 0 Then
                        IntMinus = IntMinus + 1
                        FpSpread1.ActiveSheet.Cells(IntRow, IntCol).BackColor = System.Drawing.Color.Red
                    End If
                End If
            Next
        Next

        StrMes = ""
        If IntNaN > 0 Then
            StrMes = StrMes & "数値以外の入力値が " & IntNaN & " 件あります。" & vbCrLf & vbCrLf
        End If

        If IntMinus > 0 Then
            StrMes = StrMes & "マイナス数値入力が " & IntMinus & " 件あります。"
        End If

        ' A single message lists both counts, and a cell marked red makes the result False, which
        ' the combo handlers use to block the switch.
        If StrMes <> "" Then
            Call ComMjMsgBox.S_MsgBox(StrMes, "S", 1)
        Else
            IntResultFlg = True
        End If

        Return IntResultFlg

    End Function


End Class
