' Edits one trade-in vehicle record. On load it sets tab stops, fills combo boxes and runs a
' format routine, then unlocks or locks input depending on the job mode. Buttons and function keys
' can fill fee fields from stored defaults, derive a chassis-number prefix from the model code, or
' copy a customer's registered vehicle chosen in a child dialog. The child dialog exchanges values
' through shared ComMjVariable fields. On close, if ObjBlnCheck is set, input is validated,
' recalculated and saved, and the main form's fee and tax labels and totals are refreshed. Option
' Compare Text makes string comparisons here, such as the button-name matches, ignore case.
Option Compare Text

Partial Friend Class fTradein
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can bind to them; for example, the address and
    ''' registration-date boxes are listed in the select-all Enter handler at the end.
    ''' </summary>
    Public WithEvents txtShitadoriOwnewAddress As System.Windows.Forms.TextBox
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents CmbShitadoriNenshikiMM As System.Windows.Forms.ComboBox
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents txtShitadoriDateToroku As System.Windows.Forms.TextBox
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents txtShitadoriCarTaxRitsu As System.Windows.Forms.TextBox
    Public WithEvents txtShiadoriCustCarIdKey As System.Windows.Forms.TextBox
    Public WithEvents lblShitadoriCarKakaku2 As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label44 As System.Windows.Forms.Label
#End Region

