' Drives the contract form through a job mode held in ObjIntJobMode, which the code sets to 1 for
' inquiry (照会), 2 for add (追加), 3 for change (変更) and 4 while a delete runs, with 0 after close,
' delete or a cancelled add. The function-key buttons move between these modes and refuse actions
' that don't fit the current one: a record must be loaded with F1 before F2 can open it for
' change, and F9 deletes only from change mode. Lookup buttons open modal list dialogs and talk to
' them only through shared public variables, which are reset before ShowDialog and read
' afterwards. The input handlers set the IME mode per field, select the whole text on entry and
' let Enter move to the next control.
Imports CP8DB013.ClsComMjSQL
Imports CP8DB013.ClsComMjMsgBox
Imports CP8DB013.ClsComMjIMEcontrol
Imports CP8DB013.ClsComMjTypeCheck
Imports CP8DB013.ClsDbAccess
Imports CP8DB013.PubCls_EncodeDecode


Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region " 宣言部 "

    'ジョブモード

    'メンテナンスアカウント

    Public WithEvents txtDateHikiwatashi As System.Windows.Forms.TextBox
    Public WithEvents txtDateMeigiHenko As System.Windows.Forms.TextBox
    Public WithEvents txtDaysKensashoWatashi As System.Windows.Forms.TextBox
    Public WithEvents txtCurReCycle As System.Windows.Forms.TextBox
    Public WithEvents txtCurJidoshaZei As System.Windows.Forms.TextBox
    Public WithEvents txtCurJibaseki As System.Windows.Forms.TextBox
    Public WithEvents txtCurCarPrice As System.Windows.Forms.TextBox
    Public WithEvents txtCurTotalPrice As System.Windows.Forms.TextBox
    Public WithEvents txtKaijoSonkinPercent As System.Windows.Forms.TextBox
    Public WithEvents txtUrinushiAddress As System.Windows.Forms.TextBox
    Public WithEvents txtUrinushiName As System.Windows.Forms.TextBox
    Public WithEvents txtDateContractPaper As System.Windows.Forms.TextBox
    Public WithEvents txtDaysKashiTanpo As System.Windows.Forms.TextBox

#End Region


