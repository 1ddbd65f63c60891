' Lists stock movement rows from TblDtZaikoIdou in a FarPoint Spread grid. The rows can be
' filtered by movement kind, a required date range, two product groups, a product code and name
' fragments. From the list the user can export a tab-separated file, open a report form, or, in
' job mode 1, pass one row back to the caller. Load opens the data database when it is not already
' open, picks the product master table from the product kind, and fills the combos and function
' keys, then runs S_FormClear before S_SpdInit. F1 runs P_DataCheck, S_SpdInit and P_FormSet in
' that order, and P_FormSet stores the built SQL in ObjStrSqlNowView and the sort choice in
' ObjIntRbtnSort, which F7 and F8 reuse, so a display must come first. ObjIntNyuShukoKbn, the kind
' code read from CmbKubun, is shared state that decides hidden columns, CSV fields and the print
' rule.
Imports System.Drawing.Color
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO

''' <summary>
''' The form keeps its results in the grid and in the fields below. Closing it by F12, by a
''' selection or by the window always passes through FormClosed, which closes the database only when
''' this form opened it.
''' </summary>
Public Class ComFrmDtZaikoIdouLine
    '----------------------------------------------------------------------------
    '　機能：終了処理
    '　引数： なし
    '  戻値： なし
    '----------------------------------------------------------------------------
    Private Sub ComFrmDtZaikoIdouLine_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '-------------------------------
        '   DBのクローズ
        '-------------------------------
        If ObjBlnDbMyOpen = True Then
            '------------------------------------------
            '   DBのクローズ
            '------------------------------------------
            S_JetMdbCloseDataMdb()
        End If
        '----------------------------------
        '   位置・大きさを保存
        '----------------------------------
        Call P_PutFormSizeData(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, Me.Height, Me.Width)

        ' Dispose runs after two steps. The database is closed only when ObjBlnDbMyOpen shows Load
        ' opened it. Height and width are saved under a key built from the application title twice
        ' plus the form name, the same key Load passes to P_GetBeforeFormSizeData.
        Me.Dispose()

    End Sub

    '----------------------------------------------------------------------------
    '　機能：キーイベント
    '　引数： sender　：　イベント発生元
    '  　　： e        ：　イベントソースKeyEventArgs
    '  戻値： なし
    '----------------------------------------------------------------------------
    Private Sub ComFrmDtZaikoIdouLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Because Load sets KeyPreview, this handler receives keys before the focused control, so
        ' function keys work from any text box or combo. Each F-key is forwarded to CmdFkey_Click
        ' with its own button as sender only when that button is enabled, so keys whose buttons
        ' Load left disabled do nothing.
        Dim KeyCode As Short                '   キーコード
        Dim Shift As Short                  '   Shiftキー状態
        KeyCode = e.KeyCode
        Shift = e.KeyData \ &H10000

        Select Case KeyCode
            '??????????????????????????????????????????????????????????????????????
            '   SHIFTキーとCTRLキーのステータスで条件分け
            '??????????????????????????????????????????????????????????????????????
            Case System.Windows.Forms.Keys.ShiftKey  '   SHIFTキーが押された場合
            Case System.Windows.Forms.Keys.ControlKey   '   コントロールキーが押された場合
        End Select

        ' Only Ctrl on its own counts as a modifier here. Ctrl+F1 sets Shift to 1 and is ignored,
        ' while Shift+F1 or Alt+F1 leave Shift at 0 and still run F1.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            Shift = 1
        Else
            Shift = 0
        End If
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.F13 To System.Windows.Forms.Keys.F16
                    '-----------------------
                    '処理なし
                    '-----------------------
                Case System.Windows.Forms.Keys.Enter   '   ENTERキーが押された場合
                    ' Enter acts only when the grid has rows, the grid itself has focus and the
                    ' cursor is in the select button column 0; it then does what a click on that
                    ' row's button does. In the text boxes and combos, Enter is handled instead by
                    ' the KeyPress handler S_EnterKeyToNextControl.
                    If FpSpread1.ActiveSheet.RowCount <= 0 Then
                        Exit Sub
                    End If
                    If Me.ActiveControl.Name <> FpSpread1.Name Then
                        Exit Sub
                    End If
                    If FpSpread1.ActiveSheet.ActiveColumn.Index = 0 Then
                        If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            ' S_Selected closes the form in every job mode. In job mode 1 it first
                            ' fills PubStrTblArg001, or refuses kinds 3 and 503 without closing.
                            Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                        End If
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F1   '   F1キーが押された場合
                    If CmdFkey1.Enabled = True Then
                        ' The KeyEventArgs is passed on as the EventArgs argument. CmdFkey_Click
                        ' reads only the sender's name, so a key press and a mouse click take the
                        ' same path.
                        Call CmdFkey_Click(CmdFkey1, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F2   '   F2キーの場合
                    If CmdFkey2.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey2, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F3   '   F3キーの場合
                    If CmdFkey3.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey3, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F4   '   F4キーの場合
                    If CmdFkey4.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey4, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F5   '   F5キーの場合
                    If CmdFkey5.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey5, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F6  '   F6キーの場合
                    If CmdFkey6.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey6, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F7  '   F7キーの場合
                    If CmdFkey7.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey7, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F8   '   F8キーの場合
                    If CmdFkey8.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey8, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F9   '   F9キーの場合
                    If CmdFkey9.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey9, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F10  '   F10キーの場合
                    If CmdFkey10.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey10, e)
                    Else
                        ' Load never enables CmdFkey10, so with this code F10 always lands here
                        ' and sends Escape to the focused window instead. On Error Resume Next
                        ' keeps any exception from SendKeys away from the user, and GoTo 0
                        ' restores normal error handling right after.
                        On Error Resume Next
                        SendKeys.Send("{ESC}")
                        On Error GoTo 0
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F11   '   F11キーの場合
                    If CmdFkey11.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey11, e)
                    End If
                    Exit Sub
                Case System.Windows.Forms.Keys.F12  '   F12キーの場合
                    If CmdFkey12.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey12, e)
                    End If
                    Exit Sub
            End Select
        End If
    End Sub

#Region "構造体、列挙"
#Region "  Cls001"
    ''' <summary>
    ''' Column indexes of the grid, used by S_SpdInit for layout and by P_FormSet and S_Selected for
    ''' cell access. LastColumne (28) sets ColumnCount to 29, and the loops from 1 To 28 cover every
    ''' column except the button column 0, so a new column must go before LastColumne with those
    ''' bounds kept in step. Kubun holds the raw kind code used by the 3/503 checks. KubunView1 and
    ''' KubunView2 carry the same kind name in two places, one of which S_SpdInit hides.
    ''' </summary>
    Public Enum ObjSpd
        SEL_BTN = 0
        NyuShukoDay = 1
        KubunView1 = 2
        BlcNo = 3
        IdKey = 4
        IdKeyView = 5
        OutBlanchNo = 6
        OutSokoNo = 7
        OutSokoView = 8
        IdouSu = 9
        InBlanchNo = 10
        InSokoNo = 11
        KanryoYoteiDay = 12
        ShiiresakiCd = 13
        OrderNo = 14
        OrderBlcNo = 15
        ShireNo = 16
        ShireBlcNo = 17
        HenpinsakiCd = 18
        AiteView = 19
        ShireTanka = 20
        ShireKakaku = 21
        Notes = 22
        BlanchNo = 23
        SokoNo = 24
        CategoryId = 25
        KubunView2 = 26
        Kubun = 27
        LastColumne = 28
    End Enum
#End Region
#End Region

#Region "メンバー変数"
    Private ObjblnMyDbOpen As Boolean       '   MyDB
    Private ObjNowSqlString As String       '   現在表示工程のSQL
    ''' <summary>
    ''' Copied from PubIntCtrl001 in Load. Value 1 is the selection mode: it widens the button
    ''' column, enables F5 and lets S_Selected hand a row back.
    ''' </summary>
    Private ObjIntJobMode As Integer        '   ジョブモード
    ''' <summary>
    ''' After Load this is always 2 or 4. It becomes the CategoryId filter in P_FormSet and also
    ''' picks the window title suffix and the source of the group combos.
    ''' </summary>
    Private ObjIntTargetMode As Integer     '   対象モード      1:商品マスタ 2:販売商品マスタ 3:ロット 4:CP8DB
    ''' <summary>
    ''' Table name spliced into the SQL text for the product name columns, the group filters and the
    ''' join on IdKey.
    ''' </summary>
    Private ObjStrTargeMfShohin As String   '   対象モード      1:TblMfShohin 2:TblMfShohinHan
    ''' <summary>
    ''' Kind code from CmbKubun, with 0 meaning all kinds; S_SpdInit and P_FormSet both refresh it.
    ''' It drives the hidden columns, the WHERE filter, the CSV field set, the print rule and the
    ''' value passed to the report.
    ''' </summary>
    Private ObjIntNyuShukoKbn As Integer    '   入出庫区分
    ''' <summary>
    ''' Label of the searched period, built by P_FormSet and passed to the report through
    ''' PubStrArg1.
    ''' </summary>
    Private ObjStrDateRange As String       '   期間
    Private gc1 As GradientHeaderRenderer   '   列ヘッダのグラデーション
    Private gc2 As GradientHeaderRenderer   '   行ヘッダのグラデーション
    Private gc3 As GradientHeaderRenderer   '   行ヘッダのグラデーション
    Private lBorder1 As FarPoint.Win.LineBorder          '   列ヘッダのボーダー
    Private lBorder2 As FarPoint.Win.LineBorder          '   行ヘッダのボーダー
    Private lBorder3 As FarPoint.Win.LineBorder          '   行ヘッダのボーダー
    ''' <summary>
    ''' Minimum size, set to 800 by 600 in Load. Resize pushes the form back up to these values, and
    ''' P_GetBeforeFormSizeData also receives them.
    ''' </summary>
    Private ObjIntMinWidth As Integer       '   最小幅
    Private ObjIntMinHeigt As Integer       '   最小高さ
    ''' <summary>
    ''' True only when Load itself opened the data database. FormClosed closes it only in that case
    ''' and leaves alone a database opened by the caller.
    ''' </summary>
    Private ObjBlnDbMyOpen As Boolean       '   MyDB
    ''' <summary>
    ''' Copied from PubStrArg0 in Load, or "0000" when that is blank, so it is never an empty
    ''' string.
    ''' </summary>
    Private ObjStrEntryAreaKbn As String   '   _076
    ''' <summary>
    ''' Full SQL of the last display. P_PutCsvData runs it again and F8 hands it to the report.
    ''' </summary>
    Private ObjStrSqlNowView As String      '   現在表示工程のSQL
    ''' <summary>
    ''' Sort option (1 to 4) used by the last P_FormSet run. F7 and F8 compare it with the radio
    ''' buttons to make sure the stored query still matches what is on screen.
    ''' </summary>
    Private ObjIntRbtnSort As Integer       '   ラジオボタン値
#End Region

