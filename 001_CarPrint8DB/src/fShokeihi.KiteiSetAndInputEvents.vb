' Loads default names and amounts for the taxable and non-taxable expense items into this form's
' text boxes, and gives those text boxes one shared set of input behaviour. S_KiteiSet reads each
' item's tab-separated default through MjComTranslator and writes it into the indexed box arrays.
' It then asks before keeping defaults for the trade-in fee boxes, and finally calls S_Recalc. The
' same text boxes share one handler each for Enter, GotFocus, KeyPress and Leave: entering selects
' the text, focus picks the IME mode, the Enter key moves on, and leaving formats amounts and
' recalculates or checks the tax rate. ProcessCmdKey catches F10 before any control receives it.
Option Compare Text
Option Strict Off
Option Explicit On
'諸経費規定値設定用サブ
Imports System.Runtime.InteropServices

Partial Friend Class fShokeihi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach the shared Enter, GotFocus,
    ''' KeyPress and Leave handlers to these boxes.
    ''' </summary>
    Public WithEvents txtKazeiYobiKn2 As System.Windows.Forms.TextBox
    Public WithEvents txtKazeiYobiKn1 As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarSateiRyo As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarTetudukiHiyo As System.Windows.Forms.TextBox
    Public WithEvents txtNoshaHiyo As System.Windows.Forms.TextBox
    Public WithEvents txtShakoShomeiDaikoHiyo As System.Windows.Forms.TextBox
    Public WithEvents txtKensaDaikoHiyo As System.Windows.Forms.TextBox
    Public WithEvents txtKazeiYobiNm2 As System.Windows.Forms.TextBox
    Public WithEvents txtKazeiYobiNm3 As System.Windows.Forms.TextBox

    '諸経費規定値設定処理 引数の値 -1:登録手数料 1:車庫証明代行 2:納車代行    
    Public Sub S_KiteiSet(ByVal InIntType As Integer)
        ' The three trade-in fee texts are saved before the loops because the loops may overwrite
        ' those boxes, and the prompts below need the earlier values to restore them when the user
        ' answers No.
        Dim WorkKaStn2 As String, WorkKaShin2 As Object, WorkCrSatei2 As String
        Dim IntCount As Integer
        Dim StrSplitData As String
        Dim StrSplited() As String
        On Error GoTo ErrorHandler
        WorkKaStn2 = txtShitadoriCarTetudukiHiyo.Text & ""
        WorkKaShin2 = txtShitadoriCarSateiRyo.Text & ""
        WorkCrSatei2 = txtShitadoriCarAzukariHoteiHiyo.Text & ""

        '課税項目の設定-------------------------------------
        For IntCount = 1 To 9
            ' Each lookup returns a tab-separated record: field 0 is written to a name box and
            ' field 1 to an amount box. A record without a tab makes StrSplited(1) fail, which
            ' jumps to ErrorHandler.
            StrSplitData = MjComTranslator.P_GetTransTblMfCarEtc(InIntType, IntCount, 7)
            StrSplited = StrSplitData.Split(vbTab)
            ' Items 6 to 9 also carry a name, going to name boxes 1 to 4 (IntCount - 5) while the
            ' amount uses IntCount itself. For example, item 7 fills name box 2 and amount box 7.
            If (IntCount >= 6) And (IntCount <= 9) Then
                '課税項目名設定期のTextboxの場合----------------------------
                If Trim(StrSplited(0) & Space(1)) = "" Then
                    ' A blank name skips the whole item, so its amount is not loaded either and
                    ' the boxes keep what they had.
                    GoTo Next_課税項目設定Shok
                End If
                ObjTextBoxKazeiYobiNm(IntCount - 5).Text = StrSplited(0)
                '課税項目金額設定期のTextboxの場合----------------------------
                If IsNumeric(Trim(StrSplited(1) & Space(1))) Then
                    ' With Option Strict Off the string is compared as a number, so "0" and "0.00"
                    ' both count as zero and leave the current amount in place.
                    If Trim(StrSplited(1) & Space(1)) <> 0 Then
                        ObjTextBoxKazeiMoeny(IntCount).Text = StrSplited(1)
                    End If
                End If
            Else
                '課税項目金額設定期のTextboxの場合----------------------------
                If IsNumeric(Trim(StrSplited(1) & Space(1))) Then
                    If Trim(StrSplited(1) & Space(1)) <> 0 Then
                        ObjTextBoxKazeiMoeny(IntCount).Text = StrSplited(1)
                    End If
                End If
            End If
