' Shows vehicle weight-tax amounts from table TblMfCarEtc in a spread grid and, depending on the
' caller's mode, lets the user browse them, pick one amount, or edit and save them. Three combo
' boxes are chained: changing the period refills the reduction types, changing the reduction type
' refills the car types, and changing the car type calls P_FormSet to reload the grid.
' ObjIntJobMode, read from PubStrArg1 in Load, picks the behaviour. In mode 1 a click on a
' positive amount puts it into PubStrSelectIndex1-3 and closes the form; in mode 2 F2 unlocks the
' amount cells, F10 checks them and writes every row in one transaction, and F11 reloads and
' discards the edits. ObjIntEtnryMode is shared by all handlers to track whether no rows are shown
' (0), rows are locked (1) or being edited (2), and the form refuses to close while it is 2.
Option Strict Off
Option Explicit On
Public Class ComFrmJuryoZei

    '画面共通Width,Height
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeight As Integer
    ''' <summary>
    ''' Set only in Load and then read by S_SpdInit, the click handler, the buttons and P_FormSet;
    ''' any value other than 1 or 2 behaves as browse mode.
    ''' </summary>
    Private ObjIntJobMode As Integer '0:照会モード 1:選択入力モード 2:メンテモード
    ''' <summary>
    ''' Written by P_FormSet (1 when mode 2 has rows, else 0), set to 2 by F2, and set back by F11
    ''' or after a save; it gates F2, F10, the Enter navigation and FormClosing.
    ''' </summary>
    Private ObjIntEtnryMode As Integer  '0:入力無し 1:照会モード 2:入力モード
    ''' <summary>
    ''' Title without a mode suffix, kept so that S_ReadOnly can append "(照会モード)" or "(変更モード)" each
    ''' time without the suffixes piling up.
    ''' </summary>
    Private ObjStrOriginalTitle As String
    ''' <summary>
    ''' Header renderers and borders are created in S_SpdInit and kept in fields so the grid can
    ''' keep using them after that method returns.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
    ''' <summary>
    ''' Grid column layout, with indexes 0 to 10. Kingaku, Suryo, YobiDbl and SORT_ID are the four
    ''' amount columns, headed 3年, 2年, 1年 and 新車届時. ColSta, GrpCd, DtlKey and ColEnd get width 0 and
    ''' are hidden; GrpCd and DtlKey hold the record key that P_Update uses.
    ''' </summary>
    Public Enum ObjSpd As Integer
        ColSta = 0          'A:
        Name1               'B:
        Name2               'C:
        YobiTxt             'D:
        Kingaku             'E:
        Suryo               'F:
        YobiDbl             'G:
        SORT_ID             'H:
        GrpCd               'I:
        DtlKey              'J:
        ColEnd              'K:
    End Enum
    ''' <summary>
    ''' True only when this form opened the database itself, so that FormClosed leaves alone a
    ''' connection the caller opened.
    ''' </summary>
    Private ObjBlnDbMyOpen As Boolean       'DB OPEN フラグ
    Const ObjCnStrNewDataDay As String = "2016/04/01"
    ''' <summary>
    ''' Compared as text with the formatted current date to pick the default period; for example
    ''' "2017/04/30" sorts before this value and so selects index 1.
    ''' </summary>
    Const ObjCnStrNewDataDay2017 As String = "2017/05/01"

    ''' <summary>
    ''' Closes the Access database only when Load opened it, then disposes the form.
    ''' </summary>
    Private Sub ComFrmShameiLine_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        '終了処理
        If ObjBlnDbMyOpen Then
            'Access Close
            Call S_JetMdbCloseDataMdb()
        End If

        'オブジェクト変数をクリア
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' While cells are being edited (mode 2), every close request is cancelled, including the
    ''' window's close box and Me.Close calls, so the user has to finish with F10 or cancel with F11
    ''' first.
    ''' </summary>
    Private Sub ComFrmJuryoZei_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If ObjIntEtnryMode = 2 Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Order matters here: the database and ObjIntJobMode must be ready before S_SpdInit, and both
    ''' must come before the period combo is set, because setting it starts the combo chain that
    ''' fills the grid.
    ''' </summary>
    Private Sub ComFrmShameiLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Lets the form's KeyDown see function keys before the focused control does.
        Me.KeyPreview = True
        ObjBlnDbMyOpen = False  'DB OPEN フラグ
        '初期処理
        If PubBlnOpenModeData = False Then
            'Databaseオープンでない時は
            'データベースオープン
            If P_JetMdbOpenDataMDB() = False Then
                'データベースオープンエラー
                Call S_MsgBox("データベースOPENエラー" & vbCrLf _
                            & "処理を中止します。", "S", 1)
                ' Exit Sub stops the rest of the setup from running against a database that is not
                ' open.
                Me.Close()
                Exit Sub
            End If
            ' Only set when the open succeeded, so FormClosed closes only what this form opened.
            ObjBlnDbMyOpen = True
        End If

        '初期化

        'フォーム最小サイズ
        ObjIntMinWidth = CInt(800 * PubDblAdjustFactor)
        ' For example, an adjust factor of 1.25 gives a minimum size of 1000 x 750.
        ObjIntMinHeight = CInt(600 * PubDblAdjustFactor)
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight

        '
        ObjIntJobMode = Int(PubStrArg1)     '0:照会モード 1:選択入力モード 2:メンテモード

        'コマンドボタン初期化
        CmdF5Key.Visible = False    '
        ' All optional buttons start hidden and each mode shows its own; F7 is the only one shown
        ' in every mode.
        CmdF2Key.Visible = False    '
        CmdF5Key.Visible = False    '
        CmdF10Key.Visible = False   '
        CmdF11Key.Visible = False    '


        'ツールチップ
        ToolTip1.InitialDelay = 2000    '表示開始まで
        ToolTip1.ReshowDelay = 1000     '次のヒントが現れるまで
        ToolTip1.AutoPopDelay = 10000   '非表示まで
        ToolTip1.ShowAlways = True      '常に表示

        CmdF7Key.Visible = True         '

        ' ''ツールチップ内容
        ToolTip1.SetToolTip(CmdF7Key, "エコカー減税対象車一覧" & vbCrLf _
                                    & "国土交通省ホームページへリンクします")
        ' The F5 caption is set in every mode, but the button is shown only in selection mode.
        CmdF5Key.Text = "F5:対象車両"

        'ローカル変数
        ObjIntEtnryMode = 0
        Select Case ObjIntJobMode
            Case 1  '選択入力モード

                '画面title 重量税選択
                Me.Text = P_GetVersion(0) & " 重量税選択"
                ' Saved before S_ReadOnly runs so the suffix-free title can be rebuilt later.
                ObjStrOriginalTitle = Me.Text

                ' The caller passes the header line in PubStrArg0.
                lblTopInfo.Text = PubStrArg0    'ヘッダ文字列
                lblInfo.Text = "設定するデータをクリックして下さい。"
                lblInfo.ForeColor = System.Drawing.Color.Blue

                ' F5 shows the text the caller passed in PubStrArg5.
                CmdF5Key.Visible = True         '
                ToolTip1.SetToolTip(CmdF5Key, "設定済対象車両情報表示")
                ToolTip1.SetToolTip(CmdExit, "前画面に戻ります。")

            Case 2  '照会・メンテモード

                Me.Text = P_GetVersion(0) & " 重量税メンテ"
                ObjStrOriginalTitle = Me.Text

                lblTopInfo.Text = ""
                lblInfo.Text = ""

                ' Maintenance mode exposes F2 (edit), F10 (save) and F11 (cancel); their enabled
                ' state is then switched by S_ReadOnly.
                CmdF2Key.Visible = True         '
                CmdF10Key.Visible = True        '
                CmdF11Key.Visible = True        '


                ToolTip1.SetToolTip(CmdF2Key, CmdF2Key.Text & ":金額変更を可能にします。")

                ToolTip1.SetToolTip(CmdF10Key, CmdF10Key.Text & ":変更データをデータベースに登録します。")

                ToolTip1.SetToolTip(CmdF11Key, CmdF11Key.Text & ":変更前に戻して照会モードにします。")


            Case Else   '0:照会モード

                Me.Text = P_GetVersion(0) & " 重量税照会"

                lblTopInfo.Text = ""
                lblInfo.Text = ""
                ToolTip1.SetToolTip(CmdExit, "終了します。")

        End Select

        ' The grid columns and cell types must exist before the combo chain below writes rows into
        ' them.
        Call S_SpdInit()

        CmbSelect.DropDownStyle = ComboBoxStyle.DropDownList
        CmbSelect.Items.Clear()
        ' The order of these four items is meaningful: the selected index is passed as the period
        ' code to S_SetComboBox_MfCarEtcJuryoZeiGenmen and is used to choose the default reduction
        ' type.
        CmbSelect.Items.Add("2016/04/01まで")
        CmbSelect.Items.Add("2017/05/01まで")
        CmbSelect.Items.Add("新規登録2017/05/01以降")
        CmbSelect.Items.Add("継続検査2017/05/01以降")

        ' Before the 2017 date the default is index 1; from that date on it is index 3. Assigning
        ' SelectedIndex fires CmbSelect_SelectedIndexChanged and the rest of the chain.
        If P_DateFormat2(Now.ToString, 0) < ObjCnStrNewDataDay2017 Then
            CmbSelect.SelectedIndex = 1
        Else
            CmbSelect.SelectedIndex = 3
        End If


        ' An empty reduction-type list after the chain means no settings were found for the
        ' period.
        If CmbGenmenType.Items.Count <= 0 Then
            Call S_MsgBox("重量税設定値エラー" & vbCrLf _
                        & "処理を継続できません。", "S", 1)
            Me.Close()
        End If

        ' Maps F1-F12 to no action inside the grid, so the grid does not handle them itself (for
        ' example F2 starting cell edit) and they reach this form's KeyDown handler.
        Dim myinputmap As FarPoint.Win.Spread.InputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        With myinputmap
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            .Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        End With

        If ObjIntJobMode = 2 Then
            ' Maintenance starts locked; this also disables F10/F11 and sets the title suffix.
            Call S_ReadOnly(True)
        End If

    End Sub

    'ファンクションキー押下処理
    Private Sub ComFrmShameiLine_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' KeyData divided by &H10000 leaves only the modifier bits (Shift 1, Control 2, Alt 4), so
        ' Shift is 0 only when no modifier is held. Control alone goes to the outer Else branch,
        ' which does nothing.
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        Dim ShiftCnt As Short
        '
        If e.Modifiers = Keys.Control Then
            ShiftCnt = 1
        Else
            ShiftCnt = 0
        End If
        '
        If ShiftCnt = 0 Then

            If Shift = 0 Then

                Select Case KeyCode

                    ' Enter moves between the amount cells through FpSpread1_EnterControl, but
                    ' only when the grid has rows and has focus.
                    Case Keys.Enter   '
                        '

                        '明細がないため
                        '処理を行わない
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then
                            Exit Sub
                        End If

                        'スプレッドのみ有効
                        If Me.ActiveControl.Name <> FpSpread1.Name Then
                            Exit Sub
                        End If

                        Call FpSpread1_EnterControl()

                    Case Keys.F1    '
                        '処理無し

                    Case Keys.F2
                        '処理

                        If CmdF2Key.Visible = False Then
                        Else
                            ' Each function key only runs its button's action if that button was
                            ' made visible for the current mode in Load.
                            Call CmdBtn_Click(CmdF2Key, e)
                        End If

                    Case Keys.F3
                        '処理無し

                    Case Keys.F4
                        '処理無し

                    Case Keys.F5
                        '処理
                        If CmdF5Key.Visible = False Then
                        Else
                            Call CmdBtn_Click(CmdF5Key, e)
                        End If

                    Case Keys.F6
                        '処理無し

                    Case Keys.F7
                        ''処理
                        If CmdF7Key.Visible = False Then
                        Else
                            Call CmdBtn_Click(CmdF7Key, e)
                        End If

                    Case Keys.F8
                        '処理無し

                    Case Keys.F9
                        '処理無し

                    Case Keys.F10

                        '更新
                        Call S_CmdF10KeyRun()

                    Case Keys.F11
                        '処理
                        If CmdF11Key.Visible = False Then
                        Else
                            Call CmdBtn_Click(CmdF11Key, e)
                        End If

                    ' F12 calls the Exit handler directly, which bypasses the button's disabled
                    ' state during editing; FormClosing still cancels the close in mode 2.
                    Case Keys.F12
                        '処理

                        Call CmdBtn_Click(CmdExit, e)

                End Select

            Else

                Select Case KeyCode

                    Case Keys.F1
                        '処理無し

                    Case Keys.F2
                        '処理無し

                    Case Keys.F3
                        '処理無し

                    Case Keys.F4
                        '処理無し

                    Case Keys.F5
                        '処理無し

                    Case Keys.F6
                        '処理無し

                End Select

            End If

        Else

            Select Case KeyCode

                Case Keys.F12
                    '処理無し

                Case Keys.F11
                    '処理無し

                Case Keys.F1
                    '処理無し

                Case Keys.F2
                    '処理無し

                Case Keys.F3
                    '処理無し

                Case Keys.F4
                    '処理無し

                Case Keys.F5
                    '処理無し

                Case Keys.F6
                    '処理無し

                Case Keys.F7
                    '処理無し

                Case Keys.F8
                    '処理無し

                Case Keys.F9
                    '処理無し

                Case Keys.F10
                    '処理無し

            End Select

            '
        End If

    End Sub

    ''Resizeルーチン
    Private Sub ComFrmJuryoZei_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Resize can fire before Load has set the minimums, while they are still 0, and errors
        ' during layout are ignored.
        On Error Resume Next

        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If

        ' The grid fills the form minus fixed margins; for example, with height 750 and factor
        ' 1.25 the grid is 575 high and the bottom row of controls is placed at 662.
        FpSpread1.Width = Int(Me.Width - 30 * PubDblAdjustFactor)
        FpSpread1.Height = Int(Me.Height - 140 * PubDblAdjustFactor)
        lblInfo.Top = Int(Me.Height - 70 * PubDblAdjustFactor)
        CmdExit.Top = Int(Me.Height - 70 * PubDblAdjustFactor)
        CmdF2Key.Top = Int(Me.Height - 70 * PubDblAdjustFactor)
        CmdF5Key.Top = Int(Me.Height - 70 * PubDblAdjustFactor)
        CmdF7Key.Top = Int(Me.Height - 70 * PubDblAdjustFactor)
        CmdF10Key.Top = Int(Me.Height - 70 * PubDblAdjustFactor)
        CmdF11Key.Top = Int(Me.Height - 70 * PubDblAdjustFactor)


        On Error GoTo 0
    End Sub

    'ボタン押下
    Private Sub CmdBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdF2Key.Click, CmdF10Key.Click, CmdF11Key.Click, CmdF5Key.Click, CmdF7Key.Click, CmdExit.Click

        ' With Option Strict Off, sender is converted to Button implicitly, and the action is
        ' chosen by comparing the control's Name.
        Dim obj As Button
        obj = sender

        Dim ObjStrButtonName As String = obj.Name

        Select Case ObjStrButtonName
            Case CmdF2Key.Name
                'F2:変更
                If ObjIntJobMode <> 2 Then
                    Exit Sub
                End If
                If ObjIntEtnryMode <> 1 Then
                    Exit Sub
                End If
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If

                ' Cells are unlocked before the mode is changed to 2; from then on FormClosing
                ' blocks closing until F10 or F11.
                Call S_ReadOnly(False)
                ObjIntEtnryMode = 2
            Case CmdF10Key.Name
                '更新
                Call S_CmdF10KeyRun()
            Case CmdF11Key.Name
                Dim WkLngCrtDtlKey As Long
                ' Reloading from the database with the current combo values overwrites every
                ' unsaved cell edit, then the grid is locked again.
                If P_MsgYorN("変更を中止しますか？", 1, 1) = False Then
                    Exit Sub
                End If

                ' Derives the group code from the reduction-type text; P_FormSet uses it as the
                ' GrpCd filter.
                WkLngCrtDtlKey = P_GetCodeFrmComboBox9(CmbGenmenType.Text)
                If P_FormSet(WkLngCrtDtlKey, CmbCarType.Text) = 0 Then

                End If
                Call S_ReadOnly(True)
                ' Set to 1 after the reload, even if the reload found no rows.
                ObjIntEtnryMode = 1

            Case CmdF5Key.Name

                ' The message-box font is set only for this one box and then cleared, so later
                ' message boxes use the default font.
                PubStrMsgBoxFontName = "ＭＳ ゴシック"

                Call S_MsgBox(PubStrArg5, "I", 0)

                PubStrMsgBoxFontName = ""

            Case CmdF7Key.Name


                ' Opens the target registered under this key through the program's menu launcher;
                ' the result is not used.
                If P_GlobalMenuControlStart("SyriVanLinkJuryozeiGenmenTaisho", Me) = True Then
                End If

            Case CmdExit.Name

                Me.Close()

            Case Else

        End Select

    End Sub

    'セルクリック処理
    Private Sub FpSpread1_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellClick

        Dim IntRow As Integer                          '行
        Dim IntCol As Integer                          '列

        IntRow = FpSpread1.ActiveSheet.ActiveRowIndex
        IntCol = FpSpread1.ActiveSheet.ActiveColumnIndex

        ' The clicked cell comes from the event arguments, which replace the active-cell indexes
        ' read just above.
        IntRow = e.Row
        IntCol = e.Column
        '
        If ObjIntJobMode = 1 Then
            If IntRow >= 0 And IntCol >= 0 Then
                Call S_Selected(IntRow, IntCol)
            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' Refills the car-type list for the chosen group code and preselects the passenger-car entry,
    ''' which fires CmbCarType_SelectedIndexChanged and loads the grid.
    ''' </summary>
    Private Sub CmbCarName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGenmenType.SelectedIndexChanged

        Dim WkLngCrtDtlKey As Long

        WkLngCrtDtlKey = P_GetCodeFrmComboBox9(CmbGenmenType.Text)
        '        'コンボボックスにセット
        Call S_SetComboBox_MfCarEtcJuryoZeiCarType(CmbCarType, WkLngCrtDtlKey, 0)

        If CmbCarType.Items.Count > 0 Then
            If CmbCarType.Items.Count >= 1 Then
                CmbCarType.SelectedIndex = P_SearchComboText(CmbCarType, "乗用(定員10人以下)")
            Else
                CmbCarType.SelectedIndex = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reloads the grid for the chosen group code and car type. With no rows found, the entry mode
    ''' is 0, so the close that follows is not blocked by FormClosing.
    ''' </summary>
    Private Sub CmbCarType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCarType.SelectedIndexChanged

        Dim WkLngCrtDtlKey As Long

        WkLngCrtDtlKey = P_GetCodeFrmComboBox9(CmbGenmenType.Text)
        '        'コンボボックスにセット
        If P_FormSet(WkLngCrtDtlKey, CmbCarType.Text) = 0 Then
            Call S_MsgBox("登録データは０件です。", "I", 1)
            Me.Close()
        End If

    End Sub

    Private Sub CmbSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSelect.SelectedIndexChanged

        ' Passes the period's index as the period code when refilling the reduction types.
        Call S_SetComboBox_MfCarEtcJuryoZeiGenmen(CmbGenmenType, 0, CmbSelect.SelectedIndex)

        ' Picks the default reduction type for each period by position. A shorter list gets its
        ' last item, and an empty list is left with no selection.
        Select Case CmbSelect.SelectedIndex
            Case 1
                CmbGenmenType.SelectedIndex = Math.Min(2, CmbGenmenType.Items.Count - 1)
            Case 2
                ' For example, a list of three items gives Math.Min(4, 2) = 2. Any change of
                ' selection then flows on to the car-type combo and the grid.
                CmbGenmenType.SelectedIndex = Math.Min(4, CmbGenmenType.Items.Count - 1)
            Case 3
                CmbGenmenType.SelectedIndex = Math.Min(2, CmbGenmenType.Items.Count - 1)
            Case Else
                CmbGenmenType.SelectedIndex = Math.Min(0, CmbGenmenType.Items.Count - 1)
        End Select

    End Sub

    ''' <summary>
    ''' Save sequence: P_DataCheck turns the cell texts into whole numbers, then P_Update writes
    ''' them, then the grid is reloaded and locked. Any failure stops the sequence and leaves the
    ''' grid in edit mode so the user can fix the data or cancel with F11.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()

        'F10:更新

        If ObjIntJobMode <> 2 Then
            Exit Sub
        End If

        If ObjIntEtnryMode <> 2 Then
            Exit Sub
        End If

        'データチェック
        If P_DataCheck() = False Then
            ' This error text goes to the top label; P_DataCheck has already turned the bad cells
            ' red and shown a message box.
            lblTopInfo.Text = "入力値にエラーがあります。"
            lblTopInfo.ForeColor = System.Drawing.Color.Red
            Exit Sub
        End If

        'アップデート処理
        If P_Update() = False Then
            ' The transaction has been rolled back at this point, so nothing from this attempt is
            ' stored.
            lblTopInfo.Text = "更新エラーが発生しました。再度[F10:更新]するか[F11:中止]してください。"
            lblTopInfo.ForeColor = System.Drawing.Color.Red
            Exit Sub
        End If

        Dim WkLngCrtDtlKey As Long
        WkLngCrtDtlKey = P_GetCodeFrmComboBox9(CmbGenmenType.Text)

        ' The reload replaces the typed values with the values now stored, formatted again with
        ' thousands separators.
        If P_FormSet(WkLngCrtDtlKey, CmbCarType.Text) = 0 Then

        End If
        Call S_ReadOnly(True)

        lblTopInfo.Text = "更新しました。"
        lblTopInfo.ForeColor = System.Drawing.Color.Navy

        ' Even after a save, the entry mode ends up as 1 only if the reload found rows.
        If FpSpread1.ActiveSheet.RowCount > 0 Then
            ObjIntEtnryMode = 1
        Else
            ObjIntEtnryMode = 0
        End If

    End Sub

    ''ファンクションキーイベント
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' F10 is caught here, before the focused control (including an open cell editor) sees it;
        ' returning True ends processing, so the KeyDown handler does not run the save a second
        ' time.
        Select Case keyData
            Case Keys.F10
                '更新
                Call S_CmdF10KeyRun()
                Return True
            Case Else

        End Select

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    Private Sub FpSpread1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOn

        ' While a cell editor is open it receives the keystrokes rather than the grid, so Enter
        ' handling is attached to the editor too.
        Dim kd As New System.Windows.Forms.KeyEventHandler(AddressOf FpSpread1_KeyDown)
        AddHandler FpSpread1.EditingControl.KeyDown, kd

    End Sub

    Private Sub FpSpread1_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOff

        Dim kd As New System.Windows.Forms.KeyEventHandler(AddressOf FpSpread1_KeyDown)
        ' A new delegate for the same method and target counts as equal, so this removes the
        ' handler added in EditModeOn.
        RemoveHandler FpSpread1.EditingControl.KeyDown, kd

    End Sub

    Private Sub FpSpread1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpSpread1.KeyDown

        ' Handles Enter from both the grid and the active cell editor, but only while editing.
        If ObjIntEtnryMode <> 2 Then
            Exit Sub
        End If

        If e.KeyCode <> Keys.Enter Then
            Exit Sub
        End If

        Call FpSpread1_EnterControl()

    End Sub

    ''' <summary>
    ''' Enter moves through the amount columns 4 → 5 → 6 → 7 and then to column 4 of the next row,
    ''' wrapping from the last row to row 0. For example, with 3 rows and the active cell at (2, 7),
    ''' the next cell is (0, 4). Enter in any other column does nothing.
    ''' </summary>
    Private Sub FpSpread1_EnterControl()

        If FpSpread1.ActiveSheet.RowCount <= 0 Then
            Exit Sub
        End If

        If FpSpread1.ActiveSheet.ActiveColumn.Index = 4 _
                    AndAlso FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
            FpSpread1.ActiveSheet.SetActiveCell(FpSpread1.ActiveSheet.ActiveRow.Index, 5)
            Exit Sub
        End If

        If FpSpread1.ActiveSheet.ActiveColumn.Index = 5 _
                    AndAlso FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
            FpSpread1.ActiveSheet.SetActiveCell(FpSpread1.ActiveSheet.ActiveRow.Index, 6)
            Exit Sub
        End If

        If FpSpread1.ActiveSheet.ActiveColumn.Index = 6 _
                    AndAlso FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
            FpSpread1.ActiveSheet.SetActiveCell(FpSpread1.ActiveSheet.ActiveRow.Index, 7)
            Exit Sub
        End If

        If FpSpread1.ActiveSheet.ActiveColumn.Index = 7 Then

            If FpSpread1.ActiveSheet.ActiveRow.Index >= FpSpread1.ActiveSheet.RowCount - 1 Then
                FpSpread1.ActiveSheet.SetActiveCell(0, 4)
            Else
                FpSpread1.ActiveSheet.SetActiveCell(FpSpread1.ActiveSheet.ActiveRow.Index + 1, 4)
            End If

            Exit Sub

        End If

    End Sub

    'スプレッドシートが選択された時
    Private Sub S_Selected(ByVal InIntRow As Integer, ByVal InIntCol As Integer)

        ' Only the four amount columns can be selected. A non-empty numeric value closes the form,
        ' but only a value above 0 fills PubStrSelectIndex1 (the trimmed amount text), 2 (Name1)
        ' and 3 (Name2). An empty or non-numeric cell leaves the form open.
        Select Case InIntCol
            Case ObjSpd.Kingaku _
                , ObjSpd.Suryo _
                , ObjSpd.YobiDbl _
                , ObjSpd.SORT_ID
                '選択処理
                If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, InIntCol).Value & "")) = True Then
                    If Int(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, InIntCol).Value & "")) > 0 Then
                        PubStrSelectIndex1 = Trim(FpSpread1.ActiveSheet.Cells(InIntRow, InIntCol).Value & "")
                        PubStrSelectIndex2 = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Name1).Value
                        PubStrSelectIndex3 = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Name2).Value
                    End If
                    Me.Close()
                End If

            Case Else

        End Select

    End Sub

    Private Sub S_SpdInit()

        Dim StyleInfo As New FarPoint.Win.Spread.StyleInfo

        ' ColEnd + 1 gives 11 columns, which matches the 0 To 10 loop below.
        FpSpread1.Sheets(0).ColumnCount = ObjSpd.ColEnd + 1
        FpSpread1.Sheets(0).RowCount = 0

        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.ColSta, 0)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Name1, 80)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Name2, 150)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.YobiTxt, 150)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Kingaku, 60)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Suryo, 60)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.YobiDbl, 60)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.SORT_ID, 60)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.GrpCd, 0)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.DtlKey, 0)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.ColEnd, 0)

        ' Rows alternate with a light cyan background.
        FpSpread1.Sheets(0).AlternatingRows(0).BackColor = System.Drawing.Color.LightCyan
        '
        'タイトルセット
        FpSpread1.Sheets(0).ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.Name1).Text = "減免種類"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.Name2).Text = "車種等"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.YobiTxt).Text = "重量等"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.Kingaku).Text = "3年"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.Suryo).Text = "2年"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.YobiDbl).Text = "1年"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.SORT_ID).Text = "新車届時"
        '

        Dim NStyleData As New FarPoint.Win.Spread.NamedStyle("StyleData")
        NStyleData.Font = New Font("ＭＳ Ｐゴシック", 10)
        NStyleData.Parent = "DataAreaDefault"

        ' Data cells inherit from the named style "StyleData", which in turn inherits
        ' "DataAreaDefault".
        FpSpread1.Sheets(0).DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(NStyleData)

        StyleInfo = FpSpread1.ActiveSheet.GetStyleInfo(-1, ObjSpd.ColSta)
        StyleInfo.Font = New Font("ＭＳ Ｐゴシック", 10, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, ObjSpd.ColSta, StyleInfo)
        '

        'スプレッドシートの行ヘッダを表示しない
        FpSpread1.Sheets(0).RowHeader.Visible = False

        'TEXT型宣言
        Dim pReadOnlyTextCellType As New FarPoint.Win.Spread.CellType.TextCellType
        With pReadOnlyTextCellType
            .Multiline = False
            .WordWrap = False
            .ReadOnly = True
        End With

        ' Whole numbers from 0 to 999,999 with thousands separators; only maintenance mode uses
        ' this cell type for the amount columns, and every other mode shows them as read-only
        ' text.
        Dim pNumberCellType As New FarPoint.Win.Spread.CellType.NumberCellType
        With pNumberCellType
            .DecimalPlaces = 0
            .Separator = ","
            .ShowSeparator = True
            .SpinButton = False
            .MaximumValue = 999999
            .MinimumValue = 0
        End With

        Dim WkIntLoop As Integer
        For WkIntLoop = 0 To 10

            Select Case WkIntLoop
                Case ObjSpd.Kingaku _
                    , ObjSpd.Suryo _
                    , ObjSpd.YobiDbl _
                    , ObjSpd.SORT_ID
                    If ObjIntJobMode = 2 Then
                        FpSpread1.Sheets(0).Columns(WkIntLoop).CellType = pNumberCellType
                    Else
                        FpSpread1.Sheets(0).Columns(WkIntLoop).CellType = pReadOnlyTextCellType
                    End If
                    FpSpread1.Sheets(0).Columns(WkIntLoop).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                Case Else
                    FpSpread1.Sheets(0).Columns(WkIntLoop).CellType = pReadOnlyTextCellType
                    FpSpread1.Sheets(0).Columns(WkIntLoop).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            End Select

            ' Columns set to width 0 above (ColSta, GrpCd, DtlKey, ColEnd) are also hidden.
            If FpSpread1.ActiveSheet.Columns(WkIntLoop).Width = 0 Then
                FpSpread1.ActiveSheet.Columns(WkIntLoop).Visible = False
            End If

        Next

        ' The column header is drawn with a vertical gradient; the row header and the corner use
        ' horizontal ones.
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        FpSpread1.Sheets(0).ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        FpSpread1.Sheets(0).ColumnHeader.Rows(0).Border = lBorder1

        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.Sheets(0).RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.Sheets(0).RowHeader.Columns(0).Border = lBorder2

        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(System.Drawing.SystemColors.ControlDark, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.Sheets(0).SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.Sheets(0).SheetCornerStyle.Border = lBorder3

        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue


        'Sheet の Corner の罫線を非表示にする
        FpSpread1.Sheets(0).SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.Sheets(0).SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        ' Users cannot resize columns or rows, so the hidden zero-width columns stay hidden.
        FpSpread1.Sheets(0).Columns.Default.Resizable = False           ''列サイズ変更不可
        '
        FpSpread1.Sheets(0).Rows.Default.Resizable = False              '行サイズ変更不可

    End Sub

    ''' <summary>
    ''' Loads all TblMfCarEtc rows for group InIntIdKey whose Name2 equals the car type, sorted by
    ''' DtlKey, into the grid. It also sets the entry mode from the row count and the job mode, and
    ''' returns the number of rows.
    ''' </summary>
    Private Function P_FormSet(ByVal InIntIdKey As Integer, ByVal InStrCarTypeNm As String) As Integer

        P_FormSet = 0

        'レコードセット
        Dim Cmd As System.Data.OleDb.OleDbCommand
        Dim Reader As System.Data.OleDb.OleDbDataReader
        Dim Sql As String
        Dim Sql_Select As String
        Dim Sql_From As String
        Dim Sql_Where As String
        Dim Sql_OrderBy As String
        Dim IntRecCNT As Integer            'レコード数

        Dim WkIntMaxRowCnt As Integer           '
        Dim IntCol As Integer                          '列

        WkIntMaxRowCnt = 0

        Dim SqlUnionAll(WkIntMaxRowCnt) As String

        Sql_Select = "SELECT * "
        Sql_From = "FROM TblMfCarEtc "
        ' The group code is written into the SQL as a number, while the car-type name is bound to
        ' the "?" placeholder; OLE DB matches parameters by position, not by name.
        Sql_Where = "Where" _
                        & "(" & "GrpCd =" & InIntIdKey & ")" _
                        & " and " & "(" & "Name2=?" & ") "

        Sql_OrderBy = "ORDER BY "
        Sql_OrderBy = Sql_OrderBy & "TblMfCarEtc.DtlKey "

        'レコードセット
        Sql = Sql_Select & Sql_From & Sql_Where & Sql_OrderBy

        Cmd = New System.Data.OleDb.OleDbCommand(Sql, PubCnDat)
        Cmd.Parameters.AddWithValue("@Name2", Trim(InStrCarTypeNm & ""))
        Reader = Cmd.ExecuteReader()

        '行カウント
        IntRecCNT = 0
        ' Clears any rows from a previous load before the new ones are added.
        FpSpread1.Sheets(0).RowCount = IntRecCNT

        '１Ｌ分のデータ取得
        Do While Reader.Read()

            IntCol = 0
            If Reader.HasRows = True Then


                IntRecCNT = (IntRecCNT + 1)
                ' The grid grows by one row for each record read.
                FpSpread1.Sheets(0).RowCount = IntRecCNT


                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.Name1).Value = Reader.Item("Name1").ToString & ""
                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.Name2).Value = Reader.Item("Name2").ToString & ""
                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.YobiTxt).Value = Reader.Item("YobiTxt").ToString & ""

                ' Amount columns are formatted through P_NumFormatVB with the "#,###" pattern;
                ' text and key columns are stored as raw text.
                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.Kingaku).Value = P_NumFormatVB(Reader.Item("Kingaku").ToString, "#,###") & ""
                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.Suryo).Value = P_NumFormatVB(Reader.Item("Suryo").ToString, "#,###") & ""
                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.YobiDbl).Value = P_NumFormatVB(Reader.Item("YobiDbl").ToString, "#,###") & ""
                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.SORT_ID).Value = P_NumFormatVB(Reader.Item("SORT_ID").ToString, "#,###") & ""

                ' The hidden key columns keep GrpCd and DtlKey so that P_Update can target each
                ' row.
                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.GrpCd).Value = Reader.Item("GrpCd").ToString & ""
                FpSpread1.Sheets(0).Cells(IntRecCNT - 1, ObjSpd.DtlKey).Value = Reader.Item("DtlKey").ToString & ""


            End If
            '
        Loop

        'モードにより明細があればエントリーモードにする
        If IntRecCNT > 0 And ObjIntJobMode = 2 Then
            ' Rows loaded in maintenance mode start locked, ready for F2.
            ObjIntEtnryMode = 1
        Else
            ObjIntEtnryMode = 0
        End If

        '戻り値再取得
        P_FormSet = IntRecCNT

        'レコードセットクローズ
        Reader.Close()
        ' The reader is closed before its command is disposed.
        Cmd.Dispose()

    End Function

    'データを読み取り専用にする
    Private Sub S_ReadOnly(ByVal InBlnReadOnly As Boolean)

        ' Locks every cell except the four amount columns, which follow the flag, then switches
        ' the controls between browse and edit. While editing, the combos and Exit are disabled so
        ' the grid contents and the form cannot be changed from outside the edit.
        Dim WkIntRow As Integer         '行(ループ変数)
        Dim WkIntCol As Integer         '列(ループ変数)
        Dim Imo As FarPoint.Win.Spread.InputMap

        For WkIntRow = 0 To FpSpread1.ActiveSheet.RowCount - 1

            For WkIntCol = 0 To ObjSpd.ColEnd

                Select Case WkIntCol
                    Case ObjSpd.Kingaku _
                        , ObjSpd.Suryo _
                        , ObjSpd.YobiDbl _
                        , ObjSpd.SORT_ID
                        If InBlnReadOnly = True Then
                            FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).Locked = True
                        Else
                            FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).Locked = False
                        End If
                    Case Else
                        FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).Locked = True
                End Select


            Next

        Next

        If InBlnReadOnly = True Then

            CmbCarType.Enabled = True
            CmbGenmenType.Enabled = True
            CmbSelect.Enabled = True
            CmdExit.Enabled = True
            CmdF2Key.Enabled = True
            CmdF10Key.Enabled = False
            CmdF11Key.Enabled = False

            lblInfo.Text = "変更モードにするには[F2:変更]"
            lblTopInfo.Text = ""
            lblInfo.ForeColor = System.Drawing.Color.Blue

            FpSpread1.EditModePermanent = False
            FpSpread1.EditModeReplace = False
            Imo = New FarPoint.Win.Spread.InputMap

            ' Maps Enter to no grid action while browsing. The edit branch does not undo this
            ' mapping; Enter navigation while editing comes from the KeyDown handlers.
            Imo = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
            With Imo
                .Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            End With

            Me.Text = Me.ObjStrOriginalTitle & "(照会モード)"

        Else


            CmbCarType.Enabled = False
            CmbGenmenType.Enabled = False
            CmbSelect.Enabled = False
            CmdExit.Enabled = False
            CmdF2Key.Enabled = False
            CmdF10Key.Enabled = True
            CmdF11Key.Enabled = True

            lblInfo.Text = "[F10:更新]でデータ登録 [F11:中止]で変更中止"
            lblTopInfo.Text = "設定する項目には 1～999,999 の数値を、設定しない項目には空値を設定します"
            lblTopInfo.ForeColor = System.Drawing.Color.Blue
            lblInfo.ForeColor = System.Drawing.Color.Magenta

            ' Keeps the active cell always in edit mode, with typing replacing its contents, and
            ' starts at the first row's Kingaku cell.
            FpSpread1.EditModePermanent = True
            FpSpread1.EditModeReplace = True

            If FpSpread1.ActiveSheet.RowCount > 0 Then
                FpSpread1.ActiveSheet.SetActiveCell(0, ObjSpd.Kingaku)
            End If

            Me.Text = Me.ObjStrOriginalTitle & "(変更モード)"

        End If

    End Sub

    'データチェック処理
    Private Function P_DataCheck() As Boolean

        ' Checks only the four amount columns. Each cell's background is first reset to the Name1
        ' cell's colour, which clears red marks from an earlier check. A non-empty, non-numeric
        ' cell is turned red and counted; a numeric one is rewritten as CLng of its text (for
        ' example "12.5" becomes 12, because CLng rounds halves to even). Empty cells are allowed.
        Dim WkIntRow As Integer         '行(ループ変数)
        Dim WkIntCol As Integer         '列(ループ変数)
        Dim WkStrMsg As String
        WkStrMsg = "金額を設定する項目は 1～999,999 の数字を設定して下さい。" & vbCrLf _
                & "金額を設定しない項目は空白にして下さい。"
        P_DataCheck = False
        Dim WkIntErrCnt As Integer      'エラー件数
        WkIntErrCnt = 0
        '
        For WkIntRow = 0 To FpSpread1.ActiveSheet.RowCount - 1

            For WkIntCol = 0 To ObjSpd.ColEnd

                Select Case WkIntCol

                    Case ObjSpd.Kingaku _
                        , ObjSpd.Suryo _
                        , ObjSpd.YobiDbl _
                        , ObjSpd.SORT_ID

                        FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).BackColor = FpSpread1.ActiveSheet.Cells(WkIntRow, ObjSpd.Name1).BackColor

                        If Trim(FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).Value & "") <> "" Then
                            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).Value & "")) = False Then
                                FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).BackColor = Color.Red
                                WkIntErrCnt = WkIntErrCnt + 1
                            Else
                                FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).Value = CLng(Trim(FpSpread1.ActiveSheet.Cells(WkIntRow, WkIntCol).Value & ""))
                                '
                            End If
                        End If

                End Select

            Next

        Next

        ' All errors produce a single message box; the red cells show where they are.
        If WkIntErrCnt > 0 Then
            Call S_MsgBox(WkStrMsg, "S", 1)
        Else
            P_DataCheck = True
        End If

    End Function

    'データベースへのアップデート処理
    Private Function P_Update() As Boolean

        ' Builds one UPDATE statement per grid row, then runs them all inside one ReadCommitted
        ' transaction on PubCnDat. Values are read from the grid cells, with the record key taken
        ' from the hidden GrpCd and DtlKey columns.
        Dim Kingaku As Double
        Dim Suryo As Double
        Dim YobiDbl As Double
        Dim WkIntRow As Integer
        Dim WkIntErrCnt As Integer
        Dim WkIntOkCnt As Integer
        Dim SORT_ID As Long
        Dim GrpCd As Long
        Dim DtlKey As Long

        P_Update = False
        Dim WkStrErrMsg As String
        Dim Sql As String
        Dim SqlUnionAll(0) As String
        Dim Trn As System.Data.OleDb.OleDbTransaction
        Dim Cmd As System.Data.OleDb.OleDbCommand

        'データ展開
        For WkIntRow = 0 To (FpSpread1.ActiveSheet.RowCount - 1)
            GrpCd = Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.GrpCd).Value & "")
            DtlKey = Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.DtlKey).Value & "")

            ' An empty or non-numeric amount is written as 0, so clearing a cell stores 0.
            If IsNumeric(Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.Kingaku).Value & "")) = True Then
                Kingaku = Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.Kingaku).Value & "")
            Else
                Kingaku = 0
            End If
            If IsNumeric(Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.Suryo).Value & "")) = True Then
                Suryo = Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.Suryo).Value & "")
            Else
                Suryo = 0
            End If

            If IsNumeric(Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.YobiDbl).Value & "")) = True Then
                YobiDbl = Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.YobiDbl).Value & "")
            Else
                YobiDbl = 0
            End If

            If IsNumeric(Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.SORT_ID).Value & "")) = True Then
                SORT_ID = Trim(FpSpread1.Sheets(0).Cells(WkIntRow, ObjSpd.SORT_ID).Value & "")
            Else
                SORT_ID = 0
            End If

            Sql = "UPDATE TblMfCarEtc "
            Sql = Sql & "SET "
            Sql = Sql & "Kingaku=" & Kingaku & ", "
            Sql = Sql & "Suryo=" & Suryo & ", "
            Sql = Sql & "YobiDbl=" & YobiDbl & ", "
            Sql = Sql & "SORT_ID=" & SORT_ID & ", "
            ' Each row also records the update date and the user id.
            Sql = Sql & "UpdateDay='" & P_GetDayOfNow(1) & "', "
            Sql = Sql & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
            Sql = Sql & "WHERE" _
                    & "(GrpCd=" & GrpCd _
                    & " AND DtlKey=" & DtlKey _
                    & ") "
            ' Statements are stored from index 1 upward; for example, 3 rows give an upper bound
            ' of 3 and entries 1 to 3, while index 0 stays empty.
            ReDim Preserve SqlUnionAll(WkIntRow + 1)
            SqlUnionAll(WkIntRow + 1) = Sql

        Next

        WkStrErrMsg = ""
        Trn = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        WkIntOkCnt = 0
        WkIntErrCnt = 0

        ' Every statement is attempted even after one fails, so that all errors are gathered into
        ' one message and each failure is logged through the "CP8DB_LOG" entry.
        For WkIntRow = 1 To UBound(SqlUnionAll, 1)
            Try
                Cmd = New System.Data.OleDb.OleDbCommand(SqlUnionAll(WkIntRow), PubCnDat)
                Cmd.Transaction = Trn
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
                WkIntOkCnt = WkIntOkCnt + 1
            Catch ex As Exception
                WkIntErrCnt = WkIntErrCnt + 1
                WkStrErrMsg = WkStrErrMsg & ex.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & SqlUnionAll(WkIntRow) & vbCrLf
                PubStrCtrl001 = "ER"
                PubStrLogMemo = ex.Message.ToString & " " & My.Application.Info.Title & " P_Update Error " & SqlUnionAll(WkIntRow)
                P_GlobalMenuControlStart("CP8DB_LOG", Me)
            End Try
        Next

        ' The transaction is committed only if every statement succeeded. Any failure rolls back
        ' all rows, so the table is never left partly updated.
        If WkIntOkCnt > 0 And WkIntErrCnt = 0 Then
            Trn.Commit()
            P_Update = True
        ElseIf WkIntOkCnt = 0 And WkIntErrCnt = 0 Then
            ' With no rows to update there is nothing to commit, and the result still counts as
            ' success.
            P_Update = True
        Else
            Trn.Rollback()
            If WkStrErrMsg <> "" Then
                Call S_MsgBox(WkStrErrMsg, "S", 1)
            End If
        End If

        ' The transaction is disposed on every path once it has been committed, rolled back or
        ' left unused.
        Trn.Dispose()

    End Function

End Class