#Region "プロシージャ"

    '----------------------------------------------------------------------------
    '　機能：初期処理
    '　引数： なし
    '  戻値： なし
    '----------------------------------------------------------------------------
    Private Sub ComFrmDtZaikoIdouLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' KeyPreview routes key presses to ComFrmDtZaikoIdouLine_KeyDown before the focused
        ' control, which the whole function key scheme depends on.
        Me.KeyPreview = True                                    '   KeyPreview
        '------------------------------------
        '   位置
        '------------------------------------
        Me.StartPosition = FormStartPosition.CenterScreen        '   画面中央

        ' Cleared first so that an early exit on open failure leaves FormClosed with no database
        ' to close.
        ObjBlnDbMyOpen = False

        '-------------------------------
        '   MyDBのオープンでない場合
        '-------------------------------
        If ComMjOLE.PubBlnOpenModeData = False Then
            '-----------------------------------
            '   DBのオープン
            '-------------------------------
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                ' On a failed open the form closes at once and Exit Sub stops the rest of Load.
                ' Because the flag is still False, FormClosed does not try to close the database.
                Call S_MsgBox("データベースOPENエラー" & ControlChars.NewLine & "処理を中止します。", "S", 1)
                Me.Close()
                Exit Sub
            End If
            '-------------------------------
            '   DBオープンフラグ
            '-------------------------------
            ObjBlnDbMyOpen = True
        End If
        '-------------------------------
        '   ジョブモード
        '-------------------------------
        ObjIntJobMode = PubIntCtrl001
        '-------------------------------
        '   対象モード
        '-------------------------------
        Select Case Trim(PubIntProductOfKind & Space(1))
            ' The integer becomes text by adding a space and trimming, so 4 becomes "4 " and then
            ' "4". Kind 4 reads TblMfShohin and kind 2 reads TblMfShohinHan. Every other value
            ' falls back to mode 2 with TblMfShohinHan, so ObjIntTargetMode ends as 2 or 4.
            Case "4"
                '   CP
                ObjIntTargetMode = PubIntProductOfKind  '   商品区分
                ObjStrTargeMfShohin = "TblMfShohin"
            Case "2"
                '   販売
                ObjIntTargetMode = PubIntProductOfKind  '   商品区分
                ObjStrTargeMfShohin = "TblMfShohinHan"
            Case Else
                '   HHK
                ObjIntTargetMode = 2                            '   商品区分
                ObjStrTargeMfShohin = "TblMfShohinHan"
        End Select

        '---------------------------------------------
        '   幅、高さ初期値（最小値）をメンバー変数に
        '   代入します。
        '---------------------------------------------
        ObjIntMinWidth = 800
        ' These minimums are applied before the saved size is restored, so a first run starts at
        ' 800 by 600.
        ObjIntMinHeigt = 600

        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt

        '-----------------------------
        '   大きさ　位置
        '-----------------------------
        On Error Resume Next
        ' P_GetBeforeFormSizeData gets the minimums plus the form's Height and Width, under the
        ' same key FormClosed writes. On Error Resume Next covers this call, the maximize check
        ' and S_MoveFormCenter, so a failure in any of them keeps the current size and position
        ' instead of stopping Load.
        Call P_GetBeforeFormSizeData(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width)
        '-------------------------------------------------------------
        '   前回値が無い場合、フォームを最大化にする
        '-------------------------------------------------------------
        If Me.Width = 0 Or Me.Height = 0 Then
            ' A zero width or height left by the call above makes the form open maximized.
            Me.WindowState = FormWindowState.Maximized
        End If
        Call S_MoveFormCenter(Me)
        On Error GoTo 0

        '-------------------------------
        '   ボタン変数
        '-------------------------------
        Dim ObjFunctionKey(11) As System.Windows.Forms.Button
        ' The array lets the loop below reset all twelve buttons; Resize builds the same array for
        ' its layout.
        ObjFunctionKey(0) = CmdFkey1
        ObjFunctionKey(1) = CmdFkey2
        ObjFunctionKey(2) = CmdFkey3
        ObjFunctionKey(3) = CmdFkey4
        ObjFunctionKey(4) = CmdFkey5
        ObjFunctionKey(5) = CmdFkey6
        ObjFunctionKey(6) = CmdFkey7
        ObjFunctionKey(7) = CmdFkey8
        ObjFunctionKey(8) = CmdFkey9
        ObjFunctionKey(9) = CmdFkey10
        ObjFunctionKey(10) = CmdFkey11
        ObjFunctionKey(11) = CmdFkey12
        '-------------------------------
        '   使用不可
        '-------------------------------
        Dim I As Short
        ' Every button starts blank, out of the tab order and disabled. Only F1, F3, F7, F8, F12
        ' and, in job mode 1, F5 are turned back on below, and KeyDown checks Enabled, so the
        ' other keys stay inactive.
        For I = 0 To ObjFunctionKey.Length - 1
            ObjFunctionKey(I).Text = ""
            ObjFunctionKey(I).TabStop = False
            ObjFunctionKey(I).Enabled = False
        Next I
        '-------------------------------
        '   表示
        '-------------------------------
        CmdFkey1.Text = "F1:表示"
        CmdFkey1.Enabled = True
        ToolTip1.SetToolTip(CmdFkey1, "F1:表示　抽出条件で画面にデータを表示します。")
        '-------------------------------
        '   クリア
        '-------------------------------
        CmdFkey3.Text = "F3:ｸﾘｱ"
        CmdFkey3.Enabled = True
        ToolTip1.SetToolTip(CmdFkey3, "F3:ｸﾘｱ　抽出条件を全てクリアして初期化します。")
        '-------------------------------
        '   選択
        '-------------------------------
        If ObjIntJobMode = 1 Then
            CmdFkey5.Text = "F5:" & "選択"
            CmdFkey5.Enabled = True
        End If
        ToolTip1.SetToolTip(CmdFkey5, "F5:選択　カーソルがある行のデータを選択します。")
        '-------------------------------
        '   CSV出力
        '-------------------------------
        CmdFkey7.Text = "F7:CSV出力"
        CmdFkey7.Enabled = True
        ToolTip1.SetToolTip(CmdFkey7, "F7:CSV出力　表示しているデータをテキストファイル(CSV形式)で出力します。")
        '-------------------------------
        '   印刷
        '-------------------------------
        CmdFkey8.Text = "F8:印刷"
        CmdFkey8.Enabled = True
        ToolTip1.SetToolTip(CmdFkey8, "F8:印刷　表示しているデータを印刷します。")
        '-------------------------------
        '   F12
        '-------------------------------
        CmdFkey12.Text = "F12:戻る"
        CmdFkey12.Enabled = True

        Dim ObjSokoName As String
        ' A blank PubStrArg0 gives "0000". The value is copied here before F8 reuses PubStrArg0
        ' for the SQL text. S_SpdInit reads its first character with Substring(0, 1), which needs
        ' the non-empty string this guarantees.
        If Trim(PubStrArg0 & Space(1)) = "" Then
            ObjSokoName = "0000"
        Else
            ObjSokoName = PubStrArg0
        End If
        ObjStrEntryAreaKbn = ObjSokoName

        ' The title is the version text, then the list name, then "(CP8DB)" for mode 4 or "(HHK)"
        ' otherwise. Mode 2 also gets "販売管理" appended further down.
        Me.Text = P_GetVersion(0)
        Me.Text = Me.Text & " " & "在庫移動データ一覧"
        Select Case ObjIntTargetMode
            Case 4
                Me.Text = Me.Text & " " & "(CP8DB)"
            Case Else
                Me.Text = Me.Text & " " & "(HHK)"
        End Select

        '-------------------------------
        '   ステータスバー
        '-------------------------------
        lblInfo.Text = ""

        '-------------------------------
        '   タブインデックス
        '-------------------------------
        Dim I_TabIndex As Integer = 0
        ' Tab order follows the screen: sort group and its four radios, the two dates, kind, the
        ' two groups, code, the two names, and finally the kana field.
        GrpSort.TabIndex = I_TabIndex : I_TabIndex += 1
        RbtnSort1Day.TabIndex = I_TabIndex : I_TabIndex += 1
        RbtnSort2Kubun.TabIndex = I_TabIndex : I_TabIndex += 1
        RbtnSort3NameDay.TabIndex = I_TabIndex : I_TabIndex += 1
        RbtnSort4NameKubun.TabIndex = I_TabIndex : I_TabIndex += 1
        txtNyuShukoDaySta.TabIndex = I_TabIndex : I_TabIndex += 1
        txtNyuShukoDayEnd.TabIndex = I_TabIndex : I_TabIndex += 1
        CmbKubun.TabIndex = I_TabIndex : I_TabIndex += 1
        CmbGrp1.TabIndex = I_TabIndex : I_TabIndex += 1
        CmbGrp2.TabIndex = I_TabIndex : I_TabIndex += 1
        txtSelIndex.TabIndex = I_TabIndex : I_TabIndex += 1
        txtSelStringNm1.TabIndex = I_TabIndex : I_TabIndex += 1
        txtSelStringNm2.TabIndex = I_TabIndex : I_TabIndex += 1
        txtSelStringKana.TabIndex = I_TabIndex

        ToolTip1.SetToolTip(RbtnSort1Day, "入出庫日(降順)、販売品名、入出庫区分(ALL時に有効)の順に一覧表示します。")
        ToolTip1.SetToolTip(RbtnSort2Kubun, "入出庫区分(ALL時に有効)、入出庫日(降順)、販売品名の順に一覧表示します。")
        ToolTip1.SetToolTip(RbtnSort3NameDay, "販売品名、入出庫日(降順)、入出庫区分(ALL時に有効)の順に一覧表示します。")
        ToolTip1.SetToolTip(RbtnSort4NameKubun, "販売品名、入出庫区分(ALL時に有効)、入出庫日(降順)の順に一覧表示します。")

        '-------------------------------
        '   対象モード
        '-------------------------------
        Select Case ObjIntTargetMode
            ' The group combos are filled from different helpers depending on the mode. In both
            ' cases P_FormSet treats index 0 as no filter, and S_FormClear selects it.
            Case 4
                Call S_SetComboBox_TblMfGrp(CmbGrp1, 1, 1, 0)     '    コンボテーブル作成&セット
                Call S_SetComboBox_TblMfGrp(CmbGrp2, 2, 1, 0)     '    コンボテーブル作成&セット
            Case Else
                Me.Text = Me.Text & " " & "販売管理"
                Call S_SetComboBox_TblMfCarEtc(CmbGrp1, 200, 5, 0, 0, ComboBoxStyle.DropDownList)        '   コンボテーブル作成&セット
                Call S_SetComboBox_TblMfCarEtc(CmbGrp2, 201, 5, 0, 0, ComboBoxStyle.DropDownList)        '   コンボテーブル作成&セット
        End Select
        ' The kind combo must be filled before S_FormClear selects index 0 and S_SpdInit reads its
        ' text.
        Call S_SetComboBox_TblMfZaikoNyuShuKbn(CmbKubun, 1, 1)        '   コンボテーブル作成&セット

        '-------------------------------------
        '   重要!! Putでは、F1〜など取得できない
        '-------------------------------------
        Dim im As FarPoint.Win.Spread.InputMap

        ' These bindings apply while the grid or one of its children has focus. F1 to F4 and F6 to
        ' F12 are mapped to no action, so the grid leaves them to the form's KeyDown instead of
        ' using them itself. F5 is not in the list, so any grid binding for F5 stays in effect.
        im = Me.FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        im.Put(New Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        im.Put(New Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

        '-------------------------------
        '   Spread初期処理
        '-------------------------------
        Call S_FormClear()
        Call S_SpdInit()
    End Sub

    '----------------------------------------------------------------------------
    '　機能：サイズ変更
    '　引数： なし
    '  戻値： なし
    '----------------------------------------------------------------------------
    Private Sub ComFrmDtZaikoIdouLine_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        '------------------------------------------------------
        '   最小サイズより小さくならないように補正を掛ける
        '------------------------------------------------------
        If Me.Width < ObjIntMinWidth Then
            ' Setting Width inside this handler raises Resize again. The second pass finds the
            ' size in range and repeats the same layout.
            Me.Width = ObjIntMinWidth       '   幅
        End If
        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt        '   高さ
        End If

        '--------------------------------
        '   Spdの大きさをフォームの大きさに
        '   合わせる
        '--------------------------------
        FpSpread1.Height = Me.Height - 210
        ' The grid is 210 pixels shorter and 30 narrower than the form, which leaves room for the
        ' progress bar and the button panel placed below it.
        FpSpread1.Width = Me.Width - 30
        '------------------------------------------
        '   プログレスチェックバーをSpdに合わせる
        '------------------------------------------
        ProgressBar1.Top = FpSpread1.Top + FpSpread1.Height + 2
        ' The bar sits 2 pixels below the grid and has the same width as the grid.
        ProgressBar1.Width = Me.Width - 30
        '------------------------------------
        '   パネルの高さ、左と幅をフォームサイズに
        '   合わせる
        '------------------------------------
        Panel1.Height = 33
        Panel1.Left = 2
        ' The panel spans the form less 14 pixels, starting 2 pixels from the left edge.
        Panel1.Width = Me.Width - 14
        '--------------------------------
        '   パネルのTopをフォームの
        '   大きさにあわせる。
        '--------------------------------
        Panel1.Top = Me.Height - 80
        '------------------------------------
        '   ボタン群の大きさ、位置をパネルに合わせる
        '------------------------------------
        Dim N As Integer
        Dim ObjFunctionKey(11) As System.Windows.Forms.Button
        ObjFunctionKey(0) = CmdFkey1
        ObjFunctionKey(1) = CmdFkey2
        ObjFunctionKey(2) = CmdFkey3
        ObjFunctionKey(3) = CmdFkey4
        ObjFunctionKey(4) = CmdFkey5
        ObjFunctionKey(5) = CmdFkey6
        ObjFunctionKey(6) = CmdFkey7
        ObjFunctionKey(7) = CmdFkey8
        ObjFunctionKey(8) = CmdFkey9
        ObjFunctionKey(9) = CmdFkey10
        ObjFunctionKey(10) = CmdFkey11
        ObjFunctionKey(11) = CmdFkey12
        '   幅
        Dim ObjWidth As Integer
        ' The twelve buttons share the panel width minus 65 pixels: a 5-pixel left margin plus
        ' eleven 5-pixel gaps uses 60, leaving 5 spare. With a 786-wide panel each button is 60
        ' wide.
        ObjWidth = Int((Panel1.Width - 65) / 12)
        ObjFunctionKey(0).Left = 5
        ObjFunctionKey(0).Top = 5
        ObjFunctionKey(0).Width = ObjWidth
        ObjFunctionKey(0).Height = 20
        ObjFunctionKey(0).TabStop = False
        '   Left
        For N = 0 To ObjFunctionKey.Length - 2
            ObjFunctionKey(N + 1).Left = ObjFunctionKey(N).Left + ObjFunctionKey(N).Width + 5
            ObjFunctionKey(N + 1).Top = ObjFunctionKey(N).Top
            ObjFunctionKey(N + 1).Width = ObjFunctionKey(N).Width
            ObjFunctionKey(N + 1).Height = ObjFunctionKey(N).Height
        Next N

    End Sub

    '----------------------------------------------------------------------------
    '　機能：ボタンクリック
    '　引数： sender     ：イベント発生元
    '         e          ：イベント引数
    '　戻値： なし
    '----------------------------------------------------------------------------
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, _
                                                                                          CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        Dim objctl As Button            '   ボタンコントロール
        Dim result As DialogResult
        Dim strFilePath As String
        Dim EnvDefaultDir As String     '   デフォルトディレクトリ

        '-------------------------------
        '   ボタンの名前
        '-------------------------------
        objctl = CType(sender, Button)
        ' KeyDown calls this with the matching button as sender, so clicks and keys are dispatched
        ' here by button name. F2, F4, F6, F9, F10 and F11 have no branch.
        Select Case objctl.Name
            '-------------------------------
            '   表示
            '-------------------------------
            Case CmdFkey1.Name

                'データチェック
                If P_DataCheck() = False Then
                    ' P_DataCheck has already reported the problem and focused the field. The grid
                    ' keeps its earlier rows because S_SpdInit has not run yet.
                    Exit Sub
                End If
                '-------------------------------
                '   処理中にカーソルを”待機”にする
                '-------------------------------
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                '-------------------------------
                '   Spread初期処理
                '-------------------------------
                Call S_SpdInit()

                '-------------------------------
                '   Spread表示
                '-------------------------------
                If P_FormSet() = False Then
                    Call S_MsgBox("表示失敗", "S", 1)
                End If

                ' After a declined large result, P_FormSet returns True with the grid left empty
                ' by S_SpdInit, so the label then reads 0 件表示中. Focus moves to the grid only when
                ' rows were loaded.
                If FpSpread1.ActiveSheet.RowCount > 0 Then
                    FpSpread1.Focus()
                End If
                lblInfo.Text = CStr(FpSpread1.ActiveSheet.RowCount) & " " & "件表示中"

                ' The bar is reset once loading is finished.
                ProgressBar1.Value = 0
                '-------------------------------
                '   処理が終わりカーソルを元にもどす
                '-------------------------------
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

                '-------------------------------
                '   クリア
                '-------------------------------
            Case CmdFkey3.Name
                ' Only the filter fields are reset. The grid rows, ObjStrSqlNowView and
                ' ObjIntRbtnSort are kept from the last display.
                Call S_FormClear()
                '-------------------------------
                '   選択
                '-------------------------------
            Case CmdFkey5.Name
                ' F5 is enabled only in job mode 1, and it needs rows and an active row.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If
                '------------------------------
                '   選択処理
                '------------------------------
                If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                    ' Kinds 3 and 503 are refused through the hidden Kubun column before
                    ' S_Selected runs; S_Selected repeats the same check for the Enter key and the
                    ' button column.
                    If Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex(), ObjSpd.Kubun).Value) = "3" Or _
                       Trim(FpSpread1.ActiveSheet.Cells(FpSpread1.ActiveSheet.ActiveRowIndex(), ObjSpd.Kubun).Value) = "503" Then
                        Call S_MsgBox("販売出庫、販売返品入庫は選択できません。", "S", 1)
                        Exit Sub
                    End If
                    '-------------------------------
                    '   選択へ
                    '-------------------------------
                    Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                End If
                '-------------------------------
                '   CSV出力
                '-------------------------------
            Case CmdFkey7.Name
                ' F7 needs rows, and the checked radio must equal ObjIntRbtnSort from the last
                ' display. For example, after displaying with sort 1 and then checking sort 3,
                ' ObjIntRbtnSort is 1, not 3, so the export stops and asks for F1 first.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If
                If RbtnSort1Day.Checked = True Then
                    If ObjIntRbtnSort <> 1 Then
                        Call S_MsgBox("並びを変更した場合は " & ControlChars.NewLine & "[" & CmdFkey1.Text & "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                ElseIf RbtnSort2Kubun.Checked = True Then
                    If ObjIntRbtnSort <> 2 Then
                        Call S_MsgBox("並びを変更した場合は " & ControlChars.NewLine & "[" & CmdFkey1.Text & "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                ElseIf RbtnSort3NameDay.Checked = True Then
                    If ObjIntRbtnSort <> 3 Then
                        Call S_MsgBox("並びを変更した場合は " & ControlChars.NewLine & "[" & CmdFkey1.Text & "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                Else
                    If ObjIntRbtnSort <> 4 Then
                        Call S_MsgBox("並びを変更した場合は " & ControlChars.NewLine & "[" & CmdFkey1.Text & "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                End If


                '-------------------------------
                '   環境イニファイデフォルトディレクトリ取得
                '-------------------------------
                EnvDefaultDir = P_IniRead(PubStrCurrentPath & "Environ.ini", My.Application.Info.Title, Me.Name & "-1", "")
                '-------------------------------
                '   ファイル出力
                '-------------------------------

                With SaveFileDialog1
                    .Title = "名前を付けてテキストファイル保存"
                    .CheckPathExists = False
                    .CheckFileExists = False
                    .AddExtension = True
                    .Filter = "テキストファイル(*.CSV)|*.CSV"
                    .FileName = ""
                    If Trim(EnvDefaultDir & "") <> "" Then
                        .InitialDirectory = EnvDefaultDir
                    Else
                        ' With no stored folder, the dialog starts in the user's Personal
                        ' (documents) folder.
                        .InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                    End If
                End With

                result = SaveFileDialog1.ShowDialog()

                '　ダイアログボックスの戻り値を確認し、分岐する
                If result = System.Windows.Forms.DialogResult.OK Then     '　「保存」ボタンがクリック
                    '-------------------------------
                    '   処理中にカーソルを”待機”にする
                    '-------------------------------
                    System.Windows.Forms.Application.DoEvents()
                    ' DoEvents lets pending window messages, such as repainting the area the
                    ' dialog covered, run before the export holds the UI thread.
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                    strFilePath = SaveFileDialog1.FileName

                    '   出力処理
                    If P_PutCsvData(Trim(strFilePath & Space(1)), 1) = 0 Then
                        ' Mode 1 makes P_PutCsvData skip its own file existence check. It returns
                        ' 0 when no record was written, and this message reports that case.
                        Call S_MsgBox("０件出力しました。", "I", 1)
                    End If
                    '-----------------------
                    '   環境イニファイ保存
                    '-----------------------
                    Call P_PutEnvIniFIleDefaultDir(P_GetFileDir(strFilePath), My.Application.Info.Title, Me.Name & "-1")
                End If
                ' The bar is reset whether the dialog was saved or cancelled.
                ProgressBar1.Value = 0

                '-------------------------------
                '   印刷
                '-------------------------------
            Case CmdFkey8.Name
                If FpSpread1.ActiveSheet.RowCount > 0 Then
                    ' When the displayed kind is ALL (code 0), printing is allowed only if the last
                    ' display used sort 2 (kind first).
                    If ObjIntNyuShukoKbn = 0 AndAlso ObjIntRbtnSort <> 2 Then
                        Call S_MsgBox("印刷は並びを「" & RbtnSort2Kubun.Text & "」にして " & ControlChars.NewLine & "[" & CmdFkey1.Text & "]を押下し一覧表示してから行って下さい。", "S", 1)
                        Exit Sub
                    End If
                    ' The report form receives the stored SQL, the kind code and the period label
                    ' through these shared variables. PubStrArg0 is overwritten here, but Load has
                    ' already copied its earlier value into ObjStrEntryAreaKbn.
                    PubStrArg0 = ObjStrSqlNowView
                    PubIntArg0 = ObjIntNyuShukoKbn
                    PubStrArg1 = ObjStrDateRange & ""

                    '-------------------------------
                    '   画面表示
                    '-------------------------------
                    ComRptDtZaikoIdouLineFrm.ShowInTaskbar = False
                    ' ShowDialog blocks until the report form closes; with no rows in the grid, F8
                    ' does nothing at all.
                    ComRptDtZaikoIdouLineFrm.ShowDialog()
                End If

                '-------------------------------
                '   終了
                '-------------------------------
            Case CmdFkey12.Name
                ' Closing raises FormClosed, which saves the size and closes the database when
                ' this form opened it.
                Me.Close()
        End Select

    End Sub

    '----------------------------------------------------------------------------
    '　機能：テキストが選択された場合のイベント
    '　引数：sender    コントロール
    '　  　：e         引数
    '  戻値：なし
    '----------------------------------------------------------------------------
    Private Sub txtImeControlGotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbKubun.GotFocus, CmbGrp1.GotFocus, CmbGrp2.GotFocus, txtNyuShukoDaySta.GotFocus, txtNyuShukoDayEnd.GotFocus, _
                                                                                                            txtSelIndex.GotFocus, txtSelStringNm1.GotFocus, txtSelStringNm2.GotFocus, txtSelStringKana.GotFocus
        ' The IME mode is chosen on focus, per control. The two date fields and the code field
        ' disable the IME, the two name fields use Hiragana, the kana field uses Katakana, and the
        ' three combos disable it. The control is recognised by its runtime type name, so only
        ' controls whose exact type is TextBox or ComboBox are handled.
        Dim cmbctl As ComboBox                  '   コンボボックスオブジェクト
        Dim txtctl As TextBox           '   テキストボックスオブジェクト

        '   コントロールの型で分岐
        If sender.GetType().Name.ToString() = "TextBox" Then
            '   テキストボックスの場合
            txtctl = CType(sender, TextBox)
            Select Case txtctl.Name
                '   テキストボックスの種類分岐
                Case txtNyuShukoDaySta.Name, txtNyuShukoDayEnd.Name, txtSelIndex.Name
                    txtctl.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Exit Sub
                Case txtSelStringNm1.Name, txtSelStringNm2.Name
                    txtctl.ImeMode = System.Windows.Forms.ImeMode.Hiragana       '   ひらがな
                Case txtSelStringKana.Name
                    '------------------------
                    'フリガナはカタカナ
                    '------------------------
                    txtctl.ImeMode = System.Windows.Forms.ImeMode.Katakana       '   カタカナ
                Case Else
                    txtctl.ImeMode = System.Windows.Forms.ImeMode.Off       '   OFF
            End Select
        ElseIf sender.GetType().Name.ToString() = "ComboBox" Then
            '   コンボボックスの場合
            cmbctl = CType(sender, ComboBox)
            Select Case cmbctl.Name
                '   コンボボックスの種類分岐
                Case CmbKubun.Name, CmbGrp1.Name, CmbGrp2.Name
                    cmbctl.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Exit Sub
                Case Else
                    cmbctl.ImeMode = System.Windows.Forms.ImeMode.Off       '   OFF
            End Select
        End If
    End Sub

    '----------------------------------------------------------------------------
    '　機能：テキストでENTERキーを押したら、TABキーを押した動作をする
    '　引数： なし
    '　戻値： なし
    '----------------------------------------------------------------------------
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelIndex.KeyPress, txtSelStringKana.KeyPress, txtSelStringNm1.KeyPress, txtSelStringNm2.KeyPress, CmbKubun.KeyPress, _
                                                                                                                                CmbGrp1.KeyPress, CmbGrp2.KeyPress, RbtnSort1Day.KeyPress, RbtnSort2Kubun.KeyPress, RbtnSort3NameDay.KeyPress, RbtnSort4NameKubun.KeyPress, txtNyuShukoDaySta.KeyPress, txtNyuShukoDayEnd.KeyPress
        ' Enter (character 13) moves focus to the next tab-stop control: forward, into nested
        ' controls, and wrapping after the last one. The function buttons all have TabStop set to
        ' False, so they are skipped.
        If e.KeyChar = ChrW(13) Then
            '   TABキーを押した時と同様の動作をする
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            '   Beep音をならないようにする
            e.Handled = True
        End If
    End Sub
    '----------------------------------------------------------------------------
    '　機能：テキストが選択された場合のイベント
    '　引数：sender    コントロール
    '　  　：e         引数
    '  戻値：なし
    '----------------------------------------------------------------------------
    Private Sub S_SelectAllEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGrp1.Enter, CmbGrp2.Enter, txtNyuShukoDaySta.Enter, txtNyuShukoDayEnd.Enter, txtSelIndex.Enter, _
                                                                                                              txtSelStringNm1.Enter, txtSelStringNm2.Enter, txtSelStringKana.Enter, CmbKubun.Enter
        ' Selects the whole content when a field is entered, so typing replaces the old value. The
        ' same runtime type-name test as the IME handler decides which cast to use.
        Dim cmbctl As ComboBox                  '   コンボボックスオブジェクト
        Dim txtctl As TextBox           '   テキストボックスオブジェクト


        '   コントロールの型で分岐
        If sender.GetType().Name.ToString() = "TextBox" Then
            '   テキストボックスの場合
            txtctl = CType(sender, TextBox)
            '   すべて選択
            txtctl.SelectAll()
            Exit Sub
        ElseIf sender.GetType().Name.ToString() = "ComboBox" Then
            '   コンボボックスの場合
            cmbctl = CType(sender, ComboBox)

            '   すべて選択
            cmbctl.SelectAll()
            Exit Sub
        End If
    End Sub

    '----------------------------------------------------------------------------
    '　機能：コントロールへ離れる場合のイベント
    '　引数：sender    コントロール
    '    　：e        引数
    '  戻値：なし
    '----------------------------------------------------------------------------
    Private Sub S_ControlLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbGrp1.Leave, CmbGrp2.Leave, txtNyuShukoDaySta.Leave, txtNyuShukoDayEnd.Leave, _
                                                                                            txtSelIndex.Leave, txtSelStringNm1.Leave, txtSelStringNm2.Leave, txtSelStringKana.Leave, CmbKubun.Leave
        Dim cmbctl As ComboBox                  '   コンボボックスオブジェクト
        Dim txtctl As TextBox           '   テキストボックスオブジェクト


        '   コントロールの型で分岐
        If sender.GetType().Name.ToString() = "TextBox" Then
            '   テキストボックスの場合
            txtctl = CType(sender, TextBox)
            Select Case txtctl.Name
                ' Leaving a date field rewrites its text through P_DateFormat2 with argument 0,
                ' the same call P_DataCheck uses when comparing the two dates.
                Case txtNyuShukoDaySta.Name, txtNyuShukoDayEnd.Name
                    txtctl.Text = P_DateFormat2(txtctl.Text, 0) '   年月日
            End Select
        ElseIf sender.GetType().Name.ToString() = "ComboBox" Then
            '   コンボボックスの場合
            cmbctl = CType(sender, ComboBox)

            Select Case cmbctl.Name
                Case CmbKubun.Name
            End Select
        End If
    End Sub

    '----------------------------------------------------------------------------
    '　機能：選択ボタンクリック
    '　引数：sender    コントロール
    '    　：e        引数
    '  戻値：なし
    '----------------------------------------------------------------------------
    Private Sub FpSpread1_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        ' Column 0 holds the select buttons. P_FormSet locks that cell for kinds 3 and 503, and
        ' S_Selected checks the kind again in job mode 1.
        If e.Column = 0 Then
            If e.Row >= 0 Then
                Call S_Selected(e.Row)
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    '　機能：Sprの初期化
    '　引数：なし
    '　戻値：なし
    '----------------------------------------------------------------------------
    Private Sub S_SpdInit()
        '   販売管理必須
        ObjIntNyuShukoKbn = ComMjComboBox.P_GetCodeFrmComboBox9(CmbKubun.Text)

        ' Rebuilds the whole layout on every call: ColumnCount from the enum, zero rows, widths,
        ' headers, styles and cell types, then the kind-specific hiding. F1 calls it before
        ' P_FormSet, so the old rows are dropped and the layout follows the kind selected at that
        ' moment.
        FpSpread1.ActiveSheet.ColumnCount = ObjSpd.LastColumne + 1
        FpSpread1.ActiveSheet.RowCount = 0

        ' The button column is 40 wide in job mode 1 and 0 wide, and so hidden, in any other mode.
        If ObjIntJobMode = 1 Then
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SEL_BTN, 40)
        Else
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SEL_BTN, 0)
        End If
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BlcNo, 30)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyuShukoDay, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KubunView1, 100)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKey, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKeyView, 200)
        ' Width 0 marks a column as hidden: the Visible loop at the end turns off every zero-width
        ' column from 1 to 28. Hidden columns such as BlanchNo, SokoNo, CategoryId and Kubun still
        ' hold values that S_Selected reads.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OutBlanchNo, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OutSokoNo, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OutSokoView, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdouSu, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.InBlanchNo, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.InSokoNo, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KanryoYoteiDay, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShiiresakiCd, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OrderNo, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OrderBlcNo, 20)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShireNo, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShireBlcNo, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HenpinsakiCd, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.AiteView, 200)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShireTanka, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShireKakaku, 80)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Notes, 200)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BlanchNo, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SokoNo, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CategoryId, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KubunView2, 100)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Kubun, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.LastColumne, 0)

        If ObjStrEntryAreaKbn.Substring(0, 1) = "0" Then
        End If
        ' Alternating rows are tinted light cyan.
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        ' Automatic header letters are blanked, so only the texts set below appear in the header.
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = HeaderAutoText.Blank

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.SEL_BTN).Text = "選択"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BlcNo).Text = "B"  '   Ｂ
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NyuShukoDay).Text = "移動日"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KubunView1).Text = "入出区分"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdKey).Text = "品CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdKeyView).Text = "品　名"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OutBlanchNo).Text = "元店"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OutSokoNo).Text = "元倉"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OutSokoView).Text = "出庫元倉庫"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdouSu).Text = "数量"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.InBlanchNo).Text = "宛店"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.InSokoNo).Text = "宛倉"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KanryoYoteiDay).Text = "完了予定日"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShiiresakiCd).Text = "仕入CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OrderNo).Text = "販売CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OrderBlcNo).Text = "販B"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShireNo).Text = "仕伝票CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShireBlcNo).Text = "伝B"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HenpinsakiCd).Text = "返品先CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.AiteView).Text = "相手方名"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShireTanka).Text = "単価"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShireKakaku).Text = "金額"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Notes).Text = "備　考"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KubunView2).Text = "入出庫区分"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Kubun).Text = ""

        ' A named style "StyleData", based on "DataAreaDefault" with a 9-point font, becomes the
        ' parent of the sheet's default style, so data cells inherit that font.
        Dim stylData As New NamedStyle("StyleData")
        stylData.Font = New Font("ＭＳ Ｐゴシック", 9)
        stylData.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(stylData)

        ':: フォント変更
        Dim styl As New StyleInfo
        styl = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        styl.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, styl)

        FpSpread1.ActiveSheet.RowHeader.Visible = False

        ' Column 0 gets push buttons labelled 選択 that show 選択! while pressed; their clicks arrive
        ' at FpSpread1_ButtonClicked.
        Dim buttoncells As New ButtonCellType()
        buttoncells.Text = "選択"
        buttoncells.TextDown = "選択!"
        buttoncells.TextColor = Blue
        FpSpread1.ActiveSheet.Columns(ObjSpd.SEL_BTN).CellType = buttoncells
        ' One read-only, single-line text cell type is shared by columns 1 to 28. The Select Case
        ' right-aligns codes, quantities and amounts, centres the two date columns, and
        ' left-aligns names, kind names and notes.
        Dim textType As New TextCellType 'テキスト用セルタイプを初期化            
        textType.Multiline = False '複数行にしない
        textType.WordWrap = False '複数行にする場合のみTrue
        textType.ReadOnly = True '読み取り専用
        Dim intCount As Integer
        For intCount = 1 To 28
            FpSpread1.ActiveSheet.Columns(intCount).CellType = textType        'テキスト用のセルをセット

            Select Case intCount                 '   一般
                Case ObjSpd.BlcNo, ObjSpd.IdKey, ObjSpd.OutBlanchNo, ObjSpd.OutSokoNo, ObjSpd.IdouSu, ObjSpd.InBlanchNo, ObjSpd.InSokoNo, ObjSpd.ShiiresakiCd, ObjSpd.OrderNo, ObjSpd.OrderBlcNo, ObjSpd.ShireNo, ObjSpd.ShireBlcNo, ObjSpd.HenpinsakiCd, ObjSpd.ShireTanka, ObjSpd.ShireKakaku
                    FpSpread1.ActiveSheet.Columns(intCount).HorizontalAlignment = CellHorizontalAlignment.Right
                Case ObjSpd.NyuShukoDay, ObjSpd.KanryoYoteiDay
                    FpSpread1.ActiveSheet.Columns(intCount).HorizontalAlignment = CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns(intCount).HorizontalAlignment = CellHorizontalAlignment.Left
            End Select
        Next intCount

        ' Three gradient renderers with the same colours are built: vertical for the column header
        ' row, horizontal for the row header and the sheet corner. Each one also gets a silver
        ' one-pixel border.
        gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, _
                                         SystemColors.ControlLightLight, _
                                         Color.FromArgb(255, 80, 0), _
                                         Color.FromArgb(255, 200, 0), _
                                         System.Drawing.Drawing2D.LinearGradientMode.Vertical)


        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1                     '   GradientHeaderRenderer(Of GradientMode)
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)

        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1


        gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, _
                                         SystemColors.ControlLightLight, _
                                         Color.FromArgb(255, 80, 0), _
                                         Color.FromArgb(255, 200, 0), _
                                         System.Drawing.Drawing2D.LinearGradientMode.Horizontal)


        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)

        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        '   スプレッドの左上のセルの罫線の設定
        gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, _
                                         SystemColors.ControlLightLight, _
                                         Color.FromArgb(255, 80, 0), _
                                         Color.FromArgb(255, 200, 0), _
                                         System.Drawing.Drawing2D.LinearGradientMode.Horizontal)


        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)

        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        '   スプレッドのヘッダーの文字色の設定

        '   見出し
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        '   行番
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        '   セルコーナーの横罫線とセルの縦罫線を表示しない

        With FpSpread1.ActiveSheet
            ' Grid lines in the top-left corner cell are turned off.
            .SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
            .SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        End With

        ' Made visible on every call because an unlisted kind code below hides the grid; the next
        ' call with a listed kind shows it again.
        FpSpread1.Visible = True

        '-----------------
        '   表示形式
        '-----------------
        If ObjIntNyuShukoKbn = 0 Then
            ' With all kinds (0), the kind name shows in KubunView1 next to the date, inside the
            ' frozen area. With a single kind that column is hidden and KubunView2, near the end
            ' of the row, shows it instead.
            FpSpread1.ActiveSheet.Columns(ObjSpd.KubunView2).Width = 0
        Else
            FpSpread1.ActiveSheet.Columns(ObjSpd.KubunView1).Width = 0
        End If

        ' Hides the columns that do not apply to the chosen kind. For kind 1, the warehouse,
        ' planned date, order, slip and return-to columns go, leaving supplier code, counterpart
        ' name, unit price and amount. Codes listed with an empty body keep the default widths,
        ' and a code not listed at all hides the whole grid.
        Select Case ObjIntNyuShukoKbn
            Case 0
            Case 1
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
            Case 2
                FpSpread1.ActiveSheet.Columns(ObjSpd.KanryoYoteiDay).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShiiresakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.OrderBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireBlcNo).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.HenpinsakiCd).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireTanka).Width = 0
                FpSpread1.ActiveSheet.Columns(ObjSpd.ShireKakaku).Width = 0
            Case 3
                ' Kind 3 also hides the select button column, in line with the rule that rows of
                ' kind 3 cannot be selected; kind 503 does the same.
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
            Case 4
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
            Case 10
            Case 11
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
            Case 12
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

                '   出庫
            Case 20, 21, 40, 41, 50, 51, 60, 61, 70, 80, 100, 110, 120, 130, 140, 150, 160

            Case 501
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
            Case 502
            Case 503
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
            Case 504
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
            Case Else
                ' An unlisted kind code hides the grid. P_FormSet still fills it, and the row
                ' count still shows in lblInfo.
                FpSpread1.Visible = False
        End Select


        ' Visibility follows width: a zero width hides the column and any other width shows it.
        ' Column 0 is outside this loop and is governed only by its width.
        For intCount = 1 To 28
            If FpSpread1.ActiveSheet.Columns(intCount).Width = 0 Then
                FpSpread1.ActiveSheet.Columns(intCount).Visible = False
            Else
                FpSpread1.ActiveSheet.Columns(intCount).Visible = True
            End If
        Next

        ' Columns 0 to 5 (button, date, kind name, block, code and product name) stay fixed while
        ' the rest scroll.
        FpSpread1.ActiveSheet.FrozenColumnCount = 6

        FpSpread1.BorderStyle = BorderStyle.Fixed3D                          '   罫線（三次元）

        '--------------------------
        '   幅、高さの設定
        '--------------------------
        CType(FpSpread1.ActiveSheet.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        ' Users may resize columns but not rows.
        CType(FpSpread1.ActiveSheet.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False

    End Sub

    '----------------------------------------------------------------------------
    '　機能：画面クリア
    '　引数：なし
    '　戻値：なし
    '---------------------------------------------------------------------------
    Private Sub S_FormClear()

        ' Index 0 is selected in each combo, which P_FormSet reads as no group filter. This needs
        ' the combos already filled, which Load does first.
        CmbGrp1.SelectedIndex = 0
        CmbGrp2.SelectedIndex = 0
        CmbKubun.SelectedIndex = 0
        ' Sort 1 becomes the default. After a clear, F7 runs without a new F1 only if the last
        ' display used sort 1.
        RbtnSort1Day.Checked = True

        txtSelIndex.Text = ""
        txtSelStringKana.Text = ""
        txtSelStringNm1.Text = ""
        txtSelStringNm2.Text = ""

        '   入出庫期間
        txtNyuShukoDayEnd.Text = P_GetDayOfNow(0)
        ' The end date is today from P_GetDayOfNow(0). The start is one month before it, moved
        ' forward by one day, through P_GetDateAddMonth and P_GetDateAddDay, so the default range
        ' is the month ending today.
        txtNyuShukoDaySta.Text = P_GetDateAddDay(1, P_GetDateAddMonth(-1, txtNyuShukoDayEnd.Text))

        ProgressBar1.Value = 0

    End Sub

    '----------------------------------------------------------------------------
    '　機能：データチェック
    '　引数：なし
    '　戻値：True:OK  False:NG
    '----------------------------------------------------------------------------
    Private Function P_DataCheck() As Boolean
        ' Checks run in screen order and stop at the first failure, which is reported and given
        ' focus: kind chosen, both dates filled, each date valid, then the code numeric. A
        ' reversed range is swapped rather than rejected. The function stays False until every
        ' check has passed.
        Dim objdatstr As String     '   日付用
        P_DataCheck = False
        '-------------------------------
        '   入出庫区分
        '-------------------------------
        If CmbKubun.SelectedIndex < 0 Then
            ' SelectedIndex is below 0 only when the kind combo has no selection at all.
            Call S_MsgBox("入出庫区分は必須選択です。", "S", 1)
            CmbKubun.Focus()
            Exit Function
        End If

        '-------------------------------
        '   同時必要
        '-------------------------------
        If Trim(txtNyuShukoDaySta.Text & "") = "" Or Trim(txtNyuShukoDayEnd.Text & "") = "" Then
            ' Both dates are required. Focus goes to the start field when it is blank, otherwise
            ' to the end field.
            Call S_MsgBox("日付の範囲指定は必須です。 ", "S", 1)
            If Trim(txtNyuShukoDaySta.Text & "") = "" Then
                txtNyuShukoDaySta.Focus()
            Else
                txtNyuShukoDayEnd.Focus()
            End If
            Exit Function
        End If

        '----------------------------------
        '   日付型チェック=開始
        '----------------------------------
        If Trim(txtNyuShukoDaySta.Text & Space(1)) <> "" Then
            ' The trimmed text is written back into the box, so later steps and P_FormSet read
            ' exactly the value that was checked.
            txtNyuShukoDaySta.Text = Trim(txtNyuShukoDaySta.Text & Space(1))
            If P_IsDate(txtNyuShukoDaySta.Text) = False Then
                Call S_MsgBox("日付に誤りがあります。 01", "S", 1)
                txtNyuShukoDaySta.Focus()
                Exit Function
            End If
        End If

        '----------------------------------
        '   日付型チェック = 終了
        '----------------------------------
        If Trim(txtNyuShukoDayEnd.Text & Space(1)) <> "" Then
            txtNyuShukoDayEnd.Text = Trim(txtNyuShukoDayEnd.Text & Space(1))
            If P_IsDate(txtNyuShukoDayEnd.Text) = False Then
                Call S_MsgBox("日付に誤りがあります。 02", "S", 1)
                txtNyuShukoDayEnd.Focus()
                Exit Function
            End If
        End If

        '-------------------------------------
        '   期間のチェック、逆の場合はセット時に入れ替える
        '-------------------------------------
        If Trim(txtNyuShukoDaySta.Text & Space(1)) <> "" And Trim(txtNyuShukoDayEnd.Text & Space(1)) <> "" Then
            ' When the start formats later than the end, the two boxes swap their texts instead of
            ' showing an error.
            If P_DateFormat2(txtNyuShukoDaySta.Text, "0") > P_DateFormat2(txtNyuShukoDayEnd.Text, "0") Then
                objdatstr = Me.txtNyuShukoDayEnd.Text
                txtNyuShukoDayEnd.Text = Me.txtNyuShukoDaySta.Text
                txtNyuShukoDaySta.Text = objdatstr
            End If
        End If

        '-------------------------------
        '   品CD
        '-------------------------------
        Dim lngIdKey As Long
        If Trim(txtSelIndex.Text & Space(1)) <> "" Then
            ' Long.TryParse accepts a leading sign, so "-5" passes here and P_FormSet then filters
            ' on IdKey = -5. "0" also passes, and P_FormSet treats it as no code filter.
            If Long.TryParse(Trim(txtSelIndex.Text & Space(1)), lngIdKey) = False Then
                Call S_MsgBox("品CDは数値で入力して下さい。", "S", 1)
                txtSelIndex.Focus()
                Exit Function
            End If
        End If

        P_DataCheck = True

    End Function

    '----------------------------------------------------------------------------
    '　機能：Spr表示
    '　引数：なし
    '　戻値：True:OK  False:NG
    '----------------------------------------------------------------------------
    Private Function P_FormSet() As Boolean
        ' Builds the query from four parts (select list, joins, filters and ordering) and counts
        ' matches through P_GetRecCount. It asks before loading when the count is above the
        ' configured limit, then reads the rows into the grid one at a time. It returns True after
        ' loading, and also when the user declines a large result.
        P_FormSet = False
        Dim ObjOleCmd As System.Data.OleDb.OleDbCommand                 '   DBコマンドオブジェクト
        Dim ObjOleDR As OleDb.OleDbDataReader                           '   DBデータリーダーオブジェクト

        Dim TblSqlString As String                                      '   DBデータ読み込みSQL文
        Dim TblSqlString1 As String                                     '   Sql文１
        Dim TblSqlString2 As String                                     '   Sql文２
        Dim TblSqlString3 As String                                     '   Sql文３
        Dim TblSqlString4 As String                                     '   Sql文４
        Dim EtcDefaultCommint As String
        Dim RecordCount As Integer          '   レコード数
        Dim I_Cnt As Integer                                            '   カウンタ
        '--------------------------------------------
        '   入出庫区分を数値にし、SQL文を作成
        '--------------------------------------------
        ObjIntNyuShukoKbn = ComMjComboBox.P_GetCodeFrmComboBox9(CmbKubun.Text)

        '------------------------------
        '   並の順の設定
        '------------------------------
        If RbtnSort1Day.Checked = True Then
            ' The sort is captured at display time so F7 and F8 can tell whether the radios
            ' changed since.
            ObjIntRbtnSort = 1
        ElseIf RbtnSort2Kubun.Checked = True Then
            ObjIntRbtnSort = 2
        ElseIf RbtnSort3NameDay.Checked = True Then
            ObjIntRbtnSort = 3
        Else
            ObjIntRbtnSort = 4
        End If

        '---------------------------------
        '   SQL文作成処理  START
        '---------------------------------
        TblSqlString1 = "SELECT "
        ' Aliases such as HINMEI_HMF, HINMEI_MF, SokoNameOut, SokoNameIn, ShiiresakiNm,
        ' HanbaisakiNm, HenpinsakiNm and Han_CustomerCd are the names the row loop and the CSV
        ' field lists read, so renaming one means changing those lists too.
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.BlanchNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.SokoNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.NyuShukoDay, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.CategoryId, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.IdKey, "
        TblSqlString1 = TblSqlString1 & ObjStrTargeMfShohin & ".HINMEI_HIDE AS HINMEI_HMF, "
        TblSqlString1 = TblSqlString1 & ObjStrTargeMfShohin & ".HINMEI AS HINMEI_MF, "
        TblSqlString1 = TblSqlString1 & ObjStrTargeMfShohin & ".MAX_SHOSU, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.Kubun, "
        TblSqlString1 = TblSqlString1 & "TblMfZaikoNyuShuKbn.NyuShukkoName, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.BlcNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.IdouSu, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.ZaikoYobiSu1, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.ZaikoYobiSu2, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.ZaikoYobiSu3, "

        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.OutBlanchNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.OutSokoNo, "
        TblSqlString1 = TblSqlString1 & "TblMfZaikoSoko.SokoName as SokoNameOut, "

        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.InBlanchNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.InSokoNo, "
        TblSqlString1 = TblSqlString1 & "TblMfZaikoSoko_1.SokoName as SokoNameIn, "


        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiBlanchNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiSokoNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.KanryoYoteiDay, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiDay1, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiDay2, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiDay3, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiDay4, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiDay5, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.ShiiresakiCd, "

        TblSqlString1 = TblSqlString1 & "TblMfCustomer_1.CutomerName AS ShiiresakiNm, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.ShireTanka, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.ShireKakaku, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.OrderNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.OrderBlcNo, "
        TblSqlString1 = TblSqlString1 & "TblMfCustomer.CutomerName as HanbaisakiNm, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.ShireNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.ShireBlcNo, "

        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.HenpinsakiCd, "
        TblSqlString1 = TblSqlString1 & "TblMfCustomer_2.CutomerName as HenpinsakiNm, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiCode, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiCodeBlcNo, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiText1, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiText2, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiText3, "

        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.Notes, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.CreateDay, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.CreateUser, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.UpdateDay, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.UpdateUser, "

        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.DeleteFlg, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiMemo1, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiMemo2, "
        TblSqlString1 = TblSqlString1 & "TblDtZaikoIdou.YobiMemo3, "
        ' The list ends with a space and no comma, which the "FROM " added during assembly
        ' follows.
        TblSqlString1 = TblSqlString1 & "TblDtOrderHanMain.CustomerCd as Han_CustomerCd "


        ' Seven opening parentheses match the ")" that closes each of the first seven LEFT JOINs,
        ' the nesting the Jet SQL dialect needs for several joins; the eighth join stays open.
        ' Adding a join means adding one more "(" here and closing it after the new join.
        TblSqlString2 = "((((((("
        TblSqlString2 = TblSqlString2 & "TblDtZaikoIdou "

        TblSqlString2 = TblSqlString2 & "LEFT JOIN "
        ' Order detail rows are matched on OrderNo and on OrderBlcNo against the detail's BlcNo.
        TblSqlString2 = TblSqlString2 & "TblDtOrderHanMember ON (TblDtZaikoIdou.OrderNo = "
        TblSqlString2 = TblSqlString2 & "TblDtOrderHanMember.OrderNo) AND ("
        TblSqlString2 = TblSqlString2 & "TblDtZaikoIdou.OrderBlcNo = TblDtOrderHanMember.BlcNo))"

        ' The sales order header is attached through the detail's OrderNo, itself joined to
        ' TblMfCustomer by CustomerCd. It yields HanbaisakiNm and Han_CustomerCd.
        TblSqlString2 = TblSqlString2 & " LEFT JOIN ("
        TblSqlString2 = TblSqlString2 & "TblDtOrderHanMain"
        TblSqlString2 = TblSqlString2 & " LEFT JOIN TblMfCustomer"
        TblSqlString2 = TblSqlString2 & " ON TblDtOrderHanMain.CustomerCd = "
        TblSqlString2 = TblSqlString2 & "TblMfCustomer.CustomerCd) ON "
        TblSqlString2 = TblSqlString2 & "TblDtOrderHanMember.OrderNo = "
        TblSqlString2 = TblSqlString2 & "TblDtOrderHanMain.OrderNo)"


        ' The warehouse master is joined twice. The unaliased copy serves the source warehouse
        ' (OutSokoNo, OutBlanchNo) and TblMfZaikoSoko_1 the destination (InSokoNo, InBlanchNo),
        ' giving SokoNameOut and SokoNameIn.
        TblSqlString2 = TblSqlString2 & " LEFT JOIN "
        TblSqlString2 = TblSqlString2 & "TblMfZaikoSoko"
        TblSqlString2 = TblSqlString2 & " ON (TblDtZaikoIdou.OutSokoNo = "
        TblSqlString2 = TblSqlString2 & "TblMfZaikoSoko.SokoNo) AND ("
        TblSqlString2 = TblSqlString2 & "TblDtZaikoIdou.OutBlanchNo = "
        TblSqlString2 = TblSqlString2 & "TblMfZaikoSoko.BlanchNo))"

        TblSqlString2 = TblSqlString2 & " LEFT JOIN "
        TblSqlString2 = TblSqlString2 & "TblMfZaikoSoko AS TblMfZaikoSoko_1 ON ("
        TblSqlString2 = TblSqlString2 & "TblDtZaikoIdou.InSokoNo = TblMfZaikoSoko_1.SokoNo) AND ("
        TblSqlString2 = TblSqlString2 & "TblDtZaikoIdou.InBlanchNo = TblMfZaikoSoko_1.BlanchNo))"


        ' The customer master appears twice more: TblMfCustomer_1 for the supplier and
        ' TblMfCustomer_2 for the return-to party.
        TblSqlString2 = TblSqlString2 & " LEFT JOIN "
        TblSqlString2 = TblSqlString2 & "TblMfCustomer AS TblMfCustomer_1 ON "
        TblSqlString2 = TblSqlString2 & "TblDtZaikoIdou.ShiiresakiCd = "
        TblSqlString2 = TblSqlString2 & "TblMfCustomer_1.CustomerCd)"

        TblSqlString2 = TblSqlString2 & " LEFT JOIN "
        TblSqlString2 = TblSqlString2 & "TblMfCustomer AS TblMfCustomer_2 ON "
        TblSqlString2 = TblSqlString2 & "TblDtZaikoIdou.HenpinsakiCd = "
        TblSqlString2 = TblSqlString2 & "TblMfCustomer_2.CustomerCd)"

        ' The product master chosen in Load is joined on IdKey and supplies the names, MAX_SHOSU
        ' and the group fields filtered below.
        TblSqlString2 = TblSqlString2 & " LEFT JOIN "
        TblSqlString2 = TblSqlString2 & ObjStrTargeMfShohin
        TblSqlString2 = TblSqlString2 & " ON TblDtZaikoIdou.IdKey = "
        TblSqlString2 = TblSqlString2 & ObjStrTargeMfShohin & ".IdKey)"

        TblSqlString2 = TblSqlString2 & " LEFT JOIN "
        TblSqlString2 = TblSqlString2 & "TblMfZaikoNyuShuKbn"
        TblSqlString2 = TblSqlString2 & " ON TblDtZaikoIdou.Kubun = "
        ' The kind master, matched by IdKey, supplies NyuShukkoName; as the last join it has no
        ' closing parenthesis.
        TblSqlString2 = TblSqlString2 & "TblMfZaikoNyuShuKbn.IdKey "


        TblSqlString3 = "WHERE "
        ' Deleted rows are excluded through the text flag '0'.
        TblSqlString3 = TblSqlString3 & "(TblDtZaikoIdou.DeleteFlg='0')"


        '----------------
        '   対象モード
        '----------------
        TblSqlString3 = TblSqlString3 & " and " & "(TblDtZaikoIdou.CategoryId = " & ObjIntTargetMode & ")"

        '----------------
        '   入出区分
        '----------------
        If ObjIntNyuShukoKbn <> 0 Then
            ' A kind code of 0 means all kinds, so no kind filter is added.
            TblSqlString3 = TblSqlString3 & " and " & "(TblDtZaikoIdou.Kubun = " & ObjIntNyuShukoKbn & ")"
        End If

        '   期間
        ObjStrDateRange = ""
        ' Each given date adds a bound, using P_DateFormat2 with argument 201 for the SQL literal
        ' and argument 0 for the period label. Both dates give "start～end", only an end gives
        ' "end以前", and only a start gives "start以降". P_DataCheck requires both dates, so an F1
        ' display always produces the first form.
        If Trim(txtNyuShukoDaySta.Text & Space(1)) <> "" Then
            '------------------
            '   開始日付
            '------------------
            TblSqlString3 = TblSqlString3 & " and " & "(TblDtZaikoIdou.NyuShukoDay >= '" & P_DateFormat2(Trim(txtNyuShukoDaySta.Text & ""), 201) & "')"

            '   検索範囲
            ObjStrDateRange = P_DateFormat2(Trim(txtNyuShukoDaySta.Text & ""), 0)

        End If
        If Trim(txtNyuShukoDayEnd.Text & Space(1)) <> "" Then
            '------------------
            '   終了日付
            '------------------
            TblSqlString3 = TblSqlString3 & " and " & "(TblDtZaikoIdou.NyuShukoDay <= '" & P_DateFormat2(Trim(txtNyuShukoDayEnd.Text & ""), 201) & "')"

            '   検索範囲
            If ObjStrDateRange <> "" Then
                ObjStrDateRange = ObjStrDateRange & "～" & P_DateFormat2(Trim(txtNyuShukoDayEnd.Text & ""), 0)
            Else
                ObjStrDateRange = P_DateFormat2(Trim(txtNyuShukoDayEnd.Text & ""), 0) & "以前"
            End If
        Else
            If ObjStrDateRange <> "" Then
                ObjStrDateRange = ObjStrDateRange & "以降"
            End If
        End If

        '----------------
        '   グループ１
        '----------------
        If CmbGrp1.SelectedIndex > 0 Then
            ' A group filter is added only for an index above 0, and the text passes through
            ' P_GetForDbSetString before it is quoted.
            TblSqlString3 = TblSqlString3 & "AND (" & ObjStrTargeMfShohin & ".Grp1 = '" & P_GetForDbSetString(Trim(CmbGrp1.Text & Space(1))) & "') "
        End If


        '----------------
        '   グループ２
        '----------------
        If CmbGrp2.SelectedIndex > 0 Then
            TblSqlString3 = TblSqlString3 & "AND (" & ObjStrTargeMfShohin & ".Grp2 = '" & P_GetForDbSetString(Trim(CmbGrp2.Text & Space(1))) & "') "
        End If


        ' "0" and blank both mean no code filter. Otherwise the text is converted by CLng, so it
        ' must be numeric; P_DataCheck rejects other text before this point.
        If Trim(txtSelIndex.Text & Space(1)) <> "" And Trim(txtSelIndex.Text & Space(1)) <> "0" Then
            TblSqlString3 = TblSqlString3 & " and " & "(TblDtZaikoIdou.IdKey = " & CLng(Trim(txtSelIndex.Text & Space(1))) & ")"
        End If
        If Trim(txtSelStringNm1.Text & Space(1)) <> "" Then
            ' Each name field adds a LIKE '%…%' contains match on its own column: HINMEI,
            ' HINMEI_HIDE or HINMEI_KANA.
            TblSqlString3 = TblSqlString3 & "AND (" & ObjStrTargeMfShohin & ".HINMEI Like '%" & P_GetForDbSetString(Trim(txtSelStringNm1.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelStringNm2.Text & Space(1)) <> "" Then
            TblSqlString3 = TblSqlString3 & "AND (" & ObjStrTargeMfShohin & ".HINMEI_HIDE Like '%" & P_GetForDbSetString(Trim(txtSelStringNm2.Text & Space(1))) & "%') "
        End If
        If Trim(txtSelStringKana.Text & Space(1)) <> "" Then
            TblSqlString3 = TblSqlString3 & "AND (" & ObjStrTargeMfShohin & ".HINMEI_KANA Like '%" & P_GetForDbSetString(Trim(txtSelStringKana.Text & Space(1))) & "%') "
        End If

        ' The four orderings match the radio tooltips; the date is always descending, and IdKey,
        ' Kubun and BlcNo break ties. Sort 2 groups rows by kind code first, the order F8 requires
        ' when all kinds are shown.
        TblSqlString4 = " ORDER BY "
        Select Case ObjIntRbtnSort
            Case 1
                TblSqlString4 = TblSqlString4 & "TblDtZaikoIdou.NyuShukoDay DESC, " & ObjStrTargeMfShohin & ".HINMEI_HIDE, TblDtZaikoIdou.IdKey, TblDtZaikoIdou.Kubun, TblDtZaikoIdou.BlcNo "
            Case 2
                TblSqlString4 = TblSqlString4 & "TblDtZaikoIdou.Kubun, TblDtZaikoIdou.NyuShukoDay DESC, " & ObjStrTargeMfShohin & ".HINMEI_HIDE, TblDtZaikoIdou.IdKey, TblDtZaikoIdou.BlcNo "
            Case 3
                TblSqlString4 = TblSqlString4 & ObjStrTargeMfShohin & ".HINMEI_HIDE, TblDtZaikoIdou.IdKey, TblDtZaikoIdou.NyuShukoDay DESC, TblDtZaikoIdou.Kubun, TblDtZaikoIdou.BlcNo "
            Case 4
                TblSqlString4 = TblSqlString4 & ObjStrTargeMfShohin & ".HINMEI_HIDE, TblDtZaikoIdou.IdKey, TblDtZaikoIdou.Kubun, TblDtZaikoIdou.NyuShukoDay DESC, TblDtZaikoIdou.BlcNo "
        End Select

        ' The parts assemble as select list, FROM, joins, WHERE and ORDER BY. Each part begins or
        ' ends with the space the next part needs.
        TblSqlString = TblSqlString1 & "FROM " & TblSqlString2 & TblSqlString3 & TblSqlString4

        '------------------------------
        '   一覧表表示パラメーター保存
        '------------------------------
        PubStrCtrl001 = TblSqlString3
        ' The WHERE and ORDER BY parts are also kept in the shared PubStrCtrl001 and
        ' PubStrCtrl002.
        PubStrCtrl002 = TblSqlString4
        '-----------------------------------
        '   件数注意数の取得
        '-----------------------------------
        EtcDefaultCommint = P_IniRead(PubStrCurrentPath & "Environ.ini", "ComFrmAtesakiMfLine", "CAUTIONMAX", "1000")
        '------------------------------
        '   IsNumeric関数を使って数値か調べます。
        '------------------------------
        If IsNumeric(Trim(EtcDefaultCommint & Space(1))) = False Then
            ' The row limit comes from Environ.ini, section ComFrmAtesakiMfLine, key CAUTIONMAX,
            ' with "1000" as the default. A non-numeric value also falls back to 1000.
            EtcDefaultCommint = "1000"
        End If

        ' P_GetRecCount receives only the join and filter parts. Above the limit the user is
        ' asked; declining shows 中止しました and returns True, with the grid still empty from S_SpdInit
        ' and ObjStrSqlNowView unchanged. With the default limit, 1500 matches trigger the
        ' question and 1000 do not.
        RecordCount = CInt(P_GetRecCount(TblSqlString2, TblSqlString3))
        If RecordCount > CInt(EtcDefaultCommint) Then
            If P_MsgYorN("表示件数が " & RecordCount & " 件あります。" & ControlChars.NewLine & "表示しますか？", 1, 1) = False Then
                Call S_MsgBox("中止しました。", "I", 1)
                P_FormSet = True
                Exit Function
            End If
        End If

        ProgressBar1.Minimum = 0
        ' The bar's maximum is the counted total, and each loaded row sets its value to the
        ' running count.
        ProgressBar1.Maximum = RecordCount

        '   ベースＳＱＬ退避　→　ＣＳＶファイル用に使う
        ObjStrSqlNowView = TblSqlString

        '---------------------------------
        '   SQL読込  END
        '---------------------------------
        ObjOleCmd = New System.Data.OleDb.OleDbCommand(TblSqlString, PubCnDat)
        ' The reader runs on the shared connection PubCnDat with the SQL stored just above.
        ObjOleDR = ObjOleCmd.ExecuteReader

        '------------------------------------
        '   Spreadへデーター追加
        '------------------------------------
        I_Cnt = 0                                                       '   カウンタ
        ' Rows start at 0 and grow by one per record, so row I_Cnt - 1 is the record just read and
        ' the grid ends with exactly the records returned.
        FpSpread1.ActiveSheet.RowCount = I_Cnt

        Do Until ObjOleDR.Read = False
            '------------------
            '   一覧表設定
            '------------------
            I_Cnt = I_Cnt + 1
            FpSpread1.Sheets(0).RowCount = I_Cnt                        '   行数カウントアップ
            ' Each value is taken as text through ToString, so a database Null becomes an empty
            ' cell.
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.BlcNo).Value = ObjOleDR("BlcNo").ToString & ""         '   Ｂ
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.NyuShukoDay).Value = P_DateFormatFrmYYYYMMDD(ObjOleDR("NyuShukoDay").ToString & "")       '   入出庫日
            ' The kind name comes from the code through P_GetTransTblMfZaikoNyuShuKbn with
            ' argument 1, then P_GetForCsvSetStringTabSeparate. KubunView2 gets the same text, and
            ' S_SpdInit hides one of the two.
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.KubunView1).Value = P_GetForCsvSetStringTabSeparate(P_GetTransTblMfZaikoNyuShuKbn(ObjOleDR("Kubun").ToString & "", 1) & "")
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.IdKey).Value = ObjOleDR("IdKey").ToString & ""         ' 品ＣＤ
            '--------------
            '   マスターへの名称変更
            '--------------
            If Trim(ObjOleDR("HINMEI_HMF").ToString & "") = Trim(ObjOleDR("HINMEI_MF").ToString & "") Then
                ' When HINMEI_HIDE equals HINMEI, the name shows once; otherwise it shows as
                ' HINMEI_HIDE(HINMEI), so "A" and "B" display as A(B).
                FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.IdKeyView).Value = ObjOleDR("HINMEI_HMF").ToString & ""    ' 品名
            Else
                FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.IdKeyView).Value = ObjOleDR("HINMEI_HMF").ToString & "(" & ObjOleDR("HINMEI_MF").ToString & ")"    ' 品名
            End If
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.OutBlanchNo).Value = ObjOleDR("OutBlanchNo").ToString & ""        '   元支所
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.OutSokoView).Value = ObjOleDR("SokoNameOut").ToString & ""
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.IdouSu).Value = ObjOleDR("IdouSu").ToString & ""      '   枚数
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.InBlanchNo).Value = ObjOleDR("InBlanchNo").ToString & ""      '   納品先・元倉庫
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.InSokoNo).Value = ObjOleDR("InSokoNo").ToString & ""          '   Ｓ
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.KanryoYoteiDay).Value = P_DateFormatFrmYYYYMMDD(ObjOleDR("KanryoYoteiDay").ToString & "")       ' 完了予定日
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.ShiiresakiCd).Value = ObjOleDR("ShiiresakiCd").ToString & ""   '  仕入先CD
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.OrderNo).Value = ObjOleDR("OrderNo").ToString & ""   '  オーダーNo
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.OrderBlcNo).Value = ObjOleDR("OrderBlcNo").ToString & ""   '  オーダーブロックNo
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.ShireNo).Value = ObjOleDR("ShireNo").ToString & ""   '  仕入伝票No
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.ShireBlcNo).Value = ObjOleDR("ShireBlcNo").ToString & ""   '  仕入伝票ブロックNO
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.HenpinsakiCd).Value = ObjOleDR("HenpinsakiCd").ToString & ""
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.ShireTanka).Value = ObjOleDR("ShireTanka").ToString & ""   '  仕入単価
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.ShireKakaku).Value = ObjOleDR("ShireKakaku").ToString & ""   '  仕入価格（金額）
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.Notes).Value = ObjOleDR("Notes").ToString & ""   '  備考メモ

            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.BlanchNo).Value = ObjOleDR("BlanchNo").ToString & ""         ' Ｂ
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.SokoNo).Value = ObjOleDR("SokoNo").ToString & ""         ' Ｓ
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.CategoryId).Value = ObjOleDR("CategoryId").ToString & ""   '  区分ID

            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.KubunView2).Value = P_GetForCsvSetStringTabSeparate(P_GetTransTblMfZaikoNyuShuKbn(ObjOleDR("Kubun").ToString & "", 1) & "")
            FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.Kubun).Value = ObjOleDR("Kubun").ToString & ""          '   区分

            ' The counterpart column depends on the kind code. Kind 1 shows the supplier name; 2,
            ' 10 and 40 show the destination warehouse; 3, 501, 503 and 511 show the sales
            ' customer; any other kind stays blank.
            Select Case Trim(ObjOleDR("Kubun").ToString & "")
                Case "1"
                    FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.AiteView).Value = ObjOleDR("ShiiresakiNm").ToString & ""   '   相手方名
                Case "2", "10", "40"
                    FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.AiteView).Value = ObjOleDR("SokoNameIn").ToString & ""  '   相手方名
                Case "3", "501", "503", "511"
                    FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.AiteView).Value = ObjOleDR("HanbaisakiNm").ToString & ""  '   相手方名
                Case Else
                    FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.AiteView).Value = ""  '   相手方名
            End Select

            ' Rows of kind 3 or 503 get their select button locked. When the filter itself is 3 or
            ' 503, every row is locked as well.
            Select Case Trim(ObjOleDR("Kubun").ToString & "")
                Case "3", "503"
                    FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.SEL_BTN).Locked = True
            End Select

            If ObjIntNyuShukoKbn = 3 Or ObjIntNyuShukoKbn = 503 Then
                FpSpread1.ActiveSheet.Cells(I_Cnt - 1, ObjSpd.SEL_BTN).Locked = True
            End If
            ProgressBar1.Value = I_Cnt
        Loop

        ' The bar is set to full at the end, even when fewer rows were read than counted.
        ProgressBar1.Value = ProgressBar1.Maximum

        '-------------------------------
        '   クローズ
        '-------------------------------
        ObjOleDR.Close()                                                '   OleDBクロース
        ObjOleDR = Nothing                                              '   OleDBオブジェクトの開放
        P_FormSet = True


    End Function

    '----------------------------------------------------------------------------
    '　機能：クリック行の項目を移行
    '　引数： InIntRow   行
    '  戻値： なし
    '----------------------------------------------------------------------------
    Private Sub S_Selected(ByVal InIntRow As Integer)
        ' For a row index of 0 or more, PubStrTblArg001 is recreated with eight empty slots, 0 to
        ' 7. Job mode 1 fills them from the row, while other modes leave them empty, and then the
        ' form closes. A negative index skips all of this and only closes.
        If InIntRow >= 0 Then
            '-------------------------------
            '   大きさ配列の初期化
            '-------------------------------
            ReDim PubStrTblArg001(7)
            '-------------------------------
            '   ジョブモード別項目セット
            '-------------------------------
            Select Case ObjIntJobMode
                Case 1
                    '----------------
                    '   選択の場合
                    '----------------
                    If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Kubun).Value) = "3" Or _
                       Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Kubun).Value) = "503" Then
                        ' The message is shown and the form stays open, so the user can pick
                        ' another row.
                        Call S_MsgBox("選択できません。", "S", 1)
                        Exit Sub
                    End If
                    ' Slot 0 is the combo's SelectedIndex, not the kind code. The other slots are
                    ' cell values of the row; the date is the display text made by
                    ' P_DateFormatFrmYYYYMMDD, so the receiver gets the formatted form rather than
                    ' the stored one.
                    PubStrTblArg001(0) = CmbKubun.SelectedIndex '  区分
                    PubStrTblArg001(1) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlanchNo).Value    ' B
                    PubStrTblArg001(2) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.SokoNo).Value      ' S
                    PubStrTblArg001(3) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NyuShukoDay).Value   ' 入出庫日
                    PubStrTblArg001(4) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.CategoryId).Value   ' 区分ID
                    PubStrTblArg001(5) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).Value       ' 品
                    PubStrTblArg001(6) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Kubun).Value      ' 区分
                    PubStrTblArg001(7) = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.BlcNo).Value         ' Ｂ

            End Select

            ' Closing hands control back to the caller, which can read PubStrTblArg001, and
            ' FormClosed runs at this point.
            Close()
        End If

        Close()
    End Sub

    '----------------------------------------------------------------------------
    '　機能：CSVデータ書き込み
    '　引数：InStrPutFileName  出力ファイル名称
    '　  　：InIntMode         ファイル制御 0:新規出力 1:追加書き
    '  戻値：Integer           0:上書き中止　それ以外はレコード件数
    '----------------------------------------------------------------------------
    Private Function P_PutCsvData(ByVal InStrPutFileName As String, ByVal InIntMode As Integer) As Integer
        ' Writes the rows of the stored query, not the grid cells, so hidden columns and any
        ' database changes since the display are included. The column set is chosen by
        ' ObjIntNyuShukoKbn. Lines are tab-separated and UTF-16 encoded (the "unicode" encoding
        ' name), with a header only before the first record. The return value is the number of
        ' records written, or 0 when none were written or the overwrite question stopped the
        ' export.
        Dim ObjOleCmd As System.Data.OleDb.OleDbCommand                 '   DBコマンドオブジェクト
        Dim ObjOleDR As OleDb.OleDbDataReader                           '   DBデータリーダーオブジェクト

        Dim RecordCount As Integer      '   レコード数
        Dim I_Cnt As Integer                                            '   カウンタ
        Dim AryCsvTitle() As String     '   タイトル部
        Dim AryCsvField() As String     '   フィールド部
        Dim strtmp1 As String           '   作業用文字列
        Dim ObjStreamWrite As StreamWriter      '   書き込み用ストリーム・オブジェクト
        Dim objExcep As Exception       '   例外処理用
        Dim ObjOutPutCnt As Integer     '   実際に出力した件数

        '------------------------------------------------
        '   印刷する項目はレポートにてＳＱＬ文の項目にて
        '   対象とする項目を指定しているが、改定がし難い為
        '   ＣＳＶ出力する項目をもう一回指定しています
        '------------------------------------------------
        If Trim(ObjStrSqlNowView & Space(1)) = "" Or FpSpread1.ActiveSheet.RowCount <= 0 Then
            Call S_MsgBox("現在表示しているデータをテキストデータに出力します。" & ControlChars.NewLine & "抽出条件等を設定して画面上にデータを表示してから" & ControlChars.NewLine & "テキストファイル出力を実施して下さい。", "S", 1)
        End If

        ' Titles and fields are parallel lists that must keep the same length and order. Kubun
        ' must stay first, because its branch below starts a new line. For example, kind 1 yields
        ' 11 columns from kind name to notes, and any unlisted kind uses the seven-column basic
        ' set.
        Select Case ObjIntNyuShukoKbn
            Case 0
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,仕入先CD,仕入先名,仕入単価,仕入合計,返品先CD,返品先名,販売CD,顧客CD,顧客名,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,ShiiresakiCd,ShiiresakiNm,ShireTanka,ShireKakaku,HenpinsakiCd,HenpinsakiNm,OrderNo,Han_CustomerCd,HanbaisakiNm,Notes".Split(",")
            Case 1
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,仕入先CD,仕入先名,仕入単価,仕入合計,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,ShiiresakiCd,ShiiresakiNm,ShireTanka,ShireKakaku,Notes".Split(",")
            Case 3
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,販売CD,顧客CD,顧客名,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,OrderNo,Han_CustomerCd,HanbaisakiNm,Notes".Split(",")
            Case 4
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes".Split(",")
            Case 11
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes".Split(",")
            Case 12
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes".Split(",")
            Case 501
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,返品先CD,返品先名,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,HenpinsakiCd,HenpinsakiNm,Notes".Split(",")
            Case 503
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,販売CD,顧客CD,顧客名,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,OrderNo,Han_CustomerCd,HanbaisakiNm,Notes".Split(",")
            Case 504
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes".Split(",")
            Case 511
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,返品先CD,返品先名,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,HenpinsakiCd,HenpinsakiNm,Notes".Split(",")
            Case Else
                AryCsvTitle = "区分名,移動日,枝No,品CD,品名,移動数,備考".Split(",")
                AryCsvField = "Kubun,NyuShukoDay,BlcNo,IdKey,HINMEI_HMF,IdouSu,Notes".Split(",")
        End Select

        ObjOutPutCnt = 0
        '------------------------------------------
        '   新規追加の場合上書きするか？
        '------------------------------------------
        If InIntMode = 0 Then
            ' The existence check runs only in mode 0; F7 passes 1, so no check is made for an F7
            ' export. A True answer from P_MsgYorN ends the export, returning 0.
            If Dir(InStrPutFileName) <> "" Then
                If P_MsgYorN(InStrPutFileName & " は既に存在しています。" & ControlChars.NewLine & "上書きしてよろしいですか？", 0, 1) Then
                    Call S_MsgBox("処理を中止しました。", "I", 1)
                    Exit Function
                End If
            End If
        End If

        RecordCount = 0
        ProgressBar1.Minimum = 0
        ' The bar's maximum is the grid row count, taken from the same query that filled the grid.
        ProgressBar1.Maximum = FpSpread1.ActiveSheet.RowCount
        ProgressBar1.Value = RecordCount
        '-------------------------------
        '   オープン
        '-------------------------------
        ObjStreamWrite = New System.IO.StreamWriter(InStrPutFileName, False, System.Text.Encoding.GetEncoding("unicode"))     '   書き込み用
        ' The file is created before the query runs, so a query with no rows leaves an empty file
        ' without a header.
        ObjOleCmd = New System.Data.OleDb.OleDbCommand(ObjStrSqlNowView, PubCnDat)
        ObjOleDR = ObjOleCmd.ExecuteReader

        '   タイトル部のセット
        strtmp1 = ""
        '---------------------------
        '   表示項目が先頭の場合
        '---------------------------
        For I_Cnt = 0 To UBound(AryCsvTitle)
            ' The header line is built once, with titles joined by tabs and each passed through
            ' P_GetForCsvSetStringTabSeparate.
            If strtmp1 = "" Then
                strtmp1 = P_GetForCsvSetStringTabSeparate(AryCsvTitle(I_Cnt) & "")
            Else
                strtmp1 = strtmp1 & vbTab & P_GetForCsvSetStringTabSeparate(AryCsvTitle(I_Cnt) & "")
            End If
        Next

        RecordCount = 0
        Try
            Do Until ObjOleDR.Read = False
                RecordCount = RecordCount + 1
                ' The header is written just before the first record, so it appears only when at
                ' least one record exists.
                If RecordCount = 1 Then
                    ObjStreamWrite.WriteLine(strtmp1)
                End If
                '   フィールド設定
                For I_Cnt = 0 To UBound(AryCsvField)
                    ' Kubun starts a fresh line with the kind name. The date is converted through
                    ' P_DateFormatFrmYYYYMMDD, and every other field is appended after a tab
                    ' through P_GetForCsvSetStringTabSeparate. For kind 4, a line holds kind name,
                    ' date, block, code, product, quantity and notes separated by six tabs.
                    Select Case AryCsvField(I_Cnt)
                        '------------
                        '   区分名（行の先頭）
                        '------------
                        Case "Kubun"
                            strtmp1 = P_GetForCsvSetStringTabSeparate(P_GetTransTblMfZaikoNyuShuKbn(ObjOleDR("Kubun").ToString, 1) & "")
                        Case "NyuShukoDay"
                            strtmp1 = strtmp1 & vbTab & P_DateFormatFrmYYYYMMDD(ObjOleDR(AryCsvField(I_Cnt)).ToString & "")
                        Case Else
                            strtmp1 = strtmp1 & vbTab & P_GetForCsvSetStringTabSeparate(ObjOleDR(AryCsvField(I_Cnt)).ToString & "")
                    End Select
                Next
                ObjStreamWrite.WriteLine(strtmp1)
                ' With PubBlnDemo set, output stops after the tenth record and a notice line is
                ' written after it.
                If PubBlnDemo = True Then
                    If RecordCount >= 10 Then
                        ObjStreamWrite.WriteLine("※　評価版の出力は１０件迄です。　※")
                        Exit Do
                    End If
                End If
                '-----------------------------
                '   プログレスチェックバー計算
                '-----------------------------
                ProgressBar1.Value = RecordCount
            Loop
        Catch objExcep
            ' An error while reading or writing is shown together with the method and form names.
            ' Records already written stay in the file, and the method still closes everything and
            ' reports the count.
            Call S_MsgBox(objExcep.Message.ToString & ControlChars.NewLine & "P_PutCsvData 2 " & My.Application.Info.AssemblyName & " " & Me.Name, "S", 1)
        End Try

        '-------------------------------
        '   クローズ
        '-------------------------------
        ObjStreamWrite.Close()
        ' The writer is closed first, also after an error, so the lines already written are
        ' flushed to the file before the reader and command are released.
        ObjOleDR.Close()
        ObjOleCmd.Dispose()
        '-----------------------------
        '   プログレスチェックバー計算
        '-----------------------------
        ProgressBar1.Value = ProgressBar1.Maximum
        '----------------------------
        '   書き込み実績が１件以上なら終了メッセージ
        '----------------------------
        If RecordCount > 0 Then
            ' The success message and the return value both use the count of records read. With no
            ' records the count stays 0, so F7 reports the zero-output message.
            Call S_MsgBox(InStrPutFileName & ControlChars.NewLine & "に " & RecordCount & " 件データを出力しました。", "I", 1)
            ObjOutPutCnt = RecordCount
        End If

        Return ObjOutPutCnt

    End Function
#End Region


End Class
