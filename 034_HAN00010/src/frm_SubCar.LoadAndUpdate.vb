' Edits one vehicle record for a maintenance job, or sets a new inspection expiry date for it, in
' a form that exchanges data with the rest of the program through shared PubStr globals. On load,
' the form sets its minimum size and tab order, fills the three combo boxes, clears every field
' and then copies the globals into the controls with P_FormSet. P_Update copies the edited values
' back into the same globals. PubIntControl1 chooses the mode: 0 gives normal vehicle editing, and
' any other value shows the new-expiry controls. In that second mode, the radio buttons derive the
' new date and P_UpdateShakenYukoKigenNew writes it to the customer-car table. Shared event
' handlers manage select-all, the IME mode, Enter-to-next and the formatting each field gets when
' focus leaves it.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Friend Class frm_SubCar
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナによって生成されたコード "
#End Region

    '******************************************************************************
    '処理概要   :初期処理
    '******************************************************************************
    Private Sub frm_SubCar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim LngCnt As Long
        Me.Text = "整備等対象車両設定"
        Me.KeyPreview = True

        ' The minimum size scales with PubDblAdjustFactor, and CInt rounds halves to even. For
        ' example, a factor of 1.25 gives 730*1.25 = 912.5, which becomes 912, and 390*1.25 =
        ' 487.5, which becomes 488. The Resize handler uses these two values as the floor.
        IntMinWidth = CInt(730 * PubDblAdjustFactor)
        IntMinHeigt = CInt(390 * PubDblAdjustFactor)
        Me.Width = IntMinWidth
        Me.Height = IntMinHeigt

        ' Tab order is assigned in code from 0 upward, so it follows the order of these
        ' statements, from txtKatashikiNo at 0 to RbtnEntry at 21. To move a field, change its
        ' place in this sequence rather than giving it a literal number.
        Dim CmdTabIndex As Integer = 0

        txtKatashikiNo.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtRuibetsuNo.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        CmbRikuunKyoku.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtNumber1.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtNumberKigo.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtNumber2.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtDateToroku.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        CmbShonenGengo.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtShonenNen.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        CmbShonenTuki.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtCarShamei.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtCarShashu.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtKatashiki.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtShadaiBango.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtGendokiKatashiki.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtSokoKyori.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtShakenYukoKigen.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        txtShakenYukoKigenNew.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        GrpAddShakenManryobi.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        Rbtn1Year.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        Rbtn2Year.TabIndex = CmdTabIndex

        CmdTabIndex = CmdTabIndex + 1
        RbtnEntry.TabIndex = CmdTabIndex

        '陸運局コンボボックス設定
        Call S_SetComboBox_TblMfCarEtc(CmbRikuunKyoku, 8, 5, 0, 1, ComboBoxStyle.DropDownList)

        '元号コンボボックス設定
        Call S_SetComboBox_ConstGengo(CmbShonenGengo)

        '月コンボボックス設定
        Call S_SetComboBox_Const_TUKI(CmbShonenTuki, 1)

        ' The combo boxes must be filled before this point, because P_FormSet selects the
        ' Rikuunkyoku entry by searching the loaded items. S_FormClear runs first so that a field
        ' with no matching global value starts blank.
        S_FormClear()

        If P_FormSet() = False Then S_MsgBox("P_FormSetError", "S", 1)

        ' The caller passes the job mode through PubIntArg0, and the edit-mode test below reads
        ' that copy.
        ObjIntJobMode = PubIntArg0

        ' The customer code starts at 0 and changes only when the main form holds a positive
        ' numeric code. The F5 caption count depends on that code.
        ObjLngCustomerCd = 0

        ' When PubIntControl1 is 0, the form edits vehicle data and the new-expiry controls and
        ' F10 are hidden. Any other value switches the form to the new-expiry-date mode in the
        ' Else branch.
        If PubIntControl1 = 0 Then
            lblShakenYukoKigenNew.Visible = False            '車検満了日新
            txtShakenYukoKigenNew.Visible = False
            GrpAddShakenManryobi.Visible = False
            CmdFkey10.Visible = False
            If PubIntJobMode = 2 Or PubIntJobMode = 3 And (ObjIntJobMode = 1 Or ObjIntJobMode = 2 Or ObjIntJobMode = 3 Or ObjIntJobMode = 4 Or ObjIntJobMode = 5 Or ObjIntJobMode = 6) Then
                ' In edit mode, the fields are unlocked and the F5 button for looking up the
                ' customer's vehicles stays available.
                S_SetEnabled(True)
                ObjBlnCheck = True

                CmdFkey5.Text = "F5:顧客車両参照"

                ' lblCustomerCarId is "0" after S_FormClear and keeps that value unless P_FormSet
                ' loads a real ID. When a customer vehicle is already linked,
                ' S_SetEnabledAfterSelectedCustomerCar adjusts which fields stay editable.
                If Trim(lblCustomerCarId.Text & "") = "0" Or Trim(lblCustomerCarId.Text & "") = "" Then
                Else
                    S_SetEnabledAfterSelectedCustomerCar()
                End If

                ' Appending a space before Trim lets a Nothing Text reach the emptiness test
                ' without an error. The numeric string is then converted implicitly to Long, which
                ' Option Strict Off allows.
                If Trim(frm_Main.txtCustomerCd.Text & Space(1)) = "" Then
                ElseIf IsNumeric(Trim(frm_Main.txtCustomerCd.Text & Space(1))) = True Then
                    ObjLngCustomerCd = Trim(frm_Main.txtCustomerCd.Text & Space(1))
                    If ObjLngCustomerCd > 0 Then
                        ' This counts the customer's vehicles that are not marked deleted
                        ' (DeleteFlg '0'), and the F5 caption reports the count. For example, 3
                        ' gives a blue caption saying that 3 vehicles are registered, and 0 gives
                        ' a navy caption saying that there are none.
                        LngCnt = P_GetRecCount("TblMfCustomerCarNew", "WHERE(CustomerCd=" & ObjLngCustomerCd & ") AND (DeleteFlg='0') ")
                        If LngCnt > 0 Then
                            CmdFkey5.Text = "登録済の顧客関連車両が" & vbNewLine & "(" & LngCnt & "台) あります。" & vbNewLine & "F5:顧客車両参照"
                            CmdFkey5.ForeColor = Color.Blue
                        Else
                            CmdFkey5.Text = "登録済の顧客関連車両はありません。" & vbNewLine & "F5:顧客車両参照"
                            CmdFkey5.ForeColor = Color.Navy
                        End If
                    End If
                End If
            Else
                ' When the job mode is not editable, all fields are locked and F5 is both hidden
                ' and disabled, so its key shortcut cannot open the lookup either.
                S_SetEnabled(False)
                ObjBlnCheck = False
                CmdFkey5.Visible = False
                CmdFkey5.Enabled = False
            End If
        Else

            ' In the new-expiry mode, only the new expiry date and its radio group remain for
            ' input. S_SetEnabled(False) locks the vehicle fields, F10 is shown, and F12 is
            ' relabelled in red as leaving the date unchanged.
            Me.Text = "車検対象車両 新車検満了日設定"
            lblShakenYukoKigenNew.Visible = True            '車検満了日新
            txtShakenYukoKigenNew.Visible = True
            GrpAddShakenManryobi.Visible = True
            CmdGetShadaiHead.Visible = False
            CmdFkey5.Visible = False
            CmdFkey7.Visible = False
            CmdFkey10.Visible = True
            CmdFkey12.Text = "F12:変更しない"
            CmdFkey12.ForeColor = Color.Red
            S_SetEnabled(False)
            ObjBlnCheck = True

            ' This runs after the controls are made visible, so the initial new date and radio
            ' state apply to controls that are already shown.
            Call S_SetInitializeShakenYukoKigenNew()

        End If

    End Sub

    ''' <summary>
    ''' This stops the user from shrinking the form below the scaled minimum that the Load handler
    ''' set.
    ''' </summary>
    Private Sub frm_SubCar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.Width < IntMinWidth Then Me.Width = IntMinWidth
        If Me.Height < IntMinHeigt Then Me.Height = IntMinHeigt
    End Sub


    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles txtShadaiBango.Enter _
                                                                                                          , txtNumber2.Enter _
                                                                                                          , txtNumberKigo.Enter _
                                                                                                          , txtNumber1.Enter _
                                                                                                          , txtKatashiki.Enter _
                                                                                                          , txtCarShamei.Enter _
                                                                                                          , txtCarShashu.Enter _
                                                                                                          , txtSokoKyori.Enter _
                                                                                                          , txtShonenNen.Enter _
                                                                                                          , txtShakenYukoKigen.Enter _
                                                                                                          , txtRuibetsuNo.Enter _
                                                                                                          , txtKatashikiNo.Enter _
                                                                                                          , txtGendokiKatashiki.Enter _
                                                                                                          , txtDateToroku.Enter _
                                                                                                          , txtShakenYukoKigenNew.Enter
        ' Every event wired here belongs to a TextBox, and Option Strict Off lets the sender be
        ' assigned without a cast. Selecting all text on Enter lets a typed value replace the old
        ' one.
        Dim Txt As System.Windows.Forms.TextBox
        Txt = eventSender
        Txt.SelectAll()
    End Sub


    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles txtShadaiBango.GotFocus _
                                       , txtNumber2.GotFocus _
                                       , txtNumberKigo.GotFocus _
                                       , txtNumber1.GotFocus _
                                       , txtKatashiki.GotFocus _
                                       , txtCarShamei.GotFocus _
                                       , txtCarShashu.GotFocus _
                                       , txtSokoKyori.GotFocus _
                                       , txtShonenNen.GotFocus _
                                       , txtShakenYukoKigen.GotFocus _
                                       , CmbShonenGengo.GotFocus _
                                       , txtRuibetsuNo.GotFocus _
                                       , txtKatashikiNo.GotFocus _
                                       , txtGendokiKatashiki.GotFocus _
                                       , txtDateToroku.GotFocus _
                                       , CmbShonenTuki.GotFocus _
                                       , CmbRikuunKyoku.GotFocus _
                                       , txtShakenYukoKigenNew.GotFocus
        ' Each field sets its own IME mode when it gains focus: numbers and dates disable the IME,
        ' names and the plate symbol use Hiragana, and model and chassis codes turn the IME off.
        Dim BoxName As String
        ' The test compares the exact runtime type name, so any sender that is not exactly a
        ' TextBox is handled as a ComboBox in the Else branch.
        If sender.GetType().Name = "TextBox" Then
            'テキストボックスの場合
            With DirectCast(sender, TextBox)
                BoxName = CType(sender, TextBox).Name
                Select Case BoxName
                    Case txtNumber1.Name _
                    , txtNumber2.Name _
                    , txtSokoKyori.Name _
                    , txtKatashikiNo.Name _
                    , txtRuibetsuNo.Name _
                    , txtDateToroku.Name _
                    , txtShonenNen.Name _
                    , txtShakenYukoKigen.Name _
                    , txtShakenYukoKigenNew.Name

                        .ImeMode = ImeMode.Disable
                    Case txtCarShamei.Name _
                    , txtCarShashu.Name _
                    , CmbRikuunKyoku.Name _
                    , txtNumberKigo.Name
                        .ImeMode = ImeMode.Hiragana
                    Case txtKatashiki.Name _
                    , txtShadaiBango.Name _
                    , txtGendokiKatashiki.Name
                        .ImeMode = ImeMode.Off
                End Select
            End With
        Else
            'コンボボックスの場合
            With DirectCast(sender, ComboBox)
                BoxName = CType(sender, ComboBox).Name
                Select Case BoxName
                    ' The Rikuunkyoku list holds office names, so it gets Hiragana input. The era
                    ' and month combos take only numbers or list choices, so their IME is
                    ' disabled.
                    Case CmbRikuunKyoku.Name
                        .ImeMode = ImeMode.Hiragana
                    Case CmbShonenGengo.Name _
                    , CmbShonenTuki.Name
                        .ImeMode = ImeMode.Disable
                End Select
            End With
        End If
    End Sub


    '**********************************************************************************
    '処 理 名：コントロールの入力制御
    '関 数 名：S_EnterKeyToNextControl
    '引    数：object,KeyPressEventArgs   
    '戻 り 値：なし
    '処理説明：Enterキーが押された時点で、他のコントロールに
    '　　　　　フォーカスを移す
    '**********************************************************************************
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtShadaiBango.KeyPress _
                                                       , txtNumber2.KeyPress _
                                                       , txtNumberKigo.KeyPress _
                                                       , txtNumber1.KeyPress _
                                                       , txtKatashiki.KeyPress _
                                                       , txtCarShamei.KeyPress _
                                                       , txtCarShashu.KeyPress _
                                                       , txtSokoKyori.KeyPress _
                                                       , txtShonenNen.KeyPress _
                                                       , txtShakenYukoKigen.KeyPress _
                                                       , CmbShonenGengo.KeyPress _
                                                       , txtRuibetsuNo.KeyPress _
                                                       , txtKatashikiNo.KeyPress _
                                                       , txtGendokiKatashiki.KeyPress _
                                                       , txtDateToroku.KeyPress _
                                                       , CmbShonenTuki.KeyPress _
                                                       , CmbRikuunKyoku.KeyPress _
                                                       , txtShakenYukoKigenNew.KeyPress _
                                                       , RbtnEntry.KeyPress _
                                                       , Rbtn2Year.KeyPress _
                                                       , Rbtn1Year.KeyPress

        ' Chr(13) is the Enter key. SelectNextControl moves forward through tab stops, includes
        ' nested controls and wraps around from the last control to the first. Setting Handled
        ' stops the Enter key from reaching the control itself.
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub Text_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShadaiBango.Leave _
                                                                                               , txtNumber2.Leave _
                                                                                               , txtNumberKigo.Leave _
                                                                                               , txtNumber1.Leave _
                                                                                               , txtKatashiki.Leave _
                                                                                               , txtCarShamei.Leave _
                                                                                               , txtCarShashu.Leave _
                                                                                               , txtSokoKyori.Leave _
                                                                                               , txtShonenNen.Leave _
                                                                                               , txtShakenYukoKigen.Leave _
                                                                                               , txtRuibetsuNo.Leave _
                                                                                               , txtKatashikiNo.Leave _
                                                                                               , txtGendokiKatashiki.Leave _
                                                                                               , txtDateToroku.Leave _
                                                                                               , txtShakenYukoKigenNew.Leave
        ' Sp is declared but not read later in this method.
        Dim Sp As String = ""

        Dim Txt As System.Windows.Forms.TextBox
        Txt = eventSender

        'add----start----

        Select Case CType(eventSender, System.Windows.Forms.TextBox).Name
            ' A numeric mileage is truncated with Int and shown with thousands separators, so
            ' 12345.6 becomes "12,345". Text that is not numeric is left as typed.
            Case txtSokoKyori.Name
                If IsNumeric(Trim(txtSokoKyori.Text & Space(1))) = True Then
                    txtSokoKyori.Text = P_NumFormatVB(Int(txtSokoKyori.Text), "#,##0")
                End If
            ' A model year that is not numeric is cleared rather than kept.
            Case txtShonenNen.Name
                If IsNumeric(txtShonenNen.Text) = True Then
                Else
                    txtShonenNen.Text = ""
                End If
            Case txtKatashikiNo.Name '型式 TblCarBin5
                ' The model number is zero-padded to five digits only when the category number is
                ' also numeric, so "123" becomes "00123".
                If IsNumeric(txtKatashikiNo.Text) = True And IsNumeric(txtRuibetsuNo.Text) = True Then
                    txtKatashikiNo.Text = P_NumFormatVB(txtKatashikiNo.Text, "00000")
                End If
            Case txtRuibetsuNo.Name '型式 TblCarBin5
                ' The category number is zero-padded to four digits, so "12" becomes "0012".
                If IsNumeric(txtRuibetsuNo.Text) = True Then
                    txtRuibetsuNo.Text = P_NumFormatVB(txtRuibetsuNo.Text, "0000")
                End If
            Case txtDateToroku.Name '初度登録年月
                ' All three date fields are normalised for display with P_DateFormat2 mode 2.
                ' P_Update converts them with mode 0 before storing them.
                Txt.Text = P_DateFormat2(Txt.Text, 2)
            Case txtShakenYukoKigen.Name              '車検満了日
                Txt.Text = P_DateFormat2(Txt.Text, 2)
            Case txtShakenYukoKigenNew.Name              '新車検満了日
                Txt.Text = P_DateFormat2(Txt.Text, 2)
        End Select

        'add----end----

        '型式から型式NO・種別NOの自動判別（データがあれば表示）
        If CType(eventSender, System.Windows.Forms.TextBox).Name = txtKatashikiNo.Name Or CType(eventSender, System.Windows.Forms.TextBox).Name = txtRuibetsuNo.Name Then
            Call S_GetKatashikiData()
        End If

    End Sub

    Private Sub ComboBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbShonenGengo.Leave _
                                                                                                          , CmbShonenTuki.Leave _
                                                                                                          , CmbRikuunKyoku.Leave
        Select Case CType(eventSender, System.Windows.Forms.ComboBox).Name
            Case CmbRikuunKyoku.Name '陸運局
                ' On leaving the field, the Rikuunkyoku text is cut by P_GetStringLeft with a
                ' length of 6.
                CmbRikuunKyoku.Text = P_GetStringLeft(CmbRikuunKyoku.Text, 6)
        End Select
    End Sub


    Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSetEtc.DropDownOpening
        ' ActiveControl can be Nothing when the menu opens, and any error from setting its IME
        ' mode is ignored.
        On Error Resume Next
        Me.ActiveControl.ImeMode = ImeMode.Disable
        On Error GoTo 0
    End Sub

    Private Sub MenuToolBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSetCustomer.Click, mSetItem.Click, mSetUnit.Click, hRecycle.Click, hVersion.Click, mLinkWS_SyriVanTop.Click, mLinkWS_Supply.Click, mLinkWS_CaPrint.Click, mLinkWS_Question.Click, mSetEtcSetRikuunkyoku.Click, hHelp.Click, mLinkWS_OnlineHelp.Click
        ' The current Rikuunkyoku selection is saved before the menu action runs. The action may
        ' change that master list, and the selection is restored by text afterwards.
        Dim SavValue1 As String = ""
        Select Case CType(sender, System.Windows.Forms.ToolStripMenuItem).Name
            Case mSetCustomer.Name
            Case mSetEtcSetRikuunkyoku.Name
                SavValue1 = P_GetTextFrmComboBox(CmbRikuunKyoku.Text)
        End Select
        ' A False result from P_MenuStart skips the reload entirely.
        If P_MenuStart(sender.name.ToString, Me) = False Then GoTo CmdMenuToolBar_EXIT '引数無しはNothing 引数有りは文字列を設定
        Select Case CType(sender, System.Windows.Forms.ToolStripMenuItem).Name
            Case mSetCustomer.Name
            Case mSetEtcSetRikuunkyoku.Name
                ' After the Rikuunkyoku master is edited, the data database is closed and reopened
                ' so that the reloaded list reflects the change. If it cannot be reopened, the
                ' form closes.
                S_JetMdbCloseDataMdb()
                If P_JetMdbOpenDataMDB() = False Then
                    S_MsgBox("データベースOPENエラー", "S", 1)
                    Me.Close()
                    Exit Sub
                End If
                Call S_SetComboBox_TblMfCarEtc(CmbRikuunKyoku, 8, 5, 0, 1, ComboBoxStyle.DropDownList)
                ' This reselects the saved office in the refreshed list by searching for its text,
                ' because the item's index may have changed.
                CmbRikuunKyoku.SelectedIndex = P_SearchComboTextDelCode9(CmbRikuunKyoku, SavValue1)
        End Select
