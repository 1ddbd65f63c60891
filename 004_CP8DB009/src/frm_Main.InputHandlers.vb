' Event handlers that speed up keyboard data entry on the form. When one of the listed text boxes
' gains focus, its IME mode is set according to the group its name falls in. On Enter, its whole
' text is selected. Pressing the Enter key in a listed text box or combo box moves focus to the
' next tab stop. A double-click on either of two labels swaps which one is shown, and a helper
' tests whether a string holds only single-byte character codes. The handlers keep no state of
' their own and act only on the controls that raised the event.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves both labels, so double-clicking whichever is showing brings up the other;
    ''' if both start visible, the Else branch runs and leaves only the name label shown.
    ''' </summary>
    Private Sub lblCustomerAdress_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCustomerName.DoubleClick, lblCustomerAdress.DoubleClick
        If lblCustomerAdress.Visible = False Then
            lblCustomerAdress.Visible = True
            lblCustomerName.Visible = False
        Else
            lblCustomerAdress.Visible = False
            lblCustomerName.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' 指定文字列が半角かを返します
    ''' </summary>
    '''<returns>半角かどうか</returns>
    Private Function IsNarrow(ByVal s As String) As Boolean

        '====================================================================================
        'メソッド等機能      : 指定文字列が半角かを返します。
        'メソッド等引数      : String 指定文字列
        'メソッド等戻り値引数: bool 半角かどうか
        '====================================================================================
        Dim ff As Boolean = True '戻り値に使用
        ' Len of an empty string or Nothing is 0, so the loop does not run and the function
        ' returns True for both.
        For i As Integer = 1 To Len(s)
            Dim charCode As Integer = Asc(Mid(s, i, 1))
            ' Asc gives the character's code in the current ANSI code page; under a double-byte
            ' code page a double-byte character yields a code outside 0–255, possibly negative.
            ' For example, "AB1" gives 65, 66 and 49 and stays True.
            If charCode < 0 Or 255 < charCode Then
                ff = False
                Exit For
            End If
        Next i
        ' The first out-of-range character ends the scan early, so the result is True only when
        ' every character passed.
        Return ff
    End Function

    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtJikuJuAtoAto.GotFocus, txtJikuJuAtoMae.GotFocus, txtJikuJuMaeAto.GotFocus, _
    txtJikuJuMaeMae.GotFocus, txtJoshaTeiin1.GotFocus, txtJoshaTeiin2.GotFocus, _
    txtSadaiSekisai1.GotFocus, txtSadaiSekisai2.GotFocus, txtSharyoJuryo.GotFocus, _
    txtSizeHaba.GotFocus, txtSizeNagasa.GotFocus, txtSizeTakasa.GotFocus, _
    txtCarShamei.GotFocus, txtCarShashu.GotFocus, txtGendokiKatashiki.GotFocus, _
    txtKatashiki.GotFocus, txtKatashikiNo.GotFocus, txtNumberKigo.GotFocus, _
    txtRuibetsuNo.GotFocus, txtShadaiBango.GotFocus, txtNumber1.GotFocus, txtNumber2.GotFocus, _
    txtNenshiki_KatashikiEE.GotFocus, txtDateToroku.GotFocus, _
    txtsharyoSojuryo1.GotFocus, txtsharyoSojuryo2.GotFocus, txtColor.GotFocus, _
    txtDateNoki.GotFocus, txtHaikiryo1.GotFocus, txtHaikiryo2.GotFocus, _
    txtOwnerAddress.GotFocus, txtOwnerName.GotFocus, txtOperaterAddress.GotFocus, _
    txtOperaterName.GotFocus, txtShakenYukoKigen.GotFocus, _
    txtSokoKyori.GotFocus, txtSobihin.GotFocus, txtSiyoHonkyoti.GotFocus, txtGradeType.GotFocus, _
    txtDoor.GotFocus, txtNotes.GotFocus

        Dim tbox As TextBox = CType(sender, TextBox)
        Dim ctlName As String = CType(sender, TextBox).Name
        ' The match is by control name, so each box must have a unique Name. A box wired to this
        ' handler but missing from every Case keeps whatever ImeMode it already had.
        Select Case ctlName
            Case txtNumberKigo.Name _
                    , txtCarShamei.Name _
                    , txtCarShashu.Name _
                    , txtOwnerName.Name _
                    , txtOwnerAddress.Name _
                    , txtOperaterName.Name _
                    , txtOperaterAddress.Name _
                    , txtSiyoHonkyoti.Name _
                    , txtNotes.Name _
                    , txtColor.Name _
                    , txtSobihin.Name
                ' Hiragana switches the IME on in hiragana mode, for fields where Japanese text is
                ' expected.
                tbox.ImeMode = Windows.Forms.ImeMode.Hiragana

            Case txtKatashiki.Name _
                    , txtShadaiBango.Name _
                    , txtGendokiKatashiki.Name _
                    , txtGradeType.Name
                ' Off starts these boxes with the IME off but still lets the user turn it on.
                tbox.ImeMode = Windows.Forms.ImeMode.Off

            Case txtKatashikiNo.Name _
                    , txtRuibetsuNo.Name _
                    , txtDateNoki.Name _
                    , txtNumber1.Name _
                    , txtNumber2.Name _
                    , txtDateToroku.Name _
                    , txtNenshiki_KatashikiEE.Name _
                    , txtJoshaTeiin1.Name _
                    , txtJoshaTeiin2.Name _
                    , txtSadaiSekisai1.Name _
                    , txtSadaiSekisai2.Name _
                    , txtSharyoJuryo.Name _
                    , txtsharyoSojuryo1.Name _
                    , txtsharyoSojuryo2.Name _
                    , txtSizeNagasa.Name _
                    , txtSizeHaba.Name _
                    , txtSizeTakasa.Name _
                    , txtHaikiryo1.Name _
                    , txtHaikiryo2.Name _
                    , txtJikuJuMaeMae.Name _
                    , txtJikuJuMaeAto.Name _
                    , txtJikuJuAtoMae.Name _
                    , txtJikuJuAtoAto.Name _
                    , txtShakenYukoKigen.Name _
                    , txtDoor.Name _
                    , txtSokoKyori.Name
                ' Disable stops the user from turning the IME on at all, so these fields take
                ' direct single-byte keystrokes only.
                tbox.ImeMode = Windows.Forms.ImeMode.Disable
        End Select
    End Sub

    'テキストボックスの時SelectAll
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtJoshaTeiin2.Enter, txtJoshaTeiin1.Enter, txtJikuJuMaeMae.Enter, txtJikuJuMaeAto.Enter, _
txtJikuJuAtoMae.Enter, txtJikuJuAtoAto.Enter, _
    txtShadaiBango.Enter, txtSadaiSekisai2.Enter, txtSadaiSekisai1.Enter, txtRuibetsuNo.Enter, _
    txtOwnerAddress.Enter, txtOwnerName.Enter, txtOperaterAddress.Enter, txtOperaterName.Enter, _
    txtSharyoJuryo.Enter, txtSizeNagasa.Enter, txtSizeHaba.Enter, txtSizeTakasa.Enter, _
    txtNumberKigo.Enter, txtNumber1.Enter, txtNumber2.Enter, txtKatashikiNo.Enter, txtKatashiki.Enter, _
    txtNenshiki_KatashikiEE.Enter, txtColor.Enter, txtDateNoki.Enter, _
    txtDateToroku.Enter, txtsharyoSojuryo2.Enter, txtsharyoSojuryo1.Enter, txtNotes.Enter, _
    txtHaikiryo2.Enter, txtHaikiryo1.Enter, txtSobihin.Enter, txtSiyoHonkyoti.Enter, txtSokoKyori.Enter, txtShakenYukoKigen.Enter, _
    txtGradeType.Enter, txtDoor.Enter, txtCarShamei.Enter, txtCarShashu.Enter, _
    txtGendokiKatashiki.Enter

        Dim tbox As TextBox = CType(sender, TextBox)
        ' Selecting everything on Enter means the first key typed replaces the old value instead
        ' of being added to it.
        tbox.SelectAll()
    End Sub

    'Enterキーが押されたらカーソルを進める
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
txtCarShamei.KeyPress, txtJikuJuAtoMae.KeyPress, txtKatashikiNo.KeyPress, txtSizeNagasa.KeyPress,
txtSizeTakasa.KeyPress, txtSizeHaba.KeyPress, txtJikuJuMaeMae.KeyPress, txtJoshaTeiin1.KeyPress,
txtSadaiSekisai1.KeyPress, txtCarShashu.KeyPress, txtsharyoSojuryo1.KeyPress, txtsharyoSojuryo2.KeyPress,
txtGendokiKatashiki.KeyPress, txtKatashiki.KeyPress, CmbJidoshaShubetsu.KeyPress, txtJoshaTeiin2.KeyPress,
txtSadaiSekisai2.KeyPress, txtSharyoJuryo.KeyPress, txtJikuJuAtoAto.KeyPress, CmbYouto.KeyPress, CmbJikaJigyoKbn.KeyPress,
CmbShataiKeijo.KeyPress, CmbNenryoShurui.KeyPress, txtJikuJuMaeAto.KeyPress, txtRuibetsuNo.KeyPress,
CmbRikuunKyoku.KeyPress, txtShadaiBango.KeyPress, txtNumber2.KeyPress, txtNumberKigo.KeyPress, txtNumber1.KeyPress,
txtNenshiki_KatashikiEE.KeyPress, CmbGengo.KeyPress, txtDateToroku.KeyPress, CmbNenshiki_KatashikiMM.KeyPress,
CmbHaikiryoUnit2.KeyPress, txtHaikiryo2.KeyPress, CmbHaikiryoUnit1.KeyPress, txtHaikiryo1.KeyPress, txtOperaterAddress.KeyPress,
txtOperaterName.KeyPress, txtSiyoHonkyoti.KeyPress, CmbHensokuki.KeyPress, txtSobihin.KeyPress,
txtColor.KeyPress, CmbShinChuKbn.KeyPress, txtDateNoki.KeyPress, txtSokoKyori.KeyPress, txtGradeType.KeyPress,
txtDoor.KeyPress, txtOwnerName.KeyPress, txtOwnerAddress.KeyPress, txtShakenYukoKigen.KeyPress, txtNotes.KeyPress

        ' Keys.Enter has the value 13, the same as the carriage-return character that KeyPress
        ' reports for the Enter key.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' The handler also serves combo boxes, so the sender is cast to Control rather than
            ' TextBox. The arguments move forward, stop only at tab stops, include nested controls
            ' and wrap from the last control back to the first.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            ' Marking the key handled stops the control from also processing the Enter character
            ' after focus has moved.
            e.Handled = True
        End If
    End Sub

End Class
