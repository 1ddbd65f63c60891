''' <summary>
''' Shows one order's payment rows in a grid and lets the user edit them only when the global job
''' mode is 2 or 3 and the passed mode is 7 or 8; otherwise every cell is read-only. Load reads the
''' caller's arguments and sets that flag, then calls S_SpdInit to build columns, then P_FormSet to
''' copy the shared Pub* payment arrays into rows. P_FormSet ends with S_ReCalc, which totals the
''' amounts against the billed total and repaints the labels. In editable mode, closing runs
''' P_DataCheck, which can keep the form open. It then runs P_Update, which rebuilds the shared
''' arrays and writes the total and completion date onto frm_Main.
''' </summary>
Public Class frm_SubNyukin

    '-- 機能説明：入金情報参照用サブフォーム
    '-- 備考    ：見積、受注、発注にて入金情報編集中に流用


    Private ObjIntMinWidth As Integer
    ''' <summary>
    ''' Minimum form size, set in Load to 800x600 scaled by PubDblAdjustFactor; Resize pushes the
    ''' form back up to these values whenever it is made smaller.
    ''' </summary>
    Private ObjIntMinHeight As Integer
    ''' <summary>
    ''' Copied from PubIntArg0 in Load; together with PubIntJobMode it decides ObjBlnDataCheckNeed.
    ''' </summary>
    Private ObjIntJobMode As Integer                                    '--JobMode(参照の的となる処理モード)


    ''' <summary>
    ''' True means editable mode: editable cell types, a trailing entry row, the Enter-as-Tab hook,
    ''' and validation plus write-back on close. S_SpdInit reads it, so Load must set it before
    ''' calling S_SpdInit.
    ''' </summary>
    Private ObjBlnDataCheckNeed As Boolean
    Private ObjStrOrderNo As String                                     '--注文書NO(欠番の場合はNull)
    Private ObjStrCustomerCd As String                                  '--得意先CD
    ''' <summary>
    ''' Parsed from PubStrArg2 with CDbl in Load, so a non-numeric argument raises an exception
    ''' there.
    ''' </summary>
    Private ObjDblTotalGokeiGaku As Double                              '--支払金額(明細⇒ヘッダ⇒本体情報行 へ集計転記されたもの)
    ''' <summary>
    ''' Seeded from PubStrArg3, but S_ReCalc resets it to zero and re-sums the grid, so the passed
    ''' value is replaced as soon as P_FormSet finishes.
    ''' </summary>
    Private ObjDblTotalNyukinGaku As Double                             '--入金額 合計(入金額設定可能な場合、ユーザによる入力集計)
    ''' <summary>
    ''' Billed minus paid; a positive value means a shortfall and a negative one an overpayment, as
    ''' S_ReCalc reports.
    ''' </summary>
    Private ObjDblTotalSagaku As Double                                 '--請求額⇔入金額 差額

    '指定デフォルト値
    Private ObjStrNyukinKbnDefault As String

    ''' <summary>
    ''' Grid column indexes. Columns 0-3 are shown, while 4-11 get zero width in S_SpdInit and carry
    ''' each row's order context, its values as loaded, and its creator data.
    ''' </summary>
    Enum ObjSpd
        DateNyukinEntry = 0
        NyukinGaku = 1
        NyukinKbn = 2
        ErrMsg = 3
        CustomerCd = 4
        OrderNo = 5
        DateNyukin = 6
        NyukinGakuOld = 7
        NyukinKbnOld = 8
        BlcNo = 9
        CreateDay = 10
        CreateUser = 11
    End Enum

    ''' <summary>
    ''' Must equal the number of ObjSpd members (0 to 11 gives 12), because S_SpdInit sets
    ''' ColumnCount from it; a new column needs both changed.
    ''' </summary>
    Private Const ObjSpdColMax As Integer = 12

    ''' <summary>
    ''' Header renderers and borders are built in S_SpdInit and assigned to the column header row,
    ''' the row header column and the sheet corner.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
    ''' <summary>
    ''' Set by Combo_KeyDown and consumed by Combo_DropDown, so only an Enter press immediately
    ''' before a drop-down attempt suppresses the list.
    ''' </summary>
    Private bEnterKey As Boolean


    ''' <summary>
    ''' Disposes as soon as the form has closed, so the instance cannot be shown again afterwards.
    ''' </summary>
    Private Sub frm_SubNyukin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Only in editable mode: a failed P_DataCheck sets e.Cancel, so the form stays open with the
    ''' row errors visible. A passed check is followed by P_Update, and if that returns False the
    ''' message is shown but the close still goes ahead.
    ''' </summary>
    Private Sub frm_SubNyukin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Dim StrErrMsg As String

        '--呼びもとの処理モードにもよる

        If ObjBlnDataCheckNeed = True Then

            If P_DataCheck() = False Then                               '--入金情報が入力されている場合、最終チェックを行う。

                e.Cancel = True
                Exit Sub

            Else

                If Not (P_Update()) Then

                    StrErrMsg = "入金データ設定に失敗しました。"
                    Call ComMjMsgBox.S_MsgBox(StrErrMsg, "S", 1)

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Order matters here: arguments and ObjBlnDataCheckNeed must be set before S_SpdInit, which
    ''' picks cell types from the flag, and S_SpdInit must run before P_FormSet writes rows into
    ''' those columns.
    ''' </summary>
    Private Sub frm_SubNyukin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.KeyPreview = True

        ' Example: with PubDblAdjustFactor 1.25 the minimum becomes 1000 x 750. The Double product
        ' is converted to Integer on assignment.
        ObjIntMinWidth = 800 * ComMjVariable.PubDblAdjustFactor
        ObjIntMinHeight = 600 * ComMjVariable.PubDblAdjustFactor

        '各フォームの最小の大きさを設定してください。
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight

        Me.Text = MjComFileCtrl.P_GetVersion(0)

        '----親フォームにて退避した、処理アーギュメントを受け取る。
        '   P_SetAuthFlagメソッド内で呼び出し後、PubFncAuth権限チェックにおいて該Classにアクセス権限が無い場合
        '   フォーム表示せず、クローズするので、ここまで来る場合はアーギュメントの存在が担保されているはず。
        ObjIntJobMode = ComMjVariable.PubIntArg0

        '----参照処理の都合上、ジョブモードが発注の場合のみ、処理を分岐する事とする。
        If (ComMjVariable.PubIntJobMode = 2 Or _
            ComMjVariable.PubIntJobMode = 3) And _
            (ObjIntJobMode = 7 Or ObjIntJobMode = 8) Then

            ' Both conditions must hold. For example, PubIntJobMode 3 with argument 8 is editable,
            ' while PubIntJobMode 1 with argument 7, or PubIntJobMode 2 with argument 5, is
            ' read-only.
            ObjBlnDataCheckNeed = True

        Else

            ObjBlnDataCheckNeed = False

        End If

        ' The order number and customer code are copied into the hidden CustomerCd and OrderNo
        ' columns of every row that P_FormSet or S_SpdAddRow creates.
        ObjStrOrderNo = ComMjVariable.PubStrArg0
        ObjStrCustomerCd = ComMjVariable.PubStrArg1
        ObjDblTotalGokeiGaku = CDbl(ComMjVariable.PubStrArg2)
        ObjDblTotalNyukinGaku = CDbl(ComMjVariable.PubStrArg3)
        ' Payment method placed in rows added later by S_SpdAddRow.
        ObjStrNyukinKbnDefault = ComMjVariable.PubStrArg4

        Call S_SpdInit()                                                                                            '--スプレッドの初期化
        '   N.B. コンボボックス使用時にコールすること

        If P_FormSet() = 0 Then                                                                                     '--フォームを初期値で表示
        End If

        ' P_Update drops every row whose amount is 0, so setting the amount to zero is how a
        ' payment is removed; the grid offers no row delete.
        If ObjBlnDataCheckNeed = True Then                                                                          '--参照用

            Me.lblInfo.Text = "削除：入金額を０円にする"

        Else

            Me.lblInfo.Text = ""

        End If

        '----最後に空ライン表示
        If ObjBlnDataCheckNeed = True Then Call S_SpdAddRow(Me.FpSpread1.ActiveSheet.RowCount)

        ' Runs after S_SpdAddRow has appended the blank entry row below the loaded rows, so the
        ' cursor placed at row 0 starts on existing data when any exists.
        If ObjBlnDataCheckNeed = True Then                                                                          '--参照用


            ' Keeps a cell editor open as the cursor moves, so typing goes straight into the cell
            ' and EditModeOn fires for each cell entered.
            FpSpread1.EditModePermanent = True
            Dim im As New FarPoint.Win.Spread.InputMap
            ' Changes the map used while a grid child has focus. Return and F1-F12 get no built-in
            ' grid action, leaving Enter to FpSpread1_KeyDown and the function keys to the form's
            ' KeyDown and ProcessCmdKey.
            im = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)


            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Return, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
            im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)


            ' Typing into a cell replaces its contents instead of appending to them.
            FpSpread1.EditModeReplace = True
            FpSpread1.SetCursor(CType(4, FarPoint.Win.Spread.CursorType), Cursors.Hand)

            ' Starts the cursor on the first row's date cell.
            Me.FpSpread1.Focus()
            Me.FpSpread1.ActiveSheet.ActiveRowIndex = 0
            Me.FpSpread1.ActiveSheet.ActiveColumnIndex = 0

        Else

            ' In read-only mode a cell is not held in edit mode, so EditModeOn's handlers are
            ' rarely reached; they check the flag anyway.
            FpSpread1.EditModePermanent = False

        End If
    End Sub

    ''' <summary>
    ''' KeyPreview makes this run before controls see the key. Only unmodified F10 and F12 do
    ''' anything here, and plain F10 is normally consumed earlier by ProcessCmdKey.
    ''' </summary>
    Private Sub frm_SubNyukin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim CtlFlg As Short
        Dim KeyMsg As Short, KeyCode As Short


        KeyCode = e.KeyCode                                             'Keyコードの取得   
        ' KeyData holds the modifier bits above 0xFFFF, so integer division leaves only them. For
        ' example, Shift+F5 gives 1 and plain F5 gives 0, so only the plain F-key branch matches.
        KeyMsg = e.KeyData \ &H10000                                    'SHIFT,CTRL,ALTの取得

        'CtrlキーをおしながらCommand
        If e.Modifiers = Keys.Control Then
            CtlFlg = 1
        Else
            CtlFlg = 0
        End If

        Select Case CtlFlg
            Case 0
                Select Case KeyMsg
                    Case 0
                        Select Case KeyCode
                            Case Keys.F1
                            Case Keys.F2
                            Case Keys.F3
                            Case Keys.F4
                            Case Keys.F5
                            Case Keys.F6
                            Case Keys.F7
                            Case Keys.F8
                            Case Keys.F9
                            Case Keys.F10
                                S_CmdF10KeyRun()
                            Case Keys.F11
                            Case Keys.F12                                   '画面close
                                ' Passing CmdExit as the sender makes CmdBtn_Click match its Name
                                ' and call Close, so F12 goes through the same FormClosing
                                ' validation as the button.
                                Call CmdBtn_Click(Me.CmdExit, e)

                        End Select
                End Select
            Case 1
                Select Case KeyCode
                    Case Keys.F1
                    Case Keys.F12
                    Case Keys.F1
                    Case Keys.F2
                    Case Keys.F3
                    Case Keys.F4
                    Case Keys.F5
                    Case Keys.F6
                    Case Keys.F7
                    Case Keys.F8
                    Case Keys.F9
                    Case Keys.F10
                    Case Keys.F11
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Shared F10 target for both ProcessCmdKey and the form's KeyDown.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '--F10キー
    End Sub
    ''' <summary>
    ''' Runs before any control handles the key. Exact F10 returns True, so the default Windows F10
    ''' handling does not run. Shift+F10 has extra bits in keyData, misses the case, and goes to the
    ''' base class like every other key.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.F10                                           'F10処理
                S_CmdF10KeyRun()
                Return True
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function
    ''' <summary>
    ''' Example at factor 1.0: a 900x700 form gives a grid 870 wide and 540 high. The 30 and 160
    ''' margins scale with the factor, like the minimum size.
    ''' </summary>
    Private Sub frm_SubNyukin_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        '各フォームリサイズ.......ウィンドウの高さ幅を調整してください。
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight

        Me.FpSpread1.Width = Me.Width - (30 * ComMjVariable.PubDblAdjustFactor)
        Me.FpSpread1.Height = Me.Height - (160 * ComMjVariable.PubDblAdjustFactor)

    End Sub

    ''' <summary>
    ''' Dispatches on the Button's Name, so sender must be a Button; F12 reuses this by passing
    ''' CmdExit.
    ''' </summary>
    Private Sub CmdBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                                CmdExit.Click
        Dim StrCmdName As String

        StrCmdName = CType(sender, System.Windows.Forms.Button).Name
        Select Case StrCmdName
            Case Me.CmdExit.Name

                Close()

        End Select

    End Sub

    ''' <summary>
    ''' Each time an editor opens in editable mode, IME is turned off for the date and amount cells.
    ''' The method column's combo editor is captured so Combo's handlers fire. The editor's KeyDown
    ''' is hooked to FpSpread1_KeyDown, and EditModeOff removes that hook so handlers do not pile up
    ''' across edits.
    ''' </summary>
    Private Sub FpSpread1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOn

        Dim RowIndex As Integer                                                                                     '--スプレッドのカレントRow
        Dim ColIndex As Integer                                                                                     '--スプレッドのカレントCol

        RowIndex = Me.FpSpread1.ActiveSheet.ActiveRowIndex
        ColIndex = Me.FpSpread1.ActiveSheet.ActiveColumnIndex

        If ObjBlnDataCheckNeed = True Then                                                                          '--参照用

            Select Case ColIndex

                Case ObjSpd.DateNyukinEntry, ObjSpd.NyukinGaku

                    Me.FpSpread1.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Disable

                Case ObjSpd.NyukinKbn

                    If TypeOf Me.FpSpread1.ActiveSheet.GetCellType(RowIndex, ColIndex) Is FarPoint.Win.Spread.CellType.ComboBoxCellType Then
                        ' Assigning a WithEvents field detaches Combo_KeyDown and Combo_DropDown
                        ' from the previous editor and attaches them to this one.
                        Combo = Me.FpSpread1.EditingControl
                    End If

            End Select

            AddHandler FpSpread1.EditingControl.KeyDown, AddressOf FpSpread1_KeyDown

        End If


    End Sub

    ''' <summary>
    ''' Guarded only by the global job mode, not the argument mode, then re-totals first so the
    ''' labels show the effect of the cell just left.
    ''' </summary>
    Private Sub FpSpread1_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpSpread1.LeaveCell

        If ComMjVariable.PubIntJobMode <> 2 And _
           ComMjVariable.PubIntJobMode <> 3 Then Exit Sub
        Call S_ReCalc()

        If e.Column = ObjSpd.DateNyukinEntry Then

            ' Text accepted by P_IsDate is rewritten in P_DateFormat2's form 0. Anything else
            ' stays as typed, for P_DataCheck to flag on close.
            If P_IsDate(Trim(Me.FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.DateNyukinEntry).Value & Space(1))) = True Then
                Me.FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.DateNyukinEntry).Value = P_DateFormat2(Trim(Me.FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.DateNyukinEntry).Value & Space(1)), 0)
            End If

        End If

        If e.Column = ObjSpd.NyukinGaku Then

            ' Adds a new entry row only when leaving the last row's amount cell with a value other
            ' than blank or "0", and only in editable mode. For example, typing 5000 there adds a
            ' row, while 0 does not.
            If Trim(Me.FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.NyukinGaku).Value & Space(1)) <> "" Then
                If Trim(Me.FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.NyukinGaku).Value & Space(1)) <> "0" Then
                    If Me.FpSpread1.ActiveSheet.RowCount - 1 = e.Row And ObjBlnDataCheckNeed = True Then
                        '
                        '--入金額プロパティが 0 or Null以外で 次行が存在しない場合、追加(→この場合、最終行のみ可とする)
                        '
                        Call S_SpdAddRow(Me.FpSpread1.ActiveSheet.RowCount)

                    End If
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Pairs with the AddHandler in EditModeOn, so each editor carries at most one
    ''' FpSpread1_KeyDown subscription.
    ''' </summary>
    Private Sub FpSpread1_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOff

        RemoveHandler FpSpread1.EditingControl.KeyDown, AddressOf FpSpread1_KeyDown

    End Sub

    ''' <summary>
    ''' Receives keys from the grid itself and, while editing, from the editor hooked in EditModeOn.
    ''' Enter is sent on as a Tab, so the cursor moves to the next tab-stop column instead of doing
    ''' the Return action cleared in the input map.
    ''' </summary>
    Private Sub FpSpread1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpSpread1.KeyDown

        If e.KeyCode = Keys.Enter Then

            System.Windows.Forms.SendKeys.Send(vbTab)
        End If

    End Sub

    '-- コンボボックスの設定
    Private WithEvents Combo As New FarPoint.Win.FpCombo


    '-- KeyDownイベント
    Private Sub Combo_KeyDown( _
    ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Combo.KeyDown
        '-- Enterキー時に、ドロップダウンを開かないする為のBufferを設定
        bEnterKey = (e.KeyCode = Keys.Enter)

    End Sub

    '-- DropDown時のイベント
    Private Sub Combo_DropDown( _
    ByVal sender As Object, _
    ByVal e As FarPoint.Win.DropDownEventArgs) _
    Handles Combo.DropDown
        ' Cancels opening only when the key just before was Enter, so Enter moves on rather than
        ' dropping the list. Clearing the flag lets a later click or Alt+Down open it normally.
        e.Cancel = bEnterKey
        bEnterKey = False
    End Sub


    ''' <summary>
    ''' Inserts a row at InIntRow and fills all 12 columns, so new rows have the same shape as
    ''' loaded ones. Empty CreateDay and CreateUser tell P_Update to stamp the current day and user.
    ''' The *Old columns and BlcNo start blank or 0.
    ''' </summary>
    Private Sub S_SpdAddRow(ByVal InIntRow As Object)
        '----新規行追加
        Me.FpSpread1.ActiveSheet.AddRows(InIntRow, 1)
        ' New rows start dated today with amount 0. The trailing entry row therefore passes
        ' P_DataCheck and is dropped by P_Update unless the user enters an amount.
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.DateNyukinEntry).Value = P_GetDayOfNow(0)
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NyukinGaku).Value = 0
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NyukinKbn).Value = ObjStrNyukinKbnDefault
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.ErrMsg).Value = ""
        '
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.CustomerCd).Value = ObjStrCustomerCd
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderNo).Value = ObjStrOrderNo
        '
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.DateNyukin).Value = ""
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NyukinGakuOld).Value = 0
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NyukinKbnOld).Value = ""
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlcNo).Value = 0
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.CreateDay).Value = ""
        Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.CreateUser).Value = ""
        '
    End Sub

    ''' <summary>
    ''' Builds a 12-column, zero-row grid with widths, headers, fonts, cell types and header
    ''' styling. The three input columns get editors or read-only text according to
    ''' ObjBlnDataCheckNeed, so that flag must already be set.
    ''' </summary>
    Private Sub S_SpdInit()

        Dim intRow As Integer

        Dim styDefault As New FarPoint.Win.Spread.StyleInfo

        Dim conma As FarPoint.Win.Spread.CellType.CurrencyCellType
        Dim tProduct As FarPoint.Win.Spread.CellType.TextCellType
        Dim textReadOnlyObj As FarPoint.Win.Spread.CellType.TextCellType
        Dim textComboBox As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim arrString() As String

        '----見出しを設定
        Me.FpSpread1.ActiveSheet.ColumnCount = ObjSpdColMax                                             '--列数
        ' Starts empty; P_FormSet grows the row count one entry at a time.
        Me.FpSpread1.ActiveSheet.RowCount = 0                                                           '--行数

        '----列幅の設定
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DateNyukinEntry, 100)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyukinGaku, 100)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyukinKbn, 100)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ErrMsg, 460)
        ' Zero width hides columns 4-11 while keeping their values available to P_Update.
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CustomerCd, 0)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OrderNo, 0)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DateNyukin, 0)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyukinGakuOld, 0)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyukinKbnOld, 0)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BlcNo, 0)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CreateDay, 0)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CreateUser, 0)

        '----背景色設定
        Me.FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        '----項目見出しを設定
        Me.FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DateNyukinEntry).Text = "入金日"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NyukinGaku).Text = "入金額"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NyukinKbn).Text = "入金方法"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ErrMsg).Text = "MSG"

        '----フォント設定
        Dim objNamedstyleData As New FarPoint.Win.Spread.NamedStyle("StyleData")
        objNamedstyleData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10)
        objNamedstyleData.Parent = "DataAreaDefault"
        ' The sheet's default style inherits from the named style, which in turn inherits from
        ' DataAreaDefault, so data cells pick up the 10-point font.
        Me.FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        Me.FpSpread1.NamedStyles.Add(objNamedstyleData)

        styDefault = Me.FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)       '-1,0のスタイルを取得
        styDefault.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10, FontStyle.Regular)
        Me.FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, styDefault)        '-1,0のスタイルを設定

        Me.FpSpread1.ActiveSheet.RowHeader.Visible = False

        '----スプレッドの セルタイプ生成

        '----テキストセル生成
        tProduct = New FarPoint.Win.Spread.CellType.TextCellType
        tProduct.WordWrap = False

        '----通貨セル生成
        conma = New FarPoint.Win.Spread.CellType.CurrencyCellType
        conma.DecimalPlaces = 0
        conma.Separator = ","
        ' The amount editor accepts whole numbers from -99,999,999 to 99,999,999, shows comma
        ' separators, and paints negatives red.
        conma.MaximumValue = 99999999
        conma.MinimumValue = -99999999
        conma.NegativeRed = True                                                                        '--Currencyセル

        '----読み取り専用テキストセル生成
        textReadOnlyObj = New FarPoint.Win.Spread.CellType.TextCellType
        textReadOnlyObj.Multiline = False
        textReadOnlyObj.WordWrap = False
        textReadOnlyObj.ReadOnly = True

        '----コンボセル生成
        textComboBox = New FarPoint.Win.Spread.CellType.ComboBoxCellType

        textComboBox.MaxDrop = 20
        ' The method list arrives as one tab-separated string; for example, "A<Tab>B" becomes two
        ' items.
        arrString = P_SetComboBox_ConstNyukinKbnForSpread(0).Split(vbTab)
        textComboBox.Items = arrString

        ' Editable mode gets text, currency and combo editors; read-only mode shows all three
        ' columns as read-only text with the same alignment.
        If ObjBlnDataCheckNeed = True Then

            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.DateNyukinEntry).CellType = tProduct
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinGaku).CellType = conma
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinKbn).CellType = textComboBox


            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.DateNyukinEntry).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinGaku).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinKbn).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        Else

            '----状態（参照専用）
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.DateNyukinEntry).CellType = textReadOnlyObj
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinGaku).CellType = textReadOnlyObj
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinKbn).CellType = textReadOnlyObj


            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.DateNyukinEntry).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinGaku).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinKbn).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        End If

        ' MSG and the hidden columns are read-only in both modes, so only P_DataCheck and the load
        ' and add routines write to them.
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.ErrMsg).CellType = textReadOnlyObj                 '--MSG
        '
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.CustomerCd).CellType = textReadOnlyObj
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).CellType = textReadOnlyObj
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.DateNyukin).CellType = textReadOnlyObj
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinGakuOld).CellType = textReadOnlyObj
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinKbnOld).CellType = textReadOnlyObj
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.BlcNo).CellType = textReadOnlyObj
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.CreateDay).CellType = textReadOnlyObj
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.CreateUser).CellType = textReadOnlyObj
        '
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.ErrMsg).TabStop = False            '--MSG 
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.CustomerCd).TabStop = False
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).TabStop = False
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.DateNyukin).TabStop = False
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinGakuOld).TabStop = False
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NyukinKbnOld).TabStop = False
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.BlcNo).TabStop = False
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.CreateDay).TabStop = False
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.CreateUser).TabStop = False

        '----ヘッダ及びシートコーナーの色と、グラディエーションの設定
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        Me.FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        Me.FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        Me.FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        Me.FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        Me.FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        Me.FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        Me.FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        Me.FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        '----全てのカラムサイズを変更を可能とする
        CType(Me.FpSpread1.ActiveSheet.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True

        '----行の高さを変更不可とする
        CType(Me.FpSpread1.ActiveSheet.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False

        '----ソートの禁止
        For intRow = 0 To Me.FpSpread1.ActiveSheet.ColumnCount - 1

            ' Auto-sort is off so a header click cannot reorder rows; the only reordering is
            ' P_Update's sort by date.
            Me.FpSpread1.ActiveSheet.Columns(intRow).AllowAutoSort = False

        Next

        Me.FpSpread1.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating

    End Sub

    ''' <summary>
    ''' Fills one row per entry of the shared 1-based Pub* arrays: row r-1 comes from index r, and
    ''' index 0 is not read. An exception is shown with the method name, the rows already filled
    ''' remain, and S_ReCalc runs either way. Returns the loop counter; for example, three entries
    ''' fill rows 0-2 and return 4.
    ''' </summary>
    Private Function P_FormSet() As Integer
        Dim DisplayMax As Integer
        Dim intRow As Integer

        Try

            DisplayMax = 0

            ' Clears any existing rows before refilling.
            FpSpread1.ActiveSheet.RowCount = DisplayMax

            For intRow = 1 To UBound(PubStrDateNyukin)

                ' Grows the sheet by one row, so row intRow-1 exists before its cells are written.
                FpSpread1.ActiveSheet.RowCount = intRow                                                                                     '--行数

                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.DateNyukinEntry).Value = PubStrDateNyukin(intRow) & ""                  '--【1】入金日
                ' Shows the amount with separators (12345 becomes "12,345"), while NyukinGakuOld
                ' below keeps the raw Double.
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.NyukinGaku).Value = P_NumFormatVB(PubDblNyukinGaku(intRow) & "", "#,##0") '--【2】入金額
                ' Mode 0 converts the stored number to the combo's code; P_Update uses mode 1 to
                ' convert it back.
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.NyukinKbn).Value = P_TransComboConst_NyukinKbn(0, PubIntNyukinKbn(intRow))         '--【3】入金方法(区分を 数値符号 → コード変換)
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.ErrMsg).Value = ""                                                      '--【4】エラーメッセージ
                '
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.CustomerCd).Value = ObjStrCustomerCd
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.OrderNo).Value = ObjStrOrderNo

                ' The hidden columns repeat the loaded date, amount and method, keeping the stored
                ' values beside any edits, and add BlcNo and creator data that P_Update carries
                ' forward.
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.DateNyukin).Value = PubStrDateNyukin(intRow) & ""                  '--【10】入金日
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.NyukinGakuOld).Value = PubDblNyukinGaku(intRow)                     '--【11】入金額
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.NyukinKbnOld).Value = P_TransComboConst_NyukinKbn(0, PubIntNyukinKbn(intRow))   '--【12】入金方法(区分を 数値符号 → コード変換)
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.BlcNo).Value = PubIntNyukinBlcNo(intRow)                            '--【13】入金Blc№
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.CreateDay).Value = PubStrCreateDay(intRow)                          '--【14】作成日
                FpSpread1.ActiveSheet.Cells(intRow - 1, ObjSpd.CreateUser).Value = PubStrCreateUser(intRow)                        '--【15】作成者

            Next intRow

        Catch exc As Exception

            Call ComMjMsgBox.S_MsgBox(exc.Message.ToString & vbCrLf & "P_FormSet", "S", 1)
        End Try

        ' Runs outside the Try, so the totals and labels are refreshed even when loading stops
        ' partway.
        Call S_ReCalc()

        P_FormSet = intRow

    End Function

    ''' <summary>
    ''' Re-sums every numeric amount cell and reformats it with separators, then derives the
    ''' difference and repaints both labels. For example, billed 100,000 with rows 60,000 and 30,000
    ''' gives a difference of 10,000 and the shortfall text in red. Rows of 60,000 and 50,000 give
    ''' -10,000 and the overpayment text in pink.
    ''' </summary>
    Private Sub S_ReCalc()

        Dim rowObj As Integer

        ObjDblTotalNyukinGaku = 0

        For rowObj = 0 To Me.FpSpread1.ActiveSheet.RowCount - 1

            ' Appending a space and trimming turns an empty cell's Nothing into "", so blank cells
            ' fail IsNumeric instead of raising; this pattern repeats throughout. Formatted text
            ' such as "5,000" still passes IsNumeric and CDbl where the comma is the group
            ' separator, so repeated recalcs add up the same.
            If IsNumeric(Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).Value & Space(1))) = True Then

                ObjDblTotalNyukinGaku = ObjDblTotalNyukinGaku + CDbl(Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).Value & Space(1)))
                Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).Value = P_NumFormatVB(Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).Value & Space(1)), "#,##0")

            End If

        Next rowObj

        ' Billed minus paid, recalculated on every pass; its sign selects the message and colour
        ' below.
        ObjDblTotalSagaku = ObjDblTotalGokeiGaku - ObjDblTotalNyukinGaku

        '----リードオンリー表示系
        lblTopInfoZangaku.Text = "ご請求金額：" & P_NumFormatVB(CStr(ObjDblTotalGokeiGaku), "#,##0")

        lblTopInfoZangaku.Text = lblTopInfoZangaku.Text & Space(2) & "ご入金額計：" & P_NumFormatVB(CStr(ObjDblTotalNyukinGaku), "#,##0")

        lblInformation.Text = "差額：" & P_NumFormatVB(CStr(ObjDblTotalSagaku), "#,##0") & Space(3)

        If ObjDblTotalSagaku = 0 Then

            lblInformation.Text = lblInformation.Text & "ご入金額はご請求金額と一致しています。"
            lblInformation.ForeColor = Color.Blue

        Else

            If ObjDblTotalSagaku > 0 Then

                lblInformation.Text = lblInformation.Text & "不足額があります。"
                lblInformation.ForeColor = Color.Red

            Else

                lblInformation.Text = lblInformation.Text & "入金額が超過しています。"
                lblInformation.ForeColor = Color.Pink

            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks every row, writing errors into its MSG cell on red. With no errors it re-totals and
    ''' asks the user to confirm any mismatch with the billed amount. Returns True only when all
    ''' rows are valid and either the totals match or the user answers yes.
    ''' </summary>
    Private Function P_DataCheck() As Boolean

        Dim rowObj As Integer
        Dim errCount As Integer
        Dim dtmEditDate As String

        P_DataCheck = False

        errCount = 0

        For rowObj = 0 To Me.FpSpread1.ActiveSheet.RowCount - 1

            ' Each row's error cell is reset first, so messages from an earlier failed close do
            ' not remain once the row is corrected.
            Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).BackColor = Color.White
            Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value = ""

            If Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).Value & Space(1)) <> "" Then         '--(入金額)が設定されている場合

                If IsNumeric(Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).Value & Space(1))) = False Then

                    Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).BackColor = Color.Red
                    Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value = Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value & "入金額は数値を設定して下さい。"
                    errCount = errCount + 1

                Else

                    ' Zero amounts skip the date checks, since P_Update drops those rows anyway. A
                    ' nonzero amount needs a date that P_IsDate accepts and P_GetLimitDateCheck
                    ' allows.
                    If CDbl(Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).Value & Space(1))) <> 0 Then

                        If Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.DateNyukinEntry).Value & Space(1)) <> "" Then

                            If P_IsDate(Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.DateNyukinEntry).Value & Space(1))) = False Then

                                Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).BackColor = Color.Red
                                Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value = Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value & "日付に誤りがあります。"
                                errCount = errCount + 1

                            Else

                                dtmEditDate = ""
                                ' dtmEditDate is cleared before the call, and whatever text it
                                ' holds afterwards is appended as the row's message when the check
                                ' fails.
                                If P_GetLimitDateCheck(10, 0, Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.DateNyukinEntry).Value & Space(1)), dtmEditDate) = False Then

                                    Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).BackColor = Color.Red
                                    Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value = Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value & dtmEditDate

                                    errCount = errCount + 1

                                End If
                            End If

                        Else

                            Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).BackColor = Color.Red
                            Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value = Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.ErrMsg).Value & "入金額を設定する場合は入金日も設定して下さい。"
                            errCount = errCount + 1

                        End If

                    End If


                End If

            Else

                ' A blank amount becomes 0, so the row passes here and P_Update later excludes it.
                Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).Value = 0

            End If

            Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.NyukinGaku).BackColor = Color.White
            If Trim(Me.FpSpread1.ActiveSheet.Cells(rowObj, ObjSpd.DateNyukinEntry).Value & Space(1)) <> "" Then         '--(入金日)が設定されている場合 過去日付はOK

            End If

        Next rowObj

        ' The return value stays False from the start of the function, so any row error blocks the
        ' close.
        If errCount > 0 Then

            Call ComMjMsgBox.S_MsgBox("入力値にエラーがあります。", "S", 1)

        Else

            ' Recalculates before comparing, so both totals reflect the current cells, including
            ' blanks just set to 0.
            Call S_ReCalc()
            ' Example: billed 50,000 and paid 52,000 asks about the 2,000 excess, while paid
            ' 48,000 asks about the 2,000 shortfall. Equal totals pass without a prompt.
            If ObjDblTotalGokeiGaku = ObjDblTotalNyukinGaku Then
                '--一致の場合、処理任せる
                GoTo allOk

            ElseIf ObjDblTotalGokeiGaku < ObjDblTotalNyukinGaku Then
                '--入金額の方が大きい場合、yes/noでチェック

                If P_MsgYorN("請求額より入金額が" & P_NumFormatVB(CStr(ObjDblTotalNyukinGaku - ObjDblTotalGokeiGaku), "#,##0") & "円 多いですが、宜しいですか？", 1, 1) = False Then
                Else
                    GoTo allOk
                End If

            Else
                '--請求額の方が大きい場合、yes/noでチェック

                If P_MsgYorN("入金額が請求額より" & P_NumFormatVB(CStr(ObjDblTotalGokeiGaku - ObjDblTotalNyukinGaku), "#,##0") & "円 少ないですが、宜しいですか？", 1, 1) = False Then
                Else
                    GoTo allOk
                End If

            End If

            ' Reached only when the user answers No, so the function returns False and FormClosing
            ' cancels the close.
            Exit Function

allOk:
            P_DataCheck = True

        End If
    End Function

    ''' <summary>
    ''' Sorts the rows by date, clears the shared payment arrays, and appends one entry for each row
    ''' with a nonzero amount. It also tracks the latest payment date and writes the total and
    ''' completion date to frm_Main. ObjDblTotalNyukinGaku is used as last computed by P_DataCheck's
    ''' S_ReCalc, so this must follow a passing check.
    ''' </summary>
    Private Function P_Update() As Boolean

        Dim rowIndex As Integer
        Dim DblNyukinGaku As Double
        Dim intNyukinKbn As Integer
        Dim dtmDateNyukin As String
        Dim dtmCreateDay As String
        Dim strCreateUser As String
        Dim dtmDateNyukinKanryo As String

        P_Update = False

        '-------------------------------------------
        '----請求情報を入金情報へ反映(請求情報は なかったことに)
        '-------------------------------------------
        '----Spread全体をSort
        Dim BlnSortFlg As Boolean
        ' Sorting ascending on the date column makes the rebuilt arrays, and the BlcNo numbering
        ' below, follow that order.
        BlnSortFlg = Me.FpSpread1.ActiveSheet.SortRows(ObjSpd.DateNyukinEntry, True, False)

        dtmDateNyukinKanryo = ""        '--入金完了一時退避使用

        '----入金情報Clear
        Call S_ClearNyukinWork()

        '----入金情報を ワークへ
        For rowIndex = 0 To Me.FpSpread1.ActiveSheet.RowCount - 1

            '----入金日
            If P_IsDate(Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.DateNyukinEntry).Value & Space(1))) = True Then
                ' The date is stored in P_DateFormat2's form 0; text P_IsDate rejects is stored as
                ' blank.
                dtmDateNyukin = P_DateFormat2(Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.DateNyukinEntry).Value & Space(1)), 0)
            Else
                dtmDateNyukin = ""
            End If
            '----入金額
            If IsNumeric(Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.NyukinGaku).Value & Space(1))) = True Then
                DblNyukinGaku = CDbl(Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.NyukinGaku).Value & Space(1)))

            Else
                DblNyukinGaku = 0

            End If

            '----入金方法
            If Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.NyukinKbn).Value & Space(1)) <> "" Then
                ' Mode 1 turns the combo code back into the numeric method that P_FormSet
                ' converted with mode 0; a blank cell stores 0.
                intNyukinKbn = P_TransComboConst_NyukinKbn(1, Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.NyukinKbn).Value & Space(1)))

            Else
                intNyukinKbn = 0

            End If

            '----作成日
            If Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.CreateDay).Value & Space(1)) <> "" Then
                ' Rows loaded from the arrays keep their original creation day and user; rows
                ' added in this form get P_GetDayOfNow(1) and the current user ID.
                dtmCreateDay = Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.CreateDay).Value & Space(1))

            Else
                dtmCreateDay = P_GetDayOfNow(1)

            End If
            '----作成者
            If Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.CreateUser).Value & Space(1)) <> "" Then
                strCreateUser = Trim(Me.FpSpread1.ActiveSheet.Cells(rowIndex, ObjSpd.CreateUser).Value & Space(1))

            Else
                strCreateUser = ComMjVariable.PubStrUserId

            End If

            ' Entries are written at PubIntNyuKinRirekiMax right after S_AppendNyukinWork, so that
            ' call must leave the index on the newly added slot.
            If DblNyukinGaku <> 0 Then  '-- 入金額0は除外

                Call S_AppendNyukinWork()

                PubStrDateNyukin(PubIntNyuKinRirekiMax) = dtmDateNyukin
                PubDblNyukinGaku(PubIntNyuKinRirekiMax) = DblNyukinGaku
                PubIntNyukinKbn(PubIntNyuKinRirekiMax) = intNyukinKbn
                PubStrCreateDay(PubIntNyuKinRirekiMax) = dtmCreateDay
                PubStrCreateUser(PubIntNyuKinRirekiMax) = strCreateUser
                ' BlcNo is set to the slot index, so block numbers are renumbered in date order on
                ' every save.
                PubIntNyukinBlcNo(PubIntNyuKinRirekiMax) = PubIntNyuKinRirekiMax

                If dtmDateNyukinKanryo = "" Then

                    dtmDateNyukinKanryo = dtmDateNyukin

                Else
                    '----入金完了日を管理
                    If P_DateFormat2(dtmDateNyukinKanryo, 0) < P_DateFormat2(dtmDateNyukin, 0) Then

                        dtmDateNyukinKanryo = dtmDateNyukin

                    End If
                End If
            End If

        Next rowIndex

        ' Writes to frm_Main's default instance, using the total from the last recalculation.
        My.Forms.frm_Main.lblTotalNyukinGaku.Text = P_NumFormatVB(CStr(ObjDblTotalNyukinGaku), "#,##0")

        '----入金完了日を設定
        If ObjDblTotalGokeiGaku <= ObjDblTotalNyukinGaku Then
            My.Forms.frm_Main.txtDateNyukinKanryo.Text = dtmDateNyukinKanryo

        Else
            My.Forms.frm_Main.txtDateNyukinKanryo.Text = ""

        End If

        P_Update = True

    End Function

End Class
