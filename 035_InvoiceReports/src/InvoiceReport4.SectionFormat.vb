Partial Public Class InvoiceReport4
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' 欠落していたページヘッダーの書式設定。タイトル、印刷した伝票のオーダーＮｏ（印刷後に印刷日付を書き戻す）、
    ''' 宛先、自社情報、最初のページの合計を設定する。
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Dim IntLoop As Integer

        '印刷済みオーダーＮｏ（印刷日付の書き戻し用）
        If ObjStrPrintedOrderNoOld <> txtOrderNo.Value & "" Then
            ' The order number is added only when it differs from the one recorded for the
            ' previous page header, so a slip that spans several pages is recorded once. ReDim
            ' Preserve grows the array by one each time. For example, pages for orders A, A, B
            ' leave A and B after the unused element 0.
            ReDim Preserve PubStrPrintedOrderNo(UBound(PubStrPrintedOrderNo) + 1)
            PubStrPrintedOrderNo(UBound(PubStrPrintedOrderNo)) = txtOrderNo.Value & ""
            ObjStrPrintedOrderNoOld = txtOrderNo.Value & ""
        End If

        'タイトル
        Select Case ObjIntPaperType
            ' If the paper type matches none of these cases, the title and caption labels keep
            ' whatever text they already had.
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
        ' The demo label is shown and placed only when PubBlnDemo is set. Otherwise it is hidden
        ' and keeps its layout.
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
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & vbCrLf & txtCodeView.Value
        RtbCustomerTelEtc.Text = txtCutomerTelNoView.Value & ""
        ' The phone box is hidden when its text is only spaces.
        RtbCustomerTelEtc.Visible = (Trim(RtbCustomerTelEtc.Text) <> "")

        '自社情報（表示するものだけ Visible にし、位置は PageHeader_BeforePrint で詰める）
        RtbUserNmTopInfo.Text = txtUserNmTopInfo.Value & ""
        ' The two user names come from global variables, not from report fields.
        RtbUserName1.Text = PubStr_UserName1 & ""
        RtbUserName2.Text = PubStr_UserName2 & ""
        RtbUserAdress1.Text = txtJishaPostNo.Value & ""
        RtbUserAdress2.Text = txtJishaAdress1.Value & ""
        RtbUserAdress3.Text = txtJishaAdress2.Value & ""
        RtbUserAdress4.Text = txtJishaAdress3.Value & ""
        RtbUserTelFax.Text = txtJishaTelFax.Value & ""
        ' The "担当:" prefix is added only when a staff name exists. An empty text lets the loop
        ' below hide this box.
        If Trim(txtStaffName.Value & "") <> "" Then
            RtbStaffNm.Text = "担当:" & txtStaffName.Value
        Else
            RtbStaffNm.Text = ""
        End If
        ' Each control in ObjRT_JishaJoho is shown only when its trimmed text is non-empty.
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
            txtTotalMoneyView.Value = "\" & P_NumFormatVB(txtSeikyu.Value, "#,##0") & "－"
        Else
            txtZenkaiSeikyuGaku.Value = ""
            txtGonyukinGaku.Value = ""
            txtKurikoshiGaku.Value = ""
            txtKonkaiOkaiageGaku.Value = ""
            txtTotalTaxView.Value = ""
            txtTotalMoneyView.Value = ""
            ' This clears the caption that the paper-type switch set above, so on later pages the
            ' switch has to run before this step.
            lblTotalMoneyInfo.Text = ""
        End If

        ' The line counter restarts at each page header. Detail_Format increments it once per
        ' detail row, so it counts rows on the current page.
        ObjIntLineCnt = 0
    End Sub

    ''' <summary>
    ''' 欠落していたページフッターの書式設定（枠なしの InvoiceReport3 と同じ）：202 の１ページ目だけ振込先を出す。
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The text is cleared first so that every page except page 1 of type 202 shows no transfer
        ' details, rather than text left from an earlier page.
        Me.lblFurikomiInfo.Text = ""
        If CStr(Me.txtPagesPH.Value & "") = "1" AndAlso ObjIntPaperType = 202 Then
            Me.lblFurikomiInfo.Text = Me.txtFurikomi1.Value & vbCrLf & Me.txtFurikomi2.Value & Space(1) & Me.txtFurikomi3.Value & vbCrLf & _
                                      Me.txtFurikomi4.Value & Space(1) & Me.txtFurikomi5.Value & ""
        End If
        ' The counter is reset again at the footer, so a new page starts from zero even before its
        ' header runs.
        ObjIntLineCnt = 0
    End Sub

    ''' <summary>
    ''' 欠落していた明細の書式設定（InvoiceReport3 と同じ）：行金額、評価版の帯。
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' This counts the detail rows printed since the last page header or footer reset.
        ObjIntLineCnt = ObjIntLineCnt + 1
        Me.txtLineTotalMoney.Value = MjComStringProc.P_NumFormatVB(Me.txtMemSeikyu.Value, "#,###")
        Me.labelHyoukabanInfoDtl.Visible = PubBlnDemo
        If PubBlnDemo Then
            Me.labelHyoukabanInfoDtl.Left = 0.2
            Me.labelHyoukabanInfoDtl.Top = 0
            Me.labelHyoukabanInfoDtl.Width = 6.6
            Me.labelHyoukabanInfoDtl.Height = 0.2
        End If
    End Sub

    ''' <summary>
    ''' 欠落していたグループフッターの書式設定（InvoiceReport3 と同じ）：税の注記。
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' A space is appended before trimming so that a null value compares as blank. When the
        ' first tax note is blank, only the second is shown, without the two-space separator.
        If Trim(Me.txtTaxInfoGF.Value & Space(1)) <> "" Then
            Me.lblTaxInfo.Text = Me.txtTaxInfoGF.Value & "  " & Me.txtTaxInfoGF2.Value & ""
        Else
            Me.lblTaxInfo.Text = Me.txtTaxInfoGF2.Value & ""
        End If
    End Sub

End Class
