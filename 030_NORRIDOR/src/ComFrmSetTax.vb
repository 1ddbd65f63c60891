' Edits the default consumption-tax settings: a rate from 0 to 100, a tax-handling code (0 or 1)
' and a rounding code (0, 1 or 2). They are kept in the TblMfCarEtc row with GrpCd 2000 and DtlKey
' 1. Load opens the data database unless it is already open, then P_FormSet fills the controls and
' records the loaded values as a baseline. The update button and F10 both run S_CmdF10KeyRun,
' which validates with P_DataCheck, saves with P_Update and closes the form. FormClosing compares
' the controls with the baseline through P_CheckChange and asks before changes are discarded.
Option Strict Off
Option Explicit On

Friend Class ComFrmSetTax
    Inherits System.Windows.Forms.Form
	
	Dim ObjOldDblTaxRitu As Double '変更有無チェック用
	
	Dim ObjDblTaxRitu As Double ' 変更後の値
	
	''' <summary>
	''' Minimum size is the designer size captured in Load; Resize uses it as a floor.
	''' </summary>
	Dim ObjIntMinWidth As Integer '最小幅
	Dim ObjIntMinHeight As Integer '最小高
	
	''' <summary>
	''' Stays True for the whole of Load, so a Close issued from Load after a database error skips
	''' the unsaved-change prompt in FormClosing.
	''' </summary>
	Dim ObjFirstFlg As Boolean 'Formを表示して最初の1回目のGotFocusあるいはEnterイベント
	''' <summary>
	''' Only when this is True does FormClosed close the database, leaving a connection opened
	''' elsewhere untouched.
	''' </summary>
	Dim ObjBlnDbMyOpen As Boolean  '自分でＤＢをオープンした時True
	''' <summary>
	''' Baseline values for P_CheckChange, set in P_FormSet and overwritten at the start of
	''' P_Update, so the Close that follows a save finds nothing changed.
	''' </summary>
	Dim ObjDblZeiritsuOLD As Double '既存の設定
	Dim ObjIntZeiShoriOLD As Integer
	Dim ObjIntHasuuShoriOLD As Integer
	''' <summary>
	''' True after P_Update succeeds, False after it fails or when the user agrees to close without
	''' saving; FormClosed reads it.
	''' </summary>
	Dim ObjBlnUpdateMode As Boolean '削除・更新されたかの確認フラグ
    ''' <summary>
    ''' Copied from PubBlnCtrl001 at the end of Load.
    ''' </summary>
    Dim ObjBlnFormMode As Boolean

    ''' <summary>
    ''' Click件数判定処理
    ''' </summary>
    Private Sub CmdButton_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCancel.Click, CmdUpdate.Click
        'クリックされたボタンごとの処理
        Select Case CType(eventSender, Button).Name
            ' Both buttons share this handler and are told apart by control name.
            Case CmdCancel.Name
                Me.Close()

            ' Goes through S_CmdF10KeyRun so the button and the F10 key pass the same enabled,
            ' visible and caption checks.
            Case CmdUpdate.Name
                ''登録処理呼び出し
                Call S_CmdF10KeyRun()

        End Select
    End Sub

    ''' <summary>
    ''' フォームがクローズされる直前に行う処理
    ''' </summary>
    Private Sub ComFrmSetTax_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' During Load the baseline is not set yet, so no comparison is made.
        If (Not ObjFirstFlg) Then
            '変更されていた時の処理
            If P_CheckChange() Then
                ' A No answer sets e.Cancel, which keeps the form open with its edits.
                If Not ComMjMsgBox.P_MsgYorN("更新せずに終了してよろしいですか？", 1, 1) Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' The user chose to discard, so FormClosed must not treat this close as a
                ' completed save.
                ObjBlnUpdateMode = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' KeyPreview is set in Load, so the form receives these keys before the focused control; only
    ''' F12 has work in this handler, and the other branches are empty.
    ''' </summary>
    Private Sub SetTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits: Shift gives 1, Ctrl 2, Alt 4,
        ' and Ctrl+Shift 3.
        Dim Shift As Short = e.KeyData \ &H10000
        Dim Cnt As Short

        '2008/6/30 Defect20573対応 start
        If e.Modifiers = Keys.Control Then
            ' Modifiers equals Keys.Control only when Ctrl is held alone, so Ctrl+Shift leaves Cnt
            ' at 0 with Shift = 3 and reaches the second Select.
            Cnt = 1
        Else
            Cnt = 0
        End If
        '2008/6/30 Defect20573対応 end

        If Cnt = 0 Then
            If Shift = 0 Then
                Select Case KeyCode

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
                        '出力ﾎﾞﾀﾝ処理
                        Call S_CmdF10KeyRun()

                    Case System.Windows.Forms.Keys.F11

                    ' F12 without modifiers acts like the cancel button, including the
                    ' unsaved-change prompt in FormClosing.
                    Case System.Windows.Forms.Keys.F12
                        'F12ボタン押下時処理(戻る 処理)
                        CmdButton_Click_1(CmdCancel, e)

                    Case Else
                End Select
            Else
                Select Case KeyCode

                    Case System.Windows.Forms.Keys.F1

                    Case System.Windows.Forms.Keys.F2

                    Case System.Windows.Forms.Keys.F3

                    Case System.Windows.Forms.Keys.F4

                    Case System.Windows.Forms.Keys.F5

                    Case System.Windows.Forms.Keys.F6
                End Select
            End If
        Else
            Select Case KeyCode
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

                Case System.Windows.Forms.Keys.F11

                Case System.Windows.Forms.Keys.F12

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Formサイズ変更処理
    ''' </summary>
    Private Sub ComFrmSetTax_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        '2008/7/1 Defect21100対応 start
        On Error Resume Next
        '2008/7/1 Defect21100対応 end
        If Me.Width < ObjIntMinWidth Then
            ' Any shrink below the Load-time size snaps back; errors raised while setting the size
            ' are ignored under On Error Resume Next.
            Me.Width = ObjIntMinWidth
        End If

        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight

        End If
        '2008/7/1 Defect21100対応 start
        On Error GoTo 0
        '2008/7/1 Defect21100対応 end

    End Sub
	
    ''' <summary>
    ''' Formがロードされる直前に初期処理を行う
    ''' </summary>
    Private Sub SetTax_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Set before anything that can call Close, so FormClosing skips its comparison during
        ' Load.
        ObjFirstFlg = True
        KeyPreview = True
        ObjBlnDbMyOpen = False
        ' When the data database is not already open, the form opens it itself and records that it
        ' owns the connection.
        If Not PubBlnOpenModeData Then
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                ' Closing here fires FormClosing with ObjFirstFlg still True, so no prompt
                ' appears.
                Me.Close()
                Exit Sub
            End If
            ObjBlnDbMyOpen = True
        End If
        Me.Text = "消費税率初期値設定"
        Me.KeyPreview = True
        ' Read before any code changes the size, so the designer size becomes the minimum.
        ObjIntMinWidth = Me.Width '幅デフォルト値の設定
        ObjIntMinHeight = Me.Height '高デフォルト値の設定

        ' This tab order is the sequence that the Enter key follows through
        ' S_EnterKeyToNextControl.
        txtTaxRitsu.TabIndex = 0
        GroupBox1.TabIndex = 1
        RbtnTaxShoriSoto0.TabIndex = 2
        RbtnTaxShoriUchi1.TabIndex = 3
        GroupBox2.TabIndex = 4
        RbtnTaxHasuSute0.TabIndex = 5
        RbtnTaxHasuRound1.TabIndex = 6
        RbtnTaxHasuAge2.TabIndex = 7

        ' Fills the controls and the baseline before ObjFirstFlg is cleared.
        Call P_FormSet()
        ObjBlnFormMode = PubBlnCtrl001

        ObjFirstFlg = False

    End Sub

    ''' <summary>
    ''' Formが閉じられた後の処理を行う
    ''' </summary>
    Private Sub SetTax_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '更新終了
        Dim blnRet As Boolean 'プロシージャ戻り値
        Dim dblDefaultZeiritsu As Double
        Dim intZeishori As Integer
        Dim intHasuu As Integer

        ' Comparison binds tighter than And, so this reads ObjBlnUpdateMode And (ObjBlnFormMode =
        ' True).
        If ObjBlnUpdateMode And ObjBlnFormMode = True Then
            dblDefaultZeiritsu = P_GetZeiritu(1, intZeishori, intHasuu)
            blnRet = False
        End If
        ' Closes the database only if Load opened it.
        If ObjBlnDbMyOpen Then
            S_JetMdbCloseDataMdb()   '開いていたのは自分なので閉じます
        End If
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' ＴＥＸＴのＧＯＴＦＯＣＵＳイベント.ImeMode=無効 (ソースから設定)
    ''' </summary>
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                       txtTaxRitsu.GotFocus
        Dim wTextBox As TextBox

        ' The type is checked by name; only txtTaxRitsu is wired to this handler, so the TextBox
        ' branch is the one that runs.
        If sender.GetType().Name = "ComboBox" Then
            Select Case CType(sender, ComboBox).Name

            End Select
        Else
            Select Case CType(sender, TextBox).Name

                Case txtTaxRitsu.Name
                    wTextBox = CType(sender, TextBox)
                    ' Disabling the IME keeps the rate box in direct, half-width numeric entry.
                    wTextBox.ImeMode = System.Windows.Forms.ImeMode.Disable

                Case Else
                    wTextBox = CType(sender, TextBox)
                    wTextBox.ImeMode = System.Windows.Forms.ImeMode.Disable

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Enterキー処理
    ''' </summary>
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
     Handles txtTaxRitsu.KeyPress, _
              RbtnTaxShoriSoto0.KeyPress, RbtnTaxShoriUchi1.KeyPress, _
              RbtnTaxHasuSute0.KeyPress, RbtnTaxHasuRound1.KeyPress, RbtnTaxHasuAge2.KeyPress

        ' Enter moves to the next tab stop, wrapping around and including nested controls; Handled
        ' stops the key from reaching the control.
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Enter時処理
    ''' </summary>
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxRitsu.Enter
        ' Selecting the whole text on entry lets typing replace the old rate instead of appending
        ' to it.
        If sender.GetType().Name = "ComboBox" Then 'コンボボックスかチェック()
            Dim CmbCombo As ComboBox
            CmbCombo = CType(sender, ComboBox)
            CmbCombo.SelectAll()
        Else
            Dim TxTextBox As TextBox
            TxTextBox = CType(sender, TextBox)
            TxTextBox.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' 登録処理
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        ' Checks the button state because F10 reaches this method even when the button is disabled
        ' or hidden.
        If Not CmdUpdate.Enabled Or Not CmdUpdate.Visible Then '更新ボタンのﾁｪｯｸ
            Exit Sub
        End If
        ' A blank button caption also blocks the save.
        If Trim(CmdUpdate.Text & "") = "" Then        '2013/07/24 "F10" -> "" Stringを比較する際には[ Option Compare Binary ]がデフォルトなので常に大文字小文字を区別する、全角半角（英数半角カナ）を区別します。
            Exit Sub
        End If

        ' Invalid input ends the save with focus left on the rate box.
        If Not P_DataCheck() Then Exit Sub

        ' P_Update lets exceptions from the database command propagate, so an exception leaves
        ' this method before Close.
        If Not P_Update() Then
            '更新の失敗を返した場合メッセージを表示する
            S_MsgBox("設定値の保存に失敗しました。", "S", 1)
            ObjBlnUpdateMode = False
        Else
            ObjBlnUpdateMode = True
        End If
        '終了
        Me.Close()
    End Sub

    ''' <summary>
    ''' F-Keyコントロールの割り当て
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' keyData equals Keys.F10 only without modifiers, so Shift+F10 passes on to the base
        ' class. Returning True consumes the key before the focused control sees it.
        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' 画面項目の入力チェック
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        Dim Wketa As Integer
        P_DataCheck = False

        ' Appending a space and then trimming turns Nothing into an empty string, which IsNumeric
        ' rejects.
        If Not IsNumeric(Trim(txtTaxRitsu.Text & Space(1))) Then
            S_MsgBox("０～１００の数値を入力して下さい。", "S", 1)
            txtTaxRitsu.Focus()

            Exit Function
        Else
            ' The accepted range is 0 to 100 inclusive; values outside it are rejected with the
            ' same message.
            If CDbl(txtTaxRitsu.Text) > 100 Then
                S_MsgBox("０～１００の数値を入力して下さい。", "S", 1)
                txtTaxRitsu.Focus()

                Exit Function
            Else
                If CDbl(txtTaxRitsu.Text) < 0 Then
                    S_MsgBox("０～１００の数値を入力して下さい。", "S", 1)
                    txtTaxRitsu.Focus()

                    Exit Function
                End If
            End If
        End If

        ' Fix drops the fraction, so "8.5" gives 8 ≠ 8.5 and the user is asked to confirm one
        ' decimal place, while "8.0" or "08" gives 8 = 8 and the text is rewritten as "8".
        If Fix(txtTaxRitsu.Text) <> CDbl(txtTaxRitsu.Text) Then
            Wketa = P_NumGetShosuKeta((txtTaxRitsu.Text))
            If (Wketa > 0) Then
                If Not P_MsgYorN("小数桁が " & CStr(Wketa) & " 桁ありますが、よろしいですか？", 1, 1) Then
                    txtTaxRitsu.Focus()
                    Exit Function
                End If
            End If
        Else
            txtTaxRitsu.Text = CStr(Fix(txtTaxRitsu.Text))
        End If

        P_DataCheck = True

    End Function

    ''' <summary>
    ''' フォームのデータはすべて初期設定値に等しい?
    ''' </summary>
    Private Function P_CheckChange() As Boolean
        Dim wDblTaxRitsu As Double

        ' Starts as changed, so text that is not numeric always counts as an edit and triggers the
        ' prompt.
        P_CheckChange = True

        If Not IsNumeric(Trim(txtTaxRitsu.Text + Space(1))) Then
            Exit Function
        End If

        wDblTaxRitsu = CDbl(Trim(txtTaxRitsu.Text + Space(1)))

        ' The form is unchanged only when the rate and both codes match the baseline. Soto0 maps
        ' to handling code 0, any other choice to 1. Round1 maps to 1, Age2 to 2, and neither to
        ' 0. For example, with a baseline of 10, 0, 1, choosing Age2 fails the last clause, so the
        ' result is True.
        If (ObjDblZeiritsuOLD = wDblTaxRitsu) _
            And ((RbtnTaxShoriSoto0.Checked And ObjIntZeiShoriOLD = 0) _
                    Or (Not RbtnTaxShoriSoto0.Checked And ObjIntZeiShoriOLD = 1)) _
            And ((RbtnTaxHasuRound1.Checked And ObjIntHasuuShoriOLD = 1) _
                    Or (RbtnTaxHasuAge2.Checked And ObjIntHasuuShoriOLD = 2) _
                    Or (Not RbtnTaxHasuRound1.Checked And Not RbtnTaxHasuAge2.Checked And ObjIntHasuuShoriOLD = 0)) Then
            P_CheckChange = False
        End If
    End Function

    ''' <summary>
    ''' フォームのコントロールに初期表示設定を反映
    ''' </summary>
    Private Function P_FormSet() As Boolean

        Dim intZeiShori As Integer
        Dim intHasuu As Integer

        P_FormSet = False

        ' P_GetZeiritu returns the rate; the two integers passed with it are then read as the
        ' handling and rounding codes.
        txtTaxRitsu.Text = CStr(P_GetZeiritu(1, intZeiShori, intHasuu))
        ' The baseline is taken from the text box rather than the return value, so it matches how
        ' P_CheckChange later reads the text.
        ObjDblZeiritsuOLD = CDbl(txtTaxRitsu.Text)
        ObjIntZeiShoriOLD = intZeiShori
        ObjIntHasuuShoriOLD = intHasuu

        ' Any handling code other than 0 selects the Uchi1 button.
        If (intZeiShori = 0) Then
            RbtnTaxShoriSoto0.Checked = True
        Else
            RbtnTaxShoriUchi1.Checked = True
        End If

        If (intHasuu = 1) Then
            RbtnTaxHasuRound1.Checked = True
        ElseIf (intHasuu = 2) Then
            RbtnTaxHasuAge2.Checked = True
        Else
            ' Any rounding code other than 1 or 2 selects Sute0, which reads back as 0.
            RbtnTaxHasuSute0.Checked = True
        End If

        P_FormSet = True

    End Function

    ''' <summary>
    ''' 車両管理情報テーブルを更新する
    ''' </summary>
    Private Function P_Update() As Boolean
        P_Update = False

        Dim strSQL As String                    'SQL文
        Dim intOpeType As Integer               '操作タイプ
        Dim dblTaxRitsu As Double
        Dim dbiZeishori As Integer
        Dim dbiHasuShori As Integer
        Dim myOleDbTrn As System.Data.OleDb.OleDbTransaction  'トランザクション処理用インスタンス

        P_Update = False

        '変更用
        dblTaxRitsu = CDbl(txtTaxRitsu.Text)
        ' The baseline is updated before writing, so the Close that follows the save does not
        ' prompt.
        ObjDblZeiritsuOLD = dblTaxRitsu
        dbiZeishori = If(RbtnTaxShoriSoto0.Checked, 0, 1)
        ObjIntZeiShoriOLD = dbiZeishori

        ' The rounding buttons map to codes: Round1 gives 1, Age2 gives 2, otherwise 0.
        dbiHasuShori = If(RbtnTaxHasuRound1.Checked, 1, If(RbtnTaxHasuAge2.Checked, 2, 0))
        ObjIntHasuuShoriOLD = dbiHasuShori

        strSQL = "WHERE(GrpCd=2000) and (DtlKey=1) "
        ' With no matching row yet the row is inserted; otherwise it is updated.
        If (P_GetRecCount("TblMfCarEtc", strSQL) = 0) Then
            intOpeType = 1
        Else
            intOpeType = 2
        End If

        strSQL = ""
        ' The single write runs inside a read-committed transaction on the shared PubCnDat
        ' connection.
        myOleDbTrn = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        Select Case intOpeType
            Case 1  'insert
                strSQL = "INSERT INTO TblMfCarEtc"
                strSQL = strSQL & " ("
                strSQL = strSQL & "GrpCd, "
                strSQL = strSQL & "DtlKey, "
                strSQL = strSQL & "Name1, "
                strSQL = strSQL & "Name2, "
                strSQL = strSQL & "Kingaku, "
                strSQL = strSQL & "Suryo, "
                strSQL = strSQL & "YobiTxt, "
                strSQL = strSQL & "YobiDbl, "
                strSQL = strSQL & "SORT_ID, "
                strSQL = strSQL & "CreateDay, "
                strSQL = strSQL & "CreateUser, "
                strSQL = strSQL & "UpdateDay, "
                strSQL = strSQL & "UpdateUser, "
                strSQL = strSQL & "DeleteFlg) "
                strSQL = strSQL & "values ("
                ' The key columns are fixed to GrpCd 2000 and DtlKey 1. Kingaku holds the handling
                ' code, Suryo the rate and YobiDbl the rounding code.
                strSQL = strSQL & "2000, "
                strSQL = strSQL & "1, "
                strSQL = strSQL & "'', "
                strSQL = strSQL & "'', "
                strSQL = strSQL & Trim(CStr(dbiZeishori)) & ", " '金額
                strSQL = strSQL & Trim(CStr(dblTaxRitsu)) & ", " '数量
                strSQL = strSQL & "'', "
                strSQL = strSQL & Trim(CStr(dbiHasuShori)) & ", "
                strSQL = strSQL & "0, "
                strSQL = strSQL & "'" & P_GetDayOfNow(1) & "', " 'CreateDay
                ' The user id has a space appended and is then trimmed, so a Nothing id becomes an
                ' empty string before P_GetForDbSetString.
                strSQL = strSQL & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "', "
                strSQL = strSQL & "'" & P_GetDayOfNow(1) & "', " 'UpdateDay
                strSQL = strSQL & "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "', "
                strSQL = strSQL & "'0'"
                strSQL = strSQL & ") "

            Case 2  'update
                strSQL = "UPDATE TblMfCarEtc "
                strSQL = strSQL & "SET "
                ' Updates the same three columns as the insert, plus the update stamp, on the same
                ' key row.
                strSQL = strSQL & "Kingaku=" & Trim(CStr(dbiZeishori)) & ", "
                strSQL = strSQL & "Suryo=" & Trim(CStr(dblTaxRitsu)) & ", "
                strSQL = strSQL & "YobiDbl=" & Trim(CStr(dbiHasuShori)) & ", "
                strSQL = strSQL & "UpdateDay='" & P_GetDayOfNow(1) & "', "
                strSQL = strSQL & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                strSQL = strSQL & "WHERE(GrpCd=2000) and (DtlKey=1) "

            Case Else
                strSQL = ""

        End Select

        If strSQL <> "" And intOpeType <> 0 Then
            Dim myOleDbCom As OleDb.OleDbCommand        'SQL文実行用
            myOleDbCom = New OleDb.OleDbCommand(strSQL, PubCnDat)
            myOleDbCom.Transaction = myOleDbTrn
            'ExecuteNonQueryの戻り値は変換処理を行っていない時は影響のあった行の数を返し、
            'それ以外の場合は-1を返します。ロールバックを行う時は必ずExecuteNonQueryの実
            '行後戻り値で更新エラーを判定してください。
            Try
                ' The transaction is committed only after the command runs without an exception.
                myOleDbCom.ExecuteNonQuery() 'SQL文実行
                myOleDbTrn.Commit()
            Catch
                ' On an exception the transaction is rolled back and the exception is rethrown to
                ' the caller; Finally disposes the command either way.
                myOleDbTrn.Rollback()
                myOleDbTrn.Dispose()
                Throw
            Finally
                myOleDbCom.Dispose()
            End Try
            P_Update = True
        End If

        myOleDbTrn.Dispose()
        ' Reached only when no exception occurred.
        P_Update = True

    End Function
End Class
