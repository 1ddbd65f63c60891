Imports System.Data.SqlClient
Imports CUS00040.CS_HanyouMod
Imports HAN00030.CS_InjiMod

Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptHANA4WP2))
        Me.RtbUserNmTopInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserNmTopInfo.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserNmTopInfo.Height = 0.1!
        Me.RtbUserNmTopInfo.Left = 3.8!
        Me.RtbUserNmTopInfo.Name = "RtbUserNmTopInfo"
        Me.RtbUserNmTopInfo.RTF = resources.GetString("RtbUserNmTopInfo.RTF")
        Me.RtbUserNmTopInfo.Top = 1.0!
        Me.RtbUserNmTopInfo.Width = 3.05!
        Me.txtCutomerAddress5.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress5.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress5.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress5.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress5.Height = 0.2!
        Me.txtCutomerAddress5.Left = 3.5625!
        Me.txtCutomerAddress5.Name = "txtCutomerAddress5"
        Me.txtCutomerAddress5.Style = "color: Red; "
        Me.txtCutomerAddress5.Text = "TextBox3"
        Me.txtCutomerAddress5.Top = 0.8125!
        Me.txtCutomerAddress5.Visible = False
        Me.txtCutomerAddress5.Width = 0.2!
        Me.txtCutomerAddress4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress4.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress4.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress4.Height = 0.2!
        Me.txtCutomerAddress4.Left = 3.5625!
        Me.txtCutomerAddress4.Name = "txtCutomerAddress4"
        Me.txtCutomerAddress4.Style = "color: Red; "
        Me.txtCutomerAddress4.Text = "TextBox3"
        Me.txtCutomerAddress4.Top = 0.5625!
        Me.txtCutomerAddress4.Visible = False
        Me.txtCutomerAddress4.Width = 0.2!
        Me.txtCutomerAddress6.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress6.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress6.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress6.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress6.Height = 0.2!
        Me.txtCutomerAddress6.Left = 3.75!
        Me.txtCutomerAddress6.Name = "txtCutomerAddress6"
        Me.txtCutomerAddress6.Style = "color: Red; "
        Me.txtCutomerAddress6.Text = "TextBox3"
        Me.txtCutomerAddress6.Top = 0.5625!
        Me.txtCutomerAddress6.Visible = False
        Me.txtCutomerAddress6.Width = 0.2!
        Me.txtCutomerAddress7.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress7.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress7.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress7.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress7.Height = 0.2!
        Me.txtCutomerAddress7.Left = 3.75!
        Me.txtCutomerAddress7.Name = "txtCutomerAddress7"
        Me.txtCutomerAddress7.Style = "color: Red; "
        Me.txtCutomerAddress7.Text = "TextBox3"
        Me.txtCutomerAddress7.Top = 0.8125!
        Me.txtCutomerAddress7.Visible = False
        Me.txtCutomerAddress7.Width = 0.2!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtNaiyo, Me.txtPrice, Me.txtTax, Me.txtSuryo, Me.txtLineTotalMoney, Me.Line20, Me.Line21, Me.Line22, Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.txtMaxPages, Me.txtPages})
        Me.Detail.Height = 0.198!
        Me.Detail.Name = "Detail"
        '
        'txtNaiyo
        '
        Me.txtNaiyo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNaiyo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNaiyo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNaiyo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNaiyo.Border.RightColor = System.Drawing.Color.Black
        Me.txtNaiyo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNaiyo.Border.TopColor = System.Drawing.Color.Black
        Me.txtNaiyo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNaiyo.CanGrow = False
        Me.txtNaiyo.Height = 0.2!
        Me.txtNaiyo.Left = 0.1!
        Me.txtNaiyo.MultiLine = False
        Me.txtNaiyo.Name = "txtNaiyo"
        Me.txtNaiyo.Style = "background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ 明朝; white-space: nowra" & _
            "p; vertical-align: middle; "
        Me.txtNaiyo.Text = "12345678901234567890123456789012345678901234567890123456789012345678901234567890"
        Me.txtNaiyo.Top = 0.0!
        Me.txtNaiyo.Width = 4.35!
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
        Me.txtPrice.Height = 0.2!
        Me.txtPrice.Left = 4.45!
        Me.txtPrice.MultiLine = False
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝; w" & _
            "hite-space: nowrap; vertical-align: middle; "
        Me.txtPrice.Text = "34,567,890"
        Me.txtPrice.Top = 0.0!
        Me.txtPrice.Width = 0.75!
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
        Me.txtTax.Left = 6.7!
        Me.txtTax.MultiLine = False
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Style = "text-align: center; background-color: White; font-size: 9pt; font-family: ＭＳ 明朝; w" & _
            "hite-space: nowrap; vertical-align: middle; "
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
        Me.txtSuryo.Height = 0.2!
        Me.txtSuryo.Left = 5.2!
        Me.txtSuryo.MultiLine = False
        Me.txtSuryo.Name = "txtSuryo"
        Me.txtSuryo.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝; w" & _
            "hite-space: nowrap; vertical-align: middle; "
        Me.txtSuryo.Text = "34,567,890"
        Me.txtSuryo.Top = 0.0!
        Me.txtSuryo.Width = 0.75!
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
        Me.txtLineTotalMoney.Height = 0.2!
        Me.txtLineTotalMoney.Left = 5.95!
        Me.txtLineTotalMoney.MultiLine = False
        Me.txtLineTotalMoney.Name = "txtLineTotalMoney"
        Me.txtLineTotalMoney.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝; w" & _
            "hite-space: nowrap; vertical-align: middle; "
        Me.txtLineTotalMoney.Text = "34,567,890"
        Me.txtLineTotalMoney.Top = 0.0!
        Me.txtLineTotalMoney.Width = 0.75!
        '
        'Line20
        '
        Me.Line20.Border.BottomColor = System.Drawing.Color.Black
        Me.Line20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.LeftColor = System.Drawing.Color.Black
        Me.Line20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.RightColor = System.Drawing.Color.Black
        Me.Line20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.TopColor = System.Drawing.Color.Black
        Me.Line20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Height = 0.0!
        Me.Line20.Left = 0.1!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0.0!
        Me.Line20.Width = 6.8!
        Me.Line20.X1 = 0.1!
        Me.Line20.X2 = 6.9!
        Me.Line20.Y1 = 0.0!
        Me.Line20.Y2 = 0.0!
        '
        'Line21
        '
        Me.Line21.Border.BottomColor = System.Drawing.Color.Black
        Me.Line21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.LeftColor = System.Drawing.Color.Black
        Me.Line21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.RightColor = System.Drawing.Color.Black
        Me.Line21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.TopColor = System.Drawing.Color.Black
        Me.Line21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Height = 0.0!
        Me.Line21.Left = 0.1!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 0.2!
        Me.Line21.Width = 6.8!
        Me.Line21.X1 = 0.1!
        Me.Line21.X2 = 6.9!
        Me.Line21.Y1 = 0.2!
        Me.Line21.Y2 = 0.2!
        '
        'Line22
        '
        Me.Line22.Border.BottomColor = System.Drawing.Color.Black
        Me.Line22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.LeftColor = System.Drawing.Color.Black
        Me.Line22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.RightColor = System.Drawing.Color.Black
        Me.Line22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.TopColor = System.Drawing.Color.Black
        Me.Line22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Height = 0.2!
        Me.Line22.Left = 0.1!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0.0!
        Me.Line22.Width = 0.0!
        Me.Line22.X1 = 0.1!
        Me.Line22.X2 = 0.1!
        Me.Line22.Y1 = 0.0!
        Me.Line22.Y2 = 0.2!
        '
        'Line24
        '
        Me.Line24.Border.BottomColor = System.Drawing.Color.Black
        Me.Line24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.LeftColor = System.Drawing.Color.Black
        Me.Line24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.RightColor = System.Drawing.Color.Black
        Me.Line24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.TopColor = System.Drawing.Color.Black
        Me.Line24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Height = 0.2!
        Me.Line24.Left = 4.45!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 0.0!
        Me.Line24.Width = 0.0!
        Me.Line24.X1 = 4.45!
        Me.Line24.X2 = 4.45!
        Me.Line24.Y1 = 0.0!
        Me.Line24.Y2 = 0.2!
        '
        'Line25
        '
        Me.Line25.Border.BottomColor = System.Drawing.Color.Black
        Me.Line25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.LeftColor = System.Drawing.Color.Black
        Me.Line25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.RightColor = System.Drawing.Color.Black
        Me.Line25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.TopColor = System.Drawing.Color.Black
        Me.Line25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Height = 0.2!
        Me.Line25.Left = 5.2!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0.0!
        Me.Line25.Width = 0.0!
        Me.Line25.X1 = 5.2!
        Me.Line25.X2 = 5.2!
        Me.Line25.Y1 = 0.0!
        Me.Line25.Y2 = 0.2!
        '
        'Line26
        '
        Me.Line26.Border.BottomColor = System.Drawing.Color.Black
        Me.Line26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.LeftColor = System.Drawing.Color.Black
        Me.Line26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.RightColor = System.Drawing.Color.Black
        Me.Line26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.TopColor = System.Drawing.Color.Black
        Me.Line26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Height = 0.2!
        Me.Line26.Left = 5.95!
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 0.0!
        Me.Line26.Width = 0.0!
        Me.Line26.X1 = 5.95!
        Me.Line26.X2 = 5.95!
        Me.Line26.Y1 = 0.0!
        Me.Line26.Y2 = 0.2!
        '
        'Line27
        '
        Me.Line27.Border.BottomColor = System.Drawing.Color.Black
        Me.Line27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.LeftColor = System.Drawing.Color.Black
        Me.Line27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.RightColor = System.Drawing.Color.Black
        Me.Line27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.TopColor = System.Drawing.Color.Black
        Me.Line27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Height = 0.2!
        Me.Line27.Left = 6.7!
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 0.0!
        Me.Line27.Width = 0.0!
        Me.Line27.X1 = 6.7!
        Me.Line27.X2 = 6.7!
        Me.Line27.Y1 = 0.0!
        Me.Line27.Y2 = 0.2!
        '
        'Line28
        '
        Me.Line28.Border.BottomColor = System.Drawing.Color.Black
        Me.Line28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line28.Border.LeftColor = System.Drawing.Color.Black
        Me.Line28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line28.Border.RightColor = System.Drawing.Color.Black
        Me.Line28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line28.Border.TopColor = System.Drawing.Color.Black
        Me.Line28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line28.Height = 0.2!
        Me.Line28.Left = 6.9!
        Me.Line28.LineWeight = 1.0!
        Me.Line28.Name = "Line28"
        Me.Line28.Top = 0.0!
        Me.Line28.Width = 0.0!
        Me.Line28.X1 = 6.9!
        Me.Line28.X2 = 6.9!
        Me.Line28.Y1 = 0.0!
        Me.Line28.Y2 = 0.2!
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
        Me.txtMaxPages.Height = 0.2!
        Me.txtMaxPages.Left = 0.2!
        Me.txtMaxPages.Name = "txtMaxPages"
        Me.txtMaxPages.Style = "color: Red; "
        Me.txtMaxPages.Text = "TextBox3"
        Me.txtMaxPages.Top = 0.0!
        Me.txtMaxPages.Visible = False
        Me.txtMaxPages.Width = 0.2!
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
        Me.txtPages.Height = 0.2!
        Me.txtPages.Left = 0.0!
        Me.txtPages.Name = "txtPages"
        Me.txtPages.Style = "color: Red; "
        Me.txtPages.Text = "TextBox3"
        Me.txtPages.Top = 0.0!
        Me.txtPages.Visible = False
        Me.txtPages.Width = 0.2!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.labelHyoukabanInfoPF, Me.lblFooterTaxInfo, Me.txtShohizeiMoneyView, Me.txtHikazeiTotalView, Me.txtTotalNyukinGaku, Me.lblTotalNyukinGaku, Me.txtTotalMoneyView, Me.txtKazeiTotalView, Me.Label24, Me.Label21, Me.Label19, Me.lblFurikomiInfo, Me.lblTotalMoneyInfo, Me.Line30, Me.Line32, Me.Line33, Me.Line35, Me.Line36, Me.txtTaxInfo, Me.txtFurikomi1, Me.txtFurikomi3, Me.txtFurikomi2, Me.txtFurikomi4, Me.txtFurikomi5, Me.txtShohizeiMoney, Me.txtHikazeiTotal, Me.txtShohiyoMoneyTotal, Me.txtGijutsuMoneyTotal, Me.txtBuhinMoneyTotal, Me.txtKazeiTotal, Me.txtTotalMoney, Me.txtPagesPF, Me.txtMaxPagesPF, Me.Line44, Me.Line45, Me.Line1, Me.Line41, Me.Line37, Me.txtYobiMemoA, Me.Line3, Me.txtYobiMemo1, Me.txtNotes})
        Me.PageFooter.Height = 1.12!
        Me.PageFooter.Name = "PageFooter"
        '
        'labelHyoukabanInfoPF
        '
        Me.labelHyoukabanInfoPF.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfoPF.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfoPF.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfoPF.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfoPF.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfoPF.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfoPF.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfoPF.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfoPF.Height = 0.5!
        Me.labelHyoukabanInfoPF.HyperLink = Nothing
        Me.labelHyoukabanInfoPF.Left = 0.0!
        Me.labelHyoukabanInfoPF.Name = "labelHyoukabanInfoPF"
        Me.labelHyoukabanInfoPF.Style = "color: Silver; text-align: center; font-weight: bold; font-size: 70pt; font-family" & _
            ": ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.labelHyoukabanInfoPF.Text = "評価版　評価版"
        Me.labelHyoukabanInfoPF.Top = 0.0!
        Me.labelHyoukabanInfoPF.Width = 0.5!
        '
        'lblFooterTaxInfo
        '
        Me.lblFooterTaxInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFooterTaxInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFooterTaxInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFooterTaxInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFooterTaxInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblFooterTaxInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFooterTaxInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblFooterTaxInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFooterTaxInfo.Height = 0.2!
        Me.lblFooterTaxInfo.HyperLink = Nothing
        Me.lblFooterTaxInfo.Left = 4.9!
        Me.lblFooterTaxInfo.Name = "lblFooterTaxInfo"
        Me.lblFooterTaxInfo.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.lblFooterTaxInfo.Text = "内消費税等"
        Me.lblFooterTaxInfo.Top = 0.2!
        Me.lblFooterTaxInfo.Width = 1.0!
        '
        'txtShohizeiMoneyView
        '
        Me.txtShohizeiMoneyView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShohizeiMoneyView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoneyView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShohizeiMoneyView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoneyView.Border.RightColor = System.Drawing.Color.Black
        Me.txtShohizeiMoneyView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoneyView.Border.TopColor = System.Drawing.Color.Black
        Me.txtShohizeiMoneyView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoneyView.CanGrow = False
        Me.txtShohizeiMoneyView.Height = 0.2!
        Me.txtShohizeiMoneyView.Left = 5.9!
        Me.txtShohizeiMoneyView.MultiLine = False
        Me.txtShohizeiMoneyView.Name = "txtShohizeiMoneyView"
        Me.txtShohizeiMoneyView.Style = "text-align: right; font-weight: normal; font-size: 10pt; font-family: ＭＳ 明朝; white" & _
            "-space: nowrap; vertical-align: middle; "
        Me.txtShohizeiMoneyView.Text = "\4,761,904"
        Me.txtShohizeiMoneyView.Top = 0.2!
        Me.txtShohizeiMoneyView.Width = 0.98!
        '
        'txtHikazeiTotalView
        '
        Me.txtHikazeiTotalView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.RightColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.TopColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.CanGrow = False
        Me.txtHikazeiTotalView.Height = 0.2!
        Me.txtHikazeiTotalView.Left = 5.9!
        Me.txtHikazeiTotalView.MultiLine = False
        Me.txtHikazeiTotalView.Name = "txtHikazeiTotalView"
        Me.txtHikazeiTotalView.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vert" & _
            "ical-align: middle; "
        Me.txtHikazeiTotalView.Text = "34,567,890"
        Me.txtHikazeiTotalView.Top = 0.4!
        Me.txtHikazeiTotalView.Width = 0.98!
        '
        'txtTotalNyukinGaku
        '
        Me.txtTotalNyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalNyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalNyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalNyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalNyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalNyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalNyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalNyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalNyukinGaku.CanGrow = False
        Me.txtTotalNyukinGaku.Height = 0.2!
        Me.txtTotalNyukinGaku.Left = 5.9!
        Me.txtTotalNyukinGaku.MultiLine = False
        Me.txtTotalNyukinGaku.Name = "txtTotalNyukinGaku"
        Me.txtTotalNyukinGaku.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vert" & _
            "ical-align: middle; "
        Me.txtTotalNyukinGaku.Text = "34,567,890"
        Me.txtTotalNyukinGaku.Top = 0.6!
        Me.txtTotalNyukinGaku.Width = 0.98!
        '
        'lblTotalNyukinGaku
        '
        Me.lblTotalNyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalNyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalNyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalNyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblTotalNyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalNyukinGaku.Height = 0.2!
        Me.lblTotalNyukinGaku.HyperLink = Nothing
        Me.lblTotalNyukinGaku.Left = 4.9!
        Me.lblTotalNyukinGaku.Name = "lblTotalNyukinGaku"
        Me.lblTotalNyukinGaku.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.lblTotalNyukinGaku.Text = "既入金額"
        Me.lblTotalNyukinGaku.Top = 0.6!
        Me.lblTotalNyukinGaku.Width = 1.0!
        '
        'txtTotalMoneyView
        '
        Me.txtTotalMoneyView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalMoneyView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoneyView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalMoneyView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoneyView.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalMoneyView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoneyView.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalMoneyView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoneyView.CanGrow = False
        Me.txtTotalMoneyView.Height = 0.3!
        Me.txtTotalMoneyView.Left = 4.9!
        Me.txtTotalMoneyView.MultiLine = False
        Me.txtTotalMoneyView.Name = "txtTotalMoneyView"
        Me.txtTotalMoneyView.Style = "text-align: center; font-weight: bold; font-size: 14pt; font-family: ＭＳ 明朝; white-" & _
            "space: nowrap; vertical-align: middle; "
        Me.txtTotalMoneyView.Text = "\34,567,890-"
        Me.txtTotalMoneyView.Top = 0.8!
        Me.txtTotalMoneyView.Width = 2.0!
        '
        'txtKazeiTotalView
        '
        Me.txtKazeiTotalView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.RightColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.TopColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.CanGrow = False
        Me.txtKazeiTotalView.Height = 0.2!
        Me.txtKazeiTotalView.Left = 5.9!
        Me.txtKazeiTotalView.MultiLine = False
        Me.txtKazeiTotalView.Name = "txtKazeiTotalView"
        Me.txtKazeiTotalView.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vert" & _
            "ical-align: middle; "
        Me.txtKazeiTotalView.Text = "34,567,890"
        Me.txtKazeiTotalView.Top = 0.0!
        Me.txtKazeiTotalView.Width = 0.98!
        '
        'Label24
        '
        Me.Label24.Border.BottomColor = System.Drawing.Color.Black
        Me.Label24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Border.LeftColor = System.Drawing.Color.Black
        Me.Label24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Border.RightColor = System.Drawing.Color.Black
        Me.Label24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Border.TopColor = System.Drawing.Color.Black
        Me.Label24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label24.Height = 0.8!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 3.9!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: center; background-color: Gainsboro; font-size: 11pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.Label24.Text = "小　　計"
        Me.Label24.Top = 0.0!
        Me.Label24.Width = 1.0!
        '
        'Label21
        '
        Me.Label21.Border.BottomColor = System.Drawing.Color.Black
        Me.Label21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label21.Border.LeftColor = System.Drawing.Color.Black
        Me.Label21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label21.Border.RightColor = System.Drawing.Color.Black
        Me.Label21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label21.Border.TopColor = System.Drawing.Color.Black
        Me.Label21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 4.9!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.Label21.Text = "課税対象計"
        Me.Label21.Top = 0.0!
        Me.Label21.Width = 1.0!
        '
        'Label19
        '
        Me.Label19.Border.BottomColor = System.Drawing.Color.Black
        Me.Label19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label19.Border.LeftColor = System.Drawing.Color.Black
        Me.Label19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label19.Border.RightColor = System.Drawing.Color.Black
        Me.Label19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label19.Border.TopColor = System.Drawing.Color.Black
        Me.Label19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 4.9!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.Label19.Text = "非課税対象計"
        Me.Label19.Top = 0.4!
        Me.Label19.Width = 1.0!
        '
        'lblFurikomiInfo
        '
        Me.lblFurikomiInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFurikomiInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFurikomiInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFurikomiInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFurikomiInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblFurikomiInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFurikomiInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblFurikomiInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFurikomiInfo.Height = 1.0!
        Me.lblFurikomiInfo.HyperLink = Nothing
        Me.lblFurikomiInfo.Left = 0.15!
        Me.lblFurikomiInfo.Name = "lblFurikomiInfo"
        Me.lblFurikomiInfo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: top; "
        Me.lblFurikomiInfo.Text = resources.GetString("lblFurikomiInfo.Text")
        Me.lblFurikomiInfo.Top = 0.05!
        Me.lblFurikomiInfo.Width = 3.65!
        '
        'lblTotalMoneyInfo
        '
        Me.lblTotalMoneyInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTotalMoneyInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalMoneyInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTotalMoneyInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalMoneyInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblTotalMoneyInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalMoneyInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblTotalMoneyInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalMoneyInfo.Height = 0.3!
        Me.lblTotalMoneyInfo.HyperLink = Nothing
        Me.lblTotalMoneyInfo.Left = 3.9!
        Me.lblTotalMoneyInfo.Name = "lblTotalMoneyInfo"
        Me.lblTotalMoneyInfo.Style = "text-align: center; background-color: Gainsboro; font-size: 11pt; font-family: ＭＳ Ｐ" & _
            "ゴシック; vertical-align: middle; "
        Me.lblTotalMoneyInfo.Text = "ご請求金額"
        Me.lblTotalMoneyInfo.Top = 0.8!
        Me.lblTotalMoneyInfo.Width = 1.0!
        '
        'Line30
        '
        Me.Line30.Border.BottomColor = System.Drawing.Color.Black
        Me.Line30.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line30.Border.LeftColor = System.Drawing.Color.Black
        Me.Line30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line30.Border.RightColor = System.Drawing.Color.Black
        Me.Line30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line30.Border.TopColor = System.Drawing.Color.Black
        Me.Line30.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line30.Height = 1.1!
        Me.Line30.Left = 0.1!
        Me.Line30.LineWeight = 1.0!
        Me.Line30.Name = "Line30"
        Me.Line30.Top = 0.0!
        Me.Line30.Width = 0.0!
        Me.Line30.X1 = 0.1!
        Me.Line30.X2 = 0.1!
        Me.Line30.Y1 = 0.0!
        Me.Line30.Y2 = 1.1!
        '
        'Line32
        '
        Me.Line32.Border.BottomColor = System.Drawing.Color.Black
        Me.Line32.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line32.Border.LeftColor = System.Drawing.Color.Black
        Me.Line32.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line32.Border.RightColor = System.Drawing.Color.Black
        Me.Line32.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line32.Border.TopColor = System.Drawing.Color.Black
        Me.Line32.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line32.Height = 1.1!
        Me.Line32.Left = 3.9!
        Me.Line32.LineWeight = 1.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 0.0!
        Me.Line32.Width = 0.0!
    End Sub

End Class
