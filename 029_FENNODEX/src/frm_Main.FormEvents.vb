' Runs the stock receipt and issue entry form. On load it checks the command-line arguments and
' stores them in shared public state, opens the database and copies a temporary file. It then
' either hands off to the file import dialog, or sets up the function-key bar and the grid and
' waits for input. Keyboard and button input both go through CmdFkey_Click, which branches on the
' button's name and on ObjIntJobMode (C_JOBNON, C_JOBADO, C_JOBUPD, C_JOBINQ). BtnF5_Click loads
' the data for the entered header, and S_CmdF10KeyRun saves it and returns the form to inquiry
' mode. F10 is caught in ProcessCmdKey, and the resize handler keeps the grid, the button panel
' and the twelve buttons in proportion to the form.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '画面上の制御関連

    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Holds the twelve function-key buttons, indices 0 to 11, so the loop below can walk them
        ' by position.
        Dim ObjBtnFkey(11) As System.Windows.Forms.Button
        Dim ObjInputmap As FarPoint.Win.Spread.InputMap
        Dim i As Integer

        Dim Msg As String
        Dim MsgStyle As String
        Dim MsgDefault As Integer

        Dim objStrCommand As String
        Dim TabOrderNo As Integer
        Dim intCount As Integer                  '引数カウンタ
        Dim strCnt(9) As Object                  '引数格納れ

        Dim CtrlCodeResult As Integer           '0：正常 1：エラー 1以上：正常

        Dim strkey As String
        Dim ctlCnt As Short
        Dim tmpstr As String

        ' The form's KeyDown sees keys before the focused control does, so function keys work
        ' while a text box or the grid has focus.
        KeyPreview = True                               'このフォームでキーイベントを作動させる
        'DPI調整係数の設定（F8 の顧客検索 ComFrmMfCustomerLine などが画面の大きさに使う。当フォームは AutoScaleMode.Font なので画面の DPI を渡す）
        S_SetDpiAdjustmentFactor(CreateGraphics().DpiX.ToString)

        '初期値設定処理
        ObjIntJobMode = C_JOBNON

        For intCount = 0 To 9
            strCnt(intCount) = ""                               'コマンドライン初期化
        Next

        'メイン処理部
        '引数取得
        intCount = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)
        ' A zero count from the split closes the form before any database work. The checks that
        ' follow read PubStrCtrl001 to PubStrCtrl003.
        If intCount = 0 Then        '起動引数が存在しない場合、終了
            Msg = "引数エラー 1"
            MsgStyle = "S"
            MsgDefault = 1
            Call ComMjMsgBox.S_MsgBox(Msg, MsgStyle, MsgDefault)    'エラーメッセージを表示
            Me.Close()
            Exit Sub
        ElseIf Trim(PubStrCtrl001 + Space(1)) = "" Then             '第一引数（メンテナンス権限）がない場合、終了
            Msg = "引数エラー 2"
            MsgStyle = "S"
            MsgDefault = 1
            Call ComMjMsgBox.S_MsgBox(Msg, MsgStyle, MsgDefault)    'エラーメッセージを表示
            Me.Close()
            Exit Sub
        ElseIf PubStrCtrl001 = "1" Then
            ObjBlnMenteAccount = True
        Else
            ObjBlnMenteAccount = False
        End If

        ' The same space-append trick applies here: a blank or non-numeric second argument falls
        ' through to the C_JAN2 default.
        If IsNumeric(Trim(PubStrCtrl002 + Space(1))) Then
            PubIntProductOfKind = CInt(PubStrCtrl002)
        Else
            PubIntProductOfKind = C_JAN2                    'PubIntProductOfKindのデフォルトは 販売管理
        End If

        ' A numeric argument that matches neither supported kind is also forced to C_JAN2, so
        ' later code only ever sees those two values.
        If PubIntProductOfKind <> C_JAN2 And PubIntProductOfKind <> C_PRSM4 Then
            PubIntProductOfKind = C_JAN2
        End If

        ' Both branches set the same area code. Only the short product name differs between the
        ' two kinds.
        Select Case PubIntProductOfKind
            Case C_JAN2
                PubStrProductNameShort = "HHK"
                PubStrCustomerEntryAreaKbn = "1000"
            Case Else
                PubStrProductNameShort = "CP8DB"
                PubStrCustomerEntryAreaKbn = "1000"
        End Select

        Call S_InitializeGlobalGetOtherPath()


        'データベースのオープン　Fole (MDB)
        If Not P_JetMdbOpenDataMDB() Then
            Msg = "データベースOPENエラー"
            MsgStyle = "S"
            MsgDefault = 1
            Call ComMjMsgBox.S_MsgBox(Msg, MsgStyle, MsgDefault)    'エラーメッセージを表示
            Me.Close()
            Exit Sub
        End If

        'テンポラリーファイルのコピー作成
        If Not MjComFileCtrl.P_FileCopy(PubStrTmpSourceName, PubStrTmpFullName1, False) Then
            Msg = "テンポラリファイル作成エラー"
            MsgStyle = "S"
            MsgDefault = 1
            Call ComMjMsgBox.S_MsgBox(Msg, MsgStyle, MsgDefault)    'エラーメッセージを表示
            Me.Close()
            Exit Sub
        End If

        ' When the third argument is "2", the run is import-only. The main form is hidden, the
        ' import dialog runs modally, and then the main form closes. The grid and the buttons are
        ' never set up in this case.
        If Trim(PubStrCtrl003 + "") = "2" Then            'PubStrCtrl003=1:??2:CSV取込 
            Me.Hide()
            frm_InPutFile.ShowDialog()
            Me.Close()                                      '取込画面を閉じたら終了（隠れたまま残らない）
            Exit Sub
        End If

        'フォームサイズセット
        Me.ObjIntMinWidth = Me.Width
        ' The designer size is recorded as the minimum before any saved size is applied, so the
        ' resize handler never lets the form shrink below its design size.
        Me.ObjIntMinHeight = Me.Height

        'メインフォームサイズ(前回終了時のサイズ)
        On Error Resume Next

        ' The INI section key is the application title twice plus the form name, and the EntryCode
        ' setting read below uses the same section. When no size has been saved, the call returns
        ' False and the form opens maximized.
        If ComMjForm.P_GetBeforeFormSizeData(PubStrCurrentPath + "FormSize.ini", My.Application.Info.Title + "-" + My.Application.Info.Title + "-" + Me.Name, Me.ObjIntMinHeight, Me.ObjIntMinWidth, Me.Height, Me.Width) = False Then
            Me.WindowState = FormWindowState.Maximized
        End If

        Call S_MoveFormCenter(Me)
        On Error GoTo 0

        'フォームファンクションキーの設定/画面左上に表示
        ObjBtnFkey(0) = CmdFkey1
        ObjBtnFkey(1) = CmdFkey2
        ObjBtnFkey(2) = CmdFkey3
        ObjBtnFkey(3) = CmdFkey4
        ObjBtnFkey(4) = CmdFkey5
        ObjBtnFkey(5) = CmdFkey6
        ObjBtnFkey(6) = CmdFkey7
        ObjBtnFkey(7) = CmdFkey8
        ObjBtnFkey(8) = CmdFkey9
        ObjBtnFkey(9) = CmdFkey10
        ObjBtnFkey(10) = CmdFkey11
        ObjBtnFkey(11) = CmdFkey12

        'ファンクションキー名の表示（デフォルト）
        For ctlCnt = 0 To ObjBtnFkey.Length - 2
            ObjBtnFkey(ctlCnt + 1).Text = ""
            ObjBtnFkey(ctlCnt + 1).TabStop = False
        Next

        '共通キーの表示
        CmdFkey1.Text = "F1:読込"
        CmdFkey2.Text = "F2:変更"
        CmdFkey3.Text = "F3:行追"
        CmdFkey4.Text = "F4:行削"
        CmdFkey5.Text = "F5:開始"
        CmdFkey6.Text = "F6:選択"
        CmdFkey7.Text = "F7:在庫照会"
        CmdFkey8.Text = "F8:仕入"
        CmdFkey9.Text = "F9:削除"
        CmdFkey10.Text = "F10:更新"
        CmdFkey11.Text = "F11:中止"
        CmdFkey12.Text = "F12:終了"

        'ToolTip PopUp
        ToolTip1.SetToolTip(CmdFkey1, "F1:読込　既存データを検索し表示します。")
        ToolTip1.SetToolTip(CmdFkey2, "F2:変更　表示中の既存データの明細を編集します。")
        ToolTip1.SetToolTip(CmdFkey3, "F3:行追　明細行を追加します。")
        ToolTip1.SetToolTip(CmdFkey4, "F4:行削　カレント行を削除します。")
        ToolTip1.SetToolTip(CmdFkey5, "F5:開始　入力した日付と区分で入力を開始します。")
        ToolTip1.SetToolTip(CmdFkey6, "F6:選択　販売品マスタ選択画面を表示します。")
        ToolTip1.SetToolTip(CmdFkey7, "F7:在庫照会　在庫一覧画面を表示します。")
        ToolTip1.SetToolTip(CmdFkey8, "F8:仕入　仕入先・仕入返品先選択画面を表示します。")
        ToolTip1.SetToolTip(CmdFkey9, "F9:削除　既存データの全明細を削除します。")
        ToolTip1.SetToolTip(CmdFkey10, "F10:更新　編集データをデータベースに登録します。")
        ToolTip1.SetToolTip(CmdFkey11, "F11:中止　編集データを登録せずに編集を中止します。")
        ToolTip1.SetToolTip(CmdFkey12, "F12:終了　ジョブを終了します。")

        '動作モード
        ObjIntJobMode = C_JOBNON

        ' The date box gets tab index 0 and the category combo gets 1.
        TabOrderNo = 0
        txtNyuShukoDay.TabIndex = TabOrderNo
        TabOrderNo = TabOrderNo + 1

        CmbKubun.TabIndex = TabOrderNo

        '画面主タイトル
        lblTitle.Text = "入出庫入力"

        '画面副タイトル
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 入出庫入力"

        Select Case PubIntProductOfKind
            Case C_PRSM4
                Me.Text = Me.Text & "(CarPrint8DB)"
            Case Else
                Me.Text = Me.Text & "(HHK)"
        End Select

        '起動IDの取得（デフォルト登録種別）
        ObjstrFrmTitla = Me.Text

        ' The combo must be filled before S_FormClear runs, and before F1 looks up a category code
        ' in it with P_SearchComboCode.
        Call S_SetComboBox_TblMfZaikoNyuShuKbn(CmbKubun, 0, 0) 'コンボ用データの取得

        Call S_FormClear(0)

        '前回変更時のモードの取得
        strkey = ComMjAPI.P_IniRead(PubStrCurrentPath + "FormSize.ini", My.Application.Info.Title + "-" + My.Application.Info.Title + "-" + Me.Name, "EntryCode", "X")
        If strkey = "2" Then
            RbtnBarCode.Checked = True
        Else
            RbtnIdKey.Checked = True
        End If

        Call S_SpdInit()

        ' Editing stays disabled until F5 loads data or F2 switches to change mode.
        Call S_FormEnabled(False)
        ' Mapping these keys to SpreadActions.None stops the grid from acting on them while it or
        ' its editor has focus, so they reach the form's KeyDown. F5 is left with the grid's own
        ' mapping.
        ObjInputmap = FpSpread1.GetInputMap(InputMapMode.WhenAncestorOfFocused)

        ObjInputmap.Put(New Keystroke(Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ObjInputmap.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Ctrlkey As Short
        Dim Shiftkey As Short
        Dim KeyCode As Short

        KeyCode = e.KeyCode                                             'キーコード取得
        ' Integer division by &H10000 shifts the modifier bits down: Shift alone gives 1, Ctrl
        ' gives 2 and Alt gives 4. For example, Shift+F1 is &H10070 \ &H10000 = 1. Any modifier
        ' therefore skips the plain-key branch.
        Shiftkey = (e.KeyData) \ &H10000                                'シフトコード取得

        ' Modifiers equals Keys.Control only for Ctrl on its own. Ctrl+Shift sets Ctrlkey to 0 but
        ' Shiftkey to 3, so that combination does nothing.
        If e.Modifiers = Keys.Control Then
            Ctrlkey = 1
        Else
            Ctrlkey = 0
        End If

        If Ctrlkey = 0 Then                                   'コンロールキー押下なし
            ' シフトキーも同時押しなし
            If Shiftkey = 0 Then
                Select Case KeyCode
                    Case Keys.Enter                                     'Enter押下

                        With FpSpread1.ActiveSheet

                            ' Enter is handled only when the grid has rows and is the active
                            ' control. Everywhere else Enter is left alone.
                            If .RowCount <= 0 Then Exit Sub                 '表示行がない
                            If ActiveControl.Name <> FpSpread1.Name Then Exit Sub

                            ' These three columns open a selection through S_SelectedGrid. They
                            ' are the same columns that F4, F6 and F8 pass.
                            Select Case .ActiveColumn.Index
                                Case C_COL_000, C_COL_002, 15

                                    If .ActiveRow.Index < 0 Then Exit Sub                   '表示行がない

                                    Call S_SelectedGrid(.ActiveRow.Index, .ActiveColumn.Index)

                                Case Else
                                    'アクティブカラムのロック状態で移動
                                    If (ObjIntJobMode = C_JOBADO Or ObjIntJobMode = C_JOBUPD) AndAlso e.KeyCode = System.Windows.Forms.Keys.Enter Then
                                        '★追加　16.01.04
                                        If FpSpread1.ActiveSheet.ActiveColumnIndex = 27 And FpSpread1.ActiveSheet.ActiveRowIndex = FpSpread1.ActiveSheet.RowCount - 1 And (ObjIntJobMode = C_JOBADO Or ObjIntJobMode = C_JOBUPD) Then
                                            Call S_SpdAddRow(FpSpread1.ActiveSheet.ActiveRowIndex + 1)
                                        Else
                                            SendKeys.Send(vbTab)
                                        End If
                                    End If

                            End Select

                        End With

                    ' Function keys call the same click handler as the buttons, so a disabled,
                    ' hidden or unlabeled button blocks its key as well.
                    Case Keys.F1            '読込
                        Call CmdFkey_Click(CmdFkey1, e)

                    Case Keys.F2            '変更
                        Call CmdFkey_Click(CmdFkey2, e)

                    Case Keys.F3            '行追
                        Call CmdFkey_Click(CmdFkey3, e)

                    Case Keys.F4            '行削
                        Call CmdFkey_Click(CmdFkey4, e)

                    Case Keys.F5            '開始
                        Call CmdFkey_Click(CmdFkey5, e)

                    Case Keys.F6            '選択
                        Call CmdFkey_Click(CmdFkey6, e)

                    Case Keys.F7            '在庫照会
                        Call CmdFkey_Click(CmdFkey7, e)

                    Case Keys.F8            '仕入
                        Call CmdFkey_Click(CmdFkey8, e)

                    Case Keys.F9            '削除
                        Call CmdFkey_Click(CmdFkey9, e)

                    Case Keys.F10
                        Call S_CmdF10KeyRun()

                    Case Keys.F11            '中止
                        Call CmdFkey_Click(CmdFkey11, e)

                    Case Keys.F12           '終了() 
                        Call CmdFkey_Click(CmdFkey12, e)

                End Select

            End If
        Else
            ' コントロールキー押下の場合
            Select Case KeyCode
                ' With Ctrl held, every listed key is swallowed. Only Ctrl+F1 has an effect.
                Case Keys.F11           '×（歪）
                    Exit Sub

                Case Keys.F12
                    Exit Sub

                Case Keys.F1
                    ' Ctrl+F1 toggles between ID key entry and barcode entry, but only while the
                    ' entry-code group is enabled and visible.
                    If GrpEntryCode.Enabled = False Or GrpEntryCode.Visible = False Then Exit Sub

                    If RbtnIdKey.Checked = True Then
                        RbtnBarCode.Checked = True
                    Else
                        RbtnIdKey.Checked = True
                    End If
                    Exit Sub
                Case Keys.F2
                    Exit Sub
                Case Keys.F3
                    Exit Sub
                Case Keys.F4
                    Exit Sub
                Case Keys.F5
                    Exit Sub
                Case Keys.F6
                    Exit Sub
                Case Keys.F7
                    Exit Sub
                Case Keys.F8
                    Exit Sub
                Case Keys.F9
                    Exit Sub
                Case Keys.F10
                    Exit Sub
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Save path shared by the F10 key and the F10 button. It validates, writes, clears the form,
    ''' reports a count that depends on the mode, and leaves the form in inquiry mode.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()

        Dim Msg, MsgStyle As String
        Dim MsgDefault As Integer

        Dim intUpdateCount As Integer

        ' The same guard as the button means F10 cannot save while the button is disabled or
        ' hidden.
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Then Exit Sub

        If P_DataCheckMember() = False Then Exit Sub

        ' 更新
        If P_Update(intUpdateCount) = False Then

            Msg = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            MsgStyle = "S"
            MsgDefault = 1
            Call ComMjMsgBox.S_MsgBox(Msg, MsgStyle, MsgDefault)
            Exit Sub

        End If

        ' 画面クリア

        Call S_FormClear(1)

        ' 登録、更新件数表示
        Select Case ObjIntJobMode
            ' The mode is still the one in effect before the save, because it is only reset to
            ' inquiry below. A zero count means nothing was added in input mode, but means every
            ' line was removed in change mode.
            Case C_JOBADO
                If intUpdateCount = 0 Then
                    ' Here MsgStyle carries the message text and Msg carries the style, matching
                    ' the argument order of S_MsgBox used in Load.
                    MsgStyle = "追加データはありませんでした。"
                    Msg = "I"
                    MsgDefault = 1
                    Call ComMjMsgBox.S_MsgBox(MsgStyle, Msg, MsgDefault)
                Else
                    MsgStyle = intUpdateCount & " 件、追加 しました。"
                    Msg = "I"
                    MsgDefault = 1
                    Call ComMjMsgBox.S_MsgBox(MsgStyle, Msg, MsgDefault)

                End If
            Case C_JOBUPD
                If intUpdateCount = 0 Then
                    MsgStyle = "全件削除しました。"
                    Msg = "I"
                    MsgDefault = 1
                    Call ComMjMsgBox.S_MsgBox(MsgStyle, Msg, MsgDefault)
                Else
                    MsgStyle = intUpdateCount & " 件、更新 しました。"
                    Msg = "I"
                    MsgDefault = 1
                    Call ComMjMsgBox.S_MsgBox(MsgStyle, Msg, MsgDefault)
                End If
        End Select

        Call S_FormEnabled(False)

        ' After every successful save the form returns to inquiry mode with editing disabled,
        ' whatever the previous mode was.
        ObjIntJobMode = C_JOBINQ

        Me.Text = ObjstrFrmTitla & " 照会 モード"

        If FpSpread1.ActiveSheet.RowCount > 0 Then FpSpread1.Focus()
        ObjIntTargetRow = C_FORMTOP

        ' Focus always ends on CmbKubun, even after the grid briefly takes it when it has rows.
        CmbKubun.Focus()
    End Sub

    ''' <summary>
    ''' Runs before any control or KeyDown sees the key, so F10 saves even from inside the grid
    ''' editor. Returning True marks the key handled, so Windows does not apply its default F10
    ''' behaviour. Because keyData must equal Keys.F10 exactly, F10 with a modifier is passed on
    ''' unchanged.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '画面アクティブ化時、最小化時の処理
        ' 最小値以上の時の処理

        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        ' The form is clamped to the minimum size recorded in Load, and the grid and panel are
        ' then sized by fixed pixel offsets from the form.
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight
        FpSpread1.Width = Me.Width - 30
        FpSpread1.Height = Me.Height - 150
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        Panel1.Top = Me.Height - 75

        Dim ObjBtnFkey() As Button
        Dim LoopCount As Integer
        Dim CmdFkeySpace As Integer

        ' ファンクション品目
        ObjBtnFkey = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        'ファンクションボタンサイズ
        CmdFkeySpace = Int((Panel1.Width - 65) / 12)

        ObjBtnFkey(0).Left = 5
        ObjBtnFkey(0).Top = 5
        ObjBtnFkey(0).Width = CmdFkeySpace
        ObjBtnFkey(0).Height = 20
        ' This is where the first button loses its tab stop, since the loop in Load only reaches
        ' buttons 2 to 12.
        ObjBtnFkey(0).TabStop = False


        ' Each following button sits 5 pixels to the right of the previous one and copies its top,
        ' width and height.
        For LoopCount = 0 To ObjBtnFkey.Length - 2
            ObjBtnFkey(LoopCount + 1).Left = ObjBtnFkey(LoopCount).Left + ObjBtnFkey(LoopCount).Width + 5
            ObjBtnFkey(LoopCount + 1).Top = ObjBtnFkey(LoopCount).Top
            ObjBtnFkey(LoopCount + 1).Width = ObjBtnFkey(LoopCount).Width
            ObjBtnFkey(LoopCount + 1).Height = ObjBtnFkey(LoopCount).Height
        Next

    End Sub

    ''' <summary>
    ''' Single handler for all twelve buttons and for the function keys routed from KeyDown. It
    ''' branches on the sender's name.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click

        Dim Msg, MsgStyle As String
        Dim MsgDefault As Integer

        ' A disabled, hidden or blank-label button does nothing. For F10 in that state an Esc
        ' keystroke is sent, and any error from sending it is ignored.
        If CType(sender, Button).Enabled = False Or CType(sender, Button).Visible = False Or CType(sender, Button).Text = "" Then
            If CType(sender, Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If

            Exit Sub
        End If

        Select Case CType(sender, Button).Name
            Case CmdFkey1.Name                              '' F1 読込

                ' The shared array is reset to a single element before the list dialog opens. Only
                ' an upper bound of 7 afterwards (eight elements) counts as a row picked. Any
                ' other size, including the single element set here, loads nothing.
                ReDim PubStrTblArg001(0)
                PubIntCtrl001 = C_JOBINQ
                ComFrmDtZaikoIdouLine.ShowInTaskbar = False
                Call ComFrmDtZaikoIdouLine.ShowDialog()

                If UBound(PubStrTblArg001) = 7 Then

                    S_FormClear(0)
                    ' 一覧で選んだ行の分社・倉庫・商品区分（要素1,2,4）で読み直す
                    txtBlanchNo.Text = PubStrTblArg001(1)
                    txtSokoNo.Text = PubStrTblArg001(2)
                    txtCategoryId.Text = PubStrTblArg001(4)

                    ' The date comes from element 3 and the category from element 6. The
                    ' category's numeric code is turned into the combo index that matches it.
                    Me.txtNyuShukoDay.Text = PubStrTblArg001(3)
                    CmbKubun.SelectedIndex = ComMjComboBox.P_SearchComboCode(CInt(PubStrTblArg001(6)), CmbKubun)
                    ' Reloads the grid from the header fields just filled, which also sets the job
                    ' mode.
                    BtnF5_Click(sender, e)

                    If FpSpread1.ActiveSheet.RowCount > 0 Then

                        ObjIntTargetRow = P_SearchGridData(PubStrTblArg001(7), PubStrTblArg001(5))    '要素7=BlcNo, 要素5=IdKey

                        ' The active cell moves only when the picked row was found in the reloaded
                        ' grid.
                        If ObjIntTargetRow >= 0 Then FpSpread1.ActiveSheet.SetActiveCell(ObjIntTargetRow, C_COL_003)    'RowIndexが変わらず

                        FpSpread1.Focus()


                    End If

                End If

            Case CmdFkey2.Name                              '' F2 変更

                ' Change mode requires the maintenance flag, which is set only when the first
                ' argument is "1".
                If ObjBlnMenteAccount = False Then
                    MsgStyle = "操作権限がありません。"
                    Msg = "S"
                    MsgDefault = 1
                    Call ComMjMsgBox.S_MsgBox(MsgStyle, Msg, MsgDefault)
                    Exit Sub
                End If

                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub      '行がない場合

                ObjIntJobMode = C_JOBUPD     'フォーカス制御のため "C_JOBUPD"分岐で変更モードセット 2016.01.04
                Text = ObjstrFrmTitla & " 変更 モード"

                Call S_FormEnabled(True)

                ' The remembered row is clamped to at least C_FORMTOP. If it lies beyond the last
                ' row, the current cell is left where it is.
                If ObjIntTargetRow < C_FORMTOP Then ObjIntTargetRow = C_FORMTOP
                If ObjIntTargetRow > FpSpread1.ActiveSheet.RowCount - 1 Then
                Else
                    Call S_SetInitCurrentCell(ObjIntTargetRow)

                End If

                FpSpread1.Focus()

            Case CmdFkey3.Name                              '' F3 行追

                ' Adding a row is allowed only in input or change mode, and the row is inserted
                ' just below the active row.
                If ObjIntJobMode <> C_JOBADO And ObjIntJobMode <> C_JOBUPD Then Exit Sub

                'カーソル位置の次行にレコード追加
                Call S_SpdAddRow(FpSpread1.ActiveSheet.ActiveRowIndex + 1)
            Case CmdFkey4.Name                              '' F4 行削

                If ObjIntJobMode <> C_JOBADO And ObjIntJobMode <> C_JOBUPD Then Exit Sub
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                ' An active row index of -1 means no row is selected.
                If FpSpread1.ActiveSheet.ActiveRowIndex <= -1 Then Exit Sub               'WhereもNGだった

                Call S_SelectedGrid(FpSpread1.ActiveSheet.ActiveRowIndex, C_COL_000)
            Case CmdFkey5.Name                              '' F5 開始
                ' The remembered row is reset before the reload, so a later F2 starts from the
                ' C_FORMTOP clamp.
                Me.ObjIntTargetRow = C_FLGOFF

                BtnF5_Click(sender, e)

            Case CmdFkey6.Name                              '' F6 選択

                If ObjIntJobMode <> C_JOBADO And ObjIntJobMode <> C_JOBUPD Then Exit Sub
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                If FpSpread1.ActiveSheet.ActiveRowIndex <= -1 Then Exit Sub
                Call S_SelectedGrid(FpSpread1.ActiveSheet.ActiveRowIndex, C_COL_002)
            Case CmdFkey7.Name                              '  F7 在庫照会
                PubIntCtrl001 = C_JOBINQ
                ComFrmDtZaikoLine.ShowInTaskbar = False
                Call ComFrmDtZaikoLine.ShowDialog()
            Case CmdFkey8.Name                              ''F8 仕入
                If ObjIntJobMode <> C_JOBADO And ObjIntJobMode <> C_JOBUPD Then Exit Sub
                If CmdFkey8.Enabled = False Or CmdFkey8.Text = "" Then Exit Sub                               '未使用（参照可）
                If ObjIntJobMode <> C_JOBADO And ObjIntJobMode <> C_JOBUPD Then Exit Sub
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                If FpSpread1.ActiveSheet.ActiveRowIndex <= -1 Then Exit Sub

                ' Column 15 is the same supplier column that Enter handles in KeyDown.
                Call S_SelectedGrid(FpSpread1.ActiveSheet.ActiveRowIndex, 15)
            Case CmdFkey9.Name                              '' F9 削除

                If ObjIntJobMode <> C_JOBADO And ObjIntJobMode <> C_JOBUPD Then Exit Sub
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub

                If P_MsgYorN("全ての明細を削除してよろしいですか？", 1, 1) = False Then Exit Sub

                ' Truncating RowCount to C_FORMTOP drops every detail row, and one blank row is
                ' then added. The database is not touched here.
                FpSpread1.ActiveSheet.RowCount = C_FORMTOP
                Call S_SpdAddRow(C_FORMTOP)
                ObjIntTargetRow = C_FORMTOP

            Case CmdFkey10.Name                             '' F10 更新
                Call S_CmdF10KeyRun()

            Case CmdFkey11.Name                             '' F11 中止
                Dim Msg2 As String
                ' F11 applies only to input or change mode. In any other mode it returns without
                ' prompting.
                Select Case ObjIntJobMode
                    Case C_JOBADO
                        Msg2 = "新規追加"
                    Case C_JOBUPD
                        Msg2 = "更新"
                    Case Else
                        Exit Sub
                End Select
                Msg2 = Msg2 & " を中止しますか？"


                If P_MsgYorN(Msg2, 1, 1) = False Then Exit Sub

                MsgStyle = "中止 しました。"
                Msg = "I"
                MsgDefault = 1
                Call ComMjMsgBox.S_MsgBox(MsgStyle, Msg, MsgDefault)

                ' Cancelling an input clears the grid and returns to no job. Cancelling a change
                ' reloads the saved data through BtnF5_Click, which resets the mode itself, and
                ' the title is then forced to inquiry.
                If ObjIntJobMode = C_JOBADO Then       ' 追加
                    Call S_SpdInit()
                    ObjIntJobMode = C_JOBNON
                Else
                    BtnF5_Click(sender, e)
                    Me.Text = ObjstrFrmTitla & " 照会 モード"
                End If

                Call S_FormEnabled(False)

                ObjIntTargetRow = C_FORMTOP

                CmbKubun.Focus()

            Case CmdFkey12.Name                             '' F12 終了(戻る) 
                ' The mode is reset and the title stripped of its suffix before the form closes.
                ObjIntJobMode = C_JOBNON
                Me.Text = ObjstrFrmTitla & ""
                Me.Close()

        End Select
    End Sub

    ''' <summary>
    ''' Shared by the F5 button, F1 and F11. It checks the header, clears the grid and fills it
    ''' through P_FormSet. An empty result starts input mode with one new row, and a non-empty
    ''' result opens inquiry mode with the sheet locked.
    ''' </summary>
    Private Sub BtnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnF5.Click
        '処理開始ボタン
        If P_DataCheckHeader() = False Then Exit Sub            '必須項目チェック

        Call S_SpdInit()        'スプレッドのクリア
        Call P_FormSet()

        If FpSpread1.ActiveSheet.RowCount = 0 Then
            ObjIntJobMode = C_JOBADO
            Me.Text = ObjstrFrmTitla + " 入力 モード"

            ' The first blank row is added here so input mode never starts with an empty grid, and
            ' the current cell is then set to C_FORMTOP.
            Call S_SpdAddRow(C_FLGOFF)
            Call S_FormEnabled(True)

            Call S_SetInitCurrentCell(C_FORMTOP)

        Else

            ObjIntJobMode = C_JOBINQ
            Me.Text = ObjstrFrmTitla + " 照会 モード"

            Call S_FormEnabled(False)       '含シートロック
        End If
    End Sub

End Class