Next_課税項目設定Shok:
        Next

        '非課税項目の設定-------------------------------------
        For IntCount = 11 To 18
            StrSplitData = MjComTranslator.P_GetTransTblMfCarEtc(InIntType, IntCount, 7)
            StrSplited = StrSplitData.Split(vbTab)
            ' Items 15 to 18 fill name boxes 1 to 4 (IntCount - 14). Every amount goes to box
            ' IntCount - 10, so item 11 fills amount box 1 and item 15 fills name box 1 and amount
            ' box 5.
            If (IntCount >= 15) And (IntCount <= 18) Then
                '非課税項目名設定期のTextboxの場合----------------------------
                If Trim(StrSplited(0) & Space(1)) = "" Then
                    GoTo Next_非課税項目設定Shok
                End If
                ObjTextBoxHiKazeiYobiNm(IntCount - 14).Text = StrSplited(0)
                '非課税項目金額設定期のTextboxの場合----------------------------
                If IsNumeric(Trim(StrSplited(1) & Space(1))) Then
                    If Trim(StrSplited(1) & Space(1)) <> 0 Then
                        ObjTextBoxHiKazeiMoeny(IntCount - 10).Text = StrSplited(1)
                    End If
                End If
            Else
                '非課税項目金額設定期のTextboxの場合----------------------------
                If IsNumeric(Trim(StrSplited(1) & Space(1))) Then
                    If Trim(StrSplited(1) & Space(1)) <> 0 Then
                        ObjTextBoxHiKazeiMoeny(IntCount - 10).Text = StrSplited(1)
                    End If
                End If
            End If
Next_非課税項目設定Shok:
        Next

        ' Blank or non-numeric saved texts become "0". The checks below compare text, so only the
        ' exact text "0" counts as no earlier value.
        If IsNumeric(WorkKaStn2) = False Then
            WorkKaStn2 = "0"
        End If
        If IsNumeric(WorkKaShin2) = False Then
            WorkKaShin2 = "0"
        End If
        If IsNumeric(WorkCrSatei2) = False Then
            WorkCrSatei2 = "0"
        End If
        '下取車関連項目のチェック
        If ((Trim(PubStr下取車名(1) & Space(1)) = "" And Trim(PubStr下取車種(1) & Space(1)) = "" And WorkKaStn2 = "0" And WorkKaShin2 = "0" And WorkCrSatei2 = "0") And (((CDbl(txtShitadoriCarTetudukiHiyo.Text) <> 0) Or (CDbl(txtShitadoriCarSateiRyo.Text) <> 0) Or (CDbl(txtShitadoriCarAzukariHoteiHiyo.Text) <> 0)))) Then
            ' This branch is taken when trade-in slot 1 has no car name or type, all three boxes
            ' held zero before, and at least one box now holds a non-zero default (CDbl reads the
            ' current texts). Answering No puts the earlier values back.
            If Not ComMjMsgBox.P_MsgYorN("下取車が未設定です。" & vbNewLine & "下取車代行費用・下取車査定料・下取車預り法定費用の規定値を設定しますか？", 1, 1) Then
                txtShitadoriCarTetudukiHiyo.Text = WorkKaStn2 & ""
                txtShitadoriCarSateiRyo.Text = CStr(WorkKaShin2 & "")
                txtShitadoriCarAzukariHoteiHiyo.Text = WorkCrSatei2 & ""
            End If
        ElseIf ((WorkKaStn2 <> "0") Or (WorkKaShin2 <> "0") Or (WorkCrSatei2 <> "0")) Then
            ' This branch is taken when the boxes already held a value before loading. Answering
            ' No restores the saved texts, and a box that was blank comes back as "0" because of
            ' the normalisation above.
            If Not ComMjMsgBox.P_MsgYorN("下取車代行費用・下取車査定料・下取車預り法定費用に既に値が設定されています。" & vbNewLine & "下取車代行費用・下取車査定料・下取車預り法定費用の規定値を設定して宜しいですか？", 1, 1) _
            Then
                txtShitadoriCarTetudukiHiyo.Text = WorkKaStn2 & ""
                txtShitadoriCarSateiRyo.Text = CStr(WorkKaShin2 & "")
                txtShitadoriCarAzukariHoteiHiyo.Text = WorkCrSatei2 & ""
            End If
        End If
        ' Recalculating after either answer keeps the totals in line with whatever amounts remain
        ' in the boxes.
        Call S_Recalc()
        Exit Sub

