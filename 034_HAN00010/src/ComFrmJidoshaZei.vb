' Shows vehicle tax data in a FarPoint Spread grid, either to choose from (view mode) or to edit
' and save (setup mode), depending on a shared control value read at load. Load sets the mode and
' the window size, splits the constant month and car-type lists, fills the arrays and then the
' grid, and selects old or new data by comparing today's date with a cutoff. KeyDown sends F5, F9,
' F10 and F12 to the button handlers or commands. In setup mode, closing first validates the grid,
' copies it to the work table once, and then updates both tax tables. Resize keeps a minimum size
' and moves the grid and buttons with the window.
Imports FarPoint.Win.Spread
Partial Class ComFrmJidoshaZei
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is disposed only on an explicit dispose, and the Finally
            ' block makes sure the base form is still disposed if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lblInfo = New System.Windows.Forms.Label
        Me.CmdExit = New System.Windows.Forms.Button
        Me.CmdCancel = New System.Windows.Forms.Button
        Me.lblTopInfo = New System.Windows.Forms.Label
        Me.CmdF5Key = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmbSelCarType = New System.Windows.Forms.ComboBox
        Me.lblCarType = New System.Windows.Forms.Label
        Me.CmbSelect = New System.Windows.Forms.ComboBox
        Me.lblSelect = New System.Windows.Forms.Label
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = ""
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(10, 30)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(770, 500)
        Me.FpSpread1.TabIndex = 26
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(10, 540)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(225, 12)
        Me.lblInfo.TabIndex = 25
        Me.lblInfo.Text = "削除：全車種を削除してから名称を空白にする"
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExit.Location = New System.Drawing.Point(711, 535)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExit.Size = New System.Drawing.Size(70, 25)
        Me.CmdExit.TabIndex = 24
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "F12:Exit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdCancel
        '
        Me.CmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCancel.Location = New System.Drawing.Point(595, 535)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdCancel.Size = New System.Drawing.Size(70, 25)
        Me.CmdCancel.TabIndex = 27
        Me.CmdCancel.TabStop = False
        Me.CmdCancel.Text = "F9:中止"
        Me.CmdCancel.UseVisualStyleBackColor = False
        '
        'lblTopInfo
        '
        Me.lblTopInfo.AutoSize = True
        Me.lblTopInfo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTopInfo.Location = New System.Drawing.Point(500, 10)
        Me.lblTopInfo.Name = "lblTopInfo"
        Me.lblTopInfo.Size = New System.Drawing.Size(102, 15)
        Me.lblTopInfo.TabIndex = 28
        Me.lblTopInfo.Text = "自動車税 選択"
        '
        'CmdF5Key
        '
        Me.CmdF5Key.BackColor = System.Drawing.SystemColors.Control
        Me.CmdF5Key.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdF5Key.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdF5Key.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdF5Key.Location = New System.Drawing.Point(350, 535)
        Me.CmdF5Key.Name = "CmdF5Key"
        Me.CmdF5Key.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdF5Key.Size = New System.Drawing.Size(90, 25)
        Me.CmdF5Key.TabIndex = 29
        Me.CmdF5Key.TabStop = False
        Me.CmdF5Key.Text = "F5:対象車両"
        Me.CmdF5Key.UseVisualStyleBackColor = False
        '
        'CmbSelCarType
        '
        Me.CmbSelCarType.FormattingEnabled = True
        Me.CmbSelCarType.Location = New System.Drawing.Point(295, 5)
        Me.CmbSelCarType.Name = "CmbSelCarType"
        Me.CmbSelCarType.Size = New System.Drawing.Size(200, 20)
        Me.CmbSelCarType.TabIndex = 42
        '
        'lblCarType
        '
        Me.lblCarType.AutoSize = True
        Me.lblCarType.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!)
        Me.lblCarType.Location = New System.Drawing.Point(230, 10)
        Me.lblCarType.Name = "lblCarType"
        Me.lblCarType.Size = New System.Drawing.Size(63, 14)
        Me.lblCarType.TabIndex = 41
        Me.lblCarType.Text = "車種選択"
        '
        'CmbSelect
        '
        Me.CmbSelect.FormattingEnabled = True
        Me.CmbSelect.Location = New System.Drawing.Point(75, 5)
        Me.CmbSelect.Name = "CmbSelect"
        Me.CmbSelect.Size = New System.Drawing.Size(150, 20)
        Me.CmbSelect.TabIndex = 40
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.Font = New System.Drawing.Font("ＭＳ 明朝", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelect.Location = New System.Drawing.Point(10, 10)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(63, 14)
        Me.lblSelect.TabIndex = 39
        Me.lblSelect.Text = "新旧選択"
        '
        'ComFrmJidoshaZei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.CmbSelCarType)
        Me.Controls.Add(Me.lblCarType)
        Me.Controls.Add(Me.CmbSelect)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.CmdF5Key)
        Me.Controls.Add(Me.lblTopInfo)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.CmdExit)
        Me.Name = "ComFrmJidoshaZei"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ComFrmJidoshaZei"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' The buttons are passed as the sender to CmdBtn_Click by the key handler, so each F key does
    ''' the same thing as clicking its button.
    ''' </summary>
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblTopInfo As System.Windows.Forms.Label
    Public WithEvents CmdF5Key As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CmbSelCarType As System.Windows.Forms.ComboBox
    Friend WithEvents lblCarType As System.Windows.Forms.Label
    Friend WithEvents CmbSelect As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelect As System.Windows.Forms.Label

    '********************************************************************************
    '機能:フォームクローズイベント
    '
    '引数:sender：呼び元 e:イベントパラメータ
    '
    '戻り値:なし
    '
    '********************************************************************************
    Private Sub ComFrmJidoshaZei_FormClosed(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                            Handles Me.FormClosed
        ' Disposing on FormClosed frees the grid and controls as soon as the form closes, so this
        ' instance cannot be shown again.
        Me.Dispose()
    End Sub


    '********************************************************************************
    '機能:フォームクロージングイベント
    '
    '引数:sender：呼び元 e:イベントパラメータ
    '
    '戻り値:なし
    '
    '********************************************************************************
    Private Sub ComFrmJidoshaZei_FormClosing(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                             Handles Me.FormClosing
        '設定モード且つ更新マークがついている場合
        If ObjBlnMenteMode Then
            ' Load sets ObjBlnUpdate to True in setup mode and False in view mode, so saving
            ' normally happens only in setup mode.
            If ObjBlnUpdate Then
                ' If validation fails, the close is cancelled and nothing is saved, so the user
                ' can correct the grid.
                If Me.P_DataCheck() = False Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' The argument selects which grid data is copied (1 while the new-rule view is
                ' shown, 2 otherwise), and ObjBlnHairetusUpdated skips the copy if it has already
                ' been done.
                If ObjBlnNowViewNew Then
                    If Not ObjBlnHairetusUpdated Then
                        Call Me.S_SetSpreadToWorkTableNew(1)
                        ObjBlnHairetusUpdated = True
                    End If
                Else
                    If Not ObjBlnHairetusUpdated Then
                        Call Me.S_SetSpreadToWorkTableNew(2)
                        ObjBlnHairetusUpdated = True
                    End If
                End If

                '新旧自動車税テーブルを更新
                If P_UpdateNewType(True) = False Then
                    Call ComMjMsgBox.S_MsgBox("設定に失敗しました。(" & "1" & ")", "S", 1)
                End If

                ' The table update runs once with True and once with False. A failure only shows
                ' the same message with code 1 and does not cancel, so the form still closes.
                If P_UpdateNewType(False) = False Then
                    Call ComMjMsgBox.S_MsgBox("設定に失敗しました。(" & "1" & ")", "S", 1)
                End If
            End If
        End If
    End Sub


    '********************************************************************************
    '機能:フォームロードイベント
    '
    '引数:sender：呼び元 e:イベントパラメータ
    '
    '戻り値:なし
    '
    '********************************************************************************
    Private Sub ComFrmJidoshaZei_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Marks the initial setup and is cleared only after the combo selection below has been
        ' made.
        ObjFirstFlg = True
        ' KeyPreview lets the form's KeyDown see function keys even while a child control has
        ' focus.
        Me.KeyPreview = True

        '表示位置を調整
        ObjIntMinWidth = 800 * PubDblAdjustFactor
        ObjIntMinHeight = 600 * PubDblAdjustFactor
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight
        ' The window is widened to the screen width minus 100 scaled pixels, and that width
        ' becomes the minimum. For example, with factor 1 on a 1920-wide screen the width and
        ' minimum are both 1820 and Left is 50. The minimum height stays at 600 times the factor.
        Me.Width = System.Windows.Forms.Screen.GetBounds(Me).Width - 100 * PubDblAdjustFactor
        ObjIntMinWidth = Me.Width
        Me.Left = 50
        '最終変更日を'-'で表示
        Me.Text = MjComFileCtrl.P_GetVersion(0)
        '設定モードを設定
        If PubStrCtrl001 = "1" Then
            ' A value of "1" means view mode; any other value gives setup mode.
            ObjBlnMenteMode = False
        Else
            ObjBlnMenteMode = True
        End If

        lblInfo.Visible = False

        '表示モード設定
        If Not ObjBlnMenteMode Then
            ' View mode hides Cancel, shows the F5 button with a tooltip, and sets ObjBlnUpdate to
            ' False so closing skips validation and saving.
            Me.Text = Me.Text & "自動車税 選択"
            Me.lblTopInfo.Text = PubStrCtrl010
            Me.CmdCancel.Visible = False
            Me.CmdF5Key.Visible = True
            ToolTip1.InitialDelay = 2000
            ToolTip1.ReshowDelay = 1000
            ToolTip1.AutoPopDelay = 10000
            ToolTip1.ShowAlways = True
            ToolTip1.SetToolTip(Me.CmdF5Key, "設定済対象車両情報表示")
            ObjBlnUpdate = False
        Else
            Me.Text = Me.Text & "自動車税 設定"
            Me.lblTopInfo.Text = ""
            Me.CmdF5Key.Visible = False
            ObjBlnUpdate = True
        End If

        ' Each comma-separated entry of the constant strings becomes one array element.
        ObjStrTblAllMonth = ObjCnAllMonth.Split(",")
        ObjStrTypeNameOld = ObjCnStrCarTypeOld.Split(",")
        ObjStrTypeNameNew = ObjCnStrCarTypeNew.Split(",")

        'ComFrmJidoshaZeiDataから配列へ移す
        Call S_SetHairetsuZeiData()

        'Spreadへデータを移す
        Call S_SetHairetsuZeiDataFromDB()

        ObjStrSelectedCarType = ""

        '車種選択コンボボックス設定
        Me.CmbSelect.DropDownStyle = ComboBoxStyle.DropDownList
        Me.CmbSelect.Items.Clear()
        Me.CmbSelect.Items.Add("旧:2016/04/01前")
        Me.CmbSelect.Items.Add("新:2016/04/01以降")
        ' The dates are compared as strings, which orders them correctly only when both use the
        ' same zero-padded format. Index 0 selects old data and index 1 new data.
        If MjComStringProc.P_DateFormat2(Now.ToString(), 0) < CnStrNewDataDay Then
            Me.CmbSelect.SelectedIndex = 0
        Else
            Me.CmbSelect.SelectedIndex = 1
        End If

        Me.lblSelect.Visible = True
        Me.CmbSelect.Visible = True

        ObjFirstFlg = False

        Dim im As InputMap

        ' This map applies while the grid or its cell editor has focus. Mapping F1–F12 and Enter
        ' to no action stops the grid from using these keys, so they reach the form's KeyDown.
        im = Me.FpSpread1.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        With im
            .Put(New Keystroke(Keys.F1, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F2, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F3, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F4, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F5, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F6, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F7, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F8, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F9, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F10, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F11, Keys.None), SpreadActions.None)
            .Put(New Keystroke(Keys.F12, Keys.None), SpreadActions.None)
            'ENTERキーの動き
            .Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
        End With

    End Sub

    '********************************************************************************
    '機能:フォームキーダウンイベント
    '
    '引数:sender：呼び元 e:イベントパラメータ
    '
    '戻り値:なし
    '
    '********************************************************************************
    Private Sub ComFrmJidoshaZei_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles Me.KeyDown

        Dim intKeyCode As Short
        Dim intKeyData As Short
        Dim intControlKeyDown As Short

        intKeyCode = CType(e.KeyCode, Short)     'キーコード取得 
        ' Dividing by &H10000 keeps only the modifier bits. For example, F5 alone gives 0, and
        ' Shift+F5 (&H10074) gives 1.
        intKeyData = CType((e.KeyData \ &H10000), Short)
        ' The flag is set only when Control is pressed alone; Control with Shift or Alt goes to
        ' the modified branch below.
        If e.Modifiers = Keys.Control Then
            intControlKeyDown = 1                'コントロールキー・シフトキー
        Else
            intControlKeyDown = 0
        End If

        If intControlKeyDown = 0 Then
            If intKeyData = 0 Then              '修飾子キーが押されていない？
                Select Case intKeyCode

                    Case System.Windows.Forms.Keys.F1

                    Case System.Windows.Forms.Keys.F2

                    Case System.Windows.Forms.Keys.F3

                    Case System.Windows.Forms.Keys.F4

                    Case System.Windows.Forms.Keys.F5
                        ' F5 works only when its button is visible, which is view mode.
                        If Me.CmdF5Key.Visible = True Then
                            CmdBtn_Click(CmdF5Key, e)
                        End If

                    Case System.Windows.Forms.Keys.F6

                    Case System.Windows.Forms.Keys.F7

                    Case System.Windows.Forms.Keys.F8

                    Case System.Windows.Forms.Keys.F9
                        CmdBtn_Click(CmdCancel, e)

                    Case System.Windows.Forms.Keys.F10
                        ' F10 has no button and calls its command directly.
                        Call S_CmdF10KeyRun()

                    Case System.Windows.Forms.Keys.F11

                    Case System.Windows.Forms.Keys.F12
                        ' F12 runs the Exit button's handler.
                        CmdBtn_Click(CmdExit, e)


                End Select
            Else
                ' Shift or Alt with a function key has case entries but performs no action.
                Select Case intKeyCode

                    Case System.Windows.Forms.Keys.F1

                    Case System.Windows.Forms.Keys.F2

                    Case System.Windows.Forms.Keys.F3

                    Case System.Windows.Forms.Keys.F4

                    Case System.Windows.Forms.Keys.F5

                    Case System.Windows.Forms.Keys.F6

                End Select
            End If
        Else
            ' Control with a function key performs no action.
            Select Case intKeyCode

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

    '********************************************************************************
    '機能:リサイズイベント
    '
    '引数:sender：呼び元 e:イベントパラメータ
    '
    '戻り値:なし
    '
    '********************************************************************************
    Private Sub ComFrmJidoshaZei_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        'エラー時次の行へ
        Call Err.Clear()
        ' Errors from the size and position assignments are skipped so the remaining controls
        ' still get placed. Normal error handling is restored at the end.
        On Error Resume Next

        '右方向(800*600以下にならないように)
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        '下方向(600*400以下にならないように)
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight

        '幅調整
        Me.FpSpread1.Width = Me.Width - 30 * PubDblAdjustFactor
        ' With factor 1 and an 800 by 600 window, the grid becomes 770 by 500, the same as the
        ' designer size.
        Me.FpSpread1.Height = Me.Height - 100 * PubDblAdjustFactor

        '削除情報表示位置調整
        Me.lblInfo.Top = Me.Height - 60 * PubDblAdjustFactor

        '終了ボタン位置調整
        Me.CmdExit.Top = Me.Height - 65 * PubDblAdjustFactor
        ' With factor 1 and width 800, Exit is placed at Left 710 and Cancel at Left 560.
        Me.CmdExit.Left = Me.Width - 90 * PubDblAdjustFactor
        Me.CmdCancel.Top = Me.Height - 65 * PubDblAdjustFactor
        Me.CmdCancel.Left = Me.Width - 240 * PubDblAdjustFactor
        ' The F5 button sits 5 pixels below the grid. For example, grid top 30 plus height 500
        ' gives 535, the designer position.
        Me.CmdF5Key.Top = Me.FpSpread1.Top + Me.FpSpread1.Height + 5

        'システムをエラー時アクション標準に戻す
        On Error GoTo 0

    End Sub

End Class
