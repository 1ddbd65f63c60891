' Handles the user events of a loan-settings form: closing through the buttons or F9/F12, setup on
' load, and checking, formatting and recalculation whenever an input control loses focus. Load
' sets the tab order, reads the loan and fee tables, fills the form, and decides from the job mode
' whether edits are allowed and saved. ObjBlnFirstFlg stays True during setup so the Leave handler
' ignores focus moves caused by it. ObjBlnCheck is the shared save flag: load sets it from the job
' mode, cancel clears it, and FormClosing saves only when it is True, P_CheckChange reports a
' change and P_DataCheck passes. The Leave handler reformats amounts, dates and counts, then runs
' the automatic or manual loan calculation chosen by RbtnKappuCalckKbn1.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CP8GETE2.CP8GETE2
Partial Friend Class fKappu
    Inherits System.Windows.Forms.Form
#Region "コントロール宣言"
    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents GrpAutoCalcMode As System.Windows.Forms.GroupBox
#End Region

#Region "閉じる押下"
    ''' <summary>
    ''' 画面の終了を行う
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>
    Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click

        ' フォームを閉じる
        Me.Close()

    End Sub
#End Region

#Region "キャンセル押下"
    ''' <summary>
    ''' キャンセルボタンクリック時の処理
    ''' </summary>
    ''' <param name="sender">イベントが発生したコントロール</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Dim StrFunction As String
        Dim Style As Integer
        Dim DefBtn As Integer
        Dim Icon As Integer

        'ビジー中なら終了
        If Not CmdCancel.Visible Then
            Exit Sub
        End If
        StrFunction = "入力値を反映せずに終了しますが、よろしいですか？"
        Style = 1
        DefBtn = 1
        Icon = 1
        ' Only a return of 0 from P_MsgYorN2 goes on to close; any other value leaves the form
        ' open with nothing changed.
        If ComMjMsgBox.P_MsgYorN2(StrFunction, Style, DefBtn, Icon) <> 0 Then
            Exit Sub
        End If

        ' 'キャンセルを選んだ場合は、保存しないで閉じるフラグを立てておく
        ObjBlnCheck = False

        ' フォームを閉じる
        Me.Close()
    End Sub
#End Region

#Region "ファンクションキー押下"
    ''' <summary>
    ''' ファンクションキーが押された時の処理
    ''' </summary>
    ''' <param name="sender">イベントが発生したコントロール</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub fKappu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim CntrlMode As Short
        Dim KeyCode As Short
        Dim ShiftMode As Short
        KeyCode = e.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, so this is 0 only with no modifier; e.g.
        ' Shift+F9 gives &H10078 \ &H10000 = 1, and Alt+F9 gives 4.
        ShiftMode = e.KeyData \ &H10000         ' Shiftキー
        ' Modifiers must be Control alone; for Ctrl+Shift this test fails and ShiftMode is 3, so
        ' the key falls into the Shift branch, which does nothing.
        If e.Modifiers = Keys.Control Then      ' Ctrlキー
            CntrlMode = 1
        Else
            CntrlMode = 0
        End If
        '
        If CntrlMode = 0 Then
            If ShiftMode = 0 Then
                Select Case KeyCode
                    ' The empty cases take these keys with no action; only F9 and F12 pressed with
                    ' no modifier do anything.
                    Case Keys.F1 To Keys.F8
                    Case Keys.F9
                        ' Calling the button handlers means the keys go through the same busy
                        ' check, confirmation and save flag as the buttons; the KeyEventArgs is
                        ' passed on as the EventArgs.
                        CmdCancel_Click(CmdCancel, e)       ' キャンセル
                    Case Keys.F10 To Keys.F11
                    Case Keys.F12
                        CmdExit_Click(CmdExit, e)           ' 終了
                    Case Else
                End Select
            Else
                ' Shift+Fキー
                Select Case KeyCode
                    Case Keys.F1 To Keys.F6
                End Select
            End If
        Else
            ' Ctrl+Fキー
            Select Case KeyCode
                Case Keys.F11
                Case Keys.F12
                Case Keys.F1 To Keys.F10
            End Select
        End If

    End Sub
#End Region

