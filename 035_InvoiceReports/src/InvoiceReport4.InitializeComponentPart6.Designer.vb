Imports System.ComponentModel
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class InvoiceReport4
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'Visual Basic .NET デザイナを使用して変更できます。 
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        'txtTaxInfoGF
        Me.txtTaxInfoGF.Left = 0.0!
        Me.txtTaxInfoGF.MultiLine = false
        Me.txtTaxInfoGF.Name = "txtTaxInfoGF"
        Me.txtTaxInfoGF.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family:" & _ 
            " ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtTaxInfoGF.Text = "\34,567,890-"
        Me.txtTaxInfoGF.Top = 0.0!
        Me.txtTaxInfoGF.Visible = false
        Me.txtTaxInfoGF.Width = 0.2!
        'txtTaxInfoGF2
        Me.txtTaxInfoGF2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTaxInfoGF2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfoGF2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTaxInfoGF2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfoGF2.Border.RightColor = System.Drawing.Color.Black
        Me.txtTaxInfoGF2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfoGF2.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxInfoGF2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfoGF2.CanGrow = false
        Me.txtTaxInfoGF2.Height = 0.2!
        Me.txtTaxInfoGF2.Left = 0.5!
        Me.txtTaxInfoGF2.MultiLine = false
        Me.txtTaxInfoGF2.Name = "txtTaxInfoGF2"
        Me.txtTaxInfoGF2.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family:" & _ 
            " ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtTaxInfoGF2.Text = "\34,567,890-"
        Me.txtTaxInfoGF2.Top = 0.0!
        Me.txtTaxInfoGF2.Visible = false
        Me.txtTaxInfoGF2.Width = 0.2!
        'lblBillTorokuNo
        Me.lblBillTorokuNo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblBillTorokuNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBillTorokuNo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblBillTorokuNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBillTorokuNo.Border.RightColor = System.Drawing.Color.Black
        Me.lblBillTorokuNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBillTorokuNo.Border.TopColor = System.Drawing.Color.Black
        Me.lblBillTorokuNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBillTorokuNo.Height = 0.16!
        Me.lblBillTorokuNo.HyperLink = Nothing
        Me.lblBillTorokuNo.Left = 3.8!
        Me.lblBillTorokuNo.Name = "lblBillTorokuNo"
        Me.lblBillTorokuNo.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mid" & _ 
            "dle; "
        Me.lblBillTorokuNo.Text = "登録番号：T1234567890123"
        Me.lblBillTorokuNo.Top = 3.06!
        Me.lblBillTorokuNo.Visible = false
        Me.lblBillTorokuNo.Width = 2.5!
        'InvoiceReport4
        Me.MasterReport = false
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.95!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; colo"& _ 
                    "r: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.Label1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTotalTaxView,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTotalTax,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTotalMoneyInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtKonkaiOkaiageGaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblKonkaiOkaiageGaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.labelHyoukabanInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblCustomerTelEtc,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblToAdrs,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTopRight1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTopRight2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtOrderNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTopRight1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCarNameCarKindNm,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTopRight2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShonenTorokuGEEMM,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShadaiBango,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSokoKyori,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtKatashikiRuibetsuNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDateShaken,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtGendokiKatashiki,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustomerCd,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtDateToroku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerPostNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustomerGroupName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCustomerStaffName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerAddress1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerAddress2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerAddress3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerTelNoView,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCodeView,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtStaffName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtHanbaiKbnNm,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtJishaTelFax,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtJishaAdress3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtJishaAdress2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtJishaAdress1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtJishaPostNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtJishaNm1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtJishaNm2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUserNmTopInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPagesPH,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtMaxPagesPH,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTotalMoneyView,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblZenkaiSeikyuGaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblGonyukinGaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblKurikoshiGaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtKurikoshiGaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtGonyukinGaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtZenkaiSeikyuGaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtZan,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtNyukin,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShohiyoMoneyTotal,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtGijutsuMoneyTotal,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBuhinMoneyTotal,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtZenkai,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSeikyu,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTaxInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblReportTypeInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo0,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemo5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUri,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtUriTax,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picJisha,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerAddress4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerAddress5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerAddress6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtCutomerAddress7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblBackColor,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTax,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtSuryo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPrice,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DescriptionBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtLineTotalMoney,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtMaxPages,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPages,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtBlcNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtMemSeikyu,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.labelHyoukabanInfoDtl,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblFurikomiInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFurikomi1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFurikomi3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFurikomi2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFurikomi4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtFurikomi5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPagesPF,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtMaxPagesPF,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPF_Notes,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtYobiMemoA,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPagesGH,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtGH_OrderNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTaxInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTaxInfoGF,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTaxInfoGF2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblBillTorokuNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit
    End Sub

End Class
