' Form-side checks for the customer kind and billing kind combos, plus editing of the captions for
' three groups of flag and date labels. S_SetFormAfterKokyakuKbn and P_CmbBillKubunAfterCheck both
' ask Yes/No before clearing dependent fields, and they restore the combo when the answer is No.
' BtnTitle_Click passes captions to frmSetSubTitle through the shared
' ComMjVariable.PubStrTblArg001 array and PubStrSelectIndex5, then copies the edited array back
' into the controls.
Imports System.Data.OleDb
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '区分チェック処理
    Private Sub S_SetFormAfterKokyakuKbn()
        Dim strComValue As String ' コンボの値
        strComValue = ComMjComboBox.P_GetTextFrmComboBox(CmbKbnCustomer.Text & Space(1))
        'コードが個人の場合
        If Trim(strComValue & Space(1)) = "個人" Then
            '所属名・担当者名がクリアされる場合
            If Trim(txtCustomerGroupName.Text & Space(1)) <> "" _
            Or Trim(txtCustomerStaffName.Text & Space(1)) <> "" _
            Then
                ' Answering No puts the combo back to the last accepted index and leaves the names
                ' and their enabled state as they were. The stored index is only updated when the
                ' change goes through.
                If Not ComMjMsgBox.P_MsgYorN("顧客区分を「個人」にした場合、所属名・担当者名がクリアされます。" & vbCrLf & "宜しいですか？", 1, 1) Then
                    CmbKbnCustomer.SelectedIndex = ObjIntCmbKbnCustomerOldIndex
                    Exit Sub
                End If
                txtCustomerGroupName.Text = ""
                txtCustomerStaffName.Text = ""
            End If
            '項目をクリア後に使用不可にする
            txtCustomerGroupName.Enabled = False
            txtCustomerStaffName.Enabled = False
        Else
            '使用可にする
            txtCustomerGroupName.Enabled = True
            txtCustomerStaffName.Enabled = True
        End If
        ' Records the accepted selection for both the individual kind and the other kinds, so that
        ' a later refusal can restore it.
        ObjIntCmbKbnCustomerOldIndex = CmbKbnCustomer.SelectedIndex
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEtcFlg01.CheckedChanged

    End Sub
    Private Sub CheckBox1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkEtcFlg01.MouseClick

    End Sub

    ''' <summary>
    ''' PubStrSelectIndex5 tells the dialog which group is being edited: 1 for the ten check box
    ''' captions, 2 for the five date labels, 3 for the eight start/end labels. The shared array is
    ''' resized to that group's count (10, 5 or 8) before it is filled.
    ''' </summary>
    Private Sub BtnTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTitle1.Click, BtnTitle2.Click, BtnTitle3.Click
        Dim strName As String
        strName = CType(sender, Button).Name

        Select Case strName
            Case BtnTitle1.Name
                ComMjVariable.PubStrSelectIndex5 = 1
                ReDim ComMjVariable.PubStrTblArg001(9)
                ComMjVariable.PubStrTblArg001(0) = ChkEtcFlg01.Text
                ComMjVariable.PubStrTblArg001(1) = ChkEtcFlg02.Text
                ComMjVariable.PubStrTblArg001(2) = ChkEtcFlg03.Text
                ComMjVariable.PubStrTblArg001(3) = ChkEtcFlg04.Text
                ComMjVariable.PubStrTblArg001(4) = ChkEtcFlg05.Text
                ComMjVariable.PubStrTblArg001(5) = ChkEtcFlg06.Text
                ComMjVariable.PubStrTblArg001(6) = ChkEtcFlg07.Text
                ComMjVariable.PubStrTblArg001(7) = ChkEtcFlg08.Text
                ComMjVariable.PubStrTblArg001(8) = ChkEtcFlg09.Text
                ComMjVariable.PubStrTblArg001(9) = ChkEtcFlg10.Text
            Case BtnTitle2.Name
                ComMjVariable.PubStrSelectIndex5 = 2
                ReDim ComMjVariable.PubStrTblArg001(4)
                ComMjVariable.PubStrTblArg001(0) = lbltxtDate1.Text
                ComMjVariable.PubStrTblArg001(1) = lbltxtDate2.Text
                ComMjVariable.PubStrTblArg001(2) = lbltxtDate3.Text
                ComMjVariable.PubStrTblArg001(3) = lbltxtDate4.Text
                ComMjVariable.PubStrTblArg001(4) = lbltxtDate5.Text
            Case BtnTitle3.Name
                ComMjVariable.PubStrSelectIndex5 = 3
                ReDim ComMjVariable.PubStrTblArg001(7)
                ComMjVariable.PubStrTblArg001(0) = lblDateStaEnd01.Text
                ComMjVariable.PubStrTblArg001(1) = lblDateStaEnd02.Text
                ComMjVariable.PubStrTblArg001(2) = lblDateStaEnd03.Text
                ComMjVariable.PubStrTblArg001(3) = lblDateStaEnd04.Text
                ComMjVariable.PubStrTblArg001(4) = lblDateStaEnd05.Text
                ComMjVariable.PubStrTblArg001(5) = lblDateStaEnd06.Text
                ComMjVariable.PubStrTblArg001(6) = lblDateStaEnd07.Text
                ComMjVariable.PubStrTblArg001(7) = lblDateStaEnd08.Text
        End Select

        'タイトル設定
        frmSetSubTitle.ShowDialog()

        ' Reads back with the same indexes, so after frmSetSubTitle closes, the shared array must
        ' still hold at least as many elements as were sent. The captions are copied back whatever
        ' result the dialog closed with.
        Select Case CType(sender, Button).Name
            Case BtnTitle1.Name
                ChkEtcFlg01.Text = ComMjVariable.PubStrTblArg001(0)
                ChkEtcFlg02.Text = ComMjVariable.PubStrTblArg001(1)
                ChkEtcFlg03.Text = ComMjVariable.PubStrTblArg001(2)
                ChkEtcFlg04.Text = ComMjVariable.PubStrTblArg001(3)
                ChkEtcFlg05.Text = ComMjVariable.PubStrTblArg001(4)
                ChkEtcFlg06.Text = ComMjVariable.PubStrTblArg001(5)
                ChkEtcFlg07.Text = ComMjVariable.PubStrTblArg001(6)
                ChkEtcFlg08.Text = ComMjVariable.PubStrTblArg001(7)
                ChkEtcFlg09.Text = ComMjVariable.PubStrTblArg001(8)
                ChkEtcFlg10.Text = ComMjVariable.PubStrTblArg001(9)
            Case BtnTitle2.Name
                lbltxtDate1.Text = ComMjVariable.PubStrTblArg001(0)
                lbltxtDate2.Text = ComMjVariable.PubStrTblArg001(1)
                lbltxtDate3.Text = ComMjVariable.PubStrTblArg001(2)
                lbltxtDate4.Text = ComMjVariable.PubStrTblArg001(3)
                lbltxtDate5.Text = ComMjVariable.PubStrTblArg001(4)
            Case BtnTitle3.Name
                lblDateStaEnd01.Text = ComMjVariable.PubStrTblArg001(0)
                lblDateStaEnd02.Text = ComMjVariable.PubStrTblArg001(1)
                lblDateStaEnd03.Text = ComMjVariable.PubStrTblArg001(2)
                lblDateStaEnd04.Text = ComMjVariable.PubStrTblArg001(3)
                lblDateStaEnd05.Text = ComMjVariable.PubStrTblArg001(4)
                lblDateStaEnd06.Text = ComMjVariable.PubStrTblArg001(5)
                lblDateStaEnd07.Text = ComMjVariable.PubStrTblArg001(6)
                lblDateStaEnd08.Text = ComMjVariable.PubStrTblArg001(7)
        End Select
    End Sub

    ''' <summary>
    ''' Returns True without any checks unless ObjShtEntryMode is 2 or 3. Otherwise it returns False
    ''' only when the user refuses to clear the billing data, and then the combo is set back to the
    ''' item with code 3 and focused.
    ''' </summary>
    Private Function P_CmbBillKubunAfterCheck() As Boolean
        P_CmbBillKubunAfterCheck = True
        If ObjShtEntryMode <> 2 And ObjShtEntryMode <> 3 Then 'Insert時、Update時のみ行う
            Exit Function
        End If
        Dim ShtBillKubunCode As Long ' 請求区分コード
        P_CmbBillKubunAfterCheck = False
        ShtBillKubunCode = ComMjComboBox.P_GetCodeFrmComboBox9(CmbBillKubun.Text)
        ' For any code other than 3, an existing billing code (neither "0" nor blank) must be
        ' cleared. For example, code 1 with billing code "120" prompts the user, and Yes resets
        ' the code to "0" and blanks both names.
        If ShtBillKubunCode <> 3 Then
            ' ただし、「外税額加算総額請求」の画面上の請求先情報が空白の場合は以下問い合わせは行わない。
            If Trim(lblBillingCd.Text & Space(1)) <> "0" _
            And Trim(lblBillingCd.Text & Space(1)) <> "" _
            Then
                ' それ以外の場合,請求区分に変更したら請求先をクリアする旨の問い合わせを行う。
                If Not ComMjMsgBox.P_MsgYorN(ComMjComboBox.P_GetTextFrmComboBox(CmbBillKubun.Text) & " の場合は請求先情報をクリアしますが、宜しいですか？", 1, 1) Then
                    CmbBillKubun.SelectedIndex = ComMjComboBox.P_SearchComboCode(3, CmbBillKubun)
                    CmbBillKubun.Focus()
                    Exit Function
                End If
                lblBillingCd.Text = "0"
                lblBillingNameALL.Text = ""
                lblBillKubun2Nm.Text = ""
            End If
        End If
        ' Only code 2 enables the closing-day combo. Any other code resets it to index 0, disables
        ' it and takes it out of the tab order.
        If ShtBillKubunCode = 2 Then
            ' 「☆請求」ならCmbBillShimeDay.fEnableをTrueに
            CmbBillShimeDay.Enabled = True
            CmbBillShimeDay.TabStop = True
        Else
            ' それ以外ならselectedindexが空白項目の位置でなければ空白をセットし、使用不可にする
            If CmbBillShimeDay.SelectedIndex <> 0 Then
                CmbBillShimeDay.SelectedIndex = 0
            End If
            CmbBillShimeDay.Enabled = False
            CmbBillShimeDay.TabStop = False
        End If
        P_CmbBillKubunAfterCheck = True
    End Function

End Class