#Region "フォームロード"
    ''' <summary>
    ''' フォームロード時の処理
    ''' </summary>
    ''' <param name="eventSender">イベントが発生したコントロール</param>
    ''' <param name="eventArgs">イベントデータ</param>
    ''' <remarks></remarks>
    Private Sub fKappu_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim StrProcName As String
        Dim StrFunction As String
        Dim Style As Integer
        Dim IntTabIndex As Integer
        ' Makes Control_Leave return at once while setup fills fields and moves focus; it is
        ' cleared as the last step of load.
        ObjBlnFirstFlg = True

        Text = "ローン設定"

        ' Lets the form's KeyDown see function keys before the focused control does.
        KeyPreview = True                                                   ' formのキープレビュープロパティをTrueにする
        ' Indexes run 0 through 19 in the listed order, and the Enter-key move in
        ' S_EnterKeyToNextControl follows this order, so a new input control has to be slotted
        ' into this sequence.
        IntTabIndex = 0                                                     ' TabIndex のカウンタをクリアする
        GrpAutoCalcMode.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        RbtnKappuCalckKbn1.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        RbtnKappuCalckKbn2.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        GrpTargetHyo.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Rbtn_Type1A.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        Rbtn_Type2B.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayKappuKin.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        CmbPayRound.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayRoundManual.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayKin1.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayKin2.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayKinBonus.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayRoundBonus.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayBonus1.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayBonus2.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtKappuTesuryoKin.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayDay.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtPayStaDate.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        lblPayEndDate.TabIndex = IntTabIndex
        IntTabIndex = IntTabIndex + 1
        txtBankName.TabIndex = IntTabIndex

        '割賦・預り表の取得
        If P_GetLoanData() = False Then
            StrFunction = "割賦手数料表の取得エラー 処理を中止します。"
            Style = 1
            ComMjMsgBox.S_MsgBox(StrFunction, "S", Style)
            ObjBlnCheck = False
            Me.Close()
            Exit Sub
        End If

        ' 支払回数コンボボックス作成
        SetComboCmbPayRound()

        'インフォメーションエラーラベルクリア
        lblInfoErrMsg.Text = ""

        '画面セット。エラー時は、メッセージ表示を行う
        If P_FormSet() = False Then
            StrProcName = "P_FormSetError"
            StrFunction = "S"
            Style = 1
            ComMjMsgBox.S_MsgBox(StrProcName, StrFunction, Style)
        End If
        ' "U" here is the same argument Control_Leave passes when a loan amount or count is
        ' present; "L" is passed when they are removed.
        S_Lock("U")
        '変更モードの場合、入力を可能にする
        If ComMjVariable.PubIntJobMode = EnumJobMode.ChangeJob Or ComMjVariable.PubIntJobMode = EnumJobMode.visibleJob Then
            S_SetEnabled(True)
            ObjBlnCheck = True
        Else
            S_SetEnabled(False)
            ObjBlnCheck = False
        End If
        ' With TabStop off, both Tab and the Enter-key move (tabStopOnly True) pass over these
        ' radio buttons.
        Rbtn_Type1A.TabStop = False
        Rbtn_Type2B.TabStop = False
        RbtnKappuCalckKbn1.TabStop = False
        RbtnKappuCalckKbn2.TabStop = False

        ObjBlnFirstFlg = False
    End Sub
#End Region

#Region "フォームクローズ後処理"
    '--------------------------------------------------------------------------------
    '   機能：フォームクローズ後処理　Disposeの呼び出し
    '   引数：eventSender As System.Object           イベントが発生したコントロール
    '       ：eventArgs As System.EventArgs          イベントデータ
    '   戻値：なし
    '   備考：-
    '--------------------------------------------------------------------------------
    Private Sub fKappu_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' After Dispose the instance's controls are released, so it cannot be shown again.
        Me.Dispose()
    End Sub
#End Region

