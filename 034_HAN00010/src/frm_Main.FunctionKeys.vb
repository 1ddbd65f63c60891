' Handles the main order form's function-key buttons and its customer-entry field events, using
' two shared mode values: PubIntJobMode holds the screen state (ModeNO_INIT, ModeNO_TEIGI,
' ModeNO_HENSYU, ModeNO_SHINKI, ModeNO_SAKUJO) and ObjIntJobMode holds a numeric job code.
' CmdFkey_Click first rejects unusable buttons, then, depending on the key, changes the screen
' state, loads or clears the form through P_FormSet and S_FormClear, or passes the click on to
' CmdBtn_Click with another button. A typical cycle is F1 to pick a record and enter view mode,
' then F2 or F3 to enter edit or new mode, then F10 (S_CmdF10KeyRun), F11 (cancel) or F12 (close).
' The field handlers set IME modes, select text on entry, move focus on Enter, fill prefecture and
' city from the postal-code dictionary, and reformat dates. They also keep the kana field and the
' group and staff fields in step with the customer name and customer type.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports HAN00010.ClsComMjIMEcontrol

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "イベントプロシージャ"
    '********************************************************************************
    '*  [機能]  ファンクションキー押下時処理
    '*  [IN]    sender,e  : p
    '********************************************************************************
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click _
                                                , CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click _
                                                , CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click _
                                                , CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click

        ' Shared message text, reused by the F1 and F11 branches for dialog and status-label
        ' messages.
        Dim DispText As String
        ' A button that is disabled, blank or hidden does nothing, so a key whose label was
        ' cleared is inert even if its click event is raised.
        If CType(sender, Button).Enabled = False _
        Or CType(sender, Button).Text = "" _
        Or CType(sender, Button).Visible = False Then
            ' The one exception is F10: even when it is unusable, it sends ESC to the focused
            ' control, and On Error Resume Next discards any SendKeys failure.
            If CType(sender, Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        ' Each key is told apart by comparing the sender's Name with the button's Name, so a
        ' renamed button falls through to Case Else.
        Select Case DirectCast(sender, Button).Name

            ' F1 opens the search list and is allowed only from the initial or view state, so an
            ' edit in progress can't be replaced by another record.
            Case CmdFkey1.Name

                '*****************************************************************
                '*　【F1】照会/洗替処理
                '*****************************************************************
                If PubIntJobMode <> ModeNO_INIT _
                And PubIntJobMode <> ModeNO_TEIGI Then
                    Exit Sub
                End If
                'パラメータ制御（Parameter Control）
                PubStrCtrl001 = ObjIntJobMode

                ' This is cleared before the dialogs open, so if it is still empty afterwards no
                ' row was chosen and the current form is left alone.
                PubStrSelectIndex1 = ""

                'フォーム（検索一覧）表示
                ComFrmDtOrderLine.ShowDialog()
                ' Two modal dialogs run in sequence, and Activate then brings this form back to
                ' the front once they close.
                ComFrmMsgDummy.ShowDialog()
                Activate()

                ' When a row was picked, the form is fully cleared and then filled by P_FormSet. A
                ' load failure leaves the cleared form and the current mode in place.
                If PubStrSelectIndex1 <> "" Then
                    '選択されている場合
                    'フォームクリア
                    S_FormClear(True)
                    'フォーム値セット
                    If P_FormSet(PubStrSelectIndex1) = False Then
                        DispText = "データ表示失敗"
                        ComMjMsgBox.S_MsgBox(DispText, "S", 1)
                        S_SetInfoLabel(DispText, Color.Red, True)
                    Else
                        'モード設定
                        Select Case ObjIntJobMode
                            ' Job codes 3, 5 and 7 go straight into edit mode with the tax rule
                            ' and editable fields applied. Any other code, for example 6, opens in
                            ' read-only view mode.
                            Case 3, 5, 7
                                PubIntJobMode = ModeNO_HENSYU

                                Me.Text = ObjstrFrmTitla & " 変更 モード"

                                'モードに応じた課税規則に制御
                                P_TaxCheckRule()
                                'フォーム読み取り専用制御
                                S_FormReadOnly(False)

                            Case Else
                                PubIntJobMode = ModeNO_TEIGI
                        End Select
                    End If

                End If

            ' F2 switches a viewed record into edit mode, so it does nothing unless the form is in
            ' view mode.
            Case CmdFkey2.Name
                '*****************************************************************
                '*　【F2】変更
                '*****************************************************************
                If (PubIntJobMode <> ModeNO_TEIGI) Then Exit Sub

                ' When PubInJobCtrlHAN00010 is 1, the F3 label changes from ObjCnStrF3Shinki to
                ' ObjCnStrF3Nebiki. This sends the next F3 press down the discount branch instead
                ' of new entry.
                If (PubInJobCtrlHAN00010 = 1) Then
                    'コントロールの表示制御
                    If (CmdFkey3.Text = ObjCnStrF3Shinki) Then
                        CmdFkey3.Text = ObjCnStrF3Nebiki
                    End If
                End If

                ' wStrBillKbn reduces the billing category to "1" or "2" for the checks below. For
                ' example, txtBillKubun "3" with txtBillKubun2YobiNum1 "5" gives "1", and with "2"
                ' it gives "2". Every branch assigns it.
                Dim wStrBillKbn As String

                '請求区分

                Select Case Trim(txtBillKubun.Text & "")

                    Case "0", "1"

                        wStrBillKbn = "1" '請求区分１次回請求

                    Case "2"

                        wStrBillKbn = "2" '請求の請求

                    Case "3"

                        Select Case Trim(txtBillKubun2YobiNum1.Text & "")

                            Case "2" 'JCK

                                wStrBillKbn = "2" '寸法違い請求

                            Case Else '2以外

                                wStrBillKbn = "1" '寸法違い取消の請求書の場合、過去請求額表示は通常の１次回請求と同様に取引集計を対象とした取り扱いとする（手入力に頼るため）

                        End Select

                    Case Else '3以外

                        wStrBillKbn = "1" '請求区分１次回請求

                End Select

                '削除データ確認
                If txtDeleteFlg.Text <> "0" Then
                    ' Any delete flag other than "0", including an empty box, blocks editing.
                    ComMjMsgBox.S_MsgBox("削除データの変更はできません。", "S", 1)
                    S_SetInfoLabel("削除データの変更はできません", Color.Red, True)
                    Exit Sub
                End If

                '*******************************************************************************
                '入金していれば、入金取消をしないと変更できない
                '20130522 INSERT
                If ObjIntJobMode = 6 And wStrBillKbn = "1" Then
                    ' The payment check applies only to job code 6 with category "1". A
                    ' non-numeric count such as "" skips the check, "0" passes, and "2" blocks.
                    If IsNumeric(Trim(txtNyukinCnt.Text & "")) = True Then
                        If CDbl(Trim(txtNyukinCnt.Text & "")) <> 0 Then
                            ComMjMsgBox.S_MsgBox("入金履歴のあるデータは変更はできません。" & vbCrLf _
                                                & "入金取消を行うと変更可能データになります。", "S", 1)
                            S_SetInfoLabel("入金履歴のあるデータは入金取消を行うと変更可能データになります", Color.Red, True)
                            Exit Sub
                        End If
                    End If
                End If

                '請求書発行済みの場合、請求書発行取消しをしないと変更できない
                '◆◆◆2013/1/23　二次対応　◆◆◆

                If PubIntProductOfKind = 2 And ObjIntJobMode = 6 _
                And Trim(txtDatePrintSeikyusho.Text & Space(1)) <> "" Then
                    ' For product kind 2 under job code 6, any invoice print date blocks editing
                    ' outright, so the confirmation below is never reached for that kind.
                    ComMjMsgBox.S_MsgBox("請求書発行済データの変更はできません。" & vbCrLf _
                                        & "請求取消を行うと変更可能データになります。", "S", 1)
                    S_SetInfoLabel("請求書発行済データは請求取消をを行うと変更可能データになります", Color.Red, True)
                    Exit Sub
                End If

                '◇◇◇2013/1/23　二次対応　終了                                

                '再印字でも確認
                If Trim(txtDatePrintSeikyusho.Text & "") <> "" _
               And ObjIntJobMode = 6 Then
                    '月次であれば確認メッセージを表示
                    If PubIntProductOfKind = 4 _
                    And wStrBillKbn = "2" Then '2次回請求
                        ' For monthly kind 4 with category "2", a printed invoice blocks editing.
                        ' In every other case with a print date, the user is asked and can
                        ' continue.
                        ComMjMsgBox.S_MsgBox("月次一括請求の請求書発行済データの変更はできません。" & vbCrLf _
                                            & "請求取消を行うと変更可能データになります。", "S", 1)
                        S_SetInfoLabel("請求書発行済データは請求取消をを行うと変更可能データになります", Color.Red, True)
                        Exit Sub
                    Else
                        If ComMjMsgBox.P_MsgYorN("請求書発行済データです。" & vbCrLf & "データを変更しますか？", 1, 1) = False Then Exit Sub
                    End If
                End If
                'モード設定
                PubIntJobMode = ModeNO_HENSYU

                ' Every check has passed at this point. The title, edit mode, tax rule and
                ' editable fields are applied in the same order as the F1 edit path.
                Me.Text = ObjstrFrmTitla & " 変更 モード"

                'モードに応じた課税規則に制御
                P_TaxCheckRule()
                'フォーム読み取り専用制御
                S_FormReadOnly(False)

                '取引明細の削除を押下した場合は合計領域から拾う

                If ((ObjIntJobMode = 7) _
                Or (ObjIntJobMode = 8)) Then

                    ' Under job codes 7 and 8 with a total of zero, only the payment-completion
                    ' date is opened for input and the collection button is disabled. CDbl
                    ' requires the label to hold numeric text.
                    If CDbl(lblTotalGokeiGaku.Text) = 0 Then
                        Me.txtDateNyukinKanryo.TabStop = True
                        txtDateNyukinKanryo.ReadOnly = False
                        txtDateNyukinKanryo.Enabled = True
                        txtDateNyukinKanryo.TabIndex = 0
                        txtDateNyukinKanryo.Focus()

                        CmdSetNyukinF8.Enabled = False
                    End If
                End If

            ' In VB, And binds tighter than Or, so this branch runs in view mode or when
            ' PubInJobCtrlHAN00010 is 1 in the initial state. In edit or new mode, F3 goes to the
            ' discount button instead.
            Case CmdFkey3.Name
                '*****************************************************************
                '*　【F3】新規登録処理
                '*****************************************************************

                If PubInJobCtrlHAN00010 = 1 _
                And PubIntJobMode = ModeNO_INIT _
                    Or PubIntJobMode = ModeNO_TEIGI Then

                    ' The new-entry label clears or copies the current data. Any other label, such
                    ' as the discount one, always clears everything.
                    If (CmdFkey3.Text = ObjCnStrF3Shinki) Then

                        ' The question is asked only when a customer name is present, because an
                        ' empty form has nothing worth keeping.
                        If Trim(txtCutomerName.Text & "") <> "" Then

                            If ComMjMsgBox.P_MsgYorN("画面をクリアしますか？" & vbCrLf & vbCrLf &
                                                     "「いいえ」を押下すると画面上のデータを残したまま新規追加できます。" _
                                        , 0, 1) = True Then

                                ' On "yes" the whole form is cleared and the estimate date is set
                                ' to today.
                                S_FormClear(True)
                                ' P_DateFormat2 formats the current date here with argument 0, the
                                ' same call the date fields use when they lose focus.
                                Me.txtDateEstimate.Text = P_DateFormat2(Now, 0)
                            Else
                                '一旦明細クリア
                                S_FormClear(False)

                                ' On "no" the details are cleared but the header is kept, and
                                ' every order, sale, print and payment date is blanked so the copy
                                ' starts with no dates.
                                Me.txtDateOrder.Text = ""
                                Me.txtDateSaled.Text = ""

                                Me.txtDatePrintSeikyusho.Text = ""
                                Me.txtDatePrintSeikyushoOLD.Text = "" '2014/08/25
                                Me.txtDatePrintNohinsho.Text = ""
                                Me.txtDateNyukinYotei.Text = ""
                                Me.txtDateNyukinKanryo.Text = ""

                            End If

                        End If

                    Else
                        S_FormClear(True)
                    End If

                    '画面遷移
                    CmdFkey3.Text = ObjCnStrF3Nebiki
                    ' After this the label reads the discount text and the state is new-entry, so
                    ' the next F3 press fails the condition above and opens the discount entry.
                    PubIntJobMode = ModeNO_SHINKI

                    ObjIntJobMode = 1
                    S_FormReadOnly(False)

                    Me.Text = ObjstrFrmTitla & ""
                Else
                    ' In any state other than view mode, or the initial state when
                    ' PubInJobCtrlHAN00010 is 1, F3 acts as the discount (CmdSetNebikiF8) button.
                    Call CmdBtn_Click(CmdSetNebikiF8, e)

                End If

            ' F5 passes the click to CmdGetCustomerMf through CmdBtn_Click, with no mode check of
            ' its own.
            Case CmdFkey5.Name
                '*****************************************************************
                '*　【F5】値引登録
                '*****************************************************************

                Call CmdBtn_Click(CmdGetCustomerMf, e) '顧客情報取得

            ' F6 is a pass-through to the CmdSetCarF6 button handler.
            Case CmdFkey6.Name
                '*****************************************************************
                '*　【F6】取引集計
                '*****************************************************************
                Call CmdBtn_Click(CmdSetCarF6, e)

            ' F7 is a pass-through to the CmdSetMeisaiF7 button handler.
            Case CmdFkey7.Name
                '*****************************************************************
                '*　【F7】明細
                '*****************************************************************
                Call CmdBtn_Click(CmdSetMeisaiF7, e)

            ' Collection runs only for job codes 7, 8, 501, 505, 506, 511 and 515. For any other
            ' code F8 does nothing and shows no message.
            Case CmdFkey8.Name
                '*****************************************************************
                '*　【F8】売掛金回収
                '*****************************************************************
                If ObjIntJobMode = 7 Or _
                  ObjIntJobMode = 8 Or _
                  ObjIntJobMode = 501 Or _
                  ObjIntJobMode = 505 Or _
                  ObjIntJobMode = 506 Or _
                  ObjIntJobMode = 511 Or _
                  ObjIntJobMode = 515 _
                Then
                    ' Passing CmdSetNyukinF8 means that button's own checks still apply. This
                    ' includes the case where F2 disabled it for a zero total.
                    Call CmdBtn_Click(CmdSetNyukinF8, e) '回収
                End If
            Case CmdFkey9.Name
                ' F9 deletes the displayed record, so it works only in view mode and only after
                ' the user confirms.
                If PubIntJobMode <> ModeNO_TEIGI Then Exit Sub
                '*****************************************************************
                '*　【F9】削除
                '*****************************************************************
                If ComMjMsgBox.P_MsgYorN("削除してよろしいですか？", 1, 1) = False Then Exit Sub

                ' The mode is set to delete before the update. If the update fails, the mode
                ' goes back to view and the form stays open so the user can retry as the message
                ' asks.
                PubIntJobMode = ModeNO_SAKUJO

                ' If P_Update fails, the form stays open in view mode so the delete can be
                ' requested again.
                If P_Update() = False Then
                    PubIntJobMode = ModeNO_TEIGI

                    ComMjMsgBox.S_MsgBox("エラーが発生しました。 " & vbCrLf & "再度削除要求するか中止終了して下さい。", "S", 1)
                    S_SetInfoLabel("エラーが発生しました 再度削除要求するか中止終了して下さい。", Color.Red, True)
                    Exit Sub

                End If

                ' On success the form is cleared, locked and reset to the initial state before it
                ' closes, so no stale edit state remains.
                S_FormClear(True)
                S_SetInfoLabel("削除しました", Color.Red, True)
                S_FormReadOnly(True)
                PubIntJobMode = ModeNO_INIT

                Me.Close()

            ' F10 is handled entirely by S_CmdF10KeyRun, with no mode check at this level.
            Case CmdFkey10.Name

                '*****************************************************************
                '*　【F10】登録機能
                '*****************************************************************
                Call S_CmdF10KeyRun()

            ' F11 cancels only edit or new mode. The prompt names the job from ObjStrJobName by
            ' ObjIntJobMode, and any other state exits silently.
            Case CmdFkey11.Name
                '*****************************************************************
                '*　【F11】中止
                '*****************************************************************
                Select Case PubIntJobMode
                    Case ModeNO_HENSYU, ModeNO_SHINKI
                        DispText = ObjStrJobName(ObjIntJobMode)
                        DispText = DispText & " を中止しますか？"
                    Case Else
                        Exit Sub
                End Select
                If ComMjMsgBox.P_MsgYorN(DispText, 1, 1) = False Then Exit Sub

                ' Job codes 1, 3, 4, 5 and 7 have no view state to return to, so cancelling closes
                ' the form.
                If ObjIntJobMode = 1 _
                Or ObjIntJobMode = 3 _
                Or ObjIntJobMode = 4 _
                Or ObjIntJobMode = 5 _
                Or ObjIntJobMode = 7 Then
                    PubIntJobMode = ModeNO_INIT
                    Me.Close()
                    Exit Sub
                End If

                'フォーム値セット
                If P_FormSet(Trim(txtOrderNo.Text & Space(1))) = False Then
                    ' For other codes the record is reloaded from txtOrderNo to discard the edits.
                    ' If that load fails, the form closes instead of showing partial data.
                    DispText = "データ表示エラー"
                    ComMjMsgBox.S_MsgBox(DispText, "S", 1)
                    S_SetInfoLabel(DispText, Color.Red, True)
                    Me.Close()
                    Exit Sub
                End If

                ' After a successful reload the form returns to read-only view mode and shows a
                ' "cancelled" message.
                PubIntJobMode = ModeNO_TEIGI

                Me.Text = ObjstrFrmTitla & " 照会 モード"
                'フォーム読み取り専用制御
                S_FormReadOnly(True)
                DispText = "中止 しました。"
                ComMjMsgBox.S_MsgBox(DispText, "I", 1)
                S_SetInfoLabel("中止 しました", Color.Black, True)

            ' F12 always closes, whatever the mode.
            Case CmdFkey12.Name
                '*****************************************************************
                '*　【F12】終了
                '*****************************************************************
                Me.Close()

            ' F4 is wired to this handler but has no case, so its click does nothing after the
            ' guard.
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' When the customer name becomes empty, the kana is cleared too, but only while the name field
    ''' is editable. Loading a locked form leaves both untouched.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCutomerName.TextChanged
        If txtCutomerName.ReadOnly = True Or txtCutomerName.Enabled = False Then Exit Sub

        If sender.Equals(txtCutomerName) Then
            '顧客名の文字数が０のときふりがなをクリア
            If Len(txtCutomerName.Text) = 0 Then
                txtCustomerKana.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converted fires with the reading of each IME conversion. If the reading is narrow, it is
    ''' widened and appended to the kana field.
    ''' </summary>
    Private Sub clsFurigana_Converted(ByVal sender As System.Object, ByVal e As ClsComMjIMEcontrol.ConvertedEventArgs) Handles clsTextBox1Furi.Converted
        If txtCutomerName.ReadOnly = True Or txtCutomerName.Enabled = False Then Exit Sub

        If sender.Equals(txtCutomerName) Then '顧客名
            '半角の場合のみ
            If IsNarrow(e.FuriganaString) = True Then
                ' += adds each conversion to the end rather than replacing, so entering a name in
                ' two conversions builds up the full kana.
                txtCustomerKana.Text += StrConv(e.FuriganaString & "", VbStrConv.Wide)
            End If

        End If
    End Sub

    ''' <summary>
    ''' 半角かの判定
    ''' </summary>
    ''' <returns>半角の場合、True</returns>
    Private Function IsNarrow(ByVal s As String) As Boolean

        ' Each character is checked with Asc. A single-byte character gives 0 to 255, while under
        ' a double-byte code page a wide character gives a value outside that range, which makes
        ' the result False.
        Dim i As Integer
        Dim charCode As Integer
        ' The result starts as True, so an empty string counts as narrow.
        Dim result As Boolean = True

        For i = 1 To Len(s)
            charCode = Asc(Mid(s, i, 1))
            If charCode < &H0 Or &HFF < charCode Then
                result = False
                Exit For
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Sets the IME mode for the field that received focus. The mode depends on the control's name,
    ''' so the same handler can be reused for more fields.
    ''' </summary>
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCutomerName.GotFocus, txtCustomerKana.GotFocus, txtPostNo.GotFocus, txtNotes.GotFocus, txtChoikiName.GotFocus, txtBanchi.GotFocus, txtBuillName.GotFocus, txtRoomNo.GotFocus, txtTelNo.GotFocus, txtNotesSecret.GotFocus, txtCustomerTel_FaxNo.GotFocus, txtCustomerGroupName.GotFocus
        'フォーカス取得時のIMEコントロール

        If sender.GetType().Name = "ComboBox" Then
            ' Every combo box gets IME off, whether it is in the list or falls into the default
            ' case.
            Dim cmb As ComboBox = CType(sender, ComboBox)

            Select Case CType(sender, ComboBox).Name
                Case CmbBlanch.Name, CmbStaff.Name,
                    CmbMeisaiTankaShosu.Name, CmbNyukinKbn.Name, CmbReportType.Name, CmbHanbaiKbn.Name, CmbKbnCustomer.Name,
                    CmbUriageKbnNum3.Name
                    cmb.ImeMode = ImeMode.Off

                Case Else
                    'デフォルトは全てOFF
                    cmb.ImeMode = ImeMode.Off
            End Select

            Exit Sub
        End If
        ' Any sender that is not a combo box is cast to TextBox, so it must be a TextBox.
        Dim tb As TextBox = CType(sender, TextBox)

        Select Case CType(sender, TextBox).Name

            Case txtCutomerName.Name, txtCustomerGroupName.Name,
                txtCustomerStaffName.Name, txtChoikiName.Name,
                txtBanchi.Name, txtBuillName.Name,
                txtRoomNo.Name, txtNotes.Name,
                txtNotesSecret.Name, txtMeisaiHeaderString.Name

                ' Name, address and note fields open in Hiragana input.
                tb.ImeMode = ImeMode.Hiragana

            Case txtCustomerKana.Name
                ' The reading field opens in Katakana.
                tb.ImeMode = ImeMode.Katakana

            ' Date, postal, phone and fax fields disable the IME, so only direct ASCII input is
            ' possible. For example, entering txtPostNo sets Disable.
            Case txtDateEstimate.Name, txtDateOrder.Name, txtDateSaled.Name,
                txtDateNyukinYotei.Name, txtDateNyukinKanryo.Name, txtPostNo.Name,
                txtTelNo.Name, txtTel_InSideNo.Name, txtCustomerTel_FaxNo.Name,
                txtTel_CellNo.Name, txtDateNoki.Name
                '英数・記号
                tb.ImeMode = ImeMode.Disable
            ' Any text field not listed gets IME off.
            Case Else

                'デフォルトは全てOFF
                tb.ImeMode = ImeMode.Off


        End Select
    End Sub

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCutomerName.Enter, txtCustomerKana.Enter, txtPostNo.Enter, txtNotes.Enter, txtChoikiName.Enter, txtBanchi.Enter, txtBuillName.Enter, txtRoomNo.Enter, txtTelNo.Enter, txtNotesSecret.Enter, txtCustomerTel_FaxNo.Enter, txtCustomerGroupName.Enter
        ' The whole text is selected on entry, so typing replaces the old value.
        If sender.GetType().Name = "ComboBox" Then
            CType(sender, ComboBox).SelectAll()
        Else
            CType(sender, TextBox).SelectAll()
        End If
    End Sub

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                                Handles txtCutomerName.KeyPress, txtCustomerKana.KeyPress, txtPostNo.KeyPress, txtNotes.KeyPress, txtChoikiName.KeyPress _
                                                , txtBanchi.KeyPress, txtBuillName.KeyPress, txtRoomNo.KeyPress, txtTelNo.KeyPress, txtNotesSecret.KeyPress _
                                                , txtCustomerTel_FaxNo.KeyPress, txtCustomerGroupName.KeyPress
        ' Enter moves focus forward in tab order, only to tab stops, including nested controls,
        ' and wrapping at the end.
        If e.KeyChar = ControlChars.Cr Then
            '[Enter]キー押下時、次のコントロールへ

            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            ' Marking the key as handled stops the carriage return from reaching the text box.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' フォーカスリーブ時処理
    ''' </summary>
    Private Sub TextControl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtCutomerName.Leave, txtCustomerKana.Leave, txtPostNo.Leave, txtNotes.Leave, txtChoikiName.Leave _
              , txtBanchi.Leave, txtBuillName.Leave, txtRoomNo.Leave, txtTelNo.Leave, txtNotesSecret.Leave _
              , txtCustomerTel_FaxNo.Leave, txtCustomerGroupName.Leave _
              , txtDateEstimate.Leave, txtDateOrder.Leave, txtDateSaled.Leave, txtDateNyukinYotei.Leave, txtDateNyukinKanryo.Leave, txtDateNoki.Leave
        ' sysDate is passed to P_GetTransPostNoPrefCity without being given a value first.
        Dim sysDate As Integer
        Dim TranslateData() As String
        Dim TranslateDataStr As String

        Dim obj_txt As TextBox
        obj_txt = CType(sender, TextBox)

        Select Case CType(sender, TextBox).Name
            ' The postal dictionary is read only when the code differs from ObjstrOldPOST_NO,
            ' which holds the last code that was looked up.
            Case txtPostNo.Name                  '郵便番号
                '郵便番号が登録時読込時と同じならば辞書の再読込は行わない

                If Trim(txtPostNo.Text & Space(1)) = ObjstrOldPOST_NO Then
                    ' If the code is unchanged and empty, the city code is reset to "0" and the
                    ' prefecture and city names are cleared.
                    If Trim(txtPostNo.Text & "") = "" Then
                        Me.txtCityCd.Text = "0"
                        txtPrefName.Text = ""
                        txtCityName.Text = ""
                        Exit Sub
                    End If
                Else
                    ' The city code is reset to "0" so the lookup below runs again for the new
                    ' postal code.
                    Me.txtCityCd.Text = "0"

                    ' The code is normalized with P_GetPostNoString, then stored trimmed as both
                    ' the remembered code and the box text, so an unchanged value skips the lookup
                    ' next time.
                    txtPostNo.Text = P_GetPostNoString(txtPostNo.Text)

                    ObjstrOldPOST_NO = Trim(txtPostNo.Text & Space(1))

                    txtPostNo.Text = ObjstrOldPOST_NO

                    txtPrefName.Text = ""
                    txtCityName.Text = ""

                    ' The lookup runs only when the normalized code is exactly 7 characters.
                    ' Otherwise the names stay blank and no message is shown.
                    If Len(txtPostNo.Text & "") = 7 Then

                        '郵便番号辞書から都道府県名及び市区町村名を取得する

                        If Trim(txtCityCd.Text & Space(1)) = "0" Then txtCityCd.Text = P_GetTransPostNoPrefCity(Trim(txtPostNo.Text & Space(1)), sysDate)

                        ' P_GetTransPostNoPrefCityNm returns tab-separated fields: prefecture,
                        ' city, then town area.
                        TranslateDataStr = P_GetTransPostNoPrefCityNm(Trim(txtPostNo.Text & Space(1)), Trim(txtCityCd.Text & Space(1)), 6) & ""

                        If Trim(TranslateDataStr & Space(1)) <> "" Then
                            ' For example, "A<tab>B" splits into two fields, giving a prefecture
                            ' and city but no town area.
                            TranslateData = TranslateDataStr.Split(Chr(9))
                        Else
                            ' An empty result becomes three blank fields, so the prefecture test
                            ' below reports the code as not found.
                            ReDim TranslateData(2)
                            TranslateData(0) = ""
                            TranslateData(1) = ""
                            TranslateData(2) = ""
                        End If

                        ' The UBound checks allow results with fewer fields, leaving a missing
                        ' field blank or, for the town area, leaving the box unchanged.
                        If UBound(TranslateData) >= 0 Then
                            txtPrefName.Text = TranslateData(0)
                        Else
                            txtPrefName.Text = ""
                        End If
                        If UBound(TranslateData) >= 1 Then
                            txtCityName.Text = TranslateData(1)
                        Else
                            txtCityName.Text = ""
                        End If

                        ' A blank prefecture means the postal code is not in the dictionary.
                        If Trim(txtPrefName.Text & Space(1)) = "" Then
                            'エラーレコードの場合

                            ComMjMsgBox.S_MsgBox("入力された 郵便番号 は辞書に存在しません。", "S", 1)
                            S_SetInfoLabel("入力された 郵便番号 は辞書に存在しません", Color.Red, True)
                        Else
                            ' The town area is filled in only when it is blank, so text the user
                            ' typed is never overwritten. Focus then jumps to the block number.
                            If Trim(txtChoikiName.Text & Space(1)) = "" Then
                                '値が設定されていない場合は代入
                                If UBound(TranslateData) >= 2 Then
                                    txtChoikiName.Text = TranslateData(2)
                                End If
                                txtBanchi.Focus()
                            End If
                        End If
                    End If

                End If


            ' Each date field is reformatted by P_DateFormat2 with argument 0 whenever focus
            ' leaves it.
            Case txtDateEstimate.Name, txtDateOrder.Name, txtDateSaled.Name, txtDateNyukinYotei.Name, txtDateNyukinKanryo.Name, txtDateNoki.Name
                '日付計算処理
                obj_txt.Text = P_DateFormat2(obj_txt.Text, 0)

        End Select


    End Sub

    ''' <summary>
    ''' コンボボックスがフォーカスを失った時の処理
    ''' </summary>
    Private Sub ComboControl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBlanch.Leave, CmbStaff.Leave, CmbMeisaiTankaShosu.Leave, CmbNyukinKbn.Leave, CmbReportType.Leave, CmbHanbaiKbn.Leave, CmbKbnCustomer.Leave, CmbUriageKbnNum3.Leave
    End Sub

    ''' <summary>
    ''' 顧客区分より処理分けコンボボックスの操作
    ''' </summary>
    Private Sub CmbKbnCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbKbnCustomer.SelectedIndexChanged
        '入力不可の場合
        If PubIntJobMode <> ModeNO_HENSYU And PubIntJobMode <> ModeNO_SHINKI Then Exit Sub

        ' A change of customer type updates the form only in edit or new mode, so loading a record
        ' into view mode does not trigger prompts.
        Call S_SetFormAfterKokyakuKbn()

    End Sub

    ''' <summary>
    ''' 顧客区分より処理分けコンボボックスのテキストが変わった時の処理
    ''' </summary>
    Private Sub CmbKbnCustomer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbKbnCustomer.TextChanged

        '入力不可の場合
        If PubIntJobMode <> ModeNO_HENSYU And PubIntJobMode <> ModeNO_SHINKI Then Exit Sub

    End Sub

    ''' <summary>
    ''' 顧客区分より処理分けコントロールの値による個人法人の画面処理操作
    ''' </summary>
    Private Sub S_SetFormAfterKokyakuKbn()

        '個人法人

        Dim PstrKbnCustomer As String
        ' The trimmed value returned by P_GetTextFrmComboBox is compared with the individual (個人)
        ' type.
        Dim PstrKbnCustomerF As String

        ' A space is appended so the text passed on is never Nothing.
        PstrKbnCustomer = CmbKbnCustomer.Text & Space(1)
        PstrKbnCustomerF = P_GetTextFrmComboBox(PstrKbnCustomer)

        If Trim(PstrKbnCustomerF & Space(1)) = "個人" Then

            ' Choosing the individual type while a group or staff name is present asks first,
            ' because those names are cleared.
            If Trim(txtCustomerGroupName.Text & Space(1)) <> "" Or Trim(txtCustomerStaffName.Text & Space(1)) <> "" Then
                If ComMjMsgBox.P_MsgYorN("顧客区分を「個人」にした場合、所属名・担当者名がクリアされます。" & vbCrLf & "宜しいですか？", 1, 1) <> True Then
                    ' On refusal the previous index is restored, which raises SelectedIndexChanged
                    ' again for the old type. The stored index is left unchanged.
                    Me.CmbKbnCustomer.SelectedIndex = PubObjIntCmbKbnCustomerOldIndex
                    Exit Sub
                Else
                    txtCustomerGroupName.Text = ""
                    txtCustomerStaffName.Text = ""
                End If
            End If

            ' For the individual type, the group and staff fields are disabled. Any other type
            ' re-enables them.
            txtCustomerGroupName.Enabled = False
            txtCustomerStaffName.Enabled = False

        Else
            txtCustomerGroupName.Enabled = True
            txtCustomerStaffName.Enabled = True
        End If

        ' The index is stored here so a later refusal can restore it. The refusal path exits
        ' before this line and keeps the old value.
        PubObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex

    End Sub

#End Region

End Class
