Partial Public Class InvoiceReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceReport2))
        '
        'txtHikazeiTotal
        '
        Me.txtHikazeiTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white" & _
            "-space: nowrap; vertical-align: middle; "
        Me.txtHikazeiTotal.Text = "34,567,890"
        Me.txtHikazeiTotal.Top = 1.875!
        Me.txtHikazeiTotal.Visible = False
        Me.txtHikazeiTotal.Width = 0.2!
        '
        'txtShohiyoMoneyTotal
        '
        Me.txtShohiyoMoneyTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShohiyoMoneyTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohiyoMoneyTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShohiyoMoneyTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohiyoMoneyTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtShohiyoMoneyTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohiyoMoneyTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtShohiyoMoneyTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohiyoMoneyTotal.CanGrow = False
        Me.txtShohiyoMoneyTotal.Height = 0.2!
        Me.txtShohiyoMoneyTotal.Left = 2.0!
        Me.txtShohiyoMoneyTotal.MultiLine = False
        Me.txtShohiyoMoneyTotal.Name = "txtShohiyoMoneyTotal"
        Me.txtShohiyoMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white" & _
            "-space: nowrap; vertical-align: middle; "
        Me.txtShohiyoMoneyTotal.Text = "34,567,890"
        Me.txtShohiyoMoneyTotal.Top = 1.875!
        Me.txtShohiyoMoneyTotal.Visible = False
        Me.txtShohiyoMoneyTotal.Width = 0.2!
        '
        'txtGijutsuMoneyTotal
        '
        Me.txtGijutsuMoneyTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGijutsuMoneyTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGijutsuMoneyTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGijutsuMoneyTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGijutsuMoneyTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtGijutsuMoneyTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGijutsuMoneyTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtGijutsuMoneyTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGijutsuMoneyTotal.CanGrow = False
        Me.txtGijutsuMoneyTotal.Height = 0.2!
        Me.txtGijutsuMoneyTotal.Left = 1.75!
        Me.txtGijutsuMoneyTotal.MultiLine = False
        Me.txtGijutsuMoneyTotal.Name = "txtGijutsuMoneyTotal"
        Me.txtGijutsuMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white" & _
            "-space: nowrap; vertical-align: middle; "
        Me.txtGijutsuMoneyTotal.Text = "34,567,890"
        Me.txtGijutsuMoneyTotal.Top = 1.875!
        Me.txtGijutsuMoneyTotal.Visible = False
        Me.txtGijutsuMoneyTotal.Width = 0.2!
        '
        'txtBuhinMoneyTotal
        '
        Me.txtBuhinMoneyTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBuhinMoneyTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuhinMoneyTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBuhinMoneyTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuhinMoneyTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtBuhinMoneyTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuhinMoneyTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtBuhinMoneyTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuhinMoneyTotal.CanGrow = False
        Me.txtBuhinMoneyTotal.Height = 0.2!
        Me.txtBuhinMoneyTotal.Left = 1.4375!
        Me.txtBuhinMoneyTotal.MultiLine = False
        Me.txtBuhinMoneyTotal.Name = "txtBuhinMoneyTotal"
        Me.txtBuhinMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white" & _
            "-space: nowrap; vertical-align: middle; "
        Me.txtBuhinMoneyTotal.Text = "34,567,890"
        Me.txtBuhinMoneyTotal.Top = 1.75!
        Me.txtBuhinMoneyTotal.Visible = False
        Me.txtBuhinMoneyTotal.Width = 0.2!
        '
        'txtKazeiTotal
        '
        Me.txtKazeiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKazeiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKazeiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtKazeiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtKazeiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotal.CanGrow = False
        Me.txtKazeiTotal.Height = 0.2!
        Me.txtKazeiTotal.Left = 2.375!
        Me.txtKazeiTotal.MultiLine = False
        Me.txtKazeiTotal.Name = "txtKazeiTotal"
        Me.txtKazeiTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white" & _
            "-space: nowrap; vertical-align: middle; "
        Me.txtKazeiTotal.Text = "34,567,890"
        Me.txtKazeiTotal.Top = 2.0!
        Me.txtKazeiTotal.Visible = False
        Me.txtKazeiTotal.Width = 0.2!
        '
        'txtTotalMoney
        '
        Me.txtTotalMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoney.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoney.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoney.CanGrow = False
        Me.txtTotalMoney.Height = 0.2!
        Me.txtTotalMoney.Left = 3.1875!
        Me.txtTotalMoney.MultiLine = False
        Me.txtTotalMoney.Name = "txtTotalMoney"
        Me.txtTotalMoney.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family" & _
            ": ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtTotalMoney.Text = "\34,567,890-"
        Me.txtTotalMoney.Top = 2.0!
        Me.txtTotalMoney.Visible = False
        Me.txtTotalMoney.Width = 0.2!
        '
        'txtTaxInfo
        '
        Me.txtTaxInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTaxInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTaxInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfo.Border.RightColor = System.Drawing.Color.Black
        Me.txtTaxInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfo.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfo.Height = 0.2!
        Me.txtTaxInfo.Left = 1.25!
        Me.txtTaxInfo.Name = "txtTaxInfo"
        Me.txtTaxInfo.Style = "color: Blue; "
        Me.txtTaxInfo.Text = "TextBox3"
        Me.txtTaxInfo.Top = 1.8125!
        Me.txtTaxInfo.Visible = False
        Me.txtTaxInfo.Width = 0.2!
        '
        'lblReportTypeInfo
        '
        Me.lblReportTypeInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblReportTypeInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReportTypeInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblReportTypeInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReportTypeInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblReportTypeInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReportTypeInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblReportTypeInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReportTypeInfo.Height = 0.15!
        Me.lblReportTypeInfo.HyperLink = Nothing
        Me.lblReportTypeInfo.Left = 0.0!
        Me.lblReportTypeInfo.MultiLine = False
        Me.lblReportTypeInfo.Name = "lblReportTypeInfo"
        Me.lblReportTypeInfo.Style = "color: Black; text-decoration: underline; text-align: left; font-weight: normal;" & _
            " font-style: italic; font-size: 6pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vert" & _
            "ical-align: top; "
        Me.lblReportTypeInfo.Text = "lblReportTypeInfo"
        Me.lblReportTypeInfo.Top = 0.0!
        Me.lblReportTypeInfo.Width = 2.0!
        '
        'txtZenkaiSeikyuGaku
        '
        Me.txtZenkaiSeikyuGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtZenkaiSeikyuGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtZenkaiSeikyuGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtZenkaiSeikyuGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtZenkaiSeikyuGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtZenkaiSeikyuGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtZenkaiSeikyuGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtZenkaiSeikyuGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtZenkaiSeikyuGaku.CanGrow = False
        Me.txtZenkaiSeikyuGaku.Height = 0.3!
        Me.txtZenkaiSeikyuGaku.Left = 0.0!
        Me.txtZenkaiSeikyuGaku.MultiLine = False
        Me.txtZenkaiSeikyuGaku.Name = "txtZenkaiSeikyuGaku"
        Me.txtZenkaiSeikyuGaku.Style = "text-align: right; font-size: 11pt; font-family: ＭＳ 明朝; white-space: nowrap; " & _
            "vertical-align: middle; "
        Me.txtZenkaiSeikyuGaku.Text = "34,567,890"
        Me.txtZenkaiSeikyuGaku.Top = 3.01!
        Me.txtZenkaiSeikyuGaku.Width = 1.11!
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
        Me.lblFurikomiInfo.Height = 0.6!
        Me.lblFurikomiInfo.HyperLink = Nothing
        Me.lblFurikomiInfo.Left = 3.8125!
        Me.lblFurikomiInfo.Name = "lblFurikomiInfo"
        Me.lblFurikomiInfo.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; "
        Me.lblFurikomiInfo.Text = resources.GetString("lblFurikomiInfo.Text")
        Me.lblFurikomiInfo.Top = 2.05!
        Me.lblFurikomiInfo.Width = 3.35!
        '
        'txtFurikomi1
        '
        Me.txtFurikomi1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtFurikomi1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtFurikomi1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi1.Border.RightColor = System.Drawing.Color.Black
        Me.txtFurikomi1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi1.Border.TopColor = System.Drawing.Color.Black
        Me.txtFurikomi1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFurikomi1.Height = 0.2!
        Me.txtFurikomi1.Left = 0.5625!
        Me.txtFurikomi1.Name = "txtFurikomi1"
        Me.txtFurikomi1.Style = "color: Red; "
        Me.txtFurikomi1.Text = "TextBox3"
        Me.txtFurikomi1.Top = 2.1875!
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
        Me.txtFurikomi3.Left = 1.0625!
        Me.txtFurikomi3.Name = "txtFurikomi3"
        Me.txtFurikomi3.Style = "color: Red; "
        Me.txtFurikomi3.Text = "TextBox3"
        Me.txtFurikomi3.Top = 2.1875!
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
        Me.txtFurikomi2.Left = 0.8125!
        Me.txtFurikomi2.Name = "txtFurikomi2"
        Me.txtFurikomi2.Style = "color: Red; "
        Me.txtFurikomi2.Text = "TextBox3"
        Me.txtFurikomi2.Top = 2.1875!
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
        Me.txtFurikomi4.Left = 1.3125!
        Me.txtFurikomi4.Name = "txtFurikomi4"
        Me.txtFurikomi4.Style = "color: Red; "
        Me.txtFurikomi4.Text = "TextBox3"
        Me.txtFurikomi4.Top = 2.1875!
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
        Me.txtFurikomi5.Left = 1.5625!
        Me.txtFurikomi5.Name = "txtFurikomi5"
        Me.txtFurikomi5.Style = "color: Red; "
        Me.txtFurikomi5.Text = "TextBox3"
        Me.txtFurikomi5.Top = 2.1875!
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
        Me.txtPagesPF.Left = 0.3125!
        Me.txtPagesPF.Name = "txtPagesPF"
        Me.txtPagesPF.Style = "color: Red; "
        Me.txtPagesPF.Text = "TextBox3"
        Me.txtPagesPF.Top = 2.1875!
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
        Me.txtMaxPagesPF.Left = 0.125!
        Me.txtMaxPagesPF.Name = "txtMaxPagesPF"
        Me.txtMaxPagesPF.Style = "color: Red; "
        Me.txtMaxPagesPF.Text = "TextBox3"
        Me.txtMaxPagesPF.Top = 2.1875!
        Me.txtMaxPagesPF.Visible = False
        Me.txtMaxPagesPF.Width = 0.2!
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
        Me.txtPF_Notes.Left = 0.3125!
        Me.txtPF_Notes.Name = "txtPF_Notes"
        Me.txtPF_Notes.Style = "color: Red; "
        Me.txtPF_Notes.Text = "TextBox3"
        Me.txtPF_Notes.Top = 2.4375!
        Me.txtPF_Notes.Visible = False
        Me.txtPF_Notes.Width = 0.2!
        '
        'lblYYYY
        '
        Me.lblYYYY.Border.BottomColor = System.Drawing.Color.Black
        Me.lblYYYY.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblYYYY.Border.LeftColor = System.Drawing.Color.Black
        Me.lblYYYY.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblYYYY.Border.RightColor = System.Drawing.Color.Black
        Me.lblYYYY.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblYYYY.Border.TopColor = System.Drawing.Color.Black
        Me.lblYYYY.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblYYYY.Height = 0.2!
        Me.lblYYYY.HyperLink = Nothing
        Me.lblYYYY.Left = 4.0!
        Me.lblYYYY.Name = "lblYYYY"
        Me.lblYYYY.Style = "text-align: right; font-weight: normal; font-size: 9.75pt; font-family: ＭＳ Ｐ明朝;" & _
            " vertical-align: bottom; "
        Me.lblYYYY.Text = "YYYY"
        Me.lblYYYY.Top = 0.41!
        Me.lblYYYY.Width = 0.5!
        '
        'lblMM
        '
        Me.lblMM.Border.BottomColor = System.Drawing.Color.Black
        Me.lblMM.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMM.Border.LeftColor = System.Drawing.Color.Black
        Me.lblMM.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMM.Border.RightColor = System.Drawing.Color.Black
        Me.lblMM.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMM.Border.TopColor = System.Drawing.Color.Black
        Me.lblMM.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMM.Height = 0.2!
        Me.lblMM.HyperLink = Nothing
        Me.lblMM.Left = 4.5!
        Me.lblMM.Name = "lblMM"
        Me.lblMM.Style = "text-align: right; font-weight: normal; font-size: 9.75pt; font-family: ＭＳ Ｐ明朝;" & _
            " vertical-align: bottom; "
        Me.lblMM.Text = "MM"
        Me.lblMM.Top = 0.41!
        Me.lblMM.Width = 0.5!
        '
        'lblDD
        '
        Me.lblDD.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDD.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDD.Border.RightColor = System.Drawing.Color.Black
        Me.lblDD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDD.Border.TopColor = System.Drawing.Color.Black
        Me.lblDD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDD.Height = 0.2!
        Me.lblDD.HyperLink = Nothing
        Me.lblDD.Left = 5.0!
        Me.lblDD.Name = "lblDD"
        Me.lblDD.Style = "text-align: right; font-weight: normal; font-size: 9.75pt; font-family: ＭＳ Ｐ明朝;" & _
            " vertical-align: bottom; "
        Me.lblDD.Text = "DD"
        Me.lblDD.Top = 0.41!
        Me.lblDD.Width = 0.5!
        '
        'lblPage
        '
        Me.lblPage.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPage.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPage.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPage.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPage.Border.RightColor = System.Drawing.Color.Black
        Me.lblPage.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPage.Border.TopColor = System.Drawing.Color.Black
        Me.lblPage.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 6.625!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "text-align: right; font-weight: normal; font-size: 10pt; font-family: ＭＳ Ｐ明朝; " & _
            "vertical-align: middle; "
        Me.lblPage.Text = ""
        Me.lblPage.Top = 0.44!
        Me.lblPage.Width = 0.5!
        '
        'txtTotal
        '
        Me.txtTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotal.Height = 0.2!
        Me.txtTotal.Left = 2.3125!
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Style = "color: Red; "
        Me.txtTotal.Text = "TextBox3"
        Me.txtTotal.Top = 2.25!
        Me.txtTotal.Visible = False
        Me.txtTotal.Width = 0.2!
        '
        'txtYobiMemo0
        '
        Me.txtYobiMemo0.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo0.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo0.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo0.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo0.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo0.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo0.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo0.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo0.Height = 0.2!
        Me.txtYobiMemo0.Left = 3.0!
        Me.txtYobiMemo0.Name = "txtYobiMemo0"
        Me.txtYobiMemo0.Style = "color: Red; "
        Me.txtYobiMemo0.Text = "TextBox3"
        Me.txtYobiMemo0.Top = 0.0!
        Me.txtYobiMemo0.Visible = False
        Me.txtYobiMemo0.Width = 0.2!
        '
        'txtYobiMemo1
        '
        Me.txtYobiMemo1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo1.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo1.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo1.Height = 0.2!
        Me.txtYobiMemo1.Left = 3.0!
        Me.txtYobiMemo1.Name = "txtYobiMemo1"
        Me.txtYobiMemo1.Style = "color: Red; "
        Me.txtYobiMemo1.Text = "TextBox3"
        Me.txtYobiMemo1.Top = 0.3125!
        Me.txtYobiMemo1.Visible = False
        Me.txtYobiMemo1.Width = 0.2!
        '
        'txtYobiMemo2
        '
        Me.txtYobiMemo2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo2.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo2.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo2.Height = 0.2!
        Me.txtYobiMemo2.Left = 3.0!
        Me.txtYobiMemo2.Name = "txtYobiMemo2"
        Me.txtYobiMemo2.Style = "color: Red; "
        Me.txtYobiMemo2.Text = "TextBox3"
        Me.txtYobiMemo2.Top = 0.5625!
        Me.txtYobiMemo2.Visible = False
        Me.txtYobiMemo2.Width = 0.2!
        '
        'txtYobiMemo3
        '
        Me.txtYobiMemo3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo3.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo3.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo3.Height = 0.2!
        Me.txtYobiMemo3.Left = 3.0!
        Me.txtYobiMemo3.Name = "txtYobiMemo3"
        Me.txtYobiMemo3.Style = "color: Red; "
        Me.txtYobiMemo3.Text = "TextBox3"
        Me.txtYobiMemo3.Top = 0.8125!
        Me.txtYobiMemo3.Visible = False
        Me.txtYobiMemo3.Width = 0.2!
        '
        'txtYobiMemo4
        '
        Me.txtYobiMemo4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo4.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo4.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo4.Height = 0.2!
        Me.txtYobiMemo4.Left = 3.0!
        Me.txtYobiMemo4.Name = "txtYobiMemo4"
        Me.txtYobiMemo4.Style = "color: Red; "
        Me.txtYobiMemo4.Text = "TextBox3"
        Me.txtYobiMemo4.Top = 1.0625!
        Me.txtYobiMemo4.Visible = False
        Me.txtYobiMemo4.Width = 0.2!
        '
        'txtYobiMemo9
        '
        Me.txtYobiMemo9.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo9.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo9.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo9.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo9.Height = 0.2!
        Me.txtYobiMemo9.Left = 3.5!
        Me.txtYobiMemo9.Name = "txtYobiMemo9"
        Me.txtYobiMemo9.Style = "color: Red; "
        Me.txtYobiMemo9.Text = "TextBox3"
        Me.txtYobiMemo9.Top = 1.25!
        Me.txtYobiMemo9.Visible = False
        Me.txtYobiMemo9.Width = 0.2!
        '
        'txtYobiMemo8
        '
        Me.txtYobiMemo8.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo8.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo8.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo8.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo8.Height = 0.2!
        Me.txtYobiMemo8.Left = 3.5!
        Me.txtYobiMemo8.Name = "txtYobiMemo8"
        Me.txtYobiMemo8.Style = "color: Red; "
        Me.txtYobiMemo8.Text = "TextBox3"
        Me.txtYobiMemo8.Top = 0.875!
        Me.txtYobiMemo8.Visible = False
        Me.txtYobiMemo8.Width = 0.2!
        '
        'txtYobiMemo7
        '
        Me.txtYobiMemo7.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo7.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo7.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo7.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo7.Height = 0.2!
        Me.txtYobiMemo7.Left = 3.5!
        Me.txtYobiMemo7.Name = "txtYobiMemo7"
        Me.txtYobiMemo7.Style = "color: Red; "
        Me.txtYobiMemo7.Text = "TextBox3"
        Me.txtYobiMemo7.Top = 0.625!
        Me.txtYobiMemo7.Visible = False
        Me.txtYobiMemo7.Width = 0.2!
        '
        'txtYobiMemo6
        '
        Me.txtYobiMemo6.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo6.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo6.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo6.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo6.Height = 0.2!
        Me.txtYobiMemo6.Left = 3.5!
        Me.txtYobiMemo6.Name = "txtYobiMemo6"
        Me.txtYobiMemo6.Style = "color: Red; "
        Me.txtYobiMemo6.Text = "TextBox3"
        Me.txtYobiMemo6.Top = 0.375!
        Me.txtYobiMemo6.Visible = False
        Me.txtYobiMemo6.Width = 0.2!
        '
        'txtYobiMemo5
        '
        Me.txtYobiMemo5.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo5.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo5.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo5.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo5.Height = 0.2!
        Me.txtYobiMemo5.Left = 3.5!
        Me.txtYobiMemo5.Name = "txtYobiMemo5"
        Me.txtYobiMemo5.Style = "color: Red; "
        Me.txtYobiMemo5.Text = "TextBox3"
        Me.txtYobiMemo5.Top = 0.125!
        Me.txtYobiMemo5.Visible = False
        Me.txtYobiMemo5.Width = 0.2!
        '
        'labelHyoukabanInfo
        '
        Me.labelHyoukabanInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo.Height = 0.5!
        Me.labelHyoukabanInfo.HyperLink = Nothing
        Me.labelHyoukabanInfo.Left = 0.2!
        Me.labelHyoukabanInfo.Name = "labelHyoukabanInfo"
        Me.labelHyoukabanInfo.Style = "color: Silver; text-align: center; font-weight: bold; font-size: 140pt; font-fami" & _
            "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo.Text = "評価版"
        Me.labelHyoukabanInfo.Top = 0.2!
        Me.labelHyoukabanInfo.Width = 0.5!
        '
        'lblTaxVxxx
        '
        Me.lblTaxVxxx.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxVxxx.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxVxxx.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxVxxx.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxVxxx.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxVxxx.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxVxxx.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxVxxx.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxVxxx.Height = 0.3!
        Me.lblTaxVxxx.HyperLink = Nothing
        Me.lblTaxVxxx.Left = 3.6!
        Me.lblTaxVxxx.Name = "lblTaxVxxx"
        Me.lblTaxVxxx.Style = "ddo-char-set: 1; text-align: center; font-size: 11pt; font-family: ＭＳ 明朝; verti" & _
            "cal-align: middle; "
        Me.lblTaxVxxx.Text = "今回御買上額"
        Me.lblTaxVxxx.Top = 2.7!
        Me.lblTaxVxxx.Width = 1.13!
        '
        'txtKonkaiOkaiageGaku
        '
        Me.txtKonkaiOkaiageGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKonkaiOkaiageGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiOkaiageGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKonkaiOkaiageGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiOkaiageGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtKonkaiOkaiageGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiOkaiageGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtKonkaiOkaiageGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKonkaiOkaiageGaku.CanGrow = False
        Me.txtKonkaiOkaiageGaku.Height = 0.3!
        Me.txtKonkaiOkaiageGaku.Left = 3.6!
        Me.txtKonkaiOkaiageGaku.MultiLine = False
        Me.txtKonkaiOkaiageGaku.Name = "txtKonkaiOkaiageGaku"
        Me.txtKonkaiOkaiageGaku.Style = "ddo-char-set: 1; text-align: right; font-weight: normal; font-size: 11pt; font-f" & _
            "amily: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtKonkaiOkaiageGaku.Text = "\34,567,890-"

    End Sub

End Class