#Region "閉じる際のチェック"
    '--------------------------------------------------------------------------------
    '   機能：自身が閉じる際に呼ばれる処理
    '   引数：sender As System.Object           イベントが発生したコントロール
    '       ：e As System.Windows.Forms.FormClosingEventArgs          イベントデータ
    '   戻値：なし
    '   備考：-
    '--------------------------------------------------------------------------------
    Private Sub fKappu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' 変更が行われたかチェック
        If P_CheckChange() = False Then
            ' False means nothing changed, so the close goes ahead with no check or save even when
            ' ObjBlnCheck is True.
            Exit Sub
        End If

        ' 変更を行う場合
        If ObjBlnCheck = True Then
            ' 入力チェック
            If P_DataCheck() = False Then
                ' Cancelling the close keeps the form open for correction; P_Update runs only
                ' after a passing check.
                e.Cancel = True
                Exit Sub
            End If

            'データの保存
            P_Update()
        End If
    End Sub

#End Region

#Region "データ全選択"
    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles txtPayRoundBonus.Enter, txtBankName.Enter, txtPayStaDate.Enter, txtPayDay.Enter, txtKappuTesuryoKin.Enter, txtPayBonus2.Enter, txtPayBonus1.Enter, txtPayKinBonus.Enter, txtPayKin2.Enter, txtPayKappuKin.Enter, txtPayKin1.Enter, lblPayEndDate.Enter, txtPayRoundManual.Enter
        Dim tsender As System.Windows.Forms.TextBox
        ' Every control wired to this handler, lblPayEndDate included, must be a TextBox or the
        ' cast fails.
        tsender = CType(eventSender, System.Windows.Forms.TextBox)
        tsender.SelectAll()
    End Sub
#End Region

#Region "IME_CONTROL_GotFocus"

    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayRoundBonus.GotFocus, txtBankName.GotFocus, txtPayStaDate.GotFocus, txtPayDay.GotFocus, txtKappuTesuryoKin.GotFocus, txtPayBonus2.GotFocus, txtPayBonus1.GotFocus, txtPayKinBonus.GotFocus, txtPayKin2.GotFocus, txtPayKappuKin.GotFocus, txtPayKin1.GotFocus, lblPayEndDate.GotFocus, txtPayRoundManual.GotFocus
        Dim tsender As System.Windows.Forms.TextBox
        tsender = CType(sender, System.Windows.Forms.TextBox)
        ' The IME mode is set on each focus, per field: disabled for amounts, counts and dates,
        ' hiragana for the bank name.
        Select Case CType(sender, System.Windows.Forms.TextBox).Name
            'IME入力 無効  金額,回数,日付
            Case txtPayKappuKin.Name, txtPayRoundManual.Name, txtPayKin1.Name, txtPayKin2.Name, txtPayKinBonus.Name, txtPayRoundBonus.Name, txtPayBonus1.Name, txtPayBonus2.Name, txtKappuTesuryoKin.Name, txtPayDay.Name, txtPayStaDate.Name, lblPayEndDate.Name
                tsender.ImeMode = System.Windows.Forms.ImeMode.Disable
                'IME入力 ひらがな  銀行名
            Case txtBankName.Name
                tsender.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            Case Else
                tsender.ImeMode = System.Windows.Forms.ImeMode.Off
        End Select
    End Sub

#End Region

