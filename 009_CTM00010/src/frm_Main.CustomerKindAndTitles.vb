' Keeps the customer maintenance form's input fields consistent with the chosen customer type and
' billing type, and lets the user rename groups of captions through a modal dialog.
' S_SetFormAfterKokyakuKbn and P_CmbBillKubunAfterCheck each weigh the new combo value against
' what the fields hold, ask before clearing data, and reset the combo box when the user declines.
' BtnTitle_Click exchanges captions with frmSetSubTitle through the shared array PubStrTblArg001
' and the selector PubStrSelectIndex5. It writes both before the dialog opens and reads the array
' back after the dialog closes.
Imports FarPoint.Win.Spread

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '********************************************************************************
    'クラス名    : CTM00010.frm_Main
    '
    'クラス概要  : 設定（顧客メンテナンス）クラス
    '
    'インスタンス: frm_Main
    '
    '備考        : なし                           
    '********************************************************************************
    Private Sub S_SetFormAfterKokyakuKbn()

        '個人・法人グループ契約かの判別---<START>
        Dim StrKokyakuKbn As String
        ' Whether the customer is an individual is decided from the entry's display text, not from
        ' its index.
        StrKokyakuKbn = ComMjComboBox.P_GetTextFrmComboBox(CmbKbnCustomer.Text & Space(1))

        If Trim(StrKokyakuKbn & Space(1)) = "個人" Then
            ' The question is asked only when there is something to lose; with both fields blank
            ' they are simply disabled.
            If Trim(txtCustomerGroupName.Text & Space(1)) <> "" Or Trim(txtCustomerStaffName.Text & Space(1)) <> "" Then
                If Not ComMjMsgBox.P_MsgYorN("顧客区分を「個人」にした場合、所属名・担当者名がクリアされます。" & vbCrLf & "宜しいですか？", 1, 1) Then
                    ' Declining puts the combo back on the index saved at the last accepted choice
                    ' and returns before that index is updated, so both fields keep their content
                    ' and enabled state.
                    CmbKbnCustomer.SelectedIndex = ObjIntCmbKbnCustomerOldIndex '元に戻す
                    Exit Sub
                End If
                '値をクリアする
                txtCustomerGroupName.Text = ""
                txtCustomerStaffName.Text = ""
            End If

            '非活性
            txtCustomerGroupName.Enabled = False
            ' While this type is selected the group and staff name fields stay locked and empty.
            txtCustomerStaffName.Enabled = False
        Else
            '活性
            txtCustomerGroupName.Enabled = True
            ' Any other type reopens both fields and keeps whatever they contain.
            txtCustomerStaffName.Enabled = True
        End If

        ' Saved only after a change is accepted, so the next refusal returns to this choice.
        ObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex
        '個人・法人グループ契約かの判別---<END>

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEtcFlg01.CheckedChanged

    End Sub

    Private Sub CheckBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkEtcFlg01.MouseClick
    End Sub

    '********************************************************************************
    '機能        : F5ボタン押下時処理（タイトル設定追加処理）
    '返り値      : なし
    '機能説明    : 
    '引数        : 
    '備考        : 
    '********************************************************************************
    Private Sub BtnTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTitle1.Click, BtnTitle2.Click, BtnTitle3.Click

        Dim StrBtnName As String = ""

        '押下されたボタンの識別
        StrBtnName = DirectCast(sender, Button).Name

        '****************************************************************************************************************
        '押下されたボタンでサブタイトル設定用の名前を変える(テキストボックスの名前を抽出する)(DBには保存しない)
        '****************************************************************************************************************
        Select Case StrBtnName
            ' Each button sets the selector to 1, 2 or 3 and fills the shared array with its own
            ' group of captions (10, 5 or 8); ReDim discards whatever the array held before.
            Case BtnTitle1.Name  'その他
                PubStrSelectIndex5 = 1        'その他用のキー
                '画面パラメータをテーブルに収納する。
                ReDim PubStrTblArg001(9)

                PubStrTblArg001(0) = ChkEtcFlg01.Text
                PubStrTblArg001(1) = ChkEtcFlg02.Text
                PubStrTblArg001(2) = ChkEtcFlg03.Text
                PubStrTblArg001(3) = ChkEtcFlg04.Text
                PubStrTblArg001(4) = ChkEtcFlg05.Text
                PubStrTblArg001(5) = ChkEtcFlg06.Text
                PubStrTblArg001(6) = ChkEtcFlg07.Text
                PubStrTblArg001(7) = ChkEtcFlg08.Text
                PubStrTblArg001(8) = ChkEtcFlg09.Text
                PubStrTblArg001(9) = ChkEtcFlg10.Text

            ' Five date label captions go to the dialog under selector 2.
            Case BtnTitle2.Name  '生年月日
                PubStrSelectIndex5 = 2        '生年月日用のキー
                '画面パラメータをテーブルに収納する。
                ReDim PubStrTblArg001(4)

                PubStrTblArg001(0) = lbltxtDate1.Text
                PubStrTblArg001(1) = lbltxtDate2.Text
                PubStrTblArg001(2) = lbltxtDate3.Text
                PubStrTblArg001(3) = lbltxtDate4.Text
                PubStrTblArg001(4) = lbltxtDate5.Text

            Case BtnTitle3.Name  '契約期間の開始日・終了日
                ' Eight start and end date label captions go to the dialog under selector 3.
                PubStrSelectIndex5 = 3        '契約期間の開始日・終了日用のキー
                '画面パラメータをテーブルに収納する。
                ReDim PubStrTblArg001(7)

                PubStrTblArg001(0) = lblDateStaEnd01.Text
                PubStrTblArg001(1) = lblDateStaEnd02.Text
                PubStrTblArg001(2) = lblDateStaEnd03.Text
                PubStrTblArg001(3) = lblDateStaEnd04.Text
                PubStrTblArg001(4) = lblDateStaEnd05.Text
                PubStrTblArg001(5) = lblDateStaEnd06.Text
                PubStrTblArg001(6) = lblDateStaEnd07.Text
                PubStrTblArg001(7) = lblDateStaEnd08.Text

        End Select

        '****************************************************************************************************************
        '呼び出し
        '****************************************************************************************************************
        My.Forms.frmSetSubTitle.ShowDialog()

        '****************************************************************************************************************
        '押下されたボタンでサブタイトル設定用の名前を変える(テキストボックスの名前を抽出する)(DBには保存しない)
        '****************************************************************************************************************
        StrBtnName = DirectCast(sender, Button).Name
        ' ShowDialog blocks until the dialog closes, so the array read here holds what the dialog
        ' left in it; the dialog must keep at least as many elements as were written for this
        ' button, or the copy-back raises an index error.
        Select Case StrBtnName
            Case BtnTitle1.Name  'その他
                ' Captions return in the order they were written, element 0 to the first control.
                ChkEtcFlg01.Text = PubStrTblArg001(0)
                ChkEtcFlg02.Text = PubStrTblArg001(1)
                ChkEtcFlg03.Text = PubStrTblArg001(2)
                ChkEtcFlg04.Text = PubStrTblArg001(3)
                ChkEtcFlg05.Text = PubStrTblArg001(4)
                ChkEtcFlg06.Text = PubStrTblArg001(5)
                ChkEtcFlg07.Text = PubStrTblArg001(6)
                ChkEtcFlg08.Text = PubStrTblArg001(7)
                ChkEtcFlg09.Text = PubStrTblArg001(8)
                ChkEtcFlg10.Text = PubStrTblArg001(9)

            Case BtnTitle2.Name  '生年月日
                lbltxtDate1.Text = PubStrTblArg001(0)
                lbltxtDate2.Text = PubStrTblArg001(1)
                lbltxtDate3.Text = PubStrTblArg001(2)
                lbltxtDate4.Text = PubStrTblArg001(3)
                lbltxtDate5.Text = PubStrTblArg001(4)

            Case BtnTitle3.Name  '契約期間の開始日・終了日
                lblDateStaEnd01.Text = PubStrTblArg001(0)
                lblDateStaEnd02.Text = PubStrTblArg001(1)
                lblDateStaEnd03.Text = PubStrTblArg001(2)
                lblDateStaEnd04.Text = PubStrTblArg001(3)
                lblDateStaEnd05.Text = PubStrTblArg001(4)
                lblDateStaEnd06.Text = PubStrTblArg001(5)
                lblDateStaEnd07.Text = PubStrTblArg001(6)
                lblDateStaEnd08.Text = PubStrTblArg001(7)
        End Select

    End Sub

    '********************************************************************************
    '機能        : 請求区分変更前項目チェック処理
    '返り値      : なし
    '機能説明    : 
    '引数        : 
    '備考        : 
    '********************************************************************************
    Private Function P_CmbBillKubunAfterCheck() As Boolean

        Dim LngTorihikiJyokyou As Long

        ' Outside entry modes 2 and 3 nothing is checked, True is returned, and the billing fields
        ' and closing day stay untouched.
        If Not (ObjShtEntryMode = 2) _
        And Not (ObjShtEntryMode = 3) Then
            Return True
        End If

        P_CmbBillKubunAfterCheck = False

        ' The billing type code is taken from the combo text with P_GetCodeFrmComboBox9.
        LngTorihikiJyokyou = ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text)
        ' For any billing type other than 3, an assigned billing destination (a label that is
        ' neither "0" nor blank) has to be cleared; e.g. type 1 with billing code "120" triggers
        ' the question.
        If LngTorihikiJyokyou <> 3 Then
            If (Trim(Me.lblBillingCd.Text & Space(1)) <> "0") _
            And (Trim(Me.lblBillingCd.Text & Space(1)) <> "") _
            Then
                If Not ComMjMsgBox.P_MsgYorN(ComMjComboBox.P_GetTextFrmComboBox(CmbBillKubun.Text) _
                & " の場合は請求先情報をクリアしますが、宜しいですか？", 1, 1) Then
                    ' Declining selects the entry whose code is 3, not the previous entry, moves
                    ' focus to the combo and returns False, skipping the closing-day step.
                    CmbBillKubun.SelectedIndex = ComMjComboBox.P_SearchComboCode(3, CmbBillKubun)

                    '詳細を変更する場合、フォーカス移動
                    CmbBillKubun.Focus()
                    Exit Function
                Else
                    '値を全てクリア
                    lblBillingCd.Text = "0"
                    lblBillingNameALL.Text = ""
                    lblBillKubun2Nm.Text = ""

                End If
            End If
        End If

        ' Only type 2 lets the user pick a closing day.
        If LngTorihikiJyokyou = 2 Then            '請求区分が「まとめ」のとき
            Me.CmbBillShimeDay.Enabled = True
            Me.CmbBillShimeDay.TabStop = True
        Else
            ' Every other type resets the closing day to the first entry (only if it is not
            ' already there), disables it and removes it from the tab order.
            If Me.CmbBillShimeDay.SelectedIndex <> 0 Then
                Me.CmbBillShimeDay.SelectedIndex = 0
            End If
            Me.CmbBillShimeDay.Enabled = False
            Me.CmbBillShimeDay.TabStop = False
        End If
        ' True is returned after clearing the fields or when there was nothing to clear.
        P_CmbBillKubunAfterCheck = True

    End Function

End Class
