' Event handlers for the detail form's buttons and input fields. The function-key buttons route
' through CmdFkey_Click: F5 and F6 reuse CmdCust_Click to start a lookup through S_SetCustomer for
' the header or the focused row, and F9 and F12 close the form after setting ObjBlnNeedUpdate
' according to PubIntEntryMode. The ten row delete buttons reset one row's controls through the
' row arrays, but only in entry modes 2 and 3. The picture buttons pass values to and from the
' modal ComFrmPicSelect dialog through the shared PubStrCtrl00x, PubBlnCtrl001 and PubIntCtrl001
' variables, and then hand the result to S_PicControlChange. The remaining handlers set IME modes
' on focus, select all text on entry and make Enter move focus to the next control.
Option Strict Off
Option Explicit On

Imports CP8DB009.ComClass
Imports CP8DB009.ComMjPrm
Imports CP8DB009.ComMjSysInfo
Imports CP8DB009.ComFncShiire
Imports CP8DB009.ComFncUriage
Imports CP8DB009.ComMjVariable
Imports CP8DB009.ComMjFunction
Imports CP8DB009.ComFarPoint
Imports CP8DB009.ComMjMsgBox
Imports CP8DB009.ComMjConst
Imports CP8DB009.ComMjAppInfo
Imports CP8DB009.ComMjMenuCtrl
Imports CP8DB009.MjMyPrj
Partial Public Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------
    '   ファンクションキー押下時処理
    '
    '   Arguments:sender 
    '             e
    '   Returns:  
    '------------------------------------------------------------------------------------------------------
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                 CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, _
                 CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, _
                 CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click      'Fkeyクリックイベント

        ' Every control wired to this handler is a Button, so the cast cannot fail for the current
        ' wiring; all later decisions compare the button's Name with the known key names.
        With CType(sender, Button)
            ' Appending a space before Trim makes a Nothing caption become a string, so a blank
            ' caption, a disabled key and a hidden key are all treated as an unusable key.
            If Trim(.Text & Space(1)) = "" Or Not .Enabled Or Not .Visible Then             ' ボタンが使用不可 又は不可視の場合
                ' F10 is the only key that still acts when unusable: it sends an ESC keystroke to
                ' the form, so F10 behaves the same whether or not its button is available.
                If .Name = CmdFkey10.Name Then                                              ' 終了ボタンの場合
                    ' Any failure raised by SendKeys is ignored, and normal error handling is
                    ' restored right after the one call.
                    On Error Resume Next
                    SendKeys.Send("{ESC}")                                                  ' ＥＳＣキーを押したことにする
                    On Error GoTo 0
                End If
            Else                                                                            ' ボタンが使用可能な場合
                ' Only F1, F5, F6, F9, F10 and F12 have cases here; a click on any other usable
                ' key falls through and does nothing.
                Select Case .Name
                    Case CmdFkey1.Name                                                      'Ｆ１押下時処理
                        ' Whether the menu call returns True or False, nothing more runs after
                        ' this point, so the Exit Sub only ends the handler early.
                        If (P_GlobalMenuControlStart("hRecycle", Me)) = True Then           ' リサイクル画面呼び出し
                            Exit Sub
                        End If
                    Case CmdFkey5.Name
                        ' F5 acts like a click on CmdCust00, which CmdCust_Click maps to
                        ' S_SetCustomer(100), not to a row index.
                        CmdCust_Click(CmdCust00, e)
                        Exit Sub
                    Case CmdFkey6.Name
                        ' The focused control decides which of the ten other-purchase rows F6 acts
                        ' on. Each row group holds its date, lookup button, content combo, money,
                        ' tax combo and delete button; the delete buttons are numbered from 1
                        ' while the rows are numbered from 0. For example, focus in
                        ' txtTaShireMoney3 leads to CmdCustT3 and then to S_SetCustomer(3). If
                        ' focus is outside all rows, F6 does nothing.
                        Select Case Me.ActiveControl.Name.ToString                          ' アクティブコントロールの行を判定
                            Case txtTaShireDate0.Name.ToString, CmdCustT0.Name.ToString, CmbTaShireNaiyo0.Name.ToString, _
                                 txtTaShireMoney0.Name.ToString, CmbTaShireTaxKbn0.Name.ToString, CmdDel01.Name.ToString
                                ' The row's lookup button is passed as sender so CmdCust_Click can
                                ' map it to the row index.
                                CmdCust_Click(CmdCustT0, e)
                                Exit Sub
                            Case txtTaShireDate1.Name.ToString, CmdCustT1.Name.ToString, CmbTaShireNaiyo1.Name.ToString, _
                                 txtTaShireMoney1.Name.ToString, CmbTaShireTaxKbn1.Name.ToString, CmdDel02.Name.ToString
                                CmdCust_Click(CmdCustT1, e)
                                Exit Sub
                            Case txtTaShireDate2.Name.ToString, CmdCustT2.Name.ToString, CmbTaShireNaiyo2.Name.ToString, _
                                 txtTaShireMoney2.Name.ToString, CmbTaShireTaxKbn2.Name.ToString, CmdDel03.Name.ToString
                                CmdCust_Click(CmdCustT2, e)
                                Exit Sub
                            Case txtTaShireDate3.Name.ToString, CmdCustT3.Name.ToString, CmbTaShireNaiyo3.Name.ToString, _
                                 txtTaShireMoney3.Name.ToString, CmbTaShireTaxKbn3.Name.ToString, CmdDel04.Name.ToString
                                CmdCust_Click(CmdCustT3, e)
                                Exit Sub
                            Case txtTaShireDate4.Name.ToString, CmdCustT4.Name.ToString, CmbTaShireNaiyo4.Name.ToString, _
                                 txtTaShireMoney4.Name.ToString, CmbTaShireTaxKbn4.Name.ToString, CmdDel05.Name.ToString
                                CmdCust_Click(CmdCustT4, e)
                                Exit Sub
                            Case txtTaShireDate5.Name.ToString, CmdCustT5.Name.ToString, CmbTaShireNaiyo5.Name.ToString, _
                                 txtTaShireMoney5.Name.ToString, CmbTaShireTaxKbn5.Name.ToString, CmdDel06.Name.ToString
                                CmdCust_Click(CmdCustT5, e)
                                Exit Sub
                            Case txtTaShireDate6.Name.ToString, CmdCustT6.Name.ToString, CmbTaShireNaiyo6.Name.ToString, _
                                 txtTaShireMoney6.Name.ToString, CmbTaShireTaxKbn6.Name.ToString, CmdDel07.Name.ToString
                                CmdCust_Click(CmdCustT6, e)
                                Exit Sub
                            Case txtTaShireDate7.Name.ToString, CmdCustT7.Name.ToString, CmbTaShireNaiyo7.Name.ToString, _
                                 txtTaShireMoney7.Name.ToString, CmbTaShireTaxKbn7.Name.ToString, CmdDel08.Name.ToString
                                CmdCust_Click(CmdCustT7, e)
                                Exit Sub
                            Case txtTaShireDate8.Name.ToString, CmdCustT8.Name.ToString, CmbTaShireNaiyo8.Name.ToString, _
                                 txtTaShireMoney8.Name.ToString, CmbTaShireTaxKbn8.Name.ToString, CmdDel09.Name.ToString
                                CmdCust_Click(CmdCustT8, e)
                                Exit Sub
                            Case txtTaShireDate9.Name.ToString, CmdCustT9.Name.ToString, CmbTaShireNaiyo9.Name.ToString, _
                                 txtTaShireMoney9.Name.ToString, CmbTaShireTaxKbn9.Name.ToString, CmdDel10.Name.ToString
                                ' The last row needs no Exit Sub because the Select ends right
                                ' after it.
                                CmdCust_Click(CmdCustT9, e)
                        End Select

                    Case CmdFkey9.Name
                        ' In modes 2 and 3, which the delete handler treats as registration and
                        ' update, F9 asks before closing. In every other mode it closes with no
                        ' prompt.
                        If (PubIntEntryMode = 2) Or (PubIntEntryMode = 3) Then
                            ' A False reply keeps the form open with the entered values untouched
                            ' and ObjBlnNeedUpdate unchanged.
                            If P_MsgYorN("入力値を反映せずに前画面に戻ってよろしいですか？", 1, 1) = False Then
                                Exit Sub
                            Else
                                ' Clearing the flag before Me.Close tells the closing logic that
                                ' the entered values are not to be kept.
                                ObjBlnNeedUpdate = False                                    ' データ更新フラグ更新
                            End If
                        Else
                            ObjBlnNeedUpdate = False
                        End If

                        ' Me.Close runs after both branches that clear the flag; only a declined
                        ' prompt skips it.
                        Me.Close()
                    Case CmdFkey10.Name                                                     'Ｆ１０押下時処理
                        ' This inner check always holds inside this case, so a usable F10 sends
                        ' ESC just as the unusable path does.
                        If .Name = CmdFkey10.Name Then
                            On Error Resume Next
                            SendKeys.Send("{ESC}")
                            On Error GoTo 0
                        End If
                    ' F12 closes the form without a prompt in every mode.
                    Case CmdFkey12.Name
                        ' In modes 2 and 3, F12 leaves ObjBlnNeedUpdate as it is, unlike F9, so
                        ' the closing logic sees whatever the flag currently holds.
                        If (PubIntEntryMode = 2) Or (PubIntEntryMode = 3) Then

                        Else
                            ' Outside modes 2 and 3, the flag is cleared the same way F9 clears
                            ' it.
                            ObjBlnNeedUpdate = False                                        ' データ更新フラグを更新しない
                        End If

                        Me.Close()
                End Select
            End If
        End With
    End Sub

    '------------------------------------------------------------------------------------------------------
    '   顧客ボタンクリック処理
    '
    '   Arguments:sender 
    '             e
    '   Returns:  
    '------------------------------------------------------------------------------------------------------
    Private Sub CmdCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                 CmdCustT0.Click, CmdCustT1.Click, CmdCustT2.Click, CmdCustT3.Click, _
                 CmdCustT4.Click, CmdCustT5.Click, CmdCustT6.Click, CmdCustT7.Click, _
                 CmdCustT8.Click, CmdCustT9.Click, CmdCust00.Click                          '他車輸入の顧客ボタンクリック処理

        ' Called both by the lookup buttons themselves and by F5 and F6, which pass a chosen
        ' button as sender.
        With CType(sender, Button)
            ' CmdCustT0 to CmdCustT9 map directly to row indexes 0 to 9. The header button
            ' CmdCust00 passes 100 instead, which is outside the row range. A sender that matches
            ' no case does nothing.
            Select Case .Name                                                               ' 顧客リストボックス表示処理
                Case CmdCustT0.Name
                    Call S_SetCustomer(0)
                Case CmdCustT1.Name
                    Call S_SetCustomer(1)
                Case CmdCustT2.Name
                    Call S_SetCustomer(2)
                Case CmdCustT3.Name
                    Call S_SetCustomer(3)
                Case CmdCustT4.Name
                    Call S_SetCustomer(4)
                Case CmdCustT5.Name
                    Call S_SetCustomer(5)
                Case CmdCustT6.Name
                    Call S_SetCustomer(6)
                Case CmdCustT7.Name
                    Call S_SetCustomer(7)
                Case CmdCustT8.Name
                    Call S_SetCustomer(8)
                Case CmdCustT9.Name
                    Call S_SetCustomer(9)
                Case CmdCust00.Name
                    Call S_SetCustomer(100)
            End Select
        End With

    End Sub

    '------------------------------------------------------------------------------------------------------
    '   削除ボタンクリック処理
    '
    '   Arguments:sender 
    '             e
    '   Returns:  
    '------------------------------------------------------------------------------------------------------
    Private Sub CmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                 CmdDel01.Click, CmdDel02.Click, CmdDel03.Click, CmdDel04.Click, CmdDel05.Click, _
                 CmdDel06.Click, CmdDel07.Click, CmdDel08.Click, CmdDel09.Click, CmdDel10.Click     ' 削除ボタンクリック処理

        '登録・更新時のみ有効
        If Not (PubIntEntryMode = 2) And Not (PubIntEntryMode = 3) Then
            ' Outside modes 2 and 3, a click on a delete button leaves the row unchanged.
            Exit Sub
        End If

        ' intIndex starts at 0 if no case matches, but every button wired to this handler has a
        ' case.
        Dim intIndex As Integer                                                             ' 対象行位置

        With CType(sender, Button)
            ' The delete buttons are numbered from 1 while the row arrays are numbered from 0; for
            ' example, CmdDel05 clears row 4.
            Select Case .Name
                Case CmdDel01.Name
                    intIndex = 0
                Case CmdDel02.Name
                    intIndex = 1
                Case CmdDel03.Name
                    intIndex = 2
                Case CmdDel04.Name
                    intIndex = 3
                Case CmdDel05.Name
                    intIndex = 4
                Case CmdDel06.Name
                    intIndex = 5
                Case CmdDel07.Name
                    intIndex = 6
                Case CmdDel08.Name
                    intIndex = 7
                Case CmdDel09.Name
                    intIndex = 8
                Case CmdDel10.Name
                    intIndex = 9
            End Select

            ' The row is reset to its empty state, with a blank date, supplier code "0", a blank
            ' name and content, and money "0". The six arrays are indexed by the same row number,
            ' so the index must stay within 0 to 9.
            ObjtxtTaShireDate(intIndex).Text = ""
            ObjlblTaShiresakiCd(intIndex).Text = "0"
            ObjlblTaShiresakiName(intIndex).Text = ""
            ObjCmbTaShireNaiyo(intIndex).Text = ""
            ObjtxtTaShireMoney(intIndex).Text = "0"
            ' The tax combo goes back to its second item, SelectedIndex 1, rather than being
            ' cleared, so the list must hold at least two items or setting it throws.
            ObjCmbTaShireTaxKbn(intIndex).SelectedIndex = 1
        End With

    End Sub
    '------------------------------------------------------------------------------------------------------
    '   PICファンクションクリック処理
    '
    '   Arguments:sender 
    '             e
    '   Returns:  
    '------------------------------------------------------------------------------------------------------
    Private Sub BtnPic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                     BtnPic1.Click, BtnPic2.Click, BtnPic3.Click, BtnPic4.Click, BtnPic5.Click  'PICボタンクリック処理


        ' Holds the 0-based picture slot that all the Obj picture arrays below are indexed by.
        Dim index As Integer

        With CType(sender, Button)                                                          ' PICの番号をセット


            ' BtnPic1 to BtnPic5 map to slots 0 to 4; for example, BtnPic3 works on slot 2.
            Select Case .Name
                Case BtnPic1.Name
                    index = 0
                Case BtnPic2.Name
                    index = 1
                Case BtnPic3.Name
                    index = 2
                Case BtnPic4.Name
                    index = 3
                Case BtnPic5.Name
                    index = 4
            End Select

        End With

        ' ObjBlnNeedUpdate False is treated as view mode. In that mode an empty slot ends here
        ' with a message; in edit mode the dialog opens even for an empty slot so that an image
        ' can be chosen.
        If Not ObjBlnNeedUpdate Then                                                         ' 照会モードの場合
            If ObjLblPic(index).Visible = True Then                                         ' 照会モードでPICがない場合
                Call S_MsgBox("設定済の画像はありません。", "S", 1)
                Exit Sub                                                                    ' PIC設定処理終了
            End If
        End If

        ' The picture dialog takes its input from shared public variables: the current directory
        ' and file name, the title, the editable flag, the result code and PubStrCtrl004. All of
        ' them must be set before ShowDialog, and they are read back only after it returns.
        PubStrCtrl001 = ObjStrPicDir(index)                                                 ' ＰＩＣディレクトリバッファにセット
        PubStrCtrl002 = ObjStrPicFileName(index)                                            ' ＰＩＣファイル名バッファにセット
        If Not ObjBlnNeedUpdate Then                                                         ' 照会モードの場合
            ' The title carries the 1-based image number, so BtnPic1 shows "(顧客車両画像(1)照会)". PubBlnCtrl001
            ' False opens the dialog for viewing only.
            PubStrCtrl003 = "(顧客車両画像(" & (index + 1) & ")照会)"                         ' タイトルに画像１（照会時）など表示
            PubBlnCtrl001 = False                                                           ' 照会モードにセット
        Else                                                                                ' 照会モードでない場合
            PubStrCtrl003 = "(顧客車両画像(" & (index + 1) & ")設定)"                         ' タイトルに画像１（設定時）など表示
            PubBlnCtrl001 = True                                                            ' 更新モードにセット
        End If
        ' The result code is reset before every call, so a dialog closed without setting it is
        ' read as a cancel.
        PubIntCtrl001 = 0                                                                   ' 初期化
        PubStrCtrl004 = "C"                                                                 ' 初期化
        ' ShowDialog is modal, so the code below runs only after the dialog has closed and has
        ' written its result into the shared variables.
        ComFrmPicSelect.ShowDialog()                                                        ' PIC選択フォーム表示

        ' The result codes are 0 for cancel, 1 for select, and anything else for delete.
        If PubIntCtrl001 = 0 Then                                                           ' キャンセルボタンが押下された場合
            Exit Sub                                                                        ' PIC設定処理終了
        End If
        If PubIntCtrl001 = 1 Then                                                           ' 選択ボタンが押下された場合
            ' The directory and file name read back from the dialog are joined with no separator
            ' added, so PubStrCtrl001 is used exactly as the dialog leaves it.
            Call S_PicControlChange(2, index, PubStrCtrl001 & PubStrCtrl002)                ' PICの設定
        Else                                                                                ' DELETEボタンが押下された場合
            ' Any result other than 0 or 1 empties the slot with an empty path.
            Call S_PicControlChange(1, index, "")                                           ' PICの削除
        End If

    End Sub

    '------------------------------------------------------------------------------------------------------
    '   文字項目フォーカス取得処理（IME制御用）
    '   呼び先: 
    '   Arguments:sender 
    '             e
    '   Returns:  
    '------------------------------------------------------------------------------------------------------
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            CmbConfirmDoc.GotFocus, CmbTaShireNaiyo0.GotFocus, CmbTaShireNaiyo9.GotFocus, CmbTaShireNaiyo8.GotFocus, _
             CmbTaShireNaiyo7.GotFocus, CmbTaShireNaiyo6.GotFocus, CmbTaShireNaiyo5.GotFocus, CmbTaShireNaiyo4.GotFocus, _
             CmbTaShireNaiyo3.GotFocus, CmbTaShireNaiyo2.GotFocus, CmbTaShireNaiyo1.GotFocus, _
            txtOrderNo.GotFocus, txtDateEstimate.GotFocus, txtDateOrder.GotFocus, _
            txtDateSaled.GotFocus, txtJidoshaShutokuZei.GotFocus, _
             txtSeibiHiyo.GotFocus, txtSalePrice2.GotFocus, _
             txtShireTaxRitsu.GotFocus, txtHontaiShirePrice.GotFocus, _
                  txtSalePrice.GotFocus, txtUnpanHiyo.GotFocus, _
             txtMichokaJidoshaZei.GotFocus, txtRecycleDepoMoney.GotFocus, txtHokenRyo.GotFocus, _
             txtRakusatsuRyo.GotFocus, txtSecretNotes.GotFocus, txtTaShireMoney1.GotFocus, _
             txtTaShireMoney2.GotFocus, txtTaShireMoney3.GotFocus, txtTaShireMoney4.GotFocus, _
             txtTaShireMoney5.GotFocus, txtTaShireMoney6.GotFocus, txtTaShireMoney7.GotFocus, _
             txtTaShireMoney8.GotFocus, txtTaShireMoney9.GotFocus, txtTaShireMoney0.GotFocus, _
             txtTaShireDate5.GotFocus, txtTaShireDate6.GotFocus, txtTaShireDate7.GotFocus, _
             txtTaShireDate8.GotFocus, txtTaShireDate9.GotFocus, txtTaShireDate0.GotFocus, _
             txtTaShireDate1.GotFocus, txtTaShireDate2.GotFocus, txtTaShireDate3.GotFocus, _
             txtTaShireDate4.GotFocus, txtSokoKyoriShiire.GotFocus

        ' With Option Strict Off, sender is assigned to these typed variables without an explicit
        ' cast.
        Dim cmbImeControl As ComboBox                                                       ' handleするコントロールがComboBoxの場合
        Dim txtImeControl As TextBox                                                        ' handleするコントロールがTextBoxの場合

        ' The branch depends on the exact runtime type name, so a control whose type is a subclass
        ' with another name falls to Case Else and keeps its current IME mode.
        Select Case sender.GetType.Name                                                     ' 条件分岐

            Case "ComboBox"                                                                 ' コントロールの型がComboBoxの場合
                cmbImeControl = sender

                With CType(sender, ComboBox)                                                ' コントロール単位の条件分岐
                    Select Case .Name
                        ' Every combo wired to this handler appears in this list, so the Case Else
                        ' below sets Off only for a combo that is wired later without being added
                        ' here.
                        Case CmbTaShireNaiyo0.Name, CmbTaShireNaiyo1.Name, CmbTaShireNaiyo2.Name, CmbTaShireNaiyo3.Name, _
                        CmbTaShireNaiyo4.Name, CmbTaShireNaiyo5.Name, CmbTaShireNaiyo6.Name, CmbTaShireNaiyo7.Name, _
                        CmbTaShireNaiyo8.Name, CmbTaShireNaiyo9.Name, CmbConfirmDoc.Name
                            ' The content combos and the document combo take Japanese text, so
                            ' they switch the IME to Hiragana input on focus.
                            cmbImeControl.ImeMode = Windows.Forms.ImeMode.Hiragana
                        Case Else
                            cmbImeControl.ImeMode = Windows.Forms.ImeMode.Off
                    End Select
                End With

            Case "TextBox"                                                                  ' コントロールの型がTextBoxの場合
                txtImeControl = sender

                With CType(sender, TextBox)                                                 ' コントロール単位の条件分岐
                    Select Case .Name
                        ' Numeric, date and order-number fields use Disable, which, unlike Off,
                        ' stops the user from turning the IME on from the keyboard, so only direct
                        ' single-byte input reaches these fields.
                        Case txtSokoKyoriShiire.Name, txtHontaiShirePrice.Name, txtUnpanHiyo.Name, txtRakusatsuRyo.Name, _
                             txtMichokaJidoshaZei.Name, txtHokenRyo.Name, txtRecycleDepoMoney.Name, txtSalePrice.Name, _
                             txtSalePrice2.Name, txtJidoshaShutokuZei.Name, txtSeibiHiyo.Name, _
                             txtTaShireMoney0.Name, txtTaShireMoney1.Name, txtTaShireMoney2.Name, txtTaShireMoney3.Name, txtTaShireMoney4.Name, _
                             txtTaShireMoney5.Name, txtTaShireMoney6.Name, txtTaShireMoney7.Name, txtTaShireMoney8.Name, txtTaShireMoney9.Name, _
                             txtHoshoMonths.Name, txtHoshoKyori.Name, txtDateEstimate.Name, txtDateOrder.Name, txtDateSaled.Name, txtOrderNo.Name
                            txtImeControl.ImeMode = Windows.Forms.ImeMode.Disable
                        ' The tax rate field gets the same Disable mode as the group above; it
                        ' only has a case of its own.
                        Case txtShireTaxRitsu.Name
                            txtImeControl.ImeMode = Windows.Forms.ImeMode.Disable
                        ' The ten row date fields also get Disable, giving the same result as the
                        ' first group.
                        Case txtTaShireDate0.Name, txtTaShireDate1.Name, txtTaShireDate2.Name, txtTaShireDate3.Name, txtTaShireDate4.Name, txtTaShireDate5.Name, txtTaShireDate6.Name, txtTaShireDate7.Name, txtTaShireDate8.Name, txtTaShireDate9.Name
                            txtImeControl.ImeMode = Windows.Forms.ImeMode.Disable

                        ' txtSecretNotes is the only text box here that switches to Hiragana,
                        ' because it holds free Japanese text.
                        Case txtSecretNotes.Name
                            txtImeControl.ImeMode = Windows.Forms.ImeMode.Hiragana
                        ' Off turns the IME off on focus but still lets the user switch it back
                        ' on, which Disable does not.
                        Case Else
                            txtImeControl.ImeMode = Windows.Forms.ImeMode.Off
                    End Select
                End With

            ' Controls that are neither a ComboBox nor a TextBox are left with their IME mode
            ' unchanged.
            Case Else
        End Select

    End Sub

    '------------------------------------------------------------------------------------------------------
    '   項目フォーカス取得処理（全選択）
    '
    '   Arguments:sender 
    '             e
    '   Returns:  
    '------------------------------------------------------------------------------------------------------
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
             txtHoshoMonths.Enter, txtHoshoKyori.Enter, CmbConfirmDoc.Enter, CmbTaShireNaiyo1.Enter, CmbTaShireNaiyo2.Enter, CmbTaShireNaiyo3.Enter, _
             CmbTaShireNaiyo4.Enter, CmbTaShireNaiyo5.Enter, CmbTaShireNaiyo6.Enter, CmbTaShireNaiyo7.Enter, _
            CmbTaShireNaiyo8.Enter, CmbTaShireNaiyo9.Enter, CmbTaShireNaiyo0.Enter, _
            txtTaShireDate1.Enter, txtTaShireDate2.Enter, txtTaShireDate3.Enter, txtTaShireDate4.Enter, txtTaShireDate5.Enter, txtTaShireDate6.Enter, txtTaShireDate7.Enter, _
             txtTaShireDate8.Enter, txtTaShireDate9.Enter, txtTaShireDate0.Enter, txtSokoKyoriShiire.Enter, txtOrderNo.Enter, txtDateEstimate.Enter, _
             txtDateOrder.Enter, txtDateSaled.Enter, txtJidoshaShutokuZei.Enter, txtSeibiHiyo.Enter, _
                  txtSalePrice2.Enter, txtShireTaxRitsu.Enter, txtHontaiShirePrice.Enter, _
                  txtSalePrice.Enter, txtUnpanHiyo.Enter, txtMichokaJidoshaZei.Enter, txtRecycleDepoMoney.Enter, txtHokenRyo.Enter, _
                  txtRakusatsuRyo.Enter, txtSecretNotes.Enter, txtTaShireMoney1.Enter, txtTaShireMoney2.Enter, txtTaShireMoney3.Enter, txtTaShireMoney4.Enter, txtTaShireMoney5.Enter, _
                  txtTaShireMoney6.Enter, txtTaShireMoney7.Enter, txtTaShireMoney8.Enter, txtTaShireMoney9.Enter, txtTaShireMoney0.Enter

        ' Each field selects all of its contents on entry, so the first keystroke replaces the old
        ' value instead of being added to it.
        Dim cmbSelectAll As ComboBox                                                        ' handleするコントロールがComboBoxの場合
        Dim txtSelectAll As TextBox                                                         ' handleするコントロールがTextBoxの場合

        ' As in the IME handler, the exact runtime type name decides the branch, and other types
        ' are ignored.
        Select Case sender.GetType.Name                                                     ' 条件分岐
            Case "ComboBox"                                                                 ' コントロールの型がComboBoxの場合
                cmbSelectAll = sender
                cmbSelectAll.SelectAll()
            Case "TextBox"                                                                  ' コントロールの型がTextBoxの場合
                txtSelectAll = sender
                txtSelectAll.SelectAll()
            Case Else
        End Select

    End Sub

    '------------------------------------------------------------------------------------------------------
    '   Enterキー押下時に次のコントロールにフォーカスを移す処理
    '
    '   Arguments:sender 
    '             e
    '   Returns:  
    '------------------------------------------------------------------------------------------------------
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        CmbTaShireTaxKbn5.KeyPress, CmbTaShireTaxKbn4.KeyPress, CmbTaShireTaxKbn3.KeyPress, CmbTaShireTaxKbn2.KeyPress, CmbTaShireTaxKbn1.KeyPress, CmbTaShireTaxKbn0.KeyPress, CmbTaShireTaxKbn9.KeyPress, CmbTaShireTaxKbn8.KeyPress, CmbTaShireTaxKbn7.KeyPress, CmbTaShireTaxKbn6.KeyPress, _
        CmbCarPrice.KeyPress, CmbShiyoKbn.KeyPress, _
        CmbHoshoKbn.KeyPress, CmbUnpanHiyoTaxKbn.KeyPress, CmbRakusatsuRyoTaxKbn.KeyPress, CmbHontaiPriceTaxKbn.KeyPress, CmbShireKbn.KeyPress, txtOrderNo.KeyPress, txtDateEstimate.KeyPress, _
        txtDateOrder.KeyPress, txtDateSaled.KeyPress, txtJidoshaShutokuZei.KeyPress, txtSeibiHiyo.KeyPress, _
        txtSalePrice2.KeyPress, txtShireTaxRitsu.KeyPress, txtHontaiShirePrice.KeyPress, CmbConfirmDoc.KeyPress, _
        txtSalePrice.KeyPress, txtUnpanHiyo.KeyPress, txtMichokaJidoshaZei.KeyPress, _
        txtRecycleDepoMoney.KeyPress, txtHokenRyo.KeyPress, txtRakusatsuRyo.KeyPress, CmbStaffName.KeyPress, txtSecretNotes.KeyPress, _
        CmbTaShireNaiyo1.KeyPress, CmbTaShireNaiyo2.KeyPress, CmbTaShireNaiyo3.KeyPress, CmbTaShireNaiyo4.KeyPress, _
        CmbTaShireNaiyo5.KeyPress, CmbTaShireNaiyo6.KeyPress, CmbTaShireNaiyo7.KeyPress, CmbTaShireNaiyo8.KeyPress, _
        CmbTaShireNaiyo9.KeyPress, CmbTaShireNaiyo0.KeyPress, _
        CmbTenkenboUmu.KeyPress, CmbShuriRekiUmu.KeyPress, CmbHoshoDocUmu.KeyPress, txtHoshoKyori.KeyPress, txtHoshoMonths.KeyPress, CmbManualUmu.KeyPress, _
        txtSokoKyoriShiire.KeyPress, txtTaShireDate4.KeyPress, txtTaShireDate3.KeyPress, _
             txtTaShireDate2.KeyPress, txtTaShireDate1.KeyPress, txtTaShireDate0.KeyPress, txtTaShireDate9.KeyPress, txtTaShireDate8.KeyPress, txtTaShireDate7.KeyPress, txtTaShireDate6.KeyPress, txtTaShireDate5.KeyPress, _
             txtTaShireMoney9.KeyPress, txtTaShireMoney8.KeyPress, txtTaShireMoney7.KeyPress, txtTaShireMoney6.KeyPress, txtTaShireMoney5.KeyPress, txtTaShireMoney4.KeyPress, _
             txtTaShireMoney3.KeyPress, txtTaShireMoney2.KeyPress, txtTaShireMoney1.KeyPress, txtTaShireMoney0.KeyPress

        ' Enter is caught as a KeyPress character, code 13, so the check applies to text boxes and
        ' combo boxes alike.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then                          ' エンターキー押下時
            ' The arguments mean forward order, tab stops only, nested controls included and
            ' wrap-around on, so Enter on the last tab stop moves focus back to the first.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)            ' 次のコントロールにフォーカスを移す
            ' Marking the key as handled stops the control from also processing the Enter
            ' character itself.
            e.Handled = True
        End If
    End Sub

End Class
