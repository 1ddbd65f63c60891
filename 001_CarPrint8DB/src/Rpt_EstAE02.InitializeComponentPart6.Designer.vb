Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.lblKazeiYobiM3.Height = 0.16!
        Me.lblKazeiYobiM3.HyperLink = Nothing
        Me.lblKazeiYobiM3.Left = 1.5!
        Me.lblKazeiYobiM3.Name = "lblKazeiYobiM3"
        Me.lblKazeiYobiM3.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblKazeiYobiM3.Text = "lblKazeiYobiM3"
        Me.lblKazeiYobiM3.Top = 5.026666!
        Me.lblKazeiYobiM3.Width = 1.1!
        '
        'lblKazeiYobiM4
        '
        Me.lblKazeiYobiM4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM4.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM4.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM4.Height = 0.16!
        Me.lblKazeiYobiM4.HyperLink = Nothing
        Me.lblKazeiYobiM4.Left = 1.5!
        Me.lblKazeiYobiM4.Name = "lblKazeiYobiM4"
        Me.lblKazeiYobiM4.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblKazeiYobiM4.Text = "lblKazeiYobiM4"
        Me.lblKazeiYobiM4.Top = 5.193333!
        Me.lblKazeiYobiM4.Width = 1.1!
        '
        'lblHontaiYobiMoneyTax
        '
        Me.lblHontaiYobiMoneyTax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoneyTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoneyTax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoneyTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoneyTax.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoneyTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoneyTax.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoneyTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoneyTax.Height = 0.16!
        Me.lblHontaiYobiMoneyTax.HyperLink = Nothing
        Me.lblHontaiYobiMoneyTax.Left = 2.6!
        Me.lblHontaiYobiMoneyTax.Name = "lblHontaiYobiMoneyTax"
        Me.lblHontaiYobiMoneyTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblHontaiYobiMoneyTax.Text = "lblHontaiYobiMoneyTax"
        Me.lblHontaiYobiMoneyTax.Top = 3.526667!
        Me.lblHontaiYobiMoneyTax.Width = 1.0!
        '
        'lblKazeiTaishoTax
        '
        Me.lblKazeiTaishoTax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoTax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoTax.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoTax.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoTax.Height = 0.16!
        Me.lblKazeiTaishoTax.HyperLink = Nothing
        Me.lblKazeiTaishoTax.Left = 2.6!
        Me.lblKazeiTaishoTax.Name = "lblKazeiTaishoTax"
        Me.lblKazeiTaishoTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblKazeiTaishoTax.Text = "lblKazeiTaishoTax"
        Me.lblKazeiTaishoTax.Top = 3.026666!
        Me.lblKazeiTaishoTax.Width = 1.0!
        '
        'lblFuzokuhinTax
        '
        Me.lblFuzokuhinTax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuhinTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhinTax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuhinTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhinTax.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuhinTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhinTax.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuhinTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhinTax.Height = 0.16!
        Me.lblFuzokuhinTax.HyperLink = Nothing
        Me.lblFuzokuhinTax.Left = 2.6!
        Me.lblFuzokuhinTax.Name = "lblFuzokuhinTax"
        Me.lblFuzokuhinTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuhinTax.Text = "lblFuzokuhinTax"
        Me.lblFuzokuhinTax.Top = 3.193333!
        Me.lblFuzokuhinTax.Width = 1.0!
        '
        'lblTokubetsuTax
        '
        Me.lblTokubetsuTax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuTax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuTax.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuTax.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuTax.Height = 0.16!
        Me.lblTokubetsuTax.HyperLink = Nothing
        Me.lblTokubetsuTax.Left = 2.6!
        Me.lblTokubetsuTax.Name = "lblTokubetsuTax"
        Me.lblTokubetsuTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblTokubetsuTax.Text = "lblTokubetsuTax"
        Me.lblTokubetsuTax.Top = 3.36!
        Me.lblTokubetsuTax.Width = 1.0!
        '
        'lblHontaiTotalTax
        '
        Me.lblHontaiTotalTax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiTotalTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotalTax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiTotalTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotalTax.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiTotalTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotalTax.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiTotalTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotalTax.Height = 0.16!
        Me.lblHontaiTotalTax.HyperLink = Nothing
        Me.lblHontaiTotalTax.Left = 2.8!
        Me.lblHontaiTotalTax.Name = "lblHontaiTotalTax"
        Me.lblHontaiTotalTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblHontaiTotalTax.Text = "lblHontaiTotalTax"
        Me.lblHontaiTotalTax.Top = 3.693!
        Me.lblHontaiTotalTax.Width = 0.8!
        '
        'lblFuzokuNm2
        '
        Me.lblFuzokuNm2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm2.Height = 0.16!
        Me.lblFuzokuNm2.HyperLink = Nothing
        Me.lblFuzokuNm2.Left = 4.06!
        Me.lblFuzokuNm2.Name = "lblFuzokuNm2"
        Me.lblFuzokuNm2.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuNm2.Text = "lblFuzokuNm2"
        Me.lblFuzokuNm2.Top = 3.026!
        Me.lblFuzokuNm2.Width = 2.31!
        '
        'lblFuzokuNm3
        '
        Me.lblFuzokuNm3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm3.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm3.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm3.Height = 0.16!
        Me.lblFuzokuNm3.HyperLink = Nothing
        Me.lblFuzokuNm3.Left = 4.06!
        Me.lblFuzokuNm3.Name = "lblFuzokuNm3"
        Me.lblFuzokuNm3.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuNm3.Text = "lblFuzokuNm3"
        Me.lblFuzokuNm3.Top = 3.193!
        Me.lblFuzokuNm3.Width = 2.31!
        '
        'lblFuzokuNm4
        '
        Me.lblFuzokuNm4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm4.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm4.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm4.Height = 0.16!
        Me.lblFuzokuNm4.HyperLink = Nothing
        Me.lblFuzokuNm4.Left = 4.06!
        Me.lblFuzokuNm4.Name = "lblFuzokuNm4"
        Me.lblFuzokuNm4.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuNm4.Text = "lblFuzokuNm4"
        Me.lblFuzokuNm4.Top = 3.36!
        Me.lblFuzokuNm4.Width = 2.31!
        '
        'lblFuzokuNm5
        '
        Me.lblFuzokuNm5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm5.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm5.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm5.Height = 0.16!
        Me.lblFuzokuNm5.HyperLink = Nothing
        Me.lblFuzokuNm5.Left = 4.06!
        Me.lblFuzokuNm5.Name = "lblFuzokuNm5"
        Me.lblFuzokuNm5.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuNm5.Text = "lblFuzokuNm5"
        Me.lblFuzokuNm5.Top = 3.526!
        Me.lblFuzokuNm5.Width = 2.31!
        '
        'lblFuzokuNm6
        '
        Me.lblFuzokuNm6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm6.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm6.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm6.Height = 0.16!
        Me.lblFuzokuNm6.HyperLink = Nothing
        Me.lblFuzokuNm6.Left = 4.06!
        Me.lblFuzokuNm6.Name = "lblFuzokuNm6"
        Me.lblFuzokuNm6.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuNm6.Text = "lblFuzokuNm6"
        Me.lblFuzokuNm6.Top = 3.693!
        Me.lblFuzokuNm6.Width = 2.31!
        '
        'lblFuzokuNm7
        '
        Me.lblFuzokuNm7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm7.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm7.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm7.Height = 0.16!
        Me.lblFuzokuNm7.HyperLink = Nothing
        Me.lblFuzokuNm7.Left = 4.06!
        Me.lblFuzokuNm7.Name = "lblFuzokuNm7"
        Me.lblFuzokuNm7.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuNm7.Text = "lblFuzokuNm7"
        Me.lblFuzokuNm7.Top = 3.86!
        Me.lblFuzokuNm7.Width = 2.31!
        '
        'lblFuzokuNm8
        '
        Me.lblFuzokuNm8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm8.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm8.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm8.Height = 0.16!
        Me.lblFuzokuNm8.HyperLink = Nothing
        Me.lblFuzokuNm8.Left = 4.06!
        Me.lblFuzokuNm8.Name = "lblFuzokuNm8"
        Me.lblFuzokuNm8.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuNm8.Text = "lblFuzokuNm8"
        Me.lblFuzokuNm8.Top = 4.026!
        Me.lblFuzokuNm8.Width = 2.31!
        '
        'lblFuzokuNm9
        '
        Me.lblFuzokuNm9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm9.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm9.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm9.Height = 0.16!
        Me.lblFuzokuNm9.HyperLink = Nothing
        Me.lblFuzokuNm9.Left = 4.06!
        Me.lblFuzokuNm9.Name = "lblFuzokuNm9"
        Me.lblFuzokuNm9.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuNm9.Text = "lblFuzokuNm9"
        Me.lblFuzokuNm9.Top = 4.193!
        Me.lblFuzokuNm9.Width = 2.31!
        '
        'lblFuzokuSu1
        '
        Me.lblFuzokuSu1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu1.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu1.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu1.Height = 0.16!
        Me.lblFuzokuSu1.HyperLink = Nothing
        Me.lblFuzokuSu1.Left = 6.37!
        Me.lblFuzokuSu1.Name = "lblFuzokuSu1"
        Me.lblFuzokuSu1.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu1.Text = "lblFuzokuSu1"
        Me.lblFuzokuSu1.Top = 2.86!
        Me.lblFuzokuSu1.Width = 0.26!
        '
        'lblFuzokuSu2
        '
        Me.lblFuzokuSu2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu2.Height = 0.16!
        Me.lblFuzokuSu2.HyperLink = Nothing
        Me.lblFuzokuSu2.Left = 6.37!
        Me.lblFuzokuSu2.Name = "lblFuzokuSu2"
        Me.lblFuzokuSu2.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu2.Text = "数量"
        Me.lblFuzokuSu2.Top = 3.026!
        Me.lblFuzokuSu2.Width = 0.26!
        '
        'lblFuzokuSu3
        '
        Me.lblFuzokuSu3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu3.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu3.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu3.Height = 0.16!
        Me.lblFuzokuSu3.HyperLink = Nothing
        Me.lblFuzokuSu3.Left = 6.37!
        Me.lblFuzokuSu3.Name = "lblFuzokuSu3"
        Me.lblFuzokuSu3.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu3.Text = "数量"
        Me.lblFuzokuSu3.Top = 3.193!
        Me.lblFuzokuSu3.Width = 0.26!
        '
        'lblFuzokuSu4
        '
        Me.lblFuzokuSu4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu4.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu4.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu4.Height = 0.16!
        Me.lblFuzokuSu4.HyperLink = Nothing
        Me.lblFuzokuSu4.Left = 6.37!
        Me.lblFuzokuSu4.Name = "lblFuzokuSu4"
        Me.lblFuzokuSu4.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu4.Text = "数量"
        Me.lblFuzokuSu4.Top = 3.36!
        Me.lblFuzokuSu4.Width = 0.26!
        '
        'lblFuzokuSu5
        '
        Me.lblFuzokuSu5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu5.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu5.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu5.Height = 0.16!
        Me.lblFuzokuSu5.HyperLink = Nothing
        Me.lblFuzokuSu5.Left = 6.37!
        Me.lblFuzokuSu5.Name = "lblFuzokuSu5"
        Me.lblFuzokuSu5.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu5.Text = "数量"
        Me.lblFuzokuSu5.Top = 3.526!
        Me.lblFuzokuSu5.Width = 0.26!
        '
        'lblFuzokuSu6
        '
        Me.lblFuzokuSu6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu6.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu6.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu6.Height = 0.16!
        Me.lblFuzokuSu6.HyperLink = Nothing
        Me.lblFuzokuSu6.Left = 6.37!
        Me.lblFuzokuSu6.Name = "lblFuzokuSu6"
        Me.lblFuzokuSu6.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu6.Text = "数量"
        Me.lblFuzokuSu6.Top = 3.693!
        Me.lblFuzokuSu6.Width = 0.26!
        '
        'lblFuzokuSu7
        '
        Me.lblFuzokuSu7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu7.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu7.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu7.Height = 0.16!
        Me.lblFuzokuSu7.HyperLink = Nothing
        Me.lblFuzokuSu7.Left = 6.37!
        Me.lblFuzokuSu7.Name = "lblFuzokuSu7"
        Me.lblFuzokuSu7.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu7.Text = "数量"
        Me.lblFuzokuSu7.Top = 3.86!
        Me.lblFuzokuSu7.Width = 0.26!
        '
        'lblFuzokuSu8
        '
        Me.lblFuzokuSu8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu8.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu8.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu8.Height = 0.16!
        Me.lblFuzokuSu8.HyperLink = Nothing
        Me.lblFuzokuSu8.Left = 6.37!
        Me.lblFuzokuSu8.Name = "lblFuzokuSu8"
        Me.lblFuzokuSu8.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu8.Text = "数量"
        Me.lblFuzokuSu8.Top = 4.026!
        Me.lblFuzokuSu8.Width = 0.26!
        '
        'lblFuzokuSu9
        '
        Me.lblFuzokuSu9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu9.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu9.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu9.Height = 0.16!
        Me.lblFuzokuSu9.HyperLink = Nothing
        Me.lblFuzokuSu9.Left = 6.37!
        Me.lblFuzokuSu9.Name = "lblFuzokuSu9"
        Me.lblFuzokuSu9.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuSu9.Text = "lblFuzokuSu9"
        Me.lblFuzokuSu9.Top = 4.193!
        Me.lblFuzokuSu9.Width = 0.26!
        '
        'lblFuzokuKin1
        '
        Me.lblFuzokuKin1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin1.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin1.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin1.Height = 0.16!
        Me.lblFuzokuKin1.HyperLink = Nothing
        Me.lblFuzokuKin1.Left = 6.7!
        Me.lblFuzokuKin1.Name = "lblFuzokuKin1"
        Me.lblFuzokuKin1.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin1.Text = "lblFuzokuKin1"
        Me.lblFuzokuKin1.Top = 2.86!
        Me.lblFuzokuKin1.Width = 0.8!
        '
        'lblFuzokuKin2
        '
        Me.lblFuzokuKin2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin2.Height = 0.16!
        Me.lblFuzokuKin2.HyperLink = Nothing
        Me.lblFuzokuKin2.Left = 6.7!
        Me.lblFuzokuKin2.Name = "lblFuzokuKin2"
        Me.lblFuzokuKin2.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin2.Text = "lblFuzokuKin2"
        Me.lblFuzokuKin2.Top = 3.026!
        Me.lblFuzokuKin2.Width = 0.8!
        '
        'lblFuzokuKin3
        '
        Me.lblFuzokuKin3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin3.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin3.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin3.Height = 0.16!
        Me.lblFuzokuKin3.HyperLink = Nothing
        Me.lblFuzokuKin3.Left = 6.7!
        Me.lblFuzokuKin3.Name = "lblFuzokuKin3"
        Me.lblFuzokuKin3.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin3.Text = "lblFuzokuKin3"
        Me.lblFuzokuKin3.Top = 3.193!
        Me.lblFuzokuKin3.Width = 0.8!
        '
        'lblFuzokuKin4
        '
        Me.lblFuzokuKin4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin4.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin4.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin4.Height = 0.16!
        Me.lblFuzokuKin4.HyperLink = Nothing
        Me.lblFuzokuKin4.Left = 6.7!
        Me.lblFuzokuKin4.Name = "lblFuzokuKin4"
        Me.lblFuzokuKin4.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin4.Text = "lblFuzokuKin4"
        Me.lblFuzokuKin4.Top = 3.36!
        Me.lblFuzokuKin4.Width = 0.8!
        '
        'lblFuzokuKin5
        '
        Me.lblFuzokuKin5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin5.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin5.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin5.Height = 0.16!
        Me.lblFuzokuKin5.HyperLink = Nothing
        Me.lblFuzokuKin5.Left = 6.7!
        Me.lblFuzokuKin5.Name = "lblFuzokuKin5"
        Me.lblFuzokuKin5.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin5.Text = "lblFuzokuKin5"
        Me.lblFuzokuKin5.Top = 3.526!
        Me.lblFuzokuKin5.Width = 0.8!
        '
        'lblFuzokuKin6
        '
        Me.lblFuzokuKin6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin6.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin6.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin6.Height = 0.16!
        Me.lblFuzokuKin6.HyperLink = Nothing
        Me.lblFuzokuKin6.Left = 6.7!
        Me.lblFuzokuKin6.Name = "lblFuzokuKin6"
        Me.lblFuzokuKin6.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin6.Text = "lblFuzokuKin6"
        Me.lblFuzokuKin6.Top = 3.693!
        Me.lblFuzokuKin6.Width = 0.8!
        '
        'lblFuzokuKin7
        '
        Me.lblFuzokuKin7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin7.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin7.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin7.Height = 0.16!
        Me.lblFuzokuKin7.HyperLink = Nothing
        Me.lblFuzokuKin7.Left = 6.7!
        Me.lblFuzokuKin7.Name = "lblFuzokuKin7"
        Me.lblFuzokuKin7.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin7.Text = "lblFuzokuKin7"
        Me.lblFuzokuKin7.Top = 3.86!
        Me.lblFuzokuKin7.Width = 0.8!
        '
        'lblFuzokuKin8
        '
        Me.lblFuzokuKin8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin8.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin8.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin8.Height = 0.16!
        Me.lblFuzokuKin8.HyperLink = Nothing
        Me.lblFuzokuKin8.Left = 6.7!
        Me.lblFuzokuKin8.Name = "lblFuzokuKin8"
        Me.lblFuzokuKin8.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin8.Text = "lblFuzokuKin8"
        Me.lblFuzokuKin8.Top = 4.026!
        Me.lblFuzokuKin8.Width = 0.8!
        '
        'lblFuzokuKin9
        '
        Me.lblFuzokuKin9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin9.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin9.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin9.Height = 0.16!
        Me.lblFuzokuKin9.HyperLink = Nothing
        Me.lblFuzokuKin9.Left = 6.7!
        Me.lblFuzokuKin9.Name = "lblFuzokuKin9"
        Me.lblFuzokuKin9.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKin9.Text = "lblFuzokuKin9"
        Me.lblFuzokuKin9.Top = 4.193!
        Me.lblFuzokuKin9.Width = 0.8!
        '
        'lblFuzokuKinTotal
        '
        Me.lblFuzokuKinTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKinTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKinTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKinTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKinTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKinTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKinTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKinTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKinTotal.Height = 0.16!
        Me.lblFuzokuKinTotal.HyperLink = Nothing
        Me.lblFuzokuKinTotal.Left = 6.7!
        Me.lblFuzokuKinTotal.Name = "lblFuzokuKinTotal"
        Me.lblFuzokuKinTotal.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblFuzokuKinTotal.Text = "lblFuzokuKinTotal"
        Me.lblFuzokuKinTotal.Top = 4.36!
        Me.lblFuzokuKinTotal.Width = 0.8!
        '
        'lblTokubetsuNm1
        '
        Me.lblTokubetsuNm1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm1.Border.RightColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm1.Border.TopColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm1.Height = 0.16!
        Me.lblTokubetsuNm1.HyperLink = Nothing
        Me.lblTokubetsuNm1.Left = 4.06!
        Me.lblTokubetsuNm1.Name = "lblTokubetsuNm1"
        Me.lblTokubetsuNm1.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle" & _
            "; "
        Me.lblTokubetsuNm1.Text = "lblTokubetsuNm1"
        Me.lblTokubetsuNm1.Top = 4.526!
        Me.lblTokubetsuNm1.Width = 2.31!
        '
        'lblTokubetsuNm2
        '
        Me.lblTokubetsuNm2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTokubetsuNm2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTokubetsuNm2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    End Sub

End Class
