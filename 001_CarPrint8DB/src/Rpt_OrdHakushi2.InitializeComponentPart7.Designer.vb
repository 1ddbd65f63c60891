Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports

Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.Label61.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label61.Border.TopColor = System.Drawing.Color.Black
        Me.Label61.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label61.Height = 1.28!
        Me.Label61.HyperLink = Nothing
        Me.Label61.Left = 0.0!
        Me.Label61.Name = "Label61"
        Me.Label61.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label61.Text = "用"
        Me.Label61.Top = 6.01!
        Me.Label61.Width = 0.15!
        '
        'Label62
        '
        Me.Label62.Border.BottomColor = System.Drawing.Color.Black
        Me.Label62.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label62.Border.LeftColor = System.Drawing.Color.Black
        Me.Label62.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label62.Border.RightColor = System.Drawing.Color.Black
        Me.Label62.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label62.Border.TopColor = System.Drawing.Color.Black
        Me.Label62.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label62.Height = 0.27!
        Me.Label62.HyperLink = Nothing
        Me.Label62.Left = 0.15!
        Me.Label62.Name = "Label62"
        Me.Label62.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label62.Text = "代"
        Me.Label62.Top = 3.45!
        Me.Label62.Width = 0.15!
        '
        'Label63
        '
        Me.Label63.Border.BottomColor = System.Drawing.Color.Black
        Me.Label63.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label63.Border.LeftColor = System.Drawing.Color.Black
        Me.Label63.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label63.Border.RightColor = System.Drawing.Color.Black
        Me.Label63.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label63.Border.TopColor = System.Drawing.Color.Black
        Me.Label63.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label63.Height = 0.12!
        Me.Label63.HyperLink = Nothing
        Me.Label63.Left = 0.15!
        Me.Label63.Name = "Label63"
        Me.Label63.Style = "text-align: center; background-color: LightGrey; font-size: 6.5pt; font-family: Ｍ" & _
            "Ｓ ゴシック; vertical-align: middle; "
        Me.Label63.Text = "自"
        Me.Label63.Top = 4.98!
        Me.Label63.Width = 0.15!
        '
        'Label64
        '
        Me.Label64.Border.BottomColor = System.Drawing.Color.Black
        Me.Label64.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label64.Border.LeftColor = System.Drawing.Color.Black
        Me.Label64.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label64.Border.RightColor = System.Drawing.Color.Black
        Me.Label64.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label64.Border.TopColor = System.Drawing.Color.Black
        Me.Label64.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label64.Height = 0.27!
        Me.Label64.HyperLink = Nothing
        Me.Label64.Left = 0.15!
        Me.Label64.Name = "Label64"
        Me.Label64.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label64.Text = "行"
        Me.Label64.Top = 3.72!
        Me.Label64.Width = 0.15!
        '
        'Label65
        '
        Me.Label65.Border.BottomColor = System.Drawing.Color.Black
        Me.Label65.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label65.Border.LeftColor = System.Drawing.Color.Black
        Me.Label65.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label65.Border.RightColor = System.Drawing.Color.Black
        Me.Label65.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label65.Border.TopColor = System.Drawing.Color.Black
        Me.Label65.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label65.Height = 0.27!
        Me.Label65.HyperLink = Nothing
        Me.Label65.Left = 0.15!
        Me.Label65.Name = "Label65"
        Me.Label65.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label65.Text = "費"
        Me.Label65.Top = 3.99!
        Me.Label65.Width = 0.15!
        '
        'Label66
        '
        Me.Label66.Border.BottomColor = System.Drawing.Color.Black
        Me.Label66.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label66.Border.LeftColor = System.Drawing.Color.Black
        Me.Label66.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label66.Border.RightColor = System.Drawing.Color.Black
        Me.Label66.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label66.Border.TopColor = System.Drawing.Color.Black
        Me.Label66.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label66.Height = 0.27!
        Me.Label66.HyperLink = Nothing
        Me.Label66.Left = 0.15!
        Me.Label66.Name = "Label66"
        Me.Label66.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label66.Text = "用"
        Me.Label66.Top = 4.26!
        Me.Label66.Width = 0.15!
        '
        'Label67
        '
        Me.Label67.Border.BottomColor = System.Drawing.Color.Black
        Me.Label67.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label67.Border.LeftColor = System.Drawing.Color.Black
        Me.Label67.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label67.Border.RightColor = System.Drawing.Color.Black
        Me.Label67.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label67.Border.TopColor = System.Drawing.Color.Black
        Me.Label67.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label67.Height = 0.27!
        Me.Label67.HyperLink = Nothing
        Me.Label67.Left = 0.15!
        Me.Label67.Name = "Label67"
        Me.Label67.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label67.Text = "等"
        Me.Label67.Top = 4.53!
        Me.Label67.Width = 0.15!
        '
        'Label68
        '
        Me.Label68.Border.BottomColor = System.Drawing.Color.Black
        Me.Label68.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label68.Border.LeftColor = System.Drawing.Color.Black
        Me.Label68.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label68.Border.RightColor = System.Drawing.Color.Black
        Me.Label68.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label68.Border.TopColor = System.Drawing.Color.Black
        Me.Label68.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label68.Height = 0.15!
        Me.Label68.HyperLink = Nothing
        Me.Label68.Left = 0.35!
        Me.Label68.Name = "Label68"
        Me.Label68.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.Label68.Text = "検査登録手続費用"
        Me.Label68.Top = 3.45!
        Me.Label68.Width = 1.15!
        '
        'Label69
        '
        Me.Label69.Border.BottomColor = System.Drawing.Color.Black
        Me.Label69.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label69.Border.LeftColor = System.Drawing.Color.Black
        Me.Label69.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label69.Border.RightColor = System.Drawing.Color.Black
        Me.Label69.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label69.Border.TopColor = System.Drawing.Color.Black
        Me.Label69.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label69.Height = 0.15!
        Me.Label69.HyperLink = Nothing
        Me.Label69.Left = 0.35!
        Me.Label69.Name = "Label69"
        Me.Label69.Style = "text-align: center; font-size: 7.5pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
            "iddle; "
        Me.Label69.Text = "車庫証明手続代行費用"
        Me.Label69.Top = 3.6!
        Me.Label69.Width = 1.15!
        '
        'Label70
        '
        Me.Label70.Border.BottomColor = System.Drawing.Color.Black
        Me.Label70.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label70.Border.LeftColor = System.Drawing.Color.Black
        Me.Label70.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label70.Border.RightColor = System.Drawing.Color.Black
        Me.Label70.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label70.Border.TopColor = System.Drawing.Color.Black
        Me.Label70.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label70.Height = 0.15!
        Me.Label70.HyperLink = Nothing
        Me.Label70.Left = 0.35!
        Me.Label70.Name = "Label70"
        Me.Label70.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.Label70.Text = "納  車  費  用"
        Me.Label70.Top = 3.75!
        Me.Label70.Width = 1.15!
        '
        'Label71
        '
        Me.Label71.Border.BottomColor = System.Drawing.Color.Black
        Me.Label71.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label71.Border.LeftColor = System.Drawing.Color.Black
        Me.Label71.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label71.Border.RightColor = System.Drawing.Color.Black
        Me.Label71.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label71.Border.TopColor = System.Drawing.Color.Black
        Me.Label71.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label71.Height = 0.15!
        Me.Label71.HyperLink = Nothing
        Me.Label71.Left = 0.35!
        Me.Label71.Name = "Label71"
        Me.Label71.Style = "text-align: center; font-size: 7.5pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
            "iddle; "
        Me.Label71.Text = "下取車諸手続代行費用"
        Me.Label71.Top = 3.9!
        Me.Label71.Width = 1.15!
        '
        'Label72
        '
        Me.Label72.Border.BottomColor = System.Drawing.Color.Black
        Me.Label72.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label72.Border.LeftColor = System.Drawing.Color.Black
        Me.Label72.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label72.Border.RightColor = System.Drawing.Color.Black
        Me.Label72.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label72.Border.TopColor = System.Drawing.Color.Black
        Me.Label72.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label72.Height = 0.15!
        Me.Label72.HyperLink = Nothing
        Me.Label72.Left = 0.35!
        Me.Label72.Name = "Label72"
        Me.Label72.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.Label72.Text = "下 取 車 査 定 料"
        Me.Label72.Top = 4.05!
        Me.Label72.Width = 1.15!
        '
        'lblKazeiYobiN1
        '
        Me.lblKazeiYobiN1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN1.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN1.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN1.Height = 0.15!
        Me.lblKazeiYobiN1.HyperLink = Nothing
        Me.lblKazeiYobiN1.Left = 0.35!
        Me.lblKazeiYobiN1.Name = "lblKazeiYobiN1"
        Me.lblKazeiYobiN1.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblKazeiYobiN1.Text = "lblKazeiYobiN1"
        Me.lblKazeiYobiN1.Top = 4.2!
        Me.lblKazeiYobiN1.Width = 1.15!
        '
        'lblKazeiYobiN2
        '
        Me.lblKazeiYobiN2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN2.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN2.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN2.Height = 0.15!
        Me.lblKazeiYobiN2.HyperLink = Nothing
        Me.lblKazeiYobiN2.Left = 0.35!
        Me.lblKazeiYobiN2.Name = "lblKazeiYobiN2"
        Me.lblKazeiYobiN2.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblKazeiYobiN2.Text = "lblKazeiYobiN2"
        Me.lblKazeiYobiN2.Top = 4.35!
        Me.lblKazeiYobiN2.Width = 1.15!
        '
        'lblKazeiYobiN3
        '
        Me.lblKazeiYobiN3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN3.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN3.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN3.Height = 0.15!
        Me.lblKazeiYobiN3.HyperLink = Nothing
        Me.lblKazeiYobiN3.Left = 0.35!
        Me.lblKazeiYobiN3.Name = "lblKazeiYobiN3"
        Me.lblKazeiYobiN3.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblKazeiYobiN3.Text = "lblKazeiYobiN3"
        Me.lblKazeiYobiN3.Top = 4.5!
        Me.lblKazeiYobiN3.Width = 1.15!
        '
        'lblKazeiYobiN4
        '
        Me.lblKazeiYobiN4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN4.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN4.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiN4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiN4.Height = 0.15!
        Me.lblKazeiYobiN4.HyperLink = Nothing
        Me.lblKazeiYobiN4.Left = 0.35!
        Me.lblKazeiYobiN4.Name = "lblKazeiYobiN4"
        Me.lblKazeiYobiN4.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblKazeiYobiN4.Text = "lblKazeiYobiN4"
        Me.lblKazeiYobiN4.Top = 4.65!
        Me.lblKazeiYobiN4.Width = 1.15!
        '
        'Label55
        '
        Me.Label55.Border.BottomColor = System.Drawing.Color.Black
        Me.Label55.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label55.Border.LeftColor = System.Drawing.Color.Black
        Me.Label55.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label55.Border.RightColor = System.Drawing.Color.Black
        Me.Label55.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label55.Border.TopColor = System.Drawing.Color.Black
        Me.Label55.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label55.Height = 0.18!
        Me.Label55.HyperLink = Nothing
        Me.Label55.Left = 0.15!
        Me.Label55.Name = "Label55"
        Me.Label55.Style = "text-align: center; background-color: LightGrey; font-size: 9pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label55.Text = "小　計"
        Me.Label55.Top = 4.8!
        Me.Label55.Width = 0.75!
        '
        'lblKazeiTax
        '
        Me.lblKazeiTax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTax.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTax.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTax.Height = 0.18!
        Me.lblKazeiTax.HyperLink = Nothing
        Me.lblKazeiTax.Left = 0.9!
        Me.lblKazeiTax.Name = "lblKazeiTax"
        Me.lblKazeiTax.Style = "text-align: center; background-color: LightGrey; font-size: 9pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.lblKazeiTax.Text = "lblKazeiTax"
        Me.lblKazeiTax.Top = 4.8!
        Me.lblKazeiTax.Width = 0.4!
        '
        'lblKazeiYobiM3
        '
        Me.lblKazeiYobiM3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM3.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM3.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM3.Height = 0.15!
        Me.lblKazeiYobiM3.HyperLink = Nothing
        Me.lblKazeiYobiM3.Left = 1.5!
        Me.lblKazeiYobiM3.Name = "lblKazeiYobiM3"
        Me.lblKazeiYobiM3.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblKazeiYobiM3.Text = "lblKazeiYobiM3"
        Me.lblKazeiYobiM3.Top = 4.5!
        Me.lblKazeiYobiM3.Width = 1.05!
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
        Me.lblKazeiYobiM4.Height = 0.15!
        Me.lblKazeiYobiM4.HyperLink = Nothing
        Me.lblKazeiYobiM4.Left = 1.5!
        Me.lblKazeiYobiM4.Name = "lblKazeiYobiM4"
        Me.lblKazeiYobiM4.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblKazeiYobiM4.Text = "lblKazeiYobiM4"
        Me.lblKazeiYobiM4.Top = 4.65!
        Me.lblKazeiYobiM4.Width = 1.05!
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
        Me.lblHontaiYobiMoneyTax.Height = 0.15!
        Me.lblHontaiYobiMoneyTax.HyperLink = Nothing
        Me.lblHontaiYobiMoneyTax.Left = 2.6!
        Me.lblHontaiYobiMoneyTax.Name = "lblHontaiYobiMoneyTax"
        Me.lblHontaiYobiMoneyTax.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblHontaiYobiMoneyTax.Text = "lblHontaiYobiMoneyTax"
        Me.lblHontaiYobiMoneyTax.Top = 3.1!
        Me.lblHontaiYobiMoneyTax.Width = 0.9!
        '
        'Label57
        '
        Me.Label57.Border.BottomColor = System.Drawing.Color.Black
        Me.Label57.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label57.Border.LeftColor = System.Drawing.Color.Black
        Me.Label57.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label57.Border.RightColor = System.Drawing.Color.Black
        Me.Label57.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label57.Border.TopColor = System.Drawing.Color.Black
        Me.Label57.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label57.Height = 0.2!
        Me.Label57.HyperLink = Nothing
        Me.Label57.Left = 2.6!
        Me.Label57.Name = "Label57"
        Me.Label57.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.Label57.Text = "①"
        Me.Label57.Top = 3.25!
        Me.Label57.Width = 0.15!
        '
        'lblTaxInfo1
        '
        Me.lblTaxInfo1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxInfo1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxInfo1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo1.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxInfo1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo1.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxInfo1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo1.Height = 0.2!
        Me.lblTaxInfo1.HyperLink = Nothing
        Me.lblTaxInfo1.Left = 2.6!
        Me.lblTaxInfo1.Name = "lblTaxInfo1"
        Me.lblTaxInfo1.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ " & _
            "ゴシック; vertical-align: middle; "
        Me.lblTaxInfo1.Text = "消費税等"
        Me.lblTaxInfo1.Top = 2.4!
        Me.lblTaxInfo1.Width = 0.9!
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
        Me.lblKazeiTaishoTax.Height = 0.2!
        Me.lblKazeiTaishoTax.HyperLink = Nothing
        Me.lblKazeiTaishoTax.Left = 2.6!
        Me.lblKazeiTaishoTax.Name = "lblKazeiTaishoTax"
        Me.lblKazeiTaishoTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblKazeiTaishoTax.Text = "lblKazeiTaishoTax"
        Me.lblKazeiTaishoTax.Top = 2.6!
        Me.lblKazeiTaishoTax.Width = 0.9!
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
        Me.lblFuzokuhinTax.Height = 0.15!
        Me.lblFuzokuhinTax.HyperLink = Nothing
        Me.lblFuzokuhinTax.Left = 2.6!
        Me.lblFuzokuhinTax.Name = "lblFuzokuhinTax"
        Me.lblFuzokuhinTax.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuhinTax.Text = "lblFuzokuhinTax"
        Me.lblFuzokuhinTax.Top = 2.8!
        Me.lblFuzokuhinTax.Width = 0.9!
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
        Me.lblTokubetsuTax.Height = 0.15!
        Me.lblTokubetsuTax.HyperLink = Nothing
        Me.lblTokubetsuTax.Left = 2.6!
        Me.lblTokubetsuTax.Name = "lblTokubetsuTax"
        Me.lblTokubetsuTax.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblTokubetsuTax.Text = "lblTokubetsuTax"
        Me.lblTokubetsuTax.Top = 2.95!
        Me.lblTokubetsuTax.Width = 0.9!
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
        Me.lblHontaiTotalTax.Height = 0.2!
        Me.lblHontaiTotalTax.HyperLink = Nothing
        Me.lblHontaiTotalTax.Left = 2.75!
        Me.lblHontaiTotalTax.Name = "lblHontaiTotalTax"
        Me.lblHontaiTotalTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblHontaiTotalTax.Text = "lblHontaiTotalTax"
        Me.lblHontaiTotalTax.Top = 3.25!
        Me.lblHontaiTotalTax.Width = 0.75!
        '
        'Label54
        '
        Me.Label54.Border.BottomColor = System.Drawing.Color.Black
        Me.Label54.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label54.Border.LeftColor = System.Drawing.Color.Black
        Me.Label54.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label54.Border.RightColor = System.Drawing.Color.Black
        Me.Label54.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label54.Border.TopColor = System.Drawing.Color.Black
        Me.Label54.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label54.Height = 0.18!
        Me.Label54.HyperLink = Nothing
        Me.Label54.Left = 1.3!
        Me.Label54.Name = "Label54"
        Me.Label54.Style = "text-align: center; background-color: LightGrey; font-size: 9pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label54.Text = "%"
        Me.Label54.Top = 4.8!
        Me.Label54.Width = 0.2!
        '
        'lblShokeihiKazeiMoney
        '
        Me.lblShokeihiKazeiMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShokeihiKazeiMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiKazeiMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShokeihiKazeiMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiKazeiMoney.Border.RightColor = System.Drawing.Color.Black
        Me.lblShokeihiKazeiMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiKazeiMoney.Border.TopColor = System.Drawing.Color.Black
        Me.lblShokeihiKazeiMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiKazeiMoney.Height = 0.18!
        Me.lblShokeihiKazeiMoney.HyperLink = Nothing
        Me.lblShokeihiKazeiMoney.Left = 1.5!
        Me.lblShokeihiKazeiMoney.Name = "lblShokeihiKazeiMoney"
        Me.lblShokeihiKazeiMoney.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblShokeihiKazeiMoney.Text = "lblShokeihiKazeiMoney"
        Me.lblShokeihiKazeiMoney.Top = 4.8!
        Me.lblShokeihiKazeiMoney.Width = 1.05!
        '
        'Label56
        '
        Me.Label56.Border.BottomColor = System.Drawing.Color.Black
        Me.Label56.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label56.Border.LeftColor = System.Drawing.Color.Black
        Me.Label56.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label56.Border.RightColor = System.Drawing.Color.Black
        Me.Label56.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label56.Border.TopColor = System.Drawing.Color.Black
        Me.Label56.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label56.Height = 0.18!
        Me.Label56.HyperLink = Nothing
        Me.Label56.Left = 2.6!
        Me.Label56.Name = "Label56"
        Me.Label56.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.Label56.Text = "②"
        Me.Label56.Top = 4.8!
        Me.Label56.Width = 0.15!
        '
        'lblShokeihiKazeiTax
        '
        Me.lblShokeihiKazeiTax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShokeihiKazeiTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiKazeiTax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShokeihiKazeiTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiKazeiTax.Border.RightColor = System.Drawing.Color.Black
        Me.lblShokeihiKazeiTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiKazeiTax.Border.TopColor = System.Drawing.Color.Black
        Me.lblShokeihiKazeiTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShokeihiKazeiTax.Height = 0.18!
        Me.lblShokeihiKazeiTax.HyperLink = Nothing
        Me.lblShokeihiKazeiTax.Left = 2.75!
        Me.lblShokeihiKazeiTax.Name = "lblShokeihiKazeiTax"
        Me.lblShokeihiKazeiTax.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblShokeihiKazeiTax.Text = "lblShokeihiKazeiTax"
        Me.lblShokeihiKazeiTax.Top = 4.8!
        Me.lblShokeihiKazeiTax.Width = 0.75!
        '
        'lblTaxInfo2
        '
        Me.lblTaxInfo2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxInfo2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxInfo2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo2.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxInfo2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo2.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxInfo2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxInfo2.Height = 0.15!
        Me.lblTaxInfo2.HyperLink = Nothing
        Me.lblTaxInfo2.Left = 2.6!
        Me.lblTaxInfo2.Name = "lblTaxInfo2"
        Me.lblTaxInfo2.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ " & _
            "ゴシック; vertical-align: middle; "
        Me.lblTaxInfo2.Text = "消費税等"
        Me.lblTaxInfo2.Top = 4.65!
        Me.lblTaxInfo2.Width = 0.9!
        '
        'Label60
        '
        Me.Label60.Border.BottomColor = System.Drawing.Color.Black
        Me.Label60.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label60.Border.LeftColor = System.Drawing.Color.Black
        Me.Label60.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label60.Border.RightColor = System.Drawing.Color.Black
        Me.Label60.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label60.Border.TopColor = System.Drawing.Color.Black
        Me.Label60.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label60.Height = 0.34!
        Me.Label60.HyperLink = Nothing
        Me.Label60.Left = 3.7!
        Me.Label60.Name = "Label60"
        Me.Label60.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label60.Text = "付"
        Me.Label60.Top = 2.12!
        Me.Label60.Width = 0.15!
        '
        'Label73
        '
        Me.Label73.Border.BottomColor = System.Drawing.Color.Black
        Me.Label73.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label73.Border.LeftColor = System.Drawing.Color.Black
        Me.Label73.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label73.Border.RightColor = System.Drawing.Color.Black
        Me.Label73.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label73.Border.TopColor = System.Drawing.Color.Black
        Me.Label73.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label73.Height = 0.34!
        Me.Label73.HyperLink = Nothing
        Me.Label73.Left = 3.7!
        Me.Label73.Name = "Label73"
        Me.Label73.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label73.Text = "属"
        Me.Label73.Top = 2.46!
        Me.Label73.Width = 0.15!
        '
        'Label74
        '
        Me.Label74.Border.BottomColor = System.Drawing.Color.Black
        Me.Label74.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label74.Border.LeftColor = System.Drawing.Color.Black
        Me.Label74.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label74.Border.RightColor = System.Drawing.Color.Black
        Me.Label74.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label74.Border.TopColor = System.Drawing.Color.Black
        Me.Label74.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label74.Height = 0.34!
        Me.Label74.HyperLink = Nothing
        Me.Label74.Left = 3.7!
        Me.Label74.Name = "Label74"
        Me.Label74.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label74.Text = "品"
        Me.Label74.Top = 2.8!
        Me.Label74.Width = 0.15!
        '
        'Label76
        '
        Me.Label76.Border.BottomColor = System.Drawing.Color.Black
        Me.Label76.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label76.Border.LeftColor = System.Drawing.Color.Black
        Me.Label76.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label76.Border.RightColor = System.Drawing.Color.Black
        Me.Label76.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label76.Border.TopColor = System.Drawing.Color.Black
        Me.Label76.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label76.Height = 0.34!
        Me.Label76.HyperLink = Nothing
        Me.Label76.Left = 3.7!
        Me.Label76.Name = "Label76"
        Me.Label76.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label76.Text = "明"
        Me.Label76.Top = 3.14!
        Me.Label76.Width = 0.15!
        '
        'Label77
        '
        Me.Label77.Border.BottomColor = System.Drawing.Color.Black
        Me.Label77.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label77.Border.LeftColor = System.Drawing.Color.Black
        Me.Label77.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label77.Border.RightColor = System.Drawing.Color.Black
        Me.Label77.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label77.Border.TopColor = System.Drawing.Color.Black
        Me.Label77.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label77.Height = 0.34!
        Me.Label77.HyperLink = Nothing
        Me.Label77.Left = 3.7!
        Me.Label77.Name = "Label77"
        Me.Label77.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label77.Text = "細"
        Me.Label77.Top = 3.48!
        Me.Label77.Width = 0.15!
        '
        'Label78
        '
        Me.Label78.Border.BottomColor = System.Drawing.Color.Black
        Me.Label78.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label78.Border.LeftColor = System.Drawing.Color.Black
    End Sub

End Class
