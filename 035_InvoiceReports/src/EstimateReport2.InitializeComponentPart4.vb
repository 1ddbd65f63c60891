Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Web
Imports System.Drawing

Partial Public Class EstimateReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "InitializeComponent"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'txtTaxNoneInfo
        '
        Me.txtTaxNoneInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxNoneInfo.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxNoneInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxNoneInfo.Height = 0.6!
        Me.txtTaxNoneInfo.Left = 6.0!
        Me.txtTaxNoneInfo.Name = "txtTaxNoneInfo"
        Me.txtTaxNoneInfo.Style = "font-size: 9pt; font-family: ＭＳ 明朝; white-space: inherit; "
        Me.txtTaxNoneInfo.Text = "※本お見積書の金額には消費税等の金額は含まれていません。"
        Me.txtTaxNoneInfo.Top = 2.7!
        Me.txtTaxNoneInfo.Width = 1.15!
        ' 
        'Detail
        ' 
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPages, Me.txtMaxPages, Me.BlcNoBox, Me.DescriptionBox, Me.txtPrice, Me.txtTax, Me.txtSuryo, Me.txtUnit, Me.txtLineTotalMoney, Me.labelHyoukabanInfoDtl, Me.txtDtlGhBrake, Me.TextBox1})
        Me.Detail.Height = 0.167!
        Me.Detail.Name = "Detail"
        ' 
        'txtPages
        ' 
        Me.txtPages.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPages.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPages.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPages.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPages.Border.RightColor = System.Drawing.Color.Black
        Me.txtPages.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPages.Border.TopColor = System.Drawing.Color.Black
        Me.txtPages.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPages.CanGrow = False
        Me.txtPages.Height = 0.157!
        Me.txtPages.Left = 0.0!
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Style = "color: Red; text-align: center; vertical-align: middle; "
        Me.txtPages.Text = "TextBox3"
        Me.txtPages.Top = 0.0!
        Me.txtPages.Visible = False
        Me.txtPages.Width = 0.27!
        ' 
        'txtMaxPages
        ' 
        Me.txtMaxPages.Border.BottomColor = System.Drawing.Color.Black
        Me.txtMaxPages.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPages.Border.LeftColor = System.Drawing.Color.Black
        Me.txtMaxPages.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPages.Border.RightColor = System.Drawing.Color.Black
        Me.txtMaxPages.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPages.Border.TopColor = System.Drawing.Color.Black
        Me.txtMaxPages.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPages.CanGrow = False
        Me.txtMaxPages.Height = 0.2!
        Me.txtMaxPages.Left = 0.2!
        Me.txtMaxPages.Name = "txtMaxPages"
        Me.txtMaxPages.Style = "color: Red; "
        Me.txtMaxPages.Text = "TextBox3"
        Me.txtMaxPages.Top = 0.0!
        Me.txtMaxPages.Visible = False
        Me.txtMaxPages.Width = 0.2!
        ' 
        'BlcNoBox
        ' 
        Me.BlcNoBox.Border.BottomColor = System.Drawing.Color.Black
        Me.BlcNoBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.BlcNoBox.Border.LeftColor = System.Drawing.Color.Black
        Me.BlcNoBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.BlcNoBox.Border.RightColor = System.Drawing.Color.Black
        Me.BlcNoBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.BlcNoBox.Border.TopColor = System.Drawing.Color.Black
        Me.BlcNoBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.BlcNoBox.CanGrow = False
        Me.BlcNoBox.Height = 0.2!
        Me.BlcNoBox.Left = 0.0!
        Me.BlcNoBox.Name = "BlcNoBox"
        Me.BlcNoBox.Style = "color: Red; "
        Me.BlcNoBox.Text = "TextBox3"
        Me.BlcNoBox.Top = 0.0!
        Me.BlcNoBox.Visible = False
        Me.BlcNoBox.Width = 0.2!
        ' 
        'DescriptionBox
        ' 
        Me.DescriptionBox.Border.BottomColor = System.Drawing.Color.Black
        Me.DescriptionBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.DescriptionBox.Border.LeftColor = System.Drawing.Color.Black
        Me.DescriptionBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.DescriptionBox.Border.RightColor = System.Drawing.Color.Black
        Me.DescriptionBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.DescriptionBox.Border.TopColor = System.Drawing.Color.Black
        Me.DescriptionBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.DescriptionBox.CanGrow = False
        Me.DescriptionBox.Height = 0.157!
        Me.DescriptionBox.Left = 0.2!
        Me.DescriptionBox.MultiLine = False
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.Style = "background-color: White; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: " & "nowrap; vertical-align: middle; "
        Me.DescriptionBox.Text = "12345678901234567890123456789012345678901234567890123456789012345678901234567890"
        Me.DescriptionBox.Top = 0.0!
        Me.DescriptionBox.Width = 3.95!
        ' 
        'txtPrice
        ' 
        Me.txtPrice.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrice.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrice.Border.RightColor = System.Drawing.Color.Black
        Me.txtPrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrice.Border.TopColor = System.Drawing.Color.Black
        Me.txtPrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrice.CanGrow = False
        Me.txtPrice.Height = 0.157!
        Me.txtPrice.Left = 4.15!
        Me.txtPrice.MultiLine = False
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝" & "; white-space: nowrap; vertical-align: middle; "
        Me.txtPrice.Text = "34,567,890"
        Me.txtPrice.Top = 0.0!
        Me.txtPrice.Width = 0.94!
        ' 
        'txtTax
        ' 
        Me.txtTax.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTax.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTax.Border.RightColor = System.Drawing.Color.Black
        Me.txtTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTax.Border.TopColor = System.Drawing.Color.Black
        Me.txtTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTax.CanGrow = False
        Me.txtTax.Height = 0.2!
        Me.txtTax.Left = 0.0!
        Me.txtTax.MultiLine = False
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Style = "text-align: center; background-color: White; font-size: 9pt; font-family: ＭＳ 明朝;" & " white-space: nowrap; vertical-align: middle; "
        Me.txtTax.Text = "TextBox1"
        Me.txtTax.Top = 0.0!
        Me.txtTax.Width = 0.2!
        ' 
        'txtSuryo
        ' 
        Me.txtSuryo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.Border.RightColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.Border.TopColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.CanGrow = False
        Me.txtSuryo.Height = 0.157!
        Me.txtSuryo.Left = 5.09!
        Me.txtSuryo.MultiLine = False
        Me.txtSuryo.Name = "txtSuryo"
        Me.txtSuryo.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝" & "; white-space: nowrap; vertical-align: middle; "
        Me.txtSuryo.Text = "34,567,890"
        Me.txtSuryo.Top = 0.0!
        Me.txtSuryo.Width = 0.492!
        ' 
        'txtUnit
        ' 
        Me.txtUnit.Border.BottomColor = System.Drawing.Color.Black
        Me.txtUnit.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUnit.Border.LeftColor = System.Drawing.Color.Black
        Me.txtUnit.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUnit.Border.RightColor = System.Drawing.Color.Black
        Me.txtUnit.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUnit.Border.TopColor = System.Drawing.Color.Black
        Me.txtUnit.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUnit.CanGrow = False
        Me.txtUnit.Height = 0.157!
        Me.txtUnit.Left = 5.582!
        Me.txtUnit.MultiLine = False
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝" & "; white-space: nowrap; vertical-align: middle; "
        Me.txtUnit.Text = "34,567,890"
        Me.txtUnit.Top = 0.0!
        Me.txtUnit.Width = 0.51!
        ' 
        'txtLineTotalMoney
        ' 
        Me.txtLineTotalMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.txtLineTotalMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLineTotalMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.txtLineTotalMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLineTotalMoney.Border.RightColor = System.Drawing.Color.Black
        Me.txtLineTotalMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLineTotalMoney.Border.TopColor = System.Drawing.Color.Black
        Me.txtLineTotalMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLineTotalMoney.CanGrow = False
        Me.txtLineTotalMoney.Height = 0.158!
        Me.txtLineTotalMoney.Left = 6.092!
        Me.txtLineTotalMoney.MultiLine = False
        Me.txtLineTotalMoney.Name = "txtLineTotalMoney"
        Me.txtLineTotalMoney.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝" & "; white-space: nowrap; vertical-align: middle; "
        Me.txtLineTotalMoney.Text = "34,567,890"
        Me.txtLineTotalMoney.Top = 0.0!
        Me.txtLineTotalMoney.Width = 0.98!
        ' 
        'labelHyoukabanInfoDtl
        ' 
        Me.labelHyoukabanInfoDtl.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfoDtl.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfoDtl.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfoDtl.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfoDtl.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfoDtl.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfoDtl.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfoDtl.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfoDtl.Height = 0.15!
        Me.labelHyoukabanInfoDtl.HyperLink = Nothing
        Me.labelHyoukabanInfoDtl.Left = 0.0!
        Me.labelHyoukabanInfoDtl.Name = "labelHyoukabanInfoDtl"
        Me.labelHyoukabanInfoDtl.Style = "color: DimGray; text-align: center; font-weight: bold; font-size: 8.5pt; white-sp" & "ace: nowrap; vertical-align: middle; "
        Me.labelHyoukabanInfoDtl.Text = "評価版です" & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & "評価版です" & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & "評価版です" & ChrW(12288) & ChrW(12288) &
                  ChrW(12288) & ChrW(12288) & ChrW(12288) & "評価版です" & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & "評価版です" & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & "評価版です"
        Me.labelHyoukabanInfoDtl.Top = 0.0!
        Me.labelHyoukabanInfoDtl.Width = 0.2!
        ' 
        'txtDtlGhBrake
        ' 
        Me.txtDtlGhBrake.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDtlGhBrake.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDtlGhBrake.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDtlGhBrake.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDtlGhBrake.Border.RightColor = System.Drawing.Color.Black
        Me.txtDtlGhBrake.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDtlGhBrake.Border.TopColor = System.Drawing.Color.Black
        Me.txtDtlGhBrake.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDtlGhBrake.Height = 0.15!
        Me.txtDtlGhBrake.Left = 0.0!
        Me.txtDtlGhBrake.Name = "txtDtlGhBrake"
        Me.txtDtlGhBrake.Style = "color: Blue; "
        Me.txtDtlGhBrake.Text = "TextBox3"
        Me.txtDtlGhBrake.Top = 0.0!
        Me.txtDtlGhBrake.Visible = False
        Me.txtDtlGhBrake.Width = 0.4!
        ' 
        'TextBox1
        ' 
        Me.TextBox1.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Height = 0.15!
        Me.TextBox1.Left = 0.5!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "color: Blue; "
        Me.TextBox1.Text = "TextBox3"
        Me.TextBox1.Top = 0.0!
        Me.TextBox1.Visible = False
        Me.TextBox1.Width = 0.4!
        ' 
        'PageFooter
        ' 
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        ' 
        'GroupHeader1
        ' 
        Me.GroupHeader1.CanGrow = False
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPagesGH, Me.txtGH_OrderNo, Me.txtBrakeKey})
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
        'txtBrakeKey
        ' 
        Me.txtBrakeKey.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBrakeKey.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBrakeKey.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBrakeKey.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBrakeKey.Border.RightColor = System.Drawing.Color.Black
        Me.txtBrakeKey.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBrakeKey.Border.TopColor = System.Drawing.Color.Black
        Me.txtBrakeKey.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBrakeKey.Height = 0.2!
        Me.txtBrakeKey.Left = 0.625!
        Me.txtBrakeKey.Name = "txtBrakeKey"
        Me.txtBrakeKey.Style = "color: Red; "
        Me.txtBrakeKey.Text = "TextBox3"
        Me.txtBrakeKey.Top = 0.0625!
        Me.txtBrakeKey.Visible = False
        Me.txtBrakeKey.Width = 0.2!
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
        Me.lblBillTorokuNo.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mid" & "dle; "
        Me.lblBillTorokuNo.Text = "登録番号：T1234567890123"
        Me.lblBillTorokuNo.Top = 2.45!
        Me.lblBillTorokuNo.Visible = False
        Me.lblBillTorokuNo.Width = 2.5!
        ' 
        'EstimateReport2
        ' 
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.19!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: " & "10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaAdress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaAdress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserNmTopInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaTelFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaAdress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaPostNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaNm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJishaNm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerTelEtc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblToAdrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserNmTopInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserAdress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserAdress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserTelFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTopRight1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerAddress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerTelNoView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodeView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStaffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHanbaiKbnNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserAdress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserAdress4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStaffNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagesPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPagesPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalMoneyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalMoneyView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKazeiTaishoGaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShohizeiTou, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtTotalView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFurikomiInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFurikomi5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagesPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPagesPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPF_Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYYYY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.labelHyoukabanInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemoA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGH_Brake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxKindBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxNoneInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BlcNoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescriptionBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLineTotalMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfoDtl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDtlGhBrake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagesGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGH_OrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBrakeKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBillTorokuNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region

End Class
