Partial Public Class RptHANA4WP3
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "InitializeComponent"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.txtPagesGH.Border.TopColor = System.Drawing.Color.Black
        Me.txtPagesGH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesGH.Height = 0.2!
        Me.txtPagesGH.Left = 0!
        Me.txtPagesGH.Name = "txtPagesGH"
        Me.txtPagesGH.Style = "color: Red; "
        Me.txtPagesGH.Text = "TextBox3"
        Me.txtPagesGH.Top = 0!
        Me.txtPagesGH.Visible = False
        Me.txtPagesGH.Width = 0.2!
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTaxInfo})
        Me.GroupFooter1.Height = 0.2!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblTaxInfo
        '
        Me.lblTaxInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo.Height = 0.18!
        Me.lblTaxInfo.HyperLink = Nothing
        Me.lblTaxInfo.Left = 0.1!
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTaxInfo.Text = "lblTaxInfo"
        Me.lblTaxInfo.Top = 0!
        Me.lblTaxInfo.Width = 6.9!
        '
        'lblBillTorokuNo
        '
        Me.lblBillTorokuNo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblBillTorokuNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBillTorokuNo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblBillTorokuNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBillTorokuNo.Border.RightColor = System.Drawing.Color.Black
        Me.lblBillTorokuNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBillTorokuNo.Border.TopColor = System.Drawing.Color.Black
        Me.lblBillTorokuNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBillTorokuNo.Height = 0.1875!
        Me.lblBillTorokuNo.HyperLink = Nothing
        Me.lblBillTorokuNo.Left = 5.0!
        Me.lblBillTorokuNo.Name = "lblBillTorokuNo"
        Me.lblBillTorokuNo.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertica" & _
            "l-align: top; "
        Me.lblBillTorokuNo.Text = "登録番号：T1234567890123"
        Me.lblBillTorokuNo.Top = 2.0!
        Me.lblBillTorokuNo.Visible = False
        Me.lblBillTorokuNo.Width = 1.9!
        '
        'RptHANA4WP3
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.96!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color" & _
                    ": Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.labelHyoukabanInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblToAdrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSokoKyori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHanbaiKbnNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTopRight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPH1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShameiShashu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKatashikiRuibetsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShadaiBango, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGendokiKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateShaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShonenToroku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateToroku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTopRight2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTopRight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarNameCarKindNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTopRight2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShonenTorokuGEEMM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShadaiBango, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSokoKyori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKatashikiRuibetsuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateShaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGendokiKatashiki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateToroku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerPostNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerTelNoView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodeView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStaffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHanbaiKbnNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaTelFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaAdress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaAdress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaAdress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaPostNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaNm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaNm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserNmTopInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagesPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPagesPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMeisai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNaiyo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLineTotalMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfoPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFooterTaxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShohizeiMoneyView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHikazeiTotalView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalNyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalNyukinGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalMoneyView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKazeiTotalView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFurikomiInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalMoneyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShohizeiMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHikazeiTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShohiyoMoneyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGijutsuMoneyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBuhinMoneyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKazeiTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagesPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPagesPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagesGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
