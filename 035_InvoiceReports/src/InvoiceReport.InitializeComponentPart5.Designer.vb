Partial Public Class InvoiceReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.txtFurikomi1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi1.Border.TopColor = System.Drawing.Color.Black
        Me.txtFurikomi1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi1.Height = 0.2!
        Me.txtFurikomi1.Left = 3.8125!
        Me.txtFurikomi1.Name = "txtFurikomi1"
        Me.txtFurikomi1.Style = "color: Red; "
        Me.txtFurikomi1.Text = "TextBox3"
        Me.txtFurikomi1.Top = 0!
        Me.txtFurikomi1.Visible = False
        Me.txtFurikomi1.Width = 0.2!
        '
        'txtFurikomi3
        '
        Me.txtFurikomi3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFurikomi3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFurikomi3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi3.Border.RightColor = System.Drawing.Color.Black
        Me.txtFurikomi3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi3.Border.TopColor = System.Drawing.Color.Black
        Me.txtFurikomi3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi3.Height = 0.2!
        Me.txtFurikomi3.Left = 4.3125!
        Me.txtFurikomi3.Name = "txtFurikomi3"
        Me.txtFurikomi3.Style = "color: Red; "
        Me.txtFurikomi3.Text = "TextBox3"
        Me.txtFurikomi3.Top = 0!
        Me.txtFurikomi3.Visible = False
        Me.txtFurikomi3.Width = 0.2!
        '
        'txtFurikomi2
        '
        Me.txtFurikomi2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFurikomi2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFurikomi2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi2.Border.RightColor = System.Drawing.Color.Black
        Me.txtFurikomi2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi2.Border.TopColor = System.Drawing.Color.Black
        Me.txtFurikomi2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi2.Height = 0.2!
        Me.txtFurikomi2.Left = 4.0625!
        Me.txtFurikomi2.Name = "txtFurikomi2"
        Me.txtFurikomi2.Style = "color: Red; "
        Me.txtFurikomi2.Text = "TextBox3"
        Me.txtFurikomi2.Top = 0!
        Me.txtFurikomi2.Visible = False
        Me.txtFurikomi2.Width = 0.2!
        '
        'txtFurikomi4
        '
        Me.txtFurikomi4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFurikomi4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFurikomi4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi4.Border.RightColor = System.Drawing.Color.Black
        Me.txtFurikomi4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi4.Border.TopColor = System.Drawing.Color.Black
        Me.txtFurikomi4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi4.Height = 0.2!
        Me.txtFurikomi4.Left = 4.5625!
        Me.txtFurikomi4.Name = "txtFurikomi4"
        Me.txtFurikomi4.Style = "color: Red; "
        Me.txtFurikomi4.Text = "TextBox3"
        Me.txtFurikomi4.Top = 0!
        Me.txtFurikomi4.Visible = False
        Me.txtFurikomi4.Width = 0.2!
        '
        'txtFurikomi5
        '
        Me.txtFurikomi5.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFurikomi5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi5.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFurikomi5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi5.Border.RightColor = System.Drawing.Color.Black
        Me.txtFurikomi5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi5.Border.TopColor = System.Drawing.Color.Black
        Me.txtFurikomi5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi5.Height = 0.2!
        Me.txtFurikomi5.Left = 4.8125!
        Me.txtFurikomi5.Name = "txtFurikomi5"
        Me.txtFurikomi5.Style = "color: Red; "
        Me.txtFurikomi5.Text = "TextBox3"
        Me.txtFurikomi5.Top = 0!
        Me.txtFurikomi5.Visible = False
        Me.txtFurikomi5.Width = 0.2!
        '
        'txtPagesPF
        '
        Me.txtPagesPF.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPagesPF.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesPF.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPagesPF.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesPF.Border.RightColor = System.Drawing.Color.Black
        Me.txtPagesPF.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesPF.Border.TopColor = System.Drawing.Color.Black
        Me.txtPagesPF.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesPF.Height = 0.2!
        Me.txtPagesPF.Left = 3.5625!
        Me.txtPagesPF.Name = "txtPagesPF"
        Me.txtPagesPF.Style = "color: Red; "
        Me.txtPagesPF.Text = "TextBox3"
        Me.txtPagesPF.Top = 0!
        Me.txtPagesPF.Visible = False
        Me.txtPagesPF.Width = 0.2!
        '
        'txtMaxPagesPF
        '
        Me.txtMaxPagesPF.Border.BottomColor = System.Drawing.Color.Black
        Me.txtMaxPagesPF.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPagesPF.Border.LeftColor = System.Drawing.Color.Black
        Me.txtMaxPagesPF.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPagesPF.Border.RightColor = System.Drawing.Color.Black
        Me.txtMaxPagesPF.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPagesPF.Border.TopColor = System.Drawing.Color.Black
        Me.txtMaxPagesPF.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPagesPF.Height = 0.2!
        Me.txtMaxPagesPF.Left = 3.375!
        Me.txtMaxPagesPF.Name = "txtMaxPagesPF"
        Me.txtMaxPagesPF.Style = "color: Red; "
        Me.txtMaxPagesPF.Text = "TextBox3"
        Me.txtMaxPagesPF.Top = 0!
        Me.txtMaxPagesPF.Visible = False
        Me.txtMaxPagesPF.Width = 0.2!
        '
        'PF_Line1
        '
        Me.PF_Line1.Border.BottomColor = System.Drawing.Color.Black
        Me.PF_Line1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line1.Border.LeftColor = System.Drawing.Color.Black
        Me.PF_Line1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line1.Border.RightColor = System.Drawing.Color.Black
        Me.PF_Line1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line1.Border.TopColor = System.Drawing.Color.Black
        Me.PF_Line1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line1.Height = 0!
        Me.PF_Line1.Left = 0.1!
        Me.PF_Line1.LineWeight = 1.0!
        Me.PF_Line1.Name = "PF_Line1"
        Me.PF_Line1.Top = 1.0!
        Me.PF_Line1.Width = 6.8!
        Me.PF_Line1.X1 = 0.1!
        Me.PF_Line1.X2 = 6.9!
        Me.PF_Line1.Y1 = 1.0!
        Me.PF_Line1.Y2 = 1.0!
        '
        'PF_Line4
        '
        Me.PF_Line4.Border.BottomColor = System.Drawing.Color.Black
        Me.PF_Line4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line4.Border.LeftColor = System.Drawing.Color.Black
        Me.PF_Line4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line4.Border.RightColor = System.Drawing.Color.Black
        Me.PF_Line4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line4.Border.TopColor = System.Drawing.Color.Black
        Me.PF_Line4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line4.Height = 1.0!
        Me.PF_Line4.Left = 0.1!
        Me.PF_Line4.LineWeight = 1.0!
        Me.PF_Line4.Name = "PF_Line4"
        Me.PF_Line4.Top = 0!
        Me.PF_Line4.Width = 0!
        Me.PF_Line4.X1 = 0.1!
        Me.PF_Line4.X2 = 0.1!
        Me.PF_Line4.Y1 = 0!
        Me.PF_Line4.Y2 = 1.0!
        '
        'PF_Line2
        '
        Me.PF_Line2.Border.BottomColor = System.Drawing.Color.Black
        Me.PF_Line2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line2.Border.LeftColor = System.Drawing.Color.Black
        Me.PF_Line2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line2.Border.RightColor = System.Drawing.Color.Black
        Me.PF_Line2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line2.Border.TopColor = System.Drawing.Color.Black
        Me.PF_Line2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line2.Height = 1.0!
        Me.PF_Line2.Left = 6.9!
        Me.PF_Line2.LineWeight = 1.0!
        Me.PF_Line2.Name = "PF_Line2"
        Me.PF_Line2.Top = 0!
        Me.PF_Line2.Width = 0!
        Me.PF_Line2.X1 = 6.9!
        Me.PF_Line2.X2 = 6.9!
        Me.PF_Line2.Y1 = 0!
        Me.PF_Line2.Y2 = 1.0!
        '
        'PF_Line3
        '
        Me.PF_Line3.Border.BottomColor = System.Drawing.Color.Black
        Me.PF_Line3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line3.Border.LeftColor = System.Drawing.Color.Black
        Me.PF_Line3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line3.Border.RightColor = System.Drawing.Color.Black
        Me.PF_Line3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line3.Border.TopColor = System.Drawing.Color.Black
        Me.PF_Line3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.PF_Line3.Height = 0!
        Me.PF_Line3.Left = 0.1!
        Me.PF_Line3.LineWeight = 1.0!
        Me.PF_Line3.Name = "PF_Line3"
        Me.PF_Line3.Top = 0!
        Me.PF_Line3.Width = 6.8!
        Me.PF_Line3.X1 = 0.1!
        Me.PF_Line3.X2 = 6.9!
        Me.PF_Line3.Y1 = 0!
        Me.PF_Line3.Y2 = 0!
        '
        'txtPF_Notes
        '
        Me.txtPF_Notes.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPF_Notes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPF_Notes.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPF_Notes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPF_Notes.Border.RightColor = System.Drawing.Color.Black
        Me.txtPF_Notes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPF_Notes.Border.TopColor = System.Drawing.Color.Black
        Me.txtPF_Notes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPF_Notes.Height = 0.2!
        Me.txtPF_Notes.Left = 3.5625!
        Me.txtPF_Notes.Name = "txtPF_Notes"
        Me.txtPF_Notes.Style = "color: Red; "
        Me.txtPF_Notes.Text = "TextBox3"
        Me.txtPF_Notes.Top = 0.2625!
        Me.txtPF_Notes.Visible = False
        Me.txtPF_Notes.Width = 0.2!
        '
        'txtYobiMemoA
        '
        Me.txtYobiMemoA.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemoA.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemoA.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemoA.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemoA.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemoA.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemoA.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemoA.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemoA.Height = 0.2!
        Me.txtYobiMemoA.Left = 4.8125!
        Me.txtYobiMemoA.Name = "txtYobiMemoA"
        Me.txtYobiMemoA.Style = "color: Red; "
        Me.txtYobiMemoA.Text = "TextBox3"
        Me.txtYobiMemoA.Top = 0.2625!
        Me.txtYobiMemoA.Visible = False
        Me.txtYobiMemoA.Width = 0.2!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanGrow = False
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPagesGH, Me.txtGH_OrderNo})
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtPagesGH
        '
        Me.txtPagesGH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPagesGH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesGH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPagesGH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesGH.Border.RightColor = System.Drawing.Color.Black
        Me.txtPagesGH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesGH.Border.TopColor = System.Drawing.Color.Black
        Me.txtPagesGH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesGH.Height = 0.2!
        Me.txtPagesGH.Left = 0.0!
        Me.txtPagesGH.Name = "txtPagesGH"
        Me.txtPagesGH.Style = "color: Red; "
        Me.txtPagesGH.Text = "TextBox3"
        Me.txtPagesGH.Top = 0.0!
        Me.txtPagesGH.Visible = False
        Me.txtPagesGH.Width = 0.2!
        '
        'txtGH_OrderNo
        '
        Me.txtGH_OrderNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGH_OrderNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_OrderNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGH_OrderNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_OrderNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtGH_OrderNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_OrderNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtGH_OrderNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_OrderNo.Height = 0.2!
        Me.txtGH_OrderNo.Left = 0.0!
        Me.txtGH_OrderNo.Name = "txtGH_OrderNo"
        Me.txtGH_OrderNo.Style = "color: Red; "
        Me.txtGH_OrderNo.Text = "TextBox3"
        Me.txtGH_OrderNo.Top = 0.2625!
        Me.txtGH_OrderNo.Visible = False
        Me.txtGH_OrderNo.Width = 0.2!
        '
        'GroupFooter1
        '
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
        Me.lblTaxInfo.Top = 0.0!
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
        Me.lblBillTorokuNo.Height = 0.2!
        Me.lblBillTorokuNo.HyperLink = Nothing
        Me.lblBillTorokuNo.Left = 3.8!
        Me.lblBillTorokuNo.Name = "lblBillTorokuNo"
        Me.lblBillTorokuNo.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; " & _
            ""
        Me.lblBillTorokuNo.Text = "登録番号：T1234567890123"
        Me.lblBillTorokuNo.Top = 2.0!
        Me.lblBillTorokuNo.Visible = False
        Me.lblBillTorokuNo.Width = 2.5!
        '
        'InvoiceReport
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.95!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" & _
                    "ack; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.labelHyoukabanInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerTelEtc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblToAdrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTopRight1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMeisai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.lblTotalMoneyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalMoneyView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiTaishoGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShohizeiTou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHikazeiTaishogaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHikazeiTotalView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShohizeiMoneyView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKazeiTotalView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShohizeiMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHikazeiTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShohiyoMoneyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGijutsuMoneyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBuhinMoneyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKazeiTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportTypeInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJisha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxNoneInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxKbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGH_Brake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNaiyo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLineTotalMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBlcNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfoDtl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDtlGhBrake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFurikomiInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagesPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPagesPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPF_Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagesGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGH_OrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
