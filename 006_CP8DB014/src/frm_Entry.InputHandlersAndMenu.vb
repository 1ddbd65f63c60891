' Wires the entry form's text boxes and combo boxes to shared handlers. These handlers set the IME
' mode on focus, select the contents on entry, move focus forward on the Enter key, and tidy
' dates, amounts, counts and postal codes when focus leaves. Each handler first checks the
' sender's exact runtime type name and then its Name, so a control gets behaviour only if it is a
' plain TextBox or ComboBox listed in a Case. The Enter handler keeps the last edited control's
' name in OjbStrOldControlName and reads it back when the tab control itself gets the key. Menu
' items open master maintenance through P_GlobalMenuControlStart and reload the affected combo
' lists on success.
Partial Public Class frm_Entry
    Inherits System.Windows.Forms.Form

    '-- mode
    '新規	ObjIntJobMode : 1
    '再処理	ObjIntJobMode : 2
    '参照	ObjIntJobMode : 3
    '削除	ObjIntJobMode : 4
    '/* ' 2015/09/30 ADD 符号・No.項目(入力モード自動変換対応) -------------------- START
    ''' <summary>
    ''' IME入力モードを自動設定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbRikuunKyokuBoushtNotes6.GotFocus, CmbGengoBoushtNotes3.GotFocus, txtCarShashuBoughtName2.GotFocus, CmbBoughtKbn.GotFocus, txtSuryo.GotFocus, txtBoughtTel_InSideNo.GotFocus, txtBoughtTel_CellNo.GotFocus, txtBoughtAge.GotFocus, txtBoughtCustomerStaffName.GotFocus, txtBoughtCustomerGroupName.GotFocus, txtBoughtTel_FaxNo.GotFocus, txtBoughtTelNo.GotFocus, txtBoughtRoomNo.GotFocus, txtBoughtBuillName.GotFocus, txtBoughtBanchi.GotFocus, txtBoughtChoikiName.GotFocus, txtBoughtPostNo.GotFocus, txtBoughtCustomerKana.GotFocus, txtBoughtCutomerName.GotFocus, txtSaledTel_InSideNo.GotFocus, txtSaledTel_CellNo.GotFocus, txtSaledCustomerStaffName.GotFocus, txtSaledCustomerGroupName.GotFocus, txtSaledTel_FaxNo.GotFocus, txtSaledTelNo.GotFocus, txtSaledRoomNo.GotFocus, txtSaledBuillName.GotFocus, txtSaledBanchi.GotFocus, txtSaledChoikiName.GotFocus, txtSaledPostNo.GotFocus, txtSaledCustomerKana.GotFocus, txtSaledCutomerName.GotFocus, txtKakuninMethod2.GotFocus, CmbKakuninMethod1.GotFocus, CmbBoughtKbnCustomer.GotFocus, CmbSaledKbnCustomer.GotFocus, txtBoughtKindOfWork.GotFocus, CmbSaledKbn.GotFocus, txtCarShameiBoughtName1.GotFocus, txtBoughtDate.GotFocus, txtBoughtPrice.GotFocus, txtKatashikiBoughtName4.GotFocus, txtShadaiBangoBoushtNotes1.GotFocus, txtGradeTypeBoughtName3.GotFocus, txtColorBoushtNotes2.GotFocus, txtSokoKyoriBoushtNotes5.GotFocus, txtNumber1BoushtNotes8.GotFocus, txtNumber2BoushtNotes9.GotFocus, txtNumberKigoBoushtNotes7.GotFocus, txtSobihinBoushtNotes10.GotFocus, txtNenshiki_KatashikiEEBoushtNotes4.GotFocus, txtKizuBoushtNotes11.GotFocus, txtNotesBoushtNotes12.GotFocus, txtSaledDate.GotFocus, txtSaledPrice.GotFocus
        ' ********************************************************************************
        '   処理概要  : 各コントロールのIMEモードを自動設定
        '   制約      : 
        ' ********************************************************************************

        Dim ObjCtl As Object
        Dim ObjNam As String
        ' GetType.Name gives the runtime class name only, so a control derived from TextBox or
        ' ComboBox would match neither Case below and keep its designer IME setting.
        ObjNam = sender.GetType.Name

        Select Case ObjNam

            ' The ImeMode is set again on every GotFocus rather than once at load, so each field
            ' switches the input method as the user tabs through mixed Japanese and numeric
            ' fields.
            Case "TextBox"

                'テキストボックスの場合
                ObjCtl = CType(sender, System.Windows.Forms.TextBox)
                ' Names are compared as strings against each control's current Name, so renaming a
                ' control in the designer still works; a text box missing from every Case keeps
                ' whatever ImeMode it already had.
                Select Case CType(sender, System.Windows.Forms.TextBox).Name

                    ' Free-text fields such as names, addresses, colours and notes open in
                    ' Hiragana so Japanese can be typed at once.
                    Case txtCarShameiBoughtName1.Name,
                         txtCarShashuBoughtName2.Name,
                         txtColorBoushtNotes2.Name,
                         txtNumberKigoBoushtNotes7.Name,
                         txtGradeTypeBoughtName3.Name,
                         txtSobihinBoushtNotes10.Name,
                         txtKizuBoushtNotes11.Name,
                         txtNotesBoushtNotes12.Name,
                         txtBoughtCutomerName.Name,
                         txtBoughtCustomerGroupName.Name,
                         txtBoughtCustomerStaffName.Name,
                         txtBoughtKindOfWork.Name,
                         txtBoughtChoikiName.Name,
                         txtBoughtBanchi.Name,
                         txtBoughtBuillName.Name,
                         txtKakuninMethod2.Name,
                         txtSaledCutomerName.Name,
                         txtSaledCustomerGroupName.Name,
                         txtSaledCustomerStaffName.Name,
                         txtSaledChoikiName.Name,
                         txtSaledBanchi.Name,
                         txtSaledBuillName.Name
                        ' 全角入力モード
                        CType(ObjCtl, System.Windows.Forms.TextBox).ImeMode = System.Windows.Forms.ImeMode.Hiragana

                    ' Model, chassis-number and room-number fields use Off, which leaves the IME
                    ' available but starts in direct (half-width) entry, unlike Disable below,
                    ' where the user cannot switch the IME on at all.
                    Case txtKatashikiBoughtName4.Name,
                         txtShadaiBangoBoushtNotes1.Name,
                         txtBoughtRoomNo.Name,
                         txtSaledRoomNo.Name

                        ' IME自動変換 コントロールが持つIMEを使用しない―半
                        CType(ObjCtl, System.Windows.Forms.TextBox).ImeMode = System.Windows.Forms.ImeMode.Off

                    ' Dates, prices, counts, postal codes and phone numbers get Disable so only
                    ' direct characters can be typed; the leave handler then parses these values
                    ' as numbers or dates.
                    Case txtBoughtDate.Name,
                         txtBoughtPrice.Name,
                         txtSuryo.Name,
                         txtSokoKyoriBoushtNotes5.Name,
                         txtNenshiki_KatashikiEEBoushtNotes4.Name,
                         txtNumber1BoushtNotes8.Name,
                         txtNumber2BoushtNotes9.Name,
                         txtBoughtAge.Name,
                         txtBoughtPostNo.Name,
                         txtBoughtTelNo.Name,
                         txtBoughtTel_InSideNo.Name,
                         txtBoughtTel_FaxNo.Name,
                         txtBoughtTel_CellNo.Name,
                         txtSaledPostNo.Name,
                         txtSaledTelNo.Name,
                         txtSaledTel_InSideNo.Name,
                         txtSaledTel_FaxNo.Name,
                         txtSaledTel_CellNo.Name,
                         txtSaledDate.Name,
                         txtSaledPrice.Name
                        ' ｼｽﾃﾑ制御（IME無効）
                        CType(ObjCtl, System.Windows.Forms.TextBox).ImeMode = System.Windows.Forms.ImeMode.Disable

                    ' The two kana-reading fields open in full-width Katakana.
                    Case txtBoughtCustomerKana.Name,
                         txtSaledCustomerKana.Name
                        ' カタカナモード
                        CType(ObjCtl, System.Windows.Forms.TextBox).ImeMode = System.Windows.Forms.ImeMode.Katakana

                End Select

            Case "ComboBox"

                'コンボボックスの場合
                ObjCtl = CType(sender, System.Windows.Forms.ComboBox)
                '処理選択
                Select Case CType(sender, System.Windows.Forms.ComboBox).Name

                    ' Category and era combos are picked from lists, so the IME is disabled for
                    ' them.
                    Case CmbBoughtKbn.Name,
                         CmbGengoBoushtNotes3.Name,
                         CmbBoughtKbnCustomer.Name,
                         CmbSaledKbnCustomer.Name,
                         CmbSaledKbnCustomer.Name,
                         CmbSaledKbn.Name
                        ' ｼｽﾃﾑ制御（IME無効）
                        CType(ObjCtl, System.Windows.Forms.ComboBox).ImeMode = System.Windows.Forms.ImeMode.Disable

                    ' These two combos can take typed Japanese text, so they open in Hiragana like
                    ' the free-text boxes.
                    Case CmbRikuunKyokuBoushtNotes6.Name,
                         CmbKakuninMethod1.Name
                        ' 全角入力モード
                        CType(ObjCtl, System.Windows.Forms.ComboBox).ImeMode = System.Windows.Forms.ImeMode.Hiragana

                End Select

        End Select
    End Sub
    ''' <summary>
    ''' 全選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbRikuunKyokuBoushtNotes6.Enter, CmbGengoBoushtNotes3.Enter, txtCarShashuBoughtName2.Enter, CmbBoughtKbn.Enter, txtSuryo.Enter, txtBoughtTel_InSideNo.Enter, txtBoughtTel_CellNo.Enter, txtBoughtAge.Enter, txtBoughtCustomerStaffName.Enter, txtBoughtCustomerGroupName.Enter, txtBoughtTel_FaxNo.Enter, txtBoughtTelNo.Enter, txtBoughtRoomNo.Enter, txtBoughtBuillName.Enter, txtBoughtBanchi.Enter, txtBoughtChoikiName.Enter, txtBoughtPostNo.Enter, txtBoughtCustomerKana.Enter, txtBoughtCutomerName.Enter, txtSaledTel_InSideNo.Enter, txtSaledTel_CellNo.Enter, txtSaledCustomerStaffName.Enter, txtSaledCustomerGroupName.Enter, txtSaledTel_FaxNo.Enter, txtSaledTelNo.Enter, txtSaledRoomNo.Enter, txtSaledBuillName.Enter, txtSaledBanchi.Enter, txtSaledChoikiName.Enter, txtSaledPostNo.Enter, txtSaledCustomerKana.Enter, txtSaledCutomerName.Enter, txtKakuninMethod2.Enter, CmbKakuninMethod1.Enter, CmbBoughtKbnCustomer.Enter, CmbSaledKbnCustomer.Enter, txtBoughtKindOfWork.Enter, CmbSaledKbn.Enter, txtCarShameiBoughtName1.Enter, txtBoughtDate.Enter, txtBoughtPrice.Enter, txtKatashikiBoughtName4.Enter, txtShadaiBangoBoushtNotes1.Enter, txtGradeTypeBoughtName3.Enter, txtColorBoushtNotes2.Enter, txtSokoKyoriBoushtNotes5.Enter, txtNumber1BoushtNotes8.Enter, txtNumber2BoushtNotes9.Enter, txtNumberKigoBoushtNotes7.Enter, txtSobihinBoushtNotes10.Enter, txtNenshiki_KatashikiEEBoushtNotes4.Enter, txtKizuBoushtNotes11.Enter, txtNotesBoushtNotes12.Enter, txtSaledDate.Enter, txtSaledPrice.Enter

        ' ********************************************************************************
        '   処理概要  : コントロールの内容を全選択
        '   制約      : 
        '   備考      : 
        ' ********************************************************************************

        Dim ObjCtl As Object
        Dim ObjNam As String
        ' The same type-name dispatch as the focus handler; any other control type passes through
        ' without a selection change.
        ObjNam = sender.GetType.Name

        Select Case ObjNam

            Case "TextBox"
                'テキストボックスの場合
                ObjCtl = CType(sender, System.Windows.Forms.TextBox)
                ' SelectAll on Enter means typing over a field replaces its old value instead of
                ' inserting into it.
                CType(ObjCtl, System.Windows.Forms.TextBox).SelectAll()

            Case "ComboBox"
                'コンボボックスの場合
                ObjCtl = CType(sender, System.Windows.Forms.ComboBox)
                ' For a ComboBox, SelectAll affects only the editable text portion, so it has a
                ' visible effect only on combos whose style allows typed text.
                CType(ObjCtl, System.Windows.Forms.ComboBox).SelectAll()

        End Select
    End Sub
    ''' <summary>
    ''' Enterキーで次のコントロールへ移動
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub S_EnterKeyToNextControl(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CmbRikuunKyokuBoushtNotes6.KeyPress, CmbGengoBoushtNotes3.KeyPress, txtCarShashuBoughtName2.KeyPress, CmbBoughtKbn.KeyPress, txtSuryo.KeyPress, TabControl1.KeyPress, TabPage1.KeyPress, txtBoughtTel_InSideNo.KeyPress, txtBoughtTel_CellNo.KeyPress, txtBoughtAge.KeyPress, txtBoughtCustomerStaffName.KeyPress, txtBoughtCustomerGroupName.KeyPress, txtBoughtTel_FaxNo.KeyPress, txtBoughtTelNo.KeyPress, txtBoughtRoomNo.KeyPress, txtBoughtBuillName.KeyPress, txtBoughtBanchi.KeyPress, txtBoughtChoikiName.KeyPress, txtBoughtPostNo.KeyPress, txtBoughtCustomerKana.KeyPress, txtBoughtCutomerName.KeyPress, TabPage2.KeyPress, txtSaledTel_InSideNo.KeyPress, txtSaledTel_CellNo.KeyPress, txtSaledCustomerStaffName.KeyPress, txtSaledCustomerGroupName.KeyPress, txtSaledTel_FaxNo.KeyPress, txtSaledTelNo.KeyPress, txtSaledRoomNo.KeyPress, txtSaledBuillName.KeyPress, txtSaledBanchi.KeyPress, txtSaledChoikiName.KeyPress, txtSaledPostNo.KeyPress, txtSaledCustomerKana.KeyPress, txtSaledCutomerName.KeyPress, txtKakuninMethod2.KeyPress, CmbKakuninMethod1.KeyPress, CmbBoughtKbnCustomer.KeyPress, CmbSaledKbnCustomer.KeyPress, txtBoughtKindOfWork.KeyPress, CmbSaledKbn.KeyPress, ChkFlg1.KeyPress, txtCarShameiBoughtName1.KeyPress, txtBoughtDate.KeyPress, txtBoughtPrice.KeyPress, txtKatashikiBoughtName4.KeyPress, txtShadaiBangoBoushtNotes1.KeyPress, txtGradeTypeBoughtName3.KeyPress, txtColorBoushtNotes2.KeyPress, txtSokoKyoriBoushtNotes5.KeyPress, txtNumber1BoushtNotes8.KeyPress, txtNumber2BoushtNotes9.KeyPress, txtNumberKigoBoushtNotes7.KeyPress, txtSobihinBoushtNotes10.KeyPress, txtNenshiki_KatashikiEEBoushtNotes4.KeyPress, txtKizuBoushtNotes11.KeyPress, txtNotesBoushtNotes12.KeyPress, txtSaledDate.KeyPress, txtSaledPrice.KeyPress
        ' Only the carriage-return character is handled; every other key, Tab included, is left to
        ' the control's default processing.
        If e.KeyChar = Chr(13) Then '-- 押されたキーは Enter か?
            'Chr(9) は、TAB

            Select Case sender.GetType.Name
                ' For combos and text boxes the control's name is saved before focus moves, so a
                ' later Enter that reaches the tab control can tell which field the user came
                ' from.
                Case "ComboBox"
                    OjbStrOldControlName = CType(sender, System.Windows.Forms.ComboBox).Name.ToString
                Case "TextBox"
                    OjbStrOldControlName = CType(sender, System.Windows.Forms.TextBox).Name.ToString
                ' The tab control moves focus on only when the last field was the notes box
                ' txtNotesBoushtNotes12; the saved name is then cleared so the next Enter on the
                ' tab control stops here again. Otherwise the sub exits without setting Handled,
                ' and the key gets default handling.
                Case "TabControl"
                    If ((OjbStrOldControlName = "txtNotesBoushtNotes12") = True) Then
                        OjbStrOldControlName = ""
                    Else
                        Exit Sub
                    End If
            End Select

            ' Other senders, such as ChkFlg1 and the two tab pages, match no Case and come
            ' straight here. The flags ask for forward order, tab-stop controls only, nested
            ' containers included, and wrap-around from the last control to the first.
            Call SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            ' Marking the key handled stops the control from also acting on the Enter, for example
            ' inserting a newline or beeping.
            e.Handled = True
        End If
    End Sub
    '/* ' 2015/09/30 ADD 符号・No.項目(入力モード自動変換対応) -------------------- END
    ''' <summary>
    ''' Leaveイベント処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>全てのコントロールで利用される</remarks>
    ''' <history>
    '''   2013/09/13 初版
    ''' </history>
    Private Sub Control_LeaveProc(
                                ByVal sender As Object,
                                ByVal e As System.EventArgs) Handles CmbRikuunKyokuBoushtNotes6.Leave, CmbGengoBoushtNotes3.Leave, txtCarShashuBoughtName2.Leave, CmbBoughtKbn.Leave, txtSuryo.Leave, txtBoughtTel_InSideNo.Leave, txtBoughtTel_CellNo.Leave, txtBoughtAge.Leave, txtBoughtCustomerStaffName.Leave, txtBoughtCustomerGroupName.Leave, txtBoughtTel_FaxNo.Leave, txtBoughtTelNo.Leave, txtBoughtRoomNo.Leave, txtBoughtBuillName.Leave, txtBoughtBanchi.Leave, txtBoughtChoikiName.Leave, txtBoughtPostNo.Leave, txtBoughtCustomerKana.Leave, txtBoughtCutomerName.Leave, txtSaledTel_InSideNo.Leave, txtSaledTel_CellNo.Leave, txtSaledCustomerStaffName.Leave, txtSaledCustomerGroupName.Leave, txtSaledTel_FaxNo.Leave, txtSaledTelNo.Leave, txtSaledRoomNo.Leave, txtSaledBuillName.Leave, txtSaledBanchi.Leave, txtSaledChoikiName.Leave, txtSaledPostNo.Leave, txtSaledCustomerKana.Leave, txtSaledCutomerName.Leave, txtKakuninMethod2.Leave, CmbKakuninMethod1.Leave, CmbBoughtKbnCustomer.Leave, CmbSaledKbnCustomer.Leave, txtBoughtKindOfWork.Leave, CmbSaledKbn.Leave, txtCarShameiBoughtName1.Leave, txtBoughtDate.Leave, txtBoughtPrice.Leave, txtKatashikiBoughtName4.Leave, txtShadaiBangoBoushtNotes1.Leave, txtGradeTypeBoughtName3.Leave, txtColorBoushtNotes2.Leave, txtSokoKyoriBoushtNotes5.Leave, txtNumber1BoushtNotes8.Leave, txtNumber2BoushtNotes9.Leave, txtNumberKigoBoushtNotes7.Leave, txtSobihinBoushtNotes10.Leave, txtNenshiki_KatashikiEEBoushtNotes4.Leave, txtKizuBoushtNotes11.Leave, txtNotesBoushtNotes12.Leave, txtSaledDate.Leave, txtSaledPrice.Leave
        Dim ObjCtl As System.Windows.Forms.Control '計算用領域
        Dim ObjNam As String
        ' Leave fires after the user moves away, so any formatting done below rewrites the text
        ' the user just typed.
        ObjNam = sender.GetType.Name '押されたコントロールの型を返す

        '大項目以下コントロールのEnabled制御処理
        Select Case ObjNam

            Case "ComboBox"
                ObjCtl = CType(sender, System.Windows.Forms.ComboBox)
                Select Case CType(sender, System.Windows.Forms.ComboBox).Name
                    ' Listed combos with empty branches do nothing on leave; they stop those names
                    ' from falling into a later Case.
                    Case CmbBoughtKbn.Name,
                         CmbGengoBoushtNotes3.Name

                    Case CmbBoughtKbnCustomer.Name,
                         CmbSaledKbnCustomer.Name
                        ' The customer-category refresh runs only in job modes 2 and 3. Index 0 is
                        ' passed for the bought side and 1 for the sold side, the same values the
                        ' SelectedIndexChanged handlers at the end of the file pass.
                        If (ObjIntJobMode = 2) Or (ObjIntJobMode = 3) Then
                            'customerKbn 購入、売却区分選択時の処理
                            If (CType(sender, System.Windows.Forms.ComboBox).Name = CmbBoughtKbnCustomer.Name) Then
                                Call S_SetFormAfterKokyakuKbn(0)
                            Else
                                Call S_SetFormAfterKokyakuKbn(1)
                            End If

                        End If

                    Case CmbSaledKbn.Name,
                         CmbRikuunKyokuBoushtNotes6.Name

                    Case CmbKakuninMethod1.Name

                End Select

            Case "TextBox"
                ObjCtl = CType(sender, System.Windows.Forms.TextBox)
                Select Case CType(sender, System.Windows.Forms.TextBox).Name

                    ' The date text is replaced with the result of P_DateFormat2 using option 2,
                    ' so whatever form the user typed is stored in that function's output form.
                    Case txtBoughtDate.Name,
                         txtSaledDate.Name
                        CType(ObjCtl, System.Windows.Forms.TextBox).Text = P_DateFormat2(CType(sender, System.Windows.Forms.TextBox).Text.ToString, 2)

                    Case txtBoughtPrice.Name,
                         txtSaledPrice.Name
                        ' A space is added and then trimmed off, so this tests the trimmed text.
                        ' An empty or non-numeric price fails, and the field is then set to "0".
                        If (IsNumeric(Trim(CType(ObjCtl, System.Windows.Forms.TextBox).Text + Space(1))) = True) Then
                            '0捨男と値設定制御
                            CType(ObjCtl, System.Windows.Forms.TextBox).Text = Trim(CType(ObjCtl, System.Windows.Forms.TextBox).Text)
                            CType(ObjCtl, System.Windows.Forms.TextBox).Text = P_NumFormatVB(CType(ObjCtl, System.Windows.Forms.TextBox).Text.ToString, "#,##0")

                        Else
                            ' A price field is never left blank: invalid input becomes "0", while
                            ' the count fields below become empty instead.
                            CType(ObjCtl, System.Windows.Forms.TextBox).Text = "0"
                        End If

                    Case txtSuryo.Name,
                          txtSokoKyoriBoushtNotes5.Name,
                          txtNenshiki_KatashikiEEBoushtNotes4.Name,
                          txtNumber1BoushtNotes8.Name,
                          txtNumber2BoushtNotes9.Name,
                          txtBoughtAge.Name
                        ' Count-type fields use the same numeric test as prices. Valid text is
                        ' trimmed, and only txtSokoKyoriBoushtNotes5 is reformatted after that.
                        If (IsNumeric(Trim(CType(ObjCtl, System.Windows.Forms.TextBox).Text + Space(1))) = True) Then
                            '0捨男と値設定制御
                            CType(ObjCtl, System.Windows.Forms.TextBox).Text = Trim(CType(ObjCtl, System.Windows.Forms.TextBox).Text)

                            Select Case CType(sender, System.Windows.Forms.TextBox).Name
                                Case txtSokoKyoriBoushtNotes5.Name
                                    ' The "#,###" pattern groups thousands (12345 gives 12,345)
                                    ' but, unlike "#,##0" used for prices, prints nothing for a
                                    ' zero value.
                                    CType(ObjCtl, System.Windows.Forms.TextBox).Text = P_NumFormatVB(CType(ObjCtl, System.Windows.Forms.TextBox).Text.ToString, "#,###")
                            End Select

                        Else
                            ' Non-numeric input, including spaces only, clears the field rather
                            ' than keeping the bad text.
                            CType(ObjCtl, System.Windows.Forms.TextBox).Text = ""
                        End If

                    ' Each postal-code field passes its own name to S_PostNoEntryAfterProc, so one
                    ' routine can serve the bought and sold sides.
                    Case txtBoughtPostNo.Name
                        Call S_PostNoEntryAfterProc(txtBoughtPostNo.Name.ToString)

                    Case txtSaledPostNo.Name
                        Call S_PostNoEntryAfterProc(txtSaledPostNo.Name.ToString)

                    Case txtNumberKigoBoushtNotes7.Name,
                         txtNumber2BoushtNotes9.Name,
                         txtNenshiki_KatashikiEEBoushtNotes4.Name,
                         txtCarShameiBoughtName1.Name,
                         txtKatashikiBoughtName4.Name,
                         txtShadaiBangoBoushtNotes1.Name

                End Select


        End Select

    End Sub

    ''' <summary>
    ''' Handles every maintenance menu item in one place; each branch runs P_GlobalMenuControlStart,
    ''' and only some branches refresh form data when it returns True.
    ''' </summary>
    Private Sub TSM__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSM_21RinkuunMnt.Click, TSM_22HensokukiMnt.Click, TSM_23SobihinMnt.Click, TSM_24HaikiryoUnitMnt.Click, TSM_25CarNameMnt.Click, TSM_26CustomerMnt.Click, mSetEtcCustomerCarMente.Click, mSetEtcShireCarMente.Click, mSetEtcKbtUkeKbn.Click, mSetEtcKbtKakunin.Click, mSetEtcKbtDasKbn.Click
        'MenuItemクリック時処理
        '***************************************************************
        '   処理概要    : 候補メニューを選択した時の処理
        '   制約        :
        '   備考        :
        '***************************************************************
        '変数定義
        Dim strParamToMenu As String

        strParamToMenu = PubStr_ProductID & Chr(9)
        strParamToMenu = strParamToMenu & ComMjVariable.PubStr_UserName1 & Chr(9)
        strParamToMenu = strParamToMenu & ComMjVariable.PubStr_UserName2 & Chr(9)
        strParamToMenu = strParamToMenu & ComMjVariable.PubStr_PostNo & Chr(9)
        strParamToMenu = strParamToMenu & ComMjVariable.PubStr_Pref & Chr(9)
        strParamToMenu = strParamToMenu & ComMjVariable.PubStr_City & Chr(9)
        strParamToMenu = strParamToMenu & ComMjVariable.PubBlnDemo & Chr(9)
        strParamToMenu = strParamToMenu & PubStrUserId & Chr(9)
        strParamToMenu = strParamToMenu & PubStrDataPath & ""
        '使用期限開始日(未定義の場合、現在日付を設定)
        If ComMjVariable.PubStrLimitMaxDate Is Nothing Then
            ' When no limit date is set, the current date from P_GetDayOfNow(0) is used. The
            ' Nothing check comes first so P_IsDate below never receives Nothing.
            ComMjVariable.PubStrLimitMaxDate = P_GetDayOfNow(0)
        End If
        '日付でない場合、エラーとする
        If P_IsDate(ComMjVariable.PubStrLimitMaxDate) = False Then
            ' A value that is present but not a valid date is also replaced with the current date,
            ' so later code can rely on PubStrLimitMaxDate being a date.
            ComMjVariable.PubStrLimitMaxDate = P_GetDayOfNow(0)
        End If

        Dim strItem As String
        ' The sender is cast to ToolStripMenuItem, so this handler must only be attached to menu
        ' items; any other sender would throw here.
        Select Case CType(sender, System.Windows.Forms.ToolStripMenuItem).Name
            Case TSM_21RinkuunMnt.Name '//[陸運局マスタ]
                If P_GlobalMenuControlStart(sender.name, Me) = True Then
                    ' The current combo text is saved before the list is rebuilt, because
                    ' reloading the items would otherwise lose what the user had entered or
                    ' selected.
                    strItem = CmbRikuunKyokuBoushtNotes6.Text & ""
                    Dim rtnCa12HaikiTani As String = P_GetTextFrmComboBox(strItem)

                    ' The data database is closed and then reopened so the reload below reads any
                    ' changes made on the maintenance screen.
                    Call S_JetMdbCloseDataMdb()
                    ' If the reopen fails, the user is told that processing stops and the entry
                    ' form closes instead of staying with a database it cannot read.
                    If Not P_JetMdbOpenDataMDB() Then
                        strItem = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                        Call S_MsgBox(strItem, "S", 1)
                        Me.Close()
                    Else
                        ' Rebuilds the combo's items from the car master table with the given
                        ' table and column arguments, keeping the DropDown style so typed text is
                        ' still allowed.
                        Call S_SetComboBox_TblMfCarEtc(CmbRikuunKyokuBoushtNotes6, 8, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDown)
                        ' Puts the saved value back into the rebuilt combo; concatenating "" turns
                        ' Nothing into an empty string.
                        CmbRikuunKyokuBoushtNotes6.Text = rtnCa12HaikiTani & ""
                    End If
                End If

            Case TSM_22HensokukiMnt.Name '//[変速機名マスタ]
                ' For these maintenance items nothing on the form is refreshed after the screen
                ' returns, so edits there appear only when the related lists are next loaded.
                If P_GlobalMenuControlStart(sender.name, Me) = True Then
                End If

            Case TSM_23SobihinMnt.Name '//[装備品マスタ]
                If P_GlobalMenuControlStart(sender.name, Me) = True Then
                End If

            Case TSM_24HaikiryoUnitMnt.Name '//[排気量ユニットマスタ]
                If P_GlobalMenuControlStart(sender.name, Me) = True Then
                    '[排気量ユニット]はコンボボックスに無いため、コンボボックスマスタのコードも無い
                End If


            Case TSM_25CarNameMnt.Name '//[車名マスタ]
                If P_GlobalMenuControlStart(sender.name, Me) = True Then
                End If

            Case TSM_26CustomerMnt.Name '//[得意先]
                If P_GlobalMenuControlStart(sender.name, Me) = True Then
                End If

            Case mSetEtcCustomerCarMente.Name '//[買得先]
                If P_GlobalMenuControlStart(sender.name, Me) = True Then
                End If

            Case mSetEtcShireCarMente.Name '//[仕入先]
                If P_GlobalMenuControlStart(sender.name, Me) = True Then
                End If

            Case mSetEtcKbtDasKbn.Name '//[陳列品処理区分]
                '//帳票オプション処理
                If P_GlobalMenuControlStart("mSetEtcKbtDasKbn", Me) = True Then
                    ' The three option-list items pass a literal name equal to their own Name and,
                    ' on success, call S_SettingComboList to reload the combo lists.
                    S_SettingComboList()
                End If


            Case mSetEtcKbtKakunin.Name '//[確認方法]
                '//帳票オプション処理
                If P_GlobalMenuControlStart("mSetEtcKbtKakunin", Me) = True Then
                    S_SettingComboList()
                End If

            Case mSetEtcKbtUkeKbn.Name '//[車両仕入区分]
                '//帳票オプション処理
                If P_GlobalMenuControlStart("mSetEtcKbtUkeKbn", Me) = True Then
                    S_SettingComboList()
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Choosing a bought-side customer category refreshes the form at once in modes 2 and 3; the
    ''' leave handler repeats the same call when focus moves away.
    ''' </summary>
    Private Sub CmbBoughtKbnCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBoughtKbnCustomer.SelectedIndexChanged
        If (ObjIntJobMode = 2) Or (ObjIntJobMode = 3) Then
            'customerKbn 購入、売却区分選択時の処理
            Call S_SetFormAfterKokyakuKbn(0)
        End If
    End Sub

    ''' <summary>
    ''' The sold-side version passes 1, under the same mode 2 and 3 condition as the bought side.
    ''' </summary>
    Private Sub CmbSaledKbnCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSaledKbnCustomer.SelectedIndexChanged
        If (ObjIntJobMode = 2) Or (ObjIntJobMode = 3) Then
            'customerKbn 購入、売却区分選択時の処理
            Call S_SetFormAfterKokyakuKbn(1)
        End If
    End Sub

End Class
