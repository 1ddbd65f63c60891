' Sets up and drives a detail-entry form built around the FpSpread1 grid and twelve function-key
' buttons. Load sizes the window, restores its previous size, and labels the keys. It also chooses
' editable or view-only behaviour from PubIntJobMode and ObjIntJobMode, picks the table name by
' PubIntJobModeHAN00010, and shows or hides column 8 from an ini setting. Resize keeps the bottom
' button panel and the grid fitted to the window. The grid handlers attach a KeyDown handler to
' each cell editor while it is open, turn Enter into Tab moves, and coordinate the column 10 combo
' through the shared flag ObjBlnEnterKey. On leaving a cell they format the numeric cells, look up
' the code in column 2, recalculate totals and step past locked cells.
Partial Public Class frm_SubMember
    Inherits System.Windows.Forms.Form

#Region "変数定義"

#End Region

#Region "Form_Load"
    ''' <summary>
    ''' The order matters: the minimum sizes must exist before P_GetBeforeFormSizeData receives
    ''' them. S_SpdInit must run before S_SpdAddRow, the cursor placement and the column 8
    ''' visibility change, because those act on the sheet it prepares.
    ''' </summary>
    Private Sub frm_SubMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IntCntRow As Short

        Dim IniFilePath As String
        Dim strWork As String
        Me.KeyPreview = True

        '最小幅、高さをセット
        ObjIntMinWidth = CInt(800 * PubDblAdjustFactor)
        ' The minimums scale with PubDblAdjustFactor; a factor of 1.25 gives 1000 × 750.
        ObjIntMinHeight = CInt(600 * PubDblAdjustFactor)
        '表示用デフォルト幅、高さをセット
        strWork = MjComFunc.P_GetScreeSize("W") * 0.9
        ' The default width is 90% of the screen width, but never less than 800. A 1920 screen
        ' gives 1728; an 800 screen gives 720, so 800 is used instead.
        If CInt(strWork) > 800 Then
            ObjDefaultWidth = CInt(strWork)
        Else
            ObjDefaultWidth = 800
        End If
        ' The height uses 80% with a floor of 600, so a 1080 screen gives 864.
        strWork = MjComFunc.P_GetScreeSize("H") * 0.8
        If CInt(strWork) > 600 Then
            ObjDefaultHeigt = CInt(strWork)
        Else
            ObjDefaultHeigt = 600
        End If

        ' Errors are suppressed only around the size restore and the centering, so a failure there
        ' does not stop the form from loading.
        On Error Resume Next
        Dim objbutton() As System.Windows.Forms.Button

        '前回のフォームサイズをセット
        IniFilePath = PubStrCurrentPath & "FormSize.ini"
        ' The ini key joins the application title twice with the form name. When the call returns
        ' False, the window opens maximized instead.
        If ComMjForm.P_GetBeforeFormSizeData(IniFilePath, My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeight, ObjIntMinWidth, Me.Height, Me.Width) Then
        Else
            Me.WindowState = FormWindowState.Maximized
        End If

        ComMjForm.S_MoveFormCenter(Me)

        ' From here on, errors are raised normally again.
        On Error GoTo 0
        'タイトルバー設定
        Me.Text = MjComFileCtrl.P_GetVersion(0)

        'ジョブモード取得
        ObjIntJobMode = PubIntArg0

        'スプレッドの初期化
        S_SpdInit()

        '初期化
        If P_FormSet() = 0 Then

        End If

        ' Index n holds CmdFkey(n+1), so objbutton(11) is the F12 button.
        objbutton = New System.Windows.Forms.Button() {Me.CmdFkey1, Me.CmdFkey2, Me.CmdFkey3, Me.CmdFkey4, Me.CmdFkey5, Me.CmdFkey6, Me.CmdFkey7, Me.CmdFkey8, Me.CmdFkey9, Me.CmdFkey10, Me.CmdFkey11, Me.CmdFkey12}
        'ボタンのテキストを設定する
        For IntCntRow = 0 To UBound(objbutton)
            ' Every caption is cleared and every tab stop removed. Only F12 gets a caption in all
            ' modes; the editable branch below adds the rest.
            objbutton(IntCntRow).Text = ""
            objbutton(IntCntRow).TabStop = False
        Next IntCntRow
        objbutton(11).Text = "F12:Exit"

        '入力設定
        If (PubIntJobMode = 2 Or PubIntJobMode = 3) And (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6) Then
            'HACK: 2019/01/15 ヘルプ用テキスト
            lblInfo.Text = "品名で[Enter]を押下すると改行コードが入るので移動は[TAB]を押下して下さい。"
            ' This branch runs only for PubIntJobMode 2 or 3 combined with ObjIntJobMode 1 to 6.
            ' The same test is repeated in FpSpread1_EditModeOn and FpSpread1_KeyDown, so all
            ' three must be changed together.
            objbutton(2).Text = "F3:Bｺｰﾄﾞ"
            ToolTip1.SetToolTip(CmdFkey3, "F3:Bｺｰﾄﾞ バーコード入力画面を開きます")
            objbutton(1).Text = "F2:ｻｲｽﾞ" : objbutton(4).Text = "F5:選択" : objbutton(6).Text = "F7:削除" : objbutton(7).Text = "F8:行挿入" : objbutton(8).Text = "F9:行追加" : objbutton(9).Text = "F10:↑移動" : objbutton(10).Text = "F11:↓移動"
            ' The delays are in milliseconds: one second before a tip appears, and ten seconds
            ' before it hides.
            ToolTip1.InitialDelay = 1000
            ToolTip1.ReshowDelay = 1000
            ToolTip1.AutoPopDelay = 10000
            ToolTip1.ShowAlways = True
            ' The tip embeds the default size computed above, for example "(1728×864)".
            ToolTip1.SetToolTip(CmdFkey2, "F2:ｻｲｽﾞ 画面サイズを初期値(" & CStr(ObjDefaultWidth) & "×" & CStr(ObjDefaultHeigt) & ")に戻します")
            ToolTip1.SetToolTip(CmdFkey5, "F5:選択 販売品マスタ選択画面を開きます")
            ToolTip1.SetToolTip(CmdFkey7, "F7:削除 明細データを削除します")
            ToolTip1.SetToolTip(CmdFkey8, "F8:行挿入 カーソルのある明細データの上に空白行を挿入します")
            ToolTip1.SetToolTip(CmdFkey9, "F9:行追加 明細データの最終行に空白行を追加します")
            ToolTip1.SetToolTip(CmdFkey10, "F10:↑移動 明細行を上に移動します")
            ToolTip1.SetToolTip(CmdFkey11, "F11:↓移動 明細行を下に移動します")

            ' Passing RowCount adds a blank row after the last existing row, ready for input.
            S_SpdAddRow(FpSpread1.ActiveSheet.RowCount)
            FpSpread1.EditModePermanent = True
            ' F1 to F12 are mapped to no grid action while focus is inside the grid, so the grid
            ' itself does nothing with them.
            Dim IptMap As FarPoint.Win.Spread.InputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F1, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F5, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F6, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F7, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F8, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F9, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F10, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F11, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            IptMap.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F12, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            ' Typing into a cell replaces its content instead of appending to it.
            FpSpread1.EditModeReplace = True
            FpSpread1.SetCursor(CType(4, FarPoint.Win.Spread.CursorType), Cursors.Hand)
            FpSpread1.Focus()

            ' The cursor starts at row 0, column 2. Entering that column also scrolls it to the
            ' left edge through FpSpread1_EnterCell.
            FpSpread1.ActiveSheet.ActiveRowIndex = 0
            FpSpread1.ActiveSheet.ActiveColumnIndex = 2

        Else
            ' In view-only modes the menus are disabled and cells do not stay in edit mode.
            Me.menuT.Enabled = False
            Me.menuH.Enabled = False
            FpSpread1.EditModePermanent = False

            'HACK: 2019/01/15 ヘルプ用テキスト
            lblInfo.Text = "品名で[SPACE]押下すると縦スクロールできます。"
        End If

        ' The value 1 selects the CP8 layout; any other value selects the general layout.
        ' ObjStrTargetTeikeiMeisai holds the table name chosen for the mode.
        If PubIntJobModeHAN00010 = 1 Then
            'CP8 モード時
            Me.mSetHanKanGrp1.Visible = False
            Me.mSetHanKanGrp2.Visible = False
            Me.Text = Me.Text & Space(1) & "(CarPrint8DB)"
            ObjStrTargetTeikeiMeisai = "TblMfHanbaiTeikeiMem"    'CP8テーブル
        Else
            '汎用 モード時
            Me.Text = Me.Text & Space(1) & "(汎用販売管理)"

            ' The general mode hides these total labels.
            lblTotalGijutsu.Visible = False
            lblTotalGijutsu2.Visible = False
            lblTotalBuhin.Visible = False
            lblTotalBuhin2.Visible = False

            Me.menuH.Visible = False
            Me.hRecycle.Visible = False

            'HACK: 2019/01/15 非課税項目がなくなるため
            Me.lblTotalSonota2.Text = "課税対象計"
            Me.lblTotalZeiHoken2.Text = "非課税対象計"

            ObjStrTargetTeikeiMeisai = "TblMfHanbaiTeikeiMemHan"    '汎用テーブル
        End If

        ' When PubBlnCtrl003 is False, these menus are disabled whatever the job mode branch did
        ' earlier.
        If PubBlnCtrl003 = False Then
            Me.menuT.Enabled = False
            Me.menuH.Enabled = False
            Me.mSetEtc.Enabled = False
            Me.menu_TM.Enabled = False
        End If
        ' ini読込
        Dim GenkaView As String = ComMjAPI.P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", Me.Name.ToString, "GenakaView", "1")
        ' The setting defaults to "1" when the key is missing, which shows column 8 and checks the
        ' menu. Any other value hides the column.
        If GenkaView = 1 Then
            Menu_GenkaView.Checked = True
            FpSpread1.ActiveSheet.Columns(8).Visible = True
        Else
            Menu_GenkaView.Checked = False
            FpSpread1.ActiveSheet.Columns(8).Visible = False
        End If

    End Sub

#End Region

#Region "Form_Resize"
    ''' <summary>
    ''' All margins scale with PubDblAdjustFactor. The handler enforces the minimum size, then
    ''' places Panel1 at the bottom, sizes the grid, and lays out the twelve buttons in one row.
    ''' </summary>
    Private Sub frm_SubMember_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim objbutton As System.Windows.Forms.Button()
        Dim IntTmpWidth As Integer
        Dim IntTmpTopLeft As Integer
        Dim IntPanel1LeftMargin As Integer
        Dim IntPanel1RightMargin As Integer
        Dim IntPanel1BottonMargin As Integer
        Dim IntPanel1Height As Integer
        Dim IntCntRow As Integer
        Dim IntFkeyButtonSize As Integer

        ' IntTmpWidth is used as the button height, and IntTmpTopLeft as both the outer margin and
        ' the gap between buttons.
        IntTmpWidth = CInt(20 * PubDblAdjustFactor)
        IntTmpTopLeft = CInt(5 * PubDblAdjustFactor)

        IntPanel1LeftMargin = CInt(2 * PubDblAdjustFactor)
        IntPanel1RightMargin = CInt(14 * PubDblAdjustFactor)
        IntPanel1BottonMargin = CInt(70 * PubDblAdjustFactor)
        IntPanel1Height = CInt(33 * PubDblAdjustFactor)


        '最小フォームサイズ設定
        If Me.Width < ObjIntMinWidth Then
            ' Assigning Width or Height raises Resize again, and that nested pass sees a size that
            ' already meets the minimum.
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If

        ' The panel follows the bottom edge. At factor 1 and an 800 × 600 window, its top is 530
        ' and its width is 786.
        Panel1.Height = IntPanel1Height
        Panel1.Left = IntPanel1LeftMargin
        Panel1.Width = Me.Width - IntPanel1RightMargin
        Panel1.Top = Me.Height - IntPanel1BottonMargin

        ' The grid gets the remaining area: the window width minus 30 and the height minus 175,
        ' both scaled.
        FpSpread1.Width = Me.Width - 30 * PubDblAdjustFactor
        FpSpread1.Height = Me.Height - 175 * PubDblAdjustFactor

        objbutton = New System.Windows.Forms.Button() {Me.CmdFkey1, Me.CmdFkey2, Me.CmdFkey3, Me.CmdFkey4, Me.CmdFkey5, Me.CmdFkey6, Me.CmdFkey7, Me.CmdFkey8, Me.CmdFkey9, Me.CmdFkey10, Me.CmdFkey11, Me.CmdFkey12}
        ' Twelve buttons share the panel width with thirteen gaps. A width of 786 with a gap of 5
        ' gives Int((786 − 65) / 12) = 60.
        IntFkeyButtonSize = Int((Panel1.Width - (13 * IntTmpTopLeft)) / 12)
        objbutton(0).Left = IntTmpTopLeft
        objbutton(0).Top = IntTmpTopLeft
        objbutton(0).Width = IntFkeyButtonSize
        objbutton(0).Height = IntTmpWidth
        objbutton(0).TabStop = False
        ' Each button is placed one gap to the right of the previous one and copies its top and
        ' size, so only button 0 is set explicitly. With the numbers above, the last button ends
        ' at 5 + 12×60 + 11×5 = 780.
        For IntCntRow = 0 To objbutton.Length - 2
            objbutton(IntCntRow + 1).Left = objbutton(IntCntRow).Left + objbutton(IntCntRow).Width + IntTmpTopLeft
            objbutton(IntCntRow + 1).Top = objbutton(IntCntRow).Top
            objbutton(IntCntRow + 1).Width = objbutton(IntCntRow).Width
            objbutton(IntCntRow + 1).Height = objbutton(IntCntRow).Height
        Next IntCntRow
    End Sub
#End Region


#Region "スプレッドのボタンクリック"
    ''' <summary>
    ''' A button in column 0 selects the row and a button in column 1 deletes it. Negative row
    ''' indexes are ignored.
    ''' </summary>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        If e.Column = 0 Then
            If e.Row >= 0 Then
                S_Selected(e.Row)
            End If
        Else
            If e.Column = 1 Then
                If e.Row >= 0 Then
                    S_Deleted(e.Row)
                End If
            End If
        End If
    End Sub
#End Region

#Region "セルのキーダウンイベントハンドル削除"
    Private Sub FpSpread1_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOff
        ' This removes the handler that FpSpread1_EditModeOn added, so each editor holds one
        ' subscription. Without this, Enter handling could run several times per key press.
        RemoveHandler FpSpread1.EditingControl.KeyDown, AddressOf FpSpread1_KeyDown
    End Sub
#End Region

#Region "セルのキーダウンイベントハンドル追加"
    ''' <summary>
    ''' In editable modes the IME is set by column: on for column 6, off for column 10, and disabled
    ''' everywhere else. The KeyDown handler is attached in every mode.
    ''' </summary>
    Private Sub FpSpread1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOn
        Dim IntRowNo As Integer
        Dim IntColNo As Integer

        IntRowNo = FpSpread1.ActiveSheet.ActiveRowIndex
        IntColNo = FpSpread1.ActiveSheet.ActiveColumnIndex

        If (PubIntJobMode = 2 Or PubIntJobMode = 3) And (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6) Then
            Select Case IntColNo
                Case 6
                    FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.On
                Case 10
                    FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Off
                    ' This cast expects the column 10 editor to be an FpCombo.
                    CType(FpSpread1.EditingControl, FarPoint.Win.FpCombo).DroppedDown = True
                    If TypeOf FpSpread1.ActiveSheet.GetCellType(IntRowNo, IntColNo) Is FarPoint.Win.Spread.CellType.ComboBoxCellType Then
                        ' ObjSpreadCombo is handled through Handles clauses, so assigning it
                        ' connects Combo_KeyDown and Combo_DropDown to this editor.
                        ObjSpreadCombo = CType(FpSpread1.EditingControl, FarPoint.Win.FpCombo)
                    End If
                    ' The list stays open only when column 10 of the row is still empty.
                    If Trim(FpSpread1.ActiveSheet.Cells(IntRowNo, 10).Value & "") = "" Then
                        ObjSpreadCombo.DroppedDown = True
                    Else
                        ObjSpreadCombo.DroppedDown = False
                    End If
                Case Else
                    FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
            End Select
        End If
        AddHandler FpSpread1.EditingControl.KeyDown, AddressOf FpSpread1_KeyDown
    End Sub
#End Region

#Region "セルのキーダウンイベントハンドル"

#Region "セルエンター"
    Private Sub FpSpread1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles FpSpread1.EnterCell
        '品名エリアへカーソルが移動した時点でレフトコントロールを行う if focus is given to EZO code column, scroll the column to the left to make it clear all characters(20181116)
        If FpSpread1.ActiveSheet.ActiveColumnIndex = 2 Then
            ' Scrolls columns 0 to 2 to the left edge so the whole entry in column 2 is visible.
            FpSpread1.ShowColumn(0, 2, FarPoint.Win.Spread.HorizontalPosition.Left)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' This handles both the grid's own KeyDown and each cell editor's KeyDown added in
    ''' FpSpread1_EditModeOn. Only Enter is acted on.
    ''' </summary>
    Private Sub FpSpread1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles FpSpread1.KeyDown
        If (PubIntJobMode = 2 Or PubIntJobMode = 3) And (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6) Then
            If e.KeyCode = Keys.Enter Then
                ' At the last row's column 10 in job modes 2 or 3, Enter adds a row when column 6
                ' is filled. Otherwise the cursor goes back to column 2.
                If FpSpread1.ActiveSheet.ActiveColumnIndex = 10 And FpSpread1.ActiveSheet.ActiveRowIndex = FpSpread1.ActiveSheet.RowCount - 1 And (ObjIntJobMode = 2 Or ObjIntJobMode = 3) Then
                    If Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, 6).Value & "") <> "" Then
                        S_SpdAddRow(FpSpread1.ActiveSheet.ActiveRowIndex + 1)
                    Else
                        FpSpread1.ActiveSheet.ActiveColumnIndex = 2
                    End If
                Else
                    ' In column 6, Enter is left to the editor, which inserts a line break; the
                    ' help text tells users to move with Tab there.
                    If FpSpread1.ActiveSheet.ActiveColumnIndex = 6 Then     'HACK: テキストカラムではスルー
                        Exit Sub
                    End If
                    ' Sending Tab turns Enter into a move to the next cell.
                    SendKeys.Send(vbTab)
                End If
            End If


        Else
            ' In view-only modes, Enter at column 10 or beyond wraps to row 0, column 2 on the
            ' last row, and moves as Tab on other rows.
            If e.KeyCode = Keys.Enter Then
                If FpSpread1.ActiveSheet.ActiveColumnIndex >= 10 Then
                    If FpSpread1.ActiveSheet.ActiveRowIndex = FpSpread1.ActiveSheet.RowCount - 1 Then
                        FpSpread1.ActiveSheet.SetActiveCell(0, 2)
                        FpSpread1.ShowColumn(0, 2, FarPoint.Win.Spread.HorizontalPosition.Left)
                        FpSpread1.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)
                    Else
                        SendKeys.Send(vbTab)
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub FpSpread1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles FpSpread1.KeyUp
        ' Any key released at column 10 or beyond on the last row sends the cursor back to the
        ' top-left entry cell. This applies in every mode.
        If FpSpread1.ActiveSheet.ActiveColumnIndex >= 10 And FpSpread1.ActiveSheet.ActiveRowIndex = FpSpread1.ActiveSheet.RowCount - 1 Then
            FpSpread1.ActiveSheet.SetActiveCell(0, 2)
            FpSpread1.ShowColumn(0, 2, FarPoint.Win.Spread.HorizontalPosition.Left)
            FpSpread1.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)
        End If
    End Sub
#End Region

    '''<summary>コンボボックスでキーダウンイベント</summary>
    '''<param name="sender">イベントの発生源</param>
    '''<param name="e">キー情報</param>
    Private Sub Combo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ObjSpreadCombo.KeyDown
        Select Case e.KeyCode
            ' When Enter is pressed in the combo, the next drop-down is suppressed.
            Case Keys.Enter
                '入力可能フラグ
                ObjBlnEnterKey = True
            Case Keys.F4
            Case Else
        End Select
    End Sub

    '''<summary>ドロップダウン制御</summary>
    '''<param name="sender">イベントの発生源</param>
    '''<param name="e">終了情報</param>
    Private Sub Combo_DropDown(ByVal sender As Object, ByVal e As FarPoint.Win.DropDownEventArgs) Handles ObjSpreadCombo.DropDown
        ' The flag cancels exactly one drop-down after Enter and is then cleared, so confirming a
        ' choice does not reopen the list.
        e.Cancel = ObjBlnEnterKey
        ObjBlnEnterKey = False
    End Sub

#Region "セル外し"
    Private Sub FpSpread1_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpSpread1.LeaveCell
        ' ｾﾙの値が数字型以外の時数字以外が入力されている時の処理
        '２．列“数量”（７）の値が数字型（数字と小数点）のみの判定を行い、
        'True時の処理を行う
        If e.Column = 7 Then
            ' A trailing space is added before trimming, so an empty cell becomes "" and fails
            ' IsNumeric. Numeric text is formatted with "#,##0.00"; anything else becomes "0.00".
            ' Columns 8 and 9 follow the same rule.
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(e.Row, 7).Value & Space(1))) = True Then
                '書式設定
                FpSpread1.ActiveSheet.Cells(e.Row, 7).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(e.Row, 7).Value & Space(1)), "#,##0.00")
            Else
                '小数点ゼロを２桁セットしなおす
                FpSpread1.ActiveSheet.Cells(e.Row, 7).Value = "0.00"
            End If
        End If

        If e.Column = 8 Then
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(e.Row, 8).Value & Space(1))) = True Then
                '書式設定
                FpSpread1.ActiveSheet.Cells(e.Row, 8).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(e.Row, 8).Value & Space(1)), "#,##0.00")
            Else
                '小数点ゼロを２桁セットしなおす
                FpSpread1.ActiveSheet.Cells(e.Row, 8).Value = "0.00"
            End If
        End If

        If e.Column = 9 Then
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(e.Row, 9).Value & Space(1))) = True Then
                '書式設定
                FpSpread1.ActiveSheet.Cells(e.Row, 9).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(e.Row, 9).Value & Space(1)), "#,##0.00")
            Else
                '小数点ゼロを２桁セットしなおす
                FpSpread1.ActiveSheet.Cells(e.Row, 9).Value = "0.00"
            End If
        End If
        ' The column 2 code is normalized to "0" format, with non-numeric text becoming "0". A
        ' lookup runs only when the code differs from column 37 and is nonzero.
        If e.Column = 2 Then
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(e.Row, 2).Value & Space(1))) = True Then
                '書式設定
                FpSpread1.ActiveSheet.Cells(e.Row, 2).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(e.Row, 2).Value & Space(1)), "0")
            Else
                FpSpread1.ActiveSheet.Cells(e.Row, 2).Value = "0"
            End If

            If Trim(FpSpread1.ActiveSheet.Cells(e.Row, 2).Value & Space(1)) <> Trim(FpSpread1.ActiveSheet.Cells(e.Row, 37).Value & Space(1)) Then
                If CDbl(FpSpread1.ActiveSheet.Cells(e.Row, 2).Value) <> 0 Then
                    ' Int truncates the code before the lookup. On failure, column 38 is set to 1
                    ' and e.Cancel keeps the cursor in the cell. On success, column 38 is reset to
                    ' 0.
                    If P_SetGetMfShohin(Int(FpSpread1.ActiveSheet.Cells(e.Row, 2).Value), e.Row, 1, "") = False Then
                        FpSpread1.ActiveSheet.Cells(e.Row, 38).Value = 1
                        e.Cancel = True
                    Else
                        FpSpread1.ActiveSheet.Cells(e.Row, 38).Value = 0
                    End If
                End If
            End If
        End If
        '判定のまとめ
        If e.Column = 7 Or e.Column = 9 Or e.Column = 8 Then
            ' Totals are recalculated after leaving any of the three numeric columns, using the
            ' values already reformatted above.
            S_ReCalc()
        End If

        ' When the target cell is locked, the target moves one more step in the same direction.
        ' For example, moving right from column 5 onto a locked column 6 lands on column 7; moving
        ' down from row 3 onto a locked row 4 lands on row 5.
        If FpSpread1.ActiveSheet.Cells(e.NewRow, e.NewColumn).Locked = True Then
            If e.Row = e.NewRow Then
                If e.Column < e.NewColumn Then
                    e.NewColumn = e.NewColumn + 1
                Else
                    e.NewColumn = e.NewColumn - 1
                End If
            ElseIf e.Row < e.NewRow Then
                e.NewRow = e.NewRow + 1
            Else
                e.NewRow = e.NewRow - 1
            End If
        End If
    End Sub
#End Region


End Class