#Region "ボタンクリック"

    ''' <summary>
    ''' F12 calls this directly, so the Enabled check is the only thing stopping the shortcut when
    ''' the button is disabled. Close raises FormClosing, which saves when ObjBlnCheck is still
    ''' True.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        If Not CmdExit.Enabled Then Exit Sub

        Close()

    End Sub
    '※顧客関連車両ボタン (キー：SHIFT+F5)
    Private Sub CmdGetCustomerCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGetCustomerCar.Click

        ' SHIFT+F5 calls this directly, so both checks are needed; in view mode, Load hides and
        ' disables the button, which turns the shortcut into a no-op.
        If Not CmdGetCustomerCar.Visible Then Exit Sub
        If Not CmdGetCustomerCar.Enabled Then Exit Sub

        '子画面から取得するデータクリア
        '子画面へ渡すデータセット
        ComMjVariable.PubStrSelectIndex1 = ""
        ' PubStrSelectIndex1 is cleared just above, so if it is still empty after the dialogs,
        ' nothing was chosen. The customer code is passed as text in PubStrArg1.
        ComMjVariable.PubStrArg0 = "2"
        ComMjVariable.PubStrArg1 = CStr(Me.ObjLngCustomerCd)
        ComFrmMfCustomerCarLine.ShowDialog()
        ComFrmMsgDummy.ShowDialog()

        ' Brings this form back to the front after the two modal dialogs close.
        Me.Activate()
        'OK選択で値複写項目取得処理
        If (ComMjVariable.PubStrSelectIndex1 <> "") Then
            ' Only a non-empty selection key copies vehicle values into this form; an empty key
            ' leaves every field unchanged.
            S_GetCustomerCar(ComMjVariable.PubStrSelectIndex1)
        End If

    End Sub

    ''' <summary>
    ''' Discards the input by asking for confirmation and then clearing ObjBlnCheck before closing.
    ''' Clearing the flag makes FormClosing skip validation and saving, unlike Exit, which keeps the
    ''' flag and so saves.
    ''' </summary>
    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Dim strMsg1 As String
        Dim intTitleType As Integer
        Dim intButtonType As Integer
        Dim intDefaultButton As Integer

        If (Not CmdCancel.Visible) Then Exit Sub

        strMsg1 = "入力値を反映せずに終了しますが、よろしいですか？"
        intTitleType = 1
        intButtonType = 1
        intDefaultButton = 1
        ' Only a return value of 0 continues; any other answer returns with the form and its input
        ' untouched.
        If Not (P_MsgYorN2(strMsg1, intTitleType, intButtonType, intDefaultButton) = 0) Then
            Exit Sub
        End If

        ' This must be set before Close, because FormClosing reads it during that call.
        ObjBlnCheck = False
        Close()
    End Sub
    Private Sub CmdGetShadaiHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGetShadaiHead.Click

        If (Not CmdGetShadaiHead.Enabled) Then Exit Sub

        ' Overwrites whatever chassis number is already in the box with the value derived from the
        ' current model code.
        txtShitadoriCarShdaiNo.Text = P_GetShadaiNoHeadFrmKatashiki(txtShitadoriCarKatashiki.Text)

        Exit Sub
    End Sub

    ''' <summary>
    ''' One handler serves six buttons: three fee fields (assessment fee, agency cost, deposited
    ''' statutory fees), each with a pair of buttons. Per the captions, the 1 buttons take the
    ''' ordinary-car default and the 2 buttons take the kei-car default. The confirmation text is
    ''' chosen first, and the lookup codes only if the user agrees.
    ''' </summary>
    Private Sub CmdShohiyouSettei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSateiryo1.Click, CmdSateiryo2.Click, CmdShitadoriDaiko1.Click, CmdShitadoriDaiko2.Click, CmdShitadoriHoteiHiyo1.Click, CmdShitadoriHoteiHiyo2.Click
        Dim strCaption As String
        Dim intCostSetType As Integer
        Dim intCostType As Integer
        Dim strDefautlValue As String

        ' The keyboard handler also passes buttons as sender, so the cast holds for both click and
        ' F-key calls.
        If (DirectCast(sender, Button).Enabled = False) Then Exit Sub

        strCaption = ""

        ' No Case Else here, so a sender not listed would leave the caption blank; all six Handles
        ' sources are listed.
        Select Case DirectCast(sender, Button).Name
            Case CmdSateiryo1.Name
                strCaption = "下取車査定料に諸費用規定値に設定した普通自動車の下取車査定料を設定しますか？"
            Case CmdSateiryo2.Name
                strCaption = "下取車査定料に諸費用規定値に設定した軽四自動車の下取車査定料を設定しますか？"
            Case CmdShitadoriDaiko1.Name
                strCaption = "下取車代行費用に諸費用規定値に設定した普通自動車の下取車代行費用を設定しますか？"
            Case CmdShitadoriDaiko2.Name
                strCaption = "下取車代行費用に諸費用規定値に設定した軽四自動車の下取車代行費用を設定しますか？"
            Case CmdShitadoriHoteiHiyo1.Name
                strCaption = "下取車預り法定費用に諸費用規定値に設定した普通自動車の下取車預り法定費用を設定しますか？"
            Case CmdShitadoriHoteiHiyo2.Name
                strCaption = "下取車預り法定費用に諸費用規定値に設定した軽四自動車の下取車預り法定費用を設定しますか？"
        End Select

        If (P_MsgYorN2(strCaption, 0, 1, 1) = 0) Then

            Select Case DirectCast(sender, Button).Name
                Case CmdSateiryo1.Name
                    ' The first code is paired with the fee kind (5, 4 or 13 by button) and the
                    ' second with the car size (11 for the 1 buttons, 12 for the 2 buttons). Both
                    ' go to P_GetTransTblMfCarEtc together with the fixed 2.
                    intCostSetType = 5
                    intCostType = 11
                Case CmdSateiryo2.Name
                    intCostSetType = 5
                    intCostType = 12
                Case CmdShitadoriDaiko1.Name
                    intCostSetType = 4
                    intCostType = 11
                Case CmdShitadoriDaiko2.Name
                    intCostSetType = 4
                    intCostType = 12
                Case CmdShitadoriHoteiHiyo1.Name
                    intCostSetType = 13
                    intCostType = 11
                Case CmdShitadoriHoteiHiyo2.Name
                    intCostSetType = 13
                    intCostType = 12
            End Select
            strDefautlValue = P_GetTransTblMfCarEtc(intCostType, intCostSetType, 2)
            ' Appending a space and trimming turns the lookup result into a plain string before
            ' IsNumeric. Any non-numeric result becomes 0, so the formatting below always gets a
            ' number.
            If Not IsNumeric(Trim(strDefautlValue & Space(1))) Then strDefautlValue = "0"

            Select Case DirectCast(sender, Button).Name
                Case CmdSateiryo1.Name, CmdSateiryo2.Name
                    ' Both size variants write the same box. For example, a default of 15000 is
                    ' shown as 15,000.
                    Me.txtShitadoriCarSateiryokin.Text = P_NumFormatVB(strDefautlValue, "#,##0")
                Case CmdShitadoriDaiko1.Name, CmdShitadoriDaiko2.Name
                    Me.txtShitadoriCarDaikoHiyo.Text = P_NumFormatVB(strDefautlValue, "#,##0")
                Case CmdShitadoriHoteiHiyo1.Name, CmdShitadoriHoteiHiyo2.Name
                    Me.txtShitadoriCarAzukariHoteiHiyo.Text = P_NumFormatVB(strDefautlValue, "#,##0")
            End Select

        End If

    End Sub


#End Region

#Region "フォーム関連"
    ''' <summary>
    ''' If P_CheckChenge returns False, the form closes with nothing saved. Otherwise, when
    ''' ObjBlnCheck is set, the order is: validate, recalculate, save, then refresh the main form.
    ''' </summary>
    Private Sub fTradein_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not P_CheckChenge() Then
            'キャンセル
            Exit Sub
        End If

        If ObjBlnCheck Then
            If Not P_DataCheck() Then
                ' A validation failure cancels the close, so the user stays on the form to correct
                ' the input.
                e.Cancel = True
                Exit Sub
            End If
            ' Recalculates before P_Update so that the derived amounts are what gets saved.
            S_ReCalc(False)
            ' A failed save skips the main-form refresh but does not set e.Cancel, so the form
            ' still closes.
            If Not P_Update() Then GoTo Exit_P_Update

            '消費税額計算
            Call S_ReCalc_ShokeihiWork(1)
            ' These labels read element 1 of the shared arrays that S_ReCalc_ShokeihiWork(1) has
            ' just filled. Amounts get thousand separators; the tax rate is shown as is.
            faMain.lblShohiyouKazeiKinKei.Text = P_NumFormatVB(CStr(PubDecShohiyoKazeiTotalKin(1)), "#,##0")
            faMain.lblShohiyouKazeiTaxRitsu.Text = CStr(PubDblShohiyouKazeiTaxRitsu(1))
            faMain.lblShohiyouKazeiTaxKin.Text = P_NumFormatVB(CStr(PubDecShohiyoKazeiTaxKin(1)), "#,##0")
            faMain.lblShohiyouHiKazeiKinKei.Text = P_NumFormatVB(CStr(PubDecShohiyoHikazeiTotalKin(1)), "#,##0")

            ' Recomputes the main form's totals after its fee labels have been updated.
            Call S_ReCalc_fMain(False)
        End If

Exit_P_Update:

    End Sub

    Private Sub fTradein_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Disposing on close means this instance cannot be shown again; each use needs a new form.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Load sets the screen up in this order: tab order first, then combo box contents, then the
    ''' format routine, then the job-mode-dependent enabling.
    ''' </summary>
    Private Sub fTradein_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intTabindex As Int32
        Dim lngWITEM数 As Long

        Me.Text = "下取車両設定"
        Me.KeyPreview = True
        intTabindex = 0
        Me.txtShitadoriCarSateiDay.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarSateiryokin.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarDaikoHiyo.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarAzukariHoteiHiyo.TabIndex = intTabindex : intTabindex += 1
        Me.txtKatashikiNo.TabIndex = intTabindex : intTabindex += 1
        Me.txtRuibetsuNo.TabIndex = intTabindex : intTabindex += 1
        Me.txtShidaroriCarShamei.TabIndex = intTabindex : intTabindex += 1
        Me.txtShidaroriCarShashu.TabIndex = intTabindex : intTabindex += 1
        ' One index is skipped here, so the model-code box gets 9 instead of 8; the rest of the
        ' order is unaffected.
        intTabindex += 1
        Me.txtShitadoriCarKatashiki.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarShdaiNo.TabIndex = intTabindex : intTabindex += 1
        Me.CmbShitadoriCarNoRikuun.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarNo1.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarNoKigo.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarNo2.TabIndex = intTabindex : intTabindex += 1
        Me.CmbShitadoriCarGengo.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarNenshiki.TabIndex = intTabindex : intTabindex += 1
        Me.CmbShitadoriNenshikiMM.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriDateToroku.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarShakenDay.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarSokoKyori.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarJibaisekiZan.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarJidoshaZeiZan.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriRecycleKin.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarSateigaku.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarZansaigaku.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarZansaiPayHoho.TabIndex = intTabindex : intTabindex += 1
        Me.CmbKazeiJigyoshaKbn.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarTaxRitsu.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarTax.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarShoyusha.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriOwnewAddress.TabIndex = intTabindex : intTabindex += 1
        Me.txtShitadoriCarShiyosha.TabIndex = intTabindex : intTabindex += 1
        ' This is the last stop, so the counter is not advanced.
        Me.txtShitadoriOperatorAddress.TabIndex = intTabindex

        'コンボボックス内容作成
        Call S_SetComboBox_ConstKazeiJigyoKbn(Me.CmbKazeiJigyoshaKbn)
        ' DropDown style lets the user type a value that is not in the list as well as pick one.
        Call S_SetComboBox_TblMfCarEtc(Me.CmbShitadoriCarNoRikuun, 8, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
        Call S_SetComboBox_ConstGengo(Me.CmbShitadoriCarGengo)
        Call S_SetComboBox_Const_TUKI(Me.CmbShitadoriNenshikiMM, 1)
        '下取車両フォーマット設定
        If P_FormSet() = False Then  '下取車両フォーマット設定
            ' A format failure only shows a message; loading continues.
            Call S_MsgBox("P_FormSetError", "S", 1)
        End If
        '下取車両設定
        Select Case PubIntJobMode
            ' Modes 2 and 3 unlock input and set ObjBlnCheck, so closing validates and saves.
            ' Every other mode locks input and clears the flag, so closing saves nothing.
            Case 2, 3      '1:照会、2:新規（自動入力）、3:修正
                '値設定
                Call S_SetEnabled(True)
                ObjBlnCheck = True
                '*****顧客台帳連携***** start
                If Trim(PubIntW顧客番号(1) & Space(1)) <> "" Then
                    ObjLngCustomerCd = PubIntW顧客番号(1)
                    If ObjLngCustomerCd > 0 Then
                        lngWITEM数 = P_GetRecCount("TblMfCustomerCarNew", "WHERE(CustomerCd=" & ObjLngCustomerCd & ") AND (DeleteFlg='0') ")
                        If lngWITEM数 > 0 Then
                            Me.CmdGetCustomerCar.Text =
                                    "登録済の顧客関連車両が" & ControlChars.NewLine &
                                    "( " & CStr(lngWITEM数) & " 台) あります。" & ControlChars.NewLine &
                                    "SHIFT+F5:顧客車両参照"
                        Else
                            Me.CmdGetCustomerCar.Text =
                                    "登録済の顧客関連車両はありません。" & " " & ControlChars.NewLine &
                                    "SHIFT+F5:顧客車両参照"
                        End If
                    End If
                End If
                ' The button is shown and enabled in both edit modes, whether or not a customer
                ' number was found.
                Me.CmdGetCustomerCar.Visible = True
                Me.CmdGetCustomerCar.Enabled = True
                '*****顧客台帳連携***** end

            Case Else       '読み出し時

                Call S_SetEnabled(False)
                ObjBlnCheck = False
                '*****顧客台帳連携***** start
                Me.CmdGetCustomerCar.Visible = False
                Me.CmdGetCustomerCar.Enabled = False
                '*****顧客台帳連携***** end

        End Select


    End Sub
    ''' <summary>
    ''' KeyPreview, set in Load, sends keys here before the focused control sees them.
    ''' Integer-dividing KeyData by &amp;H10000 leaves the modifier bits: Shift gives 1, Ctrl gives
    ''' 2 and Alt gives 4. So SHIFT+F5 yields Shift = 1.
    ''' </summary>
    Private Sub fTradein_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim intCtrl As Short
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' intCtrl is 1 only when Ctrl is the sole modifier. Ctrl+Shift therefore falls into the
        ' SHIFT branch below.
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            intCtrl = 1
        Else
            intCtrl = 0
        End If

        Select Case True

            Case intCtrl = 0 AndAlso Shift = 0
                '*** 修飾キーなし ***
                Select Case KeyCode

                    Case System.Windows.Forms.Keys.F1
                        Call CmdShohiyouSettei_Click(CmdSateiryo1, e)

                    Case System.Windows.Forms.Keys.F2
                        Call CmdShohiyouSettei_Click(CmdSateiryo2, e)

                    Case System.Windows.Forms.Keys.F3 '車台番号取得
                        Call CmdGetShadaiHead_Click(CmdGetShadaiHead, e)

                    ' VB Case clauses do not fall through, so F4, and below F10 and F11, do
                    ' nothing; only F12 exits.
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                        Call CmdShohiyouSettei_Click(CmdShitadoriDaiko1, e)

                    Case System.Windows.Forms.Keys.F6
                        Call CmdShohiyouSettei_Click(CmdShitadoriDaiko2, e)

                    Case System.Windows.Forms.Keys.F7
                        Call CmdShohiyouSettei_Click(CmdShitadoriHoteiHiyo1, e)

                    Case System.Windows.Forms.Keys.F8
                        Call CmdShohiyouSettei_Click(CmdShitadoriHoteiHiyo2, e)

                    Case System.Windows.Forms.Keys.F9
                        ' F9 cancels, with the same confirmation and no-save close as the Cancel
                        ' button.
                        Call CmdCancel_Click(CmdCancel, e)

                    Case System.Windows.Forms.Keys.F10
                    Case System.Windows.Forms.Keys.F11
                    Case System.Windows.Forms.Keys.F12
                        Call CmdExit_Click(CmdExit, e)

                End Select

            ' Reached when some modifier other than Ctrl alone is held: Shift, Alt, or
            ' combinations such as Ctrl+Shift.
            Case intCtrl = 0
                '*** SHIFT+ ***
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                        '顧客台帳連携
                        Call CmdGetCustomerCar_Click(CmdGetCustomerCar, e)
                    Case System.Windows.Forms.Keys.F6

                End Select

            ' Reached only when Ctrl is the sole modifier; of these keys, only F5 does anything.
            Case Else
                '*** CTRL+ ***
                Select Case KeyCode

                    Case System.Windows.Forms.Keys.F11
                    Case System.Windows.Forms.Keys.F12
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                        '仮確定見積車両データ取得
                        Call S_SetFromNrkHojoPre()
                    Case System.Windows.Forms.Keys.F6
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F9
                    Case System.Windows.Forms.Keys.F10

                End Select

        End Select


    End Sub

    ''' <summary>
    ''' Selecting all on entry means typing replaces the whole value. The cast holds because only
    ''' TextBox Enter events are attached here.
    ''' </summary>
    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles txtShitadoriCarTax.Enter, txtShidaroriCarShashu.Enter, txtShitadoriCarKatashiki.Enter, txtShitadoriCarShiyosha.Enter, txtShitadoriCarZansaiPayHoho.Enter, txtShitadoriCarZansaigaku.Enter, txtShitadoriCarJidoshaZeiZan.Enter, txtShitadoriCarJibaisekiZan.Enter, txtShitadoriCarDaikoHiyo.Enter, txtShitadoriCarSateiryokin.Enter, txtShitadoriCarSateiDay.Enter, txtShitadoriCarSateigaku.Enter, txtShitadoriCarSokoKyori.Enter, txtShitadoriCarShakenDay.Enter, txtShitadoriCarNenshiki.Enter, txtShidaroriCarShamei.Enter, txtShitadoriCarShoyusha.Enter, txtShitadoriCarNo1.Enter, txtShitadoriCarNoKigo.Enter, txtShitadoriCarNo2.Enter, txtShitadoriCarShdaiNo.Enter, txtShitadoriCarAzukariHoteiHiyo.Enter, txtRuibetsuNo.Enter, txtKatashikiNo.Enter, txtShitadoriRecycleKin.Enter, txtShitadoriOperatorAddress.Enter, txtShitadoriOwnewAddress.Enter, txtShitadoriDateToroku.Enter, txtShitadoriCarTaxRitsu.Enter
        Dim TXBox As System.Windows.Forms.TextBox

        TXBox = CType(eventSender, System.Windows.Forms.TextBox)
        Call TXBox.SelectAll()
    End Sub

#End Region

End Class
