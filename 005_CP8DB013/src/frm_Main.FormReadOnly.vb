' Switches the vehicle form between a view-only state and an editing state from one Boolean. It
' first derives a flag that is the inverse of the requested mode and uses it for the Enabled state
' of the combo boxes and buttons and for the TabStop state of every input. The text boxes take the
' mode directly through ReadOnly, so they stay enabled. Last, it sets the function-key buttons,
' relabels F3 and moves focus to suit the chosen mode.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "プロパティ"
    ''' <summary>読み取り専用化</summary>
    Private Sub S_FormReadOnly(ByVal InReadOnlyMode As Boolean)
        ' Despite its name, this flag holds the opposite of InReadOnlyMode and serves as an
        ' Enabled value: False when viewing, True when editing.
        Dim mReadOnlyFlag As Boolean
        Dim mTabstopFlag As Boolean

        ' Example: InReadOnlyMode = True gives both flags False, so the combos and buttons are
        ' disabled, tab stops are removed and the text boxes are set ReadOnly = True. Passing
        ' False gives the reverse.
        If InReadOnlyMode Then
            mReadOnlyFlag = False
            mTabstopFlag = False
        Else
            mReadOnlyFlag = True
            mTabstopFlag = True
        End If

        'Enabled制御
        CmbRikuunKyoku.Enabled = mReadOnlyFlag
        CmbGengo.Enabled = mReadOnlyFlag
        ' WinForms ComboBox has no ReadOnly property, so the combos are locked through Enabled
        ' instead.
        CmbNenshiki_KatashikiMM.Enabled = mReadOnlyFlag
        CmbShoiyoFutan.Enabled = mReadOnlyFlag

        'ReadOnly制御
        txtNumber1.ReadOnly = InReadOnlyMode
        ' Text boxes are locked with ReadOnly rather than Enabled, so in view mode they stay
        ' enabled and their text can still be selected.
        txtNumberKigo.ReadOnly = InReadOnlyMode
        txtNumberKigo.ReadOnly = InReadOnlyMode
        txtNumber2.ReadOnly = InReadOnlyMode
        txtCarShamei.ReadOnly = InReadOnlyMode
        txtKatashiki.ReadOnly = InReadOnlyMode
        txtShadaiBango.ReadOnly = InReadOnlyMode
        txtNenshiki_KatashikiEE.ReadOnly = InReadOnlyMode
        txtDateToroku.ReadOnly = InReadOnlyMode
        txtShakenYukoKigen.ReadOnly = InReadOnlyMode
        txtSokoKyori.ReadOnly = InReadOnlyMode
        txtDateContract.ReadOnly = InReadOnlyMode
        txtDateHikiwatashi.ReadOnly = InReadOnlyMode
        txtDateMeigiHenko.ReadOnly = InReadOnlyMode
        txtDaysKensashoWatashi.ReadOnly = InReadOnlyMode
        txtCurCarPrice.ReadOnly = InReadOnlyMode
        txtCurJibaseki.ReadOnly = InReadOnlyMode
        txtCurJidoshaZei.ReadOnly = InReadOnlyMode
        txtCurReCycle.ReadOnly = InReadOnlyMode
        txtCurTotalPrice.ReadOnly = InReadOnlyMode
        txtKaijoSonkinPercent.ReadOnly = InReadOnlyMode
        txtDaysKashiTanpo.ReadOnly = InReadOnlyMode
        txtDateContractPaper.ReadOnly = InReadOnlyMode
        txtUrinushiName.ReadOnly = InReadOnlyMode
        txtUrinushiAddress.ReadOnly = InReadOnlyMode
        txtKainushiName23.ReadOnly = InReadOnlyMode
        txtKainushiAddress23.ReadOnly = InReadOnlyMode
        txtOwnerName.ReadOnly = InReadOnlyMode
        txtOwnerAddress.ReadOnly = InReadOnlyMode
        txtOperaterName.ReadOnly = InReadOnlyMode
        txtOperaterAddress.ReadOnly = InReadOnlyMode
        txtTokuyakuJiko.ReadOnly = InReadOnlyMode

        'タブストップ制御
        CmbRikuunKyoku.TabStop = mTabstopFlag
        ' Removing tab stops in view mode makes the Tab key skip the locked fields, because
        ' read-only text boxes would otherwise still take focus.
        CmbGengo.TabStop = mTabstopFlag
        CmbNenshiki_KatashikiMM.TabStop = mTabstopFlag
        CmbShoiyoFutan.TabStop = mTabstopFlag
        txtNumber1.TabStop = mTabstopFlag
        txtNumberKigo.TabStop = mTabstopFlag
        txtNumberKigo.TabStop = mTabstopFlag
        txtNumber2.TabStop = mTabstopFlag
        txtCarShamei.TabStop = mTabstopFlag
        txtKatashiki.TabStop = mTabstopFlag
        txtShadaiBango.TabStop = mTabstopFlag
        txtNenshiki_KatashikiEE.TabStop = mTabstopFlag
        txtDateToroku.TabStop = mTabstopFlag
        txtShakenYukoKigen.TabStop = mTabstopFlag
        txtSokoKyori.TabStop = mTabstopFlag
        txtDateContract.TabStop = mTabstopFlag
        txtDateHikiwatashi.TabStop = mTabstopFlag
        txtDateMeigiHenko.TabStop = mTabstopFlag
        txtDaysKensashoWatashi.TabStop = mTabstopFlag
        txtCurCarPrice.TabStop = mTabstopFlag
        txtCurJibaseki.TabStop = mTabstopFlag
        txtCurJidoshaZei.TabStop = mTabstopFlag
        txtCurReCycle.TabStop = mTabstopFlag
        txtCurTotalPrice.TabStop = mTabstopFlag
        txtKaijoSonkinPercent.TabStop = mTabstopFlag
        txtDaysKashiTanpo.TabStop = mTabstopFlag
        txtDateContractPaper.TabStop = mTabstopFlag
        txtUrinushiName.TabStop = mTabstopFlag
        txtUrinushiAddress.TabStop = mTabstopFlag
        txtKainushiName23.TabStop = mTabstopFlag
        txtKainushiAddress23.TabStop = mTabstopFlag
        txtOwnerName.TabStop = mTabstopFlag
        txtOwnerAddress.TabStop = mTabstopFlag
        txtOperaterName.TabStop = mTabstopFlag
        txtOperaterAddress.TabStop = mTabstopFlag
        txtTokuyakuJiko.TabStop = mTabstopFlag


        'ボタン制御
        BtnF3.Enabled = mReadOnlyFlag
        ' These buttons follow the same inverted flag as the combos, so they can be clicked only
        ' while editing.
        BtnF5.Enabled = mReadOnlyFlag
        BtnF6.Enabled = mReadOnlyFlag
        BtnF7.Enabled = mReadOnlyFlag
        BtnCustUrinushni.Enabled = mReadOnlyFlag
        BtnPostUrinushi.Enabled = mReadOnlyFlag
        BtnSameUriOwner.Enabled = mReadOnlyFlag
        BtnCustOwner.Enabled = mReadOnlyFlag
        BtnPostOwner.Enabled = mReadOnlyFlag
        BtnSameUriOperator.Enabled = mReadOnlyFlag
        BtnSameOwnerOperator.Enabled = mReadOnlyFlag
        BtnCustOperator.Enabled = mReadOnlyFlag
        BtnPostOperator.Enabled = mReadOnlyFlag

        ' In view mode, F1, F2, F3, F8 and F12 are enabled, and F3 is labelled as 新規. In edit
        ' mode, F1, F2, F8 and F12 are disabled, and F3 is relabelled 車台.
        If InReadOnlyMode Then
            'ファンクションボタンの制御
            CmdFkey1.Enabled = True
            CmdFkey2.Enabled = True
            CmdFkey3.Enabled = True
            CmdFkey3.Text = "F3:新規"
            CmdFkey4.Enabled = False
            CmdFkey5.Enabled = False
            CmdFkey6.Enabled = False
            CmdFkey7.Enabled = False
            CmdFkey8.Enabled = True
            CmdFkey9.Enabled = False
            CmdFkey10.Enabled = False
            CmdFkey11.Enabled = False
            CmdFkey12.Enabled = True

            ' In view mode, focus is sent to lblInfo, away from the locked input fields.
            lblInfo.Focus()
        Else
            '編集可能モードにする。
            CmbRikuunKyoku.Focus()

            ' The CmbRikuunKyoku.Focus call just above works because CmbRikuunKyoku was already
            ' re-enabled earlier in this method. If the Enabled block ran after it, the call would
            ' target a disabled control.
            CmdFkey1.Enabled = False
            CmdFkey2.Enabled = False
            CmdFkey3.Enabled = True
            CmdFkey3.Text = "F3:車台"
            CmdFkey5.Enabled = True
            CmdFkey6.Enabled = True
            CmdFkey7.Enabled = True
            CmdFkey8.Enabled = False
            CmdFkey9.Enabled = True
            CmdFkey10.Enabled = True
            CmdFkey11.Enabled = True
            CmdFkey12.Enabled = False

        End If

    End Sub

#End Region

End Class
