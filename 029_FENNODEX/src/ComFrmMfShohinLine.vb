''' <summary>
''' Lists product master records and lets the user pick one, open one for viewing, or export the
''' listed rows. Load restores the window size, column widths and the last filter settings, then
''' opens the data database if it is not already open. F1 turns the filters into a Jet SQL query in
''' P_FormSet, fills the FarPoint sheet, and keeps the FROM, WHERE and ORDER BY parts in form
''' fields. P_PutCsvData reuses those parts, so an F8 text export only matches the screen after an
''' F1 search. Choosing a row puts its IdKey into ComMjVariable.PubStrSelectIndex1 and closes the
''' form. Values pass to and from the dialogs opened here through the shared ComMjVariable fields,
''' and FormClosed writes sizes, widths and filters back for the next Load.
''' </summary>
Public Class ComFrmMfShohinLine

    ''' <summary>
    ''' Minimum window size, set to 800×600 in Load before anything reads it. Resize clamps to it,
    ''' F2 restores it, the F2 tooltip quotes it, and P_GetBeforeFormSizeData receives it as the
    ''' lower limit for the saved size.
    ''' </summary>
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeigt As Integer
    ''' <summary>
    ''' True only when this form's Load opened the data database itself. It stays False when
    ''' PubBlnOpenModeData was already set, and FormClosed then leaves the shared connection open.
    ''' </summary>
    Private ObjblnMyDbOpen As Boolean                'In True=OPEN

    ''' <summary>
    ''' Table name that P_FormSet puts into every SELECT, FROM and WHERE fragment. Load sets it to
    ''' "TblMfShohin" or "TblMfShohinHan" from PubStrCtrl010, and any other value falls back to
    ''' "TblMfShohin".
    ''' </summary>
    Private ObjStrTargetMaster As String
    ''' <summary>
    ''' 0 for TblMfShohin and 1 for TblMfShohinHan. It picks the window title suffix and which
    ''' helper fills the two group combos.
    ''' </summary>
    Private ObjIntTargetMode As Integer
    ''' <summary>
    ''' Key under which the tab-separated filter string is written on close and read back on Load,
    ''' in the application's own ini file.
    ''' </summary>
    Private Const ObjCnStrSelect As String = "SELECT"
    ''' <summary>
    ''' Column positions of the sheet, in display order. Sel_Btn=0, Vie_Btn=1 and IdKey=2 match the
    ''' literal column numbers that FpSpread1_ButtonClicked tests and reads. LastColDummy=15 gives
    ''' 16 columns, and FormClosed and the F1 branch loop over that 16 literally, so adding a member
    ''' means updating both loops.
    ''' </summary>
    Public Enum ObjSpd As Integer
        Sel_Btn
        Vie_Btn
        IdKey
        Grp1
        Grp2
        HINMEI
        PRICE
        KazeiKbnNm
        TaxHoho
        HINMEI_KANA
        HINMEI_HIDE
        HINMEI_NOTE
        KazeiKbn
        ZikoKanriKbnNm
        BarCode
        LastColDummy
    End Enum
    ''' <summary>
    ''' Column count of the sheet. S_SpdInit sets it to LastColDummy + 1 = 16 and also bounds its
    ''' width-loading loop with it.
    ''' </summary>
    Private ObjIntSpdColMax As Integer
    '
    Private ObjIntBlnZaikoOnly As Boolean   '=1 在庫だけのシステム
