' Runs the customer maintenance screen's event handlers. The function-key buttons F1 to F12 drive
' a small state machine on ObjShtEntryMode: 0 initial, 1 view, 2 new, 3 change, 4 delete, and the
' title bar is updated to match. Lookups in shared dialogs exchange data through Pub* globals. The
' caller sets a global's "0" sentinel or input value before ShowDialog and reads the result back
' afterwards. The other handlers cover per-field typing behaviour: IME mode and select-all on
' entry, Enter moving focus, building the kana reading from IME conversions, postal-code address
' lookup on leave, and date formatting on leave.
Option Strict Off
Option Explicit On
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "定数定義(mainformに合わせる)"

    '表示モード
    '0:初期表示　1:照会　2:新規　3:変更　4:削除

    'タイトルバーに表示する文字列保管バッファ

    '郵便番号データリカバリ用（入力された郵便番号を保管）

    'MODE:データ入力エリア区分(ローカル)

    '機能「メンテナンス用アカウント」と同じ処理が実行できるフラグ（区分ひもづけマスタ、郵便番号マスタ）

#End Region

#Region "コントロール"

#End Region

#Region "画面項目アクション"

    '******************************************************************************
    '機能：ファンクションボタン押下処理
    '
    '機能説明：クリックされたファンクションボタンに設定されている機能を実行します。
    '
    '備考：ファンクションボタン配列化時に処理待機フラグを実装してください
    '
    '******************************************************************************
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click _
             , CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click _
             , CmdFkey11.Click, CmdFkey12.Click

        '情報メッセージクリア
        lblInfo.Text = ""

        '使用可能でない場合このイベントは処理しない
        If Trim(DirectCast(sender, System.Windows.Forms.Button).Text & Space(1)) = "" _
         Or DirectCast(sender, System.Windows.Forms.Button).Enabled = False Then
            ' A button with blank text or Enabled = False does nothing, except F10. For F10 an
            ' Escape keystroke is sent to the focused control instead. The Or does not
            ' short-circuit, so both conditions are always evaluated; the Trim(... & Space(1))
            ' form also tolerates a Nothing Text.
            If DirectCast(sender, System.Windows.Forms.Button).Name = CmdFkey10.Name Then
                System.Windows.Forms.SendKeys.Send("{ESC}")
                Exit Sub
            End If
        Else

            'クリックされたボタンの機能を実行
            Select Case DirectCast(sender, System.Windows.Forms.Button).Name
                ' Dispatch compares the sender's Name string with each button's Name, so every
                ' F-key button needs a distinct Name. F4 has no case, so clicking it only clears
                ' lblInfo.
                Case CmdFkey1.Name  'F1：照会
                    '共通部品呼び出しのためグローバル変数にMode値と条件モード値を設定
                    PubStrCustomerEntryAreaKbn = ObjStrEntryAreaKbn
                    ' The customer search dialog reads these globals when it opens.
                    ' PubStrSelectIndex1 is reset to "0" so that, after the dialog closes, any
                    ' other value means a customer was chosen.
                    PubIntCtrl002 = 0                 '得意先検索共通部品のPF時動作モード設定(0:なし)
                    PubStrSelectIndex1 = "0" '得意先検索共通部品呼び出し時の検索コードの初期化

                    'データ取得
                    'developer user-def-form start
                    ComFrmMfCustomerLine.ShowDialog()
                    ComFrmMsgDummy.ShowDialog()
                    'developer user-def-form end

                    Me.Activate()

                    'データが選択されている場合はエリア表示
                    If PubStrSelectIndex1 <> "0" Then

                        ' The mode is already 1 while P_FormSet loads the chosen customer. If
                        ' loading fails, the handler exits with the mode still at 1 and the title
                        ' left unchanged.
                        ObjShtEntryMode = 1

                        If P_FormSet(PubStrSelectIndex1) = False Then
                            S_MsgBox("データ表示エラー", "S", 1)
                            Exit Sub
                        End If

                        ObjShtEntryMode = 1

                        'Windows標題設定
                        Me.Text = strFrmTitla & " 照会 モード"

                    Else
                        ' If the dialog returns without a selection ("0" left in place), the
                        ' screen and mode stay as they were.
                        Exit Sub
                    End If

                ' Entering change mode is allowed only from view mode (1). Editing therefore
                ' always starts from a record that F1 or a cancelled edit has loaded.
                Case CmdFkey2.Name  'F2：変更
                    '変更 モード以外では処理を行わない
                    If ObjShtEntryMode <> 1 Then
                        ' Clicking from any other mode (0, 2, 3) is silently ignored.
                        Exit Sub
                    End If

                    '「メンテナンス用アカウント」かどうかを判断する
                    If ObjBlnMenteAccount = False Then
                        ' Both editing and creating are gated on ObjBlnMenteAccount; F2 and F3
                        ' both refuse here with the same message.
                        S_MsgBox("操作権限がありません。", "S", 1)
                        Exit Sub
                    End If

                    'データCheck
                    If txtDeleteFlg.Text <> "0" Then
                        ' Any value other than "0" in the hidden delete flag marks a deleted
                        ' record. Such a record can be viewed but not opened for change.
                        S_MsgBox("削除データの変更はできません。", "S", 1)
                        Exit Sub
                    End If

                    ' Mode 3 is what F9 (delete) and F11 (cancel as "更新") check for later. Setting
                    ' it before S_FormReadOnly(False) keeps the state and the editable form
                    ' consistent.
                    ObjShtEntryMode = 3

                    'Windows標題設定
                    Me.Text = strFrmTitla & " 変更 モード"

                    'ポイント設定などFormCtlの設定(個別設定はコレの後で行うこと)
                    S_FormReadOnly(False)

                    '得意先区分
                    S_SetFormAfterKokyakuKbn()

                ' F3 works from any mode, including mid-edit, because it does not check
                ' ObjShtEntryMode before clearing and switching to new mode.
                Case CmdFkey3.Name  'F3：作成
                    '「メンテナンス用アカウント」かどうかを判断する
                    If ObjBlnMenteAccount = False Then
                        S_MsgBox("操作権限がありません。", "S", 1)
                        Exit Sub
                    End If

                    '入力データが残っている場合　問い合わせ
                    If Trim(txtCutomerName.Text & Space(1)) <> "" Then
                        ' The question is asked only when the customer name is non-blank. "Yes"
                        ' clears fully with S_FormClear(True); "No" calls S_FormClear(False) so
                        ' the shown data can be reused as a template for the new record.
                        If P_MsgYorN("画面をクリアしますか？" & vbNewLine & vbNewLine & "「いいえ」を押下すると画面上のデータを残したまま新規追加できます。", 0, 1) = True Then
                            S_FormClear(True)     '画面クリア
                        Else
                            S_FormClear(False)     '画面クリア
                        End If
                    Else
                        ' An empty name means there is nothing worth keeping, so the form is
                        ' cleared fully without asking.
                        S_FormClear(True)     '画面クリア
                    End If

                    ' The mode is set to 2 after clearing. S_FormReadOnly and
                    ' S_SetFormAfterKokyakuKbn then run in new mode, and from here F11 offers
                    ' "新規追加" cancellation.
                    ObjShtEntryMode = 2

                    'Windows標題設定
                    Me.Text = strFrmTitla & " 新規 モード"

                    'ポイント設定などFormCtlの設定(個別設定はコレの後で行うこと)
                    S_FormReadOnly(False)

                    '得意先区分
                    S_SetFormAfterKokyakuKbn()
                ' The typed postal code is handed to the postal search dialog through
                ' PubStrPostNo, and the same global carries the chosen code back.
                Case CmdFkey5.Name      'F5：郵便番号照会
                    '郵便番号検索
                    PubStrPostNo = txtPostNo.Text
                    ' PubStrArg0 is set before the dialog opens as its call argument; its value is
                    ' passed as is.
                    PubStrArg0 = 1
                    ' The dialog is modal, so the globals read below are only examined after it
                    ' closes.
                    ComFrmPostLine.ShowDialog()

                    '郵便番号が抽出された場合、画面に反映（戻り値がNullのときは復帰しない）
                    If Trim(PubStrPostNo & Space(1)) <> "" Then
                        ' Storing the chosen code in ObjstrOldPOST_NO as well means that when
                        ' focus leaves txtPostNo, txtPOSTNO_Leave sees an unchanged code and skips
                        ' a second lookup.
                        txtPostNo.Text = PubStrPostNo
                        ObjstrOldPOST_NO = PubStrPostNo
                        txtCityCd.Text = PubStrCITY_CD          ' 市区町村コード
                        txtPrefName.Text = PubStrResultPrefNm   ' 都道府県
                        txtCityName.Text = PubStrResultCityNm   ' 郡市区町村
                        txtChoikiName.Text = PubStrResultChoiki ' 地域名
                        ' Focus jumps to the street-number box, the next thing to type once
                        ' prefecture, city and area are filled.
                        txtBanchi.Focus()
                    End If

                ' F6 toggles the second panel, and the button's caption and tooltip always name
                ' the panel it will switch to next.
                Case CmdFkey6.Name 'F6：画面切替
                    ' When the panel is hidden, it is shown and the caption switches to "F6:メイン";
                    ' the Else branch reverses this.
                    If PnlSubForm.Visible = False Then
                        PnlSubForm.Visible = True
                        CmdFkey6.Text = "F6:メイン"
                        ToolTip1.SetToolTip(CmdFkey6, "F6:メイン　メインを開きます。")
                    Else
                        PnlSubForm.Visible = False
                        CmdFkey6.Text = "F6:第二"
                        ToolTip1.SetToolTip(CmdFkey6, "F6:第二　第二画面を開きます。")
                    End If

                ' Setting a separate billing customer is allowed only when the billing category
                ' combo maps to code 3. The message builds that category's display name with
                ' P_GetTransCommon.
                Case CmdFkey7.Name  'F7：請求先設定
                    If P_GetCodeFrmComboBox9(CmbBillKubun.Text) <> 3 Then
                        S_MsgBox("請求区分が " & P_GetTransCommon(12, 3, 0) & " 以外の場合は請求先設定できません。", "S", 1)
                        Exit Sub
                    End If

                    '共通部品呼び出しのためグローバル変数にMode値と条件モード値を設定
                    PubStrCustomerEntryAreaKbn = ObjStrEntryAreaKbn
                    ' Same customer dialog as F1, but with a different operation mode and
                    ' PubStrSelectIndex2 as the result slot. F1's selection in PubStrSelectIndex1
                    ' is therefore left untouched.
                    PubIntCtrl002 = 10                 '得意先検索共通部品のPF時動作モード設定(1-20:仮押え)
                    PubStrSelectIndex2 = "0" '得意先検索共通部品呼び出し時の検索コードの初期化

                    'データ取得
                    'developer user-def-form start
                    ComFrmMfCustomerLine.ShowDialog()
                    ' The two dialogs are shown back to back as in F1, and Me.Activate afterwards
                    ' returns focus to this form.
                    ComFrmMsgDummy.ShowDialog()
                    'developer user-def-form end

                    Me.Activate()

                    '仮押さえデータが選択されている場合はエリア表示
                    If PubStrSelectIndex2 <> "0" Then

                        '請求先情報格納
                        lblBillingCd.Text = PubStrSelectIndex2
                        ' The search dialog returns the billing customer's name and billing
                        ' category name in PubStrCtrl001 and PubStrCtrl002, alongside the code in
                        ' PubStrSelectIndex2.
                        lblBillingNameALL.Text = PubStrCtrl001
                        lblBillKubun2Nm.Text = PubStrCtrl002

                        '請求区分が'2'の場合は締日をツールチップに表示
                        If Trim(lblBillKubun2Nm.Text & "") = P_GetBillKubnFrmConst("2") Then
                            ' When the shown category name equals the constant returned by
                            ' P_GetBillKubnFrmConst("2"), the closing day is put in a tooltip.
                            ' Otherwise the tooltip is removed so a stale closing day from an
                            ' earlier pick does not remain.
                            ToolTip1.SetToolTip(lblBillKubun2Nm, "締日:" & PubStrShimeDay)
                        Else
                            ToolTip1.SetToolTip(lblBillKubun2Nm, Nothing)
                        End If
                    Else
                        Exit Sub
                    End If

                ' The map is available only in view mode. The four address parts are trimmed and
                ' joined without separators, and nothing happens when all four are blank.
                Case CmdFkey8.Name      '地図表示
                    If ObjShtEntryMode <> 1 Then
                        Exit Sub
                    End If

                    '住所がなければ地図表示処理を実行しない
                    '住所全体チェック
                    If Trim(txtPrefName.Text & "") & Trim(txtCityName.Text & "") & Trim(txtChoikiName.Text & "") & Trim(txtBanchi.Text & "") = "" Then

                    Else
                        'Google MAP表示操作
                        S_OpenGoogleMap(Trim(txtPrefName.Text & "") & Trim(txtCityName.Text & "") & Trim(txtChoikiName.Text & "") & Trim(txtBanchi.Text & ""))

                    End If
                ' Deletion is reached only from change mode (3). A record must be loaded with F1
                ' and opened with F2 before F9 acts.
                Case CmdFkey9.Name      'F9：削除処理実行
                    'Check
                    If ObjShtEntryMode <> 3 Then
                        Exit Sub
                    End If

                    '項目内容のCheck 不当があった場合は処理を中断する
                    If P_DataCheck(4) = False Then
                        ' Validation failure leaves the mode at 3 and shows a red status line, so
                        ' the user can correct and press F9 again.
                        lblInfo.Text = "エラーがあります。"                    ''info
                        lblInfo.ForeColor = Color.Red                        ''info
                        Exit Sub
                    End If

                    '空情報メッセージ
                    lblInfo.Text = ""

                    '削除の確認
                    If P_MsgYorN("削除してよろしいですか？", 1, 1) = False Then
                        ' Answering "No" leaves everything in change mode with no change.
                        Exit Sub
                    End If

                    ' P_Update runs with the mode already at 4. On failure the mode goes back
                    ' to 3, so F9 can retry the delete and F11 can cancel.
                    ObjShtEntryMode = 4

                    ' On success the form is cleared and made read-only, and the mode drops to 0.
                    ' F2, F9 and F11 then have nothing to act on until F1 loads another record.
                    If P_Update() = False Then
                        ObjShtEntryMode = 3
                        lblInfo.Text = "エラーが発生しました。 再度削除要求するか中止終了して下さい。"       ''info
                        lblInfo.ForeColor = Color.Red                        ''info
                        Exit Sub
                    End If

                    '画面符号のクリア
                    S_FormClear(True)

                    '空情報メッセージ
                    lblInfo.Text = "削除しました。"    ''info
                    ' Blue marks success and red marks errors in lblInfo throughout this handler.
                    lblInfo.ForeColor = Color.Blue   ''info

                    '削除しました
                    S_MsgBox("削除しました", "I", 1)

                    '読取専用に戻す
                    S_FormReadOnly(True)

                    '削除した旨表示
                    ObjShtEntryMode = 0

                    '実行モードの更新
                    Me.Text = strFrmTitla & ""
                Case CmdFkey10.Name  'F10：画面設定
                    S_CmdF10KeyRun()
                ' Cancel applies only in new (2) and change (3) modes. In any other mode strMsg is
                ' never built and the handler exits.
                Case CmdFkey11.Name  '中止
                    Dim strMsg As String
                    Select Case ObjShtEntryMode
                        Case 2
                            strMsg = "新規追加"
                        Case 3
                            strMsg = "更新"
                        Case Else
                            Exit Sub
                    End Select
                    strMsg = strMsg & " を中止しますか？"
                    '入力内容をクリア
                    If P_MsgYorN(strMsg, 1, 1) = True Then
                        ' Cancelling a new record just clears the form and returns to mode 0.
                        ' There is no stored record to go back to.
                        If ObjShtEntryMode = 2 Then
                            '新規追加はクリアのみ
                            S_FormClear(True)
                            ObjShtEntryMode = 0
                        Else
                            '更新前のデータを再表示
                            If P_FormSet(Trim(txtCustomerCd.Text & Space(1))) = False Then
                                S_MsgBox("データ表示エラー", "S", 1)
                                ' If the reload fails the mode falls to 0 and the handler exits.
                                ' In that case S_FormReadOnly(True) and the "中止" messages below
                                ' are skipped.
                                ObjShtEntryMode = 0
                                Exit Sub
                            End If
                            ObjShtEntryMode = 1
                            'タイトルバーに照会中画面であることを表示
                            Me.Text = strFrmTitla & " 照会 モード"
                        End If
                        '読取専用に戻す
                        S_FormReadOnly(True)

                        ' The status line and the dialog both confirm the cancel, and this is
                        ' reached only after a "Yes" answer.
                        lblInfo.Text = "中止 しました。"                    ''info
                        lblInfo.ForeColor = Color.Blue                        ''info
                        S_MsgBox("中止 しました。", "I", 1)
                    End If
                Case CmdFkey12.Name  '終了
                    ' The mode and title are reset before Me.Close.
                    ObjShtEntryMode = 0
                    'Windows標題設定
                    Me.Text = strFrmTitla & ""
                    Me.Close()
            End Select
        End If

    End Sub

    '******************************************************************************
    '機能：得意先区分選択値変更イベント
    '
    '機能説明：新規モードで顧客区分を選択された時の処理
    '
    '備考：
    '
    '******************************************************************************
    Private Sub CmbKbnCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbKbnCustomer.SelectedIndexChanged
        '状態チェック
        If ObjShtEntryMode <> 2 And ObjShtEntryMode <> 3 Then
            ' The billing-related layout is recomputed only while the form is editable (new or
            ' change). Selection changes caused by loading a record in view mode are ignored.
            Exit Sub
        End If

        '得意先区分の値に合わせて入出力制御
        S_SetFormAfterKokyakuKbn()

    End Sub

    '******************************************************************************
    '機能：得意先区分変更イベント
    '
    '機能説明：選択値（.SelectedIndexChanged）での動作とは別に得意先区分に変更があった場合の処理
    '
    '備考：
    '
    '******************************************************************************
    Private Sub CmbKbnCustomer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbKbnCustomer.TextChanged
        If ObjShtEntryMode <> 2 And ObjShtEntryMode <> 3 Then
            Exit Sub
        End If

    End Sub

    '******************************************************************************
    '機能：テキスト変更イベント
    '
    '機能説明：.Textがブランクの場合は関連項目を初期化する
    '
    '備考：
    '
    '******************************************************************************
    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCutomerName.TextChanged
        '読み取り専用状態なら何もしない
        If txtCutomerName.ReadOnly = True Or txtCutomerName.Enabled = False Then Exit Sub

        '得意先名テキスト処理
        If sender.Equals(txtCutomerName) = True Then
            ' The kana reading is built by appending IME conversions (see clsFurigana_Converted).
            ' Emptying the name also empties the reading so old fragments do not pile up.
            If Len(txtCutomerName.Text) = 0 Then
                txtCustomerKana.Text = ""
            End If

        End If
    End Sub

    '******************************************************************************
    '機能：改編関連
    '
    '機能説明：
    '　IMEコントロールより呼ばれるイベント
    '　得意先名にてフリガナ文字列が発生した場合、引き続きフリガナ列に引き継ぐ
    '
    '備考：ローマ字　半角　を除く
    '******************************************************************************
    Private Sub clsFurigana_Converted(ByVal sender As Object, ByVal e As CTM00010.ClsComMjIMEcontrol.ConvertedEventArgs) Handles clsTextBox1Furi.Converted
        '読み取り専用状態なら何もしない
        If txtCutomerName.ReadOnly = True Or txtCutomerName.Enabled = False Then Exit Sub

        ' Only conversions whose sender is the customer-name box are handled; any other sender
        ' falls through the Select Case.
        Select Case sender.Equals(txtCutomerName)
            Case True
                'フリガナテキストの末尾にIME生成物を追加
                If IsNarrow(e.FuriganaString) = True Then
                    ' Only readings made entirely of single-byte characters are appended, after
                    ' StrConv widens them. For example, half-width katakana becomes full-width, so
                    ' the kana box collects full-width text.
                    txtCustomerKana.Text &= StrConv(e.FuriganaString & "", vbWide)
                End If
        End Select
    End Sub

    '******************************************************************************
    '機能：改編関連
    '
    '機能説明：
    '　clsIMEcontrolより呼ばれる関数
    '　文字列が半角文字だけで構成されているかを調べる
    '
    '備考：
    '******************************************************************************
    Private Function IsNarrow(s As String) As Boolean
        ' IsNarrow starts out True and becomes False at the first character whose Asc code is
        ' outside 0–255. Asc returns such codes for double-byte characters in a multibyte code
        ' page.
        Dim y As Boolean = True
        Dim i As Integer
        Dim x As Integer
        ' For an empty string the loop does not run, so the result stays True. For "ｱｲ" or "abc"
        ' every code is within 0–255, giving True; one double-byte character makes it False.
        For i = 1 To Len(s)
            x = Asc(Mid(s, i, 1))
            If x < 0 Or x > 255 Then
                y = False
                Exit For
            End If
        Next i
        Return y
    End Function

    '******************************************************************************
    '機能：指定書下処理
    '
    '機能説明：
    '　RPTの帳票出力区分設定をセットしRPT処理に引継ぎをフォームを起動する
    '『帳票作成するボタン』押下時　移動前　処理
    '
    '備考：とりあえず　完納票で動作確認実施バージョン
    '******************************************************************************
    Private Sub BtnSHITEI_RPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        '指定書　　連番=2 を設定し、区分をセットする
        PubIntCtrl002 = 2
        ' Under Option Strict Off the integer 0 is stored in the string global as "0". That is the
        ' same "not selected" sentinel that F1 uses for PubStrSelectIndex1.
        PubStrSelectIndex1 = 0                   '連番設定"0"
        PubStrCtrl001 = ""   '圧縮受領　"" 表示なし　"1" 表示あり

    End Sub

    '******************************************************************************
    '機能：テキストボックス内でのIME ON/OFF制御
    '
    '機能説明：
    '　フォーカスを得たテキストボックスに応じてImeModeを設定する
    '
    '備考：
    '       ・全角ひらがな入力欄→オン.ひらがな
    '       ・半角英数入力欄→オフ
    '       ・半角数字入力欄→無効
    '       ・全角カナ入力欄→オン.全角カナ
    '******************************************************************************
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     txtCutomerName.GotFocus _
     , txtCustomerKana.GotFocus _
     , txtPostNo.GotFocus _
     , txtNotes.GotFocus _
     , txtChoikiName.GotFocus _
     , txtBanchi.GotFocus _
     , txtBuillName.GotFocus _
     , txtRoomNo.GotFocus _
     , txtTelNo.GotFocus _
     , txtNotesSecret.GotFocus _
     , txtTel_FaxNo.GotFocus _
     , txtCustomerGroupName.GotFocus _
     , txtE_Mail1.GotFocus _
     , txtE_Mail2.GotFocus _
     , txtWorkCompany.GotFocus _
     , txtKeiriCd.GotFocus _
     , txtCustomerStaffName.GotFocus _
     , txtCustomerBD.GotFocus _
     , txtTel_InSideNo.GotFocus _
     , txtTel_CellNo.GotFocus _
     , txtE_MailCell1.GotFocus _
     , txtWorkTel.GotFocus _
     , txtWorkPlace.GotFocus _
     , txtE_MailCell2.GotFocus _
     , txtDate1.GotFocus _
     , txtDate2.GotFocus _
     , txtDate3.GotFocus _
     , txtDate4.GotFocus _
     , txtDate5.GotFocus _
     , txtDateSta01.GotFocus _
     , txtDateSta02.GotFocus _
     , txtDateSta03.GotFocus _
     , txtDateSta04.GotFocus _
     , txtDateSta05.GotFocus _
     , txtDateSta06.GotFocus _
     , txtDateSta07.GotFocus _
     , txtDateSta08.GotFocus _
     , txtDateEnd01.GotFocus _
     , txtDateEnd02.GotFocus _
     , txtDateEnd03.GotFocus _
     , txtDateEnd04.GotFocus _
     , txtDateEnd05.GotFocus _
     , txtDateEnd06.GotFocus _
     , txtDateEnd07.GotFocus _
     , txtDateEnd08.GotFocus

        ' Every text box listed in the Handles clause falls into one of the cases below. Each
        ' box's ImeMode is therefore set again every time it gains focus.
        Dim obj As System.Windows.Forms.TextBox = DirectCast(sender, TextBox)
        Select Case DirectCast(sender, System.Windows.Forms.TextBox).Name
            Case txtCutomerName.Name, txtCustomerGroupName.Name, txtCustomerStaffName.Name, txtChoikiName.Name, txtBanchi.Name, txtBuillName.Name, txtRoomNo.Name, txtWorkCompany.Name, txtWorkPlace.Name, txtNotes.Name, txtNotesSecret.Name '全角ひらがな

                ' Free-text name and address fields switch the IME on in hiragana so Japanese can
                ' be typed directly.
                obj.ImeMode = ImeMode.Hiragana

            Case Else
                Select Case obj.Name
                    Case txtWorkTel.Name '半角英数
                        ' The work phone number turns the IME off instead of disabling it, unlike
                        ' the other phone numbers further down.
                        obj.ImeMode = ImeMode.Off
                    Case txtCustomerKana.Name '全角カナ
                        obj.ImeMode = ImeMode.Katakana
                    Case txtCustomerBD.Name '日付
                        ' The birthday box disables the IME like the other date boxes.
                        ' txtBox_Leave reformats its text as a date.
                        obj.ImeMode = ImeMode.Disable
                    Case txtPostNo.Name, txtTelNo.Name, txtTel_InSideNo.Name, txtTel_FaxNo.Name, txtTel_CellNo.Name, txtE_Mail1.Name, txtE_Mail2.Name, txtE_MailCell1.Name, txtE_MailCell2.Name, txtKeiriCd.Name, txtDate1.Name, txtDate2.Name, txtDate3.Name, txtDate4.Name, txtDate5.Name, txtDateSta01.Name, txtDateSta02.Name, txtDateSta03.Name, txtDateSta04.Name, txtDateSta05.Name, txtDateSta06.Name, txtDateSta07.Name, txtDateSta08.Name, txtDateEnd01.Name, txtDateEnd02.Name, txtDateEnd03.Name, txtDateEnd04.Name, txtDateEnd05.Name, txtDateEnd06.Name, txtDateEnd07.Name, txtDateEnd08.Name
                        ' Codes, phone numbers, e-mail addresses and dates disable the IME so only
                        ' direct single-byte input reaches them.
                        obj.ImeMode = ImeMode.Disable '半角数字
                End Select
        End Select
    End Sub

    '******************************************************************************
    '機能：テキストボックス内容の全選択
    '
    '機能説明：
    '　フォーカスを得たテキストボックスのテキストを全選択する
    '
    '備考：
    '******************************************************************************
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     txtCutomerName.Enter _
     , txtCustomerKana.Enter _
     , txtPostNo.Enter _
     , txtNotes.Enter _
     , txtChoikiName.Enter _
     , txtBanchi.Enter _
     , txtBuillName.Enter _
     , txtRoomNo.Enter _
     , txtTelNo.Enter _
     , txtNotesSecret.Enter _
     , txtTel_FaxNo.Enter _
     , txtCustomerGroupName.Enter _
     , txtE_Mail1.Enter _
     , txtE_Mail2.Enter _
     , txtWorkCompany.Enter _
     , txtKeiriCd.Enter _
     , txtCustomerStaffName.Enter _
     , txtCustomerBD.Enter _
     , txtTel_InSideNo.Enter _
     , txtTel_CellNo.Enter _
     , txtE_MailCell1.Enter _
     , txtWorkTel.Enter _
     , txtWorkPlace.Enter _
     , txtE_MailCell2.Enter _
     , txtDate1.Enter _
     , txtDate2.Enter _
     , txtDate3.Enter _
     , txtDate4.Enter _
     , txtDate5.Enter _
     , txtDateSta01.Enter _
     , txtDateSta02.Enter _
     , txtDateSta03.Enter _
     , txtDateSta04.Enter _
     , txtDateSta05.Enter _
     , txtDateSta06.Enter _
     , txtDateSta07.Enter _
     , txtDateSta08.Enter _
     , txtDateEnd01.Enter _
     , txtDateEnd02.Enter _
     , txtDateEnd03.Enter _
     , txtDateEnd04.Enter _
     , txtDateEnd05.Enter _
     , txtDateEnd06.Enter _
     , txtDateEnd07.Enter _
     , txtDateEnd08.Enter

        ' Entering a box selects all its text, so typing replaces the old value instead of
        ' inserting into it.
        Dim obj As System.Windows.Forms.TextBox = DirectCast(sender, TextBox)
        obj.SelectAll()
    End Sub

    '******************************************************************************
    '機能：各コントロールでのEnterKey制御
    '
    '機能説明：
    '　コントロールにフォーカスがある状態でEnterKeyを押された時
    '　次のコントロールにフォーカスを移す
    '
    '備考：
    '******************************************************************************
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
     txtCutomerName.KeyPress _
     , txtCustomerKana.KeyPress _
     , txtPostNo.KeyPress _
     , txtNotes.KeyPress _
     , txtChoikiName.KeyPress _
     , txtBanchi.KeyPress _
     , txtBuillName.KeyPress _
     , txtRoomNo.KeyPress _
     , txtTelNo.KeyPress _
     , txtNotesSecret.KeyPress _
     , txtTel_FaxNo.KeyPress _
     , txtCustomerGroupName.KeyPress _
     , txtE_Mail1.KeyPress _
     , txtE_Mail2.KeyPress _
     , txtWorkCompany.KeyPress _
     , CmbKbnTraide.KeyPress _
     , txtKeiriCd.KeyPress _
     , txtCustomerStaffName.KeyPress _
     , txtCustomerBD.KeyPress _
     , CmbKbnCustomer.KeyPress _
     , txtTel_InSideNo.KeyPress _
     , txtTel_CellNo.KeyPress _
     , txtE_MailCell1.KeyPress _
     , CmbE_MailKbn.KeyPress _
     , CmbE_MailCellKbn.KeyPress _
     , txtWorkTel.KeyPress _
     , txtWorkPlace.KeyPress _
     , CmbAtenaKbn1.KeyPress _
     , CmbAtenaNenga.KeyPress _
     , CmbAtenaShochu.KeyPress _
     , CmbAtenaEvent.KeyPress _
     , CmbBillKubun.KeyPress _
     , CmbStaff.KeyPress _
     , CmbBlanch.KeyPress _
     , txtE_MailCell2.KeyPress _
     , ChkEtcFlg01.KeyPress _
     , ChkEtcFlg02.KeyPress _
     , ChkEtcFlg03.KeyPress _
     , ChkEtcFlg04.KeyPress _
     , ChkEtcFlg05.KeyPress _
     , ChkEtcFlg06.KeyPress _
     , ChkEtcFlg07.KeyPress _
     , ChkEtcFlg08.KeyPress _
     , ChkEtcFlg09.KeyPress _
     , ChkEtcFlg10.KeyPress _
     , txtDate1.KeyPress _
     , txtDate2.KeyPress _
     , txtDate3.KeyPress _
     , txtDate4.KeyPress _
     , txtDate5.KeyPress _
     , txtDateSta01.KeyPress _
     , txtDateSta02.KeyPress _
     , txtDateSta03.KeyPress _
     , txtDateSta04.KeyPress _
     , txtDateSta05.KeyPress _
     , txtDateSta06.KeyPress _
     , txtDateSta07.KeyPress _
     , txtDateSta08.KeyPress _
     , txtDateEnd01.KeyPress _
     , txtDateEnd02.KeyPress _
     , txtDateEnd03.KeyPress _
     , txtDateEnd04.KeyPress _
     , txtDateEnd05.KeyPress _
     , txtDateEnd06.KeyPress _
     , txtDateEnd07.KeyPress _
     , txtDateEnd08.KeyPress _
     , CmbBillShimeDay.KeyPress _
     , CmbNyukinKbn.KeyPress

        'Enterキーが押されていなければ処理しない
        If e.KeyChar = Chr(13) Then
            '次のコントロールにフォーカスを移す
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
            'キーが渡されるのを抑制
            e.Handled = True
        Else
            ' Keys other than Enter (Chr(13)) are left unhandled and reach the control as usual.
            ' For Enter, SelectNextControl moves forward through tab stops, descends into
            ' containers and wraps around, and Handled stops the Enter from reaching the control.
            Exit Sub
        End If
    End Sub

    '******************************************************************************
    '機能：郵便番号にフォーカスが外れた時の動作
    '
    '機能説明：
    ' ①郵便番号マスタ検索
    ' ②該当する住所を表示
    '
    '備考：
    '******************************************************************************
    Private Sub txtPOSTNO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPostNo.Leave
        ' インターフェイス処理
        Dim ReadCnt As Integer
        ' These three locals and ReadCnt are assigned only at the end of the method and are not
        ' used in its logic.
        Dim strPOST_NOSPLIT As String
        Dim POST_NOSPLIT() As String
        Dim lngcity As Integer

        '保管している郵便番号と同じものが入力されている場合は処理しない
        If Trim(txtPostNo.Text & Space(1)) = ObjstrOldPOST_NO Then
            ' The comparison uses the trimmed text against the code stored after the last
            ' successful lookup or restore. Leaving the box without changing it therefore causes
            ' no lookup and no dialog.
            Exit Sub
        End If

        Dim strPostNo As String = ""   '郵便番号
        Dim strPrefName As String = ""  '都道府県
        Dim strCityName As String = ""  '市区町村
        Dim strChoiki As String = ""   '地域
        lngcity = 0

        '郵便番号未入力の場合の処理
        If Len(txtPostNo.Text & "") = 0 Then
            ' With the box empty, the user confirms clearing. "Yes" sets the city code to "0" and
            ' clears the postal code, prefecture and city, but leaves the area and street boxes as
            ' they are. "No" puts the previous code back.
            If P_MsgYorN("都道府県、郡市区町村をクリアして宜しいですか？", 1, 1) Then
                txtCityCd.Text = "0"
                txtPostNo.Text = ""
                ObjstrOldPOST_NO = ""
                'データセット
                txtPostNo.Text = ""     '郵便番号
                txtPrefName.Text = ""   '都道府県
                txtCityName.Text = ""   '市区町村
            Else
                txtPostNo.Text = ObjstrOldPOST_NO
            End If
            Exit Sub
        End If
        ' Len counts the raw text, so for example "12" (length 2) is rejected with a message and
        ' the previous code is restored. A lookup runs only from three characters up.
        If Len(txtPostNo.Text & "") < 3 Then
            S_MsgBox("郵便番号は３桁以上の入力で検索します。", "I", 1)
            txtPostNo.Text = ObjstrOldPOST_NO
            Exit Sub
        End If
        'データがある場合．．．
        If P_GetPostNoEntryAfterProc(Trim(txtPostNo.Text & Space(1)), strPostNo, strPrefName, strCityName, strChoiki, lngcity) = True Then
            'データセット
            txtPrefName.Text = strPrefName    '都道府県
            ' A successful lookup fills prefecture, numeric city code, city and area from the
            ' locals passed in. It also rewrites the postal code through P_GetPostNoString and
            ' records the result as the new comparison value.
            txtCityCd.Text = CStr(lngcity)
            txtCityName.Text = strCityName    '市区町村
            txtChoikiName.Text = strChoiki    'フリーエリア
            txtPostNo.Text = P_GetPostNoString(strPostNo)    '郵便番号
            ObjstrOldPOST_NO = txtPostNo.Text
            ' As with F5, focus moves on to the street number after a successful fill.
            txtBanchi.Focus()
        Else
            ' When nothing matches and no earlier code is stored, nothing is changed. The typed
            ' text stays, and since it differs from ObjstrOldPOST_NO it is looked up again the
            ' next time focus leaves.
            If ObjstrOldPOST_NO <> "" Then
                ' "Yes" restores the last good code; the address fields still hold that code's
                ' address.
                If P_MsgYorN("郵便番号を入力前の状態に戻しますか？", 0, 1) = True Then
                    txtPostNo.Text = ObjstrOldPOST_NO
                Else
                    txtCityCd.Text = "0"

                    ' "No" keeps the unmatched input, formatted by P_GetPostNoString and trimmed,
                    ' as the new comparison value. The prefecture and city are blanked and the
                    ' city code set to "0", so the screen shows no address for a code that has
                    ' none.
                    txtPostNo.Text = P_GetPostNoString(txtPostNo.Text)
                    ObjstrOldPOST_NO = Trim(txtPostNo.Text & Space(1))
                    txtPostNo.Text = ObjstrOldPOST_NO
                    txtPrefName.Text = ""             '都道府県
                    txtCityName.Text = ""             '市区町村
                End If
            End If
        End If
        strPOST_NOSPLIT = ""
        ReadCnt = 0
        ReDim POST_NOSPLIT(0)
    End Sub

    '******************************************************************************
    '機能：DateTextBoxからフォーカスが外れた時、日付としてフォーマットする
    '
    '機能説明：
    '　
    '
    '備考：
    '******************************************************************************
    Private Sub txtBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles _
     txtDate1.Leave _
     , txtDate2.Leave _
     , txtDate3.Leave _
     , txtDate4.Leave _
     , txtDate5.Leave _
     , txtDateSta01.Leave _
     , txtDateSta02.Leave _
     , txtDateSta03.Leave _
     , txtDateSta04.Leave _
     , txtDateSta05.Leave _
     , txtDateSta06.Leave _
     , txtDateSta07.Leave _
     , txtDateSta08.Leave _
     , txtDateEnd01.Leave _
     , txtDateEnd02.Leave _
     , txtDateEnd03.Leave _
     , txtDateEnd04.Leave _
     , txtDateEnd05.Leave _
     , txtDateEnd06.Leave _
     , txtDateEnd07.Leave _
     , txtDateEnd08.Leave _
     , txtCustomerBD.Leave

        '指定されたコントロール情報を保持
        Dim obj As System.Windows.Forms.TextBox = DirectCast(sender, TextBox)
        '入力データを取得して日付フォーマットに変換
        obj.Text = P_DateFormat2(obj.Text.ToString(), 0)
    End Sub
#End Region

End Class