#Region "Enter KeyPressでNextControl"

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Rbtn_Type1A.KeyPress, Rbtn_Type2B.KeyPress, CmbPayRound.KeyPress, txtPayRoundBonus.KeyPress, txtBankName.KeyPress, txtPayStaDate.KeyPress, txtPayDay.KeyPress, txtKappuTesuryoKin.KeyPress, txtPayBonus2.KeyPress, txtPayBonus1.KeyPress, txtPayKinBonus.KeyPress, txtPayKin2.KeyPress, txtPayKappuKin.KeyPress, txtPayKin1.KeyPress, lblPayEndDate.KeyPress, txtPayRoundManual.KeyPress, RbtnKappuCalckKbn1.KeyPress, RbtnKappuCalckKbn2.KeyPress
        ' Chr(13) is Enter. SelectNextControl moves forward through tab stops only, into nested
        ' containers, wrapping from the last to the first; Handled True keeps the Enter from
        ' reaching the control.
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(sender, True, True, True, True)
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Leave"
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rbtn_Type1A.Leave, Rbtn_Type2B.Leave, CmbPayRound.Leave, txtPayRoundBonus.Leave, txtBankName.Leave, txtPayStaDate.Leave, txtPayDay.Leave, txtKappuTesuryoKin.Leave, txtPayBonus2.Leave, txtPayBonus1.Leave, txtPayKinBonus.Leave, txtPayKin2.Leave, txtPayKappuKin.Leave, txtPayKin1.Leave, lblPayEndDate.Leave, txtPayRoundManual.Leave
        If ObjBlnFirstFlg = True Then
            Exit Sub
        End If
        ' Dispatch is on the runtime type name, so only exact RadioButton, ComboBox and TextBox
        ' types match; the radio button cases take no action.
        Select Case sender.GetType().Name
            Case "RadioButton"
                Select Case CType(sender, System.Windows.Forms.RadioButton).Name
                    Case Me.RbtnKappuCalckKbn1.Name
                    Case Me.RbtnKappuCalckKbn2.Name
                    Case Me.Rbtn_Type1A.Name, Me.Rbtn_Type2B.Name
                End Select
            Case "ComboBox"
                Select Case CType(sender, System.Windows.Forms.ComboBox).Name
                    Case Me.CmbPayRound.Name
                        ' Example: count 0, principal 1,000,000 and earlier count 24 asks to
                        ' remove the loan; count 0 with principal 0 only locks with "L"; count 0
                        ' with principal above 0 but ObjOldIntRound 0 falls to the last branch,
                        ' unlocks and runs the auto calculation.
                        If CmbPayRound.Text = 0 And txtPayKappuKin.Text > 0 And ObjOldIntRound > 0 Then
                            ' Declining returns focus to the combo; accepting clears the loan
                            ' settings, moves focus to the Exit button and locks with "L".
                            If ComMjMsgBox.P_MsgYorN2("ローン設定無しにしてよろしいですか？", 0, 1, 1) <> 0 Then
                                CmbPayRound.Focus()
                            Else
                                S_NoLoanSetting()
                                CmdExit.Focus()
                                S_Lock("L")
                            End If
                        ElseIf CmbPayRound.Text = 0 And txtPayKappuKin.Text = 0 Then
                            S_Lock("L")
                        Else
                            S_Lock("U")
                            ' With a count chosen but no principal, the user is sent back to
                            ' txtPayKappuKin instead of calculating.
                            If txtPayKappuKin.Text > 0 Then
                                If RbtnKappuCalckKbn1.Checked = True Then
                                    'ローン自動計算とする場合
                                    If P_LoanCalc(0, 3) = False Then
                                        Exit Sub
                                    End If
                                End If
                            Else
                                Dim tmpStr As String
                                tmpStr = "割賦元金を設定して下さい。"
                                ComMjMsgBox.S_MsgBox(tmpStr, "S", 1)
                                txtPayKappuKin.Focus()
                            End If
                        End If
                End Select
            Case "TextBox"
                Dim txtBoxTmp As System.Windows.Forms.TextBox
                txtBoxTmp = CType(sender, System.Windows.Forms.TextBox)
                Select Case CType(sender, System.Windows.Forms.TextBox).Name
                    Case Me.txtPayDay.Name
                        '支払い月の処理
                        If Trim(txtBoxTmp.Text & Space(1)) = "" Then
                            txtPayDay.Text = 0
                        End If
                        If Not IsNumeric((Trim(txtBoxTmp.Text & Space(1)))) Then
                            txtPayDay.Text = 0
                        Else
                            txtBoxTmp.Text = MjComStringProc.P_NumFormatVB(txtBoxTmp.Text, "#,##0")
                        End If
                    Case Me.txtPayStaDate.Name
                        '使用者の日付をチェック
                        If Not MjComStringProc.P_IsDate(Trim(txtBoxTmp.Text & Space(1)) & "/1") Then
                            lblPayEndDate.Text = ""
                        Else
                            txtBoxTmp.Text = MjComStringProc.P_DateFormat2(txtBoxTmp.Text & "/1", 214)
                            '日付の変換処理
                            S_SetPayDate()
                        End If

                    ' Each amount field leaves this pass as numeric text: non-numeric input
                    ' becomes "0" and "1500000" becomes "1,500,000", so the CDbl calls in the
                    ' second Select get a number.
                    Case txtPayKappuKin.Name, txtPayKin1.Name, txtPayKin2.Name, txtPayKinBonus.Name, txtPayBonus1.Name, txtPayBonus2.Name, txtKappuTesuryoKin.Name
                        If Not IsNumeric((Trim(txtBoxTmp.Text & Space(1)))) Then
                            txtBoxTmp.Text = "0"
                        Else
                            txtBoxTmp.Text = MjComStringProc.P_NumFormatVB(Trim(txtBoxTmp.Text & Space(1)), "#,##0")
                        End If
                    Case Me.txtPayRoundManual.Name
                        ' A non-numeric count is left as typed with no recalculation; a numeric
                        ' one recalculates manually and stores its integer part in ObjOldIntRound,
                        ' e.g. "36.7" gives 36, which the count combo's Leave branch reads.
                        If Not IsNumeric((Trim(txtBoxTmp.Text & Space(1)))) Then
                        Else
                            P_LoanManualReCalc(True)
                            ObjOldIntRound = Fix(txtPayRoundManual.Text)
                        End If

                    Case Me.txtPayRoundBonus.Name

                        If Not IsNumeric((Trim(txtBoxTmp.Text & Space(1)))) Then
                        Else
                            If Not IsNumeric((Trim(txtPayKinBonus.Text & Space(1)))) Then
                                txtPayKinBonus.Text = "0"
                            End If
                            ' A bonus count of 0 with a nonzero bonus amount asks whether to drop
                            ' bonus payments; accepting zeroes both fields, declining returns
                            ' focus here. The recalculation below runs in both cases.
                            If txtBoxTmp.Text = 0 And Trim(txtPayKinBonus.Text & Space(1)) <> 0 Then
                                If ComMjMsgBox.P_MsgYorN2("ボーナス月加算支払を無しにしますか？", 0, 1, 1) <> 0 Then
                                    txtBoxTmp.Focus()
                                Else
                                    txtBoxTmp.Text = 0
                                    txtPayKinBonus.Text = "0"
                                End If
                            End If
                            txtPayRoundBonus.Text = MjComStringProc.P_NumFormatVB(txtPayRoundBonus.Text, "#,##0")
                            If RbtnKappuCalckKbn1.Checked = True Then
                                If P_LoanCalc(0, 3) = False Then
                                End If
                            Else                                'フラグ手動計算
                                P_LoanManualReCalc(True)
                            End If
                        End If
                    Case Me.txtBankName.Name
                        '銀行名処理
                End Select
                ' A second dispatch on the same control runs after the normalising above, so it
                ' sees the formatted text.
                Select Case CType(sender, System.Windows.Forms.TextBox).Name
                    Case Me.txtPayDay.Name
                    Case Me.txtPayStaDate.Name
                        ' The start date is formatted again here when it is still valid.
                        If MjComStringProc.P_IsDate(txtPayStaDate.Text & "/1") Then
                            txtPayStaDate.Text = MjComStringProc.P_DateFormat2(txtPayStaDate.Text & "/1", 214)
                        End If
                    Case Me.txtPayKappuKin.Name
                        ' An unchanged principal ends the handler with no recalculation and no
                        ' change to the lock.
                        If ObjOldDblKappuMotoKin = CDbl(txtBoxTmp.Text) Then Exit Sub
                        ' A principal of 0 removes the loan. Auto mode asks only while CmbPayRound
                        ' is enabled and restores the old amount on refusal; manual mode asks only
                        ' while txtPayRoundManual is enabled and keeps the 0 on refusal. Focus to
                        ' Exit and lock "L" follow whenever no refusal has exited.
                        If CDbl(txtBoxTmp.Text) = 0 Then
                            If RbtnKappuCalckKbn1.Checked = True Then
                                If CmbPayRound.Enabled = True Then
                                    If ComMjMsgBox.P_MsgYorN2("ローン設定無しにしてよろしいですか？", 0, 1, 1) <> 0 Then
                                        txtBoxTmp.Text = MjComStringProc.P_NumFormatVB(ObjOldDblKappuMotoKin, "#,##0")
                                        txtBoxTmp.Focus()
                                        Exit Sub
                                    Else
                                        S_NoLoanSetting()
                                        'フラグ　S_LoanCalcを呼んでいないと、円以下の計算がなされないのでその処理をしないためのフラグ
                                        lblPayOverOrMinus.Text = MjComStringProc.P_NumFormatVB(System.Convert.ToDouble(PubDecW頭金合計(1)) + txtBoxTmp.Text - System.Convert.ToDouble(PubDecSogokeiKin(1)) - System.Convert.ToDouble(PubDecTaxAllTotalKin(1)), "#,##0")
                                    End If
                                End If
                            Else
                                If txtPayRoundManual.Enabled = True Then
                                    If ComMjMsgBox.P_MsgYorN2("ローン設定無しにしてよろしいですか？", 0, 1, 1) <> 0 Then
                                        txtBoxTmp.Focus()
                                        Exit Sub
                                    Else
                                        S_NoLoanSetting()
                                        'フラグ　S_LoanCalcを呼んでいないと、円以下の計算がなされないのでその処理をしないためのフラグ
                                        lblPayOverOrMinus.Text = MjComStringProc.P_NumFormatVB(System.Convert.ToDouble(PubDecW頭金合計(1)) + txtBoxTmp.Text - System.Convert.ToDouble(PubDecSogokeiKin(1)) - System.Convert.ToDouble(PubDecTaxAllTotalKin(1)), "#,##0")
                                    End If
                                End If
                            End If

                            CmdExit.Focus()
                            S_Lock("L")
                        Else
                            S_Lock("U")

                            ' Shown difference is PubDecW頭金合計(1) plus principal minus
                            ' PubDecSogokeiKin(1) minus PubDecTaxAllTotalKin(1); e.g. 500,000 +
                            ' 1,500,000 − 1,800,000 − 180,000 shows 20,000. The Text operand is
                            ' converted to Double by the + under Strict Off.
                            lblPayOverOrMinus.Text = MjComStringProc.P_NumFormatVB(System.Convert.ToDouble(PubDecW頭金合計(1)) + txtBoxTmp.Text - System.Convert.ToDouble(PubDecSogokeiKin(1)) - System.Convert.ToDouble(PubDecTaxAllTotalKin(1)), "#,##0")

                            If RbtnKappuCalckKbn1.Checked = True Then
                                'ローン自動計算とする場合
                                If CmbPayRound.Text > 0 Then
                                    If P_LoanCalc(0, 3) = False Then
                                    End If
                                Else
                                    CmbPayRound.Focus()
                                End If
                            Else 'フラグ手動計算
                                txtPayRoundManual.Focus()
                            End If
                        End If
                    Case Me.txtPayKin1.Name, Me.txtPayKin2.Name
                        ' Text normalised by the first pass is numeric here, so a change to either
                        ' monthly amount recalculates in the selected mode.
                        If IsNumeric((Trim(txtBoxTmp.Text & Space(1)))) Then
                            If RbtnKappuCalckKbn1.Checked = True Then
                                'ローン自動計算とする場合
                                If P_LoanCalc(0, 3) = False Then
                                End If
                            Else 'フラグ手動計算
                                P_LoanManualReCalc(True)
                            End If
                        End If
                    Case Me.txtPayKinBonus.Name
                        If IsNumeric((Trim(txtPayKinBonus.Text & Space(1)))) Then
                            If RbtnKappuCalckKbn1.Checked = True Then
                                'ローン自動計算とする場合
                                If Trim(txtPayKinBonus.Text & Space(1)) > 0 Then
                                    If Trim(txtPayRoundBonus.Text & Space(1)) = "" Or Trim(txtPayRoundBonus.Text & Space(1)) = "0" Then
                                        If IsNumeric(lblBonusNormalRound.Text) = True Then
                                            txtPayRoundBonus.Text = lblBonusNormalRound.Text
                                        End If
                                    End If
                                End If
                                If P_LoanCalc(0, 3) = False Then
                                End If
                            Else 'フラグ手動計算
                                P_LoanManualReCalc(True)
                            End If
                        End If
                    Case Else
                End Select
        End Select
    End Sub
#End Region

End Class