#Region "プロパティ設定（使用はコードのみ）"
    ''' <summary>
    ''' Header renderers and borders. S_SpdInit creates new instances and assigns them on every
    ''' call, so they always belong to the current sheet layout.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
#End Region
    '
    '   反映先データ変数
    Private ObjStrSqlNowSel As String
    ''' <summary>
    ''' SQL parts of the last F1 search, set together in P_FormSet. P_PutCsvData joins its own
    ''' column list with the FROM, WHERE and ORDER BY parts, so the export repeats exactly that
    ''' search. All four are Nothing until the first F1.
    ''' </summary>
    Private ObjStrSqlNowFrm As String
    Private ObjStrSqlNowWhr As String
    Private ObjStrSqlNowOdr As String

    ''' <summary>
    ''' Puts focus on the name field each time the form is activated, including on return from the
    ''' dialogs opened from here.
    ''' </summary>
    Private Sub ComFrmMfShohinLine_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            txtSelString1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves window size, column widths and the current filters. On the next Load the filters are
    ''' read back in the same tab-separated order. Tabs are stripped from text fields so that a
    ''' typed tab cannot shift the later fields.
    ''' </summary>
    Private Sub ComFrmMfShohinLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        '   データベースクローズ
        If ObjblnMyDbOpen Then                  'OPENしていたら
            S_JetMdbCloseDataMdb()
        End If

        '最終的な画面サイズ設定
        P_PutFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, Me.Height, Me.Width)

        ' 16 is the ObjSpd member count. The column widths are saved under COL-WIDTH0 …
        ' COL-WIDTH15.
        For IntCol As Integer = 0 To 16 - 1
            ' The section name Title-Title-FormName is the same one Load uses for the window size
            ' and S_SpdInit uses for COL-WIDTHn. Changing it in one place loses the saved widths
            ' or size.
            P_IniWrite(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "COL-WIDTH" & IntCol, FpSpread1.ActiveSheet.Columns(IntCol).Width.ToString)
        Next IntCol

        '終了時の設定内容を保存
        Dim StrSaveData As String = ""
        '
        StrSaveData = StrSaveData & CmbGrp1.SelectedIndex & vbTab        '
        ' A combo with no selection has SelectedIndex -1. That is saved as "-1", passes the
        ' IsNumeric test in Load and is set back as "no selection", which P_FormSet treats like
        ' index 0, i.e. no group filter.
        StrSaveData = StrSaveData & CmbGrp2.SelectedIndex & vbTab        '
        '
        StrSaveData = StrSaveData & Trim(txtSelIndex.Text & "").Replace(vbTab, "") & vbTab      '
        StrSaveData = StrSaveData & Trim(txtSelString1.Text & "").Replace(vbTab, "") & vbTab    '
        StrSaveData = StrSaveData & Trim(txtSelString2.Text & "").Replace(vbTab, "") & vbTab    '
        StrSaveData = StrSaveData & Trim(txtSelString3.Text & "").Replace(vbTab, "") & vbTab    '
        '
        If Rbtn0BcAll.Checked Then
            ' The barcode radio group is saved as 0, 1 or 2 for its first, second or third button,
            ' in the same field Load's case 6 reads. Example: Grp1 index 2, Grp2 index 0, code
            ' "15", name "ボルト", other texts empty, barcode "all" and stock "yes" save as
            ' "2⇥0⇥15⇥ボルト⇥⇥⇥0⇥⇥1⇥".
            StrSaveData = StrSaveData & "0" & vbTab
        ElseIf Rbtn1BcSetted.Checked Then
            StrSaveData = StrSaveData & "1" & vbTab
        Else
            StrSaveData = StrSaveData & "2" & vbTab
        End If
        StrSaveData = StrSaveData & Trim(txtBarCode.Text & "").Replace(vbTab, "") & vbTab
        '
        If Rbtn0ZkAll.Checked Then
            ' The stock group is coded 0/1/2 in the same way and is the ninth and last field.
            ' Load's case 8 reads it, and the trailing tab after it yields one extra empty element
            ' that Load's Select Case ignores.
            StrSaveData = StrSaveData & "0" & vbTab
        ElseIf Rbtn1ZkYes.Checked Then
            StrSaveData = StrSaveData & "1" & vbTab
        Else
            StrSaveData = StrSaveData & "2" & vbTab
        End If
        '
        P_IniWrite(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & ".ini",
                    My.Application.Info.Title & "-" & Me.Name, ObjCnStrSelect, StrSaveData)


        ' Dispose comes last, after every control value has been read and written to the settings
        ' files.
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' KeyPreview, set in Load, lets this handler see keys before the focused control does. Each
    ''' function key is passed on only if its button is Enabled, and CmdFkey_Click dispatches on the
    ''' button name. F4, F6, F7, F9 and F11 have no branch there, so they reach it and do nothing.
    ''' </summary>
    Private Sub ComFrmMfShohinLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim IntCtrl As Short
        Dim IntKey As Short
        Dim IntModKey As Short
        IntKey = e.KeyCode
        ' KeyData divided by &H10000 keeps only the modifier bits. Function keys therefore act
        ' only when no Shift, Ctrl or Alt is held.
        IntModKey = e.KeyData \ &H10000        '修飾キー
        If e.Modifiers = Keys.Control Then
            IntCtrl = 1
        Else
            IntCtrl = 0
        End If
        If IntCtrl = 0 AndAlso IntModKey = 0 Then         'CTRLキーが押されていない
            Select Case IntKey
                Case Windows.Forms.Keys.Enter
                    ' Enter selects a row only when the sheet has focus and the active cell is in
                    ' the 選択 button column.
                    If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Select
                    If Not Me.ActiveControl.Name = FpSpread1.Name Then Exit Select
                    ' Column Sel_Btn is 0. Enter on any other column, or outside the sheet, keeps
                    ' its normal meaning and is not treated as a selection.
                    If FpSpread1.ActiveSheet.ActiveColumn.Index = ObjSpd.Sel_Btn Then
                        If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                        End If
                    End If

                Case Windows.Forms.Keys.F1      '画面表示
                    If CmdFkey1.Enabled Then
                        ' The KeyEventArgs is handed on as the EventArgs argument. CmdFkey_Click
                        ' reads only the sender's Name, so the argument type makes no difference.
                        CmdFkey_Click(CmdFkey1, e)
                    End If
                    '
                Case Windows.Forms.Keys.F2      'Hide
                    If CmdFkey2.Enabled Then
                        CmdFkey_Click(CmdFkey2, e)
                    End If
                    '
                Case Windows.Forms.Keys.F3      '再度ロードして再表示
                    If CmdFkey3.Enabled Then
                        CmdFkey_Click(CmdFkey3, e)
                    End If
                    '
                Case Windows.Forms.Keys.F4      '選択
                    If CmdFkey4.Enabled Then
                        CmdFkey_Click(CmdFkey4, e)
                    End If
                    '
                Case Windows.Forms.Keys.F5      '選択
                    If CmdFkey5.Enabled Then
                        CmdFkey_Click(CmdFkey5, e)
                    End If
                    '
                Case Windows.Forms.Keys.F6      '選択
                    If CmdFkey6.Enabled Then
                        CmdFkey_Click(CmdFkey6, e)
                    End If
                    '
                Case Windows.Forms.Keys.F7      '選択
                    If CmdFkey7.Enabled Then
                        CmdFkey_Click(CmdFkey7, e)
                    End If
                    '
                Case Windows.Forms.Keys.F8      '選択
                    If CmdFkey8.Enabled Then
                        CmdFkey_Click(CmdFkey8, e)
                    End If
                    '
                Case Windows.Forms.Keys.F9      '選択
                    If CmdFkey9.Enabled Then
                        CmdFkey_Click(CmdFkey9, e)
                    End If
                    '
                Case Windows.Forms.Keys.F10      '選択
                    If CmdFkey10.Enabled Then
                        ' F10 does not go through CmdFkey_Click. It runs S_CmdF10KeyRun directly,
                        ' the same routine ProcessCmdKey calls.
                        S_CmdF10KeyRun()
                    End If
                    '
                Case Windows.Forms.Keys.F11      '選択
                    If CmdFkey11.Enabled Then
                        CmdFkey_Click(CmdFkey11, e)
                    End If
                    '
                Case Windows.Forms.Keys.F12     '終了
                    If CmdFkey12.Enabled Then
                        CmdFkey_Click(CmdFkey12, e)
                    End If
                    '
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The order here matters. The combos are filled before S_FormClear because it sets
    ''' SelectedIndex 0. S_FormClear runs before the saved filters are read back, so the saved
    ''' values win over the cleared ones. The stock-only override comes after that restore.
    ''' </summary>
    Private Sub ComFrmMfShohinLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True            'KeyDownを拾うために設定
        Me.StartPosition = FormStartPosition.CenterScreen
        '
        ObjIntMinWidth = 800    '最小幅
        ObjIntMinHeigt = 600    '          　高さ
        '
        '前回の画面サイズを取得
        Try
            ' If no usable saved size exists, the form opens maximised.
            If Not P_GetBeforeFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width) Then
                Me.WindowState = FormWindowState.Maximized
            End If
            S_MoveFormCenter(Me)
        Catch ex As Exception

        End Try
        '
        'ファンクションキーの初期表示
        Dim CmdKey() As System.Windows.Forms.Button ' 配列にする
        ' All twelve buttons are blanked and removed from the tab order, then only F1, F2, F3, F5,
        ' F8 and F12 get labels. CmdFkey10 keeps an empty Text, which is one of the conditions on
        ' which S_CmdF10KeyRun returns at once.
        CmdKey = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12} 'Buttonの配列
        Dim sng As Short
        For sng = 0 To CmdKey.Length - 1
            CmdKey(sng).Text = ""
            CmdKey(sng).TabStop = False
        Next
        '
        CmdFkey1.Text = "F1:表示"
        CmdFkey2.Text = "F2:ｻｲｽﾞ"
        CmdFkey3.Text = "F3:ｸﾘｱ"
        CmdFkey5.Text = "F5:選択"
        CmdFkey8.Text = "F8:出力"
        CmdFkey12.Text = "F12:戻る"
        '
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 1000
        ToolTip1.AutoPopDelay = 10000
        ToolTip1.ShowAlways = True
        '
        ToolTip1.SetToolTip(CmdFkey1, "F1:表示　抽出条件に従ってデータを抽出表示します" & "")
        ToolTip1.SetToolTip(CmdFkey2, "F2:ｻｲｽﾞ　画面サイズを既定値(" & ObjIntMinWidth & "×" & ObjIntMinHeigt & ")に戻します")
        ToolTip1.SetToolTip(CmdFkey3, "F3:ｸﾘｱ　抽出条件を全てクリアして初期化します。")
        ToolTip1.SetToolTip(CmdFkey5, "F5:選択　データを選択します" & "")
        ToolTip1.SetToolTip(CmdFkey8, "F8:出力　表示中のデータを出力（印刷）します")
        ToolTip1.SetToolTip(CmdFkey12, "F2:戻る　前画面に戻ります")
        '
        ObjIntBlnZaikoOnly = ComMjVariable.PubBlnCtrl001
        '
        '必要情報を取得
        Select Case Trim(ComMjVariable.PubStrCtrl010 & Space(1))
            ' Appending a space before Trim turns a Nothing PubStrCtrl010 into "" instead of
            ' failing. An empty or unknown value then lands in Case Else and selects TblMfShohin
            ' with mode 0.
            Case "TblMfShohin"
                ObjStrTargetMaster = "TblMfShohin"
                ObjIntTargetMode = 0

            Case "TblMfShohinHan"
                ObjStrTargetMaster = "TblMfShohinHan"
                ObjIntTargetMode = 1
            Case Else
                ObjStrTargetMaster = "TblMfShohin"
                ObjIntTargetMode = 0
        End Select
        ' The title is the version string, the list name, then a mode suffix. In mode 1 the combo
        ' setup below appends " 販売管理" again, so that title ends with both suffixes.
        Me.Text = P_GetVersion(0)
        Me.Text = Me.Text & " " & "販売品マスタ一覧"
        Select Case ObjIntTargetMode
            Case 0
                Me.Text = Me.Text & " CarPrint8DB"
            Case Else
                Me.Text = Me.Text & " 販売管理(HHK)"
        End Select
        lblInfo.Text = ""
        lblInfo2.Text = "必要に応じて抽出条件を設定して[F1:表示]を押下してください"
        lblInfo2.ForeColor = Color.Red
        '
        'TABオーダーを設定
        Dim intTabOrder As Integer = 0
        ' Tab order runs name, reading, internal name, then the two group combos, the code, the
        ' barcode group and the stock group. S_EnterKeyToNextControl follows this order when Enter
        ' moves focus.
        txtSelString1.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        txtSelString2.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        txtSelString3.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        '
        CmbGrp1.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        CmbGrp2.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        txtSelIndex.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        '
        GrpBarCode.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        Rbtn0BcAll.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        Rbtn1BcSetted.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        Rbtn2BcNon.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        txtBarCode.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        '
        GrpZaiko.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        Rbtn0ZkAll.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        Rbtn1ZkYes.TabIndex = intTabOrder
        intTabOrder += 1    'カウントアップ
        Rbtn2ZkNo.TabIndex = intTabOrder

        ToolTip1.SetToolTip(Rbtn0BcAll, "バーコード値の設定・未設定の抽出はしません")
        ToolTip1.SetToolTip(Rbtn1BcSetted, "バーコード値が設定済のデータだけ抽出します")
        ToolTip1.SetToolTip(Rbtn2BcNon, "バーコード値が未設定のデータだけ抽出します")
        ToolTip1.SetToolTip(txtBarCode, "バーコード値を入力後「Enter」キー押下で抽出を開始します")
        ToolTip1.SetToolTip(Rbtn0ZkAll, "在庫管理「する」・「しない」の抽出はしません")
        ToolTip1.SetToolTip(Rbtn1ZkYes, "在庫管理「する」のデータだけ抽出します")
        ToolTip1.SetToolTip(Rbtn2ZkNo, "在庫管理「しない」のデータだけ抽出します")
        '
        '初期値設定
        Select Case ObjIntTargetMode            '表示対象区分
            Case 0
                ' Mode 0 and mode 1 fill the group combos through different helpers. P_FormSet
                ' treats index 0 as "no filter", so whatever either helper places at index 0 is
                ' never sent as a group value.
                S_SetComboBox_TblMfGrp(CmbGrp1, 1, 1, 0)
                S_SetComboBox_TblMfGrp(CmbGrp2, 2, 1, 0)
            Case Else
                Me.Text = Me.Text & " 販売管理"
                S_SetComboBox_TblMfCarEtc(CmbGrp1, 200, 5, 0, 0, ComboBoxStyle.DropDownList)
                S_SetComboBox_TblMfCarEtc(CmbGrp2, 201, 5, 0, 0, ComboBoxStyle.DropDownList)
        End Select
        '
        S_FormClear()
        ' S_SpdInit builds an empty sheet with the saved column widths, so the grid is laid out
        ' before any search has run.
        S_SpdInit()

        '保存された設定内容を取得
        Dim StrSaveData As String = P_IniRead(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & ".ini",
                             My.Application.Info.Title & "-" & Me.Name, ObjCnStrSelect, "")
        '
        If Trim(StrSaveData & "") <> "" Then
            ' Field order here must match what FormClosed writes: Grp1 index, Grp2 index, code,
            ' name, reading, internal name, barcode mode, barcode, stock mode. A missing trailing
            ' field just leaves that control as cleared. A saved combo index that is out of range
            ' is ignored.
            Dim ArrData() As String = StrSaveData.Split(vbTab)
            Dim intRow As Integer
            For intRow = 0 To ArrData.Length - 1
                Select Case intRow
                    Case 0   ''Grp1
                        ' A non-numeric field, including an empty one from a tab-free save, is
                        ' skipped and the combo keeps the index 0 that S_FormClear gave it.
                        If Not IsNumeric(Trim(ArrData(intRow) & "")) Then
                            Continue For
                        End If
                        Try
                            CmbGrp1.SelectedIndex = Int(Trim(ArrData(intRow) & ""))
                        Catch ex As Exception
                            '無視する
                        End Try
                    Case 1   ''Grp2
                        If Not IsNumeric(Trim(ArrData(intRow) & "")) Then
                            Continue For
                        End If
                        Try
                            CmbGrp2.SelectedIndex = Int(Trim(ArrData(intRow) & ""))
                        Catch ex As Exception
                            '無視する
                        End Try
                    Case 2
                        If Not IsNumeric(Trim(ArrData(intRow) & "")) Then
                            Continue For
                        End If
                        ' Int rounds down before the text is stored. A saved "12.7" comes back as
                        ' "12", and "-3.2" as "-4".
                        txtSelIndex.Text = Int(Trim(ArrData(intRow) & ""))        '整数化
                    Case 3
                        txtSelString1.Text = Trim(ArrData(intRow) & "")
                    Case 4
                        txtSelString2.Text = Trim(ArrData(intRow) & "")
                    Case 5
                        txtSelString3.Text = Trim(ArrData(intRow) & "")
                    Case 6
                        ' Only "0", "1" and "2" change the radio buttons. Any other text leaves
                        ' the "all" button that S_FormClear checked.
                        Select Case Trim(ArrData(intRow) & "")
                            Case "0"
                                Rbtn0BcAll.Checked = True
                            Case "1"
                                Rbtn1BcSetted.Checked = True
                            Case "2"
                                Rbtn2BcNon.Checked = True
                        End Select
                    Case 7
                        txtBarCode.Text = Trim(ArrData(intRow) & "")
                    Case 8
                        Select Case Trim(ArrData(intRow) & "")
                            Case "0"
                                Rbtn0ZkAll.Checked = True
                            Case "1"
                                Rbtn1ZkYes.Checked = True
                            Case "2"
                                Rbtn2ZkNo.Checked = True
                        End Select
                End Select
            Next intRow
        End If
        '
        If ObjIntBlnZaikoOnly Then
            ' In the stock-only system the stock group is hidden and fixed to "yes", overriding a
            ' restored value. P_FormSet also adds its own ZikoKanriKbn test in this mode, so the
            ' query carries both the text and the numeric comparison.
            lblZaiko.Visible = False
            GrpZaiko.Visible = False
            Rbtn1ZkYes.Checked = True
        End If
        '
        ObjblnMyDbOpen = False
        ' The data database is opened here only if it is not already open. ObjblnMyDbOpen records
        ' that this form opened it, so FormClosed closes only what this form opened. If the open
        ' fails, loading stops before the key mapping below.
        If Not PubBlnOpenModeData Then
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー", "S", 1)
                Exit Sub
            Else
                ObjblnMyDbOpen = True
            End If
        End If
        '
        With FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
            ' Each bare F1–F12 is mapped to no action while the sheet or its editor has focus, so
            ' the sheet does not act on these keys itself and the form's key handling decides what
            ' they do.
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

    End Sub


    ''' <summary>
    ''' The form is held at a minimum of 800×600, and the sheet and buttons follow its size. At
    ''' 800×600 the sheet is 780×405, the same as the designer layout. The panel is 786 wide, so
    ''' each of the 12 buttons is Int((786 - 65) / 12) = 60 wide, with a 5-pixel gap.
    ''' </summary>
    Private Sub ComFrmMfShohinLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt
        '
        FpSpread1.Height = Me.Height - 195
        FpSpread1.Width = Me.Width - 20
        ' The progress bar sits 5 pixels below the sheet and takes its width, so it moves and
        ' widens with every resize.
        ProgressBar1.Top = FpSpread1.Top + FpSpread1.Height + 5
        ProgressBar1.Width = FpSpread1.Width
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        ' Panel1 is kept 80 pixels above the form's bottom edge. At the minimum height of 600 its
        ' top is 520.
        Panel1.Top = Me.Height - 80

        'ファンクションキーの初期表示
        Dim CmdKeyRz() As System.Windows.Forms.Button ' 配列にする
        Dim sng As Integer
        Dim IntRzIcon As Integer
        CmdKeyRz = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12} 'Buttonの配列
        IntRzIcon = Int((Panel1.Width - 65) / 12)
        CmdKeyRz(0).Left = 5
        CmdKeyRz(0).Top = 5
        CmdKeyRz(0).Width = IntRzIcon
        CmdKeyRz(0).Height = 20
        CmdKeyRz(0).TabStop = False
        ' Each button is placed 5 pixels to the right of the one before, with the same size. With
        ' width 60, button n (0-based) starts at 5 + n × 65, so the twelfth starts at 720 and ends
        ' at 780, inside the 786-wide panel.
        For sng = 0 To CmdKeyRz.Length - 2
            CmdKeyRz(sng + 1).Left = CmdKeyRz(sng).Left + CmdKeyRz(sng).Width + 5
            CmdKeyRz(sng + 1).Top = CmdKeyRz(sng).Top
            CmdKeyRz(sng + 1).Width = CmdKeyRz(sng).Width
            CmdKeyRz(sng + 1).Height = CmdKeyRz(sng).Height
        Next
    End Sub

    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' ファンクションキークリック時処理
    ''' </summary>
    ''' -------------------------------------------------------------------------
    Private Sub CmdFkey_Click(sender As Object, e As EventArgs) Handles _
            CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click,
            CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        Dim strSender As String
        Dim IntCol As Integer
        ' Dispatch is by control Name, so clicks, KeyDown forwarding and the Enter-on-barcode
        ' shortcut all reach the same branches.
        strSender = CType(sender, Button).Name
        Select Case strSender
            Case CmdFkey1.Name      '表示
                '入力データチェック
                If Not P_DataCheck() Then
                    ' When the code field fails validation, the sheet keeps its earlier rows and
                    ' lblInfo is not changed.
                    Exit Sub
                End If
                Cursor.Current = Cursors.WaitCursor
                ' The current widths are written out first because S_SpdInit reloads them from the
                ' ini file.
                For IntCol = 0 To 16 - 1
                    P_IniWrite(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "COL-WIDTH" & IntCol, FpSpread1.ActiveSheet.Columns(IntCol).Width.ToString)
                Next IntCol
                ' S_SpdInit sets RowCount to 0 and rebuilds the column styles, so each search
                ' starts from an empty sheet.
                S_SpdInit()
                ' P_FormSet returns the number of rows it read. Focus goes to the sheet only when
                ' there are rows, so Enter or F5 can select one at once.
                If P_FormSet() = 0 Then
                    S_MsgBox("対象データは０件です。", "I", 1)
                Else
                    FpSpread1.Focus()
                End If
                ' The count is taken from the sheet, so it matches what is shown, including after
                ' a partial load.
                lblInfo.Text = FpSpread1.ActiveSheet.RowCount.ToString("#,##0") & " 件表示中"
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    lblInfo.ForeColor = Color.Red
                Else
                    lblInfo.ForeColor = Color.Blue
                End If
                Cursor.Current = Cursors.Default
            Case CmdFkey2.Name      'サイズ
                Try
                    ' Setting Width and Height raises Resize, which moves the sheet, progress bar
                    ' and buttons to the 800×600 layout.
                    Me.Width = ObjIntMinWidth
                    Me.Height = ObjIntMinHeigt
                Catch ex As Exception

                End Try
                '
            Case CmdFkey3.Name      'クリア
                ' F3 clears only the filter controls. Rows already in the sheet stay until the
                ' next F1.
                S_FormClear()

            Case CmdFkey5.Name      '選択
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                ' F5 selects the active row, whichever column the active cell is in, unlike Enter,
                ' which requires the 選択 column.
                If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 Then
                    S_Selected(FpSpread1.ActiveSheet.ActiveRowIndex)
                End If

            ' Output menu. PubStrCtrl002 carries the last choice in as the default, and
            ' ComFrmEtcSelect hands the chosen code back in PubStrCtrl001. An empty code means the
            ' user cancelled, and nothing is done or saved.
            Case CmdFkey8.Name      'ボタン出力
                ' Output works on the rows currently listed. With an empty sheet F8 returns before
                ' any dialog opens.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                ComMjVariable.PubStrCtrl002 = P_IniRead(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & ".ini",
                                                        My.Application.Info.Title & "-" & Me.Name, "F8", "")
                ComMjVariable.PubStrCtrl001 = ""
                ComMjVariable.PubIntCtrl001 = 3     '3=出力形式を指定
                ComFrmEtcSelect.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                ' Reactivating the form raises Activated, which puts focus back into the name
                ' field.
                Me.Activate()
                If Trim(ComMjVariable.PubStrCtrl001 & "") <> "" Then
                    ' Codes 2–5 are the four label layouts, 401–404. P_MakeTmpBarCode turns these
                    ' into 30, 24, 14 or 12 labels per record.
                    Select Case Trim(ComMjVariable.PubStrCtrl001 & "")
                        Case "2"
                            ComMjVariable.PubIntCtrl002 = 401
                        Case "3"
                            ComMjVariable.PubIntCtrl002 = 402
                        Case "4"
                            ComMjVariable.PubIntCtrl002 = 403
                        Case "5"
                            ComMjVariable.PubIntCtrl002 = 404
                        Case Else
                            ComMjVariable.PubIntCtrl002 = 0
                    End Select
                    Select Case Trim(ComMjVariable.PubStrCtrl001 & "")
                        Case "2", "3", "4", "5"
                            ' The temporary label table is emptied and refilled before the report
                            ' dialog opens, so the report sees only the current list's barcodes.
                            If P_MakeTmpBarCode(ComMjVariable.PubIntCtrl002) > 0 Then
                                ComRptShohinBarCodeForm.ShowDialog()
                                ComFrmMsgDummy.ShowDialog()     '
                                Me.Activate()
                            Else
                                S_MsgBox("出力対象データは ０ 件です。", "I", 1)
                            End If
                        ' Codes 6–9 are text exports. Codes 7 and 9 also copy images. Codes 6 and
                        ' 7 write Grp1 as stored, while 8 and 9 write its looked-up name.
                        Case "6", "7", "8", "9"
                            ' Each export code remembers its own last folder under the key "F8-"
                            ' plus the code.
                            Dim StrFromPath As String = P_IniRead(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & ".ini",
                                My.Application.Info.Title & "-" & Me.Name, "F8-" & Trim(ComMjVariable.PubStrCtrl001 & ""), "")

                            With SaveFileDialog1
                                .Title = "名前を付けてテキストファイル保存"
                                .CheckPathExists = False
                                .CheckFileExists = False
                                .AddExtension = True
                                .Filter = "テキストファイル(*.txt)|*.txt"
                                .FileName = ""
                                ' Without a remembered folder, the save dialog starts in the
                                ' user's Documents folder.
                                If Trim(StrFromPath & "") = "" Then
                                    .InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                                Else
                                    .InitialDirectory = StrFromPath
                                End If

                            End With
                            Dim R As DialogResult = SaveFileDialog1.ShowDialog()
                            If R = Windows.Forms.DialogResult.OK Then   '保存ボタンが押された時

                                Dim StrSaveFName As String = SaveFileDialog1.FileName '選択されたファイルを取得
                                Dim IntMode As Integer
                                Dim blnPictureMode As Boolean = False
                                ' Cleared here so that codes 6 and 8, which never ask for a
                                ' folder, pass an empty picture directory to P_PutCsvData.
                                ComMjVariable.PubStrCtrl002 = ""
                                '
                                If Trim(ComMjVariable.PubStrCtrl001 & "") = "7" Or Trim(ComMjVariable.PubStrCtrl001 & "") = "9" Then
                                    ' Cancelling the folder dialog returns "". In that case only
                                    ' the text file is written, without image copies.
                                    ComMjVariable.PubStrCtrl002 = P_GetFolderName(P_GetFileDir(StrSaveFName))
                                    If ComMjVariable.PubStrCtrl002 = "" Then
                                        S_MsgBox("画像コピーを中止してテキストファイルだけ出力します。", "I", 1)
                                    Else
                                        blnPictureMode = True
                                    End If
                                End If

                                ' IntMode becomes P_PutCsvData's Grp1 argument: codes 6 and 7 give
                                ' 0 (value as stored), and 8 and 9 give 1 (looked-up name).
                                If Trim(ComMjVariable.PubStrCtrl001 & "") = "6" Or Trim(ComMjVariable.PubStrCtrl001 & "") = "7" Then
                                    IntMode = 0
                                Else
                                    IntMode = 1
                                End If
                                ' The second argument is 1, so P_PutCsvData skips its own
                                ' overwrite question and replaces an existing file after the save
                                ' dialog has closed.
                                If P_PutCsvData(Trim(StrSaveFName & Space(1)), 1, IntMode, blnPictureMode, ComMjVariable.PubStrCtrl002) = 0 Then
                                    S_MsgBox("０件出力しました。", "I", 1)
                                End If
                                ' The folder of the chosen file is remembered for this export code
                                ' even when no rows were written.
                                If Not P_IniWrite(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & ".ini",
                                                        My.Application.Info.Title & "-" & Me.Name, "F8-" & Trim(ComMjVariable.PubStrCtrl001 & ""),
                                                         P_GetFileDir(StrSaveFName)) Then
                                End If
                            End If
                    End Select
                    ' The chosen code is saved as the default for the next F8, including when the
                    ' save dialog was cancelled.
                    P_IniWrite(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title & ".ini",
                                My.Application.Info.Title & "-" & Me.Name, "F8",
                                 Trim(ComMjVariable.PubStrCtrl001 & ""))

                End If
            Case CmdFkey10.Name     '前F10
                S_CmdF10KeyRun()
            Case CmdFkey12.Name     '終了
                '----------------------------------------------------------
                Me.Close()
                ' Nothing after Close should touch the form, because FormClosed has already saved
                ' the settings and disposed it.
                Exit Sub

        End Select
    End Sub
    '''=========================================================================
    ''' <summary>TextBoxのテキストフォーカス時の処理</summary>
    ''' <remarks></remarks>
    '''=========================================================================
    Private Sub S_SelectAllEnter(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) _
        Handles txtSelIndex.Enter, txtSelString1.Enter, txtSelString2.Enter, txtSelString3.Enter, txtBarCode.Enter
        ' Selecting all the text on entry means typing replaces the previous filter value instead
        ' of adding to it.
        Dim objForm As TextBox = CType(sender, TextBox)
        objForm.SelectAll()
    End Sub
    '''=========================================================================
    ''' <summary>KeyPressイベント(TextBox,ComboBox用)</summary>
    ''' <remarks>Enterキーで次のコントロールへフォーカスを移動する</remarks>
    '''=========================================================================
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtSelIndex.KeyPress, txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelString3.KeyPress, _
                CmbGrp1.KeyPress, CmbGrp2.KeyPress, _
                Rbtn0BcAll.KeyPress, Rbtn1BcSetted.KeyPress, Rbtn2BcNon.KeyPress, txtBarCode.KeyPress, _
                Rbtn0ZkAll.KeyPress, Rbtn1ZkYes.KeyPress, Rbtn2ZkNo.KeyPress
        Dim strSender As String
        'EnterキーはASCIIコード(&H0D) TABキーは(&H09)
        If e.KeyChar = ChrW(Keys.Return) Then
            ' The check is on the exact runtime type name, so only plain TextBox and RadioButton
            ' senders get the special cases. Combo boxes always take the move-to-next path.
            strSender = sender.GetType.Name
            If strSender = "TextBox" Then
                Select Case CType(sender, TextBox).Name
                    Case txtBarCode.Name
                        ' Enter in a non-empty barcode field starts the F1 search right away. With
                        ' the field empty, Enter just moves focus like the other fields.
                        If Trim(txtBarCode.Text & "") <> "" Then
                            If CmdFkey1.Enabled Then
                                CmdFkey_Click(CmdFkey1, e)
                                Exit Sub
                            End If
                        End If
                End Select
            ElseIf strSender = "RadioButton" Then
                Select Case CType(sender, RadioButton).Name
                    ' The stock buttons are last in the tab order, so Enter there goes back to the
                    ' first name field instead of leaving the filter area.
                    Case Rbtn0ZkAll.Name, Rbtn1ZkYes.Name, Rbtn2ZkNo.Name
                        txtSelString1.Focus()
                        Exit Sub
                End Select
            End If
            '次のコントロールにフォーカスを移し、Enterキーを無効にする
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
            ' Marking the key handled keeps the Enter character from reaching the control after
            ' focus has already moved.
            e.Handled = True
        End If

    End Sub
    '''=========================================================================
    ''' <summary>IMEコントロール取得時処理</summary>
    ''' <remarks></remarks>
    '''=========================================================================
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
        Handles txtSelIndex.GotFocus, txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelString3.GotFocus, _
                txtBarCode.GotFocus
        Dim strSender As String
        Dim objTx As TextBox
        strSender = sender.GetType.Name
        If strSender = "ComboBox" Then
            ' ComboBoxは何にもしない
        ElseIf strSender = "TextBox" Then
            objTx = CType(sender, TextBox)
            ' The IME mode is set on every focus, so it is reapplied even if the user switched
            ' input mode while in another field.
            Select Case CType(sender, TextBox).Name
                ' The three name fields open in Hiragana input; the code and barcode fields turn
                ' the IME off.
                Case txtSelString1.Name, txtSelString2.Name, txtSelString3.Name
                    '漢字テキストボックス
                    objTx.ImeMode = Windows.Forms.ImeMode.Hiragana
                Case Else
                    '漢字以外のテキストボックス
                    '半角英数字
                    objTx.ImeMode = Windows.Forms.ImeMode.Disable
            End Select
        End If
    End Sub
    '''=========================================================================
    ''' <summary>
    ''' スプレッド・ボタンクリック
    ''' </summary>
    ''' <remarks></remarks>
    '''=========================================================================
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        ' Column 0 is Sel_Btn and column 1 is Vie_Btn in the ObjSpd order.
        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
        '
        If e.Column = 0 Then
            If e.Row >= 0 Then
                S_Selected(e.Row)
            End If
        ElseIf e.Column = 1 Then
            If e.Row >= 0 Then
                ' Column 2 is IdKey. The row's code goes to the detail view through PubStrCtrl002,
                ' and this form does nothing else until that dialog closes.
                ComMjVariable.PubStrCtrl002 = FpSpread1.ActiveSheet.Cells(e.Row, 2).Value
                ComFrmMfShohinDtlView.ShowDialog()
                ComFrmMsgDummy.ShowDialog()     '
                Me.Activate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns unless CmdFkey10 is enabled, visible and labelled. Load leaves it unlabelled, so
    ''' with the current setup every call ends at this test.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        If Not CmdFkey10.Enabled Or Not CmdFkey10.Visible Or Trim(CmdFkey10.Text & "") = "" Then Exit Sub
    End Sub
    '   ファンクションキー(ファンクションキーのテキストが表示されている場合はEnable=Trueとする)
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, _
        ByVal keyData As Keys) As Boolean
        ' Only a bare F10 is caught, and returning True marks it as handled, so Windows does not
        ' use it for menu activation. Any other key, including Shift+F10, goes through normal
        ' processing.
        If keyData = Keys.F10 Then      'F10はON
            S_CmdF10KeyRun()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    Private Sub RadioButton_CheckedChangedBC(ByVal sender As Object, ByVal e As EventArgs) Handles Rbtn0BcAll.CheckedChanged, Rbtn1BcSetted.CheckedChanged, Rbtn2BcNon.CheckedChanged
        Dim checkedButton As RadioButton = TryCast(sender, RadioButton)
        If checkedButton IsNot Nothing Then
            If checkedButton.Checked Then
            End If
        End If
    End Sub

    Private Sub RadioButton_CheckedChangedZK(ByVal sender As Object, ByVal e As EventArgs) Handles Rbtn0ZkAll.CheckedChanged, Rbtn1ZkYes.CheckedChanged, Rbtn2ZkNo.CheckedChanged
        Dim checkedButton As RadioButton = TryCast(sender, RadioButton)
        If checkedButton IsNot Nothing Then
            If checkedButton.Checked Then

            End If
        End If
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' スプレッドシート初期設定
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private Sub S_SpdInit()
        Dim styleInfo As New FarPoint.Win.Spread.StyleInfo
        Dim ButtonType As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim btnDtlTyp As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim txtCellType As FarPoint.Win.Spread.CellType.TextCellType

        '   幅
        ObjIntSpdColMax = ObjSpd.LastColDummy + 1

        Dim DefStyle As FarPoint.Win.Spread.NamedStyle
        ' The width array grows one slot per column through ReDim Preserve and ends with one
        ' string per sheet column.
        Dim strColWid() As String = New String(0) {}
        Dim intCol As Integer
        '
        'フォントのサイズとフォントスタイルを設定
        FpSpread1.ActiveSheet.ColumnCount = ObjIntSpdColMax
        ' Setting RowCount to 0 drops all rows from the previous search before the layout is
        ' rebuilt.
        FpSpread1.ActiveSheet.RowCount = 0

        '   幅
        For intCol = 0 To ObjIntSpdColMax - 1
            ReDim Preserve strColWid(intCol)
            ' The default "X" is non-numeric, so a missing key takes the default branch below.
            ' Example: no saved COL-WIDTH5 gives HINMEI a width of 200.
            strColWid(intCol) = P_IniRead(ComMjVariable.PubStrCurrentPath & "FormSize.ini",
                                          My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "COL-WIDTH" & intCol, "X")
            ' A missing or non-numeric saved width falls back to the default for that column. The
            ' two button columns are always 40, whatever was saved.
            If Not IsNumeric(Trim(strColWid(intCol) & "")) Then     'デフォルト値を設定
                ' KazeiKbn and LastColDummy fall to Case Else and get 0. Both are also forced to 0
                ' further down.
                Select Case intCol
                    Case ObjSpd.Sel_Btn, ObjSpd.Vie_Btn
                        strColWid(intCol) = "40"
                    Case ObjSpd.IdKey, ObjSpd.KazeiKbnNm, ObjSpd.TaxHoho
                        strColWid(intCol) = "50"
                    Case ObjSpd.Grp1, ObjSpd.Grp2, ObjSpd.PRICE
                        strColWid(intCol) = "80"
                    Case ObjSpd.HINMEI
                        strColWid(intCol) = "200"
                    Case ObjSpd.HINMEI_KANA, ObjSpd.HINMEI_HIDE, ObjSpd.HINMEI_NOTE
                        strColWid(intCol) = "100"
                    Case ObjSpd.BarCode
                        strColWid(intCol) = "150"
                    Case ObjSpd.ZikoKanriKbnNm
                        strColWid(intCol) = "50"
                    Case Else
                        strColWid(intCol) = "0"
                End Select
            Else
                ' A saved number is kept as is unless it is zero or negative. Example: a saved
                ' HINMEI width of "-20" becomes 5, while "350" stays 350. KazeiKbn and
                ' LastColDummy have no case here and keep the saved text until their widths are
                ' forced to 0.
                Select Case intCol
                    Case ObjSpd.Sel_Btn, ObjSpd.Vie_Btn
                        strColWid(intCol) = "40"
                    Case ObjSpd.IdKey
                        ' A saved width of zero or less is replaced by a small positive width so
                        ' the column stays on screen and can be dragged wider again.
                        If Int(Trim(strColWid(intCol) & "")) <= 0 Then
                            strColWid(intCol) = "50"
                        End If
                    Case ObjSpd.KazeiKbnNm, ObjSpd.TaxHoho
                        If Int(Trim(strColWid(intCol) & "")) <= 0 Then
                            strColWid(intCol) = "5"
                        End If
                    Case ObjSpd.Grp1, ObjSpd.Grp2, ObjSpd.PRICE
                        If Int(Trim(strColWid(intCol) & "")) <= 0 Then
                            strColWid(intCol) = "5"
                        End If
                    Case ObjSpd.HINMEI
                        If Int(Trim(strColWid(intCol) & "")) <= 0 Then
                            strColWid(intCol) = "5"
                        End If
                    Case ObjSpd.HINMEI_KANA, ObjSpd.HINMEI_HIDE, ObjSpd.HINMEI_NOTE
                        If Int(Trim(strColWid(intCol) & "")) <= 0 Then
                            strColWid(intCol) = "5"
                        End If
                    Case ObjSpd.BarCode
                        If Int(Trim(strColWid(intCol) & "")) <= 0 Then
                            strColWid(intCol) = "5"
                        End If
                    Case ObjSpd.ZikoKanriKbnNm
                        If Int(Trim(strColWid(intCol) & "")) <= 0 Then
                            strColWid(intCol) = "30"
                        End If
                End Select
            End If
        Next intCol
        ' Int rounds each width down, so a saved "87.5" sets 87.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sel_Btn, Int(Trim(strColWid(ObjSpd.Sel_Btn) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Vie_Btn, Int(Trim(strColWid(ObjSpd.Vie_Btn) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKey, Int(Trim(strColWid(ObjSpd.IdKey) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp1, Int(Trim(strColWid(ObjSpd.Grp1) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp2, Int(Trim(strColWid(ObjSpd.Grp2) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI, Int(Trim(strColWid(ObjSpd.HINMEI) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.PRICE, Int(Trim(strColWid(ObjSpd.PRICE) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbnNm, Int(Trim(strColWid(ObjSpd.KazeiKbnNm) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TaxHoho, Int(Trim(strColWid(ObjSpd.TaxHoho) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_KANA, Int(Trim(strColWid(ObjSpd.HINMEI_KANA) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_HIDE, Int(Trim(strColWid(ObjSpd.HINMEI_HIDE) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_NOTE, Int(Trim(strColWid(ObjSpd.HINMEI_NOTE) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbn, Int(Trim(strColWid(ObjSpd.KazeiKbn) & "")))
        ' KazeiKbn is always forced to width 0, overriding any saved width.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbn, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ZikoKanriKbnNm, Int(Trim(strColWid(ObjSpd.ZikoKanriKbnNm) & "")))
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BarCode, Int(Trim(strColWid(ObjSpd.BarCode) & "")))

        ' The dummy last column has width 0 and is also made invisible further down.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.LastColDummy, 0)

        '
        '   インターレース
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        'ColumnHeaderのスタイルを設定
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        ' The ObjSpd names index the header cells, so headers follow the enum order if columns are
        ' reordered there.
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Sel_Btn).Text = "選択"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Vie_Btn).Text = "照会"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdKey).Text = "CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Grp1).Text = "分類1"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Grp2).Text = "分類2"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HINMEI).Text = "品名"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.PRICE).Text = "単価"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KazeiKbnNm).Text = "消費税"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TaxHoho).Text = "税区"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HINMEI_KANA).Text = "カナ"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HINMEI_HIDE).Text = "社内向名称"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HINMEI_NOTE).Text = "備考"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BarCode).Text = "ﾊﾞｰｺｰﾄﾞ"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KazeiKbn).Text = "K"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ZikoKanriKbnNm).Text = "在庫"
        '
        'フォントの設定
        DefStyle = New FarPoint.Win.Spread.NamedStyle("StyleData")
        DefStyle.Font = New Drawing.Font("ＭＳ Ｐゴシック", 9)
        DefStyle.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(DefStyle)
        '
        'フォントのサイズとフォントスタイルを設定(ヘッダーにも設定する）
        styleInfo = FpSpread1.ActiveSheet.GetStyleInfo(-1, ObjSpd.Sel_Btn)
        ' Row index -1 addresses the whole Sel_Btn column, so the 9-point font applies to every
        ' cell in it.
        styleInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, ObjSpd.Sel_Btn, styleInfo)
        '
        '行幅をヘッダーに合わせる設定
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        'セルのタイプを設定
        ButtonType = New FarPoint.Win.Spread.CellType.ButtonCellType
        ' TextDown is the caption shown while the button is held down.
        ButtonType.Text = "選択"
        ButtonType.TextDown = "選択!"
        FpSpread1.ActiveSheet.Columns(ObjSpd.Sel_Btn).CellType = ButtonType

        btnDtlTyp = New FarPoint.Win.Spread.CellType.ButtonCellType
        btnDtlTyp.Text = "照会"
        btnDtlTyp.TextColor = Color.Blue
        btnDtlTyp.TextDown = "照会!"
        FpSpread1.ActiveSheet.Columns(ObjSpd.Vie_Btn).CellType = btnDtlTyp
        '
        'セルのタイプを設定(文字列)
        txtCellType = New FarPoint.Win.Spread.CellType.TextCellType
        ' A single read-only text cell type is shared by every data column. The sheet cannot be
        ' edited, and rows are acted on only through the two button columns or the function keys.
        txtCellType.Multiline = False
        txtCellType.WordWrap = False
        txtCellType.ReadOnly = True '編集不可とする
        FpSpread1.ActiveSheet.Columns(ObjSpd.IdKey).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.IdKey).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        FpSpread1.ActiveSheet.Columns(ObjSpd.Grp1).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.Grp1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpSpread1.ActiveSheet.Columns(ObjSpd.Grp2).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.Grp2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpSpread1.ActiveSheet.Columns(ObjSpd.HINMEI).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.HINMEI).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpSpread1.ActiveSheet.Columns(ObjSpd.PRICE).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.PRICE).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        FpSpread1.ActiveSheet.Columns(ObjSpd.KazeiKbnNm).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.KazeiKbnNm).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpSpread1.ActiveSheet.Columns(ObjSpd.TaxHoho).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.TaxHoho).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpSpread1.ActiveSheet.Columns(ObjSpd.HINMEI_KANA).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.HINMEI_KANA).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpSpread1.ActiveSheet.Columns(ObjSpd.HINMEI_HIDE).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.HINMEI_HIDE).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpSpread1.ActiveSheet.Columns(ObjSpd.HINMEI_NOTE).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.HINMEI_NOTE).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

        FpSpread1.ActiveSheet.Columns(ObjSpd.KazeiKbn).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.KazeiKbn).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        FpSpread1.ActiveSheet.Columns(ObjSpd.ZikoKanriKbnNm).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.ZikoKanriKbnNm).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        FpSpread1.ActiveSheet.Columns(ObjSpd.BarCode).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.BarCode).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        FpSpread1.ActiveSheet.Columns(ObjSpd.LastColDummy).CellType = txtCellType
        FpSpread1.ActiveSheet.Columns(ObjSpd.LastColDummy).Visible = False '
        '
        'セルの表示位置(垂直方向)を設定
        For intCol = ObjSpd.IdKey To ObjSpd.LastColDummy
            ' The loop starts at IdKey, so the two button columns keep their default vertical
            ' alignment.
            FpSpread1.ActiveSheet.Columns(intCol).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Next intCol
        '
        '-------------------------------------
        'スプレッド外観設定
        'ヘッダー1行目
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
            System.Drawing.SystemColors.ControlDark, _
            System.Drawing.SystemColors.ControlLightLight, _
            System.Drawing.Color.FromArgb(255, 80, 0), _
            System.Drawing.Color.FromArgb(255, 200, 0), _
            System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        ' Row 0 of the column header gets a vertical gradient and a silver line along one edge.
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1
        '1列目
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
            System.Drawing.SystemColors.ControlDark, _
            System.Drawing.SystemColors.ControlLightLight, _
            System.Drawing.Color.FromArgb(255, 80, 0), _
            System.Drawing.Color.FromArgb(255, 200, 0), _
            System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2
        'スプレッド左上隅
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
            System.Drawing.SystemColors.ControlDark, _
            System.Drawing.SystemColors.ControlLightLight, _
            System.Drawing.Color.FromArgb(255, 80, 0), _
            System.Drawing.Color.FromArgb(255, 200, 0), _
            System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3
        'ヘッダーの文字色を青にする
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        '---------------------------------------------
        'スプレッド左上隅のセルを枠線なしとする
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        '
        FpSpread1.ActiveSheet.FrozenColumnCount = 6
        '
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '行･列のサイズ変更を許可する
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True
        ' Column widths can be dragged, and FormClosed and F1 save them. Row heights stay fixed.
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False
        'Columnのソートマークを可視化
        For intCol = ObjSpd.IdKey To FpSpread1.ActiveSheet.Columns.Count - 1
            ' Auto-sort starts at IdKey, so clicking the button column headers does not sort.
            FpSpread1.ActiveSheet.Columns(intCol).AllowAutoSort = True
        Next intCol

    End Sub
    ''' -------------------------------------------------------------------------
    ''' <summary>入力データチェック処理</summary>
    ''' <html>
    ''' </html>
    ''' -------------------------------------------------------------------------
    Private Function P_DataCheck() As Boolean
        ' An empty code field is valid and means no code filter. The function returns its default
        ' False through any Exit Function.
        With txtSelIndex
            .Text = Trim(.Text & Space(1))
            If .Text <> "" Then
                If Not IsNumeric(.Text & Space(1)) Then
                    S_MsgBox("データNoは数値を設定して下さい。", "S", 1)
                    .Focus()
                    Exit Function
                End If
                ' The upper limit keeps the value within Integer range, so the CInt below cannot
                ' overflow on a large positive entry.
                If CDbl(.Text) > 1000000000 Then
                    S_MsgBox("入力値が大きすぎます。", "S", 1)
                    .Focus()
                    Exit Function
                End If
                ' Fix truncates toward zero before CInt. "12.9" becomes "12" and "-3.7" becomes
                ' "-3".
                .Text = CInt(Fix(.Text))       '整数化
            End If
        End With
        '......................
        '入力OKとする
        '......................
        P_DataCheck = True
    End Function

    ''' -------------------------------------------------------------------------
    ''' <summary>フォーム画面のデータをセットする処理</summary>
    ''' <html>
    ''' </html>
    ''' -------------------------------------------------------------------------
    Private Function P_FormSet() As Integer
        Dim TblX As System.Data.OleDb.OleDbCommand
        Dim dr As System.Data.OleDb.OleDbDataReader
        Dim IntGyo As Integer
        ' Stays 0 unless the read loop ran, so the caller reports "0 records" when nothing
        ' matched.
        P_FormSet = 0

        Dim StrSelect As String
        Dim StrFromMeisai As String
        Dim StrWhereMeisai As String
        Dim StrOrderMeisai As String
        '        '
        StrSelect = "SELECT "
        StrSelect = StrSelect & ObjStrTargetMaster & ".* "
        StrFromMeisai = "FROM " & ObjStrTargetMaster & " "                '
        ' Rows come back sorted by SortId first and then by reading and name, the same order the
        ' export later reuses.
        StrOrderMeisai = "ORDER BY SortId, HINMEI_KANA, HINMEI, Grp1, Grp2 ;"              '
        '
        StrWhereMeisai = "WHERE(" & ObjStrTargetMaster & ".DeleteFlg='0') "
        '
        If ObjIntBlnZaikoOnly Then      '在庫レコードのみを対象とする
            ' The stock-only test compares ZikoKanriKbn as trimmed text. The ' ' append makes a
            ' Null field compare as empty, so Null rows are excluded.
            StrWhereMeisai = StrWhereMeisai & "AND (TRIM(" & ObjStrTargetMaster & ".ZikoKanriKbn & ' ') = '1') "
        End If
        '
        If CmbGrp1.SelectedIndex > 0 Then           '未指定で０
            ' The group filter uses the visible combo text, not its index, passed through
            ' P_GetForDbSetString before it goes between quotes.
            StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".Grp1 = '" & P_GetForDbSetString(Trim(CmbGrp1.Text & Space(1))) & "') "
        End If
        If CmbGrp2.SelectedIndex > 0 Then           '未指定で０
            StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".Grp2 = '" & P_GetForDbSetString(Trim(CmbGrp2.Text & Space(1))) & "') "
        End If
        '
        If Trim(txtSelString1.Text & Space(1)) <> "" Then
            ' Each name filter is a contains match. The typed text goes between two % wildcards,
            ' so "ボル" finds any name with ボル anywhere in it.
            StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".HINMEI Like '%" & P_GetForDbSetString(Trim(txtSelString1.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelString2.Text & Space(1)) <> "" Then
            StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".HINMEI_KANA Like '%" & P_GetForDbSetString(Trim(txtSelString2.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelString3.Text & Space(1)) <> "" Then
            StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".HINMEI_HIDE Like '%" & P_GetForDbSetString(Trim(txtSelString3.Text & Space(1))) & "%') "
        End If
        '
        If Not P_CheckLongNumber(Trim(txtSelIndex.Text & "")) Then
            txtSelIndex.Text = ""
        End If
        ' An IdKey of 0 or less is treated as no code filter.
        If Trim(txtSelIndex.Text & Space(1)) <> "" Then
            ' IdKey is compared as a number, with no quotes, unlike the text filters.
            If CInt(txtSelIndex.Text & Space(1)) > 0 Then
                StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".IdKey = " & CInt(txtSelIndex.Text & Space(1)) & ") "
            End If
        End If
        '
        If Trim(txtBarCode.Text & Space(1)) <> "" Then
            ' The barcode field is an exact match. It can be combined with the "set / not set"
            ' buttons below.
            StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".BarCode = '" & P_GetForDbSetString(Trim(txtBarCode.Text & Space(1))) & "') "
        End If
        '
        If Rbtn1BcSetted.Checked Then       'バーコード設定済のみ抽出
            ' In SQL a Null never compares as unequal to '', so "set only" excludes Null barcodes
            ' as well as empty ones. "Not set" names both cases explicitly.
            StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".BarCode <> '') "
        ElseIf Rbtn2BcNon.Checked Then
            '未設定データ抽出
            StrWhereMeisai = StrWhereMeisai & "AND ((" & ObjStrTargetMaster & ".BarCode = '') OR (" & ObjStrTargetMaster & ".BarCode Is Null)) "
        End If
        '
        If Rbtn1ZkYes.Checked Then
            ' These tests compare ZikoKanriKbn as a number, and "no" also takes Null rows.
            StrWhereMeisai = StrWhereMeisai & "AND (" & ObjStrTargetMaster & ".ZikoKanriKbn=1) "
        ElseIf Rbtn2ZkNo.Checked Then
            StrWhereMeisai = StrWhereMeisai & "AND ((" & ObjStrTargetMaster & ".ZikoKanriKbn=0) OR (" & ObjStrTargetMaster & ".ZikoKanriKbn Is Null)) "
        End If

        ' The trailing space keeps a gap between WHERE and ORDER BY, and P_GetRecCount receives
        ' the same string.
        StrWhereMeisai = StrWhereMeisai & Space(1)           '固定
        '
        Dim StrSql As String = StrSelect & StrFromMeisai & StrWhereMeisai & StrOrderMeisai

        ' The count is taken with the same WHERE before reading, so the progress bar maximum
        ' matches the rows to come.
        IntGyo = P_GetRecCount(ObjStrTargetMaster, StrWhereMeisai)
        ProgressBar1.Minimum = 0
        ' With Maximum set to the record count, the Value assignments in the read loop never go
        ' past it unless rows are added between the count and the read.
        ProgressBar1.Maximum = IntGyo
        ProgressBar1.Value = 0

        ' The query parts are kept so that P_PutCsvData can rerun exactly this search with its own
        ' column list.
        ObjStrSqlNowSel = StrSelect                     '反映先データ変数
        ObjStrSqlNowFrm = StrFromMeisai                 '反映先データ変数
        ObjStrSqlNowWhr = StrWhereMeisai                '反映先データ変数
        ObjStrSqlNowOdr = StrOrderMeisai                '反映先データ変数
        '
        TblX = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
        dr = TblX.ExecuteReader()
        Try
            IntGyo = 0
            ' The sheet is emptied before reading. S_SpdInit has already done this, and doing it
            ' here too keeps P_FormSet correct on its own.
            FpSpread1.Sheets(0).RowCount = IntGyo

            ' The row count is grown one row at a time, so the sheet shows only rows actually
            ' read.
            Do Until Not dr.Read
                IntGyo = IntGyo + 1
                FpSpread1.Sheets(0).RowCount = IntGyo
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.IdKey).Value = dr.Item("IdKey").ToString & ""
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.Grp1).Value = dr.Item("Grp1").ToString & ""
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.Grp2).Value = dr.Item("Grp2").ToString & ""
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.HINMEI).Value = dr.Item("HINMEI").ToString & ""
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.PRICE).Value = P_NumFormatVB(dr.Item("PRICE").ToString & "", "#,##0")
                ' A Null or non-numeric KazeiKbn or TaxHoho makes Int throw. The Catch then
                ' reports it, reading stops at that row, and the rows before it stay on screen and
                ' are counted.
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.KazeiKbnNm).Value = P_TransComboConst_KazeiKbn(CInt(Int(dr.Item("KazeiKbn").ToString)))
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.TaxHoho).Value = P_TransComboConst_TaxHoho(CInt(Int(dr.Item("TaxHoho").ToString)))
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.HINMEI_KANA).Value = dr.Item("HINMEI_KANA").ToString & ""
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.HINMEI_HIDE).Value = dr.Item("HINMEI_HIDE").ToString & ""
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.HINMEI_NOTE).Value = dr.Item("HINMEI_NOTE").ToString & ""
                ' The raw KazeiKbn code is kept in a column that S_SpdInit sets to width 0. The
                ' visible 消費税 column shows its translated name.
                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.KazeiKbn).Value = dr.Item("KazeiKbn").ToString & ""

                ' Only an exact "1" after trimming shows する. Zero, Null and any other value show
                ' しない.
                If Trim(dr.Item("ZikoKanriKbn").ToString & "") = "1" Then
                    FpSpread1.ActiveSheet.Cells(IntGyo - 1, ObjSpd.ZikoKanriKbnNm).Value = "する"
                Else
                    FpSpread1.ActiveSheet.Cells(IntGyo - 1, ObjSpd.ZikoKanriKbnNm).Value = "しない"
                End If

                FpSpread1.Sheets(0).Cells(IntGyo - 1, ObjSpd.BarCode).Value = Trim(dr.Item("BarCode").ToString & "")

                ProgressBar1.Value = IntGyo

            Loop

        Catch ex As Exception
            S_MsgBox(ex.Message.ToString & vbCrLf & "P_FormSet", "S", 1)
        End Try

        ' IntGyo counts rows actually placed in the sheet, which after a failure can be fewer than
        ' the count taken before reading.
        P_FormSet = IntGyo
        ProgressBar1.Value = 0
        ' The reader is closed after the Try, so it is released both after a normal end and after
        ' a caught error.
        dr.Close()
        TblX.Dispose()

    End Function
    ''' -------------------------------------------------------------------------
    ''' <summary>条件クリア初期セット</summary>
    ''' <html>
    ''' </html>
    ''' -------------------------------------------------------------------------
    Private Sub S_FormClear()
        ' Resets every filter to "no filter". It must run after the combos are filled, because it
        ' sets their SelectedIndex to 0.
        txtSelString1.Text = ""
        txtSelString2.Text = ""
        txtSelString3.Text = ""
        txtSelIndex.Text = ""
        CmbGrp1.SelectedIndex = 0
        CmbGrp2.SelectedIndex = 0
        txtBarCode.Text = ""
        Rbtn0BcAll.Checked = True
        Rbtn0ZkAll.Checked = True
        ' Only the progress bar is reset. Sheet rows are left as they are.
        ProgressBar1.Value = 0
    End Sub
    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' 選択時これらの処理
    ''' </summary>
    ''' -------------------------------------------------------------------------
    Private Sub S_Selected(ByVal InIntRow As Integer)
        ' The IdKey cell holds the text written by P_FormSet. This is the only place the form sets
        ' PubStrSelectIndex1, so closing by F12 leaves it unchanged.
        ComMjVariable.PubStrSelectIndex1 = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).Value
        ' Close runs FormClosed, which saves the current filters and widths, so a selection also
        ' remembers the search.
        Me.Close()
    End Sub
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()


    End Sub

    ''' <summary>
    ''' Builds one INSERT per listed row that has a barcode, into TmpShohinBarCode, with SortID
    ''' running 1, 2, 3 … in list order and a note of the form "&lt;IdKey&gt;internal name".
    ''' </summary>
    Private Function P_MakeTmpBarCodeOLD2() As Integer
        Dim WrkError As Boolean
        Dim IntRow As Integer
        Dim IntCount As Integer
        P_MakeTmpBarCodeOLD2 = 0
        '
        IntCount = 0
        ' Slot 0 stays empty, and the insert loop starts at 1.
        Dim StrSql() As String = New String(IntCount) {}
        Dim StrBaseSql As String = "INSERT INTO TmpShohinBarCode "
        StrBaseSql = StrBaseSql & " (SortID, BarCode, Notes) VALUES ("
        For IntRow = 0 To FpSpread1.ActiveSheet.RowCount - 1
            If Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.BarCode).Value & "") <> "" Then
                IntCount = IntCount + 1
                ReDim Preserve StrSql(IntCount)
                StrSql(IntCount) = StrBaseSql
                StrSql(IntCount) = StrSql(IntCount) & IntCount
                ' Single quotes are doubled so each value stays inside its SQL string literal.
                StrSql(IntCount) = StrSql(IntCount) & ", '" & Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.BarCode).Value & "").Replace("'", "''") & "'"
                StrSql(IntCount) = StrSql(IntCount) & ", '" & "<" & Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.IdKey).Value & "").Replace("'", "''") & ">" & Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.HINMEI_HIDE).Value & "").Replace("'", "''") & "'"
                StrSql(IntCount) = StrSql(IntCount) & ") "
            End If
        Next IntRow
        '
        If IntCount > 0 Then
            '
            WrkError = False
            ' As in P_MakeTmpBarCode, WrkError records that this method opened the temp database
            ' itself and must close it at the end.
            If Not PubBlnOpenModeTemp1 Then
                If Not P_JetMdbOpenTempMdb1() Then
                    S_MsgBox("TEMP データベース OPEN エラー" & vbCrLf & "処理を継続できません。", "S", 1)
                    Exit Function
                Else
                    WrkError = True
                End If
            End If
            If Not P_JetTempMdb1TableDelete("TmpShohinBarCode") Then        'MdbTempの指定テーブル削除
                S_MsgBox("TEMP TABLE DELETE エラー" & vbCrLf & "処理を継続できません。", "S", 1)
            Else
                '
                For IntRow = 1 To StrSql.Length - 1
                    ' Each INSERT runs in its own Try, so one failing row reports its SQL and the
                    ' rest are still inserted.
                    Try
                        Dim TblX As System.Data.OleDb.OleDbCommand
                        TblX = New System.Data.OleDb.OleDbCommand(StrSql(IntRow), PubCnectTemp1)
                        TblX.ExecuteNonQuery()
                        TblX.Dispose()
                        TblX.Dispose()
                    Catch ex As Exception
                        S_MsgBox(ex.Message.ToString & vbCrLf & "P_MakeTmpBarCode Error" & vbCrLf & StrSql(IntRow), "S", 1)
                    End Try
                Next IntRow
                '
                P_MakeTmpBarCodeOLD2 = IntCount
                If WrkError Then
                    S_JetMdbCloseTempMdb1()
                End If
            End If

        End If


    End Function


    ''' <summary>
    ''' Packs the barcodes of the listed rows into a label table with one record per sheet row of
    ''' labels. The column count per record depends on the layout code: 401=30, 402=24, 403=14,
    ''' 404=12. For example, 65 barcodes at 30 columns give 3 records. The third record holds 5
    ''' barcodes followed by 25 empty barcode/note pairs. The return value is the number of
    ''' barcodes, not the number of records. It is 0 when no row has a barcode or the layout code is
    ''' unknown.
    ''' </summary>
    Private Function P_MakeTmpBarCode(ByVal InintTargetMode As Integer) As Integer
        Dim WrkEnd As Boolean
        Dim WrkError As Boolean
        Dim IntRow As Integer
        Dim IntColSt As Integer
        Dim IntCount As Integer
        Dim IntTableCount As Integer
        Dim IntMaxColCounvet As Integer
        P_MakeTmpBarCode = 0
        '
        IntCount = 0
        ' StrBarCode and StrNotes are 1-based. Slot 0 is never filled, so barcode n sits at index
        ' n for n = 1..IntCount.
        Dim StrBarCode() As String = New String(IntCount) {}
        Dim strBaseSql As String
        Dim StrNotes() As String = New String(IntCount) {}
        Dim StrSql() As String
        '
        For IntRow = 0 To FpSpread1.ActiveSheet.RowCount - 1
            If Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.BarCode).Value & "") <> "" Then
                IntCount = IntCount + 1
                ReDim Preserve StrBarCode(IntCount)
                ReDim Preserve StrNotes(IntCount)
                StrBarCode(IntCount) = "" & Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.BarCode).Value & "") & ""
                ' The note combines code and internal name, e.g. IdKey 15 and internal name "ABC"
                ' give "<15>ABC".
                StrNotes(IntCount) = "<" & Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.IdKey).Value & "") & ">" & Trim(FpSpread1.ActiveSheet.Cells(IntRow, ObjSpd.HINMEI_HIDE).Value & "")
            End If
        Next IntRow
        '
        If IntCount > 0 Then
            ' An unknown layout code leaves the function before the temp database is touched, so
            ' the return value stays 0.
            Select Case InintTargetMode
                Case 401
                    IntMaxColCounvet = 30       '列数
                Case 402
                    IntMaxColCounvet = 24       '列数
                Case 403
                    IntMaxColCounvet = 14       '列数
                Case 404
                    IntMaxColCounvet = 12       '列数
                Case Else
                    Exit Function
            End Select

            ' The column list is BarCode01, Note01 … BarCodeNN, NoteNN, with NN set by
            ' IntMaxColCounvet. The VALUES list built below must give exactly one barcode/note
            ' pair per column pair, in the same order.
            strBaseSql = "INSERT INTO TmpShohinBarCode45 "
            strBaseSql = strBaseSql & " (SortID"
            For IntRow = 1 To IntMaxColCounvet
                ' With 30 columns the list runs BarCode01, Note01 through BarCode30, Note30, 60
                ' columns after SortID.
                strBaseSql = strBaseSql & ", BarCode" & P_NumFormatVB(IntRow, "00") & ", Note" & P_NumFormatVB(IntRow, "00")
            Next IntRow
            strBaseSql = strBaseSql & ") "
            strBaseSql = strBaseSql & "values ("
            '
            WrkError = False
            ' WrkError is True only when this method opened the temp database itself. In that case
            ' it closes it again at the end. A connection the caller already had open is left
            ' open.
            If Not PubBlnOpenModeTemp1 Then
                If Not P_JetMdbOpenTempMdb1() Then
                    S_MsgBox("TEMP データベース OPEN エラー" & vbCrLf & "処理を継続できません。", "S", 1)
                    Exit Function
                Else
                    WrkError = True
                End If
            End If
            ' The table is emptied before inserting, so the label report only sees this run's
            ' barcodes.
            If Not P_JetTempMdb1TableDelete("TmpShohinBarCode45") Then        'MdbTempの指定テーブル削除
                S_MsgBox("TEMP TABLE DELETE エラー" & vbCrLf & "処理を継続できません。", "S", 1)
                If WrkError Then
                    S_JetMdbCloseTempMdb1()
                End If
            Else
                '
                IntTableCount = 0
                ' StrSql is 1-based like the barcode arrays. Slot 0 is never used, and the insert
                ' loop starts at 1.
                ReDim StrSql(IntTableCount)
                IntRow = 0
                WrkEnd = False
                ' IntRow walks the barcode list across records and is never reset inside a record.
                ' Once it passes IntCount, the rest of the last record is padded with empty
                ' strings.
                Do While Not WrkEnd
                    ' Trace for 65 barcodes at 30 columns: record 1 takes barcodes 1–30, record 2
                    ' takes 31–60, and record 3 takes 61–65 plus 25 empty pairs. IntRow is then
                    ' 90, at least 65, so the loop ends.
                    If IntRow >= IntCount Then
                        WrkEnd = True
                        Exit Do
                    Else
                        IntTableCount = IntTableCount + 1
                        ReDim Preserve StrSql(IntTableCount)
                        StrSql(IntTableCount) = strBaseSql
                        ' SortID is the record number 1, 2, 3 …, which keeps the label rows in
                        ' list order.
                        StrSql(IntTableCount) = StrSql(IntTableCount) & IntTableCount
                        '
                        For IntColSt = 1 To IntMaxColCounvet
                            IntRow = IntRow + 1
                            If IntRow > IntCount Then
                                StrSql(IntTableCount) = StrSql(IntTableCount) & ", ''"
                                StrSql(IntTableCount) = StrSql(IntTableCount) & ", ''"
                            Else
                                ' Single quotes are doubled so a barcode or note containing '
                                ' stays inside its SQL string literal.
                                StrSql(IntTableCount) = StrSql(IntTableCount) & ", '" & StrBarCode(IntRow).Replace("'", "''") & "' "
                                StrSql(IntTableCount) = StrSql(IntTableCount) & ", '" & StrNotes(IntRow).Replace("'", "''") & "' "
                            End If
                        Next IntColSt
                        '
                        StrSql(IntTableCount) = StrSql(IntTableCount) & ") "
                        '
                    End If
                Loop
                '
                For IntRow = 1 To StrSql.Length - 1
                    ' Each record is inserted in its own Try. A failed record shows its SQL and
                    ' the rest still run, and the returned count remains the full barcode count.
                    Try
                        Dim TblX As System.Data.OleDb.OleDbCommand
                        TblX = New System.Data.OleDb.OleDbCommand(StrSql(IntRow), PubCnectTemp1)
                        TblX.ExecuteNonQuery()
                        TblX.Dispose()
                        TblX.Dispose()
                    Catch ex As Exception
                        S_MsgBox(ex.Message.ToString & vbCrLf & "P_MakeTmpBarCode Error" & vbCrLf & StrSql(IntRow), "S", 1)
                    End Try
                Next IntRow
                '
                P_MakeTmpBarCode = IntCount
                ' Closes the temp database only if this call opened it.
                If WrkError Then
                    S_JetMdbCloseTempMdb1()
                End If
            End If

        End If


    End Function

    ''' <summary>
    ''' Writes the rows matched by the last F1 search to a tab-separated UTF-16 text file ("unicode"
    ''' is the little-endian UTF-16 encoding). It reuses the saved FROM, WHERE and ORDER BY parts,
    ''' so the export holds the same rows in the same order as the screen. Run F1 first, because
    ''' those parts are only set there. InIntGrp1Type 0 writes the raw Grp1 value; any other value
    ''' writes the name looked up for it. The return value is the number of data lines written; it
    ''' is 0 after a write error or when nothing matched.
    ''' </summary>
    Private Function P_PutCsvData(ByVal InStrPutFileName As String, ByVal InIntMode As Integer, ByVal InIntGrp1Type As Integer,
                                  ByVal InBlnPictureMode As Boolean, ByVal InStrPutPicDir As String) As Integer
        Dim IntGyo As Integer
        Dim IntCol As Integer
        Dim IntRow As Integer
        P_PutCsvData = 0
        '
        Dim PictureBlasePath As String
        ' Product kind 4 takes its images from the CarPrint8 picture folder; every other kind uses
        ' the sales picture folder.
        Select Case PubIntProductOfKind
            ' The picture base path is joined directly to each stored file name, so it needs its
            ' own trailing separator.
            Case 4
                PictureBlasePath = ComMjVariable.PubStrDataPathPicOfGoodsCP8
            Case Else
                PictureBlasePath = ComMjVariable.PubStrDataPathPicOfGoodsHan
        End Select
        '
        If Trim(InStrPutPicDir & "") <> "" Then
            ' A trailing backslash is added so the copy destination is folder plus file name.
            If P_GetStringRight(InStrPutPicDir, 1) <> "\" Then
                InStrPutPicDir = InStrPutPicDir & "\"
            End If
        End If
        '
        Dim StrTitle As String = "販売品マスタコード,分類１,分類２,品名,品名カナ,社内名称,備考,単価,原価,単位,最小販売数量,数量の小数桁,課税区分,単価原価の内税外税の別,在庫管理区分,一覧表示時の並び,画像1のファイル名,画像2のファイル名,画像3のファイル名,画像4のファイル名,画像5のファイル名,バーコード"
        ' Titles and fields are two parallel lists of 22 entries. The SELECT is built from the
        ' field list in this order, and the cases below depend on it: 1 is Grp1, 16–20 are
        ' PictureName1–5, and 21 is BarCode, the last one.
        Dim StrField As String = "IdKey,Grp1,Grp2,HINMEI,HINMEI_KANA,HINMEI_HIDE,HINMEI_NOTE,PRICE,GENKA,UNIT_NM,MIN_UNIT,MAX_SHOSU,KazeiKbn,TaxHoho,ZikoKanriKbn,SortId,PictureName1,PictureName2,PictureName3,PictureName4,PictureName5,BarCode"
        Dim StrArrTitle() As String = StrTitle.Split(CChar(","))
        Dim StrArrField() As String = StrField.Split(CChar(","))
        '
        Dim TblX As System.Data.OleDb.OleDbCommand
        Dim dr As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        '
        StrSql = "SELECT "
        ' This column list replaces the table.* of the on-screen query, so the export columns are
        ' fixed whatever the table holds.
        For IntGyo = 0 To UBound(StrArrField)
            If IntGyo = 0 Then
                StrSql = StrSql & " " & StrArrField(IntGyo)
            Else
                StrSql = StrSql & ", " & StrArrField(IntGyo)
            End If
        Next IntGyo
        StrSql = StrSql & Space(1)

        '
        Dim StrLine As String
        Dim IntRtn As Integer
        Dim IntPictureFileCount As Integer = 0
        Dim StrPictureFileFroms() As String = New String(IntPictureFileCount) {}
        Dim StrPictureFileTo() As String = New String(IntPictureFileCount) {}
        Dim StrBariTtyp As String
        ' The overwrite prompt runs only when InIntMode is 0. Any other mode overwrites an
        ' existing file without asking.
        If InIntMode = 0 Then
            ' Any answer from P_MsgYorN other than 0 stops the export before the file is opened.
            If Dir(InStrPutFileName, FileAttribute.Normal) <> "" Then
                IntRtn = P_MsgYorN(InStrPutFileName & " は既に存在しています。" & vbCrLf & "上書きしてよろしいですか？", 0, 1)
                If IntRtn <> 0 Then
                    S_MsgBox("処理を中止しました。", "I", 1)
                    Exit Function
                End If
            End If
        End If

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount
        ProgressBar1.Value = 0
        '
        IntRow = 0
        Dim OpenCsvData As IO.StreamWriter = Nothing
        Try
            OpenCsvData = New IO.StreamWriter(InStrPutFileName, False, System.Text.Encoding.GetEncoding("unicode"))
            ' Only the column list differs from the F1 query. FROM, WHERE and ORDER BY are the
            ' saved strings.
            TblX = New System.Data.OleDb.OleDbCommand(StrSql & ObjStrSqlNowFrm & ObjStrSqlNowWhr & ObjStrSqlNowOdr, PubCnDat)
            dr = TblX.ExecuteReader()
            IntGyo = 0
            Do Until Not dr.Read
                IntGyo = IntGyo + 1
                ' The title line is written when the first record arrives. If no record matches,
                ' the file is created but left empty.
                If IntGyo = 1 Then      'タイトル行
                    StrLine = ""
                    For IntCol = 0 To UBound(StrArrTitle)
                        If StrLine = "" Then
                            StrLine = P_GetForCsvSetStringTabSeparate(StrArrTitle(IntCol) & "")
                        Else
                            StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(StrArrTitle(IntCol) & "")
                        End If
                    Next IntCol
                    '
                    OpenCsvData.WriteLine(StrLine)
                End If
                StrLine = ""
                For IntCol = 0 To UBound(StrArrField)
                    Select Case IntCol
                        Case 1      'Grp1の場合
                            If InIntGrp1Type = 0 Then   '通常
                                StrLine = StrLine & P_GetForCsvSetStringTabSeparate(Trim(dr.Item(IntCol).ToString & "")) & vbTab
                            Else    ' Grp1を名称に置き換え
                                ' The Grp1 name, or the fixed "40" when the lookup returns
                                ' nothing, is written without P_GetForCsvSetStringTabSeparate,
                                ' unlike the other fields.
                                StrBariTtyp = P_GetTransTblMfGrp(1, 2, Trim(dr.Item(IntCol).ToString & ""))
                                If Trim(StrBariTtyp & "") = "" Then
                                    StrLine = StrLine & "40" & vbTab
                                Else
                                    StrLine = StrLine & StrBariTtyp & vbTab
                                End If
                            End If
                        ' An image name is written as a full path. Without copying, the path
                        ' points into the picture base folder. With copying, it points into the
                        ' chosen output folder, and the source/destination pair is queued for the
                        ' copy step below.
                        Case 16 To 20
                            ' An empty picture name writes an empty field, so the column count per
                            ' line does not change.
                            If Trim(dr.Item(IntCol).ToString & "") <> "" Then
                                If Not InBlnPictureMode Then       '画像転記ではない
                                    StrLine = StrLine & P_GetForCsvSetStringTabSeparate(PictureBlasePath & Trim(dr.Item(IntCol).ToString & "")) & vbTab
                                Else            '画像転送
                                    IntPictureFileCount = IntPictureFileCount + 1
                                    ReDim Preserve StrPictureFileFroms(IntPictureFileCount)
                                    ReDim Preserve StrPictureFileTo(IntPictureFileCount)
                                    ' Source and destination are queued as 1-based parallel
                                    ' arrays, one pair per non-empty picture name. An image used
                                    ' by several records is queued once per use.
                                    StrPictureFileFroms(IntPictureFileCount) = PictureBlasePath & Trim(dr.Item(IntCol).ToString & "")
                                    StrPictureFileTo(IntPictureFileCount) = InStrPutPicDir & Trim(dr.Item(IntCol).ToString & "")
                                    StrLine = StrLine & P_GetForCsvSetStringTabSeparate(StrPictureFileTo(IntPictureFileCount)) & vbTab
                                End If
                            Else
                                StrLine = StrLine & vbTab
                            End If
                        ' The last field gets no trailing tab, so every line has exactly one field
                        ' per title.
                        Case UBound(StrArrField)
                            StrLine = StrLine & P_GetForCsvSetStringTabSeparate(Trim(dr.Item(IntCol).ToString & ""))
                        Case Else
                            StrLine = StrLine & P_GetForCsvSetStringTabSeparate(Trim(dr.Item(IntCol).ToString & "")) & vbTab
                    End Select
                Next IntCol
                '
                OpenCsvData.WriteLine(StrLine)
                ' IntRow counts data lines written, without the title line, and becomes the return
                ' value.
                IntRow = IntRow + 1
            Loop

            OpenCsvData.Close()
            dr.Close()
            TblX.Dispose()
            '
        Catch ex As Exception
            ' Whatever was opened before the error is closed. The text file may then hold only the
            ' lines written before it.
            If OpenCsvData IsNot Nothing Then OpenCsvData.Close()
            If dr IsNot Nothing Then dr.Close()
            If TblX IsNot Nothing Then TblX.Dispose()
            S_MsgBox(ex.Message.ToString & vbCrLf & "P_PutCsvData 1 " & My.Application.Info.AssemblyName & " " & Me.Name, "S", 1)
            Exit Function
        End Try
        '
        Try
            '
            If InBlnPictureMode And UBound(StrPictureFileTo) > 0 Then
                ' Copying starts only after the text file is complete and closed, and the progress
                ' bar is reused to count copied images.
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = UBound(StrPictureFileTo)
                For IntGyo = 1 To UBound(StrPictureFileTo)
                    ' An existing destination is deleted first. A failed delete is reported, and
                    ' the copy is still tried with overwrite set.
                    If Dir(StrPictureFileTo(IntGyo), FileAttribute.Normal) <> "" Then
                        If Not P_FileDelete(StrPictureFileTo(IntGyo)) Then
                            S_MsgBox("設定済の旧ファイル削除に失敗しました。", "S", 1)
                        End If
                    End If
                    ' A failed copy is reported for that file only, and the loop moves on to the
                    ' next image.
                    If Not P_FileCopy(StrPictureFileFroms(IntGyo), StrPictureFileTo(IntGyo), True) Then
                        S_MsgBox("画像ファイルの設定に失敗しました。", "S", 1)
                    End If
                    ProgressBar1.Value = IntGyo
                Next IntGyo
            End If
            '
        Catch ex As Exception
            S_MsgBox(ex.Message.ToString & vbCrLf & "P_PutCsvData 2 " & My.Application.Info.AssemblyName & " " & Me.Name, "S", 1)
        End Try
        '
        ProgressBar1.Value = 0
        ' The success message and the return value depend only on the text lines written. Errors
        ' in the copy step do not change the count.
        If IntRow > 0 Then
            S_MsgBox(InStrPutFileName & vbCrLf & "に " & CStr(IntRow) & " 件データを出力しました。", "I", 1)
            P_PutCsvData = IntRow

        End If
    End Function
    ''' <summary>
    ''' Returns the chosen folder, or "" when the dialog is cancelled.
    ''' </summary>
    Private Function P_GetFolderName(ByVal InStrDefaultDir As String) As String
        P_GetFolderName = ""
        With FolderBrowserDialog1
            .Description = "出力先フォルダ指定"
            ' The dialog starts at the folder the caller passes in, and it may create a new folder
            ' for the images.
            .SelectedPath = InStrDefaultDir
            .ShowNewFolderButton = True
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                P_GetFolderName = .SelectedPath
            End If
        End With
    End Function

End Class
