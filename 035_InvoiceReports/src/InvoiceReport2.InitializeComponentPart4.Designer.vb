Partial Public Class InvoiceReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '欠落していた設計部分：他の部分や同種の帳票と同じ位置に、コードとDataFieldが名指すコントロールを置く
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPagesGH, Me.txtGH_OrderNo, Me.txtBrakeKey})
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtNaiyo, Me.txtPrice, Me.txtTax, Me.txtSuryo, Me.txtUnit, Me.txtMaxPages, Me.txtPages, Me.txtBlcNo, Me.txtLineTotalMoney, Me.txtMemSeikyu, Me.labelHyoukabanInfoDtl})
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTaxInfo, Me.txtTaxInfoGF, Me.txtTaxInfoGF2})
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupFooter1.Height = 0.2!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        Me.PageFooter.Height = 1.03!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtPagesGH
        '
        Me.txtPagesGH.Height = 0.2!
        Me.txtPagesGH.Left = 0.0!
        Me.txtPagesGH.Top = 0.0!
        Me.txtPagesGH.Width = 0.2!
        Me.txtPagesGH.Name = "txtPagesGH"
        Me.txtPagesGH.Style = "color: Red; "
        Me.txtPagesGH.Text = "TextBox3"
        Me.txtPagesGH.Visible = False
        '
        'txtNaiyo
        '
        Me.txtNaiyo.Height = 0.2!
        Me.txtNaiyo.Left = 0.2!
        Me.txtNaiyo.Top = 0.0!
        Me.txtNaiyo.Width = 4.25!
        Me.txtNaiyo.Name = "txtNaiyo"
        Me.txtNaiyo.Style = "font-size: 9pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middl" & "e; "
        Me.txtNaiyo.Text = "12345678901234567890123456789012345678901234567890123456789012345678901234567890"
        Me.txtNaiyo.CanGrow = False
        Me.txtNaiyo.MultiLine = False
        '
        'txtPrice
        '
        Me.txtPrice.Height = 0.2!
        Me.txtPrice.Left = 4.45!
        Me.txtPrice.Top = 0.0!
        Me.txtPrice.Width = 0.7!
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; v" & "ertical-align: middle; "
        Me.txtPrice.Text = "34,567,890"
        Me.txtPrice.CanGrow = False
        Me.txtPrice.MultiLine = False
        '
        'txtTax
        '
        Me.txtTax.Height = 0.2!
        Me.txtTax.Left = 0.0!
        Me.txtTax.Top = 0.0!
        Me.txtTax.Width = 0.2!
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; white-space: nowrap; v" & "ertical-align: middle; "
        Me.txtTax.Text = "tax"
        Me.txtTax.CanGrow = False
        Me.txtTax.MultiLine = False
        '
        'txtSuryo
        '
        Me.txtSuryo.Height = 0.2!
        Me.txtSuryo.Left = 5.15!
        Me.txtSuryo.Top = 0.0!
        Me.txtSuryo.Width = 0.75!
        Me.txtSuryo.Name = "txtSuryo"
        Me.txtSuryo.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; v" & "ertical-align: middle; "
        Me.txtSuryo.Text = "34,567,890"
        Me.txtSuryo.CanGrow = False
        Me.txtSuryo.MultiLine = False
        '
        'txtUnit
        '
        Me.txtUnit.Height = 0.157!
        Me.txtUnit.Left = 5.582!
        Me.txtUnit.Top = 0.0!
        Me.txtUnit.Width = 0.51!
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝" & "; white-space: nowrap; vertical-align: middle; "
        Me.txtUnit.Text = "34,567,890"
        Me.txtUnit.CanGrow = False
        Me.txtUnit.MultiLine = False
        '
        'txtMaxPages
        '
        Me.txtMaxPages.Height = 0.2!
        Me.txtMaxPages.Left = 3.0!
        Me.txtMaxPages.Top = 0.0!
        Me.txtMaxPages.Width = 0.2!
        Me.txtMaxPages.Name = "txtMaxPages"
        Me.txtMaxPages.Style = "color: Red; "
        Me.txtMaxPages.Text = "TextBox3"
        Me.txtMaxPages.Visible = False
        '
        'txtPages
        '
        Me.txtPages.Height = 0.2!
        Me.txtPages.Left = 2.0!
        Me.txtPages.Top = 0.0!
        Me.txtPages.Width = 0.2!
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Style = "color: Red; "
        Me.txtPages.Text = "TextBox3"
        Me.txtPages.Visible = False
        '
        'lblTaxInfo
        '
        Me.lblTaxInfo.Height = 0.18!
        Me.lblTaxInfo.Left = 0.1!
        Me.lblTaxInfo.Top = 0.0!
        Me.lblTaxInfo.Width = 6.9!
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        '
        'txtBlcNo
        '
        Me.txtBlcNo.Height = 0.2!
        Me.txtBlcNo.Left = 0.0!
        Me.txtBlcNo.Top = 0.0!
        Me.txtBlcNo.Width = 0.2!
        Me.txtBlcNo.Name = "txtBlcNo"
        Me.txtBlcNo.Style = "color: Red; "
        Me.txtBlcNo.Text = "TextBox3"
        Me.txtBlcNo.Visible = False
        '
        'txtGH_OrderNo
        '
        Me.txtGH_OrderNo.Height = 0.2!
        Me.txtGH_OrderNo.Left = 0.0!
        Me.txtGH_OrderNo.Top = 0.2625!
        Me.txtGH_OrderNo.Width = 0.2!
        Me.txtGH_OrderNo.Name = "txtGH_OrderNo"
        Me.txtGH_OrderNo.Style = "color: Red; "
        Me.txtGH_OrderNo.Text = "TextBox3"
        Me.txtGH_OrderNo.Visible = False
        '
        'txtLineTotalMoney
        '
        Me.txtLineTotalMoney.Height = 0.2!
        Me.txtLineTotalMoney.Left = 5.9!
        Me.txtLineTotalMoney.Top = 0.0!
        Me.txtLineTotalMoney.Width = 0.95!
        Me.txtLineTotalMoney.Name = "txtLineTotalMoney"
        Me.txtLineTotalMoney.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; v" & "ertical-align: middle; "
        Me.txtLineTotalMoney.Text = "34,567,890"
        Me.txtLineTotalMoney.CanGrow = False
        Me.txtLineTotalMoney.MultiLine = False
        '
        'txtBrakeKey
        '
        Me.txtBrakeKey.Height = 0.2!
        Me.txtBrakeKey.Left = 0.625!
        Me.txtBrakeKey.Top = 0.0625!
        Me.txtBrakeKey.Width = 0.2!
        Me.txtBrakeKey.Name = "txtBrakeKey"
        Me.txtBrakeKey.Style = "color: Red; "
        Me.txtBrakeKey.Text = "TextBox3"
        Me.txtBrakeKey.Visible = False
        '
        'txtKonkaiOkaiageGaku
        '
        Me.txtKonkaiOkaiageGaku.Height = 0.3!
        Me.txtKonkaiOkaiageGaku.Left = 3.6!
        Me.txtKonkaiOkaiageGaku.Name = "txtKonkaiOkaiageGaku"
        Me.txtKonkaiOkaiageGaku.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtKonkaiOkaiageGaku.Text = ""
        Me.txtKonkaiOkaiageGaku.Top = 3.0100000000000002!
        Me.txtKonkaiOkaiageGaku.Width = 1.11!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.Left = 0!
        Me.Label2.Name = "Label2"
        Me.Label2.Top = 0!
        Me.Label2.Visible = False
        Me.Label2.Width = 0.2!
        '
        'txtKurikoshiGaku
        '
        Me.txtKurikoshiGaku.Height = 0.3!
        Me.txtKurikoshiGaku.Left = 2.42!
        Me.txtKurikoshiGaku.Name = "txtKurikoshiGaku"
        Me.txtKurikoshiGaku.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtKurikoshiGaku.Text = ""
        Me.txtKurikoshiGaku.Top = 3.0100000000000002!
        Me.txtKurikoshiGaku.Width = 1.11!
        '
        'txtTotalTaxView
        '
        Me.txtTotalTaxView.Height = 0.3!
        Me.txtTotalTaxView.Left = 4.8!
        Me.txtTotalTaxView.Name = "txtTotalTaxView"
        Me.txtTotalTaxView.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtTotalTaxView.Text = ""
        Me.txtTotalTaxView.Top = 3.0100000000000002!
        Me.txtTotalTaxView.Width = 1.11!
        '
        'lblTotalTax
        '
        Me.lblTotalTax.Height = 0.18!
        Me.lblTotalTax.Left = 4.8!
        Me.lblTotalTax.Name = "lblTotalTax"
        Me.lblTotalTax.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblTotalTax.Text = "消費税等"
        Me.lblTotalTax.Top = 2.83!
        Me.lblTotalTax.Width = 1.11!
        '
        'txtUri
        '
        Me.txtUri.Height = 0.2!
        Me.txtUri.Left = 3.1875!
        Me.txtUri.Top = 1.625!
        Me.txtUri.Width = 0.2!
        Me.txtUri.Name = "txtUri"
        Me.txtUri.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtUri.Text = "\34,567,890-"
        Me.txtUri.Visible = False
        Me.txtUri.CanGrow = False
        Me.txtUri.MultiLine = False
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 3.5!
        Me.TextBox1.Top = 1.3125!
        Me.TextBox1.Width = 0.2!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-famil" & "y: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.TextBox1.Text = "\34,567,890-"
        Me.TextBox1.Visible = False
        Me.TextBox1.CanGrow = False
        Me.TextBox1.MultiLine = False
        '
        'txtUriTax
        '
        Me.txtUriTax.Height = 0.2!
        Me.txtUriTax.Left = 3.5!
        Me.txtUriTax.Top = 1.6875!
        Me.txtUriTax.Width = 0.2!
        Me.txtUriTax.Name = "txtUriTax"
        Me.txtUriTax.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-famil" & "y: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtUriTax.Text = "\34,567,890-"
        Me.txtUriTax.Visible = False
        Me.txtUriTax.CanGrow = False
        Me.txtUriTax.MultiLine = False
        '
        'txtSeikyu
        '
        Me.txtSeikyu.Height = 0.2!
        Me.txtSeikyu.Left = 0!
        Me.txtSeikyu.Name = "txtSeikyu"
        Me.txtSeikyu.Top = 0!
        Me.txtSeikyu.Visible = False
        Me.txtSeikyu.Width = 0.2!
        '
        'txtZan
        '
        Me.txtZan.Height = 0.2!
        Me.txtZan.Left = 2.9375!
        Me.txtZan.Top = 1.875!
        Me.txtZan.Width = 0.2!
        Me.txtZan.Name = "txtZan"
        Me.txtZan.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtZan.Text = "\4,761,904"
        Me.txtZan.Visible = False
        Me.txtZan.CanGrow = False
        Me.txtZan.MultiLine = False
        '
        'txtNyukin
        '
        Me.txtNyukin.Height = 0.2!
        Me.txtNyukin.Left = 2.625!
        Me.txtNyukin.Top = 1.875!
        Me.txtNyukin.Width = 0.2!
        Me.txtNyukin.Name = "txtNyukin"
        Me.txtNyukin.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtNyukin.Text = "34,567,890"
        Me.txtNyukin.Visible = False
        Me.txtNyukin.CanGrow = False
        Me.txtNyukin.MultiLine = False
        '
        'txtZenkai
        '
        Me.txtZenkai.Height = 0.2!
        Me.txtZenkai.Left = 2.375!
        Me.txtZenkai.Top = 2.0!
        Me.txtZenkai.Width = 0.2!
        Me.txtZenkai.Name = "txtZenkai"
        Me.txtZenkai.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtZenkai.Text = "34,567,890"
        Me.txtZenkai.Visible = False
        Me.txtZenkai.CanGrow = False
        Me.txtZenkai.MultiLine = False
        '
        'txtTaxInfoGF
        '
        Me.txtTaxInfoGF.Height = 0.2!
        Me.txtTaxInfoGF.Left = 0.0!
        Me.txtTaxInfoGF.Top = 0.0!
        Me.txtTaxInfoGF.Width = 0.2!
        Me.txtTaxInfoGF.Name = "txtTaxInfoGF"
        Me.txtTaxInfoGF.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family" & ": ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtTaxInfoGF.Text = "\34,567,890-"
        Me.txtTaxInfoGF.Visible = False
        Me.txtTaxInfoGF.CanGrow = False
        Me.txtTaxInfoGF.MultiLine = False
        '
        'txtMemSeikyu
        '
        Me.txtMemSeikyu.Height = 0.2!
        Me.txtMemSeikyu.Left = 5.0!
        Me.txtMemSeikyu.Top = 0.0!
        Me.txtMemSeikyu.Width = 0.2!
        Me.txtMemSeikyu.Name = "txtMemSeikyu"
        Me.txtMemSeikyu.Style = "color: Red; "
        Me.txtMemSeikyu.Text = "TextBox3"
        Me.txtMemSeikyu.Visible = False
        '
        'txtYobiMemoA
        '
        Me.txtYobiMemoA.Height = 0.2!
        Me.txtYobiMemoA.Left = 0.0!
        Me.txtYobiMemoA.Top = 0.0!
        Me.txtYobiMemoA.Width = 0.2!
        Me.txtYobiMemoA.Name = "txtYobiMemoA"
        Me.txtYobiMemoA.Style = "color: Red; "
        Me.txtYobiMemoA.Text = "TextBox3"
        Me.txtYobiMemoA.Visible = False
        '
        'labelHyoukabanInfoDtl
        '
        Me.labelHyoukabanInfoDtl.Height = 0.2!
        Me.labelHyoukabanInfoDtl.Left = 0.0!
        Me.labelHyoukabanInfoDtl.Top = 0.0!
        Me.labelHyoukabanInfoDtl.Width = 0.2!
        Me.labelHyoukabanInfoDtl.Name = "labelHyoukabanInfoDtl"
        Me.labelHyoukabanInfoDtl.Style = "color: DimGray; text-align: center; font-weight: bold; font-size: 9pt; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.labelHyoukabanInfoDtl.Text = "評価版です　　　　　評価版です　　　　　評価版です　　　　　評価版です　　　　　評価版です　　　　　評価版です"
        Me.labelHyoukabanInfoDtl.Visible = False
    End Sub

End Class