ErrorHandler:
        ' Resume Next stops a failure inside the message call from raising again. S_Recalc is not
        ' run on this path, and boxes filled before the failure keep their new values.
        On Error Resume Next
        Call ComMjMsgBox.S_MsgBox("既定値セットに失敗しました。" & vbNewLine & "各種設定－諸経費既定値設定で設定値を確認して下さい。", "S", 1)

    End Sub


    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtKazeiYobiNm1.Enter, txtKazeiYobiNm4.Enter, txtKazeiYobiKn4.Enter, txtJidoshaJibaisekiHokenKin.Enter, txtJAF_Kanyuryo.Enter, txtShitadoriCarMinouJidoushaZeiGaku.Enter, txtJidoshaJuryoZeiGaku.Enter, txtJidoshaShutokuZeiGaku.Enter, txtJidoshaZeigaku.Enter, txtShitadoriCarAzukariHoteiHiyo.Enter, txtShakoShomeiRyo.Enter, txtKensaTorokuHiyou.Enter, txtHikazeiYobiKin4.Enter, txtHikazeiYobiKin3.Enter, txtHikazeiYobiKin2.Enter, txtHikazeiYobiKin1.Enter, txtNiniHokenKin.Enter, txtHikazeiYobiNm4.Enter, txtHikazeiYobiNm3.Enter, txtHikazeiYobiNm2.Enter, txtHikazeiYobiNm1.Enter, txtJibaisekiHokenMonths.Enter, txtJidoshaZeiStaMM.Enter, txtShohiyoTaxRitsu.Enter, txtKazeiYobiKn3.Enter, txtKazeiYobiKn2.Enter, txtKazeiYobiKn1.Enter, txtShitadoriCarSateiRyo.Enter, txtShitadoriCarTetudukiHiyo.Enter, txtNoshaHiyo.Enter, txtShakoShomeiDaikoHiyo.Enter, txtKensaDaikoHiyo.Enter, txtKazeiYobiNm2.Enter, txtKazeiYobiNm3.Enter
        ' Selecting everything on entry means typed input replaces the whole value instead of
        ' being inserted into it.
        Dim eventSender_txt As TextBox = CType(eventSender, System.Windows.Forms.TextBox)
        '******************************************
        ' テキストボックス・入力時に全選択（コンボボックスも可）
        '******************************************
        eventSender_txt.SelectAll()
    End Sub

    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKazeiYobiNm1.GotFocus, txtKazeiYobiNm4.GotFocus, txtKazeiYobiKn4.GotFocus, txtJidoshaJibaisekiHokenKin.GotFocus, txtJAF_Kanyuryo.GotFocus, txtShitadoriCarMinouJidoushaZeiGaku.GotFocus, txtJidoshaJuryoZeiGaku.GotFocus, txtJidoshaShutokuZeiGaku.GotFocus, txtJidoshaZeigaku.GotFocus, txtShitadoriCarAzukariHoteiHiyo.GotFocus, txtShakoShomeiRyo.GotFocus, txtKensaTorokuHiyou.GotFocus, txtHikazeiYobiKin4.GotFocus, txtHikazeiYobiKin3.GotFocus, txtHikazeiYobiKin2.GotFocus, txtHikazeiYobiKin1.GotFocus, txtNiniHokenKin.GotFocus, txtHikazeiYobiNm4.GotFocus, txtHikazeiYobiNm3.GotFocus, txtHikazeiYobiNm2.GotFocus, txtHikazeiYobiNm1.GotFocus, txtJibaisekiHokenMonths.GotFocus, txtJidoshaZeiStaMM.GotFocus, txtShohiyoTaxRitsu.GotFocus, txtKazeiYobiKn3.GotFocus, txtKazeiYobiKn2.GotFocus, txtKazeiYobiKn1.GotFocus, txtShitadoriCarSateiRyo.GotFocus, txtShitadoriCarTetudukiHiyo.GotFocus, txtNoshaHiyo.GotFocus, txtShakoShomeiDaikoHiyo.GotFocus, txtKensaDaikoHiyo.GotFocus, txtKazeiYobiNm2.GotFocus, txtKazeiYobiNm3.GotFocus
        'テキストボックスが使われた時IMEを切り替える
        Dim WK_Text As TextBox
        Dim WorkObjcName As String
        WK_Text = CType(sender, System.Windows.Forms.TextBox)
        WorkObjcName = CType(sender, System.Windows.Forms.TextBox).Name
        ' Matching by control Name: amount, month and rate boxes disable the IME so only direct
        ' input reaches them, and the eight item-name boxes switch to Hiragana. Case Else applies
        ' only to a box named in neither list.
        Select Case WorkObjcName
            Case txtKensaDaikoHiyo.Name, txtShakoShomeiDaikoHiyo.Name, txtNoshaHiyo.Name, txtShitadoriCarTetudukiHiyo.Name, _
                txtShitadoriCarSateiRyo.Name, txtKazeiYobiKn1.Name, txtKazeiYobiKn2.Name, txtKazeiYobiKn3.Name, txtKazeiYobiKn4.Name, _
                txtShohiyoTaxRitsu.Name, txtKensaTorokuHiyou.Name, txtShakoShomeiRyo.Name, txtShitadoriCarAzukariHoteiHiyo.Name, txtJidoshaZeiStaMM.Name, _
                txtJidoshaZeigaku.Name, txtJidoshaShutokuZeiGaku.Name, txtJidoshaJuryoZeiGaku.Name, txtShitadoriCarMinouJidoushaZeiGaku.Name, _
                txtJAF_Kanyuryo.Name, txtJibaisekiHokenMonths.Name, txtJidoshaJibaisekiHokenKin.Name, txtNiniHokenKin.Name, _
                txtHikazeiYobiKin1.Name, txtHikazeiYobiKin2.Name, txtHikazeiYobiKin3.Name, txtHikazeiYobiKin4.Name
                WK_Text.ImeMode = ImeMode.Disable
            Case txtKazeiYobiNm1.Name, txtKazeiYobiNm2.Name, txtKazeiYobiNm3.Name, txtKazeiYobiNm4.Name, _
                 txtHikazeiYobiNm1.Name, txtHikazeiYobiNm2.Name, txtHikazeiYobiNm3.Name, txtHikazeiYobiNm4.Name
                WK_Text.ImeMode = ImeMode.Hiragana
            Case Else
                WK_Text.ImeMode = ImeMode.Off
        End Select
    End Sub

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKazeiYobiNm1.KeyPress, txtKazeiYobiNm4.KeyPress, txtKazeiYobiKn4.KeyPress, txtJidoshaJibaisekiHokenKin.KeyPress, txtJAF_Kanyuryo.KeyPress, txtShitadoriCarMinouJidoushaZeiGaku.KeyPress, txtJidoshaJuryoZeiGaku.KeyPress, txtJidoshaShutokuZeiGaku.KeyPress, txtJidoshaZeigaku.KeyPress, txtShitadoriCarAzukariHoteiHiyo.KeyPress, txtShakoShomeiRyo.KeyPress, txtKensaTorokuHiyou.KeyPress, txtHikazeiYobiKin4.KeyPress, txtHikazeiYobiKin3.KeyPress, txtHikazeiYobiKin2.KeyPress, txtHikazeiYobiKin1.KeyPress, txtNiniHokenKin.KeyPress, txtHikazeiYobiNm4.KeyPress, txtHikazeiYobiNm3.KeyPress, txtHikazeiYobiNm2.KeyPress, txtHikazeiYobiNm1.KeyPress, txtJibaisekiHokenMonths.KeyPress, txtJidoshaZeiStaMM.KeyPress, txtShohiyoTaxRitsu.KeyPress, txtKazeiYobiKn3.KeyPress, txtKazeiYobiKn2.KeyPress, txtKazeiYobiKn1.KeyPress, txtShitadoriCarSateiRyo.KeyPress, txtShitadoriCarTetudukiHiyo.KeyPress, txtNoshaHiyo.KeyPress, txtShakoShomeiDaikoHiyo.KeyPress, txtKensaDaikoHiyo.KeyPress, txtKazeiYobiNm2.KeyPress, txtKazeiYobiNm3.KeyPress
        'テキストボックスでのENTERをTABにする
        If e.KeyChar = ChrW(Keys.Enter) Then
            '次のコントロールにフォーカスを移す
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            ' Marking the key handled keeps the Enter character from reaching the text box. The
            ' SelectNextControl arguments follow tab order, include nested controls, consider only
            ' tab stops and wrap from the last control back to the first.
            e.Handled = True
        End If
    End Sub

    '手入力項目の金額入力後に再計算
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKazeiYobiNm1.Leave, txtKazeiYobiNm4.Leave, txtKazeiYobiKn4.Leave, txtJidoshaJibaisekiHokenKin.Leave, txtJAF_Kanyuryo.Leave, txtShitadoriCarMinouJidoushaZeiGaku.Leave, txtJidoshaJuryoZeiGaku.Leave, txtJidoshaShutokuZeiGaku.Leave, txtJidoshaZeigaku.Leave, txtShitadoriCarAzukariHoteiHiyo.Leave, txtShakoShomeiRyo.Leave, txtKensaTorokuHiyou.Leave, txtHikazeiYobiKin4.Leave, txtHikazeiYobiKin3.Leave, txtHikazeiYobiKin2.Leave, txtHikazeiYobiKin1.Leave, txtNiniHokenKin.Leave, txtHikazeiYobiNm4.Leave, txtHikazeiYobiNm3.Leave, txtHikazeiYobiNm2.Leave, txtHikazeiYobiNm1.Leave, txtJibaisekiHokenMonths.Leave, txtJidoshaZeiStaMM.Leave, txtShohiyoTaxRitsu.Leave, txtKazeiYobiKn3.Leave, txtKazeiYobiKn2.Leave, txtKazeiYobiKn1.Leave, txtShitadoriCarSateiRyo.Leave, txtShitadoriCarTetudukiHiyo.Leave, txtNoshaHiyo.Leave, txtShakoShomeiDaikoHiyo.Leave, txtKensaDaikoHiyo.Leave, txtKazeiYobiNm2.Leave, txtKazeiYobiNm3.Leave
        Dim ctlchk As TextBox
        Dim TmpStr As String = Nothing
        Dim ctlName As String
        Dim WorkStr As String
        ' The branch is chosen by runtime type name. A ComboBox does nothing, and the item-name
        ' boxes match neither inner case, so leaving them triggers no formatting or recalculation.
        Select Case sender.GetType.Name
            Case "ComboBox"
            Case "TextBox"
                ctlchk = CType(sender, System.Windows.Forms.TextBox)
                ctlName = CType(sender, System.Windows.Forms.TextBox).Name
                Select Case ctlName
                    Case txtKensaDaikoHiyo.Name, txtShakoShomeiDaikoHiyo.Name, txtNoshaHiyo.Name, txtShitadoriCarTetudukiHiyo.Name, _
                        txtShitadoriCarSateiRyo.Name, txtKazeiYobiKn1.Name, txtKazeiYobiKn2.Name, txtKazeiYobiKn3.Name, txtKazeiYobiKn4.Name, _
                        txtKensaTorokuHiyou.Name, txtShakoShomeiRyo.Name, txtShitadoriCarAzukariHoteiHiyo.Name, txtJidoshaZeiStaMM.Name, _
                        txtJidoshaZeigaku.Name, txtJidoshaShutokuZeiGaku.Name, txtJidoshaJuryoZeiGaku.Name, txtShitadoriCarMinouJidoushaZeiGaku.Name, _
                        txtJAF_Kanyuryo.Name, txtJibaisekiHokenMonths.Name, txtJidoshaJibaisekiHokenKin.Name, txtNiniHokenKin.Name, _
                        txtHikazeiYobiKin1.Name, txtHikazeiYobiKin2.Name, txtHikazeiYobiKin3.Name, txtHikazeiYobiKin4.Name
                        ' Only numeric text is reformatted with the "#,##0" pattern. S_Recalc
                        ' still runs when the text is not numeric.
                        If IsNumeric(Trim(ctlchk.Text & Space(1))) Then
                            ctlchk.Text = MjComStringProc.P_NumFormatVB(Trim(ctlchk.Text & Space(1)), "#,##0")
                        End If
                        Call S_Recalc()
                    ' The tax rate is not in the amount list above; it gets its own check so that
                    ' a bad value can hold focus instead of being reformatted.
                    Case txtShohiyoTaxRitsu.Name
                        WorkStr = Trim(ctlchk.Text & Space(1))
                        TmpStr = "1"
                        ' A non-zero result from P_ZeirituCheck marks the box red and calls Focus,
                        ' so the user stays in the box. A zero result restores the normal colour
                        ' and formats the rate with one decimal place.
                        If P_ZeirituCheck(WorkStr, TmpStr) <> 0 Then
                            '以下は内容が不適切な場合の操作
                            ctlchk.BackColor = System.Drawing.Color.Red
                            'テキストボックスの色を変える
                            ctlchk.Focus()
                        Else
                            '以下は内容が適切な場合の操作
                            ctlchk.BackColor = System.Drawing.Color.LemonChiffon
                            'テキストボックスの色を元に戻す
                            ctlchk.Text = MjComStringProc.P_NumFormatVB(ctlchk.Text, "#,##0.0")
                        End If
                End Select
        End Select
    End Sub

    Private Sub S_CmdF10KeyRun()
        'F10ボタン機能
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' ProcessCmdKey runs before the focused control handles the key. Returning True for F10
        ' consumes it, so neither the controls nor the form's default key processing see it, while
        ' every other key goes on to the base implementation.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

End Class
