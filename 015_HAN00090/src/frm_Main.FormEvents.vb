' Handles the main form's layout, function-key buttons and input-box events for viewing and
' editing one customer's billing amounts. ObjIntJobMode is the shared state that gates the
' actions. F1 loads a chosen record and sets mode 1 (inquiry), and F2 moves mode 1 to 3 (edit).
' The confirm routine runs only in mode 2 or 3, saves, reloads the same customer and returns to
' mode 1. Amount boxes are reformatted with "#,##0" and followed by S_ReCalc. Two radio buttons
' switch between entering one total and entering four separate amounts, restoring values from the
' *OLD labels.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '共通宣言

#Region "フォームイベント"

    ''' <summary>
    ''' Clamps the form to its minimum size, then docks Panel1 near the bottom and spreads the
    ''' twelve function buttons evenly across it. The 65 subtracted from the panel width covers 13
    ''' gaps of 5 pixels around 12 buttons. Example: a form width of 1000 gives a panel width of 986
    ''' and a button width of Int(921 / 12) = 76. The buttons then start at 5, 86, 167 and so on,
    ''' and the last ends at 972.
    ''' </summary>
    Private Sub frm_Main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim intWidth As Integer

        Dim CmdFkey(11) As Button
        Dim i As Integer

        ' The clamp happens before any geometry is computed, so the panel and buttons are always
        ' laid out from the clamped size.
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight

        With Me.Panel1
            .Height = 33
            .Left = 2
            .Width = Me.Width - 14
            .Top = Me.Height - 75

            CmdFkey(0) = Me.CmdFkey1
            CmdFkey(1) = Me.CmdFkey2
            CmdFkey(2) = Me.CmdFkey3
            CmdFkey(3) = Me.CmdFkey4
            CmdFkey(4) = Me.CmdFkey5
            CmdFkey(5) = Me.CmdFkey6
            CmdFkey(6) = Me.CmdFkey7
            CmdFkey(7) = Me.CmdFkey8
            CmdFkey(8) = Me.CmdFkey9
            CmdFkey(9) = Me.CmdFkey10
            CmdFkey(10) = Me.CmdFkey11
            CmdFkey(11) = Me.CmdFkey12

            ' Int truncates, so any leftover pixels stay as spare space at the right end of the
            ' panel.
            intWidth = Int((.Width - 65) / 12)

            CmdFkey(0).Left = 5
            CmdFkey(0).Top = 5
            CmdFkey(0).Width = intWidth
            CmdFkey(0).Height = 20
            CmdFkey(0).TabStop = False

            ' Each button is placed from the one before it, so the loop must run in ascending
            ' order starting from the already positioned first button.
            For i = 0 To CmdFkey.Length - 2
                CmdFkey(i + 1).Left = CmdFkey(i).Left + CmdFkey(i).Width + 5
                CmdFkey(i + 1).Top = CmdFkey(i).Top
                CmdFkey(i + 1).Width = CmdFkey(i).Width
                CmdFkey(i + 1).Height = CmdFkey(i).Height
            Next i

        End With

    End Sub

    ''' <summary>
    ''' Handles clicks from all twelve function buttons and picks the action by comparing the
    ''' sender's Name with each button's Name.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click
        Dim strMsgText As String
        Dim strMsgKbn As String

        ' A disabled, hidden or unlabeled button does nothing. The F10 button still sends Escape
        ' in that state, and any error from SendKeys is ignored.
        If CType(sender, Button).Enabled = False Or CType(sender, Button).Visible = False Or CType(sender, Button).Text = "" Then
            If CType(sender, Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If

            Exit Sub
        End If

        Select Case CType(sender, Button).Name

            ' Clears PubStrSelectIndex2 before the selection dialog, so an empty value afterwards
            ' means no customer was chosen. The shared values set here are read by the dialog.
            Case CmdFkey1.Name
                '【１】（照会）
                PubStrSelectIndex2 = ""
                PubStrCustomerEntryAreaKbn = ObjStrEntryAreaKbn
                PubIntCtrl002 = 110
                ComFrmMfCustomerLine.ShowDialog()
                ComFrmMsgDummy.ShowDialog()
                ' Brings this form back to the front after the two dialogs close.
                Me.Activate()

                ' On a selection the form is cleared and reloaded. If the load fails, an error is
                ' shown and the form is left cleared with its mode unchanged.
                If PubStrSelectIndex2 <> "" Then
                    S_FormClear()
                    If Not P_FormSet(PubStrSelectIndex2) Then
                        strMsgText = "データ表示エラー"
                        strMsgKbn = "S"
                        ComMjMsgBox.S_MsgBox(strMsgText, strMsgKbn, MjMsgBoxBtnYN.Cust1Bt)
                        Exit Sub
                    End If
                    ObjIntJobMode = 1
                    Me.Text = ObjstrFrmTitla & " 照会 モード"

                End If

            ' Edit is allowed only from inquiry mode (1). It switches to mode 3 and enables the
            ' inputs.
            Case CmdFkey2.Name
                '【２】（変更）
                If ObjIntJobMode <> 1 Then Exit Sub

                ObjIntJobMode = 3
                Me.Text = ObjstrFrmTitla & " 変更 モード"

                S_FormEnabled(True)

            ' F9 has no action in this handler.
            Case CmdFkey9.Name
                '【９】（履歴）

            Case CmdFkey10.Name
                '【１０】（確定）
                S_CmdF10KeyRun()

            ' Cancel asks for confirmation, then discards edits by reloading the current customer
            ' from the database.
            Case CmdFkey11.Name
                '【１１】（中止）
                strMsgText = "中止しますか？"
                If ComMjMsgBox.P_MsgYorN(strMsgText, 1, 1) = False Then Exit Sub

                ' The customer code is read before S_FormClear so that it survives the clear. An
                ' empty code leads to mode 0 with the bare title instead of a reload.
                PubStrSelectIndex1 = Me.txtCustomerCd.Text
                S_FormClear()
                If PubStrSelectIndex1 <> "" Then
                    If Not P_FormSet(PubStrSelectIndex1) Then
                        strMsgText = "データ表示エラー"
                        strMsgKbn = "S"
                        ComMjMsgBox.S_MsgBox(strMsgText, strMsgKbn, MjMsgBoxBtnYN.Cust1Bt)
                        ' On a load failure the routine exits before the "cancelled" message and
                        ' before the inputs are disabled.
                        Exit Sub
                    End If

                    ObjIntJobMode = 1
                    Me.Text = ObjstrFrmTitla & " 照会 モード"
                Else
                    ObjIntJobMode = 0
                    Me.Text = ObjstrFrmTitla & ""
                End If

                strMsgText = "中止 しました。"
                strMsgKbn = "I"
                ComMjMsgBox.S_MsgBox(strMsgText, strMsgKbn, MjMsgBoxBtnYN.Cust1Bt)

                S_FormEnabled(False)

            ' Resets the mode and title before closing the form.
            Case CmdFkey12.Name
                '【１２】（終了）
                ObjIntJobMode = 0
                Me.Text = ObjstrFrmTitla & ""
                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' Sets the IME mode when a box gains focus. The five amount boxes disable the IME for numeric
    ''' entry, and txtYobiTxt1 uses hiragana input.
    ''' </summary>
    Private Sub txtImeControlGotFosuc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEntryGaku.GotFocus, txtYobiTxt1.GotFocus, txtKonkaiMaeSeikyuKin.GotFocus, txtKonkaiNukinKin.GotFocus, txtKonkaiOkaiageKin.GotFocus, txtKonkaiSeikyuTaxKin.GotFocus
        Dim strControlName As String
        Dim txtControlWk As TextBox
        Dim cmbControlWk As ComboBox

        ' Dispatch uses the runtime type name, so a control derived from TextBox or ComboBox would
        ' match neither case.
        strControlName = sender.GetType().Name.ToString()

        Select Case strControlName
            Case "TextBox"
                txtControlWk = CType(sender, TextBox)
                Select Case txtControlWk.Name
                    Case "txtEntryGaku"
                        txtControlWk.ImeMode = ImeMode.Disable
                    Case "txtKonkaiMaeSeikyuKin"
                        txtControlWk.ImeMode = ImeMode.Disable
                    Case "txtKonkaiNukinKin"
                        txtControlWk.ImeMode = ImeMode.Disable
                    Case "txtKonkaiOkaiageKin"
                        txtControlWk.ImeMode = ImeMode.Disable
                    Case "txtKonkaiSeikyuTaxKin"
                        txtControlWk.ImeMode = ImeMode.Disable

                    Case "txtYobiTxt1"
                        txtControlWk.ImeMode = ImeMode.Hiragana
                    Case Else
                        txtControlWk.ImeMode = ImeMode.Off
                End Select
            Case "ComboBox"
                cmbControlWk = CType(sender, ComboBox)
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab stop, wrapping at the end and including nested controls.
    ''' Setting Handled keeps the Enter character out of the control.
    ''' </summary>
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEntryGaku.KeyPress, txtYobiTxt1.KeyPress, txtKonkaiMaeSeikyuKin.KeyPress, txtKonkaiNukinKin.KeyPress, txtKonkaiOkaiageKin.KeyPress, txtKonkaiSeikyuTaxKin.KeyPress, RadioButton2.KeyPress, RadioButton1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole content on entry, so typing replaces the existing value instead of
    ''' appending to it.
    ''' </summary>
    Private Sub S_SelectAllEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEntryGaku.Enter, txtYobiTxt1.Enter, txtKonkaiMaeSeikyuKin.Enter, txtKonkaiNukinKin.Enter, txtKonkaiOkaiageKin.Enter, txtKonkaiSeikyuTaxKin.Enter
        Dim strControlName As String
        Dim txtControlWk As TextBox
        Dim cmbControlWk As ComboBox

        strControlName = sender.GetType().Name.ToString()

        Select Case strControlName
            Case "TextBox"
                txtControlWk = CType(sender, TextBox)
                txtControlWk.SelectAll()
            Case "ComboBox"
                cmbControlWk = CType(sender, ComboBox)
                cmbControlWk.SelectAll()
        End Select
    End Sub

    ''' <summary>
    ''' On leaving one of the five amount boxes, reformats its text with the "#,##0" pattern and
    ''' recalculates the totals. txtYobiTxt1 is not listed, so its text is left as typed.
    ''' </summary>
    Private Sub S_ControlLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEntryGaku.Leave, txtYobiTxt1.Leave, txtKonkaiMaeSeikyuKin.Leave, txtKonkaiNukinKin.Leave, txtKonkaiOkaiageKin.Leave, txtKonkaiSeikyuTaxKin.Leave
        Dim strControlName As String
        Dim txtControlWk As TextBox
        Dim cmbControlWk As ComboBox

        strControlName = sender.GetType().Name.ToString()

        Select Case strControlName
            Case "TextBox"
                txtControlWk = CType(sender, TextBox)
                Select Case txtControlWk.Name

                    Case "txtEntryGaku"
                        txtControlWk.Text = MjComStringProc.P_NumFormatVB(txtControlWk.Text, "#,##0")
                        Call S_ReCalc()

                    Case "txtKonkaiMaeSeikyuKin"
                        txtControlWk.Text = MjComStringProc.P_NumFormatVB(txtControlWk.Text, "#,##0")
                        Call S_ReCalc()

                    Case "txtKonkaiNukinKin"
                        txtControlWk.Text = MjComStringProc.P_NumFormatVB(txtControlWk.Text, "#,##0")
                        Call S_ReCalc()

                    Case "txtKonkaiOkaiageKin"
                        txtControlWk.Text = MjComStringProc.P_NumFormatVB(txtControlWk.Text, "#,##0")
                        Call S_ReCalc()

                    Case "txtKonkaiSeikyuTaxKin"
                        txtControlWk.Text = MjComStringProc.P_NumFormatVB(txtControlWk.Text, "#,##0")
                        Call S_ReCalc()

                End Select
            Case "ComboBox"
                cmbControlWk = CType(sender, ComboBox)
                Select Case cmbControlWk.Name
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound only to txtEntryGaku.TextChanged. It runs on every
    ''' edit of that box, reformats all five amount boxes and recalculates.
    ''' </summary>
    Private Sub txtYobiTxt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEntryGaku.TextChanged
        Dim txtControlWk As TextBox

        txtControlWk = CType(sender, TextBox)

        Me.txtEntryGaku.Text = MjComStringProc.P_NumFormatVB(Me.txtEntryGaku.Text, "#,##0")
        Me.txtKonkaiMaeSeikyuKin.Text = MjComStringProc.P_NumFormatVB(Me.txtKonkaiMaeSeikyuKin.Text, "#,##0")
        Me.txtKonkaiNukinKin.Text = MjComStringProc.P_NumFormatVB(Me.txtKonkaiNukinKin.Text, "#,##0")
        Me.txtKonkaiOkaiageKin.Text = MjComStringProc.P_NumFormatVB(Me.txtKonkaiOkaiageKin.Text, "#,##0")
        Me.txtKonkaiSeikyuTaxKin.Text = MjComStringProc.P_NumFormatVB(Me.txtKonkaiSeikyuTaxKin.Text, "#,##0")
        S_ReCalc()

        ' Rewriting Text moves the caret, so it is put back at the end to let typing continue
        ' naturally.
        txtControlWk.SelectionStart = txtControlWk.Text.Length
    End Sub

    ''' <summary>
    ''' Validates, saves and reloads the current customer, and is shared by the F10 button and the
    ''' F10 key. The button-state guard is repeated here because the keyboard path through
    ''' ProcessCmdKey skips the click handler's check.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        Dim strMsgText As String
        Dim strMsgKbn As String

        '★追加セキュリティー別（ADD start 2012/06/22
        '以下のIF条件を追加

        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then Exit Sub

        ' Both inequalities must hold to exit, so the routine continues only when the mode is 2 or
        ' 3.
        If ObjIntJobMode <> 2 And ObjIntJobMode <> 3 Then Exit Sub
        If P_DataCheck() = False Then Exit Sub
        ' On a save failure the routine stays in edit mode with the entered values intact, so the
        ' user can confirm again or cancel, as the message asks.
        If P_Update() = False Then
            strMsgText = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            strMsgKbn = "S"
            ComMjMsgBox.S_MsgBox(strMsgText, strMsgKbn, MjMsgBoxBtnYN.Cust1Bt)

            Exit Sub
        End If

        ' The customer code is taken before the clear so that the saved record can be reloaded and
        ' shown in inquiry mode.
        PubStrSelectIndex1 = Me.txtCustomerCd.Text
        S_FormClear()

        If Not P_FormSet(PubStrSelectIndex1) Then
            strMsgText = "データ表示エラー"
            strMsgKbn = "S"
            ComMjMsgBox.S_MsgBox(strMsgText, strMsgKbn, MjMsgBoxBtnYN.Cust1Bt)
            Exit Sub
        End If
        ObjIntJobMode = 1

        Me.Text = ObjstrFrmTitla & " 照会 モード"

        S_FormEnabled(False)
        ' Any error from sending Escape is ignored.
        On Error Resume Next
        SendKeys.Send("{ESC}")
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' F10キー押下時の処理
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Intercepts only the plain F10 key before the focused control sees it. Returning True
        ' marks the key as handled. A modified F10, such as Shift+F10, does not equal Keys.F10 and
        ' passes to the base class.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

#End Region

    ' True while a No answer below checks the previous method again; the handler then does nothing.
    Private ObjBlnRadioBack As Boolean

    ''' <summary>
    ''' CheckedChanged fires for both the button being cleared and the one being checked. The
    ''' rb.Checked test lets only the newly checked button run the switch logic.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged, RadioButton1.CheckedChanged

        Dim rb As RadioButton = TryCast(sender, RadioButton)
        ' While ObjBlnRadioBack is True, the revert to the previous radio button does not rerun
        ' this logic.
        If ObjBlnRadioBack Then Exit Sub

        If rb IsNot Nothing AndAlso rb.Checked Then
            'ラジオボタン１が選択されたら
            If RadioButton1.Checked Then

                ' In VB, And binds tighter than Or, so each line means "not empty and not 0". The
                ' block is entered when any of the four amounts holds a real value.
                If Trim(Me.txtKonkaiMaeSeikyuKin.Text & "") <> "" And Trim(Me.txtKonkaiMaeSeikyuKin.Text & "") <> "0" Or _
                   Trim(Me.txtKonkaiNukinKin.Text & "") <> "" And Trim(Me.txtKonkaiNukinKin.Text & "") <> "0" Or _
                   Trim(Me.txtKonkaiOkaiageKin.Text & "") <> "" And Trim(Me.txtKonkaiOkaiageKin.Text & "") <> "0" Or _
                   Trim(Me.txtKonkaiSeikyuTaxKin.Text & "") <> "" And Trim(Me.txtKonkaiSeikyuTaxKin.Text & "") <> "0" Then

                    ' The prompt appears only if some amount differs from its *OLD label. If all
                    ' four already match, the values are reset without asking.
                    If Trim(Me.txtKonkaiMaeSeikyuKin.Text & "") <> Trim(Me.lblMaeSeikyuKinOLD.Text & "") Or _
                       Trim(Me.txtKonkaiNukinKin.Text & "") <> Trim(Me.lblNukinKinOLD.Text & "") Or _
                       Trim(Me.txtKonkaiOkaiageKin.Text & "") <> Trim(Me.lblOkaiageKinOLD.Text & "") Or _
                       Trim(Me.txtKonkaiSeikyuTaxKin.Text & "") <> Trim(Me.lblKonkaiSeikyuTaxKinOLD.Text & "") Then

                        If ComMjMsgBox.P_MsgYorN("調整方法２の設定値を初期値にしますが宜しいですか？", 1, 1) = False Then
                            ' On No, RadioButton2 is checked again without running this handler,
                            ' so the edited values and the field states are kept.
                            ObjBlnRadioBack = True
                            RadioButton2.Checked = True
                            ObjBlnRadioBack = False
                            Exit Sub
                        End If
                    End If

                    ' Restores the four inputs and the six display labels from their *OLD
                    ' counterparts, undoing any adjustment made under the other method.
                    Me.txtKonkaiMaeSeikyuKin.Text = Me.lblMaeSeikyuKinOLD.Text
                    Me.txtKonkaiNukinKin.Text = Me.lblNukinKinOLD.Text
                    Me.txtKonkaiOkaiageKin.Text = Me.lblOkaiageKinOLD.Text
                    Me.txtKonkaiSeikyuTaxKin.Text = Me.lblKonkaiSeikyuTaxKinOLD.Text

                    Me.lblMaeSeikyuKin.Text = Me.lblMaeSeikyuKinOLD.Text
                    Me.lblNukinKin.Text = Me.lblNukinKinOLD.Text
                    Me.lblKurikoshiKin.Text = Me.lblKurikoshiKinOLD.Text '2014/04/01
                    Me.lblOkaiageKin.Text = Me.lblOkaiageKinOLD.Text
                    Me.lblKonkaiSeikyuTaxKin.Text = Me.lblKonkaiSeikyuTaxKinOLD.Text
                    Me.lblSeikyuKin.Text = Me.lblSeikyuKinOLD.Text

                End If

                ' In method 1 only the total box is editable. The four separate amount boxes are
                ' locked.
                Me.txtEntryGaku.Enabled = True
                Me.txtKonkaiMaeSeikyuKin.Enabled = False
                Me.txtKonkaiNukinKin.Enabled = False
                Me.txtKonkaiOkaiageKin.Enabled = False
                Me.txtKonkaiSeikyuTaxKin.Enabled = False

                ' Setting this text raises txtEntryGaku's TextChanged, which reformats the amounts
                ' and calls S_ReCalc. The total is seeded from the current billing label even when
                ' nothing was reset above.
                Me.txtEntryGaku.Text = Me.lblSeikyuKin.Text
                Me.txtEntryGaku.Focus()

            Else

                ' Switching to method 2 resets the labels and the total only when a non-zero total
                ' has been entered.
                If Trim(Me.txtEntryGaku.Text & "") <> "" And Trim(Me.txtEntryGaku.Text & "") <> "0" Then

                    If Trim(Me.txtEntryGaku.Text & "") <> Trim(Me.lblSeikyuKin.Text & "") <> "0" Then

                        ' On No, RadioButton1 is checked again without running this handler, so
                        ' the entered total is kept.
                        If ComMjMsgBox.P_MsgYorN("調整方法１の設定値を初期値にしますが宜しいですか？", 1, 1) = False Then
                            ObjBlnRadioBack = True
                            RadioButton1.Checked = True
                            ObjBlnRadioBack = False
                            Exit Sub
                        End If
                    End If

                    ' Restores the six labels from their *OLD values and sets the total back to
                    ' the restored billing amount.
                    Me.lblMaeSeikyuKin.Text = Me.lblMaeSeikyuKinOLD.Text
                    Me.lblNukinKin.Text = Me.lblNukinKinOLD.Text
                    Me.lblKurikoshiKin.Text = Me.lblKurikoshiKinOLD.Text '2014/04/01
                    Me.lblOkaiageKin.Text = Me.lblOkaiageKinOLD.Text
                    Me.lblKonkaiSeikyuTaxKin.Text = Me.lblKonkaiSeikyuTaxKinOLD.Text
                    Me.lblSeikyuKin.Text = Me.lblSeikyuKinOLD.Text
                    Me.txtEntryGaku.Text = Me.lblSeikyuKin.Text
                End If

                ' In method 2 the four separate amount boxes are editable and the total box is
                ' locked.
                Me.txtEntryGaku.Enabled = False
                Me.txtKonkaiMaeSeikyuKin.Enabled = True
                Me.txtKonkaiNukinKin.Enabled = True
                Me.txtKonkaiOkaiageKin.Enabled = True
                Me.txtKonkaiSeikyuTaxKin.Enabled = True

                Me.txtKonkaiMaeSeikyuKin.Focus()

                ' The four amount boxes are always reset to their *OLD values when method 2 is
                ' chosen, whether or not the prompt appeared.
                Me.txtKonkaiMaeSeikyuKin.Text = Me.lblMaeSeikyuKinOLD.Text
                Me.txtKonkaiNukinKin.Text = Me.lblNukinKinOLD.Text
                Me.txtKonkaiOkaiageKin.Text = Me.lblOkaiageKinOLD.Text
                Me.txtKonkaiSeikyuTaxKin.Text = Me.lblKonkaiSeikyuTaxKinOLD.Text

            End If

        End If

    End Sub

End Class