#Region " ユーザー定義関数 "

    ''' <summary>
    ''' One handler serves all twelve function-key buttons and chooses the action by comparing the
    ''' sender's Name with each button's Name.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles CmdFkey12.Click _
            , CmdFkey11.Click _
            , CmdFkey10.Click _
            , CmdFkey9.Click _
            , CmdFkey8.Click _
            , CmdFkey7.Click _
            , CmdFkey6.Click _
            , CmdFkey5.Click _
            , CmdFkey4.Click _
            , CmdFkey3.Click _
            , CmdFkey2.Click _
            , CmdFkey1.Click

        '-----------------------------
        'ファンクションキーのイベント
        '-----------------------------
        Dim StrMsg As String
        Dim BlnRtn As Boolean

        ' The status label is cleared first so that a message from an earlier action does not stay
        ' beside the result of this one.
        lblInfo.Text = ""

        ' Appending a space and then trimming makes a Nothing or empty caption compare equal to
        ' "", so a blank, disabled or hidden key does nothing.
        If Trim(CType(sender, System.Windows.Forms.Button).Text & Space(1)) = "" Or (Not CType(sender, System.Windows.Forms.Button).Enabled) Or (Not CType(sender, System.Windows.Forms.Button).Visible) Then
            ' A blank, disabled or hidden F10 is still turned into an Escape keystroke, and any
            ' error from SendKeys is ignored.
            If CType(sender, System.Windows.Forms.Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        Select Case CType(sender, System.Windows.Forms.Button).Name
            '一覧表示
            Case CmdFkey1.Name
                ' The list dialog is expected to overwrite this "0" with the chosen key, so a
                ' value still "0" afterwards means nothing was picked and the form stays as it
                ' was.
                PubStrSelectIndex1 = "0"
                ComFrmDtContractOfCarBoughtLine.ShowDialog()
                If PubStrSelectIndex1 <> "0" Then
                    ' P_FormSet is called with flag 0 to load a record for display, while the
                    ' print branch calls it with flag 1.
                    If Not P_FormSet(PubStrSelectIndex1, 0) Then
                        StrMsg = "データ表示エラー"
                        S_MsgBox(StrMsg, "S", 1)
                        Exit Sub
                    End If
                    '照会モード
                    ObjIntJobMode = 1
                    Me.Text = strFrmTitla & " 照会 モード"
                End If

            '変更モード
            Case CmdFkey2.Name
                ' F2 acts only in inquiry mode, and only a maintenance account may switch to
                ' change mode and make the form editable.
                If ObjIntJobMode = 1 Then
                    If ObjBlnMenteAccount = False Then
                        StrMsg = "操作権限がありません。"
                        S_MsgBox(StrMsg, "S", 1)
                        Exit Sub
                    End If
                    'モード切り替え（メンテナンス）
                    ObjIntJobMode = 3
                    Me.Text = strFrmTitla & " 変更 モード"
                    S_FormReadOnly(False)
                End If

            '新規追加
            Case CmdFkey3.Name
                ' In add or change mode F3 is forwarded to the BtnF3 chassis-number helper; in any
                ' other mode it starts a new record, which needs a maintenance account.
                If ObjIntJobMode = 2 Or ObjIntJobMode = 3 Then
                    If BtnF3.Enabled = True Then BtnOwner_Click(BtnF3, e)
                Else
                    If ObjBlnMenteAccount = False Then
                        StrMsg = "操作権限がありません。"
                        S_MsgBox(StrMsg, "S", 1)
                        Exit Sub
                    End If
                    'モード切り替え（追加）
                    ObjIntJobMode = 2
                    Me.Text = strFrmTitla & " 追加 モード"
                    ' The form is cleared before it is unlocked, so a record shown earlier cannot
                    ' be edited and saved as the new entry.
                    S_FormClear(True)
                    S_FormReadOnly(False)
                End If

            ' F5, F6 and F7 are forwarded only while the matching on-screen button is enabled, so
            ' enabling those buttons also governs the keys.
            Case CmdFkey5.Name
                If BtnF5.Enabled = True Then BtnOwner_Click(BtnF5, e)


            Case CmdFkey6.Name
                If BtnF6.Enabled Then BtnOwner_Click(BtnF6, e)

            Case CmdFkey7.Name
                If BtnF7.Enabled Then BtnOwner_Click(BtnF7, e)


            '明細印刷
            Case CmdFkey8.Name
                ' Printing needs inquiry mode and a key that is neither blank nor "0". The record
                ' is reloaded with flag 1 before the report dialog opens.
                If ObjIntJobMode <> 1 Then Exit Sub
                If Trim(txtIdKey.Text & "") = "" Or Trim(txtIdKey.Text & "") = "0" Then Exit Sub

                If Not P_FormSet(txtIdKey.Text, 1) Then
                    StrMsg = "データセットエラー"
                    S_MsgBox(StrMsg, "S", 1)
                    Exit Sub
                Else
                    RptCP8DB013ContractFrm.ShowDialog()
                End If


            '削除
            Case CmdFkey9.Name
                ' Delete works only from change mode and asks for confirmation first.
                If ObjIntJobMode <> 3 Then Exit Sub

                If Not P_MsgYorN("削除してよろしいですか？", 1, 1) Then Exit Sub

                'モード切り替え（削除）
                ObjIntJobMode = 4
                BlnRtn = P_Update()
                If Not BlnRtn Then
                    ObjIntJobMode = 3
                    lblInfo.Text = "エラーが発生しました。 再度削除要求するか中止終了して下さい。"
                    lblInfo.ForeColor = System.Drawing.Color.Red
                    Exit Sub
                End If
                S_FormClear(True)

                lblInfo.Text = "削除しました。"
                lblInfo.ForeColor = System.Drawing.Color.Blue

                StrMsg = "削除しました"
                S_MsgBox(StrMsg, "I", 1)
                S_FormReadOnly(True)

                'オブジェクトを初期化
                ObjIntJobMode = 0
                Me.Text = strFrmTitla & ""

            '確定（ENTER）
            Case CmdFkey10.Name
                ' Confirmation is handed entirely to S_CmdF10KeyRun.
                If CmdFkey10.Enabled = True Then S_CmdF10KeyRun()

            '中止
            Case CmdFkey11.Name

                ' Only add mode (2) and change mode (3) can be cancelled; in any other mode the
                ' key returns without a prompt.
                Select Case ObjIntJobMode
                    Case 2
                        StrMsg = "新規追加"
                    Case 3
                        StrMsg = "更新"
                    Case Else
                        Exit Sub

                End Select
                StrMsg = StrMsg & " を中止しますか？"

                If Not P_MsgYorN(StrMsg, 1, 1) Then Exit Sub

                ' Cancelling an add clears the form and returns to mode 0. Cancelling a change
                ' reloads the stored record by txtIdKey, which throws away the edits, and returns
                ' to inquiry mode.
                If ObjIntJobMode = 2 Then
                    S_FormClear(True)
                    ObjIntJobMode = 0
                Else
                    If Not P_FormSet(txtIdKey.Text, 0) Then
                        StrMsg = "データ表示エラー"
                        S_MsgBox(StrMsg, "S", 1)
                        Exit Sub
                    End If
                    '照会モード
                    ObjIntJobMode = 1
                    Me.Text = strFrmTitla & " 照会 モード"
                End If
                S_FormReadOnly(True)

                '中止 しました。を表示する
                lblInfo.Text = "中止 しました。"
                lblInfo.ForeColor = System.Drawing.Color.Blue

                StrMsg = "中止 しました。"
                S_MsgBox(StrMsg, "I", 1)

            '閉じる
            Case CmdFkey12.Name
                'モード切り替え（閉じる）
                ObjIntJobMode = 0
                Me.Text = strFrmTitla & ""
                Me.Close()

        End Select

    End Sub 'CmdFkey_Click

    ''' <summary>
    ''' One handler serves the customer lookups, the postal-code lookups, the copy buttons and the
    ''' F3, F5, F6 and F7 buttons, and chooses the action by button Name.
    ''' </summary>
    Private Sub BtnOwner_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles BtnF3.Click _
        , BtnCustUrinushni.Click _
        , BtnCustOwner.Click _
        , BtnPostOwner.Click _
        , BtnSameUriOwner.Click _
        , BtnCustOperator.Click _
        , BtnPostOperator.Click _
        , BtnSameUriOperator.Click _
        , BtnSameOwnerOperator.Click _
        , BtnPostUrinushi.Click _
        , BtnF6.Click _
        , BtnF5.Click _
        , BtnF7.Click


        Select Case CType(sender, System.Windows.Forms.Button).Name
            ' The three copy buttons need a related customer code in lblCustomerCdUrinushi;
            ' without one they show a message and copy nothing.
            Case BtnSameUriOwner.Name, BtnSameUriOperator.Name, BtnSameOwnerOperator.Name
                If Trim(lblCustomerCdUrinushi.Text & Space(1)) = "" Then
                    Dim StrMsg As String = "関連顧客は未設定です。"
                    S_MsgBox(StrMsg, "S", 1)
                    Exit Sub
                End If
        End Select

        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case BtnSameUriOwner.Name
                ' Copying takes both the name and the address, so the target party gets the whole
                ' identity of the source party.
                txtOwnerName.Text = txtUrinushiName.Text
                txtOwnerAddress.Text = txtUrinushiAddress.Text
            Case BtnSameUriOperator.Name
                txtOperaterName.Text = txtUrinushiName.Text
                txtOperaterAddress.Text = txtUrinushiAddress.Text
            Case BtnSameOwnerOperator.Name
                txtOperaterName.Text = txtOwnerName.Text
                txtOperaterAddress.Text = txtOwnerAddress.Text
            Case BtnCustOwner.Name, BtnCustOperator.Name, BtnCustUrinushni.Name
                Dim StrReturn As String
                Dim Asz_Sosiki() As String
                Dim StrCustomerNM As String
                Dim StrCustomerAddress As String

                ' The customer dialog is set up through shared variables, and PubStrSelectIndex2
                ' is emptied so that a value still empty afterwards means the dialog was
                ' cancelled.
                PubIntCtrl002 = 1
                PubStrCustomerEntryAreaKbn = "1000"
                PubStrSelectIndex2 = ""
                PubStrCtrl001 = ""
                ComFrmMfCustomerLine.ShowDialog()
                ' For all three customer buttons the chosen code goes into lblCustomerCdUrinushi,
                ' and that label is what the copy buttons check.
                If PubStrSelectIndex2 = "" Then Exit Sub

                '顧客コードセット
                lblCustomerCdUrinushi.Text = PubStrSelectIndex2

                '取り出す
                StrReturn = P_GetTransCustomer(PubStrSelectIndex2, 5)
                'AsZ_Sosikiを求める
                Asz_Sosiki = StrReturn.Split(ControlChars.Tab)
                ' P_GetTransCustomer returns tab-separated text with the name first and the
                ' address second, and a missing part becomes "". For example, "A<tab>B" gives name
                ' A and address B, while "A" alone has an upper bound of 0 and gives address "".
                If UBound(Asz_Sosiki) >= 0 Then
                    StrCustomerNM = Asz_Sosiki(0)
                Else
                    StrCustomerNM = ""
                End If
                If UBound(Asz_Sosiki) >= 1 Then
                    StrCustomerAddress = Asz_Sosiki(1)
                Else
                    StrCustomerAddress = ""
                End If

                ' The same lookup result is written to the seller, owner or operator fields,
                ' depending on which button was pressed.
                Select Case CType(sender, System.Windows.Forms.Button).Name
                    Case BtnCustUrinushni.Name
                        txtUrinushiName.Text = StrCustomerNM
                        txtUrinushiAddress.Text = StrCustomerAddress
                    Case BtnCustOwner.Name
                        txtOwnerName.Text = StrCustomerNM
                        txtOwnerAddress.Text = StrCustomerAddress
                    Case BtnCustOperator.Name
                        txtOperaterName.Text = StrCustomerNM
                        txtOperaterAddress.Text = StrCustomerAddress
                End Select

            Case BtnPostOwner.Name, BtnPostOperator.Name, BtnPostUrinushi.Name
                ' PubStrPostNo is emptied before the postal dialog opens, so a blank value
                ' afterwards means cancelled and the address is left as it was.
                PubStrPostNo = ""
                PubStrArg0 = "1"
                ComFrmPostLine.ShowDialog()
                If Trim(PubStrPostNo & Space(1)) = "" Then
                    Exit Sub
                End If

                Select Case CType(sender, System.Windows.Forms.Button).Name
                    Case BtnPostOwner.Name
                        ' The address is built from prefecture, city and town, and the caret is
                        ' moved to the end so the user can type the rest of the address straight
                        ' away.
                        txtOwnerAddress.Text = PubStrResultPrefNm & PubStrResultCityNm & PubStrResultChoiki
                        txtOwnerAddress.Focus()
                        txtOwnerAddress.Select(txtOwnerAddress.Text.Length, 0)
                    Case BtnPostOperator.Name
                        txtOperaterAddress.Text = PubStrResultPrefNm & PubStrResultCityNm & PubStrResultChoiki
                        txtOperaterAddress.Focus()
                        txtOperaterAddress.Select(txtOperaterAddress.Text.Length, 0)
                    Case BtnPostUrinushi.Name
                        txtUrinushiAddress.Text = PubStrResultPrefNm & PubStrResultCityNm & PubStrResultChoiki
                        txtUrinushiAddress.Focus()
                        txtUrinushiAddress.Select(txtUrinushiAddress.Text.Length, 0)
                End Select
            Case BtnF3.Name
                'F3
                If BtnF3.Enabled = False Then Exit Sub
                ' F3 never overwrites a chassis number that is already there. It fills an empty
                ' field with the start that P_GetShadaiNoHeadFrmKatashiki derives from the model
                ' code in txtKatashiki and places the caret after it.
                If Trim(txtShadaiBango.Text & Space(1)) <> "" Then
                    Dim StrMsg As String = "車台番号欄にデータがある場合は使用できません。"
                    S_MsgBox(StrMsg, "S", 1)
                    Exit Sub
                End If
                txtShadaiBango.Text = P_GetShadaiNoHeadFrmKatashiki(txtKatashiki.Text)
                txtShadaiBango.Focus()
                txtShadaiBango.Select(txtShadaiBango.Text.Length, 0)

            Case BtnF5.Name
                'F5
                PubStrSelectIndex1 = "0"
                PubStrSelectIndex2 = ""
                ComFrmMfCustomerCarLine.ShowDialog()
                If PubStrSelectIndex1 <> "0" Then
                    P_FormSetTblMfCustomerCarNew(PubStrSelectIndex1)
                End If

            Case BtnF6.Name
                'F6
                PubStrSelectIndex1 = "0"
                ' The stock-car list is opened with PubStrArg0 set to "1", and a chosen row is
                ' loaded by P_FormSetTblDtZaikoCar.
                PubStrArg0 = "1"
                ComFrmDtZaikoCarLine.ShowDialog()
                If PubStrSelectIndex1 <> "0" Then
                    P_FormSetTblDtZaikoCar(PubStrSelectIndex1)
                End If

            Case BtnF7.Name
                'F7
                PubStrSelectIndex1 = ""
                PubIntCtrl002 = 21
                ComFrmDtShahanLine.ShowDialog()
                If PubStrSelectIndex1 <> "0" And PubStrSelectIndex1 <> "" Then
                    P_FormSetTblDtShitadori(PubStrSelectIndex1)
                End If

        End Select

    End Sub 'ファンクションボタンのイベント

    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCarShamei.TextChanged, txtSokoKyori.TextChanged


    End Sub

    Private Sub clsFurigana_Converted(ByVal sender As Object, ByVal e As CP8DB013.ClsComMjIMEcontrol.ConvertedEventArgs) Handles clsTextBox1Furi.Converted


    End Sub

    ''' <summary>
    ''' Returns True when every character's Asc value is between 0 and 255 and False at the first
    ''' character outside that range. For example, "AB" gives True, and an empty string also gives
    ''' True because the loop never runs.
    ''' </summary>
    Private Function IsNarrow(ByVal s As String) As Boolean
        Dim rtn As Boolean = True
        For i As Integer = 1 To Len(s)
            Select Case Asc(Mid(s, i, 1))
                Case 0 To 255
                    '半角
                Case Else
                    '全角
                    rtn = False
                    Exit For
            End Select
        Next
        Return rtn
    End Function

    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles CmbRikuunKyoku.GotFocus, txtShadaiBango.GotFocus, txtNumber2.GotFocus, txtNumberKigo.GotFocus, txtNumber1.GotFocus _
            , txtNenshiki_KatashikiEE.GotFocus, CmbGengo.GotFocus, txtDateToroku.GotFocus, CmbNenshiki_KatashikiMM.GotFocus, txtOwnerAddress.GotFocus _
            , txtOwnerName.GotFocus, txtOperaterAddress.GotFocus, txtOperaterName.GotFocus, txtShakenYukoKigen.GotFocus, txtDateContract.GotFocus, txtSokoKyori.GotFocus _
            , txtTokuyakuJiko.GotFocus, txtDateHikiwatashi.GotFocus, txtDateMeigiHenko.GotFocus, txtDaysKensashoWatashi.GotFocus, txtCurReCycle.GotFocus _
            , txtCurJidoshaZei.GotFocus, txtCurJibaseki.GotFocus, txtCurCarPrice.GotFocus, txtCurTotalPrice.GotFocus, CmbShoiyoFutan.GotFocus, txtKaijoSonkinPercent.GotFocus _
            , txtUrinushiAddress.GotFocus, txtUrinushiName.GotFocus, txtDateContractPaper.GotFocus, txtDaysKashiTanpo.GotFocus, txtCarShamei.GotFocus, txtKatashiki.GotFocus _
            , txtKainushiAddress23.GotFocus, txtKainushiName23.GotFocus
        Dim objTextBox As TextBox
        Dim objComboBox As ComboBox
        ' The sender is matched by the exact runtime type name, so a subclass of TextBox or
        ' ComboBox would match neither case and keep its IME mode.
        Select Case sender.GetType.Name
            Case "TextBox"
                objTextBox = CType(sender, System.Windows.Forms.TextBox)
                Select Case CType(sender, System.Windows.Forms.TextBox).Name
                    ' Name, address, plate-symbol and special-terms fields start in Hiragana
                    ' input.
                    Case txtNumberKigo.Name, txtCarShamei.Name, txtUrinushiName.Name, txtUrinushiAddress.Name _
                        , txtKainushiName23.Name, txtKainushiAddress23.Name _
                        , txtOwnerName.Name, txtOwnerAddress.Name _
                        , txtOperaterName.Name, txtOperaterAddress.Name _
                        , txtTokuyakuJiko.Name
                        objTextBox.ImeMode = ImeMode.Hiragana
                    ' The model code and chassis number have the IME switched off, but the user
                    ' can still turn it back on.
                    Case txtKatashiki.Name, txtShadaiBango.Name
                        objTextBox.ImeMode = ImeMode.Off
                    ' Number, date, amount and percentage fields use Disable, which keeps the user
                    ' from switching the IME on there at all.
                    Case txtNumber1.Name, txtNumber2.Name, txtNenshiki_KatashikiEE.Name, txtDateToroku.Name, txtShakenYukoKigen.Name _
                        , txtSokoKyori.Name, txtDateContract.Name, txtDateHikiwatashi.Name, txtDateMeigiHenko.Name, txtDaysKensashoWatashi.Name _
                        , txtCurCarPrice.Name, txtCurJibaseki.Name, txtCurJidoshaZei.Name, txtCurReCycle.Name, txtCurTotalPrice.Name, txtKaijoSonkinPercent.Name _
                        , txtDaysKashiTanpo.Name, txtDateContractPaper.Name
                        objTextBox.ImeMode = ImeMode.Disable
                End Select
            Case "ComboBox"
                objComboBox = CType(sender, System.Windows.Forms.ComboBox)
                ' Every combo box in the list gets Hiragana input, whatever it holds.
                objComboBox.ImeMode = ImeMode.Hiragana
        End Select
    End Sub

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles CmbRikuunKyoku.Enter, txtShadaiBango.Enter, txtNumber2.Enter, txtNumberKigo.Enter, txtNumber1.Enter _
        , txtNenshiki_KatashikiEE.Enter, CmbGengo.Enter, txtDateToroku.Enter, CmbNenshiki_KatashikiMM.Enter, txtOwnerAddress.Enter _
        , txtOwnerName.Enter, txtOperaterAddress.Enter, txtOperaterName.Enter, txtShakenYukoKigen.Enter, txtDateContract.Enter, txtSokoKyori.Enter _
        , txtTokuyakuJiko.Enter, txtDateHikiwatashi.Enter, txtDateMeigiHenko.Enter, txtDaysKensashoWatashi.Enter, txtCurReCycle.Enter _
        , txtCurJidoshaZei.Enter, txtCurJibaseki.Enter, txtCurCarPrice.Enter, txtCurTotalPrice.Enter, CmbShoiyoFutan.Enter, txtKaijoSonkinPercent.Enter _
        , txtUrinushiAddress.Enter, txtUrinushiName.Enter, txtDateContractPaper.Enter, txtDaysKashiTanpo.Enter, txtCarShamei.Enter, txtKatashiki.Enter _
        , txtKainushiAddress23.Enter, txtKainushiName23.Enter
        Dim objTextBox As TextBox
        Dim objComboBox As ComboBox
        ' Selecting the whole text on entry means typing replaces the old value instead of adding
        ' to it.
        Select Case sender.GetType.Name
            Case "TextBox"
                objTextBox = CType(sender, System.Windows.Forms.TextBox)
                objTextBox.SelectAll()
            Case "ComboBox"
                objComboBox = CType(sender, System.Windows.Forms.ComboBox)
                objComboBox.SelectAll()
        End Select
    End Sub

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles CmbRikuunKyoku.KeyPress, txtShadaiBango.KeyPress, txtNumber2.KeyPress, txtNumberKigo.KeyPress, txtNumber1.KeyPress _
        , txtNenshiki_KatashikiEE.KeyPress, CmbGengo.KeyPress, txtDateToroku.KeyPress, CmbNenshiki_KatashikiMM.KeyPress, txtOwnerAddress.KeyPress _
        , txtOwnerName.KeyPress, txtOperaterAddress.KeyPress, txtOperaterName.KeyPress, txtShakenYukoKigen.KeyPress, txtDateContract.KeyPress, txtSokoKyori.KeyPress _
        , txtTokuyakuJiko.KeyPress, txtDateHikiwatashi.KeyPress, txtDateMeigiHenko.KeyPress, txtDaysKensashoWatashi.KeyPress, txtCurReCycle.KeyPress _
        , txtCurJidoshaZei.KeyPress, txtCurJibaseki.KeyPress, txtCurCarPrice.KeyPress, txtCurTotalPrice.KeyPress, CmbShoiyoFutan.KeyPress, txtKaijoSonkinPercent.KeyPress _
        , txtUrinushiAddress.KeyPress, txtUrinushiName.KeyPress, txtDateContractPaper.KeyPress, txtDaysKashiTanpo.KeyPress, txtCarShamei.KeyPress, txtKatashiki.KeyPress _
        , txtKainushiAddress23.KeyPress, txtKainushiName23.KeyPress
        ' Enter moves focus to the next tab stop, looking into nested containers and wrapping at
        ' the end. Setting Handled keeps the control from receiving the Return character, so Enter
        ' puts no new line into any of these fields.
        If e.KeyChar = ChrW(Keys.Return) Then
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub


#End Region

End Class 'フォームクラス