CmdMenuToolBar_EXIT:
    End Sub


    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnEntry.CheckedChanged _
                                                                                                             , Rbtn2Year.CheckedChanged _
                                                                                                             , Rbtn1Year.CheckedChanged
        Dim rb1 As RadioButton
        rb1 = TryCast(sender, RadioButton)

        ' CheckedChanged fires for the button being unchecked as well as the one being checked.
        ' Only the newly checked button continues, so the calculation runs once per change.
        If rb1 Is Nothing Then
            Exit Sub
        ElseIf Not rb1.Checked Then
            Exit Sub
        End If

        If Rbtn1Year.Checked = True Then
            '1年後自動計算
            If P_IsDate(Trim(txtShakenYukoKigen.Text & "")) = True Then
                txtShakenYukoKigenNew.Enabled = False
                txtShakenYukoKigenNew.ReadOnly = True
                ' The current expiry date is converted to mode 0, moved forward 12 months and
                ' formatted back with mode 2. For example, an expiry in March of one year gives
                ' March of the next year. The field is locked so that the computed value cannot be
                ' edited.
                txtShakenYukoKigenNew.Text = P_DateFormat2(P_GetDateAddMonth(12, P_DateFormat2(Trim(txtShakenYukoKigen.Text & ""), 0)), 2)
            End If
        ElseIf Rbtn2Year.Checked = True Then
            '2年後自動計算
            If P_IsDate(Trim(txtShakenYukoKigen.Text & "")) = True Then
                txtShakenYukoKigenNew.Enabled = False
                txtShakenYukoKigenNew.ReadOnly = True
                ' This works like the one-year case but adds 24 months.
                txtShakenYukoKigenNew.Text = P_DateFormat2(P_GetDateAddMonth(24, P_DateFormat2(Trim(txtShakenYukoKigen.Text & ""), 0)), 2)
            End If
        Else
            '手動
            txtShakenYukoKigenNew.Enabled = True
            txtShakenYukoKigenNew.ReadOnly = False
            txtShakenYukoKigenNew.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Resets every vehicle field to an empty state. The era combo is set to index 0 rather than
    ''' -1, and lblCustomerCarId is set to "0", which the Load handler and
    ''' P_UpdateShakenYukoKigenNew both treat as no linked customer vehicle.
    ''' </summary>
    Private Sub S_FormClear()
        txtCarShamei.Text = ""                                           '車名
        txtCarShashu.Text = ""                                           '車種
        txtKatashiki.Text = ""                                           '型式
        CmbRikuunKyoku.SelectedIndex = -1                                     '陸運局
        txtNumber1.Text = ""                                           '番号１
        txtNumberKigo.Text = ""                                           '記号
        txtNumber2.Text = ""                                           '番号２
        txtShadaiBango.Text = ""                                           '車台番号
        txtKatashikiNo.Text = ""                                           '型式NO
        txtRuibetsuNo.Text = ""                                           '種別NO
        txtDateToroku.Text = ""                                           '初度登録日
        txtGendokiKatashiki.Text = ""                                           '総排気量型式
        txtShakenYukoKigen.Text = ""                                           '車検満了日
        CmbShonenGengo.SelectedIndex = 0                                      '元号
        txtShonenNen.Text = ""                                           '年
        CmbShonenTuki.Text = ""                                           '月
        txtSokoKyori.Text = ""
        lblCustomerCarId.Text = "0"                                            '顧客車両ID
        lblJikaJigyoKbn.Text = ""
        lblJidoshaShubetsu.Text = ""
        lblYouto.Text = ""
        txtShataiKeijoCD.Text = ""                'mod 2014/03/20
        lblShataiKeijoV.Text = ""                 'mod 2014/03/20

        txtShakenYukoKigenNew.Text = ""

    End Sub


    ''' <summary>
    ''' Copies the shared PubStr globals into the controls. The result starts as False and becomes
    ''' True once every assignment has run.
    ''' </summary>
    Private Function P_FormSet() As Boolean

        P_FormSet = False

        txtCarShamei.Text = PubStr車名                                'mod 2014/03/20
        txtCarShashu.Text = PubStr車種                                'mod 2014/03/20
        txtKatashiki.Text = PubStr型式                                'mod 2014/03/20
        ' The office is selected by searching the loaded items for the global's text through
        ' P_SearchComboTextDelCode9, which is why the combo must be filled first.
        CmbRikuunKyoku.SelectedIndex = P_SearchComboTextDelCode9(CmbRikuunKyoku, PubStr陸運局)
        txtNumber1.Text = PubStr番号1
        txtNumberKigo.Text = PubStr記号
        txtNumber2.Text = PubStr番号2
        txtShadaiBango.Text = PubStr車台番号
        txtKatashikiNo.Text = PubStrKatashikiNo '型式NO
        txtRuibetsuNo.Text = PubStrRuibetsuNo '種別NO
        ' Stored dates are formatted with mode 2 for display, the reverse of the mode 0 conversion
        ' in P_Update.
        txtDateToroku.Text = P_DateFormat2(PubStrDateToroku, 2)                             '初度登録日
        txtGendokiKatashiki.Text = PubStrGendokiKatashiki                                       '総排気量型式
        txtShakenYukoKigen.Text = P_DateFormat2(PubStrDateShaken, 2)                            '車検満了日
        'add----start----
        If IsNumeric(PubStrShonenGengo) = True Then
            ' The era global holds the combo index as a string, because P_Update stores
            ' SelectedIndex in it. A non-numeric value falls back to index 0.
            CmbShonenGengo.SelectedIndex = Int(PubStrShonenGengo)
        Else
            CmbShonenGengo.SelectedIndex = 0
        End If
        txtShonenNen.Text = PubStrShonenNen
        CmbShonenTuki.Text = PubStrShonenTuki
        'add----end----
        If IsNumeric(PubStrSokoKyori) = True Then
            ' Mileage is shown with thousands separators only when it is numeric. Otherwise the
            ' field is blank.
            txtSokoKyori.Text = P_NumFormatVB(PubStrSokoKyori, "#,##0")
        Else
            txtSokoKyori.Text = ""
        End If
        lblCustomerCarId.Text = Trim(PubStrCustomerCarId & "")                  '顧客車両ID
        lblJikaJigyoKbn.Text = PubStrJikaJigyoKbn
        lblJidoshaShubetsu.Text = PubStrJidoshaShubetsu
        lblYouto.Text = PubStrYouto
        'add----start----
        txtShataiKeijoCD.Text = PubStrShataiKeijoCD
        lblShataiKeijoV.Text = PubStrShataiKeijoV
        'add----end----
        P_FormSet = True

    End Function

    ''' <summary>
    ''' Writes the edited controls back into the same PubStr globals that P_FormSet reads, so a
    ''' later load of this form shows the saved values again.
    ''' </summary>
    Private Function P_Update() As Boolean

        P_Update = False

        PubStr車名 = txtCarShamei.Text                                'mod 2014/03/20
        PubStr車種 = txtCarShashu.Text                                'mod 2014/03/20
        PubStr型式 = txtKatashiki.Text                                'mod 2014/03/20
        ' P_GetTextFrmComboBox extracts the stored value from the displayed office text, and
        ' P_SearchComboTextDelCode9 maps that value back to an item on the next load.
        PubStr陸運局 = P_GetTextFrmComboBox(CmbRikuunKyoku.Text & "")
        PubStr番号1 = txtNumber1.Text
        PubStr記号 = txtNumberKigo.Text
        PubStr番号2 = txtNumber2.Text
        PubStr車台番号 = txtShadaiBango.Text                                'mod 2014/03/24
        'add----start----
        '数値チェック
        If IsNumeric(txtSokoKyori.Text) = True Then
            PubStrSokoKyori = txtSokoKyori.Text
        Else
            PubStrSokoKyori = ""
        End If
        'add----end---- 
        PubStrKatashikiNo = Trim(txtKatashikiNo.Text & Space(1))               '型式No
        PubStrRuibetsuNo = Trim(txtRuibetsuNo.Text & Space(1))               '種別No
        ' Dates are stored in mode 0 form, and P_FormSet converts them back with mode 2 for
        ' display.
        PubStrDateToroku = P_DateFormat2(Trim(txtDateToroku.Text & Space(1)), 0)            '初度登録日
        PubStrDateShaken = P_DateFormat2(Trim(txtShakenYukoKigen.Text & Space(1)), 0)           '車検満了日
        PubStrGendokiKatashiki = Trim(txtGendokiKatashiki.Text & Space(1))         '総排気量型式
        ' The era is saved as its index, converted implicitly to a string, and P_FormSet restores
        ' it through Int.
        PubStrShonenGengo = CmbShonenGengo.SelectedIndex
        PubStrShonenNen = Trim(txtShonenNen.Text & Space(1))                   '年
        PubStrShonenTuki = Trim(CmbShonenTuki.Text & Space(1))                   '月
        ' The customer-car ID is carried back unchanged from the label, so the caller can tell
        ' whether a vehicle is linked ("0" or empty means none).
        PubStrCustomerCarId = Trim(lblCustomerCarId.Text & "")            '顧客車両ID
        'modify----start----
        PubStrJikaJigyoKbn = Trim(lblJikaJigyoKbn.Text & "")
        PubStrJidoshaShubetsu = Trim(lblJidoshaShubetsu.Text & "")
        PubStrYouto = Trim(lblYouto.Text & "")
        PubStrShataiKeijoCD = Trim(txtShataiKeijoCD.Text & "")                  '車体形状区分 
        PubStrShataiKeijoV = Trim(lblShataiKeijoV.Text & "")                   '車体形状V 
        'modify----end----

        P_Update = True

    End Function

    ''' <summary>
    ''' Writes the new expiry date to TblMfCustomerCarNew through P_UpdateTblMfCustomerCarNew, but
    ''' only for a linked vehicle. An empty or "0" customer-car ID returns False without calling the
    ''' helper, and a False result from the helper also returns False.
    ''' </summary>
    Private Function P_UpdateShakenYukoKigenNew() As Boolean

        P_UpdateShakenYukoKigenNew = False
        If Trim(lblCustomerCarId.Text & "") = "" Then
        ElseIf Trim(lblCustomerCarId.Text & "") = "0" Then
        ElseIf P_UpdateTblMfCustomerCarNew(1, Trim(lblCustomerCarId.Text & ""), 1, Trim(txtShakenYukoKigenNew.Text & "")) = True Then
            P_UpdateShakenYukoKigenNew = True
        End If

    End Function

End Class
