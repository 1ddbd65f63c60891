' Shows a list of records in a spread grid and lets the user search, pick a row or send the list
' to output, with the behavior set by a mode read from ComMjVariable.PubIntCtrl002 at load. Load
' sets the caption, the tab order and the default date ranges for that mode. It opens the data
' database if it is not already open, and it stops the grid from acting on F1–F12. Keystrokes
' reach the form first through KeyPreview, and unmodified Enter and function keys are routed to
' the same handler the buttons use, while F10 is taken earlier in ProcessCmdKey. Enter on column
' 0, the F5 button and the column-0 grid button all pass a row index to S_Selected, and F1 always
' rebuilds the grid before filling it. Every filter text box shares one set of handlers for
' select-all, Enter-to-next, IME mode and date formatting on leave.
Partial Public Class ComFrmDtShahanLine
    Inherits System.Windows.Forms.Form

    'ミニマムウインドウサイズの為の変数


    '   変      数  :int      ObjIntMode
    '   機      能  :処理モード

    Private Sub ComFrmDtShahanLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKeyCode As Short                ' キーコード引き渡し用変数
        Dim intShift As Short                  ' キーコード引き渡し用変数
        Dim intCtrlMask As Short               '   0=NoMask 1=CtrlMask

        ' KeyCode holds only the physical key, without modifier bits.
        intKeyCode = CShort(e.KeyCode) ' = KeyCode
        ' Integer division by &H10000 moves the modifier flags down to small values: Shift
        ' (&H10000) gives 1, Control (&H20000) gives 2 and Alt (&H40000) gives 4. For example,
        ' Shift+F1 gives 1, so the function-key branch below is skipped.
        intShift = CShort(e.KeyData \ &H10000)

        '---------------------------------------------------------------------------
        '   KEYDOWN イベント
        '       機能:Enter Key でスプレッドの行を選択
        '           :ファンクションキーで各ボタンの処理を行う
        '       変数:なし
        '---------------------------------------------------------------------------

        Const conShift = 1    'ofrmMjmk002.shiftの定数値

        ' This matches only when Control is the sole modifier, so Ctrl+Shift leaves the mask at 0;
        ' intShift is non-zero in that case and still blocks the branch.
        If e.Modifiers = Windows.Forms.Keys.Control Then
            intCtrlMask = conShift
        Else
            intCtrlMask = 0
        End If

        'KeyCodeコンスタントは押された物理キーの値を返してくるが
        'ShiftコンスタントにはそのコンスタントとShiftキーが押されているか否か
        '(2^0=Shift,2^1=Ctrl,2^2=Alt)が
        '加算されて返ってくる為、Keycodeのみの判定ではShift+F1などで
        'F1のみの処理が動作してしまう バグに対応

        If (intShift = 0) And (intCtrlMask = 0) Then
            ' This branch is reached only for a key with no modifier at all.
            Select Case intKeyCode
                Case System.Windows.Forms.Keys.Enter      ' リターンキーが押された場合
                    ' With an empty grid there is no row to select, and ActiveRow is not used.
                    If Me.FpSpread1.ActiveSheet.RowCount <= 0 Then
                        Exit Sub
                    End If
                    '------- スプレッドの全項目
                    If Me.ActiveControl.Name = FpSpread1.Name Then
                        ' Enter selects a row only when the grid has focus and the cursor is in
                        ' column 0, the same column that FpSpread1_ButtonClicked reacts to.
                        If Me.FpSpread1.ActiveSheet.ActiveColumn.Index = 0 Then
                            If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                S_Selected(Me.FpSpread1.ActiveSheet.ActiveRow.Index)
                            End If
                        End If
                    End If

                    'ファンクションキー入力
                Case System.Windows.Forms.Keys.F1                           '   F1 キーが押された
                    ' Each function key reuses CmdFkey_Click, with the matching button as sender,
                    ' so the key and the click take the same path. CmdFkey_Click dispatches on the
                    ' button name and has cases for buttons 1, 5, 8, 10 and 12 only, so the other
                    ' keys reach no case there. KeyEventArgs is accepted because it derives from
                    ' EventArgs.
                    If Me.CmdFkey1.Enabled = True Then CmdFkey_Click(Me.CmdFkey1, e)
                Case System.Windows.Forms.Keys.F2                           '   F2 キーが押された
                    If Me.CmdFkey2.Enabled = True Then CmdFkey_Click(Me.CmdFkey2, e)
                Case System.Windows.Forms.Keys.F3                           '   F3 キーが押された
                    If Me.CmdFkey3.Enabled = True Then CmdFkey_Click(Me.CmdFkey3, e)
                Case System.Windows.Forms.Keys.F4                           '   F4 キーが押された
                    If Me.CmdFkey4.Enabled = True Then CmdFkey_Click(Me.CmdFkey4, e)
                Case System.Windows.Forms.Keys.F5                           '   F5 キーが押された
                    If Me.CmdFkey5.Enabled = True Then CmdFkey_Click(Me.CmdFkey5, e)
                Case System.Windows.Forms.Keys.F6                           '   F6 キーが押された
                    If Me.CmdFkey6.Enabled = True Then CmdFkey_Click(Me.CmdFkey6, e)
                Case System.Windows.Forms.Keys.F7                           '   F7 キーが押された
                    If Me.CmdFkey7.Enabled = True Then CmdFkey_Click(Me.CmdFkey7, e)
                Case System.Windows.Forms.Keys.F8                           '   F8 キーが押された
                    If Me.CmdFkey8.Enabled = True Then CmdFkey_Click(Me.CmdFkey8, e)
                Case System.Windows.Forms.Keys.F9                           '   F9 キーが押された
                    If Me.CmdFkey9.Enabled = True Then CmdFkey_Click(Me.CmdFkey9, e)
                Case System.Windows.Forms.Keys.F10                          '   F10 キーが押された
                    ' F10 bypasses CmdFkey_Click. ProcessCmdKey returns True for an unmodified
                    ' F10, which consumes the key before KeyDown is raised.
                    If Me.CmdFkey10.Enabled = True Then S_CmdF10KeyRun()
                Case System.Windows.Forms.Keys.F11                          '   F11 キーが押された
                    If Me.CmdFkey11.Enabled = True Then CmdFkey_Click(Me.CmdFkey11, e)
                Case System.Windows.Forms.Keys.F12                          '   F12 キーが押された
                    If Me.CmdFkey12.Enabled = True Then CmdFkey_Click(Me.CmdFkey12, e)
            End Select
        End If

    End Sub

    Private Sub ComFrmDtShahanLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ObjCmdFkey() As System.Windows.Forms.Button
        Dim ObjKeystroke As FarPoint.Win.Spread.InputMap

        Dim intWk As Integer
        Dim intI As Short

        '   画面共通設定
        Me.KeyPreview = True
        ' KeyPreview, set just above, lets the form's KeyDown see keys while a child control has
        ' focus; without it the function keys would act only when the form itself had focus.
        Me.StartPosition = FormStartPosition.CenterScreen
        'ミニマムウインドウサイズ 800 * 600 
        ObjIntMinWidth = 800 : ObjIntMinHeigt = 600
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt
        '------------------------
        '   残ボタンクリア
        '------------------------
        ReDim ObjCmdFkey(11)
        ' All twelve buttons go into one array so they can be cleared together. Only four get
        ' captions afterwards, and the rest keep empty text.
        ObjCmdFkey(0) = CmdFkey1 : ObjCmdFkey(1) = CmdFkey2 : ObjCmdFkey(2) = CmdFkey3 : ObjCmdFkey(3) = CmdFkey4 : ObjCmdFkey(4) = CmdFkey5
        ObjCmdFkey(5) = CmdFkey6 : ObjCmdFkey(6) = CmdFkey7 : ObjCmdFkey(7) = CmdFkey8 : ObjCmdFkey(8) = CmdFkey9 : ObjCmdFkey(9) = CmdFkey10
        ObjCmdFkey(10) = CmdFkey11 : ObjCmdFkey(11) = CmdFkey12
        For intI = 0 To ObjCmdFkey.Length - 1
            ' TabStop is turned off on every function button, so Tab and Enter-to-next move only
            ' through the filter fields.
            ObjCmdFkey(intI).Text = "" : ObjCmdFkey(intI).TabStop = False          ' TABストップをオフ
        Next intI
        '
        CmdFkey1.Text = "F1:表示"
        ' CmdFkey10 is not captioned here, so its text stays empty and S_CmdF10KeyRun returns at
        ' its text check.
        CmdFkey5.Text = "F5:選択"
        CmdFkey8.Text = "F8:出力"
        CmdFkey12.Text = "F12:戻る"


        ' タブインデックスの指定
        intWk = 0
        '変更項目
        txtDateSta1.TabIndex = intWk
        ' Tab order runs 0 to 11 through the date ranges, the selection strings, txtSelIndex and
        ' the plate fields. S_EnterKeyToNextControl follows this order when Enter is pressed.
        intWk = intWk + 1
        txtDateEnd1.TabIndex = intWk
        intWk = intWk + 1
        txtDateSta2.TabIndex = intWk
        intWk = intWk + 1
        txtDateEnd2.TabIndex = intWk
        intWk = intWk + 1
        txtDateSta3.TabIndex = intWk
        intWk = intWk + 1
        txtDateEnd3.TabIndex = intWk
        intWk = intWk + 1

        txtSelString1.TabIndex = intWk
        intWk = intWk + 1

        txtSelString2.TabIndex = intWk
        intWk = intWk + 1

        txtSelString3.TabIndex = intWk
        intWk = intWk + 1

        txtSelIndex.TabIndex = intWk
        intWk = intWk + 1

        txtNumPlateR.TabIndex = intWk
        intWk = intWk + 1

        txtNumPlate4N.TabIndex = intWk


        ' Mode 0 is rewritten to 1 below, so the second Select Case uses Case 1 for it and never
        ' sees 0.
        ObjIntMode = ComMjVariable.PubIntCtrl002

        Me.Text = MjComFileCtrl.P_GetVersion(0)
        Me.Text = Me.Text & " 車販データ一覧"


        Select Case ObjIntMode
            Case 0          'コピー選択
                ObjIntMode = 1
                Me.Text = Me.Text & Space(1) & "(新規作成コピーデータ選択)"
            Case 2          '注文入力
                Me.Text = Me.Text & Space(1) & "(注文入力データ選択)"
                ' Modes 2 and 3 hide the third date range and its labels. Their defaults below
                ' fill range 2 instead.
                Me.lblDate3.Visible = False
                Me.txtDateSta3.Visible = False
                Me.txtDateEnd3.Visible = False
                Me.lblTilda3.Visible = False
            Case 3          '見積変更
                Me.Text = Me.Text & Space(1) & "(見積変更データ選択)"
                Me.lblDate3.Visible = False
                Me.txtDateSta3.Visible = False
                Me.txtDateEnd3.Visible = False
                Me.lblTilda3.Visible = False
            Case 4          '注文変更
                Me.Text = Me.Text & Space(1) & "(注文変更データ選択)"
            Case 5
                Me.Text = Me.Text & Space(1) & "(自動車販売データ参照選択)"
            Case 11         '照会(検索)
                Me.Text = Me.Text & Space(1) & "(自動車販売データ照会選択)"
            Case 21         '下取車入力選択
                Me.Text = Me.Text & Space(1) & "(自動車販売データ下取車 選択)"
                ' Mode 21 relabels three captions, and it also uses its own grid layout and fill
                ' routine.
                Me.lblShadaiNo.Text = "下取車車台番号"
                Me.lblCarName.Text = "下取車名"
                Me.lblTorokuNo.Text = "下取車登録番号"
            Case 31          '注文データコピー
                Me.Text = Me.Text & Space(1) & "(注文データ作成 コピーデータ選択)"
        End Select

        ' The form clear runs here, before the default dates below are written.
        lblInfo.Text = ""

        'スプレッド以外の初期化
        Call S_FormClear()

        'スプレッド初期化
        If ObjIntMode = 21 Then
            ' The same mode-21 test is repeated in the F1 handler, so the grid layout always
            ' matches the routine that fills it.
            Call S_SpdInitShitadori()
        Else
            Call S_SpdInit()
        End If
        'テキストボックスの初期化
        txtDateEnd1.Text = MjComStringProc.P_GetDayOfNow(0)
        ' Range 1 defaults to the twelve months ending today, with the end date written first and
        ' the start date computed from it. Mode 21 later overrides both values.
        txtDateSta1.Text = MjComStringProc.P_GetDateAddMonth(-12, txtDateEnd1.Text)

        Select Case ObjIntMode
            Case 1          'コピー選択
            Case 2          '注文入力
                ' Modes 2 and 3 add a six-month range 2, and modes 4 and 5 add a three-month range
                ' 3, each ending today.
                txtDateEnd2.Text = MjComStringProc.P_GetDayOfNow(0)
                txtDateSta2.Text = MjComStringProc.P_GetDateAddMonth(-6, txtDateEnd2.Text)
            Case 3          '見積変更
                txtDateEnd2.Text = MjComStringProc.P_GetDayOfNow(0)
                txtDateSta2.Text = MjComStringProc.P_GetDateAddMonth(-6, txtDateEnd2.Text)
            Case 4          '受注変更
                txtDateEnd3.Text = MjComStringProc.P_GetDayOfNow(0)
                txtDateSta3.Text = MjComStringProc.P_GetDateAddMonth(-3, txtDateEnd3.Text)
            Case 5          '仮受変更
                txtDateEnd3.Text = MjComStringProc.P_GetDayOfNow(0)
                txtDateSta3.Text = MjComStringProc.P_GetDateAddMonth(-3, txtDateEnd3.Text)
            Case 11          '照会
            Case 21          '下取車入力選択
                ' Mode 21 leaves ranges 1 and 2 open at the start, with only an end of today, and
                ' gives range 3 a six-month window.
                txtDateEnd1.Text = MjComStringProc.P_GetDayOfNow(0)
                txtDateEnd2.Text = MjComStringProc.P_GetDayOfNow(0)
                txtDateEnd3.Text = MjComStringProc.P_GetDayOfNow(0)
                txtDateSta1.Text = ""
                txtDateSta2.Text = ""
                txtDateSta3.Text = MjComStringProc.P_GetDateAddMonth(-6, txtDateEnd3.Text)

            Case 31 '注文データコピー

        End Select

        ' The flag becomes True only when this form performs the open itself. It stays False when
        ' the database was already open.
        ObjblnMyDbOpen = False
        If ComMjOLE.PubBlnOpenModeData = False Then                    ' DB Open Flag
            '   Select mdb Open
            If ComMjOLE.P_JetMdbOpenDataMDB = False Then
                ' If the open fails, the form closes and the keymap changes below are skipped.
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                "処理を中止します。", "S", 1)
                Me.Close()
                Exit Sub
            End If
            ObjblnMyDbOpen = True

        End If

        'スプレッドキーマップ変更
        ObjKeystroke = Me.FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' Each function key is mapped to no action in the grid's input map while focus is inside
        ' the grid. The grid then does nothing with F1–F12, and the form's key handling acts on
        ' them.
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjKeystroke.Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)


    End Sub
    '   機      能  :リサイズ時のフォームのコントロール位置、大きさの再設定
    '   備      考  :
    Private Sub ComFrmDtShahanLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim ObjCmdFkey() As System.Windows.Forms.Button
        Dim intBtnSpace As Integer                  ' ボタンとボタンのスペース
        Dim intWid As Integer                       ' コントロール幅
        Dim intSpdHei As Integer
        Dim intI As Integer                         ' ワーク

        Dim intBtnHeight As Integer
        Dim intPanelHight As Integer
        Dim intPanelRightSpace As Integer
        Dim intPanelBottomSpace As Integer
        Dim intPanelLeftSpace As Integer

        ' Every layout measure is scaled by PubDblAdjustFactor and stored as an Integer, so
        ' fractional results are rounded.
        intBtnHeight = 20 * ComMjVariable.PubDblAdjustFactor
        intBtnSpace = 5 * ComMjVariable.PubDblAdjustFactor             ' ボタンとボタンのスペース
        intPanelHight = 33 * ComMjVariable.PubDblAdjustFactor
        intPanelLeftSpace = 2 * ComMjVariable.PubDblAdjustFactor   ' フォーム左端からのスペース
        intPanelBottomSpace = 80 * ComMjVariable.PubDblAdjustFactor
        intPanelRightSpace = 14 * ComMjVariable.PubDblAdjustFactor

        ' Setting Width or Height here raises Resize again, and the second pass lays out with the
        ' clamped size.
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt
        End If

        ' At a factor of 1 and the 600-pixel minimum, the grid height is 600 − 185 = 415 and the
        ' grid width is 800 − 30 = 770.
        intSpdHei = Me.Height - 185 * ComMjVariable.PubDblAdjustFactor
        Me.FpSpread1.Height = intSpdHei
        '   スプレッドの幅指定
        Me.FpSpread1.Width = Me.Width - 30 * ComMjVariable.PubDblAdjustFactor
        Me.Panel1.Height = intPanelHight
        Me.Panel1.Left = intPanelLeftSpace
        Me.Panel1.Width = Me.Width - intPanelRightSpace
        ' The button panel sits 80 units above the form's bottom edge, at top 520 for a 600-high
        ' form, and is 786 wide for an 800-wide form.
        Me.Panel1.Top = Me.Height - intPanelBottomSpace

        '   ボタン類
        ReDim ObjCmdFkey(11)
        ObjCmdFkey(0) = CmdFkey1 : ObjCmdFkey(1) = CmdFkey2 : ObjCmdFkey(2) = CmdFkey3 : ObjCmdFkey(3) = CmdFkey4 : ObjCmdFkey(4) = CmdFkey5
        ObjCmdFkey(5) = CmdFkey6 : ObjCmdFkey(6) = CmdFkey7 : ObjCmdFkey(7) = CmdFkey8 : ObjCmdFkey(8) = CmdFkey9 : ObjCmdFkey(9) = CmdFkey10
        ObjCmdFkey(10) = CmdFkey11 : ObjCmdFkey(11) = CmdFkey12

        ' Twelve equal buttons are fitted with thirteen gaps. At a factor of 1 and a panel width
        ' of 786, the width is Int((786 − 65) / 12) = 60.
        intWid = Int((Me.Panel1.Width - 13 * intBtnSpace) / 12)
        ObjCmdFkey(0).Left = intBtnSpace
        ObjCmdFkey(0).Top = intBtnSpace
        ObjCmdFkey(0).Width = intWid
        ObjCmdFkey(0).Height = intBtnHeight
        ObjCmdFkey(0).TabStop = False
        ' Each button is placed one gap to the right of the previous one and copies its size. With
        ' 60-wide buttons and 5-unit gaps, the lefts run 5, 70, 135 and so on up to 720, so the
        ' last right edge is 780, inside the 786 panel.
        For intI = 0 To ObjCmdFkey.Length - 2
            ObjCmdFkey(intI + 1).Left = ObjCmdFkey(intI).Left + ObjCmdFkey(intI).Width + intBtnSpace
            ObjCmdFkey(intI + 1).Top = ObjCmdFkey(intI).Top
            ObjCmdFkey(intI + 1).Width = ObjCmdFkey(intI).Width
            ObjCmdFkey(intI + 1).Height = ObjCmdFkey(intI).Height
        Next intI

    End Sub

    ''' <summary>
    ''' Clicks are wired only for buttons 1, 5, 8, 10 and 12. KeyDown also calls this handler for
    ''' the other keys, but no case below matches those buttons.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey5.Click, CmdFkey8.Click, CmdFkey10.Click, CmdFkey12.Click
        Dim ObjBtn As System.Windows.Forms.Button = sender

        '-------------------------------------------------------------------------------
        '   CLICK イベント
        '       機能:コマンドボタンのボタンのハンドル
        '-------------------------------------------------------------------------------
        'ファンクションキーイベント

        Select Case ObjBtn.Name
            Case Me.CmdFkey1.Name '   F1:表示
                ' The search does not run unless P_DataCheck accepts the filter fields.
                If P_DataCheck() = False Then
                    Exit Sub
                End If

                Cursor.Current = Cursors.WaitCursor

                If ObjIntMode = 21 Then
                    ' The grid is reinitialized before every fill. The fill routine returns the
                    ' row count, and 0 shows a message instead of moving focus to the grid.
                    Call S_SpdInitShitadori()
                    If P_FormSetShitadori() = 0 Then
                        ComMjMsgBox.S_MsgBox("対象データは０件です。", "I", 1)
                    Else
                        '   スプレッドへのフォーカスの移動
                        Me.FpSpread1.Focus()
                    End If
                Else
                    Call S_SpdInit()
                    If P_FormSet() = 0 Then
                        ComMjMsgBox.S_MsgBox("対象データは０件です。", "I", 1)
                    Else
                        '   スプレッドへのフォーカスの移動
                        Me.FpSpread1.Focus()
                    End If

                End If
                Cursor.Current = Cursors.Default

                '   選択
            Case Me.CmdFkey5.Name                         '   F5:選択
                ' F5 selects the active row without the focus and column-0 checks that the Enter
                ' path uses.
                If Me.FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                If Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                    S_Selected(Me.FpSpread1.ActiveSheet.ActiveRow.Index)
                End If

                '   出力
            Case Me.CmdFkey8.Name                        '   F8:出力
                If Me.FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                ' These shared values are set before the modal selection dialog opens. That dialog
                ' leaves the chosen output kind in PubIntCtrl003, which is read after it closes.
                PubIntCtrl001 = 2110                    ' システムコード
                PubIntCtrl005 = 0
                PubIntCtrl003 = 0                      '条件 0:ページなし出力 1:ページ付き 2:終了ページのみ付け 
                ComFrmEtcSelect.ShowInTaskbar = False
                ComFrmEtcSelect.ShowDialog()
                ComFrmMsgDummy.ShowDialog()

                ' Activate brings this form back to the front after the two modal dialogs close.
                Activate()
                ' Values 1 and 2 go to text output, and values 3 to 11 build the report query and
                ' then show the report form modally. Any other value does nothing, including the 0
                ' set above if the dialog leaves it unchanged.
                Select Case PubIntCtrl003
                    Case 1, 2 'CSV出力
                        If P_PutTextDataNew(PubIntCtrl003) = False Then
                        End If
                    Case 3 To 11
                        S_MakeSqlForRptDtShahanLine(PubIntCtrl003)
                        ComRptDtShahanLineForm.ShowInTaskbar = False
                        ComRptDtShahanLineForm.ShowDialog()

                End Select

            Case Me.CmdFkey10.Name
                S_CmdF10KeyRun()

            Case Me.CmdFkey12.Name
                ' Exit Sub right after Close skips the rest of the handler.
                Me.Close()
                Exit Sub
        End Select

    End Sub

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateSta1.Enter, txtDateEnd1.Enter, txtDateSta2.Enter, txtDateEnd2.Enter, txtDateSta3.Enter, txtDateEnd3.Enter, txtSelString1.Enter, txtSelString2.Enter, txtSelString3.Enter, txtNumPlate4N.Enter, txtNumPlateR.Enter

        Dim ObjCtl As System.Windows.Forms.TextBox

        ObjCtl = sender
        ' All text is selected on entry, so typing replaces the old value.
        ObjCtl.SelectAll()

    End Sub

    '   機      能  :EnterKeyを押されたらNextControlにフォーカスシフト
    '           :元に戻すにはこのイベントプロシージャを解除する
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDateSta1.KeyPress, txtDateEnd1.KeyPress, txtDateSta2.KeyPress, txtDateEnd2.KeyPress, txtDateSta3.KeyPress, txtDateEnd3.KeyPress, txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelString3.KeyPress, txtNumPlate4N.KeyPress, txtNumPlateR.KeyPress
        ' Enter moves focus to the next control in tab order, wrapping from the last field back to
        ' the first. Because the function buttons have no tab stop, they are skipped.
        If e.KeyChar = Chr(System.Windows.Forms.Keys.Enter) Then
            ' タブオーダーが次のコントロールへフォーカス移動(入力単位の所へ)
            Me.SelectNextControl(sender, True, True, True, True)
            ' Setting Handled keeps the Enter character from reaching the text box.
            e.Handled() = True
        End If
    End Sub

    '入力コントロールのIMEモードをセットする
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateSta1.GotFocus, txtDateEnd1.GotFocus, txtDateSta2.GotFocus, txtDateEnd2.GotFocus, txtDateSta3.GotFocus, txtDateEnd3.GotFocus, txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelString3.GotFocus, txtNumPlate4N.GotFocus, txtNumPlateR.GotFocus
        '日付はImeModeを変換なしに設定
        Dim ObjName As String
        Dim objctl As System.Windows.Forms.TextBox

        ' Dispatch is by the runtime type name, and the ComboBox branch takes no action. Each
        ' control in the Handles list is then matched by name.
        ObjName = sender.GetType.Name
        If ObjName = "ComboBox" Then
        ElseIf ObjName = "TextBox" Then

            Select Case CType(sender, System.Windows.Forms.TextBox).Name
                Case txtDateSta1.Name
                    ' The GoTo statements share the assignment under the label. The date boxes and
                    ' txtNumPlate4N get IME disabled, txtSelString2, txtSelString3 and
                    ' txtNumPlateR get Hiragana, and txtSelString1 gets Off.
                    GoTo IME_Disable_NEXT
                Case txtDateEnd1.Name
                    GoTo IME_Disable_NEXT
                Case txtDateSta2.Name
                    GoTo IME_Disable_NEXT
                Case txtDateEnd2.Name
                    GoTo IME_Disable_NEXT
                Case txtDateSta3.Name
                    GoTo IME_Disable_NEXT
                Case txtDateEnd3.Name
                    GoTo IME_Disable_NEXT
                Case txtNumPlate4N.Name
IME_Disable_NEXT:
                    objctl = sender
                    objctl.ImeMode = Windows.Forms.ImeMode.Disable
                Case txtSelString2.Name
                    GoTo IME_Enable_NEXT
                Case txtSelString3.Name
                    GoTo IME_Enable_NEXT
                Case txtNumPlateR.Name
IME_Enable_NEXT:
                    objctl = sender
                    objctl.ImeMode = Windows.Forms.ImeMode.Hiragana
                Case txtSelString1.Name
                    objctl = sender
                    objctl.ImeMode = Windows.Forms.ImeMode.Off
            End Select

        End If

    End Sub

    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateSta1.Leave, txtDateEnd1.Leave, txtDateSta2.Leave, txtDateEnd2.Leave, txtDateSta3.Leave, txtDateEnd3.Leave, txtSelString1.Leave, txtSelString2.Leave, txtSelString3.Leave, txtNumPlate4N.Leave, txtNumPlateR.Leave
        '日付の場合、半角数字に変更してからフォーマット整形
        Dim objctl As System.Windows.Forms.TextBox
        objctl = sender

        Select Case CType(sender, System.Windows.Forms.TextBox).Name
            Case txtDateSta1.Name, txtDateSta2.Name, txtDateSta3.Name, txtDateEnd1.Name, txtDateEnd2.Name, txtDateEnd3.Name
                ' Appending a space and trimming turns whitespace-only text into an empty string,
                ' so only non-blank text is passed to P_DateFormat2.
                If Trim(objctl.Text & Space(1)) = "" Then
                    objctl.Text = ""
                Else
                    objctl.Text = MjComStringProc.P_DateFormat2(objctl.Text, 0)
                End If
        End Select

    End Sub

    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked

        '   選択
        If e.Column = 0 Then                        ' 対象列
            ' A negative row, such as a header, is ignored, and only the column-0 button selects.
            If e.Row >= 0 Then
                S_Selected(e.Row)
            End If
        End If

    End Sub

    Private Sub FpSpread1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.GotFocus
        '   スプレットのフォーカス(戻る)が来たときに先頭のコントロールにフォーカスをセットする

        If Me.FpSpread1.ActiveSheet.RowCount <= 0 Then
            ' When the grid receives focus with no rows, focus is sent back to the first date
            ' field, and any error from Focus is suppressed.
            On Error Resume Next
            Me.txtDateSta1.Focus()
            On Error GoTo 0
        End If


    End Sub
    Private Sub S_CmdF10KeyRun()
        ' This returns early when CmdFkey10 is disabled, hidden or has blank text. Load clears
        ' that text, so the check on the next line returns in that state.
        If Me.CmdFkey10.Enabled = False Or Me.CmdFkey10.Visible = False Then Exit Sub
        If Trim(Me.CmdFkey10.Text & "") = "" Then Exit Sub

    End Sub
    '   条      件  :
    '   機      能  :F10キーでの対処
    '   備      考  :
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message,
       ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' ProcessCmdKey runs before KeyDown. keyData must equal F10 exactly, so Shift+F10 or
        ' Ctrl+F10 falls through to the base class. Returning True marks the key as handled and
        ' stops its further processing.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

End Class
