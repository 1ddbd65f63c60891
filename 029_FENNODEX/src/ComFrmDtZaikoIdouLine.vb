' Lists inventory movement records from TblDtZaikoIdou in a Spread grid, filtered by movement
' code, date range, two group lists, product code and product name fragments. F1 validates the
' inputs in P_DataCheck, rebuilds the grid layout in S_SpdInit, then P_FormSet builds a Jet SQL
' query, checks the row count and fills the grid. The display run stores its SQL, sort choice and
' movement code in form fields, and F7 and F8 read them back. So F7 (tab-separated file) and F8
' (report form) only match the screen after an F1 run. In selection mode the chosen row's keys go
' into PubStrTblArg001 and the form closes.
Imports System.Data.OleDb

''' <summary>
''' Everything here is private to the form except the ObjSpd enum at the end, whose values are the
''' grid column indices used by every grid read and write.
''' </summary>
Public Class ComFrmDtZaikoIdouLine

    '---------------------------------------------------------------------------------
    '   共通宣言
    '---------------------------------------------------------------------------------

    'オブジェクト関連
    Dim ObjblnMyDbOpen As Boolean       '自前でDbをOPENしているかどうか


    '起動パラメータ関連
    Dim ObjNowSqlString As String       '現在参照中のSQL
    ''' <summary>
    ''' Copied from PubIntCtrl001 on load. Value 1 enables F5, gives the select button column a
    ''' width of 40 and makes S_Selected fill PubStrTblArg001. With any other value the column width
    ''' is 0, and S_Selected just closes the form.
    ''' </summary>
    Dim ObjIntJobMode As Integer
    ''' <summary>
    ''' Set on load from PubIntProductOfKind: 4 stays 4, 2 stays 2, anything else becomes 2.
    ''' P_FormSet filters TblDtZaikoIdou.CategoryId by this value, and it also picks the title
    ''' suffix and which group combo source is used.
    ''' </summary>
    Dim ObjIntTargetMode As Integer
    ''' <summary>
    ''' Product master table joined for names, groups and sorting: "TblMfShohin" when the target
    ''' mode is 4, otherwise "TblMfShohinHan". The value is pasted straight into the SELECT, FROM,
    ''' WHERE and ORDER BY text.
    ''' </summary>
    Dim ObjStrTargeMfShohin As String
    ''' <summary>
    ''' Movement code taken from CmbKubun by P_GetCodeFrmComboBox9, set in S_SpdInit and again in
    ''' P_FormSet. 0 means no Kubun filter. The value decides which columns are hidden, the CSV
    ''' column layout, whether F8 needs sort 2 and whether select buttons are locked.
    ''' </summary>
    Dim ObjIntNyuShukoKbn As Integer        '入出庫区分
    ''' <summary>
    ''' Readable date range built by P_FormSet and handed to the report as PubStrArg1. When both
    ''' dates are entered it reads "start～end".
    ''' </summary>
    Dim ObjStrDateRange As String
    ''' <summary>
    ''' Gradient renderers for the column header, row header and sheet corner. They are created
    ''' again on every S_SpdInit call.
    ''' </summary>
    Dim gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    ''' <summary>
    ''' Silver one-pixel borders paired with gc1 to gc3. Each one has a different edge switched on.
    ''' </summary>
    Dim lBorder1, lBorder2, lBorder3 As FarPoint.Win.LineBorder
    ''' <summary>
    ''' Minimum and starting form size (800 by 600). Load passes them to P_GetBeforeFormSizeData,
    ''' and Resize clamps to them.
    ''' </summary>
    Dim ObjIntMinWidth As Integer
    Dim ObjIntMinHeigt As Integer
    ''' <summary>
    ''' True only when Load opened the database itself. FormClosed closes the database only in that
    ''' case, so a connection opened by the caller is left open.
    ''' </summary>
    Dim ObjBlnDbMyOpen As Boolean
    ''' <summary>
    ''' Taken from PubStrArg0 on load, or "0000" when that is blank. Either way it has at least one
    ''' character, which the Substring(0, 1) test in S_SpdInit depends on.
    ''' </summary>
    Dim ObjStrEntryAreaKbn As String
    ''' <summary>
    ''' Complete SQL of the last run that got past the row-count prompt. P_PutCsvData runs it again,
    ''' and F8 passes it to the report as PubStrArg0.
    ''' </summary>
    Dim ObjStrSqlNowView As String
    ''' <summary>
    ''' Sort choice 1 to 4 recorded when F1 runs, matching the four radio buttons in order. F7
    ''' compares it with the radio currently checked, and F8 needs it to be 2 when all codes are
    ''' listed.
    ''' </summary>
    Dim ObjIntRbtnSort As Integer
    '---------------------------------------------------------------------------------
    '   Windowイベント
    '---------------------------------------------------------------------------------
    Private Sub ComFrmDtZaikoIdouLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '------------------------------
        'DBクローズ
        '------------------------------
        If ObjBlnDbMyOpen = True Then
            ' Runs only when ObjBlnDbMyOpen shows that Load opened the database.
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

        ' Saves the closing height and width under the key title-title-form name in FormSize.ini.
        ' Load reads the same key, so both places must build it the same way.
        Call P_PutFormSizeData(PubStrCurrentPath + "FormSize.ini", My.Application.Info.Title + "-" + My.Application.Info.Title + "-" + Me.Name, Me.Height, Me.Width)

        ' Disposing inside FormClosed means the form instance cannot be shown again.
        Me.Dispose()


    End Sub

    ''' <summary>
    ''' Turns unmodified Enter and F1 to F12 presses into button actions. KeyPreview is set in Load
    ''' so the form sees these keys before the focused control.
    ''' </summary>
    Private Sub ComFrmDtZaikoIdouLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKeyCode As Short
        Dim intShift As Short
        Dim intKeyData As Short
        Dim intKeyModifiers As Integer

        intKeyCode = e.KeyCode
        ' KeyData keeps Shift, Control and Alt in bits 16 and above, so dividing by 65536 leaves 0
        ' only when no modifier is held. For example, Ctrl+F1 gives 2 and Shift+F1 gives 1, and
        ' both reach an Exit Sub without dispatching anything.
        intKeyData = e.KeyData \ 65536
        intKeyModifiers = e.Modifiers
        ' Modifiers must equal Control alone to set intShift; Ctrl+Shift gives a different value
        ' and is caught by intKeyData instead.
        If intKeyModifiers = Keys.Control Then
            intShift = 1
        Else
            intShift = 0
        End If

        If intShift = 0 Then
            If intKeyData = 0 Then
                Select Case intKeyCode
                    Case System.Windows.Forms.Keys.Enter
                        'ENTER=エンター
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then
                            Exit Sub
                        End If
                        ' Enter only acts when the grid has focus and the active cell is in the
                        ' select button column. It calls S_Selected directly, without the Kubun
                        ' 3/503 check that F5 does first; S_Selected repeats that check only in
                        ' job mode 1.
                        If Me.ActiveControl.Name = FpSpread1.Name Then
                            If FpSpread1.ActiveSheet.ActiveColumn.Index = ObjSpd.SEL_BTN Then
                                If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                    Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                                End If
                                Exit Sub
                            End If
                        End If
                    Case System.Windows.Forms.Keys.F1
                        ' Each function key goes through the same click handler as its button, but
                        ' only while that button is enabled. The keys Load leaves disabled
                        ' therefore do nothing.
                        If CmdFkey1.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey1, e)
                        End If
                    Case System.Windows.Forms.Keys.F2
                        If CmdFkey2.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey2, e)
                        End If
                    Case System.Windows.Forms.Keys.F3
                        If CmdFkey3.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey3, e)
                        End If
                    Case System.Windows.Forms.Keys.F4
                        If CmdFkey4.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey4, e)
                        End If
                    Case System.Windows.Forms.Keys.F5
                        If CmdFkey5.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey5, e)
                        End If
                    Case System.Windows.Forms.Keys.F6
                        If CmdFkey6.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey6, e)
                        End If
                    Case System.Windows.Forms.Keys.F7
                        If CmdFkey7.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey7, e)
                        End If
                    Case System.Windows.Forms.Keys.F8
                        If CmdFkey8.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey8, e)
                        End If
                    Case System.Windows.Forms.Keys.F9
                        If CmdFkey9.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey9, e)
                        End If
                    Case System.Windows.Forms.Keys.F10
                        If CmdFkey10.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey10, e)
                        Else
                            ' F10 is disabled by Load, so pressing it sends an Escape keystroke
                            ' instead. Errors from SendKeys are ignored.
                            On Error Resume Next
                            SendKeys.Send("{ESC}")              'Escキー押下処理
                            On Error GoTo 0
                        End If
                    Case System.Windows.Forms.Keys.F11
                        If CmdFkey11.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey11, e)
                        End If
                    Case System.Windows.Forms.Keys.F12
                        If CmdFkey12.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey12, e)
                        End If
                End Select
                Exit Sub
            End If
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Sets up the form in a fixed order: database, target mode, size, function keys, title, tab
    ''' order, combos, grid key map, and finally S_FormClear followed by S_SpdInit. Closing the form
    ''' on a database failure exits before any of the controls are set up.
    ''' </summary>
    Private Sub ComFrmDtZaikoIdouLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intIndex As Short
        Dim cmdFkey() As Button
        Dim ObjInpMap As FarPoint.Win.Spread.InputMap
        Dim strKey As String                    'INIファイルキー項目（比較値)
        Dim intWk As Integer

        Me.KeyPreview = True
        Me.StartPosition = FormStartPosition.CenterScreen		'画面中央表示

        ObjBlnDbMyOpen = False
        ' When PubBlnOpenModeData is False this form opens the data database itself and records
        ' that in ObjBlnDbMyOpen. Otherwise it relies on the connection already set up elsewhere.
        If PubBlnOpenModeData = False Then                      'データ入力モード(他アプリよりデータを開いてきている場合)
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then         'データベースオープン（起動DB）
                '-----------------------------------------------------------------------
                '   Me.Show前なのでメッセージBOXはエラー
                '-----------------------------------------------------------------------
                Call S_MsgBox("データベースOPENエラー" + vbCrLf + "処理を中止します。", "S", 1)
                Call Me.Close()                             'フォームを閉じる
                Exit Sub
            End If
            ObjBlnDbMyOpen = True
        End If

        '------------------------------------
        'INIファイル入力
        ' Javaから起動された場合は 1は仕入、2は販売となっている為
        ' VB.netの場合 1:HHKTZ（販売) 4:CP8DB（仕入）の為置き換える。
        '------------------------------------
        ObjIntJobMode = PubIntCtrl001
        ' PubIntProductOfKind is joined to a space and trimmed so that an empty value still gives
        ' a string to compare. For example, "4" selects TblMfShohin with category 4, "2" selects
        ' TblMfShohinHan with category 2, and "" falls to the default of category 2.
        Select Case Trim(PubIntProductOfKind & " ")
            Case "4"
                ObjIntTargetMode = PubIntProductOfKind
                ObjStrTargeMfShohin = "TblMfShohin"
            Case "2"
                ObjIntTargetMode = PubIntProductOfKind
                ObjStrTargeMfShohin = "TblMfShohinHan"
            Case Else
                ObjIntTargetMode = 2
                ObjStrTargeMfShohin = "TblMfShohinHan"
        End Select
        '----------------------------------------
        '   FORMの初期表示サイズを設定
        '----------------------------------------
        ObjIntMinWidth = 800
        ObjIntMinHeigt = 600
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt

        On Error Resume Next
        ' Restores the size saved by FormClosed, never smaller than the minimums passed in. When
        ' nothing is stored (False) the form is maximized. Errors in restoring or centering are
        ' ignored through On Error Resume Next.
        If P_GetBeforeFormSizeData(PubStrCurrentPath + "FormSize.ini", My.Application.Info.Title + "-" + My.Application.Info.Title + "-" + Me.Name, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width) = False Then
            Me.WindowState = FormWindowState.Maximized
        End If
        Call S_MoveFormCenter(Me)
        On Error GoTo 0
        '------------------------------------
        'ファンクションキー(ゴースト)初期化
        '------------------------------------
        cmdFkey = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' Every one of the twelve buttons is first blanked, removed from the tab order and
        ' disabled. Only the ones set below get a caption and become active, and the KeyDown
        ' handler relies on the Enabled flag this leaves.
        For intIndex = 0 To cmdFkey.Length - 1
            cmdFkey(intIndex).Text = ""
            cmdFkey(intIndex).TabStop = False
            cmdFkey(intIndex).Enabled = False
        Next
        'ファンクションキー(表示)

        CmdFkey1.Text = "F1:表示"
        CmdFkey1.Enabled = True
        ToolTip1.SetToolTip(CmdFkey1, "F1:表示　抽出条件で画面にデータを表示します。")

        'ファンクションキー(クリア)
        CmdFkey3.Text = "F3:ｸﾘｱ"
        CmdFkey3.Enabled = True
        ToolTip1.SetToolTip(CmdFkey3, "F3:ｸﾘｱ　抽出条件を全てクリアして初期化します。")

        'ファンクションキー(選択)
        If ObjIntJobMode = 1 Then
            ' F5 gets its caption and is enabled only in job mode 1. The tooltip is set either
            ' way.
            CmdFkey5.Text = "F5:選択"
            CmdFkey5.Enabled = True
        End If
        ToolTip1.SetToolTip(CmdFkey5, "F5:選択　カーソルがある行のデータを選択します。")


        CmdFkey7.Text = "F7:CSV出力"
        CmdFkey7.Enabled = True
        ToolTip1.SetToolTip(CmdFkey7, "F7:CSV出力　表示しているデータをテキストファイル(CSV形式)で出力します。")

        CmdFkey8.Text = "F8:印刷"
        CmdFkey8.Enabled = True
        ToolTip1.SetToolTip(CmdFkey8, "F8:印刷　表示しているデータを印刷します。")

        'ファンクションキー(戻る) 
        CmdFkey12.Text = "F12:戻る"
        CmdFkey12.Enabled = True
        '--------------------
        '   画面初期化
        '--------------------
        '初期値デフォルト（システム共通設定)
        If Trim(PubStrArg0 + Space(1)) = "" Then
            ' The blank test works on PubStrArg0 plus a space, so Nothing, "" and all-space values
            ' all fall into the default branch.
            ObjStrEntryAreaKbn = "0000"                 '全ゼロ入力（当初の判定設定値)
        Else
            ObjStrEntryAreaKbn = PubStrArg0             '設定値
        End If

        ' Title is the version text, the list name, then a suffix chosen by target mode 4 or not.
        ' The Case Else in the combo setup below adds one more word for non-4 modes.
        Me.Text = P_GetVersion(0)
        Me.Text = Me.Text + " " + "在庫移動データ一覧"
        Select Case ObjIntTargetMode
            Case 4
                Me.Text = Me.Text + " (CP8DB)"          '入力場所
            Case Else
                Me.Text = Me.Text + " (HHK)"            '入力場所
        End Select
        lblInfo.Text = ""
        '------------------------
        ' TAB順序
        '------------------------
        intWk = 0
        ' Tab indexes are numbered in sequence so that Enter in S_EnterKeyToNextControl walks the
        ' sort radios, then the dates, the movement code, the groups and the text filters.
        ' Inserting a control means putting it in this chain.
        GrpSort.TabIndex = intWk : intWk = intWk + 1
        RbtnSort1Day.TabIndex = intWk : intWk = intWk + 1
        RbtnSort2Kubun.TabIndex = intWk : intWk = intWk + 1
        RbtnSort3NameDay.TabIndex = intWk : intWk = intWk + 1
        RbtnSort4NameKubun.TabIndex = intWk : intWk = intWk + 1
        txtNyuShukoDaySta.TabIndex = intWk : intWk = intWk + 1
        txtNyuShukoDayEnd.TabIndex = intWk : intWk = intWk + 1
        CmbKubun.TabIndex = intWk : intWk = intWk + 1

        CmbGrp1.TabIndex = intWk : intWk = intWk + 1
        CmbGrp2.TabIndex = intWk : intWk = intWk + 1

        txtSelIndex.TabIndex = intWk : intWk = intWk + 1
        txtSelStringNm1.TabIndex = intWk : intWk = intWk + 1
        txtSelStringNm2.TabIndex = intWk : intWk = intWk + 1
        txtSelStringKana.TabIndex = intWk
        ToolTip1.SetToolTip(RbtnSort1Day, "入出庫日(降順)、販売品名、入出庫区分(ALL時に有効)の順に一覧表示します。")
        ToolTip1.SetToolTip(RbtnSort2Kubun, "入出庫区分(ALL時に有効)、入出庫日(降順)、販売品名の順に一覧表示します。")
        ToolTip1.SetToolTip(RbtnSort3NameDay, "販売品名、入出庫日(降順)、入出庫区分(ALL時に有効)の順に一覧表示します。")
        ToolTip1.SetToolTip(RbtnSort4NameKubun, "販売品名、入出庫区分(ALL時に有効)、入出庫日(降順)の順に一覧表示します。")

        ' The two group combos come from different sources by target mode. P_FormSet later
        ' compares their text with the Grp1 and Grp2 columns of the chosen product table, and
        ' skips the filter when index 0 is selected.
        Select Case ObjIntTargetMode
            Case 4
                Call S_SetComboBox_TblMfGrp(CmbGrp1, 1, 1, 0)
                Call S_SetComboBox_TblMfGrp(CmbGrp2, 2, 1, 0)
            Case Else
                Me.Text = Me.Text + " 販売管理"
                Call S_SetComboBox_TblMfCarEtc(CmbGrp1, 200, 5, 0, 0, ComboBoxStyle.DropDownList)
                Call S_SetComboBox_TblMfCarEtc(CmbGrp2, 201, 5, 0, 0, ComboBoxStyle.DropDownList)
        End Select
        ' CmbKubun must be filled before S_FormClear sets its SelectedIndex to 0 and S_SpdInit
        ' reads its code.
        Call S_SetComboBox_TblMfZaikoNyuShuKbn(CmbKubun, 1, 1)

        '---------------------------------------------------------------------------------
        '   Sprread初期化
        '---------------------------------------------------------------------------------
        ObjInpMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' Maps F1 to F4 and F6 to F12 to no grid action while focus is inside the grid, so those
        ' keys reach the form's KeyDown handler. F5 is not in this list.
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        '------------------
        'Putしておかないと、使用不可時の値がセットできない。
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInpMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

        ' S_FormClear must come first: it puts CmbKubun on index 0, and S_SpdInit reads that
        ' selection to decide which columns to hide.
        Call S_FormClear()
        Call S_SpdInit()


    End Sub

    ''' <summary>
    ''' Lays out the grid, the progress bar and the function key strip from the current form size.
    ''' Width and height are first raised to the minimums, which triggers this handler again with
    ''' the clamped size.
    ''' </summary>
    Private Sub ComFrmDtZaikoIdouLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt

        ' The 210 pixels left over hold the filter area above the grid and the progress bar and
        ' key panel below it.
        FpSpread1.Height = Me.Height - 210
        FpSpread1.Width = Me.Width - 30

        ProgressBar1.Top = FpSpread1.Top + FpSpread1.Height + 2
        ProgressBar1.Width = Me.Width - 30

        '----------------------------------
        '   ファンクションキーエリア
        '----------------------------------
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        ' The key panel stays 80 pixels above the form's bottom edge, under the progress bar
        ' placed just below the grid.
        Panel1.Top = Me.Height - 80
        '----------------------------------
        '   ファンクションキーサイズ
        '----------------------------------
        Dim cmdFkey() As Button
        Dim intIndex, intWidth As Integer
        cmdFkey = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' Panel width less 65 pixels of margins and gaps, split over 12 buttons. For example, a
        ' 1000 pixel form gives a panel of 986 and a width of Int(921 / 12) = 76. The buttons then
        ' start at 5, 86, 167 and so on, and the twelfth ends at 972.
        intWidth = Int((Panel1.Width - 65) / 12)
        cmdFkey(0).Left = 5
        cmdFkey(0).Top = 5
        cmdFkey(0).Width = intWidth
        cmdFkey(0).Height = 20
        cmdFkey(0).TabStop = False
        ' Each following button copies the previous one's top, width and height and sits 5 pixels
        ' to its right, so only button 1 needs explicit values.
        For intIndex = 0 To cmdFkey.Length - 2
            cmdFkey(intIndex + 1).Left = cmdFkey(intIndex).Left + cmdFkey(intIndex).Width + 5
            cmdFkey(intIndex + 1).Top = cmdFkey(intIndex).Top
            cmdFkey(intIndex + 1).Width = cmdFkey(intIndex).Width
            cmdFkey(intIndex + 1).Height = cmdFkey(intIndex).Height
        Next

    End Sub

    '---------------------------------------------------------------------------------
    '   ボタンクリック
    '---------------------------------------------------------------------------------
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                                    CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, _
                                                                    CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, _
                                                                    CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, _
                                                                    CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        Dim strName As String
        Dim strSaveFlieName As String
        Dim ObjDialogResult As Windows.Forms.DialogResult 'FileDialogで選択されたものがOKかキャンセルかの判断
        Dim strBefDir As String

        ' Buttons are told apart by control name, so a renamed button must keep its Case label in
        ' step.
        strName = DirectCast(sender, System.Windows.Forms.Button).Name
        Select Case strName

            Case CmdFkey1.Name 'F1:表示処理
                'チェック処理
                If P_DataCheck() = False Then
                    Exit Sub
                End If
                Cursor.Current = Cursors.WaitCursor         'カーソル砂時計  
                'データセット処理
                Call S_SpdInit()
                ' A False result means the query or fill did not finish. Answering No at the
                ' row-count prompt returns True, which leaves an empty grid and no error message.
                If P_FormSet() = False Then                 'SPEAD BIND処理
                    Call S_MsgBox("表示失敗", "S", 1)
                End If
                If FpSpread1.ActiveSheet.RowCount > 0 Then
                    FpSpread1.Focus()
                End If
                ' The count shown is whatever rows the grid now holds, 0 after a cancelled or
                ' failed run.
                lblInfo.Text = FpSpread1.ActiveSheet.RowCount & " 件表示中"
                ProgressBar1.Value = 0
                Cursor.Current = Cursors.Default            'カーソル戻す
            Case CmdFkey3.Name  'F3:クリア
                Call S_FormClear()                          'フォームクリア処理
            Case CmdFkey5.Name   'F5:選択
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If
                If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                    ' Reads the hidden Kubun column of the active row. Rows with codes "3" or
                    ' "503" are refused here before S_Selected is called, with a message naming
                    ' sales issues and sales-return receipts.
                    If Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, ObjSpd.Kubun).Value) = "3" Or Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex, ObjSpd.Kubun).Value) = "503" Then
                        Call S_MsgBox("販売出庫、販売返品入庫は選択できません。", "S", 1)
                        Exit Sub
                    End If
                    Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                End If
            Case CmdFkey7.Name   'F7:CSV出力
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If
                ' The radio that is checked now must match ObjIntRbtnSort from the last F1 run.
                ' The export runs again the SQL saved at that run, so its order follows that
                ' earlier choice; a mismatch asks the user to press F1 again.
                If RbtnSort1Day.Checked = True Then
                    If ObjIntRbtnSort <> 1 Then
                        Call S_MsgBox("並びを変更した場合は " + vbCrLf + "[" + CmdFkey1.Text + "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                ElseIf RbtnSort2Kubun.Checked = True Then
                    If ObjIntRbtnSort <> 2 Then
                        Call S_MsgBox("並びを変更した場合は " + vbCrLf + "[" + CmdFkey1.Text + "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                ElseIf RbtnSort3NameDay.Checked = True Then
                    If ObjIntRbtnSort <> 3 Then
                        Call S_MsgBox("並びを変更した場合は " + vbCrLf + "[" + CmdFkey1.Text + "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                Else
                    If ObjIntRbtnSort <> 4 Then
                        Call S_MsgBox("並びを変更した場合は " + vbCrLf + "[" + CmdFkey1.Text + "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                End If
                ' The last export folder is stored in Environ.ini under the form name plus "-1".
                ' When it is blank the dialog opens in the user's Personal folder.
                strBefDir = P_IniRead(PubStrCurrentPath + "Environ.ini", My.Application.Info.Title, Me.Name & "-" & "1", "")
                With SaveFileDialog1
                    .Title = "名前を付けてテキストファイル保存"
                    .CheckPathExists = False
                    .CheckFileExists = False
                    .AddExtension = True
                    .Filter = "テキストファイル(*.CSV)|*.CSV"
                    .FileName = ""
                    If Trim(strBefDir + "") <> "" Then
                        .InitialDirectory = strBefDir
                    Else
                        .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                    End If
                End With
                ' On OK the file is written with mode 1, which skips P_PutCsvData's own overwrite
                ' question. A result of 0 shows a zero-rows message. The chosen file's folder is
                ' then saved as the default for next time.
                ObjDialogResult = SaveFileDialog1.ShowDialog()
                If (ObjDialogResult = Windows.Forms.DialogResult.OK) Then
                    Application.DoEvents()
                    Cursor.Current = Cursors.WaitCursor
                    strSaveFlieName = SaveFileDialog1.FileName

                    If P_PutCsvData(Trim(strSaveFlieName + Space(1)), 1) = 0 Then
                        Call S_MsgBox("０件出力しました。", "I", 1)
                    End If
                    'システムデフォルトOFFの場合、前回選択フォルダ選択にする。
                    Call P_PutEnvIniFIleDefaultDir(P_GetFileDir(strSaveFlieName), My.Application.Info.Title, Me.Name & "-" & "1")
                End If
                ProgressBar1.Value = 0
            Case CmdFkey8.Name   'F8:印刷
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If
                ' When all movement types are listed (displayed code 0), printing is allowed only
                ' after an F1 run with sort 2, which orders by Kubun first.
                If ObjIntNyuShukoKbn = 0 Then
                    If ObjIntRbtnSort <> 2 Then
                        Call S_MsgBox("印刷は並びを「" + RbtnSort2Kubun.Text + "」にして " + vbCrLf + "[" + CmdFkey1.Text + "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                End If

                '--------------------------------------------
                'Sqlパラメータセット方法は①
                '--------------------------------------------
                PubStrArg0 = ObjStrSqlNowView
                PubIntArg0 = ObjIntNyuShukoKbn
                PubStrArg1 = ObjStrDateRange + ""

                ComRptDtZaikoIdouLineFrm.ShowInTaskbar = False
                ' Modal, so this form waits until the report window is closed.
                ComRptDtZaikoIdouLineFrm.ShowDialog()

            Case CmdFkey12.Name  'F12:戻る
                ' Goes through the FormClosed handler, which saves the size and closes the
                ' database if this form opened it.
                Call Me.Close()
                Exit Sub

        End Select

    End Sub

    '-------------------------------------------------------------------------------
    '   IME制御
    '-------------------------------------------------------------------------------
    Private Sub txtImeControlGotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNyuShukoDaySta.GotFocus, txtNyuShukoDayEnd.GotFocus, txtSelIndex.GotFocus, txtSelStringKana.GotFocus, txtSelStringNm1.GotFocus, txtSelStringNm2.GotFocus, CmbKubun.GotFocus, CmbGrp1.GotFocus, CmbGrp2.GotFocus

        Dim ObjTextBox As TextBox
        Dim ObjComboBox As ComboBox

        Dim sType As String
        ' The runtime type name is compared as text, so only controls whose class is exactly
        ' TextBox or ComboBox are handled. Date and code fields get IME disabled, name fields get
        ' Hiragana, the kana field gets Katakana and all three combos are disabled.
        sType = sender.GetType.Name.ToString
        If sType = "TextBox" Then
            ObjTextBox = DirectCast(sender, System.Windows.Forms.TextBox)
            Select Case ObjTextBox.Name
                Case txtNyuShukoDaySta.Name, txtNyuShukoDayEnd.Name, txtSelIndex.Name
                    ObjTextBox.ImeMode = ImeMode.Disable
                Case txtSelStringNm1.Name, txtSelStringNm2.Name
                    ObjTextBox.ImeMode = ImeMode.Hiragana
                Case txtSelStringKana.Name
                    ObjTextBox.ImeMode = ImeMode.Katakana
                Case Else
                    ObjTextBox.ImeMode = ImeMode.Off
            End Select
        ElseIf sType = "ComboBox" Then
            ObjComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
            Select Case ObjComboBox.Name
                Case CmbKubun.Name, CmbGrp1.Name, CmbGrp2.Name
                    ObjComboBox.ImeMode = ImeMode.Disable
                Case Else
                    ObjComboBox.ImeMode = ImeMode.Off
            End Select
        End If

    End Sub
    '-------------------------------------------------------------------------------
    '   コントロールの各種イベント
    '-------------------------------------------------------------------------------
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelIndex.KeyPress, CmbKubun.KeyPress, txtNyuShukoDaySta.KeyPress, txtNyuShukoDayEnd.KeyPress, txtSelStringKana.KeyPress, txtSelStringNm1.KeyPress, txtSelStringNm2.KeyPress, RbtnSort1Day.KeyPress, RbtnSort2Kubun.KeyPress, RbtnSort3NameDay.KeyPress, RbtnSort4NameKubun.KeyPress, CmbGrp1.KeyPress, CmbGrp2.KeyPress

        ' Enter moves focus to the next tab stop, going into containers and wrapping past the last
        ' one. Handled stops the key press from reaching the control afterwards.
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Selects the whole content on entry so that typing replaces the old filter value.
    ''' </summary>
    Private Sub S_SelectAllEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSelIndex.Enter, CmbKubun.Enter, txtNyuShukoDaySta.Enter, txtNyuShukoDayEnd.Enter, txtSelStringKana.Enter, txtSelStringNm1.Enter, txtSelStringNm2.Enter, CmbGrp1.Enter, CmbGrp2.Enter

        Dim ObjTextBox As TextBox
        Dim ObjComboBox As ComboBox

        Dim sType As String
        sType = sender.GetType.Name.ToString
        If sType = "TextBox" Then
            ObjTextBox = DirectCast(sender, System.Windows.Forms.TextBox)
            ObjTextBox.SelectAll()
        ElseIf sType = "ComboBox" Then
            ObjComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
            ObjComboBox.SelectAll()
        End If

    End Sub

    Private Sub S_ControlLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                            CmbGrp1.Leave, CmbGrp2.Leave, _
                                            txtNyuShukoDaySta.Leave, txtNyuShukoDayEnd.Leave, _
                                            CmbKubun.Leave, txtSelIndex.Leave, _
                                            txtSelStringNm1.Leave, txtSelStringNm2.Leave, txtSelStringKana.Leave

        Dim ObjTextBox As TextBox
        Dim ObjComboBox As ComboBox

        Dim sType As String
        sType = sender.GetType.Name.ToString
        If sType = "TextBox" Then
            ObjTextBox = DirectCast(sender, System.Windows.Forms.TextBox)
            Select Case ObjTextBox.Name
                Case txtNyuShukoDaySta.Name, txtNyuShukoDayEnd.Name
                    ' Date fields are rewritten through P_DateFormat2 with mode 0 as soon as focus
                    ' leaves. Typed input is shown in that format before P_DataCheck and P_FormSet
                    ' see it.
                    ObjTextBox.Text = P_DateFormat2(ObjTextBox.Text, 0)
            End Select
        ElseIf sType = "ComboBox" Then
            ObjComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
            Select Case ObjComboBox.Name
                Case CmbKubun.Name
            End Select
        End If

    End Sub
    ''' <summary>
    ''' A click on the select button column goes to S_Selected. Cells locked by P_FormSet for codes
    ''' 3 and 503 are not expected to raise this event.
    ''' </summary>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        If e.Column = ObjSpd.SEL_BTN Then
            If e.Row >= 0 Then
                Call S_Selected(e.Row)
            End If
        End If
    End Sub

    '---------------------------------------------------------------------------------
    '   ユーザーファンクション
    '---------------------------------------------------------------------------------
    Private Sub S_SpdInit()
        '-----------------------------------------------------------------------
        ' PURPOSE       一覧の初期設定
        ' RETURN VALUE  None.
        '-----------------------------------------------------------------------

        Dim objCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim styleinfo As New FarPoint.Win.Spread.StyleInfo
        Dim objCellType2 As FarPoint.Win.Spread.CellType.TextCellType
        Dim sty As FarPoint.Win.Spread.NamedStyle

        '-----------------------------------------------------------------------
        ' Input area (right) initialization
        '-----------------------------------------------------------------------
        ObjIntNyuShukoKbn = CInt(P_GetCodeFrmComboBox9(CmbKubun.Text))
        ' LastColumne is 28, so the sheet gets 29 columns (0 to 28). Setting RowCount to 0 drops
        ' the rows of the previous display.
        FpSpread1.ActiveSheet.ColumnCount = ObjSpd.LastColumne + 1
        FpSpread1.ActiveSheet.RowCount = 0
        ' Every width is set again on each call, which undoes the zero widths that the previous
        ' movement code applied further down.
        If ObjIntJobMode = 1 Then
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SEL_BTN, 40)
        Else
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SEL_BTN, 0)
        End If
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BlcNo, 30)                  '枝番
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyuShukoDay, 80)            '移動日
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KubunView1, 100)            '入出区分
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKey, 80)                  '品CD
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKeyView, 200)             '品名
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OutBlanchNo, 0)             '出庫元分社
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OutSokoNo, 0)               '出庫元倉庫
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OutSokoView, 0)             '出庫元倉庫
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdouSu, 80)                 '移動数
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.InBlanchNo, 0)              '入庫先分社
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.InSokoNo, 0)                '入庫先倉庫
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KanryoYoteiDay, 80)         '完了予定日
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShiiresakiCd, 80)           '仕入CD
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OrderNo, 80)                '販売CD
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OrderBlcNo, 20)             '販B
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShireNo, 0)                 '仕入伝No
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShireBlcNo, 0)              '伝票枝
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HenpinsakiCd, 80)           '返品先CD
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.AiteView, 200)              '相手方名
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShireTanka, 80)             '単価
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShireKakaku, 80)            '金額
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Notes, 200)                 '備考
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BlanchNo, 0)                '分社CD
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SokoNo, 0)                  '倉庫CD
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CategoryId, 0)              '商品区分
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KubunView2, 100)            '区分名(数字無し)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Kubun, 0)                   '区分
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.LastColumne, 0)             '最終

        ' Both branches are empty, so ObjStrEntryAreaKbn has no effect on the grid.
        If ObjStrEntryAreaKbn.Substring(0, 1) = "0" Then
            '横罫線無し
        Else
            '横罫線付き
        End If
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan    '色設定
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank                        '手動設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.SEL_BTN).Text = "選択"                              'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BlcNo).Text = "B"                              'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NyuShukoDay).Text = "移動日"                    'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KubunView1).Text = "入出区分"                    'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdKey).Text = "品CD"                    'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdKeyView).Text = "品　名"                    'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OutBlanchNo).Text = "元店"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OutSokoNo).Text = "元倉"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OutSokoView).Text = "出庫元倉庫"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdouSu).Text = "数量"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.InBlanchNo).Text = "宛店"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.InSokoNo).Text = "宛倉"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KanryoYoteiDay).Text = "完了予定日"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShiiresakiCd).Text = "仕入CD"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OrderNo).Text = "販売CD"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OrderBlcNo).Text = "販B"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShireNo).Text = "仕伝票CD"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShireBlcNo).Text = "伝B"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HenpinsakiCd).Text = "返品先CD"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.AiteView).Text = "相手方名"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShireTanka).Text = "単価"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShireKakaku).Text = "金額"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Notes).Text = "備　考"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KubunView2).Text = "入出庫区分"             'ヘッダー設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Kubun).Text = ""             'ヘッダー設定
        '-----------------------------------------------------------------------
        '   Change style to Data.
        '-----------------------------------------------------------------------
        sty = New FarPoint.Win.Spread.NamedStyle("StyleData")
        sty.Font = New Font("ＭＳ Ｐゴシック", 9)           'Font設定
        sty.Parent = "DataAreaDefault"                      'Visualスタイル設定(詳しく分かっていないので)
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(sty)
        styleinfo = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        styleinfo.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, styleinfo)
        '必要ない場合false
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        '---------------------------------------------------------
        '   Column設定選択ボタン
        '---------------------------------------------------------
        objCellType1 = New FarPoint.Win.Spread.CellType.ButtonCellType
        objCellType1.Text = "選択"
        objCellType1.TextDown = "選択!"
        objCellType1.TextColor = Color.Blue
        FpSpread1.ActiveSheet.Columns(ObjSpd.SEL_BTN).CellType = objCellType1

        '-----------------------------------------------------------------------
        '   読取り専用TEXT設定
        '-----------------------------------------------------------------------
        objCellType2 = New FarPoint.Win.Spread.CellType.TextCellType
        objCellType2.Multiline = False                  'マルチライン設定
        objCellType2.WordWrap = False                   'カラムの中身によって幅が変わるのを防ぐため
        objCellType2.ReadOnly = True                    '読取り専用設定

        Dim ColI As Integer
        ' Starts at column 1, so the select button column keeps its button cell type. All other
        ' columns become single-line, read-only text.
        For ColI = 1 To ObjSpd.LastColumne
            '----------------------------------------
            'カラム毎にタイプ=読取り専用Textを設定
            '----------------------------------------
            FpSpread1.ActiveSheet.Columns(ColI).CellType = objCellType2
            '----------------------------------------------
            '   カラム毎に文字寄せ設定
            '
            '   アライメント設定(LEFT→1、RIGHT→3、CENTER→2)
            '----------------------------------------------
            Select Case ColI
                ' Codes, quantities and amounts are right aligned, the two date columns centred
                ' and all remaining columns left aligned.
                Case ObjSpd.ShiiresakiCd, ObjSpd.IdKey, ObjSpd.OrderBlcNo, _
                     ObjSpd.InSokoNo, ObjSpd.InBlanchNo, ObjSpd.OutSokoNo, ObjSpd.OutBlanchNo, _
                     ObjSpd.ShireTanka, ObjSpd.ShireKakaku, ObjSpd.HenpinsakiCd, ObjSpd.IdouSu, _
                     ObjSpd.ShireNo, ObjSpd.ShireBlcNo, _
                     ObjSpd.OrderNo, ObjSpd.BlcNo
                    FpSpread1.ActiveSheet.Columns(ColI).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                Case ObjSpd.NyuShukoDay, ObjSpd.KanryoYoteiDay
                    FpSpread1.ActiveSheet.Columns(ColI).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns(ColI).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            End Select
        Next

        '-----------------------------------------------------------------------------------------------
        '   列ヘッダーに適用するレンダラーを作成（FarPoint.Win.Spread.CellType.GradientHeaderRenderer)
        '-----------------------------------------------------------------------------------------------
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        '-----------------------------------------------------------------------------------------------
        '   列ヘッダーにレンダラーを設定
        '-----------------------------------------------------------------------------------------------
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        '-----------------------------------------------------------------------------------------------
        '   列ヘッダーにボーダーを設定
        '-----------------------------------------------------------------------------------------------
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        '-----------------------------------------------------------------------------------------------
        '   行ヘッダーに適用するレンダラーを作成（FarPoint.Win.Spread.CellType.GradientHeaderRenderer)
        '-----------------------------------------------------------------------------------------------
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        '-----------------------------------------------------------------------------------------------
        '   行ヘッダーにレンダラーを設定
        '-----------------------------------------------------------------------------------------------
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        '-----------------------------------------------------------------------------------------------
        '   行ヘッダーにボーダーを設定
        '-----------------------------------------------------------------------------------------------
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        '-----------------------------------------------------------------------------------------------
        '   シートコーナーに適用するレンダラーを作成（FarPoint.Win.Spread.CellType.GradientHeaderRenderer)
        '-----------------------------------------------------------------------------------------------
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        '-----------------------------------------------------------------------------------------------
        '   シートコーナーにレンダラーを設定
        '-----------------------------------------------------------------------------------------------
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        '-----------------------------------------------------------------------------------------------
        '   シートコーナーにボーダーを設定
        '-----------------------------------------------------------------------------------------------
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3
        '-----------------------------------------------------------------------------------------------
        '   Magic Colorの淡青色を他の色にする。
        '-----------------------------------------------------------------------------------------------
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        '-----------------------------------------------------------------------------------------------
        '   シートコーナー罫線消し
        '-----------------------------------------------------------------------------------------------
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)      'シートコーナー　横罫線非表示設定
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)        'シートコーナー　縦罫線非表示設定
        '-----------------------------------------------------------------------
        '   Make visible
        '-----------------------------------------------------------------------
        FpSpread1.Visible = True

        ' Both Kubun name columns hold the same text, filled in P_FormSet. Code 0 (all codes)
        ' shows KubunView1, headed 入出区分; any specific code shows KubunView2, headed 入出庫区分,
        ' instead.
        If ObjIntNyuShukoKbn = 0 Then
            FpSpread1.ActiveSheet.Columns(ObjSpd.KubunView2).Width = 0
        Else
            FpSpread1.ActiveSheet.Columns(ObjSpd.KubunView1).Width = 0
        End If

        ' Each movement code hides the columns that do not apply to it by setting their width to
        ' 0. Codes 3 and 503 also hide the select button column, to go with the locked buttons set
        ' in P_FormSet.
        Select Case ObjIntNyuShukoKbn
            Case 0      '全て
            Case 1      '入庫数量
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
            Case 2      '出庫数量
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 3  '販売数量
                FpSpread1.ActiveSheet.Columns(ObjSpd.SEL_BTN).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 4  'ALL
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.AiteView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 10   '店内相殺入庫
            Case 11   '店内相殺出庫
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.AiteView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 12  '返品出庫ALL
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.AiteView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            ' These codes, like 0, 10, 502 and 520 to 551 below, keep every column at its base
            ' width.
            Case 20, 21, 40, 41, 50, 51, 60, 61, 70, 80, 100, 110, 120, 130, 140, 150, 160

            Case 501     '販売返品入庫
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 502        '販売返品入庫
            Case 503    '販売出庫ALL
                FpSpread1.ActiveSheet.Columns(ObjSpd.SEL_BTN).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 504    'その他入出庫ALL
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.AiteView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 511
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 512
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OutSokoView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InBlanchNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.InSokoNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.AiteView).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 520, 521, 541, 551
            ' Any code not listed here hides the whole grid. F1 can then load rows that stay out
            ' of view, and the grid stays hidden until a later S_SpdInit call takes one of the
            ' listed branches.
            Case Else
                '---------------------------------------
                '該当なしなので表示しない。
                '---------------------------------------
                Me.FpSpread1.Visible = False
        End Select
        '列幅０の場合、不可視設定
        For ColI = 1 To ObjSpd.LastColumne
            ' Zero width is turned into Visible = False so that hidden columns cannot be reached
            ' with the keyboard or widened again. Column 0 is outside this loop, so the select
            ' button column only ever gets width 0.
            If FpSpread1.ActiveSheet.Columns(ColI).Width = 0 Then
                FpSpread1.ActiveSheet.Columns(ColI).Visible = False
            Else
                FpSpread1.ActiveSheet.Columns(ColI).Visible = True
            End If
        Next
        '----------------------------------
        'スクロール時に残しておくカラム
        '----------------------------------
        FpSpread1.ActiveSheet.FrozenColumnCount = 6                                 'スクロール時にSheetNameカラムが消えないようにする

        ' Together with FrozenColumnCount 6 set just above, columns 0 to 5 (select button through
        ' product name) stay in place while the rest scroll. Users can resize columns but not
        ' rows.
        FpSpread1.BorderStyle = BorderStyle.Fixed3D
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True '//行リサイズ不可 列リサイズ可
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False   '//行リサイズ不可 列リサイズ可

    End Sub


    ''' <summary>
    ''' Puts every filter back to its starting state: first entry of each combo, sort by date, blank
    ''' text filters and a one-month date range ending today.
    ''' </summary>
    Private Sub S_FormClear()
        '-----------------------------------------------------------------------
        ' PURPOSE       Initialize the contents of the form
        ' ARGUMENTS     None.
        ' RETURN VALUE  None.
        '-----------------------------------------------------------------------

        CmbGrp1.SelectedIndex = 0
        CmbGrp2.SelectedIndex = 0
        ' Index 0 of CmbKubun is the entry S_SpdInit and P_FormSet turn into a movement code. The
        ' group combos at index 0 mean no group filter.
        CmbKubun.SelectedIndex = 0
        RbtnSort1Day.Checked = True
        txtSelIndex.Text = ""                          'ロットNo
        txtSelStringKana.Text = ""                     'string
        txtSelStringNm1.Text = ""                     'string
        txtSelStringNm2.Text = ""                     'string
        txtNyuShukoDayEnd.Text = P_GetDayOfNow(0)
        ' Start date is the end date moved back one month and then forward one day. So if today is
        ' the 15th, the range begins on the 16th of the previous month and covers one month
        ' inclusive.
        txtNyuShukoDaySta.Text = P_GetDateAddDay(+1, P_GetDateAddMonth(-1, txtNyuShukoDayEnd.Text))

        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Returns True only when a movement code is selected, both dates are present and valid, and
    ''' any product code is a whole number. On the first problem it shows a message, puts focus on
    ''' the field and returns False. It may also rewrite the date fields.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        '-----------------------------------------------------------------------
        ' PURPOSE       画面入力データチェック
        ' ARGUMENTS     None.
        '-----------------------------------------------------------------------
        Dim strWk As String
        P_DataCheck = False
        If CmbKubun.SelectedIndex < 0 Then
            Call S_MsgBox("入出庫区分は必須選択です。", "S", 1)
            CmbKubun.Focus()
            Exit Function
        End If
        ' Both ends of the range are required. The trimmed blank checks further down therefore
        ' always see non-empty text once past this point.
        If Trim(txtNyuShukoDaySta.Text & "") = "" Or Trim(txtNyuShukoDayEnd.Text & "") = "" Then
            Call S_MsgBox("日付の範囲指定は必須です。 ", "S", 1)
            If Trim(txtNyuShukoDaySta.Text & "") = "" Then
                txtNyuShukoDaySta.Focus()
            Else
                txtNyuShukoDayEnd.Focus()
            End If
            Exit Function
        End If
        '日付チェック等
        If Trim(txtNyuShukoDaySta.Text + Space(1)) <> "" Then
            txtNyuShukoDaySta.Text = Trim(txtNyuShukoDaySta.Text + Space(1))
            If IsDate(txtNyuShukoDaySta.Text) = False Then
                Call S_MsgBox("日付に誤りがあります。 01", "S", 1)
                txtNyuShukoDaySta.Focus()
                Exit Function
            End If
        End If
        '日付チェック等
        If Trim(txtNyuShukoDayEnd.Text + Space(1)) <> "" Then
            txtNyuShukoDayEnd.Text = Trim(txtNyuShukoDayEnd.Text + Space(1))
            If IsDate(txtNyuShukoDayEnd.Text) = False Then
                Call S_MsgBox("日付に誤りがあります。 02", "S", 1)
                txtNyuShukoDayEnd.Focus()
                Exit Function
            End If
        End If
        '範囲チェック
        If Trim(txtNyuShukoDaySta.Text + Space(1)) <> "" And Trim(txtNyuShukoDayEnd.Text + Space(1)) <> "" Then
            ' Compares the two dates after formatting with P_DateFormat2 and swaps the fields when
            ' the start is later. For example, a start of the 20th and an end of the 10th become a
            ' start of the 10th and an end of the 20th, so the query never gets an empty range.
            If P_DateFormat2(txtNyuShukoDaySta.Text, "0") > P_DateFormat2(txtNyuShukoDayEnd.Text, "0") Then
                strWk = txtNyuShukoDayEnd.Text
                txtNyuShukoDayEnd.Text = txtNyuShukoDaySta.Text
                txtNyuShukoDaySta.Text = strWk
            End If
        End If
        '品CD
        Dim lngIdKey As Long
        If Trim(txtSelIndex.Text + Space(1)) <> "" Then
            ' Only checks that the text parses as a Long. P_FormSet relies on this when it calls
            ' CLng on the same text.
            If Long.TryParse(Trim(txtSelIndex.Text + Space(1)), lngIdKey) = False Then
                Call S_MsgBox("品CDは数値で入力して下さい。", "S", 1)
                txtSelIndex.Focus()
                Exit Function
            End If
        End If
        P_DataCheck = True                  'チェックＯＫ

    End Function

    ''' <summary>
    ''' Builds the SELECT, FROM, WHERE and ORDER BY text from the filter fields and stores the
    ''' pieces for the report. It counts the matching rows, asks before showing more than the set
    ''' limit, and fills the grid one reader row at a time. Returns True when the fill finishes or
    ''' the user declines the prompt.
    ''' </summary>
    Private Function P_FormSet() As Boolean
        '在庫移動データ一覧設定
        Dim ObjAdoCommand As OleDbCommand   'SQL文
        Dim ObjAdoReader As OleDbDataReader 'レコードセット
        Dim intRecordCnt As Integer         'データセット件数
        Dim intRow As Integer
        Dim strErrTitle As String
        Dim strErrBody As String
        Dim strDayTemp As String
        Dim strSql As String
        Dim strFrom As String               'FROM句
        Dim strWhere As String              'WHERE句
        Dim strOrder As String              'ORDER句
        Dim strCautionMaxQty As String      '警告PG起動レコード数
        P_FormSet = False
        ' Movement code and sort choice are recorded here. F7 and F8 later check these values
        ' against the screen.
        ObjIntNyuShukoKbn = CInt(P_GetCodeFrmComboBox9(CmbKubun.Text))

        If RbtnSort1Day.Checked Then
            ObjIntRbtnSort = 1
        ElseIf RbtnSort2Kubun.Checked Then
            ObjIntRbtnSort = 2
        ElseIf RbtnSort3NameDay.Checked Then
            ObjIntRbtnSort = 3
        Else
            ObjIntRbtnSort = 4
        End If
        strSql = ""
        strSql = strSql + "SELECT "

        strSql = strSql + "TblDtZaikoIdou.BlanchNo, "
        strSql = strSql + "TblDtZaikoIdou.SokoNo, "
        strSql = strSql + "TblDtZaikoIdou.NyuShukoDay, "
        strSql = strSql + "TblDtZaikoIdou.CategoryId, "

        strSql = strSql + "TblDtZaikoIdou.IdKey, "                      'ID_キー
        strSql = strSql + ObjStrTargeMfShohin + ".HINMEI_HIDE AS HINMEI_HMF, "               '品名
        strSql = strSql + ObjStrTargeMfShohin + ".HINMEI AS HINMEI_MF, "               '品名
        strSql = strSql + ObjStrTargeMfShohin + ".MAX_SHOSU, "          '条数	
        strSql = strSql + "TblDtZaikoIdou.Kubun, "                      '入出庫区分
        strSql = strSql + "TblMfZaikoNyuShuKbn.NyuShukkoName, "         '入出庫名区分名                      
        strSql = strSql + "TblDtZaikoIdou.BlcNo, "                      '枝番
        strSql = strSql + "TblDtZaikoIdou.IdouSu, "                     '移動数
        strSql = strSql + "TblDtZaikoIdou.ZaikoYobiSu1, "               'ZaikoYobiSu1
        strSql = strSql + "TblDtZaikoIdou.ZaikoYobiSu2, "               'ZaikoYobiSu2
        strSql = strSql + "TblDtZaikoIdou.ZaikoYobiSu3, "               'ZaikoYobiSu3
        strSql = strSql + "TblDtZaikoIdou.OutBlanchNo, "                '出庫元分社
        strSql = strSql + "TblDtZaikoIdou.OutSokoNo, "                  '出庫元倉庫
        strSql = strSql + "TblMfZaikoSoko.SokoName as SokoNameOut, "    '倉庫名
        strSql = strSql + "TblDtZaikoIdou.InBlanchNo, "                 '入庫先分社
        strSql = strSql + "TblDtZaikoIdou.InSokoNo, "                   '入庫先倉庫
        strSql = strSql + "TblMfZaikoSoko_1.SokoName as SokoNameIn, "   '入庫先倉庫名
        strSql = strSql + "TblDtZaikoIdou.YobiBlanchNo, "               'YobiBlanchNo
        strSql = strSql + "TblDtZaikoIdou.YobiSokoNo, "                 'YobiSokoNo
        strSql = strSql + "TblDtZaikoIdou.KanryoYoteiDay, "             '完了予定日
        strSql = strSql + "TblDtZaikoIdou.YobiDay1, "                   'YobiDay1
        strSql = strSql + "TblDtZaikoIdou.YobiDay2, "                   'YobiDay2
        strSql = strSql + "TblDtZaikoIdou.YobiDay3, "                   'YobiDay3
        strSql = strSql + "TblDtZaikoIdou.YobiDay4, "                   'YobiDay4
        strSql = strSql + "TblDtZaikoIdou.YobiDay5, "                   'YobiDay5
        strSql = strSql + "TblDtZaikoIdou.ShiiresakiCd, "               '仕入先CD
        strSql = strSql + "TblMfCustomer_1.CutomerName AS ShiiresakiNm, "   '仕入先名
        strSql = strSql + "TblDtZaikoIdou.ShireTanka, "                 '仕入単価
        strSql = strSql + "TblDtZaikoIdou.ShireKakaku, "                '仕入合計
        strSql = strSql + "TblDtZaikoIdou.OrderNo, "                    '発注書番号
        strSql = strSql + "TblDtZaikoIdou.OrderBlcNo, "                 '発注書枝番
        strSql = strSql + "TblMfCustomer.CutomerName as HanbaisakiNm, "  '販売先名
        strSql = strSql + "TblDtZaikoIdou.ShireNo, "                    '仕入伝票番号
        strSql = strSql + "TblDtZaikoIdou.ShireBlcNo, "                 '仕入伝票枝番
        strSql = strSql + "TblDtZaikoIdou.HenpinsakiCd, "               '返品先CD
        strSql = strSql + "TblMfCustomer_2.CutomerName as HenpinsakiNm, "   '返品先名
        strSql = strSql + "TblDtZaikoIdou.YobiCode, "                   'YobiCode
        strSql = strSql + "TblDtZaikoIdou.YobiCodeBlcNo, "              'YobiCodeBlcNo
        strSql = strSql + "TblDtZaikoIdou.YobiText1, "                  'YobiText1
        strSql = strSql + "TblDtZaikoIdou.YobiText2, "                  'YobiText2
        strSql = strSql + "TblDtZaikoIdou.YobiText3, "                  'YobiText3
        strSql = strSql + "TblDtZaikoIdou.Notes, "                      '備考
        strSql = strSql + "TblDtZaikoIdou.CreateDay, "                  '作成日時
        strSql = strSql + "TblDtZaikoIdou.CreateUser, "                 '作成者
        strSql = strSql + "TblDtZaikoIdou.UpdateDay, "                  '最終更新日
        strSql = strSql + "TblDtZaikoIdou.UpdateUser, "                 '最終更新者
        strSql = strSql + "TblDtZaikoIdou.DeleteFlg, "                  '削除FLG
        strSql = strSql + "TblDtZaikoIdou.YobiMemo1, "                  'メモ1
        strSql = strSql + "TblDtZaikoIdou.YobiMemo2, "                  'メモ2
        strSql = strSql + "TblDtZaikoIdou.YobiMemo3, "                  'メモ3
        strSql = strSql + "TblDtOrderHanMain.CustomerCd as Han_CustomerCd "  '販売先CD

        ' Jet SQL needs each join after the first to be wrapped in parentheses. The seven opening
        ' brackets are closed one per LEFT JOIN, and the final join to TblMfZaikoNyuShuKbn needs
        ' none. Adding or removing a join means changing this count.
        strFrom = "((((((("
        strFrom = strFrom + "TblDtZaikoIdou "
        strFrom = strFrom + "LEFT JOIN "
        ' Sales order lines are matched on both order number and branch number. The nested join
        ' then reaches the order header and its customer, which gives HanbaisakiNm and
        ' Han_CustomerCd.
        strFrom = strFrom + "TblDtOrderHanMember ON (TblDtZaikoIdou.OrderNo = "
        strFrom = strFrom + "TblDtOrderHanMember.OrderNo) AND ("
        strFrom = strFrom + "TblDtZaikoIdou.OrderBlcNo = TblDtOrderHanMember.BlcNo))"
        strFrom = strFrom + " LEFT JOIN ("
        strFrom = strFrom + "TblDtOrderHanMain"
        strFrom = strFrom + " LEFT JOIN TblMfCustomer"
        strFrom = strFrom + " ON TblDtOrderHanMain.CustomerCd = "
        strFrom = strFrom + "TblMfCustomer.CustomerCd) ON "
        strFrom = strFrom + "TblDtOrderHanMember.OrderNo = "
        strFrom = strFrom + "TblDtOrderHanMain.OrderNo)"
        ' The warehouse master is joined twice: as TblMfZaikoSoko for the issuing side
        ' (SokoNameOut) and under the alias TblMfZaikoSoko_1 for the receiving side (SokoNameIn).
        ' Each join matches on both warehouse and branch.
        strFrom = strFrom + " LEFT JOIN "
        strFrom = strFrom + "TblMfZaikoSoko"
        strFrom = strFrom + " ON (TblDtZaikoIdou.OutSokoNo = "
        strFrom = strFrom + "TblMfZaikoSoko.SokoNo) AND ("
        strFrom = strFrom + "TblDtZaikoIdou.OutBlanchNo = "
        strFrom = strFrom + "TblMfZaikoSoko.BlanchNo))"
        strFrom = strFrom + " LEFT JOIN "
        strFrom = strFrom + "TblMfZaikoSoko AS TblMfZaikoSoko_1 ON ("
        strFrom = strFrom + "TblDtZaikoIdou.InSokoNo = TblMfZaikoSoko_1.SokoNo) AND ("
        strFrom = strFrom + "TblDtZaikoIdou.InBlanchNo = TblMfZaikoSoko_1.BlanchNo))"
        ' The customer master appears three times in the query: through the order header, as _1
        ' for the supplier name and as _2 for the return-target name.
        strFrom = strFrom + " LEFT JOIN "
        strFrom = strFrom + "TblMfCustomer AS TblMfCustomer_1 ON "
        strFrom = strFrom + "TblDtZaikoIdou.ShiiresakiCd = "
        strFrom = strFrom + "TblMfCustomer_1.CustomerCd)"
        strFrom = strFrom + " LEFT JOIN "
        strFrom = strFrom + "TblMfCustomer AS TblMfCustomer_2 ON "
        strFrom = strFrom + "TblDtZaikoIdou.HenpinsakiCd = "
        strFrom = strFrom + "TblMfCustomer_2.CustomerCd)"
        strFrom = strFrom + " LEFT JOIN "
        ' The product table name is inserted here too, so the HINMEI, Grp and kana filters and the
        ' sort columns all come from the same table.
        strFrom = strFrom + ObjStrTargeMfShohin
        strFrom = strFrom + " ON TblDtZaikoIdou.IdKey = "
        strFrom = strFrom + ObjStrTargeMfShohin + ".IdKey)"
        strFrom = strFrom + " LEFT JOIN "
        strFrom = strFrom + "TblMfZaikoNyuShuKbn"
        strFrom = strFrom + " ON TblDtZaikoIdou.Kubun = "
        strFrom = strFrom + "TblMfZaikoNyuShuKbn.IdKey "

        strWhere = "WHERE "
        strWhere = strWhere + "(TblDtZaikoIdou.DeleteFlg='0')"
        ' Only undeleted rows of the current category are listed. For example, target mode 4 adds
        ' "CategoryId = 4", and the default mode adds 2.
        strWhere = strWhere + " and (TblDtZaikoIdou.CategoryId = " + CStr(ObjIntTargetMode) + ")"
        ' Code 0 adds no Kubun condition, so every movement code is listed.
        If ObjIntNyuShukoKbn <> 0 Then
            strWhere = strWhere + " and (TblDtZaikoIdou.Kubun = " + CStr(ObjIntNyuShukoKbn) + ")"
        End If
        ' The range text is built alongside the WHERE clause. Only a start gives "start以降", only
        ' an end gives "end以前", and both give "start～end". P_DataCheck requires both dates, so F1
        ' always produces the last form.
        ObjStrDateRange = ""
        If Trim(txtNyuShukoDaySta.Text + Space(1)) <> "" Then
            strWhere = strWhere + " and (TblDtZaikoIdou.NyuShukoDay >= '" + P_DateFormat2(Trim(txtNyuShukoDaySta.Text & ""), 201) + "')"
            ObjStrDateRange = P_DateFormat2(Trim(txtNyuShukoDaySta.Text & ""), 0)
        End If
        If Trim(txtNyuShukoDayEnd.Text + Space(1)) <> "" Then
            strWhere = strWhere + " and (TblDtZaikoIdou.NyuShukoDay <= '" + P_DateFormat2(Trim(txtNyuShukoDayEnd.Text & ""), 201) + "')"
            If ObjStrDateRange <> "" Then
                ObjStrDateRange = ObjStrDateRange + "～" + P_DateFormat2(Trim(txtNyuShukoDayEnd.Text & ""), 0)
            Else
                ObjStrDateRange = P_DateFormat2(Trim(txtNyuShukoDayEnd.Text & ""), 0) + "以前"
            End If
        Else
            If ObjStrDateRange <> "" Then
                ObjStrDateRange = ObjStrDateRange + "以降"
            End If
        End If
        ' Index 0 is left unfiltered. Any other group text is passed through P_GetForDbSetString
        ' and quoted before being compared with Grp1 or Grp2.
        If CmbGrp1.SelectedIndex > 0 Then
            strWhere = strWhere + "AND (" + ObjStrTargeMfShohin + ".Grp1 = '" + P_GetForDbSetString(Trim(CmbGrp1.Text + Space(1))) + "') "
        End If
        If CmbGrp2.SelectedIndex > 0 Then
            strWhere = strWhere + "AND (" + ObjStrTargeMfShohin + ".Grp2 = '" + P_GetForDbSetString(Trim(CmbGrp2.Text + Space(1))) + "') "
        End If
        ' Blank or "0" means no code filter. The value must convert with CLng; P_DataCheck
        ' rejects other text before this point.
        If Trim(txtSelIndex.Text + Space(1)) <> "" And Trim(txtSelIndex.Text + Space(1)) <> "0" Then
            strWhere = strWhere + " and (TblDtZaikoIdou.IdKey = " + CStr(CLng(Trim(txtSelIndex.Text + Space(1)))) + ")"
        End If
        ' The three name fragments match anywhere inside HINMEI, HINMEI_HIDE and HINMEI_KANA
        ' respectively. Conditions that are filled in are combined with AND.
        If Trim(txtSelStringNm1.Text + Space(1)) <> "" Then
            strWhere = strWhere + "AND (" + ObjStrTargeMfShohin + ".HINMEI Like '%" + P_GetForDbSetString(Trim(txtSelStringNm1.Text + Space(1))) + "%') "
        End If
        If Trim(txtSelStringNm2.Text + Space(1)) <> "" Then
            strWhere = strWhere + "AND (" + ObjStrTargeMfShohin + ".HINMEI_HIDE Like '%" + P_GetForDbSetString(Trim(txtSelStringNm2.Text + Space(1))) + "%') "
        End If
        If Trim(txtSelStringKana.Text + Space(1)) <> "" Then
            strWhere = strWhere + "AND (" + ObjStrTargeMfShohin + ".HINMEI_KANA Like '%" + P_GetForDbSetString(Trim(txtSelStringKana.Text + Space(1))) + "%') "
        End If
        ' Every sort ends with IdKey and BlcNo after the name, so rows with equal dates and names
        ' keep a stable order. NyuShukoDay always sorts newest first.
        strOrder = " ORDER BY "
        Select Case ObjIntRbtnSort
            Case 1
                strOrder = strOrder + "TblDtZaikoIdou.NyuShukoDay DESC, "
                strOrder = strOrder + ObjStrTargeMfShohin + ".HINMEI_HIDE, "
                strOrder = strOrder + "TblDtZaikoIdou.IdKey, "
                strOrder = strOrder + "TblDtZaikoIdou.Kubun, "
                strOrder = strOrder + "TblDtZaikoIdou.BlcNo "
            Case 2
                strOrder = strOrder + "TblDtZaikoIdou.Kubun, "
                strOrder = strOrder + "TblDtZaikoIdou.NyuShukoDay DESC, "
                strOrder = strOrder + ObjStrTargeMfShohin + ".HINMEI_HIDE, "
                strOrder = strOrder + "TblDtZaikoIdou.IdKey, "
                strOrder = strOrder + "TblDtZaikoIdou.BlcNo "
            Case 3
                strOrder = strOrder + ObjStrTargeMfShohin + ".HINMEI_HIDE, "
                strOrder = strOrder + "TblDtZaikoIdou.IdKey, "
                strOrder = strOrder + "TblDtZaikoIdou.NyuShukoDay DESC, "
                strOrder = strOrder + "TblDtZaikoIdou.Kubun, "
                strOrder = strOrder + "TblDtZaikoIdou.BlcNo "
            Case 4
                strOrder = strOrder + ObjStrTargeMfShohin + ".HINMEI_HIDE, "
                strOrder = strOrder + "TblDtZaikoIdou.IdKey, "
                strOrder = strOrder + "TblDtZaikoIdou.Kubun, "
                strOrder = strOrder + "TblDtZaikoIdou.NyuShukoDay DESC, "
                strOrder = strOrder + "TblDtZaikoIdou.BlcNo "
        End Select

        ' FROM already ends in a space and WHERE starts with "WHERE ", so the pieces join without
        ' extra separators. ORDER BY brings its own leading space.
        strSql = strSql + "FROM " + strFrom + strWhere + strOrder
        '--------------------------------------------
        'Sqlパラメータセット方法は②
        ' パラメータで渡すとオーバーしてしまう為、パブリック領域へいったん待避する
        '   レポート起動時にもう一度DBをオープンして参照するようにする。
        '--------------------------------------------
        PubStrCtrl001 = strWhere
        PubStrCtrl002 = strOrder


        ' The row limit is read from the CAUTIONMAX key in the ComFrmAtesakiMfLine section of
        ' Environ.ini. A missing or non-numeric value becomes 1000.
        strCautionMaxQty = P_IniRead(PubStrCurrentPath + "Environ.ini", "ComFrmAtesakiMfLine", "CAUTIONMAX", "1000")
        If IsNumeric(Trim(strCautionMaxQty + Space(1))) = False Then
            strCautionMaxQty = "1000"
        End If
        intRecordCnt = P_GetRecCount(strFrom, strWhere)             'レコードカウント取得
        ' P_GetRecCount counts with the same FROM and WHERE. For example, 1500 matches against a
        ' limit of 1000 brings up the prompt, while exactly 1000 does not.
        If intRecordCnt > CInt(strCautionMaxQty) Then
            If P_MsgYorN("表示件数が " & intRecordCnt & " 件あります。" & vbCrLf & "表示しますか？", 1, 1) = False Then
                Call S_MsgBox("中止しました。", "I", 1)
                P_FormSet = True
                Exit Function
            End If
        End If

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = intRecordCnt

        '----------------------
        'データ取得
        '----------------------
        ObjStrSqlNowView = strSql

        ' ObjStrSqlNowView was just assigned, so F7 and F8 now use this query even if the reader
        ' fails partway through.
        ObjAdoCommand = New OleDbCommand(strSql, PubCnDat)
        ObjAdoReader = ObjAdoCommand.ExecuteReader()

        '----------------------
        'レコードセット
        '----------------------
        intRecordCnt = 0
        ' Rows are added one at a time as the reader moves forward. The row index is always the
        ' running count minus one, and the progress bar follows the same count.
        FpSpread1.ActiveSheet.RowCount = intRecordCnt
        While ObjAdoReader.Read()

            intRecordCnt = intRecordCnt + 1
            FpSpread1.Sheets(0).RowCount = intRecordCnt

            '枝番
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.BlcNo).Value = ObjAdoReader.Item("BlcNo").ToString & ""
            '移動日
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.NyuShukoDay).Value = P_DateFormatFrmYYYYMMDD(ObjAdoReader.Item("NyuShukoDay").ToString & "")
            '入出区分
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.KubunView1).Value = P_GetForCsvSetStringTabSeparate(P_GetTransTblMfZaikoNyuShuKbn(ObjAdoReader.Item("Kubun").ToString & "", 1) & "")
            '品CD
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.IdKey).Value = ObjAdoReader.Item("IdKey").ToString & ""
            '品名 
            If Trim(ObjAdoReader.Item("HINMEI_HMF").ToString & "") = Trim(ObjAdoReader.Item("HINMEI_MF").ToString & "") Then
                ' When HINMEI_HIDE and HINMEI are equal after trimming, the name is shown once.
                ' Otherwise both are shown, for example "A(B)" for HINMEI_HIDE "A" and HINMEI "B".
                FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.IdKeyView).Value = ObjAdoReader.Item("HINMEI_HMF").ToString & ""
            Else
                FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.IdKeyView).Value = ObjAdoReader.Item("HINMEI_HMF").ToString & "(" & ObjAdoReader.Item("HINMEI_MF").ToString & ")"
            End If
            '元店
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.OutBlanchNo).Value = ObjAdoReader.Item("OutBlanchNo").ToString & ""
            '元倉
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.OutSokoView).Value = ObjAdoReader.Item("SokoNameOut").ToString & ""
            '数量
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.IdouSu).Value = ObjAdoReader.Item("IdouSu").ToString & ""
            '宛店
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.InBlanchNo).Value = ObjAdoReader.Item("InBlanchNo").ToString & ""
            '宛倉
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.InSokoNo).Value = ObjAdoReader.Item("InSokoNo").ToString & ""
            '完了予定日 
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.KanryoYoteiDay).Value = P_DateFormatFrmYYYYMMDD(ObjAdoReader.Item("KanryoYoteiDay").ToString & "")
            '仕入CD
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.ShiiresakiCd).Value = ObjAdoReader.Item("ShiiresakiCd").ToString & ""
            '販売CD
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.OrderNo).Value = ObjAdoReader.Item("OrderNo").ToString & ""
            '販B
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.OrderBlcNo).Value = ObjAdoReader.Item("OrderBlcNo").ToString & ""
            '仕伝票CD
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.ShireNo).Value = ObjAdoReader.Item("ShireNo").ToString & ""
            '伝B
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.ShireBlcNo).Value = ObjAdoReader.Item("ShireBlcNo").ToString & ""
            '返品先CD
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.HenpinsakiCd).Value = ObjAdoReader.Item("HenpinsakiCd").ToString & ""

            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.ShireTanka).Value = ObjAdoReader.Item("ShireTanka").ToString & ""
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.ShireKakaku).Value = ObjAdoReader.Item("ShireKakaku").ToString & ""
            '備考
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.Notes).Value = ObjAdoReader.Item("Notes").ToString & ""
            '分社CD
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.BlanchNo).Value = ObjAdoReader.Item("BlanchNo").ToString & ""
            '分社倉庫
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.SokoNo).Value = ObjAdoReader.Item("SokoNo").ToString & ""
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.CategoryId).Value = ObjAdoReader.Item("CategoryId").ToString & ""

            '区分名（数字なし)
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.KubunView2).Value = P_GetForCsvSetStringTabSeparate(P_GetTransTblMfZaikoNyuShuKbn(ObjAdoReader.Item("Kubun").ToString & "", 1) & "")
            FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.Kubun).Value = ObjAdoReader.Item("Kubun").ToString & ""
            ' The counterparty column depends on each row's own Kubun: "1" shows the supplier
            ' name, "2", "10" and "40" the receiving warehouse name, "3", "501", "503" and "511"
            ' the sales customer name, and any other code stays blank.
            Select Case Trim(ObjAdoReader.Item("Kubun").ToString & "")
                Case "1"    '仕入出庫
                    FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.AiteView).Value = ObjAdoReader.Item("ShiiresakiNm").ToString & ""
                Case "2", "10", "40"    '仕入入庫、販売返品入庫、その他入庫
                    FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.AiteView).Value = ObjAdoReader.Item("SokoNameIn").ToString & ""
                Case "3", "501", "503", "511"    '販売出庫ALL、販売返品入庫、販売出庫ALL
                    FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.AiteView).Value = ObjAdoReader.Item("HanbaisakiNm").ToString & ""
                Case Else
                    FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.AiteView).Value = ""
            End Select
            Select Case Trim(ObjAdoReader.Item("Kubun").ToString & "")
                Case "3", "503"    '販売出庫ALL,販売出庫ALL
                    ' Rows with codes "3" or "503" get a locked select button even when all codes
                    ' are listed. This matches the refusals in F5 and S_Selected.
                    FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.SEL_BTN).Locked = True
            End Select
            ' When the filter itself is 3 or 503, every row is locked. S_SpdInit has already
            ' hidden the button column for those codes.
            If ObjIntNyuShukoKbn = 3 Or ObjIntNyuShukoKbn = 503 Then
                FpSpread1.ActiveSheet.Cells(intRecordCnt - 1, ObjSpd.SEL_BTN).Locked = True
            End If

            ProgressBar1.Value = intRecordCnt

        End While
        ' Sets the bar full after the loop; F1's handler resets it to 0 straight after this
        ' returns.
        ProgressBar1.Value = ProgressBar1.Maximum
        ObjAdoReader.Close()
        ObjAdoReader = Nothing
        P_FormSet = True

    End Function
    ''' <summary>
    ''' Hands the chosen row back to the caller through PubStrTblArg001, then closes the form. In
    ''' job mode 1 a row with Kubun "3" or "503" shows a message and leaves the form open. Every
    ''' other call ends with the form closing, including a negative row or a job mode that fills
    ''' nothing.
    ''' </summary>
    Private Sub S_Selected(ByVal InIntRow As Integer)
        '選択(選択用メニューのみの対応)
        If InIntRow >= 0 Then
            ' ReDim gives eight empty slots, 0 to 7, on every call. A caller that finds them empty
            ' can tell that no row was returned.
            ReDim PubStrTblArg001(7)
            Select Case ObjIntJobMode
                Case 1  '選択
                    '選択可否判断0とかを見て選択可能かどうか？
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Kubun).Value) = "3" Or Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Kubun).Value) = "503" Then
                        Call S_MsgBox("選択できません。", "S", 1)
                        Exit Sub
                    End If
                    ' Slot 0 holds CmbKubun's list index, not the movement code. Slots 1 to 7 come
                    ' from the row's hidden branch, warehouse and category cells and its shown
                    ' date, product code, Kubun and branch number. The date is in the grid's
                    ' display format.
                    PubStrTblArg001(0) = CmbKubun.SelectedIndex
                    PubStrTblArg001(1) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlanchNo).Value              '分社CD
                    PubStrTblArg001(2) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.SokoNo).Value                '分社倉庫
                    PubStrTblArg001(3) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NyuShukoDay).Value            '移動日
                    PubStrTblArg001(4) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.CategoryId).Value             '商品区分
                    PubStrTblArg001(5) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).Value                  'idkey
                    PubStrTblArg001(6) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Kubun).Value                  'kubun
                    PubStrTblArg001(7) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlcNo).Value                  'blcno
            End Select
            Call Me.Close()                         'フォームを閉じる
        End If

        Call Me.Close()                         'フォームを閉じる
    End Sub

    ''' <summary>
    ''' Writes the last displayed query to InStrPutFileName as tab-separated text, with a header row
    ''' chosen by the movement code. Returns the number of rows written: 0 when the query returns
    ''' nothing, -1 on an error, after which the file is deleted.
    ''' </summary>
    Private Function P_PutCsvData(ByVal InStrPutFileName As String, ByVal InIntMode As Integer) As Integer
        Dim ObjAdoCommand As OleDbCommand   'SQL文
        Dim ObjAdoReader As OleDbDataReader 'レコードセット
        Dim intI, intIdx As Integer
        Dim strChar As String
        Dim OutRecCnt As Integer
        Dim ObjWriteFile As System.IO.StreamWriter
        Dim CsvIA(), CsvOA() As String
        Dim strWriteLine As String
        Dim strErrTitle As String
        Dim strErrBody As String
        Dim objChar() As Char

        ' Shows the guidance message but carries on.
        If Trim(ObjStrSqlNowView + Space(1)) = "" Or FpSpread1.ActiveSheet.RowCount <= 0 Then
            Call S_MsgBox("現在表示しているデータをテキストデータに出力します。" + vbCrLf + "抽出条件等を設定して画面上にデータを表示してから" + vbCrLf + "テキストファイル出力を実施して下さい。", "S", 1)
        End If
        '区分により出力項目を変更する。
        Select Case ObjIntNyuShukoKbn
            ' CsvIA holds the header captions and CsvOA the reader column names. They pair up by
            ' position, so both lists in a case must have the same length and order. Codes without
            ' their own case get the seven-column layout in Case Else.
            Case 0
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,仕入先CD,仕入先名,仕入単価,仕入合計,返品先CD,返品先名,販売CD,顧客CD,顧客名,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,ShiiresakiCd,ShiiresakiNm,ShireTanka,ShireKakaku,HenpinsakiCd,HenpinsakiNm,OrderNo,Han_CustomerCd,HanbaisakiNm,Notes"
                CsvOA = strChar.Split(",")
            Case 1
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,仕入先CD,仕入先名,仕入単価,仕入合計,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,ShiiresakiCd,ShiiresakiNm,ShireTanka,ShireKakaku,Notes"
                CsvOA = strChar.Split(",")
            Case 3
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,販売CD,顧客CD,顧客名,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,OrderNo,Han_CustomerCd,HanbaisakiNm,Notes"
                CsvOA = strChar.Split(",")
            Case 4
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes"
                CsvOA = strChar.Split(",")
            Case 11
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes"
                CsvOA = strChar.Split(",")
            Case 12
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes"
                CsvOA = strChar.Split(",")
            Case 501
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,返品先CD,返品先名,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,HenpinsakiCd,HenpinsakiNm,Notes"
                CsvOA = strChar.Split(",")
            Case 503
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,販売CD,顧客CD,顧客名,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,OrderNo,Han_CustomerCd,HanbaisakiNm,Notes"
                CsvOA = strChar.Split(",")
            Case 504
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes"
                CsvOA = strChar.Split(",")
            Case 511
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,返品先CD,返品先名,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,HenpinsakiCd,HenpinsakiNm,Notes"
                CsvOA = strChar.Split(",")
            Case Else
                strChar = "区分名,移動日,枝No,品CD,品名,移動数,備考"
                objChar = {","}
                CsvIA = strChar.Split(objChar)
                strChar = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes"
                CsvOA = strChar.Split(",")
        End Select

        P_PutCsvData = 0
        OutRecCnt = 0

        ' Only mode 0 checks for an existing file. F7 passes 1, so an existing file is overwritten
        ' by the writer below without asking here.
        If InIntMode = 0 Then
            If Dir(InStrPutFileName) <> "" Then
                If P_MsgYorN(InStrPutFileName + " は既に存在しています。" + vbCrLf + "上書きしてよろしいですか？", 0, 1) = False Then
                Else
                    Call S_MsgBox("処理を中止しました。", "I", 1)
                    Exit Function
                End If
            End If
        End If

        '----------------------
        'プログレスバーセット
        '----------------------
        intI = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount
        ' The bar's maximum is the grid's row count, while the rows themselves come from running
        ' the saved SQL again. The output is written with the "unicode" encoding, which .NET
        ' treats as UTF-16.
        ProgressBar1.Value = intI

        'StreamWriterオブジェクトの作成
        ObjWriteFile = New System.IO.StreamWriter(InStrPutFileName, False, System.Text.Encoding.GetEncoding("unicode"))

        '----------------------
        'データ取得
        '----------------------
        ObjAdoCommand = New OleDbCommand(ObjStrSqlNowView, PubCnDat)
        ' Reads the database again rather than the grid, so the file shows the data as it is at
        ' export time, in the order of the last F1 run.
        ObjAdoReader = ObjAdoCommand.ExecuteReader()

        '----------------------
        'レコードセット
        '----------------------
        strWriteLine = ""
        ' The header line is built in advance but written only when the first record arrives. A
        ' query that returns nothing leaves a file with no header.
        For intI = 0 To UBound(CsvIA)
            If strWriteLine = "" Then
                strWriteLine = P_GetForCsvSetStringTabSeparate(CsvIA(intI) & "")
            Else
                strWriteLine = strWriteLine + vbTab + P_GetForCsvSetStringTabSeparate(CsvIA(intI) & "")
            End If
        Next
        intI = 0
        Try
            While ObjAdoReader.Read()
                intI = intI + 1
                If intI = 1 Then    'Header
                    ObjWriteFile.WriteLine(strWriteLine)
                End If
                For intIdx = 0 To UBound(CsvOA)
                    Select Case CsvOA(intIdx)
                        ' Kubun starts a new line instead of adding to it, which also discards the
                        ' header text held in strWriteLine. Every layout above therefore lists
                        ' Kubun first. A layout with another first column would carry the previous
                        ' line's text into the next one.
                        Case "Kubun"
                            strWriteLine = P_GetForCsvSetStringTabSeparate(P_GetTransTblMfZaikoNyuShuKbn(ObjAdoReader.Item("Kubun").ToString, 1) + "")
                        Case "NyuShukoDay"
                            ' Dates are converted with P_DateFormatFrmYYYYMMDD; every other field
                            ' goes through P_GetForCsvSetStringTabSeparate.
                            strWriteLine = strWriteLine + vbTab + P_DateFormatFrmYYYYMMDD(ObjAdoReader.Item(CsvOA(intIdx)).ToString & "")
                        Case Else
                            strWriteLine = strWriteLine + vbTab + P_GetForCsvSetStringTabSeparate(ObjAdoReader.Item(CsvOA(intIdx)).ToString & "")
                    End Select
                Next
                ObjWriteFile.WriteLine(strWriteLine)
                ' With PubBlnDemo set, output stops after ten data rows and a notice line is
                ' written.
                If PubBlnDemo = True Then
                    If intI >= 10 Then
                        ObjWriteFile.WriteLine("※　評価版の出力は１０件迄です。　※")
                        Exit While
                    End If
                End If
                ProgressBar1.Value = intI
            End While
        Catch ExceptionErr As System.Exception
            strErrBody = ExceptionErr.Message.ToString & vbCrLf & "P_PutCsvData 2 " & My.Application.Info.AssemblyName & " " & Me.Name
            strErrTitle = "S"
            Call S_MsgBox(strErrBody, strErrTitle, 1)
            ' Marking the count as -1 makes the steps after the Try delete the partial file and
            ' skip the success message.
            intI = -1
            P_PutCsvData = -1
        End Try

        '----------------------
        'クローズ
        '----------------------
        ObjWriteFile.Close()
        If intI < 0 Then System.IO.File.Delete(InStrPutFileName)
        ObjAdoReader.Close()
        ObjAdoCommand.Dispose()
        ProgressBar1.Value = ProgressBar1.Maximum
        ' The success message and a positive return value come only when at least one row was
        ' written. An empty result keeps the 0 set earlier.
        If intI > 0 Then
            Call S_MsgBox(InStrPutFileName + vbCrLf + "に " & intI & " 件データを出力しました。", "I", 1)
            P_PutCsvData = intI
        End If

    End Function      

    '============================================================================================
    '   列挙定義
    '============================================================================================
    Public Enum ObjSpd
        ''' <summary>
        ''' Values run from 0 to 28 in declaration order and are used directly as column indices.
        ''' Inserting a member shifts every later column and moves LastColumne. The sheet's column
        ''' count and the frozen count of 6 in S_SpdInit both depend on this order.
        ''' </summary>
        SEL_BTN = 0         '選択ボタン
        NyuShukoDay         '移動日
        KubunView1          '入出区分
        BlcNo               '枝番
        IdKey               '品名CD
        IdKeyView           '品名
        OutBlanchNo         '出庫元店
        OutSokoNo           '出庫元倉庫
        OutSokoView         '出庫元倉庫名
        IdouSu              '移動数
        InBlanchNo          '入庫先店
        InSokoNo            '入庫先倉庫
        KanryoYoteiDay      '完了予定日
        ShiiresakiCd        '仕入先CD
        OrderNo             '販売CD
        OrderBlcNo          '販売枝
        ShireNo             '仕入伝票
        ShireBlcNo          '仕入枝
        HenpinsakiCd        '返品先CD
        AiteView            '相手方名
        ShireTanka          '仕入単価
        ShireKakaku         '仕入合計 
        Notes               '備　考
        BlanchNo            '分社CD
        SokoNo              '倉庫CD
        CategoryId          '商品区分
        KubunView2          '入出庫区分表示(区分N0なし)
        Kubun               '入出庫区分
        LastColumne         '最終
    End Enum

End Class
