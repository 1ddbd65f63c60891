' Runs a maintenance screen for payment rows attached to a selected customer record, with the rows
' listed in a FarPoint Spread grid and edited through a row of input fields. All twelve
' function-key buttons share one click handler that branches on the sender's name, and
' ObjIntJobMode is the shared state deciding which keys act: F2 sets 3 for change, F3 sets 2 for
' new, F9 briefly sets 4 for delete, and F7/F8 require 1. Each successful write clears the form,
' reloads the grid from txtCustomerCd with P_FormSetGrid, disables the inputs and puts the title
' back to inquiry mode. The input fields share focus, Enter-key and leave handlers that set the
' IME, select text, move focus and reformat values before recalculating the total, while S_SpdInit
' builds the 20-column grid layout.
Imports MjCom.user.Han00080
Imports MjCom.user.Cp8getE2

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '*****************************************************************************************************
    '　処理名：共通エリア領域
    '*****************************************************************************************************

    ''' <summary>データモード</summary>
    ''' <remarks></remarks>
    Private ObjIntJobMode As Integer
    ''' <summary>タイトルラベル用フォーム文字列</summary>
    ''' <remarks></remarks>
    Private ObjstrFrmTitla As String
    ''' <summary>データ保守権限</summary>
    ''' <remarks></remarks>
    Private ObjBlnMenteAccount As Boolean
    ''' <summary>スプレッド最大列数</summary>
    ''' <remarks></remarks>
    Private Const ObjSpdColMax As Integer = 20

    ''' <summary>
    ''' Header renderers are kept in fields and created once in S_SpdInit: gc1 for the column header
    ''' row, gc2 for the row header column and gc3 for the sheet corner.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer

    ''' <summary>
    ''' Line borders are built in S_SpdInit and paired with gc1 to gc3 for the same three header
    ''' areas.
    ''' </summary>
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder

    ''' <summary>スプレッド　選択行</summary>
    ''' <remarks></remarks>
    Private ObjIntSelectedRowIndex As Integer

    ''' <summary>
    ''' These controls are declared WithEvents so the Handles clauses below can bind their events.
    ''' </summary>
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents txtCustomerCd As System.Windows.Forms.TextBox
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents CmbJishaFutanKbn As System.Windows.Forms.ComboBox
    Friend WithEvents txtJishaFutanKin As System.Windows.Forms.TextBox
    Friend WithEvents txtNyukinGaku As System.Windows.Forms.TextBox
    Friend WithEvents txtNyukinDay As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalKin As System.Windows.Forms.Label
    Friend WithEvents lblBlcNo As System.Windows.Forms.Label
    Friend WithEvents lblNyukinDay As System.Windows.Forms.Label
    Friend WithEvents txtYobiTxt1 As System.Windows.Forms.TextBox
    Friend WithEvents CmbYobiTxt2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKasanFlg As System.Windows.Forms.Label

    ''' <summary>
    ''' ファンクションキー処理
    ''' </summary>
    ''' <param name="sender">呼び出し元のオブジェクト情報を保持しているオブジェクト変数</param>
    ''' <param name="e">イベントの発生時の状態を格納しているオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        ' Message pieces are passed to ComMjMsgBox.S_MsgBox in the order text, type ("S" or "I")
        ' and button code.
        Dim W_intRtn As Integer
        Dim W_strMsgString As String
        Dim W_strMsgTitle As String
        Dim W_intMsgButton As Integer

        ''使用不可の場合はチェック動作を行わない
        If CType(sender, System.Windows.Forms.Button).Enabled = False Or _
           CType(sender, System.Windows.Forms.Button).Visible = False Or _
           CType(sender, System.Windows.Forms.Button).Text = "" Then

            ' A disabled, hidden or blank-caption key does nothing, except F10, which sends ESC to
            ' the focused control. On Error Resume Next makes a SendKeys failure still reach the
            ' early exit.
            If CType(sender, System.Windows.Forms.Button).Name = CmdFkey10.Name Then
                'F10クリア対応
                On Error Resume Next
                System.Windows.Forms.SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If

            Exit Sub
        End If

        ' The branch is picked by comparing the button's Name with each known key button, so
        ' renaming a button in the designer changes nothing here.
        Select Case CType(sender, System.Windows.Forms.Button).Name

            Case CmdFkey1.Name
                '***************************************
                '   CmdF1 照会処理(選択行データ再表示)
                '***************************************
                ComMjVariable.PubStrSelectIndex1 = "0"
                ' The shared selection value is reset to "0" before the selection dialog opens, so
                ' a dialog closed without a choice leaves "0" and the reload below is skipped.
                ComMjVariable.PubIntCtrl001 = 0

                ' The selection dialog is modal and passes back its result only through
                ' ComMjVariable.PubStrSelectIndex1. Me.Activate brings focus back to this form
                ' once the modal forms close.
                ComFrmDtUrikakeLine.ShowInTaskbar = False
                ComFrmDtUrikakeLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                Me.Activate()

                ' Any value other than "0" is treated as a key for P_FormSet. The form is cleared
                ' with S_FormClear(0) before loading, so a load failure leaves it empty.
                If ComMjVariable.PubStrSelectIndex1 <> "0" Then
                    '選択エラー以外のみデータを表示する

                    Call S_FormClear(0)

                    ' On a load failure the error message is shown and the title keeps its
                    ' previous mode text.
                    If P_FormSet(ComMjVariable.PubStrSelectIndex1) = False Then
                        W_strMsgString = "データ表示エラー"
                        W_strMsgTitle = "S"
                        W_intMsgButton = 1
                        Call ComMjMsgBox.S_MsgBox(W_strMsgString, W_strMsgTitle, W_intMsgButton)
                        'エラー時は何もしない
                        ' 処理は終了 
                        Exit Sub
                    End If

                    ' The grid gets focus only when it has rows.
                    Me.Text = ObjstrFrmTitla & " 照会 モード"

                    '詳細を設定後その該当行にフォーカスする
                    If FpSpread1.ActiveSheet.RowCount > 0 Then
                        Call FpSpread1.Focus()
                    End If

                End If

            Case CmdFkey2.Name
                '*********************************************************
                '   CmdF2 変更処理(加算・加算済データは更新不能)
                '*********************************************************
                If Trim(lblBlcNo.Text & "") = "" Or Trim(lblNyukinDay.Text & "") = "" Or Trim(txtCustomerCd.Text & "") = "" Then
                    ' Change needs a loaded row, meaning a non-blank block number, payment date
                    ' and customer code. Appending "" turns a Nothing text into an empty string
                    ' before Trim.
                    Call ComMjMsgBox.S_MsgBox("変更対象データを選択して下さい。", "S", 1)
                    Exit Sub
                End If

                ' The permission check comes after the selection check, so a user without rights
                ' who has no row selected sees the selection message first.
                If ObjBlnMenteAccount = False Then
                    Call ComMjMsgBox.S_MsgBox("操作権限がありません。", "S", 1)
                    Exit Sub
                End If

                ' Any non-blank value in lblKasanFlg blocks both change and delete, since F9 only
                ' works from the mode 3 entered here.
                If Trim(lblKasanFlg.Text & "") <> "" Then
                    Call ComMjMsgBox.S_MsgBox("加算済データは変更・削除できません。", "S", 1)
                    Exit Sub
                End If

                ' Mode 3 is what F9 (delete), F10 (save) and F11 (cancel) check for to treat the
                ' form as being changed.
                ObjIntJobMode = 3
                Me.Text = ObjstrFrmTitla & " 変更 モード"

                ' S_FormEnabled(True) unlocks the input fields for editing. The inquiry-mode paths
                ' pass False to lock them again.
                Call S_FormEnabled(True)

            Case CmdFkey3.Name
                '***************************
                '   CmdF3 新規追加処理
                '***************************

                If ObjBlnMenteAccount = False Then
                    Call ComMjMsgBox.S_MsgBox("操作権限がありません。", "S", 1)
                    Exit Sub
                End If

                ' New rows are added under the customer code already on the form, so a customer
                ' record must be loaded first.
                If Trim(txtCustomerCd.Text & "") = "" Then
                    Call ComMjMsgBox.S_MsgBox("作成対象対象の一括請求売掛データを選択して下さい。", "S", 1)
                    Exit Sub
                End If

                ' The form is cleared with argument 1, as every post-write path does, while F1
                ' uses 0.
                Call S_FormClear(1)

                ObjIntJobMode = 2
                Me.Text = ObjstrFrmTitla & " 新規 モード"

                Call S_FormEnabled(True)

                'グリッド部分初期値設定
                txtNyukinDay.Text = MjComStringProc.P_GetDayOfNow(0)

                ' Integer 0 is converted implicitly to the text "0". The amount fields, the total
                ' label and both combo boxes start at zero or their first item, and the date
                ' starts at P_GetDayOfNow(0).
                txtNyukinGaku.Text = 0

                ' SelectedIndex = 0 needs each combo box to hold at least one item. An empty list
                ' throws ArgumentOutOfRangeException.
                CmbYobiTxt2.SelectedIndex = 0

                txtJishaFutanKin.Text = 0

                CmbJishaFutanKbn.SelectedIndex = 0

                txtYobiTxt1.Text = ""

                ''合計欄のクリア
                lblTotalKin.Text = 0

            Case CmdFkey5.Name
                '*********************************************************
                '   CmdF5 再表示処理
                '*********************************************************
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If

                If Me.ActiveControl.Name <> FpSpread1.Name Then
                    Exit Sub
                End If

                If FpSpread1.ActiveSheet.ActiveColumnIndex = 0 Then
                    If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 Then
                        Call S_SelectedGrid(FpSpread1.ActiveSheet.ActiveRowIndex)
                    End If
                End If

            ' F7 and F8 are identical except for the argument to P_UpdateKasanMikasan (0 for F7, 1
            ' for F8), and both run only in mode 1. On success the header is reloaded by customer
            ' code, then the detail fields are cleared and the grid is reloaded.
            Case CmdFkey7.Name
                '*********************************************************
                '   CmdF7 加算ボタン処理
                '*********************************************************
                If ObjIntJobMode <> 1 Then Exit Sub

                '加算未加算更新SQL作成および実行処理
                If P_UpdateKasanMikasan(0) = True Then

                    'データ再表示
                    If P_FormSet(Trim(txtCustomerCd.Text & "")) = False Then

                        ' A reload failure stops before the grid refresh, so the grid can still
                        ' show rows from before the flag update.
                        W_strMsgString = "データ表示エラー"
                        W_strMsgTitle = "S"
                        W_intMsgButton = 1
                        Call ComMjMsgBox.S_MsgBox(W_strMsgString, W_strMsgTitle, W_intMsgButton)
                        'エラー時は何もしない
                        ' 処理は終了
                        Exit Sub
                    End If

                    Me.Text = ObjstrFrmTitla & " 照会 モード"

                    '詳細を設定後その該当行にフォーカスする
                    If FpSpread1.ActiveSheet.RowCount > 0 Then
                        Call FpSpread1.Focus()
                    End If

                    'グリッド表示処理
                    Call S_FormClear(1)

                    'グリッド表示処理
                    W_intRtn = P_FormSetGrid(txtCustomerCd.Text & "")

                End If

            ' F8 follows the same reload sequence as F7, but passes 1 to the flag update.
            Case CmdFkey8.Name
                '*********************************************************
                '   CmdF8 抹消ボタン処理
                '*********************************************************
                If ObjIntJobMode <> 1 Then Exit Sub

                '加算未加算更新SQL作成および実行処理
                If P_UpdateKasanMikasan(1) = True Then

                    'データ再表示
                    If P_FormSet(Trim(txtCustomerCd.Text & "")) = False Then

                        W_strMsgString = "データ表示エラー"
                        W_strMsgTitle = "S"
                        W_intMsgButton = 1
                        Call ComMjMsgBox.S_MsgBox(W_strMsgString, W_strMsgTitle, W_intMsgButton)
                        'エラー時は何もしない
                        ' 処理は終了
                        Exit Sub
                    End If

                    Me.Text = ObjstrFrmTitla & " 照会 モード"

                    '詳細を設定後その該当行にフォーカスする
                    If FpSpread1.ActiveSheet.RowCount > 0 Then
                        Call FpSpread1.Focus()
                    End If

                    'グリッド表示処理
                    Call S_FormClear(1)

                    'グリッド表示処理
                    W_intRtn = P_FormSetGrid(txtCustomerCd.Text & "")

                End If

            ' Delete works only in mode 3, which F2 enters after the add-on flag check. The mode
            ' is raised to 4 before P_Update runs, and on failure it drops back to 3 so F9 or F11
            ' can still be used.
            Case CmdFkey9.Name
                '***************************
                '   CmdF9 削除指示ボタン処理
                '***************************

                'データモード以外は処理を行わない
                If ObjIntJobMode <> 3 Then Exit Sub

                '削除実行確認
                If ComMjMsgBox.P_MsgYorN("削除してよろしいですか？", 1, 1) = False Then Exit Sub

                'データモードセット
                ObjIntJobMode = 4

                '実行処理
                If P_Update() = False Then
                    ' 実行処理エラーであればモードを戻す
                    ObjIntJobMode = 3
                    Call ComMjMsgBox.S_MsgBox("エラーが発生しました。 再度削除要求するか中止終了して下さい。", "S", 1)
                    Exit Sub
                End If

                ' After a delete the grid is rebuilt from the customer code still on the form. The
                ' mode is reset to 0, so F7, F8, F9 and F11 stay idle until another key sets a
                ' mode.
                Call S_FormClear(1)

                'グリッド表示処理
                W_intRtn = P_FormSetGrid(txtCustomerCd.Text & "")

                Call ComMjMsgBox.S_MsgBox("削除しました。", "I", 1)

                Call S_FormEnabled(False)

                ObjIntJobMode = 0
                Me.Text = ObjstrFrmTitla & " 照会 モード"

                If FpSpread1.ActiveSheet.RowCount > 0 Then
                    Call FpSpread1.Focus()
                End If

            Case CmdFkey10.Name
                '***************************
                '   CmdF10 更新実行処理
                '***************************
                If CmdFkey10.Enabled = True Then
                    ' S_CmdF10KeyRun checks the button state again because ProcessCmdKey also
                    ' calls it directly from the keyboard.
                    Call S_CmdF10KeyRun()
                End If

            Case CmdFkey11.Name
                '************************************
                '   CmdF11 新規追加・変更中止処理
                '************************************

                Select Case ObjIntJobMode
                    ' Only modes 2 and 3 can be cancelled. In any other mode F11 exits without a
                    ' prompt.
                    Case 2
                        W_strMsgString = "新規追加"
                    Case 3
                        W_strMsgString = "更新"
                    Case Else
                        Exit Sub
                End Select

                ' For example, in mode 3 the prompt reads "更新 を中止しますか？".
                W_strMsgString = W_strMsgString & " を中止しますか？"

                If ComMjMsgBox.P_MsgYorN(W_strMsgString, 1, 1) = False Then Exit Sub

                'グリッド表示処理
                W_intRtn = P_FormSetGrid(txtCustomerCd.Text & "")

                ' Cancelling reloads the grid but does not reset ObjIntJobMode, which the row
                ' restore below still reads.
                Call ComMjMsgBox.S_MsgBox("中止 しました。", "I", 1)

                Call S_FormEnabled(False)

                Me.Text = ObjstrFrmTitla & " 照会 モード"

                ' The row remembered in ObjIntSelectedRowIndex is re-selected only when the active
                ' row index is at least that value. For example, a remembered row 2 with active
                ' row 3 is re-selected, but with active row 1 it is not.
                If ObjIntJobMode = 3 Then
                    If FpSpread1.ActiveSheet.ActiveRowIndex >= ObjIntSelectedRowIndex Then
                        Call S_SelectedGrid(ObjIntSelectedRowIndex)
                    End If
                End If

            Case CmdFkey12.Name
                '***************************
                '  CmdF12 終了処理
                '***************************

                ObjIntJobMode = 0
                ' F12 sets the mode to 0 and drops the mode suffix from the title before closing.
                Me.Text = ObjstrFrmTitla & ""

                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' CmdF10更新実行処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_CmdF10KeyRun()

        ' The save path is shared by the F10 button and the F10 key. It runs the input check, then
        ' P_Update, then the same clear-reload-lock sequence used after a delete.
        Dim W_strMsgString As String
        Dim W_strMsgTitle As String
        Dim W_intMsgButton As Integer

        '使用不可の場合はチェック動作を行わない
        If CmdFkey10.Enabled = False Or _
           CmdFkey10.Visible = False Or _
           Trim(CmdFkey10.Text & "") = "" Then Exit Sub

        '入力チェック
        If P_DataCheck() = False Then Exit Sub

        ' P_Update runs only when P_DataCheck passes. On failure the mode and the enabled inputs
        ' are kept, so the user can press F10 again or cancel with F11.
        If P_Update() = False Then

            W_strMsgString = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            W_strMsgTitle = "S"
            W_intMsgButton = 1
            Call ComMjMsgBox.S_MsgBox(W_strMsgString, W_strMsgTitle, W_intMsgButton)
            'エラー時は何もしない
            ' 処理は終了
            Exit Sub
        End If

        Call S_FormClear(1)

        'グリッド表示処理
        Dim W_intRtn = P_FormSetGrid(txtCustomerCd.Text & "")

        '更新成功メッセージ
        Select Case ObjIntJobMode
            ' Here the variable names are swapped. W_strMsgTitle carries the message text and
            ' W_strMsgString carries the type "I", which keeps the usual text, type, button
            ' argument order. Modes other than 2 and 3 show no message.
            Case 2
                W_strMsgTitle = "追加 しました。"
                W_strMsgString = "I"
                W_intMsgButton = 1
                Call ComMjMsgBox.S_MsgBox(W_strMsgTitle, W_strMsgString, W_intMsgButton)

            Case 3
                W_strMsgTitle = "更新 しました。"
                W_strMsgString = "I"
                W_intMsgButton = 1
                Call ComMjMsgBox.S_MsgBox(W_strMsgTitle, W_strMsgString, W_intMsgButton)

        End Select

        ' The mode value is left as it was, while the inputs are locked and the title returns to
        ' inquiry mode.
        Call S_FormEnabled(False)

        Me.Text = ObjstrFrmTitla & " 照会 モード"

        If FpSpread1.ActiveSheet.RowCount > 0 Then
            Call FpSpread1.Focus()
        End If

    End Sub

    '***************************************************************************************************************
    '処理名　: F10キーイベント
    '***************************************************************************************************************
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F10 is caught at form level before any control sees it, so it saves from whichever
        ' control has focus. Returning True marks the key as handled, which stops the default
        ' Windows use of F10 to activate the menu bar.
        If keyData = Keys.F10 Then

            S_CmdF10KeyRun()

            Return True
        End If

        ' All other keys keep their normal processing.
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    ''' <summary>
    ''' IME制御処理
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト</param>
    ''' <param name="e">イベントデータをもつイベント</param>
    ''' <remarks></remarks>
    Private Sub txtImeControlGotFosuc(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNyukinDay.GotFocus, txtNyukinGaku.GotFocus, CmbJishaFutanKbn.GotFocus, txtJishaFutanKin.GotFocus, CmbYobiTxt2.GotFocus, txtYobiTxt1.GotFocus

        ' The control kind is found by comparing the runtime type name as a string, so a subclass
        ' of TextBox or ComboBox would match neither branch.
        Dim W_strCntType, W_strCntName As String

        ' [区分][番号][枝]以外はIMEを前の状態に戻す
        W_strCntType = sender.GetType().Name.ToString

        If W_strCntType = "TextBox" Then

            '対象コントロールを設定
            Dim W_txtControl As System.Windows.Forms.TextBox = sender
            W_strCntName = W_txtControl.Name

            Select Case W_strCntName

                Case "txtNyukinDay", "txtNyukinGaku", "txtJishaFutanKin"
                    ' The date and amount fields turn the IME off so only direct digit entry is
                    ' possible, while the free-text remark field opens in hiragana.
                    W_txtControl.ImeMode = Windows.Forms.ImeMode.Disable

                Case "txtYobiTxt1"
                    W_txtControl.ImeMode = Windows.Forms.ImeMode.Hiragana

                Case Else
                    W_txtControl.ImeMode = Windows.Forms.ImeMode.Off

            End Select

        ElseIf W_strCntType = "ComboBox" Then

            '対象コントロールを設定
            Dim W_cboControl As System.Windows.Forms.ComboBox = sender
            W_strCntName = W_cboControl.Name

            Select Case W_strCntName

                ' Both combo boxes have the IME disabled.
                Case "CmbYobiTxt2", "CmbJishaFutanKbn"
                    W_cboControl.ImeMode = Windows.Forms.ImeMode.Disable

                Case Else
                    W_cboControl.ImeMode = Windows.Forms.ImeMode.Off

            End Select

        End If

    End Sub

    ''' <summary>
    ''' 1行についてエンターキーを押下時に次のコントロールにフォーカスを移す
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト</param>
    ''' <param name="e">イベントデータをもつイベント</param>
    ''' <remarks></remarks>
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNyukinDay.KeyPress, txtNyukinGaku.KeyPress, CmbJishaFutanKbn.KeyPress, txtJishaFutanKin.KeyPress, CmbYobiTxt2.KeyPress, txtYobiTxt1.KeyPress

        ' SelectNextControl moves forward in tab order, counts only tab stops, includes nested
        ' controls and wraps around at the end.
        If e.KeyChar = CType(ChrW(Keys.Enter), Char) Then
            'フォーカスを次のコントロールに移す
            Call Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            'ビープ音を鳴らさないようにする
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Enter時に全選択処理
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト</param>
    ''' <param name="e">イベントデータをもつイベント</param>
    ''' <remarks></remarks>
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNyukinDay.Enter, txtNyukinGaku.Enter, CmbJishaFutanKbn.Enter, txtJishaFutanKin.Enter, CmbYobiTxt2.Enter, txtYobiTxt1.Enter

        ' The same type-name test as the IME handler decides the cast. ComboBox.SelectAll selects
        ' the text in its editable part.
        Dim W_strCntType As String

        W_strCntType = sender.GetType().Name.ToString

        If W_strCntType = "TextBox" Then

            Dim W_mskControl As System.Windows.Forms.TextBox = sender
            W_mskControl.SelectAll()

        ElseIf W_strCntType = "ComboBox" Then

            Dim W_cboControl As System.Windows.Forms.ComboBox = sender
            W_cboControl.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' コントロールリーブ処理
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト</param>
    ''' <param name="e">イベントデータをもつイベント</param>
    ''' <remarks></remarks>
    Private Sub S_ControlLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbJishaFutanKbn.Leave, CmbYobiTxt2.Leave, txtJishaFutanKin.Leave, txtNyukinDay.Leave, txtNyukinGaku.Leave, txtYobiTxt1.Leave
        ' Leaving a field normalizes its text and then recalculates through S_ReCalc. This keeps
        ' the total label in step with the fields before F10 runs P_DataCheck.
        Dim W_strCntType, W_strCntName As String

        W_strCntType = sender.GetType().Name.ToString

        If W_strCntType = "TextBox" Then

            Dim W_mskControl As System.Windows.Forms.TextBox = sender
            W_strCntName = W_mskControl.Name


            Select Case W_strCntName

                Case "txtNyukinDay"

                    ' The payment date is rewritten with P_DateFormat2 using mode 0.
                    W_mskControl.Text = MjComStringProc.P_DateFormat2(W_mskControl.Text, 0)

                    Call S_ReCalc()

                Case "txtNyukinGaku", "txtJishaFutanKin"
                    ' Both amount fields are rewritten with the "#,##0" grouping pattern before
                    ' the total is recalculated.
                    W_mskControl.Text = MjComStringProc.P_NumFormatVB(W_mskControl.Text, "#,##0")

                    Call S_ReCalc()


            End Select

        ElseIf W_strCntType = "ComboBox" Then

            Dim W_cboControl As System.Windows.Forms.ComboBox = sender
            W_strCntName = W_cboControl.Name

            Select Case W_strCntName
                Case "CmbYobiTxt2"

                Case "CmbJishaFutanKbn"

            End Select
        End If
    End Sub

    ''' <summary>
    ''' スプレッドのボタンクリック処理
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト</param>
    ''' <param name="e">イベントデータをもつイベント</param>
    ''' <remarks></remarks>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        ' Only the select button in column 0 reacts, and only for data rows (index 0 or higher).
        ' This uses the same S_SelectedGrid path as F5.
        If e.Column = 0 Then
            If e.Row >= 0 Then
                Call S_SelectedGrid(e.Row)
            End If
        End If

    End Sub

    ''' <summary>
    ''' スプレッド初期化処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_SpdInit()

        ' スプレッドコントロール用変数
        Dim W_spcolIndex As Integer
        ' The sheet is laid out for the ObjSpdColMax (20) columns used throughout. Columns 0 to 9
        ' are visible data, 10 to 14, 16 and 17 are zero-width hidden data columns, and 15, 18 and
        ' 19 are narrow visible columns.
        Dim W_styleDetail As New FarPoint.Win.Spread.StyleInfo
        Dim W_conStrButton As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim W_conStrTEXT As FarPoint.Win.Spread.CellType.TextCellType
        Dim W_conStrTEXT2 As FarPoint.Win.Spread.CellType.TextCellType

        With FpSpread1.ActiveSheet

            ' The column count comes from ObjSpdColMax, so the fixed indexes 0 to 19 below assume
            ' that the constant is 20.
            .ColumnCount = ObjSpdColMax

            ' Freezing 8 columns keeps the select button through the total amount in view while
            ' the wider remark and message columns scroll.
            .FrozenColumnCount = 8
            ' The sheet starts with no rows. Rows only appear once the grid is loaded.
            .RowCount = 0
            '列幅指定
            .SetColumnWidth(0, 40)  '選択
            .SetColumnWidth(1, 75)  '入金日
            .SetColumnWidth(2, 30)  '枝
            .SetColumnWidth(3, 70)  '入金額
            .SetColumnWidth(4, 75)  '入金種類
            .SetColumnWidth(5, 70)  '調整額
            .SetColumnWidth(6, 75)  '調整事由
            .SetColumnWidth(7, 70)  '合計金額
            .SetColumnWidth(8, 100)  '入金備考
            .SetColumnWidth(9, 200)  'メッセージ
            ' A width of 0 hides a column but still holds its value for code that reads the row.
            .SetColumnWidth(10, 0)
            .SetColumnWidth(11, 0)
            .SetColumnWidth(12, 0)
            .SetColumnWidth(13, 0)
            .SetColumnWidth(14, 0)
            .SetColumnWidth(15, 50) '更新
            .SetColumnWidth(16, 0) '請求先A
            .SetColumnWidth(17, 0) '行数
            ' These two widths reuse the column-count constant, so both columns are 20 pixels wide
            ' and would change if the constant changed.
            .SetColumnWidth(18, ObjSpdColMax) 'BV請求情報決定Ｆ
            .SetColumnWidth(19, ObjSpdColMax) '成約日前月２５日締め後Ｆ

            .AlternatingRows(0).BackColor = System.Drawing.Color.LightCyan

            ' Blank auto text means only the headers set below show captions, so the hidden
            ' columns and column 15 get no header text.
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            ' 各列見出し設定
            .ColumnHeader.Cells(0, 0).Text = "選択"
            .ColumnHeader.Cells(0, 1).Text = "入金日"
            .ColumnHeader.Cells(0, 2).Text = "枝"
            .ColumnHeader.Cells(0, 3).Text = "入金額"
            .ColumnHeader.Cells(0, 4).Text = "入金種類"
            .ColumnHeader.Cells(0, 5).Text = "調整額"
            .ColumnHeader.Cells(0, 6).Text = "調整事由"
            .ColumnHeader.Cells(0, 7).Text = "合計金額"
            .ColumnHeader.Cells(0, 8).Text = "入金備考"
            .ColumnHeader.Cells(0, 9).Text = "MSG"
            .ColumnHeader.Cells(0, 18).Text = "N"
            .ColumnHeader.Cells(0, 19).Text = "F"

            '書式設定
            Dim W_strNameStyle As New FarPoint.Win.Spread.NamedStyle("StyleData")

            W_strNameStyle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)

            ' The named style inherits from the built-in data area style, and the sheet's default
            ' style is pointed at it by name. The style is then registered with the spread control
            ' so that name resolves.
            W_strNameStyle.Parent = "DataAreaDefault"

            .DefaultStyle.Parent = "StyleData"

            FpSpread1.NamedStyles.Add(W_strNameStyle)

            ' Column 0's style is read, given a regular 9-point font and written back, so the
            ' button column matches the data font.
            W_styleDetail = .GetStyleInfo(-1, 0)

            W_styleDetail.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9, System.Drawing.FontStyle.Regular)
            .SetStyleInfo(-1, 0, W_styleDetail)

            ' 行番号列の非表示
            .RowHeader.Visible = False

            ' ボタン
            W_conStrTEXT = New FarPoint.Win.Spread.CellType.TextCellType

            W_conStrTEXT.WordWrap = False

            ' TextDown is the caption drawn while the button is held down.
            W_conStrButton = New FarPoint.Win.Spread.CellType.ButtonCellType
            W_conStrButton.Text = "選択"
            W_conStrButton.TextDown = "選択!"

            'LIST設定
            .Columns.Get(0).CellType = W_conStrButton

            ' テキストボックスコントロール設定（ReadOnly）
            W_conStrTEXT2 = New FarPoint.Win.Spread.CellType.TextCellType
            ' One read-only, single-line text cell type is shared by columns 1 to 19, so grid
            ' cells cannot be edited in place.
            With W_conStrTEXT2
                .Multiline = False
                .WordWrap = False
                .ReadOnly = True
            End With

            .Columns(1).CellType = W_conStrTEXT2
            .Columns(2).CellType = W_conStrTEXT2
            .Columns(3).CellType = W_conStrTEXT2
            .Columns(4).CellType = W_conStrTEXT2
            .Columns(5).CellType = W_conStrTEXT2
            .Columns(6).CellType = W_conStrTEXT2
            .Columns(7).CellType = W_conStrTEXT2
            .Columns(8).CellType = W_conStrTEXT2
            .Columns(9).CellType = W_conStrTEXT2
            .Columns(10).CellType = W_conStrTEXT2
            .Columns(11).CellType = W_conStrTEXT2
            .Columns(12).CellType = W_conStrTEXT2
            .Columns(13).CellType = W_conStrTEXT2
            .Columns(14).CellType = W_conStrTEXT2
            .Columns(15).CellType = W_conStrTEXT2
            .Columns(16).CellType = W_conStrTEXT2
            .Columns(17).CellType = W_conStrTEXT2
            .Columns(18).CellType = W_conStrTEXT2
            .Columns(19).CellType = W_conStrTEXT2

            ' The date and the two flag columns are centred, and the branch number and the three
            ' amount columns are right-aligned.
            .Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Columns(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Columns(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Columns(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .Columns(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .Columns(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .Columns(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

            ' Columns 1 to 14 are taken out of the tab order, so Tab moves from the select column
            ' straight to column 15 and beyond.
            For W_spcolIndex = 1 To 14
                .Columns(W_spcolIndex).TabStop = False
            Next

            ' 見出し色設定
            gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
             SystemColors.ControlDark, _
             SystemColors.ControlLightLight, _
             Color.FromArgb(255, 80, 0), _
             Color.FromArgb(255, 200, 0), _
             Drawing2D.LinearGradientMode.Vertical _
             )
            ' The column header gets a vertical gradient, while the row header and corner
            ' renderers below use a horizontal one.
            .ColumnHeader.Rows(0).Renderer = gc1

            ' 見出し罫線設定
            lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
            .ColumnHeader.Rows(0).Border = lBorder1

            '行見出し色設定
            gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
             SystemColors.ControlDark, _
             SystemColors.ControlLightLight, _
             Color.FromArgb(255, 80, 0), _
             Color.FromArgb(255, 200, 0), _
             Drawing2D.LinearGradientMode.Horizontal _
            )
            .RowHeader.Columns(0).Renderer = gc2

            '行見出し罫線設定
            lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
            .RowHeader.Columns(0).Border = lBorder2

            'コーナーの色設定
            gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer( _
             SystemColors.ControlDark, _
             SystemColors.ControlLightLight, _
             Color.FromArgb(255, 80, 0), _
             Color.FromArgb(255, 200, 0), _
             Drawing2D.LinearGradientMode.Horizontal _
            )
            .SheetCornerStyle.Renderer = gc3

            'コーナーの罫線設定
            lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
            .SheetCornerStyle.Border = lBorder3

            Me.FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
            Me.FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

            ' Grid lines in the sheet corner are switched off so its gradient is drawn without
            ' lines across it.
            Me.FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
            Me.FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

            Me.FpSpread1.BorderStyle = BorderStyle.Fixed3D

            ' Users may resize columns but not rows.
            CType(Me.FpSpread1.ActiveSheet.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
            CType(Me.FpSpread1.ActiveSheet.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False

            ' Auto-sort is turned off on every column so a header click never reorders rows. This
            ' keeps row indexes such as ObjIntSelectedRowIndex pointing at the same data.
            For W_spcolIndex = 0 To .ColumnCount - 1
                .Columns(W_spcolIndex).AllowAutoSort = False
            Next

            'ツールチップ
            FpSpread1.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating

        End With

    End Sub

End Class
