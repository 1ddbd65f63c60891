Partial Public Class InvoiceReport3
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' 欠落していたページヘッダーの書式設定。タイトル、印刷した伝票のオーダーＮｏ（印刷後に印刷日付を書き戻す）、
    ''' 宛先、自社情報、最初のページの合計を設定する。
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Dim IntLoop As Integer

        '印刷済みオーダーＮｏ（印刷日付の書き戻し用）
        If ObjStrPrintedOrderNoOld <> txtOrderNo.Value & "" Then
            ' ReDim Preserve needs the array already allocated, since UBound on an unallocated
            ' array throws; each new order number adds exactly one slot at the end.
            ReDim Preserve PubStrPrintedOrderNo(UBound(PubStrPrintedOrderNo) + 1)
            PubStrPrintedOrderNo(UBound(PubStrPrintedOrderNo)) = txtOrderNo.Value & ""
            ' Remembering the last number means later pages of the same order add nothing, but an
            ' order number that comes back after a different one is appended again.
            ObjStrPrintedOrderNoOld = txtOrderNo.Value & ""
        End If

        'タイトル
        Select Case ObjIntPaperType
            ' Only paper types 201, 202 and 204 set the title and caption; any other value leaves
            ' whatever text the labels already hold.
            Case 201
                lblTitle.Text = "お見積書"
                lblTotalMoneyInfo.Text = "御見積金額"
            Case 202
                lblTitle.Text = "御請求書"
                lblTotalMoneyInfo.Text = "今回御請求額"
            Case 204
                lblTitle.Text = "納品書"
                lblTotalMoneyInfo.Text = "今回納品額"
        End Select

        '評価版
        labelHyoukabanInfo.Visible = PubBlnDemo
        ' Position and size are set only in demo mode; otherwise the banner is simply hidden and
        ' keeps its designer geometry.
        If PubBlnDemo Then
            labelHyoukabanInfo.Top = 0.5
            labelHyoukabanInfo.Left = 0.5
            labelHyoukabanInfo.Width = 6.3
            labelHyoukabanInfo.Height = 2.2
        End If

        '頁・発行日
        lblTopRight1.Text = txtTopRight1.Value & Space(1) & "P." & txtPagesPH.Value & "/" & txtMaxPagesPH.Value
        lblTopRight2.Text = txtTopRight2.Value & ""

        '宛先
        lblToAdrs.Text = txtCutomerPostNo.Value & vbCrLf & txtCutomerAddress1.Value & vbCrLf & txtCutomerAddress2.Value & vbCrLf & txtCutomerAddress3.Value
        If Trim(txtCutomerAddress4.Value & "") <> "" Then lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress4.Value
        If Trim(txtCutomerAddress5.Value & "") <> "" Then lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress5.Value
        If Trim(txtCutomerAddress6.Value & "") <> "" Then lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress6.Value
        If Trim(txtCutomerAddress7.Value & "") <> "" Then lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress7.Value
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerName.Value & vbCrLf & txtCustomerGroupName.Value & vbCrLf & txtCustomerStaffName.Value
        ' The doubled vbCrLf leaves one blank line before the code text.
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & vbCrLf & txtCodeView.Value
        RtbCustomerTelEtc.Text = txtCutomerTelNoView.Value & ""
        RtbCustomerTelEtc.Visible = (Trim(RtbCustomerTelEtc.Text) <> "")

        '自社情報（表示するものだけ Visible にし、位置は PageHeader_BeforePrint で詰める）
        RtbUserNmTopInfo.Text = txtUserNmTopInfo.Value & ""
        RtbUserName1.Text = PubStr_UserName1 & ""
        RtbUserName2.Text = PubStr_UserName2 & ""
        RtbUserAdress1.Text = txtJishaPostNo.Value & ""
        RtbUserAdress2.Text = txtJishaAdress1.Value & ""
        RtbUserAdress3.Text = txtJishaAdress2.Value & ""
        RtbUserAdress4.Text = txtJishaAdress3.Value & ""
        RtbUserTelFax.Text = txtJishaTelFax.Value & ""
        If Trim(txtStaffName.Value & "") <> "" Then
            RtbStaffNm.Text = "担当:" & txtStaffName.Value
        Else
            RtbStaffNm.Text = ""
        End If
        ' ObjRT_JishaJoho must be filled before the first page header; a line is hidden when its
        ' text is blank or only spaces.
        For IntLoop = 0 To UBound(ObjRT_JishaJoho)
            ObjRT_JishaJoho(IntLoop).Visible = (Trim(ObjRT_JishaJoho(IntLoop).Text & "") <> "")
        Next

        '合計（最初のページだけ）
        If CStr(txtPagesPH.Value & "") = "1" Then
            txtZenkaiSeikyuGaku.Value = P_NumFormatVB(txtZenkai.Value, "#,##0")
            txtGonyukinGaku.Value = P_NumFormatVB(txtNyukin.Value, "#,##0")
            txtKurikoshiGaku.Value = P_NumFormatVB(txtZan.Value, "#,##0")
            txtKonkaiOkaiageGaku.Value = P_NumFormatVB(txtUri.Value, "#,##0")
            txtTotalTaxView.Value = P_NumFormatVB(txtUriTax.Value, "#,##0")
            txtTotalMoneyView.Value = "\" & P_NumFormatVB(BilledAmountBox.Value, "#,##0") & "－"
        Else
            txtZenkaiSeikyuGaku.Value = ""
            txtGonyukinGaku.Value = ""
            txtKurikoshiGaku.Value = ""
            txtKonkaiOkaiageGaku.Value = ""
            txtTotalTaxView.Value = ""
            txtTotalMoneyView.Value = ""
            ' The caption is also blanked on later pages; the Select Case above sets it again on
            ' the next header only for types 201, 202 and 204.
            lblTotalMoneyInfo.Text = ""
        End If

        ' The detail line count restarts on each page.
        ObjIntLineCnt = 0
    End Sub

End Class
