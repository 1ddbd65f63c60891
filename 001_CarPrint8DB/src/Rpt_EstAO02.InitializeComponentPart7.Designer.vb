Partial Public Class Rpt_EstAO02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.lblTokubetsuSu1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu1.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu1.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu1.Height = 0.16!
        Me.lblTokubetsuSu1.HyperLink = Nothing
        Me.lblTokubetsuSu1.Left = 6.37!
        Me.lblTokubetsuSu1.Name = "lblTokubetsuSu1"
        Me.lblTokubetsuSu1.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuSu1.Text = "lblTokubetsuSu1"
        Me.lblTokubetsuSu1.Top = 4.637!
        Me.lblTokubetsuSu1.Width = 0.26!
        '
        'lblTokubetsuSu2
        '
        Me.lblTokubetsuSu2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu2.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu2.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu2.Height = 0.16!
        Me.lblTokubetsuSu2.HyperLink = Nothing
        Me.lblTokubetsuSu2.Left = 6.37!
        Me.lblTokubetsuSu2.Name = "lblTokubetsuSu2"
        Me.lblTokubetsuSu2.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuSu2.Text = "lblTokubetsuSu2"
        Me.lblTokubetsuSu2.Top = 4.803!
        Me.lblTokubetsuSu2.Width = 0.26!
        '
        'lblTokubetsuSu3
        '
        Me.lblTokubetsuSu3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu3.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu3.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu3.Height = 0.16!
        Me.lblTokubetsuSu3.HyperLink = Nothing
        Me.lblTokubetsuSu3.Left = 6.37!
        Me.lblTokubetsuSu3.Name = "lblTokubetsuSu3"
        Me.lblTokubetsuSu3.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuSu3.Text = "数量"
        Me.lblTokubetsuSu3.Top = 4.97!
        Me.lblTokubetsuSu3.Width = 0.26!
        '
        'lblTokubetsuSu4
        '
        Me.lblTokubetsuSu4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu4.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu4.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu4.Height = 0.16!
        Me.lblTokubetsuSu4.HyperLink = Nothing
        Me.lblTokubetsuSu4.Left = 6.37!
        Me.lblTokubetsuSu4.Name = "lblTokubetsuSu4"
        Me.lblTokubetsuSu4.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuSu4.Text = "数量"
        Me.lblTokubetsuSu4.Top = 5.136!
        Me.lblTokubetsuSu4.Width = 0.26!
        '
        'lblTokubetsuSu5
        '
        Me.lblTokubetsuSu5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu5.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu5.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuSu5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuSu5.Height = 0.16!
        Me.lblTokubetsuSu5.HyperLink = Nothing
        Me.lblTokubetsuSu5.Left = 6.37!
        Me.lblTokubetsuSu5.Name = "lblTokubetsuSu5"
        Me.lblTokubetsuSu5.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuSu5.Text = "数量"
        Me.lblTokubetsuSu5.Top = 5.303!
        Me.lblTokubetsuSu5.Width = 0.26!
        '
        'lblTokubetsuKin1
        '
        Me.lblTokubetsuKin1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin1.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin1.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin1.Height = 0.16!
        Me.lblTokubetsuKin1.HyperLink = Nothing
        Me.lblTokubetsuKin1.Left = 6.7!
        Me.lblTokubetsuKin1.Name = "lblTokubetsuKin1"
        Me.lblTokubetsuKin1.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuKin1.Text = "lblTokubetsuKin1"
        Me.lblTokubetsuKin1.Top = 4.637!
        Me.lblTokubetsuKin1.Width = 0.8!
        '
        'lblTokubetsuKin2
        '
        Me.lblTokubetsuKin2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin2.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin2.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin2.Height = 0.16!
        Me.lblTokubetsuKin2.HyperLink = Nothing
        Me.lblTokubetsuKin2.Left = 6.7!
        Me.lblTokubetsuKin2.Name = "lblTokubetsuKin2"
        Me.lblTokubetsuKin2.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuKin2.Text = "lblTokubetsuKin2"
        Me.lblTokubetsuKin2.Top = 4.803!
        Me.lblTokubetsuKin2.Width = 0.8!
        '
        'lblTokubetsuKin3
        '
        Me.lblTokubetsuKin3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin3.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin3.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin3.Height = 0.16!
        Me.lblTokubetsuKin3.HyperLink = Nothing
        Me.lblTokubetsuKin3.Left = 6.7!
        Me.lblTokubetsuKin3.Name = "lblTokubetsuKin3"
        Me.lblTokubetsuKin3.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuKin3.Text = "lblFuzokuKin3"
        Me.lblTokubetsuKin3.Top = 4.97!
        Me.lblTokubetsuKin3.Width = 0.8!
        '
        'lblTokubetsuKin4
        '
        Me.lblTokubetsuKin4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin4.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin4.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin4.Height = 0.16!
        Me.lblTokubetsuKin4.HyperLink = Nothing
        Me.lblTokubetsuKin4.Left = 6.7!
        Me.lblTokubetsuKin4.Name = "lblTokubetsuKin4"
        Me.lblTokubetsuKin4.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuKin4.Text = "lblFuzokuKin4"
        Me.lblTokubetsuKin4.Top = 5.136!
        Me.lblTokubetsuKin4.Width = 0.8!
        '
        'lblTokubetsuKin5
        '
        Me.lblTokubetsuKin5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin5.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin5.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuKin5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuKin5.Height = 0.16!
        Me.lblTokubetsuKin5.HyperLink = Nothing
        Me.lblTokubetsuKin5.Left = 6.7!
        Me.lblTokubetsuKin5.Name = "lblTokubetsuKin5"
        Me.lblTokubetsuKin5.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTokubetsuKin5.Text = "lblFuzokuKin5"
        Me.lblTokubetsuKin5.Top = 5.303!
        Me.lblTokubetsuKin5.Width = 0.8!
        '
        'lblJidoshaShozeiTotal
        '
        Me.lblJidoshaShozeiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJidoshaShozeiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShozeiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJidoshaShozeiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShozeiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblJidoshaShozeiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShozeiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblJidoshaShozeiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShozeiTotal.Height = 0.16!
        Me.lblJidoshaShozeiTotal.HyperLink = Nothing
        Me.lblJidoshaShozeiTotal.Left = 1.5!
        Me.lblJidoshaShozeiTotal.Name = "lblJidoshaShozeiTotal"
        Me.lblJidoshaShozeiTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblJidoshaShozeiTotal.Text = "lblJidoshaShozeiTotal"
        Me.lblJidoshaShozeiTotal.Top = 6.293!
        Me.lblJidoshaShozeiTotal.Width = 1.1!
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
        Me.labelHyoukabanInfo.Height = 0.3!
        Me.labelHyoukabanInfo.HyperLink = Nothing
        Me.labelHyoukabanInfo.Left = 2.2!
        Me.labelHyoukabanInfo.Name = "labelHyoukabanInfo"
        Me.labelHyoukabanInfo.Style = "color: LightGrey; text-align: center; font-weight: bold; font-size: 250pt; font-f" & _
            "amily: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.labelHyoukabanInfo.Text = "評価版"
        Me.labelHyoukabanInfo.Top = 0.0!
        Me.labelHyoukabanInfo.Width = 0.3!
        '
        'lblBiko2
        '
        Me.lblBiko2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblBiko2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBiko2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblBiko2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBiko2.Border.RightColor = System.Drawing.Color.Black
        Me.lblBiko2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBiko2.Border.TopColor = System.Drawing.Color.Black
        Me.lblBiko2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBiko2.Height = 0.16!
        Me.lblBiko2.HyperLink = Nothing
        Me.lblBiko2.Left = 5.3!
        Me.lblBiko2.Name = "lblBiko2"
        Me.lblBiko2.Style = "text-decoration: underline; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝" & _
            "; vertical-align: top; "
        Me.lblBiko2.Text = "lblBiko2"
        Me.lblBiko2.Top = 1.2!
        Me.lblBiko2.Width = 1.4!
        '
        'lblBottomBiko1
        '
        Me.lblBottomBiko1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblBottomBiko1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBottomBiko1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblBottomBiko1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBottomBiko1.Border.RightColor = System.Drawing.Color.Black
        Me.lblBottomBiko1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBottomBiko1.Border.TopColor = System.Drawing.Color.Black
        Me.lblBottomBiko1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblBottomBiko1.Height = 0.55!
        Me.lblBottomBiko1.HyperLink = Nothing
        Me.lblBottomBiko1.Left = 0.2!
        Me.lblBottomBiko1.Name = "lblBottomBiko1"
        Me.lblBottomBiko1.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; ver" & _
            "tical-align: top; "
        Me.lblBottomBiko1.Text = "lblBottomBiko1"
        Me.lblBottomBiko1.Top = 10.52!
        Me.lblBottomBiko1.Width = 7.0!
        '
        'lblOrderDay1
        '
        Me.lblOrderDay1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblOrderDay1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblOrderDay1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay1.Border.RightColor = System.Drawing.Color.Black
        Me.lblOrderDay1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay1.Border.TopColor = System.Drawing.Color.Black
        Me.lblOrderDay1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay1.Height = 0.16!
        Me.lblOrderDay1.HyperLink = Nothing
        Me.lblOrderDay1.Left = 0.74!
        Me.lblOrderDay1.Name = "lblOrderDay1"
        Me.lblOrderDay1.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblOrderDay1.Text = "lblOrderDay"
        Me.lblOrderDay1.Top = 1.14!
        Me.lblOrderDay1.Width = 0.45!
        '
        'lblDocInkanShomeisho
        '
        Me.lblDocInkanShomeisho.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDocInkanShomeisho.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocInkanShomeisho.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDocInkanShomeisho.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocInkanShomeisho.Border.RightColor = System.Drawing.Color.Black
        Me.lblDocInkanShomeisho.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocInkanShomeisho.Border.TopColor = System.Drawing.Color.Black
        Me.lblDocInkanShomeisho.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocInkanShomeisho.Height = 0.17!
        Me.lblDocInkanShomeisho.HyperLink = Nothing
        Me.lblDocInkanShomeisho.Left = 4.0!
        Me.lblDocInkanShomeisho.Name = "lblDocInkanShomeisho"
        Me.lblDocInkanShomeisho.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblDocInkanShomeisho.Text = "ShiharaiG"
        Me.lblDocInkanShomeisho.Top = 9.75!
        Me.lblDocInkanShomeisho.Width = 0.17!
        '
        'lblDocJininshoShodakusho
        '
        Me.lblDocJininshoShodakusho.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDocJininshoShodakusho.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJininshoShodakusho.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDocJininshoShodakusho.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJininshoShodakusho.Border.RightColor = System.Drawing.Color.Black
        Me.lblDocJininshoShodakusho.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJininshoShodakusho.Border.TopColor = System.Drawing.Color.Black
        Me.lblDocJininshoShodakusho.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJininshoShodakusho.Height = 0.17!
        Me.lblDocJininshoShodakusho.HyperLink = Nothing
        Me.lblDocJininshoShodakusho.Left = 7.6!
        Me.lblDocJininshoShodakusho.Name = "lblDocJininshoShodakusho"
        Me.lblDocJininshoShodakusho.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblDocJininshoShodakusho.Text = "ShiharaiG"
        Me.lblDocJininshoShodakusho.Top = 9.75!
        Me.lblDocJininshoShodakusho.Width = 0.17!
        '
        'lblDocIninjyou
        '
        Me.lblDocIninjyou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDocIninjyou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocIninjyou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDocIninjyou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocIninjyou.Border.RightColor = System.Drawing.Color.Black
        Me.lblDocIninjyou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocIninjyou.Border.TopColor = System.Drawing.Color.Black
        Me.lblDocIninjyou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocIninjyou.Height = 0.17!
        Me.lblDocIninjyou.HyperLink = Nothing
        Me.lblDocIninjyou.Left = 4.0!
        Me.lblDocIninjyou.Name = "lblDocIninjyou"
        Me.lblDocIninjyou.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblDocIninjyou.Text = "ShiharaiG"
        Me.lblDocIninjyou.Top = 9.92!
        Me.lblDocIninjyou.Width = 0.17!
        '
        'lblDocJuminHyo
        '
        Me.lblDocJuminHyo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDocJuminHyo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJuminHyo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDocJuminHyo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJuminHyo.Border.RightColor = System.Drawing.Color.Black
        Me.lblDocJuminHyo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJuminHyo.Border.TopColor = System.Drawing.Color.Black
        Me.lblDocJuminHyo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJuminHyo.Height = 0.17!
        Me.lblDocJuminHyo.HyperLink = Nothing
        Me.lblDocJuminHyo.Left = 4.9!
        Me.lblDocJuminHyo.Name = "lblDocJuminHyo"
        Me.lblDocJuminHyo.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblDocJuminHyo.Text = "ShiharaiG"
        Me.lblDocJuminHyo.Top = 9.75!
        Me.lblDocJuminHyo.Width = 0.17!
        '
        'lblDocShitadoriCarTax
        '
        Me.lblDocShitadoriCarTax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDocShitadoriCarTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocShitadoriCarTax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDocShitadoriCarTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocShitadoriCarTax.Border.RightColor = System.Drawing.Color.Black
        Me.lblDocShitadoriCarTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocShitadoriCarTax.Border.TopColor = System.Drawing.Color.Black
        Me.lblDocShitadoriCarTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocShitadoriCarTax.Height = 0.17!
        Me.lblDocShitadoriCarTax.HyperLink = Nothing
        Me.lblDocShitadoriCarTax.Left = 5.8!
        Me.lblDocShitadoriCarTax.Name = "lblDocShitadoriCarTax"
        Me.lblDocShitadoriCarTax.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblDocShitadoriCarTax.Text = "ShiharaiG"
        Me.lblDocShitadoriCarTax.Top = 9.75!
        Me.lblDocShitadoriCarTax.Width = 0.17!
        '
        'lblDocHoshoninInkanShomei
        '
        Me.lblDocHoshoninInkanShomei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDocHoshoninInkanShomei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocHoshoninInkanShomei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDocHoshoninInkanShomei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocHoshoninInkanShomei.Border.RightColor = System.Drawing.Color.Black
        Me.lblDocHoshoninInkanShomei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocHoshoninInkanShomei.Border.TopColor = System.Drawing.Color.Black
        Me.lblDocHoshoninInkanShomei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocHoshoninInkanShomei.Height = 0.17!
        Me.lblDocHoshoninInkanShomei.HyperLink = Nothing
        Me.lblDocHoshoninInkanShomei.Left = 6.7!
        Me.lblDocHoshoninInkanShomei.Name = "lblDocHoshoninInkanShomei"
        Me.lblDocHoshoninInkanShomei.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblDocHoshoninInkanShomei.Text = "ShiharaiG"
        Me.lblDocHoshoninInkanShomei.Top = 9.75!
        Me.lblDocHoshoninInkanShomei.Width = 0.17!
        '
        'lblDocJoutoShomei
        '
        Me.lblDocJoutoShomei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDocJoutoShomei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJoutoShomei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDocJoutoShomei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJoutoShomei.Border.RightColor = System.Drawing.Color.Black
        Me.lblDocJoutoShomei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJoutoShomei.Border.TopColor = System.Drawing.Color.Black
        Me.lblDocJoutoShomei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDocJoutoShomei.Height = 0.17!
        Me.lblDocJoutoShomei.HyperLink = Nothing
        Me.lblDocJoutoShomei.Left = 4.9!
        Me.lblDocJoutoShomei.Name = "lblDocJoutoShomei"
        Me.lblDocJoutoShomei.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblDocJoutoShomei.Text = "ShiharaiG"
        Me.lblDocJoutoShomei.Top = 9.92!
        Me.lblDocJoutoShomei.Width = 0.17!
        '
        'lblGenkinInfo
        '
        Me.lblGenkinInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGenkinInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkinInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGenkinInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkinInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblGenkinInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkinInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblGenkinInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkinInfo.Height = 0.16!
        Me.lblGenkinInfo.HyperLink = Nothing
        Me.lblGenkinInfo.Left = 2.7!
        Me.lblGenkinInfo.Name = "lblGenkinInfo"
        Me.lblGenkinInfo.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblGenkinInfo.Text = "(A) + (B) +(C)"
        Me.lblGenkinInfo.Top = 8.45!
        Me.lblGenkinInfo.Width = 0.9!
        '
        'lblOrderDay2
        '
        Me.lblOrderDay2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblOrderDay2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblOrderDay2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay2.Border.RightColor = System.Drawing.Color.Black
        Me.lblOrderDay2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay2.Border.TopColor = System.Drawing.Color.Black
        Me.lblOrderDay2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay2.Height = 0.16!
        Me.lblOrderDay2.HyperLink = Nothing
        Me.lblOrderDay2.Left = 1.41!
        Me.lblOrderDay2.Name = "lblOrderDay2"
        Me.lblOrderDay2.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblOrderDay2.Text = "lblOrderDay"
        Me.lblOrderDay2.Top = 1.14!
        Me.lblOrderDay2.Width = 0.16!
        '
        'lblOrderDay3
        '
        Me.lblOrderDay3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblOrderDay3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblOrderDay3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay3.Border.RightColor = System.Drawing.Color.Black
        Me.lblOrderDay3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay3.Border.TopColor = System.Drawing.Color.Black
        Me.lblOrderDay3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblOrderDay3.Height = 0.16!
        Me.lblOrderDay3.HyperLink = Nothing
        Me.lblOrderDay3.Left = 1.81!
        Me.lblOrderDay3.Name = "lblOrderDay3"
        Me.lblOrderDay3.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblOrderDay3.Text = "lblOrderDay"
        Me.lblOrderDay3.Top = 1.14!
        Me.lblOrderDay3.Width = 0.16!
        '
        'lblKiboNokiDay2
        '
        Me.lblKiboNokiDay2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay2.Border.RightColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay2.Border.TopColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay2.Height = 0.16!
        Me.lblKiboNokiDay2.HyperLink = Nothing
        Me.lblKiboNokiDay2.Left = 1.41!
        Me.lblKiboNokiDay2.Name = "lblKiboNokiDay2"
        Me.lblKiboNokiDay2.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblKiboNokiDay2.Text = "lblKiboNokiDay"
        Me.lblKiboNokiDay2.Top = 0.98!
        Me.lblKiboNokiDay2.Width = 0.16!
        '
        'lblKiboNokiDay3
        '
        Me.lblKiboNokiDay3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay3.Border.RightColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay3.Border.TopColor = System.Drawing.Color.Black
        Me.lblKiboNokiDay3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKiboNokiDay3.Height = 0.16!
        Me.lblKiboNokiDay3.HyperLink = Nothing
        Me.lblKiboNokiDay3.Left = 1.81!
        Me.lblKiboNokiDay3.Name = "lblKiboNokiDay3"
        Me.lblKiboNokiDay3.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblKiboNokiDay3.Text = "lblKiboNokiDay"
        Me.lblKiboNokiDay3.Top = 0.98!
        Me.lblKiboNokiDay3.Width = 0.16!
        '
        'lblShakenbi2
        '
        Me.lblShakenbi2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShakenbi2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShakenbi2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi2.Border.RightColor = System.Drawing.Color.Black
        Me.lblShakenbi2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi2.Border.TopColor = System.Drawing.Color.Black
        Me.lblShakenbi2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi2.Height = 0.16!
        Me.lblShakenbi2.HyperLink = Nothing
        Me.lblShakenbi2.Left = 4.3!
        Me.lblShakenbi2.Name = "lblShakenbi2"
        Me.lblShakenbi2.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShakenbi2.Text = "lblShakenbi"
        Me.lblShakenbi2.Top = 2.32!
        Me.lblShakenbi2.Width = 0.16!
        '
        'lblShakenbi3
        '
        Me.lblShakenbi3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShakenbi3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShakenbi3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi3.Border.RightColor = System.Drawing.Color.Black
        Me.lblShakenbi3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi3.Border.TopColor = System.Drawing.Color.Black
        Me.lblShakenbi3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakenbi3.Height = 0.16!
        Me.lblShakenbi3.HyperLink = Nothing
        Me.lblShakenbi3.Left = 4.74!
        Me.lblShakenbi3.Name = "lblShakenbi3"
        Me.lblShakenbi3.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShakenbi3.Text = "lblShakenbi"
        Me.lblShakenbi3.Top = 2.32!
        Me.lblShakenbi3.Width = 0.16!
        '
        'lblHokenKingakuView1
        '
        Me.lblHokenKingakuView1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView1.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView1.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView1.Height = 0.17!
        Me.lblHokenKingakuView1.HyperLink = Nothing
        Me.lblHokenKingakuView1.Left = 5.75!
        Me.lblHokenKingakuView1.Name = "lblHokenKingakuView1"
        Me.lblHokenKingakuView1.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblHokenKingakuView1.Text = "保険金額"
        Me.lblHokenKingakuView1.Top = 8.75!
        Me.lblHokenKingakuView1.Width = 0.18!
        '
        'lblHokenKingakuView2
        '
        Me.lblHokenKingakuView2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView2.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView2.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView2.Height = 0.17!
        Me.lblHokenKingakuView2.HyperLink = Nothing
        Me.lblHokenKingakuView2.Left = 5.75!
        Me.lblHokenKingakuView2.Name = "lblHokenKingakuView2"
        Me.lblHokenKingakuView2.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblHokenKingakuView2.Text = "保険金額"
        Me.lblHokenKingakuView2.Top = 8.9375!
        Me.lblHokenKingakuView2.Width = 0.18!
        '
        'lblHokenKingakuView3
        '
        Me.lblHokenKingakuView3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView3.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView3.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView3.Height = 0.17!
        Me.lblHokenKingakuView3.HyperLink = Nothing
        Me.lblHokenKingakuView3.Left = 5.75!
        Me.lblHokenKingakuView3.Name = "lblHokenKingakuView3"
        Me.lblHokenKingakuView3.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblHokenKingakuView3.Text = "保険金額"
        Me.lblHokenKingakuView3.Top = 9.125!
        Me.lblHokenKingakuView3.Width = 0.18!
        '
        'lblHokenKingakuView4
        '
        Me.lblHokenKingakuView4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView4.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView4.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenKingakuView4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenKingakuView4.Height = 0.17!
        Me.lblHokenKingakuView4.HyperLink = Nothing
        Me.lblHokenKingakuView4.Left = 5.76!
        Me.lblHokenKingakuView4.Name = "lblHokenKingakuView4"
        Me.lblHokenKingakuView4.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblHokenKingakuView4.Text = "保険金額"
        Me.lblHokenKingakuView4.Top = 9.28!
        Me.lblHokenKingakuView4.Width = 0.18!
        '
        'lblHokenryoView1
        '
        Me.lblHokenryoView1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenryoView1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryoView1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenryoView1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryoView1.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenryoView1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryoView1.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenryoView1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryoView1.Height = 0.17!
    End Sub
End Class
